' Holds a 64-bit SvcCoordID and a LastName string, validates them with a FieldValidator, and
' implements IEditableObject so edits can be rolled back. Both values live in one private
' structure, which BeginEdit copies into backupData and CancelEdit copies back. The inTransaction
' flag makes a repeated BeginEdit keep the first snapshot. It also makes CancelEdit or EndEdit do
' nothing outside an edit.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupSvcCoord
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupSvcCoordData
            ''' <summary>
            ''' A Long rather than an Integer, so the property, the constructor and the required
            ''' check all take 64-bit values.
            ''' </summary>
            Friend svcCoordID As Long
            Friend lastName As String
        End Structure

        Private objChildDbLookupSvcCoordData As ChildDbLookupSvcCoordData
        Private backupData As ChildDbLookupSvcCoordData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property SvcCoordID() As Long
            Get
                Return objChildDbLookupSvcCoordData.svcCoordID
            End Get
            Set(ByVal Value As Long)
                objChildDbLookupSvcCoordData.svcCoordID = Value
            End Set
        End Property
        Public Property LastName() As String
            Get
                Return objChildDbLookupSvcCoordData.lastName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupSvcCoordData.lastName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' Starts with SvcCoordID 0 and LastName Nothing.
            objChildDbLookupSvcCoordData = New ChildDbLookupSvcCoordData()
        End Sub

        Public Sub New(ByVal svcCoordID As Long, ByVal lastName As String)
            Me.New()
            Me.SvcCoordID = svcCoordID
            Me.LastName = lastName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' LastName is limited to 50 characters; the Long ID is passed to the required check.
            objFieldValidator.ValidateRequired(objChildDbLookupSvcCoordData.svcCoordID, "Svc Coord ID")
            objFieldValidator.ValidateValueLength(objChildDbLookupSvcCoordData.lastName, 50, "Last Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                ' Taken once per edit; later property sets do not change it, because the structure
                ' was copied by value.
                Me.backupData = objChildDbLookupSvcCoordData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                objChildDbLookupSvcCoordData = backupData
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
