' Holds one type record, an integer ID and a description, in a private structure. Editing works by
' copy and restore as in SvcCoordReportSelection: BeginEdit snapshots the structure, CancelEdit
' puts the snapshot back, and EndEdit discards it. Each call acts only in the matching state of
' inTransaction.
Option Explicit On
Option Strict On

Namespace Models
Public Class SvcCoordType
    Implements System.ComponentModel.IEditableObject

#Region " Declarations "

    Private objSvcCoordTypeData As SvcCoordTypeData
    ''' <summary>
    ''' A structure copy, so edits through ScTypeID or ScTypeDesc after BeginEdit leave it unchanged
    ''' until CancelEdit restores it.
    ''' </summary>
    Private backupData As SvcCoordTypeData

    Private inTransaction As Boolean = False

    Public Structure SvcCoordTypeData

        Friend scTypeID As Integer
        Friend scTypeDesc As String

    End Structure

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

    Public Sub New(ByVal scTypeID As Integer, _
                ByVal scTypeDesc As String)

        objSvcCoordTypeData.scTypeID = scTypeID
        objSvcCoordTypeData.scTypeDesc = scTypeDesc

    End Sub

#End Region

#Region " Properties "

    Public Property ScTypeID() As Integer
        Get
            Return objSvcCoordTypeData.scTypeID
        End Get
        Set(ByVal Value As Integer)
            objSvcCoordTypeData.scTypeID = Value
        End Set
    End Property

    Public Property ScTypeDesc() As String
        Get
            Return objSvcCoordTypeData.scTypeDesc
        End Get
        Set(ByVal Value As String)
            objSvcCoordTypeData.scTypeDesc = Value
        End Set
    End Property

#End Region

#Region " IEditableObject Implementation "

    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit

        ' A second BeginEdit during an open edit keeps the first snapshot.
        If Not inTransaction Then

            backupData = objSvcCoordTypeData
            inTransaction = True

        End If

    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit

        If inTransaction Then

            objSvcCoordTypeData = backupData
            inTransaction = False

        End If

    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit

        If inTransaction Then

            ' Resets the backup to default values: ID 0 and description Nothing.
            backupData = Nothing
            inTransaction = False

        End If

    End Sub

#End Region

#Region " Object Specific Functions "

    ''' <summary>
    ''' Passes scTypeID to the required check and the description, with a limit of 50, to the
    ''' validator. Nothing is returned here.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        With objFieldValidator

            .ValidateRequired(objSvcCoordTypeData.scTypeID, "Sc Type ID")
            .ValidateValueLength(objSvcCoordTypeData.scTypeDesc, 50, "Sc Type Desc")

        End With

    End Sub
#End Region

End Class
End Namespace
