' Holds a unit row made of an integer ID and a count that may be absent, kept in a private
' structure for edit rollback. BeginEdit copies the structure, CancelEdit restores the copy, and
' EndEdit drops it. The inTransaction flag keeps these calls in step, and setters act on the live
' copy in between.
Imports System.ComponentModel

Namespace Models
Public Class BillingProcUnit
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingProcUnitData
	''' <summary>
	''' Guards BeginEdit, CancelEdit and EndEdit so that each acts only in the proper state.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingProcUnitData As BillingProcUnitData = New BillingProcUnitData

	Public Sub New()
	End Sub

	Public Sub New(ByVal unitID As Integer, ByVal units As Integer?)
		objBillingProcUnitData.unitID = unitID
		' Units is nullable, so Nothing is stored as "no value" rather than as 0.
		objBillingProcUnitData.units = units
	End Sub

	Public Property UnitID() As Integer
		Get
			Return objBillingProcUnitData.unitID
		End Get
		Set(ByVal Value As Integer)
			objBillingProcUnitData.unitID = Value
		End Set
	End Property

	Public Property Units() As Integer?
		Get
			Return objBillingProcUnitData.units
		End Get
		Set(ByVal Value As Integer?)
			objBillingProcUnitData.units = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' The copy includes the nullable Units value. Later BeginEdit calls before the edit
			' ends leave it unchanged.
			backupData = objBillingProcUnitData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: Units is 3 at BeginEdit and is then set to Nothing; CancelEdit makes it 3
			' again.
			objBillingProcUnitData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		' Only UnitID is passed to the validator. Units is not checked, so Nothing passes.
		objFieldValidator.ValidateRequired(objBillingProcUnitData.unitID, "Unit ID")
	End Sub

	Public Structure BillingProcUnitData
		Friend unitID As Integer
		Friend units As Integer?
	End Structure

End Class
End Namespace
