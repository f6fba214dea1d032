Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports SELRALIO.Models

Public Class ChildSvcCoordActivityNoteTests
    ''' <summary>
    ''' Every test runs as administrator i10tester unless it changes gIsAdministrator; the delete
    ''' test checks DeletedBy against this name.
    ''' </summary>
    Public Sub New()
        LoadSettings()
        gUserName = "i10tester"
        gIsAdministrator = 1
    End Sub

    Private Shared Function Insert(ByVal sql As String) As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            Call New SqlCommand(sql, con).ExecuteNonQuery()
            Return CLng(New SqlCommand("Select @@IDENTITY", con).ExecuteScalar())
        End Using
    End Function

    Private Shared Function NewChild() As Long
        Return Insert("INSERT INTO Child (LastName, FirstName) VALUES ('Note', 'Test')")
    End Function

    ''' <summary>A service-coordination service (type 11, "K-...") on a new IFSP of the child.</summary>
    Private Shared Function NewScService(ByVal childID As Long) As Long
        ' Each call makes a new IFSP, so two services of one child sit on different IFSPs; the
        ' Units of 40 and UnitsUsed of 3 feed the unit-summary test.
        Dim ifspID As Long = Insert("INSERT INTO IFSP (ChildID) VALUES (" & childID & ")")
        Return Insert("INSERT INTO [Service] (IFSPID, SvcName, SvcTypeID, Units, UnitsUsed) VALUES (" & ifspID & ", 'Service Coordination', 11, 40, 3)")
    End Function

    Private Shared Function NewNote(ByVal serviceID As Long, ByVal text As String) As ChildSvcCoordActivityNote
        Dim note As New ChildSvcCoordActivityNote With {.ServiceID = serviceID, .DateSvc = Today, .SvcTimeStart = Today.AddHours(9), .SvcTimeEnd = Today.AddHours(10), .SvcNote = text}
        ' The DAO is given Nothing and still saves; later tests read note.Id, so the add is relied
        ' on to fill it.
        Call New ChildSvcCoordActivityNoteDao(Nothing).AddChildSvcCoordActivityNote(note)
        Return note
    End Function

    Private Shared Function OpenList(ByVal childID As Long) As ChildSvcCoordActivityNoteList
        Dim list As ChildSvcCoordActivityNoteList = Nothing
        ' Building and showing the list inside Messages makes the test fail if opening it raises
        ' any message box.
        Assert.Empty(Messages(Sub()
                                  list = New ChildSvcCoordActivityNoteList(childID)
                                  list.Show()
                              End Sub))
        Return list
    End Function

    Private Shared Function Notes(ByVal list As ChildSvcCoordActivityNoteList) As IList(Of ChildSvcCoordActivityNote)
        Return CType(list.dgChildSvcCoordActivityNotes.DataSource, IList(Of ChildSvcCoordActivityNote))
    End Function

    ''' <summary>Fills the modal note dialog once it is up and presses OK; returns the message boxes shown.</summary>
    Private Shared Function EnterNote(ByVal open As Action, ByVal dateSvc As String, ByVal timeStart As String, ByVal timeEnd As String, ByVal text As String) As List(Of String)
        ' fill is declared before it is assigned so the handler can remove itself. It runs on
        ' Application.Idle until the modal dialog exists, then unhooks so it fills and confirms
        ' only once. Messages runs open, whose click shows the dialog modally; the dialog's
        ' message loop raises Idle, fill presses OK, and any validation boxes come back as the
        ' result.
        Dim fill As EventHandler = Nothing
        fill = Sub(s, e)
                   Dim dlg = Application.OpenForms.OfType(Of ChildSvcCoordActivityNoteMaintenance)().FirstOrDefault()
                   If dlg Is Nothing Then Return
                   RemoveHandler Application.Idle, fill
                   dlg.ndtpDateSvc.Text = dateSvc
                   dlg.tbSvcTimeStart.Text = timeStart
                   dlg.tbSvcTimeEnd.Text = timeEnd
                   dlg.tbSvcNote.Text = text
                   dlg.btnOk.PerformClick()
               End Sub
        AddHandler Application.Idle, fill
        Return Messages(open)
    End Function

    <Fact>
    Public Sub NoteEnteredThroughTheDialogIsListedForItsService()
        Dim childID As Long = NewChild()
        Dim serviceID As Long = NewScService(childID)
        Using list = OpenList(childID)
            ' Edit starts disabled because the new child has no notes yet.
            Assert.False(list.btnEdit.Enabled)
            ' 2:30 PM to 3:15 PM gives the 45 minutes asserted below, and 03/05/2024 is read as 5
            ' March.
            Assert.Empty(EnterNote(Sub() list.btnNew.PerformClick(), "03/05/2024", "02:30 PM", "03:15 PM", "Called the parent"))
            ' The new note only appears after Refresh.
            list.btnRefresh.PerformClick()
            Assert.True(list.btnEdit.Enabled)
            Dim note = Notes(list).Single()
            Assert.Equal(serviceID, note.ServiceID)
            Assert.Equal(childID, note.ChildID)
            Assert.Equal(New DateTime(2024, 3, 5, 14, 30, 0), note.SvcTimeStart.Value)
            Assert.Equal(45, note.SvcDuration.Value)
            Assert.Equal("Called the parent", note.SvcNote)
        End Using
    End Sub

    <Fact>
    Public Sub DialogRefusesANoteWithoutTimes()
        Dim childID As Long = NewChild()
        ' The dialog is built with no arguments through its non-public constructor, so the child
        ' and service it works on are set in these globals first.
        gSelectingNewChildID = childID
        gSelectingNewServiceID = NewScService(childID)
        Using dlg = CType(Activator.CreateInstance(GetType(ChildSvcCoordActivityNoteMaintenance), True), ChildSvcCoordActivityNoteMaintenance)
            dlg.ndtpDateSvc.Text = "03/05/2024"
            dlg.tbSvcNote.Text = "No times"
            Dim saved As Boolean = True
            ' saved starts as True, so the False assertion proves SaveChanges actually returned
            ' it.
            Dim shown = Messages(Sub() saved = dlg.SaveChanges())
            Assert.False(saved)
            Assert.Contains("Time Start is required", shown.Single())
        End Using
        ' The listing is scoped by these two globals; an empty result proves the refused note was
        ' never written.
        gSelectingChildID = childID
        gSelectingServiceID4SC = gSelectingNewServiceID
        Assert.Empty(New ChildSvcCoordActivityNoteDao(New DatabaseManager()).ListChildSvcCoordActivityNotes())
    End Sub

    <Fact>
    Public Sub KeywordSearchListsOnlyNotesHoldingTheKeyword()
        Dim childID As Long = NewChild()
        Dim serviceID As Long = NewScService(childID)
        NewNote(serviceID, "Met the family")
        Dim wanted = NewNote(serviceID, "Sent the zebra form")
        Using list = OpenList(childID)
            Assert.Equal(2, Notes(list).Count)
            ' Of the two notes only one holds 'zebra', and the padding around the keyword must not
            ' stop the match.
            list.txtSearchString.Text = " zebra "
            list.btnSearch.PerformClick()
            Assert.Equal(wanted.Id, Notes(list).Single().Id)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyAnAdministratorDeletesAndTheNoteIsKeptAsDeleted()
        Dim childID As Long = NewChild()
        Dim note = NewNote(NewScService(childID), "To delete")
        ' Without administrator rights the list disables Delete.
        gIsAdministrator = 0
        Using list = OpenList(childID)
            Assert.False(list.btnDelete.Enabled)
        End Using
        gIsAdministrator = 1
        Using list = OpenList(childID)
            ' As if the confirmation were answered Yes.
            list.dgChildSvcCoordActivityNotes.PromptOnDelete = False
            Assert.Empty(Messages(Sub() list.btnDelete.PerformClick()))
            list.btnRefresh.PerformClick()
            Assert.Empty(Notes(list))
        End Using
        Using con As New SqlConnection(gConStr)
            con.Open()
            ' The row is still in ActivityNote4SC, flagged Deleted with the signed-in user's name,
            ' even though the list no longer shows it.
            Dim r = New SqlCommand("SELECT Deleted, DeletedBy FROM ActivityNote4SC WHERE ID = " & note.Id, con).ExecuteReader()
            Assert.True(r.Read())
            Assert.True(CBool(r("Deleted")))
            Assert.Equal("i10tester", r("DeletedBy"))
        End Using
    End Sub

    <Fact>
    Public Sub MoveChangesTheNotesService()
        Dim childID As Long = NewChild()
        Dim note = NewNote(NewScService(childID), "To move")
        Dim otherServiceID As Long = NewScService(childID)
        ' Choosing the child's other service and pressing OK moves the note without any message.
        Using move As New ChildSvcCoordActivityNoteMove(note.Id)
            move.Show()
            move.cbServiceID.SelectedValue = otherServiceID
            Assert.Empty(Messages(Sub() move.btnOk.PerformClick()))
        End Using
        Assert.Equal(otherServiceID, New ChildSvcCoordActivityNoteDao(New DatabaseManager()).FindChildSvcCoordActivityNote(note.Id).ServiceID)
        ' An empty list passes note 0, which is refused.
        Assert.Throws(Of ApplicationException)(Function() New ChildSvcCoordActivityNoteMove(0))
    End Sub

    <Fact>
    Public Sub UnitSummaryCountsTheServicesBillsAndHistory()
        Dim childID As Long = NewChild()
        Dim serviceID As Long = NewScService(childID)
        ' Two bills: 4 live units, and 5 units flagged deleted. The expected used count of 7 is
        ' the service's UnitsUsed of 3 plus the live 4, with the deleted 5 left out. Available is
        ' 40 - 7 = 33, and the history label shows the 3.
        Insert("INSERT INTO ActivityNote2Bill (ChildID, ServiceID, TotalUnits) VALUES (" & childID & ", " & serviceID & ", 4)")
        Insert("INSERT INTO ActivityNote2Bill (ChildID, ServiceID, TotalUnits, Deleted) VALUES (" & childID & ", " & serviceID & ", 5, 1)")
        Using list = OpenList(childID)
            Assert.Equal("40", list.lblUnitsAllowed.Text)
            Assert.Equal("7", list.lblActualUsed.Text)
            Assert.Equal("33", list.lblUnitAvailable.Text)
            Assert.Equal("History Units: 3", list.lblHistoryUnits.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HistoryListsTheChildsBillsAndNotAnothers()
        Dim childA As Long = NewChild()
        Dim childB As Long = NewChild()
        ' Each child gets one bill, and only child A's may be listed.
        Dim billA As Long = Insert("INSERT INTO ActivityNote2Bill (ChildID, TotalUnits, DateCreated) VALUES (" & childA & ", 2, NOW())")
        Insert("INSERT INTO ActivityNote2Bill (ChildID, TotalUnits, DateCreated) VALUES (" & childB & ", 3, NOW())")
        Using history As New ActivityNote2BillHistoryList(childA)
            Assert.Empty(Messages(Sub() history.Show()))
            Assert.Equal("ActivityNote2BillHistoryList", history.Name)
            ' Another window may have changed the shared filter; Refresh still lists this child.
            gSelectingChildID = childB
            history.btnRefresh.PerformClick()
            Dim rows = CType(history.dgActivityNote2BillsHistory.DataSource, IList(Of ActivityNote2BillHistory))
            ' Only child A's bill number comes back, even with the global pointing at child B.
            Assert.Equal({billA}, rows.Select(Function(r) r.BillNum).ToArray())
        End Using
        gSelectingChildID = childA
        ' A Match Any search on 3 units finds nothing, because the one 3-unit bill belongs to
        ' child B while the filter is on child A.
        Dim anyOf As New ActivityNote2BillHistorySearchCriteria With {.MatchAll = False, .TotalUnits = 3}
        Assert.Empty(New ActivityNote2BillHistoryDao(New DatabaseManager()).ListActivityNote2BillsHistory(anyOf))
        ' The criteria round trip through ValuesString must keep the underscore in SessionID and
        ' the later Comment field.
        Dim back As New ActivityNote2BillHistorySearchCriteria(New ActivityNote2BillHistorySearchCriteria With {.SessionID = "a_b", .Comment = "c"}.ValuesString)
        Assert.Equal({"a_b", "c"}, {back.SessionID, back.Comment})
    End Sub
End Class
