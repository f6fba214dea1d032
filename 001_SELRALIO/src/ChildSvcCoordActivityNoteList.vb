Imports IxlaZo.Grid
Imports IxlaZo.Windows
Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports SELRALIO.Models
Imports IxlaZo.Exceptions
Imports System.ComponentModel
Imports System.Data.SqlClient

''' <summary>
''' Lists service coordination activity notes for one child and the selected service, with the
''' child's details and unit totals. Adding, editing and deleting are done through dialogs and the
''' grid's events.
''' </summary>
Public Class ChildSvcCoordActivityNoteList

#Region "Class-level Declarations"
    ''' <summary>
    ''' Filled in LoadTable and used as the data source of the Contact Code column.
    ''' </summary>
    Private activityNote4SCContactCodesLookup As IList(Of ActivityNote4SCContactCodeLookup)
    Private activityNote4SCStatusesLookup As IList(Of ActivityNote4SCStatusLookup)

#End Region

#Region "Construction"

    ''' <summary>
    ''' Creates a new <c>ChildSvcCoordActivityNoteList</c> for the specified ChildSvcCoordActivityNotes collection. Best for searches or cached collections.
    ''' </summary>
    ''' <remarks>This constructor allows the caller to specify a collection of ChildSvcCoordActivityNotes to display on the form. If the collection isn't
    ''' specified (is <c>Nothing</c>), then the form's Load data is used (ChildSvcCoordActivityNotes are all loaded within the form).</remarks>
    ''' <param name="ChildSvcCoordActivityNotes">A collection of <c>ChildSvcCoordActivityNote</c> objects to show in the form's grid.</param>
    Public Sub New(ByVal ChildSvcCoordActivityNotes As IList(Of ChildSvcCoordActivityNote))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Init(ChildSvcCoordActivityNotes)
    End Sub

    Public Sub New(Optional ByVal iChildID As Long = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' A constructor that specifies which object to view (Load the data here only).
        gSelectingChildID = iChildID
        ' Load and AddItem parse this label back with CLng, so it has to stay numeric.
        lblChildID.Text = iChildID.ToString
        ' Initialize the controls of the form before loading data.
        InitControls()

        Init(Nothing)

    End Sub

    ''' <summary>
    ''' Initializes the form controls and lookups with current data.
    ''' </summary>
    ''' <param name="ChildSvcCoordActivityNotes">The data to load initially (validate initialized).</param>
    ''' <remarks>The <c>Init</c> method is called from the constructor to initialize the form's controls and load initial data.</remarks>
    Private Sub Init(ByVal ChildSvcCoordActivityNotes As IList(Of ChildSvcCoordActivityNote))
        ' Initialize controls below (including data load)
        LoadTable(ChildSvcCoordActivityNotes)

    End Sub
#End Region

    ''' <summary>
    ''' Initializes other controls on the form.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControls()

        Dim db As New DatabaseManager
        Dim dao As Service4SCLookupDao
        Dim ServiceLookup As IList(Of Service4SCLookup)


        Try

            ' Load all Service4SCs
            dao = New Service4SCLookupDao(db)
            ServiceLookup = dao.ListServices4SCLookup
        Finally
            ' Closed even when the lookup fails. The exception then leaves the form without a
            ' service list.
            db.CloseConnection()
        End Try

        ' Setup the ServiceID control
        cbServiceID.DisplayMember = "SvcName"
        cbServiceID.ValueMember = "ServiceID"
        ' With no blank item, the first service is selected as soon as Data is set, so
        ' SelectedValue below is that service. If the list is empty, SelectedValue is Nothing and
        ' CLng turns it into 0.
        cbServiceID.AddBlank = False
        cbServiceID.Data = ServiceLookup

        ' keep track of the selected ServiceID
        gSelectingServiceID4SC = CLng(cbServiceID.SelectedValue)
        lblServiceID.Text = gSelectingServiceID4SC.ToString


    End Sub

#Region "Grid Implementation"

    ' Some good reference materials for the DataGrid implementation are available on the following sites (among others):
    '  www.dotnetjohn.com/articles.aspx?articleid=114 and 
    ' http://www.codeproject.com/KB/database/connect_dotnet_sql7.aspx

    ''' <summary>
    ''' Loads the grid with the specified <c>ChildSvcCoordActivityNote</c> collection, or (if not specified) all the <c>ChildSvcCoordActivityNote</c>s.
    ''' </summary>
    ''' <remarks>Gets data from the <c>ChildSvcCoordActivityNoteDao</c> if connection to a DB is required.</remarks>
    ''' <param name="ChildSvcCoordActivityNotes">The <c>ChildSvcCoordActivityNote</c> collection to view.</param>
    Private Sub LoadTable(ByVal ChildSvcCoordActivityNotes As IList(Of ChildSvcCoordActivityNote))

        Dim db As New DatabaseManager
        Dim mappingName As String

        Try
            ' Load all ChildSvcCoordActivityNotes
            Dim dao As New ChildSvcCoordActivityNoteDao(db)
            Dim dao2 As New ActivityNote4SCContactCodeLookupDao(db)
            Dim dao3 As New ActivityNote4SCStatusLookupDao(db)

            If ChildSvcCoordActivityNotes Is Nothing Then
                ' A collection passed in is shown as it is. Only a Nothing argument loads notes
                ' from the database.
                ChildSvcCoordActivityNotes = dao.ListChildSvcCoordActivityNotes
            End If

            ' The lookups must be loaded before GetDataGridTableStyle runs, because the Contact
            ' Code column binds to activityNote4SCContactCodesLookup when the style is built.
            activityNote4SCContactCodesLookup = dao2.ListActivityNote4SCContactCodesLookup
            activityNote4SCStatusesLookup = dao3.ListActivityNote4SCStatusesLookup

        Finally
            ' The connection is closed even if a DAO call throws. The exception then skips the
            ' grid setup below.
            db.CloseConnection()
        End Try

        ' The table style only applies when its MappingName matches the bound list, so the name is
        ' derived from the same collection that becomes the DataSource.
        mappingName = DataGridHelper.GetMappingNameForType(ChildSvcCoordActivityNotes)

        ' Clear and add the TableStyles of the grid
        dgChildSvcCoordActivityNotes.TableStyles.Clear()

        dgChildSvcCoordActivityNotes.TableStyles.Add(GetDataGridTableStyle(mappingName))

        ' Set the DataSource
        dgChildSvcCoordActivityNotes.DataSource = ChildSvcCoordActivityNotes

        ' Don't show the Add row as part of the grid
        dgChildSvcCoordActivityNotes.ShowAddRow(False)

        SetActionButtons(0)

        ' Maximize the column widths after setting the DataSource or DataMember
        DataGridHelper.MaximizeColumnWidths(dgChildSvcCoordActivityNotes, mappingName)

        ' Setup the column styles 
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(0).Width = 80
        ' Widths are set by position and follow the column order in GetDataGridTableStyle: 0
        ' DateSvc, 1 Time Start, 2 Time End, 3 Duration, 4 Contact Code, 5 Svc Activity Note.
        ' Reordering or inserting columns there shifts these widths onto other columns.
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(1).Width = 80
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(2).Width = 80
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(3).Width = 60
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(4).Width = 100
        dgChildSvcCoordActivityNotes.TableStyles(mappingName).GridColumnStyles(5).Width = 500

    End Sub

    ''' <summary>
    ''' Sets the state of the action buttons (delete, etc.) depending on the availability of items to act on.
    ''' </summary>
    ''' <param name="actionItemDifference">The difference to apply to the row count (for instance, to remove a row that is about to be deleted, use a value of -1).</param>
    ''' <remarks>An example of usage is \code{SetActionButtons(-1)} which will calculate the button state based on the row count minus 1.</remarks>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)

        'If admin has the right to delete everything such as notes, activities, event and financial, we will enable delete button
        Dim ifAllowToDelete As Boolean = ((CType(dgChildSvcCoordActivityNotes.DataSource, ICollection).Count + actionItemDifference) <> 0)

        btnEdit.Enabled = ifAllowToDelete
        dgChildSvcCoordActivityNotes.ShowEditMenu = ifAllowToDelete

        If (gIsAdministrator = 1) Then
            btnDelete.Enabled = ifAllowToDelete
            dgChildSvcCoordActivityNotes.ShowDeleteMenu = ifAllowToDelete
        Else
            btnDelete.Enabled = False
            dgChildSvcCoordActivityNotes.ShowDeleteMenu = False
        End If

    End Sub

    ''' <summary>
    ''' Constructs a <c>DataGridTableStyle</c> object for the grid.
    ''' </summary>
    ''' <param name="mappingName">The MappingName for the GridTableStyle (should match a collection type of data from the DataSource).</param>
    ''' <returns>A <c>DataGridTableStyle</c> object representing the appearance and behavior in the table.</returns>
    ''' <remarks>This method generates the DataGridTableStyle, we will also need to create detailed grid column style for each field.</remarks>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle
        Dim ts As New DataGridTableStyle

        ts.MappingName = mappingName

        ' 1. DateSvc
        Dim dateSvcCol As New DataGridDateTimePickerColumn
        With dateSvcCol
            .MappingName = "DateSvc"
            .HeaderText = "Date Svc"
            ' Every column is read-only. Changes go through the maintenance dialog opened by the
            ' EditItem and AddItem handlers.
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(dateSvcCol)

        ' 2. SvcTimeStart
        Dim svcTimeStartCol As New DataGridValidatedTextBoxColumn
        With svcTimeStartCol
            .MappingName = "SvcTimeStart"
            .HeaderText = "Time Start"
            ' 12-hour display, so 14:05 shows as 02:05 PM.
            .Format = "hh:mm tt"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(svcTimeStartCol)

        ' 3. SvcTimeEnd
        Dim svcTimeEndCol As New DataGridValidatedTextBoxColumn
        With svcTimeEndCol
            .MappingName = "SvcTimeEnd"
            .HeaderText = "Time End"
            .Format = "hh:mm tt"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(svcTimeEndCol)

        ' 4. SvcDuration
        Dim svcDurationCol As New DataGridValidatedTextBoxColumn
        With svcDurationCol
            .MappingName = "SvcDuration"
            .HeaderText = "Duration"
            .Alignment = HorizontalAlignment.Center
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(svcDurationCol)

        ' 5. ContactCodeID
        Dim ContactCodeIDCol As New DataGridLookupTextBoxColumn
        With ContactCodeIDCol
            .DataSource = activityNote4SCContactCodesLookup
            .DisplayMemberName = "ContactCode"
            .ValueMemberName = "ContactCodeID"
            .MappingName = "ContactCodeID"
            .HeaderText = "Contact Code"
            .ReadOnly = True
            ' Different contact code IDs may share the same display text, and the lookup column
            ' accepts that.
            .AllowDuplicateDisplayNames = True
        End With
        ts.GridColumnStyles.Add(ContactCodeIDCol)

        ' 6. SvcNote
        Dim SvcNoteCol As New DataGridValidatedTextBoxColumn
        With SvcNoteCol
            .MappingName = "SvcNote"
            .HeaderText = "Svc Activity Note"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(SvcNoteCol)

        ' 7. NonBillable
        Dim NonBillableCol As New DisabledDataGridBoolColumn
        With NonBillableCol
            .MappingName = "NonBillable"
            .HeaderText = "Non-Billable"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(NonBillableCol)

        ' 8. Billed
        Dim BilledCol As New DisabledDataGridBoolColumn
        With BilledCol
            .MappingName = "Billed"
            .HeaderText = "Billed"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(BilledCol)

        ' 9. DateBilled
        Dim DateBilledCol As New DataGridDateTimePickerColumn
        With DateBilledCol
            .MappingName = "DateBilled"
            .HeaderText = "Date Billed"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(DateBilledCol)

        ' 10. BillNum
        Dim BillNumCol As New DataGridValidatedTextBoxColumn
        With BillNumCol
            .MappingName = "BillNum"
            .HeaderText = "Bill Num"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(BillNumCol)

        ' 11. DateIn
        Dim DateInCol As New DataGridValidatedTextBoxColumn
        With DateInCol
            .MappingName = "DateIn"
            .HeaderText = "Date In"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(DateInCol)

        ' 12. Row ID
        Dim IdCol As New DataGridValidatedTextBoxColumn
        With IdCol
            .MappingName = "Id"
            .HeaderText = "Id"
            .ReadOnly = True
        End With
        ts.GridColumnStyles.Add(IdCol)

        Return ts

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' This form will be closed when user clicks on the "Close" button
        Me.Close()
    End Sub
#End Region

#Region "User Action Events (Add, Edit, Delete)"
    ''' <summary>
    ''' Add a new <c>ChildSvcCoordActivityNote</c> to the DataSource and refresh the grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Open the new item in the grid as add
            dgChildSvcCoordActivityNotes.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Child Svc Coord Activity Note")
        End Try
    End Sub

    Private Function dgChildSvcCoordActivityNotes_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgChildSvcCoordActivityNotes.AddItem
        Try

            ' we want to see the information of which child is selected when we add new item
            gSelectingNewChildID = CLng(lblChildID.Text)
            gSelectingNewServiceID = CLng(cbServiceID.SelectedValue)

            ' We don't use e as cancelEventArgs as we only want the add action to be done from the custom form, not the grid.
            Dim newChildSvcCoordActivityNote As ChildSvcCoordActivityNote = ChildSvcCoordActivityNoteMaintenance.ShowNewChildSvcCoordActivityNoteDialog(Me)

            ' Success - set the buttons if the object is not null
            If Not newChildSvcCoordActivityNote Is Nothing Then
                ' The new object is not yet in the DataSource while this handler runs, so the row
                ' count is raised by 1 here.
                SetActionButtons(1)
            End If

            ' We are using System.ComponentModel.CancelEventArgs to change the EditItem event method
            ' as well as the AddItem event to return a new child object (if applicable)
            Return newChildSvcCoordActivityNote

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Child Svc Coord Activity Note")
            Return Nothing
        End Try
    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Call the grid and edit the item with appropriate settings
            dgChildSvcCoordActivityNotes.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Child Svc Coord Activity Note")
        End Try
    End Sub

    Private Sub dgChildSvcCoordActivityNotes_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgChildSvcCoordActivityNotes.DoubleClick
        Try

            ' Call the grid and edit the item with appropriate settings
            dgChildSvcCoordActivityNotes.EditRowItem()

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Child Svc Coord Activity Note")
        End Try
    End Sub

    Private Sub dgChildSvcCoordActivityNotes_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgChildSvcCoordActivityNotes.EditItem
        Try
            ' Edit the ChildSvcCoordActivityNote in the collection (Load is done by the ChildSvcCoordActivityNoteMaintenance class)
            If Not rowItem Is Nothing AndAlso ChildSvcCoordActivityNoteMaintenance.ShowChildSvcCoordActivityNoteDialog(Me, CType(rowItem, ChildSvcCoordActivityNote)) Is Nothing Then
                ' A Nothing result from the dialog cancels the grid edit, so the row is left
                ' unchanged. A Nothing rowItem is not cancelled.
                e.Cancel = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Child Svc Coord Activity Note")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Call the grids delete method to delete the item (if it's selected)
            dgChildSvcCoordActivityNotes.DeleteRowItem()

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Child Svc Coord Activity Note")
        End Try
    End Sub

    Private Sub dgChildSvcCoordActivityNotes_RowDeleting(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgChildSvcCoordActivityNotes.RowDeleting
        Dim db As New DatabaseManager

        Try
            ' Convert the rowItem to the specified object (ChildSvcCoordActivityNote)
            Dim ChildSvcCoordActivityNote As ChildSvcCoordActivityNote = CType(rowItem, ChildSvcCoordActivityNote)
            ' Create the DAO and give it the database manager 
            Dim dao As New ChildSvcCoordActivityNoteDao(db)

            ' Delete the note
            dao.DeleteChildSvcCoordActivityNote(ChildSvcCoordActivityNote.Id)

            ' Set the action buttons state
            SetActionButtons(-1)

        Catch ex As Exception
            ' Show an error notification
            MessageBox.Show(ex.Message, "Error Deleting Child Svc Coord Activity Note")
            ' Cancel the edit
            e.Cancel = True
        Finally
            db.CloseConnection()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Refresh the grid with the current search keyword
        Dim db As New DatabaseManager
        ' Set the cursor to an hourglass
        Dim saveCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The trimmed keyword is stored before listing, so Search and Refresh both use what is
            ' in the box at that moment.
            gSCKeywordInNote = txtSearchString.Text.Trim

            Dim dao As New ChildSvcCoordActivityNoteDao(db)
            ' Only the DataSource is replaced. The table style added in LoadTable keeps applying
            ' as long as the list type gives the same mapping name.
            dgChildSvcCoordActivityNotes.DataSource = dao.ListChildSvcCoordActivityNotes
            SetActionButtons(0)
        Catch ex As Exception

            ' Display an error notification
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            ' close the connection
            db.CloseConnection()
            ' Restored in Finally, so the cursor returns to normal after a failed load too.
            Me.Cursor = saveCursor
        End Try
    End Sub

#End Region

    Private Sub Display_SelectedCase()
        Dim conChildInfo As SqlConnection = Nothing
        Try
            ' Show the Case Info based on the selected case number
            Dim strChildInfo As String = "EXEC sp_EI_Display_Child_Info @ChildID"
            conChildInfo = New SqlConnection(gConStr)
            conChildInfo.Open()
            Dim cmdChildInfo As SqlCommand = New SqlCommand(strChildInfo, conChildInfo)
            cmdChildInfo.Parameters.AddWithValue("@ChildID", lblChildID.Text)
            Dim drChildInfo As SqlDataReader
            drChildInfo = cmdChildInfo.ExecuteReader()
            ' Only the first row is read. If the procedure returns no row, the labels keep their
            ' current text.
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
            MessageBox.Show(ex.ToString())
        Finally
            If Not conChildInfo Is Nothing Then
                conChildInfo.Close()
            End If
        End Try
    End Sub

    Private Sub ChildSvcCoordActivityNoteList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub ChildSvcCoordActivityNoteList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load the form here since this is by principal, the Init method.

        Try
            lblHistoryUnits.Visible = False
            txtSearchString.Text = ""
            Display_SelectedCase()

            ' The label reads 0 when the service list was empty, because CLng(Nothing) gives 0 in
            ' InitControls. It also reads 0 with the collection constructor, which keeps the
            ' designer text. In both cases adding is turned off and no unit summary is queried.
            If CLng(lblServiceID.Text) = 0 Then
                btnNew.Enabled = False
                dgChildSvcCoordActivityNotes.ShowAddMenu = False
            Else
                Display_UnitSummary(CLng(lblServiceID.Text))
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub


    Private Sub cbServiceID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbServiceID.SelectedIndexChanged

        Try
            If Not Me.cbServiceID.SelectedValue Is Nothing Then
                ' keep track of the selected ServiceID
                txtSearchString.Text = ""
                dgChildSvcCoordActivityNotes.DataSource = Nothing
                gSelectingServiceID4SC = CLng(cbServiceID.SelectedValue)
                lblServiceID.Text = gSelectingServiceID4SC.ToString

                Display_UnitSummary(CLng(lblServiceID.Text))

            End If
            ' The refresh runs even when no service value is selected.
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Try
            Cursor = Cursors.WaitCursor
            ' Lets the wait cursor paint before the report viewer is built.
            Application.DoEvents()
            Dim strReportPath As String
            Dim strReportName As String

            strReportPath = gFolder
            ' gFolder must end with a path separator, because the name is appended directly.
            strReportName = "_DotNet_Crystal_SC\SC_ActivityNote_BySvcID.rpt"


            If My.Computer.FileSystem.FileExists(strReportPath & strReportName) Then
                Dim frmReportViewer As New SvcCoordReportViewer

                ' The report is run for the currently selected service ID.
                frmReportViewer.CrystalReportViewer(strReportPath & strReportName, CLng(Me.cbServiceID.SelectedValue))
                frmReportViewer.MdiParent = ParentForm
                frmReportViewer.Show()

            Else
                MessageBox.Show("Crystal report file does not exist.")

            End If


            Application.DoEvents()
            Cursor = Cursors.Default

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim ChildSvcCoordActivityNoteMove As ChildSvcCoordActivityNoteMove

            Dim ChildSvcCoordActivityNoteID As Long = 0
            ' When the grid is empty or has no current item, ID 0 is passed to the move form.
            Dim iRowCount As Integer = dgChildSvcCoordActivityNotes.BindingContext(dgChildSvcCoordActivityNotes.DataSource, dgChildSvcCoordActivityNotes.DataMember).Count

            If iRowCount > 0 Then
                Dim obj As Object = dgChildSvcCoordActivityNotes.BindingContext(dgChildSvcCoordActivityNotes.DataSource).Current
                If Not obj Is Nothing Then
                    ChildSvcCoordActivityNoteID = CType(obj, ChildSvcCoordActivityNote).Id
                End If

            End If
            ' The move form is opened modally, and the grid is not reloaded here afterwards.
            ChildSvcCoordActivityNoteMove = New ChildSvcCoordActivityNoteMove(ChildSvcCoordActivityNoteID)

            ChildSvcCoordActivityNoteMove.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Loading Form...")

        End Try

    End Sub

    Private Sub Display_UnitSummary(ByVal oServiceID As Long)
        Dim conChildInfo As SqlConnection = Nothing
        Try
            ' Show the Case Info based on the selected case number
            Dim strUnitInfo As String = "EXEC sp_EI_Display_Service_UnitSummary @ServiceID"
            conChildInfo = New SqlConnection(gConStr)
            conChildInfo.Open()
            Dim cmdUnitInfo As SqlCommand = New SqlCommand(strUnitInfo, conChildInfo)
            cmdUnitInfo.Parameters.AddWithValue("@ServiceID", oServiceID)
            Dim drUnitInfo As SqlDataReader
            drUnitInfo = cmdUnitInfo.ExecuteReader()
            If (drUnitInfo.Read()) Then
                lblUnitsAllowed.Text = drUnitInfo("UnitsAllowed").ToString
                lblActualUsed.Text = drUnitInfo("ActualUsed").ToString
                lblUnitAvailable.Text = drUnitInfo("UnitsAvailable").ToString
                ' The history line is shown only for a positive HistoryUnits value and is hidden
                ' otherwise. If no row is returned, all unit labels keep their earlier values.
                If drUnitInfo("HistoryUnits") > 0 Then
                    lblHistoryUnits.Text = "History Units: " & drUnitInfo("HistoryUnits").ToString
                    lblHistoryUnits.Visible = True
                Else
                    lblHistoryUnits.Visible = False
                End If

            End If

            drUnitInfo.Close()
            conChildInfo.Close()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        Finally
            If Not conChildInfo Is Nothing Then
                conChildInfo.Close()
            End If
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Search reuses Refresh, which reads the keyword from txtSearchString.
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

   
End Class
