' Holds an integer EventID and an EventDesc string, checks them with a FieldValidator, and
' implements IEditableObject. The values are kept in one private structure. BeginEdit saves a
' by-value copy, CancelEdit restores it, and EndEdit resets it. The inTransaction flag links these
' calls, so cancel and end act only on an open edit and a second BeginEdit cannot overwrite the
' saved copy.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildNoteEvent
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildNoteEventData
            Friend eventID As Integer
            Friend eventDesc As String
        End Structure

        Private objChildNoteEventData As ChildNoteEventData
        Private backupData As ChildNoteEventData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property EventID() As Integer
            Get
                Return objChildNoteEventData.eventID
            End Get
            Set(ByVal Value As Integer)
                objChildNoteEventData.eventID = Value
            End Set
        End Property
        Public Property EventDesc() As String
            Get
                Return objChildNoteEventData.eventDesc
            End Get
            Set(ByVal Value As String)
                objChildNoteEventData.eventDesc = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildNoteEventData = New ChildNoteEventData()
        End Sub

        Public Sub New(ByVal eventID As Integer, ByVal eventDesc As String)
            ' Runs New() first, then sets the values through the properties.
            Me.New()
            Me.EventID = eventID
            Me.EventDesc = eventDesc
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildNoteEventData.eventID, "Event ID")
            ' EventDesc is allowed up to 50 characters; the ID is handed to the validator's
            ' required check.
            objFieldValidator.ValidateValueLength(objChildNoteEventData.eventDesc, 50, "Event Desc")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildNoteEventData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' With EventID 3 saved and then changed to 8, CancelEdit brings back 3.
                objChildNoteEventData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                Me.backupData = Nothing
                ' Closing the edit lets a later BeginEdit snapshot the values as they are at that
                ' point.
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
