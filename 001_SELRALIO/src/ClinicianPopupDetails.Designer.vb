Partial Class ClinicianPopupDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClinicianPopupDetails))
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.cmpLicenseExpiration = New IxlaZo.Validation.CompareValidator
        Me.ndtpLicenseExpiration = New IxlaZo.Windows.NullableDateTimePicker
        Me.cmpPayableRate30Min = New IxlaZo.Validation.CompareValidator
        Me.cbInactive = New System.Windows.Forms.CheckBox
        Me.cmpPayableRate60Min = New IxlaZo.Validation.CompareValidator
        Me.lblStateID = New System.Windows.Forms.Label
        Me.tbStateID = New System.Windows.Forms.TextBox
        Me.lblClinicianID = New System.Windows.Forms.Label
        Me.tbClinicianID = New IxlaZo.Windows.NumericTextBox
        Me.tbLastName = New System.Windows.Forms.TextBox
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.btnOk = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cbHoldPayment = New System.Windows.Forms.CheckBox
        Me.cbLanguageID2 = New IxlaZo.Windows.ComboBoxWithBlank
        Me.Label21 = New System.Windows.Forms.Label
        Me.cbLanguageID1 = New IxlaZo.Windows.ComboBoxWithBlank
        Me.lblLanguageID = New System.Windows.Forms.Label
        Me.ndtpDateEmpStart = New IxlaZo.Windows.NullableDateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.ndtpDateEmpEnd = New IxlaZo.Windows.NullableDateTimePicker
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbLicensePermanent = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbIncorporate = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbEvaluationProvider = New System.Windows.Forms.CheckBox
        Me.btnImpersonate = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbReferringProvider = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbRenderingProvider = New System.Windows.Forms.CheckBox
        Me.btnGoogleMap = New System.Windows.Forms.Button
        Me.btnEmail = New System.Windows.Forms.Button
        Me.lblNpi = New System.Windows.Forms.Label
        Me.tbNpi = New System.Windows.Forms.TextBox
        Me.tbEin = New System.Windows.Forms.TextBox
        Me.lblTaxonomyCode = New System.Windows.Forms.Label
        Me.cbDisciplineID = New IxlaZo.Windows.ComboBoxWithBlank
        Me.lblEin = New System.Windows.Forms.Label
        Me.tbTaxonomyCode = New System.Windows.Forms.TextBox
        Me.lblDisciplineID = New System.Windows.Forms.Label
        Me.tbSsn = New System.Windows.Forms.TextBox
        Me.lblLicenseExpiration = New System.Windows.Forms.Label
        Me.tbLicenseNum = New System.Windows.Forms.TextBox
        Me.lblSsn = New System.Windows.Forms.Label
        Me.lblLicenseNum = New System.Windows.Forms.Label
        Me.tbZip = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.tbPassword = New System.Windows.Forms.TextBox
        Me.lblPhone1 = New System.Windows.Forms.Label
        Me.tbEmail2 = New System.Windows.Forms.TextBox
        Me.tbState = New System.Windows.Forms.TextBox
        Me.lblEmail2 = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblServiceCoordinator = New System.Windows.Forms.Label
        Me.tbPhone1 = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblPhone1Ext = New System.Windows.Forms.Label
        Me.tbEmail = New System.Windows.Forms.TextBox
        Me.tbUserName = New System.Windows.Forms.TextBox
        Me.tbFirstName = New System.Windows.Forms.TextBox
        Me.tbCity = New System.Windows.Forms.TextBox
        Me.cbServiceCoordinator = New System.Windows.Forms.CheckBox
        Me.tbPhone1Ext = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblMidName = New System.Windows.Forms.Label
        Me.lblUserName = New System.Windows.Forms.Label
        Me.tbCellular2 = New System.Windows.Forms.TextBox
        Me.lblPhone2 = New System.Windows.Forms.Label
        Me.lblScid = New System.Windows.Forms.Label
        Me.tbAdd2 = New System.Windows.Forms.TextBox
        Me.tbMidName = New System.Windows.Forms.TextBox
        Me.tbPhone2 = New System.Windows.Forms.TextBox
        Me.lblCellular2 = New System.Windows.Forms.Label
        Me.ndtpDob = New IxlaZo.Windows.NullableDateTimePicker
        Me.lblAdd2 = New System.Windows.Forms.Label
        Me.tbScid = New System.Windows.Forms.TextBox
        Me.lblPhone2Ext = New System.Windows.Forms.Label
        Me.tbCellular1 = New System.Windows.Forms.TextBox
        Me.tbAdd1 = New System.Windows.Forms.TextBox
        Me.lblDob = New System.Windows.Forms.Label
        Me.lblCellular1 = New System.Windows.Forms.Label
        Me.tbPhone2Ext = New System.Windows.Forms.TextBox
        Me.lblAdd1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.tbFax = New System.Windows.Forms.TextBox
        Me.tbCompany = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.grpSummary = New System.Windows.Forms.GroupBox
        Me.UltraGrid2 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.UltraExpandableGroupBox1 = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDateCompleted = New System.Windows.Forms.Label
        Me.dtpDateCompleted = New System.Windows.Forms.DateTimePicker
        Me.lblHours = New System.Windows.Forms.Label
        Me.tbHours = New IxlaZo.Windows.NumericTextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbComment = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.cmpDob = New IxlaZo.Validation.CompareValidator
        Me.lblName = New System.Windows.Forms.Label
        Me.btnCancelUpdate = New System.Windows.Forms.Button
        Me.btnSaveUpdate = New System.Windows.Forms.Button
        CType(Me.cmpLicenseExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpPayableRate30Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpPayableRate60Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpSummary.SuspendLayout()
        CType(Me.UltraGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetails.SuspendLayout()
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox1.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmpLicenseExpiration
        '
        Me.cmpLicenseExpiration.ControlToValidate = Me.ndtpLicenseExpiration
        Me.cmpLicenseExpiration.ErrorMessage = "License Expiration must be a Date"
        Me.cmpLicenseExpiration.Icon = CType(resources.GetObject("cmpLicenseExpiration.Icon"), System.Drawing.Icon)
        Me.cmpLicenseExpiration.IconPadding = 0
        Me.cmpLicenseExpiration.Operator = IxlaZo.Validation.ValidationCompareOperator.Equal
        Me.cmpLicenseExpiration.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'ndtpLicenseExpiration
        '
        Me.ndtpLicenseExpiration.DateFormat = "MM/dd/yyyy"
        Me.ndtpLicenseExpiration.Location = New System.Drawing.Point(568, 221)
        Me.ndtpLicenseExpiration.Name = "ndtpLicenseExpiration"
        Me.ndtpLicenseExpiration.Size = New System.Drawing.Size(110, 20)
        Me.ndtpLicenseExpiration.TabIndex = 65
        '
        'cmpPayableRate30Min
        '
        Me.cmpPayableRate30Min.ErrorMessage = "Payable Rate 30 Min must be a Double"
        Me.cmpPayableRate30Min.Icon = CType(resources.GetObject("cmpPayableRate30Min.Icon"), System.Drawing.Icon)
        Me.cmpPayableRate30Min.IconPadding = 0
        Me.cmpPayableRate30Min.Operator = IxlaZo.Validation.ValidationCompareOperator.Equal
        Me.cmpPayableRate30Min.Type = IxlaZo.Validation.ValidationDataType.Double
        '
        'cbInactive
        '
        Me.cbInactive.Location = New System.Drawing.Point(568, 395)
        Me.cbInactive.Name = "cbInactive"
        Me.cbInactive.Size = New System.Drawing.Size(69, 24)
        Me.cbInactive.TabIndex = 39
        Me.cbInactive.Text = "Inactive"
        '
        'cmpPayableRate60Min
        '
        Me.cmpPayableRate60Min.ErrorMessage = "Payable Rate 60 Min must be a Double"
        Me.cmpPayableRate60Min.Icon = CType(resources.GetObject("cmpPayableRate60Min.Icon"), System.Drawing.Icon)
        Me.cmpPayableRate60Min.IconPadding = 0
        Me.cmpPayableRate60Min.Operator = IxlaZo.Validation.ValidationCompareOperator.Equal
        Me.cmpPayableRate60Min.Type = IxlaZo.Validation.ValidationDataType.Double
        '
        'lblStateID
        '
        Me.lblStateID.Location = New System.Drawing.Point(436, 346)
        Me.lblStateID.Name = "lblStateID"
        Me.lblStateID.Size = New System.Drawing.Size(124, 20)
        Me.lblStateID.TabIndex = 133
        Me.lblStateID.Text = "State ID:"
        Me.lblStateID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbStateID
        '
        Me.tbStateID.Location = New System.Drawing.Point(568, 346)
        Me.tbStateID.MaxLength = 20
        Me.tbStateID.Name = "tbStateID"
        Me.tbStateID.Size = New System.Drawing.Size(168, 20)
        Me.tbStateID.TabIndex = 134
        '
        'lblClinicianID
        '
        Me.lblClinicianID.Location = New System.Drawing.Point(8, 22)
        Me.lblClinicianID.Name = "lblClinicianID"
        Me.lblClinicianID.Size = New System.Drawing.Size(98, 23)
        Me.lblClinicianID.TabIndex = 127
        Me.lblClinicianID.Text = "Clinician ID:"
        Me.lblClinicianID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbClinicianID
        '
        Me.tbClinicianID.InputMask = Nothing
        Me.tbClinicianID.IsDecimalAllowed = False
        Me.tbClinicianID.Location = New System.Drawing.Point(114, 23)
        Me.tbClinicianID.Name = "tbClinicianID"
        Me.tbClinicianID.ReadOnly = True
        Me.tbClinicianID.Size = New System.Drawing.Size(88, 20)
        Me.tbClinicianID.TabIndex = 128
        '
        'tbLastName
        '
        Me.tbLastName.BackColor = System.Drawing.Color.LightYellow
        Me.tbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLastName.Location = New System.Drawing.Point(114, 48)
        Me.tbLastName.MaxLength = 50
        Me.tbLastName.Name = "tbLastName"
        Me.tbLastName.Size = New System.Drawing.Size(240, 20)
        Me.tbLastName.TabIndex = 1
        '
        'formValidator
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.NotAccompaniedByFieldLevelErrorMessage)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Clinician Database")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Yellow
        Me.btnOk.Location = New System.Drawing.Point(799, 756)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 108
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(880, 710)
        Me.TabControl1.TabIndex = 112
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(872, 684)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Provider Profile"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.cbHoldPayment)
        Me.GroupBox2.Controls.Add(Me.cbLanguageID2)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.cbLanguageID1)
        Me.GroupBox2.Controls.Add(Me.lblLanguageID)
        Me.GroupBox2.Controls.Add(Me.ndtpDateEmpStart)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.ndtpDateEmpEnd)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cbLicensePermanent)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cbIncorporate)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cbEvaluationProvider)
        Me.GroupBox2.Controls.Add(Me.btnImpersonate)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cbReferringProvider)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cbRenderingProvider)
        Me.GroupBox2.Controls.Add(Me.btnGoogleMap)
        Me.GroupBox2.Controls.Add(Me.tbClinicianID)
        Me.GroupBox2.Controls.Add(Me.btnEmail)
        Me.GroupBox2.Controls.Add(Me.lblNpi)
        Me.GroupBox2.Controls.Add(Me.tbNpi)
        Me.GroupBox2.Controls.Add(Me.lblStateID)
        Me.GroupBox2.Controls.Add(Me.tbEin)
        Me.GroupBox2.Controls.Add(Me.tbStateID)
        Me.GroupBox2.Controls.Add(Me.lblTaxonomyCode)
        Me.GroupBox2.Controls.Add(Me.cbDisciplineID)
        Me.GroupBox2.Controls.Add(Me.lblEin)
        Me.GroupBox2.Controls.Add(Me.tbTaxonomyCode)
        Me.GroupBox2.Controls.Add(Me.lblClinicianID)
        Me.GroupBox2.Controls.Add(Me.lblDisciplineID)
        Me.GroupBox2.Controls.Add(Me.ndtpLicenseExpiration)
        Me.GroupBox2.Controls.Add(Me.tbLastName)
        Me.GroupBox2.Controls.Add(Me.tbSsn)
        Me.GroupBox2.Controls.Add(Me.lblLicenseExpiration)
        Me.GroupBox2.Controls.Add(Me.tbLicenseNum)
        Me.GroupBox2.Controls.Add(Me.lblSsn)
        Me.GroupBox2.Controls.Add(Me.cbInactive)
        Me.GroupBox2.Controls.Add(Me.lblLicenseNum)
        Me.GroupBox2.Controls.Add(Me.tbZip)
        Me.GroupBox2.Controls.Add(Me.lblLastName)
        Me.GroupBox2.Controls.Add(Me.tbPassword)
        Me.GroupBox2.Controls.Add(Me.lblPhone1)
        Me.GroupBox2.Controls.Add(Me.tbEmail2)
        Me.GroupBox2.Controls.Add(Me.tbState)
        Me.GroupBox2.Controls.Add(Me.lblEmail2)
        Me.GroupBox2.Controls.Add(Me.lblPassword)
        Me.GroupBox2.Controls.Add(Me.lblServiceCoordinator)
        Me.GroupBox2.Controls.Add(Me.tbPhone1)
        Me.GroupBox2.Controls.Add(Me.lblFirstName)
        Me.GroupBox2.Controls.Add(Me.lblPhone1Ext)
        Me.GroupBox2.Controls.Add(Me.tbEmail)
        Me.GroupBox2.Controls.Add(Me.tbUserName)
        Me.GroupBox2.Controls.Add(Me.tbFirstName)
        Me.GroupBox2.Controls.Add(Me.tbCity)
        Me.GroupBox2.Controls.Add(Me.cbServiceCoordinator)
        Me.GroupBox2.Controls.Add(Me.tbPhone1Ext)
        Me.GroupBox2.Controls.Add(Me.lblEmail)
        Me.GroupBox2.Controls.Add(Me.lblCity)
        Me.GroupBox2.Controls.Add(Me.lblMidName)
        Me.GroupBox2.Controls.Add(Me.lblUserName)
        Me.GroupBox2.Controls.Add(Me.tbCellular2)
        Me.GroupBox2.Controls.Add(Me.lblPhone2)
        Me.GroupBox2.Controls.Add(Me.lblScid)
        Me.GroupBox2.Controls.Add(Me.tbAdd2)
        Me.GroupBox2.Controls.Add(Me.tbMidName)
        Me.GroupBox2.Controls.Add(Me.tbPhone2)
        Me.GroupBox2.Controls.Add(Me.lblCellular2)
        Me.GroupBox2.Controls.Add(Me.ndtpDob)
        Me.GroupBox2.Controls.Add(Me.lblAdd2)
        Me.GroupBox2.Controls.Add(Me.tbScid)
        Me.GroupBox2.Controls.Add(Me.lblPhone2Ext)
        Me.GroupBox2.Controls.Add(Me.tbCellular1)
        Me.GroupBox2.Controls.Add(Me.tbAdd1)
        Me.GroupBox2.Controls.Add(Me.lblDob)
        Me.GroupBox2.Controls.Add(Me.lblCellular1)
        Me.GroupBox2.Controls.Add(Me.tbPhone2Ext)
        Me.GroupBox2.Controls.Add(Me.lblAdd1)
        Me.GroupBox2.Controls.Add(Me.lblCompany)
        Me.GroupBox2.Controls.Add(Me.lblFax)
        Me.GroupBox2.Controls.Add(Me.tbFax)
        Me.GroupBox2.Controls.Add(Me.tbCompany)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(858, 670)
        Me.GroupBox2.TabIndex = 138
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contact Info"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(436, 372)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 20)
        Me.Label22.TabIndex = 255
        Me.Label22.Text = "Payable Related:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbHoldPayment
        '
        Me.cbHoldPayment.Location = New System.Drawing.Point(568, 370)
        Me.cbHoldPayment.Name = "cbHoldPayment"
        Me.cbHoldPayment.Size = New System.Drawing.Size(168, 24)
        Me.cbHoldPayment.TabIndex = 254
        Me.cbHoldPayment.Text = "Hold Payment"
        '
        'cbLanguageID2
        '
        Me.cbLanguageID2.AddBlank = True
        Me.cbLanguageID2.BlankItemText = ""
        Me.cbLanguageID2.BlankValue = Nothing
        Me.cbLanguageID2.Data = Nothing
        Me.cbLanguageID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguageID2.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbLanguageID2.Location = New System.Drawing.Point(114, 474)
        Me.cbLanguageID2.Name = "cbLanguageID2"
        Me.cbLanguageID2.Size = New System.Drawing.Size(110, 21)
        Me.cbLanguageID2.TabIndex = 253
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(-14, 474)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 20)
        Me.Label21.TabIndex = 252
        Me.Label21.Text = "Language 2:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbLanguageID1
        '
        Me.cbLanguageID1.AddBlank = True
        Me.cbLanguageID1.BlankItemText = ""
        Me.cbLanguageID1.BlankValue = Nothing
        Me.cbLanguageID1.Data = Nothing
        Me.cbLanguageID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguageID1.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbLanguageID1.Location = New System.Drawing.Point(114, 448)
        Me.cbLanguageID1.Name = "cbLanguageID1"
        Me.cbLanguageID1.Size = New System.Drawing.Size(110, 21)
        Me.cbLanguageID1.TabIndex = 251
        '
        'lblLanguageID
        '
        Me.lblLanguageID.Location = New System.Drawing.Point(-14, 448)
        Me.lblLanguageID.Name = "lblLanguageID"
        Me.lblLanguageID.Size = New System.Drawing.Size(122, 20)
        Me.lblLanguageID.TabIndex = 250
        Me.lblLanguageID.Text = "Language 1:"
        Me.lblLanguageID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateEmpStart
        '
        Me.ndtpDateEmpStart.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEmpStart.Location = New System.Drawing.Point(568, 422)
        Me.ndtpDateEmpStart.Name = "ndtpDateEmpStart"
        Me.ndtpDateEmpStart.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateEmpStart.TabIndex = 249
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(464, 421)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 23)
        Me.Label20.TabIndex = 248
        Me.Label20.Text = "Employment Start:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateEmpEnd
        '
        Me.ndtpDateEmpEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateEmpEnd.Location = New System.Drawing.Point(568, 447)
        Me.ndtpDateEmpEnd.Name = "ndtpDateEmpEnd"
        Me.ndtpDateEmpEnd.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateEmpEnd.TabIndex = 247
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(464, 446)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 23)
        Me.Label19.TabIndex = 246
        Me.Label19.Text = "Employment End:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(411, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(149, 23)
        Me.Label12.TabIndex = 226
        Me.Label12.Text = "Is License Permanent"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbLicensePermanent
        '
        Me.cbLicensePermanent.Location = New System.Drawing.Point(568, 195)
        Me.cbLicensePermanent.Name = "cbLicensePermanent"
        Me.cbLicensePermanent.Size = New System.Drawing.Size(168, 24)
        Me.cbLicensePermanent.TabIndex = 227
        Me.cbLicensePermanent.Text = "Permanent License"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(357, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "(Omit:  ~  ^  *  : )"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 23)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "Entity Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbIncorporate
        '
        Me.cbIncorporate.Location = New System.Drawing.Point(114, 121)
        Me.cbIncorporate.Name = "cbIncorporate"
        Me.cbIncorporate.Size = New System.Drawing.Size(168, 24)
        Me.cbIncorporate.TabIndex = 222
        Me.cbIncorporate.Text = "Incorporate"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(464, 396)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 23)
        Me.Label6.TabIndex = 150
        Me.Label6.Text = "Status:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(436, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 23)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "For Evaluator:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEvaluationProvider
        '
        Me.cbEvaluationProvider.Location = New System.Drawing.Point(568, 71)
        Me.cbEvaluationProvider.Name = "cbEvaluationProvider"
        Me.cbEvaluationProvider.Size = New System.Drawing.Size(260, 24)
        Me.cbEvaluationProvider.TabIndex = 149
        Me.cbEvaluationProvider.Text = "Evaluation / Translation/ Summary Provider"
        '
        'btnImpersonate
        '
        Me.btnImpersonate.Location = New System.Drawing.Point(568, 529)
        Me.btnImpersonate.Name = "btnImpersonate"
        Me.btnImpersonate.Size = New System.Drawing.Size(168, 23)
        Me.btnImpersonate.TabIndex = 113
        Me.btnImpersonate.Text = "Impersonate Therapist Portal"
        Me.btnImpersonate.UseVisualStyleBackColor = True
        Me.btnImpersonate.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(436, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 23)
        Me.Label3.TabIndex = 146
        Me.Label3.Text = "For Referring Provider:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbReferringProvider
        '
        Me.cbReferringProvider.Location = New System.Drawing.Point(568, 46)
        Me.cbReferringProvider.Name = "cbReferringProvider"
        Me.cbReferringProvider.Size = New System.Drawing.Size(260, 24)
        Me.cbReferringProvider.TabIndex = 147
        Me.cbReferringProvider.Text = "Ordering / Referring Provider"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(436, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 23)
        Me.Label1.TabIndex = 144
        Me.Label1.Text = "For Therapist:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRenderingProvider
        '
        Me.cbRenderingProvider.Location = New System.Drawing.Point(568, 21)
        Me.cbRenderingProvider.Name = "cbRenderingProvider"
        Me.cbRenderingProvider.Size = New System.Drawing.Size(260, 24)
        Me.cbRenderingProvider.TabIndex = 145
        Me.cbRenderingProvider.Text = "Servicing / Rendering Provider"
        '
        'btnGoogleMap
        '
        Me.btnGoogleMap.Location = New System.Drawing.Point(357, 221)
        Me.btnGoogleMap.Name = "btnGoogleMap"
        Me.btnGoogleMap.Size = New System.Drawing.Size(75, 23)
        Me.btnGoogleMap.TabIndex = 143
        Me.btnGoogleMap.Text = "Google Map"
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(357, 371)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(75, 23)
        Me.btnEmail.TabIndex = 137
        Me.btnEmail.Text = "Email"
        '
        'lblNpi
        '
        Me.lblNpi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNpi.Location = New System.Drawing.Point(436, 270)
        Me.lblNpi.Name = "lblNpi"
        Me.lblNpi.Size = New System.Drawing.Size(124, 23)
        Me.lblNpi.TabIndex = 56
        Me.lblNpi.Text = "NPI:"
        Me.lblNpi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNpi
        '
        Me.tbNpi.BackColor = System.Drawing.Color.LightYellow
        Me.tbNpi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNpi.Location = New System.Drawing.Point(568, 271)
        Me.tbNpi.MaxLength = 20
        Me.tbNpi.Name = "tbNpi"
        Me.tbNpi.Size = New System.Drawing.Size(168, 20)
        Me.tbNpi.TabIndex = 57
        '
        'tbEin
        '
        Me.tbEin.BackColor = System.Drawing.SystemColors.Window
        Me.tbEin.Location = New System.Drawing.Point(568, 321)
        Me.tbEin.MaxLength = 20
        Me.tbEin.Name = "tbEin"
        Me.tbEin.Size = New System.Drawing.Size(168, 20)
        Me.tbEin.TabIndex = 55
        '
        'lblTaxonomyCode
        '
        Me.lblTaxonomyCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxonomyCode.Location = New System.Drawing.Point(436, 245)
        Me.lblTaxonomyCode.Name = "lblTaxonomyCode"
        Me.lblTaxonomyCode.Size = New System.Drawing.Size(124, 23)
        Me.lblTaxonomyCode.TabIndex = 58
        Me.lblTaxonomyCode.Text = "Taxonomy Code:"
        Me.lblTaxonomyCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDisciplineID
        '
        Me.cbDisciplineID.AddBlank = True
        Me.cbDisciplineID.BlankItemText = ""
        Me.cbDisciplineID.BlankValue = Nothing
        Me.cbDisciplineID.Data = Nothing
        Me.cbDisciplineID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDisciplineID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDisciplineID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbDisciplineID.Location = New System.Drawing.Point(568, 148)
        Me.cbDisciplineID.Name = "cbDisciplineID"
        Me.cbDisciplineID.Size = New System.Drawing.Size(260, 21)
        Me.cbDisciplineID.TabIndex = 67
        '
        'lblEin
        '
        Me.lblEin.Location = New System.Drawing.Point(436, 320)
        Me.lblEin.Name = "lblEin"
        Me.lblEin.Size = New System.Drawing.Size(124, 23)
        Me.lblEin.TabIndex = 54
        Me.lblEin.Text = "EIN:"
        Me.lblEin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbTaxonomyCode
        '
        Me.tbTaxonomyCode.BackColor = System.Drawing.Color.LightYellow
        Me.tbTaxonomyCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTaxonomyCode.Location = New System.Drawing.Point(568, 246)
        Me.tbTaxonomyCode.MaxLength = 20
        Me.tbTaxonomyCode.Name = "tbTaxonomyCode"
        Me.tbTaxonomyCode.Size = New System.Drawing.Size(168, 20)
        Me.tbTaxonomyCode.TabIndex = 59
        '
        'lblDisciplineID
        '
        Me.lblDisciplineID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisciplineID.Location = New System.Drawing.Point(436, 147)
        Me.lblDisciplineID.Name = "lblDisciplineID"
        Me.lblDisciplineID.Size = New System.Drawing.Size(124, 23)
        Me.lblDisciplineID.TabIndex = 66
        Me.lblDisciplineID.Text = "Discipline:"
        Me.lblDisciplineID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSsn
        '
        Me.tbSsn.BackColor = System.Drawing.SystemColors.Window
        Me.tbSsn.Location = New System.Drawing.Point(568, 296)
        Me.tbSsn.MaxLength = 20
        Me.tbSsn.Name = "tbSsn"
        Me.tbSsn.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbSsn.ReadOnly = True
        Me.tbSsn.Size = New System.Drawing.Size(168, 20)
        Me.tbSsn.TabIndex = 53
        '
        'lblLicenseExpiration
        '
        Me.lblLicenseExpiration.Location = New System.Drawing.Point(436, 220)
        Me.lblLicenseExpiration.Name = "lblLicenseExpiration"
        Me.lblLicenseExpiration.Size = New System.Drawing.Size(124, 23)
        Me.lblLicenseExpiration.TabIndex = 64
        Me.lblLicenseExpiration.Text = "License Expiration:"
        Me.lblLicenseExpiration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbLicenseNum
        '
        Me.tbLicenseNum.Location = New System.Drawing.Point(568, 173)
        Me.tbLicenseNum.MaxLength = 50
        Me.tbLicenseNum.Name = "tbLicenseNum"
        Me.tbLicenseNum.Size = New System.Drawing.Size(168, 20)
        Me.tbLicenseNum.TabIndex = 63
        '
        'lblSsn
        '
        Me.lblSsn.Location = New System.Drawing.Point(436, 295)
        Me.lblSsn.Name = "lblSsn"
        Me.lblSsn.Size = New System.Drawing.Size(124, 23)
        Me.lblSsn.TabIndex = 52
        Me.lblSsn.Text = "SSN:"
        Me.lblSsn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLicenseNum
        '
        Me.lblLicenseNum.Location = New System.Drawing.Point(436, 172)
        Me.lblLicenseNum.Name = "lblLicenseNum"
        Me.lblLicenseNum.Size = New System.Drawing.Size(124, 23)
        Me.lblLicenseNum.TabIndex = 62
        Me.lblLicenseNum.Text = "License Num:"
        Me.lblLicenseNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbZip
        '
        Me.tbZip.BackColor = System.Drawing.Color.LightYellow
        Me.tbZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZip.Location = New System.Drawing.Point(274, 222)
        Me.tbZip.MaxLength = 20
        Me.tbZip.Name = "tbZip"
        Me.tbZip.Size = New System.Drawing.Size(80, 20)
        Me.tbZip.TabIndex = 19
        '
        'lblLastName
        '
        Me.lblLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.Location = New System.Drawing.Point(8, 47)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(98, 23)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Last Name:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPassword
        '
        Me.tbPassword.BackColor = System.Drawing.Color.LightYellow
        Me.tbPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPassword.Location = New System.Drawing.Point(568, 500)
        Me.tbPassword.MaxLength = 20
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassword.Size = New System.Drawing.Size(168, 20)
        Me.tbPassword.TabIndex = 51
        Me.tbPassword.Visible = False
        '
        'lblPhone1
        '
        Me.lblPhone1.Location = New System.Drawing.Point(8, 246)
        Me.lblPhone1.Name = "lblPhone1"
        Me.lblPhone1.Size = New System.Drawing.Size(98, 23)
        Me.lblPhone1.TabIndex = 20
        Me.lblPhone1.Text = "Phone1:"
        Me.lblPhone1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEmail2
        '
        Me.tbEmail2.Location = New System.Drawing.Point(114, 397)
        Me.tbEmail2.MaxLength = 100
        Me.tbEmail2.Name = "tbEmail2"
        Me.tbEmail2.Size = New System.Drawing.Size(240, 20)
        Me.tbEmail2.TabIndex = 37
        '
        'tbState
        '
        Me.tbState.BackColor = System.Drawing.Color.LightYellow
        Me.tbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbState.Location = New System.Drawing.Point(222, 222)
        Me.tbState.MaxLength = 20
        Me.tbState.Name = "tbState"
        Me.tbState.Size = New System.Drawing.Size(46, 20)
        Me.tbState.TabIndex = 17
        '
        'lblEmail2
        '
        Me.lblEmail2.Location = New System.Drawing.Point(8, 396)
        Me.lblEmail2.Name = "lblEmail2"
        Me.lblEmail2.Size = New System.Drawing.Size(98, 23)
        Me.lblEmail2.TabIndex = 36
        Me.lblEmail2.Text = "Email 2:"
        Me.lblEmail2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(450, 499)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(112, 23)
        Me.lblPassword.TabIndex = 50
        Me.lblPassword.Text = "Portal Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPassword.Visible = False
        '
        'lblServiceCoordinator
        '
        Me.lblServiceCoordinator.Location = New System.Drawing.Point(395, 97)
        Me.lblServiceCoordinator.Name = "lblServiceCoordinator"
        Me.lblServiceCoordinator.Size = New System.Drawing.Size(165, 23)
        Me.lblServiceCoordinator.TabIndex = 40
        Me.lblServiceCoordinator.Text = "For Service Coordinator:"
        Me.lblServiceCoordinator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone1
        '
        Me.tbPhone1.BackColor = System.Drawing.SystemColors.Window
        Me.tbPhone1.Location = New System.Drawing.Point(114, 247)
        Me.tbPhone1.MaxLength = 20
        Me.tbPhone1.Name = "tbPhone1"
        Me.tbPhone1.Size = New System.Drawing.Size(102, 20)
        Me.tbPhone1.TabIndex = 21
        '
        'lblFirstName
        '
        Me.lblFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.Location = New System.Drawing.Point(8, 72)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(98, 23)
        Me.lblFirstName.TabIndex = 2
        Me.lblFirstName.Text = "First Name:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone1Ext
        '
        Me.lblPhone1Ext.Location = New System.Drawing.Point(240, 246)
        Me.lblPhone1Ext.Name = "lblPhone1Ext"
        Me.lblPhone1Ext.Size = New System.Drawing.Size(28, 23)
        Me.lblPhone1Ext.TabIndex = 22
        Me.lblPhone1Ext.Text = "Ext:"
        Me.lblPhone1Ext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbEmail
        '
        Me.tbEmail.BackColor = System.Drawing.Color.LightYellow
        Me.tbEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmail.Location = New System.Drawing.Point(114, 372)
        Me.tbEmail.MaxLength = 100
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(240, 20)
        Me.tbEmail.TabIndex = 35
        '
        'tbUserName
        '
        Me.tbUserName.BackColor = System.Drawing.Color.LightYellow
        Me.tbUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUserName.Location = New System.Drawing.Point(568, 475)
        Me.tbUserName.MaxLength = 50
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.Size = New System.Drawing.Size(168, 20)
        Me.tbUserName.TabIndex = 49
        Me.tbUserName.Visible = False
        '
        'tbFirstName
        '
        Me.tbFirstName.BackColor = System.Drawing.Color.LightYellow
        Me.tbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFirstName.Location = New System.Drawing.Point(114, 73)
        Me.tbFirstName.MaxLength = 50
        Me.tbFirstName.Name = "tbFirstName"
        Me.tbFirstName.Size = New System.Drawing.Size(240, 20)
        Me.tbFirstName.TabIndex = 3
        '
        'tbCity
        '
        Me.tbCity.BackColor = System.Drawing.Color.LightYellow
        Me.tbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCity.Location = New System.Drawing.Point(114, 222)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(102, 20)
        Me.tbCity.TabIndex = 15
        '
        'cbServiceCoordinator
        '
        Me.cbServiceCoordinator.Location = New System.Drawing.Point(568, 96)
        Me.cbServiceCoordinator.Name = "cbServiceCoordinator"
        Me.cbServiceCoordinator.Size = New System.Drawing.Size(168, 24)
        Me.cbServiceCoordinator.TabIndex = 41
        Me.cbServiceCoordinator.Text = "Service Coordinator"
        '
        'tbPhone1Ext
        '
        Me.tbPhone1Ext.BackColor = System.Drawing.SystemColors.Window
        Me.tbPhone1Ext.Location = New System.Drawing.Point(274, 247)
        Me.tbPhone1Ext.MaxLength = 20
        Me.tbPhone1Ext.Name = "tbPhone1Ext"
        Me.tbPhone1Ext.Size = New System.Drawing.Size(80, 20)
        Me.tbPhone1Ext.TabIndex = 23
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(8, 371)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(98, 23)
        Me.lblEmail.TabIndex = 34
        Me.lblEmail.Text = "Email 1:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(8, 221)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(98, 23)
        Me.lblCity.TabIndex = 14
        Me.lblCity.Text = "City, State, Zip:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMidName
        '
        Me.lblMidName.Location = New System.Drawing.Point(8, 97)
        Me.lblMidName.Name = "lblMidName"
        Me.lblMidName.Size = New System.Drawing.Size(98, 23)
        Me.lblMidName.TabIndex = 4
        Me.lblMidName.Text = "Middle Name:"
        Me.lblMidName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserName
        '
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(454, 474)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(108, 23)
        Me.lblUserName.TabIndex = 48
        Me.lblUserName.Text = "Portal User Name:"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserName.Visible = False
        '
        'tbCellular2
        '
        Me.tbCellular2.BackColor = System.Drawing.SystemColors.Window
        Me.tbCellular2.Location = New System.Drawing.Point(114, 347)
        Me.tbCellular2.MaxLength = 20
        Me.tbCellular2.Name = "tbCellular2"
        Me.tbCellular2.Size = New System.Drawing.Size(168, 20)
        Me.tbCellular2.TabIndex = 33
        '
        'lblPhone2
        '
        Me.lblPhone2.Location = New System.Drawing.Point(8, 271)
        Me.lblPhone2.Name = "lblPhone2"
        Me.lblPhone2.Size = New System.Drawing.Size(98, 23)
        Me.lblPhone2.TabIndex = 24
        Me.lblPhone2.Text = "Phone2:"
        Me.lblPhone2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScid
        '
        Me.lblScid.Location = New System.Drawing.Point(436, 122)
        Me.lblScid.Name = "lblScid"
        Me.lblScid.Size = New System.Drawing.Size(124, 23)
        Me.lblScid.TabIndex = 42
        Me.lblScid.Text = "SC ID:"
        Me.lblScid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdd2
        '
        Me.tbAdd2.BackColor = System.Drawing.SystemColors.Window
        Me.tbAdd2.Location = New System.Drawing.Point(114, 197)
        Me.tbAdd2.MaxLength = 100
        Me.tbAdd2.Name = "tbAdd2"
        Me.tbAdd2.Size = New System.Drawing.Size(240, 20)
        Me.tbAdd2.TabIndex = 13
        '
        'tbMidName
        '
        Me.tbMidName.BackColor = System.Drawing.SystemColors.Window
        Me.tbMidName.Location = New System.Drawing.Point(114, 98)
        Me.tbMidName.MaxLength = 50
        Me.tbMidName.Name = "tbMidName"
        Me.tbMidName.Size = New System.Drawing.Size(240, 20)
        Me.tbMidName.TabIndex = 5
        '
        'tbPhone2
        '
        Me.tbPhone2.BackColor = System.Drawing.SystemColors.Window
        Me.tbPhone2.Location = New System.Drawing.Point(114, 272)
        Me.tbPhone2.MaxLength = 20
        Me.tbPhone2.Name = "tbPhone2"
        Me.tbPhone2.Size = New System.Drawing.Size(102, 20)
        Me.tbPhone2.TabIndex = 25
        '
        'lblCellular2
        '
        Me.lblCellular2.Location = New System.Drawing.Point(8, 346)
        Me.lblCellular2.Name = "lblCellular2"
        Me.lblCellular2.Size = New System.Drawing.Size(98, 23)
        Me.lblCellular2.TabIndex = 32
        Me.lblCellular2.Text = "Cellular2:"
        Me.lblCellular2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDob
        '
        Me.ndtpDob.DateFormat = "MM/dd/****"
        Me.ndtpDob.Location = New System.Drawing.Point(114, 422)
        Me.ndtpDob.Name = "ndtpDob"
        Me.ndtpDob.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDob.TabIndex = 47
        '
        'lblAdd2
        '
        Me.lblAdd2.Location = New System.Drawing.Point(8, 196)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.Size(98, 23)
        Me.lblAdd2.TabIndex = 12
        Me.lblAdd2.Text = "Address Line 2:"
        Me.lblAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbScid
        '
        Me.tbScid.Location = New System.Drawing.Point(568, 123)
        Me.tbScid.MaxLength = 20
        Me.tbScid.Name = "tbScid"
        Me.tbScid.Size = New System.Drawing.Size(168, 20)
        Me.tbScid.TabIndex = 43
        '
        'lblPhone2Ext
        '
        Me.lblPhone2Ext.Location = New System.Drawing.Point(240, 271)
        Me.lblPhone2Ext.Name = "lblPhone2Ext"
        Me.lblPhone2Ext.Size = New System.Drawing.Size(28, 22)
        Me.lblPhone2Ext.TabIndex = 26
        Me.lblPhone2Ext.Text = "Ext:"
        Me.lblPhone2Ext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCellular1
        '
        Me.tbCellular1.BackColor = System.Drawing.SystemColors.Window
        Me.tbCellular1.Location = New System.Drawing.Point(114, 322)
        Me.tbCellular1.MaxLength = 20
        Me.tbCellular1.Name = "tbCellular1"
        Me.tbCellular1.Size = New System.Drawing.Size(168, 20)
        Me.tbCellular1.TabIndex = 31
        '
        'tbAdd1
        '
        Me.tbAdd1.BackColor = System.Drawing.Color.LightYellow
        Me.tbAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAdd1.Location = New System.Drawing.Point(114, 172)
        Me.tbAdd1.MaxLength = 100
        Me.tbAdd1.Name = "tbAdd1"
        Me.tbAdd1.Size = New System.Drawing.Size(240, 20)
        Me.tbAdd1.TabIndex = 11
        '
        'lblDob
        '
        Me.lblDob.Location = New System.Drawing.Point(8, 421)
        Me.lblDob.Name = "lblDob"
        Me.lblDob.Size = New System.Drawing.Size(98, 23)
        Me.lblDob.TabIndex = 46
        Me.lblDob.Text = "DOB:"
        Me.lblDob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCellular1
        '
        Me.lblCellular1.Location = New System.Drawing.Point(8, 321)
        Me.lblCellular1.Name = "lblCellular1"
        Me.lblCellular1.Size = New System.Drawing.Size(98, 23)
        Me.lblCellular1.TabIndex = 30
        Me.lblCellular1.Text = "Cellular1:"
        Me.lblCellular1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone2Ext
        '
        Me.tbPhone2Ext.BackColor = System.Drawing.SystemColors.Window
        Me.tbPhone2Ext.Location = New System.Drawing.Point(274, 272)
        Me.tbPhone2Ext.MaxLength = 20
        Me.tbPhone2Ext.Name = "tbPhone2Ext"
        Me.tbPhone2Ext.Size = New System.Drawing.Size(80, 20)
        Me.tbPhone2Ext.TabIndex = 27
        '
        'lblAdd1
        '
        Me.lblAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd1.Location = New System.Drawing.Point(8, 171)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.Size(98, 23)
        Me.lblAdd1.TabIndex = 10
        Me.lblAdd1.Text = "Address Line 1:"
        Me.lblAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(8, 146)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(98, 23)
        Me.lblCompany.TabIndex = 8
        Me.lblCompany.Text = "Company Name:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(8, 296)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(98, 23)
        Me.lblFax.TabIndex = 28
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFax
        '
        Me.tbFax.BackColor = System.Drawing.SystemColors.Window
        Me.tbFax.Location = New System.Drawing.Point(114, 297)
        Me.tbFax.MaxLength = 20
        Me.tbFax.Name = "tbFax"
        Me.tbFax.Size = New System.Drawing.Size(168, 20)
        Me.tbFax.TabIndex = 29
        '
        'tbCompany
        '
        Me.tbCompany.BackColor = System.Drawing.SystemColors.Window
        Me.tbCompany.Location = New System.Drawing.Point(114, 147)
        Me.tbCompany.MaxLength = 100
        Me.tbCompany.Name = "tbCompany"
        Me.tbCompany.Size = New System.Drawing.Size(240, 20)
        Me.tbCompany.TabIndex = 9
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpSummary)
        Me.TabPage2.Controls.Add(Me.grpDetails)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(872, 684)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Continuing Education Training"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpSummary
        '
        Me.grpSummary.Controls.Add(Me.UltraGrid2)
        Me.grpSummary.Location = New System.Drawing.Point(10, 8)
        Me.grpSummary.Name = "grpSummary"
        Me.grpSummary.Size = New System.Drawing.Size(850, 169)
        Me.grpSummary.TabIndex = 93
        Me.grpSummary.TabStop = False
        Me.grpSummary.Text = "Summary of Training Hours"
        '
        'UltraGrid2
        '
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Appearance22.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid2.DisplayLayout.Appearance = Appearance22
        Me.UltraGrid2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.GroupByBox.Appearance = Appearance25
        Appearance26.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance26
        Me.UltraGrid2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid2.DisplayLayout.GroupByBox.Hidden = True
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance27.BackColor2 = System.Drawing.SystemColors.Control
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid2.DisplayLayout.GroupByBox.PromptAppearance = Appearance27
        Me.UltraGrid2.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid2.DisplayLayout.Override.ActiveCellAppearance = Appearance17
        Appearance14.BackColor = System.Drawing.SystemColors.Highlight
        Appearance14.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid2.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.UltraGrid2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.Override.CardAreaAppearance = Appearance19
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid2.DisplayLayout.Override.CellAppearance = Appearance9
        Me.UltraGrid2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid2.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance6.TextHAlignAsString = "Left"
        Me.UltraGrid2.DisplayLayout.Override.HeaderAppearance = Appearance6
        Me.UltraGrid2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid2.DisplayLayout.Override.RowAppearance = Appearance7
        Me.UltraGrid2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance8
        Me.UltraGrid2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid2.Location = New System.Drawing.Point(5, 19)
        Me.UltraGrid2.Name = "UltraGrid2"
        Me.UltraGrid2.Size = New System.Drawing.Size(829, 144)
        Me.UltraGrid2.TabIndex = 4
        Me.UltraGrid2.Text = "UltraGrid2"
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.UltraExpandableGroupBox1)
        Me.grpDetails.Controls.Add(Me.btnEdit)
        Me.grpDetails.Controls.Add(Me.btnDelete)
        Me.grpDetails.Controls.Add(Me.btnAddNew)
        Me.grpDetails.Controls.Add(Me.UltraGrid1)
        Me.grpDetails.Location = New System.Drawing.Point(10, 180)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(850, 460)
        Me.grpDetails.TabIndex = 92
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "List of Training Details"
        '
        'UltraExpandableGroupBox1
        '
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.UltraExpandableGroupBox1.Appearance = Appearance20
        Me.UltraExpandableGroupBox1.BorderStyle = CType(9, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraExpandableGroupBox1.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UltraExpandableGroupBox1.ExpandedSize = New System.Drawing.Size(500, 258)
        Me.UltraExpandableGroupBox1.ExpansionIndicator = CType(2, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.UltraExpandableGroupBox1.Location = New System.Drawing.Point(340, 168)
        Me.UltraExpandableGroupBox1.Name = "UltraExpandableGroupBox1"
        Me.UltraExpandableGroupBox1.Size = New System.Drawing.Size(500, 258)
        Me.UltraExpandableGroupBox1.TabIndex = 131
        Me.UltraExpandableGroupBox1.Text = "Training Hour Details"
        Me.UltraExpandableGroupBox1.Visible = False
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.GroupBox1)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(4, 16)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(492, 238)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lblDateCompleted)
        Me.GroupBox1.Controls.Add(Me.dtpDateCompleted)
        Me.GroupBox1.Controls.Add(Me.lblHours)
        Me.GroupBox1.Controls.Add(Me.tbHours)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbComment)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(468, 196)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entering or Updating a Training Info"
        '
        'lblDateCompleted
        '
        Me.lblDateCompleted.Location = New System.Drawing.Point(26, 30)
        Me.lblDateCompleted.Name = "lblDateCompleted"
        Me.lblDateCompleted.Size = New System.Drawing.Size(96, 20)
        Me.lblDateCompleted.TabIndex = 84
        Me.lblDateCompleted.Text = "Date Completed:"
        Me.lblDateCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDateCompleted
        '
        Me.dtpDateCompleted.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateCompleted.Location = New System.Drawing.Point(130, 30)
        Me.dtpDateCompleted.Name = "dtpDateCompleted"
        Me.dtpDateCompleted.Size = New System.Drawing.Size(110, 20)
        Me.dtpDateCompleted.TabIndex = 101
        '
        'lblHours
        '
        Me.lblHours.Location = New System.Drawing.Point(26, 54)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(96, 20)
        Me.lblHours.TabIndex = 86
        Me.lblHours.Text = "Hours:"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbHours
        '
        Me.tbHours.InputMask = Nothing
        Me.tbHours.IsDecimalAllowed = True
        Me.tbHours.Location = New System.Drawing.Point(130, 54)
        Me.tbHours.Name = "tbHours"
        Me.tbHours.Size = New System.Drawing.Size(88, 20)
        Me.tbHours.TabIndex = 102
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(320, 157)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 104
        Me.btnSave.Text = "Save"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(42, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Comment:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbComment
        '
        Me.tbComment.AcceptsReturn = True
        Me.tbComment.Location = New System.Drawing.Point(130, 80)
        Me.tbComment.MaxLength = 500
        Me.tbComment.Multiline = True
        Me.tbComment.Name = "tbComment"
        Me.tbComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbComment.Size = New System.Drawing.Size(310, 60)
        Me.tbComment.TabIndex = 103
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(682, 428)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 86
        Me.btnEdit.Text = "Edit Hrs"
        Me.btnEdit.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(759, 428)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 85
        Me.btnDelete.Text = "Delete Hrs"
        Me.btnDelete.Visible = False
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(550, 428)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(130, 23)
        Me.btnAddNew.TabIndex = 84
        Me.btnAddNew.Text = "Add New Training Hour"
        Me.btnAddNew.Visible = False
        '
        'UltraGrid1
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid1.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.UltraGrid1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid1.DisplayLayout.GroupByBox.Hidden = True
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.UltraGrid1.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid1.DisplayLayout.Override.ActiveCellAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.Highlight
        Appearance3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid1.DisplayLayout.Override.ActiveRowAppearance = Appearance3
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid1.DisplayLayout.Override.CellAppearance = Appearance21
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance13.TextHAlignAsString = "Left"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.UltraGrid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance16
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance18
        Me.UltraGrid1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid1.Location = New System.Drawing.Point(6, 16)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(828, 406)
        Me.UltraGrid1.TabIndex = 3
        Me.UltraGrid1.Text = "UltraGrid1"
        '
        'cmpDob
        '
        Me.cmpDob.ControlToCompare = Me.ndtpDob
        Me.cmpDob.ControlToValidate = Me.ndtpDob
        Me.cmpDob.ErrorMessage = "DOB must be a Date"
        Me.cmpDob.Icon = CType(resources.GetObject("cmpDob.Icon"), System.Drawing.Icon)
        Me.cmpDob.IconPadding = 0
        Me.cmpDob.Operator = IxlaZo.Validation.ValidationCompareOperator.Equal
        Me.cmpDob.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(20, 10)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 18)
        Me.lblName.TabIndex = 114
        Me.lblName.Text = "Name"
        '
        'btnCancelUpdate
        '
        Me.btnCancelUpdate.Enabled = False
        Me.btnCancelUpdate.Location = New System.Drawing.Point(721, 756)
        Me.btnCancelUpdate.Name = "btnCancelUpdate"
        Me.btnCancelUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelUpdate.TabIndex = 142
        Me.btnCancelUpdate.Text = "Cancel"
        Me.btnCancelUpdate.Visible = False
        '
        'btnSaveUpdate
        '
        Me.btnSaveUpdate.Enabled = False
        Me.btnSaveUpdate.Location = New System.Drawing.Point(643, 756)
        Me.btnSaveUpdate.Name = "btnSaveUpdate"
        Me.btnSaveUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveUpdate.TabIndex = 141
        Me.btnSaveUpdate.Text = "Save"
        Me.btnSaveUpdate.Visible = False
        '
        'ClinicianPopupDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 781)
        Me.Controls.Add(Me.btnCancelUpdate)
        Me.Controls.Add(Me.btnSaveUpdate)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClinicianPopupDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Provider Popup Details"
        CType(Me.cmpLicenseExpiration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpPayableRate30Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpPayableRate60Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpSummary.ResumeLayout(False)
        CType(Me.UltraGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetails.ResumeLayout(False)
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
