Option Explicit On

Imports System.ComponentModel
Imports IxlaZo.Sql
Imports IxlaZo.Exceptions
Imports IxlaZo.Windows
Imports SELRALIO.Dao
Imports SELRALIO.Models

''' <summary>
''' Enters or edits one service-coordination activity note. A new note belongs to the child and
''' service in gSelectingNewChildID and gSelectingNewServiceID (set by ChildSvcCoordActivityNoteList
''' before it opens the dialog) and is added through sp_SC_Note_Insert; an edited note is updated in
''' place.
''' </summary>
Public Class ChildSvcCoordActivityNoteMaintenance
    Implements IxlaZo.Windows.IPersistentForm

    Private objChildSvcCoordActivityNote As ChildSvcCoordActivityNote
    Private persistentDecorator As PersistentFormDecorator
    Private addMode As Boolean = False

    Private Sub New(ByVal objChildSvcCoordActivityNote As ChildSvcCoordActivityNote)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The edit starts before the values are loaded, so CancelChanges can restore the note as
        ' it was when the dialog opened.
        If TypeOf objChildSvcCoordActivityNote Is IEditableObject Then
            DirectCast(objChildSvcCoordActivityNote, IEditableObject).BeginEdit()
        End If

        Me.objChildSvcCoordActivityNote = objChildSvcCoordActivityNote
        addMode = False
        InitControls()
        LoadChildSvcCoordActivityNoteInformation()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    Private Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        addMode = True
        InitControls()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    Public Shared Function ShowNewChildSvcCoordActivityNoteDialog(ByVal parent As Form) As ChildSvcCoordActivityNote
        Dim dialog As New ChildSvcCoordActivityNoteMaintenance()
        dialog.ShowDialog(parent)
        ' Nothing unless a save succeeded, since the field is only assigned in SaveChanges.
        Return dialog.objChildSvcCoordActivityNote
    End Function

    Public Shared Function ShowChildSvcCoordActivityNoteDialog(ByVal parent As Form, ByVal objChildSvcCoordActivityNote As ChildSvcCoordActivityNote) As ChildSvcCoordActivityNote
        Dim dialog As New ChildSvcCoordActivityNoteMaintenance(objChildSvcCoordActivityNote)
        dialog.ShowDialog(parent)
        Return dialog.objChildSvcCoordActivityNote
    End Function

    Private Sub InitControls()
        Dim conn As New DatabaseManager()
        Try
            ' AddBlank is set in the designer, before Data, so a note may have no contact code.
            cbContactCodeID.DisplayMember = "ContactCode"
            cbContactCodeID.ValueMember = "ContactCodeID"
            cbContactCodeID.Data = New ActivityNote4SCContactCodeLookupDao(conn).ListActivityNote4SCContactCodesLookup
        Finally
            conn.CloseConnection()
        End Try
    End Sub

    Private Sub LoadChildSvcCoordActivityNoteInformation()
        ndtpDateSvc.Text = objChildSvcCoordActivityNote.DateSvc.ToString(ndtpDateSvc.DateFormat)
        If objChildSvcCoordActivityNote.SvcTimeStart.HasValue Then tbSvcTimeStart.Text = objChildSvcCoordActivityNote.SvcTimeStart.Value.ToString("hh:mm tt")
        If objChildSvcCoordActivityNote.SvcTimeEnd.HasValue Then tbSvcTimeEnd.Text = objChildSvcCoordActivityNote.SvcTimeEnd.Value.ToString("hh:mm tt")
        If objChildSvcCoordActivityNote.SvcDuration.HasValue Then tbSvcDuration.Text = objChildSvcCoordActivityNote.SvcDuration.ToString()
        ' A note without a contact code selects the blank entry.
        cbContactCodeID.SelectedValue = objChildSvcCoordActivityNote.ContactCodeID
        chkNonBillable.Checked = objChildSvcCoordActivityNote.NonBillable
        tbSvcNote.Text = objChildSvcCoordActivityNote.SvcNote
    End Sub

    ''' <summary>
    ''' The times are kept on the service date, e.g. 03/05/2014 with 02:30 PM gives 3/5/2014 14:30.
    ''' </summary>
    Public Function GetChildSvcCoordActivityNoteFromControls(ByVal objChildSvcCoordActivityNote As ChildSvcCoordActivityNote) As ChildSvcCoordActivityNote
        With objChildSvcCoordActivityNote
            .DateSvc = FormHelper.GetDateTime(ndtpDateSvc.Text)
            .SvcTimeStart = GetTimeOnDateSvc(tbSvcTimeStart.Text, .DateSvc)
            .SvcTimeStartCaption = String.Format("{0:t}", .SvcTimeStart)
            .SvcTimeEnd = GetTimeOnDateSvc(tbSvcTimeEnd.Text, .DateSvc)
            .SvcTimeEndCaption = String.Format("{0:t}", .SvcTimeEnd)
            .SvcDuration = FormHelper2.GetNullableOfInt32(tbSvcDuration.Text)
            .ContactCodeID = cbContactCodeID.SelectedValue
            .ContactCode = If(.ContactCodeID.HasValue, cbContactCodeID.SelectedText, Nothing)
            .NonBillable = chkNonBillable.Checked
            .SvcNote = tbSvcNote.Text
        End With
        Return objChildSvcCoordActivityNote
    End Function

    Private Shared Function GetTimeOnDateSvc(ByVal timeText As String, ByVal dateSvc As DateTime) As DateTime?
        Dim time As DateTime? = FormHelper2.GetNullableOfDateTime(timeText)
        If Not time.HasValue Then Return Nothing
        Return dateSvc.Date.Add(time.Value.TimeOfDay)
    End Function

    ''' <summary>
    ''' The duration in minutes follows the two times; it is blank until both read as times.
    ''' </summary>
    Private Sub CalculateDuration(ByVal sender As Object, ByVal e As EventArgs) Handles tbSvcTimeStart.TextChanged, tbSvcTimeEnd.TextChanged
        Dim timeStart, timeEnd As DateTime
        If DateTime.TryParse(tbSvcTimeStart.Text, timeStart) AndAlso DateTime.TryParse(tbSvcTimeEnd.Text, timeEnd) Then
            tbSvcDuration.Text = CInt(DateDiff(DateInterval.Minute, timeStart, timeEnd)).ToString
        Else
            tbSvcDuration.Text = ""
        End If
    End Sub

