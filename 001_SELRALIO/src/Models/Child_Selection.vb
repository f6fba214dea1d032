' Carries one child record for selection: a 64-bit ID, name parts, two identifiers, three optional
' dates, an approval flag, region, contact, address, phone, email and parent names, all in one
' private structure. The properties read and write that structure directly, and the 29-argument
' constructor fills it in one pass. IEditableObject support copies the whole structure on
' BeginEdit, restores it on CancelEdit and drops the copy on EndEdit, with inTransaction gating
' each step. Validate feeds the live values to a caller-supplied FieldValidator, requiring two
' fields and bounding the length of most strings.
Namespace Models

    Public Class Child_Selection
        Implements ComponentModel.IEditableObject

#Region " Member Variables "

        Private objChild_SelectionData As Child_SelectionData
        Private backupData As Child_SelectionData
        ''' <summary>
        ''' True from the first BeginEdit until CancelEdit or EndEdit. It makes a repeated BeginEdit
        ''' keep the earliest snapshot and makes CancelEdit or EndEdit with no open edit do nothing.
        ''' </summary>
        Private inTransaction As Boolean = False

        ''' <summary>
        ''' Because this is a structure, one assignment copies all 29 fields at once, which is how
        ''' BeginEdit and CancelEdit snapshot and restore the whole record. Strings are shared by
        ''' reference in the copy, which is harmless because .NET strings cannot be changed in
        ''' place.
        ''' </summary>
        Public Structure Child_SelectionData
            ''' <summary>
            ''' 64-bit, unlike the 32-bit IDs of the lookup rows, so it can hold values above
            ''' Int32.MaxValue (2,147,483,647).
            ''' </summary>
            Friend childID As Int64
            Friend lastName As String
            Friend firstName As String
            Friend midName As String
            Friend nyeisID As String
            Friend eiid As String
            ''' <summary>
            ''' Nullable, so a record can hold no date at all. Reading .Value while it is Nothing
            ''' throws InvalidOperationException, so callers check HasValue first.
            ''' </summary>
            Friend dob As Date?
            Friend dateAgeOut As Date?
            Friend dateExtAgeOut As Date?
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

#End Region

