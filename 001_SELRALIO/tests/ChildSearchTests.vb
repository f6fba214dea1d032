Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports SELRALIO.Models

''' <summary>Finding a child (keyword, criteria, caseload) and the child-record window, on children the tests insert.</summary>
Public Class ChildSearchTests
    ''' <summary>
    ''' A random eight-character hex tag is appended to every name the tests insert, so searches can
    ''' single out these rows among whatever else the shared database holds; xUnit makes a new
    ''' instance for each test, so each test gets its own tag.
    ''' </summary>
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        ' Runs before each test, ahead of any helper that opens a connection with gConStr.
        LoadSettings()
    End Sub

    Private Function Exec(ByVal sql As String, ParamArray values() As Object) As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            ' The identity query rides in the same batch and connection as the insert, which is
            ' what lets @@IDENTITY return the row just created.
            Dim cmd As New SqlCommand(sql & "; SELECT @@IDENTITY", con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return Convert.ToInt64(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>A child with one IFSP (coordinator scID) ending endDays from today and one speech service.</summary>
    Private Function NewChild(ByVal lastName As String, ByVal firstName As String, Optional ByVal endDays As Integer = 30, Optional ByVal scID As Long = 1) As Long
        Dim childID = Exec("INSERT INTO Child (LastName, FirstName, City, Evaluation) VALUES (@p0, @p1, 'Albany', 1)", lastName, firstName)
        ' DateEnd counts from today, so a negative endDays gives a plan that has already ended;
        ' the caseload test uses -10 for its expired child.
        Dim ifspID = Exec("INSERT INTO IFSP (ChildID, SvcCoordID, DateEnd) VALUES (@p0, @p1, @p2)", childID, scID, Date.Today.AddDays(endDays))
        ' The service is inserted with type 14 and the name 'Speech'; the keyword test expects the
        ' services grid to show it as 'N-Speech Language Pathology'.
        Exec("INSERT INTO Service (IFSPID, SvcName, SvcTypeID) VALUES (@p0, 'Speech', 14)", ifspID)
        Return childID
    End Function

    ''' <summary>A private field, or a private WithEvents control (a property).</summary>
    Private Shared Function Field(Of T)(ByVal obj As Object, ByVal name As String) As T
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim f = obj.GetType().GetField(name, flags)
        ' A field is looked up first and a property is the fallback, because WithEvents controls
        ' are reached as properties; if a name matches neither, GetProperty gives Nothing and the
        ' call throws.
        Return CType(If(f IsNot Nothing, f.GetValue(obj), obj.GetType().GetProperty(name, flags).GetValue(obj)), T)
    End Function

    ''' <summary>The forms of the given type that are open now, closed by the caller.</summary>
    Private Shared Function OpenForms(Of T As Form)() As List(Of T)
        ' The forms are copied into a list, so callers can close them while going through it.
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    Private Shared Function ChildNames(ByVal record As Child_MdiForm) As String()
        ' The names are sorted ordinally so the assertions compare against one fixed order
        ' whatever order the sections opened in; ordinal order puts capitals before lower case, so
        ' 'Child_IFSPService' sorts ahead of 'Child_eDocPdfViewer'.
        Return record.MdiChildren.Select(Function(f) f.Name).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub KeywordSearchShowsTheChildItsServicesAndEvaluationAndOpensItsRecord()
        Dim id = NewChild("Kw" & tag, "Ann")
        Using f As New Child_SimpleSearch()
            f.Show()
            ' The surrounding spaces and the lower-case 'kw' show the search still finds the child
            ' inserted as 'Kw' plus the tag.
            f.txtSearchString.Text = " kw" & tag & " "
            f.btnSearch.PerformClick()
            ' lblCounts holds the number of matches, and the unique tag makes exactly one child
            ' match.
            Assert.Equal("1", f.lblCounts.Text)
            Assert.Equal(id, CLng(Field(Of UltraGrid)(f, "UltraGrid1").ActiveRow.Cells("ChildID").Value))
            Dim services = CType(Field(Of UltraGrid)(f, "UltraGrid2").DataSource, DataTable)
            Assert.Equal("N-Speech Language Pathology", services.Rows(0)("Service"))
            Assert.Equal(1, CType(Field(Of UltraGrid)(f, "UltraGrid3").DataSource, DataTable).Rows.Count)

            f.btnOpenMdiForm.PerformClick()
            ' Single fails the test if the button opened no record window or more than one.
            Dim record = OpenForms(Of Child_MdiForm)().Single()
            Assert.Equal("Child: Kw" & tag & ", Ann", record.Text)
            Assert.Equal({"Child_Contact"}, ChildNames(record))
            record.Close()

            ' Appending 'x' gives a keyword that nothing matches, which checks the empty state: a
            ' zero count, the services grid cleared and the open button disabled.
            f.txtSearchString.Text = "kw" & tag & "x"
            f.btnSearch.PerformClick()
            Assert.Equal("0", f.lblCounts.Text)
            Assert.Null(Field(Of UltraGrid)(f, "UltraGrid2").DataSource)
            Assert.False(f.btnOpenMdiForm.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SelectionSearchMatchesAllOrAnyAndKeepsTheDialogOpenWhenNothingMatches()
        Dim id = NewChild("Sel" & tag, "Bo")
        Using f As New Child_SelectionSearch()
            f.Show()
            f.tbLastName.Text = "sel" & tag
            f.tbFirstName.Text = "Zed"
            ' In the dialog's starting mode the last name matches but 'Zed' does not, so nothing
            ' is found, the one message is shown and the dialog stays visible.
            Assert.Equal({"No Child_ Selections met the specified criteria."}, Messages(Sub() f.btnSearch.PerformClick()))
            Assert.True(f.Visible)

            f.rbMatchAny.Checked = True
            f.btnSearch.PerformClick()
            ' Under Match Any the last name alone is enough, so the dialog hides and opens the
            ' selection list read below.
            Assert.False(f.Visible)
        End Using
        Dim list = OpenForms(Of Child_SelectionList)().Single()
        Assert.Equal({id}, CType(list.dgChild_Selections.DataSource, IList(Of Child_Selection)).Select(Function(c) c.ChildID).ToArray())
        ' Refresh runs the search again and must still give exactly one row.
        list.btnRefresh.PerformClick()
        Assert.Equal(1, CType(list.dgChild_Selections.DataSource, IList(Of Child_Selection)).Count)
        list.Close()

        Dim dao As New Dao.Child_SelectionDao(New IxlaZo.Sql.DatabaseManager())
        Dim all As New Child_SelectionSearchCriteria With {.MatchAll = True, .LastName = "Sel" & tag, .FirstName = "Bo"}
        Assert.Equal(id, dao.ListChild_Selections(all).Single().ChildID)
        ' Criteria are packed into ValuesString and rebuilt by the string constructor; the
        ' underscore in the e-mail and the later FatherFN field must both survive the round trip.
        Dim back As New Child_SelectionSearchCriteria(New Child_SelectionSearchCriteria With {.Email = "a_b@x.org", .FatherFN = "Al"}.ValuesString)
        Assert.Equal({"a_b@x.org", "Al"}, {back.Email, back.FatherFN})
        ' With no criteria the listing still includes the inserted child.
        Assert.Contains(id, dao.ListChild_Selections().Select(Function(c) c.ChildID))
    End Sub

    <Fact>
    Public Sub CaseloadListsCurrentExpiredAndComingDueIfspsOfTheSignedInCoordinator()
        ' The caseload follows gUserName, so a fresh coordinator row carrying the tagged user name
        ' owns only the children made below.
        gUserName = "sc" & tag
        Dim sc = Exec("INSERT INTO SvcCoord (LastName, UserName) VALUES ('Coord', @p0)", gUserName)
        Dim current = NewChild("Cur" & tag, "Al", 60, sc)
        Dim expired = NewChild("Exp" & tag, "Bea", -10, sc)
        Dim due = NewChild("Due" & tag, "Cy", 20, sc)
        ' This child belongs to coordinator 1, not to the new coordinator, so it must never appear
        ' in this caseload.
        NewChild("Other" & tag, "Di", 20)
        ' Both windows are 30 days. Exp ended 10 days ago, which is inside the expired window. Due
        ' ends in 20 days, inside the coming-due window. Cur ends in 60 days, outside it. So the
        ' first view lists Cur and Due, which have not ended, the expired view lists only Exp, and
        ' the coming-due view lists only Due.
        gAssignedCaseDaysExpired = 30
        gAssignedCaseDaysComingDue = 30
        Using f As New Child_AssignedList()
            ' The grid's data source is read again on each call, because each option button
            ' replaces it.
            Dim ids = Function() CType(f.dgChildren_Assigned.DataSource, IList(Of Child_Assigned)).Select(Function(c) c.ChildID).ToArray()
            f.Show()
            Assert.Equal({current, due}, ids())
            f.optExpiredCase.Checked = True
            Assert.Equal({expired}, ids())
            f.optComingDueCase.Checked = True
            Assert.Equal({due}, ids())
            Assert.Equal("1", f.lblCounts.Text)

            ' A day count that is not a number is refused with one message, and the list stays as
            ' it was.
            f.txtDaysComingDue.Text = "soon"
            Assert.Single(Messages(Sub() f.Button1.PerformClick()))
            Assert.Equal({due}, ids())

            f.btnOpenMdiForm.PerformClick()
            Dim record = OpenForms(Of Child_MdiForm)().Single()
            Assert.Equal("Child: Due" & tag & ", Cy", record.Text)
            Assert.Equal({"Child_Contact"}, ChildNames(record))
            record.Close()

            ' A signed-in name with no coordinator row empties the list on refresh; with nothing
            ' selected, the open button then opens no record window.
            gUserName = "none" & tag
            f.btnRefresh.PerformClick()
            Assert.Empty(ids())
            f.btnOpenMdiForm.PerformClick()
            Assert.Empty(OpenForms(Of Child_MdiForm)())
        End Using
    End Sub

    <Fact>
    Public Sub RecordWindowOpensTheAskedSectionAndEachSideMenuSectionOnce()
        Dim id = NewChild("Rec" & tag, "Eve")
        ' The second argument picks the section the window opens on; 1 opens Child_IFSPService, as
        ' the next assertion checks.
        Using record As New Child_MdiForm(id, 1, 0, 0)
            ' The caption is already set before Show.
            Assert.Equal("Child: Rec" & tag & ", Eve", record.Text)
            record.Show()
            Assert.Equal({"Child_IFSPService"}, ChildNames(record))
            Dim buttons = record.UltraExplorerBar1.Controls.OfType(Of Button)().ToList()
            ' Every side-menu button is clicked twice, yet the expected list names each section
            ' once, so a second click must not add a second window.
            For Each b In buttons.Concat(buttons)
                b.PerformClick()
            Next
            Assert.Equal({"ActivityNote2BillHistoryList", "ChildSvcCoordActivityNoteList", "Child_Billing", "Child_Contact", "Child_IFSPService", "Child_eDocPdfViewer", "Child_eDocPrint"}, ChildNames(record))
        End Using
    End Sub

    <Fact>
    Public Sub PrintScreenCopiesTheWindowIntoTheImageItPrints()
        Using record As New Child_MdiForm(NewChild("Img" & tag, "Flo"), 5, 0, 0)
            record.Show()
            ' DoEvents lets the window paint before its image is copied.
            Application.DoEvents()
            ' GetFormImage is private, so it is invoked through reflection, and its result is read
            ' from the private formImage field.
            record.GetType().GetMethod("GetFormImage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(record, Nothing)
            Dim image = Field(Of System.Drawing.Bitmap)(record, "formImage")
            Dim colors As New HashSet(Of Integer)
            ' Every seventh pixel of the middle row is sampled; three or more distinct colours
            ' show the bitmap holds drawn window content rather than one flat fill.
            For x As Integer = 0 To image.Width - 1 Step 7
                colors.Add(image.GetPixel(x, image.Height \ 2).ToArgb())
            Next
            Assert.True(colors.Count >= 3, "the window's pixels")
        End Using
    End Sub
End Class
