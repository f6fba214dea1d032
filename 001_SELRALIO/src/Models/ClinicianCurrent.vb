' Keeps the current details of one clinician (name, address, phone numbers, identifiers, up to two
' specialty and certification pairs, and status flags) as an editable record. Every value sits in
' one private structure behind pass-through properties. IEditableObject is implemented by copying
' that structure on BeginEdit and copying it back on CancelEdit, so an edit session can be
' abandoned as a whole. Validate sends the id and the two flags to a caller-supplied
' FieldValidator as required values and every text field with its maximum length. Reporting and
' the actual comparisons belong to that validator.
Option Strict On

Imports IxlaZo.Validation
Namespace Models
Public Class ClinicianCurrent
    Implements System.ComponentModel.IEditableObject

    ''' <summary>
    ''' As a Structure, this is copied in full on assignment, which is what lets BeginEdit take a
    ''' snapshot in one line. The Friend fields can also be set directly by other code in the
    ''' assembly, bypassing the properties.
    ''' </summary>
    Public Structure ClinicianCurrentData
        Friend clinicianID As Long
        Friend lastName As String
        Friend firstName As String
        Friend company As String
        ''' <summary>
        ''' add1 and add2 are two free-text address lines with no rule linking them. add2 may be
        ''' filled while add1 is empty.
        ''' </summary>
        Friend add1 As String
        Friend add2 As String
        Friend city As String
        Friend state As String
        Friend zip As String
        ''' <summary>
        ''' The phone, extension, fax and cellular values are kept as strings, so no digit format is
        ''' imposed here. Only a 20-character limit is applied later, in Validate.
        ''' </summary>
        Friend homePhone As String
        Friend officePhone As String
        Friend ext As String
        Friend fax As String
        Friend cellular1 As String
        Friend email As String
        ''' <summary>
        ''' stateID, npi, taxonomyCode, ein and ssn are opaque strings. Nothing in this class parses
        ''' or checks their format beyond length.
        ''' </summary>
        Friend stateID As String
        Friend npi As String
        Friend taxonomyCode As String
        Friend ein As String
        Friend ssn As String
        ''' <summary>
        ''' The two specialty/certification/expiry groups are parallel slots. The expiry dates are
        ''' nullable and are never compared with each other or with the current date here.
        ''' </summary>
        Friend specialty1 As String
        Friend cert1 As String
        Friend exp1 As Nullable(Of DateTime)
        Friend specialty2 As String
        Friend cert2 As String
        Friend exp2 As Nullable(Of DateTime)
        ''' <summary>
        ''' inactive and serviceCoordinator default to False in a structure built by the
        ''' parameterless constructor.
        ''' </summary>
        Friend inactive As Boolean
        Friend serviceCoordinator As Boolean
        Friend scid As String
    End Structure

    ''' <summary>
    ''' This is the live record behind every property.
    ''' </summary>
    Private objClinicianCurrentData As ClinicianCurrentData
    ''' <summary>
    ''' The copy taken by BeginEdit is only meaningful while inTransaction is True.
    ''' </summary>
    Private backupData As ClinicianCurrentData
    ''' <summary>
    ''' The flag guards the edit methods so that nested BeginEdit calls keep the first snapshot, and
    ''' so that stray EndEdit or CancelEdit calls do nothing.
    ''' </summary>
    Private inTransaction As Boolean = False

#Region " Constructor Logic "

    ''' <summary>
    ''' Every field takes its default: clinicianID 0, all strings Nothing, both expiry dates without
    ''' a value and both flags False.
    ''' </summary>
    Public Sub New()
        objClinicianCurrentData = New ClinicianCurrentData()
    End Sub

    ''' <summary>
    ''' Assigns the twenty-nine arguments one-for-one with no trimming or checks. Most of the
    ''' parameters are String, so arguments supplied in the wrong order would compile and land in
    ''' the wrong fields, for example fax and cellular1 swapped.
    ''' </summary>
    Public Sub New(ByVal clinicianID As Long, ByVal lastName As String, ByVal firstName As String, ByVal company As String, ByVal add1 As String, ByVal add2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal homePhone As String, ByVal officePhone As String, ByVal ext As String, ByVal fax As String, ByVal cellular1 As String, ByVal email As String, ByVal stateID As String, ByVal npi As String, ByVal taxonomyCode As String, ByVal ein As String, ByVal ssn As String, ByVal specialty1 As String, ByVal cert1 As String, ByVal exp1 As Nullable(Of DateTime), ByVal specialty2 As String, ByVal cert2 As String, ByVal exp2 As Nullable(Of DateTime), ByVal inactive As Boolean, ByVal serviceCoordinator As Boolean, ByVal scid As String)
        objClinicianCurrentData = New ClinicianCurrentData()

        Me.objClinicianCurrentData.clinicianID = clinicianID
        Me.objClinicianCurrentData.lastName = lastName
        Me.objClinicianCurrentData.firstName = firstName
        Me.objClinicianCurrentData.company = company
        Me.objClinicianCurrentData.add1 = add1
        Me.objClinicianCurrentData.add2 = add2
        Me.objClinicianCurrentData.city = city
        Me.objClinicianCurrentData.state = state
        Me.objClinicianCurrentData.zip = zip
        Me.objClinicianCurrentData.homePhone = homePhone
        Me.objClinicianCurrentData.officePhone = officePhone
        Me.objClinicianCurrentData.ext = ext
        Me.objClinicianCurrentData.fax = fax
        Me.objClinicianCurrentData.cellular1 = cellular1
        Me.objClinicianCurrentData.email = email
        Me.objClinicianCurrentData.stateID = stateID
        Me.objClinicianCurrentData.npi = npi
        Me.objClinicianCurrentData.taxonomyCode = taxonomyCode
        Me.objClinicianCurrentData.ein = ein
        Me.objClinicianCurrentData.ssn = ssn
        Me.objClinicianCurrentData.specialty1 = specialty1
        Me.objClinicianCurrentData.cert1 = cert1
        Me.objClinicianCurrentData.exp1 = exp1
        Me.objClinicianCurrentData.specialty2 = specialty2
        Me.objClinicianCurrentData.cert2 = cert2
        Me.objClinicianCurrentData.exp2 = exp2
        Me.objClinicianCurrentData.inactive = inactive
        Me.objClinicianCurrentData.serviceCoordinator = serviceCoordinator
        Me.objClinicianCurrentData.scid = scid
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Each property only reads or writes its field in the live structure. Setting a property never
    ''' validates it, so an over-long value stays in place until Validate is called.
    ''' </summary>
    Public Property ClinicianID() As Long
        Get
            Return Me.objClinicianCurrentData.clinicianID
        End Get
        Set(ByVal Value As Long)
            Me.objClinicianCurrentData.clinicianID = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return Me.objClinicianCurrentData.lastName
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.lastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return Me.objClinicianCurrentData.firstName
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.firstName = Value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return Me.objClinicianCurrentData.company
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.company = Value
        End Set
    End Property

    Public Property Add1() As String
        Get
            Return Me.objClinicianCurrentData.add1
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.add1 = Value
        End Set
    End Property

    Public Property Add2() As String
        Get
            Return Me.objClinicianCurrentData.add2
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.add2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return Me.objClinicianCurrentData.city
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.city = Value
        End Set
    End Property

    ''' <summary>
    ''' State and StateID are separate fields. State is an address part limited to 20 characters,
    ''' while StateID is an identifier limited to 50.
    ''' </summary>
    Public Property State() As String
        Get
            Return Me.objClinicianCurrentData.state
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.state = Value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return Me.objClinicianCurrentData.zip
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.zip = Value
        End Set
    End Property

    Public Property HomePhone() As String
        Get
            Return Me.objClinicianCurrentData.homePhone
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.homePhone = Value
        End Set
    End Property

    Public Property OfficePhone() As String
        Get
            Return Me.objClinicianCurrentData.officePhone
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.officePhone = Value
        End Set
    End Property

    Public Property Ext() As String
        Get
            Return Me.objClinicianCurrentData.ext
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.ext = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return Me.objClinicianCurrentData.fax
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.fax = Value
        End Set
    End Property

    Public Property Cellular1() As String
        Get
            Return Me.objClinicianCurrentData.cellular1
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.cellular1 = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Me.objClinicianCurrentData.email
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.email = Value
        End Set
    End Property

    Public Property StateID() As String
        Get
            Return Me.objClinicianCurrentData.stateID
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.stateID = Value
        End Set
    End Property

    Public Property Npi() As String
        Get
            Return Me.objClinicianCurrentData.npi
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.npi = Value
        End Set
    End Property

    Public Property TaxonomyCode() As String
        Get
            Return Me.objClinicianCurrentData.taxonomyCode
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.taxonomyCode = Value
        End Set
    End Property

    Public Property Ein() As String
        Get
            Return Me.objClinicianCurrentData.ein
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.ein = Value
        End Set
    End Property

    Public Property Ssn() As String
        Get
            Return Me.objClinicianCurrentData.ssn
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.ssn = Value
        End Set
    End Property

    Public Property Specialty1() As String
        Get
            Return Me.objClinicianCurrentData.specialty1
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.specialty1 = Value
        End Set
    End Property

    Public Property Cert1() As String
        Get
            Return Me.objClinicianCurrentData.cert1
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.cert1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Exp1 and Exp2 return Nothing-valued nullables when no expiry is stored, so callers must
    ''' check HasValue before reading Value.
    ''' </summary>
    Public Property Exp1() As Nullable(Of DateTime)
        Get
            Return Me.objClinicianCurrentData.exp1
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objClinicianCurrentData.exp1 = Value
        End Set
    End Property

    Public Property Specialty2() As String
        Get
            Return Me.objClinicianCurrentData.specialty2
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.specialty2 = Value
        End Set
    End Property

    Public Property Cert2() As String
        Get
            Return Me.objClinicianCurrentData.cert2
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.cert2 = Value
        End Set
    End Property

    Public Property Exp2() As Nullable(Of DateTime)
        Get
            Return Me.objClinicianCurrentData.exp2
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            Me.objClinicianCurrentData.exp2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Inactive and ServiceCoordinator are plain flags. Setting them has no effect on any other
    ''' field in this class.
    ''' </summary>
    Public Property Inactive() As Boolean
        Get
            Return Me.objClinicianCurrentData.inactive
        End Get
        Set(ByVal Value As Boolean)
            Me.objClinicianCurrentData.inactive = Value
        End Set
    End Property

    Public Property ServiceCoordinator() As Boolean
        Get
            Return Me.objClinicianCurrentData.serviceCoordinator
        End Get
        Set(ByVal Value As Boolean)
            Me.objClinicianCurrentData.serviceCoordinator = Value
        End Set
    End Property

    Public Property Scid() As String
        Get
            Return Me.objClinicianCurrentData.scid
        End Get
        Set(ByVal Value As String)
            Me.objClinicianCurrentData.scid = Value
        End Set
    End Property

