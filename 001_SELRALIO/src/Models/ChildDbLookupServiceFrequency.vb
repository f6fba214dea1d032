' Holds an integer frequency ID and a frequency name, validates them with a FieldValidator, and
' gives them IEditableObject rollback. The live values and the saved copy are two fields of the
' same private structure type, so saving and restoring are single assignments. Callers call
' BeginEdit before changing properties and finish with CancelEdit or EndEdit. The setters do not
' open an edit themselves.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupServiceFrequency
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupServiceFrequencyData
            Friend frequencyID As Integer
            Friend frequencyName As String
        End Structure

        Private objChildDbLookupServiceFrequencyData As ChildDbLookupServiceFrequencyData
        Private backupData As ChildDbLookupServiceFrequencyData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property FrequencyID() As Integer
            Get
                Return objChildDbLookupServiceFrequencyData.frequencyID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupServiceFrequencyData.frequencyID = Value
            End Set
        End Property
        Public Property FrequencyName() As String
            Get
                Return objChildDbLookupServiceFrequencyData.frequencyName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupServiceFrequencyData.frequencyName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupServiceFrequencyData = New ChildDbLookupServiceFrequencyData()
        End Sub

        Public Sub New(ByVal frequencyID As Integer, ByVal frequencyName As String)
            ' Runs the parameterless constructor first, then sets both values through the public
            ' properties.
            Me.New()
            Me.FrequencyID = frequencyID
            Me.FrequencyName = frequencyName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupServiceFrequencyData.frequencyID, "Frequency ID")
            ' The frequency name is capped at 50 characters; what counts as a missing ID is
            ' decided by FieldValidator.
            objFieldValidator.ValidateValueLength(objChildDbLookupServiceFrequencyData.frequencyName, 50, "Frequency Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupServiceFrequencyData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' Restores both fields together: with ID 2 and name "X" saved, changing either one
                ' and cancelling returns ID 2 and "X".
                objChildDbLookupServiceFrequencyData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Resets the snapshot to default values, since the edit is finished and the copy
                ' is no longer read.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
