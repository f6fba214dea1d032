''' <summary>
''' Drives the supervision-note window through adding, editing and deleting a note, and checks that
''' a blank note is refused. The constructor signs in as "supervisor" and opens the window for a
''' random child ID of at least 100,000,000, so the grid starts empty. Each test closes the window
''' itself. Notes reads the Note column from the grid's table. The Edit button toggles: the first
''' click loads the note into the text box, and the second click saves it and restores the "Edit
''' Note" caption.
''' </summary>
Public Class ChildSupervisionNoteTests
    Private ReadOnly form As Child_SupervisionNote

    Public Sub New()
        LoadSettings()
        gUserName = "supervisor"
        form = New Child_SupervisionNote(New Random().Next(100000000, Integer.MaxValue))
        form.Show()
    End Sub

    Private Function Notes() As String()
        Return CType(form.UltraGrid4Note.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("Note").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub ANoteIsAddedEditedAndDeleted()
        form.tbNote.Text = "Mother's call"
        form.btnInsertNote.PerformClick()
        Assert.Equal({"Mother's call"}, Notes())
        form.btnEditNote.PerformClick()
        Assert.Equal("Mother's call", form.tbNote.Text)
        form.tbNote.Text = "Mother's second call"
        form.btnEditNote.PerformClick()
        Assert.Equal("Edit Note", form.btnEditNote.Text)
        Assert.Equal({"Mother's second call"}, Notes())
        Assert.Equal({"Are you sure you want to delete this note?"}, Messages(Sub() form.btnDeleteNote.PerformClick()))
        Assert.Empty(Notes())
        form.Close()
    End Sub

    <Fact>
    Public Sub ABlankNoteIsRefused()
        form.btnEditNote.PerformClick()
        Assert.Equal("Edit Note", form.btnEditNote.Text)
        form.tbNote.Text = "  "
        Assert.Equal({"Please enter your note ... "}, Messages(Sub() form.btnInsertNote.PerformClick()))
        Assert.Empty(Notes())
        form.Close()
    End Sub
End Class
