' Shows child selection records in a read-only grid and opens the chosen record in its own MDI
' window. The constructor takes either a list already fetched with the criteria that produced it,
' or nothing, in which case LoadTable asks the DAO for every record. The search buttons replace
' the grid's data source with dialog results and store the criteria in
' objChild_SelectionSearchCriteria, which Refresh and Modify Search reuse later. After each of
' these paths, lblCounts shows the number of bound rows. Double-click and the open button copy the
' current row's ID and names into gChildID, gChildLastName and gChildFirstName before opening the
' record form.
Imports SELRALIO.Models
Imports SELRALIO.Dao
Imports IxlaZo.Exceptions
Imports IxlaZo.Grid

Public Class Child_SelectionList

    ''' <summary>
    ''' Holds the criteria behind the rows on display. It stays Nothing after the parameterless
    ''' constructor until a search returns results, and while it is Nothing, Refresh lists all
    ''' records instead of filtering.
    ''' </summary>
    Private objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria = Nothing

#Region "Init"

    ''' <summary>
    ''' Expects child_Selections to be the result of objChild_SelectionSearchCriteria; a Nothing
    ''' list makes LoadTable fetch every record instead.
    ''' </summary>
    Public Sub New(ByVal child_Selections As IList(Of Child_Selection), ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.objChild_SelectionSearchCriteria = objChild_SelectionSearchCriteria
        ' Init runs before LoadObject, so the criteria panel already has its display labels when
        ' the criteria object is loaded into it.
        Init(child_Selections)
        Me.ovSearchCriteria.LoadObject(objChild_SelectionSearchCriteria)

        'Add any initialization after the InitializeComponent() call. 
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Init(Nothing)
    End Sub

    ''' <summary>
    ''' Binds the grid first, then gives the criteria panel a caption for each criteria property
    ''' name.
    ''' </summary>
    Private Sub Init(ByVal child_Selections As IList(Of Child_Selection))
        LoadTable(child_Selections)

        ' Keys must match property names of the criteria object. Hashtable.Add throws
        ' ArgumentException on a duplicate key, so each name may appear once.
        Dim propertyDisplayLabels As Hashtable = New Hashtable
        propertyDisplayLabels.Add("MatchAll", "Match All: ")
        propertyDisplayLabels.Add("LastName", "Last Name")
        propertyDisplayLabels.Add("FirstName", "First Name")
        propertyDisplayLabels.Add("NyeisID", "Nyeis ID")
        propertyDisplayLabels.Add("Eiid", "Eiid")
        propertyDisplayLabels.Add("Dob", "Dob = ")
        propertyDisplayLabels.Add("RegionName", "Region Name")
        propertyDisplayLabels.Add("ContactLN", "Contact LN")
        propertyDisplayLabels.Add("ContactFN", "Contact FN")
        propertyDisplayLabels.Add("MotherLN", "Mother LN")
        propertyDisplayLabels.Add("MotherFN", "Mother FN")
        propertyDisplayLabels.Add("FatherLN", "Father LN")
        propertyDisplayLabels.Add("FatherFN", "Father FN")

        Me.ovSearchCriteria.PropertyDisplayLabels = propertyDisplayLabels
    End Sub

#End Region

#Region "Load Table"

    ''' <summary>
    ''' Uses the given list, or fetches all records when it is Nothing, then binds it through a
    ''' table style that shows only the columns built in GetDataGridTableStyle.
    ''' </summary>
    Private Sub LoadTable(ByVal child_Selections As IList(Of Child_Selection))
        Dim dbm As IxlaZo.Sql.DatabaseManager
        Dim mappingName As String

        ' A connection manager is created even when a list is supplied. The Finally block closes
        ' it whether or not the DAO call throws, and any exception still propagates to the
        ' constructor.
        dbm = New IxlaZo.Sql.DatabaseManager
        Try
            Dim child_SelectionDao As Child_SelectionDao
            child_SelectionDao = New Child_SelectionDao(dbm)
            If (child_Selections Is Nothing) Then child_Selections = child_SelectionDao.ListChild_Selections()
        Finally
            dbm.CloseConnection()
        End Try

        ' The table style only applies when its MappingName matches the name the grid uses for the
        ' bound list, so both come from the same list.
        mappingName = IxlaZo.Grid.DataGridHelper.GetMappingNameForType(child_Selections)

        ' Clearing first leaves exactly one table style, the one built for this mapping name.
        Me.dgChild_Selections.TableStyles.Clear()
        Me.dgChild_Selections.TableStyles.Add(GetDataGridTableStyle(mappingName))

        dgChild_Selections.DataSource = child_Selections
        ' Together with the read-only columns, these settings leave the grid as a browse-only list
        ' with no add row, delete key or add, edit and delete menus.
        dgChild_Selections.ShowAddRow(False)
        dgChild_Selections.ShowDeleteMenu = False
        dgChild_Selections.AllowDeleteKey = False
        dgChild_Selections.ShowEditMenu = False
        dgChild_Selections.ShowAddMenu = False

        SetActionButtons(0)

        ' Runs after the style and data are bound, using the same mapping name as the style.
        IxlaZo.Grid.DataGridHelper.MaximizeColumnWidths(dgChild_Selections, mappingName)
    End Sub

    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)
        Dim hasItems As Boolean
        hasItems = ((CType(dgChild_Selections.DataSource, ICollection).Count + actionItemDifference) <> 0)
    End Sub

    ''' <summary>
    ''' Builds one read-only column per Child_Selection property, shown in the order they are added,
    ''' from LastName first to ChildID last. Each MappingName must match a property name exactly.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle

        Dim dataGridTableStyle As New DataGridTableStyle
        dataGridTableStyle.MappingName = mappingName

        Dim textBoxCol As DataGridValidatedTextBoxColumn

        Dim dateCol As DataGridDateTimePickerColumn

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "LastName"
            .HeaderText = "Last Name"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)


        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "FirstName"
            .HeaderText = "First Name"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "NyeisID"
            .HeaderText = "Nyeis ID"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        ' Dob and DateAgeOut use date-picker columns; all other columns are validated text boxes.
        dateCol = New DataGridDateTimePickerColumn
        With dateCol
            .MappingName = "Dob"
            .HeaderText = "Dob"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(dateCol)


        dateCol = New DataGridDateTimePickerColumn
        With dateCol
            .MappingName = "DateAgeOut"
            .HeaderText = "Date Ageout"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(dateCol)


        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "Sex"
            .HeaderText = "Sex"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            ' The grid header says "Region", while the criteria panel label set in Init for the
            ' same property says "Region Name".
            .MappingName = "RegionName"
            .HeaderText = "Region"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "ContactLN"
            .HeaderText = "Contact LN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "ContactFN"
            .HeaderText = "Contact FN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "Add1"
            .HeaderText = "Address"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "City"
            .HeaderText = "City"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "State"
            .HeaderText = "State"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "Zip"
            .HeaderText = "Zip"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "Phone1"
            .HeaderText = "Phone1"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "Phone2"
            .HeaderText = "Phone2"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "MotherLN"
            .HeaderText = "Mother LN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "MotherFN"
            .HeaderText = "Mother FN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)


        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "FatherLN"
            .HeaderText = "Father LN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            .MappingName = "FatherFN"
            .HeaderText = "Father FN"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)

        textBoxCol = New DataGridValidatedTextBoxColumn
        With textBoxCol
            ' ChildID is the value OpenMdiForm reads from the current row to open the record form.
            .MappingName = "ChildID"
            .HeaderText = "Child ID"
            .ReadOnly = True
        End With
        dataGridTableStyle.GridColumnStyles.Add(textBoxCol)


        Return dataGridTableStyle
    End Function

