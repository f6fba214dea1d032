<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    'It creates the controls and lays out the child's info, the IFSP and the head of the service;
    'InitializeComponentPart2 to Part6 do the rest, in order.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.lblAgeOut = New System.Windows.Forms.Label()
        Me.lblDOB = New System.Windows.Forms.Label()
        Me.lblEIID = New System.Windows.Forms.Label()
        Me.lblNyeisID = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpIFSP = New System.Windows.Forms.GroupBox()
        Me.lblIFSPType = New System.Windows.Forms.Label()
        Me.lblSvcCoordID = New System.Windows.Forms.Label()
        Me.lblDateEffective = New System.Windows.Forms.Label()
        Me.ndtpDateEffective = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpDateEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateDischarged = New System.Windows.Forms.Label()
        Me.ndtpDateDischarged = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt3mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt3mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt6mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt6mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt9mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt9mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt12mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt12mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateReview = New System.Windows.Forms.Label()
        Me.ndtpDateReview = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblReviewCompleted = New System.Windows.Forms.Label()
        Me.cbReviewCompleted = New System.Windows.Forms.CheckBox()
        Me.cbBillingWaiver = New System.Windows.Forms.CheckBox()
        Me.cbPending = New System.Windows.Forms.CheckBox()
        Me.grpService = New System.Windows.Forms.GroupBox()
        Me.lblSvcTypeID = New System.Windows.Forms.Label()
        Me.lblBillingRate = New System.Windows.Forms.Label()
        Me.lblSvcBegin = New System.Windows.Forms.Label()
        Me.ndtpSvcBegin = New IxlaZo.Windows.NullableDateTimePicker()
        Me.tbBillingRate = New IxlaZo.Windows.NumericTextBox()
        Me.ndtpSvcEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.tbUnitsUsed = New IxlaZo.Windows.NumericTextBox()
        Me.lblMins = New System.Windows.Forms.Label()
        Me.lblUnitsUsed = New System.Windows.Forms.Label()
        Me.tbMins = New IxlaZo.Windows.NumericTextBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.tbDays = New IxlaZo.Windows.NumericTextBox()
        Me.tbUnits = New IxlaZo.Windows.NumericTextBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.tbWeeks = New IxlaZo.Windows.NumericTextBox()
        Me.tbServiceID = New IxlaZo.Windows.NumericTextBox()
        Me.tbChildID = New IxlaZo.Windows.NumericTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbIfspid = New IxlaZo.Windows.NumericTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbNyeisAuthNum = New System.Windows.Forms.TextBox()
        Me.lblNyeisAuthNum = New System.Windows.Forms.Label()
        Me.lblDiagID2 = New System.Windows.Forms.Label()
        Me.lblAuthNum = New System.Windows.Forms.Label()
        Me.lblDiagID1 = New System.Windows.Forms.Label()
        Me.tbAuthNum = New System.Windows.Forms.TextBox()
        Me.btnTherapistDetails = New System.Windows.Forms.Button()
        Me.tbClinicianID = New IxlaZo.Windows.NumericTextBox()
        Me.lblClinicianName = New System.Windows.Forms.Label()
        Me.tbPayableRate = New IxlaZo.Windows.NumericTextBox()
        Me.tbClinicianName = New System.Windows.Forms.TextBox()
        Me.lblPayableRate = New System.Windows.Forms.Label()
        Me.lblAssignmentBegin = New System.Windows.Forms.Label()
        Me.ndtpAssignmentEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpAssignmentBegin = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lstIFSP = New System.Windows.Forms.ListBox()
        Me.lblWeeks = New System.Windows.Forms.Label()
        Me.tbUnitAvailable = New IxlaZo.Windows.NumericTextBox()
        Me.tbFrequencyName = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblFrequencyID = New System.Windows.Forms.Label()
        Me.tbActualUsed = New IxlaZo.Windows.NumericTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbDiagCode2 = New System.Windows.Forms.TextBox()
        Me.tbDiagCode1 = New System.Windows.Forms.TextBox()
        Me.tbSvcType = New System.Windows.Forms.TextBox()
        Me.tbLocationCode = New System.Windows.Forms.TextBox()
        Me.lstService = New System.Windows.Forms.ListBox()
        Me.tbMethodCode = New System.Windows.Forms.TextBox()
        Me.tbSvcName = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpCptCode = New System.Windows.Forms.GroupBox()
        Me.lblProcID1 = New System.Windows.Forms.Label()
        Me.cbProcID1 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbUnit4 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblUnit1 = New System.Windows.Forms.Label()
        Me.lblUnit4 = New System.Windows.Forms.Label()
        Me.cbUnit1 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbProcID4 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblProcID2 = New System.Windows.Forms.Label()
        Me.lblProcID4 = New System.Windows.Forms.Label()
        Me.cbProcID2 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbUnit3 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblUnit2 = New System.Windows.Forms.Label()
        Me.lblUnit3 = New System.Windows.Forms.Label()
        Me.cbUnit2 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbProcID3 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblProcID3 = New System.Windows.Forms.Label()
        Me.grpSvcCoordTime = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnRefreshScTime = New System.Windows.Forms.Button()
        Me.btnEditScTime = New System.Windows.Forms.Button()
        Me.btnAddScTime = New System.Windows.Forms.Button()
        Me.grdSCBillTime = New System.Windows.Forms.DataGrid()
        Me.UltraExpandableGroupBox1 = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnGetSvcCoordTime = New System.Windows.Forms.Button()
        Me.grdSCNoteTime = New System.Windows.Forms.DataGrid()
        Me.grpInternalOffice = New System.Windows.Forms.GroupBox()
        Me.UltraGrid4InvoiceInfo = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraGrid4NoteWithVoid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblInitialInput = New System.Windows.Forms.Label()
        Me.tbInitialInput = New System.Windows.Forms.TextBox()
        Me.tbVerifiedBy = New System.Windows.Forms.TextBox()
        Me.ndtpDateVoidSubmitted = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblSkipBillingValidation = New System.Windows.Forms.Label()
        Me.lblDateVoidSubmitted = New System.Windows.Forms.Label()
        Me.cbSkipBillingValidation = New System.Windows.Forms.CheckBox()
        Me.lblVoidSubmitted = New System.Windows.Forms.Label()
        Me.cbVoid4Internal = New System.Windows.Forms.CheckBox()
        Me.lblVoid4Internal = New System.Windows.Forms.Label()
        Me.lblVerified = New System.Windows.Forms.Label()
        Me.ndtpDateVerified = New IxlaZo.Windows.NullableDateTimePicker()
        Me.cbVoidSubmitted = New System.Windows.Forms.CheckBox()
        Me.cbVerified = New System.Windows.Forms.CheckBox()
        Me.lblDateVerified = New System.Windows.Forms.Label()
        Me.lblVerifiedBy = New System.Windows.Forms.Label()
        Me.grpPayableStatus = New System.Windows.Forms.GroupBox()
        Me.lblPmtIssueReasonID = New System.Windows.Forms.Label()
        Me.cbPmtIssueReasonID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblLateFeeWaiver = New System.Windows.Forms.Label()
        Me.cbLateFeeWaiver = New System.Windows.Forms.CheckBox()
        Me.lblDateLateFeeApplied = New System.Windows.Forms.Label()
        Me.ndtpDateLateFeeApplied = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblLateFee = New System.Windows.Forms.Label()
        Me.tbLateFee = New IxlaZo.Windows.NumericTextBox()
        Me.lblDaysLate = New System.Windows.Forms.Label()
        Me.tbDaysLate = New IxlaZo.Windows.NumericTextBox()
        Me.lblPenaltyFeeWaiver = New System.Windows.Forms.Label()
        Me.cbPenaltyFeeWaiver = New System.Windows.Forms.CheckBox()
        Me.lblDatePenaltyFeeApplied = New System.Windows.Forms.Label()
        Me.ndtpDatePenaltyFeeApplied = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblPenaltyFee = New System.Windows.Forms.Label()
        Me.tbPenaltyFee = New IxlaZo.Windows.NumericTextBox()
        Me.ndtpDateIn = New System.Windows.Forms.TextBox()
        Me.lblPmtIssue = New System.Windows.Forms.Label()
        Me.cbPmtIssue = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblAmtPmtIssue = New System.Windows.Forms.Label()
        Me.tbAmtPmtIssue = New IxlaZo.Windows.NumericTextBox()
        Me.lblDatePmtIssue = New System.Windows.Forms.Label()
        Me.ndtpDatePmtIssue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblPaymentID = New System.Windows.Forms.Label()
        Me.tbPaymentID = New IxlaZo.Windows.NumericTextBox()
        Me.cbVisitTypeID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.ndtpDateMakeupFor = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateIn = New System.Windows.Forms.Label()
        Me.lblDateMakeupFor = New System.Windows.Forms.Label()
        Me.lblInputMethodCode = New System.Windows.Forms.Label()
        Me.cbInputMethodCode = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblVisitTypeID = New System.Windows.Forms.Label()
        Me.grpBillableStatus = New System.Windows.Forms.GroupBox()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.ndtpDateSubmitted = New IxlaZo.Windows.NullableDateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblDatePmtReceive = New System.Windows.Forms.Label()
        Me.ndtpDatePmtReceive = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblAmtPmtReceive = New System.Windows.Forms.Label()
        Me.tbAmtPmtReceive = New IxlaZo.Windows.NumericTextBox()
        Me.lblTransmit = New System.Windows.Forms.Label()
        Me.lblDateSubmitted = New System.Windows.Forms.Label()
        Me.cbTransmit = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ndtpDateSvcEnd = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.ndtpDateSvcStart = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDateSvc = New System.Windows.Forms.Label()
        Me.dtpDateSvc = New System.Windows.Forms.DateTimePicker()
        Me.lblDateSvcStart = New System.Windows.Forms.Label()
        Me.lblDateSvcEnd = New System.Windows.Forms.Label()
        Me.lblSvcType = New System.Windows.Forms.Label()
        Me.tbBillingSvcType = New System.Windows.Forms.TextBox()
        Me.lblMethodCode = New System.Windows.Forms.Label()
        Me.tbBillingMethod = New System.Windows.Forms.TextBox()
        Me.lblLocationCode = New System.Windows.Forms.Label()
        Me.tbBillingLocation = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbUnitsBilled = New IxlaZo.Windows.NumericTextBox()
        Me.lblAmtBilled = New System.Windows.Forms.Label()
        Me.tbAmtBilled = New IxlaZo.Windows.NumericTextBox()
        Me.lblPriorAuthNumber = New System.Windows.Forms.Label()
        Me.tbPriorAuthNumber = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpPaymentHistory = New System.Windows.Forms.GroupBox()
        Me.lblBalance2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbAmtPmtReceive2 = New IxlaZo.Windows.NumericTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbAmtBilled2 = New IxlaZo.Windows.NumericTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpDateSvc2 = New System.Windows.Forms.DateTimePicker()
        Me.lblCovansys = New System.Windows.Forms.Label()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblNyeis = New System.Windows.Forms.Label()
        Me.UltraGrid2 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnShowPaymentHistory = New System.Windows.Forms.Button()
        Me.lblInsurance = New System.Windows.Forms.Label()
        Me.UltraGrid3 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblMedicaid = New System.Windows.Forms.Label()
        Me.UltraGrid4 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblEscrow = New System.Windows.Forms.Label()
        Me.UltraGrid5 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpRemittance = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnRebill = New System.Windows.Forms.Button()
        Me.lblBalance3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbAmtBilled3 = New IxlaZo.Windows.NumericTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblInitialTransmit = New System.Windows.Forms.Label()
        Me.ndtpInitialTransmit = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateTransmit = New System.Windows.Forms.Label()
        Me.ndtpNyeisLastRebillDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpDateTransmit = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblNyeisInitialBillDate = New System.Windows.Forms.Label()
        Me.ndtpNyeisInitialBillDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblNyeisInitialBillClaimNum = New System.Windows.Forms.Label()
        Me.tbNyeisInitialBillClaimNum = New System.Windows.Forms.TextBox()
        Me.lblNyeisLastRebillClaimNum = New System.Windows.Forms.Label()
        Me.tbNyeisLastRebillClaimNum = New System.Windows.Forms.TextBox()
        Me.lblOriginalPaidICN = New System.Windows.Forms.Label()
        Me.tbOriginalPaidICN = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbAmtPmtReceive3 = New IxlaZo.Windows.NumericTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ndtpDatePmtReceive2 = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblPaidByAuthNum = New System.Windows.Forms.Label()
        Me.tbPaidByAuthNum = New System.Windows.Forms.TextBox()
        Me.lblPayerClaimControlNum = New System.Windows.Forms.Label()
        Me.tbPayerClaimControlNum = New System.Windows.Forms.TextBox()
        Me.lblDebitAmt = New System.Windows.Forms.Label()
        Me.tbDebitAmt = New IxlaZo.Windows.NumericTextBox()
        Me.lblDebitDate = New System.Windows.Forms.Label()
        Me.ndtpDebitDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDebitByAuthNum = New System.Windows.Forms.Label()
        Me.tbDebitByAuthNum = New System.Windows.Forms.TextBox()
        Me.lblDebitPayerClaimControlNum = New System.Windows.Forms.Label()
        Me.tbDebitPayerClaimControlNum = New System.Windows.Forms.TextBox()
        Me.lblAdjGroupCode = New System.Windows.Forms.Label()
        Me.tbAdjGroupCode = New System.Windows.Forms.TextBox()
        Me.lblAdjReasonCode = New System.Windows.Forms.Label()
        Me.tbAdjReasonCode = New System.Windows.Forms.TextBox()
        Me.lblAdjProductionDate = New System.Windows.Forms.Label()
        Me.ndtpAdjProductionDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblAdjPayerClaimControlNum = New System.Windows.Forms.Label()
        Me.tbAdjPayerClaimControlNum = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grpInsertNote = New System.Windows.Forms.GroupBox()
        Me.btnDeleteNote = New System.Windows.Forms.Button()
        Me.btnEditNote = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbNote = New System.Windows.Forms.TextBox()
        Me.lblEventID = New System.Windows.Forms.Label()
        Me.cbEventID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.btnInsertNote = New System.Windows.Forms.Button()
        Me.grpNoteHistory = New System.Windows.Forms.GroupBox()
        Me.UltraGrid4Note = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpMissedSession = New System.Windows.Forms.GroupBox()
        Me.UltraGrid4MissedSession = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lstSvcDate = New System.Windows.Forms.ListBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.grpBilling = New System.Windows.Forms.GroupBox()
        Me.btnClone = New System.Windows.Forms.Button()
        Me.lblValidateBilling = New System.Windows.Forms.Label()
        Me.lblValidateOutcome = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblNoteCount = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ChildInfoBox.SuspendLayout()
        Me.grpIFSP.SuspendLayout()
        Me.grpService.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpCptCode.SuspendLayout()
        Me.grpSvcCoordTime.SuspendLayout()
        CType(Me.grdSCBillTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox1.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.grdSCNoteTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInternalOffice.SuspendLayout()
        CType(Me.UltraGrid4InvoiceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid4NoteWithVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPayableStatus.SuspendLayout()
        Me.grpBillableStatus.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpPaymentHistory.SuspendLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.grpRemittance.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grpInsertNote.SuspendLayout()
        Me.grpNoteHistory.SuspendLayout()
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.grpMissedSession.SuspendLayout()
        CType(Me.UltraGrid4MissedSession, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBilling.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChildInfoBox
        '
        Me.ChildInfoBox.Controls.Add(Me.tbServiceID)
        Me.ChildInfoBox.Controls.Add(Me.Label12)
        Me.ChildInfoBox.Controls.Add(Me.tbIfspid)
        Me.ChildInfoBox.Controls.Add(Me.lblRegion)
        Me.ChildInfoBox.Controls.Add(Me.Label11)
        Me.ChildInfoBox.Controls.Add(Me.lblAgeOut)
        Me.ChildInfoBox.Controls.Add(Me.tbChildID)
        Me.ChildInfoBox.Controls.Add(Me.Label10)
        Me.ChildInfoBox.Controls.Add(Me.lblDOB)
        Me.ChildInfoBox.Controls.Add(Me.lblEIID)
        Me.ChildInfoBox.Controls.Add(Me.lblNyeisID)
        Me.ChildInfoBox.Controls.Add(Me.lblName)
        Me.ChildInfoBox.Controls.Add(Me.Label6)
        Me.ChildInfoBox.Controls.Add(Me.Label5)
        Me.ChildInfoBox.Controls.Add(Me.Label4)
        Me.ChildInfoBox.Controls.Add(Me.Label3)
        Me.ChildInfoBox.Controls.Add(Me.Label2)
        Me.ChildInfoBox.Controls.Add(Me.Label1)
        Me.ChildInfoBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChildInfoBox.Location = New System.Drawing.Point(10, 6)
        Me.ChildInfoBox.Name = "ChildInfoBox"
        Me.ChildInfoBox.Size = New System.Drawing.Size(1104, 63)
        Me.ChildInfoBox.TabIndex = 9
        Me.ChildInfoBox.TabStop = False
        Me.ChildInfoBox.Text = "Child's Info"
        '
        'tbServiceID
        '
        Me.tbServiceID.InputMask = Nothing
        Me.tbServiceID.IsDecimalAllowed = False
        Me.tbServiceID.Location = New System.Drawing.Point(1014, 35)
        Me.tbServiceID.Name = "tbServiceID"
        Me.tbServiceID.ReadOnly = True
        Me.tbServiceID.Size = New System.Drawing.Size(65, 20)
        Me.tbServiceID.TabIndex = 1
        Me.tbServiceID.TabStop = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(946, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Service ID:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbIfspid
        '
        Me.tbIfspid.InputMask = Nothing
        Me.tbIfspid.IsDecimalAllowed = False
        Me.tbIfspid.Location = New System.Drawing.Point(1014, 14)
        Me.tbIfspid.Name = "tbIfspid"
        Me.tbIfspid.ReadOnly = True
        Me.tbIfspid.Size = New System.Drawing.Size(65, 20)
        Me.tbIfspid.TabIndex = 3
        Me.tbIfspid.TabStop = False
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(277, 39)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 13)
        Me.lblRegion.TabIndex = 14
        Me.lblRegion.Text = "Region"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(951, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 20)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "IFSP ID:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAgeOut
        '
        Me.lblAgeOut.AutoSize = True
        Me.lblAgeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeOut.Location = New System.Drawing.Point(515, 39)
        Me.lblAgeOut.Name = "lblAgeOut"
        Me.lblAgeOut.Size = New System.Drawing.Size(53, 13)
        Me.lblAgeOut.TabIndex = 13
        Me.lblAgeOut.Text = "Age Out"
        '
        'tbChildID
        '
        Me.tbChildID.InputMask = Nothing
        Me.tbChildID.IsDecimalAllowed = False
        Me.tbChildID.Location = New System.Drawing.Point(866, 14)
        Me.tbChildID.Name = "tbChildID"
        Me.tbChildID.ReadOnly = True
        Me.tbChildID.Size = New System.Drawing.Size(65, 20)
        Me.tbChildID.TabIndex = 5
        Me.tbChildID.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(800, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Child ID:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(515, 18)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(33, 13)
        Me.lblDOB.TabIndex = 12
        Me.lblDOB.Text = "DOB"
        '
        'lblEIID
        '
        Me.lblEIID.AutoSize = True
        Me.lblEIID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIID.Location = New System.Drawing.Point(78, 39)
        Me.lblEIID.Name = "lblEIID"
        Me.lblEIID.Size = New System.Drawing.Size(36, 13)
        Me.lblEIID.TabIndex = 11
        Me.lblEIID.Text = "EI ID"
        '
        'lblNyeisID
        '
        Me.lblNyeisID.AutoSize = True
        Me.lblNyeisID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNyeisID.Location = New System.Drawing.Point(78, 18)
        Me.lblNyeisID.Name = "lblNyeisID"
        Me.lblNyeisID.Size = New System.Drawing.Size(61, 13)
        Me.lblNyeisID.TabIndex = 10
        Me.lblNyeisID.Text = "NYEIS ID"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(277, 18)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 13)
        Me.lblName.TabIndex = 9
        Me.lblName.Text = "Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(227, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Region:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(455, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Age Out:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(471, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "DOB:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "EI ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "NYEIS ID:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(233, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'grpIFSP
        '
        Me.grpIFSP.Controls.Add(Me.lstIFSP)
        Me.grpIFSP.Controls.Add(Me.lblIFSPType)
        Me.grpIFSP.Controls.Add(Me.lblSvcCoordID)
        Me.grpIFSP.Controls.Add(Me.lblDateEffective)
        Me.grpIFSP.Controls.Add(Me.ndtpDateEffective)
        Me.grpIFSP.Controls.Add(Me.ndtpDateEnd)
        Me.grpIFSP.Controls.Add(Me.lblDateDischarged)
        Me.grpIFSP.Controls.Add(Me.ndtpDateDischarged)
        Me.grpIFSP.Controls.Add(Me.lblProgRpt3mDue)
        Me.grpIFSP.Controls.Add(Me.ndtpProgRpt3mDue)
        Me.grpIFSP.Controls.Add(Me.lblProgRpt6mDue)
        Me.grpIFSP.Controls.Add(Me.ndtpProgRpt6mDue)
        Me.grpIFSP.Controls.Add(Me.lblProgRpt9mDue)
        Me.grpIFSP.Controls.Add(Me.ndtpProgRpt9mDue)
        Me.grpIFSP.Controls.Add(Me.lblProgRpt12mDue)
        Me.grpIFSP.Controls.Add(Me.ndtpProgRpt12mDue)
        Me.grpIFSP.Controls.Add(Me.lblDateReview)
        Me.grpIFSP.Controls.Add(Me.ndtpDateReview)
        Me.grpIFSP.Controls.Add(Me.lblReviewCompleted)
        Me.grpIFSP.Controls.Add(Me.cbReviewCompleted)
        Me.grpIFSP.Controls.Add(Me.cbBillingWaiver)
        Me.grpIFSP.Controls.Add(Me.cbPending)
        Me.grpIFSP.Location = New System.Drawing.Point(10, 72)
        Me.grpIFSP.Name = "grpIFSP"
        Me.grpIFSP.Size = New System.Drawing.Size(1104, 122)
        Me.grpIFSP.TabIndex = 10
        Me.grpIFSP.TabStop = False
        Me.grpIFSP.Text = "IFSP Info"
        '
        'lstIFSP
        '
        Me.lstIFSP.FormattingEnabled = True
        Me.lstIFSP.Location = New System.Drawing.Point(10, 16)
        Me.lstIFSP.Name = "lstIFSP"
        Me.lstIFSP.Size = New System.Drawing.Size(140, 95)
        Me.lstIFSP.TabIndex = 0
        '
        'lblIFSPType
        '
        Me.lblIFSPType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFSPType.Location = New System.Drawing.Point(160, 16)
        Me.lblIFSPType.Name = "lblIFSPType"
        Me.lblIFSPType.Size = New System.Drawing.Size(306, 20)
        Me.lblIFSPType.TabIndex = 1
        Me.lblIFSPType.Text = "IFSP Type:"
        Me.lblIFSPType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSvcCoordID
        '
        Me.lblSvcCoordID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSvcCoordID.Location = New System.Drawing.Point(160, 40)
        Me.lblSvcCoordID.Name = "lblSvcCoordID"
        Me.lblSvcCoordID.Size = New System.Drawing.Size(306, 20)
        Me.lblSvcCoordID.TabIndex = 2
        Me.lblSvcCoordID.Text = "Svc Coord:"
        Me.lblSvcCoordID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateEffective
        '
        Me.lblDateEffective.Location = New System.Drawing.Point(160, 64)
        Me.lblDateEffective.Name = "lblDateEffective"
        Me.lblDateEffective.Size = New System.Drawing.Size(102, 20)
        Me.lblDateEffective.TabIndex = 3
        Me.lblDateEffective.Text = "IFSP Period:"
        Me.lblDateEffective.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateEffective
        '
        Me.ndtpDateEffective.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEffective.Location = New System.Drawing.Point(265, 64)
        Me.ndtpDateEffective.Name = "ndtpDateEffective"
        Me.ndtpDateEffective.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateEffective.TabIndex = 4
        '
        'ndtpDateEnd
        '
        Me.ndtpDateEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEnd.Location = New System.Drawing.Point(366, 64)
        Me.ndtpDateEnd.Name = "ndtpDateEnd"
        Me.ndtpDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateEnd.TabIndex = 5
        '
        'lblDateDischarged
        '
        Me.lblDateDischarged.Location = New System.Drawing.Point(160, 88)
        Me.lblDateDischarged.Name = "lblDateDischarged"
        Me.lblDateDischarged.Size = New System.Drawing.Size(102, 20)
        Me.lblDateDischarged.TabIndex = 6
        Me.lblDateDischarged.Text = "Date Discharged:"
        Me.lblDateDischarged.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateDischarged
        '
        Me.ndtpDateDischarged.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateDischarged.Location = New System.Drawing.Point(265, 88)
        Me.ndtpDateDischarged.Name = "ndtpDateDischarged"
        Me.ndtpDateDischarged.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateDischarged.TabIndex = 7
        '
        'lblProgRpt3mDue
        '
        Me.lblProgRpt3mDue.Location = New System.Drawing.Point(480, 16)
        Me.lblProgRpt3mDue.Name = "lblProgRpt3mDue"
        Me.lblProgRpt3mDue.Size = New System.Drawing.Size(110, 20)
        Me.lblProgRpt3mDue.TabIndex = 8
        Me.lblProgRpt3mDue.Text = "3m Prog Rpt Due:"
        Me.lblProgRpt3mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt3mDue
        '
        Me.ndtpProgRpt3mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt3mDue.Location = New System.Drawing.Point(595, 16)
        Me.ndtpProgRpt3mDue.Name = "ndtpProgRpt3mDue"
        Me.ndtpProgRpt3mDue.Size = New System.Drawing.Size(100, 20)
        Me.ndtpProgRpt3mDue.TabIndex = 9
        '
        'lblProgRpt6mDue
        '
        Me.lblProgRpt6mDue.Location = New System.Drawing.Point(480, 40)
        Me.lblProgRpt6mDue.Name = "lblProgRpt6mDue"
        Me.lblProgRpt6mDue.Size = New System.Drawing.Size(110, 20)
        Me.lblProgRpt6mDue.TabIndex = 10
        Me.lblProgRpt6mDue.Text = "6m Prog Rpt Due:"
        Me.lblProgRpt6mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt6mDue
        '
        Me.ndtpProgRpt6mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt6mDue.Location = New System.Drawing.Point(595, 40)
        Me.ndtpProgRpt6mDue.Name = "ndtpProgRpt6mDue"
        Me.ndtpProgRpt6mDue.Size = New System.Drawing.Size(100, 20)
        Me.ndtpProgRpt6mDue.TabIndex = 11
        '
        'lblProgRpt9mDue
        '
        Me.lblProgRpt9mDue.Location = New System.Drawing.Point(480, 64)
        Me.lblProgRpt9mDue.Name = "lblProgRpt9mDue"
        Me.lblProgRpt9mDue.Size = New System.Drawing.Size(110, 20)
        Me.lblProgRpt9mDue.TabIndex = 12
        Me.lblProgRpt9mDue.Text = "9m Prog Rpt Due:"
        Me.lblProgRpt9mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt9mDue
        '
        Me.ndtpProgRpt9mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt9mDue.Location = New System.Drawing.Point(595, 64)
        Me.ndtpProgRpt9mDue.Name = "ndtpProgRpt9mDue"
        Me.ndtpProgRpt9mDue.Size = New System.Drawing.Size(100, 20)
        Me.ndtpProgRpt9mDue.TabIndex = 13
        '
        'lblProgRpt12mDue
        '
        Me.lblProgRpt12mDue.Location = New System.Drawing.Point(480, 88)
        Me.lblProgRpt12mDue.Name = "lblProgRpt12mDue"
        Me.lblProgRpt12mDue.Size = New System.Drawing.Size(110, 20)
        Me.lblProgRpt12mDue.TabIndex = 14
        Me.lblProgRpt12mDue.Text = "12m Prog Rpt Due:"
        Me.lblProgRpt12mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt12mDue
        '
        Me.ndtpProgRpt12mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt12mDue.Location = New System.Drawing.Point(595, 88)
        Me.ndtpProgRpt12mDue.Name = "ndtpProgRpt12mDue"
        Me.ndtpProgRpt12mDue.Size = New System.Drawing.Size(100, 20)
        Me.ndtpProgRpt12mDue.TabIndex = 15
        '
        'lblDateReview
        '
        Me.lblDateReview.Location = New System.Drawing.Point(710, 16)
        Me.lblDateReview.Name = "lblDateReview"
        Me.lblDateReview.Size = New System.Drawing.Size(100, 20)
        Me.lblDateReview.TabIndex = 16
        Me.lblDateReview.Text = "Date Review:"
        Me.lblDateReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateReview
        '
        Me.ndtpDateReview.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateReview.Location = New System.Drawing.Point(815, 16)
        Me.ndtpDateReview.Name = "ndtpDateReview"
        Me.ndtpDateReview.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateReview.TabIndex = 17
        '
        'lblReviewCompleted
        '
        Me.lblReviewCompleted.Location = New System.Drawing.Point(710, 40)
        Me.lblReviewCompleted.Name = "lblReviewCompleted"
        Me.lblReviewCompleted.Size = New System.Drawing.Size(100, 20)
        Me.lblReviewCompleted.TabIndex = 18
        Me.lblReviewCompleted.Text = "Review:"
        Me.lblReviewCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbReviewCompleted
        '
        Me.cbReviewCompleted.Location = New System.Drawing.Point(815, 38)
        Me.cbReviewCompleted.Name = "cbReviewCompleted"
        Me.cbReviewCompleted.Size = New System.Drawing.Size(110, 24)
        Me.cbReviewCompleted.TabIndex = 19
        Me.cbReviewCompleted.Text = "Completed"
        '
        'cbBillingWaiver
        '
        Me.cbBillingWaiver.Location = New System.Drawing.Point(815, 62)
        Me.cbBillingWaiver.Name = "cbBillingWaiver"
        Me.cbBillingWaiver.Size = New System.Drawing.Size(110, 24)
        Me.cbBillingWaiver.TabIndex = 20
        Me.cbBillingWaiver.Text = "Billing Waiver"
        '
        'cbPending
        '
        Me.cbPending.Location = New System.Drawing.Point(815, 86)
        Me.cbPending.Name = "cbPending"
        Me.cbPending.Size = New System.Drawing.Size(110, 24)
        Me.cbPending.TabIndex = 21
        Me.cbPending.Text = "Pending"
        '
        'grpService
        '
        Me.grpService.Controls.Add(Me.lblWeeks)
        Me.grpService.Controls.Add(Me.tbUnitAvailable)
        Me.grpService.Controls.Add(Me.tbFrequencyName)
        Me.grpService.Controls.Add(Me.Label26)
        Me.grpService.Controls.Add(Me.lblFrequencyID)
        Me.grpService.Controls.Add(Me.tbActualUsed)
        Me.grpService.Controls.Add(Me.tbPayableRate)
        Me.grpService.Controls.Add(Me.Label25)
        Me.grpService.Controls.Add(Me.lblPayableRate)
        Me.grpService.Controls.Add(Me.tbUnitsUsed)
        Me.grpService.Controls.Add(Me.tbDiagCode2)
        Me.grpService.Controls.Add(Me.btnTherapistDetails)
        Me.grpService.Controls.Add(Me.lblUnitsUsed)
        Me.grpService.Controls.Add(Me.tbUnits)
        Me.grpService.Controls.Add(Me.lblUnits)
        Me.grpService.Controls.Add(Me.tbDiagCode1)
        Me.grpService.Controls.Add(Me.tbNyeisAuthNum)
        Me.grpService.Controls.Add(Me.tbClinicianID)
        Me.grpService.Controls.Add(Me.lblNyeisAuthNum)
        Me.grpService.Controls.Add(Me.lblBillingRate)
        Me.grpService.Controls.Add(Me.lblAssignmentBegin)
        Me.grpService.Controls.Add(Me.tbBillingRate)
        Me.grpService.Controls.Add(Me.lblDiagID2)
        Me.grpService.Controls.Add(Me.tbSvcType)
        Me.grpService.Controls.Add(Me.lblAuthNum)
        Me.grpService.Controls.Add(Me.ndtpAssignmentEnd)
        Me.grpService.Controls.Add(Me.lblDiagID1)
        Me.grpService.Controls.Add(Me.tbAuthNum)
        Me.grpService.Controls.Add(Me.ndtpAssignmentBegin)
        Me.grpService.Controls.Add(Me.tbLocationCode)
        Me.grpService.Controls.Add(Me.lblClinicianName)
        Me.grpService.Controls.Add(Me.lstService)
        Me.grpService.Controls.Add(Me.tbMethodCode)
        Me.grpService.Controls.Add(Me.tbClinicianName)
        Me.grpService.Controls.Add(Me.tbSvcName)
        Me.grpService.Controls.Add(Me.lblMins)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

    Friend WithEvents lblWeeks As System.Windows.Forms.Label
    Friend WithEvents tbUnitAvailable As IxlaZo.Windows.NumericTextBox
    Friend WithEvents tbFrequencyName As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblFrequencyID As System.Windows.Forms.Label
    Friend WithEvents tbActualUsed As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbDiagCode2 As System.Windows.Forms.TextBox
    Friend WithEvents tbDiagCode1 As System.Windows.Forms.TextBox
    Friend WithEvents tbSvcType As System.Windows.Forms.TextBox
    Friend WithEvents tbLocationCode As System.Windows.Forms.TextBox
    Friend WithEvents lstService As System.Windows.Forms.ListBox
    Friend WithEvents tbMethodCode As System.Windows.Forms.TextBox
    Friend WithEvents tbSvcName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents grpCptCode As System.Windows.Forms.GroupBox
    Friend WithEvents lblProcID1 As System.Windows.Forms.Label
    Friend WithEvents cbProcID1 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents cbUnit4 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblUnit1 As System.Windows.Forms.Label
    Friend WithEvents lblUnit4 As System.Windows.Forms.Label
    Friend WithEvents cbUnit1 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents cbProcID4 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblProcID2 As System.Windows.Forms.Label
    Friend WithEvents lblProcID4 As System.Windows.Forms.Label
    Friend WithEvents cbProcID2 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents cbUnit3 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblUnit2 As System.Windows.Forms.Label
    Friend WithEvents lblUnit3 As System.Windows.Forms.Label
    Friend WithEvents cbUnit2 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents cbProcID3 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblProcID3 As System.Windows.Forms.Label
    Friend WithEvents grpSvcCoordTime As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnRefreshScTime As System.Windows.Forms.Button
    Friend WithEvents btnEditScTime As System.Windows.Forms.Button
    Friend WithEvents btnAddScTime As System.Windows.Forms.Button
    Friend WithEvents grdSCBillTime As System.Windows.Forms.DataGrid
    Friend WithEvents UltraExpandableGroupBox1 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnGetSvcCoordTime As System.Windows.Forms.Button
    Friend WithEvents grdSCNoteTime As System.Windows.Forms.DataGrid
    Friend WithEvents grpInternalOffice As System.Windows.Forms.GroupBox
    Friend WithEvents UltraGrid4InvoiceInfo As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGrid4NoteWithVoid As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblInitialInput As System.Windows.Forms.Label
    Friend WithEvents tbInitialInput As System.Windows.Forms.TextBox
    Friend WithEvents tbVerifiedBy As System.Windows.Forms.TextBox
    Friend WithEvents ndtpDateVoidSubmitted As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblSkipBillingValidation As System.Windows.Forms.Label
    Friend WithEvents lblDateVoidSubmitted As System.Windows.Forms.Label
    Friend WithEvents cbSkipBillingValidation As System.Windows.Forms.CheckBox
    Friend WithEvents lblVoidSubmitted As System.Windows.Forms.Label
    Friend WithEvents cbVoid4Internal As System.Windows.Forms.CheckBox
    Friend WithEvents lblVoid4Internal As System.Windows.Forms.Label
    Friend WithEvents lblVerified As System.Windows.Forms.Label
    Friend WithEvents ndtpDateVerified As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents cbVoidSubmitted As System.Windows.Forms.CheckBox
    Friend WithEvents cbVerified As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateVerified As System.Windows.Forms.Label
    Friend WithEvents lblVerifiedBy As System.Windows.Forms.Label
    Friend WithEvents grpPayableStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lblPmtIssueReasonID As System.Windows.Forms.Label
    Friend WithEvents cbPmtIssueReasonID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblLateFeeWaiver As System.Windows.Forms.Label
    Friend WithEvents cbLateFeeWaiver As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateLateFeeApplied As System.Windows.Forms.Label
    Friend WithEvents ndtpDateLateFeeApplied As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblLateFee As System.Windows.Forms.Label
    Friend WithEvents tbLateFee As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblDaysLate As System.Windows.Forms.Label
    Friend WithEvents tbDaysLate As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblPenaltyFeeWaiver As System.Windows.Forms.Label
    Friend WithEvents cbPenaltyFeeWaiver As System.Windows.Forms.CheckBox
    Friend WithEvents lblDatePenaltyFeeApplied As System.Windows.Forms.Label
    Friend WithEvents ndtpDatePenaltyFeeApplied As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblPenaltyFee As System.Windows.Forms.Label
    Friend WithEvents tbPenaltyFee As IxlaZo.Windows.NumericTextBox
    Friend WithEvents ndtpDateIn As System.Windows.Forms.TextBox
    Friend WithEvents lblPmtIssue As System.Windows.Forms.Label
    Friend WithEvents btnShowPaymentHistory As System.Windows.Forms.Button
    Friend WithEvents lblInsurance As System.Windows.Forms.Label
    Friend WithEvents UltraGrid3 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblMedicaid As System.Windows.Forms.Label
    Friend WithEvents UltraGrid4 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblEscrow As System.Windows.Forms.Label
    Friend WithEvents UltraGrid5 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grpRemittance As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnRebill As System.Windows.Forms.Button
    Friend WithEvents lblBalance3 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbAmtBilled3 As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblInitialTransmit As System.Windows.Forms.Label
    Friend WithEvents ndtpInitialTransmit As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblDateTransmit As System.Windows.Forms.Label
    Friend WithEvents ndtpNyeisLastRebillDate As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents ndtpDateTransmit As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblNyeisInitialBillDate As System.Windows.Forms.Label
    Friend WithEvents ndtpNyeisInitialBillDate As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblNyeisInitialBillClaimNum As System.Windows.Forms.Label
    Friend WithEvents tbNyeisInitialBillClaimNum As System.Windows.Forms.TextBox
    Friend WithEvents lblNyeisLastRebillClaimNum As System.Windows.Forms.Label
    Friend WithEvents tbNyeisLastRebillClaimNum As System.Windows.Forms.TextBox
    Friend WithEvents lblOriginalPaidICN As System.Windows.Forms.Label
    Friend WithEvents tbOriginalPaidICN As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbAmtPmtReceive3 As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ndtpDatePmtReceive2 As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblPaidByAuthNum As System.Windows.Forms.Label
    Friend WithEvents tbPaidByAuthNum As System.Windows.Forms.TextBox
    Friend WithEvents lblPayerClaimControlNum As System.Windows.Forms.Label
    Friend WithEvents tbPayerClaimControlNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDebitAmt As System.Windows.Forms.Label
    Friend WithEvents tbDebitAmt As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblDebitDate As System.Windows.Forms.Label
    Friend WithEvents ndtpDebitDate As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblDebitByAuthNum As System.Windows.Forms.Label
    Friend WithEvents tbDebitByAuthNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDebitPayerClaimControlNum As System.Windows.Forms.Label
    Friend WithEvents tbDebitPayerClaimControlNum As System.Windows.Forms.TextBox
    Friend WithEvents lblAdjGroupCode As System.Windows.Forms.Label
    Friend WithEvents tbAdjGroupCode As System.Windows.Forms.TextBox
    Friend WithEvents lblAdjReasonCode As System.Windows.Forms.Label
    Friend WithEvents tbAdjReasonCode As System.Windows.Forms.TextBox
    Friend WithEvents lblAdjProductionDate As System.Windows.Forms.Label
    Friend WithEvents ndtpAdjProductionDate As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblAdjPayerClaimControlNum As System.Windows.Forms.Label
    Friend WithEvents tbAdjPayerClaimControlNum As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents grpInsertNote As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents btnEditNote As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents lblEventID As System.Windows.Forms.Label
    Friend WithEvents cbEventID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents btnInsertNote As System.Windows.Forms.Button
    Friend WithEvents grpNoteHistory As System.Windows.Forms.GroupBox
    Friend WithEvents UltraGrid4Note As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents grpMissedSession As System.Windows.Forms.GroupBox
    Friend WithEvents UltraGrid4MissedSession As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lstSvcDate As System.Windows.Forms.ListBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents grpBilling As System.Windows.Forms.GroupBox
    Friend WithEvents btnClone As System.Windows.Forms.Button
    Friend WithEvents lblValidateBilling As System.Windows.Forms.Label
    Friend WithEvents lblValidateOutcome As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblNoteCount As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
