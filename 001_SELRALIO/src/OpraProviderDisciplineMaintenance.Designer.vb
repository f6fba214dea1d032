<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpraProviderDisciplineMaintenance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDisciplineDesc As System.Windows.Forms.Label
    Friend WithEvents tbDisciplineDesc As System.Windows.Forms.TextBox
    Friend WithEvents reqDisciplineDesc As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblPositionID As System.Windows.Forms.Label
    Friend WithEvents tbPositionID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents cmpPositionID As IxlaZo.Validation.CompareValidator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OpraProviderDisciplineMaintenance))
        Me.lblDisciplineDesc = New System.Windows.Forms.Label
        Me.tbDisciplineDesc = New System.Windows.Forms.TextBox
        Me.reqDisciplineDesc = New IxlaZo.Validation.RequiredFieldValidator
        Me.lblPositionID = New System.Windows.Forms.Label
        Me.tbPositionID = New IxlaZo.Windows.NumericTextBox
        Me.cmpPositionID = New IxlaZo.Validation.CompareValidator
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.reqDisciplineDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpPositionID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDisciplineDesc
        '
        Me.lblDisciplineDesc.Location = New System.Drawing.Point(8, 8)
        Me.lblDisciplineDesc.Name = "lblDisciplineDesc"
        Me.lblDisciplineDesc.Size = New System.Drawing.Size(92, 23)
        Me.lblDisciplineDesc.TabIndex = 0
        Me.lblDisciplineDesc.Text = "Discipline Desc:"
        '
        'tbDisciplineDesc
        '
        Me.tbDisciplineDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbDisciplineDesc.Location = New System.Drawing.Point(108, 8)
        Me.tbDisciplineDesc.MaxLength = 60
        Me.tbDisciplineDesc.Name = "tbDisciplineDesc"
        Me.tbDisciplineDesc.Size = New System.Drawing.Size(488, 20)
        Me.tbDisciplineDesc.TabIndex = 1
        Me.tbDisciplineDesc.Text = ""
        '
        'reqDisciplineDesc
        '
        Me.reqDisciplineDesc.ControlToValidate = Me.tbDisciplineDesc
        Me.reqDisciplineDesc.ErrorMessage = "Discipline Desc is required"
        Me.reqDisciplineDesc.IconPadding = 0
        '
        'lblPositionID
        '
        Me.lblPositionID.Location = New System.Drawing.Point(8, 32)
        Me.lblPositionID.Name = "lblPositionID"
        Me.lblPositionID.Size = New System.Drawing.Size(92, 23)
        Me.lblPositionID.TabIndex = 2
        Me.lblPositionID.Text = "Position ID:"
        '
        'tbPositionID
        '
        Me.tbPositionID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbPositionID.Location = New System.Drawing.Point(108, 32)
        Me.tbPositionID.Name = "tbPositionID"
        Me.tbPositionID.Size = New System.Drawing.Size(88, 20)
        Me.tbPositionID.TabIndex = 3
        Me.tbPositionID.Text = ""
        Me.tbPositionID.IsDecimalAllowed = False
        '
        'cmpPositionID
        '
        Me.cmpPositionID.ControlToValidate = Me.tbPositionID
        Me.cmpPositionID.ErrorMessage = "Position ID must be an Integer"
        Me.cmpPositionID.IconPadding = 0
        Me.cmpPositionID.Type = IxlaZo.Validation.ValidationDataType.Integer
        Me.cmpPositionID.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.List)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Opra Provider Discipline")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(367, 56)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(450, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(533, 56)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "&Apply"
        '
        'OpraProviderDisciplineMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(616, 88)
        Me.Controls.Add(Me.lblDisciplineDesc)
        Me.Controls.Add(Me.tbDisciplineDesc)
        Me.Controls.Add(Me.lblPositionID)
        Me.Controls.Add(Me.tbPositionID)
        Me.AcceptButton = Me.btnOk
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OpraProviderDisciplineMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opra Provider Discipline Maintenance"
        CType(Me.reqDisciplineDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpPositionID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