#End Region

#Region "Close"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Runs the query again with the stored criteria, or lists all records when none are stored. It
    ''' then shows the new row count.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dbm As IxlaZo.Sql.DatabaseManager
        Dim currentCursor As Cursor

        dbm = New IxlaZo.Sql.DatabaseManager
        ' Saves the cursor so the Finally block can restore it after the wait cursor, even when
        ' the query fails.
        currentCursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim itemCount As Integer
            Dim child_SelectionDao As Child_SelectionDao
            child_SelectionDao = New Child_SelectionDao(dbm)
            If Me.objChild_SelectionSearchCriteria IsNot Nothing Then
                ' If the DAO throws, this assignment never happens, so the grid keeps its previous
                ' rows and only the error dialog appears.
                Me.dgChild_Selections.DataSource = child_SelectionDao.ListChild_Selections(objChild_SelectionSearchCriteria)
            Else
                Me.dgChild_Selections.DataSource = child_SelectionDao.ListChild_Selections()
            End If
            ' The BindingContext count is the number of rows the grid's currency manager sees; for
            ' example, 12 bound records show "12".
            itemCount = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource, Me.dgChild_Selections.DataMember).Count
            Me.lblCounts.Text = itemCount.ToString()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            dbm.CloseConnection()
            Me.Cursor = currentCursor
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh criteria dialog. The grid, criteria panel and stored criteria change only when
    ''' the result carries a list.
    ''' </summary>
    Private Sub btnNewSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewSearch.Click
        Try
            Dim itemCount As Integer
            Dim searchResults As Child_SelectionSearch.SearchResults
            searchResults = Child_SelectionSearch.ShowNewChild_SelectionSearchCriteriaDialogNoDisplay(Me.ParentForm)

            ' When no list comes back, the old rows and old criteria stay in place, but the count
            ' below is still recomputed from the current source.
            If searchResults.Child_Selections IsNot Nothing Then
                Me.dgChild_Selections.DataSource = searchResults.Child_Selections
                Me.ovSearchCriteria.LoadObject(searchResults.Child_SelectionSearchCriteria)
                Me.objChild_SelectionSearchCriteria = searchResults.Child_SelectionSearchCriteria
                ' Criteria are stored at this point, so Modify Search now has something to edit.
                Me.btnModifySearch.Enabled = True
            End If

            itemCount = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource, Me.dgChild_Selections.DataMember).Count
            Me.lblCounts.Text = itemCount.ToString()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Performing New Search")
        End Try
    End Sub

    Private Sub btnModifySearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifySearch.Click
        Try
            Dim itemCount As Integer
            Dim searchResults As Child_SelectionSearch.SearchResults
            ' Passes the stored criteria so the dialog opens pre-filled. Results are applied with
            ' the same rule as New Search, but the Modify Search button state is left as it is.
            searchResults = Child_SelectionSearch.ShowChild_SelectionSearchCriteriaDialogNoDisplay(Me.ParentForm, Me.objChild_SelectionSearchCriteria)
            If searchResults.Child_Selections IsNot Nothing Then
                Me.dgChild_Selections.DataSource = searchResults.Child_Selections
                Me.ovSearchCriteria.LoadObject(searchResults.Child_SelectionSearchCriteria)
                Me.objChild_SelectionSearchCriteria = searchResults.Child_SelectionSearchCriteria
            End If

            itemCount = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource, Me.dgChild_Selections.DataMember).Count
            Me.lblCounts.Text = itemCount.ToString()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Modifying Search")
        End Try
    End Sub

    Private Sub btnOpenMdiForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMdiForm.Click
        Try
            OpenMdiForm()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error open MDI form")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the record form for the current grid row. Errors inside are reported by a plain
    ''' MessageBox showing the full exception text, not by the callers' exception dialog.
    ''' </summary>
    Private Sub OpenMdiForm()
        Try
            Dim itemCount As Integer
            ' When the grid is empty or has no current row, gChildID and the name fields keep
            ' whatever values they already hold, and no record form is opened.
            itemCount = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource, Me.dgChild_Selections.DataMember).Count

            If itemCount > 0 Then
                Dim curRecord As Object

                ' Takes the current position of the data source's currency manager. It is cast to
                ' Child_Selection, so the bound list must hold that type.
                curRecord = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource).Current
                If curRecord IsNot Nothing Then
                    gChildID = CType(curRecord, Child_Selection).ChildID
                    ' LastName and FirstName are converted with ToString. A Nothing value here
                    ' raises an exception, which the local Catch reports, and no form opens.
                    gChildLastName = CType(curRecord, Child_Selection).LastName.ToString()
                    gChildFirstName = CType(curRecord, Child_Selection).FirstName.ToString()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' The ID comes from gChildID, which was just set from the current row.
            Dim MdiForm As Child_MdiForm = New Child_MdiForm(gChildID, 0, 0L, 0L)
            ' The window title is "Child: last, first"; for example, LastName "A" and FirstName
            ' "B" give "Child: A, B".
            MdiForm.Text = "Child: " & gChildLastName.ToString() & ", " & gChildFirstName.ToString()
            MdiForm.Show()


        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub dgChild_Selections_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgChild_Selections.DoubleClick
        Try
            OpenMdiForm()
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error open MDI form")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the number of rows bound during construction, for example "0" when the list came back
    ''' empty.
    ''' </summary>
    Private Sub Child_SelectionList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim itemCount As Integer
            itemCount = Me.dgChild_Selections.BindingContext(Me.dgChild_Selections.DataSource, Me.dgChild_Selections.DataMember).Count
            Me.lblCounts.Text = itemCount.ToString()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub dgChild_Selections_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgChild_Selections.Navigate

    End Sub
End Class
