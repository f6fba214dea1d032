Imports System.Data.SqlClient
Imports SELRALIO.Models

''' <summary>
''' Billing per service date: pick an IFSP of the child, one of its services and a service date; the
''' billing entry of that date (the Activity row) fills the tabs. The IDs are held in the read-only
''' tbChildID, tbIfspid and tbServiceID boxes. Save, Cancel, Delete, Add New and Clone are hidden by
''' the designer and shown here as the entry's state allows.
''' </summary>
Partial Public Class Child_Billing
    Inherits Form

    ''' <summary>
    ''' Set by Billing_FormShow and by Save after an insert. Save, Delete, Clone, the payment grids,
    ''' the notes and the SC time all use it as the key of the entry they work on.
    ''' </summary>
    Private mActivityID As Long     ' the billing entry shown; 0 when none
    ''' <summary>
    ''' Set only by btnAddNew_Click and cleared by Billing_FormShow. It picks INSERT over UPDATE in
    ''' Save, and it lets MarkChanged and Billing_Validate act while mActivityID is still 0.
    ''' </summary>
    Private mAddMode As Boolean     ' the shown entry is a new service date, not yet saved
    ''' <summary>
    ''' Drives Billing_ResetButtons: while set, Save and Cancel show and the three lists are locked
    ''' so the selection cannot move away from unsaved edits.
    ''' </summary>
    Private mChanged As Boolean     ' the shown entry has unsaved changes
    ''' <summary>
    ''' Each loader sets it around its control fills. MarkChanged and the list SelectedIndexChanged
    ''' handlers return early while it is set, so filling controls from code neither marks the entry
    ''' changed nor starts a second reload.
    ''' </summary>
    Private mLoading As Boolean     ' controls are being filled by code: their changes are no edits
    ''' <summary>
    ''' Set from the service type's name in Service_FormShow. It removes the CPT Code 1 check in
    ''' Billing_Validate and chooses whether the SC time groups or the CPT group show.
    ''' </summary>
    Private mIsSvcCoord As Boolean  ' the service is a service coordination: SC time, no CPT codes

    ''' <summary>
    ''' The three IDs are only placed in the boxes here and nothing is read until Load. Later code
    ''' reads them back with CLng, so they hold numbers.
    ''' </summary>
    Public Sub New(ByVal iChildID As Long, ByVal iIfspID As Long, ByVal iServiceID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tbChildID.Text = iChildID.ToString
        ' The IFSP and service IDs are only preferences: the list loaders select the matching row
        ' if there is one, else the first, and then write the ID actually selected back into these
        ' boxes.
        tbIfspid.Text = iIfspID.ToString
        tbServiceID.Text = iServiceID.ToString
    End Sub

    Private Sub Child_Billing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The order matters: the child header first, then the lookups so the combos have their
            ' sources before Billing_FormShow sets SelectedValue, then the IFSP list, which
            ' cascades down to services, service dates and the entry.
            Call Display_SelectedCase()
            Call InitControls()
            Call IFSP_LoadListbox()
        Catch ex As Exception
            ' A failure anywhere in the chain shows the full exception text; the form stays open
            ' with whatever was filled before it.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#Region "Loading"
    Private Sub Display_SelectedCase()
        Dim conn As SqlConnection = Nothing
        Try
            conn = New SqlConnection(gConStr)
            conn.Open()
            ' The procedure name and its parameter go in as command text, so the call runs as a
            ' text batch with @ChildID bound from the box.
            Dim cmd As New SqlCommand("sp_EI_Display_Child_Info @ChildID", conn)
            cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' When no row comes back, the labels keep their designer text.
            If dr.Read Then
                lblName.Text = dr("ChildName").ToString
                lblNyeisID.Text = dr("NyeisID").ToString
                lblEIID.Text = dr("EIID").ToString
                lblDOB.Text = dr("Dob").ToString
                lblAgeOut.Text = dr("DateAgeOut").ToString
                lblRegion.Text = dr("RegionName").ToString
            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception
            ' Closes the connection when the failure came after it was opened; conn is still
            ' Nothing when the constructor itself failed.
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a query and makes one lookup object of each row.
    ''' </summary>
    ''' <summary>
    ''' The lookups of the combos, and the first state of the labels and buttons.
    ''' </summary>
    Private Sub InitControls()
        ' Set so that selections made while the lookups are bound do not count as edits; it is
        ' cleared at the end of the method.
        mLoading = True
        ' The CPT code list is read once and the same list is given to all four CPT combos; the
        ' unit list is likewise shared by the four unit combos.
        Dim procCodes = ReadLookup("SELECT ProcID, ProcCode FROM Billing_ProcCode ORDER BY ProcCode", _
            Function(dr) New BillingProcCodeLookup(CInt(dr("ProcID")), dr("ProcCode").ToString))
        ' Units may be NULL: DbValue turns DBNull into Nothing, so the cast gives an empty
        ' Integer? instead of failing.
        Dim units = ReadLookup("SELECT UnitID, Units FROM Billing_ProcUnit ORDER BY Units", _
            Function(dr) New BillingProcUnit(CInt(dr("UnitID")), CType(DbValue(dr("Units")), Integer?)))
        For Each cb In New IxlaZo.Windows.ComboBoxWithBlank() {cbProcID1, cbProcID2, cbProcID3, cbProcID4}
            SetLookup(cb, "ProcID", "ProcCode", procCodes)
        Next
        For Each cb In New IxlaZo.Windows.ComboBoxWithBlank() {cbUnit1, cbUnit2, cbUnit3, cbUnit4}
            SetLookup(cb, "UnitID", "Units", units)
        Next
        ' The status lookups are ordered by Id rather than by their text, so the combos show them
        ' in the table's numbering.
        SetLookup(cbTransmit, "Id", "BillingStatusDesc", ReadLookup("SELECT Id, BillingStatusDesc FROM Billing_TransmitStatus ORDER BY Id", _
            Function(dr) New BillingTransmitStatusLookup(CInt(dr("Id")), dr("BillingStatusDesc").ToString)))
        SetLookup(cbPmtIssue, "Id", "BillingPmtIssueStatusDesc", ReadLookup("SELECT Id, BillingPmtIssueStatusDesc FROM Billing_PmtIssueStatus ORDER BY Id", _
            Function(dr) New BillingPmtIssueStatusLookup(CInt(dr("Id")), dr("BillingPmtIssueStatusDesc").ToString)))
        SetLookup(cbPmtIssueReasonID, "ReasonID", "ReasonDesc", ReadLookup("SELECT ReasonID, ReasonDesc FROM Billing_PmtIssueReason ORDER BY ReasonDesc", _
            Function(dr) New BillingPmtIssueReasonLookup(CInt(dr("ReasonID")), dr("ReasonDesc").ToString)))
        SetLookup(cbVisitTypeID, "VisitTypeID", "VisitTypeDesc", ReadLookup("SELECT VisitTypeID, VisitTypeDesc FROM Billing_VisitType ORDER BY VisitTypeID", _
            Function(dr) New BillingVisitTypeLookup(CInt(dr("VisitTypeID")), dr("VisitTypeDesc").ToString)))
        SetLookup(cbInputMethodCode, "Id", "BillingInputMethodDesc", ReadLookup("SELECT Id, BillingInputMethodDesc FROM Billing_InputMethod ORDER BY Id", _
            Function(dr) New BillingInputMethod(CInt(dr("Id")), dr("BillingInputMethodDesc").ToString)))

        ' The subjects for notes come from a DAO over its own database manager; the Finally closes
        ' that connection even when the listing throws.
        Dim dbManager As New IxlaZo.Sql.DatabaseManager
        Try
            SetLookup(cbEventID, "EventID", "EventDesc", New Dao.ChildNoteEventDao(dbManager).ListChildNoteEvents())
        Finally
            dbManager.CloseConnection()
        End Try

        ' The validation labels start empty; Billing_Validate fills them once an entry is shown.
        lblValidateBilling.Text = ""
        lblValidateOutcome.Text = ""
        mLoading = False
    End Sub

    ''' <summary>
    ''' The child's IFSPs, newest first; the one asked for in tbIfspid is selected, else the first.
    ''' </summary>
    Private Sub IFSP_LoadListbox()
        ' Val tolerates text that is not a number and gives 0 for it, which matches no listed
        ' IFSP, so the first one gets selected.
        Dim wanted As Long = CLng(Val(tbIfspid.Text))
        ' Newest first; two IFSPs with the same effective date are ordered by the higher ID, so
        ' the order stays stable between loads.
        Dim sSQL As String = "SELECT IFSPID, ChildID, DateEffective, DateEnd FROM IFSP WHERE ChildID = @ChildID ORDER BY DateEffective DESC, IFSPID DESC"
        ' Each item shows its effective and end dates as "MM/dd/yyyy - MM/dd/yyyy"; only the child
        ' from tbChildID is read.
        Dim list = ReadLookup(sSQL, Function(dr) New IfspLookup(CLng(dr("IFSPID")), CLng(dr("ChildID")), _
            String.Format("{0:MM/dd/yyyy} - {1:MM/dd/yyyy}", dr("DateEffective"), dr("DateEnd"))), New SqlParameter("@ChildID", CLng(tbChildID.Text)))
        ' Binding the list and setting SelectedIndex raise lstIFSP_SelectedIndexChanged; with
        ' mLoading set that handler returns, and IFSP_Show runs once, explicitly, below.
        mLoading = True
        lstIFSP.DisplayMember = "IFSPYear"
        lstIFSP.ValueMember = "Ifspid"
        lstIFSP.DataSource = list
        ' FindIndex gives -1 when the wanted IFSP is not in the list and Math.Max turns that into
        ' 0, the newest IFSP; an empty list gets -1, no selection.
        lstIFSP.SelectedIndex = If(list.Count = 0, -1, Math.Max(0, list.FindIndex(Function(i) i.Ifspid = wanted)))
        mLoading = False
        ' Runs even for an empty list: SelectedID then gives 0 and every loader below is passed 0
        ' as the ID to query.
        Call IFSP_Show()
    End Sub

    ''' <summary>
    ''' 0 stands for "nothing selected". Callers pass it on as the ID to query, and Billing_FormShow
    ''' and Billing_ResetButtons treat an entry ID of 0 as no entry.
    ''' </summary>
    Private Function SelectedID(ByVal lst As ListBox) As Long
        If lst.SelectedIndex < 0 OrElse lst.SelectedValue Is Nothing Then Return 0
        ' SelectedValue is the ValueMember of the bound item: IFSPID, ServiceID or ActivityID,
        ' depending on the list.
        Return CLng(lst.SelectedValue)
    End Function

    ''' <summary>
    ''' The selected IFSP is written back into tbIfspid, replacing the one asked for in the
    ''' constructor.
    ''' </summary>
    Private Sub IFSP_Show()
        Dim ifspID As Long = SelectedID(lstIFSP)
        tbIfspid.Text = ifspID.ToString
        Call IFSP_FormShow(ifspID)
        Call Service_LoadListbox(ifspID)
    End Sub

    ''' <summary>
    ''' IsDate accepts a DateTime value or date text; DBNull and anything else give "". "{0:d}" is
    ''' the short date of the current culture.
    ''' </summary>
    Private Shared Function DateText(ByVal value As Object) As String
        If IsDate(value) Then Return String.Format("{0:d}", value)
        Return ""
    End Function

    ''' <summary>
    ''' The labels, dates and boxes are reset before the query, so an IFSP ID with no row (0 from an
    ''' empty list) leaves them blank instead of showing the previous IFSP.
    ''' </summary>
    Private Sub IFSP_FormShow(ByVal ifspID As Long)
        mLoading = True
        lblIFSPType.Text = "IFSP Type:"
        lblSvcCoordID.Text = "Svc Coord:"
        For Each d In New IxlaZo.Windows.NullableDateTimePicker() {ndtpDateEffective, ndtpDateEnd, ndtpDateDischarged, _
                ndtpProgRpt3mDue, ndtpProgRpt6mDue, ndtpProgRpt9mDue, ndtpProgRpt12mDue, ndtpDateReview}
            d.Text = ""
        Next
        cbReviewCompleted.Checked = False
        cbBillingWaiver.Checked = False
        cbPending.Checked = False
        Using conn As New SqlConnection(gConStr)
            conn.Open()
            ' The LEFT JOINs keep the IFSP row even when its type or coordinator is missing; the
            ' joined columns then come back as DBNull and show as empty text.
            Dim cmd As New SqlCommand("SELECT i.*, t.IFSPTypeDesc, c.LastName AS SCLastName, c.FirstName AS SCFirstName FROM IFSP i " & _
                "LEFT JOIN IFSP_Type t ON t.IFSPTypeID = i.IFSPType LEFT JOIN SvcCoord c ON c.SvcCoordID = i.SvcCoordID WHERE i.IFSPID = @IFSPID", conn)
            cmd.Parameters.AddWithValue("@IFSPID", ifspID)
            Using dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    lblIFSPType.Text = "IFSP Type: " & dr("IFSPTypeDesc").ToString
                    ' The coordinator's name is shown only when a coordinator row was joined;
                    ' otherwise the label keeps the bare caption set above.
                    If Not IsDBNull(dr("SCLastName")) Then lblSvcCoordID.Text = "Svc Coord: " & dr("SCLastName").ToString & ", " & dr("SCFirstName").ToString
                    ndtpDateEffective.Text = DateText(dr("DateEffective"))
                    ndtpDateEnd.Text = DateText(dr("DateEnd"))
                    ndtpDateDischarged.Text = DateText(dr("DateDischarged"))
                    ndtpProgRpt3mDue.Text = DateText(dr("ProgRpt3mDue"))
                    ndtpProgRpt6mDue.Text = DateText(dr("ProgRpt6mDue"))
                    ndtpProgRpt9mDue.Text = DateText(dr("ProgRpt9mDue"))
                    ndtpProgRpt12mDue.Text = DateText(dr("ProgRpt12mDue"))
                    ndtpDateReview.Text = DateText(dr("DateReview"))
                    ' CBool needs a value that is not NULL, so a NULL in any of these three flags
                    ' raises an exception that reaches the caller's handler.
                    cbReviewCompleted.Checked = CBool(dr("ReviewCompleted"))
                    cbBillingWaiver.Checked = CBool(dr("BillingWaiver"))
                    cbPending.Checked = CBool(dr("Pending"))
                End If
            End Using
        End Using
        mLoading = False
    End Sub

    ''' <summary>
    ''' The services of the IFSP; the one asked for in tbServiceID is selected, else the first.
    ''' </summary>
    Private Sub Service_LoadListbox(ByVal ifspID As Long)
        ' Same rule as for the IFSP: text that is not a number gives 0, and then the first service
        ' is selected.
        Dim wanted As Long = CLng(Val(tbServiceID.Text))
        ' Services come in the order they begin, ties by ID; only the IFSP passed in is read,
        ' never tbIfspid.
        Dim list = ReadLookup("SELECT ServiceID, IFSPID, SvcName FROM Service WHERE IFSPID = @IFSPID ORDER BY SvcBegin, ServiceID", _
            Function(dr) New ServiceLookup(CLng(dr("ServiceID")), CLng(dr("IFSPID")), dr("SvcName").ToString), New SqlParameter("@IFSPID", ifspID))
        mLoading = True
        lstService.DisplayMember = "SvcName"
        lstService.ValueMember = "ServiceID"
        lstService.DataSource = list
        ' -1 from FindIndex becomes 0, the first service; an empty list keeps -1, and Service_Show
        ' then works with service ID 0.
        lstService.SelectedIndex = If(list.Count = 0, -1, Math.Max(0, list.FindIndex(Function(s) s.ServiceID = wanted)))
        mLoading = False
        Call Service_Show()
    End Sub

    Private Sub Service_Show()
        Dim serviceID As Long = SelectedID(lstService)
        ' It must be written before SvcDate_LoadListbox, because Display_SCNoteTime, Save, Delete
        ' and Clone read the service ID from this box, not from the list.
        tbServiceID.Text = serviceID.ToString
        Call Service_FormShow(serviceID)
        Call SvcDate_LoadListbox(serviceID, 0)
        ' The missed sessions of the service, newest first; GetTable binds the service ID to @ID.
        UltraGrid4MissedSession.DataSource = GetTable("SELECT DateMissed, Reason, UserName FROM MissedSession WHERE ServiceID = @ID ORDER BY DateMissed DESC", serviceID)
    End Sub

    Private Sub Service_FormShow(ByVal serviceID As Long)
        mLoading = True
        ' Every service field is cleared first, so a service ID with no row leaves the tab blank
        ' rather than showing the previous service.
        For Each t As TextBox In New TextBox() {tbSvcName, tbClinicianName, tbSvcType, tbMethodCode, tbLocationCode, tbFrequencyName, tbDays, tbMins, _
                tbWeeks, tbUnits, tbUnitsUsed, tbActualUsed, tbUnitAvailable, tbBillingRate, tbPayableRate, tbNyeisAuthNum, tbAuthNum, tbDiagCode1, tbDiagCode2}
            t.Text = ""
        Next
        For Each d In New IxlaZo.Windows.NullableDateTimePicker() {ndtpSvcBegin, ndtpSvcEnd, ndtpAssignmentBegin, ndtpAssignmentEnd}
            d.Text = ""
        Next
        ' "1" is the clinician ID used when no service row is read; the check below then hides the
        ' details button.
        tbClinicianID.Text = "1"
        ' Reset before the read so a missing service row does not keep the type of the previous
        ' service.
        mIsSvcCoord = False
        Using conn As New SqlConnection(gConStr)
            conn.Open()
            Dim cmd As New SqlCommand("SELECT s.*, t.SvcName AS SvcTypeName, f.FrequencyName, d1.DiagCode AS DiagCode1, d2.DiagCode AS DiagCode2 " & _
                "FROM Service s LEFT JOIN Service_Type t ON t.SvcTypeID = s.SvcTypeID LEFT JOIN Service_Frequency f ON f.FrequencyID = s.FrequencyID " & _
                "LEFT JOIN Billing_DiagCode10 d1 ON d1.DiagID = s.Diag10ID1 LEFT JOIN Billing_DiagCode10 d2 ON d2.DiagID = s.Diag10ID2 " & _
                "WHERE s.ServiceID = @ServiceID", conn)
            cmd.Parameters.AddWithValue("@ServiceID", serviceID)
            Using dr As SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    tbSvcName.Text = dr("SvcName").ToString
                    tbClinicianID.Text = dr("ClinicianID").ToString
                    tbClinicianName.Text = dr("ClinicianName").ToString
                    ' The billing code: the type's letter, the method and the location.
                    tbSvcType.Text = Strings.Left(dr("SvcTypeName").ToString, 1)
                    ' A case-insensitive search in the type name, so a name such as "Service
                    ' Coordination" sets it.
                    mIsSvcCoord = dr("SvcTypeName").ToString.ToLower.Contains("coordination")
                    ' The type letter, method and location shown here are what Add New copies into
                    ' a new entry's billing code.
                    tbMethodCode.Text = dr("MethodID").ToString
                    tbLocationCode.Text = dr("LocationID").ToString
                    tbFrequencyName.Text = dr("FrequencyName").ToString
                    ndtpSvcBegin.Text = DateText(dr("SvcBegin"))
                    ndtpSvcEnd.Text = DateText(dr("SvcEnd"))
                    tbDays.Text = dr("Days").ToString
                    tbMins.Text = dr("Mins").ToString
                    tbWeeks.Text = dr("Weeks").ToString
                    tbUnits.Text = dr("Units").ToString
                    tbUnitsUsed.Text = dr("UnitsUsed").ToString
                    tbBillingRate.Text = dr("BillingRate").ToString
                    tbPayableRate.Text = dr("PayableRate").ToString
                    ndtpAssignmentBegin.Text = DateText(dr("AssignmentBegin"))
                    ndtpAssignmentEnd.Text = DateText(dr("AssignmentEnd"))
                    tbNyeisAuthNum.Text = dr("NyeisAuthNum").ToString
                    tbAuthNum.Text = dr("AuthNum").ToString
                    tbDiagCode1.Text = dr("DiagCode1").ToString
                    tbDiagCode2.Text = dr("DiagCode2").ToString
                End If
            End Using
            ' The unit summary is read only when a service is selected; the used and available
            ' boxes stay empty otherwise.
            If serviceID > 0 Then
                ' The procedure runs on the same open connection, after the first reader has been
                ' disposed.
                Dim sum As New SqlCommand("EXEC sp_EI_Display_Service_UnitSummary @ServiceID", conn)
                sum.Parameters.AddWithValue("@ServiceID", serviceID)
                Using dr As SqlDataReader = sum.ExecuteReader
                    If dr.Read Then
                        tbActualUsed.Text = dr("ActualUsed").ToString
                        tbUnitAvailable.Text = dr("UnitsAvailable").ToString
                    End If
                End Using
            End If
        End Using
        ' Row 1 of Clinician is "none": the details button shows only for a real clinician.
        btnTherapistDetails.Visible = CLng(tbClinicianID.Text) > 1
        ' The SC time groups and the CPT codes share their place: a service-coordination service
        ' bills the SC time composed for it, the others their CPT codes.
        grpSvcCoordTime.Visible = mIsSvcCoord
        UltraExpandableGroupBox1.Visible = mIsSvcCoord
        grpCptCode.Visible = Not mIsSvcCoord
        mLoading = False
    End Sub

    ''' <summary>
    ''' The service dates billed for the service; the given entry is selected, else the first.
    ''' </summary>
    Private Sub SvcDate_LoadListbox(ByVal serviceID As Long, ByVal activityID As Long)
        ' The service dates of the service, newest first, ties by the higher ID; GetTable binds
        ' the service ID to @ID.
        Dim dt As DataTable = GetTable("SELECT ActivityID, DateSvc FROM Activity WHERE ServiceID = @ID ORDER BY DateSvc DESC, ActivityID DESC", serviceID)
        mLoading = True
        lstSvcDate.DisplayMember = "DateSvc"
        lstSvcDate.ValueMember = "ActivityID"
        lstSvcDate.DataSource = dt
        ' The first row is the default; the loop moves the index to the row whose ActivityID was
        ' asked for. When no row has that ID, as after a delete, the first row stays selected.
        Dim index As Integer = If(dt.Rows.Count = 0, -1, 0)
        For i As Integer = 0 To dt.Rows.Count - 1
            If CLng(dt.Rows(i)("ActivityID")) = activityID Then index = i
        Next
        lstSvcDate.SelectedIndex = index
        ' Number of service dates billed for the service.
        lblCount.Text = dt.Rows.Count.ToString
        mLoading = False
        ' Called explicitly because mLoading muted lstSvcDate_SelectedIndexChanged while the list
        ' was bound.
        Call Billing_FormShow(SelectedID(lstSvcDate))
    End Sub

    ''' <summary>
    ''' A query with one ID parameter, as a table for a grid or list.
    ''' </summary>
    Private Function GetTable(ByVal sSQL As String, ByVal id As Long, Optional ByVal payer As Integer = 0) As DataTable
        ' Both @ID and @Payer are added on every call, and SQL Server ignores a parameter the
        ' statement never names, so only the payment grids use the payer.
        Dim dt As New DataTable
        ' The connection is never opened here: Fill opens a closed connection itself and closes it
        ' again when it is done.
        Using conn As New SqlConnection(gConStr)
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ID", id)
            cmd.Parameters.AddWithValue("@Payer", payer)
            Call New SqlDataAdapter(cmd).Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Turns DBNull into Nothing for combos and nullable fields, which do not take DBNull.
    ''' </summary>
    Private Shared Function DbValue(ByVal value As Object) As Object
        If IsDBNull(value) Then Return Nothing
        Return value
    End Function

    ''' <summary>
    ''' Each way to show an entry ends here, so this is where add mode and pending changes are
    ''' cleared (selection, Cancel, Save, Add New).
    ''' </summary>
    Private Sub Billing_FormShow(ByVal activityID As Long)
        mLoading = True
        mActivityID = activityID
        mAddMode = False
        mChanged = False
        ' A missing row (ID 0 or a deleted entry) gives NewRow, a row of the same columns with
        ' every value DBNull, so the same fill code below blanks every control.
        Dim dt As DataTable = GetTable("SELECT * FROM Activity WHERE ActivityID = @ID", activityID)
        Dim r As DataRow = If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow)
        If dt.Rows.Count = 0 Then mActivityID = 0

        ' A new or missing entry shows today's date.
        dtpDateSvc.Value = If(IsDate(r("DateSvc")), CDate(r("DateSvc")), Today)
        ' Times are shown in 12-hour form, e.g. a start at 14:05 shows as "02:05 PM";
        ' TimeOnDateSvc later joins this text back to the service date.
        ndtpDateSvcStart.Text = If(IsDate(r("DateSvcStart")), CDate(r("DateSvcStart")).ToString("hh:mm tt"), "")
        ndtpDateSvcEnd.Text = If(IsDate(r("DateSvcEnd")), CDate(r("DateSvcEnd")).ToString("hh:mm tt"), "")
        tbBillingSvcType.Text = r("BillingSvcType").ToString
        tbBillingMethod.Text = r("BillingMethod").ToString
        tbBillingLocation.Text = r("BillingLocation").ToString
        ' DbValue passes Nothing for a NULL code, so the combo gets no value instead of DBNull.
        cbProcID1.SelectedValue = DbValue(r("ProcID1"))
        cbProcID2.SelectedValue = DbValue(r("ProcID2"))
        cbProcID3.SelectedValue = DbValue(r("ProcID3"))
        cbProcID4.SelectedValue = DbValue(r("ProcID4"))
        cbUnit1.SelectedValue = DbValue(r("Unit1"))
        cbUnit2.SelectedValue = DbValue(r("Unit2"))
        cbUnit3.SelectedValue = DbValue(r("Unit3"))
        cbUnit4.SelectedValue = DbValue(r("Unit4"))
        tbUnitsBilled.Text = r("UnitsBilled").ToString
        tbAmtBilled.Text = r("AmtBilled").ToString
        tbPriorAuthNumber.Text = r("PriorAuthNumber").ToString
        ndtpDateSubmitted.Text = DateText(r("DateSubmitted"))
        cbTransmit.SelectedValue = DbValue(r("Transmit"))
        ndtpDatePmtReceive.Text = DateText(r("DatePmtReceive"))
        tbAmtPmtReceive.Text = r("AmtPmtReceive").ToString

        ndtpDateIn.Text = DateText(r("DateIn"))
        cbVisitTypeID.SelectedValue = DbValue(r("VisitTypeID"))
        ndtpDateMakeupFor.Text = DateText(r("DateMakeupFor"))
        cbInputMethodCode.SelectedValue = DbValue(r("InputMethodCode"))
        cbPmtIssue.SelectedValue = DbValue(r("PmtIssue"))
        cbPmtIssueReasonID.SelectedValue = DbValue(r("PmtIssueReasonID"))
        tbAmtPmtIssue.Text = r("AmtPmtIssue").ToString
        ndtpDatePmtIssue.Text = DateText(r("DatePmtIssue"))
        tbPaymentID.Text = r("PaymentID").ToString
        tbDaysLate.Text = r("DaysLate").ToString
        tbLateFee.Text = r("LateFee").ToString
        ' Equals(True) is False for DBNull as well as for False, so a NULL flag shows unchecked
        ' instead of failing as CBool would.
        cbLateFeeWaiver.Checked = r("LateFeeWaiver").Equals(True)
        ndtpDateLateFeeApplied.Text = DateText(r("DateLateFeeApplied"))
        tbPenaltyFee.Text = r("PenaltyFee").ToString
        cbPenaltyFeeWaiver.Checked = r("PenaltyFeeWaiver").Equals(True)
        ndtpDatePenaltyFeeApplied.Text = DateText(r("DatePenaltyFeeApplied"))

        tbInitialInput.Text = r("InitialInput").ToString
        cbVerified.Checked = r("Verified").Equals(True)
        ndtpDateVerified.Text = DateText(r("DateVerified"))
        tbVerifiedBy.Text = r("VerifiedBy").ToString
        cbVoid4Internal.Checked = r("Void4Internal").Equals(True)
        cbVoidSubmitted.Checked = r("VoidSubmitted").Equals(True)
        ndtpDateVoidSubmitted.Text = DateText(r("DateVoidSubmitted"))
        cbSkipBillingValidation.Checked = r("SkipBillingValidation").Equals(True)

        ' Remittance Info (read only)
        ndtpInitialTransmit.Text = DateText(r("InitialTransmit"))
        ndtpDateTransmit.Text = DateText(r("DateTransmit"))
        ndtpNyeisInitialBillDate.Text = DateText(r("NyeisInitialBillDate"))
        ndtpNyeisLastRebillDate.Text = DateText(r("NyeisLastRebillDate"))
        tbNyeisInitialBillClaimNum.Text = r("NyeisInitialBillClaimNum").ToString
        tbNyeisLastRebillClaimNum.Text = r("NyeisLastRebillClaimNum").ToString
        tbOriginalPaidICN.Text = r("OriginalPaidICN").ToString
        ' The payment received date is shown again on the remittance tab, from the same column.
        ndtpDatePmtReceive2.Text = DateText(r("DatePmtReceive"))
        tbPaidByAuthNum.Text = r("PaidByAuthNum").ToString
        tbPayerClaimControlNum.Text = r("PayerClaimControlNum").ToString
        tbDebitAmt.Text = r("DebitAmt").ToString
        ndtpDebitDate.Text = DateText(r("DebitDate"))
        tbDebitByAuthNum.Text = r("DebitByAuthNum").ToString
        tbDebitPayerClaimControlNum.Text = r("DebitPayerClaimControlNum").ToString
        tbAdjGroupCode.Text = r("AdjGroupCode").ToString
        tbAdjReasonCode.Text = r("AdjReasonCode").ToString
        ndtpAdjProductionDate.Text = DateText(r("AdjProductionDate"))
        tbAdjPayerClaimControlNum.Text = r("AdjPayerClaimControlNum").ToString

        ' Payment Details: one grid per payer, the grid beside its numbered label.
        Dim grids() As Infragistics.Win.UltraWinGrid.UltraGrid = {UltraGrid1, UltraGrid2, UltraGrid3, UltraGrid4, UltraGrid5}
        ' Payer 1 goes to UltraGrid1 through payer 5 to UltraGrid5; each query filters on the
        ' entry and its payer. With mActivityID 0 all five grids come back empty.
        For payer As Integer = 1 To 5
            grids(payer - 1).DataSource = GetTable("SELECT DatePosted, AmtPaid, CheckNum, Note FROM Activity_Payment " & _
                "WHERE ActivityID = @ID AND Payer = @Payer ORDER BY DatePosted", mActivityID, payer)
        Next
        ' Notes, SC time, SC note time and balance are read after the fields because
        ' Display_SCNoteTime uses the service date already set in dtpDateSvc.
        Call Display_BillingNotes()
        Call Display_SvcCoordTime()
        Call Display_SCNoteTime()
        Call UpdateBalance()
        ' Makeup For is open only when the loaded visit type is a make-up visit.
        ndtpDateMakeupFor.Enabled = IsMakeupVisit()
        ' Loading ends before validation and the buttons, so both see the fresh state: no changes,
        ' hence no Save or Cancel.
        mLoading = False
        Call Billing_Validate()
        Call Billing_ResetButtons()
    End Sub

    Private Sub Display_BillingNotes()
        ' The LEFT JOIN keeps notes without a subject. The ID column is what Edit Note and Delete
        ' Note read from the active row.
        Dim dt As DataTable = GetTable("SELECT n.ID, n.DateEntered, e.EventDesc AS Subject, n.Note, n.UserName FROM Activity_Note n " & _
            "LEFT JOIN Child_NoteEvent e ON e.EventID = n.EventID WHERE n.ActivityID = @ID ORDER BY n.DateEntered DESC, n.ID DESC", mActivityID)
        UltraGrid4Note.DataSource = dt
        lblNoteCount.Text = dt.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' The SC time composed for the entry, as GotoSvcCoordTimeList lists it.
    ''' </summary>
    Private Sub Display_SvcCoordTime()
        Dim dbManager As New IxlaZo.Sql.DatabaseManager
        Try
            ' The shared gGotoActivityID is set to the shown entry right before the list is read,
            ' and it keeps that value after this method returns.
            gGotoActivityID = mActivityID
            ' The list comes from a DAO over its own database manager, closed in the Finally even
            ' when the listing throws.
            Dim times = New Dao.GotoSvcCoordTimeDao(dbManager).ListGotoSvcCoordTimes()
            ' The columns of the list's grid: date, start, end, duration and internal note.
            SetColumns(grdSCBillTime, IxlaZo.Grid.DataGridHelper.GetMappingNameForType(times), {"DateSvc", "Date Svc", "d"}, {"SvcTimeStart", "Time Start", "hh:mm tt"}, _
                {"SvcTimeEnd", "Time End", "hh:mm tt"}, {"SvcDuration", "Duration", ""}, {"InternalNote", "Internal Note", ""})
            ' The column style is added first, so its mapping name is in place when the list is
            ' bound.
            grdSCBillTime.DataSource = times
        Finally
            dbManager.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Gives a read-only grid, once, the columns (name, header, format) of the rows named mappingName; a null shows as an empty cell.
    ''' </summary>
    Private Shared Sub SetColumns(ByVal grid As DataGrid, ByVal mappingName As String, ByVal ParamArray columns As String()())
        ' Columns are added only on the first call for a grid; later calls keep the first style,
        ' so changed columns show only on the next opening of the form.
        If grid.TableStyles.Count > 0 Then Exit Sub
        Dim style As New DataGridTableStyle With {.MappingName = mappingName}
        For Each c As String() In columns
            ' Each column array is {mapping name, header text, format}, e.g. {"SvcTimeStart",
            ' "Time Start", "hh:mm tt"}; an empty format leaves the value as is.
            style.GridColumnStyles.Add(New DataGridTextBoxColumn With {.MappingName = c(0), .HeaderText = c(1), .Format = c(2), .ReadOnly = True, .NullText = ""})
        Next
        grid.TableStyles.Add(style)
    End Sub

    ''' <summary>
    ''' The SC activity notes of the entry's service and service date, as the activity-note list shows
    ''' them, for Insert to take their time; none when no entry is shown.
    ''' </summary>
    Private Sub Display_SCNoteTime()
        ' The table name must equal the mapping name given to SetColumns below, or the column
        ' style does not apply.
        Dim dt As New DataTable("SCNoteTime")
        ' With no entry the table stays without rows or columns, so the grid shows nothing and
        ' Insert has no note to take.
        If mActivityID > 0 Then
            Using conn As New SqlConnection(gConStr)
                Dim cmd As New SqlCommand("SELECT ID, DateSvc, SvcTimeStart, SvcTimeEnd, SvcDuration FROM ActivityNote4SC " & _
                    "WHERE Deleted = 0 AND ServiceID = @ServiceID AND DateSvc >= @DateSvc AND DateSvc < @NextDay ORDER BY SvcTimeStart, ID", conn)
                cmd.Parameters.AddWithValue("@ServiceID", CLng(tbServiceID.Text))
                cmd.Parameters.AddWithValue("@DateSvc", dtpDateSvc.Value.Date)
                cmd.Parameters.AddWithValue("@NextDay", dtpDateSvc.Value.Date.AddDays(1))
                Call New SqlDataAdapter(cmd).Fill(dt)
            End Using
        End If
        ' The view offers no new row, so the grid only shows notes and does not let the user add
        ' one.
        dt.DefaultView.AllowNew = False
        SetColumns(grdSCNoteTime, dt.TableName, {"ID", "Note ID", ""}, {"DateSvc", "Date Svc", "d"}, {"SvcTimeStart", "Time Start", "hh:mm tt"}, _
            {"SvcTimeEnd", "Time End", "hh:mm tt"}, {"SvcDuration", "Duration", ""})
        grdSCNoteTime.DataSource = dt
    End Sub

    ''' <summary>
    ''' Insert Activity Note Time to Billing: the selected note's time becomes SC time of the shown
    ''' entry, and the SC time grid is read again as after Insert SC Time.
    ''' </summary>
    Private Sub btnGetSvcCoordTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSvcCoordTime.Click
        Dim dbManager As New IxlaZo.Sql.DatabaseManager
        Try
            ' SC time hangs on an ActivityID, so a new entry must be saved before a note's time
            ' can be attached to it.
            If mActivityID = 0 Then
                MessageBox.Show("Please save the billing record first ...")
                Exit Sub
            End If
            ' The grid's own BindingContext gives the row the user picked; Count is 0 when the
            ' note grid is empty.
            Dim notes As BindingManagerBase = grdSCNoteTime.BindingContext(grdSCNoteTime.DataSource)
            If notes.Count = 0 Then
                MessageBox.Show("Please select SC Activity Time ...")
                Exit Sub
            End If
            Dim note As DataRowView = CType(notes.Current, DataRowView)
            Dim time As New GotoSvcCoordTime
            time.ActivityID = mActivityID
            ' The note's ID links the new SC time to the note it came from.
            time.NoteID = CLng(note("ID"))
            time.DateSvc = CDate(note("DateSvc"))
            ' Start, end and duration may be NULL; DbValue passes those as Nothing.
            time.SvcTimeStart = DbValue(note("SvcTimeStart"))
            time.SvcTimeEnd = DbValue(note("SvcTimeEnd"))
            time.SvcDuration = DbValue(note("SvcDuration"))
            Call New Dao.GotoSvcCoordTimeDao(dbManager).AddGotoSvcCoordTime(time)
            ' The SC time grid is read again so the inserted time shows at once.
            Call Display_SvcCoordTime()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            dbManager.CloseConnection()
        End Try
    End Sub
