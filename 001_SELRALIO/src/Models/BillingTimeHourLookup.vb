' Holds an hour lookup row, an integer ID and a description, in a private structure that can be
' snapshotted. BeginEdit stores a copy in backupData, CancelEdit puts the copy back, and EndEdit
' throws it away. The inTransaction flag ties these calls together. Validate hands the ID and
' description to a caller-supplied FieldValidator.
Imports System.ComponentModel

Namespace Models
Public Class BillingTimeHourLookup
	Implements IEditableObject

	'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
	' when dumping data into a DataGridView.  This structure forces the issue.

	Private backupData As BillingTimeHourLookupData
	''' <summary>
	''' True from BeginEdit until EndEdit or CancelEdit, and false otherwise.
	''' </summary>
	Private inTransaction As Boolean = False

	Private objBillingTimeHourLookupData As BillingTimeHourLookupData = New BillingTimeHourLookupData

	Public Sub New()
	End Sub

	Public Sub New(ByVal hourID As Integer, ByVal hourDesc As String)
		objBillingTimeHourLookupData.hourID = hourID
		objBillingTimeHourLookupData.hourDesc = hourDesc
	End Sub

	Public Property HourID() As Integer
		Get
			Return objBillingTimeHourLookupData.hourID
		End Get
		Set(ByVal Value As Integer)
			objBillingTimeHourLookupData.hourID = Value
		End Set
	End Property

	Public Property HourDesc() As String
		Get
			Return objBillingTimeHourLookupData.hourDesc
		End Get
		Set(ByVal Value As String)
			objBillingTimeHourLookupData.hourDesc = Value
		End Set
	End Property


	Public Sub BeginEdit() Implements IEditableObject.BeginEdit
		If Not inTransaction Then
			' The structure assignment copies both fields. A nested BeginEdit is ignored, so the
			' snapshot reflects the state at the first call.
			backupData = objBillingTimeHourLookupData
			inTransaction = True
		End If
	End Sub

	Public Sub CancelEdit() Implements IEditableObject.CancelEdit
		If inTransaction Then
			' Example: HourDesc is "8" at BeginEdit and is then set to "9"; CancelEdit returns it
			' to "8".
			objBillingTimeHourLookupData = backupData
			inTransaction = False
		End If
	End Sub

	Public Sub EndEdit() Implements IEditableObject.EndEdit
		If inTransaction Then
			' Resets the backup to default field values, so no stale snapshot is kept after the
			' edit ends.
			backupData = Nothing
			inTransaction = False
		End If
	End Sub

	Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

		objFieldValidator.ValidateRequired(objBillingTimeHourLookupData.hourID, "Hour ID")
		' The description is limited to 20 characters. It is not passed to ValidateRequired.
		objFieldValidator.ValidateValueLength(objBillingTimeHourLookupData.hourDesc, 20, "Hour Desc")
	End Sub

	Public Structure BillingTimeHourLookupData
		Friend hourID As Integer
		Friend hourDesc As String
	End Structure

End Class
End Namespace