#End Region

#Region " IEditableObject "

    ''' <summary>
    ''' Example: after BeginEdit, setting Email and City and then calling CancelEdit puts both back.
    ''' A second BeginEdit in between does not move the restore point.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If Not inTransaction Then
            ' The copy is made by value, so later property sets change only
            ' objClinicianCurrentData and leave the snapshot intact.
            Me.backupData = objClinicianCurrentData
            inTransaction = True
        End If
    End Sub

    ''' <summary>
    ''' If no edit is in progress, nothing is restored, and changes made outside BeginEdit stay in
    ''' place.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If inTransaction Then
            Me.objClinicianCurrentData = backupData
            inTransaction = False
        End If
    End Sub

    ''' <summary>
    ''' Commits by keeping the live values and replacing the snapshot with an empty structure, which
    ''' releases the old strings it held.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If inTransaction Then
            Me.backupData = New ClinicianCurrentData()
            inTransaction = False
        End If
    End Sub

#End Region

#Region " Validation Logic "

    ''' <summary>
    ''' Each check runs regardless of earlier failures. Whether the validator stops early or
    ''' collects every message is up to FieldValidator.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As FieldValidator)
        ' clinicianID and both flags are value types, so they are always present. Any "required"
        ' rule for them, such as rejecting 0, lives in FieldValidator.
        objFieldValidator.ValidateRequired(objClinicianCurrentData.clinicianID, "Clinician ID")
        objFieldValidator.ValidateRequired(objClinicianCurrentData.inactive, "Inactive")
        objFieldValidator.ValidateRequired(objClinicianCurrentData.serviceCoordinator, "Service Coordinator")
        ' All text fields are length-checked, but none is required, so a clinician with no last or
        ' first name passes these checks when both are Nothing or empty, provided FieldValidator
        ' accepts that.
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.lastName, 50, "Last Name")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.firstName, 50, "First Name")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.company, 150, "Company")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.add1, 150, "Add1")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.add2, 150, "Add2")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.city, 50, "City")
        ' The limits differ by field. State, zip, the phone numbers, npi, taxonomyCode, ein, ssn
        ' and scid are capped at 20. Names, city, stateID, specialties and certifications are
        ' capped at 50. Company, both address lines and email are capped at 150.
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.state, 20, "State")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.zip, 20, "Zip")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.homePhone, 20, "Home Phone")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.officePhone, 20, "Office Phone")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.ext, 20, "Ext")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.fax, 20, "Fax")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.cellular1, 20, "Cellular1")
        ' The email text is checked only for length. No address format check is made here.
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.email, 150, "Email")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.stateID, 50, "State ID")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.npi, 20, "Npi")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.taxonomyCode, 20, "Taxonomy Code")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.ein, 20, "Ein")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.ssn, 20, "Ssn")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.specialty1, 50, "Specialty1")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.cert1, 50, "Cert1")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.specialty2, 50, "Specialty2")
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.cert2, 50, "Cert2")
        ' The expiry dates are not passed to the validator, so any value, or none, is accepted for
        ' them.
        objFieldValidator.ValidateValueLength(objClinicianCurrentData.scid, 20, "Scid")
    End Sub

#End Region

End Class
End Namespace
