<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSvcCoordActivityNoteMove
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

    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentService As System.Windows.Forms.Label
    Friend WithEvents lblServiceID As System.Windows.Forms.Label
    Friend WithEvents cbServiceID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents reqServiceID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNote = New System.Windows.Forms.Label
        Me.tbNote = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCurrentService = New System.Windows.Forms.Label
        Me.lblServiceID = New System.Windows.Forms.Label
        Me.cbServiceID = New IxlaZo.Windows.ComboBoxWithBlank
        Me.reqServiceID = New IxlaZo.Validation.RequiredFieldValidator
        Me.formValidator = New IxlaZo.Validation.FormValidator
        Me.validationSummary = New IxlaZo.Validation.ValidationSummary
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.reqServiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 8)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(100, 23)
        Me.lblNote.TabIndex = 0
        Me.lblNote.Text = "Activity Note:"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbNote
        '
        Me.tbNote.Location = New System.Drawing.Point(116, 8)
        Me.tbNote.Multiline = True
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ReadOnly = True
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(460, 100)
        Me.tbNote.TabIndex = 1
        Me.tbNote.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Current Service:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentService
        '
        Me.lblCurrentService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentService.Location = New System.Drawing.Point(116, 116)
        Me.lblCurrentService.Name = "lblCurrentService"
        Me.lblCurrentService.Size = New System.Drawing.Size(460, 23)
        Me.lblCurrentService.TabIndex = 3
        Me.lblCurrentService.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceID
        '
        Me.lblServiceID.Location = New System.Drawing.Point(8, 144)
        Me.lblServiceID.Name = "lblServiceID"
        Me.lblServiceID.Size = New System.Drawing.Size(100, 23)
        Me.lblServiceID.TabIndex = 4
        Me.lblServiceID.Text = "Move to Service:"
        Me.lblServiceID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbServiceID
        '
        Me.cbServiceID.AddBlank = True
        Me.cbServiceID.BlankItemText = ""
        Me.cbServiceID.BlankValue = Nothing
        Me.cbServiceID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbServiceID.Location = New System.Drawing.Point(116, 144)
        Me.cbServiceID.Name = "cbServiceID"
        Me.cbServiceID.Size = New System.Drawing.Size(460, 21)
        Me.cbServiceID.TabIndex = 5
        '
        'reqServiceID
        '
        Me.reqServiceID.ControlToValidate = Me.cbServiceID
        Me.reqServiceID.ErrorMessage = "Service is required"
        Me.reqServiceID.IconPadding = 0
        '
        'validationSummary
        '
        Me.validationSummary.SetDisplayMode(Me.formValidator, IxlaZo.Validation.ValidationSummaryDisplayMode.WordWrap)
        Me.validationSummary.SetErrorCaption(Me.formValidator, "Error Moving Child Svc Coord Activity Note")
        Me.validationSummary.SetErrorMessage(Me.formValidator, "Please correct the following:")
        Me.formValidator.HostingForm = Me
        Me.validationSummary.SetShowSummary(Me.formValidator, True)
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(420, 176)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(501, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'ChildSvcCoordActivityNoteMove
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(588, 208)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.tbNote)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCurrentService)
        Me.Controls.Add(Me.lblServiceID)
        Me.Controls.Add(Me.cbServiceID)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildSvcCoordActivityNoteMove"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Move Activity Note to Different IFSP"
        CType(Me.reqServiceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.formValidator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
