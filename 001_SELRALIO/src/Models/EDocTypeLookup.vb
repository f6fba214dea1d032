' Pairs a document type number with its description, as a small editable lookup record. The values
' sit in one structure that BeginEdit snapshots and CancelEdit copies back. Validate hands both to
' a caller-supplied FieldValidator.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class EDocTypeLookup
    Implements System.ComponentModel.IEditableObject

    Public Structure EDocTypeLookupData
        ''' <summary>
        ''' The id here is an Integer, unlike the Long ids in the other records. Code that moves ids
        ''' between these types must convert explicitly under Option Strict.
        ''' </summary>
        Friend docTypeID As Integer
        Friend docTypeDesc As String
    End Structure

    Private objEDocTypeLookupData As EDocTypeLookupData
    Private backupData As EDocTypeLookupData
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    Public Sub New()
        objEDocTypeLookupData = New EDocTypeLookupData()
    End Sub

    ''' <summary>
    ''' Stores both arguments unchanged. With the parameterless constructor, docTypeID is 0 and
    ''' docTypeDesc is Nothing.
    ''' </summary>
    Public Sub New(ByVal docTypeID As Integer, ByVal docTypeDesc As String)
        objEDocTypeLookupData = New EDocTypeLookupData()

        Me.objEDocTypeLookupData.docTypeID = docTypeID
        Me.objEDocTypeLookupData.docTypeDesc = docTypeDesc
    End Sub

#End Region

#Region " Public Properties "

    Public Property DocTypeID() As Integer
        Get
            Return Me.objEDocTypeLookupData.docTypeID
        End Get
        Set(ByVal Value As Integer)
            Me.objEDocTypeLookupData.docTypeID = Value
        End Set
    End Property

    Public Property DocTypeDesc() As String
        Get
            Return Me.objEDocTypeLookupData.docTypeDesc
        End Get
        Set(ByVal Value As String)
            Me.objEDocTypeLookupData.docTypeDesc = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' A nested BeginEdit is ignored, so CancelEdit always returns to the values from the first
    ''' call.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            Me.backupData = objEDocTypeLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objEDocTypeLookupData = backupData
            inTransaction = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the current values and empties the snapshot. Without a prior BeginEdit, this call has
    ''' no effect.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New EDocTypeLookupData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    ''' <summary>
    ''' docTypeID is a value type and always present, so whether 0 counts as missing is
    ''' FieldValidator's decision. The description may be up to 250 characters.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        objFieldValidator.ValidateRequired(objEDocTypeLookupData.docTypeID, "Doc Type ID")
        objFieldValidator.ValidateValueLength(objEDocTypeLookupData.docTypeDesc, 250, "Doc Type Desc")
    End Sub

#End Region

End Class
End Namespace
