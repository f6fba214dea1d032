' Keeps one contact code record, made of a Long ID, a code, a description and an optional sort
' position, and lets bound controls edit it as a transaction through IEditableObject. The four
' fields live together in one structure, so a single assignment snapshots or restores all of them
' at once. Validate hands the current working values, with display labels and length limits, to
' the supplied field validator.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class SCContactCode
    Implements IEditableObject

    Public Structure SCContactCodeData
        Friend contactCodeID As Long
        Friend contactCode As String
        Friend contactCodeDesc As String
        ''' <summary>
        ''' Nullable, so a record can have no sort position; the parameterless constructor leaves it
        ''' without a value (HasValue is False).
        ''' </summary>
        Friend sortedOrder As System.Nullable(Of Long)
    End Structure
    Private objSCContactCodeData As New SCContactCodeData
    Private backupData As SCContactCodeData
    Private inTransaction As Boolean = False

    ''' <summary>
    ''' Leaves contactCodeID at 0 and both strings Nothing until the properties are set.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(ByVal contactCodeID As Long _
                , ByVal contactCode As String _
                , ByVal contactCodeDesc As String _
                , ByVal sortedOrder As System.Nullable(Of Long))

        objSCContactCodeData.contactCodeID = contactCodeID
        objSCContactCodeData.contactCode = contactCode
        objSCContactCodeData.contactCodeDesc = contactCodeDesc
        objSCContactCodeData.sortedOrder = sortedOrder
    End Sub

    Public Property ContactCodeID() As Long
        Get
            Return objSCContactCodeData.contactCodeID
        End Get
        Set(ByVal Value As Long)
            objSCContactCodeData.contactCodeID = Value
        End Set
    End Property

    Public Property ContactCode() As String
        Get
            Return objSCContactCodeData.contactCode
        End Get
        Set(ByVal Value As String)
            objSCContactCodeData.contactCode = Value
        End Set
    End Property

    Public Property ContactCodeDesc() As String
        Get
            Return objSCContactCodeData.contactCodeDesc
        End Get
        Set(ByVal Value As String)
            objSCContactCodeData.contactCodeDesc = Value
        End Set
    End Property

    Public Property SortedOrder() As System.Nullable(Of Long)
        Get
            Return objSCContactCodeData.sortedOrder
        End Get
        Set(ByVal Value As System.Nullable(Of Long))
            objSCContactCodeData.sortedOrder = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objSCContactCodeData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            ' Restores all four fields from the snapshot in one step, including sortedOrder and
            ' whether it has a value.
            objSCContactCodeData = backupData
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

        objFieldValidator.ValidateRequired(objSCContactCodeData.contactCodeID, "Contact Code ID")

        ' The code is checked against 50 and the description against 250; sortedOrder is never
        ' passed to the validator.
        objFieldValidator.ValidateValueLength(objSCContactCodeData.contactCode, 50, "Contact Code")

        objFieldValidator.ValidateValueLength(objSCContactCodeData.contactCodeDesc, 250, "Contact Code Desc")

    End Sub

End Class
End Namespace
