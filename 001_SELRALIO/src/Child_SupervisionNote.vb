' Shows one child's case details and initial service coordination dates, and lets the user add,
' edit and delete supervision notes listed in UltraGrid4Note. The child ID given to the
' constructor is kept as text in tbChildID, and every query reads it back from there. On load, two
' stored procedures fill the labels and Display_ChildSupervisionNote fills the grid. Editing is a
' two-state mode driven by button captions: "Edit Note" becomes "Save Note" and "Delete Note"
' becomes "Cancel", with insert and the grid locked until a save succeeds or the user cancels.
' Each database step opens its own connection, closes it in the Catch on failure and shows the
' exception text.
Imports System.Data.SqlClient

Public Class Child_SupervisionNote

    ''' <summary>
    ''' With the default of 0, tbChildID holds "0" and every later query runs for ChildID 0.
    ''' </summary>
    Sub New(Optional ByVal iChildID As Long = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tbChildID.Text = iChildID.ToString
    End Sub

    ''' <summary>
    ''' Only the first row returned is used; if the procedure returns no row, the labels keep their
    ''' current text. A non-numeric tbChildID makes CLng throw, which the Catch reports.
    ''' </summary>
    Private Sub Display_SelectedCase()
        Dim conn As SqlConnection = Nothing
        Try
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            Dim sSQL As String
            ' The procedure name and parameter are sent as a text batch, so @ChildID is passed
            ' positionally to the procedure.
            sSQL = "sp_EI_Display_Child_Info @ChildID"
            conn = New SqlConnection(gConStr)
            conn.Open()
            cmd = New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
            dr = cmd.ExecuteReader

            If dr.Read Then
                lblName.Text = dr("ChildName").ToString
                lblNyeisID.Text = dr("NyeisID").ToString
                lblEIID.Text = dr("EIID").ToString
                lblDOB.Text = dr("Dob").ToString
                lblAgeOut.Text = dr("DateAgeOut").ToString
                lblRegion.Text = dr("RegionName").ToString
            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves a new note for the child, then reloads the grid and clears the text box so the next
    ''' note can be typed.
    ''' </summary>
    Private Sub btnInsertNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertNote.Click
        Dim conn As SqlConnection = Nothing
        Try
            ' A note that is empty or only whitespace is refused before any connection is opened.
            If tbNote.Text.Trim <> "" Then
                Dim sSQL As String = "sp_EI_Child_SupervisionNote_Insert "
                Dim cmd As SqlCommand
                Dim returnValue As Long = 0

                conn = New SqlConnection()
                cmd = New SqlCommand()
                conn.ConnectionString = gConStr
                cmd.Connection = conn
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = sSQL
                conn.Open()

                cmd.Parameters.Add("@ChildID", SqlDbType.BigInt).Value = CLng(tbChildID.Text)
                cmd.Parameters.Add("@Note", SqlDbType.NVarChar).Value = Trim(tbNote.Text)
                cmd.Parameters.Add("@UserName", SqlDbType.NVarChar).Value = gUserName.ToString

                ' The first column of the first row is taken as the result; a positive value means
                ' success. For example, a result of 57 refreshes the grid and clears tbNote, while
                ' 0 shows the error message and keeps the typed text.
                returnValue = cmd.ExecuteScalar
                conn.Close()

                If returnValue > 0 Then
                    Call Display_ChildSupervisionNote(Me.UltraGrid4Note, tbChildID.Text)
                    tbNote.Text = ""
                    tbNote.Focus()

                Else
                    MessageBox.Show("Error while saving into database... try again.")
                End If
            Else
                MessageBox.Show("Please enter your note ... ")
                tbNote.Focus()
            End If
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This button has two roles: in normal mode it deletes the active note, and in edit mode its
    ''' caption is "Cancel" and it leaves edit mode.
    ''' </summary>
    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        Dim conn As SqlConnection = Nothing
        Try
            If btnDeleteNote.Text = "Delete Note" Then
                Dim MySQLCmd As SqlCommand
                Dim sSQL2 As String
                Dim ans As DialogResult
                ' Only Yes goes on; No and Cancel both leave everything as it is.
                ans = MessageBox.Show("Are you sure you want to delete this note?", "Confirm Process", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If ans = Windows.Forms.DialogResult.Yes Then
                    MySQLCmd = New SqlCommand
                    sSQL2 = "sp_EI_Child_SupervisionNote_Delete "
                    sSQL2 = sSQL2 & "@ID" & ", "
                    sSQL2 = sSQL2 & "@UserName"
                    ' The note deleted is the grid's active row, and its ID is passed as a string.
                    MySQLCmd.Parameters.AddWithValue("@ID", UltraGrid4Note.ActiveRow.Cells("ID").Value.ToString)
                    MySQLCmd.Parameters.AddWithValue("@UserName", gUserName.ToString)

                    conn = New SqlConnection(gConStr)
                    conn.Open()
                    MySQLCmd.Connection = conn

                    MySQLCmd.CommandText = sSQL2
                    ' A timeout of 0 lets the delete run with no time limit.
                    MySQLCmd.CommandTimeout = 0
                    MySQLCmd.ExecuteNonQuery()
                    conn.Close()
                    ' Pending UI messages are processed before the grid is reloaded.
                    System.Windows.Forms.Application.DoEvents()
                    Call Display_ChildSupervisionNote(Me.UltraGrid4Note, tbChildID.Text)
                    tbNote.Focus()
                End If
            Else
                ' Cancel path: restores captions and colours, re-enables insert and the grid, and
                ' discards the edited text without saving.
                btnEditNote.Text = "Edit Note"
                btnDeleteNote.Text = "Delete Note"
                btnEditNote.BackColor = Control.DefaultBackColor
                btnDeleteNote.BackColor = Control.DefaultBackColor

                btnInsertNote.Enabled = True
                UltraGrid4Note.Enabled = True
                tbNote.Text = ""
                tbNote.Focus()
            End If
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The same button enters edit mode and later saves; its caption decides which branch runs.
    ''' </summary>
    Private Sub btnEditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNote.Click
        Dim conn As SqlConnection = Nothing
        Try
            If btnEditNote.Text = "Edit Note" Then
                ' With no active row the click does nothing and the form stays in normal mode.
                If UltraGrid4Note.ActiveRow Is Nothing Then Exit Sub
                If Not IsNothing(UltraGrid4Note.DataSource) Then
                    ' The row count comes from the grid's binding; if it is zero the note text is
                    ' not loaded, but edit mode is still entered below.
                    Dim count As Integer = Me.UltraGrid4Note.BindingContext(UltraGrid4Note.DataSource, UltraGrid4Note.DataMember).Count
                    If count > 0 Then
                        Dim cmd As SqlCommand
                        Dim dr As SqlDataReader
                        Dim sSQL As String
                        ' The full note text is read straight from the table by ID, so tbNote
                        ' holds the stored text rather than what the grid cell shows.
                        sSQL = "SELECT Note "
                        sSQL = sSQL & " FROM [dbo].[ChildSupervisionNote] "
                        sSQL = sSQL & " WHERE [ID] = @ID"
                        conn = New SqlConnection(gConStr)
                        conn.Open()
                        cmd = New SqlCommand(sSQL, conn)
                        cmd.Parameters.AddWithValue("@ID", UltraGrid4Note.ActiveRow.Cells("ID").Value.ToString)
                        dr = cmd.ExecuteReader
                        If dr.Read Then
                            tbNote.Text = dr("Note").ToString
                        End If
                        dr.Close()
                        conn.Close()
                    End If
                End If
                tbNote.Focus()
                btnEditNote.Text = "Save Note"
                btnDeleteNote.Text = "Cancel"
                btnEditNote.BackColor = Color.Yellow
                btnDeleteNote.BackColor = Color.Yellow

                btnInsertNote.Enabled = False
                ' Locking the grid keeps the active row fixed, so the ID used when saving is the
                ' one whose text was loaded.
                UltraGrid4Note.Enabled = False
                tbNote.Focus()

            ElseIf btnEditNote.Text = "Save Note" Then
                If tbNote.Text.Trim <> "" Then

                    Dim sSQL As String = "sp_EI_Child_SupervisionNote_Update"
                    Dim cmd As SqlCommand
                    Dim returnValue As Long = 0

                    conn = New SqlConnection()
                    cmd = New SqlCommand()
                    conn.ConnectionString = gConStr
                    cmd.Connection = conn
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandText = sSQL
                    conn.Open()

                    ' The ID is read again from the active row, which cannot have changed while
                    ' the grid is disabled.
                    cmd.Parameters.Add("@ID", SqlDbType.BigInt).Value = CLng(UltraGrid4Note.ActiveRow.Cells("ID").Value)
                    cmd.Parameters.Add("@Note", SqlDbType.NVarChar).Value = Trim(tbNote.Text)
                    returnValue = cmd.ExecuteScalar
                    conn.Close()
                    System.Windows.Forms.Application.DoEvents()
                    ' If the update returns 0 or less, the form stays in edit mode with the text
                    ' intact and no message, so the user can try again or cancel.
                    If returnValue > 0 Then
                        btnEditNote.Text = "Edit Note"
                        btnDeleteNote.Text = "Delete Note"
                        btnEditNote.BackColor = Control.DefaultBackColor
                        btnDeleteNote.BackColor = Control.DefaultBackColor

                        btnInsertNote.Enabled = True
                        UltraGrid4Note.Enabled = True

                        Call Display_ChildSupervisionNote(Me.UltraGrid4Note, tbChildID.Text)
                        tbNote.Text = ""
                        tbNote.Focus()
                    End If
                Else
                    MessageBox.Show("Please enter your note ... ")
                    tbNote.Focus()
                End If
            End If
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as Display_SelectedCase: only the first row fills the four date labels, and a
    ''' missing row leaves them unchanged.
    ''' </summary>
    Private Sub Display_InitialSvcCoordInfo()
        Dim conn As SqlConnection = Nothing
        Try
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            Dim sSQL As String
            sSQL = "sp_EI_Display_Child_InitialSvcCoord @ChildID"
            conn = New SqlConnection(gConStr)
            conn.Open()
            cmd = New SqlCommand(sSQL, conn)
            cmd.Parameters.AddWithValue("@ChildID", CLng(tbChildID.Text))
            dr = cmd.ExecuteReader

            If dr.Read Then
                lblSvcBegin.Text = dr("SvcBegin").ToString
                lblSvcEnd.Text = dr("SvcEnd").ToString
                lblDay30th.Text = dr("Day30th").ToString
                lblDay45th.Text = dr("Day45th").ToString
            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception
            If conn IsNot Nothing Then conn.Close()
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The labels are filled first and the notes grid last; each helper catches its own errors, so
    ''' a failure in one does not stop the others.
    ''' </summary>
    Private Sub Child_SupervisionNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Display_SelectedCase()
            Call Display_InitialSvcCoordInfo()
            Call Display_ChildSupervisionNote(Me.UltraGrid4Note, tbChildID.Text)
            tbNote.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
