' Keeps one type entry, an integer ID plus a description of up to 150 characters, in a private
' structure behind two read-write properties. IEditableObject support snapshots the structure on
' BeginEdit, puts it back on CancelEdit and drops the snapshot on EndEdit, all gated by
' inTransaction. Validate sends the live values to a caller-supplied FieldValidator.
Namespace Models

    Public Class ChildDbLookupIFSPType
        Implements ComponentModel.IEditableObject

#Region " Member Variables "

        Private objChildDbLookupIFSPTypeData As ChildDbLookupIFSPTypeData
        Private backupData As ChildDbLookupIFSPTypeData
        Private inTransaction As Boolean = False

        ''' <summary>
        ''' A value type, so BeginEdit's assignment copies both fields; the description string is
        ''' shared by the copy, which is harmless because .NET strings cannot change in place.
        ''' </summary>
        Public Structure ChildDbLookupIFSPTypeData
            Friend iFSPTypeID As Int32
            Friend iFSPTypeDesc As String
        End Structure

#End Region

#Region " Constructors "

        Public Sub New()
            Me.objChildDbLookupIFSPTypeData = New ChildDbLookupIFSPTypeData()
        End Sub

        Public Sub New(ByVal iFSPTypeID As Int32, ByVal iFSPTypeDesc As String)
            Me.New()

            Me.objChildDbLookupIFSPTypeData.iFSPTypeID = iFSPTypeID
            Me.objChildDbLookupIFSPTypeData.iFSPTypeDesc = iFSPTypeDesc
        End Sub

#End Region

#Region " Public Methods "

        Public Property IFSPTypeID() As Int32
            Get
                Return Me.objChildDbLookupIFSPTypeData.iFSPTypeID
            End Get
            Set(ByVal Value As Int32)
                Me.objChildDbLookupIFSPTypeData.iFSPTypeID = value
            End Set
        End Property

        Public Property IFSPTypeDesc() As String
            Get
                Return Me.objChildDbLookupIFSPTypeData.iFSPTypeDesc
            End Get
            Set(ByVal Value As String)
                Me.objChildDbLookupIFSPTypeData.iFSPTypeDesc = value
            End Set
        End Property

#End Region

#Region " Transactional Code Implementation "

        Public Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
            ' Only the first BeginEdit of an edit takes a snapshot; repeated calls are ignored
            ' until CancelEdit or EndEdit closes the edit.
            If (Not Me.inTransaction) Then
                Me.backupData = Me.objChildDbLookupIFSPTypeData
                Me.inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
            If (Me.inTransaction) Then
                ' Puts back the ID and the description together, so every property change since
                ' BeginEdit is undone in one step.
                Me.objChildDbLookupIFSPTypeData = Me.backupData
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
            ' Unlike the ID, the description is not required, only bounded. Nothing or an empty
            ' value goes to the length check alone, and a 151-character description exceeds the
            ' limit of 150.
            objFieldValidator.ValidateRequired(Me.objChildDbLookupIFSPTypeData.iFSPTypeID, "I FSPType ID")
            objFieldValidator.ValidateValueLength(Me.objChildDbLookupIFSPTypeData.iFSPTypeDesc, 150, "I FSPType Desc")
        End Sub

#End Region

    End Class

End Namespace
