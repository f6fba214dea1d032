' Represents one service frequency option as an Integer ID plus a name, exposed as bindable
' properties over a private structure. Edits follow the IEditableObject cycle: BeginEdit snapshots
' the structure once, then CancelEdit restores that snapshot or EndEdit discards it, and either
' one clears inTransaction.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class ServiceFrequencyLookup
    Implements IEditableObject

    Public Structure ServiceFrequencyLookupData
        Friend frequencyID As Integer
        Friend frequencyName As String
    End Structure
    Private objServiceFrequencyLookupData As New ServiceFrequencyLookupData
    Private backupData As ServiceFrequencyLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    ''' <summary>
    ''' Parameters map one to one onto the structure, and nothing here checks them; the required and
    ''' length checks happen only in Validate.
    ''' </summary>
    Sub New(ByVal frequencyID As Integer _
                , ByVal frequencyName As String)

        objServiceFrequencyLookupData.frequencyID = frequencyID
        objServiceFrequencyLookupData.frequencyName = frequencyName
    End Sub

    Public Property FrequencyID() As Integer
        Get
            Return objServiceFrequencyLookupData.frequencyID
        End Get
        Set(ByVal Value As Integer)
            objServiceFrequencyLookupData.frequencyID = Value
        End Set
    End Property

    Public Property FrequencyName() As String
        Get
            Return objServiceFrequencyLookupData.frequencyName
        End Get
        Set(ByVal Value As String)
            objServiceFrequencyLookupData.frequencyName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objServiceFrequencyLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objServiceFrequencyLookupData = backupData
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

        ' Both checks read the working copy, so a value changed after BeginEdit but not yet
        ' committed is the one that gets validated.
        objFieldValidator.ValidateRequired(objServiceFrequencyLookupData.frequencyID, "Frequency ID")

        objFieldValidator.ValidateValueLength(objServiceFrequencyLookupData.frequencyName, 50, "Frequency Name")

    End Sub

End Class
End Namespace
