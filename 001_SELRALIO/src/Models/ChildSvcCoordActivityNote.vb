' Holds one service-coordination activity note for a child as a plain editable record. All values
' live in a single private structure, and each public property reads or writes one field of it.
' The class implements IEditableObject by copying that structure whole into a second field on
' BeginEdit, so CancelEdit can roll back every property change made since then and EndEdit drops
' the copy. Validate does no checking of its own. It hands each field, with a display label and,
' for text, a maximum length, to a FieldValidator that the caller supplies. That validator decides
' what counts as missing or too long and how failures are recorded.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class ChildSvcCoordActivityNote
    Implements System.ComponentModel.IEditableObject

    ''' <summary>
    ''' Because this is a Structure, one assignment copies every field, and the edit methods rely on
    ''' that to snapshot and restore the whole record in a single statement. The fields are Friend,
    ''' so code elsewhere in the same assembly can change them directly without going through the
    ''' properties.
    ''' </summary>
    Public Structure ChildSvcCoordActivityNoteData
        Friend id As Long
        Friend serviceID As Long
        Friend childID As Long
        Friend clinicianID As Long
        Friend dateSvc As DateTime
        ''' <summary>
        ''' Each time and its caption are separate values, and nothing in this class keeps
        ''' svcTimeStart and svcTimeStartCaption (or the end pair) in step.
        ''' </summary>
        Friend svcTimeStart As Nullable(Of DateTime)
        Friend svcTimeStartCaption As String
        Friend svcTimeEnd As Nullable(Of DateTime)
        Friend svcTimeEndCaption As String
        ''' <summary>
        ''' The duration is stored as given and is never computed from svcTimeStart and svcTimeEnd
        ''' here. A caller that changes a time must also update the duration if the two are meant to
        ''' agree.
        ''' </summary>
        Friend svcDuration As Nullable(Of Integer)
        ''' <summary>
        ''' contactCodeID and contactCode are independent fields, so setting one does not look up or
        ''' change the other.
        ''' </summary>
        Friend contactCodeID As Nullable(Of Integer)
        Friend contactCode As String
        Friend svcNote As String
        Friend dateIn As Nullable(Of DateTime)
        Friend statusID As Nullable(Of Integer)
        ''' <summary>
        ''' The billing fields billed, dateBilled, billNum and nonBillable are not checked against
        ''' each other anywhere in this class. For example, billed may be True while billNum has no
        ''' value.
        ''' </summary>
        Friend billed As Boolean
        Friend dateBilled As Nullable(Of DateTime)
        Friend billNum As Nullable(Of Long)
        Friend nonBillable As Boolean
    End Structure

    ''' <summary>
    ''' This is the live record that every property reads and writes.
    ''' </summary>
    Private objChildSvcCoordActivityNoteData As ChildSvcCoordActivityNoteData
    ''' <summary>
    ''' This snapshot is taken by BeginEdit and is meaningful only while inTransaction is True.
    ''' </summary>
    Private backupData As ChildSvcCoordActivityNoteData
    ''' <summary>
    ''' The flag is True from a BeginEdit until the matching EndEdit or CancelEdit. It makes
    ''' repeated BeginEdit calls keep the first snapshot.
    ''' </summary>
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    ''' <summary>
    ''' Leaves every field at its type default: the ids are 0, dateSvc is DateTime.MinValue, strings
    ''' are Nothing, nullables have no value and both flags are False.
    ''' </summary>
    Public Sub New()
        objChildSvcCoordActivityNoteData = New ChildSvcCoordActivityNoteData()
    End Sub

    ''' <summary>
    ''' Copies each of the nineteen arguments into the matching field with no checks. Several
    ''' neighbouring parameters share a type (serviceID, childID and clinicianID are all Long), so
    ''' passing them out of order would compile and silently swap the values.
    ''' </summary>
    Public Sub New(ByVal id As Long, ByVal serviceID As Long, ByVal childID As Long, ByVal clinicianID As Long, ByVal dateSvc As DateTime, ByVal svcTimeStart As Nullable(Of DateTime), ByVal svcTimeStartCaption As String, ByVal svcTimeEnd As Nullable(Of DateTime), ByVal svcTimeEndCaption As String, ByVal svcDuration As Nullable(Of Integer), ByVal contactCodeID As Nullable(Of Integer), ByVal contactCode As String, ByVal svcNote As String, ByVal dateIn As Nullable(Of DateTime), ByVal statusID As Nullable(Of Integer), ByVal billed As Boolean, ByVal dateBilled As Nullable(Of DateTime), ByVal billNum As Nullable(Of Long), ByVal nonBillable As Boolean)
        objChildSvcCoordActivityNoteData = New ChildSvcCoordActivityNoteData()

        Me.objChildSvcCoordActivityNoteData.id = id
        Me.objChildSvcCoordActivityNoteData.serviceID = serviceID
        Me.objChildSvcCoordActivityNoteData.childID = childID
        Me.objChildSvcCoordActivityNoteData.clinicianID = clinicianID
        Me.objChildSvcCoordActivityNoteData.dateSvc = dateSvc
        Me.objChildSvcCoordActivityNoteData.svcTimeStart = svcTimeStart
        Me.objChildSvcCoordActivityNoteData.svcTimeStartCaption = svcTimeStartCaption
        Me.objChildSvcCoordActivityNoteData.svcTimeEnd = svcTimeEnd
        Me.objChildSvcCoordActivityNoteData.svcTimeEndCaption = svcTimeEndCaption
        Me.objChildSvcCoordActivityNoteData.svcDuration = svcDuration
        Me.objChildSvcCoordActivityNoteData.contactCodeID = contactCodeID
        Me.objChildSvcCoordActivityNoteData.contactCode = contactCode
        Me.objChildSvcCoordActivityNoteData.svcNote = svcNote
        Me.objChildSvcCoordActivityNoteData.dateIn = dateIn
        Me.objChildSvcCoordActivityNoteData.statusID = statusID
        Me.objChildSvcCoordActivityNoteData.billed = billed
        Me.objChildSvcCoordActivityNoteData.dateBilled = dateBilled
        Me.objChildSvcCoordActivityNoteData.billNum = billNum
        Me.objChildSvcCoordActivityNoteData.nonBillable = nonBillable
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Every property passes straight through to the live structure with no checks and no change
    ''' notification. Values are only examined when Validate runs.
    ''' </summary>
    Public Property Id() As Long
        Get
            Return Me.objChildSvcCoordActivityNoteData.id
        End Get
        Set(ByVal Value As Long)
            Me.objChildSvcCoordActivityNoteData.id = Value
        End Set
    End Property

    Public Property ServiceID() As Long
        Get
            Return Me.objChildSvcCoordActivityNoteData.serviceID
        End Get
        Set(ByVal Value As Long)
            Me.objChildSvcCoordActivityNoteData.serviceID = Value
        End Set
    End Property

    Public Property ChildID() As Long
        Get
            Return Me.objChildSvcCoordActivityNoteData.childID
        End Get
        Set(ByVal Value As Long)
            Me.objChildSvcCoordActivityNoteData.childID = Value
        End Set
    End Property

    Public Property ClinicianID() As Long
        Get
            Return Me.objChildSvcCoordActivityNoteData.clinicianID
        End Get
        Set(ByVal Value As Long)
            Me.objChildSvcCoordActivityNoteData.clinicianID = Value
        End Set
    End Property

    Public Property DateSvc() As DateTime
        Get
            Return Me.objChildSvcCoordActivityNoteData.dateSvc
        End Get
        Set(ByVal Value As DateTime)
            Me.objChildSvcCoordActivityNoteData.dateSvc = Value
        End Set
    End Property

    Public Property SvcTimeStart() As Nullable(Of DateTime)
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcTimeStart
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objChildSvcCoordActivityNoteData.svcTimeStart = Value
        End Set
    End Property

    Public Property SvcTimeStartCaption() As String
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcTimeStartCaption
        End Get
        Set(ByVal Value As String)
            Me.objChildSvcCoordActivityNoteData.svcTimeStartCaption = Value
        End Set
    End Property

    Public Property SvcTimeEnd() As Nullable(Of DateTime)
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcTimeEnd
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objChildSvcCoordActivityNoteData.svcTimeEnd = Value
        End Set
    End Property

    Public Property SvcTimeEndCaption() As String
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcTimeEndCaption
        End Get
        Set(ByVal Value As String)
            Me.objChildSvcCoordActivityNoteData.svcTimeEndCaption = Value
        End Set
    End Property

    Public Property SvcDuration() As Nullable(Of Integer)
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcDuration
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.objChildSvcCoordActivityNoteData.svcDuration = Value
        End Set
    End Property

    Public Property ContactCodeID() As Nullable(Of Integer)
        Get
            Return Me.objChildSvcCoordActivityNoteData.contactCodeID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.objChildSvcCoordActivityNoteData.contactCodeID = Value
        End Set
    End Property

    Public Property ContactCode() As String
        Get
            Return Me.objChildSvcCoordActivityNoteData.contactCode
        End Get
        Set(ByVal Value As String)
            Me.objChildSvcCoordActivityNoteData.contactCode = Value
        End Set
    End Property

    Public Property SvcNote() As String
        Get
            Return Me.objChildSvcCoordActivityNoteData.svcNote
        End Get
        Set(ByVal Value As String)
            Me.objChildSvcCoordActivityNoteData.svcNote = Value
        End Set
    End Property

    Public Property DateIn() As Nullable(Of DateTime)
        Get
            Return Me.objChildSvcCoordActivityNoteData.dateIn
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objChildSvcCoordActivityNoteData.dateIn = Value
        End Set
    End Property

    Public Property StatusID() As Nullable(Of Integer)
        Get
            Return Me.objChildSvcCoordActivityNoteData.statusID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.objChildSvcCoordActivityNoteData.statusID = Value
        End Set
    End Property

    Public Property Billed() As Boolean
        Get
            Return Me.objChildSvcCoordActivityNoteData.billed
        End Get
        Set(ByVal Value As Boolean)
            Me.objChildSvcCoordActivityNoteData.billed = Value
        End Set
    End Property

    Public Property DateBilled() As Nullable(Of DateTime)
        Get
            Return Me.objChildSvcCoordActivityNoteData.dateBilled
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objChildSvcCoordActivityNoteData.dateBilled = Value
        End Set
    End Property

    Public Property BillNum() As Nullable(Of Long)
        Get
            Return Me.objChildSvcCoordActivityNoteData.billNum
        End Get
        Set(ByVal Value As Nullable(Of Long))
            Me.objChildSvcCoordActivityNoteData.billNum = Value
        End Set
    End Property

    Public Property NonBillable() As Boolean
        Get
            Return Me.objChildSvcCoordActivityNoteData.nonBillable
        End Get
        Set(ByVal Value As Boolean)
            Me.objChildSvcCoordActivityNoteData.nonBillable = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' Example: BeginEdit, then SvcNote = "revised", then CancelEdit restores the note text held
    ''' when BeginEdit ran. A second BeginEdit before either end call is ignored, so the earliest
    ''' snapshot wins.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            ' The structure assignment copies every field, and strings cannot be changed in place,
            ' so later property sets never reach the snapshot.
            Me.backupData = objChildSvcCoordActivityNoteData
            inTransaction = True
        End If
    End Sub

    ''' <summary>
    ''' Without a prior BeginEdit this does nothing, so changes made outside an edit cannot be
    ''' undone.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objChildSvcCoordActivityNoteData = backupData
            inTransaction = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the current values as they stand. Resetting backupData to an empty structure releases
    ''' the snapshot's string references.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New ChildSvcCoordActivityNoteData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        ' Id, the three foreign ids, dateSvc and both Boolean flags are value types and can never
        ' be Nothing. What "required" means for them, such as rejecting 0 or DateTime.MinValue, is
        ' decided inside FieldValidator.
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.id, "Id")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.serviceID, "Service ID")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.childID, "Child ID")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.clinicianID, "Clinician ID")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.dateSvc, "Date Svc")
        ' svcNote is checked twice under the same label: here for presence and again below for
        ' length.
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.svcNote, "Svc Activity Note")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.billed, "Billed")
        objFieldValidator.ValidateRequired(objChildSvcCoordActivityNoteData.nonBillable, "Non Billable")
        ' Only the four text fields get length limits. The nullable times, duration, contact code
        ' id, dateIn, statusID, dateBilled and billNum are never passed to the validator.
        objFieldValidator.ValidateValueLength(objChildSvcCoordActivityNoteData.svcTimeStartCaption, 50, "Time Start Caption")
        objFieldValidator.ValidateValueLength(objChildSvcCoordActivityNoteData.svcTimeEndCaption, 50, "Time End Caption")
        objFieldValidator.ValidateValueLength(objChildSvcCoordActivityNoteData.contactCode, 50, "Contact Code")
        ' The limit 2147483646 is one below Integer.MaxValue, far above the 50 used for the
        ' captions and the contact code.
        objFieldValidator.ValidateValueLength(objChildSvcCoordActivityNoteData.svcNote, 2147483646, "Svc Activity Note")
    End Sub

#End Region

End Class
End Namespace
