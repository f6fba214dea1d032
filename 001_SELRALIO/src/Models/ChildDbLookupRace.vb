' Keeps an integer race ID and a race description, checks them with a FieldValidator, and lets a
' caller undo edits through IEditableObject. Both values are held in one private structure.
' Because it is a value type, copying it into backupData captures an independent snapshot.
' Property setters change the live copy directly, so only changes made after BeginEdit can be
' rolled back.
Imports System
Imports System.ComponentModel
Imports IxlaZo.Validation

Namespace Models
    Public Class ChildDbLookupRace
        Implements IEditableObject

#Region "FIELDS"
        Structure ChildDbLookupRaceData
            Friend raceID As Integer
            Friend raceDesc As String
        End Structure

        Private objChildDbLookupRaceData As ChildDbLookupRaceData
        Private backupData As ChildDbLookupRaceData
        Private inTransaction As Boolean = False
#End Region


#Region "PROPERTIES"
        Public Property RaceID() As Integer
            Get
                Return objChildDbLookupRaceData.raceID
            End Get
            Set(ByVal Value As Integer)
                objChildDbLookupRaceData.raceID = Value
            End Set
        End Property
        Public Property RaceDesc() As String
            Get
                Return objChildDbLookupRaceData.raceDesc
            End Get
            Set(ByVal Value As String)
                objChildDbLookupRaceData.raceDesc = Value
            End Set
        End Property
#End Region

#Region "CONSTRUCTOR"
        Public Sub New()
            ' Starting values are ID 0 and a description of Nothing.
            objChildDbLookupRaceData = New ChildDbLookupRaceData()
        End Sub

        Public Sub New(ByVal raceID As Integer, ByVal raceDesc As String)
            Me.New()
            Me.RaceID = raceID
            Me.RaceDesc = raceDesc
        End Sub
#End Region

#Region "VALIDATE"
        Public Sub Validate(ByVal objFieldValidator As FieldValidator)
            objFieldValidator.ValidateRequired(objChildDbLookupRaceData.raceID, "Race ID")
            ' The description limit is 250 characters; how a zero ID or a Nothing description is
            ' judged is left to FieldValidator.
            objFieldValidator.ValidateValueLength(objChildDbLookupRaceData.raceDesc, 250, "Race Desc")
        End Sub
#End Region

#Region "TRANSACTIONS"
        Public Sub BeginEdit() Implements IEditableObject.BeginEdit
            If Not Me.inTransaction Then
                Me.backupData = objChildDbLookupRaceData
                Me.inTransaction = True
            End If
        End Sub
        Public Sub CancelEdit() Implements IEditableObject.CancelEdit
            If Me.inTransaction Then
                ' Puts back the values from the last BeginEdit and drops any property changes made
                ' since: with RaceDesc "A", BeginEdit, set it to "B", and CancelEdit leaves "A".
                objChildDbLookupRaceData = backupData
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
