Imports System.Data.SqlClient

''' <summary>
''' Routines that fill a form's grid that the form passes in.
''' </summary>
Public Module Display
    ''' <summary>
    ''' Fills the grid with the child's supervision notes that are not deleted, newest first. The forms
    ''' take the note's ID from the grid's ID column.
    ''' </summary>
    Public Sub Display_ChildSupervisionNote(ByVal grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal childID As Long)
        Try
            Dim sSQL As String
            sSQL = "SELECT ID, DateEntered, EnteredBy, Note "
            sSQL = sSQL & " FROM [dbo].[ChildSupervisionNote] "
            sSQL = sSQL & " WHERE [ChildID] = @ChildID AND DateDeleted IS NULL "
            sSQL = sSQL & " ORDER BY DateEntered DESC, ID DESC"
            Using conn As New SqlConnection(gConStr)
                Dim da As New SqlDataAdapter(sSQL, conn)
                da.SelectCommand.Parameters.AddWithValue("@ChildID", childID)
                Dim ds As New DataSet
                da.Fill(ds, "list")
                grid.DataSource = ds.Tables(0)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Module
