' Holds optional filter values for diagnosis-code searches and turns them into one string joined
' by the unit separator, or rebuilds them from it. The string constructor reads seven fields by
' fixed index, and ValuesString writes them in that same order, so adding, removing or reordering
' a field means changing both together. Unset values travel as empty segments.
Imports System.Text
Imports System.ComponentModel
Imports IxlaZo.Common

Namespace Models

''' <summary>
''' Search filter for diagnosis codes that can be saved as a single delimited string and rebuilt
''' from it.
''' </summary>
Public Class BillingDiagCodeSearchCriteria
	
	' The unit separator (ASCII 31): nothing escapes it, and typed text does not hold it.
	Private Const VALUE_DELIMITER As String = ChrW(31)
    
    ''' <summary>
    ''' Defaults to True, so a new filter's string starts with "True".
    ''' </summary>
    Private _matchAll As Boolean = True
    Private _diagID As Nullable(Of Integer)
    Private _diagCode As String
    Private _diagDesc As String
    ''' <summary>
    ''' Nullable, unlike the plain Integer on BillingDiagCode, so that Nothing can mean "not
    ''' filtering on this" and be written as an empty segment.
    ''' </summary>
    Private _diagCode10ID As Nullable(Of Integer)
    Private _note As String
    Private _inactive As Nullable(Of Boolean)
    	
    Public Sub New()
	End Sub
	
	''' <summary>
	''' Input needs at least seven segments, or the first missing index throws
	''' IndexOutOfRangeException. A first segment that is not "True" or "False" (any case) makes
	''' Boolean.Parse throw a FormatException.
	''' </summary>
	Public Sub New(valuesString As String)
		Dim strArray As String() = StringHelper.Split(valuesString, VALUE_DELIMITER.ToCharArray())
		
		_matchAll = Boolean.Parse(strArray(0))
		_diagID = StringHelper2.ToNullableOfInt32(strArray(1))
		_diagCode = strArray(2)
		_diagDesc = strArray(3)
		' Index 4 is DiagCode10ID, between DiagDesc and Note, which matches the append order in
		' ValuesString.
		_diagCode10ID = StringHelper2.ToNullableOfInt32(strArray(4))
		_note = strArray(5)
		_inactive = StringHelper2.ToNullableOfBoolean(strArray(6))
	End Sub
	
	Public Property MatchAll() As Boolean
		Get
			Return _matchAll
		End Get
		Set(value As Boolean)
			_matchAll = value
		End Set
	End Property

	Public Property DiagID() As Nullable(Of Integer)
		Get 
			Return _diagID
		End Get
		Set (value As Nullable(Of Integer))
			_diagID = value
		End Set
	End Property 
		
	Public Property DiagCode() As String
		Get 
			Return _diagCode
		End Get
		Set (value As String)
			_diagCode = value
		End Set
	End Property 
		
	Public Property DiagDesc() As String
		Get 
			Return _diagDesc
		End Get
		Set (value As String)
			_diagDesc = value
		End Set
	End Property 
		
	Public Property DiagCode10ID() As Nullable(Of Integer)
		Get 
			Return _diagCode10ID
		End Get
		Set (value As Nullable(Of Integer))
			_diagCode10ID = value
		End Set
	End Property 
		
	Public Property Note() As String
		Get 
			Return _note
		End Get
		Set (value As String)
			_note = value
		End Set
	End Property 
		
	Public Property Inactive() As Nullable(Of Boolean)
		Get 
			Return _inactive
		End Get
		Set (value As Nullable(Of Boolean))
			_inactive = value
		End Set
	End Property 
		
	''' <summary>
	''' Writes seven fields in the constructor's index order, with unset values as empty segments.
	''' Example: MatchAll True, DiagID 12 and the rest unset gives "True" and "12", then five
	''' empty segments.
	''' </summary>
	Public ReadOnly Property ValuesString() As String
		Get
			Dim strBuilder As StringBuilder = New StringBuilder()
			' Appending a Boolean writes "True" or "False", the form Boolean.Parse reads back in
			' the constructor.
			strBuilder.Append(_matchAll)
			strBuilder.Append(VALUE_DELIMITER)

			If _diagID.HasValue Then
            	strBuilder.Append(_diagID.ToString())
            End If
            strBuilder.Append(VALUE_DELIMITER)
            If _diagCode IsNot Nothing Then
            	strBuilder.Append(_diagCode.ToString())
            End If
            strBuilder.Append(VALUE_DELIMITER)
            If _diagDesc IsNot Nothing Then
            	strBuilder.Append(_diagDesc.ToString())
            End If
            strBuilder.Append(VALUE_DELIMITER)
            If _diagCode10ID.HasValue Then
            	strBuilder.Append(_diagCode10ID.ToString())
            End If
            strBuilder.Append(VALUE_DELIMITER)
            If _note IsNot Nothing Then
            	strBuilder.Append(_note.ToString())
            End If
            ' No separator follows the last field, so seven fields give six separators.
            strBuilder.Append(VALUE_DELIMITER)
            If _inactive.HasValue Then
            	strBuilder.Append(_inactive.ToString())
            End If

            Return strBuilder.ToString()
        End Get
    End Property
    	
End Class
    
End Namespace
