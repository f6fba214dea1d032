' Holds one status lookup entry, an integer ID and its description, behind two properties that
' share a private structure. BeginEdit takes a value copy of that structure, CancelEdit restores
' it and EndEdit throws it away. The inTransaction flag means only the first BeginEdit counts and
' unpaired calls change nothing. Validate hands the ID to a required check and the description to
' a length check with a limit of 50.
Imports IxlaZo.Common
Imports IxlaZo.Validation

Namespace Models

    Public Class ActivityNote4SCStatusLookup
        Implements System.ComponentModel.IEditableObject

        ''' <summary>
        ''' Held by value as a structure, so copying it into backupData makes a real snapshot.
        ''' </summary>
        Private objActivityNote4SCStatusLookupData As ActivityNote4SCStatusLookupData
        Private backupData As ActivityNote4SCStatusLookupData
        Private inTransaction As Boolean = False

        Sub New()
            objActivityNote4SCStatusLookupData = New ActivityNote4SCStatusLookupData
        End Sub

        ''' <summary>
        ''' Stores both values without checking them.
        ''' </summary>
        Sub New(ByVal statusID As Integer, ByVal statusDesc As String)
            objActivityNote4SCStatusLookupData = New ActivityNote4SCStatusLookupData

            objActivityNote4SCStatusLookupData.statusID = statusID
            objActivityNote4SCStatusLookupData.statusDesc = statusDesc

        End Sub

        Public Property StatusID() As Integer
            Get
                Return objActivityNote4SCStatusLookupData.statusID
            End Get
            Set(ByVal value As Integer)
                objActivityNote4SCStatusLookupData.statusID = value
            End Set
        End Property

        Public Property StatusDesc() As String
            Get
                Return objActivityNote4SCStatusLookupData.statusDesc
            End Get
            Set(ByVal value As String)
                objActivityNote4SCStatusLookupData.statusDesc = value
            End Set
        End Property

        ''' <summary>
        ''' A nested BeginEdit leaves the first snapshot in place.
        ''' </summary>
        Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
            If (Not (inTransaction)) Then
                backupData = objActivityNote4SCStatusLookupData
                inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
            If (inTransaction) Then
                ' Example: StatusID is 2 at BeginEdit and 5 afterwards; CancelEdit sets it back to
                ' 2 along with the old description.
                objActivityNote4SCStatusLookupData = backupData
                inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
            If (inTransaction) Then
                ' Resets the snapshot to default values; it is not read until the next BeginEdit
                ' fills it again.
                backupData = Nothing
                inTransaction = False
            End If
        End Sub

        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' The ID is always a number, 0 by default, because the field is not nullable.
            objFieldValidator.ValidateRequired(Me.objActivityNote4SCStatusLookupData.statusID, "Status ID")
            objFieldValidator.ValidateValueLength(Me.objActivityNote4SCStatusLookupData.statusDesc, 50, "Status Desc")
        End Sub

        Public Structure ActivityNote4SCStatusLookupData
            Friend statusID As Integer
            Friend statusDesc As String
        End Structure

    End Class

End Namespace
