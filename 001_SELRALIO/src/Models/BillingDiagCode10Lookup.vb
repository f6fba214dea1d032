Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record holding only an ID and a code; edits can be rolled back through
	''' IEditableObject.
	''' </summary>
	Public Class BillingDiagCode10Lookup
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingDiagCode10LookupData
			''' <summary>
			''' Kept in a Structure so that plain assignment copies every field; BeginEdit and
			''' CancelEdit rely on that copy.
			''' </summary>
			Friend diagID As Integer
			Friend diagCode As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingDiagCode10LookupData As BillingDiagCode10LookupData = New BillingDiagCode10LookupData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingDiagCode10LookupData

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
		Public Sub New(ByVal diagID As Integer, ByVal diagCode As String)
			Me.objBillingDiagCode10LookupData.diagID = diagID
			Me.objBillingDiagCode10LookupData.diagCode = diagCode
		End Sub

		''' <summary>
		''' Diag ID
		''' </summary>
		Public Property DiagID() As Integer
			Get
				Return objBillingDiagCode10LookupData.diagID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDiagCode10LookupData.diagID = value
			End Set
		End Property

		''' <summary>
		''' Diag Code
		''' </summary>
		Public Property DiagCode() As String
			Get
				Return objBillingDiagCode10LookupData.diagCode
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCode10LookupData.diagCode = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' A second BeginEdit while an edit is open is ignored, so the backup keeps the state
			' from the first call.
			If Not inTransaction Then
				Me.backupData = Me.objBillingDiagCode10LookupData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			' Outside an edit this does nothing; inside one, every change since BeginEdit is
			' discarded.
			If inTransaction Then
				Me.objBillingDiagCode10LookupData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Clears the backup, so the old values are no longer kept once changes are
				' accepted.
				Me.backupData = New BillingDiagCode10LookupData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingDiagCode10LookupData.diagID , "Diag ID")
		 ' Diag Code is both required and limited to 20 characters.
		 objFieldValidator.ValidateRequired(me.objBillingDiagCode10LookupData.diagCode , "Diag Code")
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCode10LookupData.diagCode, 20 , "Diag Code")
	End Sub
	End Class
End Namespace
