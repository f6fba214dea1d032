<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingProcCodeSearch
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rbMatchAll = New System.Windows.Forms.RadioButton
        Me.rbMatchAny = New System.Windows.Forms.RadioButton
        Me.lblProcCode = New System.Windows.Forms.Label
        Me.tbProcCode = New System.Windows.Forms.TextBox
        Me.lblProcDesc = New System.Windows.Forms.Label
        Me.tbProcDesc = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.tbNote = New System.Windows.Forms.TextBox
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbMatchAll
        '
        Me.rbMatchAll.Checked = True
        Me.rbMatchAll.Location = New System.Drawing.Point(92, 12)
        Me.rbMatchAll.Name = "rbMatchAll"
        Me.rbMatchAll.Size = New System.Drawing.Size(80, 24)
        Me.rbMatchAll.TabIndex = 0
        Me.rbMatchAll.TabStop = True
        Me.rbMatchAll.Text = "Match All"
        '
        'rbMatchAny
        '
        Me.rbMatchAny.Location = New System.Drawing.Point(172, 12)
        Me.rbMatchAny.Name = "rbMatchAny"
        Me.rbMatchAny.Size = New System.Drawing.Size(88, 24)
        Me.rbMatchAny.TabIndex = 1
        Me.rbMatchAny.Text = "Match Any"
        '
        'lblProcCode
        '
        Me.lblProcCode.Location = New System.Drawing.Point(8, 56)
        Me.lblProcCode.Name = "lblProcCode"
        Me.lblProcCode.Size = New System.Drawing.Size(76, 23)
        Me.lblProcCode.TabIndex = 2
        Me.lblProcCode.Text = "CPT Code"
        Me.lblProcCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProcCode
        '
        Me.tbProcCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbProcCode.Location = New System.Drawing.Point(92, 56)
        Me.tbProcCode.MaxLength = 20
        Me.tbProcCode.Name = "tbProcCode"
        Me.tbProcCode.Size = New System.Drawing.Size(168, 20)
        Me.tbProcCode.TabIndex = 3
        '
        'lblProcDesc
        '
        Me.lblProcDesc.Location = New System.Drawing.Point(8, 80)
        Me.lblProcDesc.Name = "lblProcDesc"
        Me.lblProcDesc.Size = New System.Drawing.Size(76, 23)
        Me.lblProcDesc.TabIndex = 4
        Me.lblProcDesc.Text = "CPT Desc"
        Me.lblProcDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProcDesc
        '
        Me.tbProcDesc.AcceptsReturn = True
        Me.tbProcDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbProcDesc.Location = New System.Drawing.Point(92, 80)
        Me.tbProcDesc.MaxLength = 300
        Me.tbProcDesc.Name = "tbProcDesc"
        Me.tbProcDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbProcDesc.Size = New System.Drawing.Size(488, 20)
        Me.tbProcDesc.TabIndex = 5
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 106)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(76, 23)
        Me.lblNote.TabIndex = 6
        Me.lblNote.Text = "Note Contains "
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNote.Location = New System.Drawing.Point(92, 106)
        Me.tbNote.MaxLength = 250
        Me.tbNote.Name = "tbNote"
        Me.tbNote.Size = New System.Drawing.Size(488, 20)
        Me.tbNote.TabIndex = 7
        '
        'formValidator
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.BulletList)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Searching for Billing Proc Codes")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(421, 162)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "Search..."
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(504, 162)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'BillingProcCodeSearch
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 212)
        Me.Controls.Add(Me.rbMatchAny)
        Me.Controls.Add(Me.rbMatchAll)
        Me.Controls.Add(Me.lblProcCode)
        Me.Controls.Add(Me.tbProcCode)
        Me.Controls.Add(Me.lblProcDesc)
        Me.Controls.Add(Me.tbProcDesc)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tbNote)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSearch)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 246)
        Me.Name = "BillingProcCodeSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing CPT Code Search"
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbMatchAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbMatchAny As System.Windows.Forms.RadioButton
    Friend WithEvents lblProcCode As System.Windows.Forms.Label
    Friend WithEvents tbProcCode As System.Windows.Forms.TextBox
    Friend WithEvents lblProcDesc As System.Windows.Forms.Label
    Friend WithEvents tbProcDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
