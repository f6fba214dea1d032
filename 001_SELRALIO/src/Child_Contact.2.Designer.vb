Partial Class Child_Contact
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox()
        Me.lblRegion = New System.Windows.Forms.Label()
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
        Me.tbContactRelation = New System.Windows.Forms.TextBox()
        Me.lblContactRelation = New System.Windows.Forms.Label()
        Me.tbContactFN = New System.Windows.Forms.TextBox()
        Me.lblContactFN = New System.Windows.Forms.Label()
        Me.lblContactLN = New System.Windows.Forms.Label()
        Me.tbState = New System.Windows.Forms.TextBox()
        Me.tbNote4Contact = New System.Windows.Forms.TextBox()
        Me.lblNote4Contact = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.tbContactLN = New System.Windows.Forms.TextBox()
        Me.tbCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.tbAdd2 = New System.Windows.Forms.TextBox()
        Me.lblAdd2 = New System.Windows.Forms.Label()
        Me.tbAdd1 = New System.Windows.Forms.TextBox()
        Me.lblAdd1 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.tbPhone2Ext = New System.Windows.Forms.TextBox()
        Me.lblAlternatePhone = New System.Windows.Forms.Label()
        Me.cbAgencyID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.lblAgencyID = New System.Windows.Forms.Label()
        Me.ndtpDateReferred = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateReferred = New System.Windows.Forms.Label()
        Me.tbPhone2 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblWorkPhone = New System.Windows.Forms.Label()
        Me.tbPhone1Ext = New System.Windows.Forms.TextBox()
        Me.lblCellPhone = New System.Windows.Forms.Label()
        Me.tbPhone1 = New System.Windows.Forms.TextBox()
        Me.lblHomePhone = New System.Windows.Forms.Label()
        Me.tbLastName = New System.Windows.Forms.TextBox()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.tbFirstName = New System.Windows.Forms.TextBox()
        Me.lblMidName = New System.Windows.Forms.Label()
        Me.tbMidName = New System.Windows.Forms.TextBox()
        Me.lblAka = New System.Windows.Forms.Label()
        Me.tbAka = New System.Windows.Forms.TextBox()
        Me.tbNyeisID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbLanguageID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.tbEiid = New System.Windows.Forms.TextBox()
        Me.lblLanguageID = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbRegionID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.cbSexID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblRegionID = New System.Windows.Forms.Label()
        Me.lblSexID = New System.Windows.Forms.Label()
        Me.dtpDob = New System.Windows.Forms.DateTimePicker()
        Me.cbCPSEApproved = New System.Windows.Forms.CheckBox()
        Me.lblDateAgeOut = New System.Windows.Forms.Label()
        Me.lblCPSEApproved = New System.Windows.Forms.Label()
        Me.ndtpDateAgeOut = New IxlaZo.Windows.NullableDateTimePicker()
        Me.ndtpDateExtAgeOut = New IxlaZo.Windows.NullableDateTimePicker()
        Me.lblDateExtAgeOut = New System.Windows.Forms.Label()
        Me.tbMotherLN = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.tbFatherFN = New System.Windows.Forms.TextBox()
        Me.tbFosFax = New System.Windows.Forms.TextBox()
        Me.lblMotherLN = New System.Windows.Forms.Label()
        Me.tbFosCell = New System.Windows.Forms.TextBox()
        Me.lblFatherFN = New System.Windows.Forms.Label()
        Me.lblSvcContactPhone2 = New System.Windows.Forms.Label()
        Me.tbFosPhone = New System.Windows.Forms.TextBox()
        Me.lblSvcContactPhone1 = New System.Windows.Forms.Label()
        Me.lblMotherFN = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbNote2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbNote1 = New System.Windows.Forms.TextBox()
        Me.tbFosExt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbFosApt = New System.Windows.Forms.TextBox()
        Me.tbFosZip = New System.Windows.Forms.TextBox()
        Me.tbFosState = New System.Windows.Forms.TextBox()
        Me.tbFosCity = New System.Windows.Forms.TextBox()
        Me.lblSvcCity = New System.Windows.Forms.Label()
        Me.tbFosAdd2 = New System.Windows.Forms.TextBox()
        Me.lblSvcAddr2 = New System.Windows.Forms.Label()
        Me.tbFosAdd1 = New System.Windows.Forms.TextBox()
        Me.lblSvcAddr1 = New System.Windows.Forms.Label()
        Me.tbFosName = New System.Windows.Forms.TextBox()
        Me.lblSvcContactRelation = New System.Windows.Forms.Label()
        Me.tbFosFirstName = New System.Windows.Forms.TextBox()
        Me.lblSvcContactFN = New System.Windows.Forms.Label()
        Me.tbFosLastName = New System.Windows.Forms.TextBox()
        Me.lblSvcContactLN = New System.Windows.Forms.Label()
        Me.tbFatherLN = New System.Windows.Forms.TextBox()
        Me.tbMotherFN = New System.Windows.Forms.TextBox()
        Me.lblFatherLN = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tbZip = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbApt = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbNote4Program = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ndtpDateCalled = New IxlaZo.Windows.NullableDateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbService = New System.Windows.Forms.CheckBox()
        Me.cbEvaluation = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ndtpEvalRecdDate = New IxlaZo.Windows.NullableDateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cbEvaluatedOutside = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cbEvalAgencyID = New IxlaZo.Windows.ComboBoxWithBlank()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ChildInfoBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChildInfoBox
        '
        Me.ChildInfoBox.Controls.Add(Me.lblRegion)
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
        Me.ChildInfoBox.Location = New System.Drawing.Point(10, 3)
        Me.ChildInfoBox.Name = "ChildInfoBox"
        Me.ChildInfoBox.Size = New System.Drawing.Size(1010, 63)
        Me.ChildInfoBox.TabIndex = 10
        Me.ChildInfoBox.TabStop = False
        Me.ChildInfoBox.Text = "Child's Info"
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
        Me.tbChildID.Location = New System.Drawing.Point(930, 15)
        Me.tbChildID.Name = "tbChildID"
        Me.tbChildID.ReadOnly = True
        Me.tbChildID.Size = New System.Drawing.Size(65, 20)
        Me.tbChildID.TabIndex = 5
        Me.tbChildID.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(864, 15)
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
        'tbContactRelation
        '
        Me.tbContactRelation.Location = New System.Drawing.Point(130, 42)
        Me.tbContactRelation.MaxLength = 120
        Me.tbContactRelation.Name = "tbContactRelation"
        Me.tbContactRelation.Size = New System.Drawing.Size(130, 20)
        Me.tbContactRelation.TabIndex = 15
        '
        'lblContactRelation
        '
        Me.lblContactRelation.Location = New System.Drawing.Point(25, 42)
        Me.lblContactRelation.Name = "lblContactRelation"
        Me.lblContactRelation.Size = New System.Drawing.Size(99, 20)
        Me.lblContactRelation.TabIndex = 48
        Me.lblContactRelation.Text = "Contact Relation:"
        Me.lblContactRelation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbContactFN
        '
        Me.tbContactFN.Location = New System.Drawing.Point(130, 19)
        Me.tbContactFN.MaxLength = 50
        Me.tbContactFN.Name = "tbContactFN"
        Me.tbContactFN.Size = New System.Drawing.Size(130, 20)
        Me.tbContactFN.TabIndex = 14
        '
        'lblContactFN
        '
        Me.lblContactFN.Location = New System.Drawing.Point(2, 19)
        Me.lblContactFN.Name = "lblContactFN"
        Me.lblContactFN.Size = New System.Drawing.Size(122, 20)
        Me.lblContactFN.TabIndex = 46
        Me.lblContactFN.Text = "Contact First Name:"
        Me.lblContactFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContactLN
        '
        Me.lblContactLN.Location = New System.Drawing.Point(286, 19)
        Me.lblContactLN.Name = "lblContactLN"
        Me.lblContactLN.Size = New System.Drawing.Size(63, 20)
        Me.lblContactLN.TabIndex = 44
        Me.lblContactLN.Text = "Last Name:"
        Me.lblContactLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbState
        '
        Me.tbState.Location = New System.Drawing.Point(284, 111)
        Me.tbState.MaxLength = 20
        Me.tbState.Name = "tbState"
        Me.tbState.Size = New System.Drawing.Size(96, 20)
        Me.tbState.TabIndex = 20
        '
        'tbNote4Contact
        '
        Me.tbNote4Contact.Location = New System.Drawing.Point(130, 249)
        Me.tbNote4Contact.MaxLength = 250
        Me.tbNote4Contact.Name = "tbNote4Contact"
        Me.tbNote4Contact.Size = New System.Drawing.Size(355, 20)
        Me.tbNote4Contact.TabIndex = 27
        '
        'lblNote4Contact
        '
        Me.lblNote4Contact.Location = New System.Drawing.Point(2, 249)
        Me.lblNote4Contact.Name = "lblNote4Contact"
        Me.lblNote4Contact.Size = New System.Drawing.Size(122, 20)
        Me.lblNote4Contact.TabIndex = 70
        Me.lblNote4Contact.Text = "Note for Contact:"
        Me.lblNote4Contact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(130, 226)
        Me.tbEmail.MaxLength = 120
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(289, 20)
        Me.tbEmail.TabIndex = 26
        '
        'btnEmail
        '
        Me.btnEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEmail.Location = New System.Drawing.Point(425, 226)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(60, 21)
        Me.btnEmail.TabIndex = 135
        Me.btnEmail.Text = "Email"
        '
        'tbContactLN
        '
        Me.tbContactLN.Location = New System.Drawing.Point(355, 19)
        Me.tbContactLN.MaxLength = 50
        Me.tbContactLN.Name = "tbContactLN"
        Me.tbContactLN.Size = New System.Drawing.Size(130, 20)
        Me.tbContactLN.TabIndex = 13
        '
        'tbCity
        '
        Me.tbCity.Location = New System.Drawing.Point(130, 111)
        Me.tbCity.MaxLength = 120
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(150, 20)
        Me.tbCity.TabIndex = 19
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(2, 111)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(122, 20)
        Me.lblCity.TabIndex = 54
        Me.lblCity.Text = "City, State, Zip:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdd2
        '
        Me.tbAdd2.Location = New System.Drawing.Point(130, 88)
        Me.tbAdd2.MaxLength = 150
        Me.tbAdd2.Name = "tbAdd2"
        Me.tbAdd2.Size = New System.Drawing.Size(250, 20)
        Me.tbAdd2.TabIndex = 18
        '
        'lblAdd2
        '
        Me.lblAdd2.Location = New System.Drawing.Point(2, 88)
        Me.lblAdd2.Name = "lblAdd2"
        Me.lblAdd2.Size = New System.Drawing.Size(122, 20)
        Me.lblAdd2.TabIndex = 52
        Me.lblAdd2.Text = "Address 2:"
        Me.lblAdd2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdd1
        '
        Me.tbAdd1.Location = New System.Drawing.Point(130, 65)
        Me.tbAdd1.MaxLength = 150
        Me.tbAdd1.Name = "tbAdd1"
        Me.tbAdd1.Size = New System.Drawing.Size(250, 20)
        Me.tbAdd1.TabIndex = 16
        '
        'lblAdd1
        '
        Me.lblAdd1.Location = New System.Drawing.Point(2, 65)
        Me.lblAdd1.Name = "lblAdd1"
        Me.lblAdd1.Size = New System.Drawing.Size(122, 20)
        Me.lblAdd1.TabIndex = 50
        Me.lblAdd1.Text = "Address 1:"
        Me.lblAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(2, 226)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(122, 20)
        Me.lblEmail.TabIndex = 68
        Me.lblEmail.Text = "Email:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone2Ext
        '
        Me.tbPhone2Ext.Location = New System.Drawing.Point(130, 203)
        Me.tbPhone2Ext.MaxLength = 20
        Me.tbPhone2Ext.Name = "tbPhone2Ext"
        Me.tbPhone2Ext.Size = New System.Drawing.Size(150, 20)
        Me.tbPhone2Ext.TabIndex = 25
        '
        'lblAlternatePhone
        '
        Me.lblAlternatePhone.Location = New System.Drawing.Point(2, 203)
        Me.lblAlternatePhone.Name = "lblAlternatePhone"
        Me.lblAlternatePhone.Size = New System.Drawing.Size(122, 20)
        Me.lblAlternatePhone.TabIndex = 66
        Me.lblAlternatePhone.Text = "Phone 2 Ext:"
        Me.lblAlternatePhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAgencyID
        '
        Me.cbAgencyID.AddBlank = True
        Me.cbAgencyID.BlankItemText = ""
        Me.cbAgencyID.BlankValue = Nothing
        Me.cbAgencyID.Data = Nothing
        Me.cbAgencyID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAgencyID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbAgencyID.Location = New System.Drawing.Point(129, 121)
        Me.cbAgencyID.Name = "cbAgencyID"
        Me.cbAgencyID.Size = New System.Drawing.Size(290, 21)
        Me.cbAgencyID.TabIndex = 32
        '
        'lblAgencyID
        '
        Me.lblAgencyID.Location = New System.Drawing.Point(24, 121)
        Me.lblAgencyID.Name = "lblAgencyID"
        Me.lblAgencyID.Size = New System.Drawing.Size(100, 20)
        Me.lblAgencyID.TabIndex = 110
        Me.lblAgencyID.Text = "Referral Agency:"
        Me.lblAgencyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateReferred
        '
        Me.ndtpDateReferred.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateReferred.Location = New System.Drawing.Point(129, 96)
        Me.ndtpDateReferred.Name = "ndtpDateReferred"
        Me.ndtpDateReferred.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateReferred.TabIndex = 31
        '
        'lblDateReferred
        '
        Me.lblDateReferred.Location = New System.Drawing.Point(2, 96)
        Me.lblDateReferred.Name = "lblDateReferred"
        Me.lblDateReferred.Size = New System.Drawing.Size(122, 20)
        Me.lblDateReferred.TabIndex = 108
        Me.lblDateReferred.Text = "Date Refer/Evaluation:"
        Me.lblDateReferred.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone2
        '
        Me.tbPhone2.Location = New System.Drawing.Point(130, 180)
        Me.tbPhone2.MaxLength = 20
        Me.tbPhone2.Name = "tbPhone2"
        Me.tbPhone2.Size = New System.Drawing.Size(150, 20)
        Me.tbPhone2.TabIndex = 24
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(870, 682)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'lblWorkPhone
        '
        Me.lblWorkPhone.Location = New System.Drawing.Point(2, 180)
        Me.lblWorkPhone.Name = "lblWorkPhone"
        Me.lblWorkPhone.Size = New System.Drawing.Size(122, 20)
        Me.lblWorkPhone.TabIndex = 64
        Me.lblWorkPhone.Text = "Phone 2:"
        Me.lblWorkPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone1Ext
        '
        Me.tbPhone1Ext.Location = New System.Drawing.Point(130, 157)
        Me.tbPhone1Ext.MaxLength = 20
        Me.tbPhone1Ext.Name = "tbPhone1Ext"
        Me.tbPhone1Ext.Size = New System.Drawing.Size(150, 20)
        Me.tbPhone1Ext.TabIndex = 23
        '
        'lblCellPhone
        '
        Me.lblCellPhone.Location = New System.Drawing.Point(2, 157)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(122, 20)
        Me.lblCellPhone.TabIndex = 62
        Me.lblCellPhone.Text = "Phone 1 Ext:"
        Me.lblCellPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPhone1
        '
        Me.tbPhone1.Location = New System.Drawing.Point(130, 134)
        Me.tbPhone1.MaxLength = 20
        Me.tbPhone1.Name = "tbPhone1"
        Me.tbPhone1.Size = New System.Drawing.Size(150, 20)
        Me.tbPhone1.TabIndex = 22
        '
        'lblHomePhone
        '
        Me.lblHomePhone.Location = New System.Drawing.Point(2, 134)
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Size = New System.Drawing.Size(122, 20)
        Me.lblHomePhone.TabIndex = 60
        Me.lblHomePhone.Text = "Phone 1:"
        Me.lblHomePhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbLastName
        '
        Me.tbLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLastName.Location = New System.Drawing.Point(130, 20)
        Me.tbLastName.MaxLength = 50
        Me.tbLastName.Name = "tbLastName"
        Me.tbLastName.Size = New System.Drawing.Size(200, 20)
        Me.tbLastName.TabIndex = 0
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(2, 20)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(122, 20)
        Me.lblLastName.TabIndex = 0
        Me.lblLastName.Text = "Child's Last Name:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(2, 44)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(122, 20)
        Me.lblFirstName.TabIndex = 2
        Me.lblFirstName.Text = "Child's First Name:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFirstName
        '
        Me.tbFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFirstName.Location = New System.Drawing.Point(130, 44)
        Me.tbFirstName.MaxLength = 50
        Me.tbFirstName.Name = "tbFirstName"
        Me.tbFirstName.Size = New System.Drawing.Size(200, 20)
        Me.tbFirstName.TabIndex = 1
        '
        'lblMidName
        '
        Me.lblMidName.Location = New System.Drawing.Point(2, 68)
        Me.lblMidName.Name = "lblMidName"
        Me.lblMidName.Size = New System.Drawing.Size(122, 20)
        Me.lblMidName.TabIndex = 4
        Me.lblMidName.Text = "Mid Name:"
        Me.lblMidName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMidName
        '
        Me.tbMidName.Location = New System.Drawing.Point(130, 68)
        Me.tbMidName.MaxLength = 50
        Me.tbMidName.Name = "tbMidName"
        Me.tbMidName.Size = New System.Drawing.Size(200, 20)
        Me.tbMidName.TabIndex = 2
        '
        'lblAka
        '
        Me.lblAka.Location = New System.Drawing.Point(2, 92)
        Me.lblAka.Name = "lblAka"
        Me.lblAka.Size = New System.Drawing.Size(122, 20)
        Me.lblAka.TabIndex = 6
        Me.lblAka.Text = "AKA:"
        Me.lblAka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAka
        '
        Me.tbAka.Location = New System.Drawing.Point(130, 92)
        Me.tbAka.MaxLength = 120
        Me.tbAka.Name = "tbAka"
        Me.tbAka.Size = New System.Drawing.Size(250, 20)
        Me.tbAka.TabIndex = 3
        '
        'tbNyeisID
        '
        Me.tbNyeisID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNyeisID.Location = New System.Drawing.Point(130, 116)
        Me.tbNyeisID.MaxLength = 20
        Me.tbNyeisID.Name = "tbNyeisID"
        Me.tbNyeisID.Size = New System.Drawing.Size(160, 20)
        Me.tbNyeisID.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(2, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "NYEIS ID:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbLanguageID
        '
        Me.cbLanguageID.AddBlank = True
        Me.cbLanguageID.BlankItemText = ""
        Me.cbLanguageID.BlankValue = Nothing
        Me.cbLanguageID.Data = Nothing
        Me.cbLanguageID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguageID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbLanguageID.Location = New System.Drawing.Point(130, 262)
        Me.cbLanguageID.Name = "cbLanguageID"
        Me.cbLanguageID.Size = New System.Drawing.Size(240, 21)
        Me.cbLanguageID.TabIndex = 10
        '
        'tbEiid
        '
        Me.tbEiid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEiid.Location = New System.Drawing.Point(130, 140)
        Me.tbEiid.MaxLength = 20
        Me.tbEiid.Name = "tbEiid"
        Me.tbEiid.Size = New System.Drawing.Size(160, 20)
        Me.tbEiid.TabIndex = 5
        '
        'lblLanguageID
        '
        Me.lblLanguageID.Location = New System.Drawing.Point(2, 262)
        Me.lblLanguageID.Name = "lblLanguageID"
        Me.lblLanguageID.Size = New System.Drawing.Size(122, 20)
        Me.lblLanguageID.TabIndex = 28
        Me.lblLanguageID.Text = "Language:"
        Me.lblLanguageID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(2, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 20)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "EI ID:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbRegionID
        '
        Me.cbRegionID.AddBlank = True
        Me.cbRegionID.BlankItemText = ""
        Me.cbRegionID.BlankValue = Nothing
        Me.cbRegionID.Data = Nothing
        Me.cbRegionID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRegionID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbRegionID.Location = New System.Drawing.Point(130, 237)
        Me.cbRegionID.Name = "cbRegionID"
        Me.cbRegionID.Size = New System.Drawing.Size(240, 21)
        Me.cbRegionID.TabIndex = 9
        '
        'cbSexID
        '
        Me.cbSexID.AddBlank = True
        Me.cbSexID.BlankItemText = ""
        Me.cbSexID.BlankValue = Nothing
        Me.cbSexID.Data = Nothing
        Me.cbSexID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSexID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbSexID.Location = New System.Drawing.Point(130, 212)
        Me.cbSexID.Name = "cbSexID"
        Me.cbSexID.Size = New System.Drawing.Size(110, 21)
        Me.cbSexID.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(2, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 20)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "DOB:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbLastName)
        Me.GroupBox1.Controls.Add(Me.lblLastName)
        Me.GroupBox1.Controls.Add(Me.lblFirstName)
        Me.GroupBox1.Controls.Add(Me.tbFirstName)
        Me.GroupBox1.Controls.Add(Me.lblMidName)
        Me.GroupBox1.Controls.Add(Me.tbMidName)
        Me.GroupBox1.Controls.Add(Me.lblAka)
        Me.GroupBox1.Controls.Add(Me.tbAka)
        Me.GroupBox1.Controls.Add(Me.tbNyeisID)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cbLanguageID)
        Me.GroupBox1.Controls.Add(Me.tbEiid)
        Me.GroupBox1.Controls.Add(Me.lblLanguageID)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cbRegionID)
        Me.GroupBox1.Controls.Add(Me.lblRegionID)
        Me.GroupBox1.Controls.Add(Me.cbSexID)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblSexID)
        Me.GroupBox1.Controls.Add(Me.dtpDob)
        Me.GroupBox1.Controls.Add(Me.cbCPSEApproved)
        Me.GroupBox1.Controls.Add(Me.lblDateAgeOut)
        Me.GroupBox1.Controls.Add(Me.lblCPSEApproved)
        Me.GroupBox1.Controls.Add(Me.ndtpDateAgeOut)
        Me.GroupBox1.Controls.Add(Me.ndtpDateExtAgeOut)
        Me.GroupBox1.Controls.Add(Me.lblDateExtAgeOut)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 295)
        Me.GroupBox1.TabIndex = 137
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Child's Info"
        '
        'lblRegionID
        '
        Me.lblRegionID.Location = New System.Drawing.Point(2, 237)
        Me.lblRegionID.Name = "lblRegionID"
        Me.lblRegionID.Size = New System.Drawing.Size(122, 20)
        Me.lblRegionID.TabIndex = 24
        Me.lblRegionID.Text = "Region:"
        Me.lblRegionID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSexID
        '
        Me.lblSexID.Location = New System.Drawing.Point(2, 212)
        Me.lblSexID.Name = "lblSexID"
        Me.lblSexID.Size = New System.Drawing.Size(122, 20)
        Me.lblSexID.TabIndex = 20
        Me.lblSexID.Text = "Sex:"
        Me.lblSexID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDob
        '
        Me.dtpDob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDob.Location = New System.Drawing.Point(130, 164)
        Me.dtpDob.Name = "dtpDob"
        Me.dtpDob.Size = New System.Drawing.Size(110, 20)
        Me.dtpDob.TabIndex = 6
        '
        'cbCPSEApproved
        '
        Me.cbCPSEApproved.Location = New System.Drawing.Point(375, 164)
        Me.cbCPSEApproved.Name = "cbCPSEApproved"
        Me.cbCPSEApproved.Size = New System.Drawing.Size(100, 21)
        Me.cbCPSEApproved.TabIndex = 11
        '
        'lblDateAgeOut
        '
        Me.lblDateAgeOut.Location = New System.Drawing.Point(46, 188)
        Me.lblDateAgeOut.Name = "lblDateAgeOut"
        Me.lblDateAgeOut.Size = New System.Drawing.Size(78, 20)
        Me.lblDateAgeOut.TabIndex = 14
        Me.lblDateAgeOut.Text = "Date Age-Out:"
        Me.lblDateAgeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCPSEApproved
        '
        Me.lblCPSEApproved.Location = New System.Drawing.Point(268, 164)
        Me.lblCPSEApproved.Name = "lblCPSEApproved"
        Me.lblCPSEApproved.Size = New System.Drawing.Size(99, 20)
        Me.lblCPSEApproved.TabIndex = 18
        Me.lblCPSEApproved.Text = "CPSE Approved:"
        Me.lblCPSEApproved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateAgeOut
        '
        Me.ndtpDateAgeOut.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateAgeOut.Location = New System.Drawing.Point(130, 188)
        Me.ndtpDateAgeOut.Name = "ndtpDateAgeOut"
        Me.ndtpDateAgeOut.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateAgeOut.TabIndex = 7
        '
        'ndtpDateExtAgeOut
        '
        Me.ndtpDateExtAgeOut.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateExtAgeOut.Location = New System.Drawing.Point(375, 188)
        Me.ndtpDateExtAgeOut.Name = "ndtpDateExtAgeOut"
        Me.ndtpDateExtAgeOut.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateExtAgeOut.TabIndex = 12
        '
        'lblDateExtAgeOut
        '
        Me.lblDateExtAgeOut.Location = New System.Drawing.Point(255, 188)
        Me.lblDateExtAgeOut.Name = "lblDateExtAgeOut"
        Me.lblDateExtAgeOut.Size = New System.Drawing.Size(112, 20)
        Me.lblDateExtAgeOut.TabIndex = 16
        Me.lblDateExtAgeOut.Text = "Date Ext Age-Out:"
        Me.lblDateExtAgeOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMotherLN
        '
        Me.tbMotherLN.Location = New System.Drawing.Point(355, 19)
        Me.tbMotherLN.MaxLength = 50
        Me.tbMotherLN.Name = "tbMotherLN"
        Me.tbMotherLN.Size = New System.Drawing.Size(130, 20)
        Me.tbMotherLN.TabIndex = 34
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(2, 227)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(122, 20)
        Me.lblFax.TabIndex = 94
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFatherFN
        '
        Me.tbFatherFN.Location = New System.Drawing.Point(130, 45)
        Me.tbFatherFN.MaxLength = 50
        Me.tbFatherFN.Name = "tbFatherFN"
        Me.tbFatherFN.Size = New System.Drawing.Size(130, 20)
        Me.tbFatherFN.TabIndex = 37
        '
        'tbFosFax
        '
        Me.tbFosFax.Location = New System.Drawing.Point(130, 227)
        Me.tbFosFax.MaxLength = 20
        Me.tbFosFax.Name = "tbFosFax"
        Me.tbFosFax.Size = New System.Drawing.Size(150, 20)
        Me.tbFosFax.TabIndex = 50
        '
        'lblMotherLN
        '
        Me.lblMotherLN.Location = New System.Drawing.Point(274, 19)
        Me.lblMotherLN.Name = "lblMotherLN"
        Me.lblMotherLN.Size = New System.Drawing.Size(75, 20)
        Me.lblMotherLN.TabIndex = 36
        Me.lblMotherLN.Text = "Last Name:"
        Me.lblMotherLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosCell
        '
        Me.tbFosCell.Location = New System.Drawing.Point(130, 204)
        Me.tbFosCell.MaxLength = 20
        Me.tbFosCell.Name = "tbFosCell"
        Me.tbFosCell.Size = New System.Drawing.Size(150, 20)
        Me.tbFosCell.TabIndex = 49
        '
        'lblFatherFN
        '
        Me.lblFatherFN.Location = New System.Drawing.Point(2, 45)
        Me.lblFatherFN.Name = "lblFatherFN"
        Me.lblFatherFN.Size = New System.Drawing.Size(122, 20)
        Me.lblFatherFN.TabIndex = 42
        Me.lblFatherFN.Text = "Father's First Name:"
        Me.lblFatherFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcContactPhone2
        '
        Me.lblSvcContactPhone2.Location = New System.Drawing.Point(2, 204)
        Me.lblSvcContactPhone2.Name = "lblSvcContactPhone2"
        Me.lblSvcContactPhone2.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcContactPhone2.TabIndex = 92
        Me.lblSvcContactPhone2.Text = "Contact Cell:"
        Me.lblSvcContactPhone2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosPhone
        '
        Me.tbFosPhone.Location = New System.Drawing.Point(130, 158)
        Me.tbFosPhone.MaxLength = 20
        Me.tbFosPhone.Name = "tbFosPhone"
        Me.tbFosPhone.Size = New System.Drawing.Size(150, 20)
        Me.tbFosPhone.TabIndex = 47
        '
        'lblSvcContactPhone1
        '
        Me.lblSvcContactPhone1.Location = New System.Drawing.Point(2, 158)
        Me.lblSvcContactPhone1.Name = "lblSvcContactPhone1"
        Me.lblSvcContactPhone1.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcContactPhone1.TabIndex = 90
        Me.lblSvcContactPhone1.Text = "Contact Phone:"
        Me.lblSvcContactPhone1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMotherFN
        '
        Me.lblMotherFN.Location = New System.Drawing.Point(2, 19)
        Me.lblMotherFN.Name = "lblMotherFN"
        Me.lblMotherFN.Size = New System.Drawing.Size(122, 20)
        Me.lblMotherFN.TabIndex = 38
        Me.lblMotherFN.Text = "Mother's First Name:"
        Me.lblMotherFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.tbNote2)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.tbNote1)
        Me.GroupBox4.Controls.Add(Me.tbFosExt)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.tbFosApt)
        Me.GroupBox4.Controls.Add(Me.tbFosFax)
        Me.GroupBox4.Controls.Add(Me.lblFax)
        Me.GroupBox4.Controls.Add(Me.tbFosCell)
        Me.GroupBox4.Controls.Add(Me.lblSvcContactPhone2)
        Me.GroupBox4.Controls.Add(Me.tbFosPhone)
        Me.GroupBox4.Controls.Add(Me.lblSvcContactPhone1)
        Me.GroupBox4.Controls.Add(Me.tbFosZip)
        Me.GroupBox4.Controls.Add(Me.tbFosState)
        Me.GroupBox4.Controls.Add(Me.tbFosCity)
        Me.GroupBox4.Controls.Add(Me.lblSvcCity)
        Me.GroupBox4.Controls.Add(Me.tbFosAdd2)
        Me.GroupBox4.Controls.Add(Me.lblSvcAddr2)
        Me.GroupBox4.Controls.Add(Me.tbFosAdd1)
        Me.GroupBox4.Controls.Add(Me.lblSvcAddr1)
        Me.GroupBox4.Controls.Add(Me.tbFosName)
        Me.GroupBox4.Controls.Add(Me.lblSvcContactRelation)
        Me.GroupBox4.Controls.Add(Me.tbFosFirstName)
        Me.GroupBox4.Controls.Add(Me.lblSvcContactFN)
        Me.GroupBox4.Controls.Add(Me.tbFosLastName)
        Me.GroupBox4.Controls.Add(Me.lblSvcContactLN)
        Me.GroupBox4.Location = New System.Drawing.Point(520, 361)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(500, 311)
        Me.GroupBox4.TabIndex = 140
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Foster Care Agency"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(14, 273)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 20)
        Me.Label18.TabIndex = 144
        Me.Label18.Text = "Internal Note 2:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote2
        '
        Me.tbNote2.Location = New System.Drawing.Point(130, 273)
        Me.tbNote2.MaxLength = 250
        Me.tbNote2.Name = "tbNote2"
        Me.tbNote2.Size = New System.Drawing.Size(360, 20)
        Me.tbNote2.TabIndex = 143
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(14, 250)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 20)
        Me.Label17.TabIndex = 142
        Me.Label17.Text = "Internal Note 1:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote1
        '
        Me.tbNote1.Location = New System.Drawing.Point(130, 250)
        Me.tbNote1.MaxLength = 250
        Me.tbNote1.Name = "tbNote1"
        Me.tbNote1.Size = New System.Drawing.Size(360, 20)
        Me.tbNote1.TabIndex = 141
        '
        'tbFosExt
        '
        Me.tbFosExt.Location = New System.Drawing.Point(130, 181)
        Me.tbFosExt.MaxLength = 20
        Me.tbFosExt.Name = "tbFosExt"
        Me.tbFosExt.Size = New System.Drawing.Size(150, 20)
        Me.tbFosExt.TabIndex = 48
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(2, 181)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 20)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "Phone Ext:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(385, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 20)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "Suite:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosApt
        '
        Me.tbFosApt.Location = New System.Drawing.Point(426, 89)
        Me.tbFosApt.MaxLength = 10
        Me.tbFosApt.Name = "tbFosApt"
        Me.tbFosApt.Size = New System.Drawing.Size(60, 20)
        Me.tbFosApt.TabIndex = 42
        '
        'tbFosZip
        '
        Me.tbFosZip.Location = New System.Drawing.Point(386, 135)
        Me.tbFosZip.MaxLength = 10
        Me.tbFosZip.Name = "tbFosZip"
        Me.tbFosZip.Size = New System.Drawing.Size(100, 20)
        Me.tbFosZip.TabIndex = 46
        '
        'tbFosState
        '
        Me.tbFosState.Location = New System.Drawing.Point(284, 135)
        Me.tbFosState.MaxLength = 20
        Me.tbFosState.Name = "tbFosState"
        Me.tbFosState.Size = New System.Drawing.Size(96, 20)
        Me.tbFosState.TabIndex = 45
        '
        'tbFosCity
        '
        Me.tbFosCity.Location = New System.Drawing.Point(130, 135)
        Me.tbFosCity.MaxLength = 50
        Me.tbFosCity.Name = "tbFosCity"
        Me.tbFosCity.Size = New System.Drawing.Size(150, 20)
        Me.tbFosCity.TabIndex = 44
        '
        'lblSvcCity
        '
        Me.lblSvcCity.Location = New System.Drawing.Point(2, 135)
        Me.lblSvcCity.Name = "lblSvcCity"
        Me.lblSvcCity.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcCity.TabIndex = 84
        Me.lblSvcCity.Text = "City, State, Zip:"
        Me.lblSvcCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosAdd2
        '
        Me.tbFosAdd2.Location = New System.Drawing.Point(130, 112)
        Me.tbFosAdd2.MaxLength = 150
        Me.tbFosAdd2.Name = "tbFosAdd2"
        Me.tbFosAdd2.Size = New System.Drawing.Size(250, 20)
        Me.tbFosAdd2.TabIndex = 43
        '
        'lblSvcAddr2
        '
        Me.lblSvcAddr2.Location = New System.Drawing.Point(2, 112)
        Me.lblSvcAddr2.Name = "lblSvcAddr2"
        Me.lblSvcAddr2.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcAddr2.TabIndex = 82
        Me.lblSvcAddr2.Text = "Address 2:"
        Me.lblSvcAddr2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosAdd1
        '
        Me.tbFosAdd1.Location = New System.Drawing.Point(130, 89)
        Me.tbFosAdd1.MaxLength = 150
        Me.tbFosAdd1.Name = "tbFosAdd1"
        Me.tbFosAdd1.Size = New System.Drawing.Size(250, 20)
        Me.tbFosAdd1.TabIndex = 41
        '
        'lblSvcAddr1
        '
        Me.lblSvcAddr1.Location = New System.Drawing.Point(2, 89)
        Me.lblSvcAddr1.Name = "lblSvcAddr1"
        Me.lblSvcAddr1.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcAddr1.TabIndex = 80
        Me.lblSvcAddr1.Text = "Address 1:"
        Me.lblSvcAddr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosName
        '
        Me.tbFosName.Location = New System.Drawing.Point(130, 66)
        Me.tbFosName.MaxLength = 120
        Me.tbFosName.Name = "tbFosName"
        Me.tbFosName.Size = New System.Drawing.Size(250, 20)
        Me.tbFosName.TabIndex = 40
        '
        'lblSvcContactRelation
        '
        Me.lblSvcContactRelation.Location = New System.Drawing.Point(30, 66)
        Me.lblSvcContactRelation.Name = "lblSvcContactRelation"
        Me.lblSvcContactRelation.Size = New System.Drawing.Size(94, 20)
        Me.lblSvcContactRelation.TabIndex = 78
        Me.lblSvcContactRelation.Text = "Agency Name:"
        Me.lblSvcContactRelation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosFirstName
        '
        Me.tbFosFirstName.Location = New System.Drawing.Point(130, 43)
        Me.tbFosFirstName.MaxLength = 50
        Me.tbFosFirstName.Name = "tbFosFirstName"
        Me.tbFosFirstName.Size = New System.Drawing.Size(150, 20)
        Me.tbFosFirstName.TabIndex = 39
        '
        'lblSvcContactFN
        '
        Me.lblSvcContactFN.Location = New System.Drawing.Point(2, 43)
        Me.lblSvcContactFN.Name = "lblSvcContactFN"
        Me.lblSvcContactFN.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcContactFN.TabIndex = 76
        Me.lblSvcContactFN.Text = "Contact First Name:"
        Me.lblSvcContactFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFosLastName
        '
        Me.tbFosLastName.Location = New System.Drawing.Point(130, 20)
        Me.tbFosLastName.MaxLength = 50
        Me.tbFosLastName.Name = "tbFosLastName"
        Me.tbFosLastName.Size = New System.Drawing.Size(150, 20)
        Me.tbFosLastName.TabIndex = 38
        '
        'lblSvcContactLN
        '
        Me.lblSvcContactLN.Location = New System.Drawing.Point(2, 20)
        Me.lblSvcContactLN.Name = "lblSvcContactLN"
        Me.lblSvcContactLN.Size = New System.Drawing.Size(122, 20)
        Me.lblSvcContactLN.TabIndex = 74
        Me.lblSvcContactLN.Text = "Contact Last Name:"
        Me.lblSvcContactLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbFatherLN
        '
        Me.tbFatherLN.Location = New System.Drawing.Point(355, 45)
        Me.tbFatherLN.MaxLength = 50
        Me.tbFatherLN.Name = "tbFatherLN"
        Me.tbFatherLN.Size = New System.Drawing.Size(130, 20)
        Me.tbFatherLN.TabIndex = 36
        '
        'tbMotherFN
        '
        Me.tbMotherFN.Location = New System.Drawing.Point(130, 19)
        Me.tbMotherFN.MaxLength = 50
        Me.tbMotherFN.Name = "tbMotherFN"
        Me.tbMotherFN.Size = New System.Drawing.Size(130, 20)
        Me.tbMotherFN.TabIndex = 35
        '
        'lblFatherLN
        '
        Me.lblFatherLN.Location = New System.Drawing.Point(277, 45)
        Me.lblFatherLN.Name = "lblFatherLN"
        Me.lblFatherLN.Size = New System.Drawing.Size(72, 20)
        Me.lblFatherLN.TabIndex = 40
        Me.lblFatherLN.Text = "Last Name:"
        Me.lblFatherLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tbMotherLN)
        Me.GroupBox5.Controls.Add(Me.tbFatherFN)
        Me.GroupBox5.Controls.Add(Me.lblMotherLN)
        Me.GroupBox5.Controls.Add(Me.lblFatherFN)
        Me.GroupBox5.Controls.Add(Me.lblMotherFN)
        Me.GroupBox5.Controls.Add(Me.tbFatherLN)
        Me.GroupBox5.Controls.Add(Me.tbMotherFN)
        Me.GroupBox5.Controls.Add(Me.lblFatherLN)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 361)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(500, 73)
        Me.GroupBox5.TabIndex = 141
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Parental Info"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(945, 682)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 53
        Me.btnClose.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(795, 682)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 51
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(425, 121)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 21)
        Me.Button1.TabIndex = 130
        Me.Button1.Text = "Details"
        '
        'tbZip
        '
        Me.tbZip.Location = New System.Drawing.Point(385, 111)
        Me.tbZip.MaxLength = 10
        Me.tbZip.Name = "tbZip"
        Me.tbZip.Size = New System.Drawing.Size(100, 20)
        Me.tbZip.TabIndex = 21
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.tbApt)
        Me.GroupBox3.Controls.Add(Me.btnEmail)
        Me.GroupBox3.Controls.Add(Me.tbContactLN)
        Me.GroupBox3.Controls.Add(Me.tbCity)
        Me.GroupBox3.Controls.Add(Me.lblCity)
        Me.GroupBox3.Controls.Add(Me.tbAdd2)
        Me.GroupBox3.Controls.Add(Me.lblAdd2)
        Me.GroupBox3.Controls.Add(Me.tbAdd1)
        Me.GroupBox3.Controls.Add(Me.lblAdd1)
        Me.GroupBox3.Controls.Add(Me.tbContactRelation)
        Me.GroupBox3.Controls.Add(Me.lblContactRelation)
        Me.GroupBox3.Controls.Add(Me.tbContactFN)
        Me.GroupBox3.Controls.Add(Me.lblContactFN)
        Me.GroupBox3.Controls.Add(Me.lblContactLN)
        Me.GroupBox3.Controls.Add(Me.tbState)
        Me.GroupBox3.Controls.Add(Me.tbNote4Contact)
        Me.GroupBox3.Controls.Add(Me.lblNote4Contact)
        Me.GroupBox3.Controls.Add(Me.tbEmail)
        Me.GroupBox3.Controls.Add(Me.lblEmail)
        Me.GroupBox3.Controls.Add(Me.tbPhone2Ext)
        Me.GroupBox3.Controls.Add(Me.lblAlternatePhone)
        Me.GroupBox3.Controls.Add(Me.tbPhone2)
        Me.GroupBox3.Controls.Add(Me.lblWorkPhone)
        Me.GroupBox3.Controls.Add(Me.tbPhone1Ext)
        Me.GroupBox3.Controls.Add(Me.lblCellPhone)
        Me.GroupBox3.Controls.Add(Me.tbPhone1)
        Me.GroupBox3.Controls.Add(Me.lblHomePhone)
        Me.GroupBox3.Controls.Add(Me.tbZip)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 434)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(500, 280)
        Me.GroupBox3.TabIndex = 139
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Primary Contact Person"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(385, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 20)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Apt.:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbApt
        '
        Me.tbApt.Location = New System.Drawing.Point(425, 65)
        Me.tbApt.MaxLength = 10
        Me.tbApt.Name = "tbApt"
        Me.tbApt.Size = New System.Drawing.Size(60, 20)
        Me.tbApt.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbNote4Program)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.ndtpDateCalled)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cbService)
        Me.GroupBox2.Controls.Add(Me.cbEvaluation)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cbAgencyID)
        Me.GroupBox2.Controls.Add(Me.lblAgencyID)
        Me.GroupBox2.Controls.Add(Me.ndtpDateReferred)
        Me.GroupBox2.Controls.Add(Me.lblDateReferred)
        Me.GroupBox2.Location = New System.Drawing.Point(520, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(500, 174)
        Me.GroupBox2.TabIndex = 138
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Internal Info"
        '
        'tbNote4Program
        '
        Me.tbNote4Program.Location = New System.Drawing.Point(129, 147)
        Me.tbNote4Program.MaxLength = 250
        Me.tbNote4Program.Name = "tbNote4Program"
        Me.tbNote4Program.Size = New System.Drawing.Size(355, 20)
        Me.tbNote4Program.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(2, 148)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 20)
        Me.Label15.TabIndex = 136
        Me.Label15.Text = "Internal Note:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateCalled
        '
        Me.ndtpDateCalled.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateCalled.Location = New System.Drawing.Point(129, 71)
        Me.ndtpDateCalled.Name = "ndtpDateCalled"
        Me.ndtpDateCalled.Size = New System.Drawing.Size(110, 20)
        Me.ndtpDateCalled.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(122, 20)
        Me.Label14.TabIndex = 134
        Me.Label14.Text = "Date Called/Received:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbService
        '
        Me.cbService.Location = New System.Drawing.Point(129, 45)
        Me.cbService.Name = "cbService"
        Me.cbService.Size = New System.Drawing.Size(138, 21)
        Me.cbService.TabIndex = 29
        Me.cbService.Text = "Homebased Service"
        '
        'cbEvaluation
        '
        Me.cbEvaluation.Location = New System.Drawing.Point(129, 21)
        Me.cbEvaluation.Name = "cbEvaluation"
        Me.cbEvaluation.Size = New System.Drawing.Size(138, 21)
        Me.cbEvaluation.TabIndex = 28
        Me.cbEvaluation.Text = "Evaluation"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(25, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 20)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "Program:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ndtpEvalRecdDate)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.cbEvaluatedOutside)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.cbEvalAgencyID)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Location = New System.Drawing.Point(520, 243)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(500, 115)
        Me.GroupBox6.TabIndex = 142
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Evaluated Outside"
        '
        'ndtpEvalRecdDate
        '
        Me.ndtpEvalRecdDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpEvalRecdDate.Location = New System.Drawing.Point(130, 48)
        Me.ndtpEvalRecdDate.Name = "ndtpEvalRecdDate"
        Me.ndtpEvalRecdDate.Size = New System.Drawing.Size(110, 20)
        Me.ndtpEvalRecdDate.TabIndex = 136
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 20)
        Me.Label19.TabIndex = 140
        Me.Label19.Text = "Date Evaluation Rec'd:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEvaluatedOutside
        '
        Me.cbEvaluatedOutside.Location = New System.Drawing.Point(130, 20)
        Me.cbEvaluatedOutside.Name = "cbEvaluatedOutside"
        Me.cbEvaluatedOutside.Size = New System.Drawing.Size(138, 21)
        Me.cbEvaluatedOutside.TabIndex = 135
        Me.cbEvaluatedOutside.Text = "Evaluated Outside"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(26, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 20)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "Evaluated Outside:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEvalAgencyID
        '
        Me.cbEvalAgencyID.AddBlank = True
        Me.cbEvalAgencyID.BlankItemText = ""
        Me.cbEvalAgencyID.BlankValue = Nothing
        Me.cbEvalAgencyID.Data = Nothing
        Me.cbEvalAgencyID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEvalAgencyID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbEvalAgencyID.Location = New System.Drawing.Point(130, 74)
        Me.cbEvalAgencyID.Name = "cbEvalAgencyID"
        Me.cbEvalAgencyID.Size = New System.Drawing.Size(290, 21)
        Me.cbEvalAgencyID.TabIndex = 137
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(25, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 20)
        Me.Label21.TabIndex = 138
        Me.Label21.Text = "Evaluation Agency:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Child_Contact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1032, 722)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.Name = "Child_Contact"
        Me.Text = "Contact Info"
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
