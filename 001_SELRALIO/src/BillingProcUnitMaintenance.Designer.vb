<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingProcUnitMaintenance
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

    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents tbUnits As IxlaZo.Windows.NumericTextBox
    Friend WithEvents cmpUnits As IxlaZo.Validation.CompareValidator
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BillingProcUnitMaintenance))
        Me.lblUnits = New System.Windows.Forms.Label
        Me.tbUnits = New IxlaZo.Windows.NumericTextBox
        Me.cmpUnits = New IxlaZo.Validation.CompareValidator
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.cmpUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(8, 8)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(49, 23)
        Me.lblUnits.TabIndex = 0
        Me.lblUnits.Text = "Units:"
        '
        'tbUnits
        '
        Me.tbUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbUnits.Location = New System.Drawing.Point(65, 8)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.Size = New System.Drawing.Size(88, 20)
        Me.tbUnits.TabIndex = 1
        Me.tbUnits.Text = ""
        Me.tbUnits.IsDecimalAllowed = False
        '
        'cmpUnits
        '
        Me.cmpUnits.ControlToValidate = Me.tbUnits
        Me.cmpUnits.ErrorMessage = "Units must be an Integer"
        Me.cmpUnits.IconPadding = 0
        Me.cmpUnits.Type = IxlaZo.Validation.ValidationDataType.Integer
        Me.cmpUnits.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.List)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Proc Unit")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(20, 32)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(103, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(186, 32)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'BillingProcUnitMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(269, 64)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.tbUnits)
        Me.AcceptButton = Me.btnOk
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingProcUnitMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing Proc Unit Maintenance"
        CType(Me.cmpUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
