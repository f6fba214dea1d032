Partial Class BillingPmtIssueReasonMaintenance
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

    Friend WithEvents lblReasonDesc As System.Windows.Forms.Label
    Friend WithEvents tbReasonDesc As System.Windows.Forms.TextBox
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BillingPmtIssueReasonMaintenance))
        Me.lblReasonDesc = New System.Windows.Forms.Label
        Me.tbReasonDesc = New System.Windows.Forms.TextBox
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReasonDesc
        '
        Me.lblReasonDesc.Location = New System.Drawing.Point(8, 8)
        Me.lblReasonDesc.Name = "lblReasonDesc"
        Me.lblReasonDesc.Size = New System.Drawing.Size(82, 23)
        Me.lblReasonDesc.TabIndex = 0
        Me.lblReasonDesc.Text = "Reason Desc:"
        '
        'tbReasonDesc
        '
        Me.tbReasonDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbReasonDesc.Location = New System.Drawing.Point(98, 8)
        Me.tbReasonDesc.MaxLength = 100
        Me.tbReasonDesc.Name = "tbReasonDesc"
        Me.tbReasonDesc.Size = New System.Drawing.Size(488, 20)
        Me.tbReasonDesc.TabIndex = 1
        Me.tbReasonDesc.Text = ""
        '
        'formValidator
        '
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.BulletList)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Pmt Issue Reason")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(440, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(357, 32)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(523, 32)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'BillingPmtIssueReasonMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(606, 64)
        Me.Controls.Add(Me.lblReasonDesc)
        Me.Controls.Add(Me.tbReasonDesc)
        Me.AcceptButton = Me.btnOk
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingPmtIssueReasonMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing Pmt Issue Reason Maintenance"
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
