Imports System.IO

''' <summary>
''' Attaches a PDF to the child's document folder on site: the chosen file is copied into the child's
''' folder under its own name (an existing document of that name is kept and the copy refused).
''' </summary>
Public Class Child_eDocAttach
    Private mChildID As Long = 0

    Public Sub New(ByVal childID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mChildID = childID
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click
        Try
            If txtFile.Text.Trim = "" Then
                MessageBox.Show("Please choose a PDF document.")
                Exit Sub
            End If
            Dim folder As String = Child_eDocPdfViewer.ChildFolder(mChildID)
            Directory.CreateDirectory(folder)
            File.Copy(txtFile.Text, Path.Combine(folder, Path.GetFileName(txtFile.Text)))
            MessageBox.Show("The document has been attached to the child's folder.")
            txtFile.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Attaching Document")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
