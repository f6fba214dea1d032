' Search filter for bill statuses that converts to and from an underscore-delimited string.
' ValuesString writes MatchAll, the status number and the description, in that order. The string
' constructor reads the first two by position and treats everything after the second delimiter as
' the description.
Imports IxlaZo.Common
Imports System.Text

Namespace Models

    Public Class ActivityNote2BillStatusSearchCriteria

        Private Const VALUE_DELIMITER As String = "_"

        Private _matchAll As Boolean = True
        Private _billStatus As Nullable(Of Integer)
        Private _billStatusDesc As String

        Sub New()

        End Sub

        Sub New(ByVal valuesString As String)

            ' Example: "True_3_a_b" gives MatchAll True, status 3 and description "a_b", provided
            ' the split yields one piece per underscore.
            Dim values As String() = StringHelper.Split(valuesString, VALUE_DELIMITER.ToCharArray())

            _matchAll = Boolean.Parse(values(0))
            _billStatus = StringHelper2.ToNullableOfInt32(values(1))
            ' Rejoining with the delimiter restores underscores inside the description. With
            ' exactly two pieces the count is zero and the description becomes an empty string.
            _billStatusDesc = String.Join(VALUE_DELIMITER, values, 2, values.Length - 2)

        End Sub

        Public Property MatchAll() As Boolean
            Get
                Return _matchAll
            End Get
            Set(ByVal value As Boolean)
                _matchAll = value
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

        Public Property BillStatusDesc() As String
            Get
                Return _billStatusDesc
            End Get
            Set(ByVal value As String)
                _billStatusDesc = value
            End Set
        End Property

        Public ReadOnly Property ValuesString() As String
            Get
                Dim valuesBuilder As StringBuilder = New StringBuilder()
                ' MatchAll goes first with no leading delimiter, so it always sits at index 0.
                valuesBuilder.Append(_matchAll)

                valuesBuilder.Append(VALUE_DELIMITER)
                If _billStatus.HasValue Then valuesBuilder.Append(_billStatus.ToString())

                valuesBuilder.Append(VALUE_DELIMITER)
                If _billStatusDesc IsNot Nothing Then valuesBuilder.Append(_billStatusDesc.ToString())

                Return valuesBuilder.ToString()

            End Get
        End Property

    End Class

End Namespace
