Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports SELRALIO.Models

''' <summary>The data classes that have no screen of their own, against the database behind the SQL Server stand-in.</summary>
Public Class DaoTests
    ''' <summary>
    ''' A per-instance tag makes the inserted names unique, so lookups can find exactly these rows.
    ''' </summary>
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        LoadSettings()
    End Sub

    Private Function NewSvcCoord(ByVal dao As SvcCoordDao, ByVal lastName As String, ByVal inactive As Boolean) As SvcCoord
        Dim sc As New SvcCoord With {.LastName = lastName, .FirstName = "F" & tag, .Inactive = inactive}
        ' AddSvcCoord returns 1 affected row; later steps read sc.SvcCoordID, so the add is relied
        ' on to fill it.
        Assert.Equal(1, dao.AddSvcCoord(sc))
        Return sc
    End Function

    <Fact>
    Public Sub SvcCoordAddFindListSearchDelete()
        Dim dao As New SvcCoordDao(New DatabaseManager())
        Dim active = NewSvcCoord(dao, "A" & tag, False)
        Dim inactive = NewSvcCoord(dao, "I" & tag, True)
        Assert.Equal("A" & tag, dao.FindSvcCoord(active.SvcCoordID).LastName)

        ' gActiveSvcCoord switches the lookup dictionary: at 0 it includes inactive coordinators,
        ' and at 1 it leaves them out. It is put back to 0 for the rest of the run.
        gActiveSvcCoord = 0
        Assert.Contains(inactive.SvcCoordID, dao.GetSvcCoordsDictionary().Keys)
        gActiveSvcCoord = 1
        Assert.DoesNotContain(inactive.SvcCoordID, dao.GetSvcCoordsDictionary().Keys)
        Assert.Contains(active.SvcCoordID, dao.GetSvcCoordsDictionary().Keys)
        gActiveSvcCoord = 0

        ' Match All needs both names to match, so 'nobody' as first name empties the result; Match
        ' Any still finds the inactive coordinator by last name alone.
        Dim all As New SvcCoordSearchCriteria With {.MatchAll = True, .LastName = "A" & tag, .FirstName = "F" & tag}
        Assert.Equal({active.SvcCoordID}, dao.ListSvcCoords(all).Select(Function(s) s.SvcCoordID).ToArray())
        all.FirstName = "nobody"
        Assert.Empty(dao.ListSvcCoords(all))
        Dim any As New SvcCoordSearchCriteria With {.MatchAll = False, .LastName = "I" & tag, .FirstName = "nobody"}
        Assert.Equal({inactive.SvcCoordID}, dao.ListSvcCoords(any).Select(Function(s) s.SvcCoordID).ToArray())
        ' Criteria packed into their string and read back keep an underscore and every later field.
        Dim back As New SvcCoordSearchCriteria(New SvcCoordSearchCriteria With {.Email = "a_b@x.org", .Note2 = "n"}.ValuesString)
        Assert.Equal({"a_b@x.org", "n"}, {back.Email, back.Note2})

        ' Delete reports one row, and Find then returns Nothing.
        Assert.Equal(1, dao.DeleteSvcCoord(active.SvcCoordID))
        Assert.Null(dao.FindSvcCoord(active.SvcCoordID))
    End Sub

    <Fact>
    Public Sub NoteEventOneIsNeverDeleted()
        Dim dao As New ChildNoteEventDao(New DatabaseManager())
        Dim ev As New ChildNoteEvent With {.EventDesc = "Ev" & tag}
        dao.AddChildNoteEvent(ev)
        Dim added = dao.ListChildNoteEvents().Single(Function(e) e.EventDesc = "Ev" & tag)
        ' Event 1 is protected: deleting it reports 0 rows and it can still be found, while the
        ' event just added deletes with 1.
        Assert.Equal(0, dao.DeleteChildNoteEvent(1))
        Assert.NotNull(dao.FindChildNoteEvent(1))
        Assert.Equal(1, dao.DeleteChildNoteEvent(added.EventID))
    End Sub

    <Fact>
    Public Sub SvcCoordTypeAndUserLookups()
        Dim db As New DatabaseManager()
        Dim types As New SvcCoordTypeDao(db)
        ' The type ID is supplied by the caller, so a random value of at least 1000 keeps it clear
        ' of other rows.
        Dim id As Integer = 1000 + New Random().Next(100000)
        types.AddSvcCoordType(New SvcCoordType With {.ScTypeID = id, .ScTypeDesc = "T" & tag})
        Assert.Equal("T" & tag, types.FindSvcCoordType(id).ScTypeDesc)

        Dim users As New ChildDbLookupUserDao(db)
        users.AddChildDbLookupUser(New ChildDbLookupUser With {.UserName = "u" & tag})
        ' The listed UserName comes back with ' - ,  ' appended when the other name fields are
        ' empty. Updating with the listed object stores that combined text, as the Find below
        ' shows.
        Assert.Contains(users.ListChildDbLookupUsers(), Function(u) u.UserName = "u" & tag & " - ,  ")
        Dim user = users.ListChildDbLookupUsers().Single(Function(u) u.UserName.StartsWith("u" & tag))
        users.UpdateChildDbLookupUser(user)
        Assert.Equal("u" & tag & " - ,  ", users.FindChildDbLookupUser(user.UserID).UserName)

        Dim coords As New SvcCoordLookupDao(db)
        coords.AddSvcCoordLookup(New SvcCoordLookup With {.LastName = "L" & tag})
        Dim coord = coords.ListSvcCoordsLookup().Single(Function(c) c.LastName.StartsWith("L" & tag))
        coords.UpdateSvcCoordLookup(coord)
        ' The lookup's LastName likewise comes back with ', ' appended, and updating with it
        ' stores that text.
        Assert.Equal("L" & tag & ", ", coords.FindSvcCoordLookup(coord.SvcCoordID).LastName)
    End Sub

    <Fact>
    Public Sub ReportSelectionListsActiveReportsOnly()
        Using con As New System.Data.SqlClient.SqlConnection(gConStr)
            con.Open()
            ' One active and one inactive report go in with a single statement; only the active
            ' one may be listed.
            Dim cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO SvcCoord_Report (ReportName, Inactive) VALUES (@A, 0), (@I, 1)", con)
            cmd.Parameters.AddWithValue("@A", "R" & tag)
            cmd.Parameters.AddWithValue("@I", "X" & tag)
            cmd.ExecuteNonQuery()
        End Using
        Dim dao As New SvcCoordReportSelectionDao(New DatabaseManager())
        Dim names = dao.ListSvcCoordReportSelections().Select(Function(r) r.ReportName).ToList()
        Assert.Contains("R" & tag, names)
        Assert.DoesNotContain("X" & tag, names)
        Dim listed = dao.ListSvcCoordReportSelections().Single(Function(r) r.ReportName = "R" & tag)
        Assert.Equal("R" & tag, dao.FindSvcCoordReportSelection(listed.ReportID).ReportName)
        ' After the delete reports one row, the report drops out of the listing.
        Assert.Equal(1, dao.DeleteSvcCoordReportSelection(listed.ReportID))
        Assert.DoesNotContain("R" & tag, dao.ListSvcCoordReportSelections().Select(Function(r) r.ReportName))
    End Sub
End Class
