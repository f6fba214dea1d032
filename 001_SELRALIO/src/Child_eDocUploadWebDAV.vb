Imports System.Configuration
Imports System.IO
Imports System.Net

''' <summary>
''' Attaches a PDF to the child's document folder from off site: the chosen file is sent with an HTTP PUT
''' to the child's folder on the WebDAV server that App.config names (WebDAVUrl, then the child's ID).
''' </summary>
Public Class Child_eDocUploadWebDAV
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

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            If txtFile.Text.Trim = "" Then
                MessageBox.Show("Please choose a PDF document.")
                Exit Sub
            End If
            Dim folderUrl As String = ConfigurationManager.AppSettings("WebDAVUrl") & mChildID.ToString & "/"
            ' MKCOL makes the child's folder; when it is there already the server answers 405.
            Dim mkcol As HttpWebRequest = CType(WebRequest.Create(folderUrl), HttpWebRequest)
            mkcol.Method = "MKCOL"
            mkcol.Credentials = CredentialCache.DefaultCredentials
            Try
                mkcol.GetResponse().Close()
            Catch ex As WebException When TypeOf ex.Response Is HttpWebResponse AndAlso CType(ex.Response, HttpWebResponse).StatusCode = HttpStatusCode.MethodNotAllowed
            End Try
            Using client As New WebClient
                client.Credentials = CredentialCache.DefaultCredentials
                client.UploadData(folderUrl & Uri.EscapeDataString(Path.GetFileName(txtFile.Text)), "PUT", File.ReadAllBytes(txtFile.Text))
            End Using
            MessageBox.Show("The document has been uploaded to the child's folder.")
            txtFile.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Uploading Document")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
