' Stores an integer method ID with a method name, validates both through a FieldValidator, and
' implements IEditableObject so a pending edit can be rolled back. The two values share one
' private structure, and since structures copy by value, one assignment snapshots them both. An
' edit runs BeginEdit, then CancelEdit or EndEdit. The inTransaction flag makes each of these a
' no-op when called out of that order.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupMethod
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupMethodData
            Friend methodID As Integer
            Friend methodName As String
        End Structure

        Private objChildDbLookupMethodData As ChildDbLookupMethodData
        ''' <summary>
        ''' Holds the snapshot taken by BeginEdit; CancelEdit reads it back, and only while
        ''' inTransaction is True.
        ''' </summary>
        Private backupData As ChildDbLookupMethodData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property MethodID() As Integer
            Get
                Return objChildDbLookupMethodData.methodID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupMethodData.methodID = Value
            End Set
        End Property
        Public Property MethodName() As String
            Get
                Return objChildDbLookupMethodData.methodName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupMethodData.methodName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupMethodData = New ChildDbLookupMethodData()
        End Sub

        Public Sub New(ByVal methodID As Integer, ByVal methodName As String)
            ' Chains to the parameterless constructor first, then assigns through the properties,
            ' so both constructors start from the same zeroed structure.
            Me.New()
            Me.MethodID = methodID
            Me.MethodName = methodName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupMethodData.methodID, "Method ID")
            ' The name length cap is 255 characters; the ID goes to the validator's required
            ' check, whose rules live in FieldValidator.
            objFieldValidator.ValidateValueLength(objChildDbLookupMethodData.methodName, 255, "Method Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupMethodData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupMethodData = backupData
                Me.inTransaction = False
            End If
        End Sub

        ''' <summary>
        ''' Keeps the values set during the edit and resets the snapshot, so a later CancelEdit has
        ''' nothing to restore.
        ''' </summary>
        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
