' Carries one set of search values, mostly strings with a few nullable numbers and flags, and
' turns them into and out of a single delimited string. ValuesString writes MatchAll and then the
' other 24 fields in a fixed order with the separator character between them. The string
' constructor splits such a string and assigns the parts back by position. The two must keep the
' same order and count: adding, removing or moving a field in one without the other shifts every
' later value into the wrong property. The properties only read and write the private fields.
Imports IxlaZo.Common.StringHelper
Imports IxlaZo.Common.StringHelper2

Namespace Models
Public Class SvcCoordSearchCriteria

    ''' <summary>
    ''' Nothing escapes this character, so it is the unit separator (ASCII 31), which typed text
    ''' does not hold: an email such as "a_b" stays one field.
    ''' </summary>
    Private Const VALUE_DELIMITER As String = ChrW(31)

#Region " Declarations "

    ''' <summary>
    ''' The only field with a non-Nothing default, so position 0 of ValuesString is True unless
    ''' MatchAll is set to False.
    ''' </summary>
    Private _matchAll As Boolean = True
    ''' <summary>
    ''' Nullable fields write an empty part when they hold no value. Their text is read back through
    ''' the ToNullableOf helpers rather than assigned directly.
    ''' </summary>
    Private _svcCoordID As Nullable(Of Long)
    Private _scid As String
    Private _lastName As String
    Private _firstName As String
    Private _company As String
    Private _add1 As String
    Private _add2 As String
    Private _city As String
    Private _state As String
    Private _zip As String
    Private _phone1 As String
    Private _phone1Ext As String
    Private _phone2 As String
    Private _phone2Ext As String
    Private _fax As String
    Private _cellular1 As String
    Private _cellular2 As String
    Private _email As String
    Private _io As Nullable(Of Integer)
    Private _inactive As Nullable(Of Boolean)
    Private _userName As String
    Private _password As String
    Private _note1 As String
    Private _note2 As String

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Leaves every criterion unset except MatchAll.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Expects the layout produced by ValuesString: 25 parts, with position 0 holding Boolean text
    ''' and the rest in field order. A string with fewer than 25 parts makes an index past the end
    ''' of the array throw. Parts after index 24 are ignored.
    ''' </summary>
    Public Sub New(ByVal valuesString As String)

        Dim arrValues As String()

        ' The fixed indexes below assume each empty value is kept as its own part, since
        ' ValuesString writes a delimiter for each one.
        arrValues = Split(valuesString, VALUE_DELIMITER.ToCharArray)

        ' Boolean.Parse accepts "True" or "False" in any letter case, matching what
        ' StringBuilder.Append writes for a Boolean. Any other text, including an empty part,
        ' throws a FormatException.
        Me._matchAll = Boolean.Parse(arrValues(0))
        ' Indexes 1, 19 and 20 are the only ones converted. Every other part is stored as its raw
        ' text.
        Me._svcCoordID = ToNullableOfInt64(arrValues(1))
        Me._scid = arrValues(2)
        Me._lastName = arrValues(3)
        Me._firstName = arrValues(4)
        Me._company = arrValues(5)
        Me._add1 = arrValues(6)
        Me._add2 = arrValues(7)
        Me._city = arrValues(8)
        Me._state = arrValues(9)
        Me._zip = arrValues(10)
        Me._phone1 = arrValues(11)
        Me._phone1Ext = arrValues(12)
        Me._phone2 = arrValues(13)
        Me._phone2Ext = arrValues(14)
        Me._fax = arrValues(15)
        Me._cellular1 = arrValues(16)
        Me._cellular2 = arrValues(17)
        Me._email = arrValues(18)
        Me._io = ToNullableOfInt32(arrValues(19))
        Me._inactive = ToNullableOfBoolean(arrValues(20))
        Me._userName = arrValues(21)
        Me._password = arrValues(22)
        Me._note1 = arrValues(23)
        Me._note2 = arrValues(24)

    End Sub

#End Region

#Region " Properties "

    Public Property MatchAll() As Boolean
        Get
            Return _matchAll
        End Get
        Set(ByVal Value As Boolean)
            _matchAll = Value
        End Set
    End Property

    Public Property SvcCoordID() As Nullable(Of Long)
        Get
            Return _svcCoordID
        End Get
        Set(ByVal Value As Nullable(Of Long))
            _svcCoordID = Value
        End Set
    End Property

    Public Property Scid() As String
        Get
            Return _scid
        End Get
        Set(ByVal Value As String)
            _scid = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return _lastName
        End Get
        Set(ByVal Value As String)
            _lastName = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return _firstName
        End Get
        Set(ByVal Value As String)
            _firstName = Value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return _company
        End Get
        Set(ByVal Value As String)
            _company = Value
        End Set
    End Property

    Public Property Add1() As String
        Get
            Return _add1
        End Get
        Set(ByVal Value As String)
            _add1 = Value
        End Set
    End Property

    Public Property Add2() As String
        Get
            Return _add2
        End Get
        Set(ByVal Value As String)
            _add2 = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return _city
        End Get
        Set(ByVal Value As String)
            _city = Value
        End Set
    End Property

    Public Property State() As String
        Get
            Return _state
        End Get
        Set(ByVal Value As String)
            _state = Value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return _zip
        End Get
        Set(ByVal Value As String)
            _zip = Value
        End Set
    End Property

    Public Property Phone1() As String
        Get
            Return _phone1
        End Get
        Set(ByVal Value As String)
            _phone1 = Value
        End Set
    End Property

    Public Property Phone1Ext() As String
        Get
            Return _phone1Ext
        End Get
        Set(ByVal Value As String)
            _phone1Ext = Value
        End Set
    End Property

    Public Property Phone2() As String
        Get
            Return _phone2
        End Get
        Set(ByVal Value As String)
            _phone2 = Value
        End Set
    End Property

    Public Property Phone2Ext() As String
        Get
            Return _phone2Ext
        End Get
        Set(ByVal Value As String)
            _phone2Ext = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return _fax
        End Get
        Set(ByVal Value As String)
            _fax = Value
        End Set
    End Property

    Public Property Cellular1() As String
        Get
            Return _cellular1
        End Get
        Set(ByVal Value As String)
            _cellular1 = Value
        End Set
    End Property

    Public Property Cellular2() As String
        Get
            Return _cellular2
        End Get
        Set(ByVal Value As String)
            _cellular2 = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal Value As String)
            _email = Value
        End Set
    End Property

    Public Property Io() As Nullable(Of Integer)
        Get
            Return _io
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            _io = Value
        End Set
    End Property

    Public Property Inactive() As Nullable(Of Boolean)
        Get
            Return _inactive
        End Get
        Set(ByVal Value As Nullable(Of Boolean))
            _inactive = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal Value As String)
            _userName = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal Value As String)
            _password = Value
        End Set
    End Property

    Public Property Note1() As String
        Get
            Return _note1
        End Get
        Set(ByVal Value As String)
            _note1 = Value
        End Set
    End Property

    Public Property Note2() As String
        Get
            Return _note2
        End Get
        Set(ByVal Value As String)
            _note2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the delimited form read back by the string constructor. Each value except the last,
    ''' Note2, is followed by a delimiter, so a full string has 25 parts. For example, MatchAll
    ''' False, SvcCoordID 42 and LastName "abc" with nothing else set gives "False", a delimiter,
    ''' "42", two delimiters, "abc" and 21 more delimiters. Splitting that string puts "abc" back at
    ''' index 3.
    ''' </summary>
    Public ReadOnly Property ValuesString() As String
        Get

            Dim stringBuilder As New Text.StringBuilder()

            ' Appending a Boolean writes "True" or "False", the form Boolean.Parse reads at index
            ' 0.
            stringBuilder.Append(Me._matchAll)
            stringBuilder.Append(VALUE_DELIMITER)
            ' An empty value writes nothing, but the delimiter after it is still added, so the
            ' positions hold. A new instance with nothing set gives "True" followed by 24
            ' delimiters.
            If Me._svcCoordID.HasValue Then stringBuilder.Append(Me._svcCoordID.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            ' Strings are tested only for Nothing. An empty string appends nothing, the same as
            ' Nothing, so the written string does not tell them apart.
            If Me._scid IsNot Nothing Then stringBuilder.Append(Me._scid.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._lastName IsNot Nothing Then stringBuilder.Append(Me._lastName.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._firstName IsNot Nothing Then stringBuilder.Append(Me._firstName.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._company IsNot Nothing Then stringBuilder.Append(Me._company.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._add1 IsNot Nothing Then stringBuilder.Append(Me._add1.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._add2 IsNot Nothing Then stringBuilder.Append(Me._add2.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._city IsNot Nothing Then stringBuilder.Append(Me._city.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._state IsNot Nothing Then stringBuilder.Append(Me._state.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._zip IsNot Nothing Then stringBuilder.Append(Me._zip.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._phone1 IsNot Nothing Then stringBuilder.Append(Me._phone1.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._phone1Ext IsNot Nothing Then stringBuilder.Append(Me._phone1Ext.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._phone2 IsNot Nothing Then stringBuilder.Append(Me._phone2.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._phone2Ext IsNot Nothing Then stringBuilder.Append(Me._phone2Ext.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._fax IsNot Nothing Then stringBuilder.Append(Me._fax.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._cellular1 IsNot Nothing Then stringBuilder.Append(Me._cellular1.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._cellular2 IsNot Nothing Then stringBuilder.Append(Me._cellular2.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._email IsNot Nothing Then stringBuilder.Append(Me._email.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            ' For a Nullable that has a value, ToString gives the underlying number's text; for
            ' example, 7 becomes "7", which ToNullableOfInt32 reads at index 19.
            If Me._io.HasValue Then stringBuilder.Append(Me._io.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            ' Writes "True" or "False" for the flag, which ToNullableOfBoolean reads back at index
            ' 20. With no value the position stays empty.
            If Me._inactive.HasValue Then stringBuilder.Append(Me._inactive.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._userName IsNot Nothing Then stringBuilder.Append(Me._userName.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._password IsNot Nothing Then stringBuilder.Append(Me._password.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            If Me._note1 IsNot Nothing Then stringBuilder.Append(Me._note1.ToString())
            stringBuilder.Append(VALUE_DELIMITER)
            ' No delimiter follows the last value, so there are 24 separators, one fewer than the
            ' values.
            If Me._note2 IsNot Nothing Then stringBuilder.Append(Me._note2.ToString())

            Return stringBuilder.ToString

        End Get
    End Property

#End Region

End Class
End Namespace
