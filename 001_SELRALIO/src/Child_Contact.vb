Imports System.Data.SqlClient

''' <summary>
''' A child's contact and demographic information. Save and Cancel show once a field changes; Save
''' writes the Child row, Cancel reads it back.
''' </summary>
Partial Class Child_Contact
    ' True while the form fills its controls, so filling is not taken for an edit.
    Private mLoading As Boolean = False

    ''' <summary>
    ''' The call order matters: lookups are bound before Child_FormShow assigns SelectedValue, and
    ''' Watch_Changes runs last so the first fill never reaches Field_Changed. iChildID defaults to
    ''' 0; if no Child row has that ID, every reader finds no row and the controls keep their
    ''' designer values.
    ''' </summary>
    Public Sub New(Optional ByVal iChildID As Long = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tbChildID.Text = iChildID.ToString
        ' Must precede Child_FormShow, so that the SelectedValue assignments there have bound
        ' items to match against.
        Call Load_Lookups()
        Call Display_SelectedCase()
        Call Child_FormShow()
        Call Watch_Changes(Me)

    End Sub

#Region "Subroutines"
    Private Sub Load_Lookups()
        Try
            ' Each lookup query maps column 0 with GetInt32 and column 1 as text, so an ID column
            ' that is not a 32-bit int throws. All lookups share one Try, so the first failure
            ' skips every later combo.
            SetLookup(cbLanguageID, "LanguageID", "LanguageName", ReadLookup("SELECT LanguageID, LanguageName FROM [Language] ORDER BY LanguageName", _
                Function(r) New Models.ChildDbLookupLanguage(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbRegionID, "RegionID", "RegionName", ReadLookup("SELECT RegionID, RegionName FROM [Region] ORDER BY RegionName", _
                Function(r) New Models.ChildDbLookupRegion(r.GetInt32(0), r(1).ToString)))
            ' Sex is ordered by its ID rather than alphabetically, unlike the other lookups.
            SetLookup(cbSexID, "SexID", "Sex", ReadLookup("SELECT SexID, Sex FROM [Sex] ORDER BY SexID", _
                Function(r) New Models.ChildDbLookupSex(r.GetInt32(0), r(1).ToString)))
            ' The ReferralAgency query runs once, and its result feeds both the referral and
            ' evaluation agency combos.
            Dim agencies = ReadLookup("SELECT AgencyID, AgencyName FROM [ReferralAgency] ORDER BY AgencyName", _
                Function(r) New Models.ChildDbLookupReferralAgency(r.GetInt32(0), r(1).ToString))
            SetLookup(cbAgencyID, "AgencyID", "AgencyName", agencies)
            SetLookup(cbEvalAgencyID, "AgencyID", "AgencyName", agencies)
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace. The constructor then
            ' carries on with the remaining steps.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the read-only header labels from a stored procedure, separately from the editable
    ''' fields. btnSave_Click calls it again so the header reflects saved edits.
    ''' </summary>
    Private Sub Display_SelectedCase()
        Dim conn As SqlConnection = Nothing
        Try
            conn = New SqlConnection(gConStr)
            conn.Open()
            ' The command type stays Text, so this runs as a batch that calls the procedure,
            ' passing @ChildID positionally.
            Dim cmd As New SqlCommand("sp_EI_Display_Child_Info @ChildID", conn)
            ' tbChildID always holds a Long written by the constructor, so CLng parses it back to
            ' that value.
            cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Only the first row is used. If there is no row, the labels keep whatever they showed
            ' before.
            If dr.Read Then
                lblName.Text = dr("ChildName").ToString
                lblNyeisID.Text = dr("NyeisID").ToString
                lblEIID.Text = dr("EIID").ToString
                ' Dob and DateAgeOut use DateTime.ToString, so they show in the current culture's
                ' general format, time part included. The edit fields use DateText's short date
                ' instead.
                lblDOB.Text = dr("Dob").ToString
                lblAgeOut.Text = dr("DateAgeOut").ToString
                lblRegion.Text = dr("RegionName").ToString
            End If
            ' On the error path only the connection is closed. Closing the connection also ends
            ' the open reader.
            dr.Close()
            conn.Close()
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Child row into the controls; a NULL date empties its picker.
    ''' </summary>
    Private Sub Child_FormShow()
        ' Raised before any control is touched and cleared in Finally. Every fill, including a
        ' Cancel reload, is therefore ignored by Field_Changed, and edit tracking resumes even
        ' after a failed load.
        mLoading = True
        Dim myConnection As SqlConnection = Nothing
        Try
            myConnection = New SqlConnection(gConStr)
            myConnection.Open()
            ' Columns are read by name, so their order does not matter. Every name read below must
            ' exist, though, or the reader throws part-way through and leaves the form half
            ' filled.
            Dim myCommand As New SqlCommand("SELECT * FROM [Child] WHERE [ChildID] = @ChildID", myConnection)
            myCommand.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
            Dim myReader As SqlDataReader = myCommand.ExecuteReader()
            If myReader.Read Then
                tbLastName.Text = myReader("LastName").ToString
                tbFirstName.Text = myReader("FirstName").ToString
                tbMidName.Text = myReader("MidName").ToString
                tbAka.Text = myReader("Aka").ToString
                tbNyeisID.Text = myReader("NyeisID").ToString
                tbEiid.Text = myReader("Eiid").ToString
                ' A standard DateTimePicker cannot be empty, so a non-date Dob simply leaves the
                ' picker at its current value.
                If IsDate(myReader("Dob")) Then dtpDob.Value = CDate(myReader("Dob"))
                ' DbValue turns DBNull into Nothing, so SelectedValue receives Nothing rather than
                ' a DBNull object.
                cbSexID.SelectedValue = DbValue(myReader("SexID"))
                cbLanguageID.SelectedValue = DbValue(myReader("LanguageID"))
                cbRegionID.SelectedValue = DbValue(myReader("RegionID"))
                ' DateText renders the culture's short date pattern ("d") with no time. NULL
                ' becomes an empty string, which is how these pickers show "no date".
                ndtpDateAgeOut.Text = DateText(myReader("DateAgeOut"))
                ndtpDateExtAgeOut.Text = DateText(myReader("DateExtAgeOut"))
                ' CBool throws on a NULL bit column. The Catch then reports the error, the
                ' remaining fields stay unfilled, and the buttons are not reset.
                cbCPSEApproved.Checked = CBool(myReader("CPSEApproved"))

                tbContactLN.Text = myReader("ContactLN").ToString
                tbContactFN.Text = myReader("ContactFN").ToString
                tbContactRelation.Text = myReader("ContactRelation").ToString
                tbAdd1.Text = myReader("Add1").ToString
                tbAdd2.Text = myReader("Add2").ToString
                tbApt.Text = myReader("Apt").ToString
                tbCity.Text = myReader("City").ToString
                tbState.Text = myReader("State").ToString
                tbZip.Text = myReader("Zip").ToString
                tbPhone1.Text = myReader("Phone1").ToString
                tbPhone1Ext.Text = myReader("Phone1Ext").ToString
                tbPhone2.Text = myReader("Phone2").ToString
                tbPhone2Ext.Text = myReader("Phone2Ext").ToString
                tbEmail.Text = myReader("Email").ToString
                tbNote4Contact.Text = myReader("Note4Contact").ToString

                tbMotherLN.Text = myReader("MotherLN").ToString
                tbMotherFN.Text = myReader("MotherFN").ToString
                tbFatherLN.Text = myReader("FatherLN").ToString
                tbFatherFN.Text = myReader("FatherFN").ToString

                tbFosName.Text = myReader("FosName").ToString
                tbFosLastName.Text = myReader("FosLastName").ToString
                tbFosFirstName.Text = myReader("FosFirstName").ToString
                tbFosAdd1.Text = myReader("FosAdd1").ToString
                tbFosAdd2.Text = myReader("FosAdd2").ToString
                tbFosApt.Text = myReader("FosApt").ToString
                tbFosCity.Text = myReader("FosCity").ToString
                tbFosState.Text = myReader("FosState").ToString
                tbFosZip.Text = myReader("FosZip").ToString
                tbFosPhone.Text = myReader("FosPhone").ToString
                tbFosExt.Text = myReader("FosExt").ToString
                tbFosCell.Text = myReader("FosCell").ToString
                tbFosFax.Text = myReader("FosFax").ToString
                tbNote1.Text = myReader("Note1").ToString
                tbNote2.Text = myReader("Note2").ToString

                cbService.Checked = CBool(myReader("Service"))
                cbEvaluation.Checked = CBool(myReader("Evaluation"))
                ndtpDateCalled.Text = DateText(myReader("DateCalled"))
                tbNote4Program.Text = myReader("Note4Program").ToString
                cbAgencyID.SelectedValue = DbValue(myReader("AgencyID"))
                ndtpDateReferred.Text = DateText(myReader("DateReferred"))

                cbEvaluatedOutside.Checked = CBool(myReader("EvaluatedOutside"))
                ndtpEvalRecdDate.Text = DateText(myReader("EvalRecdDate"))
                cbEvalAgencyID.SelectedValue = DbValue(myReader("EvalAgencyID"))
            End If
            myReader.Close()
            myConnection.Close()
            ' Reached only on success. After an exception, Save and Cancel keep their previous
            ' visibility.
            Call Child_ResetButtons(False)
        Catch ex As Exception
            If myConnection IsNot Nothing Then myConnection.Close()
            MessageBox.Show(ex.ToString)
        Finally
            mLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Writes the controls to the Child row; True when saved.
    ''' </summary>
    Private Function Child_Save() As Boolean
        Try
            ' This only updates an existing row. If no row has this ChildID, zero rows change and
            ' the method still returns True.
            Dim mySql As String = "UPDATE [Child] SET LastName = @LastName, FirstName = @FirstName, MidName = @MidName, Aka = @Aka, " & _
                "NyeisID = @NyeisID, Eiid = @Eiid, Dob = @Dob, SexID = @SexID, LanguageID = @LanguageID, RegionID = @RegionID, " & _
                "DateAgeOut = @DateAgeOut, DateExtAgeOut = @DateExtAgeOut, CPSEApproved = @CPSEApproved, " & _
                "ContactLN = @ContactLN, ContactFN = @ContactFN, ContactRelation = @ContactRelation, Add1 = @Add1, Add2 = @Add2, " & _
                "Apt = @Apt, City = @City, State = @State, Zip = @Zip, Phone1 = @Phone1, Phone1Ext = @Phone1Ext, Phone2 = @Phone2, " & _
                "Phone2Ext = @Phone2Ext, Email = @Email, Note4Contact = @Note4Contact, MotherLN = @MotherLN, MotherFN = @MotherFN, " & _
                "FatherLN = @FatherLN, FatherFN = @FatherFN, FosName = @FosName, FosLastName = @FosLastName, FosFirstName = @FosFirstName, " & _
                "FosAdd1 = @FosAdd1, FosAdd2 = @FosAdd2, FosApt = @FosApt, FosCity = @FosCity, FosState = @FosState, FosZip = @FosZip, " & _
                "FosPhone = @FosPhone, FosExt = @FosExt, FosCell = @FosCell, FosFax = @FosFax, Note1 = @Note1, Note2 = @Note2, " & _
                "Service = @Service, Evaluation = @Evaluation, DateCalled = @DateCalled, Note4Program = @Note4Program, " & _
                "AgencyID = @AgencyID, DateReferred = @DateReferred, EvaluatedOutside = @EvaluatedOutside, " & _
                "EvalRecdDate = @EvalRecdDate, EvalAgencyID = @EvalAgencyID " & _
                "WHERE ChildID = @ChildID"
            ' Using disposes the connection on every exit, including exceptions, so this method
            ' needs no manual Close.
            Using myConnection As New SqlConnection(gConStr)
                myConnection.Open()
                Dim myCommand As New SqlCommand(mySql, myConnection)
                With myCommand.Parameters
                    ' Text fields are trimmed. An empty box is saved as an empty string, not NULL.
                    .AddWithValue("@LastName", tbLastName.Text.Trim)
                    .AddWithValue("@FirstName", tbFirstName.Text.Trim)
                    .AddWithValue("@MidName", tbMidName.Text.Trim)
                    .AddWithValue("@Aka", tbAka.Text.Trim)
                    .AddWithValue("@NyeisID", tbNyeisID.Text.Trim)
                    .AddWithValue("@Eiid", tbEiid.Text.Trim)
                    ' .Date drops any time part, so Dob is always stored at midnight.
                    .AddWithValue("@Dob", dtpDob.Value.Date)
                    .AddWithValue("@CPSEApproved", cbCPSEApproved.Checked)
                    .AddWithValue("@ContactLN", tbContactLN.Text.Trim)
                    .AddWithValue("@ContactFN", tbContactFN.Text.Trim)
                    .AddWithValue("@ContactRelation", tbContactRelation.Text.Trim)
                    .AddWithValue("@Add1", tbAdd1.Text.Trim)
                    .AddWithValue("@Add2", tbAdd2.Text.Trim)
                    .AddWithValue("@Apt", tbApt.Text.Trim)
                    .AddWithValue("@City", tbCity.Text.Trim)
                    .AddWithValue("@State", tbState.Text.Trim)
                    .AddWithValue("@Zip", tbZip.Text.Trim)
                    .AddWithValue("@Phone1", tbPhone1.Text.Trim)
                    .AddWithValue("@Phone1Ext", tbPhone1Ext.Text.Trim)
                    .AddWithValue("@Phone2", tbPhone2.Text.Trim)
                    .AddWithValue("@Phone2Ext", tbPhone2Ext.Text.Trim)
                    .AddWithValue("@Email", tbEmail.Text.Trim)
                    .AddWithValue("@Note4Contact", tbNote4Contact.Text.Trim)
                    .AddWithValue("@MotherLN", tbMotherLN.Text.Trim)
                    .AddWithValue("@MotherFN", tbMotherFN.Text.Trim)
                    .AddWithValue("@FatherLN", tbFatherLN.Text.Trim)
                    .AddWithValue("@FatherFN", tbFatherFN.Text.Trim)
                    .AddWithValue("@FosName", tbFosName.Text.Trim)
                    .AddWithValue("@FosLastName", tbFosLastName.Text.Trim)
                    .AddWithValue("@FosFirstName", tbFosFirstName.Text.Trim)
                    .AddWithValue("@FosAdd1", tbFosAdd1.Text.Trim)
                    .AddWithValue("@FosAdd2", tbFosAdd2.Text.Trim)
                    .AddWithValue("@FosApt", tbFosApt.Text.Trim)
                    .AddWithValue("@FosCity", tbFosCity.Text.Trim)
                    .AddWithValue("@FosState", tbFosState.Text.Trim)
                    .AddWithValue("@FosZip", tbFosZip.Text.Trim)
                    .AddWithValue("@FosPhone", tbFosPhone.Text.Trim)
                    .AddWithValue("@FosExt", tbFosExt.Text.Trim)
                    .AddWithValue("@FosCell", tbFosCell.Text.Trim)
                    .AddWithValue("@FosFax", tbFosFax.Text.Trim)
                    .AddWithValue("@Note1", tbNote1.Text.Trim)
                    .AddWithValue("@Note2", tbNote2.Text.Trim)
                    .AddWithValue("@Service", cbService.Checked)
                    .AddWithValue("@Evaluation", cbEvaluation.Checked)
                    .AddWithValue("@Note4Program", tbNote4Program.Text.Trim)
                    .AddWithValue("@EvaluatedOutside", cbEvaluatedOutside.Checked)
                    ' SqlClient binds parameters by name, so the order here need not follow the
                    ' SET list.
                    .AddWithValue("@ChildID", CLng(tbChildID.Text))
                End With
                ' The five lookup combos and five optional dates go through the IxlaZo helpers
                ' instead of AddWithValue. Each placeholder in mySql still needs a parameter with
                ' a matching name.
                IxlaZo.Sql.SqlHelper2.AddNullableOfInt32ToCommand(myCommand, "@SexID", cbSexID.SelectedValue)
                IxlaZo.Sql.SqlHelper2.AddNullableOfInt32ToCommand(myCommand, "@LanguageID", cbLanguageID.SelectedValue)
                IxlaZo.Sql.SqlHelper2.AddNullableOfInt32ToCommand(myCommand, "@RegionID", cbRegionID.SelectedValue)
                IxlaZo.Sql.SqlHelper2.AddNullableOfInt32ToCommand(myCommand, "@AgencyID", cbAgencyID.SelectedValue)
                IxlaZo.Sql.SqlHelper2.AddNullableOfInt32ToCommand(myCommand, "@EvalAgencyID", cbEvalAgencyID.SelectedValue)
                IxlaZo.Sql.SqlHelper2.AddNullableOfDateTimeToCommand(myCommand, "@DateAgeOut", IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(ndtpDateAgeOut.Text))
                IxlaZo.Sql.SqlHelper2.AddNullableOfDateTimeToCommand(myCommand, "@DateExtAgeOut", IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(ndtpDateExtAgeOut.Text))
                IxlaZo.Sql.SqlHelper2.AddNullableOfDateTimeToCommand(myCommand, "@DateCalled", IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(ndtpDateCalled.Text))
                IxlaZo.Sql.SqlHelper2.AddNullableOfDateTimeToCommand(myCommand, "@DateReferred", IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(ndtpDateReferred.Text))
                IxlaZo.Sql.SqlHelper2.AddNullableOfDateTimeToCommand(myCommand, "@EvalRecdDate", IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(ndtpEvalRecdDate.Text))
                ' Any SQL or conversion error lands in the Catch below, so the caller sees False
                ' and the buttons stay visible.
                myCommand.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            ' Shows only the message, unlike the loaders, which show the full exception.
            MessageBox.Show(ex.Message, "Error Saving Contact Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True shows Save and Cancel, False hides both. Visibility is the form's only record of
    ''' unsaved edits.
    ''' </summary>
    Private Sub Child_ResetButtons(ByVal bChanged As Boolean)
        btnSave.Visible = bChanged
        btnCancel.Visible = bChanged
    End Sub

    ''' <summary>
    ''' Any edit of a field under parent shows Save and Cancel.
    ''' </summary>
    Private Sub Watch_Changes(ByVal parent As Control)
        ' Recurses through nested containers, so fields inside group boxes or tabs are covered.
        ' TypeOf also matches derived types, and the first matching branch wins. Read-only text
        ' boxes such as display fields never trigger Save.
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is TextBox Then
                If Not DirectCast(ctl, TextBox).ReadOnly Then AddHandler ctl.TextChanged, AddressOf Field_Changed
            ElseIf TypeOf ctl Is CheckBox Then
                AddHandler DirectCast(ctl, CheckBox).CheckedChanged, AddressOf Field_Changed
            ElseIf TypeOf ctl Is ComboBox Then
                AddHandler DirectCast(ctl, ComboBox).SelectedIndexChanged, AddressOf Field_Changed
            ElseIf TypeOf ctl Is DateTimePicker Then
                AddHandler DirectCast(ctl, DateTimePicker).ValueChanged, AddressOf Field_Changed
            End If
            ' Recursion runs for any control with children, including one that matched a branch
            ' above.
            If ctl.HasChildren Then Watch_Changes(ctl)
        Next
    End Sub

    ''' <summary>
    ''' Maps DBNull to Nothing and passes every other value through unchanged.
    ''' </summary>
    Private Shared Function DbValue(ByVal value As Object) As Object
        If IsDBNull(value) Then Return Nothing
        Return value
    End Function

    ''' <summary>
    ''' IsDate is False for DBNull and for unparsable text, so both give an empty string.
    ''' </summary>
    Private Shared Function DateText(ByVal value As Object) As String
        If IsDate(value) Then Return String.Format("{0:d}", value)
        Return ""
    End Function
#End Region

#Region "Event handlers"
    Private Sub Field_Changed(ByVal sender As Object, ByVal e As EventArgs)
        ' Ignored while a load is in progress. Otherwise any single edit is enough to show Save
        ' and Cancel.
        If Not mLoading Then Call Child_ResetButtons(True)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Buttons are hidden only after a successful save. On failure they stay visible so the
        ' user can retry or cancel. The fields are not reloaded, so what is on screen stays as
        ' typed, untrimmed.
        If Child_Save() Then
            Call Child_ResetButtons(False)
            ' Refreshes the header labels, which come from the stored procedure and may depend on
            ' the names or IDs just saved.
            Call Display_SelectedCase()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards edits by re-reading the row, and Child_FormShow hides the buttons once it
        ' succeeds.
        Call Child_FormShow()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            ' Starts the system handler for mailto links. Nothing happens for a blank address, and
            ' a launch failure is reported through the message box.
            If tbEmail.Text.Trim <> "" Then Process.Start("mailto:" & tbEmail.Text.Trim)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
