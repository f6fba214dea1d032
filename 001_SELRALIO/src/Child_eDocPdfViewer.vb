Imports System.Configuration
Imports System.IO

''' <summary>
''' The child's PDF case documents: the files in the child's folder (the document folder that App.config
''' names, then the child's ID), the selected one opened in the PDF viewer that App.config names.
''' </summary>
Public Class Child_eDocPdfViewer
    Private mChildID As Long = 0

    Public Sub New(ByVal childID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mChildID = childID
    End Sub

    ''' <summary>The child's document folder; the attach form copies into it, the WebDAV server writes into it.</summary>
    Friend Shared Function ChildFolder(ByVal childID As Long) As String
        Return Path.Combine(ConfigurationManager.AppSettings("DocumentFolder"), childID.ToString)
    End Function

    ''' <summary>The names of the child's PDF files, sorted; none while the child has no folder.</summary>
    Friend Shared Function ChildDocuments(ByVal childID As Long) As String()
        Dim folder As String = ChildFolder(childID)
        If Not Directory.Exists(folder) Then Return New String() {}
        Dim names As String() = Directory.GetFiles(folder).Where(Function(f) Path.GetExtension(f).ToLower = ".pdf").Select(Function(f) Path.GetFileName(f)).ToArray
        Array.Sort(names)
        Return names
    End Function

    Private Sub Child_eDocPdfViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Display_Documents()
    End Sub

    Private Sub Display_Documents()
        lstDocuments.Items.Clear()
        lstDocuments.Items.AddRange(ChildDocuments(mChildID))
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click, lstDocuments.DoubleClick
        Try
            If lstDocuments.SelectedItem Is Nothing Then
                MessageBox.Show("Please select a document.")
                Exit Sub
            End If
            Dim file As String = Path.Combine(ChildFolder(mChildID), lstDocuments.SelectedItem.ToString)
            ' Without a viewer in App.config the system opens the file with its own PDF program.
            Dim viewer As String = ConfigurationManager.AppSettings("PdfViewer")
            If String.IsNullOrEmpty(viewer) Then
                Process.Start(file)
            Else
                Process.Start(viewer, """" & file & """")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Opening Document")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call Display_Documents()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
