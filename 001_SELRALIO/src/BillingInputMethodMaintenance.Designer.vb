Partial Class BillingInputMethodMaintenance

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BillingInputMethodMaintenance))
        Me.lblId = New System.Windows.Forms.Label()
        Me.tbId = New IxlaZo.Windows.NumericTextBox()
        Me.reqId = New IxlaZo.Validation.RequiredFieldValidator()
        Me.cmpId = New IxlaZo.Validation.CompareValidator()
        Me.lblBillingInputMethodDesc = New System.Windows.Forms.Label()
        Me.tbBillingInputMethodDesc = New System.Windows.Forms.TextBox()
        Me.formValidator = New IxlaZo.Validation.FormValidator()
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        CType(Me.reqId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblId
        '
        Me.lblId.Location = New System.Drawing.Point(8, 8)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(142, 23)
        Me.lblId.TabIndex = 0
        Me.lblId.Text = "Id:"
        '
        'tbId
        '
        Me.tbId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbId.Location = New System.Drawing.Point(158, 8)
        Me.tbId.Name = "tbId"
        Me.tbId.Size = New System.Drawing.Size(88, 20)
        Me.tbId.TabIndex = 1
        Me.tbId.Text = ""
        Me.tbId.IsDecimalAllowed = False
        '
        'reqId
        '
        Me.reqId.ControlToValidate = Me.tbId
        Me.reqId.ErrorMessage = "Id is required"
        Me.reqId.IconPadding = 0
        '
        'cmpId
        '
        Me.cmpId.ControlToValidate = Me.tbId
        Me.cmpId.ErrorMessage = "Id must be an Integer"
        Me.cmpId.IconPadding = 0
        Me.cmpId.Type = IxlaZo.Validation.ValidationDataType.[Integer]
        Me.cmpId.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        '
        'lblBillingInputMethodDesc
        '
        Me.lblBillingInputMethodDesc.Location = New System.Drawing.Point(8, 32)
        Me.lblBillingInputMethodDesc.Name = "lblBillingInputMethodDesc"
        Me.lblBillingInputMethodDesc.Size = New System.Drawing.Size(142, 23)
        Me.lblBillingInputMethodDesc.TabIndex = 2
        Me.lblBillingInputMethodDesc.Text = "Billing Input Method Desc:"
        '
        'tbBillingInputMethodDesc
        '
        Me.tbBillingInputMethodDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbBillingInputMethodDesc.Location = New System.Drawing.Point(158, 32)
        Me.tbBillingInputMethodDesc.MaxLength = 50
        Me.tbBillingInputMethodDesc.Name = "tbBillingInputMethodDesc"
        Me.tbBillingInputMethodDesc.Size = New System.Drawing.Size(408, 20)
        Me.tbBillingInputMethodDesc.TabIndex = 3
        Me.tbBillingInputMethodDesc.Text = ""
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.BulletList)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Input Method")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(337, 56)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(420, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(503, 56)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "&Apply"
        '
        'BillingInputMethodMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(586, 88)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.tbId)
        Me.Controls.Add(Me.lblBillingInputMethodDesc)
        Me.Controls.Add(Me.tbBillingInputMethodDesc)
        Me.AcceptButton = Me.btnOk
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingInputMethodMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing Input Method Maintenance"
        CType(Me.reqId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents tbId As IxlaZo.Windows.NumericTextBox
    Friend WithEvents reqId As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpId As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblBillingInputMethodDesc As System.Windows.Forms.Label
    Friend WithEvents tbBillingInputMethodDesc As System.Windows.Forms.TextBox
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button

End Class
