<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingDiagCode10Maintenance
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

    Friend WithEvents lblDiagCode As System.Windows.Forms.Label
    Friend WithEvents tbDiagCode As System.Windows.Forms.TextBox
    Friend WithEvents reqDiagCode As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblDiagDesc As System.Windows.Forms.Label
    Friend WithEvents tbDiagDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents lblInactive As System.Windows.Forms.Label
    Friend WithEvents cbInactive As System.Windows.Forms.CheckBox
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BillingDiagCode10Maintenance))
        Me.lblDiagCode = New System.Windows.Forms.Label()
        Me.tbDiagCode = New System.Windows.Forms.TextBox()
        Me.reqDiagCode = New IxlaZo.Validation.RequiredFieldValidator()
        Me.lblDiagDesc = New System.Windows.Forms.Label()
        Me.tbDiagDesc = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.tbNote = New System.Windows.Forms.TextBox()
        Me.lblInactive = New System.Windows.Forms.Label()
        Me.cbInactive = New System.Windows.Forms.CheckBox()
        Me.formValidator = New IxlaZo.Validation.FormValidator()
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        CType(Me.reqDiagCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDiagCode
        '
        Me.lblDiagCode.Location = New System.Drawing.Point(8, 8)
        Me.lblDiagCode.Name = "lblDiagCode"
        Me.lblDiagCode.Size = New System.Drawing.Size(68, 20)
        Me.lblDiagCode.TabIndex = 0
        Me.lblDiagCode.Text = "Diag Code:"
        Me.lblDiagCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDiagCode
        '
        Me.tbDiagCode.Location = New System.Drawing.Point(84, 8)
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
        Me.lblDiagDesc.Size = New System.Drawing.Size(68, 20)
        Me.lblDiagDesc.TabIndex = 2
        Me.lblDiagDesc.Text = "Diag Desc:"
        Me.lblDiagDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDiagDesc
        '
        Me.tbDiagDesc.AcceptsReturn = True
        Me.tbDiagDesc.Location = New System.Drawing.Point(84, 32)
        Me.tbDiagDesc.MaxLength = 300
        Me.tbDiagDesc.Multiline = True
        Me.tbDiagDesc.Name = "tbDiagDesc"
        Me.tbDiagDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbDiagDesc.Size = New System.Drawing.Size(488, 80)
        Me.tbDiagDesc.TabIndex = 3
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 116)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(68, 20)
        Me.lblNote.TabIndex = 4
        Me.lblNote.Text = "Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.AcceptsReturn = True
        Me.tbNote.Location = New System.Drawing.Point(84, 116)
        Me.tbNote.MaxLength = 300
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(488, 20)
        Me.tbNote.TabIndex = 5
        '
        'lblInactive
        '
        Me.lblInactive.Location = New System.Drawing.Point(8, 142)
        Me.lblInactive.Name = "lblInactive"
        Me.lblInactive.Size = New System.Drawing.Size(68, 20)
        Me.lblInactive.TabIndex = 6
        Me.lblInactive.Text = "Inactive:"
        Me.lblInactive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbInactive
        '
        Me.cbInactive.Location = New System.Drawing.Point(84, 142)
        Me.cbInactive.Name = "cbInactive"
        Me.cbInactive.Size = New System.Drawing.Size(100, 21)
        Me.cbInactive.TabIndex = 7
        '
        'formValidator
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.BulletList)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Diag Code10")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(414, 170)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(331, 170)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(497, 170)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "&Apply"
        '
        'BillingDiagCode10Maintenance
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(604, 216)
        Me.Controls.Add(Me.lblDiagCode)
        Me.Controls.Add(Me.tbDiagCode)
        Me.Controls.Add(Me.lblDiagDesc)
        Me.Controls.Add(Me.tbDiagDesc)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tbNote)
        Me.Controls.Add(Me.lblInactive)
        Me.Controls.Add(Me.cbInactive)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingDiagCode10Maintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing Diag Code ICD-10 Maintenance"
        CType(Me.reqDiagCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
