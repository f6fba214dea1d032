Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Lookup record with an ID and a code; changes can be rolled back through IEditableObject.
	''' </summary>
	Public Class BillingDiagCodeLookup
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingDiagCodeLookupData
			''' <summary>
			''' Held in a Structure so the backup taken by BeginEdit is a full copy rather than a
			''' shared reference.
			''' </summary>
			Friend diagID As Integer
			Friend diagCode As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingDiagCodeLookupData As BillingDiagCodeLookupData = New BillingDiagCodeLookupData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingDiagCodeLookupData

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
			Me.objBillingDiagCodeLookupData.diagID = diagID
			Me.objBillingDiagCodeLookupData.diagCode = diagCode
		End Sub

		''' <summary>
		''' Diag ID
		''' </summary>
		Public Property DiagID() As Integer
			Get
				Return objBillingDiagCodeLookupData.diagID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDiagCodeLookupData.diagID = value
			End Set
		End Property

		''' <summary>
		''' Diag Code
		''' </summary>
		Public Property DiagCode() As String
			Get
				Return objBillingDiagCodeLookupData.diagCode
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCodeLookupData.diagCode = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Repeated BeginEdit calls keep the first backup.
			If Not inTransaction Then
				Me.backupData = Me.objBillingDiagCodeLookupData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Only takes effect between BeginEdit and EndEdit; otherwise the call does
				' nothing.
				Me.objBillingDiagCodeLookupData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' After this, CancelEdit has no effect until the next BeginEdit.
				Me.backupData = New BillingDiagCodeLookupData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingDiagCodeLookupData.diagID , "Diag ID")
		 ' Unlike BillingDiagCode10Lookup, Diag Code here is only length-checked at 20 characters
		 ' and is not passed to ValidateRequired.
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCodeLookupData.diagCode, 20 , "Diag Code")
	End Sub
	End Class
End Namespace
