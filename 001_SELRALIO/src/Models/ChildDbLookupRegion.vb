' Carries an integer region ID and a region name, validates them via a FieldValidator, and
' supports begin, cancel and end editing through IEditableObject. One private structure holds both
' values. A second field of the same structure type keeps a copy taken when editing starts.
' CancelEdit copies that saved structure back over the live one, restoring both values at once.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupRegion
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupRegionData
            Friend regionID As Integer
            Friend regionName As String
        End Structure

        Private objChildDbLookupRegionData As ChildDbLookupRegionData
        ''' <summary>
        ''' Same structure type as the live data, so a plain assignment makes a full copy rather
        ''' than a shared reference.
        ''' </summary>
        Private backupData As ChildDbLookupRegionData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property RegionID() As Integer
            Get
                Return objChildDbLookupRegionData.regionID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupRegionData.regionID = Value
            End Set
        End Property
        Public Property RegionName() As String
            Get
                Return objChildDbLookupRegionData.regionName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupRegionData.regionName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupRegionData = New ChildDbLookupRegionData()
        End Sub

        Public Sub New(ByVal regionID As Integer, ByVal regionName As String)
            Me.New()
            Me.RegionID = regionID
            Me.RegionName = regionName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupRegionData.regionID, "Region ID")
            ' A region name may be up to 50 characters; the ID is passed to the required check as
            ' is.
            objFieldValidator.ValidateValueLength(objChildDbLookupRegionData.regionName, 50, "Region Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                ' Only the first call in an edit takes a snapshot; a nested call would otherwise
                ' overwrite the saved values with already-edited ones.
                Me.backupData = objChildDbLookupRegionData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupRegionData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
