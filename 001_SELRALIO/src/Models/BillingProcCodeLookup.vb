' Holds one procedure-code row, an integer ID and a code string, inside a private structure so
' that edits can be rolled back. BeginEdit copies the structure into backupData, CancelEdit copies
' it back, and EndEdit discards it. The inTransaction flag makes the three calls pair up. Property
' setters write straight into the live structure between those calls. Validate passes the current
' values to a FieldValidator that the caller supplies.
Imports System.ComponentModel

Namespace Models
Public Class BillingProcCodeLookup
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingProcCodeLookupData
	''' <summary>
	''' Set by BeginEdit and cleared by EndEdit or CancelEdit. Each of the three methods checks it,
	''' so calls made out of order do nothing.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingProcCodeLookupData As BillingProcCodeLookupData = New BillingProcCodeLookupData

	Public Sub New()
	End Sub

	Public Sub New(ByVal procID As Integer, ByVal procCode As String)
		objBillingProcCodeLookupData.procID = procID
		objBillingProcCodeLookupData.procCode = procCode
	End Sub

	Public Property ProcID() As Integer
		Get
			Return objBillingProcCodeLookupData.procID
		End Get
		Set(ByVal Value As Integer)
			objBillingProcCodeLookupData.procID = Value
		End Set
	End Property

	Public Property ProcCode() As String
		Get
			Return objBillingProcCodeLookupData.procCode
		End Get
		Set(ByVal Value As String)
			objBillingProcCodeLookupData.procCode = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' Assigning a structure copies its fields, so setter calls made afterwards leave
			' backupData unchanged. A second BeginEdit before the edit ends is skipped, which
			' keeps the first snapshot.
			backupData = objBillingProcCodeLookupData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: ProcCode is "A1" at BeginEdit and is then set to "B2"; CancelEdit puts "A1"
			' back.
			objBillingProcCodeLookupData = backupData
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

		objFieldValidator.ValidateRequired(objBillingProcCodeLookupData.procID, "Proc ID")
		' Only the ID goes through ValidateRequired here. The code is checked only against a
		' 20-character limit.
		objFieldValidator.ValidateValueLength(objBillingProcCodeLookupData.procCode, 20, "Proc Code")
	End Sub

	Public Structure BillingProcCodeLookupData
		Friend procID As Integer
		Friend procCode As String
	End Structure

End Class
End Namespace
