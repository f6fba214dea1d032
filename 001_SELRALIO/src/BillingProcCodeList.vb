' A list screen that shows billing procedure code records in a grid, saves each committed row to
' the database and lets the user run or refine a search. Records arrive either as a list handed to
' the constructor, with the criteria that produced it, or from the DAO's parameterless
' ListBillingProcCodes call in LoadTable. The grid's RowChanging, AddItem, EditItem and
' RowDeleting events each route a change through a BillingProcCodeDao built on a new
' DatabaseManager, which is closed in a Finally block. The objBillingProcCodeSearchCriteria field
' is shared state: the two search buttons replace it, and Refresh reuses it to repeat the last
' query. SetActionButtons runs after each change to the row set so that Edit is enabled only while
' rows exist.
Imports System.ComponentModel
Imports SELRALIO.Dao
Imports SELRALIO.Models
Imports IxlaZo.Sql
Imports IxlaZo.Grid
Imports IxlaZo.Exceptions

Public Class BillingProcCodeList

    ''' <summary>
    ''' Criteria behind the rows currently shown. It is Nothing when the form opens through the
    ''' parameterless constructor, and in that case Refresh reloads the unfiltered list.
    ''' </summary>
    Private objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria = Nothing
    ''' <summary>
    ''' Opens the form on a list that has already been queried. Init runs before LoadObject, so the
    ''' viewer's PropertyDisplayLabels table is in place before the criteria object is handed to it.
    ''' </summary>
    Public Sub New(ByVal billingProcCodes As IList(Of BillingProcCode), ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept so that Refresh and Modify Search can repeat or adjust this same query later.
        Me.objBillingProcCodeSearchCriteria = objBillingProcCodeSearchCriteria

        'Add any initialization after the InitializeComponent() call
        Init(billingProcCodes)
        ovSearchCriteria.LoadObject(objBillingProcCodeSearchCriteria)

    End Sub


    ''' <summary>
    ''' Passing Nothing makes LoadTable fetch the list itself. The criteria field stays Nothing and
    ''' ovSearchCriteria is given no object.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Init(Nothing)
    End Sub

    ''' <summary>
    ''' Keys in the label table are criteria property names; values are the captions
    ''' ovSearchCriteria displays for them.
    ''' </summary>
    Private Sub Init(ByVal billingProcCodes As IList(Of BillingProcCode))
        LoadTable(billingProcCodes)
        Dim aPropertyDisplayLabels As New Hashtable
        aPropertyDisplayLabels.Add("MatchAll", "Match All =")

        aPropertyDisplayLabels.Add("ProcCode", "CPT Code")

        aPropertyDisplayLabels.Add("ProcDesc", "CPT Desc")

        aPropertyDisplayLabels.Add("Note", "Note Contains ")
        ovSearchCriteria.PropertyDisplayLabels = aPropertyDisplayLabels
    End Sub

    ''' <summary>
    ''' Builds the grid from the given list, or from the DAO when the list is Nothing. If the
    ''' listing call throws, the connection is still closed and the exception propagates out to the
    ''' constructor.
    ''' </summary>
    Private Sub LoadTable(ByVal billingProcCodes As IList(Of BillingProcCode))

        ' Query the database for all billingProcCodes
        ' Load the DataGrid with the billingProcCodes
        ' disable/enable the action buttons
        Dim db As New DatabaseManager
        Dim mappingName As String
        Try
            Dim billingProcCodeDao As New BillingProcCodeDao(db)

            If billingProcCodes Is Nothing Then
                billingProcCodes = billingProcCodeDao.ListBillingProcCodes()
            End If

        Finally
            db.CloseConnection()
        End Try

        ' The mapping name is derived from the list's type and must equal the table style's
        ' MappingName, or the grid will not apply the custom columns. Clearing first leaves
        ' exactly one style.
        mappingName = DataGridHelper.GetMappingNameForType(billingProcCodes)

        dgBillingProcCodes.TableStyles.Clear()
        dgBillingProcCodes.TableStyles.Add(GetDataGridTableStyle(mappingName))

        ' DataSource must be set before SetActionButtons, which reads its Count.
        dgBillingProcCodes.DataSource = billingProcCodes
        SetActionButtons(0)

        DataGridHelper.MaximizeColumnWidths(dgBillingProcCodes, mappingName)

        ' These widths are set after MaximizeColumnWidths, so they are the final values. Indexes 0
        ' and 1 are ProcCode and ProcDesc, the first two styles that GetDataGridTableStyle adds.
        dgBillingProcCodes.TableStyles(mappingName).GridColumnStyles(0).Width = 80

        dgBillingProcCodes.TableStyles(mappingName).GridColumnStyles(1).Width = 650


    End Sub


    ''' <summary>
    ''' Callers pass +1 when a row is being added, -1 when one is being deleted and 0 otherwise; the
    ''' value is added to the DataSource's Count. For example, deleting from a one-row grid gives 1
    ''' + (-1) = 0, which disables Edit and the edit menu. DataSource must implement ICollection,
    ''' and if it is Nothing the Count access throws.
    ''' </summary>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)
        ' create the action buttons
        Dim bEnable As Boolean = (CType(dgBillingProcCodes.DataSource, ICollection).Count + actionItemDifference) <> 0
        btnEdit.Enabled = bEnable
        dgBillingProcCodes.ShowEditMenu = bEnable

        ' for now, the delete button will always be disabled since we are not allowing
        ' proc codes to be removed, although they can be added
        btnDelete.Enabled = False
        dgBillingProcCodes.ShowDeleteMenu = False
        dgBillingProcCodes.AllowDeleteKey = False

    End Sub

    ''' <summary>
    ''' Column order sets the GridColumnStyles indexes that LoadTable uses for widths. Each
    ''' MappingName must match a BillingProcCode property for the column to bind.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As System.Windows.Forms.DataGridTableStyle
        Dim tableStyle As New DataGridTableStyle
        tableStyle.MappingName = mappingName

        Dim colProcCode As New DataGridValidatedTextBoxColumn()
        colProcCode.MappingName = "ProcCode"
        colProcCode.HeaderText = "CPT Code"

        tableStyle.GridColumnStyles.Add(colProcCode)
        ' Only the ProcCode column gets a validator; the other text columns accept any input.
        colProcCode.AddValidator(reqProcCode)

        Dim colProcDesc As New DataGridValidatedTextBoxColumn()
        colProcDesc.MappingName = "ProcDesc"
        colProcDesc.HeaderText = "CPT Desc"
        tableStyle.GridColumnStyles.Add(colProcDesc)

        Dim colSlp As New DataGridBoolColumn()
        ' With AllowNull False, each checkbox toggles only between True and False, with no
        ' indeterminate state.
        colSlp.AllowNull = False
        colSlp.MappingName = "Slp"
        colSlp.HeaderText = "SLP"
        tableStyle.GridColumnStyles.Add(colSlp)

        Dim colPt As New DataGridBoolColumn()
        colPt.AllowNull = False
        colPt.MappingName = "Pt"
        colPt.HeaderText = "PT"
        tableStyle.GridColumnStyles.Add(colPt)

        Dim colOT As New DataGridBoolColumn()
        colOT.AllowNull = False
        colOT.MappingName = "Ot"
        colOT.HeaderText = "OT"
        tableStyle.GridColumnStyles.Add(colOT)

        Dim colSI As New DataGridBoolColumn()
        colSI.AllowNull = False
        colSI.MappingName = "Si"
        colSI.HeaderText = "SI"
        tableStyle.GridColumnStyles.Add(colSI)

        Dim colSW As New DataGridBoolColumn()
        colSW.AllowNull = False
        colSW.MappingName = "Sw"
        colSW.HeaderText = "SW"
        tableStyle.GridColumnStyles.Add(colSW)

        Dim colFT As New DataGridBoolColumn()
        colFT.AllowNull = False
        colFT.MappingName = "Ft"
        colFT.HeaderText = "FT"
        tableStyle.GridColumnStyles.Add(colFT)

        Dim colNote As New DataGridValidatedTextBoxColumn()
        colNote.MappingName = "Note"
        colNote.HeaderText = "Note"
        tableStyle.GridColumnStyles.Add(colNote)

        Return tableStyle
    End Function


    'Updates and Inserts to BillingProcCode
    Private Sub dgBillingProcCodes_RowChanging(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As CancelEventArgs) Handles dgBillingProcCodes.RowChanging
        ' The grid raises this as a row is committed. newRow selects insert or update. Only an
        ' insert adjusts the button state, because only an insert changes the row count.
        Dim db As New DatabaseManager
        Try
            Dim billingProcCode As BillingProcCode = CType(rowItem, BillingProcCode)
            Dim billingProcCodeDao As New BillingProcCodeDao(db)
            If newRow Then
                billingProcCodeDao.AddBillingProcCode(billingProcCode)
                SetActionButtons(1)
            Else
                billingProcCodeDao.UpdateBillingProcCode(billingProcCode)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Saving Billing Proc Code")
            ' Cancelling after a failed save asks the grid not to commit the row, so the user can
            ' correct it.
            e.Cancel = True
        Finally
            db.CloseConnection()
        End Try
    End Sub


    ''' <summary>
    ''' The form closes only when SaveCurrentRow returns True, so a pending row that fails to save
    ''' keeps the form open.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' save any changes and then exit the form
        If dgBillingProcCodes.SaveCurrentRow Then
            Me.Close()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' add the new row
            dgBillingProcCodes.AddRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Proc Code")
        End Try
    End Sub


    ''' <summary>
    ''' Supplies the object the grid adds. The dialog returns the new record, or Nothing if
    ''' cancelled, and Nothing is also returned after an error. The +1 adjustment is made because
    ''' the new item is not yet in the DataSource count.
    ''' </summary>
    Private Function dgBillingProcCodes_AddItem(ByVal e As System.ComponentModel.CancelEventArgs) As Object Handles dgBillingProcCodes.AddItem
        Try
            Dim billingProcCode As BillingProcCode = BillingProcCodeMaintenance.ShowNewBillingProcCodeDialog(Me)
            If billingProcCode IsNot Nothing Then
                SetActionButtons(1)
            End If
            Return (billingProcCode)
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Adding Billing Proc Code")
            Return (Nothing)
        End Try
    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' Edit the currently selected row
            dgBillingProcCodes.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Code")
        End Try
    End Sub

    Private Sub dgBillingProcCodes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBillingProcCodes.DoubleClick
        Try
            ' Edit the currently selected row
            dgBillingProcCodes.EditRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Code")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog edits the bound object; a Nothing result means the user cancelled. When rowItem
    ''' is Nothing, no dialog opens and the edit is not cancelled.
    ''' </summary>
    Private Sub dgBillingProcCodes_EditItem(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingProcCodes.EditItem
        Try
            ' show the Billing Proc Code in the dialog for editing
            If rowItem IsNot Nothing AndAlso BillingProcCodeMaintenance.ShowBillingProcCodeDialog(Me, CType(rowItem, BillingProcCode)) Is Nothing Then
                ' Dont end edit if user clicked cancel
                e.Cancel = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Editing Billing Proc Code")
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' delete the currently selected row
            dgBillingProcCodes.DeleteRowItem()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Deleting Billing Proc Code")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by ProcID. SetActionButtons(-1) and the count label are updated only after the DAO
    ''' call succeeds. On failure, e.Cancel keeps the row in the grid.
    ''' </summary>
    Private Sub dgBillingProcCodes_RowDeleting(ByVal rowItem As Object, ByVal rowNum As Integer, ByVal newRow As Boolean, ByVal e As System.ComponentModel.CancelEventArgs) Handles dgBillingProcCodes.RowDeleting
        Dim db As New DatabaseManager
        Try
            ' When a row is deleting tell the BillingProcCodeDao to delete the BillingProcCode
            Dim billingProcCode As BillingProcCode = CType(rowItem, BillingProcCode)
            Dim billingProcCodeDao As New BillingProcCodeDao(db)
            billingProcCodeDao.DeleteBillingProcCode(billingProcCode.ProcID)
            ' after a successful delete, disable/enable the action buttons
            SetActionButtons(-1)
            ' after a successful delete, update the record counter
            Dim numRows As Integer = dgBillingProcCodes.BindingContext(dgBillingProcCodes.DataSource, dgBillingProcCodes.DataMember).Count
            lblCount.Text = numRows.ToString()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Deleting Billing Proc Code")
            e.Cancel = True
        Finally
            db.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' The previous cursor is captured first and restored in Finally, so the wait cursor clears
    ''' even when the query fails.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim db As New DatabaseManager
        Dim prevCursor As Cursor = Cursor
        Try
            ' Change the cursor to the wait cursor
            Cursor = Cursors.WaitCursor

            ' get the billingProcCodes again and reload the grid
            Dim billingProcCodeDao As New BillingProcCodeDao(db)

            ' Repeats the last search when criteria exist, otherwise lists without criteria. Only
            ' DataSource is replaced; the table style built by LoadTable stays in place.
            If objBillingProcCodeSearchCriteria IsNot Nothing Then
                dgBillingProcCodes.DataSource = billingProcCodeDao.ListBillingProcCodes(objBillingProcCodeSearchCriteria)
            Else
                dgBillingProcCodes.DataSource = billingProcCodeDao.ListBillingProcCodes()
            End If
            SetActionButtons(0)

            Dim numRows As Integer = dgBillingProcCodes.BindingContext(dgBillingProcCodes.DataSource, dgBillingProcCodes.DataMember).Count
            lblCount.Text = numRows.ToString()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            db.CloseConnection()
            Cursor = prevCursor
        End Try
    End Sub

    Private Sub btnNewSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewSearch.Click
        Try

            ' The dialog is owned by the parent form. A Nothing BillingProcCodes in the result
            ' means no search was accepted, and the grid, viewer and field are then left
            ' unchanged.
            Dim searchResults As BillingProcCodeSearch.SearchResults = BillingProcCodeSearch.ShowNewBillingProcCodeSearchCriteriaDialogNoDisplay(Me.ParentForm)
            If searchResults.BillingProcCodes IsNot Nothing Then
                dgBillingProcCodes.DataSource = searchResults.BillingProcCodes
                ovSearchCriteria.LoadObject(searchResults.BillingProcCodeSearchCriteria)
                ' The grid rows, the displayed criteria and this field are updated together, so
                ' Refresh and Modify Search act on what is shown.
                objBillingProcCodeSearchCriteria = searchResults.BillingProcCodeSearchCriteria

                Dim numRows As Integer = dgBillingProcCodes.BindingContext(dgBillingProcCodes.DataSource, dgBillingProcCodes.DataMember).Count
                lblCount.Text = numRows.ToString()
                ' Enabled once a search has succeeded, because stored criteria now exist to
                ' modify.
                btnModifySearch.Enabled = True
            End If
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Performing New Search")
        End Try

    End Sub

    Private Sub btnModifySearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifySearch.Click

        Try

            ' Opens the dialog pre-filled with the current criteria, which may be Nothing when the
            ' form was opened without any.
            Dim searchResults As BillingProcCodeSearch.SearchResults = BillingProcCodeSearch.ShowBillingProcCodeSearchCriteriaDialogNoDisplay(Me.ParentForm, objBillingProcCodeSearchCriteria)
            If searchResults.BillingProcCodes IsNot Nothing Then
                dgBillingProcCodes.DataSource = searchResults.BillingProcCodes
                ovSearchCriteria.LoadObject(searchResults.BillingProcCodeSearchCriteria)
                objBillingProcCodeSearchCriteria = searchResults.BillingProcCodeSearchCriteria

                Dim numRows As Integer = dgBillingProcCodes.BindingContext(dgBillingProcCodes.DataSource, dgBillingProcCodes.DataMember).Count
                lblCount.Text = numRows.ToString()
            End If

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Modifying Search")
        End Try

    End Sub

    ''' <summary>
    ''' DataSource was already bound during construction, so the count shown here is the number of
    ''' rows the binding manager holds at load.
    ''' </summary>
    Private Sub BillingProcCodeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim numRows As Integer = dgBillingProcCodes.BindingContext(dgBillingProcCodes.DataSource, dgBillingProcCodes.DataMember).Count
            lblCount.Text = numRows.ToString()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Loading Form")
        End Try
    End Sub
End Class
