' Holds one time entry tied to a service-coordination activity, with optional bill and note links,
' service date, start and end times, duration and an internal note, as an editable record. All
' values live in one private structure reached through pass-through properties. BeginEdit copies
' that structure, CancelEdit copies it back and EndEdit clears the copy, so a whole edit can be
' undone in one step. Validate passes only the two ids and the internal note to a caller-supplied
' FieldValidator.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class GotoSvcCoordTime
    Implements System.ComponentModel.IEditableObject

    ''' <summary>
    ''' As a Structure, this is copied whole on assignment. The Friend fields are open to other code
    ''' in the assembly without going through the properties.
    ''' </summary>
    Public Structure GotoSvcCoordTimeData
        Friend id As Long
        Friend activityID As Long
        ''' <summary>
        ''' billNum and noteID are optional links. A new record has neither, and nothing here
        ''' requires one to be set when the other is.
        ''' </summary>
        Friend billNum As Nullable(Of Long)
        Friend noteID As Nullable(Of Long)
        ''' <summary>
        ''' Unlike the activity note, the service date here is nullable, so an entry can exist
        ''' without a date.
        ''' </summary>
        Friend dateSvc As Nullable(Of DateTime)
        Friend svcTimeStart As Nullable(Of DateTime)
        Friend svcTimeEnd As Nullable(Of DateTime)
        ''' <summary>
        ''' The duration is stored as supplied and not derived from svcTimeStart and svcTimeEnd.
        ''' Changing either time leaves it unchanged.
        ''' </summary>
        Friend svcDuration As Nullable(Of Integer)
        Friend internalNote As String
        ''' <summary>
        ''' dateCreated is an ordinary settable value. This class never fills it in automatically.
        ''' </summary>
        Friend dateCreated As Nullable(Of DateTime)
    End Structure

    ''' <summary>
    ''' This is the live record that every property reads and writes.
    ''' </summary>
    Private objGotoSvcCoordTimeData As GotoSvcCoordTimeData
    ''' <summary>
    ''' The snapshot from BeginEdit is only meaningful while inTransaction is True.
    ''' </summary>
    Private backupData As GotoSvcCoordTimeData
    ''' <summary>
    ''' The flag stops a second BeginEdit from overwriting the first snapshot, and it makes EndEdit
    ''' and CancelEdit no-ops outside an edit.
    ''' </summary>
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    Public Sub New()
        objGotoSvcCoordTimeData = New GotoSvcCoordTimeData()
    End Sub

    ''' <summary>
    ''' Copies the ten arguments into the matching fields with no checks. id and activityID are both
    ''' Long and adjacent, so swapping them would still compile.
    ''' </summary>
    Public Sub New(ByVal id As Long, ByVal activityID As Long, ByVal billNum As Nullable(Of Long), ByVal noteID As Nullable(Of Long), ByVal dateSvc As Nullable(Of DateTime), ByVal svcTimeStart As Nullable(Of DateTime), ByVal svcTimeEnd As Nullable(Of DateTime), ByVal svcDuration As Nullable(Of Integer), ByVal internalNote As String, ByVal dateCreated As Nullable(Of DateTime))
        objGotoSvcCoordTimeData = New GotoSvcCoordTimeData()

        Me.objGotoSvcCoordTimeData.id = id
        Me.objGotoSvcCoordTimeData.activityID = activityID
        Me.objGotoSvcCoordTimeData.billNum = billNum
        Me.objGotoSvcCoordTimeData.noteID = noteID
        Me.objGotoSvcCoordTimeData.dateSvc = dateSvc
        Me.objGotoSvcCoordTimeData.svcTimeStart = svcTimeStart
        Me.objGotoSvcCoordTimeData.svcTimeEnd = svcTimeEnd
        Me.objGotoSvcCoordTimeData.svcDuration = svcDuration
        Me.objGotoSvcCoordTimeData.internalNote = internalNote
        Me.objGotoSvcCoordTimeData.dateCreated = dateCreated
    End Sub

#End Region

#Region " Public Properties "

    Public Property Id() As Long
        Get
            Return Me.objGotoSvcCoordTimeData.id
        End Get
        Set(ByVal Value As Long)
            Me.objGotoSvcCoordTimeData.id = Value
        End Set
    End Property

    Public Property ActivityID() As Long
        Get
            Return Me.objGotoSvcCoordTimeData.activityID
        End Get
        Set(ByVal Value As Long)
            Me.objGotoSvcCoordTimeData.activityID = Value
        End Set
    End Property

    Public Property BillNum() As Nullable(Of Long)
        Get
            Return Me.objGotoSvcCoordTimeData.billNum
        End Get
        Set(ByVal Value As Nullable(Of Long))
            Me.objGotoSvcCoordTimeData.billNum = Value
        End Set
    End Property

    Public Property NoteID() As Nullable(Of Long)
        Get
            Return Me.objGotoSvcCoordTimeData.noteID
        End Get
        Set(ByVal Value As Nullable(Of Long))
            Me.objGotoSvcCoordTimeData.noteID = Value
        End Set
    End Property

    Public Property DateSvc() As Nullable(Of DateTime)
        Get
            Return Me.objGotoSvcCoordTimeData.dateSvc
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objGotoSvcCoordTimeData.dateSvc = Value
        End Set
    End Property

    Public Property SvcTimeStart() As Nullable(Of DateTime)
        Get
            Return Me.objGotoSvcCoordTimeData.svcTimeStart
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objGotoSvcCoordTimeData.svcTimeStart = Value
        End Set
    End Property

    Public Property SvcTimeEnd() As Nullable(Of DateTime)
        Get
            Return Me.objGotoSvcCoordTimeData.svcTimeEnd
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objGotoSvcCoordTimeData.svcTimeEnd = Value
        End Set
    End Property

    Public Property SvcDuration() As Nullable(Of Integer)
        Get
            Return Me.objGotoSvcCoordTimeData.svcDuration
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.objGotoSvcCoordTimeData.svcDuration = Value
        End Set
    End Property

    Public Property InternalNote() As String
        Get
            Return Me.objGotoSvcCoordTimeData.internalNote
        End Get
        Set(ByVal Value As String)
            Me.objGotoSvcCoordTimeData.internalNote = Value
        End Set
    End Property

    Public Property DateCreated() As Nullable(Of DateTime)
        Get
            Return Me.objGotoSvcCoordTimeData.dateCreated
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objGotoSvcCoordTimeData.dateCreated = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' Example: BeginEdit, then SvcDuration = 45 and InternalNote = "x", then CancelEdit restores
    ''' both values held at BeginEdit.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            Me.backupData = objGotoSvcCoordTimeData
            inTransaction = True
        End If
    End Sub

    ''' <summary>
    ''' If there is no open edit, there is nothing to restore and the call does nothing.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objGotoSvcCoordTimeData = backupData
            inTransaction = False
        End If
    End Sub

    ''' <summary>
    ''' Commits by keeping the live values and replacing the snapshot with an empty structure.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New GotoSvcCoordTimeData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    ''' <summary>
    ''' Both ids are Long and always present. The meaning of "required" for them, such as rejecting
    ''' 0, rests with FieldValidator.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        objFieldValidator.ValidateRequired(objGotoSvcCoordTimeData.id, "Id")
        objFieldValidator.ValidateRequired(objGotoSvcCoordTimeData.activityID, "Activity ID")
        ' internalNote is the only text field and is capped at 150 characters. The nullable dates,
        ' times, duration and links are not validated here.
        objFieldValidator.ValidateValueLength(objGotoSvcCoordTimeData.internalNote, 150, "Internal Note")
    End Sub

#End Region

End Class
End Namespace
