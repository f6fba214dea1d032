Imports System.Data.SqlClient

''' <summary>
''' Each test works on a fresh clinician whose password is "old1", identified through IdentifyUser
''' so that the password form acts on that user. The form is then shown. Submit fills in the three
''' password boxes, clicks Submit and returns what Messages collected.
''' </summary>
Public Class UserChangePasswordTests
    Private ReadOnly form As UserChangePassword

    Public Sub New()
        LoadSettings()
        Dim name As String = "pw" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand("INSERT INTO Clinician (UserName, Password, FirstName, LastName) VALUES (@U, 'old1', 'Pat', 'Kim')", con)
            cmd.Parameters.AddWithValue("@U", name)
            cmd.ExecuteNonQuery()
        End Using
        Assert.True(IdentifyUser(name))
        form = New UserChangePassword()
        form.Show()
    End Sub

    Private Function Submit(ByVal current As String, ByVal newPassword As String, ByVal confirm As String) As String
        form.txtPassword.Text = current
        form.txtNewPassword.Text = newPassword
        form.txtConfirmPassword.Text = confirm
        ' Joining with "|" turns the messages into one string, so an extra message makes the
        ' equality checks fail.
        Return String.Join("|", Messages(Sub() form.btnSubmit.PerformClick()))
    End Function

    <Fact>
    Public Sub ARightCurrentPasswordChangesItAndTheOldOneNoLongerMatches()
        Assert.Equal(gClinicianFirstName & " " & gClinicianLastName, form.lblName.Text)
        Assert.Equal("Password has been changed successfully!", Submit("old1", "new2", "new2"))
        ' Once the first change succeeds, "old1" is refused, which shows that the stored password
        ' was replaced, not just accepted.
        Assert.Equal("The current password you entered does not match.", Submit("old1", "new3", "new3"))
        Assert.Equal("Password has been changed successfully!", Submit("new2", "new3", "new3"))
        form.Close()
    End Sub

    ''' <summary>
    ''' A single space as the current password counts as blank. The "{user}" token is replaced in
    ''' the test body because gUserName is only known after the constructor runs.
    ''' </summary>
    <Theory>
    <InlineData("old1", "new2", "other", "New password and confirmed new password does not match.")>
    <InlineData(" ", "new2", "new2", "Password cannot be blank...")>
    <InlineData("old1", "", "", "New password cannot be blank...")>
    <InlineData("old1", "{user}", "{user}", "User name and Password can not be the same.")>
    <InlineData("wrong", "new2", "new2", "The current password you entered does not match.")>
    Public Sub EachCheckRefusesWithItsMessage(ByVal current As String, ByVal newPassword As String, ByVal confirm As String, ByVal expected As String)
        Assert.Equal(expected, Submit(current, newPassword.Replace("{user}", gUserName), confirm.Replace("{user}", gUserName)))
        form.Close()
    End Sub

    <Fact>
    Public Sub ForbiddenCharactersAreRefusedAndTakenOut()
        ' Only the text is assigned and nothing is clicked, so the message is raised by the text
        ' change itself. The check also strips out ~ ^ * : and the apostrophe, which leaves
        ' "abcdef".
        Dim shown = Messages(Sub() form.txtNewPassword.Text = "a~b^c*d:e'f")
        Assert.Equal("Password cannot contain the apostrophe ('), '~', '^', '*', & ':' ", shown(0))
        Assert.Equal("abcdef", form.txtNewPassword.Text)
        form.Close()
    End Sub
End Class
