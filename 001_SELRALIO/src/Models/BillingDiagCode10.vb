Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Full diagnosis code record with description, note and inactive flag; edits can be rolled
	''' back through IEditableObject.
	''' </summary>
	Public Class BillingDiagCode10
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingDiagCode10Data
			''' <summary>
			''' A Structure, so assigning it copies all five fields; the string fields are
			''' immutable, so the copy taken in BeginEdit cannot be changed through the live data.
			''' </summary>
			Friend diagID As Integer
			Friend diagCode As String
			Friend diagDesc As String
			Friend note As String
			Friend inactive As Boolean
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingDiagCode10Data As BillingDiagCode10Data = New BillingDiagCode10Data()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingDiagCode10Data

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
		Public Sub New(ByVal diagID As Integer, ByVal diagCode As String, ByVal diagDesc As String, ByVal note As String, ByVal inactive As Boolean)
			Me.objBillingDiagCode10Data.diagID = diagID
			Me.objBillingDiagCode10Data.diagCode = diagCode
			Me.objBillingDiagCode10Data.diagDesc = diagDesc
			Me.objBillingDiagCode10Data.note = note
			Me.objBillingDiagCode10Data.inactive = inactive
		End Sub

		''' <summary>
		''' Diag ID
		''' </summary>
		Public Property DiagID() As Integer
			Get
				Return objBillingDiagCode10Data.diagID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingDiagCode10Data.diagID = value
			End Set
		End Property

		''' <summary>
		''' Diag Code
		''' </summary>
		Public Property DiagCode() As String
			Get
				Return objBillingDiagCode10Data.diagCode
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCode10Data.diagCode = value
			End Set
		End Property

		''' <summary>
		''' Diag Desc
		''' </summary>
		Public Property DiagDesc() As String
			Get
				Return objBillingDiagCode10Data.diagDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCode10Data.diagDesc = value
			End Set
		End Property

		''' <summary>
		''' Note
		''' </summary>
		Public Property Note() As String
			Get
				Return objBillingDiagCode10Data.note
			End Get
			Set(ByVal value As String)
				Me.objBillingDiagCode10Data.note = value
			End Set
		End Property

		''' <summary>
		''' Inactive
		''' </summary>
		Public Property Inactive() As Boolean
			Get
				Return objBillingDiagCode10Data.inactive
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingDiagCode10Data.inactive = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Nested BeginEdit calls are ignored; CancelEdit returns to the state at the first
			' call.
			If Not inTransaction Then
				Me.backupData = Me.objBillingDiagCode10Data
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Restores all five fields at once, including Inactive.
				Me.objBillingDiagCode10Data = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Resets the backup to default values; a later CancelEdit without a new BeginEdit
				' does nothing because inTransaction is now False.
				Me.backupData = New BillingDiagCode10Data()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingDiagCode10Data.diagID , "Diag ID")
		 ' Diag Code must be present and is also capped at 20 characters below.
		 objFieldValidator.ValidateRequired(me.objBillingDiagCode10Data.diagCode , "Diag Code")
		 objFieldValidator.ValidateRequired(me.objBillingDiagCode10Data.inactive , "Inactive")
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCode10Data.diagCode, 20 , "Diag Code")
		 ' Diag Desc and Note are only length-checked, at 300 characters each.
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCode10Data.diagDesc, 300 , "Diag Desc")
		 objFieldValidator.ValidateValueLength(me.objBillingDiagCode10Data.note, 300 , "Note")
	End Sub
	End Class
End Namespace
