' Shows billing payment issue reasons in a read-only grid and handles adding, editing, deleting
' and refreshing them. The constructors call LoadTable, which either uses a list the caller passes
' or reads all reasons through BillingPmtIssueReasonDao, then attaches a table style and the list
' to the grid. Add, edit and delete go through the grid's AddItem, EditItem and RowDeleting
' events, which open maintenance dialogs or call the DAO. After every data change,
' SetActionButtons recomputes which edit and delete controls are enabled from the grid's item
' count.
Imports System.ComponentModel
Imports System.Data.OleDb

Imports IxlaZo.Collections
Imports IxlaZo.Exceptions
Imports IxlaZo.Grid
Imports IxlaZo.Models
Imports IxlaZo.Sql

Imports SELRALIO.Models
Imports SELRALIO.Dao

Public Class BillingPmtIssueReasonList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the given list as the grid's data, so no database read happens for it.
    ''' </summary>
    Public Sub New(ByVal billingPmtIssueReasons As IList(Of BillingPmtIssueReason))
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Init(billingPmtIssueReasons)
    End Sub

    ''' <summary>
    ''' Passing Nothing makes LoadTable read every reason from the database.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Init(Nothing)
    End Sub

    Private Sub Init(ByVal billingPmtIssueReasons As IList(Of BillingPmtIssueReason))

        LoadTable(billingPmtIssueReasons)
    End Sub

    ''' <summary>
    ''' A DatabaseManager is created and closed even when a list was supplied and nothing is read.
    ''' The Finally closes the connection before the grid is touched, so a failed read never leaves
    ''' it open.
    ''' </summary>
    Private Sub LoadTable(ByVal billingPmtIssueReasons As IList(Of BillingPmtIssueReason))

        Dim databaseMgr As New DatabaseManager

        Try
            Dim billingPmtIssueReasonDao As New BillingPmtIssueReasonDao(databaseMgr)

            If billingPmtIssueReasons Is Nothing Then
                billingPmtIssueReasons = billingPmtIssueReasonDao.ListBillingPmtIssueReasons()
            End If
        Finally
            databaseMgr.CloseConnection()
        End Try

        ' The mapping name comes from the list's type and must equal the table style's
        ' MappingName, or the grid will not apply the column definitions below.
        Dim dataGridMappingName As String = DataGridHelper.GetMappingNameForType(billingPmtIssueReasons)

        ' Clearing first keeps repeated loads from stacking duplicate table styles.
        dgBillingPmtIssueReasons.TableStyles.Clear()
        dgBillingPmtIssueReasons.TableStyles.Add(GetDataGridTableStyle(dataGridMappingName))
        dgBillingPmtIssueReasons.DataSource = billingPmtIssueReasons

        dgBillingPmtIssueReasons.ShowAddRow(False) 'to prevent Unobtrusive filtering auto-add.
        SetActionButtons(0)

        'Use helper method to dynamically widen grid columns to fit largest value
        DataGridHelper.MaximizeColumnWidths(dgBillingPmtIssueReasons, dataGridMappingName)
    End Sub

    ''' <summary>
    ''' The offset lets a caller count an add or delete it is still completing. For example, an
    ''' empty list with an offset of 1 gives 1, which enables Edit. A one-item list with an offset
    ''' of -1 gives 0, which disables Edit and Delete. The DataSource must implement ICollection for
    ''' the cast to work.
    ''' </summary>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)

        Dim dataExists As Boolean = ((CType(dgBillingPmtIssueReasons.DataSource, System.Collections.ICollection).Count + actionItemDifference) <> 0)

        btnEdit.Enabled = dataExists
        dgBillingPmtIssueReasons.ShowEditMenu = dataExists

        ' Delete button and delete menu are enabled only when rows exist and gIsAdministrator is
        ' exactly 1; any other value disables both.
        If gIsAdministrator = 1 Then
            btnDelete.Enabled = dataExists
            dgBillingPmtIssueReasons.ShowDeleteMenu = dataExists
        Else
            btnDelete.Enabled = False
            dgBillingPmtIssueReasons.ShowDeleteMenu = False
        End If
        ' The Delete key follows the Delete button, so it is also off for non-administrators.
        dgBillingPmtIssueReasons.AllowDeleteKey = btnDelete.Enabled

    End Sub

    ''' <summary>
    ''' The column MappingNames must match the property names of BillingPmtIssueReason. Both columns
    ''' are read-only, so changes are made only through the maintenance dialogs.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim dataGridTableStyle As New DataGridTableStyle
        dataGridTableStyle.MappingName = mappingName

        Dim column1 As New DataGridValidatedTextBoxColumn()
        column1.MappingName = "ReasonID"
        column1.HeaderText = "Reason ID"
        column1.ReadOnly = True
        dataGridTableStyle.GridColumnStyles.Add(column1)

        Dim column2 As New DataGridValidatedTextBoxColumn()
        column2.MappingName = "ReasonDesc"
        column2.HeaderText = "Reason Desc"
        column2.ReadOnly = True
        dataGridTableStyle.GridColumnStyles.Add(column2)

        Return dataGridTableStyle
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region " Add "
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            dgBillingPmtIssueReasons.AddRowItem()

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Pmt Issue Reason")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the object from the new-reason dialog, or Nothing when that dialog returns Nothing
    ''' or an error was shown. The +1 offset covers an item that the list does not yet count.
    ''' </summary>
    Private Function dgBillingPmtIssueReasons_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgBillingPmtIssueReasons.AddItem
        Try
            Dim billingPmtIssueReason As BillingPmtIssueReason = BillingPmtIssueReasonMaintenance.ShowNewBillingPmtIssueReasonDialog(Me)

            If (Not billingPmtIssueReason Is Nothing) Then
                SetActionButtons(1)
            End If

            Return billingPmtIssueReason
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Pmt Issue Reason")
            Return Nothing
        End Try
    End Function


#End Region

#Region " Edit "
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Try
            dgBillingPmtIssueReasons.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Pmt Issue Reason")
        End Try
    End Sub

    Private Sub dgBillingPmtIssueReasons_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBillingPmtIssueReasons.DoubleClick

        Try
            dgBillingPmtIssueReasons.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Pmt Issue Reason")
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing rowItem leaves the edit uncancelled and opens no dialog. A Nothing result from the
    ''' dialog cancels the edit. An exception is shown but does not set Cancel.
    ''' </summary>
    Private Sub dgBillingPmtIssueReasons_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingPmtIssueReasons.EditItem
        Try
            If (Not rowItem Is Nothing) Then
                Dim billingPmtIssueReasonToEdit As BillingPmtIssueReason = CType(rowItem, BillingPmtIssueReason)

                Dim billingPmtIssueReason As BillingPmtIssueReason = BillingPmtIssueReasonMaintenance.ShowBillingPmtIssueReasonDialog(Me, billingPmtIssueReasonToEdit)
                If billingPmtIssueReason Is Nothing Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Pmt Issue Reason")
        End Try
    End Sub

#End Region

#Region " Delete "
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            'Triggers dgBillingPmtIssueReasons_RowDeleting event.
            dgBillingPmtIssueReasons.DeleteRowItem()

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Billing Pmt Issue Reason")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by ReasonID in the database. The -1 button update runs only after the DAO call
    ''' returns without error. On failure, the message is shown and Cancel is set so the row stays
    ''' in the grid. The connection is closed in every case.
    ''' </summary>
    Private Sub dgBillingPmtIssueReasons_RowDeleting(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingPmtIssueReasons.RowDeleting

        Dim databaseMgr As New DatabaseManager

        Try
            'Primary key from grid data already past validation. This is the key from the database.
            Dim billingPmtIssueReasonToDelete As BillingPmtIssueReason = CType(rowItem, BillingPmtIssueReason)

            Dim billingPmtIssueReasonDao As New BillingPmtIssueReasonDao(databaseMgr)
            billingPmtIssueReasonDao.DeleteBillingPmtIssueReason(billingPmtIssueReasonToDelete.ReasonID)

            SetActionButtons(-1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Deleting Billing Pmt Issue Reason")
            e.Cancel = True
        Finally
            databaseMgr.CloseConnection()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Reloads the full list from the database. The cursor is saved before the try so the Finally
    ''' can restore it even when listing fails.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim databaseMgr As New DatabaseManager

        'Save original cursor value to restore at end.
        Dim originalCursor As Cursor = Me.Cursor

        Try
            'Set the Cursor to Wait, this is a long process.
            Me.Cursor = Cursors.WaitCursor
            Dim billingPmtIssueReasonDao As New BillingPmtIssueReasonDao(databaseMgr)
            ' Only the DataSource is replaced; the table style set in LoadTable stays as it was. If
            ' listing throws, the grid keeps its previous data.
            dgBillingPmtIssueReasons.DataSource = billingPmtIssueReasonDao.ListBillingPmtIssueReasons()
            ' Recomputed with no offset because the new list already holds the current count.
            SetActionButtons(0)
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            databaseMgr.CloseConnection()
            'Restore original cursor
            Me.Cursor = originalCursor
        End Try

    End Sub
End Class
