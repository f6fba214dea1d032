' Holds a visit type lookup row, an integer ID and a description, in a private structure so that
' an edit can be undone. BeginEdit saves a copy of the structure, CancelEdit writes the copy back,
' and EndEdit drops it. The inTransaction flag keeps the calls paired, and setters in between
' change only the live copy. Validate passes the ID to a required check and the description to a
' 50-character length check.
Imports System.ComponentModel

Namespace Models
Public Class BillingVisitTypeLookup
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingVisitTypeLookupData
	''' <summary>
	''' Set by BeginEdit and cleared by EndEdit or CancelEdit. It decides whether those methods act.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingVisitTypeLookupData As BillingVisitTypeLookupData = New BillingVisitTypeLookupData

	Public Sub New()
	End Sub

	Public Sub New(ByVal visitTypeID As Integer, ByVal visitTypeDesc As String)
		objBillingVisitTypeLookupData.visitTypeID = visitTypeID
		objBillingVisitTypeLookupData.visitTypeDesc = visitTypeDesc
	End Sub

	Public Property VisitTypeID() As Integer
		Get
			Return objBillingVisitTypeLookupData.visitTypeID
		End Get
		Set(ByVal Value As Integer)
			objBillingVisitTypeLookupData.visitTypeID = Value
		End Set
	End Property

	Public Property VisitTypeDesc() As String
		Get
			Return objBillingVisitTypeLookupData.visitTypeDesc
		End Get
		Set(ByVal Value As String)
			objBillingVisitTypeLookupData.visitTypeDesc = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' Assigning the structure copies both fields. Any BeginEdit after the first one in the
			' same edit is ignored.
			backupData = objBillingVisitTypeLookupData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: VisitTypeDesc is "Home" at BeginEdit and is set to "Office"; CancelEdit
			' returns "Home".
			objBillingVisitTypeLookupData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			' Resets the backup to default values: visitTypeID 0 and visitTypeDesc Nothing.
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		objFieldValidator.ValidateRequired(objBillingVisitTypeLookupData.visitTypeID, "Visit Type ID")
		' A description over 50 characters fails this check. A missing description is not checked.
		objFieldValidator.ValidateValueLength(objBillingVisitTypeLookupData.visitTypeDesc, 50, "Visit Type Desc")
	End Sub

	Public Structure BillingVisitTypeLookupData
		Friend visitTypeID As Integer
		Friend visitTypeDesc As String
	End Structure

End Class
End Namespace
