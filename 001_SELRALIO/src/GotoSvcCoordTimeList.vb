' Lists service-coordination time records in a grid, and shows a header with details of one child.
' The records come from GotoSvcCoordTimeDao unless the caller supplies them. Adding and editing
' open modal dialogs. The grid's RowChanging and RowDeleting events then write each change through
' a new DatabaseManager, which is closed on every path. SetActionButtons runs after each load, add
' or delete to keep the edit and delete controls in step with the row count and the global
' administrator flag.
Imports SELRALIO.Models
Imports SELRALIO.Dao
Imports IxlaZo.Exceptions
Imports IxlaZo.Grid
Imports IxlaZo.Sql
Imports IxlaZo.Validation
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class GotoSvcCoordTimeList

    ''' <summary>
    ''' Shows a list supplied by the caller instead of querying the database; the child and activity
    ''' labels keep whatever text they already have.
    ''' </summary>
    Public Sub New(ByVal GotoSvcCoordTimes As IList(Of GotoSvcCoordTime))
        InitializeComponent()
        Init(GotoSvcCoordTimes)
    End Sub

    ''' <summary>
    ''' Both IDs are kept as label text, and AddItem and Display_SelectedCase later read them back
    ''' from there. With the defaults, both labels read "0".
    ''' </summary>
    Public Sub New(Optional ByVal iChildID As Long = 0, Optional ByVal iGotoActivityID As Long = 0)
        InitializeComponent()
        lblChildID.Text = iChildID.ToString
        lblActivityID.Text = iGotoActivityID.ToString
        gGotoActivityID = iGotoActivityID
        Init(Nothing)
    End Sub

    Private Sub Init(ByVal GotoSvcCoordTimes As IList(Of GotoSvcCoordTime))
        LoadTable(GotoSvcCoordTimes)

    End Sub

    ''' <summary>
    ''' The connection is closed in Finally even when the list call throws; that exception then
    ''' leaves the constructor unhandled. The grid setup below runs only after a successful load.
    ''' </summary>
    Private Sub LoadTable(ByVal GotoSvcCoordTimes As IList(Of GotoSvcCoordTime))
        Dim dbManager As New DatabaseManager
        Dim mappingName As String
        Try
            '----- create the dao object -----
            'dim if you want your code to remain readable 
            Dim dao As New GotoSvcCoordTimeDao(dbManager)

            '----- load the data -----
            'if we weren't passed values for the grid then go get them
            If (GotoSvcCoordTimes Is Nothing) Then
                GotoSvcCoordTimes = dao.ListGotoSvcCoordTimes()
            End If

        Finally
            '----- close the database -----
            'if you created the database, you need to close it.
            dbManager.CloseConnection()
        End Try

        '----- setup the table style -----
        'this is needed to setup all the columns
        mappingName = DataGridHelper.GetMappingNameForType(GotoSvcCoordTimes)
        dgGotoSvcCoordTimes.TableStyles.Clear()
        dgGotoSvcCoordTimes.TableStyles.Add(GetDataGridTableStyle(mappingName))

        '----- set the data source -----
        'setting the datasource will populate the grid's rows for it
        'holding a list of GotoSvcCoordTime objects
        dgGotoSvcCoordTimes.DataSource = GotoSvcCoordTimes

        '----- set the button states -----
        'enable the edit button based on if there's rows
        SetActionButtons(0)

        '----- adjust column widths -----
        DataGridHelper.MaximizeColumnWidths(dgGotoSvcCoordTimes, mappingName)
    End Sub

    ''' <summary>
    ''' actionItemDifference is added to the bound list's count, so a caller can include a row being
    ''' added (+1) or removed (-1) that the count may not show yet. Example: one row while
    ''' RowDeleting passes -1 gives 1 + -1 = 0, which disables edit. The cast expects a data source
    ''' that is set and implements the non-generic ICollection.
    ''' </summary>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)
        'disable edit button if grid is empty
        Dim hasItems As Boolean = CType(dgGotoSvcCoordTimes.DataSource, ICollection).Count + actionItemDifference <> 0
        btnEdit.Enabled = hasItems
        dgGotoSvcCoordTimes.ShowEditMenu = hasItems

        'show/hide delete button and control the delete menu option based on whether current user is an System Administrator
        If gIsAdministrator = 1 Then
            btnDelete.Enabled = True
            dgGotoSvcCoordTimes.ShowDeleteMenu = True
        Else
            btnDelete.Enabled = False
            dgGotoSvcCoordTimes.ShowDeleteMenu = False
        End If
    End Sub
    ''' <summary>
    ''' Every column is read-only, so cell edits cannot change a record; edits go through the
    ''' maintenance dialog instead. Columns appear in the order they are added.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        '----- create the table style object -----
        Dim tableStyle As New DataGridTableStyle
        tableStyle.MappingName = mappingName


        Dim col As DataGridNullableDateTimePickerColumn

        '----- setup DateSvc column -----
        col = New DataGridNullableDateTimePickerColumn
        col.MappingName = "DateSvc"
        col.HeaderText = "Date Svc"
        col.ReadOnly = True
        tableStyle.GridColumnStyles.Add(col)
        ' The validator is attached after the column joins the style; the validators come from
        ' form-level components.
        col.AddValidator(cmpDateSvc)


        ' dtGCTimeStart
        Dim dtTimeStartCol As New DataGridValidatedTextBoxColumn()
        dtTimeStartCol.MappingName = "SvcTimeStart"
        dtTimeStartCol.HeaderText = "Time Start"
        ' Shows a 12-hour clock with AM/PM, so a 14:05 start displays as 02:05 PM.
        dtTimeStartCol.Format = ("hh:mm tt")
        dtTimeStartCol.ReadOnly = True
        tableStyle.GridColumnStyles.Add(dtTimeStartCol)
        dtTimeStartCol.AddValidator(cmpSvcTimeStart)

        ' dtGCTimeEnd
        Dim dtTimeEndCol As New DataGridValidatedTextBoxColumn()
        dtTimeEndCol.MappingName = "SvcTimeEnd"
        dtTimeEndCol.HeaderText = "Time End"
        dtTimeEndCol.Format = ("hh:mm tt")
        dtTimeEndCol.ReadOnly = True
        tableStyle.GridColumnStyles.Add(dtTimeEndCol)
        dtTimeEndCol.AddValidator(cmpSvcTimeEnd)

        ' iActualDuration
        Dim intActualDurationCol As New DataGridNumericTextBoxColumn()
        intActualDurationCol.MappingName = "SvcDuration"
        intActualDurationCol.HeaderText = "Duration"
        ' Duration accepts only whole numbers.
        intActualDurationCol.IsDecimalAllowed = False
        intActualDurationCol.ReadOnly = True
        tableStyle.GridColumnStyles.Add(intActualDurationCol)
        intActualDurationCol.AddValidator(cmpSvcDuration)

        ' sInternalNotes
        Dim internalNoteCol As New DataGridValidatedTextBoxColumn()
        internalNoteCol.MappingName = "InternalNote"
        internalNoteCol.HeaderText = "Internal Note"
        internalNoteCol.ReadOnly = True
        tableStyle.GridColumnStyles.Add(internalNoteCol)


        '----- return the table style -----
        Return tableStyle
    End Function

    ''' <summary>
    ''' Fires when the grid commits a row. A new row is inserted and anything else is updated. On
    ''' failure the message is shown and the change is cancelled, so the row stays in edit mode.
    ''' </summary>
    Private Sub dgGotoSvcCoordTimes_RowChanging(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgGotoSvcCoordTimes.RowChanging
        Dim dbManager As New DatabaseManager
        Try
            Dim GotoSvcCoordTime As GotoSvcCoordTime = CType(rowItem, GotoSvcCoordTime)
            Dim dao As New GotoSvcCoordTimeDao(dbManager)

            If newRow Then
                dao.AddGotoSvcCoordTime(GotoSvcCoordTime)
                ' Only inserts bump the count for the button state, because updates do not change
                ' the number of rows.
                SetActionButtons(1)
            Else
                dao.UpdateGotoSvcCoordTime(GotoSvcCoordTime)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Saving Goto Svc Coord Time")
            e.Cancel = True 'leave user on edit screen to fix the problem
        Finally
            dbManager.CloseConnection()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Closes only if the pending row saves; a failed save in RowChanging keeps the form open.
        If dgGotoSvcCoordTimes.SaveCurrentRow() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            dgGotoSvcCoordTimes.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Goto Svc Coord Time")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the new record for the grid to add, or Nothing if the dialog is cancelled or fails.
    ''' </summary>
    Private Function dgGotoSvcCoordTimes_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgGotoSvcCoordTimes.AddItem
        Try
            ' The child and activity IDs are stored in shared globals before the dialog opens, so
            ' they are set while it runs.
            gSelectingNewChildID = CLng(lblChildID.Text)
            gSelectingNewActivityID = CLng(lblActivityID.Text)

            Dim GotoSvcCoordTime As GotoSvcCoordTime = GotoSvcCoordTimeMaintenance.ShowNewGotoSvcCoordTimeDialog(Me)
            If (GotoSvcCoordTime IsNot Nothing) Then
                SetActionButtons(1)
            End If
            Return GotoSvcCoordTime
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Goto Svc Coord Time")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The edit button and double-click both go through EditRowItem, which raises EditItem below.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Try
            dgGotoSvcCoordTimes.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Goto Svc Coord Time")
        End Try
    End Sub

    Private Sub dgGotoSvcCoordTimes_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgGotoSvcCoordTimes.DoubleClick
        Try
            dgGotoSvcCoordTimes.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Goto Svc Coord Time")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog edits the bound object itself; a Nothing result marks a cancel, and e.Cancel
    ''' tells the grid not to accept the change. A Nothing row is ignored.
    ''' </summary>
    Private Sub dgGotoSvcCoordTimes_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgGotoSvcCoordTimes.EditItem
        Try
            If (rowItem IsNot Nothing) Then
                Dim GotoSvcCoordTime As GotoSvcCoordTime = CType(rowItem, GotoSvcCoordTime)
                If (GotoSvcCoordTimeMaintenance.ShowGotoSvcCoordTimeDialog(Me, GotoSvcCoordTime) Is Nothing) Then
                    e.Cancel = True 'use clicked cancel so don't update the item
                End If
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Goto Svc Coord Time")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            dgGotoSvcCoordTimes.DeleteRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Goto Svc Coord Time")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by Id only. The button count drops by one only after the database delete succeeds;
    ''' otherwise the deletion is cancelled and the row stays.
    ''' </summary>
    Private Sub dgGotoSvcCoordTimes_RowDeleting(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgGotoSvcCoordTimes.RowDeleting
        Dim dbManager As New DatabaseManager
        Try
            Dim GotoSvcCoordTime As GotoSvcCoordTime = CType(rowItem, GotoSvcCoordTime)
            Dim dao As New GotoSvcCoordTimeDao(dbManager)
            dao.DeleteGotoSvcCoordTime(GotoSvcCoordTime.Id)
            SetActionButtons(-1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Deleting Goto Svc Coord Time")
            e.Cancel = True 'leave user on edit screen to fix the problem
        Finally
            dbManager.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds a freshly listed set of records without rebuilding the table style, which LoadTable
    ''' already installed. The cursor and connection are restored in Finally even if listing fails.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Dim dbManager As New DatabaseManager

        'show wait cursor
        Dim oldCursor As Cursor = Cursor
        Try
            Cursor = Cursors.WaitCursor

            '----- create the dao object -----
            'dim if you want your code to remain readable 
            Dim dao As New GotoSvcCoordTimeDao(dbManager)

            dgGotoSvcCoordTimes.DataSource = dao.ListGotoSvcCoordTimes()
            SetActionButtons(0)
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            'close database
            dbManager.CloseConnection()
            'restore old cursor
            Cursor = oldCursor
        End Try
    End Sub


    ''' <summary>
    ''' Runs when the form first loads and fills the child header; any error is shown in full rather
    ''' than stopping the form.
    ''' </summary>
    Private Sub GotoSvcCoordTimeList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Display_SelectedCase()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the stored procedure with the child ID label text as its parameter and copies fields
    ''' from the first returned row only. If no row comes back, the header labels keep their
    ''' existing text.
    ''' </summary>
    Private Sub Display_SelectedCase()
        'retrieving all infomation related to the selected Case
        Dim sqlCon As SqlConnection = Nothing
        Try
            Dim sqlStr As String
            Dim sqlCmd As SqlCommand
            Dim sqlRst As SqlDataReader


            sqlStr = "EXEC sp_EI_Display_Child_Info @ChildID"
            sqlCon = New SqlConnection(gConStr)
            sqlCon.Open()
            sqlCmd = New SqlCommand(sqlStr, sqlCon)
            sqlCmd.Parameters.AddWithValue("@ChildID", lblChildID.Text)
            sqlRst = sqlCmd.ExecuteReader()
            If sqlRst.Read() Then
                lblName.Text = sqlRst("ChildName").ToString
                lblNyeisID.Text = sqlRst("NyeisID").ToString
                lblEIID.Text = sqlRst("EIID").ToString
                lblDOB.Text = sqlRst("Dob").ToString
                lblAgeOut.Text = sqlRst("DateAgeOut").ToString
                lblRegion.Text = sqlRst("RegionName").ToString
            End If
            ' The connection is closed here and again in Finally; calling Close on a connection
            ' that is already closed has no effect.
            sqlRst.Close()
            sqlCon.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            If sqlCon IsNot Nothing Then
                sqlCon.Close()
            End If
        End Try
    End Sub

End Class
