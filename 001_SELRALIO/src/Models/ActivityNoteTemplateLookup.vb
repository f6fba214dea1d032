' Holds a template ID and name for lookups, the same pair ActivityNoteTemplate carries, without
' its message and internal note. Both properties read and write one private structure. BeginEdit,
' CancelEdit and EndEdit take, restore and drop a value copy of it, gated by an in-transaction
' flag. Validate applies the same checks to these two fields as ActivityNoteTemplate does.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    Public Class ActivityNoteTemplateLookup
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' Being a Structure, this is copied by value on assignment, which makes the BeginEdit
        ''' snapshot independent.
        ''' </summary>
        Private objActivityNoteTemplateLookupData As ActivityNoteTemplateLookupData
        Private backupData As ActivityNoteTemplateLookupData
        Private inTransaction As Boolean = False

        Sub New()
            objActivityNoteTemplateLookupData = New ActivityNoteTemplateLookupData
        End Sub

        ''' <summary>
        ''' Both values are stored as they arrive; only Validate checks the name.
        ''' </summary>
        Sub New(ByVal templateID As Integer, ByVal templateName As String)
            objActivityNoteTemplateLookupData = New ActivityNoteTemplateLookupData

            objActivityNoteTemplateLookupData.templateID = templateID
            objActivityNoteTemplateLookupData.templateName = templateName

        End Sub

        Public Property TemplateID() As Integer
            Get
                Return objActivityNoteTemplateLookupData.templateID
            End Get
            Set(ByVal value As Integer)
                objActivityNoteTemplateLookupData.templateID = value
            End Set
        End Property

        Public Property TemplateName() As String
            Get
                Return objActivityNoteTemplateLookupData.templateName
            End Get
            Set(ByVal value As String)
                objActivityNoteTemplateLookupData.templateName = value
            End Set
        End Property

        ''' <summary>
        ''' Repeated calls during an open edit keep the first snapshot.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                backupData = objActivityNoteTemplateLookupData
                inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Puts back both the ID and the name as they were at BeginEdit.
                objActivityNoteTemplateLookupData = backupData
                inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                ' Nothing resets the structure to defaults, ID 0 and name Nothing, until the next
                ' BeginEdit.
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' templateID is a plain Integer and is never empty; whether 0 passes is up to the
            ' validator.
            objFieldValidator.ValidateRequired(Me.objActivityNoteTemplateLookupData.templateID, "Template ID")
            ' The name is checked twice: once as required and once against the limit of 100.
            objFieldValidator.ValidateRequired(Me.objActivityNoteTemplateLookupData.templateName, "Template Name")
            objFieldValidator.ValidateValueLength(Me.objActivityNoteTemplateLookupData.templateName, 100, "Template Name")
        End Sub

        Public Structure ActivityNoteTemplateLookupData
            Friend templateID As Integer
            Friend templateName As String
        End Structure

    End Class

End Namespace
