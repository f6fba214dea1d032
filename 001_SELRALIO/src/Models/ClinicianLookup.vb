' Pairs a clinician id with a last name, as a small editable record for lists and selections. The
' two values live in one structure that BeginEdit copies and CancelEdit restores. Validate sends
' both to a caller-supplied FieldValidator.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class ClinicianLookup
    Implements System.ComponentModel.IEditableObject

    ''' <summary>
    ''' Because this is a Structure, a single assignment copies both fields, which is how the edit
    ''' snapshot is taken.
    ''' </summary>
    Public Structure ClinicianLookupData
        Friend clinicianID As Long
        Friend lastName As String
    End Structure

    Private objClinicianLookupData As ClinicianLookupData
    Private backupData As ClinicianLookupData
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    Public Sub New()
        objClinicianLookupData = New ClinicianLookupData()
    End Sub

    ''' <summary>
    ''' Stores both arguments unchanged. With the parameterless constructor, clinicianID is 0 and
    ''' lastName is Nothing.
    ''' </summary>
    Public Sub New(ByVal clinicianID As Long, ByVal lastName As String)
        objClinicianLookupData = New ClinicianLookupData()

        Me.objClinicianLookupData.clinicianID = clinicianID
        Me.objClinicianLookupData.lastName = lastName
    End Sub

#End Region

#Region " Public Properties "

    Public Property ClinicianID() As Long
        Get
            Return Me.objClinicianLookupData.clinicianID
        End Get
        Set(ByVal Value As Long)
            Me.objClinicianLookupData.clinicianID = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return Me.objClinicianLookupData.lastName
        End Get
        Set(ByVal Value As String)
            Me.objClinicianLookupData.lastName = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' Only the first BeginEdit records a snapshot. CancelEdit reverts to it and EndEdit discards
    ''' it, and either one without an open edit is ignored.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            Me.backupData = objClinicianLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objClinicianLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New ClinicianLookupData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    ''' <summary>
    ''' Only the id is checked as required, and lastName gets a 50-character limit. An empty name is
    ''' left to FieldValidator's length rule.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        objFieldValidator.ValidateRequired(objClinicianLookupData.clinicianID, "Clinician ID")
        objFieldValidator.ValidateValueLength(objClinicianLookupData.lastName, 50, "Last Name")
    End Sub

#End Region

End Class
End Namespace
