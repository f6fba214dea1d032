Imports IxlaZo.Sql
Imports IxlaZo.Exceptions
Imports SELRALIO.Dao
Imports SELRALIO.Models

''' <summary>
''' Moves one service-coordination activity note to another service-coordination service of its
''' child (a service of another IFSP). OK saves the note with the chosen service; Cancel closes.
''' </summary>
Public Class ChildSvcCoordActivityNoteMove

    Private objChildSvcCoordActivityNote As ChildSvcCoordActivityNote

    ''' <summary>
    ''' The list passes 0 when it has no note selected; that is refused with a message.
    ''' </summary>
    Public Sub New(ByVal noteID As Long)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim db As New DatabaseManager
        Dim services As IList(Of Service4SCLookup)
        Try
            objChildSvcCoordActivityNote = New ChildSvcCoordActivityNoteDao(db).FindChildSvcCoordActivityNote(noteID)
            If objChildSvcCoordActivityNote Is Nothing Then
                Throw New ApplicationException("Please select the activity note to move.")
            End If
            ' The service lookup lists the services of gSelectingChildID: the note's child.
            gSelectingChildID = objChildSvcCoordActivityNote.ChildID
            services = New Service4SCLookupDao(db).ListServices4SCLookup
        Finally
            db.CloseConnection()
        End Try

        With objChildSvcCoordActivityNote
            tbNote.Text = String.Format("{0:d}  {1} - {2}", .DateSvc, .SvcTimeStartCaption, .SvcTimeEndCaption) & vbCrLf & .SvcNote
            lblCurrentService.Text = String.Join("", services.Where(Function(s) s.ServiceID = .ServiceID).Select(Function(s) s.SvcName))
            ' Only the other services are offered.
            cbServiceID.DisplayMember = "SvcName"
            cbServiceID.ValueMember = "ServiceID"
            cbServiceID.Data = services.Where(Function(s) s.ServiceID <> .ServiceID).ToList()
        End With
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        formValidator.Validate()
        If Not formValidator.IsValid Then Return

        Dim db As New DatabaseManager
        Try
            objChildSvcCoordActivityNote.ServiceID = CLng(cbServiceID.SelectedValue)
            Dim dao As New ChildSvcCoordActivityNoteDao(db)
            dao.UpdateChildSvcCoordActivityNote(objChildSvcCoordActivityNote)
            ' Closes the dialog.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Moving Child Svc Coord Activity Note")
        Finally
            db.CloseConnection()
        End Try
    End Sub

End Class