#Region "IPersistentForm Members"

    Public Function GetOk() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetOk
        Return btnOk
    End Function

    Public Function GetApply() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetApply
        Return btnApply
    End Function

    Public Function GetCancel() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetCancel
        Return btnCancel
    End Function

    Public Sub CancelChanges() Implements IxlaZo.Windows.IPersistentForm.CancelChanges
        ' In add mode the field stays Nothing until a save succeeds, so there is nothing to cancel.
        If TypeOf objChildSvcCoordActivityNote Is IEditableObject Then
            DirectCast(objChildSvcCoordActivityNote, IEditableObject).CancelEdit()
        End If
    End Sub

    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        Dim conn As New DatabaseManager()

        Try
            formValidator.Validate()
            ' Invalid input returns False without touching the note or the database.
            If formValidator.IsValid Then

                If TypeOf objChildSvcCoordActivityNote Is IEditableObject Then
                    ' Reopens the edit after each save, because EndEdit below closes it.
                    DirectCast(objChildSvcCoordActivityNote, IEditableObject).BeginEdit()
                End If

                Dim dao As New ChildSvcCoordActivityNoteDao(conn)
                Dim objNewChildSvcCoordActivityNote As ChildSvcCoordActivityNote
                If addMode Then
                    objNewChildSvcCoordActivityNote = New ChildSvcCoordActivityNote()
                    objNewChildSvcCoordActivityNote.ChildID = gSelectingNewChildID
                    objNewChildSvcCoordActivityNote.ServiceID = gSelectingNewServiceID
                    GetChildSvcCoordActivityNoteFromControls(objNewChildSvcCoordActivityNote)
                    dao.AddChildSvcCoordActivityNote(objNewChildSvcCoordActivityNote)
                    ' The procedure fills the clinician and the entry date, so the grid gets the
                    ' note as stored.
                    objNewChildSvcCoordActivityNote = dao.FindChildSvcCoordActivityNote(objNewChildSvcCoordActivityNote.Id)
                    addMode = False
                Else
                    objNewChildSvcCoordActivityNote = GetChildSvcCoordActivityNoteFromControls(objChildSvcCoordActivityNote)
                    dao.UpdateChildSvcCoordActivityNote(objNewChildSvcCoordActivityNote)
                End If
                ' After an add this field holds the new note, so the Show functions return it, and
                ' a second Apply updates that note instead of adding it again.
                objChildSvcCoordActivityNote = objNewChildSvcCoordActivityNote

                If TypeOf objChildSvcCoordActivityNote Is IEditableObject Then
                    DirectCast(objChildSvcCoordActivityNote, IEditableObject).EndEdit()
                End If

                Return True
            Else
                Return False
            End If

        Catch e As Exception
            ExceptionDialogBox.ShowExceptionDialog(e, "Error Saving Child Svc Coord Activity Note")
            Return False
        Finally
            conn.CloseConnection()
        End Try

    End Function

#End Region

End Class
