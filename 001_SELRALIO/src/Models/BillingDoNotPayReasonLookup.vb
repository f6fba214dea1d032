Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record pairing a reason ID with its description; supports rollback through
	''' IEditableObject.
	''' </summary>
	Public Class BillingDoNotPayReasonLookup
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingDoNotPayReasonLookupData
			''' <summary>
			''' Kept as a Structure so the assignment in BeginEdit takes a full copy.
			''' </summary>
			Friend reasonID As Integer
			Friend reasonDesc As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingDoNotPayReasonLookupData As BillingDoNotPayReasonLookupData = New BillingDoNotPayReasonLookupData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingDoNotPayReasonLookupData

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
			Me.objBillingDoNotPayReasonLookupData.reasonID = reasonID
			Me.objBillingDoNotPayReasonLookupData.reasonDesc = reasonDesc
		End Sub

		''' <summary>
		''' Reason ID
		''' </summary>
		Public Property ReasonID() As Integer
			Get
				Return objBillingDoNotPayReasonLookupData.reasonID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDoNotPayReasonLookupData.reasonID = value
			End Set
		End Property

		''' <summary>
		''' Reason Desc
		''' </summary>
		Public Property ReasonDesc() As String
			Get
				Return objBillingDoNotPayReasonLookupData.reasonDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingDoNotPayReasonLookupData.reasonDesc = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' A second BeginEdit during an open edit does not replace the backup.
			If Not inTransaction Then
				Me.backupData = Me.objBillingDoNotPayReasonLookupData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Has no effect unless BeginEdit was called first; otherwise restores both fields.
				Me.objBillingDoNotPayReasonLookupData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Clears the backup; the edited values are kept.
				Me.backupData = New BillingDoNotPayReasonLookupData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingDoNotPayReasonLookupData.reasonID , "Reason ID")
		 ' Reason Desc is not required, only capped at 100 characters.
		 objFieldValidator.ValidateValueLength(me.objBillingDoNotPayReasonLookupData.reasonDesc, 100 , "Reason Desc")
	End Sub
	End Class
End Namespace
