' Holds a procedure ID and code pair in a private structure and supports rollback of edits.
' BeginEdit snapshots the structure into backupData, and CancelEdit restores that snapshot.
' EndEdit clears the snapshot, with inTransaction pairing the calls. Setters change the live copy
' in between. Validate differs from the lookup variant: it sends the code through both a required
' check and a length check.
Imports System.ComponentModel

Namespace Models
Public Class BillingProcCodeOnly
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingProcCodeOnlyData
	''' <summary>
	''' True only between BeginEdit and the EndEdit or CancelEdit that follows it.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingProcCodeOnlyData As BillingProcCodeOnlyData = New BillingProcCodeOnlyData

	Public Sub New()
	End Sub

	Public Sub New(ByVal procID As Integer, ByVal procCode As String)
		objBillingProcCodeOnlyData.procID = procID
		objBillingProcCodeOnlyData.procCode = procCode
	End Sub

	Public Property ProcID() As Integer
		Get
			Return objBillingProcCodeOnlyData.procID
		End Get
		Set(ByVal Value As Integer)
			objBillingProcCodeOnlyData.procID = Value
		End Set
	End Property

	Public Property ProcCode() As String
		Get
			Return objBillingProcCodeOnlyData.procCode
		End Get
		Set(ByVal Value As String)
			objBillingProcCodeOnlyData.procCode = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' The structure copy is taken once per edit. A repeated BeginEdit leaves the original
			' values in place.
			backupData = objBillingProcCodeOnlyData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: ProcID is 5 at BeginEdit and is then set to 9; CancelEdit restores 5.
			objBillingProcCodeOnlyData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			' Setting a structure to Nothing resets it to defaults: procID 0 and procCode Nothing.
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		objFieldValidator.ValidateRequired(objBillingProcCodeOnlyData.procID, "Proc ID")
		' The code must be present as well as at most 20 characters long.
		objFieldValidator.ValidateRequired(objBillingProcCodeOnlyData.procCode, "Proc Code")
		objFieldValidator.ValidateValueLength(objBillingProcCodeOnlyData.procCode, 20, "Proc Code")
	End Sub

	Public Structure BillingProcCodeOnlyData
		Friend procID As Integer
		Friend procCode As String
	End Structure

End Class
End Namespace
