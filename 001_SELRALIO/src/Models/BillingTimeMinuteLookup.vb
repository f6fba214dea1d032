' Holds a minute lookup row, an integer ID and a description, in a private structure so that
' pending edits can be undone. BeginEdit copies the structure to backupData, CancelEdit copies it
' back, and EndEdit clears it. The inTransaction flag pairs the calls. Validate sends the ID to a
' required check and the description to a length check.
Imports System.ComponentModel

Namespace Models
Public Class BillingTimeMinuteLookup
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingTimeMinuteLookupData
	''' <summary>
	''' Guards the edit methods. CancelEdit and EndEdit do nothing unless BeginEdit ran first.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingTimeMinuteLookupData As BillingTimeMinuteLookupData = New BillingTimeMinuteLookupData

	Public Sub New()
	End Sub

	Public Sub New(ByVal minuteID As Integer, ByVal minuteDesc As String)
		objBillingTimeMinuteLookupData.minuteID = minuteID
		objBillingTimeMinuteLookupData.minuteDesc = minuteDesc
	End Sub

	Public Property MinuteID() As Integer
		Get
			Return objBillingTimeMinuteLookupData.minuteID
		End Get
		Set(ByVal Value As Integer)
			objBillingTimeMinuteLookupData.minuteID = Value
		End Set
	End Property

	Public Property MinuteDesc() As String
		Get
			Return objBillingTimeMinuteLookupData.minuteDesc
		End Get
		Set(ByVal Value As String)
			objBillingTimeMinuteLookupData.minuteDesc = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' Copying the structure snapshots both fields at once. A second BeginEdit during the
			' same edit is skipped, so the first snapshot stays.
			backupData = objBillingTimeMinuteLookupData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: MinuteDesc is "15" at BeginEdit and is changed to "30"; CancelEdit brings
			' back "15".
			objBillingTimeMinuteLookupData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			' Resets the backup structure to its defaults: minuteID 0 and minuteDesc Nothing.
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		objFieldValidator.ValidateRequired(objBillingTimeMinuteLookupData.minuteID, "Minute ID")
		' The description is limited to 20 characters. Nothing checks that it is present.
		objFieldValidator.ValidateValueLength(objBillingTimeMinuteLookupData.minuteDesc, 20, "Minute Desc")
	End Sub

	Public Structure BillingTimeMinuteLookupData
		Friend minuteID As Integer
		Friend minuteDesc As String
	End Structure

End Class
End Namespace