#End Region

#Region "Rules"
    ''' <summary>
    ''' TryParse leaves 0 when parsing fails, so "", "abc" and any text that is not a number all
    ''' count as 0; it parses with the current culture.
    ''' </summary>
    Private Shared Function ToDecimal(ByVal text As String) As Decimal
        Dim d As Decimal
        Decimal.TryParse(text, d)
        Return d
    End Function

    ''' <summary>
    ''' Balance = amount billed - amount received, on the three tabs that show it.
    ''' </summary>
    Private Sub UpdateBalance()
        ' E.g. billed "120.50" and received "100" give "20.50"; a blank received amount counts as
        ' 0. "N2" also adds group separators, e.g. 1234.5 shows as "1,234.50" under a US culture.
        Dim balance As String = (ToDecimal(tbAmtBilled.Text) - ToDecimal(tbAmtPmtReceive.Text)).ToString("N2")
        lblBalance.Text = balance
        lblBalance2.Text = balance
        lblBalance3.Text = balance
        ' The copies on the other tabs are set here, from Billing_FormShow and the two amount
        ' TextChanged handlers, so every tab shows the same amounts and service date.
        tbAmtBilled2.Text = tbAmtBilled.Text
        tbAmtBilled3.Text = tbAmtBilled.Text
        tbAmtPmtReceive2.Text = tbAmtPmtReceive.Text
        tbAmtPmtReceive3.Text = tbAmtPmtReceive.Text
        dtpDateSvc2.Value = dtpDateSvc.Value
    End Sub

    Private Function IsMakeupVisit() As Boolean
        ' True when the visit type combo's SelectedText starts with "make" in any case, e.g.
        ' "Makeup" or "Make-up".
        Return cbVisitTypeID.SelectedText.ToLower.StartsWith("make")
    End Function

    ''' <summary>
    ''' The time of day typed in a time box, on the service date; Nothing when it is no time.
    ''' </summary>
    Private Function TimeOnDateSvc(ByVal text As String) As Object
        ' The service date in short form plus the typed time, e.g. the date followed by " 02:05
        ' PM", is parsed as one date and time.
        Dim s As String = dtpDateSvc.Value.ToShortDateString & " " & text
        ' A box holding only spaces and colons, like an empty time mask, or text that does not
        ' parse gives Nothing. The return type is Object, so Save can turn Nothing into DBNull
        ' with If(...).
        If text.Trim(" "c, ":"c) = "" OrElse Not IsDate(s) Then Return Nothing
        Return CDate(s)
    End Function

    ''' <summary>
    ''' Outcome 1 checks the date and times against the service, outcome 2 the codes (none for a
    ''' service coordination) and units.
    ''' An empty label means the check passed; nothing is checked when validation is skipped.
    ''' </summary>
    Private Sub Billing_Validate()
        ' Each label holds at most one message: the first failing check of its group wins.
        Dim outcome1 As String = ""
        Dim outcome2 As String = ""
        ' Checks run only for a shown or new entry; without either, or with Skip Billing
        ' Validation ticked, both labels are set empty.
        If (mActivityID > 0 OrElse mAddMode) AndAlso Not cbSkipBillingValidation.Checked Then
            Dim dateSvc As Date = dtpDateSvc.Value.Date
            Dim tStart = TimeOnDateSvc(ndtpDateSvcStart.Text)
            Dim tEnd = TimeOnDateSvc(ndtpDateSvcEnd.Text)
            ' The bounds are inclusive and a bound is used only when it is a date, so an empty end
            ' date leaves the period open-ended.
            If (IsDate(ndtpSvcBegin.Text) AndAlso dateSvc < CDate(ndtpSvcBegin.Text)) OrElse (IsDate(ndtpSvcEnd.Text) AndAlso dateSvc > CDate(ndtpSvcEnd.Text)) Then
                outcome1 = "Date Svc is outside the service period"
            ElseIf (IsDate(ndtpAssignmentBegin.Text) AndAlso dateSvc < CDate(ndtpAssignmentBegin.Text)) OrElse (IsDate(ndtpAssignmentEnd.Text) AndAlso dateSvc > CDate(ndtpAssignmentEnd.Text)) Then
                outcome1 = "Date Svc is outside the assignment period"
            ElseIf tStart Is Nothing OrElse tEnd Is Nothing Then
                outcome1 = "Time Start and Time End are required"
            ElseIf tEnd <= tStart Then
                outcome1 = "Time End must be after Time Start"
            End If
            ' CPT Code 1 is needed only for services that are not service coordination; the units
            ' check applies to every service.
            If Not mIsSvcCoord AndAlso cbProcID1.SelectedValue Is Nothing Then
                outcome2 = "CPT Code 1 is required"
            ElseIf ToDecimal(tbUnitsBilled.Text) <= 0 Then
                outcome2 = "Units must be more than 0"
            End If
        End If
        lblValidateBilling.Text = outcome1
        lblValidateOutcome.Text = outcome2
    End Sub

    ''' <summary>
    ''' Save and Cancel while the entry has changes; otherwise Add New for a service, Clone for an
    ''' entry and Delete for an entry when the user is an administrator. The lists stay put while
    ''' there are changes.
    ''' </summary>
    Private Sub Billing_ResetButtons()
        ' Save and Cancel show exactly while there are changes, and Add New, Clone and Delete only
        ' while there are none.
        btnSave.Visible = mChanged
        btnCancel.Visible = mChanged
        btnAddNew.Visible = Not mChanged AndAlso SelectedID(lstService) > 0
        btnClone.Visible = Not mChanged AndAlso mActivityID > 0
        ' The administrator test is the global flag being exactly 1.
        btnDelete.Visible = Not mChanged AndAlso mActivityID > 0 AndAlso gIsAdministrator = 1
        lstIFSP.Enabled = Not mChanged
        lstService.Enabled = Not mChanged
        lstSvcDate.Enabled = Not mChanged
        ' SC time can be composed only for a saved entry without pending changes; the notes group
        ' only needs a saved entry.
        grpSvcCoordTime.Enabled = Not mChanged AndAlso mActivityID > 0
        grpInsertNote.Enabled = mActivityID > 0
        ' Delete Note is visible to administrators, or to anyone while it reads "Cancel" during a
        ' note edit, so any user can leave the edit.
        btnDeleteNote.Visible = gIsAdministrator = 1 OrElse btnDeleteNote.Text = "Cancel"
    End Sub

    Private Sub MarkChanged()
        ' Does nothing while code is filling controls, and when no entry is shown and none is
        ' being added, so edits on a blank panel never bring up Save.
        If mLoading OrElse (mActivityID = 0 AndAlso Not mAddMode) Then Exit Sub
        mChanged = True
        Call Billing_Validate()
        Call Billing_ResetButtons()
    End Sub
#End Region

#Region "Value changes"
    Private Sub tbAmtBilled_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAmtBilled.TextChanged
        ' The balance is refreshed on every change, during loads as well; only MarkChanged checks
        ' mLoading.
        Call UpdateBalance()
        Call MarkChanged()
    End Sub

    Private Sub tbAmtPmtReceive_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAmtPmtReceive.TextChanged
        Call UpdateBalance()
        Call MarkChanged()
    End Sub

    ''' <summary>
    ''' Units typed by the user give the amount billed at the service's bill rate.
    ''' </summary>
    Private Sub tbUnitsBilled_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbUnitsBilled.TextChanged
        ' Only user edits recompute the amount; during a load the stored AmtBilled stays. E.g. 4
        ' units at a rate of 35.5 give "142.00", and setting tbAmtBilled then raises its own
        ' TextChanged, which refreshes the balance.
        If Not mLoading AndAlso IsNumeric(tbUnitsBilled.Text) AndAlso IsNumeric(tbBillingRate.Text) Then
            tbAmtBilled.Text = (ToDecimal(tbUnitsBilled.Text) * ToDecimal(tbBillingRate.Text)).ToString("0.00")
        End If
        Call MarkChanged()
    End Sub

    Private Sub tbAmtPmtIssue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAmtPmtIssue.TextChanged
        Call MarkChanged()
    End Sub

    Private Sub tbPriorAuthNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPriorAuthNumber.TextChanged
        Call MarkChanged()
    End Sub

    ''' <summary>
    ''' Under Mono a picked date raises only ValueChanged, so both events come here.
    ''' </summary>
    Private Sub dtpDateSvc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDateSvc.TextChanged, dtpDateSvc.ValueChanged
        ' Both events can fire for one change; the second call to MarkChanged only sets the same
        ' state again.
        If Not mLoading Then dtpDateSvc2.Value = dtpDateSvc.Value
        Call MarkChanged()
    End Sub

    Private Sub ndtpDateSvcStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ndtpDateSvcStart.TextChanged
        Call MarkChanged()
    End Sub

    Private Sub ndtpDateSvcEnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ndtpDateSvcEnd.TextChanged
        Call MarkChanged()
    End Sub

    Private Sub cbTransmit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTransmit.SelectedIndexChanged
        Call MarkChanged()
    End Sub

    Private Sub cbPmtIssue_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPmtIssue.SelectedIndexChanged
        Call MarkChanged()
    End Sub

    Private Sub cbInputMethodCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInputMethodCode.SelectedIndexChanged
        Call MarkChanged()
    End Sub

    ''' <summary>
    ''' Date Makeup For is open only for a make-up visit.
    ''' </summary>
    Private Sub cbVisitTypeID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVisitTypeID.SelectedIndexChanged
        ' Only the enabled state follows the visit type; a date already in the box is kept and
        ' saved.
        ndtpDateMakeupFor.Enabled = IsMakeupVisit()
        Call MarkChanged()
    End Sub

    ''' <summary>
    ''' The other edits of the entry only mark it changed.
    ''' </summary>
    Private Sub Billing_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            cbProcID1.SelectedIndexChanged, cbProcID2.SelectedIndexChanged, cbProcID3.SelectedIndexChanged, cbProcID4.SelectedIndexChanged, _
            cbUnit1.SelectedIndexChanged, cbUnit2.SelectedIndexChanged, cbUnit3.SelectedIndexChanged, cbUnit4.SelectedIndexChanged, _
            cbPmtIssueReasonID.SelectedIndexChanged, ndtpDateSubmitted.TextChanged, ndtpDatePmtReceive.TextChanged, _
            ndtpDateMakeupFor.TextChanged, ndtpDatePmtIssue.TextChanged, cbLateFeeWaiver.CheckedChanged, ndtpDateLateFeeApplied.TextChanged, _
            cbPenaltyFeeWaiver.CheckedChanged, ndtpDatePenaltyFeeApplied.TextChanged, cbVerified.CheckedChanged, ndtpDateVerified.TextChanged, _
            cbVoid4Internal.CheckedChanged, cbVoidSubmitted.CheckedChanged, ndtpDateVoidSubmitted.TextChanged, cbSkipBillingValidation.CheckedChanged
        ' Checking Verified stamps the current user and today's date, and unchecking clears both.
        ' Setting ndtpDateVerified raises this handler again with another sender, which only marks
        ' the entry changed.
        If Not mLoading AndAlso sender Is cbVerified Then
            tbVerifiedBy.Text = If(cbVerified.Checked, gUserName, "")
            ndtpDateVerified.Text = If(cbVerified.Checked, Today.ToShortDateString, "")
        End If
        Call MarkChanged()
    End Sub
#End Region

#Region "Selection"
    Private Sub lstIFSP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstIFSP.SelectedIndexChanged
        ' The loaders set SelectedIndex while mLoading is set; only a user's pick reloads the
        ' chain below.
        If mLoading Then Exit Sub
        Try
            Call IFSP_Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on the IFSP shown reads its details again.
    ''' </summary>
    Private Sub lstIFSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstIFSP.Click
        Try
            ' Re-reads only the IFSP details; the service and date lists stay as they are.
            Call IFSP_FormShow(SelectedID(lstIFSP))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub lstService_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstService.SelectedIndexChanged
        If mLoading Then Exit Sub
        Try
            Call Service_Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub lstSvcDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSvcDate.SelectedIndexChanged
        If mLoading Then Exit Sub
        Try
            ' Shows the picked service date; any unsaved add or edit is dropped, but the lists are
            ' locked while changes are pending.
            Call Billing_FormShow(SelectedID(lstSvcDate))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnTherapistDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTherapistDetails.Click
        Try
            ' The details form is opened for the clinician ID shown on the service tab, modal over
            ' this form.
            Dim frm As New ClinicianPopupDetails(CLng(tbClinicianID.Text))
            frm.ShowDialog(Me)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Save, Cancel, Delete, Add New, Clone"
    Private Shared Function DbDate(ByVal text As String) As Object
        ' Text that is not a date becomes DBNull, so a blank box saves as NULL.
        If IsDate(text) Then Return CDate(text)
        Return DBNull.Value
    End Function

    Private Shared Function DbNumber(ByVal text As String) As Object
        ' Unlike ToDecimal, blank or non-numeric text is saved as NULL, not as 0.
        If IsNumeric(text) Then Return ToDecimal(text)
        Return DBNull.Value
    End Function

    Private Shared Function DbCombo(ByVal cb As IxlaZo.Windows.ComboBoxWithBlank) As Object
        ' No selection (Nothing) is saved as NULL.
        Return If(cb.SelectedValue, DBNull.Value)
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Validation runs again on the current values; any message in either label stops the
            ' save.
            Call Billing_Validate()
            If lblValidateBilling.Text <> "" OrElse lblValidateOutcome.Text <> "" Then
                MessageBox.Show("Please correct the following:" & vbCrLf & Trim(lblValidateBilling.Text & vbCrLf & lblValidateOutcome.Text), "Billing Validation")
                Exit Sub
            End If
            ' columns and values are parallel arrays: values(i) is saved into columns(i) through
            ' the parameter "@" & columns(i). A new field must go into both at the same position.
            Dim columns() As String = {"DateSvc", "DateSvcStart", "DateSvcEnd", "BillingSvcType", "BillingMethod", "BillingLocation", _
                "ProcID1", "Unit1", "ProcID2", "Unit2", "ProcID3", "Unit3", "ProcID4", "Unit4", "UnitsBilled", "AmtBilled", "PriorAuthNumber", _
                "DateSubmitted", "Transmit", "DatePmtReceive", "AmtPmtReceive", "VisitTypeID", "DateMakeupFor", "InputMethodCode", "PmtIssue", _
                "PmtIssueReasonID", "AmtPmtIssue", "DatePmtIssue", "LateFeeWaiver", "DateLateFeeApplied", "PenaltyFeeWaiver", _
                "DatePenaltyFeeApplied", "Verified", "DateVerified", "VerifiedBy", "Void4Internal", "VoidSubmitted", "DateVoidSubmitted", _
                "SkipBillingValidation"}
            ' Each time is joined to the service date, or is NULL when the box holds no valid
            ' time.
            Dim values() As Object = {dtpDateSvc.Value.Date, If(TimeOnDateSvc(ndtpDateSvcStart.Text), DBNull.Value), If(TimeOnDateSvc(ndtpDateSvcEnd.Text), DBNull.Value), _
                tbBillingSvcType.Text, tbBillingMethod.Text, tbBillingLocation.Text, _
                DbCombo(cbProcID1), DbCombo(cbUnit1), DbCombo(cbProcID2), DbCombo(cbUnit2), DbCombo(cbProcID3), DbCombo(cbUnit3), DbCombo(cbProcID4), DbCombo(cbUnit4), _
                DbNumber(tbUnitsBilled.Text), DbNumber(tbAmtBilled.Text), tbPriorAuthNumber.Text, _
                DbDate(ndtpDateSubmitted.Text), DbCombo(cbTransmit), DbDate(ndtpDatePmtReceive.Text), DbNumber(tbAmtPmtReceive.Text), _
                DbCombo(cbVisitTypeID), DbDate(ndtpDateMakeupFor.Text), DbCombo(cbInputMethodCode), DbCombo(cbPmtIssue), _
                DbCombo(cbPmtIssueReasonID), DbNumber(tbAmtPmtIssue.Text), DbDate(ndtpDatePmtIssue.Text), cbLateFeeWaiver.Checked, DbDate(ndtpDateLateFeeApplied.Text), _
                cbPenaltyFeeWaiver.Checked, DbDate(ndtpDatePenaltyFeeApplied.Text), cbVerified.Checked, DbDate(ndtpDateVerified.Text), tbVerifiedBy.Text, _
                cbVoid4Internal.Checked, cbVoidSubmitted.Checked, DbDate(ndtpDateVoidSubmitted.Text), cbSkipBillingValidation.Checked}
            Dim sSQL As String
            If mAddMode Then
                ' Only an insert writes ChildID, ServiceID, InitialInput and DateIn; an update
                ' never touches them, so the creator stamp and entry date stay as first saved.
                sSQL = "INSERT INTO Activity (ChildID, ServiceID, InitialInput, DateIn, " & String.Join(", ", columns) & _
                    ") VALUES (@ChildID, @ServiceID, @InitialInput, @DateIn, @" & String.Join(", @", columns) & ")"
            Else
                ' Each column becomes "Column = @Column", e.g. "Unit1 = @Unit1", joined by commas.
                sSQL = "UPDATE Activity SET " & String.Join(", ", Array.ConvertAll(columns, Function(c) c & " = @" & c)) & _
                    " WHERE ActivityID = @ActivityID"
            End If
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                Dim cmd As New SqlCommand(sSQL, conn)
                For i As Integer = 0 To columns.Length - 1
                    cmd.Parameters.AddWithValue("@" & columns(i), values(i))
                Next
                ' The key and insert-only parameters are added in both modes; the statement uses
                ' only the ones it names.
                cmd.Parameters.AddWithValue("@ActivityID", mActivityID)
                cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
                cmd.Parameters.AddWithValue("@ServiceID", CLng(tbServiceID.Text))
                cmd.Parameters.AddWithValue("@InitialInput", gUserName & " " & Now.ToString("g"))
                cmd.Parameters.AddWithValue("@DateIn", Today)
                cmd.ExecuteNonQuery()
                If mAddMode Then
                    ' @@IDENTITY is read on the same connection right after the insert, giving the
                    ' new ActivityID to select.
                    mActivityID = CLng(New SqlCommand("Select @@IDENTITY", conn).ExecuteScalar)
                End If
            End Using
            ' Reloads the dates and selects the saved entry; Billing_FormShow then clears add mode
            ' and the change flag.
            Call SvcDate_LoadListbox(CLng(tbServiceID.Text), mActivityID)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Re-reads the selected date, dropping the edits; for a new entry this returns to the
            ' date that was selected before Add New.
            Call Billing_FormShow(SelectedID(lstSvcDate))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the entry with its composed SC time, notes and payments, after a confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If MessageBox.Show("Are you sure you want to delete this service date?", "Confirm Process", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                ' The rows that hang on the entry are deleted before the Activity row itself; the
                ' table names come only from this fixed list.
                For Each table As String In New String() {"GotoSvcCoordTime", "Activity_Note", "Activity_Payment", "Activity"}
                    Dim cmd As New SqlCommand("DELETE FROM " & table & " WHERE ActivityID = @ActivityID", conn)
                    cmd.Parameters.AddWithValue("@ActivityID", mActivityID)
                    cmd.ExecuteNonQuery()
                Next
            End Using
            ' After the delete, the first remaining date is selected, or the panel is blanked when
            ' none is left.
            Call SvcDate_LoadListbox(CLng(tbServiceID.Text), 0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A new service date of the service: today, with the service's billing code, until saved.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        Try
            ' Billing_FormShow(0) blanks the panel with today's date and clears the flags; the
            ' billing code is then filled with mLoading set, so it does not count as an edit.
            Call Billing_FormShow(0)
            mLoading = True
            tbBillingSvcType.Text = tbSvcType.Text
            tbBillingMethod.Text = tbMethodCode.Text
            tbBillingLocation.Text = tbLocationCode.Text
            mLoading = False
            ' Add mode is set before MarkChanged, which would otherwise ignore a panel with no
            ' entry; it then shows Save and Cancel and locks the lists.
            mAddMode = True
            Call MarkChanged()
            dtpDateSvc.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clone For Re-bill: a new entry with what was billed, without its status, payments or notes.
    ''' </summary>
    Private Sub btnClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClone.Click
        Try
            ' The same list names the inserted columns and the selected ones, so each value lands
            ' in its own column. Status, payment, verification and void fields are not copied.
            Dim copied As String = "ChildID, ServiceID, DateSvc, DateSvcStart, DateSvcEnd, BillingSvcType, BillingMethod, BillingLocation, " & _
                "ProcID1, Unit1, ProcID2, Unit2, ProcID3, Unit3, ProcID4, Unit4, UnitsBilled, AmtBilled, PriorAuthNumber, VisitTypeID, DateMakeupFor, InputMethodCode"
            Dim newID As Long
            Using conn As New SqlConnection(gConStr)
                conn.Open()
                Dim cmd As New SqlCommand("INSERT INTO Activity (" & copied & ", InitialInput, DateIn) SELECT " & copied & _
                    ", @InitialInput, @DateIn FROM Activity WHERE ActivityID = @ActivityID", conn)
                cmd.Parameters.AddWithValue("@InitialInput", gUserName & " " & Now.ToString("g"))
                cmd.Parameters.AddWithValue("@DateIn", Today)
                cmd.Parameters.AddWithValue("@ActivityID", mActivityID)
                cmd.ExecuteNonQuery()
                ' The clone's ID is read on the same connection and the new entry is selected.
                newID = CLng(New SqlCommand("Select @@IDENTITY", conn).ExecuteScalar)
            End Using
            Call SvcDate_LoadListbox(CLng(tbServiceID.Text), newID)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Service coordination time"
    ''' <summary>
    ''' Insert SC Time opens the entry's SC time list with a new time started; Modify Time opens the
    ''' list. The grid is read again when the list closes.
    ''' </summary>
    Private Sub btnAddScTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddScTime.Click, btnEditScTime.Click
        Try
            ' The SC time list opens for the child and the shown entry, modal over this form.
            Dim frm As New GotoSvcCoordTimeList(CLng(tbChildID.Text), mActivityID)
            If sender Is btnAddScTime Then
                ' For Insert SC Time the list starts a new time itself by clicking its New button
                ' once it is shown.
                AddHandler frm.Shown, Sub() frm.btnNew.PerformClick()
            End If
            frm.ShowDialog(Me)
            ' Runs after the dialog closes, so times added or changed there show at once.
            Call Display_SvcCoordTime()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRefreshScTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshScTime.Click
        Try
            Call Display_SvcCoordTime()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Internal notes"
    Private Sub btnInsertNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertNote.Click
        Try
            ' A note made only of whitespace is rejected.
            If tbNote.Text.Trim <> "" Then
                Dim returnValue As Integer
                Using conn As New SqlConnection(gConStr)
                    conn.Open()
                    Dim cmd As New SqlCommand("INSERT INTO Activity_Note (ActivityID, EventID, Note, UserName, DateEntered) " & _
                        "VALUES (@ActivityID, @EventID, @Note, @UserName, @DateEntered)", conn)
                    ' The note is attached to the shown entry; grpInsertNote is enabled only while
                    ' an entry is shown.
                    cmd.Parameters.AddWithValue("@ActivityID", mActivityID)
                    ' A note without a subject is saved with a NULL EventID.
                    cmd.Parameters.AddWithValue("@EventID", DbCombo(cbEventID))
                    cmd.Parameters.AddWithValue("@Note", Trim(tbNote.Text))
                    cmd.Parameters.AddWithValue("@UserName", gUserName)
                    cmd.Parameters.AddWithValue("@DateEntered", Now)
                    returnValue = cmd.ExecuteNonQuery()
                End Using
                ' ExecuteNonQuery gives the number of rows inserted; 0 leaves the text in the box
                ' for another try.
                If returnValue > 0 Then
                    Call Display_BillingNotes()
                    tbNote.Text = ""
                    tbNote.Focus()
                Else
                    MessageBox.Show("Error while saving into database... try again.")
                End If
            Else
                MessageBox.Show("Please enter your note ... ")
                tbNote.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves note edit mode. Billing_ResetButtons runs after the button text is back to "Delete
    ''' Note", so Delete Note hides again for users who are not administrators.
    ''' </summary>
    Private Sub EndNoteEdit()
        btnEditNote.Text = "Edit Note"
        btnDeleteNote.Text = "Delete Note"
        btnEditNote.BackColor = Control.DefaultBackColor
        btnDeleteNote.BackColor = Control.DefaultBackColor
        btnInsertNote.Enabled = True
        UltraGrid4Note.Enabled = True
        Call Billing_ResetButtons()
        tbNote.Text = ""
        tbNote.Focus()
    End Sub

    ''' <summary>
    ''' "Delete Note" deletes the note of the active row after a confirmation; while a note is edited
    ''' the button reads "Cancel" and leaves the edit.
    ''' </summary>
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        Try
            If btnDeleteNote.Text = "Delete Note" Then
                ' Nothing happens when no note row is active.
                If UltraGrid4Note.ActiveRow Is Nothing Then Exit Sub
                If MessageBox.Show("Are you sure you want to delete this note?", "Confirm Process", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Using conn As New SqlConnection(gConStr)
                        conn.Open()
                        Dim cmd As New SqlCommand("DELETE FROM Activity_Note WHERE ID = @ID", conn)
                        ' The note ID is read from the ID cell of the active row.
                        cmd.Parameters.AddWithValue("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value))
                        cmd.ExecuteNonQuery()
                    End Using
                    Call Display_BillingNotes()
                    tbNote.Focus()
                End If
            Else
                Call EndNoteEdit()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' "Edit Note" loads the active row's note and subject; "Save Note" writes them back.
    ''' </summary>
    Private Sub btnEditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNote.Click
        Try
            ' The button's text is the mode: "Edit Note" loads a note, "Save Note" writes it back.
            If btnEditNote.Text = "Edit Note" Then
                If UltraGrid4Note.ActiveRow Is Nothing Then Exit Sub
                Using conn As New SqlConnection(gConStr)
                    conn.Open()
                    Dim cmd As New SqlCommand("SELECT EventID, Note FROM Activity_Note WHERE ID = @ID", conn)
                    cmd.Parameters.AddWithValue("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value))
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            tbNote.Text = dr("Note").ToString
                            ' The subject combo gets Nothing when the note has none.
                            cbEventID.SelectedValue = DbValue(dr("EventID"))
                        End If
                    End Using
                End Using
                btnEditNote.Text = "Save Note"
                btnDeleteNote.Text = "Cancel"
                btnEditNote.BackColor = Color.Yellow
                btnDeleteNote.BackColor = Color.Yellow
                ' Shown even for users who are not administrators, because in this mode it is the
                ' Cancel button.
                btnDeleteNote.Visible = True
                btnInsertNote.Enabled = False
                ' The grid is disabled while editing so its active row cannot change; Save takes
                ' the note ID from that same active row.
                UltraGrid4Note.Enabled = False
                tbNote.Focus()
            ElseIf tbNote.Text.Trim <> "" Then
                Dim returnValue As Integer
                Using conn As New SqlConnection(gConStr)
                    conn.Open()
                    Dim cmd As New SqlCommand("UPDATE Activity_Note SET EventID = @EventID, Note = @Note, ChangedBy = @UserName, " & _
                        "DateChanged = @DateChanged WHERE ID = @ID", conn)
                    cmd.Parameters.AddWithValue("@EventID", DbCombo(cbEventID))
                    cmd.Parameters.AddWithValue("@Note", Trim(tbNote.Text))
                    cmd.Parameters.AddWithValue("@UserName", gUserName)
                    cmd.Parameters.AddWithValue("@DateChanged", Now)
                    ' The grid is disabled while editing, so this is still the row whose note was
                    ' loaded.
                    cmd.Parameters.AddWithValue("@ID", CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value))
                    returnValue = cmd.ExecuteNonQuery()
                End Using
                ' Only a saved note ends edit mode; otherwise the text is kept.
                If returnValue > 0 Then
                    Call EndNoteEdit()
                    Call Display_BillingNotes()
                End If
            Else
                MessageBox.Show("Please enter your note ... ")
                tbNote.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

End Class
