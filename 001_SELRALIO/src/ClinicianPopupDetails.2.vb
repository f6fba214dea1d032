Imports System.Data.SqlClient

''' <summary>
''' A provider's profile and continuing-education hours, opened by the "Details" buttons with the
''' clinician's ID.
''' </summary>
Partial Public Class ClinicianPopupDetails

    ''' <summary>
    ''' The ID goes into tbClinicianID, which every later query parses back with CLng. The lookups
    ''' are loaded before the clinician is shown because the combo boxes need their lists before
    ''' SelectedValue can pick an entry.
    ''' </summary>
    Public Sub New(ByVal clinicianID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tbClinicianID.Text = clinicianID.ToString
        Call Load_Lookups()
        Call Clinician_FormShow()
        Call TrainingHour_FormShow()

    End Sub

#Region "Subroutines"
    Private Sub Load_Lookups()
        Try
            ' One language query fills both language boxes.
            Dim languages = ReadLookup("SELECT LanguageID, LanguageName FROM [Language] ORDER BY LanguageName", _
                Function(r) New Models.ChildDbLookupLanguage(r.GetInt32(0), r(1).ToString))
            SetLookup(cbLanguageID1, "LanguageID", "LanguageName", languages)
            SetLookup(cbLanguageID2, "LanguageID", "LanguageName", languages)
            SetLookup(cbDisciplineID, "DisciplineID", "DisciplineDesc", ReadLookup("SELECT DisciplineID, DisciplineDesc FROM [OpraProviderDiscipline] ORDER BY DisciplineDesc", _
                Function(r) New Models.OpraProviderDiscipline With {.DisciplineID = r.GetInt32(0), .DisciplineDesc = r(1).ToString}))
        Catch ex As Exception
            ' An error here also skips any lookup not yet set. For example, a failed language
            ' query leaves the discipline box empty.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads at most one row. If no clinician has this ID, the fields keep their designer defaults.
    ''' </summary>
    Private Sub Clinician_FormShow()
        Dim myConnection As SqlConnection = Nothing
        Try
            myConnection = New SqlConnection(gConStr)
            myConnection.Open()
            Dim myCommand As New SqlCommand("SELECT * FROM [dbo].[Clinician] WHERE [ClinicianID] = @ClinicianID", myConnection)
            myCommand.Parameters.AddWithValue("@ClinicianID", CLng(tbClinicianID.Text))
            Dim myReader As SqlDataReader = myCommand.ExecuteReader()
            If myReader.Read Then
                lblName.Text = myReader("LastName").ToString & ", " & myReader("FirstName").ToString
                tbLastName.Text = myReader("LastName").ToString
                tbFirstName.Text = myReader("FirstName").ToString
                tbMidName.Text = myReader("MidName").ToString
                tbCompany.Text = myReader("Company").ToString
                tbAdd1.Text = myReader("Add1").ToString
                tbAdd2.Text = myReader("Add2").ToString
                tbCity.Text = myReader("City").ToString
                tbState.Text = myReader("State").ToString
                tbZip.Text = myReader("Zip").ToString
                tbPhone1.Text = myReader("Phone1").ToString
                tbPhone1Ext.Text = myReader("Phone1Ext").ToString
                tbPhone2.Text = myReader("Phone2").ToString
                tbPhone2Ext.Text = myReader("Phone2Ext").ToString
                tbCellular1.Text = myReader("Cellular1").ToString
                tbCellular2.Text = myReader("Cellular2").ToString
                tbFax.Text = myReader("Fax").ToString
                tbEmail.Text = myReader("Email").ToString
                tbEmail2.Text = myReader("Email2").ToString
                ' DateText turns NULL or non-date values into an empty string, so the date pickers
                ' get text rather than DBNull.
                ndtpDob.Text = DateText(myReader("Dob"))
                tbSsn.Text = myReader("Ssn").ToString
                tbLicenseNum.Text = myReader("LicenseNum").ToString
                cbLicensePermanent.Checked = CBool(myReader("LicensePermanent"))
                ndtpLicenseExpiration.Text = DateText(myReader("LicenseExpiration"))
                ' DbValue hands the combo box Nothing in place of DBNull, so a NULL column sets it
                ' to Nothing.
                cbDisciplineID.SelectedValue = DbValue(myReader("DisciplineID"))
                tbTaxonomyCode.Text = myReader("TaxonomyCode").ToString
                tbNpi.Text = myReader("Npi").ToString
                tbEin.Text = myReader("Ein").ToString
                tbStateID.Text = myReader("StateID").ToString
                tbScid.Text = myReader("Scid").ToString
                cbServiceCoordinator.Checked = CBool(myReader("ServiceCoordinator"))
                cbRenderingProvider.Checked = CBool(myReader("RenderingProvider"))
                cbReferringProvider.Checked = CBool(myReader("ReferringProvider"))
                cbEvaluationProvider.Checked = CBool(myReader("EvaluationProvider"))
                cbIncorporate.Checked = CBool(myReader("Incorporate"))
                cbInactive.Checked = CBool(myReader("Inactive"))
                cbHoldPayment.Checked = CBool(myReader("HoldPayment"))
                cbLanguageID1.SelectedValue = DbValue(myReader("LanguageID1"))
                cbLanguageID2.SelectedValue = DbValue(myReader("LanguageID2"))
                ndtpDateEmpStart.Text = DateText(myReader("DateEmpStart"))
                ndtpDateEmpEnd.Text = DateText(myReader("DateEmpEnd"))
            End If
            myReader.Close()
            myConnection.Close()
        Catch ex As Exception
            If myConnection IsNot Nothing Then myConnection.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The hours per year (summary) and each training completed (details), newest first.
    ''' </summary>
    Private Sub TrainingHour_FormShow()
        Try
            ' The summary grid groups the hours by the year completed. For example, trainings of 3
            ' and 2.5 hours in the same year give one row of 5.5. Both grids are ordered newest
            ' first.
            UltraGrid2.DataSource = TrainingHour_List("SELECT YEAR(DateCompleted) AS [Year], SUM(Hours) AS [Total Hours] FROM [Clinician_TrainingHour] " & _
                "WHERE ClinicianID = @ClinicianID GROUP BY YEAR(DateCompleted) ORDER BY YEAR(DateCompleted) DESC")
            UltraGrid1.DataSource = TrainingHour_List("SELECT DateCompleted AS [Date Completed], Hours, Comment FROM [Clinician_TrainingHour] " & _
                "WHERE ClinicianID = @ClinicianID ORDER BY DateCompleted DESC")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Function TrainingHour_List(ByVal mySql As String) As DataTable
        Using myConnection As New SqlConnection(gConStr)
            Dim myAdapter As New SqlDataAdapter(mySql, myConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("@ClinicianID", CLng(tbClinicianID.Text))
            Dim myTable As New DataTable
            myAdapter.Fill(myTable)
            Return myTable
        End Using
    End Function

    ''' <summary>
    ''' Maps DBNull to Nothing and returns every other value unchanged.
    ''' </summary>
    Private Shared Function DbValue(ByVal value As Object) As Object
        If IsDBNull(value) Then Return Nothing
        Return value
    End Function

    Private Shared Function DateText(ByVal value As Object) As String
        ' "{0:d}" gives the short date pattern of the current culture, with no time part.
        If IsDate(value) Then Return String.Format("{0:d}", value)
        Return ""
    End Function
#End Region

#Region "Event handlers"
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            ' With a blank address nothing happens. Otherwise the mailto link opens the system's
            ' mail program.
            If tbEmail.Text.Trim <> "" Then Process.Start("mailto:" & tbEmail.Text.Trim)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnGoogleMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogleMap.Click
        Try
            ' Add2 is left out of the address. Blank parts leave extra spaces between words, and
            ' only the ends are trimmed.
            Dim address As String = tbAdd1.Text.Trim & " " & tbCity.Text.Trim & " " & tbState.Text.Trim & " " & tbZip.Text.Trim
            ' EscapeDataString encodes the spaces and other reserved characters so the address
            ' fits in the query string.
            Process.Start("https://www.google.com/maps/search/?api=1&query=" & Uri.EscapeDataString(address.Trim))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
