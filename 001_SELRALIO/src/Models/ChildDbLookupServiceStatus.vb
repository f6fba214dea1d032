' Holds an integer status ID and a status description, checks them with a FieldValidator, and
' implements IEditableObject so changes can be undone. The properties read and write fields of one
' private structure. BeginEdit copies that structure to backupData, and CancelEdit copies it back.
' The setters never look at inTransaction, so a change is reversible only when it follows the
' order BeginEdit, changes, then CancelEdit or EndEdit.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupServiceStatus
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupServiceStatusData
            Friend statusID As Integer
            Friend statusDesc As String
        End Structure

        ''' <summary>
        ''' The live values that every property reads and writes.
        ''' </summary>
        Private objChildDbLookupServiceStatusData As ChildDbLookupServiceStatusData
        Private backupData As ChildDbLookupServiceStatusData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property StatusID() As Integer
            Get
                Return objChildDbLookupServiceStatusData.statusID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupServiceStatusData.statusID = Value
            End Set
        End Property
        Public Property StatusDesc() As String
            Get
                Return objChildDbLookupServiceStatusData.statusDesc
            End Get
            Set(ByVal Value As String)
                objChildDbLookupServiceStatusData.statusDesc = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupServiceStatusData = New ChildDbLookupServiceStatusData()
        End Sub

        Public Sub New(ByVal statusID As Integer, ByVal statusDesc As String)
            Me.New()
            Me.StatusID = statusID
            Me.StatusDesc = statusDesc
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupServiceStatusData.statusID, "Status ID")
            ' The status description may be up to 150 characters; the rules for checking the ID
            ' belong to FieldValidator.
            objFieldValidator.ValidateValueLength(objChildDbLookupServiceStatusData.statusDesc, 150, "Status Desc")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupServiceStatusData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            ' Without an open edit there is no snapshot to restore, so the call is skipped.
            If Me.inTransaction Then
                objChildDbLookupServiceStatusData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Leaves the edited values in force and clears the flag, so a later BeginEdit
                ' takes a fresh snapshot.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
