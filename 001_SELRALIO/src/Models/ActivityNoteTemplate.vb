' Holds one activity-note template, with an ID, a name, a message and an internal note, in a
' private structure behind four properties. IEditableObject support copies the whole structure on
' the first BeginEdit, copies it back on CancelEdit and clears it on EndEdit. An in-transaction
' flag makes extra or unpaired calls do nothing. Validate passes the ID and the name to required
' checks, then gives the three text fields their own length limits.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    Public Class ActivityNoteTemplate
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' A structure value, so assigning it to backupData copies all four fields instead of
        ''' sharing them.
        ''' </summary>
        Private objActivityNoteTemplateData As ActivityNoteTemplateData
        Private backupData As ActivityNoteTemplateData
        ''' <summary>
        ''' Guards the snapshot: while it is True, BeginEdit does not copy again.
        ''' </summary>
        Private inTransaction As Boolean = False

        Sub New()
            objActivityNoteTemplateData = New ActivityNoteTemplateData
        End Sub

        ''' <summary>
        ''' Stores all four values as given; nothing is checked until Validate runs.
        ''' </summary>
        Sub New(ByVal templateID As Integer, ByVal templateName As String, ByVal message As String, ByVal internalNote As String)
            objActivityNoteTemplateData = New ActivityNoteTemplateData

            objActivityNoteTemplateData.templateID = templateID
            objActivityNoteTemplateData.templateName = templateName
            objActivityNoteTemplateData.message = message
            objActivityNoteTemplateData.internalNote = internalNote

        End Sub

        Public Property TemplateID() As Integer
            Get
                Return objActivityNoteTemplateData.templateID
            End Get
            Set(ByVal value As Integer)
                objActivityNoteTemplateData.templateID = value
            End Set
        End Property

        Public Property TemplateName() As String
            Get
                Return objActivityNoteTemplateData.templateName
            End Get
            Set(ByVal value As String)
                objActivityNoteTemplateData.templateName = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return objActivityNoteTemplateData.message
            End Get
            Set(ByVal value As String)
                objActivityNoteTemplateData.message = value
            End Set
        End Property

        Public Property InternalNote() As String
            Get
                Return objActivityNoteTemplateData.internalNote
            End Get
            Set(ByVal value As String)
                objActivityNoteTemplateData.internalNote = value
            End Set
        End Property

        ''' <summary>
        ''' Only the first call records a snapshot; later calls before EndEdit or CancelEdit are
        ''' ignored.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                backupData = objActivityNoteTemplateData
                inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Example: the name is "Intro" at BeginEdit and "Welcome" afterwards; CancelEdit
                ' restores "Intro" and the old message and note with it.
                objActivityNoteTemplateData = backupData
                inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                ' Resets the snapshot to the structure's defaults; it is not read again until the
                ' next BeginEdit.
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        ''' <summary>
        ''' The checks read the live structure, so they see edits made since BeginEdit. Results stay
        ''' with the passed validator.
        ''' </summary>
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(Me.objActivityNoteTemplateData.templateID, "Template ID")
            ' TemplateName is passed twice, once as required and once with its limit of 100, so a
            ' missing name and an overlong name are checked by separate calls.
            objFieldValidator.ValidateRequired(Me.objActivityNoteTemplateData.templateName, "Template Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNoteTemplateData.templateName, 100, "Template Name")
            ' 2147483646 is one below Integer.MaxValue, far above the 100 and 500 used for the
            ' other text fields.
            objFieldValidator.ValidateValueLength(Me.objActivityNoteTemplateData.message, 2147483646, "Message")
            objFieldValidator.ValidateValueLength(Me.objActivityNoteTemplateData.internalNote, 500, "Internal Note")
        End Sub

        Public Structure ActivityNoteTemplateData
            Friend templateID As Integer
            Friend templateName As String
            Friend message As String
            Friend internalNote As String
        End Structure

    End Class

End Namespace
