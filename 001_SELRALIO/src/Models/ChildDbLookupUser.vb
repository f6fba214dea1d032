' Stores an integer UserID and a UserName, validates them with a FieldValidator, and implements
' IEditableObject for undoable changes. Both values share a private structure, so one assignment
' saves or restores the whole state. Call BeginEdit before changing properties, then CancelEdit to
' revert or EndEdit to keep the changes. The inTransaction flag makes any of these calls a no-op
' when made at the wrong time.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupUser
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupUserData
            Friend userID As Integer
            Friend userName As String
        End Structure

        Private objChildDbLookupUserData As ChildDbLookupUserData
        Private backupData As ChildDbLookupUserData
        ''' <summary>
        ''' Guards all three edit methods; False means no snapshot is held.
        ''' </summary>
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property UserID() As Integer
            Get
                Return objChildDbLookupUserData.userID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupUserData.userID = Value
            End Set
        End Property
        Public Property UserName() As String
            Get
                Return objChildDbLookupUserData.userName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupUserData.userName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' UserID starts at 0 and UserName at Nothing.
            objChildDbLookupUserData = New ChildDbLookupUserData()
        End Sub

        Public Sub New(ByVal userID As Integer, ByVal userName As String)
            Me.New()
            Me.UserID = userID
            Me.UserName = userName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupUserData.userID, "User ID")
            ' UserName is limited to 20 characters, so a 21-character name exceeds the limit
            ' passed to the validator.
            objFieldValidator.ValidateValueLength(objChildDbLookupUserData.userName, 20, "User Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                ' A nested BeginEdit is ignored, so the saved values remain those from before the
                ' first change.
                Me.backupData = objChildDbLookupUserData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupUserData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
