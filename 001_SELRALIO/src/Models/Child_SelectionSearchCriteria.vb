Imports System.Text

Namespace Models

    ''' <summary>
    ''' Filter values for a child search. Every filter except MatchAll is optional, and Nothing
    ''' means that field takes no part in the search. The whole set can be saved as one delimited
    ''' string and rebuilt from it.
    ''' </summary>
    Public Class Child_SelectionSearchCriteria

#Region " Member Variables "

        ''' <summary>
        ''' Separates the 30 values in ValuesString. Values are written without escaping, so this is
        ''' the unit separator (ASCII 31), which typed text does not hold.
        ''' </summary>
        Private Const VALUE_DELIMITER As String = ChrW(31)
        ''' <summary>
        ''' True unless it is set otherwise or read back from a values string.
        ''' </summary>
        Private _matchAll As Boolean = True

        ''' <summary>
        ''' These are nullable counterparts of the Child_Selection fields. An unfilled filter can
        ''' then be told apart from 0, False or a real date.
        ''' </summary>
        Private _childID As Int64?
        Private _lastName As String
        Private _firstName As String
        Private _midName As String
        Private _nyeisID As String
        Private _eiid As String
        Private _dob As Date?
        Private _dateAgeOut As Date?
        Private _dateExtAgeOut As Date?
        Private _cPSEApproved As Boolean?
        Private _sex As String
        Private _regionName As String
        Private _contactLN As String
        Private _contactFN As String
        Private _contactRelation As String
        Private _add1 As String
        Private _add2 As String
        Private _city As String
        Private _state As String
        Private _zip As String
        Private _phone1 As String
        Private _phone1Ext As String
        Private _phone2 As String
        Private _phone2Ext As String
        Private _email As String
        Private _motherLN As String
        Private _motherFN As String
        Private _fatherLN As String
        Private _fatherFN As String

#End Region

