<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillingProcCodeMaintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BillingProcCodeMaintenance))
        Me.lblProcCode = New System.Windows.Forms.Label()
        Me.tbProcCode = New System.Windows.Forms.TextBox()
        Me.reqProcCode = New IxlaZo.Validation.RequiredFieldValidator()
        Me.lblProcDesc = New System.Windows.Forms.Label()
        Me.tbProcDesc = New System.Windows.Forms.TextBox()
        Me.lblSlp = New System.Windows.Forms.Label()
        Me.cbSlp = New System.Windows.Forms.CheckBox()
        Me.lblPt = New System.Windows.Forms.Label()
        Me.cbPt = New System.Windows.Forms.CheckBox()
        Me.lblOt = New System.Windows.Forms.Label()
        Me.cbOt = New System.Windows.Forms.CheckBox()
        Me.lblSi = New System.Windows.Forms.Label()
        Me.cbSi = New System.Windows.Forms.CheckBox()
        Me.lblSw = New System.Windows.Forms.Label()
        Me.cbSw = New System.Windows.Forms.CheckBox()
        Me.lblFt = New System.Windows.Forms.Label()
        Me.cbFt = New System.Windows.Forms.CheckBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.tbNote = New System.Windows.Forms.TextBox()
        Me.formValidator = New IxlaZo.Validation.FormValidator()
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        CType(Me.reqProcCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProcCode
        '
        Me.lblProcCode.Location = New System.Drawing.Point(8, 8)
        Me.lblProcCode.Name = "lblProcCode"
        Me.lblProcCode.Size = New System.Drawing.Size(67, 23)
        Me.lblProcCode.TabIndex = 0
        Me.lblProcCode.Text = "CPT Code:"
        Me.lblProcCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProcCode
        '
        Me.tbProcCode.Location = New System.Drawing.Point(83, 8)
        Me.tbProcCode.MaxLength = 20
        Me.tbProcCode.Name = "tbProcCode"
        Me.tbProcCode.Size = New System.Drawing.Size(168, 20)
        Me.tbProcCode.TabIndex = 1
        '
        'reqProcCode
        '
        Me.reqProcCode.ControlToValidate = Me.tbProcCode
        Me.reqProcCode.ErrorMessage = "CPT Code is required"
        Me.reqProcCode.Icon = CType(resources.GetObject("reqProcCode.Icon"), System.Drawing.Icon)
        Me.reqProcCode.IconPadding = 0
        '
        'lblProcDesc
        '
        Me.lblProcDesc.Location = New System.Drawing.Point(8, 32)
        Me.lblProcDesc.Name = "lblProcDesc"
        Me.lblProcDesc.Size = New System.Drawing.Size(67, 23)
        Me.lblProcDesc.TabIndex = 2
        Me.lblProcDesc.Text = "CPT Desc:"
        Me.lblProcDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbProcDesc
        '
        Me.tbProcDesc.AcceptsReturn = True
        Me.tbProcDesc.Location = New System.Drawing.Point(83, 32)
        Me.tbProcDesc.MaxLength = 300
        Me.tbProcDesc.Multiline = True
        Me.tbProcDesc.Name = "tbProcDesc"
        Me.tbProcDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbProcDesc.Size = New System.Drawing.Size(545, 60)
        Me.tbProcDesc.TabIndex = 3
        '
        'lblSlp
        '
        Me.lblSlp.Location = New System.Drawing.Point(8, 98)
        Me.lblSlp.Name = "lblSlp"
        Me.lblSlp.Size = New System.Drawing.Size(67, 23)
        Me.lblSlp.TabIndex = 4
        Me.lblSlp.Text = "SLP:"
        Me.lblSlp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSlp
        '
        Me.cbSlp.Location = New System.Drawing.Point(83, 98)
        Me.cbSlp.Name = "cbSlp"
        Me.cbSlp.Size = New System.Drawing.Size(16, 24)
        Me.cbSlp.TabIndex = 5
        '
        'lblPt
        '
        Me.lblPt.Location = New System.Drawing.Point(8, 122)
        Me.lblPt.Name = "lblPt"
        Me.lblPt.Size = New System.Drawing.Size(67, 23)
        Me.lblPt.TabIndex = 6
        Me.lblPt.Text = "PT:"
        Me.lblPt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPt
        '
        Me.cbPt.Location = New System.Drawing.Point(83, 122)
        Me.cbPt.Name = "cbPt"
        Me.cbPt.Size = New System.Drawing.Size(16, 24)
        Me.cbPt.TabIndex = 7
        '
        'lblOt
        '
        Me.lblOt.Location = New System.Drawing.Point(8, 146)
        Me.lblOt.Name = "lblOt"
        Me.lblOt.Size = New System.Drawing.Size(67, 23)
        Me.lblOt.TabIndex = 8
        Me.lblOt.Text = "OT:"
        Me.lblOt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbOt
        '
        Me.cbOt.Location = New System.Drawing.Point(83, 146)
        Me.cbOt.Name = "cbOt"
        Me.cbOt.Size = New System.Drawing.Size(16, 24)
        Me.cbOt.TabIndex = 9
        '
        'lblSi
        '
        Me.lblSi.Location = New System.Drawing.Point(8, 170)
        Me.lblSi.Name = "lblSi"
        Me.lblSi.Size = New System.Drawing.Size(67, 23)
        Me.lblSi.TabIndex = 10
        Me.lblSi.Text = "SI:"
        Me.lblSi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSi
        '
        Me.cbSi.Location = New System.Drawing.Point(83, 170)
        Me.cbSi.Name = "cbSi"
        Me.cbSi.Size = New System.Drawing.Size(16, 24)
        Me.cbSi.TabIndex = 11
        '
        'lblSw
        '
        Me.lblSw.Location = New System.Drawing.Point(8, 194)
        Me.lblSw.Name = "lblSw"
        Me.lblSw.Size = New System.Drawing.Size(67, 23)
        Me.lblSw.TabIndex = 12
        Me.lblSw.Text = "SW:"
        Me.lblSw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSw
        '
        Me.cbSw.Location = New System.Drawing.Point(83, 194)
        Me.cbSw.Name = "cbSw"
        Me.cbSw.Size = New System.Drawing.Size(16, 24)
        Me.cbSw.TabIndex = 13
        '
        'lblFt
        '
        Me.lblFt.Location = New System.Drawing.Point(8, 218)
        Me.lblFt.Name = "lblFt"
        Me.lblFt.Size = New System.Drawing.Size(67, 23)
        Me.lblFt.TabIndex = 14
        Me.lblFt.Text = "FT:"
        Me.lblFt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbFt
        '
        Me.cbFt.Location = New System.Drawing.Point(83, 218)
        Me.cbFt.Name = "cbFt"
        Me.cbFt.Size = New System.Drawing.Size(16, 24)
        Me.cbFt.TabIndex = 15
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 242)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(67, 23)
        Me.lblNote.TabIndex = 16
        Me.lblNote.Text = "Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.Location = New System.Drawing.Point(83, 242)
        Me.tbNote.MaxLength = 250
        Me.tbNote.Multiline = True
        Me.tbNote.Name = "tbNote"
        Me.tbNote.Size = New System.Drawing.Size(545, 60)
        Me.tbNote.TabIndex = 17
        '
        'formValidator
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.MessageBox)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Saving Billing Proc Code")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(470, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(387, 320)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 18
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(553, 320)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 20
        Me.btnApply.Text = "&Apply"
        '
        'BillingProcCodeMaintenance
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(663, 355)
        Me.Controls.Add(Me.lblProcCode)
        Me.Controls.Add(Me.tbProcCode)
        Me.Controls.Add(Me.lblProcDesc)
        Me.Controls.Add(Me.tbProcDesc)
        Me.Controls.Add(Me.lblSlp)
        Me.Controls.Add(Me.cbSlp)
        Me.Controls.Add(Me.lblPt)
        Me.Controls.Add(Me.cbPt)
        Me.Controls.Add(Me.lblOt)
        Me.Controls.Add(Me.cbOt)
        Me.Controls.Add(Me.lblSi)
        Me.Controls.Add(Me.cbSi)
        Me.Controls.Add(Me.lblSw)
        Me.Controls.Add(Me.cbSw)
        Me.Controls.Add(Me.lblFt)
        Me.Controls.Add(Me.cbFt)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tbNote)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BillingProcCodeMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing CPT Code Maintenance"
        CType(Me.reqProcCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProcCode As System.Windows.Forms.Label
    Friend WithEvents tbProcCode As System.Windows.Forms.TextBox
    Friend WithEvents reqProcCode As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents lblProcDesc As System.Windows.Forms.Label
    Friend WithEvents tbProcDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblSlp As System.Windows.Forms.Label
    Friend WithEvents cbSlp As System.Windows.Forms.CheckBox
    Friend WithEvents lblPt As System.Windows.Forms.Label
    Friend WithEvents cbPt As System.Windows.Forms.CheckBox
    Friend WithEvents lblOt As System.Windows.Forms.Label
    Friend WithEvents cbOt As System.Windows.Forms.CheckBox
    Friend WithEvents lblSi As System.Windows.Forms.Label
    Friend WithEvents cbSi As System.Windows.Forms.CheckBox
    Friend WithEvents lblSw As System.Windows.Forms.Label
    Friend WithEvents cbSw As System.Windows.Forms.CheckBox
    Friend WithEvents lblFt As System.Windows.Forms.Label
    Friend WithEvents cbFt As System.Windows.Forms.CheckBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
