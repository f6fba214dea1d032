' Holds an integer location ID and a location name, checks them with a FieldValidator, and
' supports undoable edits through IEditableObject. Both values live in one private structure, so
' copying it into backupData takes a full snapshot. BeginEdit saves the snapshot, CancelEdit
' restores it and EndEdit discards it. The inTransaction flag turns any of these calls into a
' no-op when it comes out of order.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupLocation
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupLocationData
            Friend locationID As Integer
            Friend locationName As String
        End Structure

        Private objChildDbLookupLocationData As ChildDbLookupLocationData
        Private backupData As ChildDbLookupLocationData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property LocationID() As Integer
            Get
                Return objChildDbLookupLocationData.locationID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupLocationData.locationID = Value
            End Set
        End Property
        Public Property LocationName() As String
            Get
                Return objChildDbLookupLocationData.locationName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupLocationData.locationName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' A fresh structure gives ID 0 and a name of Nothing until the properties are set.
            objChildDbLookupLocationData = New ChildDbLookupLocationData()
        End Sub

        Public Sub New(ByVal locationID As Integer, ByVal locationName As String)
            Me.New()
            Me.LocationID = locationID
            Me.LocationName = locationName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' Sends the ID to the required check and the name to a length check capped at 50
            ' characters; the outcome and how it is reported are up to the FieldValidator.
            objFieldValidator.ValidateRequired(objChildDbLookupLocationData.locationID, "Location ID")
            objFieldValidator.ValidateValueLength(objChildDbLookupLocationData.locationName, 50, "Location Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            ' Repeat calls during an open edit are skipped, which keeps the first snapshot: with
            ' ID 5, BeginEdit, set the ID to 7, call BeginEdit again, then CancelEdit restores 5.
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupLocationData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupLocationData = backupData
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
