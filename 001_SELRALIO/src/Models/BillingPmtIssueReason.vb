Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Payment-issue reason record with the same fields and 100-character limit as
	''' BillingPmtIssueReasonLookup; edits roll back through IEditableObject.
	''' </summary>
	Public Class BillingPmtIssueReason
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingPmtIssueReasonData
			''' <summary>
			''' Kept as a Structure so the BeginEdit backup is a separate copy.
			''' </summary>
			Friend reasonID As Integer
			Friend reasonDesc As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingPmtIssueReasonData As BillingPmtIssueReasonData = New BillingPmtIssueReasonData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingPmtIssueReasonData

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
			Me.objBillingPmtIssueReasonData.reasonID = reasonID
			Me.objBillingPmtIssueReasonData.reasonDesc = reasonDesc
		End Sub

		''' <summary>
		''' Reason ID
		''' </summary>
		Public Property ReasonID() As Integer
			Get
				Return objBillingPmtIssueReasonData.reasonID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingPmtIssueReasonData.reasonID = value
			End Set
		End Property

		''' <summary>
		''' Reason Desc
		''' </summary>
		Public Property ReasonDesc() As String
			Get
				Return objBillingPmtIssueReasonData.reasonDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingPmtIssueReasonData.reasonDesc = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Repeated BeginEdit calls keep the first backup.
			If Not inTransaction Then
				Me.backupData = Me.objBillingPmtIssueReasonData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Restores both fields from the backup; ignored when no edit is open.
				Me.objBillingPmtIssueReasonData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' After accepting, the backup holds only default values.
				Me.backupData = New BillingPmtIssueReasonData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingPmtIssueReasonData.reasonID , "Reason ID")
		 ' The description is not required but may not exceed 100 characters.
		 objFieldValidator.ValidateValueLength(me.objBillingPmtIssueReasonData.reasonDesc, 100 , "Reason Desc")
	End Sub
	End Class
End Namespace
