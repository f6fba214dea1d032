' Carries a Long SvcCoordID and a LastName, checks them through a FieldValidator, and supports
' IEditableObject edit sessions. The live pair sits in one private structure. BeginEdit copies it
' aside, CancelEdit restores the copy, and EndEdit keeps the current values and clears the copy.
' Properties write to the live structure at any time, so changes are reversible only after
' BeginEdit has run.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupSvcCoord4IFSP
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupSvcCoord4IFSPData
            Friend svcCoordID As Long
            Friend lastName As String
        End Structure

        ''' <summary>
        ''' Every property reads and writes here; backupData is only a copy of it.
        ''' </summary>
        Private objChildDbLookupSvcCoord4IFSPData As ChildDbLookupSvcCoord4IFSPData
        Private backupData As ChildDbLookupSvcCoord4IFSPData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property SvcCoordID() As Long
            Get
                Return objChildDbLookupSvcCoord4IFSPData.svcCoordID
            End Get
            Set(ByVal Value As Long)
                objChildDbLookupSvcCoord4IFSPData.svcCoordID = Value
            End Set
        End Property
        Public Property LastName() As String
            Get
                Return objChildDbLookupSvcCoord4IFSPData.lastName
            End Get
            Set(ByVal Value As String)
                objChildDbLookupSvcCoord4IFSPData.lastName = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            objChildDbLookupSvcCoord4IFSPData = New ChildDbLookupSvcCoord4IFSPData()
        End Sub

        Public Sub New(ByVal svcCoordID As Long, ByVal lastName As String)
            Me.New()
            Me.SvcCoordID = svcCoordID
            Me.LastName = lastName
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            ' Both checks run in turn: the ID against the required rule, then LastName against a
            ' 50-character limit.
            objFieldValidator.ValidateRequired(objChildDbLookupSvcCoord4IFSPData.svcCoordID, "Svc Coord ID")
            objFieldValidator.ValidateValueLength(objChildDbLookupSvcCoord4IFSPData.lastName, 50, "Last Name")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupSvcCoord4IFSPData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' With SvcCoordID 12 saved and then changed to 30, cancelling returns 12 and ends
                ' the edit.
                objChildDbLookupSvcCoord4IFSPData = backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements IEditableObject.EndEdit
            If Me.inTransaction Then
                ' Resetting the flag lets the next BeginEdit take a new snapshot.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub
#End Region



    End Class
End Namespace
