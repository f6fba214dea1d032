' Holds a service status, an Integer ID and a description, for display and editing, with both
' values kept in one private structure. IEditableObject support lets a grid or form call BeginEdit
' before changes and CancelEdit to restore the values from before the edit; EndEdit commits by
' discarding the saved copy.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class ServiceStatusLookup
    Implements IEditableObject

    Public Structure ServiceStatusLookupData
        Friend statusID As Integer
        Friend statusDesc As String
    End Structure
    Private objServiceStatusLookupData As New ServiceStatusLookupData
    Private backupData As ServiceStatusLookupData
    ''' <summary>
    ''' True only between BeginEdit and the next CancelEdit or EndEdit; it decides whether
    ''' backupData holds a meaningful snapshot.
    ''' </summary>
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal statusID As Integer _
                , ByVal statusDesc As String)

        objServiceStatusLookupData.statusID = statusID
        objServiceStatusLookupData.statusDesc = statusDesc
    End Sub

    Public Property StatusID() As Integer
        Get
            Return objServiceStatusLookupData.statusID
        End Get
        Set(ByVal Value As Integer)
            objServiceStatusLookupData.statusID = Value
        End Set
    End Property

    Public Property StatusDesc() As String
        Get
            Return objServiceStatusLookupData.statusDesc
        End Get
        Set(ByVal Value As String)
            objServiceStatusLookupData.statusDesc = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objServiceStatusLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            ' Example: StatusDesc is "Open", BeginEdit runs, it is set to "Closed", CancelEdit
            ' runs; the getter returns "Open" again and inTransaction is False.
            objServiceStatusLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        objFieldValidator.ValidateRequired(objServiceStatusLookupData.statusID, "Status ID")

        ' The description limit here is 150, unlike the 50 or 250 used for the text fields of the
        ' other lookup models.
        objFieldValidator.ValidateValueLength(objServiceStatusLookupData.statusDesc, 150, "Status Desc")

    End Sub

End Class
End Namespace
