' Gives a reduced view of a service coordinator, just the Long svcCoordID and lastName, with the
' same IEditableObject snapshot-and-restore logic and the same 50-character name limit as
' SvcCoord. A session opens with BeginEdit, which saves the structure once; CancelEdit restores it
' and EndEdit clears it, and either one closes the session.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class SvcCoordLookup
    Implements IEditableObject

    Public Structure SvcCoordLookupData
        Friend svcCoordID As Long
        Friend lastName As String
    End Structure
    ''' <summary>
    ''' Private working copy; the properties are the only way to reach it from outside.
    ''' </summary>
    Private objSvcCoordLookupData As New SvcCoordLookupData
    Private backupData As SvcCoordLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    ''' <summary>
    ''' A lastName of Nothing is stored as is, and nothing here replaces it with an empty string.
    ''' </summary>
    Sub New(ByVal svcCoordID As Long _
                , ByVal lastName As String)

        objSvcCoordLookupData.svcCoordID = svcCoordID
        objSvcCoordLookupData.lastName = lastName
    End Sub

    Public Property SvcCoordID() As Long
        Get
            Return objSvcCoordLookupData.svcCoordID
        End Get
        Set(ByVal Value As Long)
            objSvcCoordLookupData.svcCoordID = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return objSvcCoordLookupData.lastName
        End Get
        Set(ByVal Value As String)
            objSvcCoordLookupData.lastName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objSvcCoordLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            ' This works because structure assignment copies both fields; with a reference type
            ' here, backup and working copy would be the same object and a cancel would undo
            ' nothing.
            objSvcCoordLookupData = backupData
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

        objFieldValidator.ValidateRequired(objSvcCoordLookupData.svcCoordID, "Svc Coord ID")

        objFieldValidator.ValidateValueLength(objSvcCoordLookupData.lastName, 50, "Last Name")

    End Sub

End Class
End Namespace
