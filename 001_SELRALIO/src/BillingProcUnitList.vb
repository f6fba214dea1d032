Imports SELRALIO.Models
Imports SELRALIO.Dao

Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions
Imports System.ComponentModel

''' <summary>
''' Lists billing proc units in a read-only grid. Adding and editing go through dialogs, and only
''' administrators can delete.
''' </summary>
Public Class BillingProcUnitList

#Region "Constructors"

    ''' <summary>
    ''' Shows the given list without querying the database for it.
    ''' </summary>
    Public Sub New(ByVal billingProcUnits As IList(Of BillingProcUnit))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Init(billingProcUnits)

    End Sub

    ''' <summary>
    ''' Loads the list from the database.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Init(Nothing)
    End Sub

#End Region

#Region "Methods"

    Private Sub Init(ByVal billingProcUnits As IList(Of BillingProcUnit))
        Me.LoadTable(billingProcUnits)
    End Sub

    Private Sub LoadTable(ByVal billingProcUnits As IList(Of BillingProcUnit))
        Dim dbManager As New DatabaseManager()

        Dim tableName As String

        Try
            ' Get the list of billing proc units from the database.
            Dim dao As New BillingProcUnitDao(dbManager)
            ' A list passed in by the caller is shown as it is, and the database is not queried.
            If billingProcUnits Is Nothing Then billingProcUnits = dao.ListBillingProcUnits

        Finally
            ' The connection is closed before the grid is set up, so it is not held while the form
            ' stays open.
            dbManager.CloseConnection()
        End Try


        ' Get the table name associated with the DataSource type.
        ' This type gets set as the DataMember in the DataGrid when the DataSource
        ' is set on the grid.
        tableName = DataGridHelper.GetMappingNameForType(billingProcUnits)

        ' Clear the table styles of the DataGrid and add a new one so the grid
        ' will show data from the list.
        dgBillingProcUnits.TableStyles.Clear()
        dgBillingProcUnits.TableStyles.Add(Me.GetDataGridTableStyle(tableName))

        ' Setting the DataSource on the grid will cause the grid to display
        ' values from the list.  The DataMember used here was set when 
        ' the TableStyle was set on the grid.
        dgBillingProcUnits.DataSource = billingProcUnits

        ' Don't show AddRow
        dgBillingProcUnits.ShowAddRow(False)

        ' Set the actions (New, Edit, Delete buttons) enabled based 
        ' on the datasource .
        SetActionButtons(0)

        ' Make the text in the grid fit in the cells.  It only works
        ' if the grid is empty.
        DataGridHelper.MaximizeColumnWidths(dgBillingProcUnits, tableName)
    End Sub

    ''' <summary>
    ''' actionItemDifference is the pending change to the row count: 0 after a load, 1 before a new
    ''' item is added, -1 before a row is removed. For example, one row and a pending delete gives 1
    ''' + -1 = 0.
    ''' </summary>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)
        ' Determine whether the datasource will be empty after the
        ' pending change.
        Dim enabled As Boolean = Not (CType(dgBillingProcUnits.DataSource, ICollection).Count + actionItemDifference = 0)

        ' Always can EDIT
        btnEdit.Enabled = True
        ' Editing is offered for every user, whatever the row count.
        dgBillingProcUnits.ShowEditMenu = True

        ' Can DELETE when: user is admin
        If gIsAdministrator = 1 Then
            btnDelete.Enabled = True
            dgBillingProcUnits.ShowDeleteMenu = True
        Else
            ' The grid's delete menu and Delete key are off as well as the button being disabled,
            ' so no path to DeleteRowItem is open to non-administrators.
            btnDelete.Enabled = False
            dgBillingProcUnits.ShowDeleteMenu = False
        End If
        dgBillingProcUnits.AllowDeleteKey = btnDelete.Enabled

    End Sub

    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        ' Create a new DataGridTableStyle and set it's MappingName to the mappingName passed in.
        ' The MappingName must be the same as the name of the table which the DataGrid
        ' will use as its DataMember.  If the MappingName doesn't match, the grid will not show
        ' the data.
        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.MappingName = mappingName

        'column style
        Dim colUnitID As New DataGridValidatedTextBoxColumn
        ' The mapping names must match the BillingProcUnit property names, or the column stays
        ' empty.
        colUnitID.MappingName = "UnitID"
        colUnitID.HeaderText = "Unit ID"
        ' Cells are read-only, so values change only through the maintenance dialogs.
        colUnitID.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colUnitID)

        'column style
        Dim colUnits As New DataGridValidatedTextBoxColumn
        colUnits.MappingName = "Units"
        colUnits.HeaderText = "Units"
        colUnits.ReadOnly = True
        myTableStyle.GridColumnStyles.Add(colUnits)


        Return myTableStyle
    End Function

