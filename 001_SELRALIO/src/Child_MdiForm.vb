' Hosts one child's case as an MDI parent window. The constructor stores the child, IFSP and
' service IDs, puts the child's name in the title bar through a stored procedure, and records
' which section to open first. Load opens that section, and each explorer bar click opens another
' section as an MDI child. IsFormOpen guards every open, so a section that is already showing is
' brought forward instead of being opened twice. A print-screen menu item copies the window into a
' bitmap with BitBlt and prints it in landscape through the PrintDocument that Load creates.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class Child_MdiForm
    Private mChildID As Long = 0
    Private mIfspID As Long = 0
    Private mServiceID As Long = 0
    ''' <summary>
    ''' The constructor always overwrites this initial 11 with its own argument, so leaving out
    ''' iOpeningForm gives 0, which opens the contact info.
    ''' </summary>
    Private mOpeningForm As Integer = 11

    ''' <summary>
    ''' Passed where the constructor takes the opening section: NotRestricted opens the contact info.
    ''' </summary>
    Public Enum enumRecConfidentialityTypes
        NotRestricted = 0
    End Enum

    Public Sub New(Optional ByVal iChildID As Long = 0, Optional ByVal iOpeningForm As Integer = 0, Optional ByVal iIfspID As Long = 0, Optional ByVal iServiceID As Long = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mChildID = iChildID
        mIfspID = iIfspID
        mServiceID = iServiceID
        ' This runs during construction, before Load, so the title already shows the child's name
        ' when the window first appears.
        Call Display_SelectedCase(mChildID)
        mOpeningForm = iOpeningForm

    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try

            ' Keys must match the explorer bar item keys exactly. A key with no case here does
            ' nothing.
            Select Case e.Item.Key
                Case "ContactInfo"
                    ' IsFormOpen compares against each child's Name property, so each string
                    ' passed must equal the Name of the form created below it, or a duplicate
                    ' window opens.
                    If Not IsFormOpen("Child_Contact") Then
                        Dim ChildMDIchild As New Child_Contact(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case "SupervisionNotes"
                    If Not IsFormOpen("Child_SupervisionNote") Then
                        Dim ChildMDIchild As New Child_SupervisionNote(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case "IFSPServices"
                    If Not IsFormOpen("Child_IFSPService") Then
                        Dim ChildMDIchild As New Child_IFSPService(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case "BillingDetails"
                    If Not IsFormOpen("Child_Billing") Then
                        Dim ChildMDIchild As New Child_Billing(mChildID, 0, 0)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case "ViewDocument"
                    If Not IsFormOpen("Child_eDocPdfViewer") Then
                        Dim ChildMDIchild As New Child_eDocPdfViewer(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case "AttachDocument"
                    ' Only site 1 attaches documents directly. Any other site ID uploads through
                    ' the WebDAV form instead.
                    If gSiteID = 1 Then
                        If Not IsFormOpen("Child_eDocAttach") Then
                            Dim ChildMDIchild As New Child_eDocAttach(mChildID)
                            ChildMDIchild.MdiParent = Me
                            ChildMDIchild.Show()
                        End If
                    Else
                        If Not IsFormOpen("Child_eDocUploadWebDAV") Then
                            Dim ChildMDIchild As New Child_eDocUploadWebDAV(mChildID)
                            ChildMDIchild.MdiParent = Me
                            ChildMDIchild.Show()
                        End If
                    End If
                Case "PrintDocument"
                    ' Printing documents is limited to site 1. Other sites get a message and no
                    ' form opens.
                    If gSiteID = 1 Then
                        If Not IsFormOpen("Child_eDocPrint") Then
                            Dim ChildMDIchild As New Child_eDocPrint(mChildID)
                            ChildMDIchild.MdiParent = Me
                            ChildMDIchild.Show()
                        End If
                    Else
                        MessageBox.Show("This feature is not available for off-site user.")
                    End If
                Case "SvcCoordActivityNote"
                    If Not IsFormOpen("ChildSvcCoordActivityNoteList") Then
                        Dim ChildMDIchild As New ChildSvcCoordActivityNoteList(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If

                Case "NoteToBillingHistory"
                    If Not IsFormOpen("ActivityNote2BillHistoryList") Then
                        Dim ChildMDIchild As New ActivityNote2BillHistoryList(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If


            End Select
        Catch ex As Exception
            ' Any exception raised while building or showing a child is shown in full and then
            ' swallowed, so the parent window stays open.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Checks every MDI child and, as a side effect, brings each one whose Name matches to the
    ''' front and focuses it. The loop does not stop at the first match, so if two children share a
    ''' name, the last one in MdiChildren ends up on top. It returns False if an exception occurs.
    ''' </summary>
    Private Function IsFormOpen(ByVal frmName As String) As Boolean

        Try
            IsFormOpen = False
            For Each ChildMDIchild As Form In Me.MdiChildren
                If ChildMDIchild.Name = frmName.ToString Then
                    IsFormOpen = True
                    ChildMDIchild.BringToFront()
                    ChildMDIchild.Focus()
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Unlike the inline pattern used by the handlers, this also maximizes the child after showing
    ''' it.
    ''' </summary>
    Private Sub ShowMdiChild(ByVal frm As Form)
        Try
            ' add the form to the MdiParent by calling the form's MdiParent property)
            frm.MdiParent = Me
            'show the child
            frm.Show()
            'set the windows state of the child so you can see it
            frm.WindowState = FormWindowState.Maximized
            frm.BringToFront()

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

    End Sub

    Private Sub Child_MdiForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' pd is declared WithEvents, so assigning it here connects pd_PrintPage. The
            ' print-screen handler needs this to have run first.
            pd = New PrintDocument

            Me.StartPosition = FormStartPosition.CenterScreen

            ' Only 0, 1 and 11 open a section. Any other value leaves the parent empty until the
            ' user clicks an item.
            Select Case mOpeningForm
                Case 0
                    If Not IsFormOpen("Child_Contact") Then
                        Dim ChildMDIchild As New Child_Contact(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case 1
                    If Not IsFormOpen("Child_IFSPService") Then
                        Dim ChildMDIchild As New Child_IFSPService(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
                Case 11
                    If Not IsFormOpen("ChildSvcCoordActivityNoteList") Then
                        Dim ChildMDIchild As New ChildSvcCoordActivityNoteList(mChildID)
                        ChildMDIchild.MdiParent = Me
                        ChildMDIchild.Show()
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name. The constructor passes the field, so both
    ''' hold the same value.
    ''' </summary>
    Private Sub Display_SelectedCase(ByVal mChildID As Long)
        Dim sqlConn As SqlClient.SqlConnection = Nothing
        Dim rdr1 As SqlDataReader = Nothing

        Try
            Dim sqlCmd As SqlCommand
            Dim sqlCmdTxt As String = "sp_EI_Display_Child_Info @ChildID"

            sqlConn = New SqlClient.SqlConnection(gConStr)
            sqlConn.Open()
            sqlCmd = New SqlCommand(sqlCmdTxt, sqlConn)
            ' The ID is sent as a parameter, not joined into the command text.
            sqlCmd.Parameters.AddWithValue("@ChildID", mChildID)

            rdr1 = sqlCmd.ExecuteReader()
            ' Only the first row is read. If there is no row, the title keeps its designer text.
            If rdr1.Read Then
                Me.Text = "Child: " & rdr1("ChildName").ToString

            End If
            rdr1.Close()
            sqlConn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' The Finally block also closes the reader and connection when an error occurs.
            ' Calling Close on objects that the Try block already closed does nothing.
            If rdr1 IsNot Nothing Then rdr1.Close()
            If sqlConn IsNot Nothing Then sqlConn.Close()
        End Try

    End Sub

    Private Sub PrintScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintScreenToolStripMenuItem.Click
        ' The capture must happen before Print, because pd_PrintPage draws whatever formImage
        ' holds at that moment.
        GetFormImage()
        pd.DefaultPageSettings.Landscape = True
        Dim m As New Margins(15, 15, 15, 15)
        pd.DefaultPageSettings.Margins = m
        pd.Print()
    End Sub


#Region "Print Image"
    Private WithEvents pd As System.Drawing.Printing.PrintDocument
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' HasMorePages is never set, so exactly one page prints. The image is placed at (15, 15),
        ' matching the 15-unit margins set before printing.
        e.Graphics.DrawImage(formImage, 15, 15)

    End Sub

    ''' <summary>
    ''' &amp;HCC0020 is the standard SRCCOPY raster operation, which copies source pixels unchanged.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    Private formImage As Bitmap
    Private Sub GetFormImage()

        Dim g As Graphics = Me.CreateGraphics()
        ' The previous capture is disposed before it is replaced, so repeated prints do not pile
        ' up bitmaps.
        If formImage IsNot Nothing Then formImage.Dispose()
        ' The bitmap covers the whole window, including borders and title bar, not only the client
        ' area.
        formImage = New Bitmap(Me.Size.Width, Me.Size.Height, g)
        Dim fg As Graphics = Graphics.FromImage(formImage)
        Dim dc1 As IntPtr = g.GetHdc()
        Dim dc2 As IntPtr =
        fg.GetHdc()
        ' w and h are the total non-client width and height. Example: a 816x639 window with an
        ' 800x600 client area gives w=16 and h=39.
        Dim w As Integer = (Me.Width - Me.ClientRectangle.Width)
        Dim h As Integer = (Me.Height - Me.ClientRectangle.Height)
        ' This treats the left border as half the horizontal chrome and the rest of the vertical
        ' chrome as the title bar plus top border. With the example, ofx=8 and ofy=31.
        Dim ofx As Integer = w \ 2
        Dim ofy As Integer = h - ofx
        ' The negative source offsets (-8, -31) move the copy's origin from the client corner to
        ' the window's top-left corner, and the size 816x639 spans the full window.
        BitBlt(dc2, 0, 0, (Me.ClientRectangle.Width + w), (Me.ClientRectangle.Height + h), dc1, (0 - ofx), (0 - ofy), &HCC0020)
        ' GetHdc locks each Graphics until ReleaseHdc, so both handles are released before the
        ' Graphics objects are disposed.
        g.ReleaseHdc(dc1)
        fg.ReleaseHdc(dc2)
        g.Dispose()
        fg.Dispose()

    End Sub
#End Region

End Class
