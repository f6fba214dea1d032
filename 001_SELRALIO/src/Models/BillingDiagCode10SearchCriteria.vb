Imports System.Text
Imports System.ComponentModel
Imports IxlaZo.Common

Namespace Models

''' <summary>
''' Search filter for BillingDiagCode10 records, saved to and rebuilt from a delimited string of
''' six fields.
''' </summary>
Public Class BillingDiagCode10SearchCriteria
	
	' The unit separator (ASCII 31): nothing escapes it, and typed text does not hold it.
	Private Const VALUE_DELIMITER As String = ChrW(31)
    
    Private _matchAll As Boolean = True
    Private _diagID As Nullable(Of Integer)
    Private _diagCode As String
    Private _diagDesc As String
    Private _note As String
    Private _inactive As Nullable(Of Boolean)
    	
    Public Sub New()
	End Sub
	
	''' <summary>
	''' Needs at least six segments in ValuesString order. Index 4 is Note here, whereas
	''' BillingDiagCodeSearchCriteria stores DiagCode10ID there, so strings from the two classes are
	''' not interchangeable.
	''' </summary>
	Public Sub New(valuesString As String)
		Dim strArray As String() = StringHelper.Split(valuesString, VALUE_DELIMITER.ToCharArray())
		
		_matchAll = Boolean.Parse(strArray(0))
		_diagID = StringHelper2.ToNullableOfInt32(strArray(1))
		_diagCode = strArray(2)
		_diagDesc = strArray(3)
		_note = strArray(4)
		_inactive = StringHelper2.ToNullableOfBoolean(strArray(5))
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
	''' Append order must stay in step with the constructor's indexes. Example: MatchAll False,
	''' DiagCode "A1" and the rest unset gives "False", an empty segment, "A1" and three more empty
	''' segments.
	''' </summary>
	Public ReadOnly Property ValuesString() As String
		Get
			Dim strBuilder As StringBuilder = New StringBuilder()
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
            If _note IsNot Nothing Then
            	strBuilder.Append(_note.ToString())
            End If
            strBuilder.Append(VALUE_DELIMITER)
            If _inactive.HasValue Then
            	strBuilder.Append(_inactive.ToString())
            End If

            Return strBuilder.ToString()
        End Get
    End Property
    	
End Class
    
End Namespace
