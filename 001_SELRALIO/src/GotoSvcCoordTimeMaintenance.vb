' A Windows Forms dialog that creates a new GotoSvcCoordTime record or edits an existing one. The
' two shared Show functions pick a private constructor, which sets addMode, fills the controls and
' attaches a PersistentFormDecorator that drives the Ok, Apply and Cancel buttons through the
' IPersistentForm members. SaveChanges reads the controls back into an object and hands it to the
' DAO for an insert or an update. For objects that implement IEditableObject, an edit session is
' opened in the constructor and in SaveChanges, committed after a save, and rolled back by
' CancelChanges. The service duration in minutes is recomputed from the date and time fields and
' colour-coded.
Imports IxlaZo.Sql
Imports SELRALIO.Models
Imports System.Data.SqlClient

Public Class GotoSvcCoordTimeMaintenance
    Implements IxlaZo.Windows.IPersistentForm

    ''' <summary>
    ''' The record being edited. In add mode it stays Nothing until the first successful save, and
    ''' it is the value the Show functions return.
    ''' </summary>
    Private objGotoSvcCoordTime As GotoSvcCoordTime
    Private persistentDecorator As IxlaZo.Windows.PersistentFormDecorator
    ''' <summary>
    ''' True makes SaveChanges insert. After the first insert it is cleared, so further Apply clicks
    ''' update that same new record instead of inserting again.
    ''' </summary>
    Private addMode As Boolean = False


    ''' <summary>
    ''' Edit-mode constructor. BeginEdit runs before anything is touched so that CancelChanges can
    ''' roll back. The field must be assigned before LoadGotoSvcCoordTimeInformation, which reads
    ''' it. The decorator is attached last, after the controls hold their values.
    ''' </summary>
    Private Sub New(ByVal objGotoSvcCoordTime As GotoSvcCoordTime)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If TypeOf (objGotoSvcCoordTime) Is System.ComponentModel.IEditableObject Then
            DirectCast(objGotoSvcCoordTime, System.ComponentModel.IEditableObject).BeginEdit()
        End If

        ' Add any initialization after the InitializeComponent() call.
        Me.objGotoSvcCoordTime = objGotoSvcCoordTime
        addMode = False
        InitControls()
        LoadGotoSvcCoordTimeInformation()
        persistentDecorator = New IxlaZo.Windows.PersistentFormDecorator(Me)
    End Sub

    ''' <summary>
    ''' Add-mode constructor. addMode is set before InitControls because InitControls uses it to
    ''' prefill the activity.
    ''' </summary>
    Private Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        addMode = True

        'Add any initialization after the InitializeComponent() call.
        InitControls()
        persistentDecorator = New IxlaZo.Windows.PersistentFormDecorator(Me)
    End Sub

    ''' <summary>
    ''' Returns Nothing if the dialog closes without a successful save, because only SaveChanges
    ''' assigns the field.
    ''' </summary>
    Public Shared Function ShowNewGotoSvcCoordTimeDialog(ByVal parent As Form) As GotoSvcCoordTime
        Dim frm As New GotoSvcCoordTimeMaintenance()
        frm.ShowDialog(parent)
        Return frm.objGotoSvcCoordTime
    End Function

    ''' <summary>
    ''' Returns the same instance that was passed in, since an update writes the control values into
    ''' that object in place.
    ''' </summary>
    Public Shared Function ShowGotoSvcCoordTimeDialog(ByVal parent As Form, ByVal objGotoSvcCoordTime As GotoSvcCoordTime) As GotoSvcCoordTime
        Dim frm As New GotoSvcCoordTimeMaintenance(objGotoSvcCoordTime)
        frm.ShowDialog(parent)
        Return frm.objGotoSvcCoordTime
    End Function

    Private Sub InitControls()
        Dim dbManager As New DatabaseManager()
        Try
        Finally
            dbManager.CloseConnection()
        End Try
        ' In add mode, the activity comes from the global gSelectingNewActivityID, and its service
        ' date is looked up to prefill the date field.
        If addMode = True Then
            Me.tbActivityID.Text = gSelectingNewActivityID.ToString()

            ' The text is converted implicitly to the Long parameter of Display_ServiceDateInfo.
            Display_ServiceDateInfo(Me.tbActivityID.Text)
        End If
    End Sub

    ''' <summary>
    ''' Optional fields are left blank when they have no value. Times use the 12-hour "hh:mm tt"
    ''' format, so 14:05 shows as "02:05 PM".
    ''' </summary>
    Private Sub LoadGotoSvcCoordTimeInformation()

        Me.tbActivityID.Text = objGotoSvcCoordTime.ActivityID.ToString()

        If objGotoSvcCoordTime.BillNum.HasValue Then
            Me.tbBillNum.Text = objGotoSvcCoordTime.BillNum.ToString()
        End If

        If objGotoSvcCoordTime.NoteID.HasValue Then
            Me.tbNoteID.Text = objGotoSvcCoordTime.NoteID.ToString()
        End If

        If objGotoSvcCoordTime.DateSvc.HasValue Then
            Me.ndtpDateSvc.Text = Me.objGotoSvcCoordTime.DateSvc.Value.ToShortDateString()
        End If

        If objGotoSvcCoordTime.SvcTimeStart.HasValue Then
            Me.ndtpSvcTimeStart.Text = objGotoSvcCoordTime.SvcTimeStart.Value.ToString("hh:mm tt")
        End If

        If objGotoSvcCoordTime.SvcTimeEnd.HasValue Then
            Me.ndtpSvcTimeEnd.Text = objGotoSvcCoordTime.SvcTimeEnd.Value.ToString("hh:mm tt")
        End If

        If objGotoSvcCoordTime.SvcDuration.HasValue Then
            Me.tbSvcDuration.Text = objGotoSvcCoordTime.SvcDuration.ToString()
        End If

        If objGotoSvcCoordTime.InternalNote IsNot Nothing Then
            Me.tbInternalNote.Text = objGotoSvcCoordTime.InternalNote.ToString()
        End If

        If objGotoSvcCoordTime.DateCreated.HasValue Then
            Me.ndtpDateCreated.Text = objGotoSvcCoordTime.DateCreated.Value.ToString()
        End If

    End Sub

    ''' <summary>
    ''' Writes the control values into the given object and returns that same object. In add mode
    ''' SaveChanges passes a fresh instance; in edit mode it passes the tracked record, which is
    ''' mutated directly.
    ''' </summary>
    Public Function GetGotoSvcCoordTimeFromControls(ByVal objGotoSvcCoordTime As GotoSvcCoordTime) As GotoSvcCoordTime

        objGotoSvcCoordTime.ActivityID = IxlaZo.Windows.FormHelper.GetInt64(Me.tbActivityID.Text)

        objGotoSvcCoordTime.BillNum = IxlaZo.Windows.FormHelper2.GetNullableOfInt64(Me.tbBillNum.Text)

        objGotoSvcCoordTime.NoteID = IxlaZo.Windows.FormHelper2.GetNullableOfInt64(Me.tbNoteID.Text)

        objGotoSvcCoordTime.DateSvc = IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(Me.ndtpDateSvc.Text)

        objGotoSvcCoordTime.SvcTimeStart = IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(Me.ndtpSvcTimeStart.Text)

        objGotoSvcCoordTime.SvcTimeEnd = IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(Me.ndtpSvcTimeEnd.Text)

        objGotoSvcCoordTime.SvcDuration = IxlaZo.Windows.FormHelper2.GetNullableOfInt32(Me.tbSvcDuration.Text)

        objGotoSvcCoordTime.InternalNote = IxlaZo.Windows.FormHelper.GetString(Me.tbInternalNote.Text)

        objGotoSvcCoordTime.DateCreated = IxlaZo.Windows.FormHelper2.GetNullableOfDateTime(Me.ndtpDateCreated.Text)

        Return objGotoSvcCoordTime
    End Function

    ' Below functions are implementation of IPersistentForm interface, and used by PersistentFormDecorator
    Public Function GetOk() As Button Implements IxlaZo.Windows.IPersistentForm.GetOk
        Return btnOk
    End Function

    Public Function GetApply() As Button Implements IxlaZo.Windows.IPersistentForm.GetApply
        Return btnApply
    End Function

    Public Function GetCancel() As Button Implements IxlaZo.Windows.IPersistentForm.GetCancel
        Return btnCancel
    End Function

    ''' <summary>
    ''' Rolls the object back to the state captured by the last BeginEdit, for objects that support
    ''' IEditableObject.
    ''' </summary>
    Public Sub CancelChanges() Implements IxlaZo.Windows.IPersistentForm.CancelChanges
        If TypeOf (objGotoSvcCoordTime) Is System.ComponentModel.IEditableObject Then
            DirectCast(objGotoSvcCoordTime, System.ComponentModel.IEditableObject).CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when validation fails or an exception occurs; the exception is shown in a
    ''' dialog. The Finally block closes the DAO's connection on every path.
    ''' </summary>
    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        Dim dbManager As New DatabaseManager()

        Try
            Me.formValidator.Validate()
            If Me.formValidator.IsValid Then
                If TypeOf (objGotoSvcCoordTime) Is System.ComponentModel.IEditableObject Then
                    ' Opens an edit session before the controls are copied into the object, so
                    ' that EndEdit below commits the copied values.
                    DirectCast(objGotoSvcCoordTime, System.ComponentModel.IEditableObject).BeginEdit()
                End If

                Dim gotoSvcCoordTimeDao As New Dao.GotoSvcCoordTimeDao(dbManager)
                Dim objGotoSvcCoordTimeToSave As GotoSvcCoordTime
                If addMode = True Then
                    objGotoSvcCoordTimeToSave = GetGotoSvcCoordTimeFromControls(New GotoSvcCoordTime())
                    gotoSvcCoordTimeDao.AddGotoSvcCoordTime(objGotoSvcCoordTimeToSave)
                    addMode = False
                Else
                    objGotoSvcCoordTimeToSave = GetGotoSvcCoordTimeFromControls(objGotoSvcCoordTime)

                    gotoSvcCoordTimeDao.UpdateGotoSvcCoordTime(objGotoSvcCoordTimeToSave)
                End If

                ' After an insert, the form now tracks the new object, and the Show functions
                ' return it.
                objGotoSvcCoordTime = objGotoSvcCoordTimeToSave
                If TypeOf (objGotoSvcCoordTime) Is System.ComponentModel.IEditableObject Then
                    DirectCast(objGotoSvcCoordTime, System.ComponentModel.IEditableObject).EndEdit()
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Goto Svc Coord Time")
            Return False
        Finally
            dbManager.CloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' The start and end time handlers recompute the duration whenever either time field loses
    ''' focus or changes its mask.
    ''' </summary>
    Private Sub ndtpSvcTimeStart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ndtpSvcTimeStart.LostFocus
        Try
            CalculateDuration()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

    End Sub
    Private Sub ndtpSvcTimeStart_MaskChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskChangedEventArgs) Handles ndtpSvcTimeStart.MaskChanged
        Try
            CalculateDuration()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    Private Sub ndtpSvcTimeEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ndtpSvcTimeEnd.LostFocus
        Try
            CalculateDuration()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    Private Sub ndtpSvcTimeEnd_MaskChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinMaskedEdit.MaskChangedEventArgs) Handles ndtpSvcTimeEnd.MaskChanged
        Try
            CalculateDuration()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Joins the date text with each time text, and if both parse as dates, takes the difference in
    ''' minutes; otherwise the duration is 0. Format specifiers have no effect on string arguments,
    ''' so the texts are joined exactly as typed. For example, 3/4/2020 09:15 AM to 10:45 AM gives
    ''' 90, and an end time before the start, such as 10:00 to 09:30, gives -30.
    ''' </summary>
    Private Sub CalculateDuration()
        Try
            Dim iMinutes As Integer = 0
            If IsDate(String.Format("{0:d}", Me.ndtpDateSvc.Text) & " " & String.Format("{0:t}", Me.ndtpSvcTimeStart.Text)) And IsDate(String.Format("{0:d}", Me.ndtpDateSvc.Text) & " " & String.Format("{0:t}", Me.ndtpSvcTimeEnd.Text)) Then
                Dim dtStart As Date = CDate(String.Format("{0:d}", Me.ndtpDateSvc.Text) & " " & String.Format("{0:t}", Me.ndtpSvcTimeStart.Text))
                Dim dtEnd As Date = CDate(String.Format("{0:d}", Me.ndtpDateSvc.Text) & " " & String.Format("{0:t}", Me.ndtpSvcTimeEnd.Text))
                iMinutes = CInt(DateDiff(DateInterval.Minute, dtStart, dtEnd))
            End If
            ' Writing this text fires tbSvcDuration_TextChanged, which recolours the box.
            Me.tbSvcDuration.Text = iMinutes.ToString

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Sets the colour band: negative is red, zero is yellow, 480 minutes (8 hours) or more is red,
    ''' and anything else is pale green. Non-numeric text makes CInt throw, and that exception is
    ''' caught and shown.
    ''' </summary>
    Private Sub tbSvcDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSvcDuration.TextChanged
        Try
            If CInt(Me.tbSvcDuration.Text) < 0 Then
                Me.tbSvcDuration.BackColor = Color.Red
            ElseIf CInt(Me.tbSvcDuration.Text) = 0 Then
                Me.tbSvcDuration.BackColor = Color.Yellow
            ElseIf CInt(Me.tbSvcDuration.Text) >= 480 Then
                Me.tbSvcDuration.BackColor = Color.Red
            Else
                Me.tbSvcDuration.BackColor = Color.PaleGreen
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnCalculateDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculateDuration.Click
        Try
            CalculateDuration()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Reads DateSvc from the Activity row for the given id through a parameterised query. If no
    ''' row matches, the date field keeps its current text.
    ''' </summary>
    Private Sub Display_ServiceDateInfo(ByVal oActivityID As Long)
        Try
            Dim strQuery3_DateSvc As String
            strQuery3_DateSvc = "Select [DateSvc] FROM [Activity] WHERE [ActivityID] = @ActivityID"

            Using myCon As New SqlConnection(gConStr)
                myCon.Open()
                Dim myCommand As New SqlCommand(strQuery3_DateSvc, myCon)
                myCommand.Parameters.AddWithValue("@ActivityID", oActivityID)

                Using myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.Read() Then
                        ' The reader value is an Object, so ToShortDateString is called
                        ' late-bound. A NULL DateSvc makes that call fail, and the failure is
                        ' caught below.
                        Me.ndtpDateSvc.Text = CStr(myReader("DateSvc").ToShortDateString)
                    End If
                    myReader.Close()
                End Using
                myCon.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

End Class
