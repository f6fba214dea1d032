Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record for a payment-issue reason: reason ID and description, with rollback through
	''' IEditableObject.
	''' </summary>
	Public Class BillingPmtIssueReasonLookup
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingPmtIssueReasonLookupData
			''' <summary>
			''' Value-type Structure; the assignment in BeginEdit copies both fields.
			''' </summary>
			Friend reasonID As Integer
			Friend reasonDesc As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingPmtIssueReasonLookupData As BillingPmtIssueReasonLookupData = New BillingPmtIssueReasonLookupData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingPmtIssueReasonLookupData

		''' <summary>
		''' Private member to track if the object is in transaction.
		''' </summary>
		Private inTransaction As Boolean = False

		''' <summary>
		''' Constructor.
		''' </summary>
		Public Sub New()

		End Sub
		''' <summary>
		''' Constructor.
		''' </summary>
		Public Sub New(ByVal reasonID As Integer, ByVal reasonDesc As String)
			Me.objBillingPmtIssueReasonLookupData.reasonID = reasonID
			Me.objBillingPmtIssueReasonLookupData.reasonDesc = reasonDesc
		End Sub

		''' <summary>
		''' Reason ID
		''' </summary>
		Public Property ReasonID() As Integer
			Get
				Return objBillingPmtIssueReasonLookupData.reasonID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingPmtIssueReasonLookupData.reasonID = value
			End Set
		End Property

		''' <summary>
		''' Reason Desc
		''' </summary>
		Public Property ReasonDesc() As String
			Get
				Return objBillingPmtIssueReasonLookupData.reasonDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingPmtIssueReasonLookupData.reasonDesc = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Does not overwrite the backup while an edit is already open.
			If Not inTransaction Then
				Me.backupData = Me.objBillingPmtIssueReasonLookupData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Reverts to the values held at BeginEdit; does nothing outside an edit.
				Me.objBillingPmtIssueReasonLookupData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Resets the backup to defaults after the changes are accepted.
				Me.backupData = New BillingPmtIssueReasonLookupData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingPmtIssueReasonLookupData.reasonID , "Reason ID")
		 ' Reason Desc is only length-checked, at 100 characters, the same limit as in
		 ' BillingPmtIssueReason.
		 objFieldValidator.ValidateValueLength(me.objBillingPmtIssueReasonLookupData.reasonDesc, 100 , "Reason Desc")
	End Sub
	End Class
End Namespace
