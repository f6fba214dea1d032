Imports System.IO

Public Class ChildDocumentsTests
    ''' <summary>
    ''' Next excludes Integer.MaxValue and the field is a Long, so childID + 1 stays in range for
    ''' the other-child check.
    ''' </summary>
    Private ReadOnly childID As Long = New Random().Next(100000000, Integer.MaxValue)
    Private ReadOnly pdf As String = Path.Combine(Path.GetTempPath(), "doc" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".pdf")

    Public Sub New()
        LoadSettings()
        ' Writes a minimal PDF header and trailer so the attach and upload paths have a .pdf file
        ' to copy.
        File.WriteAllText(pdf, "%PDF-1.1" & vbLf & "%%EOF" & vbLf)
    End Sub

    ''' <summary>
    ''' Opens the viewer for one child and returns the file names it lists.
    ''' </summary>
    Private Function Listed(ByVal id As Long) As String()
        Using viewer As New Child_eDocPdfViewer(id)
            viewer.Show()
            Return viewer.lstDocuments.Items.Cast(Of String)().ToArray()
        End Using
    End Function

    <Fact>
    Public Sub APdfAttachedOnSiteIsListedForItsChildOnly()
        Using f As New Child_eDocAttach(childID)
            f.Show()
            f.txtFile.Text = pdf
            Assert.Equal({"The document has been attached to the child's folder."}, Messages(Sub() f.btnAttach.PerformClick()))
        End Using
        Assert.Contains(Path.GetFileName(pdf), Listed(childID))
        ' The same file must not show under a different child.
        Assert.DoesNotContain(Path.GetFileName(pdf), Listed(childID + 1))
    End Sub

    <Fact>
    Public Sub APdfUploadedOverWebDavLandsInTheChildsFolder()
        Using f As New Child_eDocUploadWebDAV(childID)
            f.Show()
            f.txtFile.Text = pdf
            Assert.Equal({"The document has been uploaded to the child's folder."}, Messages(Sub() f.btnUpload.PerformClick()))
        End Using
        Assert.Contains(Path.GetFileName(pdf), Listed(childID))
    End Sub
End Class
