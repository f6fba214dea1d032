' Carries a service entry keyed by serviceID, linked to an ifspid value and with a short service
' name, and implements IEditableObject so edits made during a binding session can be reverted. The
' fields sit in a nested structure that BeginEdit copies into backupData and CancelEdit copies
' back, guarded by inTransaction. Validate sends both Long IDs through the required check and the
' name through a 50-character length check.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class Service4SCLookup
    Implements IEditableObject

    Public Structure Service4SCLookupData
        Friend serviceID As Long
        Friend ifspid As Long
        Friend svcName As String
    End Structure
    Private objService4SCLookupData As New Service4SCLookupData
    Private backupData As Service4SCLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    ''' <summary>
    ''' The arguments come in the order serviceID, ifspid, svcName; both IDs are Long, so a call
    ''' that swaps the first two still compiles.
    ''' </summary>
    Sub New(ByVal serviceID As Long _
                , ByVal ifspid As Long _
                , ByVal svcName As String)

        objService4SCLookupData.serviceID = serviceID
        objService4SCLookupData.ifspid = ifspid
        objService4SCLookupData.svcName = svcName
    End Sub

    Public Property ServiceID() As Long
        Get
            Return objService4SCLookupData.serviceID
        End Get
        Set(ByVal Value As Long)
            objService4SCLookupData.serviceID = Value
        End Set
    End Property

    Public Property Ifspid() As Long
        Get
            Return objService4SCLookupData.ifspid
        End Get
        Set(ByVal Value As Long)
            objService4SCLookupData.ifspid = Value
        End Set
    End Property

    Public Property SvcName() As String
        Get
            Return objService4SCLookupData.svcName
        End Get
        Set(ByVal Value As String)
            objService4SCLookupData.svcName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            backupData = objService4SCLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        ' Without the inTransaction guard, a CancelEdit with no BeginEdit would overwrite the live
        ' values with a default structure (0, 0, Nothing).
        If inTransaction Then
            objService4SCLookupData = backupData
            inTransaction = False
        End If
    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            ' Clears the snapshot so committed values cannot be rolled back later; a following
            ' CancelEdit finds inTransaction False and leaves the data alone.
            backupData = Nothing
            inTransaction = False
        End If
    End Sub

    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        objFieldValidator.ValidateRequired(objService4SCLookupData.serviceID, "Service ID")

        objFieldValidator.ValidateRequired(objService4SCLookupData.ifspid, "Ifspid")

        objFieldValidator.ValidateValueLength(objService4SCLookupData.svcName, 50, "Svc Name")

    End Sub

End Class
End Namespace
