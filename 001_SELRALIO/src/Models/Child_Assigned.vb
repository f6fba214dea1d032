' Holds one assigned child's record in a single private structure: identity, dates, approval flag,
' address, phones, email and parent and contact names. Every public property reads or writes a
' field of that structure. That layout lets BeginEdit snapshot the whole record with one
' assignment and CancelEdit restore it with one more. EndEdit discards the snapshot, and
' inTransaction keeps these calls paired. Validate passes the ID and approval flag to required
' checks and each string field to a length check. Any new field must go into the structure, or a
' cancelled edit will not roll it back.
Imports System.ComponentModel

Namespace Models
	Public Class Child_Assigned
		Implements IEditableObject

		'It's a common problem in C# that the compiler ignores the fact that a class implements IEditableObject
		' when dumping data into a DataGridView.  This structure forces the issue.

		Private backupData As Child_AssignedData
		''' <summary>
		''' True only between BeginEdit and the EndEdit or CancelEdit that closes the edit.
		''' </summary>
		Private inTransaction As Boolean = False

		''' <summary>
		''' All 29 values live here rather than in separate class fields, so one structure copy
		''' captures the full state.
		''' </summary>
		Private objChild_AssignedData As Child_AssignedData = New Child_AssignedData

		Public Sub New()
		End Sub

		''' <summary>
		''' The 29 arguments are assigned by position to the matching structure fields. The three
		''' dates may be Nothing, and a caller must keep this order when adding or removing a field.
		''' </summary>
		Public Sub New(ByVal childID As Int64, ByVal lastName As String, ByVal firstName As String, ByVal midName As String, ByVal nyeisID As String, ByVal eiid As String, ByVal dob As DateTime?, ByVal dateAgeOut As DateTime?, ByVal dateExtAgeOut As DateTime?, ByVal cPSEApproved As Boolean, ByVal sex As String, ByVal regionName As String, ByVal contactLN As String, ByVal contactFN As String, ByVal contactRelation As String, ByVal add1 As String, ByVal add2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal phone1 As String, ByVal phone1Ext As String, ByVal phone2 As String, ByVal phone2Ext As String, ByVal email As String, ByVal motherLN As String, ByVal motherFN As String, ByVal fatherLN As String, ByVal fatherFN As String)
			objChild_AssignedData.childID = childID
			objChild_AssignedData.lastName = lastName
			objChild_AssignedData.firstName = firstName
			objChild_AssignedData.midName = midName
			objChild_AssignedData.nyeisID = nyeisID
			objChild_AssignedData.eiid = eiid
			' The dob, age-out and extended age-out dates are nullable, so an unknown date stays
			' Nothing rather than becoming a default DateTime.
			objChild_AssignedData.dob = dob
			objChild_AssignedData.dateAgeOut = dateAgeOut
			objChild_AssignedData.dateExtAgeOut = dateExtAgeOut
			' cPSEApproved is a plain Boolean. The parameterless constructor leaves it False.
			objChild_AssignedData.cPSEApproved = cPSEApproved
			objChild_AssignedData.sex = sex
			objChild_AssignedData.regionName = regionName
			objChild_AssignedData.contactLN = contactLN
			objChild_AssignedData.contactFN = contactFN
			objChild_AssignedData.contactRelation = contactRelation
			objChild_AssignedData.add1 = add1
			objChild_AssignedData.add2 = add2
			objChild_AssignedData.city = city
			objChild_AssignedData.state = state
			objChild_AssignedData.zip = zip
			objChild_AssignedData.phone1 = phone1
			objChild_AssignedData.phone1Ext = phone1Ext
			objChild_AssignedData.phone2 = phone2
			objChild_AssignedData.phone2Ext = phone2Ext
			objChild_AssignedData.email = email
			objChild_AssignedData.motherLN = motherLN
			objChild_AssignedData.motherFN = motherFN
			objChild_AssignedData.fatherLN = fatherLN
			objChild_AssignedData.fatherFN = fatherFN
		End Sub

		''' <summary>
		''' The ID is Int64, unlike the Integer IDs of the lookup classes. Code that converts it
		''' must not narrow it to Integer.
		''' </summary>
		Public Property ChildID() As Int64
			Get
				Return objChild_AssignedData.childID
			End Get
			Set(ByVal Value As Int64)
				objChild_AssignedData.childID = Value
			End Set
		End Property

		Public Property LastName() As String
			Get
				Return objChild_AssignedData.lastName
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.lastName = Value
			End Set
		End Property

		Public Property FirstName() As String
			Get
				Return objChild_AssignedData.firstName
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.firstName = Value
			End Set
		End Property

		Public Property MidName() As String
			Get
				Return objChild_AssignedData.midName
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.midName = Value
			End Set
		End Property

		Public Property NyeisID() As String
			Get
				Return objChild_AssignedData.nyeisID
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.nyeisID = Value
			End Set
		End Property

		Public Property Eiid() As String
			Get
				Return objChild_AssignedData.eiid
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.eiid = Value
			End Set
		End Property

		''' <summary>
		''' A setter assigned during an edit changes only the live structure. The snapshot taken by
		''' BeginEdit keeps the earlier date until EndEdit discards it.
		''' </summary>
		Public Property Dob() As DateTime?
			Get
				Return objChild_AssignedData.dob
			End Get
			Set(ByVal Value As DateTime?)
				objChild_AssignedData.dob = Value
			End Set
		End Property

		Public Property DateAgeOut() As DateTime?
			Get
				Return objChild_AssignedData.dateAgeOut
			End Get
			Set(ByVal Value As DateTime?)
				objChild_AssignedData.dateAgeOut = Value
			End Set
		End Property

		Public Property DateExtAgeOut() As DateTime?
			Get
				Return objChild_AssignedData.dateExtAgeOut
			End Get
			Set(ByVal Value As DateTime?)
				objChild_AssignedData.dateExtAgeOut = Value
			End Set
		End Property

		''' <summary>
		''' No setter raises a change notification. Any display bound to this object only sees new
		''' values when it reads the property again.
		''' </summary>
		Public Property CPSEApproved() As Boolean
			Get
				Return objChild_AssignedData.cPSEApproved
			End Get
			Set(ByVal Value As Boolean)
				objChild_AssignedData.cPSEApproved = Value
			End Set
		End Property

		Public Property Sex() As String
			Get
				Return objChild_AssignedData.sex
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.sex = Value
			End Set
		End Property

		Public Property RegionName() As String
			Get
				Return objChild_AssignedData.regionName
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.regionName = Value
			End Set
		End Property

		Public Property ContactLN() As String
			Get
				Return objChild_AssignedData.contactLN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.contactLN = Value
			End Set
		End Property

		Public Property ContactFN() As String
			Get
				Return objChild_AssignedData.contactFN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.contactFN = Value
			End Set
		End Property

		Public Property ContactRelation() As String
			Get
				Return objChild_AssignedData.contactRelation
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.contactRelation = Value
			End Set
		End Property

		Public Property Add1() As String
			Get
				Return objChild_AssignedData.add1
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.add1 = Value
			End Set
		End Property

		Public Property Add2() As String
			Get
				Return objChild_AssignedData.add2
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.add2 = Value
			End Set
		End Property

		Public Property City() As String
			Get
				Return objChild_AssignedData.city
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.city = Value
			End Set
		End Property

		Public Property State() As String
			Get
				Return objChild_AssignedData.state
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.state = Value
			End Set
		End Property

		Public Property Zip() As String
			Get
				Return objChild_AssignedData.zip
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.zip = Value
			End Set
		End Property

		Public Property Phone1() As String
			Get
				Return objChild_AssignedData.phone1
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.phone1 = Value
			End Set
		End Property

		Public Property Phone1Ext() As String
			Get
				Return objChild_AssignedData.phone1Ext
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.phone1Ext = Value
			End Set
		End Property

		Public Property Phone2() As String
			Get
				Return objChild_AssignedData.phone2
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.phone2 = Value
			End Set
		End Property

		Public Property Phone2Ext() As String
			Get
				Return objChild_AssignedData.phone2Ext
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.phone2Ext = Value
			End Set
		End Property

		Public Property Email() As String
			Get
				Return objChild_AssignedData.email
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.email = Value
			End Set
		End Property

		Public Property MotherLN() As String
			Get
				Return objChild_AssignedData.motherLN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.motherLN = Value
			End Set
		End Property

		Public Property MotherFN() As String
			Get
				Return objChild_AssignedData.motherFN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.motherFN = Value
			End Set
		End Property

		Public Property FatherLN() As String
			Get
				Return objChild_AssignedData.fatherLN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.fatherLN = Value
			End Set
		End Property

		Public Property FatherFN() As String
			Get
				Return objChild_AssignedData.fatherFN
			End Get
			Set(ByVal Value As String)
				objChild_AssignedData.fatherFN = Value
			End Set
		End Property

		''' <summary>
		''' Starts an edit by copying the whole record. Calling it again before the edit ends has no
		''' effect.
		''' </summary>
		Public Sub BeginEdit() Implements IEditableObject.BeginEdit
			If Not inTransaction Then
				' A structure assignment copies all 29 fields. The strings in the copy are not
				' affected by later setter calls, because a setter replaces the string held by the
				' live field and does not change the string object itself.
				backupData = objChild_AssignedData
				inTransaction = True
			End If
		End Sub

		''' <summary>
		''' Undoes every property change made since BeginEdit in one step. It does nothing if no
		''' edit is open.
		''' </summary>
		Public Sub CancelEdit() Implements IEditableObject.CancelEdit
			If inTransaction Then
				' Example: LastName is "Lee" and Zip is "10001" at BeginEdit; both are then
				' changed, and CancelEdit restores "Lee" and "10001" together.
				objChild_AssignedData = backupData
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' Keeps the current values and ends the edit, so a later CancelEdit has nothing to
		''' restore.
		''' </summary>
		Public Sub EndEdit() Implements IEditableObject.EndEdit
			If inTransaction Then
				' Setting the structure to Nothing resets the backup to defaults: a zero ID, no
				' dates, False and no strings.
				backupData = Nothing
				inTransaction = False
			End If
		End Sub

		''' <summary>
		''' Runs the checks in a fixed order, passing each value with its length limit and label.
		''' The three date fields are not passed to the validator.
		''' </summary>
		Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

			' The two non-string fields go to ValidateRequired. The other 24 calls in this method
			' check only length and not presence.
			objFieldValidator.ValidateRequired(objChild_AssignedData.childID, "Child ID")
			objFieldValidator.ValidateRequired(objChild_AssignedData.cPSEApproved, "C PSEApproved")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.lastName, 50, "Last Name")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.firstName, 50, "First Name")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.midName, 50, "Mid Name")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.nyeisID, 20, "Nyeis ID")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.eiid, 20, "Eiid")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.sex, 20, "Sex")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.regionName, 50, "Region Name")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.contactLN, 50, "Contact LN")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.contactFN, 50, "Contact FN")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.contactRelation, 120, "Contact Relation")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.add1, 120, "Add1")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.add2, 120, "Add2")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.city, 120, "City")
			' State allows at most 2 characters and Zip at most 10, the tightest limits in this
			' method.
			objFieldValidator.ValidateValueLength(objChild_AssignedData.state, 2, "State")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.zip, 10, "Zip")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.phone1, 20, "Phone1")
			' The phone extensions allow 50 characters while the phone numbers allow 20. Any
			' change to these limits should be matched by the storage for these fields.
			objFieldValidator.ValidateValueLength(objChild_AssignedData.phone1Ext, 50, "Phone1 Ext")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.phone2, 20, "Phone2")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.phone2Ext, 50, "Phone2 Ext")
			' Email and the address lines share the widest limit here, 120 characters.
			objFieldValidator.ValidateValueLength(objChild_AssignedData.email, 120, "Email")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.motherLN, 50, "Mother LN")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.motherFN, 50, "Mother FN")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.fatherLN, 50, "Father LN")
			objFieldValidator.ValidateValueLength(objChild_AssignedData.fatherFN, 50, "Father FN")
		End Sub

		''' <summary>
		''' Friend fields keep this data visible inside the assembly but out of public binding. The
		''' class exposes them only through its properties.
		''' </summary>
		Public Structure Child_AssignedData
			Friend childID As Int64
			Friend lastName As String
			Friend firstName As String
			Friend midName As String
			Friend nyeisID As String
			Friend eiid As String
			''' <summary>
			''' Nullable dates copy with the rest of the structure in BeginEdit, so a Nothing date
			''' restores as Nothing on CancelEdit.
			''' </summary>
			Friend dob As DateTime?
			Friend dateAgeOut As DateTime?
			Friend dateExtAgeOut As DateTime?
			Friend cPSEApproved As Boolean
			Friend sex As String
			Friend regionName As String
			Friend contactLN As String
			Friend contactFN As String
			Friend contactRelation As String
			Friend add1 As String
			Friend add2 As String
			Friend city As String
			Friend state As String
			Friend zip As String
			Friend phone1 As String
			Friend phone1Ext As String
			Friend phone2 As String
			Friend phone2Ext As String
			Friend email As String
			Friend motherLN As String
			Friend motherFN As String
			Friend fatherLN As String
			Friend fatherFN As String
		End Structure

	End Class
End Namespace
