<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingDiagCodeMaintenance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDiagCode As System.Windows.Forms.Label
    Friend WithEvents tbDiagCode As System.Windows.Forms.TextBox
    Friend WithEvents reqDiagCode As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblDiagDesc As System.Windows.Forms.Label
    Friend WithEvents tbDiagDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblDiagCode10ID As System.Windows.Forms.Label
    Friend WithEvents cbDiagCode10ID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents reqDiagCode10ID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents lblInactive As System.Windows.Forms.Label
    Friend WithEvents cbInactive As System.Windows.Forms.CheckBox
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BillingDiagCodeMaintenance))
        Me.lblDiagCode = New System.Windows.Forms.Label
        Me.tbDiagCode = New System.Windows.Forms.TextBox
        Me.reqDiagCode = New IxlaZo.Validation.RequiredFieldValidator
        Me.lblDiagDesc = New System.Windows.Forms.Label
        Me.tbDiagDesc = New System.Windows.Forms.TextBox
        Me.lblDiagCode10ID = New System.Windows.Forms.Label
        Me.cbDiagCode10ID = New IxlaZo.Windows.ComboBoxWithBlank
        Me.reqDiagCode10ID = New IxlaZo.Validation.RequiredFieldValidator
        Me.lblNote = New System.Windows.Forms.Label
        Me.tbNote = New System.Windows.Forms.TextBox
        Me.lblInactive = New System.Windows.Forms.Label
        Me.cbInactive = New System.Windows.Forms.CheckBox
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.reqDiagCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqDiagCode10ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDiagCode
        '
        Me.lblDiagCode.Location = New System.Drawing.Point(8, 8)
        Me.lblDiagCode.Name = "lblDiagCode"
        Me.lblDiagCode.Size = New System.Drawing.Size(111, 20)
        Me.lblDiagCode.TabIndex = 0
        Me.lblDiagCode.Text = "Diag Code ICD-9:"
        Me.lblDiagCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDiagCode
        '
        Me.tbDiagCode.Location = New System.Drawing.Point(125, 8)
        Me.tbDiagCode.MaxLength = 20
        Me.tbDiagCode.Name = "tbDiagCode"
        Me.tbDiagCode.Size = New System.Drawing.Size(168, 20)
        Me.tbDiagCode.TabIndex = 1
        '
        'reqDiagCode
        '
        Me.reqDiagCode.ControlToValidate = Me.tbDiagCode
        Me.reqDiagCode.ErrorMessage = "Diag Code is required"
        Me.reqDiagCode.Icon = CType(resources.GetObject("reqDiagCode.Icon"), System.Drawing.Icon)
        Me.reqDiagCode.IconPadding = 0
        '
        'lblDiagDesc
        '
        Me.lblDiagDesc.Location = New System.Drawing.Point(8, 32)
        Me.lblDiagDesc.Name = "lblDiagDesc"
        Me.lblDiagDesc.Size = New System.Drawing.Size(111, 20)
        Me.lblDiagDesc.TabIndex = 2
        Me.lblDiagDesc.Text = "Diag Desc:"
        Me.lblDiagDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDiagDesc
        '
        Me.tbDiagDesc.AcceptsReturn = True
        Me.tbDiagDesc.Location = New System.Drawing.Point(125, 32)
        Me.tbDiagDesc.MaxLength = 300
        Me.tbDiagDesc.Multiline = True
        Me.tbDiagDesc.Name = "tbDiagDesc"
        Me.tbDiagDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbDiagDesc.Size = New System.Drawing.Size(488, 80)
        Me.tbDiagDesc.TabIndex = 3
        '
        'lblDiagCode10ID
        '
        Me.lblDiagCode10ID.Location = New System.Drawing.Point(8, 128)
        Me.lblDiagCode10ID.Name = "lblDiagCode10ID"
        Me.lblDiagCode10ID.Size = New System.Drawing.Size(111, 20)
        Me.lblDiagCode10ID.TabIndex = 4
        Me.lblDiagCode10ID.Text = "Matching  ICD-10:"
        Me.lblDiagCode10ID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDiagCode10ID
        '
        Me.cbDiagCode10ID.AddBlank = True
        Me.cbDiagCode10ID.BlankItemText = ""
        Me.cbDiagCode10ID.BlankValue = Nothing
        Me.cbDiagCode10ID.Data = Nothing
        Me.cbDiagCode10ID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDiagCode10ID.Location = New System.Drawing.Point(125, 128)
        Me.cbDiagCode10ID.Name = "cbDiagCode10ID"
        Me.cbDiagCode10ID.Size = New System.Drawing.Size(488, 21)
        Me.cbDiagCode10ID.TabIndex = 5
        '
        'reqDiagCode10ID
        '
        Me.reqDiagCode10ID.ControlToValidate = Me.cbDiagCode10ID
        Me.reqDiagCode10ID.ErrorMessage = "Match ICD-10 is required"
        Me.reqDiagCode10ID.Icon = CType(resources.GetObject("reqDiagCode10ID.Icon"), System.Drawing.Icon)
        Me.reqDiagCode10ID.IconPadding = 0
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 164)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(111, 20)
        Me.lblNote.TabIndex = 6
        Me.lblNote.Text = "Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.AcceptsReturn = True
        Me.tbNote.Location = New System.Drawing.Point(125, 164)
        Me.tbNote.MaxLength = 300
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(488, 20)
        Me.tbNote.TabIndex = 7
        '
        'lblInactive
        '
        Me.lblInactive.Location = New System.Drawing.Point(8, 199)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(111, 20)
        Me.lblInactive.TabIndex = 8
        Me.lblInactive.Text = "Inactive:"
        Me.lblInactive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbInactive
        '
        Me.cbInactive.Location = New System.Drawing.Point(125, 199)
        Me.cbInactive.Name = "cbInactive"
        Me.cbInactive.Size = New System.Drawing.Size(100, 21)
        Me.cbInactive.TabIndex = 9
        '
        'formValidator
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.ListUsingErrorMessage)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Diag Code")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(455, 229)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(372, 229)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 10
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(538, 229)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 12
        Me.btnApply.Text = "&Apply"
        '
        'BillingDiagCodeMaintenance
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(645, 280)
        Me.Controls.Add(Me.lblDiagCode)
        Me.Controls.Add(Me.tbDiagCode)
        Me.Controls.Add(Me.lblDiagDesc)
        Me.Controls.Add(Me.tbDiagDesc)
        Me.Controls.Add(Me.lblDiagCode10ID)
        Me.Controls.Add(Me.cbDiagCode10ID)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tbNote)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.cbInactive)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingDiagCodeMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing Diag Code Maintenance"
        CType(Me.reqDiagCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqDiagCode10ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
