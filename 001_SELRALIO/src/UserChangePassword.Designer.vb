<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserChangePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserChangePassword))
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lbl_CP = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_NP = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.lblClinicianID = New System.Windows.Forms.Label
        Me.reqCurrentPassword = New IxlaZo.Validation.RequiredFieldValidator
        Me.reqNewPassword = New IxlaZo.Validation.RequiredFieldValidator
        Me.reqConfirmPassword = New IxlaZo.Validation.RequiredFieldValidator
        CType(Me.reqCurrentPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqNewPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqConfirmPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Location = New System.Drawing.Point(134, 162)
        Me.txtConfirmPassword.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtConfirmPassword.MaxLength = 20
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtConfirmPassword.TabIndex = 2
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(134, 75)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtUserName.MaxLength = 50
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.ReadOnly = True
        Me.txtUserName.Size = New System.Drawing.Size(150, 20)
        Me.txtUserName.TabIndex = 11
        Me.txtUserName.TabStop = False
        '
        'lbl_CP
        '
        Me.lbl_CP.AutoSize = True
        Me.lbl_CP.Location = New System.Drawing.Point(8, 166)
        Me.lbl_CP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_CP.Name = "lbl_CP"
        Me.lbl_CP.Size = New System.Drawing.Size(119, 13)
        Me.lbl_CP.TabIndex = 18
        Me.lbl_CP.Text = "Confirm New Password:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 108)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Current Password:"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(134, 133)
        Me.txtNewPassword.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtNewPassword.MaxLength = 20
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtNewPassword.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(64, 79)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "User Name:"
        '
        'lbl_NP
        '
        Me.lbl_NP.AutoSize = True
        Me.lbl_NP.Location = New System.Drawing.Point(46, 137)
        Me.lbl_NP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_NP.Name = "lbl_NP"
        Me.lbl_NP.Size = New System.Drawing.Size(81, 13)
        Me.lbl_NP.TabIndex = 17
        Me.lbl_NP.Text = "New Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(134, 104)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtPassword.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(286, 207)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(134, 207)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 3
        Me.btnSubmit.Text = "Submit"
        '
        'btnClear
        '
        Me.btnClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClear.Location = New System.Drawing.Point(210, 207)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "Clear"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(134, 27)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 18)
        Me.lblName.TabIndex = 115
        Me.lblName.Text = "Name"
        '
        'lblClinicianID
        '
        Me.lblClinicianID.AutoSize = True
        Me.lblClinicianID.Location = New System.Drawing.Point(294, 78)
        Me.lblClinicianID.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblClinicianID.Name = "lblClinicianID"
        Me.lblClinicianID.Size = New System.Drawing.Size(18, 13)
        Me.lblClinicianID.TabIndex = 116
        Me.lblClinicianID.Text = "ID"
        Me.lblClinicianID.Visible = False
        '
        'reqCurrentPassword
        '
        Me.reqCurrentPassword.ControlToValidate = Me.txtPassword
        Me.reqCurrentPassword.ErrorMessage = "Current password is required"
        Me.reqCurrentPassword.Icon = CType(resources.GetObject("reqCurrentPassword.Icon"), System.Drawing.Icon)
        Me.reqCurrentPassword.IconPadding = 0
        '
        'reqNewPassword
        '
        Me.reqNewPassword.ControlToValidate = Me.txtNewPassword
        Me.reqNewPassword.ErrorMessage = "Password is required"
        Me.reqNewPassword.Icon = CType(resources.GetObject("reqNewPassword.Icon"), System.Drawing.Icon)
        Me.reqNewPassword.IconPadding = 0
        '
        'reqConfirmPassword
        '
        Me.reqConfirmPassword.ControlToValidate = Me.txtConfirmPassword
        Me.reqConfirmPassword.ErrorMessage = "Confirm new password is required"
        Me.reqConfirmPassword.Icon = CType(resources.GetObject("reqConfirmPassword.Icon"), System.Drawing.Icon)
        Me.reqConfirmPassword.IconPadding = 0
        '
        'UserChangePassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 261)
        Me.Controls.Add(Me.lblClinicianID)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.txtConfirmPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lbl_CP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_NP)
        Me.Controls.Add(Me.txtPassword)
        Me.Name = "UserChangePassword"
        Me.Text = "Change Password"
        CType(Me.reqCurrentPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqNewPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqConfirmPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CP As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_NP As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblClinicianID As System.Windows.Forms.Label
    Friend WithEvents reqCurrentPassword As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqNewPassword As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqConfirmPassword As IxlaZo.Validation.RequiredFieldValidator
End Class
