Imports SELRALIO.Models
Imports SELRALIO.Dao

Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions

''' <summary>
''' Lists the OPRA provider disciplines in a read-only grid. Adding and editing go through OpraProviderDisciplineMaintenance.
''' </summary>
Public Class OpraProviderDisciplineList

    ''' <summary>
    ''' The grid is filled inside the constructor, so opening the form runs the query, and an
    ''' exception from the DAO leaves New without a form.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' LoadTable has to follow InitializeComponent, because it works on
        ' dgOpraProviderDisciplines, which the designer code creates.
        Me.LoadTable()
    End Sub

    ''' <summary>
    ''' Reads the whole list once, gives the grid a style matching that list, binds it, and shuts
    ''' off the add row and deletion, so rows are added only through btnNew and its AddItem handler.
    ''' </summary>
    Private Sub LoadTable()
        Dim dbManager As New DatabaseManager()
        Dim opraProviderDisciplines As IList(Of OpraProviderDiscipline)
        Try
            opraProviderDisciplines = New OpraProviderDisciplineDao(dbManager).ListOpraProviderDisciplines()
        Finally
            ' Closed in Finally whether or not the query throws; the grid is set up only after a
            ' successful read.
            dbManager.CloseConnection()
        End Try

        ' The table style applies only when its MappingName matches the name taken from the list's type.
        Dim tableName As String = DataGridHelper.GetMappingNameForType(opraProviderDisciplines)
        ' WinForms refuses a second table style with the same MappingName, so clearing first lets
        ' the style be rebuilt without that error.
        dgOpraProviderDisciplines.TableStyles.Clear()
        dgOpraProviderDisciplines.TableStyles.Add(Me.GetDataGridTableStyle(tableName))
        dgOpraProviderDisciplines.DataSource = opraProviderDisciplines
        ' With the add row hidden, btnNew is the only way to add, and it goes through the
        ' maintenance dialog.
        dgOpraProviderDisciplines.ShowAddRow(False)

        ' Rows are not deleted from this list.
        dgOpraProviderDisciplines.ShowDeleteMenu = False
        dgOpraProviderDisciplines.AllowDeleteKey = False

        ' Gets the same tableName, so it works on the style that was just added.
        DataGridHelper.MaximizeColumnWidths(dgOpraProviderDisciplines, tableName)
    End Sub

    ''' <summary>
    ''' Each column's MappingName has to match a property of OpraProviderDiscipline for the grid to
    ''' fill it; both columns are read-only, so changes happen only in the edit dialog.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = mappingName

        Dim colDisciplineDesc As New DataGridValidatedTextBoxColumn
        colDisciplineDesc.MappingName = "DisciplineDesc"
        colDisciplineDesc.HeaderText = "Discipline Desc"
        colDisciplineDesc.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colDisciplineDesc)

        Dim colPositionID As New DataGridValidatedTextBoxColumn
        colPositionID.MappingName = "PositionID"
        colPositionID.HeaderText = "Position ID"
        colPositionID.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colPositionID)

        Return myTableStyle
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Raises the grid's AddItem event
            dgOpraProviderDisciplines.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Opra Provider Discipline")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog saves the new row; the grid appends what it returns, or nothing when it was cancelled.
    ''' </summary>
    Private Function dgOpraProviderDisciplines_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgOpraProviderDisciplines.AddItem
        Try
            Return OpraProviderDisciplineMaintenance.ShowNewOpraProviderDisciplineDialog(Me)
        Catch ex As Exception
            ' An exception returns Nothing, so the grid treats it like a cancelled dialog and
            ' appends no row.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Opra Provider Discipline")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The grid's DoubleClick is handled here too, so double-clicking a row follows the same edit
    ''' path as the button.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, dgOpraProviderDisciplines.DoubleClick
        Try
            ' Raises the grid's EditItem event
            dgOpraProviderDisciplines.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Opra Provider Discipline")
        End Try
    End Sub

    Private Sub dgOpraProviderDisciplines_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgOpraProviderDisciplines.EditItem
        Try
            ' A dialog that returns Nothing cancels the edit.
            If rowItem IsNot Nothing AndAlso OpraProviderDisciplineMaintenance.ShowOpraProviderDisciplineDialog(Me, CType(rowItem, OpraProviderDiscipline)) Is Nothing Then
                ' Tells the grid that the edit did not happen.
                e.Cancel = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Opra Provider Discipline")
        End Try
    End Sub

    ''' <summary>
    ''' Refresh keeps the existing table style and only rebinds, which works as long as the DAO
    ''' returns a list of the same type, so the mapping name still matches.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dbManager As New DatabaseManager()
        Dim savedCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            dgOpraProviderDisciplines.DataSource = New OpraProviderDisciplineDao(dbManager).ListOpraProviderDisciplines()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            dbManager.CloseConnection()
            ' Restored in Finally, so a failed refresh still gives back the cursor the form had
            ' before.
            Me.Cursor = savedCursor
        End Try
    End Sub

End Class