#Region " Constructors "

        ''' <summary>
        ''' The parameterless constructor leaves every filter Nothing and MatchAll True.
        ''' ValuesString on a fresh instance therefore gives "True" followed by 29 delimiters and no
        ''' other text.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Rebuilds criteria from a string made by ValuesString. Indexes 0 to 29 follow exactly the
        ''' order ValuesString writes, so reordering one side without the other moves values into
        ''' the wrong fields with no error. A string with fewer than 30 parts fails on the array
        ''' index. A first part that is not True or False makes Boolean.Parse throw.
        ''' </summary>
        Public Sub New(ByVal valuesString As String)
            ' Every index below assumes the split keeps empty segments, because unset filters are
            ' written as nothing between two delimiters. Default criteria give 30 parts, of which
            ' 29 are empty. Splitting on the same constant that ValuesString writes keeps both
            ' sides in step if the delimiter changes.
            Dim arrValues() As String = IxlaZo.Common.StringHelper.Split(valuesString, Child_SelectionSearchCriteria.VALUE_DELIMITER.ToCharArray())

            ' Boolean.Parse accepts the "True" or "False" text that StringBuilder wrote for the
            ' flag, ignoring case.
            Me._matchAll = Boolean.Parse(arrValues(0))
            ' Index 1 is the text ValuesString wrote for ChildID, such as "42" or an empty
            ' segment. The helper's result goes into an Int64?, so the helper decides whether an
            ' empty segment reads back as an unset filter.
            Me._childID = IxlaZo.Common.StringHelper2.ToNullableOfInt64(arrValues(1))
            ' String filters take the segment text as is. An empty segment is not turned back into
            ' Nothing here, so callers see it as an empty value.
            Me._lastName = arrValues(2)
            ' Indexes 3 to 6 are first name, middle name, NyeisID and Eiid, in the order
            ' ValuesString appends them after last name.
            Me._firstName = arrValues(3)
            Me._midName = arrValues(4)
            Me._nyeisID = arrValues(5)
            ' Eiid is index 6, the last plain text field before the three date segments.
            Me._eiid = arrValues(6)
            ' Dates were written with the current culture's format. A string saved under one
            ' culture and read under another may not give the same date.
            Me._dob = IxlaZo.Common.StringHelper2.ToNullableOfDateTime(arrValues(7))
            ' Index 8 pairs with the DateAgeOut line in ValuesString, and index 9 on the next line
            ' pairs with DateExtAgeOut. Both are read back through the same helper as Dob.
            Me._dateAgeOut = IxlaZo.Common.StringHelper2.ToNullableOfDateTime(arrValues(8))
            Me._dateExtAgeOut = IxlaZo.Common.StringHelper2.ToNullableOfDateTime(arrValues(9))
            ' Index 10 holds the text of a Boolean?, so it is "True", "False" or an empty segment.
            ' The helper's result keeps the three-state meaning only if it maps the empty segment
            ' to Nothing.
            Me._cPSEApproved = IxlaZo.Common.StringHelper2.ToNullableOfBoolean(arrValues(10))
            ' Indexes 11 to 25 hold sex, region, the three contact fields, the two address lines,
            ' city, state, zip, both phones with their extensions, and email. ValuesString writes
            ' them in the same order.
            Me._sex = arrValues(11)
            Me._regionName = arrValues(12)
            Me._contactLN = arrValues(13)
            Me._contactFN = arrValues(14)
            Me._contactRelation = arrValues(15)
            ' Add1 and Add2 are indexes 16 and 17. Keeping them next to each other here and in
            ' ValuesString matters, because swapping either side alone swaps the two address lines
            ' silently.
            Me._add1 = arrValues(16)
            Me._add2 = arrValues(17)
            Me._city = arrValues(18)
            Me._state = arrValues(19)
            Me._zip = arrValues(20)
            ' Phone1 and its extension are indexes 21 and 22, and Phone2 and its extension are 23
            ' and 24. Each extension sits right after its number in both directions.
            Me._phone1 = arrValues(21)
            Me._phone1Ext = arrValues(22)
            Me._phone2 = arrValues(23)
            Me._phone2Ext = arrValues(24)
            Me._email = arrValues(25)
            ' Indexes 26 to 29 are mother last name, mother first name, father last name and
            ' father first name. Index 29 is the final segment, which has no delimiter after it.
            Me._motherLN = arrValues(26)
            Me._motherFN = arrValues(27)
            Me._fatherLN = arrValues(28)
            ' After this line every field has been assigned from the string. No value is kept from
            ' the field initialisers, including the True default of MatchAll.
            Me._fatherFN = arrValues(29)

        End Sub

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' MatchAll is the only filter that cannot be unset. ValuesString writes it first as "True"
        ''' or "False", and the string constructor parses it strictly.
        ''' </summary>
        Public Property MatchAll() As Boolean
            Get
                Return Me._matchAll
            End Get
            Set(ByVal value As Boolean)
                Me._matchAll = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing here means the ID takes no part in the search. A value of 0 is a real filter
        ''' value and is written as "0", unlike an unset ID, which leaves its segment empty.
        ''' </summary>
        Public Property ChildID() As Int64?
            Get
                Return Me._childID
            End Get
            Set(ByVal value As Int64?)
                Me._childID = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the value as given, with no trimming or case change. A string of
        ''' spaces therefore counts as a filter value, distinct from Nothing, and is written into
        ''' ValuesString as is.
        ''' </summary>
        Public Property LastName() As String
            Get
                Return Me._lastName
            End Get
            Set(ByVal value As String)
                Me._lastName = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return Me._firstName
            End Get
            Set(ByVal value As String)
                Me._firstName = value
            End Set
        End Property

        Public Property MidName() As String
            Get
                Return Me._midName
            End Get
            Set(ByVal value As String)
                Me._midName = value
            End Set
        End Property

        Public Property NyeisID() As String
            Get
                Return Me._nyeisID
            End Get
            Set(ByVal value As String)
                Me._nyeisID = value
            End Set
        End Property

        Public Property Eiid() As String
            Get
                Return Me._eiid
            End Get
            Set(ByVal value As String)
                Me._eiid = value
            End Set
        End Property

        ''' <summary>
        ''' The setter keeps any time of day along with the date. ValuesString writes both parts, so
        ''' the time portion is also kept in the saved form.
        ''' </summary>
        Public Property Dob() As Date?
            Get
                Return Me._dob
            End Get
            Set(ByVal value As Date?)
                Me._dob = value
            End Set
        End Property

        ''' <summary>
        ''' Like Dob, DateAgeOut is a nullable Date. Nothing leaves its segment, index 8, empty in
        ''' ValuesString.
        ''' </summary>
        Public Property DateAgeOut() As Date?
            Get
                Return Me._dateAgeOut
            End Get
            Set(ByVal value As Date?)
                Me._dateAgeOut = value
            End Set
        End Property

        ''' <summary>
        ''' DateExtAgeOut is stored at index 9. It is written and read exactly like DateAgeOut, so
        ''' the same culture rule applies to it.
        ''' </summary>
        Public Property DateExtAgeOut() As Date?
            Get
                Return Me._dateExtAgeOut
            End Get
            Set(ByVal value As Date?)
                Me._dateExtAgeOut = value
            End Set
        End Property

        ''' <summary>
        ''' This filter has three states: Nothing for no filter, True, or False. False is an active
        ''' filter value, not the same as leaving the filter unset.
        ''' </summary>
        Public Property CPSEApproved() As Boolean?
            Get
                Return Me._cPSEApproved
            End Get
            Set(ByVal value As Boolean?)
                Me._cPSEApproved = value
            End Set
        End Property

        ''' <summary>
        ''' Sex is a free String with no check on its content. Any text, including an empty string,
        ''' is stored and written out unchanged.
        ''' </summary>
        Public Property Sex() As String
            Get
                Return Me._sex
            End Get
            Set(ByVal value As String)
                Me._sex = value
            End Set
        End Property

        Public Property RegionName() As String
            Get
                Return Me._regionName
            End Get
            Set(ByVal value As String)
                Me._regionName = value
            End Set
        End Property

        Public Property ContactLN() As String
            Get
                Return Me._contactLN
            End Get
            Set(ByVal value As String)
                Me._contactLN = value
            End Set
        End Property

        Public Property ContactFN() As String
            Get
                Return Me._contactFN
            End Get
            Set(ByVal value As String)
                Me._contactFN = value
            End Set
        End Property

        Public Property ContactRelation() As String
            Get
                Return Me._contactRelation
            End Get
            Set(ByVal value As String)
                Me._contactRelation = value
            End Set
        End Property

        ''' <summary>
        ''' Add1 and Add2 are separate filters. Setting one leaves the other untouched, and each
        ''' keeps its own segment in ValuesString.
        ''' </summary>
        Public Property Add1() As String
            Get
                Return Me._add1
            End Get
            Set(ByVal value As String)
                Me._add1 = value
            End Set
        End Property

        Public Property Add2() As String
            Get
                Return Me._add2
            End Get
            Set(ByVal value As String)
                Me._add2 = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me._city
            End Get
            Set(ByVal value As String)
                Me._city = value
            End Set
        End Property

        Public Property State() As String
            Get
                Return Me._state
            End Get
            Set(ByVal value As String)
                Me._state = value
            End Set
        End Property

        Public Property Zip() As String
            Get
                Return Me._zip
            End Get
            Set(ByVal value As String)
                Me._zip = value
            End Set
        End Property

        ''' <summary>
        ''' Phone1 and Phone1Ext are independent properties. Nothing ties an extension to the
        ''' presence of its phone number.
        ''' </summary>
        Public Property Phone1() As String
            Get
                Return Me._phone1
            End Get
            Set(ByVal value As String)
                Me._phone1 = value
            End Set
        End Property

        Public Property Phone1Ext() As String
            Get
                Return Me._phone1Ext
            End Get
            Set(ByVal value As String)
                Me._phone1Ext = value
            End Set
        End Property

        Public Property Phone2() As String
            Get
                Return Me._phone2
            End Get
            Set(ByVal value As String)
                Me._phone2 = value
            End Set
        End Property

        Public Property Phone2Ext() As String
            Get
                Return Me._phone2Ext
            End Get
            Set(ByVal value As String)
                Me._phone2Ext = value
            End Set
        End Property

        ''' <summary>
        ''' Email is written at index 25, after the last phone extension and before the parent name
        ''' fields.
        ''' </summary>
        Public Property Email() As String
            Get
                Return Me._email
            End Get
            Set(ByVal value As String)
                Me._email = value
            End Set
        End Property

        Public Property MotherLN() As String
            Get
                Return Me._motherLN
            End Get
            Set(ByVal value As String)
                Me._motherLN = value
            End Set
        End Property

        Public Property MotherFN() As String
            Get
                Return Me._motherFN
            End Get
            Set(ByVal value As String)
                Me._motherFN = value
            End Set
        End Property

        Public Property FatherLN() As String
            Get
                Return Me._fatherLN
            End Get
            Set(ByVal value As String)
                Me._fatherLN = value
            End Set
        End Property

        ''' <summary>
        ''' FatherFN is the last value in the saved string, at index 29. Adding a new filter means
        ''' appending it in both ValuesString and the string constructor, and updating the segment
        ''' counts in the comments.
        ''' </summary>
        Public Property FatherFN() As String
            Get
                Return Me._fatherFN
            End Get
            Set(ByVal value As String)
                Me._fatherFN = value
            End Set
        End Property

        ''' <summary>
        ''' Builds the string the constructor reads: MatchAll, then the 29 filters, always with 29
        ''' delimiters. Each Nothing value becomes an empty segment. For example, default criteria
        ''' with only ChildID set to 42 give "True", the delimiter, "42" and 28 more delimiters.
        ''' </summary>
        Public ReadOnly Property ValuesString() As String
            Get
                ' A new builder is made on every read, so nothing is cached. The string always
                ' reflects the current property values at the moment ValuesString is read.
                Dim objStringBuilder As New StringBuilder()
                ' StringBuilder writes the Boolean as "True" or "False", which is the form
                ' Boolean.Parse reads back.
                objStringBuilder.Append(Me._matchAll)
                ' This first delimiter closes segment 0, the MatchAll text. The text for ChildID
                ' therefore starts segment 1, which the constructor reads at index 1.
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' The delimiter is appended even when the value is skipped, so every later field
                ' keeps its position.
                If Not Me._childID Is Nothing Then objStringBuilder.Append(Me._childID.ToString())
                ' From here on, each value is followed by one delimiter until FatherLN. The
                ' segment index of a field equals the number of delimiters written before it.
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' The Is Nothing check is what keeps ToString from being called on a Nothing
                ' string. For a String, ToString returns the text itself, so a set value is
                ' appended unchanged.
                If Not Me._lastName Is Nothing Then objStringBuilder.Append(Me._lastName.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._firstName Is Nothing Then objStringBuilder.Append(Me._firstName.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._midName Is Nothing Then objStringBuilder.Append(Me._midName.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._nyeisID Is Nothing Then objStringBuilder.Append(Me._nyeisID.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._eiid Is Nothing Then objStringBuilder.Append(Me._eiid.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' Both date and time are written, in the current culture's default format.
                If Not Me._dob Is Nothing Then objStringBuilder.Append(Me._dob.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' A nullable Date that holds a value is written through ToString, in the same
                ' format as Dob. An unset one adds nothing, so its segment stays empty.
                If Not Me._dateAgeOut Is Nothing Then objStringBuilder.Append(Me._dateAgeOut.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._dateExtAgeOut Is Nothing Then objStringBuilder.Append(Me._dateExtAgeOut.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' When a value is set, Boolean?.ToString gives "True" or "False", the same words
                ' used for MatchAll. When it is unset, segment 10 stays empty.
                If Not Me._cPSEApproved Is Nothing Then objStringBuilder.Append(Me._cPSEApproved.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._sex Is Nothing Then objStringBuilder.Append(Me._sex.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._regionName Is Nothing Then objStringBuilder.Append(Me._regionName.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._contactLN Is Nothing Then objStringBuilder.Append(Me._contactLN.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._contactFN Is Nothing Then objStringBuilder.Append(Me._contactFN.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._contactRelation Is Nothing Then objStringBuilder.Append(Me._contactRelation.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' The address, phone and email values are appended without escaping. Their text
                ' goes into the string exactly as stored in the fields.
                If Not Me._add1 Is Nothing Then objStringBuilder.Append(Me._add1.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._add2 Is Nothing Then objStringBuilder.Append(Me._add2.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._city Is Nothing Then objStringBuilder.Append(Me._city.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._state Is Nothing Then objStringBuilder.Append(Me._state.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._zip Is Nothing Then objStringBuilder.Append(Me._zip.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._phone1 Is Nothing Then objStringBuilder.Append(Me._phone1.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._phone1Ext Is Nothing Then objStringBuilder.Append(Me._phone1Ext.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._phone2 Is Nothing Then objStringBuilder.Append(Me._phone2.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._phone2Ext Is Nothing Then objStringBuilder.Append(Me._phone2Ext.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._email Is Nothing Then objStringBuilder.Append(Me._email.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._motherLN Is Nothing Then objStringBuilder.Append(Me._motherLN.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._motherFN Is Nothing Then objStringBuilder.Append(Me._motherFN.ToString())
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                If Not Me._fatherLN Is Nothing Then objStringBuilder.Append(Me._fatherLN.ToString())
                ' This is the 29th and last delimiter. Counting from the one after MatchAll, each
                ' of the 29 appends adds exactly one separator, whatever the field values are.
                objStringBuilder.Append(Child_SelectionSearchCriteria.VALUE_DELIMITER)
                ' No delimiter follows the last field, because 30 values need only 29 separators.
                If Not Me._fatherFN Is Nothing Then objStringBuilder.Append(Me._fatherFN.ToString())

                ' For example, with MatchAll left True and only LastName set to "Smith", the
                ' result is "True", a delimiter, an empty ChildID segment, a delimiter, "Smith",
                ' and then 27 more delimiters. Reading that back gives index 2 as "Smith" and
                ' empty text at every other string index.
                Return objStringBuilder.ToString()
            End Get
        End Property

#End Region

    End Class

End Namespace
