' Holds a transmit status lookup row, an integer Id and a status description, in a private
' structure that supports edit rollback. BeginEdit takes a copy, CancelEdit restores it, and
' EndEdit discards it. The inTransaction flag makes repeated or unmatched calls do nothing.
' Validate checks the Id as required and the description against a 50-character limit through a
' caller-supplied FieldValidator.
Imports System.ComponentModel

Namespace Models
Public Class BillingTransmitStatusLookup
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingTransmitStatusLookupData
	''' <summary>
	''' True only while an edit that BeginEdit started is still open.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingTransmitStatusLookupData As BillingTransmitStatusLookupData = New BillingTransmitStatusLookupData

	Public Sub New()
	End Sub

	Public Sub New(ByVal id As Integer, ByVal billingStatusDesc As String)
		objBillingTransmitStatusLookupData.id = id
		objBillingTransmitStatusLookupData.billingStatusDesc = billingStatusDesc
	End Sub

	Public Property Id() As Integer
		Get
			Return objBillingTransmitStatusLookupData.id
		End Get
		Set(ByVal Value As Integer)
			objBillingTransmitStatusLookupData.id = Value
		End Set
	End Property

	Public Property BillingStatusDesc() As String
		Get
			Return objBillingTransmitStatusLookupData.billingStatusDesc
		End Get
		Set(ByVal Value As String)
			objBillingTransmitStatusLookupData.billingStatusDesc = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' The snapshot is a copy of the structure, so setter calls afterwards leave it
			' unchanged. A repeated BeginEdit does not refresh it.
			backupData = objBillingTransmitStatusLookupData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: BillingStatusDesc is "Sent" at BeginEdit and is set to "Held"; CancelEdit
			' restores "Sent".
			objBillingTransmitStatusLookupData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			' Setting the structure to Nothing resets it to defaults once the edit is accepted.
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		objFieldValidator.ValidateRequired(objBillingTransmitStatusLookupData.id, "Id")
		' The description limit here is 50 characters, wider than the 20 used by the time and
		' procedure lookups.
		objFieldValidator.ValidateValueLength(objBillingTransmitStatusLookupData.billingStatusDesc, 50, "Billing Status Desc")
	End Sub

	Public Structure BillingTransmitStatusLookupData
		Friend id As Integer
		Friend billingStatusDesc As String
	End Structure

End Class
End Namespace
