' Carries optional filters for bill-history searches plus a MatchAll flag, and converts them to
' and from a single string. The properties are plain get and set over private fields; a filter
' that is not set stays Nothing. ValuesString writes the fields in a fixed order, and the string
' constructor reads them back by index. The two must therefore list the same fields in the same
' order, or values shift or drop. The parameterless constructor leaves MatchAll True and every
' filter unset.
Imports IxlaZo.Common
Imports System.Text

Namespace Models

    ''' <summary>
    ''' Bill-history search filter. ValuesString flattens it into one delimited string,
    ''' and the string constructor rebuilds it from that string.
    ''' </summary>
    Public Class ActivityNote2BillHistorySearchCriteria

        ''' <summary>
        ''' Separates the 23 positions of the values string. Text values are written without
        ''' escaping this character, so it is the unit separator (ASCII 31), which typed text does
        ''' not hold.
        ''' </summary>
        Private Const VALUE_DELIMITER As String = ChrW(31)

        ''' <summary>
        ''' Defaults to True. Unlike the filters, it is written to ValuesString every time and
        ''' always parsed back.
        ''' </summary>
        Private _matchAll As Boolean = True
        ''' <summary>
        ''' Each filter field is Nullable or a string, so Nothing marks a filter that is not set;
        ''' ValuesString writes an empty slot for it.
        ''' </summary>
        Private _billNum As Nullable(Of Long)
        Private _childID As Nullable(Of Long)
        Private _lastName As String
        Private _firstName As String
        Private _ifspid As Nullable(Of Long)
        Private _serviceID As Nullable(Of Long)
        Private _svcName As String
        Private _clinicianID As Nullable(Of Long)
        Private _scid As String
        Private _sCName As String
        ''' <summary>
        ''' The three date filters keep their time of day; nothing here trims them to a whole day.
        ''' </summary>
        Private _dateSvc As Nullable(Of Date)
        Private _totalMinutes As Nullable(Of Integer)
        Private _totalUnits As Nullable(Of Integer)
        Private _billStatus As Nullable(Of Integer)
        Private _dateBilled As Nullable(Of Date)
        Private _billingID As Nullable(Of Long)
        Private _sessionID As String
        Private _dateCreated As Nullable(Of Date)
        Private _billDesc As String
        Private _errorID As Nullable(Of Integer)
        Private _errorDesc As String
        Private _comment As String

        ''' <summary>
        ''' Leaves every filter unset and MatchAll True.
        ''' </summary>
        Sub New()

        End Sub

        ''' <summary>
        ''' Index i of the split result holds the field ValuesString wrote i-th. For example, after
        ''' LastName "abc" is written, index 3 holds "abc" and is copied straight into _lastName.
        ''' </summary>
        Sub New(ByVal valuesString As String)

            ' If the split yields fewer than 23 entries, the first missing index raises
            ' IndexOutOfRangeException and the constructor produces no instance.
            Dim values As String() = StringHelper.Split(valuesString, VALUE_DELIMITER.ToCharArray())

            ' Boolean.Parse accepts "True" or "False" in any letter case, which is what
            ' StringBuilder.Append writes for a Boolean. Any other text, including an empty slot,
            ' throws FormatException.
            _matchAll = Boolean.Parse(values(0))
            ' Number and date slots go through StringHelper2 converters that match the field type:
            ' Int64 for the IDs, Int32 for minutes, units, bill status and error ID, and DateTime
            ' for the three dates.
            _billNum = StringHelper2.ToNullableOfInt64(values(1))
            _childID = StringHelper2.ToNullableOfInt64(values(2))
            ' Text slots are assigned exactly as the split returns them. A string that was Nothing
            ' when written comes back as whatever the split gives for an empty slot.
            _lastName = values(3)
            _firstName = values(4)
            _ifspid = StringHelper2.ToNullableOfInt64(values(5))
            _serviceID = StringHelper2.ToNullableOfInt64(values(6))
            _svcName = values(7)
            _clinicianID = StringHelper2.ToNullableOfInt64(values(8))
            _scid = values(9)
            _sCName = values(10)
            _dateSvc = StringHelper2.ToNullableOfDateTime(values(11))
            _totalMinutes = StringHelper2.ToNullableOfInt32(values(12))
            _totalUnits = StringHelper2.ToNullableOfInt32(values(13))
            _billStatus = StringHelper2.ToNullableOfInt32(values(14))
            _dateBilled = StringHelper2.ToNullableOfDateTime(values(15))
            _billingID = StringHelper2.ToNullableOfInt64(values(16))
            _sessionID = values(17)
            _dateCreated = StringHelper2.ToNullableOfDateTime(values(18))
            _billDesc = values(19)
            _errorID = StringHelper2.ToNullableOfInt32(values(20))
            _errorDesc = values(21)
            _comment = values(22)

        End Sub

        ''' <summary>
        ''' MatchAll is the only member that is neither nullable nor text.
        ''' </summary>
        Public Property MatchAll() As Boolean
            Get
                Return _matchAll
            End Get
            Set(ByVal value As Boolean)
                _matchAll = value
            End Set
        End Property

        ''' <summary>
        ''' Setting a filter to Nothing clears it. The properties do no checks, so any value,
        ''' negative IDs included, is written out as it stands.
        ''' </summary>
        Public Property BillNum() As Nullable(Of Long)
            Get
                Return _billNum
            End Get
            Set(ByVal value As Nullable(Of Long))
                _billNum = value
            End Set
        End Property

        Public Property ChildID() As Nullable(Of Long)
            Get
                Return _childID
            End Get
            Set(ByVal value As Nullable(Of Long))
                _childID = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return _lastName
            End Get
            Set(ByVal value As String)
                _lastName = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return _firstName
            End Get
            Set(ByVal value As String)
                _firstName = value
            End Set
        End Property

        Public Property Ifspid() As Nullable(Of Long)
            Get
                Return _ifspid
            End Get
            Set(ByVal value As Nullable(Of Long))
                _ifspid = value
            End Set
        End Property

        Public Property ServiceID() As Nullable(Of Long)
            Get
                Return _serviceID
            End Get
            Set(ByVal value As Nullable(Of Long))
                _serviceID = value
            End Set
        End Property

        Public Property SvcName() As String
            Get
                Return _svcName
            End Get
            Set(ByVal value As String)
                _svcName = value
            End Set
        End Property

        Public Property ClinicianID() As Nullable(Of Long)
            Get
                Return _clinicianID
            End Get
            Set(ByVal value As Nullable(Of Long))
                _clinicianID = value
            End Set
        End Property

        Public Property Scid() As String
            Get
                Return _scid
            End Get
            Set(ByVal value As String)
                _scid = value
            End Set
        End Property

        Public Property SCName() As String
            Get
                Return _sCName
            End Get
            Set(ByVal value As String)
                _sCName = value
            End Set
        End Property

        Public Property DateSvc() As Nullable(Of Date)
            Get
                Return _dateSvc
            End Get
            Set(ByVal value As Nullable(Of Date))
                _dateSvc = value
            End Set
        End Property

        Public Property TotalMinutes() As Nullable(Of Integer)
            Get
                Return _totalMinutes
            End Get
            Set(ByVal value As Nullable(Of Integer))
                _totalMinutes = value
            End Set
        End Property

        Public Property TotalUnits() As Nullable(Of Integer)
            Get
                Return _totalUnits
            End Get
            Set(ByVal value As Nullable(Of Integer))
                _totalUnits = value
            End Set
        End Property

        Public Property BillStatus() As Nullable(Of Integer)
            Get
                Return _billStatus
            End Get
            Set(ByVal value As Nullable(Of Integer))
                _billStatus = value
            End Set
        End Property

        Public Property DateBilled() As Nullable(Of Date)
            Get
                Return _dateBilled
            End Get
            Set(ByVal value As Nullable(Of Date))
                _dateBilled = value
            End Set
        End Property

        Public Property BillingID() As Nullable(Of Long)
            Get
                Return _billingID
            End Get
            Set(ByVal value As Nullable(Of Long))
                _billingID = value
            End Set
        End Property

        Public Property SessionID() As String
            Get
                Return _sessionID
            End Get
            Set(ByVal value As String)
                _sessionID = value
            End Set
        End Property

        Public Property DateCreated() As Nullable(Of Date)
            Get
                Return _dateCreated
            End Get
            Set(ByVal value As Nullable(Of Date))
                _dateCreated = value
            End Set
        End Property

        Public Property BillDesc() As String
            Get
                Return _billDesc
            End Get
            Set(ByVal value As String)
                _billDesc = value
            End Set
        End Property

        Public Property ErrorID() As Nullable(Of Integer)
            Get
                Return _errorID
            End Get
            Set(ByVal value As Nullable(Of Integer))
                _errorID = value
            End Set
        End Property

        Public Property ErrorDesc() As String
            Get
                Return _errorDesc
            End Get
            Set(ByVal value As String)
                _errorDesc = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return _comment
            End Get
            Set(ByVal value As String)
                _comment = value
            End Set
        End Property

        ''' <summary>
        ''' Writes MatchAll, then 22 slots, each preceded by the delimiter. With only the default MatchAll
        ''' the result is "True" followed by 22 delimiters. Adding BillNum 5 puts "5" after the
        ''' first one.
        ''' </summary>
        Public ReadOnly Property ValuesString() As String
            Get
                ' Each slot below appends the delimiter outside the If, and that keeps the
                ' positions fixed: an unset BillNum still leaves an empty slot, so ChildID stays
                ' at index 2 for the constructor.
                Dim valuesBuilder As StringBuilder = New StringBuilder()
                valuesBuilder.Append(_matchAll)

                valuesBuilder.Append(VALUE_DELIMITER)
                ' Calling ToString on a Nullable that has a value gives the number's text without
                ' group separators; 12345 becomes "12345".
                If _billNum.HasValue Then valuesBuilder.Append(_billNum.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _childID.HasValue Then valuesBuilder.Append(_childID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                ' For strings, the IsNot Nothing test avoids calling ToString on Nothing. An empty
                ' string writes the same empty slot as Nothing, so the two cannot be told apart
                ' after the string is read back.
                If _lastName IsNot Nothing Then valuesBuilder.Append(_lastName.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _firstName IsNot Nothing Then valuesBuilder.Append(_firstName.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _ifspid.HasValue Then valuesBuilder.Append(_ifspid.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _serviceID.HasValue Then valuesBuilder.Append(_serviceID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _svcName IsNot Nothing Then valuesBuilder.Append(_svcName.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _clinicianID.HasValue Then valuesBuilder.Append(_clinicianID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _scid IsNot Nothing Then valuesBuilder.Append(_scid.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _sCName IsNot Nothing Then valuesBuilder.Append(_sCName.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                ' Date slots use the default ToString of the current culture, with date and time
                ' together. The DateTime converter in the constructor has to accept that same
                ' format.
                If _dateSvc.HasValue Then valuesBuilder.Append(_dateSvc.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _totalMinutes.HasValue Then valuesBuilder.Append(_totalMinutes.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _totalUnits.HasValue Then valuesBuilder.Append(_totalUnits.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _billStatus.HasValue Then valuesBuilder.Append(_billStatus.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _dateBilled.HasValue Then valuesBuilder.Append(_dateBilled.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _billingID.HasValue Then valuesBuilder.Append(_billingID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _sessionID IsNot Nothing Then valuesBuilder.Append(_sessionID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _dateCreated.HasValue Then valuesBuilder.Append(_dateCreated.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _billDesc IsNot Nothing Then valuesBuilder.Append(_billDesc.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _errorID.HasValue Then valuesBuilder.Append(_errorID.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _errorDesc IsNot Nothing Then valuesBuilder.Append(_errorDesc.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                ' No delimiter follows the last slot, so the string ends with the comment text or,
                ' when Comment is Nothing, with the final delimiter.
                If _comment IsNot Nothing Then valuesBuilder.Append(_comment.ToString())

                Return valuesBuilder.ToString()

            End Get
        End Property

    End Class

End Namespace
