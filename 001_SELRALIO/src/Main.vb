''' <summary>
''' The main window: an MDI container whose menu opens the forms that no other form opens. At load it
''' reads the settings and identifies the user; a user with no Clinician row cannot go on.
''' </summary>
Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuUser As ToolStripMenuItem
    Friend WithEvents mnuChangePassword As ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.MenuStrip1 = New MenuStrip()
        Me.mnuFile = New ToolStripMenuItem("&File")
        Me.mnuExit = New ToolStripMenuItem("E&xit")
        Me.mnuFile.DropDownItems.Add(Me.mnuExit)
        Me.MenuStrip1.Items.Add(Me.mnuFile)
        Me.mnuUser = New ToolStripMenuItem("&User")
        Me.mnuChangePassword = New ToolStripMenuItem("Change &Password")
        Me.mnuUser.DropDownItems.Add(Me.mnuChangePassword)
        Me.MenuStrip1.Items.Add(Me.mnuUser)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.IsMdiContainer = True
        Me.ClientSize = New Size(1024, 700)
        Me.Name = "Main"
        Me.Text = "SELRALIO - Early Intervention"
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadSettings()
        If Not IdentifyUser(Environment.UserName) Then
            MessageBox.Show("User " & Environment.UserName & " is not a clinician of this program.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.Close()
            Return
        End If
        Me.Text = Me.Text & " - " & gClinicianFirstName & " " & gClinicianLastName
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuChangePassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChangePassword.Click
        Dim frm As New UserChangePassword
        frm.MdiParent = Me
        frm.Show()
    End Sub
End Class
