Partial Class Child_SelectionSearch
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Friend WithEvents rbMatchAll As System.Windows.Forms.RadioButton
  Friend WithEvents rbMatchAny As System.Windows.Forms.RadioButton
  Friend WithEvents lblLastName As System.Windows.Forms.Label
  Friend WithEvents tbLastName As System.Windows.Forms.TextBox
  Friend WithEvents lblFirstName As System.Windows.Forms.Label
  Friend WithEvents tbFirstName As System.Windows.Forms.TextBox
  Friend WithEvents lblNyeisID As System.Windows.Forms.Label
  Friend WithEvents tbNyeisID As System.Windows.Forms.TextBox
  Friend WithEvents lblEiid As System.Windows.Forms.Label
  Friend WithEvents tbEiid As System.Windows.Forms.TextBox
  Friend WithEvents lblDob As System.Windows.Forms.Label
  Friend WithEvents ndtpDob As IxlaZo.Windows.NullableDateTimePicker
  Friend WithEvents cmpDob As IxlaZo.Validation.CompareValidator
  Friend WithEvents lblRegionName As System.Windows.Forms.Label
  Friend WithEvents tbRegionName As System.Windows.Forms.TextBox
  Friend WithEvents lblContactLN As System.Windows.Forms.Label
  Friend WithEvents tbContactLN As System.Windows.Forms.TextBox
  Friend WithEvents lblContactFN As System.Windows.Forms.Label
  Friend WithEvents tbContactFN As System.Windows.Forms.TextBox
  Friend WithEvents lblMotherLN As System.Windows.Forms.Label
  Friend WithEvents tbMotherLN As System.Windows.Forms.TextBox
  Friend WithEvents lblMotherFN As System.Windows.Forms.Label
  Friend WithEvents tbMotherFN As System.Windows.Forms.TextBox
  Friend WithEvents lblFatherLN As System.Windows.Forms.Label
  Friend WithEvents tbFatherLN As System.Windows.Forms.TextBox
  Friend WithEvents lblFatherFN As System.Windows.Forms.Label
  Friend WithEvents tbFatherFN As System.Windows.Forms.TextBox
  Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
  Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
  Friend WithEvents btnSearch As System.Windows.Forms.Button
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Child_SelectionSearch))
    Me.rbMatchAll = New System.Windows.Forms.RadioButton
    Me.rbMatchAny = New System.Windows.Forms.RadioButton
    Me.lblLastName = New System.Windows.Forms.Label
    Me.tbLastName = New System.Windows.Forms.TextBox
    Me.lblFirstName = New System.Windows.Forms.Label
    Me.tbFirstName = New System.Windows.Forms.TextBox
    Me.lblNyeisID = New System.Windows.Forms.Label
    Me.tbNyeisID = New System.Windows.Forms.TextBox
    Me.lblEiid = New System.Windows.Forms.Label
    Me.tbEiid = New System.Windows.Forms.TextBox
    Me.lblDob = New System.Windows.Forms.Label
    Me.ndtpDob = New IxlaZo.Windows.NullableDateTimePicker
    Me.cmpDob = New IxlaZo.Validation.CompareValidator
    Me.lblRegionName = New System.Windows.Forms.Label
    Me.tbRegionName = New System.Windows.Forms.TextBox
    Me.lblContactLN = New System.Windows.Forms.Label
    Me.tbContactLN = New System.Windows.Forms.TextBox
    Me.lblContactFN = New System.Windows.Forms.Label
    Me.tbContactFN = New System.Windows.Forms.TextBox
    Me.lblMotherLN = New System.Windows.Forms.Label
    Me.tbMotherLN = New System.Windows.Forms.TextBox
    Me.lblMotherFN = New System.Windows.Forms.Label
    Me.tbMotherFN = New System.Windows.Forms.TextBox
    Me.lblFatherLN = New System.Windows.Forms.Label
    Me.tbFatherLN = New System.Windows.Forms.TextBox
    Me.lblFatherFN = New System.Windows.Forms.Label
    Me.tbFatherFN = New System.Windows.Forms.TextBox
    Me.formValidator = New IxlaZo.Validation.FormValidator
    Me.validationSummary = New IxlaZo.Validation.ValidationSummary
    Me.btnSearch = New System.Windows.Forms.Button
    Me.btnClose = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    CType(Me.cmpDob, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'rbMatchAll
    '
    Me.rbMatchAll.AutoSize = True
    Me.rbMatchAll.Checked = True
    Me.rbMatchAll.Location = New System.Drawing.Point(146, 15)
    Me.rbMatchAll.Name = "rbMatchAll"
    Me.rbMatchAll.Size = New System.Drawing.Size(69, 17)
    Me.rbMatchAll.TabIndex = 0
    Me.rbMatchAll.TabStop = True
    Me.rbMatchAll.Text = "Match All"
    '
    'rbMatchAny
    '
    Me.rbMatchAny.AutoSize = True
    Me.rbMatchAny.Location = New System.Drawing.Point(226, 15)
    Me.rbMatchAny.Name = "rbMatchAny"
    Me.rbMatchAny.Size = New System.Drawing.Size(76, 17)
    Me.rbMatchAny.TabIndex = 1
    Me.rbMatchAny.Text = "Match Any"
    '
    'lblLastName
    '
    Me.lblLastName.Location = New System.Drawing.Point(4, 37)
    Me.lblLastName.Name = "lblLastName"
    Me.lblLastName.Size = New System.Drawing.Size(136, 23)
    Me.lblLastName.TabIndex = 2
    Me.lblLastName.Text = "Last Name"
    Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbLastName
    '
    Me.tbLastName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbLastName.Location = New System.Drawing.Point(148, 38)
    Me.tbLastName.MaxLength = 50
    Me.tbLastName.Name = "tbLastName"
    Me.tbLastName.Size = New System.Drawing.Size(415, 20)
    Me.tbLastName.TabIndex = 3
    '
    'lblFirstName
    '
    Me.lblFirstName.Location = New System.Drawing.Point(4, 61)
    Me.lblFirstName.Name = "lblFirstName"
    Me.lblFirstName.Size = New System.Drawing.Size(136, 23)
    Me.lblFirstName.TabIndex = 4
    Me.lblFirstName.Text = "First Name"
    Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbFirstName
    '
    Me.tbFirstName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbFirstName.Location = New System.Drawing.Point(148, 62)
    Me.tbFirstName.MaxLength = 50
    Me.tbFirstName.Name = "tbFirstName"
    Me.tbFirstName.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
    Me.tbFirstName.Size = New System.Drawing.Size(415, 20)
    Me.tbFirstName.TabIndex = 5
    '
    'lblNyeisID
    '
    Me.lblNyeisID.Location = New System.Drawing.Point(4, 85)
    Me.lblNyeisID.Name = "lblNyeisID"
    Me.lblNyeisID.Size = New System.Drawing.Size(136, 23)
    Me.lblNyeisID.TabIndex = 6
    Me.lblNyeisID.Text = "Nyeis ID"
    Me.lblNyeisID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbNyeisID
    '
    Me.tbNyeisID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbNyeisID.Location = New System.Drawing.Point(148, 86)
    Me.tbNyeisID.MaxLength = 20
    Me.tbNyeisID.Name = "tbNyeisID"
    Me.tbNyeisID.Size = New System.Drawing.Size(195, 20)
    Me.tbNyeisID.TabIndex = 7
    '
    'lblEiid
    '
    Me.lblEiid.Location = New System.Drawing.Point(4, 109)
    Me.lblEiid.Name = "lblEiid"
    Me.lblEiid.Size = New System.Drawing.Size(136, 23)
    Me.lblEiid.TabIndex = 8
    Me.lblEiid.Text = "EI ID"
    Me.lblEiid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbEiid
    '
    Me.tbEiid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbEiid.Location = New System.Drawing.Point(148, 110)
    Me.tbEiid.MaxLength = 20
    Me.tbEiid.Name = "tbEiid"
    Me.tbEiid.Size = New System.Drawing.Size(195, 20)
    Me.tbEiid.TabIndex = 9
    '
    'lblDob
    '
    Me.lblDob.Location = New System.Drawing.Point(4, 133)
    Me.lblDob.Name = "lblDob"
    Me.lblDob.Size = New System.Drawing.Size(136, 23)
    Me.lblDob.TabIndex = 10
    Me.lblDob.Text = "DOB = "
    Me.lblDob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'ndtpDob
    '
    Me.ndtpDob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ndtpDob.DateFormat = "MM/dd/yyyy"
    Me.ndtpDob.Location = New System.Drawing.Point(148, 134)
    Me.ndtpDob.Name = "ndtpDob"
    Me.ndtpDob.Size = New System.Drawing.Size(147, 20)
    Me.ndtpDob.TabIndex = 11
    '
    'cmpDob
    '
    Me.cmpDob.ControlToValidate = Me.ndtpDob
    Me.cmpDob.ErrorMessage = "Dob must be a Date"
    Me.cmpDob.Icon = CType(resources.GetObject("cmpDob.Icon"), System.Drawing.Icon)
    Me.cmpDob.IconPadding = 0
    Me.cmpDob.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
    Me.cmpDob.Type = IxlaZo.Validation.ValidationDataType.DateTime
    '
    'lblRegionName
    '
    Me.lblRegionName.Location = New System.Drawing.Point(4, 157)
    Me.lblRegionName.Name = "lblRegionName"
    Me.lblRegionName.Size = New System.Drawing.Size(136, 23)
    Me.lblRegionName.TabIndex = 12
    Me.lblRegionName.Text = "Region Name"
    Me.lblRegionName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbRegionName
    '
    Me.tbRegionName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbRegionName.Location = New System.Drawing.Point(148, 158)
    Me.tbRegionName.MaxLength = 50
    Me.tbRegionName.Name = "tbRegionName"
    Me.tbRegionName.Size = New System.Drawing.Size(415, 20)
    Me.tbRegionName.TabIndex = 13
    '
    'lblContactLN
    '
    Me.lblContactLN.Location = New System.Drawing.Point(4, 181)
    Me.lblContactLN.Name = "lblContactLN"
    Me.lblContactLN.Size = New System.Drawing.Size(136, 23)
    Me.lblContactLN.TabIndex = 14
    Me.lblContactLN.Text = "Contact Last Name"
    Me.lblContactLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbContactLN
    '
    Me.tbContactLN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbContactLN.Location = New System.Drawing.Point(148, 182)
    Me.tbContactLN.MaxLength = 50
    Me.tbContactLN.Name = "tbContactLN"
    Me.tbContactLN.Size = New System.Drawing.Size(415, 20)
    Me.tbContactLN.TabIndex = 15
    '
    'lblContactFN
    '
    Me.lblContactFN.Location = New System.Drawing.Point(4, 205)
    Me.lblContactFN.Name = "lblContactFN"
    Me.lblContactFN.Size = New System.Drawing.Size(136, 23)
    Me.lblContactFN.TabIndex = 16
    Me.lblContactFN.Text = "Contact First Name"
    Me.lblContactFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbContactFN
    '
    Me.tbContactFN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbContactFN.Location = New System.Drawing.Point(148, 206)
    Me.tbContactFN.MaxLength = 50
    Me.tbContactFN.Name = "tbContactFN"
    Me.tbContactFN.Size = New System.Drawing.Size(415, 20)
    Me.tbContactFN.TabIndex = 17
    '
    'lblMotherLN
    '
    Me.lblMotherLN.Location = New System.Drawing.Point(4, 229)
    Me.lblMotherLN.Name = "lblMotherLN"
    Me.lblMotherLN.Size = New System.Drawing.Size(136, 23)
    Me.lblMotherLN.TabIndex = 18
    Me.lblMotherLN.Text = "Mother Last Name"
    Me.lblMotherLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbMotherLN
    '
    Me.tbMotherLN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbMotherLN.Location = New System.Drawing.Point(148, 230)
    Me.tbMotherLN.MaxLength = 50
    Me.tbMotherLN.Name = "tbMotherLN"
    Me.tbMotherLN.Size = New System.Drawing.Size(415, 20)
    Me.tbMotherLN.TabIndex = 19
    '
    'lblMotherFN
    '
    Me.lblMotherFN.Location = New System.Drawing.Point(4, 253)
    Me.lblMotherFN.Name = "lblMotherFN"
    Me.lblMotherFN.Size = New System.Drawing.Size(136, 23)
    Me.lblMotherFN.TabIndex = 20
    Me.lblMotherFN.Text = "Mother First Name"
    Me.lblMotherFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbMotherFN
    '
    Me.tbMotherFN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbMotherFN.Location = New System.Drawing.Point(148, 254)
    Me.tbMotherFN.MaxLength = 50
    Me.tbMotherFN.Name = "tbMotherFN"
    Me.tbMotherFN.Size = New System.Drawing.Size(415, 20)
    Me.tbMotherFN.TabIndex = 21
    '
    'lblFatherLN
    '
    Me.lblFatherLN.Location = New System.Drawing.Point(4, 277)
    Me.lblFatherLN.Name = "lblFatherLN"
    Me.lblFatherLN.Size = New System.Drawing.Size(136, 23)
    Me.lblFatherLN.TabIndex = 22
    Me.lblFatherLN.Text = "Father Last Name"
    Me.lblFatherLN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbFatherLN
    '
    Me.tbFatherLN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbFatherLN.Location = New System.Drawing.Point(148, 278)
    Me.tbFatherLN.MaxLength = 50
    Me.tbFatherLN.Name = "tbFatherLN"
    Me.tbFatherLN.Size = New System.Drawing.Size(415, 20)
    Me.tbFatherLN.TabIndex = 23
    '
    'lblFatherFN
    '
    Me.lblFatherFN.Location = New System.Drawing.Point(4, 301)
    Me.lblFatherFN.Name = "lblFatherFN"
    Me.lblFatherFN.Size = New System.Drawing.Size(136, 23)
    Me.lblFatherFN.TabIndex = 24
    Me.lblFatherFN.Text = "Father First Name"
    Me.lblFatherFN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'tbFatherFN
    '
    Me.tbFatherFN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbFatherFN.Location = New System.Drawing.Point(148, 302)
    Me.tbFatherFN.MaxLength = 50
    Me.tbFatherFN.Name = "tbFatherFN"
    Me.tbFatherFN.Size = New System.Drawing.Size(415, 20)
    Me.tbFatherFN.TabIndex = 25
    '
    'formValidator
    '
    '
    'validationSummary
    '
    Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.Message)
    Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Searching for Child_ Selections")
    Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
    Me.formValidator.HostingForm = Me
    Me.validationSummary.SetShowSummary(Me.formValidator, True)
    '
    'btnSearch
    '
    Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSearch.Location = New System.Drawing.Point(405, 337)
    Me.btnSearch.Name = "btnSearch"
    Me.btnSearch.Size = New System.Drawing.Size(75, 23)
    Me.btnSearch.TabIndex = 26
    Me.btnSearch.Text = "Search..."
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.Location = New System.Drawing.Point(488, 337)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 27
    Me.btnClose.Text = "Close"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(4, 376)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(600, 13)
    Me.Label1.TabIndex = 28
    Me.Label1.Text = "* When you use this search feature, it will search the entire children’s database" & _
        " including aged out children and expired IFSPs."
    '
    'Child_SelectionSearch
    '
    Me.AcceptButton = Me.btnSearch
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(607, 398)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.rbMatchAny)
    Me.Controls.Add(Me.rbMatchAll)
    Me.Controls.Add(Me.lblLastName)
    Me.Controls.Add(Me.tbLastName)
    Me.Controls.Add(Me.lblFirstName)
    Me.Controls.Add(Me.tbFirstName)
    Me.Controls.Add(Me.lblNyeisID)
    Me.Controls.Add(Me.tbNyeisID)
    Me.Controls.Add(Me.lblEiid)
    Me.Controls.Add(Me.tbEiid)
    Me.Controls.Add(Me.lblDob)
    Me.Controls.Add(Me.ndtpDob)
    Me.Controls.Add(Me.lblRegionName)
    Me.Controls.Add(Me.tbRegionName)
    Me.Controls.Add(Me.lblContactLN)
    Me.Controls.Add(Me.tbContactLN)
    Me.Controls.Add(Me.lblContactFN)
    Me.Controls.Add(Me.tbContactFN)
    Me.Controls.Add(Me.lblMotherLN)
    Me.Controls.Add(Me.tbMotherLN)
    Me.Controls.Add(Me.lblMotherFN)
    Me.Controls.Add(Me.tbMotherFN)
    Me.Controls.Add(Me.lblFatherLN)
    Me.Controls.Add(Me.tbFatherLN)
    Me.Controls.Add(Me.lblFatherFN)
    Me.Controls.Add(Me.tbFatherFN)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.btnSearch)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Child_SelectionSearch"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Child Selection Search"
    CType(Me.cmpDob, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
