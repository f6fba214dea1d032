Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record for a payment-issue status: an Id and its description, with rollback through
	''' IEditableObject.
	''' </summary>
	Public Class BillingPmtIssueStatusLookup
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingPmtIssueStatusLookupData
			''' <summary>
			''' A Structure, so the snapshot BeginEdit takes is a value copy unaffected by later
			''' property sets.
			''' </summary>
			Friend id As Integer
			Friend billingPmtIssueStatusDesc As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingPmtIssueStatusLookupData As BillingPmtIssueStatusLookupData = New BillingPmtIssueStatusLookupData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingPmtIssueStatusLookupData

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
		Public Sub New(ByVal id As Integer, ByVal billingPmtIssueStatusDesc As String)
			Me.objBillingPmtIssueStatusLookupData.id = id
			Me.objBillingPmtIssueStatusLookupData.billingPmtIssueStatusDesc = billingPmtIssueStatusDesc
		End Sub

		''' <summary>
		''' Id
		''' </summary>
		Public Property Id() As Integer
			Get
				Return objBillingPmtIssueStatusLookupData.id
			End Get
			Set(ByVal value As Integer)
				Me.objBillingPmtIssueStatusLookupData.id = value
			End Set
		End Property

		''' <summary>
		''' Billing Pmt Issue Status Desc
		''' </summary>
		Public Property BillingPmtIssueStatusDesc() As String
			Get
				Return objBillingPmtIssueStatusLookupData.billingPmtIssueStatusDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingPmtIssueStatusLookupData.billingPmtIssueStatusDesc = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Only the first BeginEdit of an edit takes a snapshot; repeated calls are ignored.
			If Not inTransaction Then
				Me.backupData = Me.objBillingPmtIssueStatusLookupData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Returns both fields to the snapshot; a call with no open edit does nothing.
				Me.objBillingPmtIssueStatusLookupData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Dropping the snapshot means a following CancelEdit cannot undo the accepted
				' changes.
				Me.backupData = New BillingPmtIssueStatusLookupData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingPmtIssueStatusLookupData.id , "Id")
		 ' Only Id is passed to ValidateRequired; the description is just capped at 50 characters.
		 objFieldValidator.ValidateValueLength(me.objBillingPmtIssueStatusLookupData.billingPmtIssueStatusDesc, 50 , "Billing Pmt Issue Status Desc")
	End Sub
	End Class
End Namespace
