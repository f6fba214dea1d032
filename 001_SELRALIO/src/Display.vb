Imports System.Data.SqlClient

''' <summary>
''' Routines that fill a form's grid or combo that the form passes in.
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

    ''' <summary>Gives a combo its lookup rows and the members it shows and keeps.</summary>
    Public Sub SetLookup(ByVal cb As IxlaZo.Windows.ComboBoxWithBlank, ByVal valueMember As String, ByVal displayMember As String, ByVal items As ICollection)
        cb.ValueMember = valueMember
        cb.DisplayMember = displayMember
        cb.Data = items
    End Sub
    ''' <summary>Reads a lookup's rows, one item made from each row.</summary>
    Public Function ReadLookup(Of T)(ByVal sSQL As String, ByVal make As Func(Of SqlDataReader, T), ByVal ParamArray params() As SqlParameter) As List(Of T)
        Dim lst As New List(Of T)
        Using conn As New SqlConnection(gConStr)
            conn.Open()
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.Parameters.AddRange(params)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            While dr.Read
                lst.Add(make(dr))
            End While
            dr.Close()
        End Using
        Return lst
    End Function
End Module
