' Keeps one language entry, an integer ID and a name, in a private structure that two read-write
' properties access directly. Through IEditableObject, BeginEdit copies the structure aside,
' CancelEdit restores that copy, and EndEdit forgets it; inTransaction stops any of them from
' acting out of turn. Validate gives the current values to a caller-supplied FieldValidator.
Namespace Models

    Public Class ChildDbLookupLanguage
        Implements ComponentModel.IEditableObject

#Region " Member Variables "

        Private objChildDbLookupLanguageData As ChildDbLookupLanguageData
        Private backupData As ChildDbLookupLanguageData
        ''' <summary>
        ''' True only between BeginEdit and the following CancelEdit or EndEdit, and during that
        ''' time backupData holds the values to restore.
        ''' </summary>
        Private inTransaction As Boolean = False

        Public Structure ChildDbLookupLanguageData
            Friend languageID As Int32
            Friend languageName As String
        End Structure

#End Region

#Region " Constructors "

        Public Sub New()
            ' Leaves the ID at 0 and the name at Nothing, the structure's defaults, until
            ' properties or the other constructor set them.
            Me.objChildDbLookupLanguageData = New ChildDbLookupLanguageData()
        End Sub

        Public Sub New(ByVal languageID As Int32, ByVal languageName As String)
            Me.New()

            Me.objChildDbLookupLanguageData.languageID = languageID
            Me.objChildDbLookupLanguageData.languageName = languageName
        End Sub

#End Region

#Region " Public Methods "

        Public Property LanguageID() As Int32
            Get
                Return Me.objChildDbLookupLanguageData.languageID
            End Get
            Set(ByVal Value As Int32)
                Me.objChildDbLookupLanguageData.languageID = value
            End Set
        End Property

        Public Property LanguageName() As String
            Get
                Return Me.objChildDbLookupLanguageData.languageName
            End Get
            Set(ByVal Value As String)
                Me.objChildDbLookupLanguageData.languageName = value
            End Set
        End Property

#End Region

#Region " Transactional Code Implementation "

        Public Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
            If (Not Me.inTransaction) Then
                Me.backupData = Me.objChildDbLookupLanguageData
                Me.inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
            If (Me.inTransaction) Then
                ' Example: BeginEdit with LanguageName "A", set it to "B", CancelEdit, and it
                ' reads "A" again; the ID is restored the same way.
                Me.objChildDbLookupLanguageData = Me.backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements ComponentModel.IEditableObject.EndEdit
            If (Me.inTransaction) Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub

#End Region

#Region " Validation Code Implementation "

        Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)
            objFieldValidator.ValidateRequired(Me.objChildDbLookupLanguageData.languageID, "Language ID")
            ' The name is optional here and checked for length only, up to 50 characters; the ID
            ' is the only field passed to ValidateRequired.
            objFieldValidator.ValidateValueLength(Me.objChildDbLookupLanguageData.languageName, 50, "Language Name")
        End Sub

#End Region

    End Class

End Namespace
