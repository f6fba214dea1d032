''' <summary>
''' Searches children by a typed string, lists the matches in UltraGrid1 and shows the selected
''' child's services in UltraGrid2 and evaluations in UltraGrid3. A search runs sp_EI_Search_Child
''' with a parameter, binds the first result table, moves to the first row and then calls
''' Load_Service and Load_Evaluation with that row's hidden ChildID; clicking a row repeats those
''' two calls. Each query opens its own connection from the shared gConStr and closes it before
''' returning. Double-clicks and btnOpenMdiForm open a Child_MdiForm for the ChildID of UltraGrid1's
''' active row, and the button is enabled only after a search returns rows. The InitializeLayout
''' handlers hide key columns and make cells select rather than edit.
''' </summary>
Public Class Child_SimpleSearch
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim oSqlConnection1 As System.Data.SqlClient.SqlConnection = Nothing
        Try
            Dim oSqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
            Dim oDataSet1 As System.Data.DataSet
            Dim sSql As String
            Dim oRow As Long
            Dim cm As CurrencyManager

            ' The wait cursor is set and DoEvents pumps messages so the cursor change paints
            ' before the blocking query runs.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            '*** Initialize 
            lblCounts.Text = "0"
            ' The detail grids are cleared first, so a search with no match does not leave the
            ' previous child's services and evaluations on screen.
            UltraGrid2.DataSource = Nothing
            UltraGrid3.DataSource = Nothing

            '******************************************************************************************
            '*** SEARCH CHILDREN
            '******************************************************************************************
            sSql = "EXEC sp_EI_Search_Child @SearchString"

            oSqlConnection1 = New System.Data.SqlClient.SqlConnection
            oSqlConnection1.ConnectionString = gConStr
            oSqlConnection1.Open()

            oSqlDataAdapter1 = New SqlClient.SqlDataAdapter(sSql, oSqlConnection1)
            ' The text is trimmed and sent as a parameter, so "  Smith " is searched as "Smith".
            oSqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@SearchString", Trim(txtSearchString.Text))
            oDataSet1 = New DataSet
            ' Fill names the result table "list"; Tables(0) below reads that first table.
            oSqlDataAdapter1.Fill(oDataSet1, "list")

            ' With zero rows the main grid is unbound and the open button disabled, while
            ' lblCounts keeps the "0" set above.
            If oDataSet1.Tables(0).Rows.Count > 0 Then
                UltraGrid1.DataSource = oDataSet1.Tables(0)
                lblCounts.Text = oDataSet1.Tables(0).Rows.Count.ToString

                Application.DoEvents()

                '*** Enable the first row and display the first ChildID's Service
                oRow = 0
                ' Setting the binding position to 0 through the CurrencyManager makes the first
                ' match the grid's active row before its ChildID is read.
                cm = DirectCast(Me.UltraGrid1.BindingContext(Me.UltraGrid1.DataSource), CurrencyManager)
                cm.Position = CInt(oRow)
                ' Both loaders take the hidden ChildID of that row; each one resets the cursor to
                ' Default when it finishes.
                Call Load_Service(UltraGrid1.ActiveRow.Cells("ChildID").Value)
                Call Load_Evaluation(UltraGrid1.ActiveRow.Cells("ChildID").Value)

                btnOpenMdiForm.Enabled = True
            Else
                UltraGrid1.DataSource = Nothing
                btnOpenMdiForm.Enabled = False
            End If

            ' On this success path the connection is closed here; if an exception comes first, the
            ' Catch block closes it instead.
            oSqlDataAdapter1 = Nothing
            oDataSet1 = Nothing
            oSqlConnection1.Close()
            oSqlConnection1 = Nothing


            Application.DoEvents()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On failure the connection is closed, the list is cleared and the error is shown.
            If oSqlConnection1 IsNot Nothing Then oSqlConnection1.Close()
            UltraGrid1.DataSource = Nothing
            lblCounts.Text = "0"
            btnOpenMdiForm.Enabled = False
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills UltraGrid2 with the services of one child. The command text is built by appending the
    ''' id, so child 42 gives "sp_EI_Search_ChildSvc 42". An empty result leaves the grid unbound.
    ''' Errors are shown in a message box and not rethrown, so a caller still goes on to
    ''' Load_Evaluation.
    ''' </summary>
    Private Sub Load_Service(ByVal oChildID As Long)
        Dim oSqlConnection1 As System.Data.SqlClient.SqlConnection = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim oSqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
            Dim oDataSet1 As System.Data.DataSet
            Dim sSql As String

            '******************************************************************************************
            '*** DISPLAY SERVICES FROM CHILD SELECTED FOR EDIT
            '******************************************************************************************
            sSql = "sp_EI_Search_ChildSvc " & oChildID.ToString

            ' A fresh connection is opened for this query alone and closed before the method
            ' returns.
            oSqlConnection1 = New System.Data.SqlClient.SqlConnection
            oSqlConnection1.ConnectionString = gConStr
            oSqlConnection1.Open()

            oSqlDataAdapter1 = New SqlClient.SqlDataAdapter(sSql, oSqlConnection1)
            oDataSet1 = New DataSet
            oSqlDataAdapter1.Fill(oDataSet1, "list")

            If oDataSet1.Tables(0).Rows.Count > 0 Then
                UltraGrid2.DataSource = oDataSet1.Tables(0)
            Else
                UltraGrid2.DataSource = Nothing
            End If

            oSqlDataAdapter1 = Nothing
            oDataSet1 = Nothing

            oSqlConnection1.Close()
            oSqlConnection1 = Nothing


            Application.DoEvents()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If oSqlConnection1 IsNot Nothing Then oSqlConnection1.Close()
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as Load_Service for evaluations, running sp_EI_Search_ChildEval with the
    ''' appended id and binding UltraGrid3, or unbinding it when no rows come back.
    ''' </summary>
    Private Sub Load_Evaluation(ByVal oChildID As Long)
        Dim oSqlConnection1 As System.Data.SqlClient.SqlConnection = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim oSqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
            Dim oDataSet1 As System.Data.DataSet
            Dim sSql As String

            '******************************************************************************************
            '*** DISPLAY EVALUATIONS FROM CHILD SELECTED FOR EDIT
            '******************************************************************************************
            sSql = "sp_EI_Search_ChildEval " & oChildID.ToString

            oSqlConnection1 = New System.Data.SqlClient.SqlConnection
            oSqlConnection1.ConnectionString = gConStr
            oSqlConnection1.Open()

            oSqlDataAdapter1 = New SqlClient.SqlDataAdapter(sSql, oSqlConnection1)
            oDataSet1 = New DataSet
            oSqlDataAdapter1.Fill(oDataSet1, "list")

            If oDataSet1.Tables(0).Rows.Count > 0 Then
                UltraGrid3.DataSource = oDataSet1.Tables(0)
            Else
                UltraGrid3.DataSource = Nothing
            End If

            oSqlDataAdapter1 = Nothing
            oDataSet1 = Nothing

            oSqlConnection1.Close()
            oSqlConnection1 = Nothing


            Application.DoEvents()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            If oSqlConnection1 IsNot Nothing Then oSqlConnection1.Close()
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A click on the results grid reloads both detail grids for whichever row is active at that
    ''' moment.
    ''' </summary>
    Private Sub UltraGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid1.Click
        Try
            '*** Initialize
            UltraGrid2.DataSource = Nothing
            UltraGrid3.DataSource = Nothing

            '*** View services and evaluations as long as there is data
            If Not UltraGrid1.DataSource Is Nothing Then
                Call Load_Service(UltraGrid1.ActiveRow.Cells("ChildID").Value)
                Call Load_Evaluation(UltraGrid1.ActiveRow.Cells("ChildID").Value)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid1_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles UltraGrid1.DoubleClickRow
        Try
            '*** Open selected Child's record
            If Not UltraGrid1.DataSource Is Nothing Then
                ' This opener passes 1 as the second constructor argument, while the other openers
                ' in this class pass 0.
                Dim childform As New Child_MdiForm(UltraGrid1.ActiveRow.Cells("ChildID").Value, 1, 0, 0)
                childform.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The search result must contain a ChildID column; if it is missing, the Columns lookup throws
    ''' and the error is shown, leaving the rest of the layout unset.
    ''' </summary>
    Private Sub UltraGrid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid1.InitializeLayout
        Try
            '*** hide ChildID column
            e.Layout.Bands(0).Columns("ChildID").Hidden = True

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            '*** Disable cell editing
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.ListIndex
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The child is taken from UltraGrid1's active row, so double-clicking any service row opens
    ''' the child chosen in the search grid.
    ''' </summary>
    Private Sub UltraGrid2_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles UltraGrid2.DoubleClickRow
        Try
            '*** Open selected Child's record
            Dim childform As New Child_MdiForm(UltraGrid1.ActiveRow.Cells("ChildID").Value, 0, 0, 0)
            childform.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub UltraGrid2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid2.InitializeLayout
        Try
            '*** hide IFSPID and ServiceID Columns
            e.Layout.Bands(0).Columns("IFSPID").Hidden = True
            e.Layout.Bands(0).Columns("ServiceID").Hidden = True

            ' Fixed widths for Provider and Service serve as starting sizes before
            ' ResizeAllColumns fits all columns to the grid.
            e.Layout.Bands(0).Columns("Provider").Width = 120
            e.Layout.Bands(0).Columns("Service").Width = 150
            e.Layout.Bands(0).Columns("Service").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Center

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            '*** Disable cell editing
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.ListIndex
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The form opens with a zero count and the open button disabled until a search finds rows.
    ''' </summary>
    Private Sub Child_SimpleSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblCounts.Text = "0"

            btnOpenMdiForm.Enabled = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnOpenMdiForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMdiForm.Click
        Try
            Call OpenMdiForm()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the row count through the grid's binding context and does nothing when it is zero.
    ''' With rows, the active row's ChildID, LastName and FirstName are copied into the globals
    ''' gChildID, gChildLastName and gChildFirstName, which set the new form's title, e.g. "Child:
    ''' Smith, Ann". If the current item is Nothing, the globals keep whatever values they held
    ''' before.
    ''' </summary>
    Private Sub OpenMdiForm()
        Try
            Dim intCount As Integer = Me.UltraGrid1.BindingContext(Me.UltraGrid1.DataSource, Me.UltraGrid1.DataMember).Count
            If intCount > 0 Then

                Dim current As Object
                current = Me.UltraGrid1.BindingContext(Me.UltraGrid1.DataSource).Current

                If Not current Is Nothing Then
                    gChildID = UltraGrid1.ActiveRow.Cells("ChildID").Value
                    gChildLastName = UltraGrid1.ActiveRow.Cells("LastName").Value.ToString
                    gChildFirstName = UltraGrid1.ActiveRow.Cells("FirstName").Value.ToString
                End If


                Dim zchildform As New Child_MdiForm(gChildID, 0, 0, 0)
                zchildform.Text = "Child: " & gChildLastName.ToString & ", " & gChildFirstName.ToString

                zchildform.Show()
            End If

        Catch ex As Exception
            ' Errors are reported here and are not passed on, so the Catch in btnOpenMdiForm_Click
            ' is reached only if this method itself cannot be called.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' DoubleClick fires for a double-click anywhere on the evaluation grid, not only on a row, and
    ''' it also opens the child from UltraGrid1's active row.
    ''' </summary>
    Private Sub UltraGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraGrid3.DoubleClick
        Try
            '*** Open selected Child's record
            Dim childform As New Child_MdiForm(UltraGrid1.ActiveRow.Cells("ChildID").Value, 0, 0, 0)
            childform.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' No columns are hidden here, so the evaluations appear with every column the procedure
    ''' returns.
    ''' </summary>
    Private Sub UltraGrid3_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles UltraGrid3.InitializeLayout
        Try
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            '*** Disable cell editing
            e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
            e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            e.Layout.Override.RowSelectorNumberStyle = Infragistics.Win.UltraWinGrid.RowSelectorNumberStyle.ListIndex
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
