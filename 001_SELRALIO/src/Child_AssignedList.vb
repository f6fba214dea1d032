'**********************************************************************
' File:        Child_AssignedList.vb
' Description: A form that contains grids of Child_Assigned items.
'**********************************************************************
Public Class Child_AssignedList

    ''' <summary>
    ''' Passes the caller's list through to Init, so the database is only queried when the list is
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal children_Assigned As IList(Of Models.Child_Assigned))
        MyBase.New()
        InitializeComponent()
        Init(children_Assigned)
    End Sub

    ''' <summary>
    ''' Passes Nothing, so LoadTable fetches the list itself through Child_AssignedDao.
    ''' </summary>
    Public Sub New()
        ' Same as above constructor, but forces data grid to get
        ' the list of children - in the init method
        MyBase.New()
        InitializeComponent()
        Init(Nothing)
    End Sub

#Region " Form Events and Methods "

    ''' <summary>
    ''' Forwards to LoadTable; both constructors run it right after InitializeComponent, so the grid
    ''' control already exists.
    ''' </summary>
    Private Sub Init(ByVal children_Assigned As IList(Of Models.Child_Assigned))
        LoadTable(children_Assigned)
    End Sub

    ''' <summary>
    ''' Fetches the list only when none was given, then installs a fresh table style keyed by the
    ''' list's mapping name. It binds the list and turns off the grid's add, delete and edit
    ''' features. It then sizes the columns for that mapping name. If the form's Load handler
    ''' changes optCurrentCase, the refresh it triggers replaces this data source with a new query
    ''' result.
    ''' </summary>
    Private Sub LoadTable(ByVal children_Assigned As IList(Of Models.Child_Assigned))
        ' Populates the datagrid with a list of children.
        ' If you are using the generic ValidatedDataGridControls
        ' (which you should use), then you must implement a custom
        ' DataGridTableStyle in the GetDataGridTableStyle method
        ' below.
        ' See this code for an example of the minimum things that should
        ' be done to the DataGridTextBoxColumns of the TableStyle.

        Dim dbManager As New IxlaZo.Sql.DatabaseManager
        ' The Finally closes the connection even when ListChildren_Assigned throws. The exception
        ' still propagates out of the constructor, and the grid is left unbound.
        Try
            Dim childDao As New Dao.Child_AssignedDao(dbManager)
            ' A list passed in, even an empty one, is shown as is, with no database call.
            If children_Assigned Is Nothing Then
                '' Only force pulling list of children if no children were
                '' passed into the view
                children_Assigned = childDao.ListChildren_Assigned()
            End If
        Finally
            dbManager.CloseConnection()
        End Try
        ' The table style below gets this same name, so the grid applies those column styles to
        ' this list. MaximizeColumnWidths is also given this name so it sizes the same style.
        Dim mappingName As String = IxlaZo.Grid.DataGridHelper.GetMappingNameForType(children_Assigned)

        ' Set up the table style
        ' Always clear the table style in case the grid is being reloaded
        ' with a new list of objects.
        dgChildren_Assigned.TableStyles.Clear()
        ' The style is added before DataSource is assigned, so the grid binds straight into the
        ' styled layout.
        dgChildren_Assigned.TableStyles.Add(GetDataGridTableStyle(mappingName))
        ' Set it's DataSource and other properties
        dgChildren_Assigned.DataSource = children_Assigned
        ' These settings, with every column marked ReadOnly, make the grid display-only. Rows are
        ' acted on only by opening them through OpenMdiForm.
        dgChildren_Assigned.ShowAddRow(False)
        dgChildren_Assigned.ShowDeleteMenu = False
        dgChildren_Assigned.AllowDeleteKey = False
        dgChildren_Assigned.ShowEditMenu = False        ' This is a display when edit.
        dgChildren_Assigned.ShowAddMenu = False

        ' Set action buttons
        SetActionButtons(0)

        '' Resize the grid.
        IxlaZo.Grid.DataGridHelper.MaximizeColumnWidths(dgChildren_Assigned, mappingName)
    End Sub

    ''' <summary>
    ''' Adds actionItemDifference to the bound row count and tests for nonzero. For example, 3 rows
    ''' with a difference of -3 gives False, and 0 rows with +1 gives True. DataSource must already
    ''' be set to something that implements ICollection, or the CType throws.
    ''' </summary>
    Private Sub SetActionButtons(ByVal actionItemDifference As Integer)

        ' Also set the action buttons according to the number of
        ' objects in the grid.  Use action item difference to specify
        ' if there will be additional objects when the action buttons
        ' are set.
        Dim hasChildren As Boolean = (CType(dgChildren_Assigned.DataSource, ICollection).Count + actionItemDifference <> 0)
    End Sub

    ''' <summary>
    ''' Builds one read-only column style per field, in the order they appear in the grid. Each
    ''' MappingName must match a public property name on the bound item type for the column to show
    ''' data.
    ''' </summary>
    Private Function GetDataGridTableStyle(ByVal mappingName As String) As DataGridTableStyle

        ' Add table style with mappingName of the children.
        Dim tsChildren As New DataGridTableStyle
        ' Must equal the name from GetMappingNameForType, or the grid ignores these column styles.
        tsChildren.MappingName = mappingName

        ' Create new DataGridValidatedTextBoxColumn.
        Dim lastname As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        lastname.MappingName = "LastName"
        lastname.HeaderText = "Last Name"
        lastname.ReadOnly = True
        ' Add it to children table style
        tsChildren.GridColumnStyles.Add(lastname)

        Dim firstname As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        firstname.MappingName = "FirstName"
        firstname.HeaderText = "First Name"
        firstname.ReadOnly = True
        tsChildren.GridColumnStyles.Add(firstname)


        Dim NyeisID As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        NyeisID.MappingName = "NyeisID"
        NyeisID.HeaderText = "Nyeis ID"
        NyeisID.ReadOnly = True
        tsChildren.GridColumnStyles.Add(NyeisID)

        ' Date fields use the date-time picker column type rather than the text box column; the
        ' rest are text.
        Dim dob As New IxlaZo.Grid.DataGridDateTimePickerColumn
        dob.MappingName = "Dob"
        dob.HeaderText = "Dob"
        dob.ReadOnly = True
        tsChildren.GridColumnStyles.Add(dob)

        Dim DateAgeOut As New IxlaZo.Grid.DataGridDateTimePickerColumn
        DateAgeOut.MappingName = "DateAgeOut"
        DateAgeOut.HeaderText = "Date Ageout"
        DateAgeOut.ReadOnly = True
        tsChildren.GridColumnStyles.Add(DateAgeOut)

        Dim sex As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        sex.MappingName = "Sex"
        sex.HeaderText = "Sex"
        sex.ReadOnly = True
        tsChildren.GridColumnStyles.Add(sex)

        Dim RegionName As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        RegionName.MappingName = "RegionName"
        RegionName.HeaderText = "Region"
        RegionName.ReadOnly = True
        tsChildren.GridColumnStyles.Add(RegionName)

        Dim ContactLN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        ContactLN.MappingName = "ContactLN"
        ContactLN.HeaderText = "Contact LN"
        ContactLN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(ContactLN)

        Dim ContactFN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        ContactFN.MappingName = "ContactFN"
        ContactFN.HeaderText = "Contact FN"
        ContactFN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(ContactFN)

        Dim addr As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        ' The column binds to the property Add1 but is shown with the header Address.
        addr.MappingName = "Add1"
        addr.HeaderText = "Address"
        addr.ReadOnly = True
        tsChildren.GridColumnStyles.Add(addr)

        Dim city As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        city.MappingName = "City"
        city.HeaderText = "City"
        city.ReadOnly = True
        tsChildren.GridColumnStyles.Add(city)

        Dim state As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        state.MappingName = "State"
        state.HeaderText = "State"
        state.ReadOnly = True
        tsChildren.GridColumnStyles.Add(state)

        Dim zip As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        zip.MappingName = "Zip"
        zip.HeaderText = "Zip"
        zip.ReadOnly = True
        tsChildren.GridColumnStyles.Add(zip)

        Dim phone1 As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        phone1.MappingName = "Phone1"
        phone1.HeaderText = "Phone1"
        phone1.ReadOnly = True
        tsChildren.GridColumnStyles.Add(phone1)

        Dim phone2 As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        phone2.MappingName = "Phone2"
        phone2.HeaderText = "Phone2"
        phone2.ReadOnly = True
        tsChildren.GridColumnStyles.Add(phone2)

        Dim MotherLN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        MotherLN.MappingName = "MotherLN"
        MotherLN.HeaderText = "Mother LN"
        MotherLN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(MotherLN)

        Dim MotherFN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        MotherFN.MappingName = "MotherFN"
        MotherFN.HeaderText = "Mother FN"
        MotherFN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(MotherFN)

        Dim fatherLN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        fatherLN.MappingName = "FatherLN"
        fatherLN.HeaderText = "Father LN"
        fatherLN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(fatherLN)

        Dim fatherFN As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        fatherFN.MappingName = "FatherFN"
        fatherFN.HeaderText = "Father FN"
        fatherFN.ReadOnly = True
        tsChildren.GridColumnStyles.Add(fatherFN)

        ' Create new DataGridValidatedTextBoxColumn.
        Dim childID As New IxlaZo.Grid.DataGridValidatedTextBoxColumn
        ' ChildID is placed last; OpenMdiForm reads the same value from the current item to open
        ' its record.
        childID.MappingName = "ChildID"
        childID.HeaderText = "Child ID"
        childID.ReadOnly = True
        ' Add it to children table style
        tsChildren.GridColumnStyles.Add(childID)
        Return tsChildren

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh query result without calling LoadTable again, so the table style
    ''' built earlier stays in place. The option handlers and Button1 set the shared gAssignedCase
    ''' values and then raise this click. The original cursor is saved first and restored in
    ''' Finally, even when the query fails.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Perform the search again when refresh is clicked
        Dim dbManager As New IxlaZo.Sql.DatabaseManager()
        Dim TempCursor As Cursor = Me.Cursor

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim childDao As New Dao.Child_AssignedDao(dbManager)
            dgChildren_Assigned.DataSource = childDao.ListChildren_Assigned()

            Dim lNumChildren As New Int32
            ' Counts rows through the grid's CurrencyManager for the current source and member,
            ' which is the same count the grid binds to.
            lNumChildren = dgChildren_Assigned.BindingContext(dgChildren_Assigned.DataSource, dgChildren_Assigned.DataMember).Count()
            lblCounts.Text = lNumChildren.ToString
        Catch ex As Exception
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error Refreshing Data")
        Finally
            ' Closes the connection on both success and failure, after the error dialog, if any,
            ' has been shown.
            dbManager.CloseConnection()
            Me.Cursor = TempCursor
        End Try

    End Sub

    ''' <summary>
    ''' Errors in OpenMdiForm are already caught inside it, so this handler is a second safety net.
    ''' </summary>
    Private Sub btnOpenMdiForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMdiForm.Click
        Try
            OpenMdiForm()
        Catch ex As Exception
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error open MDI form")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the grid's current item, copies its ID and names into the shared gChild values, and
    ''' then opens a Child_MdiForm for that ID. The window title is built from those shared names.
    ''' </summary>
    Private Sub OpenMdiForm()
        Try

            Dim lnumrecord_current As New Int32

            lnumrecord_current = dgChildren_Assigned.BindingContext(dgChildren_Assigned.DataSource, dgChildren_Assigned.DataMember).Count()
            ' With no rows, nothing is opened and the shared gChild values keep what they held
            ' before.
            If lnumrecord_current <= 0 Then Exit Sub
            If lnumrecord_current > 0 Then
                ' Current is the item under the grid's position, so the row the user selected or
                ' double-clicked is the one opened.
                Dim assignedChild As Object = dgChildren_Assigned.BindingContext(dgChildren_Assigned.DataSource).Current

                If Not assignedChild Is Nothing Then
                    gChildID = CType(assignedChild, Models.Child_Assigned).ChildID
                    gChildLastName = CType(assignedChild, Models.Child_Assigned).LastName.ToString()
                    gChildFirstName = CType(assignedChild, Models.Child_Assigned).FirstName.ToString()
                End If
            End If

            ' Opens the record with the NotRestricted confidentiality type and two zero Long
            ' arguments; the new form is shown modeless.
            Dim newMDIChild As New Child_MdiForm(gChildID, Child_MdiForm.enumRecConfidentialityTypes.NotRestricted, 0L, 0L)
            newMDIChild.Text = "Child: " & gChildLastName.ToString & ", " & gChildFirstName.ToString
            newMDIChild.Show()


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the grid opens the current row the same way as the open button.
    ''' </summary>
    Private Sub dgChildren_Assigned_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgChildren_Assigned.DoubleClick
        Try
            OpenMdiForm()
        Catch ex As Exception
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error open MDI form")
        End Try
    End Sub

    ''' <summary>
    ''' Setting optCurrentCase to checked raises its CheckedChanged handler when the state actually
    ''' changes, which sets option 1 and refreshes. The day text boxes are filled from the shared
    ''' values so later option changes read them back.
    ''' </summary>
    Private Sub Child_AssignedList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            optCurrentCase.Checked = True
            txtDaysExpired.Text = gAssignedCaseDaysExpired.ToString
            txtDaysComingDue.Text = gAssignedCaseDaysComingDue.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


    Private Sub optCurrentCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurrentCase.CheckedChanged
        Try
            ' Option 1 leaves the day values unchanged and only triggers the refresh.
            gAssignedCaseOption = 1
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    Private Sub optExpiredCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExpiredCase.CheckedChanged
        Try
            gAssignedCaseOption = 2
            ' CLng throws on empty or non-numeric text. The handler then shows the message and
            ' skips the refresh, but gAssignedCaseOption has already been changed to 2.
            gAssignedCaseDaysExpired = CLng(txtDaysExpired.Text)
            gAssignedCaseDaysComingDue = CLng(txtDaysComingDue.Text)
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same as the expired option but sets option 3, with the same order of steps and the same
    ''' failure behaviour on bad text.
    ''' </summary>
    Private Sub optComingDueCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optComingDueCase.CheckedChanged
        Try
            gAssignedCaseOption = 3
            gAssignedCaseDaysExpired = CLng(txtDaysExpired.Text)
            gAssignedCaseDaysComingDue = CLng(txtDaysComingDue.Text)
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads both day values without changing gAssignedCaseOption, then refreshes so the current
    ''' option uses the new numbers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            gAssignedCaseDaysExpired = CLng(txtDaysExpired.Text)
            gAssignedCaseDaysComingDue = CLng(txtDaysComingDue.Text)
            btnRefresh.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

#End Region

End Class
