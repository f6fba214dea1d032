Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Diagnosis code record that carries DiagCode10ID alongside its own DiagID; edits can be
	''' rolled back through IEditableObject.
	''' </summary>
	Public Class BillingDiagCode
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingDiagCodeData
			''' <summary>
			''' Structure assignment copies all six fields, which keeps the BeginEdit backup
			''' independent of later property sets.
			''' </summary>
			Friend diagID As Integer
			Friend diagCode As String
			Friend diagDesc As String
			''' <summary>
			''' Validated as required, unlike diagCode, which only has a length check.
			''' </summary>
			Friend diagCode10ID As Integer
			Friend note As String
			Friend inactive As Boolean
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingDiagCodeData As BillingDiagCodeData = New BillingDiagCodeData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingDiagCodeData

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
		Public Sub New(ByVal diagID As Integer, ByVal diagCode As String, ByVal diagDesc As String, ByVal diagCode10ID As Integer, ByVal note As String, ByVal inactive As Boolean)
			Me.objBillingDiagCodeData.diagID = diagID
			Me.objBillingDiagCodeData.diagCode = diagCode
			Me.objBillingDiagCodeData.diagDesc = diagDesc
			Me.objBillingDiagCodeData.diagCode10ID = diagCode10ID
			Me.objBillingDiagCodeData.note = note
			Me.objBillingDiagCodeData.inactive = inactive
		End Sub

		''' <summary>
		''' Diag ID
		''' </summary>
		Public Property DiagID() As Integer
			Get
				Return objBillingDiagCodeData.diagID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDiagCodeData.diagID = value
			End Set
		End Property

		''' <summary>
		''' Diag Code
		''' </summary>
		Public Property DiagCode() As String
			Get
				Return objBillingDiagCodeData.diagCode
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCodeData.diagCode = value
			End Set
		End Property

		''' <summary>
		''' Diag Desc
		''' </summary>
		Public Property DiagDesc() As String
			Get
				Return objBillingDiagCodeData.diagDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCodeData.diagDesc = value
			End Set
		End Property

		''' <summary>
		''' Diag Code10 ID
		''' </summary>
		Public Property DiagCode10ID() As Integer
			Get
				Return objBillingDiagCodeData.diagCode10ID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDiagCodeData.diagCode10ID = value
			End Set
		End Property

		''' <summary>
		''' Note
		''' </summary>
		Public Property Note() As String
			Get
				Return objBillingDiagCodeData.note
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCodeData.note = value
			End Set
		End Property

		''' <summary>
		''' Inactive
		''' </summary>
		Public Property Inactive() As Boolean
			Get
				Return objBillingDiagCodeData.inactive
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingDiagCodeData.inactive = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' A nested BeginEdit keeps the first backup, so a single CancelEdit undoes the whole
			' edit.
			If Not inTransaction Then
				Me.backupData = Me.objBillingDiagCodeData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Restores all six fields together; between BeginEdit and this call the properties
				' write to the live data directly.
				Me.objBillingDiagCodeData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Accepting clears the backup; the current values stay.
				Me.backupData = New BillingDiagCodeData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingDiagCodeData.diagID , "Diag ID")
		 objFieldValidator.ValidateRequired(me.objBillingDiagCodeData.diagCode10ID , "Diag Code10 ID")
		 objFieldValidator.ValidateRequired(me.objBillingDiagCodeData.inactive , "Inactive")
		 ' Diag Code is capped at 20 characters, Diag Desc and Note at 300; none of the three is
		 ' checked as required.
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCodeData.diagCode, 20 , "Diag Code")
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCodeData.diagDesc, 300 , "Diag Desc")
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCodeData.note, 300 , "Note")
	End Sub
	End Class
End Namespace
