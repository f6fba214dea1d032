' Models one service row with a Long service ID, a Long ifspid and a name, backed by a private
' structure so the whole record can be copied as one value. The IEditableObject methods use that
' copy to give bound editors undo: BeginEdit saves it, CancelEdit puts it back and EndEdit forgets
' it. Its fields, length limit and editing logic match Service4SCLookup field for field.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class ServiceLookup
    Implements IEditableObject

    Public Structure ServiceLookupData
        Friend serviceID As Long
        Friend ifspid As Long
        Friend svcName As String
    End Structure
    ''' <summary>
    ''' New on a structure just gives its default value: both IDs are 0 and svcName is Nothing.
    ''' </summary>
    Private objServiceLookupData As New ServiceLookupData
    Private backupData As ServiceLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal serviceID As Long _
                , ByVal ifspid As Long _
                , ByVal svcName As String)

        objServiceLookupData.serviceID = serviceID
        objServiceLookupData.ifspid = ifspid
        objServiceLookupData.svcName = svcName
    End Sub

    Public Property ServiceID() As Long
        Get
            Return objServiceLookupData.serviceID
        End Get
        Set(ByVal Value As Long)
            objServiceLookupData.serviceID = Value
        End Set
    End Property

    Public Property Ifspid() As Long
        Get
            Return objServiceLookupData.ifspid
        End Get
        Set(ByVal Value As Long)
            objServiceLookupData.ifspid = Value
        End Set
    End Property

    Public Property SvcName() As String
        Get
            Return objServiceLookupData.svcName
        End Get
        Set(ByVal Value As String)
            objServiceLookupData.svcName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        ' Only the first BeginEdit of a session saves a snapshot; calling it again mid-edit would
        ' otherwise overwrite the original values with ones already edited.
        If Not inTransaction Then
            backupData = objServiceLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objServiceLookupData = backupData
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

        objFieldValidator.ValidateRequired(objServiceLookupData.serviceID, "Service ID")

        objFieldValidator.ValidateRequired(objServiceLookupData.ifspid, "Ifspid")

        ' svcName is held to 50 characters; the two IDs before it go only to the required check.
        objFieldValidator.ValidateValueLength(objServiceLookupData.svcName, 50, "Svc Name")

    End Sub

End Class
End Namespace
