Imports System.Text

Imports IxlaZo.Common

Namespace Models
''' <summary>
''' Saved procedure-code search, stored as one delimited string of eleven fields.
''' </summary>
Public Class BillingProcCodeSearchCriteria
	' The unit separator (ASCII 31): nothing escapes it, and typed text does not hold it.
	Private Const VALUE_DELIMITER As String = ChrW(31)

	Public Sub New()
	End Sub

	''' <summary>
	''' Reads fields by position in the order ValuesString writes them. Fewer than eleven fields
	''' throws IndexOutOfRangeException.
	''' </summary>
	Public Sub New(ByVal valuesString As String)
		Dim values() As String = StringHelper.Split(valuesString, VALUE_DELIMITER.ToCharArray)

		' Boolean.Parse throws FormatException unless the first field reads True or False.
		_matchAll = Boolean.Parse(values(0))
		_procID = StringHelper2.ToNullableOfInt32(values(1))
		_procCode = values(2)
		_procDesc = values(3)
		_slp = StringHelper2.ToNullableOfBoolean(values(4))
		_pt = StringHelper2.ToNullableOfBoolean(values(5))
		_ot = StringHelper2.ToNullableOfBoolean(values(6))
		_si = StringHelper2.ToNullableOfBoolean(values(7))
		_sw = StringHelper2.ToNullableOfBoolean(values(8))
		_ft = StringHelper2.ToNullableOfBoolean(values(9))
		_note = values(10)
	End Sub

	''' <summary>
	''' Empty values still get their delimiter, so positions hold. A default instance gives "True"
	''' followed by ten delimiters.
	''' </summary>
	Public ReadOnly Property ValuesString() As String
		Get
			Dim so As New StringBuilder

			so.Append(_matchAll)

			so.Append(VALUE_DELIMITER)
			If Not _procID Is Nothing Then
				so.Append(_procID.ToString)
			End If

			so.Append(VALUE_DELIMITER)
			If Not _procCode Is Nothing Then
				so.Append(_procCode.ToString)
			End If

			so.Append(VALUE_DELIMITER)
			If Not _procDesc Is Nothing Then
				so.Append(_procDesc.ToString)
			End If
			
			so.Append(VALUE_DELIMITER)
			If Not _slp Is Nothing Then
				so.Append(_slp.ToString)
			End If

			so.Append(VALUE_DELIMITER)
			If Not _pt Is Nothing Then
				so.Append(_pt.ToString)
			End If
			
			so.Append(VALUE_DELIMITER)
			If Not _ot Is Nothing Then
				so.Append(_ot.ToString)
			End If

			so.Append(VALUE_DELIMITER)
			If Not _si Is Nothing Then
				so.Append(_si.ToString)
			End If
			
			so.Append(VALUE_DELIMITER)
			If Not _sw Is Nothing Then
				so.Append(_sw.ToString)
			End If
			
			so.Append(VALUE_DELIMITER)
			If Not _ft Is Nothing Then
				so.Append(_ft.ToString)
			End If
			
			so.Append(VALUE_DELIMITER)
			If Not _note Is Nothing Then
				so.Append(_note.ToString)
			End If

			Return so.ToString
		End Get
	End Property

	''' <summary>
	''' Defaults to True, so a new search matches all criteria unless changed.
	''' </summary>
	Public Property MatchAll() As Boolean = True

	Public Property ProcID() As Integer?
	Public Property ProcCode() As String
	Public Property ProcDesc() As String
	Public Property Slp() As Boolean?
	Public Property Pt() As Boolean?
	Public Property Ot() As Boolean?
	Public Property Si() As Boolean?
	Public Property Sw() As Boolean?
	Public Property Ft() As Boolean?
	Public Property Note() As String

End Class
End Namespace
