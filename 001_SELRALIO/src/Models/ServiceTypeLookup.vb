' Describes a service type with an Integer svcTypeID and a svcName, exposed as read/write
' properties over a private data structure. inTransaction tracks the edit state: BeginEdit stores
' a copy in backupData, and CancelEdit and EndEdit both end the transaction, the first by
' restoring the copy and the second by discarding it. Validate passes the ID to the required check
' and the name to a 50-character length check.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class ServiceTypeLookup
    Implements IEditableObject

    Public Structure ServiceTypeLookupData
        Friend svcTypeID As Integer
        Friend svcName As String
    End Structure
    Private objServiceTypeLookupData As New ServiceTypeLookupData
    Private backupData As ServiceTypeLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal svcTypeID As Integer _
                , ByVal svcName As String)

        objServiceTypeLookupData.svcTypeID = svcTypeID
        objServiceTypeLookupData.svcName = svcName
    End Sub

    Public Property SvcTypeID() As Integer
        Get
            Return objServiceTypeLookupData.svcTypeID
        End Get
        Set(ByVal Value As Integer)
            ' Setters never touch backupData, so a change made outside a BeginEdit/EndEdit pair is
            ' permanent and cannot be rolled back.
            objServiceTypeLookupData.svcTypeID = Value
        End Set
    End Property

    Public Property SvcName() As String
        Get
            Return objServiceTypeLookupData.svcName
        End Get
        Set(ByVal Value As String)
            objServiceTypeLookupData.svcName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objServiceTypeLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objServiceTypeLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            ' Resets backupData to a default structure (0, Nothing) rather than leaving the old
            ' values in it.
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        objFieldValidator.ValidateRequired(objServiceTypeLookupData.svcTypeID, "Svc Type ID")

        objFieldValidator.ValidateValueLength(objServiceTypeLookupData.svcName, 50, "Svc Name")

    End Sub

End Class
End Namespace