#Region " Constructors "

        Public Sub New()
            ' Leaves every string and date Nothing, the flag False and the ID 0 until properties
            ' or the other constructor fill them.
            objChild_SelectionData = New Child_SelectionData()
        End Sub

        ''' <summary>
        ''' Arguments map to fields purely by position, and 24 of them are String, so a caller must
        ''' follow this exact order. Each value lands in whichever field its position names.
        ''' </summary>
        Public Sub New(ByVal childID As Int64, ByVal lastName As String, ByVal firstName As String, ByVal midName As String, ByVal nyeisID As String, ByVal eiid As String, ByVal dob As Date?, ByVal dateAgeOut As Date?, ByVal dateExtAgeOut As Date?, ByVal cPSEApproved As Boolean, ByVal sex As String, ByVal regionName As String, ByVal contactLN As String, ByVal contactFN As String, ByVal contactRelation As String, ByVal add1 As String, ByVal add2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal phone1 As String, ByVal phone1Ext As String, ByVal phone2 As String, ByVal phone2Ext As String, ByVal email As String, ByVal motherLN As String, ByVal motherFN As String, ByVal fatherLN As String, ByVal fatherFN As String)

            Me.New()

            ' Each line copies one argument into the matching structure field. Nothing is checked
            ' or trimmed here, so out-of-range values are found only if Validate is called later.
            Me.objChild_SelectionData.childID = childID
            Me.objChild_SelectionData.lastName = lastName
            Me.objChild_SelectionData.firstName = firstName
            Me.objChild_SelectionData.midName = midName
            Me.objChild_SelectionData.nyeisID = nyeisID
            Me.objChild_SelectionData.eiid = eiid
            Me.objChild_SelectionData.dob = dob
            Me.objChild_SelectionData.dateAgeOut = dateAgeOut
            Me.objChild_SelectionData.dateExtAgeOut = dateExtAgeOut
            Me.objChild_SelectionData.cPSEApproved = cPSEApproved
            Me.objChild_SelectionData.sex = sex
            Me.objChild_SelectionData.regionName = regionName
            Me.objChild_SelectionData.contactLN = contactLN
            Me.objChild_SelectionData.contactFN = contactFN
            Me.objChild_SelectionData.contactRelation = contactRelation
            Me.objChild_SelectionData.add1 = add1
            Me.objChild_SelectionData.add2 = add2
            Me.objChild_SelectionData.city = city
            Me.objChild_SelectionData.state = state
            Me.objChild_SelectionData.zip = zip
            Me.objChild_SelectionData.phone1 = phone1
            Me.objChild_SelectionData.phone1Ext = phone1Ext
            Me.objChild_SelectionData.phone2 = phone2
            Me.objChild_SelectionData.phone2Ext = phone2Ext
            Me.objChild_SelectionData.email = email
            Me.objChild_SelectionData.motherLN = motherLN
            Me.objChild_SelectionData.motherFN = motherFN
            Me.objChild_SelectionData.fatherLN = fatherLN
            Me.objChild_SelectionData.fatherFN = fatherFN

        End Sub

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Like every setter below, this writes straight into the live structure whether or not an
        ''' edit is open; only changes made after BeginEdit can be rolled back by CancelEdit.
        ''' </summary>
        Public Property ChildID() As Int64
            Get
                Return Me.objChild_SelectionData.childID
            End Get
            Set(ByVal Value As Int64)
                Me.objChild_SelectionData.childID = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return Me.objChild_SelectionData.lastName
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.lastName = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return Me.objChild_SelectionData.firstName
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.firstName = value
            End Set
        End Property

        Public Property MidName() As String
            Get
                Return Me.objChild_SelectionData.midName
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.midName = value
            End Set
        End Property

        Public Property NyeisID() As String
            Get
                Return Me.objChild_SelectionData.nyeisID
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.nyeisID = value
            End Set
        End Property

        Public Property Eiid() As String
            Get
                Return Me.objChild_SelectionData.eiid
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.eiid = value
            End Set
        End Property

        ''' <summary>
        ''' Returning Nothing means no date is stored, and setting Nothing clears it.
        ''' </summary>
        Public Property Dob() As Date?
            Get
                Return Me.objChild_SelectionData.dob
            End Get
            Set(ByVal Value As Date?)
                Me.objChild_SelectionData.dob = value
            End Set
        End Property

        Public Property DateAgeOut() As Date?
            Get
                Return Me.objChild_SelectionData.dateAgeOut
            End Get
            Set(ByVal Value As Date?)
                Me.objChild_SelectionData.dateAgeOut = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of DateAgeOut; nothing in this class requires one date to come after the
        ''' other.
        ''' </summary>
        Public Property DateExtAgeOut() As Date?
            Get
                Return Me.objChild_SelectionData.dateExtAgeOut
            End Get
            Set(ByVal Value As Date?)
                Me.objChild_SelectionData.dateExtAgeOut = value
            End Set
        End Property

        ''' <summary>
        ''' A plain Boolean, so unlike the dates it has no empty state; a new record reports False.
        ''' </summary>
        Public Property CPSEApproved() As Boolean
            Get
                Return Me.objChild_SelectionData.cPSEApproved
            End Get
            Set(ByVal Value As Boolean)
                Me.objChild_SelectionData.cPSEApproved = value
            End Set
        End Property

        Public Property Sex() As String
            Get
                Return Me.objChild_SelectionData.sex
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.sex = value
            End Set
        End Property

        Public Property RegionName() As String
            Get
                Return Me.objChild_SelectionData.regionName
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.regionName = value
            End Set
        End Property

        Public Property ContactLN() As String
            Get
                Return Me.objChild_SelectionData.contactLN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.contactLN = value
            End Set
        End Property

        Public Property ContactFN() As String
            Get
                Return Me.objChild_SelectionData.contactFN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.contactFN = value
            End Set
        End Property

        Public Property ContactRelation() As String
            Get
                Return Me.objChild_SelectionData.contactRelation
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.contactRelation = value
            End Set
        End Property

        Public Property Add1() As String
            Get
                Return Me.objChild_SelectionData.add1
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.add1 = value
            End Set
        End Property

        Public Property Add2() As String
            Get
                Return Me.objChild_SelectionData.add2
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.add2 = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.objChild_SelectionData.city
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.city = value
            End Set
        End Property

        ''' <summary>
        ''' Stored exactly as given; only Validate limits it, to at most 2 characters.
        ''' </summary>
        Public Property State() As String
            Get
                Return Me.objChild_SelectionData.state
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.state = value
            End Set
        End Property

        Public Property Zip() As String
            Get
                Return Me.objChild_SelectionData.zip
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.zip = value
            End Set
        End Property

        Public Property Phone1() As String
            Get
                Return Me.objChild_SelectionData.phone1
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.phone1 = value
            End Set
        End Property

        Public Property Phone1Ext() As String
            Get
                Return Me.objChild_SelectionData.phone1Ext
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.phone1Ext = value
            End Set
        End Property

        Public Property Phone2() As String
            Get
                Return Me.objChild_SelectionData.phone2
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.phone2 = value
            End Set
        End Property

        Public Property Phone2Ext() As String
            Get
                Return Me.objChild_SelectionData.phone2Ext
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.phone2Ext = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.objChild_SelectionData.email
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.email = value
            End Set
        End Property

        Public Property MotherLN() As String
            Get
                Return Me.objChild_SelectionData.motherLN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.motherLN = value
            End Set
        End Property

        Public Property MotherFN() As String
            Get
                Return Me.objChild_SelectionData.motherFN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.motherFN = value
            End Set
        End Property

        Public Property FatherLN() As String
            Get
                Return Me.objChild_SelectionData.fatherLN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.fatherLN = value
            End Set
        End Property

        Public Property FatherFN() As String
            Get
                Return Me.objChild_SelectionData.fatherFN
            End Get
            Set(ByVal Value As String)
                Me.objChild_SelectionData.fatherFN = value
            End Set
        End Property

#End Region

#Region " Transactional Code Implementation "

        Public Sub BeginEdit() Implements ComponentModel.IEditableObject.BeginEdit
            ' The guard keeps the earliest snapshot across repeated BeginEdit calls, so a cancel
            ' always returns to the state before the first one.
            If (Not Me.inTransaction) Then
                ' Copies the whole record. Example: with City "X" and Zip "1", call BeginEdit, set
                ' City to "Y" and Zip to "2", then CancelEdit, and City and Zip both return to "X"
                ' and "1".
                Me.backupData = Me.objChild_SelectionData
                Me.inTransaction = True
            End If
        End Sub

        Public Sub CancelEdit() Implements ComponentModel.IEditableObject.CancelEdit
            ' Without an open edit, backupData may hold defaults, so the guard keeps a stray
            ' CancelEdit from wiping the record.
            If (Me.inTransaction) Then
                Me.objChild_SelectionData = Me.backupData
                Me.inTransaction = False
            End If
        End Sub

        Public Sub EndEdit() Implements ComponentModel.IEditableObject.EndEdit
            If (Me.inTransaction) Then
                ' Resets the backup to a structure of defaults, so no old snapshot is kept, and
                ' the next BeginEdit takes a fresh one.
                Me.backupData = Nothing
                Me.inTransaction = False
            End If
        End Sub

#End Region

#Region " Validation Code Implementation "

        Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)
            ' Only childID and cPSEApproved are passed to ValidateRequired. Both are value types
            ' that always hold some value, so what counts as missing for them is up to the
            ' validator. The three dates are not checked at all.
            objFieldValidator.ValidateRequired(Me.objChild_SelectionData.childID, "Child ID")
            objFieldValidator.ValidateRequired(Me.objChild_SelectionData.cPSEApproved, "C PSEApproved")
            ' Each remaining string gets only a maximum length, so Nothing or empty strings reach
            ' these checks and their handling is left to the validator. Names are limited to 50,
            ' identifiers, sex and phones to 20, and address lines, city, relation and email to
            ' 120.
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.lastName, 50, "Last Name")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.firstName, 50, "First Name")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.midName, 50, "Mid Name")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.nyeisID, 20, "Nyeis ID")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.eiid, 20, "Eiid")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.sex, 20, "Sex")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.regionName, 50, "Region Name")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.contactLN, 50, "Contact LN")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.contactFN, 50, "Contact FN")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.contactRelation, 120, "Contact Relation")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.add1, 120, "Add1")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.add2, 120, "Add2")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.city, 120, "City")
            ' State is limited to 2 characters and zip to 10, the tightest limits in the record.
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.state, 2, "State")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.zip, 10, "Zip")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.phone1, 20, "Phone1")
            ' Extensions allow 50 characters, more than the 20 allowed for the numbers they go
            ' with.
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.phone1Ext, 50, "Phone1 Ext")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.phone2, 20, "Phone2")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.phone2Ext, 50, "Phone2 Ext")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.email, 120, "Email")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.motherLN, 50, "Mother LN")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.motherFN, 50, "Mother FN")
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.fatherLN, 50, "Father LN")
            ' The 26 checks run in sequence, so if the validator throws on a failure, the fields
            ' after it are not checked.
            objFieldValidator.ValidateValueLength(Me.objChild_SelectionData.fatherFN, 50, "Father FN")
        End Sub

#End Region

    End Class

End Namespace
