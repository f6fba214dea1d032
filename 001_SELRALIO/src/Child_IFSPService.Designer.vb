Partial Class Child_IFSPService
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox()
        Me.tbServiceID = New IxlaZo.Windows.NumericTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbIfspid = New IxlaZo.Windows.NumericTextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAgeOut = New System.Windows.Forms.Label()
        Me.tbChildID = New IxlaZo.Windows.NumericTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.lblIFSPCount = New System.Windows.Forms.Label()
        Me.lstIFSP = New System.Windows.Forms.ListBox()
        Me.btnAddNewIFSP = New System.Windows.Forms.Button()
        Me.btnDeleteIFSP = New System.Windows.Forms.Button()
        Me.btnCancelIFSP = New System.Windows.Forms.Button()
        Me.btnSaveIFSP = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblM6DateApproved = New System.Windows.Forms.Label()
        Me.ndtpM6DateApproved = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblM6DateConsent = New System.Windows.Forms.Label()
        Me.ndtpM6DateConsent = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblM12DateApproved = New System.Windows.Forms.Label()
        Me.ndtpM12DateApproved = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblM12DateConsent = New System.Windows.Forms.Label()
        Me.ndtpM12DateConsent = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateReceivedIFSP = New System.Windows.Forms.Label()
        Me.ndtpDateReceivedIFSP = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblRenewalCompleted = New System.Windows.Forms.Label()
        Me.cbRenewalCompleted = New System.Windows.Forms.CheckBox()
        Me.lblOriginalEffectiveDate = New System.Windows.Forms.Label()
        Me.ndtpOriginalEffectiveDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblFap = New System.Windows.Forms.Label()
        Me.cbFap = New System.Windows.Forms.CheckBox()
        Me.lblCPSEApproved = New System.Windows.Forms.Label()
        Me.cbCPSEApproved = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSvcCoordSearch = New System.Windows.Forms.Button()
        Me.btnSvcCoordDetails = New System.Windows.Forms.Button()
        Me.cbIFSPType = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.tbIfspNote = New System.Windows.Forms.TextBox()
        Me.btnCalDueDate = New System.Windows.Forms.Button()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.lblIFSPType = New System.Windows.Forms.Label()
        Me.lblSvcCoordID = New System.Windows.Forms.Label()
        Me.cbSvcCoordID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblDateEffective = New System.Windows.Forms.Label()
        Me.cbPending = New System.Windows.Forms.CheckBox()
        Me.ndtpDateEffective = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblPending = New System.Windows.Forms.Label()
        Me.lblDateEnd = New System.Windows.Forms.Label()
        Me.cbBillingWaiver = New System.Windows.Forms.CheckBox()
        Me.ndtpDateEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblBillingWaiver = New System.Windows.Forms.Label()
        Me.lblDateDischarged = New System.Windows.Forms.Label()
        Me.cbReviewCompleted = New System.Windows.Forms.CheckBox()
        Me.ndtpDateDischarged = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblReviewCompleted = New System.Windows.Forms.Label()
        Me.ndtpDateReview = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateReview = New System.Windows.Forms.Label()
        Me.lblProgRpt3mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt12mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpProgRpt3mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt12mDue = New System.Windows.Forms.Label()
        Me.lblProgRpt6mDue = New System.Windows.Forms.Label()
        Me.ndtpProgRpt9mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpProgRpt6mDue = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblProgRpt9mDue = New System.Windows.Forms.Label()
        Me.UltraExpandableGroupBox2 = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblRowCount4SC = New System.Windows.Forms.Label()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.txtSearchString4SC = New System.Windows.Forms.TextBox()
        Me.btnSearch4SC = New System.Windows.Forms.Button()
        Me.grpService = New System.Windows.Forms.GroupBox()
        Me.UltraExpandableGroupBox1 = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblRowCount = New System.Windows.Forms.Label()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.txtSearchString = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.UltraExpandableGroupBox3 = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel3 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblReferringCount = New System.Windows.Forms.Label()
        Me.DataGrid3 = New System.Windows.Forms.DataGrid()
        Me.txtSearchReferring = New System.Windows.Forms.TextBox()
        Me.btnSearchReferring = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblNoteCount = New System.Windows.Forms.Label()
        Me.btnClone = New System.Windows.Forms.Button()
        Me.lblSvcCount = New System.Windows.Forms.Label()
        Me.lstService = New System.Windows.Forms.ListBox()
        Me.btnAddNewSvc = New System.Windows.Forms.Button()
        Me.btnDeleteSvc = New System.Windows.Forms.Button()
        Me.btnCancelSvc = New System.Windows.Forms.Button()
        Me.btnSaveSvc = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnUpdateSLPOpra = New System.Windows.Forms.Button()
        Me.btnUpdatePTOTOpra = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tbReferringID = New IxlaZo.Windows.NumericTextBox()
        Me.btnReferringDetails = New System.Windows.Forms.Button()
        Me.btnFindReferring = New System.Windows.Forms.Button()
        Me.tbReferringName = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ndtpPrescriptionEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblPrescriptionEnd = New System.Windows.Forms.Label()
        Me.ndtpPrescriptionStart = New IxlaZo.Windows.NullableDateTimePicker()
        Me.cbPrescription = New System.Windows.Forms.CheckBox()
        Me.lblPrescription = New System.Windows.Forms.Label()
        Me.lblPrescriptionStart = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnGetPayRate = New System.Windows.Forms.Button()
        Me.lblHoldPayment = New System.Windows.Forms.Label()
        Me.cbHoldPayment = New System.Windows.Forms.CheckBox()
        Me.lblRateChangeID = New System.Windows.Forms.Label()
        Me.cbRateChangeID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblRateExtraID = New System.Windows.Forms.Label()
        Me.cbRateExtraID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.btnTherapistDetails = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnTherapistSearch = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbSvcNote = New System.Windows.Forms.TextBox()
        Me.tbClinicianID = New IxlaZo.Windows.NumericTextBox()
        Me.lblClinicianName = New System.Windows.Forms.Label()
        Me.tbPayableRate = New IxlaZo.Windows.NumericTextBox()
        Me.tbClinicianName = New System.Windows.Forms.TextBox()
        Me.lblPayableRate = New System.Windows.Forms.Label()
        Me.lblAssignmentBegin = New System.Windows.Forms.Label()
        Me.ndtpAssignmentEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpAssignmentBegin = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblAssignmentEnd = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbDiag10ID2 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbDiag10ID1 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbNyeisAuthNum = New System.Windows.Forms.TextBox()
        Me.cbDiagID2 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblNyeisAuthNum = New System.Windows.Forms.Label()
        Me.lblDiagID2 = New System.Windows.Forms.Label()
        Me.cbDiagID1 = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblAuthNum = New System.Windows.Forms.Label()
        Me.lblDiagID1 = New System.Windows.Forms.Label()
        Me.tbAuthNum = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnShowBillRate = New System.Windows.Forms.Button()
        Me.btnGetBillRate = New System.Windows.Forms.Button()
        Me.tbUnitAvailable = New IxlaZo.Windows.NumericTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbActualUsed = New IxlaZo.Windows.NumericTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cbSvcTypeID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbLocationID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblLocationID = New System.Windows.Forms.Label()
        Me.cbMethodID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblMethodID = New System.Windows.Forms.Label()
        Me.lblSvcTypeID = New System.Windows.Forms.Label()
        Me.lblBillingRate = New System.Windows.Forms.Label()
        Me.lblSvcBegin = New System.Windows.Forms.Label()
        Me.ndtpSvcBegin = New IxlaZo.Windows.NullableDateTimePicker()
        Me.tbBillingRate = New IxlaZo.Windows.NumericTextBox()
        Me.cbFrequencyID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblSvcEnd = New System.Windows.Forms.Label()
        Me.lblFrequencyID = New System.Windows.Forms.Label()
        Me.ndtpSvcEnd = New IxlaZo.Windows.NullableDateTimePicker()
        Me.tbUnitsUsed = New IxlaZo.Windows.NumericTextBox()
        Me.lblMins = New System.Windows.Forms.Label()
        Me.lblUnitsUsed = New System.Windows.Forms.Label()
        Me.tbMins = New IxlaZo.Windows.NumericTextBox()
        Me.cbStatus = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tbDays = New IxlaZo.Windows.NumericTextBox()
        Me.tbUnits = New IxlaZo.Windows.NumericTextBox()
        Me.lblWeeks = New System.Windows.Forms.Label()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.tbWeeks = New IxlaZo.Windows.NumericTextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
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
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtSvcName2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtTherapistName2 = New System.Windows.Forms.TextBox()
        Me.ChildInfoBox.SuspendLayout()
        Me.grpIFSP.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.UltraExpandableGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox2.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpService.SuspendLayout()
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox1.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExpandableGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox3.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel3.SuspendLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpInsertNote.SuspendLayout()
        Me.grpNoteHistory.SuspendLayout()
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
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
        Me.grpIFSP.Controls.Add(Me.lblIFSPCount)
        Me.grpIFSP.Controls.Add(Me.lstIFSP)
        Me.grpIFSP.Controls.Add(Me.btnAddNewIFSP)
        Me.grpIFSP.Controls.Add(Me.btnDeleteIFSP)
        Me.grpIFSP.Controls.Add(Me.btnCancelIFSP)
        Me.grpIFSP.Controls.Add(Me.btnSaveIFSP)
        Me.grpIFSP.Controls.Add(Me.GroupBox4)
        Me.grpIFSP.Location = New System.Drawing.Point(8, 8)
        Me.grpIFSP.Name = "grpIFSP"
        Me.grpIFSP.Size = New System.Drawing.Size(1100, 255)
        Me.grpIFSP.TabIndex = 10
        Me.grpIFSP.TabStop = False
        Me.grpIFSP.Text = "IFSP Info"
        '
        'lblIFSPCount
        '
        Me.lblIFSPCount.Location = New System.Drawing.Point(18, 220)
        Me.lblIFSPCount.Name = "lblIFSPCount"
        Me.lblIFSPCount.Size = New System.Drawing.Size(80, 20)
        Me.lblIFSPCount.TabIndex = 171
        Me.lblIFSPCount.Text = "IFSPCount"
        Me.lblIFSPCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstIFSP
        '
        Me.lstIFSP.FormattingEnabled = True
        Me.lstIFSP.Location = New System.Drawing.Point(10, 16)
        Me.lstIFSP.Name = "lstIFSP"
        Me.lstIFSP.Size = New System.Drawing.Size(140, 199)
        Me.lstIFSP.TabIndex = 0
        '
        'btnAddNewIFSP
        '
        Me.btnAddNewIFSP.Location = New System.Drawing.Point(745, 226)
        Me.btnAddNewIFSP.Name = "btnAddNewIFSP"
        Me.btnAddNewIFSP.Size = New System.Drawing.Size(100, 23)
        Me.btnAddNewIFSP.TabIndex = 18
        Me.btnAddNewIFSP.Text = "Add New IFSP"
        Me.btnAddNewIFSP.Visible = False
        '
        'btnDeleteIFSP
        '
        Me.btnDeleteIFSP.Location = New System.Drawing.Point(998, 226)
        Me.btnDeleteIFSP.Name = "btnDeleteIFSP"
        Me.btnDeleteIFSP.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteIFSP.TabIndex = 21
        Me.btnDeleteIFSP.Text = "Delete"
        Me.btnDeleteIFSP.Visible = False
        '
        'btnCancelIFSP
        '
        Me.btnCancelIFSP.Location = New System.Drawing.Point(922, 226)
        Me.btnCancelIFSP.Name = "btnCancelIFSP"
        Me.btnCancelIFSP.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelIFSP.TabIndex = 20
        Me.btnCancelIFSP.Text = "Cancel"
        Me.btnCancelIFSP.Visible = False
        '
        'btnSaveIFSP
        '
        Me.btnSaveIFSP.Location = New System.Drawing.Point(846, 226)
        Me.btnSaveIFSP.Name = "btnSaveIFSP"
        Me.btnSaveIFSP.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveIFSP.TabIndex = 19
        Me.btnSaveIFSP.Text = "Save"
        Me.btnSaveIFSP.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblM6DateApproved)
        Me.GroupBox4.Controls.Add(Me.ndtpM6DateApproved)
        Me.GroupBox4.Controls.Add(Me.lblM6DateConsent)
        Me.GroupBox4.Controls.Add(Me.ndtpM6DateConsent)
        Me.GroupBox4.Controls.Add(Me.lblM12DateApproved)
        Me.GroupBox4.Controls.Add(Me.ndtpM12DateApproved)
        Me.GroupBox4.Controls.Add(Me.lblM12DateConsent)
        Me.GroupBox4.Controls.Add(Me.ndtpM12DateConsent)
        Me.GroupBox4.Controls.Add(Me.lblDateReceivedIFSP)
        Me.GroupBox4.Controls.Add(Me.ndtpDateReceivedIFSP)
        Me.GroupBox4.Controls.Add(Me.lblRenewalCompleted)
        Me.GroupBox4.Controls.Add(Me.cbRenewalCompleted)
        Me.GroupBox4.Controls.Add(Me.lblOriginalEffectiveDate)
        Me.GroupBox4.Controls.Add(Me.ndtpOriginalEffectiveDate)
        Me.GroupBox4.Controls.Add(Me.lblFap)
        Me.GroupBox4.Controls.Add(Me.cbFap)
        Me.GroupBox4.Controls.Add(Me.lblCPSEApproved)
        Me.GroupBox4.Controls.Add(Me.cbCPSEApproved)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.btnSvcCoordSearch)
        Me.GroupBox4.Controls.Add(Me.btnSvcCoordDetails)
        Me.GroupBox4.Controls.Add(Me.cbIFSPType)
        Me.GroupBox4.Controls.Add(Me.tbIfspNote)
        Me.GroupBox4.Controls.Add(Me.btnCalDueDate)
        Me.GroupBox4.Controls.Add(Me.lblNote)
        Me.GroupBox4.Controls.Add(Me.lblIFSPType)
        Me.GroupBox4.Controls.Add(Me.lblSvcCoordID)
        Me.GroupBox4.Controls.Add(Me.cbSvcCoordID)
        Me.GroupBox4.Controls.Add(Me.lblDateEffective)
        Me.GroupBox4.Controls.Add(Me.cbPending)
        Me.GroupBox4.Controls.Add(Me.ndtpDateEffective)
        Me.GroupBox4.Controls.Add(Me.lblPending)
        Me.GroupBox4.Controls.Add(Me.lblDateEnd)
        Me.GroupBox4.Controls.Add(Me.cbBillingWaiver)
        Me.GroupBox4.Controls.Add(Me.ndtpDateEnd)
        Me.GroupBox4.Controls.Add(Me.lblBillingWaiver)
        Me.GroupBox4.Controls.Add(Me.lblDateDischarged)
        Me.GroupBox4.Controls.Add(Me.cbReviewCompleted)
        Me.GroupBox4.Controls.Add(Me.ndtpDateDischarged)
        Me.GroupBox4.Controls.Add(Me.lblReviewCompleted)
        Me.GroupBox4.Controls.Add(Me.ndtpDateReview)
        Me.GroupBox4.Controls.Add(Me.lblDateReview)
        Me.GroupBox4.Controls.Add(Me.lblProgRpt3mDue)
        Me.GroupBox4.Controls.Add(Me.ndtpProgRpt12mDue)
        Me.GroupBox4.Controls.Add(Me.ndtpProgRpt3mDue)
        Me.GroupBox4.Controls.Add(Me.lblProgRpt12mDue)
        Me.GroupBox4.Controls.Add(Me.lblProgRpt6mDue)
        Me.GroupBox4.Controls.Add(Me.ndtpProgRpt9mDue)
        Me.GroupBox4.Controls.Add(Me.ndtpProgRpt6mDue)
        Me.GroupBox4.Controls.Add(Me.lblProgRpt9mDue)
        Me.GroupBox4.Location = New System.Drawing.Point(160, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(930, 213)
        Me.GroupBox4.TabIndex = 173
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "IFSP Details "
        '
        'lblM6DateApproved
        '
        Me.lblM6DateApproved.Location = New System.Drawing.Point(405, 62)
        Me.lblM6DateApproved.Name = "lblM6DateApproved"
        Me.lblM6DateApproved.Size = New System.Drawing.Size(127, 23)
        Me.lblM6DateApproved.TabIndex = 183
        Me.lblM6DateApproved.Text = "6m Date Approved:"
        Me.lblM6DateApproved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpM6DateApproved
        '
        Me.ndtpM6DateApproved.DateFormat = "MM/dd/yyyy"
        Me.ndtpM6DateApproved.Location = New System.Drawing.Point(540, 63)
        Me.ndtpM6DateApproved.Name = "ndtpM6DateApproved"
        Me.ndtpM6DateApproved.Size = New System.Drawing.Size(120, 20)
        Me.ndtpM6DateApproved.TabIndex = 180
        '
        'lblM6DateConsent
        '
        Me.lblM6DateConsent.Location = New System.Drawing.Point(405, 84)
        Me.lblM6DateConsent.Name = "lblM6DateConsent"
        Me.lblM6DateConsent.Size = New System.Drawing.Size(127, 23)
        Me.lblM6DateConsent.TabIndex = 185
        Me.lblM6DateConsent.Text = "6m Date Consent:"
        Me.lblM6DateConsent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpM6DateConsent
        '
        Me.ndtpM6DateConsent.DateFormat = "MM/dd/yyyy"
        Me.ndtpM6DateConsent.Location = New System.Drawing.Point(540, 85)
        Me.ndtpM6DateConsent.Name = "ndtpM6DateConsent"
        Me.ndtpM6DateConsent.Size = New System.Drawing.Size(120, 20)
        Me.ndtpM6DateConsent.TabIndex = 181
        '
        'lblM12DateApproved
        '
        Me.lblM12DateApproved.Location = New System.Drawing.Point(405, 108)
        Me.lblM12DateApproved.Name = "lblM12DateApproved"
        Me.lblM12DateApproved.Size = New System.Drawing.Size(127, 23)
        Me.lblM12DateApproved.TabIndex = 186
        Me.lblM12DateApproved.Text = "12m Date Approved:"
        Me.lblM12DateApproved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpM12DateApproved
        '
        Me.ndtpM12DateApproved.DateFormat = "MM/dd/yyyy"
        Me.ndtpM12DateApproved.Location = New System.Drawing.Point(540, 109)
        Me.ndtpM12DateApproved.Name = "ndtpM12DateApproved"
        Me.ndtpM12DateApproved.Size = New System.Drawing.Size(120, 20)
        Me.ndtpM12DateApproved.TabIndex = 182
        '
        'lblM12DateConsent
        '
        Me.lblM12DateConsent.Location = New System.Drawing.Point(405, 134)
        Me.lblM12DateConsent.Name = "lblM12DateConsent"
        Me.lblM12DateConsent.Size = New System.Drawing.Size(127, 23)
        Me.lblM12DateConsent.TabIndex = 187
        Me.lblM12DateConsent.Text = "12m Date Consent:"
        Me.lblM12DateConsent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpM12DateConsent
        '
        Me.ndtpM12DateConsent.DateFormat = "MM/dd/yyyy"
        Me.ndtpM12DateConsent.Location = New System.Drawing.Point(540, 135)
        Me.ndtpM12DateConsent.Name = "ndtpM12DateConsent"
        Me.ndtpM12DateConsent.Size = New System.Drawing.Size(120, 20)
        Me.ndtpM12DateConsent.TabIndex = 184
        '
        'lblDateReceivedIFSP
        '
        Me.lblDateReceivedIFSP.Location = New System.Drawing.Point(405, 17)
        Me.lblDateReceivedIFSP.Name = "lblDateReceivedIFSP"
        Me.lblDateReceivedIFSP.Size = New System.Drawing.Size(127, 23)
        Me.lblDateReceivedIFSP.TabIndex = 179
        Me.lblDateReceivedIFSP.Text = "Date Received IFSP:"
        Me.lblDateReceivedIFSP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateReceivedIFSP
        '
        Me.ndtpDateReceivedIFSP.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateReceivedIFSP.Location = New System.Drawing.Point(540, 18)
        Me.ndtpDateReceivedIFSP.Name = "ndtpDateReceivedIFSP"
        Me.ndtpDateReceivedIFSP.Size = New System.Drawing.Size(120, 20)
        Me.ndtpDateReceivedIFSP.TabIndex = 178
        '
        'lblRenewalCompleted
        '
        Me.lblRenewalCompleted.Location = New System.Drawing.Point(670, 62)
        Me.lblRenewalCompleted.Name = "lblRenewalCompleted"
        Me.lblRenewalCompleted.Size = New System.Drawing.Size(127, 23)
        Me.lblRenewalCompleted.TabIndex = 177
        Me.lblRenewalCompleted.Text = "Renewal Completed:"
        Me.lblRenewalCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRenewalCompleted
        '
        Me.cbRenewalCompleted.Location = New System.Drawing.Point(805, 61)
        Me.cbRenewalCompleted.Name = "cbRenewalCompleted"
        Me.cbRenewalCompleted.Size = New System.Drawing.Size(108, 24)
        Me.cbRenewalCompleted.TabIndex = 176
        Me.cbRenewalCompleted.Text = "Completed"
        '
        'lblOriginalEffectiveDate
        '
        Me.lblOriginalEffectiveDate.Location = New System.Drawing.Point(150, 134)
        Me.lblOriginalEffectiveDate.Name = "lblOriginalEffectiveDate"
        Me.lblOriginalEffectiveDate.Size = New System.Drawing.Size(127, 23)
        Me.lblOriginalEffectiveDate.TabIndex = 175
        Me.lblOriginalEffectiveDate.Text = "Original Effective Date:"
        Me.lblOriginalEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpOriginalEffectiveDate
        '
        Me.ndtpOriginalEffectiveDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpOriginalEffectiveDate.Location = New System.Drawing.Point(285, 135)
        Me.ndtpOriginalEffectiveDate.Name = "ndtpOriginalEffectiveDate"
        Me.ndtpOriginalEffectiveDate.Size = New System.Drawing.Size(110, 20)
        Me.ndtpOriginalEffectiveDate.TabIndex = 174
        '
        'lblFap
        '
        Me.lblFap.Location = New System.Drawing.Point(4, 108)
        Me.lblFap.Name = "lblFap"
        Me.lblFap.Size = New System.Drawing.Size(110, 23)
        Me.lblFap.TabIndex = 172
        Me.lblFap.Text = "FAP:"
        Me.lblFap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbFap
        '
        Me.cbFap.Location = New System.Drawing.Point(120, 107)
        Me.cbFap.Name = "cbFap"
        Me.cbFap.Size = New System.Drawing.Size(16, 24)
        Me.cbFap.TabIndex = 170
        '
        'lblCPSEApproved
        '
        Me.lblCPSEApproved.Location = New System.Drawing.Point(4, 134)
        Me.lblCPSEApproved.Name = "lblCPSEApproved"
        Me.lblCPSEApproved.Size = New System.Drawing.Size(110, 23)
        Me.lblCPSEApproved.TabIndex = 173
        Me.lblCPSEApproved.Text = "CPSE Approved:"
        Me.lblCPSEApproved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCPSEApproved
        '
        Me.cbCPSEApproved.Location = New System.Drawing.Point(120, 133)
        Me.cbCPSEApproved.Name = "cbCPSEApproved"
        Me.cbCPSEApproved.Size = New System.Drawing.Size(16, 24)
        Me.cbCPSEApproved.TabIndex = 171
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(243, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 169
        Me.Label9.Text = "==>>"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(243, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 13)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Calculate Rev && Rpt Due Date"
        '
        'btnSvcCoordSearch
        '
        Me.btnSvcCoordSearch.Location = New System.Drawing.Point(539, 158)
        Me.btnSvcCoordSearch.Name = "btnSvcCoordSearch"
        Me.btnSvcCoordSearch.Size = New System.Drawing.Size(100, 23)
        Me.btnSvcCoordSearch.TabIndex = 24
        Me.btnSvcCoordSearch.Text = "Find Svc Coord"
        Me.btnSvcCoordSearch.UseVisualStyleBackColor = True
        Me.btnSvcCoordSearch.Visible = False
        '
        'btnSvcCoordDetails
        '
        Me.btnSvcCoordDetails.Location = New System.Drawing.Point(437, 158)
        Me.btnSvcCoordDetails.Name = "btnSvcCoordDetails"
        Me.btnSvcCoordDetails.Size = New System.Drawing.Size(100, 23)
        Me.btnSvcCoordDetails.TabIndex = 23
        Me.btnSvcCoordDetails.Text = "SvcCoord Details"
        Me.btnSvcCoordDetails.UseVisualStyleBackColor = True
        '
        'cbIFSPType
        '
        Me.cbIFSPType.AddBlank = True
        Me.cbIFSPType.BlankItemText = ""
        Me.cbIFSPType.BlankValue = Nothing
        Me.cbIFSPType.Data = Nothing
        Me.cbIFSPType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIFSPType.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbIFSPType.Location = New System.Drawing.Point(120, 16)
        Me.cbIFSPType.Name = "cbIFSPType"
        Me.cbIFSPType.Size = New System.Drawing.Size(275, 21)
        Me.cbIFSPType.TabIndex = 1
        '
        'tbIfspNote
        '
        Me.tbIfspNote.Location = New System.Drawing.Point(120, 185)
        Me.tbIfspNote.MaxLength = 255
        Me.tbIfspNote.Name = "tbIfspNote"
        Me.tbIfspNote.Size = New System.Drawing.Size(795, 20)
        Me.tbIfspNote.TabIndex = 7
        '
        'btnCalDueDate
        '
        Me.btnCalDueDate.Location = New System.Drawing.Point(285, 62)
        Me.btnCalDueDate.Name = "btnCalDueDate"
        Me.btnCalDueDate.Size = New System.Drawing.Size(110, 23)
        Me.btnCalDueDate.TabIndex = 22
        Me.btnCalDueDate.Text = "Get Rpt Due Date"
        Me.btnCalDueDate.UseVisualStyleBackColor = True
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(4, 185)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(110, 20)
        Me.lblNote.TabIndex = 167
        Me.lblNote.Text = "Internal Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIFSPType
        '
        Me.lblIFSPType.Location = New System.Drawing.Point(4, 18)
        Me.lblIFSPType.Name = "lblIFSPType"
        Me.lblIFSPType.Size = New System.Drawing.Size(110, 20)
        Me.lblIFSPType.TabIndex = 137
        Me.lblIFSPType.Text = "IFSP Type:"
        Me.lblIFSPType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcCoordID
        '
        Me.lblSvcCoordID.Location = New System.Drawing.Point(4, 159)
        Me.lblSvcCoordID.Name = "lblSvcCoordID"
        Me.lblSvcCoordID.Size = New System.Drawing.Size(110, 20)
        Me.lblSvcCoordID.TabIndex = 139
        Me.lblSvcCoordID.Text = "Service Coordinator:"
        Me.lblSvcCoordID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSvcCoordID
        '
        Me.cbSvcCoordID.AddBlank = True
        Me.cbSvcCoordID.BlankItemText = ""
        Me.cbSvcCoordID.BlankValue = Nothing
        Me.cbSvcCoordID.Data = Nothing
        Me.cbSvcCoordID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSvcCoordID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbSvcCoordID.Location = New System.Drawing.Point(120, 159)
        Me.cbSvcCoordID.Name = "cbSvcCoordID"
        Me.cbSvcCoordID.Size = New System.Drawing.Size(315, 21)
        Me.cbSvcCoordID.TabIndex = 6
        '
        'lblDateEffective
        '
        Me.lblDateEffective.Location = New System.Drawing.Point(4, 41)
        Me.lblDateEffective.Name = "lblDateEffective"
        Me.lblDateEffective.Size = New System.Drawing.Size(110, 20)
        Me.lblDateEffective.TabIndex = 143
        Me.lblDateEffective.Text = "Effective Date:"
        Me.lblDateEffective.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPending
        '
        Me.cbPending.Location = New System.Drawing.Point(805, 18)
        Me.cbPending.Name = "cbPending"
        Me.cbPending.Size = New System.Drawing.Size(100, 21)
        Me.cbPending.TabIndex = 12
        Me.cbPending.Text = "Pending IFSP"
        '
        'ndtpDateEffective
        '
        Me.ndtpDateEffective.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEffective.Location = New System.Drawing.Point(120, 41)
        Me.ndtpDateEffective.Name = "ndtpDateEffective"
        Me.ndtpDateEffective.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateEffective.TabIndex = 2
        '
        'lblPending
        '
        Me.lblPending.Location = New System.Drawing.Point(670, 18)
        Me.lblPending.Name = "lblPending"
        Me.lblPending.Size = New System.Drawing.Size(127, 20)
        Me.lblPending.TabIndex = 164
        Me.lblPending.Text = "Pending:"
        Me.lblPending.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateEnd
        '
        Me.lblDateEnd.Location = New System.Drawing.Point(4, 63)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(110, 20)
        Me.lblDateEnd.TabIndex = 146
        Me.lblDateEnd.Text = "End Date:"
        Me.lblDateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBillingWaiver
        '
        Me.cbBillingWaiver.Location = New System.Drawing.Point(285, 109)
        Me.cbBillingWaiver.Name = "cbBillingWaiver"
        Me.cbBillingWaiver.Size = New System.Drawing.Size(100, 21)
        Me.cbBillingWaiver.TabIndex = 13
        Me.cbBillingWaiver.Text = "On File"
        '
        'ndtpDateEnd
        '
        Me.ndtpDateEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEnd.Location = New System.Drawing.Point(120, 63)
        Me.ndtpDateEnd.Name = "ndtpDateEnd"
        Me.ndtpDateEnd.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateEnd.TabIndex = 3
        '
        'lblBillingWaiver
        '
        Me.lblBillingWaiver.Location = New System.Drawing.Point(150, 109)
        Me.lblBillingWaiver.Name = "lblBillingWaiver"
        Me.lblBillingWaiver.Size = New System.Drawing.Size(127, 20)
        Me.lblBillingWaiver.TabIndex = 163
        Me.lblBillingWaiver.Text = "Billing Waiver:"
        Me.lblBillingWaiver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateDischarged
        '
        Me.lblDateDischarged.Location = New System.Drawing.Point(4, 85)
        Me.lblDateDischarged.Name = "lblDateDischarged"
        Me.lblDateDischarged.Size = New System.Drawing.Size(110, 20)
        Me.lblDateDischarged.TabIndex = 149
        Me.lblDateDischarged.Text = "Date Discharged:"
        Me.lblDateDischarged.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbReviewCompleted
        '
        Me.cbReviewCompleted.Location = New System.Drawing.Point(805, 41)
        Me.cbReviewCompleted.Name = "cbReviewCompleted"
        Me.cbReviewCompleted.Size = New System.Drawing.Size(124, 21)
        Me.cbReviewCompleted.TabIndex = 11
        Me.cbReviewCompleted.Text = "Completed"
        '
        'ndtpDateDischarged
        '
        Me.ndtpDateDischarged.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateDischarged.Location = New System.Drawing.Point(120, 85)
        Me.ndtpDateDischarged.Name = "ndtpDateDischarged"
        Me.ndtpDateDischarged.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateDischarged.TabIndex = 4
        '
        'lblReviewCompleted
        '
        Me.lblReviewCompleted.Location = New System.Drawing.Point(670, 41)
        Me.lblReviewCompleted.Name = "lblReviewCompleted"
        Me.lblReviewCompleted.Size = New System.Drawing.Size(127, 20)
        Me.lblReviewCompleted.TabIndex = 162
        Me.lblReviewCompleted.Text = "6m Review Completed:"
        Me.lblReviewCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateReview
        '
        Me.ndtpDateReview.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateReview.Location = New System.Drawing.Point(540, 41)
        Me.ndtpDateReview.Name = "ndtpDateReview"
        Me.ndtpDateReview.Size = New System.Drawing.Size(120, 20)
        Me.ndtpDateReview.TabIndex = 10
        '
        'lblDateReview
        '
        Me.lblDateReview.Location = New System.Drawing.Point(405, 41)
        Me.lblDateReview.Name = "lblDateReview"
        Me.lblDateReview.Size = New System.Drawing.Size(127, 20)
        Me.lblDateReview.TabIndex = 161
        Me.lblDateReview.Text = "6-month Review Date:"
        Me.lblDateReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProgRpt3mDue
        '
        Me.lblProgRpt3mDue.Location = New System.Drawing.Point(688, 85)
        Me.lblProgRpt3mDue.Name = "lblProgRpt3mDue"
        Me.lblProgRpt3mDue.Size = New System.Drawing.Size(109, 20)
        Me.lblProgRpt3mDue.TabIndex = 154
        Me.lblProgRpt3mDue.Text = "Prog Rpt 3m Due:"
        Me.lblProgRpt3mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt12mDue
        '
        Me.ndtpProgRpt12mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt12mDue.Location = New System.Drawing.Point(805, 159)
        Me.ndtpProgRpt12mDue.Name = "ndtpProgRpt12mDue"
        Me.ndtpProgRpt12mDue.Size = New System.Drawing.Size(110, 20)
        Me.ndtpProgRpt12mDue.TabIndex = 17
        '
        'ndtpProgRpt3mDue
        '
        Me.ndtpProgRpt3mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt3mDue.Location = New System.Drawing.Point(805, 85)
        Me.ndtpProgRpt3mDue.Name = "ndtpProgRpt3mDue"
        Me.ndtpProgRpt3mDue.Size = New System.Drawing.Size(110, 20)
        Me.ndtpProgRpt3mDue.TabIndex = 14
        '
        'lblProgRpt12mDue
        '
        Me.lblProgRpt12mDue.Location = New System.Drawing.Point(670, 159)
        Me.lblProgRpt12mDue.Name = "lblProgRpt12mDue"
        Me.lblProgRpt12mDue.Size = New System.Drawing.Size(127, 20)
        Me.lblProgRpt12mDue.TabIndex = 160
        Me.lblProgRpt12mDue.Text = "Prog Rpt 12m Due:"
        Me.lblProgRpt12mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProgRpt6mDue
        '
        Me.lblProgRpt6mDue.Location = New System.Drawing.Point(670, 109)
        Me.lblProgRpt6mDue.Name = "lblProgRpt6mDue"
        Me.lblProgRpt6mDue.Size = New System.Drawing.Size(127, 20)
        Me.lblProgRpt6mDue.TabIndex = 158
        Me.lblProgRpt6mDue.Text = "Prog Rpt 6m Due:"
        Me.lblProgRpt6mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpProgRpt9mDue
        '
        Me.ndtpProgRpt9mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt9mDue.Location = New System.Drawing.Point(805, 135)
        Me.ndtpProgRpt9mDue.Name = "ndtpProgRpt9mDue"
        Me.ndtpProgRpt9mDue.Size = New System.Drawing.Size(110, 20)
        Me.ndtpProgRpt9mDue.TabIndex = 16
        '
        'ndtpProgRpt6mDue
        '
        Me.ndtpProgRpt6mDue.DateFormat = "MM/dd/yyyy"
        Me.ndtpProgRpt6mDue.Location = New System.Drawing.Point(805, 109)
        Me.ndtpProgRpt6mDue.Name = "ndtpProgRpt6mDue"
        Me.ndtpProgRpt6mDue.Size = New System.Drawing.Size(110, 20)
        Me.ndtpProgRpt6mDue.TabIndex = 15
        '
        'lblProgRpt9mDue
        '
        Me.lblProgRpt9mDue.Location = New System.Drawing.Point(670, 135)
        Me.lblProgRpt9mDue.Name = "lblProgRpt9mDue"
        Me.lblProgRpt9mDue.Size = New System.Drawing.Size(127, 20)
        Me.lblProgRpt9mDue.TabIndex = 159
        Me.lblProgRpt9mDue.Text = "Prog Rpt 9m Due:"
        Me.lblProgRpt9mDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraExpandableGroupBox2
        '
        Appearance2.BackColor = System.Drawing.Color.GreenYellow
        Me.UltraExpandableGroupBox2.Appearance = Appearance2
        Me.UltraExpandableGroupBox2.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.HeaderBorderlessRoundedCorners
        Me.UltraExpandableGroupBox2.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.UltraExpandableGroupBox2.Expanded = False
        Me.UltraExpandableGroupBox2.ExpandedSize = New System.Drawing.Size(800, 476)
        Me.UltraExpandableGroupBox2.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Near
        Me.UltraExpandableGroupBox2.Location = New System.Drawing.Point(3, 202)
        Me.UltraExpandableGroupBox2.Name = "UltraExpandableGroupBox2"
        Me.UltraExpandableGroupBox2.Size = New System.Drawing.Size(800, 22)
        Me.UltraExpandableGroupBox2.TabIndex = 131
        Me.UltraExpandableGroupBox2.Text = "Search Service Coordinator - Enter a keyword to search"
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label15)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblRowCount4SC)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.DataGrid2)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSearchString4SC)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSearch4SC)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(536, 210)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(615, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(167, 13)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "* Double-click to Select && Close."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRowCount4SC
        '
        Me.lblRowCount4SC.AutoSize = True
        Me.lblRowCount4SC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRowCount4SC.Location = New System.Drawing.Point(266, 12)
        Me.lblRowCount4SC.Name = "lblRowCount4SC"
        Me.lblRowCount4SC.Size = New System.Drawing.Size(13, 14)
        Me.lblRowCount4SC.TabIndex = 71
        Me.lblRowCount4SC.Text = "#"
        Me.lblRowCount4SC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGrid2
        '
        Me.DataGrid2.CaptionVisible = False
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(12, 36)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.RowHeadersVisible = False
        Me.DataGrid2.Size = New System.Drawing.Size(770, 410)
        Me.DataGrid2.TabIndex = 18
        '
        'txtSearchString4SC
        '
        Me.txtSearchString4SC.Location = New System.Drawing.Point(12, 8)
        Me.txtSearchString4SC.Name = "txtSearchString4SC"
        Me.txtSearchString4SC.Size = New System.Drawing.Size(160, 20)
        Me.txtSearchString4SC.TabIndex = 17
        '
        'btnSearch4SC
        '
        Me.btnSearch4SC.BackColor = System.Drawing.Color.Yellow
        Me.btnSearch4SC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch4SC.Location = New System.Drawing.Point(178, 5)
        Me.btnSearch4SC.Name = "btnSearch4SC"
        Me.btnSearch4SC.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch4SC.TabIndex = 15
        Me.btnSearch4SC.Text = "Search"
        Me.btnSearch4SC.UseVisualStyleBackColor = False
        '
        'grpService
        '
        Me.grpService.Controls.Add(Me.UltraExpandableGroupBox1)
        Me.grpService.Controls.Add(Me.btnClose)
        Me.grpService.Controls.Add(Me.UltraExpandableGroupBox3)
        Me.grpService.Controls.Add(Me.Label27)
        Me.grpService.Controls.Add(Me.lblNoteCount)
        Me.grpService.Controls.Add(Me.btnClone)
        Me.grpService.Controls.Add(Me.lblSvcCount)
        Me.grpService.Controls.Add(Me.lstService)
        Me.grpService.Controls.Add(Me.btnAddNewSvc)
        Me.grpService.Controls.Add(Me.btnDeleteSvc)
        Me.grpService.Controls.Add(Me.btnCancelSvc)
        Me.grpService.Controls.Add(Me.btnSaveSvc)
        Me.grpService.Controls.Add(Me.GroupBox5)
        Me.grpService.Controls.Add(Me.GroupBox3)
        Me.grpService.Controls.Add(Me.GroupBox2)
        Me.grpService.Controls.Add(Me.GroupBox1)
        Me.grpService.Location = New System.Drawing.Point(8, 265)
        Me.grpService.Name = "grpService"
        Me.grpService.Size = New System.Drawing.Size(1100, 470)
        Me.grpService.TabIndex = 11
        Me.grpService.TabStop = False
        Me.grpService.Text = "Service Info"
        '
        'UltraExpandableGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.GreenYellow
        Me.UltraExpandableGroupBox1.Appearance = Appearance1
        Me.UltraExpandableGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.HeaderBorderlessRoundedCorners
        Me.UltraExpandableGroupBox1.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UltraExpandableGroupBox1.Expanded = False
        Me.UltraExpandableGroupBox1.ExpandedSize = New System.Drawing.Size(825, 380)
        Me.UltraExpandableGroupBox1.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Near
        Me.UltraExpandableGroupBox1.Location = New System.Drawing.Point(153, 54)
        Me.UltraExpandableGroupBox1.Name = "UltraExpandableGroupBox1"
        Me.UltraExpandableGroupBox1.Size = New System.Drawing.Size(825, 22)
        Me.UltraExpandableGroupBox1.TabIndex = 130
        Me.UltraExpandableGroupBox1.Text = "Search Therapist - Enter a keyword to search"
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label7)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblRowCount)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.DataGrid1)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchString)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(813, 358)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(633, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "* Double-click to Select && Close."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRowCount
        '
        Me.lblRowCount.AutoSize = True
        Me.lblRowCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRowCount.Location = New System.Drawing.Point(266, 12)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(13, 14)
        Me.lblRowCount.TabIndex = 71
        Me.lblRowCount.Text = "#"
        Me.lblRowCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGrid1
        '
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(12, 36)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(795, 315)
        Me.DataGrid1.TabIndex = 18
        '
        'txtSearchString
        '
        Me.txtSearchString.Location = New System.Drawing.Point(12, 8)
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.Size = New System.Drawing.Size(160, 20)
        Me.txtSearchString.TabIndex = 17
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Yellow
        Me.btnSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(178, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'UltraExpandableGroupBox3
        '
        Appearance5.BackColor = System.Drawing.Color.GreenYellow
        Me.UltraExpandableGroupBox3.Appearance = Appearance5
        Me.UltraExpandableGroupBox3.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.HeaderBorderlessRoundedCorners
        Me.UltraExpandableGroupBox3.Controls.Add(Me.UltraExpandableGroupBoxPanel3)
        Me.UltraExpandableGroupBox3.Expanded = False
        Me.UltraExpandableGroupBox3.ExpandedSize = New System.Drawing.Size(825, 420)
        Me.UltraExpandableGroupBox3.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Near
        Me.UltraExpandableGroupBox3.Location = New System.Drawing.Point(153, 13)
        Me.UltraExpandableGroupBox3.Name = "UltraExpandableGroupBox3"
        Me.UltraExpandableGroupBox3.Size = New System.Drawing.Size(825, 22)
        Me.UltraExpandableGroupBox3.TabIndex = 182
        Me.UltraExpandableGroupBox3.Text = "Search Referring Provider - Enter a keyword to search"
        '
        'UltraExpandableGroupBoxPanel3
        '
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.Label31)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.lblReferringCount)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.DataGrid3)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.txtSearchReferring)
        Me.UltraExpandableGroupBoxPanel3.Controls.Add(Me.btnSearchReferring)
        Me.UltraExpandableGroupBoxPanel3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel3.Name = "UltraExpandableGroupBoxPanel3"
        Me.UltraExpandableGroupBoxPanel3.Size = New System.Drawing.Size(817, 380)
        Me.UltraExpandableGroupBoxPanel3.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel3.Visible = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(633, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(167, 13)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "* Double-click to Select && Close."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReferringCount
        '
        Me.lblReferringCount.AutoSize = True
        Me.lblReferringCount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferringCount.Location = New System.Drawing.Point(266, 12)
        Me.lblReferringCount.Name = "lblReferringCount"
        Me.lblReferringCount.Size = New System.Drawing.Size(13, 14)
        Me.lblReferringCount.TabIndex = 71
        Me.lblReferringCount.Text = "#"
        Me.lblReferringCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGrid3
        '
        Me.DataGrid3.CaptionVisible = False
        Me.DataGrid3.DataMember = ""
        Me.DataGrid3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid3.Location = New System.Drawing.Point(12, 36)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.RowHeadersVisible = False
        Me.DataGrid3.Size = New System.Drawing.Size(795, 360)
        Me.DataGrid3.TabIndex = 18
        '
        'txtSearchReferring
        '
        Me.txtSearchReferring.Location = New System.Drawing.Point(12, 8)
        Me.txtSearchReferring.Name = "txtSearchReferring"
        Me.txtSearchReferring.Size = New System.Drawing.Size(160, 20)
        Me.txtSearchReferring.TabIndex = 17
        '
        'btnSearchReferring
        '
        Me.btnSearchReferring.BackColor = System.Drawing.Color.Yellow
        Me.btnSearchReferring.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchReferring.Location = New System.Drawing.Point(178, 5)
        Me.btnSearchReferring.Name = "btnSearchReferring"
        Me.btnSearchReferring.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchReferring.TabIndex = 15
        Me.btnSearchReferring.Text = "Search"
        Me.btnSearchReferring.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(149, 441)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 20)
        Me.Label27.TabIndex = 180
        Me.Label27.Text = "Internal Notes:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNoteCount
        '
        Me.lblNoteCount.Location = New System.Drawing.Point(246, 441)
        Me.lblNoteCount.Name = "lblNoteCount"
        Me.lblNoteCount.Size = New System.Drawing.Size(60, 20)
        Me.lblNoteCount.TabIndex = 179
        Me.lblNoteCount.Text = "Count"
        Me.lblNoteCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClone
        '
        Me.btnClone.Location = New System.Drawing.Point(580, 440)
        Me.btnClone.Name = "btnClone"
        Me.btnClone.Size = New System.Drawing.Size(135, 23)
        Me.btnClone.TabIndex = 175
        Me.btnClone.Text = "Clone For Re-assignment"
        Me.btnClone.Visible = False
        '
        'lblSvcCount
        '
        Me.lblSvcCount.Location = New System.Drawing.Point(18, 428)
        Me.lblSvcCount.Name = "lblSvcCount"
        Me.lblSvcCount.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcCount.TabIndex = 174
        Me.lblSvcCount.Text = "SvcCount"
        Me.lblSvcCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstService
        '
        Me.lstService.FormattingEnabled = True
        Me.lstService.Location = New System.Drawing.Point(10, 18)
        Me.lstService.Name = "lstService"
        Me.lstService.Size = New System.Drawing.Size(140, 407)
        Me.lstService.TabIndex = 30
        '
        'btnAddNewSvc
        '
        Me.btnAddNewSvc.Location = New System.Drawing.Point(745, 440)
        Me.btnAddNewSvc.Name = "btnAddNewSvc"
        Me.btnAddNewSvc.Size = New System.Drawing.Size(100, 23)
        Me.btnAddNewSvc.TabIndex = 76
        Me.btnAddNewSvc.Text = "Add New Service"
        Me.btnAddNewSvc.Visible = False
        '
        'btnDeleteSvc
        '
        Me.btnDeleteSvc.Location = New System.Drawing.Point(998, 440)
        Me.btnDeleteSvc.Name = "btnDeleteSvc"
        Me.btnDeleteSvc.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteSvc.TabIndex = 79
        Me.btnDeleteSvc.Text = "Delete"
        Me.btnDeleteSvc.Visible = False
        '
        'btnCancelSvc
        '
        Me.btnCancelSvc.Location = New System.Drawing.Point(922, 440)
        Me.btnCancelSvc.Name = "btnCancelSvc"
        Me.btnCancelSvc.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelSvc.TabIndex = 78
        Me.btnCancelSvc.Text = "Cancel"
        Me.btnCancelSvc.Visible = False
        '
        'btnSaveSvc
        '
        Me.btnSaveSvc.Location = New System.Drawing.Point(846, 440)
        Me.btnSaveSvc.Name = "btnSaveSvc"
        Me.btnSaveSvc.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveSvc.TabIndex = 77
        Me.btnSaveSvc.Text = "Save"
        Me.btnSaveSvc.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnUpdateSLPOpra)
        Me.GroupBox5.Controls.Add(Me.btnUpdatePTOTOpra)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.tbReferringID)
        Me.GroupBox5.Controls.Add(Me.btnReferringDetails)
        Me.GroupBox5.Controls.Add(Me.btnFindReferring)
        Me.GroupBox5.Controls.Add(Me.tbReferringName)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.ndtpPrescriptionEnd)
        Me.GroupBox5.Controls.Add(Me.lblPrescriptionEnd)
        Me.GroupBox5.Controls.Add(Me.ndtpPrescriptionStart)
        Me.GroupBox5.Controls.Add(Me.cbPrescription)
        Me.GroupBox5.Controls.Add(Me.lblPrescription)
        Me.GroupBox5.Controls.Add(Me.lblPrescriptionStart)
        Me.GroupBox5.Location = New System.Drawing.Point(580, 285)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(510, 150)
        Me.GroupBox5.TabIndex = 129
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ordering, Prescribing, Referring, or Attending (OPRA) Provider Info"
        '
        'btnUpdateSLPOpra
        '
        Me.btnUpdateSLPOpra.Location = New System.Drawing.Point(306, 95)
        Me.btnUpdateSLPOpra.Name = "btnUpdateSLPOpra"
        Me.btnUpdateSLPOpra.Size = New System.Drawing.Size(187, 23)
        Me.btnUpdateSLPOpra.TabIndex = 184
        Me.btnUpdateSLPOpra.Text = "Update other SLP within IFSP"
        Me.btnUpdateSLPOpra.Visible = False
        '
        'btnUpdatePTOTOpra
        '
        Me.btnUpdatePTOTOpra.Location = New System.Drawing.Point(306, 69)
        Me.btnUpdatePTOTOpra.Name = "btnUpdatePTOTOpra"
        Me.btnUpdatePTOTOpra.Size = New System.Drawing.Size(187, 23)
        Me.btnUpdatePTOTOpra.TabIndex = 183
        Me.btnUpdatePTOTOpra.Text = "Update other PT/OT within IFSP"
        Me.btnUpdatePTOTOpra.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(218, 44)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 20)
        Me.Label30.TabIndex = 92
        Me.Label30.Text = "Referring ID:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbReferringID
        '
        Me.tbReferringID.InputMask = Nothing
        Me.tbReferringID.IsDecimalAllowed = False
        Me.tbReferringID.Location = New System.Drawing.Point(306, 44)
        Me.tbReferringID.Name = "tbReferringID"
        Me.tbReferringID.ReadOnly = True
        Me.tbReferringID.Size = New System.Drawing.Size(88, 20)
        Me.tbReferringID.TabIndex = 91
        Me.tbReferringID.TabStop = False
        '
        'btnReferringDetails
        '
        Me.btnReferringDetails.Location = New System.Drawing.Point(400, 17)
        Me.btnReferringDetails.Name = "btnReferringDetails"
        Me.btnReferringDetails.Size = New System.Drawing.Size(95, 25)
        Me.btnReferringDetails.TabIndex = 89
        Me.btnReferringDetails.Text = "OPRA Details"
        Me.btnReferringDetails.UseVisualStyleBackColor = True
        '
        'btnFindReferring
        '
        Me.btnFindReferring.Location = New System.Drawing.Point(400, 43)
        Me.btnFindReferring.Name = "btnFindReferring"
        Me.btnFindReferring.Size = New System.Drawing.Size(95, 23)
        Me.btnFindReferring.TabIndex = 90
        Me.btnFindReferring.Text = "Find OPRA"
        Me.btnFindReferring.UseVisualStyleBackColor = True
        Me.btnFindReferring.Visible = False
        '
        'tbReferringName
        '
        Me.tbReferringName.BackColor = System.Drawing.SystemColors.Window
        Me.tbReferringName.Location = New System.Drawing.Point(120, 19)
        Me.tbReferringName.MaxLength = 100
        Me.tbReferringName.Name = "tbReferringName"
        Me.tbReferringName.ReadOnly = True
        Me.tbReferringName.Size = New System.Drawing.Size(274, 20)
        Me.tbReferringName.TabIndex = 87
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
        Me.Label29.TabIndex = 88
        Me.Label29.Text = "Referring Provider:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ndtpPrescriptionEnd
        '
        Me.ndtpPrescriptionEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpPrescriptionEnd.Location = New System.Drawing.Point(119, 96)
        Me.ndtpPrescriptionEnd.Name = "ndtpPrescriptionEnd"
        Me.ndtpPrescriptionEnd.Size = New System.Drawing.Size(100, 20)
        Me.ndtpPrescriptionEnd.TabIndex = 75
        '
        'lblPrescriptionEnd
        '
        Me.lblPrescriptionEnd.Location = New System.Drawing.Point(33, 96)
        Me.lblPrescriptionEnd.Name = "lblPrescriptionEnd"
        Me.lblPrescriptionEnd.Size = New System.Drawing.Size(78, 20)
        Me.lblPrescriptionEnd.TabIndex = 74
        Me.lblPrescriptionEnd.Text = "360-Day Exp:"
        Me.lblPrescriptionEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpPrescriptionStart
        '
        Me.ndtpPrescriptionStart.DateFormat = "MM/dd/yyyy"
        Me.ndtpPrescriptionStart.Location = New System.Drawing.Point(119, 70)
        Me.ndtpPrescriptionStart.Name = "ndtpPrescriptionStart"
        Me.ndtpPrescriptionStart.Size = New System.Drawing.Size(100, 20)
        Me.ndtpPrescriptionStart.TabIndex = 72
        '
        'cbPrescription
        '
        Me.cbPrescription.Location = New System.Drawing.Point(119, 44)
        Me.cbPrescription.Name = "cbPrescription"
        Me.cbPrescription.Size = New System.Drawing.Size(100, 21)
        Me.cbPrescription.TabIndex = 69
        Me.cbPrescription.Text = "On File"
        '
        'lblPrescription
        '
        Me.lblPrescription.Location = New System.Drawing.Point(30, 44)
        Me.lblPrescription.Name = "lblPrescription"
        Me.lblPrescription.Size = New System.Drawing.Size(81, 20)
        Me.lblPrescription.TabIndex = 70
        Me.lblPrescription.Text = "Prescription:"
        Me.lblPrescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrescriptionStart
        '
        Me.lblPrescriptionStart.Location = New System.Drawing.Point(48, 70)
        Me.lblPrescriptionStart.Name = "lblPrescriptionStart"
        Me.lblPrescriptionStart.Size = New System.Drawing.Size(63, 20)
        Me.lblPrescriptionStart.TabIndex = 72
        Me.lblPrescriptionStart.Text = "Effective:"
        Me.lblPrescriptionStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnGetPayRate)
        Me.GroupBox3.Controls.Add(Me.lblHoldPayment)
        Me.GroupBox3.Controls.Add(Me.cbHoldPayment)
        Me.GroupBox3.Controls.Add(Me.lblRateChangeID)
        Me.GroupBox3.Controls.Add(Me.cbRateChangeID)
        Me.GroupBox3.Controls.Add(Me.lblRateExtraID)
        Me.GroupBox3.Controls.Add(Me.cbRateExtraID)
        Me.GroupBox3.Controls.Add(Me.btnTherapistDetails)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.btnTherapistSearch)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.tbSvcNote)
        Me.GroupBox3.Controls.Add(Me.tbClinicianID)
        Me.GroupBox3.Controls.Add(Me.lblClinicianName)
        Me.GroupBox3.Controls.Add(Me.tbPayableRate)
        Me.GroupBox3.Controls.Add(Me.tbClinicianName)
        Me.GroupBox3.Controls.Add(Me.lblPayableRate)
        Me.GroupBox3.Controls.Add(Me.lblAssignmentBegin)
        Me.GroupBox3.Controls.Add(Me.ndtpAssignmentEnd)
        Me.GroupBox3.Controls.Add(Me.ndtpAssignmentBegin)
        Me.GroupBox3.Controls.Add(Me.lblAssignmentEnd)
        Me.GroupBox3.Location = New System.Drawing.Point(580, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(510, 270)
        Me.GroupBox3.TabIndex = 127
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Therapist Assignment"
        '
        'btnGetPayRate
        '
        Me.btnGetPayRate.Location = New System.Drawing.Point(213, 97)
        Me.btnGetPayRate.Name = "btnGetPayRate"
        Me.btnGetPayRate.Size = New System.Drawing.Size(95, 23)
        Me.btnGetPayRate.TabIndex = 132
        Me.btnGetPayRate.Text = "Get Pay Rate $"
        Me.btnGetPayRate.UseVisualStyleBackColor = True
        Me.btnGetPayRate.Visible = False
        '
        'lblHoldPayment
        '
        Me.lblHoldPayment.Location = New System.Drawing.Point(2, 182)
        Me.lblHoldPayment.Name = "lblHoldPayment"
        Me.lblHoldPayment.Size = New System.Drawing.Size(110, 23)
        Me.lblHoldPayment.TabIndex = 126
        Me.lblHoldPayment.Text = "Hold Payment:"
        Me.lblHoldPayment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbHoldPayment
        '
        Me.cbHoldPayment.Location = New System.Drawing.Point(120, 181)
        Me.cbHoldPayment.Name = "cbHoldPayment"
        Me.cbHoldPayment.Size = New System.Drawing.Size(16, 24)
        Me.cbHoldPayment.TabIndex = 127
        '
        'lblRateChangeID
        '
        Me.lblRateChangeID.Location = New System.Drawing.Point(2, 124)
        Me.lblRateChangeID.Name = "lblRateChangeID"
        Me.lblRateChangeID.Size = New System.Drawing.Size(110, 23)
        Me.lblRateChangeID.TabIndex = 128
        Me.lblRateChangeID.Text = "Rate Changed b/c:"
        Me.lblRateChangeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRateChangeID
        '
        Me.cbRateChangeID.AddBlank = True
        Me.cbRateChangeID.BlankItemText = ""
        Me.cbRateChangeID.BlankValue = Nothing
        Me.cbRateChangeID.Data = Nothing
        Me.cbRateChangeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRateChangeID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbRateChangeID.Location = New System.Drawing.Point(120, 125)
        Me.cbRateChangeID.Name = "cbRateChangeID"
        Me.cbRateChangeID.Size = New System.Drawing.Size(240, 21)
        Me.cbRateChangeID.TabIndex = 129
        '
        'lblRateExtraID
        '
        Me.lblRateExtraID.Location = New System.Drawing.Point(2, 152)
        Me.lblRateExtraID.Name = "lblRateExtraID"
        Me.lblRateExtraID.Size = New System.Drawing.Size(110, 23)
        Me.lblRateExtraID.TabIndex = 130
        Me.lblRateExtraID.Text = "Pay Rate Extra b/c:"
        Me.lblRateExtraID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRateExtraID
        '
        Me.cbRateExtraID.AddBlank = True
        Me.cbRateExtraID.BlankItemText = ""
        Me.cbRateExtraID.BlankValue = Nothing
        Me.cbRateExtraID.Data = Nothing
        Me.cbRateExtraID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRateExtraID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbRateExtraID.Location = New System.Drawing.Point(120, 153)
        Me.cbRateExtraID.Name = "cbRateExtraID"
        Me.cbRateExtraID.Size = New System.Drawing.Size(240, 21)
        Me.cbRateExtraID.TabIndex = 131
        '
        'btnTherapistDetails
        '
        Me.btnTherapistDetails.Location = New System.Drawing.Point(400, 19)
        Me.btnTherapistDetails.Name = "btnTherapistDetails"
        Me.btnTherapistDetails.Size = New System.Drawing.Size(95, 25)
        Me.btnTherapistDetails.TabIndex = 81
        Me.btnTherapistDetails.Text = "Therapist Details"
        Me.btnTherapistDetails.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(242, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 20)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "Clinician ID:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTherapistSearch
        '
        Me.btnTherapistSearch.Location = New System.Drawing.Point(400, 45)
        Me.btnTherapistSearch.Name = "btnTherapistSearch"
        Me.btnTherapistSearch.Size = New System.Drawing.Size(95, 23)
        Me.btnTherapistSearch.TabIndex = 82
        Me.btnTherapistSearch.Text = "Find Therapist"
        Me.btnTherapistSearch.UseVisualStyleBackColor = True
        Me.btnTherapistSearch.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 108
        Me.Label14.Text = "Internal Note:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcNote
        '
        Me.tbSvcNote.Location = New System.Drawing.Point(120, 212)
        Me.tbSvcNote.MaxLength = 250
        Me.tbSvcNote.Multiline = True
        Me.tbSvcNote.Name = "tbSvcNote"
        Me.tbSvcNote.Size = New System.Drawing.Size(375, 50)
        Me.tbSvcNote.TabIndex = 63
        '
        'tbClinicianID
        '
        Me.tbClinicianID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbClinicianID.InputMask = Nothing
        Me.tbClinicianID.IsDecimalAllowed = False
        Me.tbClinicianID.Location = New System.Drawing.Point(314, 46)
        Me.tbClinicianID.Name = "tbClinicianID"
        Me.tbClinicianID.ReadOnly = True
        Me.tbClinicianID.Size = New System.Drawing.Size(80, 20)
        Me.tbClinicianID.TabIndex = 55
        Me.tbClinicianID.TabStop = False
        '
        'lblClinicianName
        '
        Me.lblClinicianName.Location = New System.Drawing.Point(2, 21)
        Me.lblClinicianName.Name = "lblClinicianName"
        Me.lblClinicianName.Size = New System.Drawing.Size(110, 20)
        Me.lblClinicianName.TabIndex = 56
        Me.lblClinicianName.Text = "Clinician / Svc Coord:"
        Me.lblClinicianName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPayableRate
        '
        Me.tbPayableRate.InputMask = Nothing
        Me.tbPayableRate.IsDecimalAllowed = True
        Me.tbPayableRate.Location = New System.Drawing.Point(120, 98)
        Me.tbPayableRate.Name = "tbPayableRate"
        Me.tbPayableRate.Size = New System.Drawing.Size(88, 20)
        Me.tbPayableRate.TabIndex = 51
        '
        'tbClinicianName
        '
        Me.tbClinicianName.BackColor = System.Drawing.SystemColors.Window
        Me.tbClinicianName.Location = New System.Drawing.Point(120, 21)
        Me.tbClinicianName.MaxLength = 48
        Me.tbClinicianName.Name = "tbClinicianName"
        Me.tbClinicianName.ReadOnly = True
        Me.tbClinicianName.Size = New System.Drawing.Size(274, 20)
        Me.tbClinicianName.TabIndex = 13
        '
        'lblPayableRate
        '
        Me.lblPayableRate.Location = New System.Drawing.Point(2, 98)
        Me.lblPayableRate.Name = "lblPayableRate"
        Me.lblPayableRate.Size = New System.Drawing.Size(110, 20)
        Me.lblPayableRate.TabIndex = 62
        Me.lblPayableRate.Text = "Payable Rate:"
        Me.lblPayableRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssignmentBegin
        '
        Me.lblAssignmentBegin.Location = New System.Drawing.Point(2, 46)
        Me.lblAssignmentBegin.Name = "lblAssignmentBegin"
        Me.lblAssignmentBegin.Size = New System.Drawing.Size(110, 20)
        Me.lblAssignmentBegin.TabIndex = 58
        Me.lblAssignmentBegin.Text = "Assignment Begin:"
        Me.lblAssignmentBegin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpAssignmentEnd
        '
        Me.ndtpAssignmentEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpAssignmentEnd.Location = New System.Drawing.Point(120, 71)
        Me.ndtpAssignmentEnd.Name = "ndtpAssignmentEnd"
        Me.ndtpAssignmentEnd.Size = New System.Drawing.Size(110, 20)
        Me.ndtpAssignmentEnd.TabIndex = 50
        '
        'ndtpAssignmentBegin
        '
        Me.ndtpAssignmentBegin.DateFormat = "MM/dd/yyyy"
        Me.ndtpAssignmentBegin.Location = New System.Drawing.Point(120, 46)
        Me.ndtpAssignmentBegin.Name = "ndtpAssignmentBegin"
        Me.ndtpAssignmentBegin.Size = New System.Drawing.Size(110, 20)
        Me.ndtpAssignmentBegin.TabIndex = 49
        '
        'lblAssignmentEnd
        '
        Me.lblAssignmentEnd.Location = New System.Drawing.Point(2, 71)
        Me.lblAssignmentEnd.Name = "lblAssignmentEnd"
        Me.lblAssignmentEnd.Size = New System.Drawing.Size(110, 20)
        Me.lblAssignmentEnd.TabIndex = 60
        Me.lblAssignmentEnd.Text = "Assignment End:"
        Me.lblAssignmentEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbDiag10ID2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cbDiag10ID1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.tbNyeisAuthNum)
        Me.GroupBox2.Controls.Add(Me.cbDiagID2)
        Me.GroupBox2.Controls.Add(Me.lblNyeisAuthNum)
        Me.GroupBox2.Controls.Add(Me.lblDiagID2)
        Me.GroupBox2.Controls.Add(Me.cbDiagID1)
        Me.GroupBox2.Controls.Add(Me.lblAuthNum)
        Me.GroupBox2.Controls.Add(Me.lblDiagID1)
        Me.GroupBox2.Controls.Add(Me.tbAuthNum)
        Me.GroupBox2.Location = New System.Drawing.Point(160, 285)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 150)
        Me.GroupBox2.TabIndex = 126
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Billing Related "
        '
        'cbDiag10ID2
        '
        Me.cbDiag10ID2.AddBlank = True
        Me.cbDiag10ID2.BlankItemText = ""
        Me.cbDiag10ID2.BlankValue = Nothing
        Me.cbDiag10ID2.Data = Nothing
        Me.cbDiag10ID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiag10ID2.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbDiag10ID2.Location = New System.Drawing.Point(95, 122)
        Me.cbDiag10ID2.Name = "cbDiag10ID2"
        Me.cbDiag10ID2.Size = New System.Drawing.Size(305, 21)
        Me.cbDiag10ID2.TabIndex = 51
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 20)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Diag ICD-10 #2:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDiag10ID1
        '
        Me.cbDiag10ID1.AddBlank = True
        Me.cbDiag10ID1.BlankItemText = ""
        Me.cbDiag10ID1.BlankValue = Nothing
        Me.cbDiag10ID1.Data = Nothing
        Me.cbDiag10ID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiag10ID1.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbDiag10ID1.Location = New System.Drawing.Point(95, 96)
        Me.cbDiag10ID1.Name = "cbDiag10ID1"
        Me.cbDiag10ID1.Size = New System.Drawing.Size(305, 21)
        Me.cbDiag10ID1.TabIndex = 49
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 20)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "Diag ICD-10 #1:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNyeisAuthNum
        '
        Me.tbNyeisAuthNum.Location = New System.Drawing.Point(95, 19)
        Me.tbNyeisAuthNum.MaxLength = 44
        Me.tbNyeisAuthNum.Name = "tbNyeisAuthNum"
        Me.tbNyeisAuthNum.Size = New System.Drawing.Size(88, 20)
        Me.tbNyeisAuthNum.TabIndex = 27
        '
        'cbDiagID2
        '
        Me.cbDiagID2.AddBlank = True
        Me.cbDiagID2.BlankItemText = ""
        Me.cbDiagID2.BlankValue = Nothing
        Me.cbDiagID2.Data = Nothing
        Me.cbDiagID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiagID2.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbDiagID2.Location = New System.Drawing.Point(95, 70)
        Me.cbDiagID2.Name = "cbDiagID2"
        Me.cbDiagID2.Size = New System.Drawing.Size(305, 21)
        Me.cbDiagID2.TabIndex = 47
        '
        'lblNyeisAuthNum
        '
        Me.lblNyeisAuthNum.Location = New System.Drawing.Point(4, 19)
        Me.lblNyeisAuthNum.Name = "lblNyeisAuthNum"
        Me.lblNyeisAuthNum.Size = New System.Drawing.Size(85, 20)
        Me.lblNyeisAuthNum.TabIndex = 42
        Me.lblNyeisAuthNum.Text = "Nyeis Auth #:"
        Me.lblNyeisAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDiagID2
        '
        Me.lblDiagID2.Location = New System.Drawing.Point(4, 70)
        Me.lblDiagID2.Name = "lblDiagID2"
        Me.lblDiagID2.Size = New System.Drawing.Size(85, 20)
        Me.lblDiagID2.TabIndex = 48
        Me.lblDiagID2.Text = "Diag ICD-9 #2:"
        Me.lblDiagID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDiagID1
        '
        Me.cbDiagID1.AddBlank = True
        Me.cbDiagID1.BlankItemText = ""
        Me.cbDiagID1.BlankValue = Nothing
        Me.cbDiagID1.Data = Nothing
        Me.cbDiagID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiagID1.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbDiagID1.Location = New System.Drawing.Point(95, 44)
        Me.cbDiagID1.Name = "cbDiagID1"
        Me.cbDiagID1.Size = New System.Drawing.Size(305, 21)
        Me.cbDiagID1.TabIndex = 46
        '
        'lblAuthNum
        '
        Me.lblAuthNum.Location = New System.Drawing.Point(197, 19)
        Me.lblAuthNum.Name = "lblAuthNum"
        Me.lblAuthNum.Size = New System.Drawing.Size(99, 20)
        Me.lblAuthNum.TabIndex = 44
        Me.lblAuthNum.Text = "Covansys Auth #:"
        Me.lblAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDiagID1
        '
        Me.lblDiagID1.Location = New System.Drawing.Point(4, 44)
        Me.lblDiagID1.Name = "lblDiagID1"
        Me.lblDiagID1.Size = New System.Drawing.Size(85, 20)
        Me.lblDiagID1.TabIndex = 46
        Me.lblDiagID1.Text = "Diag ICD-9 #1:"
        Me.lblDiagID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAuthNum
        '
        Me.tbAuthNum.Location = New System.Drawing.Point(307, 19)
        Me.tbAuthNum.MaxLength = 45
        Me.tbAuthNum.Name = "tbAuthNum"
        Me.tbAuthNum.Size = New System.Drawing.Size(88, 20)
        Me.tbAuthNum.TabIndex = 28
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnShowBillRate)
        Me.GroupBox1.Controls.Add(Me.btnGetBillRate)
        Me.GroupBox1.Controls.Add(Me.tbUnitAvailable)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.tbActualUsed)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.cbSvcTypeID)
        Me.GroupBox1.Controls.Add(Me.cbLocationID)
        Me.GroupBox1.Controls.Add(Me.lblLocationID)
        Me.GroupBox1.Controls.Add(Me.cbMethodID)
        Me.GroupBox1.Controls.Add(Me.lblMethodID)
        Me.GroupBox1.Controls.Add(Me.lblSvcTypeID)
        Me.GroupBox1.Controls.Add(Me.lblBillingRate)
        Me.GroupBox1.Controls.Add(Me.lblSvcBegin)
        Me.GroupBox1.Controls.Add(Me.ndtpSvcBegin)
        Me.GroupBox1.Controls.Add(Me.tbBillingRate)
        Me.GroupBox1.Controls.Add(Me.cbFrequencyID)
        Me.GroupBox1.Controls.Add(Me.lblSvcEnd)
        Me.GroupBox1.Controls.Add(Me.lblFrequencyID)
        Me.GroupBox1.Controls.Add(Me.ndtpSvcEnd)
        Me.GroupBox1.Controls.Add(Me.tbUnitsUsed)
        Me.GroupBox1.Controls.Add(Me.lblMins)
        Me.GroupBox1.Controls.Add(Me.lblUnitsUsed)
        Me.GroupBox1.Controls.Add(Me.tbMins)
        Me.GroupBox1.Controls.Add(Me.cbStatus)
        Me.GroupBox1.Controls.Add(Me.lblDays)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.tbDays)
        Me.GroupBox1.Controls.Add(Me.tbUnits)
        Me.GroupBox1.Controls.Add(Me.lblWeeks)
        Me.GroupBox1.Controls.Add(Me.lblUnits)
        Me.GroupBox1.Controls.Add(Me.tbWeeks)
        Me.GroupBox1.Location = New System.Drawing.Point(160, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(410, 270)
        Me.GroupBox1.TabIndex = 125
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Service Mandate Info"
        '
        'btnShowBillRate
        '
        Me.btnShowBillRate.Location = New System.Drawing.Point(295, 241)
        Me.btnShowBillRate.Name = "btnShowBillRate"
        Me.btnShowBillRate.Size = New System.Drawing.Size(100, 23)
        Me.btnShowBillRate.TabIndex = 112
        Me.btnShowBillRate.Text = "Show Bill Rate $"
        Me.btnShowBillRate.UseVisualStyleBackColor = True
        '
        'btnGetBillRate
        '
        Me.btnGetBillRate.Location = New System.Drawing.Point(188, 241)
        Me.btnGetBillRate.Name = "btnGetBillRate"
        Me.btnGetBillRate.Size = New System.Drawing.Size(100, 23)
        Me.btnGetBillRate.TabIndex = 111
        Me.btnGetBillRate.Text = "Get Bill Rate $"
        Me.btnGetBillRate.UseVisualStyleBackColor = True
        '
        'tbUnitAvailable
        '
        Me.tbUnitAvailable.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbUnitAvailable.InputMask = Nothing
        Me.tbUnitAvailable.IsDecimalAllowed = False
        Me.tbUnitAvailable.Location = New System.Drawing.Point(307, 216)
        Me.tbUnitAvailable.Name = "tbUnitAvailable"
        Me.tbUnitAvailable.ReadOnly = True
        Me.tbUnitAvailable.Size = New System.Drawing.Size(88, 20)
        Me.tbUnitAvailable.TabIndex = 110
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(211, 216)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "Units Available:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbActualUsed
        '
        Me.tbActualUsed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbActualUsed.InputMask = Nothing
        Me.tbActualUsed.IsDecimalAllowed = False
        Me.tbActualUsed.Location = New System.Drawing.Point(307, 192)
        Me.tbActualUsed.Name = "tbActualUsed"
        Me.tbActualUsed.ReadOnly = True
        Me.tbActualUsed.Size = New System.Drawing.Size(88, 20)
        Me.tbActualUsed.TabIndex = 108
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(219, 192)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "Actual Used:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSvcTypeID
        '
        Me.cbSvcTypeID.AddBlank = True
        Me.cbSvcTypeID.BackColor = System.Drawing.SystemColors.Window
        Me.cbSvcTypeID.BlankItemText = ""
        Me.cbSvcTypeID.BlankValue = Nothing
        Me.cbSvcTypeID.Data = Nothing
        Me.cbSvcTypeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSvcTypeID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbSvcTypeID.Location = New System.Drawing.Point(95, 21)
        Me.cbSvcTypeID.Name = "cbSvcTypeID"
        Me.cbSvcTypeID.Size = New System.Drawing.Size(300, 21)
        Me.cbSvcTypeID.TabIndex = 31
        '
        'cbLocationID
        '
        Me.cbLocationID.AddBlank = True
        Me.cbLocationID.BackColor = System.Drawing.SystemColors.Window
        Me.cbLocationID.BlankItemText = ""
        Me.cbLocationID.BlankValue = Nothing
        Me.cbLocationID.Data = Nothing
        Me.cbLocationID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLocationID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbLocationID.Location = New System.Drawing.Point(95, 71)
        Me.cbLocationID.Name = "cbLocationID"
        Me.cbLocationID.Size = New System.Drawing.Size(300, 21)
        Me.cbLocationID.TabIndex = 33
        '
        'lblLocationID
        '
        Me.lblLocationID.Location = New System.Drawing.Point(4, 71)
        Me.lblLocationID.Name = "lblLocationID"
        Me.lblLocationID.Size = New System.Drawing.Size(80, 20)
        Me.lblLocationID.TabIndex = 18
        Me.lblLocationID.Text = "Location:"
        Me.lblLocationID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbMethodID
        '
        Me.cbMethodID.AddBlank = True
        Me.cbMethodID.BackColor = System.Drawing.SystemColors.Window
        Me.cbMethodID.BlankItemText = ""
        Me.cbMethodID.BlankValue = Nothing
        Me.cbMethodID.Data = Nothing
        Me.cbMethodID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMethodID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbMethodID.Location = New System.Drawing.Point(95, 46)
        Me.cbMethodID.Name = "cbMethodID"
        Me.cbMethodID.Size = New System.Drawing.Size(300, 21)
        Me.cbMethodID.TabIndex = 32
        '
        'lblMethodID
        '
        Me.lblMethodID.Location = New System.Drawing.Point(4, 46)
        Me.lblMethodID.Name = "lblMethodID"
        Me.lblMethodID.Size = New System.Drawing.Size(80, 20)
        Me.lblMethodID.TabIndex = 14
        Me.lblMethodID.Text = "Method:"
        Me.lblMethodID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcTypeID
        '
        Me.lblSvcTypeID.Location = New System.Drawing.Point(4, 21)
        Me.lblSvcTypeID.Name = "lblSvcTypeID"
        Me.lblSvcTypeID.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcTypeID.TabIndex = 6
        Me.lblSvcTypeID.Text = "Service Type:"
        Me.lblSvcTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBillingRate
        '
        Me.lblBillingRate.Location = New System.Drawing.Point(4, 242)
        Me.lblBillingRate.Name = "lblBillingRate"
        Me.lblBillingRate.Size = New System.Drawing.Size(80, 20)
        Me.lblBillingRate.TabIndex = 40
        Me.lblBillingRate.Text = "Billing Rate:"
        Me.lblBillingRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcBegin
        '
        Me.lblSvcBegin.Location = New System.Drawing.Point(4, 96)
        Me.lblSvcBegin.Name = "lblSvcBegin"
        Me.lblSvcBegin.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcBegin.TabIndex = 22
        Me.lblSvcBegin.Text = "Svc Begin:"
        Me.lblSvcBegin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpSvcBegin
        '
        Me.ndtpSvcBegin.DateFormat = "MM/dd/yyyy"
        Me.ndtpSvcBegin.Location = New System.Drawing.Point(95, 96)
        Me.ndtpSvcBegin.Name = "ndtpSvcBegin"
        Me.ndtpSvcBegin.Size = New System.Drawing.Size(110, 20)
        Me.ndtpSvcBegin.TabIndex = 34
        '
        'tbBillingRate
        '
        Me.tbBillingRate.InputMask = Nothing
        Me.tbBillingRate.IsDecimalAllowed = True
        Me.tbBillingRate.Location = New System.Drawing.Point(95, 242)
        Me.tbBillingRate.Name = "tbBillingRate"
        Me.tbBillingRate.Size = New System.Drawing.Size(88, 20)
        Me.tbBillingRate.TabIndex = 38
        '
        'cbFrequencyID
        '
        Me.cbFrequencyID.AddBlank = True
        Me.cbFrequencyID.BlankItemText = ""
        Me.cbFrequencyID.BlankValue = Nothing
        Me.cbFrequencyID.Data = Nothing
        Me.cbFrequencyID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFrequencyID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbFrequencyID.Location = New System.Drawing.Point(285, 144)
        Me.cbFrequencyID.Name = "cbFrequencyID"
        Me.cbFrequencyID.Size = New System.Drawing.Size(110, 21)
        Me.cbFrequencyID.TabIndex = 42
        '
        'lblSvcEnd
        '
        Me.lblSvcEnd.Location = New System.Drawing.Point(4, 120)
        Me.lblSvcEnd.Name = "lblSvcEnd"
        Me.lblSvcEnd.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcEnd.TabIndex = 24
        Me.lblSvcEnd.Text = "Svc End:"
        Me.lblSvcEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrequencyID
        '
        Me.lblFrequencyID.Location = New System.Drawing.Point(194, 144)
        Me.lblFrequencyID.Name = "lblFrequencyID"
        Me.lblFrequencyID.Size = New System.Drawing.Size(80, 20)
        Me.lblFrequencyID.TabIndex = 38
        Me.lblFrequencyID.Text = "Frequency:"
        Me.lblFrequencyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpSvcEnd
        '
        Me.ndtpSvcEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpSvcEnd.Location = New System.Drawing.Point(95, 120)
        Me.ndtpSvcEnd.Name = "ndtpSvcEnd"
        Me.ndtpSvcEnd.Size = New System.Drawing.Size(110, 20)
        Me.ndtpSvcEnd.TabIndex = 35
        '
        'tbUnitsUsed
        '
        Me.tbUnitsUsed.InputMask = Nothing
        Me.tbUnitsUsed.IsDecimalAllowed = False
        Me.tbUnitsUsed.Location = New System.Drawing.Point(307, 168)
        Me.tbUnitsUsed.Name = "tbUnitsUsed"
        Me.tbUnitsUsed.Size = New System.Drawing.Size(88, 20)
        Me.tbUnitsUsed.TabIndex = 41
        '
        'lblMins
        '
        Me.lblMins.Location = New System.Drawing.Point(4, 168)
        Me.lblMins.Name = "lblMins"
        Me.lblMins.Size = New System.Drawing.Size(80, 20)
        Me.lblMins.TabIndex = 26
        Me.lblMins.Text = "Minutes:"
        Me.lblMins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnitsUsed
        '
        Me.lblUnitsUsed.Location = New System.Drawing.Point(219, 168)
        Me.lblUnitsUsed.Name = "lblUnitsUsed"
        Me.lblUnitsUsed.Size = New System.Drawing.Size(80, 20)
        Me.lblUnitsUsed.TabIndex = 36
        Me.lblUnitsUsed.Text = "History Units:"
        Me.lblUnitsUsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMins
        '
        Me.tbMins.InputMask = Nothing
        Me.tbMins.IsDecimalAllowed = False
        Me.tbMins.Location = New System.Drawing.Point(95, 168)
        Me.tbMins.Name = "tbMins"
        Me.tbMins.Size = New System.Drawing.Size(88, 20)
        Me.tbMins.TabIndex = 37
        '
        'cbStatus
        '
        Me.cbStatus.AddBlank = True
        Me.cbStatus.BlankItemText = ""
        Me.cbStatus.BlankValue = Nothing
        Me.cbStatus.Data = Nothing
        Me.cbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStatus.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbStatus.Location = New System.Drawing.Point(285, 120)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(110, 21)
        Me.cbStatus.TabIndex = 43
        '
        'lblDays
        '
        Me.lblDays.Location = New System.Drawing.Point(4, 144)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(80, 20)
        Me.lblDays.TabIndex = 28
        Me.lblDays.Text = "Days:"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(212, 120)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(62, 20)
        Me.lblStatus.TabIndex = 34
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDays
        '
        Me.tbDays.InputMask = Nothing
        Me.tbDays.IsDecimalAllowed = False
        Me.tbDays.Location = New System.Drawing.Point(95, 144)
        Me.tbDays.Name = "tbDays"
        Me.tbDays.Size = New System.Drawing.Size(88, 20)
        Me.tbDays.TabIndex = 36
        '
        'tbUnits
        '
        Me.tbUnits.BackColor = System.Drawing.SystemColors.Window
        Me.tbUnits.InputMask = Nothing
        Me.tbUnits.IsDecimalAllowed = False
        Me.tbUnits.Location = New System.Drawing.Point(95, 216)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.Size = New System.Drawing.Size(88, 20)
        Me.tbUnits.TabIndex = 40
        '
        'lblWeeks
        '
        Me.lblWeeks.Location = New System.Drawing.Point(4, 192)
        Me.lblWeeks.Name = "lblWeeks"
        Me.lblWeeks.Size = New System.Drawing.Size(80, 20)
        Me.lblWeeks.TabIndex = 30
        Me.lblWeeks.Text = "Weeks:"
        Me.lblWeeks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(4, 216)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(80, 20)
        Me.lblUnits.TabIndex = 32
        Me.lblUnits.Text = "Total Units:"
        Me.lblUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbWeeks
        '
        Me.tbWeeks.InputMask = Nothing
        Me.tbWeeks.IsDecimalAllowed = False
        Me.tbWeeks.Location = New System.Drawing.Point(95, 192)
        Me.tbWeeks.Name = "tbWeeks"
        Me.tbWeeks.Size = New System.Drawing.Size(88, 20)
        Me.tbWeeks.TabIndex = 39
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1014, 440)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 80
        Me.btnClose.Text = "Close"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1125, 770)
        Me.TabControl1.TabIndex = 132
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UltraExpandableGroupBox2)
        Me.TabPage1.Controls.Add(Me.grpService)
        Me.TabPage1.Controls.Add(Me.grpIFSP)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1117, 744)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "IFSP & Auth Services"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpInsertNote)
        Me.TabPage3.Controls.Add(Me.grpNoteHistory)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1117, 744)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Internal Notes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpInsertNote
        '
        Me.grpInsertNote.Controls.Add(Me.btnDeleteNote)
        Me.grpInsertNote.Controls.Add(Me.btnEditNote)
        Me.grpInsertNote.Controls.Add(Me.Label24)
        Me.grpInsertNote.Controls.Add(Me.tbNote)
        Me.grpInsertNote.Controls.Add(Me.lblEventID)
        Me.grpInsertNote.Controls.Add(Me.cbEventID)
        Me.grpInsertNote.Controls.Add(Me.btnInsertNote)
        Me.grpInsertNote.Location = New System.Drawing.Point(8, 565)
        Me.grpInsertNote.Name = "grpInsertNote"
        Me.grpInsertNote.Size = New System.Drawing.Size(670, 155)
        Me.grpInsertNote.TabIndex = 96
        Me.grpInsertNote.TabStop = False
        Me.grpInsertNote.Text = "Insert a New Note"
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.Location = New System.Drawing.Point(575, 121)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteNote.TabIndex = 103
        Me.btnDeleteNote.Text = "Delete Note"
        '
        'btnEditNote
        '
        Me.btnEditNote.Location = New System.Drawing.Point(497, 121)
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.Size = New System.Drawing.Size(75, 23)
        Me.btnEditNote.TabIndex = 102
        Me.btnEditNote.Text = "Edit Note"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(17, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 20)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Note:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.AcceptsReturn = True
        Me.tbNote.Location = New System.Drawing.Point(90, 46)
        Me.tbNote.MaxLength = 2147483646
        Me.tbNote.Multiline = True
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(561, 66)
        Me.tbNote.TabIndex = 101
        '
        'lblEventID
        '
        Me.lblEventID.Location = New System.Drawing.Point(3, 21)
        Me.lblEventID.Name = "lblEventID"
        Me.lblEventID.Size = New System.Drawing.Size(86, 20)
        Me.lblEventID.TabIndex = 98
        Me.lblEventID.Text = "Subject/Event:"
        Me.lblEventID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEventID
        '
        Me.cbEventID.AddBlank = True
        Me.cbEventID.BlankItemText = ""
        Me.cbEventID.BlankValue = Nothing
        Me.cbEventID.Data = Nothing
        Me.cbEventID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbEventID.Location = New System.Drawing.Point(90, 21)
        Me.cbEventID.Name = "cbEventID"
        Me.cbEventID.Size = New System.Drawing.Size(260, 21)
        Me.cbEventID.TabIndex = 99
        '
        'btnInsertNote
        '
        Me.btnInsertNote.Location = New System.Drawing.Point(394, 121)
        Me.btnInsertNote.Name = "btnInsertNote"
        Me.btnInsertNote.Size = New System.Drawing.Size(100, 23)
        Me.btnInsertNote.TabIndex = 97
        Me.btnInsertNote.Text = "Insert Note"
        Me.btnInsertNote.UseVisualStyleBackColor = True
        '
        'grpNoteHistory
        '
        Me.grpNoteHistory.Controls.Add(Me.UltraGrid4Note)
        Me.grpNoteHistory.Location = New System.Drawing.Point(8, 60)
        Me.grpNoteHistory.Name = "grpNoteHistory"
        Me.grpNoteHistory.Size = New System.Drawing.Size(1100, 500)
        Me.grpNoteHistory.TabIndex = 95
        Me.grpNoteHistory.TabStop = False
        Me.grpNoteHistory.Text = "Note History"
        '
        'UltraGrid4Note
        '
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4Note.DisplayLayout.Appearance = Appearance12
        Me.UltraGrid4Note.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Hidden = True
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.UltraGrid4Note.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4Note.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance4.BackColor = System.Drawing.SystemColors.Highlight
        Appearance4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveRowAppearance = Appearance4
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4Note.DisplayLayout.Override.CellAppearance = Appearance7
        Me.UltraGrid4Note.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4Note.DisplayLayout.Override.CellPadding = 0
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.GroupByRowAppearance = Appearance8
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4Note.DisplayLayout.Override.RowAppearance = Appearance9
        Me.UltraGrid4Note.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4Note.DisplayLayout.Override.TemplateAddRowAppearance = Appearance11
        Me.UltraGrid4Note.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4Note.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4Note.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4Note.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid4Note.Location = New System.Drawing.Point(3, 16)
        Me.UltraGrid4Note.Name = "UltraGrid4Note"
        Me.UltraGrid4Note.Size = New System.Drawing.Size(1094, 481)
        Me.UltraGrid4Note.TabIndex = 53
        Me.UltraGrid4Note.Text = "NoteHistory"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtSvcName2)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.txtTherapistName2)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1100, 50)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Case Info"
        '
        'txtSvcName2
        '
        Me.txtSvcName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSvcName2.Location = New System.Drawing.Point(90, 16)
        Me.txtSvcName2.MaxLength = 48
        Me.txtSvcName2.Name = "txtSvcName2"
        Me.txtSvcName2.ReadOnly = True
        Me.txtSvcName2.Size = New System.Drawing.Size(200, 20)
        Me.txtSvcName2.TabIndex = 61
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 20)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Service Type:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(354, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "Clinician / Svc Coord:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTherapistName2
        '
        Me.txtTherapistName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTherapistName2.Location = New System.Drawing.Point(470, 16)
        Me.txtTherapistName2.MaxLength = 48
        Me.txtTherapistName2.Name = "txtTherapistName2"
        Me.txtTherapistName2.ReadOnly = True
        Me.txtTherapistName2.Size = New System.Drawing.Size(200, 20)
        Me.txtTherapistName2.TabIndex = 58
        '
        'Child_IFSPService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1142, 878)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.MinimumSize = New System.Drawing.Size(1140, 858)
        Me.Name = "Child_IFSPService"
        Me.Text = "IFSP Service"
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.grpIFSP.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.UltraExpandableGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpService.ResumeLayout(False)
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExpandableGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox3.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel3.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel3.PerformLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.grpInsertNote.ResumeLayout(False)
        Me.grpInsertNote.PerformLayout()
        Me.grpNoteHistory.ResumeLayout(False)
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
