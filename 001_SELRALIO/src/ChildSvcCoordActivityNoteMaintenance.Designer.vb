<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSvcCoordActivityNoteMaintenance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDateSvc As System.Windows.Forms.Label
    Friend WithEvents ndtpDateSvc As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents reqDateSvc As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDateSvc As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblSvcTimeStart As System.Windows.Forms.Label
    Friend WithEvents tbSvcTimeStart As System.Windows.Forms.TextBox
    Friend WithEvents reqSvcTimeStart As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpSvcTimeStart As IxlaZo.Validation.CompareValidator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSvcTimeEnd As System.Windows.Forms.Label
    Friend WithEvents tbSvcTimeEnd As System.Windows.Forms.TextBox
    Friend WithEvents reqSvcTimeEnd As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpSvcTimeEnd As IxlaZo.Validation.CompareValidator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSvcDuration As System.Windows.Forms.Label
    Friend WithEvents tbSvcDuration As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblContactCodeID As System.Windows.Forms.Label
    Friend WithEvents cbContactCodeID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents chkNonBillable As System.Windows.Forms.CheckBox
    Friend WithEvents lblSvcNote As System.Windows.Forms.Label
    Friend WithEvents tbSvcNote As System.Windows.Forms.TextBox
    Friend WithEvents reqSvcNote As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDateSvc = New System.Windows.Forms.Label
        Me.ndtpDateSvc = New IxlaZo.Windows.NullableDateTimePicker
        Me.reqDateSvc = New IxlaZo.Validation.RequiredFieldValidator
        Me.cmpDateSvc = New IxlaZo.Validation.CompareValidator
        Me.lblSvcTimeStart = New System.Windows.Forms.Label
        Me.tbSvcTimeStart = New System.Windows.Forms.TextBox
        Me.reqSvcTimeStart = New IxlaZo.Validation.RequiredFieldValidator
        Me.cmpSvcTimeStart = New IxlaZo.Validation.CompareValidator
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSvcTimeEnd = New System.Windows.Forms.Label
        Me.tbSvcTimeEnd = New System.Windows.Forms.TextBox
        Me.reqSvcTimeEnd = New IxlaZo.Validation.RequiredFieldValidator
        Me.cmpSvcTimeEnd = New IxlaZo.Validation.CompareValidator
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblSvcDuration = New System.Windows.Forms.Label
        Me.tbSvcDuration = New IxlaZo.Windows.NumericTextBox
        Me.lblContactCodeID = New System.Windows.Forms.Label
        Me.cbContactCodeID = New IxlaZo.Windows.ComboBoxWithBlank
        Me.chkNonBillable = New System.Windows.Forms.CheckBox
        Me.lblSvcNote = New System.Windows.Forms.Label
        Me.tbSvcNote = New System.Windows.Forms.TextBox
        Me.reqSvcNote = New IxlaZo.Validation.RequiredFieldValidator
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.reqDateSvc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqSvcTimeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqSvcTimeEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqSvcNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateSvc
        '
        Me.lblDateSvc.Location = New System.Drawing.Point(8, 8)
        Me.lblDateSvc.Name = "lblDateSvc"
        Me.lblDateSvc.Size = New System.Drawing.Size(81, 23)
        Me.lblDateSvc.TabIndex = 0
        Me.lblDateSvc.Text = "Date Svc:"
        Me.lblDateSvc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateSvc
        '
        Me.ndtpDateSvc.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateSvc.Location = New System.Drawing.Point(97, 8)
        Me.ndtpDateSvc.Name = "ndtpDateSvc"
        Me.ndtpDateSvc.Size = New System.Drawing.Size(101, 20)
        Me.ndtpDateSvc.TabIndex = 1
        '
        'reqDateSvc
        '
        Me.reqDateSvc.ControlToValidate = Me.ndtpDateSvc
        Me.reqDateSvc.ErrorMessage = "Date Svc is required"
        Me.reqDateSvc.IconPadding = 0
        '
        'cmpDateSvc
        '
        Me.cmpDateSvc.ControlToValidate = Me.ndtpDateSvc
        Me.cmpDateSvc.ErrorMessage = "Date Svc must be a Date"
        Me.cmpDateSvc.IconPadding = 0
        Me.cmpDateSvc.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpDateSvc.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'lblSvcTimeStart
        '
        Me.lblSvcTimeStart.Location = New System.Drawing.Point(8, 32)
        Me.lblSvcTimeStart.Name = "lblSvcTimeStart"
        Me.lblSvcTimeStart.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcTimeStart.TabIndex = 2
        Me.lblSvcTimeStart.Text = "Time Start:"
        Me.lblSvcTimeStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcTimeStart
        '
        Me.tbSvcTimeStart.Location = New System.Drawing.Point(97, 32)
        Me.tbSvcTimeStart.MaxLength = 8
        Me.tbSvcTimeStart.Name = "tbSvcTimeStart"
        Me.tbSvcTimeStart.Size = New System.Drawing.Size(80, 20)
        Me.tbSvcTimeStart.TabIndex = 3
        '
        'reqSvcTimeStart
        '
        Me.reqSvcTimeStart.ControlToValidate = Me.tbSvcTimeStart
        Me.reqSvcTimeStart.ErrorMessage = "Time Start is required"
        Me.reqSvcTimeStart.IconPadding = 0
        '
        'cmpSvcTimeStart
        '
        Me.cmpSvcTimeStart.ControlToValidate = Me.tbSvcTimeStart
        Me.cmpSvcTimeStart.ErrorMessage = "Time Start must be a Time"
        Me.cmpSvcTimeStart.IconPadding = 0
        Me.cmpSvcTimeStart.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeStart.Type = IxlaZo.Validation.ValidationDataType.DateTime
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "(hh:mm am/pm)"
        '
        'lblSvcTimeEnd
        '
        Me.lblSvcTimeEnd.Location = New System.Drawing.Point(8, 56)
        Me.lblSvcTimeEnd.Name = "lblSvcTimeEnd"
        Me.lblSvcTimeEnd.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcTimeEnd.TabIndex = 5
        Me.lblSvcTimeEnd.Text = "Time End:"
        Me.lblSvcTimeEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcTimeEnd
        '
        Me.tbSvcTimeEnd.Location = New System.Drawing.Point(97, 56)
        Me.tbSvcTimeEnd.MaxLength = 8
        Me.tbSvcTimeEnd.Name = "tbSvcTimeEnd"
        Me.tbSvcTimeEnd.Size = New System.Drawing.Size(80, 20)
        Me.tbSvcTimeEnd.TabIndex = 6
        '
        'reqSvcTimeEnd
        '
        Me.reqSvcTimeEnd.ControlToValidate = Me.tbSvcTimeEnd
        Me.reqSvcTimeEnd.ErrorMessage = "Time End is required"
        Me.reqSvcTimeEnd.IconPadding = 0
        '
        'cmpSvcTimeEnd
        '
        Me.cmpSvcTimeEnd.ControlToValidate = Me.tbSvcTimeEnd
        Me.cmpSvcTimeEnd.ErrorMessage = "Time End must be a Time"
        Me.cmpSvcTimeEnd.IconPadding = 0
        Me.cmpSvcTimeEnd.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeEnd.Type = IxlaZo.Validation.ValidationDataType.DateTime
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(200, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "(hh:mm am/pm)"
        '
        'lblSvcDuration
        '
        Me.lblSvcDuration.Location = New System.Drawing.Point(8, 80)
        Me.lblSvcDuration.Name = "lblSvcDuration"
        Me.lblSvcDuration.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcDuration.TabIndex = 8
        Me.lblSvcDuration.Text = "Duration:"
        Me.lblSvcDuration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcDuration
        '
        Me.tbSvcDuration.InputMask = Nothing
        Me.tbSvcDuration.IsDecimalAllowed = False
        Me.tbSvcDuration.Location = New System.Drawing.Point(97, 80)
        Me.tbSvcDuration.Name = "tbSvcDuration"
        Me.tbSvcDuration.ReadOnly = True
        Me.tbSvcDuration.Size = New System.Drawing.Size(80, 20)
        Me.tbSvcDuration.TabIndex = 9
        '
        'lblContactCodeID
        '
        Me.lblContactCodeID.Location = New System.Drawing.Point(8, 104)
        Me.lblContactCodeID.Name = "lblContactCodeID"
        Me.lblContactCodeID.Size = New System.Drawing.Size(81, 23)
        Me.lblContactCodeID.TabIndex = 10
        Me.lblContactCodeID.Text = "Contact Code:"
        Me.lblContactCodeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbContactCodeID
        '
        Me.cbContactCodeID.AddBlank = True
        Me.cbContactCodeID.BlankItemText = ""
        Me.cbContactCodeID.BlankValue = Nothing
        Me.cbContactCodeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbContactCodeID.Location = New System.Drawing.Point(97, 104)
        Me.cbContactCodeID.Name = "cbContactCodeID"
        Me.cbContactCodeID.Size = New System.Drawing.Size(200, 21)
        Me.cbContactCodeID.TabIndex = 11
        '
        'chkNonBillable
        '
        Me.chkNonBillable.Location = New System.Drawing.Point(97, 128)
        Me.chkNonBillable.Name = "chkNonBillable"
        Me.chkNonBillable.Size = New System.Drawing.Size(120, 23)
        Me.chkNonBillable.TabIndex = 12
        Me.chkNonBillable.Text = "Non-Billable"
        '
        'lblSvcNote
        '
        Me.lblSvcNote.Location = New System.Drawing.Point(8, 152)
        Me.lblSvcNote.Name = "lblSvcNote"
        Me.lblSvcNote.Size = New System.Drawing.Size(81, 36)
        Me.lblSvcNote.TabIndex = 13
        Me.lblSvcNote.Text = "Svc Activity Note:"
        Me.lblSvcNote.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSvcNote
        '
        Me.tbSvcNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSvcNote.Location = New System.Drawing.Point(97, 152)
        Me.tbSvcNote.Multiline = True
        Me.tbSvcNote.Name = "tbSvcNote"
        Me.tbSvcNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbSvcNote.Size = New System.Drawing.Size(488, 200)
        Me.tbSvcNote.TabIndex = 14
        '
        'reqSvcNote
        '
        Me.reqSvcNote.ControlToValidate = Me.tbSvcNote
        Me.reqSvcNote.ErrorMessage = "Svc Activity Note is required"
        Me.reqSvcNote.IconPadding = 0
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.WordWrap)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Child Svc Coord Activity Note")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(427, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(344, 360)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 15
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(510, 360)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 17
        Me.btnApply.Text = "&Apply"
        '
        'ChildSvcCoordActivityNoteMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 392)
        Me.Controls.Add(Me.lblDateSvc)
        Me.Controls.Add(Me.ndtpDateSvc)
        Me.Controls.Add(Me.lblSvcTimeStart)
        Me.Controls.Add(Me.tbSvcTimeStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSvcTimeEnd)
        Me.Controls.Add(Me.tbSvcTimeEnd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSvcDuration)
        Me.Controls.Add(Me.tbSvcDuration)
        Me.Controls.Add(Me.lblContactCodeID)
        Me.Controls.Add(Me.cbContactCodeID)
        Me.Controls.Add(Me.chkNonBillable)
        Me.Controls.Add(Me.lblSvcNote)
        Me.Controls.Add(Me.tbSvcNote)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "ChildSvcCoordActivityNoteMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Svc Coord Activity Note"
        CType(Me.reqDateSvc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqSvcTimeStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqSvcTimeEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqSvcNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
