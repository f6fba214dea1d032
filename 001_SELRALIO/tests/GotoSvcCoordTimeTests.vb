Imports System.Data.SqlClient
Imports System.Reflection
Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports SELRALIO.Models

Public Class GotoSvcCoordTimeTests
    Public Sub New()
        LoadSettings()
    End Sub

    Private Shared Function NewActivity() As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            ' ChildID and ServiceID are 0, and the date is 2 March 2024, which the add dialog then
            ' shows as its service date.
            Dim cmd As New SqlCommand("INSERT INTO Activity (ChildID, ServiceID, DateSvc) VALUES (0, 0, @D)", con)
            cmd.Parameters.AddWithValue("@D", #3/2/2024#)
            cmd.ExecuteNonQuery()
            Return CLng(New SqlCommand("Select @@IDENTITY", con).ExecuteScalar)
        End Using
    End Function

    ''' <summary>The dialog as its Show functions make it (no argument: add mode).</summary>
    Private Shared Function Dialog(ByVal ParamArray args() As Object) As GotoSvcCoordTimeMaintenance
        ' The non-public constructor is chosen by argument count: none for add mode, one (the
        ' saved time) for edit mode.
        Dim ctor = GetType(GotoSvcCoordTimeMaintenance).GetConstructors(BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Single(Function(c) c.GetParameters().Length = args.Length)
        Dim f = CType(ctor.Invoke(args), GotoSvcCoordTimeMaintenance)
        f.Show()
        Return f
    End Function

    Private Shared Function Times() As IList(Of GotoSvcCoordTime)
        Dim db As New DatabaseManager
        Try
            Return New GotoSvcCoordTimeDao(db).ListGotoSvcCoordTimes()
        Finally
            ' The connection is closed in Finally, so each call leaves none open even if listing
            ' throws.
            db.CloseConnection()
        End Try
    End Function

    <Fact>
    Public Sub ATimeIsAddedWithItsDurationEditedAndDeletedFromTheList()
        gIsAdministrator = 1
        ' The new activity's ID goes into both globals the dialog and the list read.
        gSelectingNewActivityID = NewActivity()
        gGotoActivityID = gSelectingNewActivityID
        Dim add = Dialog()
        Assert.Equal(#3/2/2024#.ToShortDateString, add.ndtpDateSvc.Text)
        add.ndtpSvcTimeStart.Text = "09:00 AM"
        add.ndtpSvcTimeEnd.Text = "10:30 AM"
        ' 9:00 to 10:30 AM gives 90 minutes.
        add.btnCalculateDuration.PerformClick()
        Assert.Equal("90", add.tbSvcDuration.Text)
        Assert.True(add.SaveChanges())
        add.Dispose()

        Dim saved = Times().Single()
        Assert.Equal(90, saved.SvcDuration)
        Assert.Equal(New TimeSpan(10, 30, 0), saved.SvcTimeEnd.Value.TimeOfDay)
        Dim edit = Dialog(saved)
        edit.tbInternalNote.Text = "phone call"
        Assert.True(edit.SaveChanges())
        edit.Dispose()
        Assert.Equal("phone call", Times().Single().InternalNote)

        Dim list As New GotoSvcCoordTimeList(0, gGotoActivityID)
        list.Show()
        Assert.True(list.btnDelete.Enabled)
        ' Messages answers the confirmation with its first button, the item is deleted, and Edit
        ' is disabled because the list is now empty.
        Assert.Equal("Are you sure you want to delete this item?", Messages(Sub() list.btnDelete.PerformClick()).Single())
        Assert.Empty(Times())
        Assert.False(list.btnEdit.Enabled)
        ' A second, 30-minute time is saved, and Refresh shows it and enables Edit again.
        add = Dialog()
        add.ndtpSvcTimeStart.Text = "09:00 AM"
        add.ndtpSvcTimeEnd.Text = "09:30 AM"
        Assert.True(add.SaveChanges())
        add.Dispose()
        list.btnRefresh.PerformClick()
        Assert.True(list.btnEdit.Enabled)
        list.Close()
    End Sub

    ''' <summary>
    ''' The cases trace the colouring: 45 minutes is pale green, a negative -60 is red, 0 is yellow,
    ''' and 8:00 AM to 4:00 PM gives 480 minutes, which is red.
    ''' </summary>
    <Theory>
    <InlineData("09:00 AM", "09:45 AM", "45", "PaleGreen")>
    <InlineData("10:00 AM", "09:00 AM", "-60", "Red")>
    <InlineData("09:00 AM", "09:00 AM", "0", "Yellow")>
    <InlineData("08:00 AM", "04:00 PM", "480", "Red")>
    Public Sub TheDurationIsColouredByTheRule(ByVal start As String, ByVal finish As String, ByVal minutes As String, ByVal colour As String)
        gSelectingNewActivityID = NewActivity()
        Dim f = Dialog()
        f.ndtpSvcTimeStart.Text = start
        f.ndtpSvcTimeEnd.Text = finish
        f.btnCalculateDuration.PerformClick()
        Assert.Equal(minutes, f.tbSvcDuration.Text)
        Assert.Equal(colour, f.tbSvcDuration.BackColor.Name)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteIsRefusedToANonAdministrator()
        ' A non-administrator gets neither the Delete button nor the grid's delete menu.
        gIsAdministrator = 0
        Dim list As New GotoSvcCoordTimeList(0, NewActivity())
        list.Show()
        Assert.False(list.btnDelete.Enabled)
        Assert.False(list.dgGotoSvcCoordTimes.ShowDeleteMenu)
        list.Close()
    End Sub
End Class
