' Stores a region ID and name for data binding, with edit rollback through IEditableObject.
' Property setters write straight into objRegionLookupData. A change can be undone only between
' BeginEdit and CancelEdit, because backupData holds a snapshot only while inTransaction is True.
' CancelEdit or EndEdit called without a prior BeginEdit does nothing.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

Namespace Models
Public Class RegionLookup
    Implements IEditableObject

    Public Structure RegionLookupData
        Friend regionID As Integer
        Friend regionName As String
    End Structure
    Private objRegionLookupData As New RegionLookupData
    Private backupData As RegionLookupData
    Private inTransaction As Boolean = False

    Sub New()
    End Sub

    Sub New(ByVal regionID As Integer _
                , ByVal regionName As String)

        objRegionLookupData.regionID = regionID
        objRegionLookupData.regionName = regionName
    End Sub

    Public Property RegionID() As Integer
        Get
            Return objRegionLookupData.regionID
        End Get
        Set(ByVal Value As Integer)
            objRegionLookupData.regionID = Value
        End Set
    End Property

    Public Property RegionName() As String
        Get
            Return objRegionLookupData.regionName
        End Get
        Set(ByVal Value As String)
            objRegionLookupData.regionName = Value
        End Set
    End Property


    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        ' A second BeginEdit while editing is ignored, so the snapshot keeps the values from the
        ' first call: set name "A", BeginEdit, set "B", BeginEdit, set "C", CancelEdit gives "A".
        If Not inTransaction Then
            backupData = objRegionLookupData
            inTransaction = True
        End If
    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            objRegionLookupData = backupData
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

        objFieldValidator.ValidateRequired(objRegionLookupData.regionID, "Region ID")

        objFieldValidator.ValidateValueLength(objRegionLookupData.regionName, 50, "Region Name")

    End Sub

End Class
End Namespace
