Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record for a billing input method: an Id and a description, with rollback through
	''' IEditableObject.
	''' </summary>
	Public Class BillingInputMethod
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingInputMethodData
			''' <summary>
			''' Structure type, so the assignment in BeginEdit copies both fields instead of sharing
			''' them.
			''' </summary>
			Friend id As Integer
			Friend billingInputMethodDesc As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingInputMethodData As BillingInputMethodData = New BillingInputMethodData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingInputMethodData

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
		Public Sub New(ByVal id As Integer, ByVal billingInputMethodDesc As String)
			Me.objBillingInputMethodData.id = id
			Me.objBillingInputMethodData.billingInputMethodDesc = billingInputMethodDesc
		End Sub

		''' <summary>
		''' Id
		''' </summary>
		Public Property Id() As Integer
			Get
				Return objBillingInputMethodData.id
			End Get
			Set(ByVal value As Integer)
				Me.objBillingInputMethodData.id = value
			End Set
		End Property

		''' <summary>
		''' Billing Input Method Desc
		''' </summary>
		Public Property BillingInputMethodDesc() As String
			Get
				Return objBillingInputMethodData.billingInputMethodDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingInputMethodData.billingInputMethodDesc = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Nested calls keep the first backup.
			If Not inTransaction Then
				Me.backupData = Me.objBillingInputMethodData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Restores the values captured by the first BeginEdit; does nothing if no edit is
				' open.
				Me.objBillingInputMethodData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' The backup is reset to default values once changes are accepted.
				Me.backupData = New BillingInputMethodData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingInputMethodData.id , "Id")
		 ' The description is only length-checked, at 50 characters.
		 objFieldValidator.ValidateValueLength(me.objBillingInputMethodData.billingInputMethodDesc, 50 , "Billing Input Method Desc")
	End Sub
	End Class
End Namespace
