Imports System.ComponentModel
Namespace Models
	''' <summary>
	''' OPRA provider discipline record: a key, a description and a position code; edits roll back
	''' through IEditableObject.
	''' </summary>
	Public Class OpraProviderDiscipline
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure OpraProviderDisciplineData
			''' <summary>
			''' All editable values live in one structure, so a single assignment copies the whole
			''' record for the undo snapshot.
			''' </summary>
			Friend disciplineID As Integer
			Friend disciplineDesc As String
			Friend positionID As Integer?
		End Structure

		Private objOpraProviderDisciplineData As OpraProviderDisciplineData = New OpraProviderDisciplineData()
		Private backupData As OpraProviderDisciplineData
		''' <summary>
		''' inTransaction lets a repeated BeginEdit keep the first snapshot, and it makes CancelEdit
		''' and EndEdit do nothing when no edit is open.
		''' </summary>
		Private inTransaction As Boolean = False

		Public Sub New()

		End Sub

		''' <summary>
		''' Discipline ID
		''' </summary>
		Public Property DisciplineID() As Integer
			Get
				Return objOpraProviderDisciplineData.disciplineID
			End Get
			Set(ByVal value As Integer)
				Me.objOpraProviderDisciplineData.disciplineID = value
			End Set
		End Property

		''' <summary>
		''' Discipline Desc
		''' </summary>
		Public Property DisciplineDesc() As String
			Get
				Return objOpraProviderDisciplineData.disciplineDesc
			End Get
			Set(ByVal value As String)
				Me.objOpraProviderDisciplineData.disciplineDesc = value
			End Set
		End Property

		''' <summary>
		''' Position ID
		''' </summary>
		Public Property PositionID() As Integer?
			Get
				Return objOpraProviderDisciplineData.positionID
			End Get
			Set(ByVal value As Integer?)
				Me.objOpraProviderDisciplineData.positionID = value
			End Set
		End Property

		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			If Not inTransaction Then
				' Assigning a structure copies its fields by value, and strings cannot be changed
				' in place, so later edits leave backupData untouched.
				Me.backupData = Me.objOpraProviderDisciplineData
				inTransaction = True
			End If
		End Sub

		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' This restores all three values at once; for example, a description changed from
				' "A" to "B" after BeginEdit returns to "A".
				Me.objOpraProviderDisciplineData = Me.backupData
				inTransaction = False
			End If
		End Sub

		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' The current values are kept, and the snapshot is replaced with an empty
				' structure.
				Me.backupData = New OpraProviderDisciplineData()
				inTransaction = False
			End If
		End Sub
	End Class
End Namespace
