' Stores a specialty entry, an Integer specialtyID and its name, inside a private structure that
' the public properties read and write. The edit cycle treats that structure as a whole: BeginEdit
' copies it to backupData if no edit is open, CancelEdit copies it back and EndEdit clears the
' copy, and both of those end the session.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class SpecialtyLookup
    Implements IEditableObject

    Public Structure SpecialtyLookupData
        Friend specialtyID As Integer
        Friend specialty As String
    End Structure
    Private objSpecialtyLookupData As New SpecialtyLookupData
    Private backupData As SpecialtyLookupData
    ''' <summary>
    ''' Gates the three IEditableObject methods so each acts only in the right state; it starts
    ''' False, so no snapshot exists until BeginEdit runs.
    ''' </summary>
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal specialtyID As Integer _
                , ByVal specialty As String)

        objSpecialtyLookupData.specialtyID = specialtyID
        objSpecialtyLookupData.specialty = specialty
    End Sub

    Public Property SpecialtyID() As Integer
        Get
            Return objSpecialtyLookupData.specialtyID
        End Get
        Set(ByVal Value As Integer)
            objSpecialtyLookupData.specialtyID = Value
        End Set
    End Property

    Public Property Specialty() As String
        Get
            Return objSpecialtyLookupData.specialty
        End Get
        Set(ByVal Value As String)
            objSpecialtyLookupData.specialty = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objSpecialtyLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objSpecialtyLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        ' The label strings passed here name each field to the validator, and the specialty text
        ' gets a 50-character limit.
        objFieldValidator.ValidateRequired(objSpecialtyLookupData.specialtyID, "Specialty ID")

        objFieldValidator.ValidateValueLength(objSpecialtyLookupData.specialty, 50, "Specialty")

    End Sub

End Class
End Namespace
