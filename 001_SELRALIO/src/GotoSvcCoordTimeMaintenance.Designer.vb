<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GotoSvcCoordTimeMaintenance
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ndtpSvcTimeEnd As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents ndtpSvcTimeStart As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ndtpDateCreated As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculateDuration As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Overloads the Dispose method to free up resources
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblActivityID As System.Windows.Forms.Label
    Friend WithEvents tbActivityID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents reqActivityID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblBillNum As System.Windows.Forms.Label
    Friend WithEvents tbBillNum As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblNoteID As System.Windows.Forms.Label
    Friend WithEvents tbNoteID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents lblDateSvc As System.Windows.Forms.Label
    Friend WithEvents ndtpDateSvc As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents cmpDateSvc As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblSvcTimeStart As System.Windows.Forms.Label
    Friend WithEvents cmpSvcTimeStart As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblSvcTimeEnd As System.Windows.Forms.Label
    Friend WithEvents cmpSvcTimeEnd As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblSvcDuration As System.Windows.Forms.Label
    Friend WithEvents tbSvcDuration As IxlaZo.Windows.NumericTextBox
    Friend WithEvents cmpSvcDuration As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblInternalNote As System.Windows.Forms.Label
    Friend WithEvents tbInternalNote As System.Windows.Forms.TextBox
    Friend WithEvents lblDateCreated As System.Windows.Forms.Label
    Friend WithEvents cmpDateCreated As IxlaZo.Validation.CompareValidator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GotoSvcCoordTimeMaintenance))
        Me.lblActivityID = New System.Windows.Forms.Label
        Me.tbActivityID = New IxlaZo.Windows.NumericTextBox
        Me.reqActivityID = New IxlaZo.Validation.RequiredFieldValidator
        Me.lblBillNum = New System.Windows.Forms.Label
        Me.tbBillNum = New IxlaZo.Windows.NumericTextBox
        Me.lblNoteID = New System.Windows.Forms.Label
        Me.tbNoteID = New IxlaZo.Windows.NumericTextBox
        Me.lblDateSvc = New System.Windows.Forms.Label
        Me.ndtpDateSvc = New IxlaZo.Windows.NullableDateTimePicker
        Me.cmpDateSvc = New IxlaZo.Validation.CompareValidator
        Me.lblSvcTimeStart = New System.Windows.Forms.Label
        Me.cmpSvcTimeStart = New IxlaZo.Validation.CompareValidator
        Me.lblSvcTimeEnd = New System.Windows.Forms.Label
        Me.cmpSvcTimeEnd = New IxlaZo.Validation.CompareValidator
        Me.lblSvcDuration = New System.Windows.Forms.Label
        Me.tbSvcDuration = New IxlaZo.Windows.NumericTextBox
        Me.cmpSvcDuration = New IxlaZo.Validation.CompareValidator
        Me.lblInternalNote = New System.Windows.Forms.Label
        Me.tbInternalNote = New System.Windows.Forms.TextBox
        Me.lblDateCreated = New System.Windows.Forms.Label
        Me.cmpDateCreated = New IxlaZo.Validation.CompareValidator
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ndtpSvcTimeEnd = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.ndtpSvcTimeStart = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.ndtpDateCreated = New System.Windows.Forms.TextBox
        Me.btnCalculateDuration = New System.Windows.Forms.Button
        CType(Me.reqActivityID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDateCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblActivityID
        '
        Me.lblActivityID.Location = New System.Drawing.Point(8, 8)
        Me.lblActivityID.Name = "lblActivityID"
        Me.lblActivityID.Size = New System.Drawing.Size(81, 23)
        Me.lblActivityID.TabIndex = 0
        Me.lblActivityID.Text = "Activity ID:"
        Me.lblActivityID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbActivityID
        '
        Me.tbActivityID.InputMask = Nothing
        Me.tbActivityID.IsDecimalAllowed = False
        Me.tbActivityID.Location = New System.Drawing.Point(97, 8)
        Me.tbActivityID.Name = "tbActivityID"
        Me.tbActivityID.ReadOnly = True
        Me.tbActivityID.Size = New System.Drawing.Size(88, 20)
        Me.tbActivityID.TabIndex = 1
        '
        'reqActivityID
        '
        Me.reqActivityID.ControlToValidate = Me.tbActivityID
        Me.reqActivityID.ErrorMessage = "Activity ID is required"
        Me.reqActivityID.Icon = CType(resources.GetObject("reqActivityID.Icon"), System.Drawing.Icon)
        Me.reqActivityID.IconPadding = 0
        '
        'lblBillNum
        '
        Me.lblBillNum.Location = New System.Drawing.Point(8, 32)
        Me.lblBillNum.Name = "lblBillNum"
        Me.lblBillNum.Size = New System.Drawing.Size(81, 23)
        Me.lblBillNum.TabIndex = 2
        Me.lblBillNum.Text = "Bill Num:"
        Me.lblBillNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBillNum
        '
        Me.tbBillNum.InputMask = Nothing
        Me.tbBillNum.IsDecimalAllowed = False
        Me.tbBillNum.Location = New System.Drawing.Point(97, 32)
        Me.tbBillNum.Name = "tbBillNum"
        Me.tbBillNum.ReadOnly = True
        Me.tbBillNum.Size = New System.Drawing.Size(88, 20)
        Me.tbBillNum.TabIndex = 3
        '
        'lblNoteID
        '
        Me.lblNoteID.Location = New System.Drawing.Point(8, 56)
        Me.lblNoteID.Name = "lblNoteID"
        Me.lblNoteID.Size = New System.Drawing.Size(81, 23)
        Me.lblNoteID.TabIndex = 4
        Me.lblNoteID.Text = "Note ID:"
        Me.lblNoteID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNoteID
        '
        Me.tbNoteID.InputMask = Nothing
        Me.tbNoteID.IsDecimalAllowed = False
        Me.tbNoteID.Location = New System.Drawing.Point(97, 56)
        Me.tbNoteID.Name = "tbNoteID"
        Me.tbNoteID.ReadOnly = True
        Me.tbNoteID.Size = New System.Drawing.Size(88, 20)
        Me.tbNoteID.TabIndex = 5
        '
        'lblDateSvc
        '
        Me.lblDateSvc.Location = New System.Drawing.Point(8, 80)
        Me.lblDateSvc.Name = "lblDateSvc"
        Me.lblDateSvc.Size = New System.Drawing.Size(81, 23)
        Me.lblDateSvc.TabIndex = 6
        Me.lblDateSvc.Text = "Date Svc:"
        Me.lblDateSvc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDateSvc
        '
        Me.ndtpDateSvc.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateSvc.Location = New System.Drawing.Point(97, 80)
        Me.ndtpDateSvc.Name = "ndtpDateSvc"
        Me.ndtpDateSvc.Size = New System.Drawing.Size(101, 20)
        Me.ndtpDateSvc.TabIndex = 7
        '
        'cmpDateSvc
        '
        Me.cmpDateSvc.ControlToValidate = Me.ndtpDateSvc
        Me.cmpDateSvc.ErrorMessage = "Date Svc must be a Date"
        Me.cmpDateSvc.Icon = CType(resources.GetObject("cmpDateSvc.Icon"), System.Drawing.Icon)
        Me.cmpDateSvc.IconPadding = 0
        Me.cmpDateSvc.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpDateSvc.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'lblSvcTimeStart
        '
        Me.lblSvcTimeStart.Location = New System.Drawing.Point(8, 104)
        Me.lblSvcTimeStart.Name = "lblSvcTimeStart"
        Me.lblSvcTimeStart.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcTimeStart.TabIndex = 8
        Me.lblSvcTimeStart.Text = "Time Start:"
        Me.lblSvcTimeStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmpSvcTimeStart
        '
        Me.cmpSvcTimeStart.ErrorMessage = "Time Start must be a Date"
        Me.cmpSvcTimeStart.Icon = CType(resources.GetObject("cmpSvcTimeStart.Icon"), System.Drawing.Icon)
        Me.cmpSvcTimeStart.IconPadding = 0
        Me.cmpSvcTimeStart.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeStart.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'lblSvcTimeEnd
        '
        Me.lblSvcTimeEnd.Location = New System.Drawing.Point(8, 128)
        Me.lblSvcTimeEnd.Name = "lblSvcTimeEnd"
        Me.lblSvcTimeEnd.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcTimeEnd.TabIndex = 10
        Me.lblSvcTimeEnd.Text = "Time End:"
        Me.lblSvcTimeEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmpSvcTimeEnd
        '
        Me.cmpSvcTimeEnd.ErrorMessage = "Time End must be a Date"
        Me.cmpSvcTimeEnd.Icon = CType(resources.GetObject("cmpSvcTimeEnd.Icon"), System.Drawing.Icon)
        Me.cmpSvcTimeEnd.IconPadding = 0
        Me.cmpSvcTimeEnd.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeEnd.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'lblSvcDuration
        '
        Me.lblSvcDuration.Location = New System.Drawing.Point(8, 182)
        Me.lblSvcDuration.Name = "lblSvcDuration"
        Me.lblSvcDuration.Size = New System.Drawing.Size(81, 23)
        Me.lblSvcDuration.TabIndex = 12
        Me.lblSvcDuration.Text = "Duration:"
        Me.lblSvcDuration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcDuration
        '
        Me.tbSvcDuration.InputMask = Nothing
        Me.tbSvcDuration.IsDecimalAllowed = False
        Me.tbSvcDuration.Location = New System.Drawing.Point(97, 182)
        Me.tbSvcDuration.Name = "tbSvcDuration"
        Me.tbSvcDuration.ReadOnly = True
        Me.tbSvcDuration.Size = New System.Drawing.Size(88, 20)
        Me.tbSvcDuration.TabIndex = 13
        '
        'cmpSvcDuration
        '
        Me.cmpSvcDuration.ControlToValidate = Me.tbSvcDuration
        Me.cmpSvcDuration.ErrorMessage = "Duration must be an Integer"
        Me.cmpSvcDuration.Icon = CType(resources.GetObject("cmpSvcDuration.Icon"), System.Drawing.Icon)
        Me.cmpSvcDuration.IconPadding = 0
        Me.cmpSvcDuration.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcDuration.Type = IxlaZo.Validation.ValidationDataType.Integer
        '
        'lblInternalNote
        '
        Me.lblInternalNote.Location = New System.Drawing.Point(8, 206)
        Me.lblInternalNote.Name = "lblInternalNote"
        Me.lblInternalNote.Size = New System.Drawing.Size(81, 23)
        Me.lblInternalNote.TabIndex = 14
        Me.lblInternalNote.Text = "Internal Note:"
        Me.lblInternalNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbInternalNote
        '
        Me.tbInternalNote.Location = New System.Drawing.Point(97, 206)
        Me.tbInternalNote.MaxLength = 150
        Me.tbInternalNote.Name = "tbInternalNote"
        Me.tbInternalNote.Size = New System.Drawing.Size(488, 20)
        Me.tbInternalNote.TabIndex = 15
        '
        'lblDateCreated
        '
        Me.lblDateCreated.Location = New System.Drawing.Point(8, 230)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(81, 23)
        Me.lblDateCreated.TabIndex = 16
        Me.lblDateCreated.Text = "Date Created:"
        Me.lblDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmpDateCreated
        '
        Me.cmpDateCreated.ErrorMessage = "Date Created must be a Date"
        Me.cmpDateCreated.Icon = CType(resources.GetObject("cmpDateCreated.Icon"), System.Drawing.Icon)
        Me.cmpDateCreated.IconPadding = 0
        Me.cmpDateCreated.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpDateCreated.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.WordWrap)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Goto Svc Coord Time")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(427, 251)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(344, 251)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 18
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(510, 251)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 20
        Me.btnApply.Text = "&Apply"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(183, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "(hh:mm am/pm)"
        '
        'ndtpSvcTimeEnd
        '
        Me.ndtpSvcTimeEnd.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.ndtpSvcTimeEnd.InputMask = "{LOC}hh:mm tt"
        Me.ndtpSvcTimeEnd.Location = New System.Drawing.Point(97, 128)
        Me.ndtpSvcTimeEnd.Name = "ndtpSvcTimeEnd"
        Me.ndtpSvcTimeEnd.Size = New System.Drawing.Size(80, 20)
        Me.ndtpSvcTimeEnd.TabIndex = 94
        Me.ndtpSvcTimeEnd.Text = ": "
        '
        'ndtpSvcTimeStart
        '
        Me.ndtpSvcTimeStart.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.ndtpSvcTimeStart.InputMask = "{LOC}hh:mm tt"
        Me.ndtpSvcTimeStart.Location = New System.Drawing.Point(97, 104)
        Me.ndtpSvcTimeStart.Name = "ndtpSvcTimeStart"
        Me.ndtpSvcTimeStart.Size = New System.Drawing.Size(80, 20)
        Me.ndtpSvcTimeStart.TabIndex = 93
        Me.ndtpSvcTimeStart.Text = ": "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(183, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "(hh:mm am/pm)"
        '
        'ndtpDateCreated
        '
        Me.ndtpDateCreated.Location = New System.Drawing.Point(97, 230)
        Me.ndtpDateCreated.MaxLength = 150
        Me.ndtpDateCreated.Name = "ndtpDateCreated"
        Me.ndtpDateCreated.ReadOnly = True
        Me.ndtpDateCreated.Size = New System.Drawing.Size(200, 20)
        Me.ndtpDateCreated.TabIndex = 97
        '
        'btnCalculateDuration
        '
        Me.btnCalculateDuration.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculateDuration.Location = New System.Drawing.Point(97, 153)
        Me.btnCalculateDuration.Name = "btnCalculateDuration"
        Me.btnCalculateDuration.Size = New System.Drawing.Size(110, 23)
        Me.btnCalculateDuration.TabIndex = 98
        Me.btnCalculateDuration.Text = "Calculate Duration"
        '
        'GotoSvcCoordTimeMaintenance
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(617, 287)
        Me.Controls.Add(Me.btnCalculateDuration)
        Me.Controls.Add(Me.ndtpDateCreated)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ndtpSvcTimeEnd)
        Me.Controls.Add(Me.ndtpSvcTimeStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblActivityID)
        Me.Controls.Add(Me.tbActivityID)
        Me.Controls.Add(Me.lblBillNum)
        Me.Controls.Add(Me.tbBillNum)
        Me.Controls.Add(Me.lblNoteID)
        Me.Controls.Add(Me.tbNoteID)
        Me.Controls.Add(Me.lblDateSvc)
        Me.Controls.Add(Me.ndtpDateSvc)
        Me.Controls.Add(Me.lblSvcTimeStart)
        Me.Controls.Add(Me.lblSvcTimeEnd)
        Me.Controls.Add(Me.lblSvcDuration)
        Me.Controls.Add(Me.tbSvcDuration)
        Me.Controls.Add(Me.lblInternalNote)
        Me.Controls.Add(Me.tbInternalNote)
        Me.Controls.Add(Me.lblDateCreated)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GotoSvcCoordTimeMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goto Svc Coord Time Maintenance"
        CType(Me.reqActivityID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDateCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