#End Region

#Region "Event Handlers"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Raises the grid's AddItem event
            dgBillingProcUnits.AddRowItem()
        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Proc Unit")
        End Try
    End Sub

#Region "dgBillingProcUnits Events and Event Handlers"

    Private Function dgBillingProcUnits_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgBillingProcUnits.AddItem
        Try
            Dim newItem As BillingProcUnit

            ' Call BillingProcUnitMaintenance.ShowNewBillingProcUnitDialog() to display the NewBillingProcUnit
            ' form
            newItem = BillingProcUnitMaintenance.ShowNewBillingProcUnitDialog(Me)

            ' Set the actions (New, Edit, Delete buttons) enabled based 
            ' on the datasource.
            If Not newItem Is Nothing Then
                ' A cancelled dialog returns Nothing and leaves the row count unchanged.
                SetActionButtons(1)
            End If

            Return newItem

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Proc Unit")
            ' After an error this returns Nothing, the same value a cancelled dialog gives.
            Return Nothing
        End Try

    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Raises the grid's EditItem event
            dgBillingProcUnits.EditRowItem()
        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Unit")
        End Try
    End Sub


    Private Sub dgBillingProcUnits_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBillingProcUnits.DoubleClick
        Try
            dgBillingProcUnits.EditRowItem()
        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Unit")
        End Try
    End Sub

    Private Sub dgBillingProcUnits_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingProcUnits.EditItem
        Try
            ' With no row item, no dialog is shown and the edit is not cancelled.
            If rowItem IsNot Nothing Then
                ' This event is raised when the EditRowItem method is called on the DataGrid.
                ' Since the user has indicated that they want to edit a row, I call
                ' BillingProcUnitMaintenance.ShowBillingProcUnitDialog(), passing the row of data
                ' to edit.  If the Canceled property of the CancelEventArgs (e.Cancel) is
                ' set to True then the grid doesn't let the edit happen.
                If BillingProcUnitMaintenance.ShowBillingProcUnitDialog(Me, CType(rowItem, BillingProcUnit)) Is Nothing Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Unit")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Wrap in try/catch as error handling
        Try
            ' DeleteRowItem from the grid
            dgBillingProcUnits.DeleteRowItem()

            ' Catch and display any errors
        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Billing Proc Unit")
        End Try
    End Sub

    ''' <summary>
    ''' The row is removed from the database before the grid drops it. A failure cancels the grid
    ''' removal.
    ''' </summary>
    Private Sub dgBillingProcUnits_RowDeleting(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingProcUnits.RowDeleting
        Dim dbManager As New DatabaseManager()
        Try
            ' RowDeleting is raised when DeleteRowItem() is called on the DataGrid.

            '--------------------Get the selected BillingProcUnit
            Dim billingProcUnitDelete As BillingProcUnit = CType(rowItem, BillingProcUnit)

            '------Instantiate data access object
            Dim billingProcUnitDao As New BillingProcUnitDao(dbManager)
            '------Delete the billing proc unit from the database.
            billingProcUnitDao.DeleteBillingProcUnit(billingProcUnitDelete.UnitID)

            ' Set the actions (New, Edit, Delete buttons) enabled based 
            ' on the datasource .
            SetActionButtons(-1)

        Catch ex As Exception
            ' Alert of delete failure and cancel the delete.
            MessageBox.Show(ex.Message, "Error Deleting Billing Proc Unit")
            ' Cancelling keeps the row in the grid when the database delete fails, so the list
            ' matches the stored data. SetActionButtons(-1) is skipped in that case.
            e.Cancel = True
        Finally
            ' The connection is closed whether or not the delete succeeded.
            dbManager.CloseConnection()
        End Try

    End Sub

#End Region

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dbManager As New DatabaseManager()
        ' Get the current cursor
        Dim savedCursor As Cursor = Me.Cursor

        Try
            ' Set the cursor to wait
            Me.Cursor = Cursors.WaitCursor

            ' Get the list of billing proc units from the database and set it
            ' as the DataSource on the DataGrid.
            Dim dao As New BillingProcUnitDao(dbManager)
            ' The table style from LoadTable is kept. It matches only while the list has the type
            ' its mapping name was taken from.
            dgBillingProcUnits.DataSource = dao.ListBillingProcUnits

        Catch ex As Exception
            ' Show the ExceptionDialogBox so the user can see what the error was.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")

        Finally
            ' The cursor is restored even when loading fails, so it never stays on the wait
            ' cursor.
            dbManager.CloseConnection()

            ' Set the cursor back to what it was before changing to a different cursor
            Me.Cursor = savedCursor
        End Try
    End Sub


#End Region

End Class
