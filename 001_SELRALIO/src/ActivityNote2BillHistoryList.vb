Imports SELRALIO.Models
Imports SELRALIO.Dao
Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions
Imports System.Data.SqlClient

''' <summary>
''' The activity-note-to-billing history of one child: a read-only list of the child's bills of
''' service-coordination activity notes, newest first, under the child's header.
''' </summary>
Public Class ActivityNote2BillHistoryList

    ''' <summary>
    ''' The child whose bill history and header this window shows. It is set once in the
    ''' constructor, and both the grid query and the header query read it.
    ''' </summary>
    Private mChildID As Long = 0

    Public Sub New(ByVal childID As Long)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mChildID = childID
        ' mChildID must be assigned before this call, because the query copies it into
        ' gSelectingChildID. A query failure here is not caught, so it escapes the constructor.
        LoadTable()
    End Sub

    ''' <summary>
    ''' The DAO lists the bills of gSelectingChildID, so it is set to this window's child first.
    ''' </summary>
    Private Function ListActivityNote2BillsHistory() As IList(Of ActivityNote2BillHistory)
        ' The Finally closes the connection whether or not the query throws. An exception still
        ' reaches the caller, which is either the constructor or the Refresh handler.
        Dim db As New DatabaseManager
        Try
            ' The global keeps this child after the call returns, so any later code that reads
            ' gSelectingChildID sees this window's child.
            gSelectingChildID = mChildID
            Return New ActivityNote2BillHistoryDao(db).ListActivityNote2BillsHistory()
        Finally
            db.CloseConnection()
        End Try
    End Function

    Private Sub LoadTable()
        Dim history As IList(Of ActivityNote2BillHistory) = ListActivityNote2BillsHistory()
        ' The grid picks a table style by name, so the style built below is given the name derived
        ' from the list's type.
        Dim mappingName As String = DataGridHelper.GetMappingNameForType(history)

        dgActivityNote2BillsHistory.TableStyles.Clear()
        dgActivityNote2BillsHistory.TableStyles.Add(GetDataGridTableStyle(mappingName))
        dgActivityNote2BillsHistory.DataSource = history
        ' Rows come only from the query, so the grid offers no blank row for new entries.
        dgActivityNote2BillsHistory.ShowAddRow(False)
        DataGridHelper.MaximizeColumnWidths(dgActivityNote2BillsHistory, mappingName)
    End Sub

    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim ts As New DataGridTableStyle
        ts.MappingName = mappingName
        ' Every column is read-only: the history is only looked at here.
        AddColumn(ts, "BillNum", "Bill Num", Nothing)
        ' Both date columns use the format MM/dd/yyyy, so a service on 5 March 2014 shows as
        ' 03/05/2014. DateCreated below has no format and shows the value's default text.
        AddColumn(ts, "DateSvc", "Date Svc", "MM/dd/yyyy")
        AddColumn(ts, "SvcName", "Service", Nothing)
        AddColumn(ts, "SCName", "Svc Coord", Nothing)
        AddColumn(ts, "TotalMinutes", "Minutes", Nothing)
        AddColumn(ts, "TotalUnits", "Units", Nothing)
        AddColumn(ts, "BillStatus", "Bill Status", Nothing)
        AddColumn(ts, "DateBilled", "Date Billed", "MM/dd/yyyy")
        AddColumn(ts, "BillingID", "Billing ID", Nothing)
        AddColumn(ts, "SessionID", "Session ID", Nothing)
        AddColumn(ts, "DateCreated", "Date Created", Nothing)
        AddColumn(ts, "BillDesc", "Bill Desc", Nothing)
        AddColumn(ts, "ErrorDesc", "Error Desc", Nothing)
        AddColumn(ts, "Comment", "Comment", Nothing)
        Return ts
    End Function

    ''' <summary>
    ''' A column shows data only when its MappingName equals a property name of the listed rows. A
    ''' Nothing format leaves the column's default formatting.
    ''' </summary>
    Private Sub AddColumn(ByVal ts As DataGridTableStyle, ByVal mappingName As String, ByVal headerText As String, ByVal format As String)
        Dim col As New DataGridValidatedTextBoxColumn
        col.MappingName = mappingName
        col.HeaderText = headerText
        If format IsNot Nothing Then col.Format = format
        ' Null values show as blank instead of the grid's default null text.
        col.NullText = ""
        col.ReadOnly = True
        ts.GridColumnStyles.Add(col)
    End Sub

    ''' <summary>
    ''' Fills the header labels from one row of the stored procedure. Any failure shows the full
    ''' exception text and leaves the window open.
    ''' </summary>
    Private Sub Display_SelectedCase()
        Dim conChildInfo As SqlConnection = Nothing
        Try
            ' The child's header; if no row comes back, the labels keep their text.
            conChildInfo = New SqlConnection(gConStr)
            conChildInfo.Open()
            Dim cmdChildInfo As SqlCommand = New SqlCommand("EXEC sp_EI_Display_Child_Info @ChildID", conChildInfo)
            ' The child ID is passed as a parameter instead of being joined into the SQL text.
            cmdChildInfo.Parameters.AddWithValue("@ChildID", mChildID)
            Dim drChildInfo As SqlDataReader = cmdChildInfo.ExecuteReader()
            If (drChildInfo.Read()) Then
                lblName.Text = drChildInfo("ChildName").ToString
                lblNyeisID.Text = drChildInfo("NyeisID").ToString
                lblEIID.Text = drChildInfo("EIID").ToString
                lblDOB.Text = drChildInfo("Dob").ToString
                lblAgeOut.Text = drChildInfo("DateAgeOut").ToString
                lblRegion.Text = drChildInfo("RegionName").ToString
            End If
            drChildInfo.Close()
            conChildInfo.Close()
        Catch ex As Exception
            ' conChildInfo is still Nothing if creating the connection threw, hence the check.
            If conChildInfo IsNot Nothing Then conChildInfo.Close()
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The header loads here, after the constructor has already filled the grid.
    ''' </summary>
    Private Sub ActivityNote2BillHistoryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Display_SelectedCase()
    End Sub

    ''' <summary>
    ''' Re-queries the history and rebinds the grid. The table style from LoadTable is kept, and the
    ''' cursor is restored in Finally even on error.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim saveCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            dgActivityNote2BillsHistory.DataSource = ListActivityNote2BillsHistory()
        Catch ex As Exception
            ' If the query throws, DataSource is not reassigned, so the grid keeps its previous
            ' rows.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            Me.Cursor = saveCursor
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
