' Holds one race entry, an Integer ID and a description, in a private structure and implements
' IEditableObject so a binding client can snapshot, roll back or commit edits. BeginEdit copies
' the structure into backupData, CancelEdit copies it back and EndEdit drops it, and inTransaction
' gates all three. Validate checks the live values, including edits not yet committed.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class RaceLookup
    Implements IEditableObject

    Public Structure RaceLookupData
        Friend raceID As Integer
        Friend raceDesc As String
    End Structure
    Private objRaceLookupData As New RaceLookupData
    Private backupData As RaceLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal raceID As Integer _
                , ByVal raceDesc As String)

        objRaceLookupData.raceID = raceID
        objRaceLookupData.raceDesc = raceDesc
    End Sub

    Public Property RaceID() As Integer
        Get
            Return objRaceLookupData.raceID
        End Get
        Set(ByVal Value As Integer)
            objRaceLookupData.raceID = Value
        End Set
    End Property

    Public Property RaceDesc() As String
        Get
            Return objRaceLookupData.raceDesc
        End Get
        Set(ByVal Value As String)
            objRaceLookupData.raceDesc = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            ' The structure is a value type, so this assignment copies every field, and later
            ' setter calls change only the working copy.
            backupData = objRaceLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objRaceLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            ' Assigning Nothing to a structure resets it to its defaults (0 and Nothing); it does
            ' not make it a null reference.
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        objFieldValidator.ValidateRequired(objRaceLookupData.raceID, "Race ID")

        objFieldValidator.ValidateValueLength(objRaceLookupData.raceDesc, 250, "Race Desc")

    End Sub

End Class
End Namespace
