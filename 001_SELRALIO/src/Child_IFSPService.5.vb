Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports IxlaZo.Windows
Imports SELRALIO.Models

Partial Public Class Child_IFSPService
    ''' <summary>
    ''' True while the form itself fills the controls, so the change handlers leave the groups unmarked.
    ''' </summary>
    Dim bLoading As Boolean = False
    ''' <summary>
    ''' The Service columns the service group writes, in the order Service_AddParameters adds them.
    ''' </summary>
    Const SVC_COLS As String = "SvcName, SvcTypeID, MethodID, LocationID, SvcBegin, SvcEnd, Days, Mins, Weeks, Units, UnitsUsed, BillingRate, FrequencyID, Status, NyeisAuthNum, AuthNum, DiagID1, DiagID2, Diag10ID1, Diag10ID2, ReferringID, ReferringName, ClinicianID, ClinicianName, AssignmentBegin, AssignmentEnd, PayableRate, RateChangeID, RateExtraID, HoldPayment, Prescription, PrescriptionStart, PrescriptionEnd, Note"

#Region "Loading"
    ''' <summary>
    ''' Fills every lookup combo, sets what the two list boxes display and return, then loads the
    ''' child's IFSPs. That load in turn fills the IFSP form, the service list and the notes of the
    ''' shown service. bLoading stays True for the whole run, so change handlers fired by the combos
    ''' (for example cbSvcCoordID or cbRateChangeID) do not turn the Save buttons yellow. The
    ''' Finally block clears the flag and closes the DatabaseManager connection even when a lookup
    ''' query fails.
    ''' </summary>
    Private Sub InitControls()
        Dim dbManager As New DatabaseManager
        Try
            bLoading = True
            SetLookup(cbSvcCoordID, "SvcCoordID", "LastName", New Dao.SvcCoordLookupDao(dbManager).ListSvcCoordsLookup())
            SetLookup(cbEventID, "EventID", "EventDesc", New Dao.ChildNoteEventDao(dbManager).ListChildNoteEvents())
            ' ReadLookup gets the query and a function that turns each reader row into a lookup
            ' item, with column 0 as the integer ID and column 1 as the text.
            SetLookup(cbIFSPType, "IFSPTypeID", "IFSPTypeDesc", ReadLookup("SELECT IFSPTypeID, IFSPTypeDesc FROM IFSP_Type ORDER BY IFSPTypeID", Function(r) New ChildDbLookupIFSPType(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbSvcTypeID, "SvcTypeID", "SvcName", ReadLookup("SELECT SvcTypeID, SvcName FROM Service_Type ORDER BY SvcName", Function(r) New ChildDbLookupServiceType(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbMethodID, "MethodID", "MethodName", ReadLookup("SELECT MethodID, MethodName FROM Service_Method ORDER BY MethodID", Function(r) New ChildDbLookupMethod(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbLocationID, "LocationID", "LocationName", ReadLookup("SELECT LocationID, LocationName FROM Service_Location ORDER BY LocationID", Function(r) New ChildDbLookupLocation(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbFrequencyID, "FrequencyID", "FrequencyName", ReadLookup("SELECT FrequencyID, FrequencyName FROM Service_Frequency ORDER BY FrequencyID", Function(r) New ChildDbLookupServiceFrequency(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbStatus, "StatusID", "StatusDesc", ReadLookup("SELECT StatusID, StatusDesc FROM Service_Status ORDER BY StatusID", Function(r) New ChildDbLookupServiceStatus(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbRateChangeID, "RateChangeID", "RateChangeDesc", ReadLookup("SELECT RateChangeID, RateChangeDesc FROM Service_RateChange ORDER BY RateChangeID", Function(r) New ChildDbLookupServiceRateChange(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbRateExtraID, "RateExtraID", "RateExtraDesc", ReadLookup("SELECT RateExtraID, RateExtraDesc FROM Service_RateExtra ORDER BY RateExtraID", Function(r) New ChildDbLookupServiceRateExtra(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbDiagID1, "DiagID", "DiagCode", ReadLookup("SELECT DiagID, DiagCode FROM Billing_DiagCode ORDER BY DiagCode", Function(r) New ChildDbLookupDiagCode1(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbDiagID2, "DiagID", "DiagCode", ReadLookup("SELECT DiagID, DiagCode FROM Billing_DiagCode ORDER BY DiagCode", Function(r) New ChildDbLookupDiagCode2(r.GetInt32(0), r(1).ToString)))
            ' Both Diag10 combos leave out rows with DiagID 1 or below, unlike the two diagnosis
            ' lists just above.
            SetLookup(cbDiag10ID1, "DiagID", "DiagCode", ReadLookup("SELECT DiagID, DiagCode FROM Billing_DiagCode10 WHERE DiagID > 1 ORDER BY DiagCode", Function(r) New ChildDbLookupDiagCode10(r.GetInt32(0), r(1).ToString)))
            SetLookup(cbDiag10ID2, "DiagID", "DiagCode", ReadLookup("SELECT DiagID, DiagCode FROM Billing_DiagCode10 WHERE DiagID > 1 ORDER BY DiagCode", Function(r) New ChildDbLookupDiagCode10(r.GetInt32(0), r(1).ToString)))
            ' These are set before IFSP_LoadListbox binds the lists, so SelectedValue returns
            ' Ifspid and ServiceID, which the load and show routines convert with CLng.
            lstIFSP.DisplayMember = "IFSPYear"
            lstIFSP.ValueMember = "Ifspid"
            lstService.DisplayMember = "SvcName"
            lstService.ValueMember = "ServiceID"
            ' tbChildID must already hold a numeric child ID; otherwise CLng throws and the Catch
            ' shows the error.
            IFSP_LoadListbox(CLng(tbChildID.Text))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            dbManager.CloseConnection()
            bLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' Fill opens and closes the connection itself, so no Open call is needed. The returned table
    ''' stays usable after the Using block disposes the connection.
    ''' </summary>
    Private Function ReadTable(ByVal sSQL As String, ByVal ParamArray params() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Using conn As New SqlConnection(gConStr)
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddRange(params)
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Opens a connection for this one call and returns the first column of the first row. It
    ''' returns Nothing when the statement yields no rows, which is the case for the plain INSERT,
    ''' UPDATE and DELETE calls made through it.
    ''' </summary>
    Private Function RunSql(ByVal sSQL As String, ByVal ParamArray params() As SqlParameter) As Object
        Using conn As New SqlConnection(gConStr)
            conn.Open()
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddRange(params)
            Return cmd.ExecuteScalar()
        End Using
    End Function
    ''' <summary>
    ''' ADO.NET treats a parameter whose Value is Nothing as not supplied, so Nothing is replaced by
    ''' DBNull.Value and the column is written as NULL.
    ''' </summary>
    Private Function P(ByVal name As String, ByVal value As Object) As SqlParameter
        Return New SqlParameter(name, If(value Is Nothing, System.DBNull.Value, value))
    End Function
    ''' <summary>
    ''' An empty or invalid picker text gives Nothing, which P turns into a NULL date.
    ''' </summary>
    Private Function DateOrNull(ByVal ndtp As NullableDateTimePicker) As Object
        If IsDate(ndtp.Text) Then Return DateTime.Parse(ndtp.Text)
        Return Nothing
    End Function
    ''' <summary>
    ''' Any text IsNumeric accepts is stored as a Decimal, so "12.50" becomes 12.5. Blank or
    ''' non-numeric text gives Nothing and so NULL.
    ''' </summary>
    Private Function NumOrNull(ByVal tb As TextBox) As Object
        If IsNumeric(tb.Text) Then Return CDec(tb.Text)
        Return Nothing
    End Function
    ''' <summary>
    ''' The read-side counterpart of P: a NULL column becomes Nothing, which can be assigned to a
    ''' combo's SelectedValue to clear it.
    ''' </summary>
    Private Function DbValue(ByVal o As Object) As Object
        If IsDBNull(o) Then Return Nothing
        Return o
    End Function
    ''' <summary>
    ''' Uses the current culture's short-date format. NULL or any non-date gives an empty string,
    ''' which leaves the picker blank.
    ''' </summary>
    Private Function DateText(ByVal o As Object) As String
        If IsDate(o) Then Return String.Format("{0:d}", o)
        Return ""
    End Function
    ''' <summary>
    ''' Fills the header labels from the first row returned for tbChildID; if no row comes back, the
    ''' labels keep their current text.
    ''' </summary>
    Private Sub Display_SelectedCase()
        Try
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                ' The command text calls the stored procedure with @ChildID as its positional
                ' argument, so the procedure's own parameter name does not have to match.
                Dim cmd As New SqlCommand("sp_EI_Display_Child_Info @ChildID", conn)
                cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    lblName.Text = dr("ChildName").ToString
                    lblNyeisID.Text = dr("NyeisID").ToString
                    lblEIID.Text = dr("EIID").ToString
                    lblDOB.Text = dr("Dob").ToString
                    lblAgeOut.Text = dr("DateAgeOut").ToString
                    lblRegion.Text = dr("RegionName").ToString
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The header is shown first. Both reset routines read tbIfspid and tbServiceID, so the button
    ''' states reflect whatever those boxes hold at this moment.
    ''' </summary>
    Private Sub Child_IFSPService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Display_SelectedCase()
        Call IFSP_ResetButtons()
        Call Service_ResetButtons()
    End Sub
#End Region
#Region "IFSP"
    ''' <summary>
    ''' Lists the child's IFSPs, newest first, and shows NewIFSPID when set, else the one that was
    ''' selected, else the first.
    ''' </summary>
    Private Sub IFSP_LoadListbox(ByVal iChildID As Long)
        ' bLoading is saved and restored rather than simply cleared. When InitControls or another
        ' loader already holds it, this nested call therefore does not end the loading state
        ' early. The same pattern repeats in IFSP_ShowSelected and in the service routines.
        Dim wasLoading As Boolean = bLoading
        Try
            bLoading = True
            ' The target is read before DataSource is replaced, because rebinding resets the
            ' list's selection. NewIFSPID takes priority, so an IFSP just saved is shown even if
            ' another one was selected.
            Dim selectID As Object = If(NewIFSPID > 0, NewIFSPID, lstIFSP.SelectedValue)
            ' Each item reads "effective - end" in short dates, with a blank side for a missing
            ' date. The newest effective date comes first, and IFSPID breaks ties.
            Dim lst As List(Of IfspLookup) = ReadLookup("SELECT IFSPID, ChildID, DateEffective, DateEnd FROM IFSP WHERE ChildID = @ChildID ORDER BY DateEffective DESC, IFSPID DESC", _
                Function(r) New IfspLookup(r.GetInt64(0), r.GetInt64(1), DateText(r(2)) & " - " & DateText(r(3))), New SqlParameter("@ChildID", iChildID))
            lstIFSP.DataSource = lst
            ' The ID is applied only when it is still in the list. After a delete the removed ID
            ' is missing, so the list keeps its default selection, the first item.
            If selectID IsNot Nothing AndAlso lst.Exists(Function(i) i.Ifspid = CLng(selectID)) Then
                lstIFSP.SelectedValue = CLng(selectID)
            End If
            ' NewIFSPID is used once; clearing it lets later reloads keep the user's own
            ' selection.
            NewIFSPID = 0
            IFSP_ShowSelected()
        Finally
            bLoading = wasLoading
        End Try
    End Sub
    ''' <summary>
    ''' Clears the IFSP fields and redisplays the selected IFSP, then chains to the service list.
    ''' Services, the unit summary and the notes therefore all follow the IFSP selection.
    ''' </summary>
    Private Sub IFSP_ShowSelected()
        Dim wasLoading As Boolean = bLoading
        Try
            bLoading = True
            IFSP_FormClear()
            ' With no IFSPs the form stays cleared, tbIfspid stays empty and the service list
            ' loads empty.
            If lstIFSP.SelectedValue IsNot Nothing Then
                IFSP_FormShow(CLng(lstIFSP.SelectedValue))
            End If
            lblIFSPCount.Text = lstIFSP.Items.Count.ToString & " IFSP(s)"
            ' Calling Service_LoadListbox here keeps the service list tied to the IFSP now in
            ' tbIfspid, including emptying it when no IFSP is selected.
            Service_LoadListbox()
            IFSP_ResetButtons()
        Finally
            bLoading = wasLoading
        End Try
    End Sub
    ''' <summary>
    ''' Copies the IFSP row into the controls. tbIfspid, filled here, is what the service list, the
    ''' buttons and the delete use as the current IFSP.
    ''' </summary>
    Private Sub IFSP_FormShow(ByVal oIFSPID As Long)
        Try
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                Dim cmd As New SqlCommand("SELECT * FROM [IFSP] WHERE [IFSPID] = @IFSPID", conn)
                cmd.Parameters.AddWithValue("@IFSPID", oIFSPID)
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    tbIfspid.Text = dr("IFSPID").ToString
                    ' DbValue turns NULL into Nothing, so a missing type or coordinator clears the
                    ' combo's selection.
                    cbIFSPType.SelectedValue = DbValue(dr("IFSPType"))
                    cbSvcCoordID.SelectedValue = DbValue(dr("SvcCoordID"))
                    ndtpDateReceivedIFSP.Text = DateText(dr("DateReceivedIFSP"))
                    ndtpDateEffective.Text = DateText(dr("DateEffective"))
                    ndtpDateEnd.Text = DateText(dr("DateEnd"))
                    ndtpDateDischarged.Text = DateText(dr("DateDischarged"))
                    ndtpDateReview.Text = DateText(dr("DateReview"))
                    ndtpOriginalEffectiveDate.Text = DateText(dr("OriginalEffectiveDate"))
                    ndtpM6DateApproved.Text = DateText(dr("M6DateApproved"))
                    ndtpM6DateConsent.Text = DateText(dr("M6DateConsent"))
                    ndtpM12DateApproved.Text = DateText(dr("M12DateApproved"))
                    ndtpM12DateConsent.Text = DateText(dr("M12DateConsent"))
                    ndtpProgRpt3mDue.Text = DateText(dr("ProgRpt3mDue"))
                    ndtpProgRpt6mDue.Text = DateText(dr("ProgRpt6mDue"))
                    ndtpProgRpt9mDue.Text = DateText(dr("ProgRpt9mDue"))
                    ndtpProgRpt12mDue.Text = DateText(dr("ProgRpt12mDue"))
                    ' The six check boxes read their columns through CBool.
                    cbReviewCompleted.Checked = CBool(dr("ReviewCompleted"))
                    cbBillingWaiver.Checked = CBool(dr("BillingWaiver"))
                    cbPending.Checked = CBool(dr("Pending"))
                    cbRenewalCompleted.Checked = CBool(dr("RenewalCompleted"))
                    cbFap.Checked = CBool(dr("Fap"))
                    cbCPSEApproved.Checked = CBool(dr("CPSEApproved"))
                    tbIfspNote.Text = dr("Note").ToString
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Save and Cancel show while an IFSP is shown or being added; Add New and Delete while none is
    ''' being added.
    ''' </summary>
    Private Sub IFSP_ResetButtons()
        ' Example: in add mode, Add New and Delete hide, Save and Cancel show, and the IFSP list
        ' and service group are disabled. Outside add mode with no IFSP shown, only Add New stays
        ' visible.
        Dim shown As Boolean = IfspAddMode OrElse tbIfspid.Text <> ""
        btnAddNewIFSP.Visible = Not IfspAddMode
        btnDeleteIFSP.Visible = Not IfspAddMode AndAlso tbIfspid.Text <> ""
        btnSaveIFSP.Visible = shown
        btnCancelIFSP.Visible = shown
        ' Resetting the color clears the yellow "unsaved" mark set by IFSP_Changed.
        btnSaveIFSP.BackColor = Control.DefaultBackColor
        btnCalDueDate.Enabled = shown
        btnSvcCoordSearch.Visible = shown
        lstIFSP.Enabled = Not IfspAddMode
        ' Service editing is locked while a new IFSP is entered, since the new one has no IFSPID
        ' for services to attach to.
        grpService.Enabled = Not IfspAddMode
    End Sub
    Private Sub IFSP_Changed()
        ' Yellow marks unsaved edits. Changes made while bLoading is True, such as filling the
        ' form, leave the button alone.
        If Not bLoading Then btnSaveIFSP.BackColor = Color.Yellow
    End Sub
    Private Sub lstIFSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstIFSP.Click
        ' Re-reads the chosen IFSP from the database, so unsaved edits to the previously shown one
        ' are discarded.
        IFSP_ShowSelected()
    End Sub
    Private Sub btnAddNewIFSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewIFSP.Click
        ' bLoading covers the clears so the emptied controls do not mark Save yellow; it is
        ' released before the buttons are reset.
        bLoading = True
        IfspAddMode = True
        IFSP_FormClear()
        ' The previous IFSP's services are unbound so none stay listed while a new IFSP, which has
        ' no services yet, is entered.
        lstService.DataSource = New List(Of ServiceLookup)
        Service_FormClear()
        bLoading = False
        IFSP_ResetButtons()
        Service_ResetButtons()
        ndtpDateEffective.Focus()
    End Sub
    Private Sub btnCancelIFSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelIFSP.Click
        ' Add mode ends before IFSP_ShowSelected so the button reset re-enables the list and
        ' service group. The selected IFSP is then reloaded over any entered values.
        IfspAddMode = False
        IFSP_ShowSelected()
    End Sub
    Private Sub btnDeleteIFSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteIFSP.Click
        Try
            ' Checks the services listed for the shown IFSP; the IFSP row is deleted only when
            ' that list is empty.
            If lstService.Items.Count > 0 Then
                MessageBox.Show("Please delete the services of this IFSP first...")
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to delete this IFSP?", "Confirm Process", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The reload no longer finds the deleted ID, so the first remaining IFSP is shown.
                RunSql("DELETE FROM [IFSP] WHERE [IFSPID] = @IFSPID", P("@IFSPID", CLng(tbIfspid.Text)))
                IFSP_LoadListbox(CLng(tbChildID.Text))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' "Get Rpt Due Date": the 6-month review and the progress reports fall 3, 6, 9 and 12 months
    ''' after the effective date.
    ''' </summary>
    Private Sub btnCalDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalDueDate.Click
        ' The due dates are computed only from a valid effective date; otherwise nothing changes.
        If Not IsDate(ndtpDateEffective.Text) Then
            MessageBox.Show("Please enter a valid start date...")
            ndtpDateEffective.Focus()
            Exit Sub
        End If
        Dim dEffective As Date = CDate(ndtpDateEffective.Text)
        ' AddMonths keeps the day of the month, clamped to the target month's last day. For
        ' example, an effective date on the 31st gives the 30th when the target month has 30 days.
        ' The review and the 6-month report get the same date.
        ndtpDateReview.Text = DateText(dEffective.AddMonths(6))
        ndtpProgRpt3mDue.Text = DateText(dEffective.AddMonths(3))
        ndtpProgRpt6mDue.Text = DateText(dEffective.AddMonths(6))
        ndtpProgRpt9mDue.Text = DateText(dEffective.AddMonths(9))
        ndtpProgRpt12mDue.Text = DateText(dEffective.AddMonths(12))
        ' Marks Save yellow, since the computed due dates are not yet stored.
        IFSP_Changed()
    End Sub
    Private Sub IFSP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBillingWaiver.CheckedChanged, cbCPSEApproved.CheckedChanged, cbFap.CheckedChanged, cbPending.CheckedChanged, cbRenewalCompleted.CheckedChanged, cbReviewCompleted.CheckedChanged, tbIfspNote.TextChanged
        IFSP_Changed()
    End Sub
    Private Sub cbSvcCoordID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSvcCoordID.SelectedIndexChanged
        ' Details needs a coordinator ID above 1, the same IDs the coordinator search returns.
        btnSvcCoordDetails.Enabled = cbSvcCoordID.SelectedValue IsNot Nothing AndAlso CLng(cbSvcCoordID.SelectedValue) > 1
        IFSP_Changed()
    End Sub
    Private Sub btnSvcCoordSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSvcCoordSearch.Click
        ' Opens the coordinator search panel over the other controls and puts the cursor in its
        ' keyword box.
        UltraExpandableGroupBox2.Expanded = True
        UltraExpandableGroupBox2.BringToFront()
        txtSearchString4SC.Focus()
    End Sub
    Private Sub btnSearch4SC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch4SC.Click
        Try
            ' The keyword is wrapped in % and matched anywhere in last name, first name, SCID or
            ' company. An empty keyword therefore lists every coordinator with an ID above 1.
            Dim dt As DataTable = ReadTable("SELECT SvcCoordID, SCID, LastName, FirstName, Company, Phone1, Email FROM SvcCoord WHERE SvcCoordID > 1 AND (LastName LIKE @Key OR FirstName LIKE @Key OR SCID LIKE @Key OR Company LIKE @Key) ORDER BY LastName, FirstName", _
                P("@Key", "%" & txtSearchString4SC.Text.Trim & "%"))
            DataGrid2.DataSource = dt
            lblRowCount4SC.Text = dt.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the three search grids: a click highlights the whole current row, so the row a
    ''' double-click will take is visible.
    ''' </summary>
    Private Sub DataGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Click, DataGrid2.Click, DataGrid3.Click
        Dim dg As DataGrid = CType(sender, DataGrid)
        If dg.DataSource IsNot Nothing AndAlso dg.CurrentRowIndex >= 0 Then dg.Select(dg.CurrentRowIndex)
    End Sub
    ''' <summary>
    ''' Returns the bound DataRowView of the grid's current row through its BindingContext, or
    ''' Nothing before any search has filled the grid.
    ''' </summary>
    Private Function DataGrid_CurrentRow(ByVal dg As DataGrid) As DataRowView
        If dg.DataSource Is Nothing OrElse dg.CurrentRowIndex < 0 Then Return Nothing
        Return CType(dg.BindingContext(dg.DataSource, dg.DataMember).Current, DataRowView)
    End Function
    Private Sub DataGrid2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid2.DoubleClick
        Dim row As DataRowView = DataGrid_CurrentRow(DataGrid2)
        If row Is Nothing Then Exit Sub
        ' Setting the combo fires its SelectedIndexChanged handler, which updates the Details
        ' button and marks the IFSP unsaved.
        cbSvcCoordID.SelectedValue = CLng(row("SvcCoordID"))
        UltraExpandableGroupBox2.Expanded = False
    End Sub
    ''' <summary>
    ''' The popup shows a Clinician: the coordinator's own is the one with the coordinator's user name.
    ''' </summary>
    Private Sub btnSvcCoordDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSvcCoordDetails.Click
        Try
            ' Matches the coordinator to a clinician by equal UserName; ExecuteScalar yields the
            ' first match's ClinicianID.
            Dim clinicianID As Object = RunSql("SELECT c.ClinicianID FROM Clinician c INNER JOIN SvcCoord s ON s.UserName = c.UserName WHERE s.SvcCoordID = @SvcCoordID", _
                P("@SvcCoordID", CLng(cbSvcCoordID.SelectedValue)))
            ' Nothing means no matching row, and DBNull means a match whose ClinicianID is NULL;
            ' both stop before the popup opens.
            If clinicianID Is Nothing OrElse IsDBNull(clinicianID) Then
                MessageBox.Show("This service coordinator has no provider profile.")
                Exit Sub
            End If
            Dim f As New ClinicianPopupDetails(CLng(clinicianID))
            f.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region
#Region "Service"
    ''' <summary>
    ''' Lists the services of the shown IFSP and shows NewServiceID when set, else the one that was
    ''' selected, else the first.
    ''' </summary>
    Private Sub Service_LoadListbox()
        ' Uses the same save-and-restore of bLoading as IFSP_LoadListbox, so the caller's flag is
        ' unchanged afterwards.
        Dim wasLoading As Boolean = bLoading
        Try
            bLoading = True
            ' Read before rebinding for the same reason as in IFSP_LoadListbox.
            Dim selectID As Object = If(NewServiceID > 0, NewServiceID, lstService.SelectedValue)
            Dim lst As New List(Of ServiceLookup)
            ' With no IFSP shown (tbIfspid empty), the list is bound to an empty list, which
            ' clears the service form below.
            If tbIfspid.Text <> "" Then
                ' Items read "service name - clinician name" in begin-date order, with ServiceID
                ' breaking ties.
                lst = ReadLookup("SELECT ServiceID, IFSPID, SvcName, ClinicianName FROM [Service] WHERE IFSPID = @IFSPID ORDER BY SvcBegin, ServiceID", _
                    Function(r) New ServiceLookup(r.GetInt64(0), r.GetInt64(1), r(2).ToString & " - " & r(3).ToString), New SqlParameter("@IFSPID", CLng(tbIfspid.Text)))
            End If
            lstService.DataSource = lst
            If selectID IsNot Nothing AndAlso lst.Exists(Function(s) s.ServiceID = CLng(selectID)) Then
                lstService.SelectedValue = CLng(selectID)
            End If
            ' NewServiceID, set by save or clone, is consumed here so the next reload keeps the
            ' user's choice.
            NewServiceID = 0
            Service_ShowSelected()
        Finally
            bLoading = wasLoading
        End Try
    End Sub
    Private Sub Service_ShowSelected()
        Dim wasLoading As Boolean = bLoading
        Try
            bLoading = True
            Service_FormClear()
            ' The notes grid is emptied first so a previous service's notes never remain when
            ' nothing is selected.
            UltraGrid4Note.DataSource = Nothing
            If lstService.SelectedValue IsNot Nothing Then
                Service_FormShow(CLng(lstService.SelectedValue))
                ' The unit summary and notes both read tbServiceID, so they must run after
                ' Service_FormShow has filled it.
                Service_ShowUnitSummary()
                Display_ServiceNote()
            Else
                Service_ResetButtons()
            End If
            lblSvcCount.Text = lstService.Items.Count.ToString & " Service(s)"
        Finally
            bLoading = wasLoading
        End Try
    End Sub
    ''' <summary>
    ''' Fills the used and available units for the shown service from the procedure's first row;
    ''' both boxes stay as cleared if no row comes back.
    ''' </summary>
    Private Sub Service_ShowUnitSummary()
        Try
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                ' Runs through EXEC with a positional parameter, as in Display_SelectedCase.
                Dim cmd As New SqlCommand("EXEC sp_EI_Display_Service_UnitSummary @ServiceID", conn)
                cmd.Parameters.AddWithValue("@ServiceID", CLng(tbServiceID.Text))
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    tbActualUsed.Text = dr("ActualUsed").ToString
                    tbUnitAvailable.Text = dr("UnitsAvailable").ToString
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Save and Cancel show while a service is shown or being added; the rest only for a saved service.
    ''' </summary>
    Private Sub Service_ResetButtons()
        ' hasSvc means a saved service is shown and none is being added. Example: in add mode, Add
        ' New, Delete, Clone, both OPRA buttons and the note buttons are off, while Save, Cancel
        ' and the search buttons show. With no IFSP and no service shown, everything hides.
        Dim hasSvc As Boolean = tbServiceID.Text <> "" AndAlso Not SvcAddMode
        Dim shown As Boolean = SvcAddMode OrElse hasSvc
        ' Add New needs a shown IFSP, because new services are inserted under tbIfspid.
        btnAddNewSvc.Visible = tbIfspid.Text <> "" AndAlso Not SvcAddMode
        btnDeleteSvc.Visible = hasSvc
        btnSaveSvc.Visible = shown
        btnCancelSvc.Visible = shown
        btnSaveSvc.BackColor = Control.DefaultBackColor
        btnClone.Visible = hasSvc
        btnClone.Enabled = hasSvc
        btnUpdatePTOTOpra.Visible = hasSvc
        btnUpdateSLPOpra.Visible = hasSvc
        btnTherapistSearch.Visible = shown
        btnFindReferring.Visible = shown
        btnGetPayRate.Visible = shown
        lstService.Enabled = Not SvcAddMode
        ' Notes need a saved ServiceID, so the note buttons stay disabled while a service is being
        ' added.
        btnInsertNote.Enabled = hasSvc
        btnEditNote.Enabled = hasSvc
        btnDeleteNote.Enabled = hasSvc
    End Sub
    Private Sub Service_Changed()
        ' Same rule as IFSP_Changed, applied to the service Save button.
        If Not bLoading Then btnSaveSvc.BackColor = Color.Yellow
    End Sub
    Private Sub Service_AddParameters(ByVal cmd As SqlCommand)
        Dim values() As Object = {cbSvcTypeID.SelectedText, cbSvcTypeID.SelectedValue, cbMethodID.SelectedValue, cbLocationID.SelectedValue, _
            DateOrNull(ndtpSvcBegin), DateOrNull(ndtpSvcEnd), NumOrNull(tbDays), NumOrNull(tbMins), NumOrNull(tbWeeks), NumOrNull(tbUnits), NumOrNull(tbUnitsUsed), _
            NumOrNull(tbBillingRate), cbFrequencyID.SelectedValue, cbStatus.SelectedValue, tbNyeisAuthNum.Text.Trim, tbAuthNum.Text.Trim, _
            cbDiagID1.SelectedValue, cbDiagID2.SelectedValue, cbDiag10ID1.SelectedValue, cbDiag10ID2.SelectedValue, _
            CLng(tbReferringID.Text), tbReferringName.Text, CLng(tbClinicianID.Text), tbClinicianName.Text, _
            DateOrNull(ndtpAssignmentBegin), DateOrNull(ndtpAssignmentEnd), NumOrNull(tbPayableRate), cbRateChangeID.SelectedValue, cbRateExtraID.SelectedValue, _
            cbHoldPayment.Checked, cbPrescription.Checked, DateOrNull(ndtpPrescriptionStart), DateOrNull(ndtpPrescriptionEnd), tbSvcNote.Text.Trim}
        ' Splitting on "," leaves a leading space on every name but the first; Trim removes it
        ' before the name is used.
        Dim cols() As String = SVC_COLS.Split(","c)
        For i As Integer = 0 To cols.Length - 1
            cmd.Parameters.Add(P("@" & cols(i).Trim, values(i)))
        Next
        ' These two are added after the loop, so they do not depend on the column order.
        cmd.Parameters.Add(P("@UserName", gUserName))
        cmd.Parameters.Add(P("@Now", DateTime.Now))
    End Sub
    ''' <summary>
    ''' Adds the service to the shown IFSP in add mode, else updates the shown one; then lists the
    ''' services again with this one shown.
    ''' </summary>
    Private Sub Service_FormSave()
        ' The SQL text is also built from SVC_COLS, so column names, parameter names and values
        ' stay in step.
        Try
            Dim sSQL As String
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                Dim cmd As New SqlCommand()
                cmd.Connection = conn
                ' In add mode the command inserts under the shown IFSPID; otherwise it updates the
                ' row whose ID is in tbServiceID.
                If SvcAddMode Then
                    ' Replace(", ", ", @") prefixes every later column with @, and the literal "@"
                    ' before the list covers the first one, giving "VALUES (@IFSPID, @SvcName,
                    ' @SvcTypeID, ...)". This relies on SVC_COLS separating names with exactly a
                    ' comma and one space.
                    sSQL = "INSERT INTO [Service] (IFSPID, " & SVC_COLS & ", EnteredBy, DateEntered) VALUES (@IFSPID, @" & SVC_COLS.Replace(", ", ", @") & ", @UserName, @Now)"
                    cmd.Parameters.AddWithValue("@IFSPID", CLng(tbIfspid.Text))
                Else
                    sSQL = "UPDATE [Service] SET "
                    ' Builds "SvcName = @SvcName, SvcTypeID = @SvcTypeID, ..." ending in a comma,
                    ' which the audit columns appended next complete.
                    For Each col As String In SVC_COLS.Split(","c)
                        sSQL &= col.Trim & " = @" & col.Trim & ", "
                    Next
                    sSQL &= "ChangedBy = @UserName, DateChanged = @Now WHERE ServiceID = @ServiceID"
                    cmd.Parameters.AddWithValue("@ServiceID", CLng(tbServiceID.Text))
                End If
                ' Parameters are matched by name, so they can be added before CommandText is set.
                Service_AddParameters(cmd)
                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
                If SvcAddMode Then
                    ' Reads the identity of the row just inserted on the same connection.
                    cmd = New SqlCommand("Select @@IDENTITY", conn)
                    NewServiceID = CLng(cmd.ExecuteScalar())
                Else
                    ' Storing the ID, new or existing, makes Service_LoadListbox reselect the
                    ' saved service.
                    NewServiceID = CLng(tbServiceID.Text)
                End If
            End Using
            ' Add mode ends only after a successful save; an exception skips this and leaves the
            ' form as entered.
            SvcAddMode = False
            Service_LoadListbox()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub lstService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstService.Click
        Service_ShowSelected()
    End Sub
    Private Sub btnAddNewSvc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewSvc.Click
        ' Same pattern as btnAddNewIFSP_Click: clears without marking Save, then the button reset
        ' locks the list.
        bLoading = True
        SvcAddMode = True
        Service_FormClear()
        UltraGrid4Note.DataSource = Nothing
        bLoading = False
        Service_ResetButtons()
        cbSvcTypeID.Focus()
    End Sub
    Private Sub btnCancelSvc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelSvc.Click
        ' Redisplays the selected service over anything that was entered.
        SvcAddMode = False
        Service_ShowSelected()
    End Sub
    Private Sub btnDeleteSvc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSvc.Click
        Try
            If MessageBox.Show("Are you sure you want to delete this service?", "Confirm Process", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Both statements run in one batch: the service's notes first, then the service
                ' row.
                RunSql("DELETE FROM Service_Note WHERE ServiceID = @ServiceID; DELETE FROM [Service] WHERE ServiceID = @ServiceID", P("@ServiceID", CLng(tbServiceID.Text)))
                Service_LoadListbox()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' "Clone For Re-assignment": a copy of the service's mandate, billing and OPRA data with no
    ''' therapist assigned yet.
    ''' </summary>
    Private Sub btnClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClone.Click
        Try
            If MessageBox.Show("Clone this service for re-assignment to another therapist?", "Confirm Process", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Copies every service column except the clinician and clinician name, the
                ' assignment dates, the payable rate and the units used. ClinicianID is written as
                ' 1, the ID that the clinician searches leave out and the Details button stays
                ' disabled for.
                Dim cols As String = "IFSPID, SvcName, SvcTypeID, MethodID, LocationID, SvcBegin, SvcEnd, Days, Mins, Weeks, Units, BillingRate, FrequencyID, Status, NyeisAuthNum, AuthNum, DiagID1, DiagID2, Diag10ID1, Diag10ID2, ReferringID, ReferringName, RateChangeID, RateExtraID, HoldPayment, Prescription, PrescriptionStart, PrescriptionEnd, Note"
                Using conn As New SqlConnection(gConStr)
                    conn.Open()
                    ' INSERT ... SELECT reads the source row by @ServiceID, so the copy keeps its
                    ' IFSPID and lands in the same IFSP.
                    Dim cmd As New SqlCommand("INSERT INTO [Service] (" & cols & ", ClinicianID, EnteredBy, DateEntered) SELECT " & cols & ", 1, @UserName, @Now FROM [Service] WHERE ServiceID = @ServiceID", conn)
                    cmd.Parameters.AddWithValue("@UserName", gUserName)
                    cmd.Parameters.AddWithValue("@Now", DateTime.Now)
                    cmd.Parameters.AddWithValue("@ServiceID", CLng(tbServiceID.Text))
                    cmd.ExecuteNonQuery()
                    ' The clone becomes NewServiceID, so the reloaded list shows the copy rather
                    ' than the original.
                    NewServiceID = CLng(New SqlCommand("Select @@IDENTITY", conn).ExecuteScalar())
                End Using
                Service_LoadListbox()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub Service_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAuthNum.TextChanged, tbBillingRate.TextChanged, tbClinicianName.TextChanged, tbMins.TextChanged, tbNyeisAuthNum.TextChanged, tbPayableRate.TextChanged, tbReferringName.TextChanged, tbSvcNote.TextChanged, tbUnits.TextChanged, tbUnitsUsed.TextChanged, cbHoldPayment.CheckedChanged, cbRateChangeID.SelectedIndexChanged, cbRateExtraID.SelectedIndexChanged
        Service_Changed()
    End Sub
    ''' <summary>
    ''' The total units of the mandate are its days (sessions) a week times its weeks.
    ''' </summary>
    Private Sub tbDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDays.TextChanged, tbWeeks.TextChanged
        ' Example: Days 2 and Weeks 26 give Units 52. CInt rounds fractional input first, so 2.5
        ' becomes 2. While loading, the stored Units is kept instead of recomputed.
        If Not bLoading AndAlso IsNumeric(tbDays.Text) AndAlso IsNumeric(tbWeeks.Text) Then
            tbUnits.Text = (CInt(tbDays.Text) * CInt(tbWeeks.Text)).ToString
        End If
        Service_Changed()
    End Sub
    Private Sub cbPrescription_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrescription.CheckedChanged
        ' The prescription dates can be edited only when the box is checked, but
        ' Service_AddParameters saves their text either way.
        ndtpPrescriptionStart.Enabled = cbPrescription.Checked
        ndtpPrescriptionEnd.Enabled = cbPrescription.Checked
        Service_Changed()
    End Sub
    Private Sub tbClinicianID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClinicianID.TextChanged
        ' IsNumeric is checked first, so an empty ID disables Details instead of failing in CLng;
        ' an ID of 1 also disables it.
        btnTherapistDetails.Enabled = IsNumeric(tbClinicianID.Text) AndAlso CLng(tbClinicianID.Text) > 1
        Service_Changed()
    End Sub
    Private Sub tbReferringID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReferringID.TextChanged
        btnReferringDetails.Enabled = IsNumeric(tbReferringID.Text) AndAlso CLng(tbReferringID.Text) > 1
        Service_Changed()
    End Sub
    ''' <summary>
    ''' rateCol is the column to return and is placed into the SQL text; the callers pass
    ''' "BillingRate" or "PayableRate". After showing a message, it returns Nothing when a key field
    ''' is missing or no rate matches, so callers just skip the update.
    ''' </summary>
    Private Function Service_Rate(ByVal rateCol As String) As Object
        If cbSvcTypeID.SelectedValue Is Nothing OrElse cbMethodID.SelectedValue Is Nothing OrElse cbLocationID.SelectedValue Is Nothing OrElse Not IsNumeric(tbMins.Text) Then
            MessageBox.Show("Please select the service type, method, location and minutes...")
            Return Nothing
        End If
        ' The rate row must match type, method, location and minutes exactly; Mins text "45" is
        ' sent as the integer 45.
        Dim rate As Object = RunSql("SELECT " & rateCol & " FROM Service_Rate WHERE SvcTypeID = @SvcTypeID AND MethodID = @MethodID AND LocationID = @LocationID AND Mins = @Mins", _
            P("@SvcTypeID", cbSvcTypeID.SelectedValue), P("@MethodID", cbMethodID.SelectedValue), P("@LocationID", cbLocationID.SelectedValue), P("@Mins", CInt(tbMins.Text)))
        If rate Is Nothing OrElse IsDBNull(rate) Then
            MessageBox.Show("No rate found for this service type, method, location and minutes...")
            Return Nothing
        End If
        Return rate
    End Function
    Private Sub btnGetBillRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetBillRate.Click
        Try
            Dim rate As Object = Service_Rate("BillingRate")
            ' rate.ToString formats the number with the current culture.
            If rate IsNot Nothing Then tbBillingRate.Text = rate.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnGetPayRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetPayRate.Click
        Try
            Dim rate As Object = Service_Rate("PayableRate")
            If rate IsNot Nothing Then tbPayableRate.Text = rate.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnShowBillRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowBillRate.Click
        Try
            ' The LEFT JOINs keep rates whose method or location is missing from its table, shown
            ' with a blank name. The message gets one line per rate of the selected type.
            Dim dt As DataTable = ReadTable("SELECT m.MethodName, l.LocationName, r.Mins, r.BillingRate FROM Service_Rate r LEFT JOIN Service_Method m ON m.MethodID = r.MethodID LEFT JOIN Service_Location l ON l.LocationID = r.LocationID WHERE r.SvcTypeID = @SvcTypeID ORDER BY m.MethodName, l.LocationName, r.Mins", _
                P("@SvcTypeID", cbSvcTypeID.SelectedValue))
            Dim sText As String = "Bill rates of " & cbSvcTypeID.SelectedText & ":" & vbCrLf
            For Each row As DataRow In dt.Rows
                sText &= vbCrLf & row("MethodName").ToString & ", " & row("LocationName").ToString & ", " & row("Mins").ToString & " min: $" & row("BillingRate").ToString
            Next
            MessageBox.Show(sText, "Bill Rate")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Copies this service's OPRA provider to the other services of the IFSP whose type starts with
    ''' one of the letters given (H/I = OT/PT, N = speech).
    ''' </summary>
    Private Sub Service_UpdateOpra(ByVal letter1 As String, ByVal letter2 As String)
        Try
            ' The UPDATE and SELECT @@ROWCOUNT run as one batch, so the returned scalar is the
            ' number of rows the UPDATE changed. The shown service is excluded, and only services
            ' of the same IFSP are touched. For speech both letters are "N", so the two LIKE
            ' conditions coincide.
            Dim n As Object = RunSql("UPDATE [Service] SET ReferringID = @ReferringID, ReferringName = @ReferringName WHERE IFSPID = @IFSPID AND ServiceID <> @ServiceID AND SvcTypeID IN (SELECT SvcTypeID FROM Service_Type WHERE SvcName LIKE @L1 OR SvcName LIKE @L2); SELECT @@ROWCOUNT", _
                P("@ReferringID", CLng(tbReferringID.Text)), P("@ReferringName", tbReferringName.Text), P("@IFSPID", CLng(tbIfspid.Text)), _
                P("@ServiceID", CLng(tbServiceID.Text)), P("@L1", letter1 & "%"), P("@L2", letter2 & "%"))
            MessageBox.Show(n.ToString & " other service(s) updated...")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnUpdatePTOTOpra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePTOTOpra.Click
        Service_UpdateOpra("H", "I")
    End Sub
    Private Sub btnUpdateSLPOpra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSLPOpra.Click
        Service_UpdateOpra("N", "N")
    End Sub
    ''' <summary>
    ''' The provider searches list active clinicians whose name matches the keyword: therapists (and
    ''' service coordinators) for the assignment, ordering/referring providers for OPRA.
    ''' </summary>
    Private Function SearchClinicians(ByVal keyword As String, ByVal roleFilter As String) As DataTable
        ' roleFilter is SQL text placed into the WHERE clause, and the two callers pass fixed
        ' conditions. The keyword is matched anywhere in last name, first name or company, and IDs
        ' of 1 and below are left out.
        Return ReadTable("SELECT ClinicianID, LastName, FirstName, Company, Npi, Phone1, Email FROM Clinician WHERE ClinicianID > 1 AND Inactive = 0 AND " & roleFilter & " AND (LastName LIKE @Key OR FirstName LIKE @Key OR Company LIKE @Key) ORDER BY LastName, FirstName", _
            P("@Key", "%" & keyword.Trim & "%"))
    End Function
    Private Sub btnTherapistSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTherapistSearch.Click
        UltraExpandableGroupBox1.Expanded = True
        UltraExpandableGroupBox1.BringToFront()
        txtSearchString.Focus()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' The therapist search accepts rendering providers and service coordinators alike.
            Dim dt As DataTable = SearchClinicians(txtSearchString.Text, "(RenderingProvider = 1 OR ServiceCoordinator = 1)")
            DataGrid1.DataSource = dt
            lblRowCount.Text = dt.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim row As DataRowView = DataGrid_CurrentRow(DataGrid1)
        If row Is Nothing Then Exit Sub
        ' Filling tbClinicianID fires tbClinicianID_TextChanged, which enables Details for IDs
        ' above 1 and marks the service unsaved. The name is stored as "Last, First" and mirrored
        ' into txtTherapistName2.
        tbClinicianID.Text = row("ClinicianID").ToString
        tbClinicianName.Text = row("LastName").ToString & ", " & row("FirstName").ToString
        txtTherapistName2.Text = tbClinicianName.Text
        UltraExpandableGroupBox1.Expanded = False
    End Sub
    Private Sub btnFindReferring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindReferring.Click
        UltraExpandableGroupBox3.Expanded = True
        UltraExpandableGroupBox3.BringToFront()
        txtSearchReferring.Focus()
    End Sub
    Private Sub btnSearchReferring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchReferring.Click
        Try
            Dim dt As DataTable = SearchClinicians(txtSearchReferring.Text, "ReferringProvider = 1")
            DataGrid3.DataSource = dt
            lblReferringCount.Text = dt.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub DataGrid3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid3.DoubleClick
        Dim row As DataRowView = DataGrid_CurrentRow(DataGrid3)
        If row Is Nothing Then Exit Sub
        ' Same as DataGrid1 for the referring provider: the ID box's handler enables its Details
        ' button and marks the service unsaved.
        tbReferringID.Text = row("ClinicianID").ToString
        tbReferringName.Text = row("LastName").ToString & ", " & row("FirstName").ToString
        UltraExpandableGroupBox3.Expanded = False
    End Sub
    Private Sub btnTherapistDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTherapistDetails.Click
        ' Details is enabled only for a numeric ID above 1 (see tbClinicianID_TextChanged), so
        ' CLng gets a valid ID here.
        Dim f As New ClinicianPopupDetails(CLng(tbClinicianID.Text))
        f.ShowDialog()
    End Sub
    Private Sub btnReferringDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReferringDetails.Click
        Dim f As New ClinicianPopupDetails(CLng(tbReferringID.Text))
        f.ShowDialog()
    End Sub
#End Region
#Region "Internal Notes"
    Private Sub Display_ServiceNote()
        Try
            ' Loads the shown service's notes newest first, with the event description as Subject.
            ' The ID column is what edit and delete read from the active grid row.
            Dim dt As DataTable = ReadTable("SELECT n.ID, e.EventDesc AS Subject, n.Note, n.UserName, n.DateEntered FROM Service_Note n LEFT JOIN Child_NoteEvent e ON e.EventID = n.EventID WHERE n.ServiceID = @ServiceID ORDER BY n.DateEntered DESC, n.ID DESC", _
                P("@ServiceID", CLng(tbServiceID.Text)))
            UltraGrid4Note.DataSource = dt
            lblNoteCount.Text = dt.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnInsertNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertNote.Click
        Try
            ' Blank or whitespace-only notes are refused, and the note is trimmed before it is
            ' stored.
            If tbNote.Text.Trim <> "" Then
                RunSql("INSERT INTO Service_Note (ServiceID, EventID, Note, UserName, DateEntered) VALUES (@ServiceID, @EventID, @Note, @UserName, @Now)", _
                    P("@ServiceID", CLng(tbServiceID.Text)), P("@EventID", cbEventID.SelectedValue), P("@Note", tbNote.Text.Trim), _
                    P("@UserName", gUserName), P("@Now", DateTime.Now))
                Display_ServiceNote()
                tbNote.Text = ""
                ' Returns the event combo to its first item for the next note.
                cbEventID.SelectedIndex = 0
                tbNote.Focus()
            Else
                MessageBox.Show("Please enter your note ... ")
                tbNote.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves the note edit state. It restores the button captions that btnEditNote_Click and
    ''' btnDeleteNote_Click test, clears the yellow, and re-enables insert and the grid.
    ''' </summary>
    Private Sub Note_EndEdit()
        btnEditNote.Text = "Edit Note"
        btnDeleteNote.Text = "Delete Note"
        btnEditNote.BackColor = Control.DefaultBackColor
        btnDeleteNote.BackColor = Control.DefaultBackColor
        btnInsertNote.Enabled = True
        UltraGrid4Note.Enabled = True
        tbNote.Text = ""
        cbEventID.SelectedIndex = 0
        tbNote.Focus()
    End Sub
    Private Sub btnEditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNote.Click
        Try
            ' The caption holds the edit state: "Edit Note" starts editing the active row, and
            ' "Save Note" writes it back.
            If btnEditNote.Text = "Edit Note" Then
                If UltraGrid4Note.ActiveRow Is Nothing Then Exit Sub
                ' The note is re-read from the database by its ID, not taken from the grid cells,
                ' so editing starts from the stored text.
                Dim dt As DataTable = ReadTable("SELECT EventID, Note FROM Service_Note WHERE ID = @ID", P("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value)))
                If dt.Rows.Count > 0 Then
                    ' A NULL event clears the combo's selection.
                    cbEventID.SelectedValue = DbValue(dt.Rows(0)("EventID"))
                    tbNote.Text = dt.Rows(0)("Note").ToString
                End If
                btnEditNote.Text = "Save Note"
                btnDeleteNote.Text = "Cancel"
                btnEditNote.BackColor = Color.Yellow
                btnDeleteNote.BackColor = Color.Yellow
                btnInsertNote.Enabled = False
                ' The grid is disabled while editing so its active row, whose ID the save reads,
                ' cannot change.
                UltraGrid4Note.Enabled = False
                tbNote.Focus()
            ElseIf tbNote.Text.Trim <> "" Then
                ' Saving uses that same active row's ID and records the editor in ChangedBy and
                ' DateChanged.
                RunSql("UPDATE Service_Note SET EventID = @EventID, Note = @Note, ChangedBy = @UserName, DateChanged = @Now WHERE ID = @ID", _
                    P("@EventID", cbEventID.SelectedValue), P("@Note", tbNote.Text.Trim), P("@UserName", gUserName), P("@Now", DateTime.Now), _
                    P("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value)))
                ' The captions are restored before reloading, returning the buttons to the "Edit
                ' Note"/"Delete Note" state.
                Note_EndEdit()
                Display_ServiceNote()
            Else
                MessageBox.Show("Please enter your note ... ")
                tbNote.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        Try
            ' Outside editing this button deletes. While editing, its caption is "Cancel" and it
            ' only ends the edit without saving.
            If btnDeleteNote.Text = "Delete Note" Then
                If UltraGrid4Note.ActiveRow Is Nothing Then Exit Sub
                ' Only Yes deletes; No and Cancel leave the note in place.
                If MessageBox.Show("Are you sure you want to delete this note?", "Confirm Process", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    RunSql("DELETE FROM Service_Note WHERE ID = @ID", P("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value)))
                    Display_ServiceNote()
                    tbNote.Focus()
                End If
            Else
                Note_EndEdit()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region
End Class
