Imports System.Configuration
Imports System.IO

''' <summary>
''' Prints the child's PDF documents that are checked: each is queued with lp (CUPS) on the printer
''' that App.config names. Child_MdiForm opens it for on-site users only.
''' </summary>
Public Class Child_eDocPrint
    ''' <summary>
    ''' Child ID passed to the constructor; it picks the folder whose PDFs are listed and printed.
    ''' </summary>
    Private mChildID As Long = 0

    Public Sub New(ByVal childID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mChildID = childID
    End Sub

    Private Sub Child_eDocPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Display_Documents()
    End Sub

    ''' <summary>
    ''' Refills the list from the folder as it is now, so every check mark is cleared. Only file
    ''' names are kept; the full path is rebuilt from the child's folder at print time.
    ''' </summary>
    Private Sub Display_Documents()
        clbDocuments.Items.Clear()
        clbDocuments.Items.AddRange(Child_eDocPdfViewer.ChildDocuments(mChildID))
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If clbDocuments.CheckedItems.Count = 0 Then
                MessageBox.Show("Please check the documents to print.")
                Exit Sub
            End If
            ' The one printer name from App.config is used for every checked document.
            Dim printer As String = ConfigurationManager.AppSettings("Printer")
            For Each name As Object In clbDocuments.CheckedItems
                Dim file As String = Path.Combine(Child_eDocPdfViewer.ChildFolder(mChildID), name.ToString)
                ' The printer and the path are each wrapped in quotes. The "--" ends lp's options,
                ' so a file name starting with "-" is still read as a file. For example, printer
                ' Office and Report.pdf give: lp -d "Office" -- "…\Report.pdf".
                Dim lp As New ProcessStartInfo("lp", "-d """ & printer & """ -- """ & file & """")
                lp.UseShellExecute = False
                lp.RedirectStandardOutput = True
                lp.RedirectStandardError = True
                ' Both output streams are read to their end before WaitForExit, so lp's error text
                ' is captured and ExitCode can be read.
                Using p As Process = Process.Start(lp)
                    p.StandardOutput.ReadToEnd()
                    Dim errorText As String = p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    ' A nonzero exit stops the loop. Documents queued before this one stay queued,
                    ' and the message names the document that failed.
                    If p.ExitCode <> 0 Then Throw New Exception(name.ToString & ": " & errorText)
                End Using
            Next
            ' Shown only when every lp call returned 0. The count is the number of checked items.
            MessageBox.Show(clbDocuments.CheckedItems.Count.ToString & " document(s) sent to the printer " & printer & ".")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Printing Documents")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call Display_Documents()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
