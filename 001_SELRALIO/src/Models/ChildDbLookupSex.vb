' Holds an integer SexID and a Sex string, validates them through a FieldValidator, and implements
' IEditableObject so edits can be rolled back. A private structure carries both values. A second
' field of that structure type stores the copy taken at BeginEdit. CancelEdit writes the copy back
' and EndEdit throws it away, and each acts only while an edit is open.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupSex
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupSexData
            Friend sexID As Integer
            Friend sex As String
        End Structure

        Private objChildDbLookupSexData As ChildDbLookupSexData
        ''' <summary>
        ''' Holds meaningful data only between BeginEdit and the matching CancelEdit or EndEdit.
        ''' </summary>
        Private backupData As ChildDbLookupSexData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property SexID() As Integer
            Get
                Return objChildDbLookupSexData.sexID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupSexData.sexID = Value
            End Set
        End Property
        Public Property Sex() As String
            Get
                Return objChildDbLookupSexData.sex
            End Get
            Set(ByVal Value As String)
                objChildDbLookupSexData.sex = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupSexData = New ChildDbLookupSexData()
        End Sub

        Public Sub New(ByVal sexID As Integer, ByVal sex As String)
            Me.New()
            Me.SexID = sexID
            Me.Sex = sex
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupSexData.sexID, "Sex ID")
            ' The Sex text is checked against a 50-character limit and the ID against the
            ' validator's required rule.
            objFieldValidator.ValidateValueLength(objChildDbLookupSexData.sex, 50, "Sex")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupSexData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' With Sex "A" saved, setting it to "B" and calling CancelEdit returns "A"; a
                ' second CancelEdit then does nothing because the flag is False.
                objChildDbLookupSexData = backupData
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
