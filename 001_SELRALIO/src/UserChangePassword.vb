Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Imports System.Environment
Imports Microsoft.Win32
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Type
''' <summary>
''' Form that lets the signed-in clinician replace their password. Load fills the fields from global
''' session values, the submit handler checks the input, and one parameterized UPDATE saves the
''' change.
''' </summary>
Public Class UserChangePassword

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears all three password boxes and puts focus back on the first one so the user can start
    ''' again. The user name box keeps its loaded value.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.txtPassword.Text = ""
        Me.txtNewPassword.Text = ""
        Me.txtConfirmPassword.Text = ""
        Me.txtPassword.Focus()
    End Sub
    ''' <summary>
    ''' Runs the checks in order and stops at the first one that fails, showing its own message box.
    ''' A connection is opened and the update tried only after every check passes.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim NewConnection As SqlClient.SqlConnection = Nothing
        Try
            'Check if there is no blank information
            'Attempt to change the password
            'If attempt failed password not changed, close or reset pw again
            If (txtNewPassword.Text <> txtConfirmPassword.Text) Then
                MsgBox("New password and confirmed new password does not match.", MsgBoxStyle.Critical, "Wrong Data")
                Exit Sub
            End If
            ' The new/confirm comparison above uses the raw text, so "abc " and "abc" count as
            ' different even though both values are trimmed before saving.
            If (Trim(txtPassword.Text) = "") Then
                MsgBox("Password cannot be blank...", MsgBoxStyle.Critical, "Invalid Data")
                Exit Sub
            End If
            If (Trim(txtNewPassword.Text) = "" Or Trim(txtConfirmPassword.Text) = "") Then
                MsgBox("New password cannot be blank...", MsgBoxStyle.Critical, "Invalid Data")
                Exit Sub
            End If
            ' The confirm box already equals the new password here, so this check stops the new
            ' password from matching the user name. For example, user "jsmith" cannot choose
            ' "jsmith".
            If (Trim(txtUserName.Text) = Trim(txtConfirmPassword.Text)) Then
                MsgBox("User name and Password can not be the same.", MsgBoxStyle.Critical, "Invalid Data")
                Exit Sub
            End If

            Dim NewCommand As New SqlClient.SqlCommand
            Dim tRows As Long
            Dim tSQLStmt As String = ""

            ' The WHERE clause requires the user name, current password and ClinicianID to all
            ' match, so a wrong current password updates zero rows. The trailing SELECT @@ROWCOUNT
            ' returns that count as the command's result.
            tSQLStmt = "UPDATE [dbo].[Clinician] " & _
                " SET [Password] = @NewPassword " & _
                " WHERE [UserName] = @UserName " & _
                " AND [Password] = @Password " & _
                " AND [ClinicianID] = @ClinicianID " & _
                " SELECT @@ROWCOUNT "
            ' The connection is disposed in Finally whether the update succeeds or throws.
            NewConnection = New SqlClient.SqlConnection(gConStr)
            NewConnection.Open()
            ' DoEvents lets the form handle pending messages, such as repaints, while database
            ' work blocks the UI thread.
            Application.DoEvents()
            NewCommand.Connection = NewConnection
            NewCommand.CommandText = tSQLStmt
            NewCommand.Parameters.AddWithValue("@NewPassword", Trim(txtNewPassword.Text))
            NewCommand.Parameters.AddWithValue("@UserName", Trim(txtUserName.Text))
            NewCommand.Parameters.AddWithValue("@Password", Trim(txtPassword.Text))
            ' The ClinicianID is sent as the label's text, which Load copied from gClinicianID.
            NewCommand.Parameters.AddWithValue("@ClinicianID", lblClinicianID.Text)
            ' A timeout of zero makes the command wait with no time limit.
            NewCommand.CommandTimeout = 0
            ' ExecuteScalar returns the first column of the first row, which here is the
            ' @@ROWCOUNT value, converted to Long. One matching row gives 1.
            tRows = NewCommand.ExecuteScalar
            Application.DoEvents()

            ' A positive count means the matching row was updated. Zero means one of the four
            ' WHERE conditions failed, and every such case is reported as a wrong current
            ' password.
            If (tRows > 0) Then 'Password Changed
                MsgBox("Password has been changed successfully!", MsgBoxStyle.Information, "Confirmation")
                txtPassword.Text = ""
                txtNewPassword.Text = ""
                txtConfirmPassword.Text = ""
                Me.btnClose.Focus()
            Else 'Password was not changed 
                MsgBox("The current password you entered does not match.", MsgBoxStyle.Critical, "Invalid Data")
            End If
            NewCommand = Nothing
            NewConnection.Close()
        Catch ex As Exception
            ' Connection, SQL and conversion errors are shown in full, with stack trace, and no
            ' success message appears.
            MessageBox.Show(ex.ToString)
        Finally
            If NewConnection IsNot Nothing Then
                NewConnection.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus from current to new to confirm and then to Submit. It does not submit by
    ''' itself.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtNewPassword.Focus()
        End If
    End Sub
    Private Sub txtNewPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtConfirmPassword.Focus()
        End If
    End Sub
    Private Sub txtConfirmPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConfirmPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnSubmit.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every opening starts with empty password boxes and the identity fields filled from the
    ''' global session values.
    ''' </summary>
    Private Sub ChangePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblClinicianID.Text = gClinicianID.ToString
            lblName.Text = gClinicianFirstName + " " + gClinicianLastName
            txtUserName.Text = gUserName
            txtPassword.Text = ""
            txtNewPassword.Text = ""
            txtConfirmPassword.Text = ""
            Me.txtPassword.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' Any of the five listed characters triggers one warning and is removed, so pasting "ab*c"
        ' leaves "abc". Setting Text raises TextChanged again, but the stripped text passes the
        ' check, so the handler stops there.
        If ((txtPassword.Text.Contains("~")) Or (txtPassword.Text.Contains("^")) Or (txtPassword.Text.Contains("*")) Or (txtPassword.Text.Contains(":")) Or (txtPassword.Text.Contains("'"))) Then
            MessageBox.Show("Password cannot contain the apostrophe ('), '~', '^', '*', & ':' ")
            txtPassword.Text = Replace(Replace(Replace(Replace(Replace(txtPassword.Text, "~", ""), "^", ""), "*", ""), ":", ""), "'", "")
        End If
    End Sub
    Private Sub txtNewPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewPassword.TextChanged
        ' Applies the same character filter to the new password.
        If ((txtNewPassword.Text.Contains("~")) Or (txtNewPassword.Text.Contains("^")) Or (txtNewPassword.Text.Contains("*")) Or (txtNewPassword.Text.Contains(":")) Or (txtNewPassword.Text.Contains("'"))) Then
            MessageBox.Show("Password cannot contain the apostrophe ('), '~', '^', '*', & ':' ")
            txtNewPassword.Text = Replace(Replace(Replace(Replace(Replace(txtNewPassword.Text, "~", ""), "^", ""), "*", ""), ":", ""), "'", "")
        End If
    End Sub
    Private Sub txtConfirmPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConfirmPassword.TextChanged
        ' Applies the same filter to the confirmation box, so the new and confirm values are
        ' compared without these characters.
        If ((txtConfirmPassword.Text.Contains("~")) Or (txtConfirmPassword.Text.Contains("^")) Or (txtConfirmPassword.Text.Contains("*")) Or (txtConfirmPassword.Text.Contains(":")) Or (txtConfirmPassword.Text.Contains("'"))) Then
            MessageBox.Show("Password cannot contain the apostrophe ('), '~', '^', '*', & ':' ")
            txtConfirmPassword.Text = Replace(Replace(Replace(Replace(Replace(txtConfirmPassword.Text, "~", ""), "^", ""), "*", ""), ":", ""), "'", "")
        End If
    End Sub
End Class
