Imports SELRALIO.Models
Imports SELRALIO.Dao

Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions

''' <summary>
''' Lists the billing input methods in a read-only grid. Adding and editing go through BillingInputMethodMaintenance.
''' </summary>
Public Class BillingInputMethodList

    ''' <summary>
    ''' Loading happens in the constructor, and a query error there is not caught, so New throws.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.LoadTable()
    End Sub

    ''' <summary>
    ''' The whole list is read, and the connection is closed in Finally, before the grid is
    ''' configured.
    ''' </summary>
    Private Sub LoadTable()
        Dim dbManager As New DatabaseManager()
        ' Declared outside Try so the list can be used after the Finally.
        Dim billingInputMethods As IList(Of BillingInputMethod)
        Try
            billingInputMethods = New BillingInputMethodDao(dbManager).ListBillingInputMethods()
        Finally
            dbManager.CloseConnection()
        End Try

        ' The table style applies only when its MappingName matches the name taken from the list's type.
        Dim tableName As String = DataGridHelper.GetMappingNameForType(billingInputMethods)
        dgBillingInputMethods.TableStyles.Clear()
        dgBillingInputMethods.TableStyles.Add(Me.GetDataGridTableStyle(tableName))
        dgBillingInputMethods.DataSource = billingInputMethods
        ' There is no blank row for typing, because new methods are added only via btnNew and the
        ' maintenance dialog.
        dgBillingInputMethods.ShowAddRow(False)

        ' Rows are not deleted from this list.
        dgBillingInputMethods.ShowDeleteMenu = False
        ' Disabling the Delete key along with the delete menu leaves no way to remove rows here.
        dgBillingInputMethods.AllowDeleteKey = False

        ' Runs after binding so the widths fit the loaded methods.
        DataGridHelper.MaximizeColumnWidths(dgBillingInputMethods, tableName)
    End Sub

    ''' <summary>
    ''' Two read-only columns, the Id and the description. Changes are made in the maintenance
    ''' dialog.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = mappingName

        Dim colId As New DataGridValidatedTextBoxColumn
        colId.MappingName = "Id"
        colId.HeaderText = "Id"
        colId.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colId)

        Dim colBillingInputMethodDesc As New DataGridValidatedTextBoxColumn
        colBillingInputMethodDesc.MappingName = "BillingInputMethodDesc"
        colBillingInputMethodDesc.HeaderText = "Billing Input Method Desc"
        colBillingInputMethodDesc.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colBillingInputMethodDesc)

        Return myTableStyle
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Raises the grid's AddItem event
            dgBillingInputMethods.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Input Method")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog saves the new row; the grid appends what it returns, or nothing when it was cancelled.
    ''' </summary>
    Private Function dgBillingInputMethods_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgBillingInputMethods.AddItem
        Try
            ' Whatever the dialog returns is handed to the grid as the new row. On an error the
            ' Catch returns Nothing so no row is added.
            Return BillingInputMethodMaintenance.ShowNewBillingInputMethodDialog(Me)
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Input Method")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The Edit button and a double-click on the grid share this handler.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, dgBillingInputMethods.DoubleClick
        Try
            ' Raises the grid's EditItem event
            dgBillingInputMethods.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Input Method")
        End Try
    End Sub

    ''' <summary>
    ''' With no current row, rowItem is Nothing, no dialog opens and the edit is not cancelled. A
    ''' row of another type fails the cast and is reported by the Catch.
    ''' </summary>
    Private Sub dgBillingInputMethods_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingInputMethods.EditItem
        Try
            ' A dialog that returns Nothing cancels the edit.
            If rowItem IsNot Nothing AndAlso BillingInputMethodMaintenance.ShowBillingInputMethodDialog(Me, CType(rowItem, BillingInputMethod)) Is Nothing Then
                ' Cancel tells the grid the edit was not carried out.
                e.Cancel = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Input Method")
        End Try
    End Sub

    ''' <summary>
    ''' Queries the methods anew through a fresh DAO. The Finally closes the connection and puts
    ''' back the saved cursor even after an error.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dbManager As New DatabaseManager()
        Dim savedCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A failing query skips this assignment, so the grid keeps the rows it had.
            dgBillingInputMethods.DataSource = New BillingInputMethodDao(dbManager).ListBillingInputMethods()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            dbManager.CloseConnection()
            Me.Cursor = savedCursor
        End Try
    End Sub

End Class
