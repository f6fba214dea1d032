Imports SELRALIO.Models
Imports SELRALIO.Dao

Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions

''' <summary>
''' Lists the ICD-10 diagnosis codes in a read-only grid. Adding and editing go through BillingDiagCode10Maintenance.
''' </summary>
Public Class BillingDiagCode10List

    ''' <summary>
    ''' The list is loaded in the constructor. A query failure is not caught here, so it escapes
    ''' New.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.LoadTable()
    End Sub

    ''' <summary>
    ''' The connection is closed in Finally before any grid work, so the list is fully read and
    ''' binding never holds the connection open.
    ''' </summary>
    Private Sub LoadTable()
        Dim dbManager As New DatabaseManager()
        ' Declared outside Try so it stays in scope after the Finally.
        Dim billingDiagCode10s As IList(Of BillingDiagCode10)
        Try
            billingDiagCode10s = New BillingDiagCode10Dao(dbManager).ListBillingDiagCode10s()
        Finally
            dbManager.CloseConnection()
        End Try

        ' The table style applies only when its MappingName matches the name taken from the list's type.
        Dim tableName As String = DataGridHelper.GetMappingNameForType(billingDiagCode10s)
        dgBillingDiagCode10s.TableStyles.Clear()
        dgBillingDiagCode10s.TableStyles.Add(Me.GetDataGridTableStyle(tableName))
        dgBillingDiagCode10s.DataSource = billingDiagCode10s
        ' There is no blank new row, because additions go only through btnNew and the maintenance
        ' dialog.
        dgBillingDiagCode10s.ShowAddRow(False)

        ' Rows are not deleted from this list.
        dgBillingDiagCode10s.ShowDeleteMenu = False
        ' Turns off the Delete key as well as the delete menu, so neither path removes a row.
        dgBillingDiagCode10s.AllowDeleteKey = False

        ' Runs after DataSource is set so the widths can fit the loaded codes.
        DataGridHelper.MaximizeColumnWidths(dgBillingDiagCode10s, tableName)
    End Sub

    ''' <summary>
    ''' Builds four read-only columns. Changes happen in the maintenance dialog, not in the cells.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = mappingName

        Dim colDiagCode As New DataGridValidatedTextBoxColumn
        colDiagCode.MappingName = "DiagCode"
        colDiagCode.HeaderText = "Diag Code"
        colDiagCode.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colDiagCode)

        Dim colDiagDesc As New DataGridValidatedTextBoxColumn
        colDiagDesc.MappingName = "DiagDesc"
        colDiagDesc.HeaderText = "Diag Desc"
        colDiagDesc.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colDiagDesc)

        Dim colNote As New DataGridValidatedTextBoxColumn
        colNote.MappingName = "Note"
        colNote.HeaderText = "Note"
        colNote.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colNote)

        ' A bool column shows Inactive as a check box rather than as text.
        Dim colInactive As New DataGridBoolColumn
        colInactive.MappingName = "Inactive"
        colInactive.HeaderText = "Inactive"
        colInactive.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colInactive)

        Return myTableStyle
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Raises the grid's AddItem event
            dgBillingDiagCode10s.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Diag Code10")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog saves the new row; the grid appends what it returns, or nothing when it was cancelled.
    ''' </summary>
    Private Function dgBillingDiagCode10s_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgBillingDiagCode10s.AddItem
        ' Returning Nothing after an error means the grid gets no new row.
        Try
            Return BillingDiagCode10Maintenance.ShowNewBillingDiagCode10Dialog(Me)
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Diag Code10")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' One handler serves both the Edit button and a double-click on the grid.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, dgBillingDiagCode10s.DoubleClick
        Try
            ' Raises the grid's EditItem event
            dgBillingDiagCode10s.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Diag Code10")
        End Try
    End Sub

    ''' <summary>
    ''' rowItem is Nothing when no row is current. In that case no dialog opens and the edit is not
    ''' cancelled. A row that is not a BillingDiagCode10 fails the cast and lands in the Catch.
    ''' </summary>
    Private Sub dgBillingDiagCode10s_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingDiagCode10s.EditItem
        Try
            ' A dialog that returns Nothing cancels the edit.
            If rowItem IsNot Nothing AndAlso BillingDiagCode10Maintenance.ShowBillingDiagCode10Dialog(Me, CType(rowItem, BillingDiagCode10)) Is Nothing Then
                ' Setting Cancel marks the edit as not done for the grid.
                e.Cancel = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Diag Code10")
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads the codes through a fresh DAO. The connection is closed and the cursor restored in
    ''' Finally whether or not the query throws.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dbManager As New DatabaseManager()
        Dim savedCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A failed query leaves DataSource unchanged, so the grid keeps its current rows.
            dgBillingDiagCode10s.DataSource = New BillingDiagCode10Dao(dbManager).ListBillingDiagCode10s()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            dbManager.CloseConnection()
            Me.Cursor = savedCursor
        End Try
    End Sub

End Class
