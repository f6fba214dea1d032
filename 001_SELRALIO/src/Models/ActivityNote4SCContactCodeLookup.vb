' Holds one contact-code lookup entry, an integer ID and its code text, in a private structure
' that both properties read and write. IEditableObject support copies the structure on BeginEdit,
' restores the copy on CancelEdit and drops it on EndEdit. A flag turns repeated or unpaired calls
' into no-ops. Validate passes the ID as required and the code with a length limit of 50.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    Public Class ActivityNote4SCContactCodeLookup
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' A Structure, so each assignment copies its values; the snapshot therefore stays
        ''' independent of later edits.
        ''' </summary>
        Private objActivityNote4SCContactCodeLookupData As ActivityNote4SCContactCodeLookupData
        Private backupData As ActivityNote4SCContactCodeLookupData
        ''' <summary>
        ''' True only between BeginEdit and the EndEdit or CancelEdit that follows it.
        ''' </summary>
        Private inTransaction As Boolean = False

        Sub New()
            objActivityNote4SCContactCodeLookupData = New ActivityNote4SCContactCodeLookupData
        End Sub

        ''' <summary>
        ''' The code text is stored as given; only Validate applies the length limit.
        ''' </summary>
        Sub New(ByVal contactCodeID As Integer, ByVal contactCode As String)
            objActivityNote4SCContactCodeLookupData = New ActivityNote4SCContactCodeLookupData

            objActivityNote4SCContactCodeLookupData.contactCodeID = contactCodeID
            objActivityNote4SCContactCodeLookupData.contactCode = contactCode

        End Sub

        Public Property ContactCodeID() As Integer
            Get
                Return objActivityNote4SCContactCodeLookupData.contactCodeID
            End Get
            Set(ByVal value As Integer)
                objActivityNote4SCContactCodeLookupData.contactCodeID = value
            End Set
        End Property

        Public Property ContactCode() As String
            Get
                Return objActivityNote4SCContactCodeLookupData.contactCode
            End Get
            Set(ByVal value As String)
                objActivityNote4SCContactCodeLookupData.contactCode = value
            End Set
        End Property

        ''' <summary>
        ''' Only the first BeginEdit of an edit records the snapshot.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                backupData = objActivityNote4SCContactCodeLookupData
                inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Restores both the ID and the code to their values at BeginEdit.
                objActivityNote4SCContactCodeLookupData = backupData
                inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                ' Assigning Nothing to a structure resets it to its defaults: ID 0 and code
                ' Nothing.
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' contactCodeID is a plain Integer and never lacks a value; the validator decides
            ' whether 0 passes.
            objFieldValidator.ValidateRequired(Me.objActivityNote4SCContactCodeLookupData.contactCodeID, "Contact Code ID")
            objFieldValidator.ValidateValueLength(Me.objActivityNote4SCContactCodeLookupData.contactCode, 50, "Contact Code")
        End Sub

        Public Structure ActivityNote4SCContactCodeLookupData
            Friend contactCodeID As Integer
            Friend contactCode As String
        End Structure

    End Class

End Namespace
