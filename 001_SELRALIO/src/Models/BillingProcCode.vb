Imports System.ComponentModel
Imports IxlaZo.Validation
Namespace Models
	''' <summary>
	''' Procedure code record: code, description, note and six Boolean flags (SLP, PT, OT, SI, SW,
	''' FT); edits can be rolled back through IEditableObject.
	''' </summary>
	Public Class BillingProcCode
		Implements IEditableObject
		''' <summary>
		''' Structure to store the editable data.
		''' </summary>
		Public Structure BillingProcCodeData
			''' <summary>
			''' A Structure, so all ten fields are copied by value on assignment; BeginEdit and
			''' CancelEdit depend on that.
			''' </summary>
			Friend procID As Integer
			Friend procCode As String
			Friend procDesc As String
			''' <summary>
			''' The six flags are independent Booleans; any combination can be set, and Validate
			''' checks none of them.
			''' </summary>
			Friend slp As Boolean
			Friend pt As Boolean
			Friend ot As Boolean
			Friend si As Boolean
			Friend sw As Boolean
			Friend ft As Boolean
			Friend note As String
		End Structure
		''' <summary>
		''' Private member to store the data.
		''' </summary>
		Private objBillingProcCodeData As BillingProcCodeData = New BillingProcCodeData()

		''' <summary>
		''' Private member to store backup data, used during transactions.
		''' </summary>
		Private backupData As BillingProcCodeData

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
		Public Sub New(ByVal procID As Integer, ByVal procCode As String, ByVal procDesc As String, ByVal slp As Boolean, ByVal pt As Boolean, ByVal ot As Boolean, ByVal si As Boolean, ByVal sw As Boolean, ByVal ft As Boolean, ByVal note As String)
			' The six Boolean parameters are positional, so swapping two of them at a call site
			' still compiles.
			Me.objBillingProcCodeData.procID = procID
			Me.objBillingProcCodeData.procCode = procCode
			Me.objBillingProcCodeData.procDesc = procDesc
			Me.objBillingProcCodeData.slp = slp
			Me.objBillingProcCodeData.pt = pt
			Me.objBillingProcCodeData.ot = ot
			Me.objBillingProcCodeData.si = si
			Me.objBillingProcCodeData.sw = sw
			Me.objBillingProcCodeData.ft = ft
			Me.objBillingProcCodeData.note = note
		End Sub

		''' <summary>
		''' CPT ID
		''' </summary>
		Public Property ProcID() As Integer
			Get
				Return objBillingProcCodeData.procID
			End Get
			Set(ByVal value As Integer)
				Me.objBillingProcCodeData.procID = value
			End Set
		End Property

		''' <summary>
		''' CPT Code
		''' </summary>
		Public Property ProcCode() As String
			Get
				Return objBillingProcCodeData.procCode
			End Get
			Set(ByVal value As String)
				Me.objBillingProcCodeData.procCode = value
			End Set
		End Property

		''' <summary>
		''' CPT Desc
		''' </summary>
		Public Property ProcDesc() As String
			Get
				Return objBillingProcCodeData.procDesc
			End Get
			Set(ByVal value As String)
				Me.objBillingProcCodeData.procDesc = value
			End Set
		End Property

		''' <summary>
		''' SLP
		''' </summary>
		Public Property Slp() As Boolean
			Get
				Return objBillingProcCodeData.slp
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.slp = value
			End Set
		End Property

		''' <summary>
		''' PT
		''' </summary>
		Public Property Pt() As Boolean
			Get
				Return objBillingProcCodeData.pt
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.pt = value
			End Set
		End Property

		''' <summary>
		''' OT
		''' </summary>
		Public Property Ot() As Boolean
			Get
				Return objBillingProcCodeData.ot
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.ot = value
			End Set
		End Property

		''' <summary>
		''' SI
		''' </summary>
		Public Property Si() As Boolean
			Get
				Return objBillingProcCodeData.si
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.si = value
			End Set
		End Property

		''' <summary>
		''' SW
		''' </summary>
		Public Property Sw() As Boolean
			Get
				Return objBillingProcCodeData.sw
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.sw = value
			End Set
		End Property

		''' <summary>
		''' FT
		''' </summary>
		Public Property Ft() As Boolean
			Get
				Return objBillingProcCodeData.ft
			End Get
			Set(ByVal value As Boolean)
				Me.objBillingProcCodeData.ft = value
			End Set
		End Property

		''' <summary>
		''' Note
		''' </summary>
		Public Property Note() As String
			Get
				Return objBillingProcCodeData.note
			End Get
			Set(ByVal value As String)
				Me.objBillingProcCodeData.note = value
			End Set
		End Property

		''' <summary>
		''' Begin the edit transaction.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			' Ignored if an edit is already open, keeping the original snapshot.
			If Not inTransaction Then
				Me.backupData = Me.objBillingProcCodeData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' rollback the edited data in the transaction.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Discards every change made since BeginEdit, flags included.
				Me.objBillingProcCodeData = Me.backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' End the transaction by accepting the changes.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Resets the snapshot to defaults; later CancelEdit calls do nothing until
				' BeginEdit runs again.
				Me.backupData = New BillingProcCodeData()
				inTransaction = False
			End If
		End Sub


		''' <summary>
		''' Validates the data
		''' </summary>
	Public Sub Validate(objFieldValidator as FieldValidator)
		 objFieldValidator.ValidateRequired(me.objBillingProcCodeData.procID , "CPT ID")
		 ' CPT Code must be present and at most 20 characters.
		 objFieldValidator.ValidateRequired(me.objBillingProcCodeData.procCode , "CPT Code")
		 objFieldValidator.ValidateValueLength(me.objBillingProcCodeData.procCode, 20 , "CPT Code")
		 ' CPT Desc is capped at 300 characters but Note only at 250.
		 objFieldValidator.ValidateValueLength(me.objBillingProcCodeData.procDesc, 300 , "CPT Desc")
		 objFieldValidator.ValidateValueLength(me.objBillingProcCodeData.note, 250 , "Note")
	End Sub
	End Class
End Namespace
