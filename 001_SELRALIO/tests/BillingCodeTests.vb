Imports System.Reflection
Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports SELRALIO.Models

''' <summary>The billing code tables: lists and dialogs through their handlers, against the database.</summary>
Public Class BillingCodeTests
    ''' <summary>
    ''' Each xUnit test runs on a new instance, so every test gets its own eight hex characters;
    ''' they are added to codes and descriptions so exact-match lookups in the shared database find
    ''' only this run's rows.
    ''' </summary>
    Private ReadOnly tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        LoadSettings()
    End Sub

    ''' <summary>A maintenance dialog through its private constructor: add mode, or edit mode on obj.</summary>
    Private Shared Function Dialog(Of T As Form)(ParamArray args() As Object) As T
        ' With NonPublic and Instance, Activator picks the private constructor that matches args;
        ' no args gives add mode, one model object gives edit mode, and a mismatch throws
        ' MissingMethodException.
        Return CType(Activator.CreateInstance(GetType(T), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, args, Nothing), T)
    End Function

    ''' <summary>
    ''' Returns save's Boolean result and hands back in shown the messages the save displayed; the
    ''' lambda writes result, which is read after Messages has run it.
    ''' </summary>
    Private Shared Function Saved(ByVal save As Func(Of Boolean), ByRef shown As List(Of String)) As Boolean
        Dim result As Boolean
        shown = Messages(Sub() result = save())
        Return result
    End Function

    ''' <summary>
    ''' Saves through the add dialog, then reads the row back by its exact code; Single throws if
    ''' the tagged code matched no row or more than one.
    ''' </summary>
    Private Function NewProcCode(ByVal code As String, ByVal desc As String) As BillingProcCode
        Dim dlg = Dialog(Of BillingProcCodeMaintenance)()
        dlg.tbProcCode.Text = code
        dlg.tbProcDesc.Text = desc
        dlg.cbPt.Checked = True
        Assert.True(dlg.SaveChanges())
        Return New BillingProcCodeDao(New DatabaseManager()).ListBillingProcCodes(New BillingProcCodeSearchCriteria With {.ProcCode = code}).Single()
    End Function

    <Fact>
    Public Sub CptSearchMatchesAllOrAnyAndSaysWhenNothingMatches()
        Dim a = NewProcCode("A" & tag, "first " & tag)
        Dim b = NewProcCode("B" & tag, "second " & tag)
        Assert.True(a.Pt)
        Dim search As New BillingProcCodeSearch()
        search.Show()
        search.tbProcCode.Text = "A" & tag
        search.tbProcDesc.Text = "second " & tag
        search.rbMatchAll.Checked = True
        ' Match All with A's code and B's description: no row has both, so the search shows its
        ' no-match message.
        Assert.Equal({"No Billing Proc Codes met the specified criteria."}, Messages(Sub() search.btnSearch.PerformClick()))

        search.rbMatchAny.Checked = True
        ' Match Any is satisfied by either condition, so both rows are found and no message
        ' appears.
        Assert.Empty(Messages(Sub() search.btnSearch.PerformClick()))
        ' The results live in a private field of the search form, so reflection reads them; the
        ' assertion also requires a, saved first, to come before b.
        Dim found = CType(GetType(BillingProcCodeSearch).GetField("billingProcCodes", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(search), IList(Of BillingProcCode))
        Assert.Equal({a.ProcID, b.ProcID}, found.Select(Function(c) c.ProcID).ToArray())
        ' Sends the criteria through ValuesString and back through the string constructor; the
        ' description containing an underscore and the note must come back unchanged.
        Dim back As New BillingProcCodeSearchCriteria(New BillingProcCodeSearchCriteria With {.ProcDesc = "a_b", .Note = "n"}.ValuesString)
        Assert.Equal({"a_b", "n"}, {back.ProcDesc, back.Note})
        ' Closes list forms left open after the search so they don't carry over into other tests.
        For Each f In Application.OpenForms.OfType(Of BillingProcCodeList)().ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub CptEditedInTheGridIsSavedWhenTheRowChanges()
        Dim a = NewProcCode("C" & tag, "before")
        Dim b = NewProcCode("D" & tag, "other")
        Using list As New BillingProcCodeList(New List(Of BillingProcCode) From {a, b}, New BillingProcCodeSearchCriteria())
            list.Show()
            list.dgBillingProcCodes.Focus()
            ' Lets the form finish showing and take focus before the cell is changed.
            Application.DoEvents()
            Assert.False(list.btnDelete.Enabled)
            Assert.False(list.dgBillingProcCodes.AllowDeleteKey)
            ' Row 0, column 1 holds the description, which is checked as ProcDesc below.
            list.dgBillingProcCodes(0, 1) = "after"
            ' Moving to row 1 ends the edit of row 0; the save has to happen then, without any
            ' message.
            Assert.Empty(Messages(Sub() list.dgBillingProcCodes.CurrentCell = New DataGridCell(1, 1)))
        End Using
        Dim dao As New BillingProcCodeDao(New DatabaseManager())
        Assert.Equal("after", dao.ListBillingProcCodes(New BillingProcCodeSearchCriteria With {.ProcCode = "C" & tag}).Single().ProcDesc)
    End Sub

    <Fact>
    Public Sub ProcUnitAddEditAndDeleteOnlyForAnAdministrator()
        Dim dlg = Dialog(Of BillingProcUnitMaintenance)()
        ' Next excludes its upper bound, so units fall in 100000..899999, and the Single lookup
        ' can pick out this run's unit.
        Dim units As Integer = New Random().Next(100000, 900000)
        dlg.tbUnits.Text = units.ToString()
        Assert.True(dlg.SaveChanges())
        Dim unit = New BillingProcUnitDao(New DatabaseManager()).ListBillingProcUnits().Single(Function(u) u.Units = units)
        Dim edit = Dialog(Of BillingProcUnitMaintenance)(unit)
        edit.tbUnits.Text = (units + 1).ToString()
        Assert.True(edit.SaveChanges())

        ' Without administrator rights the list blocks deletion on all three paths: button,
        ' context menu and Delete key.
        gIsAdministrator = 0
        Using list As New BillingProcUnitList(New List(Of BillingProcUnit) From {unit})
            Assert.False(list.btnDelete.Enabled)
            Assert.False(list.dgBillingProcUnits.ShowDeleteMenu)
            Assert.False(list.dgBillingProcUnits.AllowDeleteKey)
        End Using
        gIsAdministrator = 1
        Using list As New BillingProcUnitList()
            list.Show()
            Dim rows = CType(list.dgBillingProcUnits.DataSource, IList(Of BillingProcUnit))
            list.dgBillingProcUnits.CurrentRowIndex = rows.IndexOf(rows.Single(Function(u) u.Units = units + 1))
            ' With no confirmation prompt, the click below deletes the row without waiting on a
            ' dialog.
            list.dgBillingProcUnits.PromptOnDelete = False
            Assert.True(list.btnDelete.Enabled)
            list.btnDelete.PerformClick()
            Assert.DoesNotContain(rows, Function(u) u.UnitID = unit.UnitID)
        End Using
        ' A new DAO read shows that the row is gone from the database and not only from the bound
        ' list.
        Assert.DoesNotContain(New BillingProcUnitDao(New DatabaseManager()).ListBillingProcUnits(), Function(u) u.UnitID = unit.UnitID)
    End Sub

    <Fact>
    Public Sub PmtIssueReasonSavedInTheDialogShowsInTheList()
        Dim dlg = Dialog(Of BillingPmtIssueReasonMaintenance)()
        dlg.tbReasonDesc.Text = "Reason " & tag
        Assert.True(dlg.SaveChanges())
        ' The list loads in its constructor, so the new reason can be checked without Show.
        Using list As New BillingPmtIssueReasonList()
            Assert.Contains(CType(list.dgBillingPmtIssueReasons.DataSource, IList(Of BillingPmtIssueReason)), Function(r) r.ReasonDesc = "Reason " & tag)
        End Using
    End Sub

    <Fact>
    Public Sub Icd10DuplicateIsRefusedAndIcd9TakesItsMatch()
        Dim dlg = Dialog(Of BillingDiagCode10Maintenance)()
        dlg.tbDiagCode.Text = "Z" & tag
        Assert.True(dlg.SaveChanges())
        Dim again = Dialog(Of BillingDiagCode10Maintenance)()
        ' The same code padded with spaces is still refused, so the duplicate check looks past
        ' surrounding blanks.
        again.tbDiagCode.Text = " Z" & tag & " "
        Dim shown As List(Of String) = Nothing
        Assert.False(Saved(AddressOf again.SaveChanges, shown))
        Assert.Equal({"Duplicate... This code already exists."}, shown)
        Dim icd10 As BillingDiagCode10
        Using list As New BillingDiagCode10List()
            icd10 = CType(list.dgBillingDiagCode10s.DataSource, IList(Of BillingDiagCode10)).Single(Function(d) d.DiagCode = "Z" & tag)
        End Using

        Dim icd9 = Dialog(Of BillingDiagCodeMaintenance)()
        icd9.tbDiagCode.Text = "N" & tag
        ' The ICD-9 code is linked to the ICD-10 code through the combo's SelectedValue, and the
        ' list must return that DiagID.
        icd9.cbDiagCode10ID.SelectedValue = icd10.DiagID
        Assert.True(icd9.SaveChanges())
        Using list As New BillingDiagCodeList()
            Assert.Equal(icd10.DiagID, CType(list.dgBillingDiagCodes.DataSource, IList(Of BillingDiagCode)).Single(Function(d) d.DiagCode = "N" & tag).DiagCode10ID)
        End Using
        Dim back9 As New BillingDiagCodeSearchCriteria(New BillingDiagCodeSearchCriteria With {.Note = "a_b", .Inactive = True}.ValuesString)
        Dim back10 As New BillingDiagCode10SearchCriteria(New BillingDiagCode10SearchCriteria With {.Note = "a_b", .Inactive = True}.ValuesString)
        Assert.Equal({"a_b", "True", "a_b", "True"}, {back9.Note, back9.Inactive.ToString(), back10.Note, back10.Inactive.ToString()})
    End Sub

    <Fact>
    Public Sub InputMethodKeepsTheIdTypedAndItsEditIsSaved()
        Dim id As Integer = New Random().Next(1000, 1000000)
        Dim dlg = Dialog(Of BillingInputMethodMaintenance)()
        dlg.tbId.Text = id.ToString()
        dlg.tbBillingInputMethodDesc.Text = "Fax"
        Assert.True(dlg.SaveChanges())
        ' A second save on the same dialog updates the row it just added; Single by Id shows that
        ' no second row was made.
        dlg.tbBillingInputMethodDesc.Text = "Fax " & tag
        Assert.True(dlg.SaveChanges())
        Using list As New BillingInputMethodList()
            Assert.Equal("Fax " & tag, CType(list.dgBillingInputMethods.DataSource, IList(Of BillingInputMethod)).Single(Function(m) m.Id = id).BillingInputMethodDesc)
        End Using
    End Sub

    <Fact>
    Public Sub OpraDisciplineNeedsItsDescriptionThenShowsInTheList()
        Dim dlg = Dialog(Of OpraProviderDisciplineMaintenance)()
        dlg.tbPositionID.Text = "7"
        Dim shown As List(Of String) = Nothing
        Assert.False(Saved(AddressOf dlg.SaveChanges, shown))
        ' The dialog lists each missing field under one heading and refuses the save until the
        ' description is filled in.
        Assert.Equal({"Please correct the following:" & Environment.NewLine & "Discipline Desc is required"}, shown)
        dlg.tbDisciplineDesc.Text = "Speech " & tag
        Assert.True(dlg.SaveChanges())
        Using list As New OpraProviderDisciplineList()
            ' The position typed as text comes back as the number 7.
            Assert.Equal(7, CType(list.dgOpraProviderDisciplines.DataSource, IList(Of OpraProviderDiscipline)).Single(Function(d) d.DisciplineDesc = "Speech " & tag).PositionID)
        End Using
    End Sub
End Class
