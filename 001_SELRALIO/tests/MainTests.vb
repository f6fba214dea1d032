Imports System.Data.SqlClient

''' <summary>
''' Checks that the main window is an MDI container whose first menu is File, and that IdentifyUser
''' accepts only a clinician who exists in the database. Settings are loaded in the constructor, so
''' each test can use gConStr. The identity test inserts its own clinician and then reads the global
''' user fields that a successful IdentifyUser call fills in.
''' </summary>
Public Class MainTests
    Public Sub New()
        LoadSettings()
    End Sub

    <Fact>
    Public Sub MainIsAnMdiContainerWithItsMenu()
        Using f As New Main()
            Assert.True(f.IsMdiContainer)
            Assert.Equal("&File", f.MainMenuStrip.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartIdentifiesAKnownUserAndRefusesAnUnknownOne()
        ' An eight-character slice of a new GUID gives each run a different user name, so inserts
        ' from earlier runs are not matched.
        Dim name As String = "user" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand("INSERT INTO Clinician (UserName, Password, FirstName, LastName, IsAdministrator) VALUES (@U, 'pw', 'Ann', 'Lee', 1)", con)
            cmd.Parameters.AddWithValue("@U", name)
            cmd.ExecuteNonQuery()
        End Using
        ' The unknown name is tried first, so the global fields asserted below come from the
        ' successful call.
        Assert.False(IdentifyUser(name & "x"))
        Assert.True(IdentifyUser(name))
        Assert.Equal(name, gUserName)
        Assert.Equal("Lee", gClinicianLastName)
        Assert.Equal(1, gIsAdministrator)
        Assert.True(gClinicianID > 0)
    End Sub
End Class
