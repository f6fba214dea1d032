' Reads and maintains the rows of SvcCoord_Type, each pairing an integer ScTypeID with a
' description, as SvcCoordType objects. List, find and the dictionary share
' GetSvcCoordTypeFromReader for mapping, and the dictionary is built from the list. Inserts take
' the ID from the caller, updates change only the description, and deletes go by ID. Every command
' runs on the DatabaseManager's connection within its current transaction, and readers are closed
' in Finally blocks before the connection is reused.
Imports System.Data.SqlClient
Imports System.Text
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
Public Class SvcCoordTypeDao

    Protected Const ADD_DB_COLS As String = "ScTypeID, ScTypeDesc"
    Protected Const DB_COLS As String = "ScTypeID, ScTypeDesc"
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    Protected Function GetSvcCoordTypeFromReader(ByVal reader As System.Data.SqlClient.SqlDataReader) As SvcCoordType
        Dim returnSvcCoordType As New SvcCoordType()
        returnSvcCoordType.ScTypeID = SqlHelper.GetIntegerFromDbCol(reader, "ScTypeID")
        returnSvcCoordType.ScTypeDesc = SqlHelper.GetStringFromDbCol(reader, "ScTypeDesc")
        Return returnSvcCoordType
    End Function

    ''' <summary>
    ''' Ordered by ScTypeID ascending; an empty table gives an empty list.
    ''' </summary>
    Public Function ListSvcCoordTypes() As IList(Of SvcCoordType)
	    Dim reader As SqlDataReader = Nothing
        Dim retval As New Generic.List(Of SvcCoordType)
	    Try
            Dim sql As String = "SELECT ScTypeID, ScTypeDesc FROM SvcCoord_Type ORDER BY sctypeid"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
	        reader = comm.ExecuteReader
	        While reader.Read
                retval.Add(GetSvcCoordTypeFromReader(reader))
	        End While
	    Finally
	        If reader IsNot Nothing Then reader.Close()
	    End Try
        Return retval
    End Function

    ''' <summary>
    ''' Keyed by ScTypeID; Dictionary.Add throws if the list holds two rows with the same ID.
    ''' </summary>
    Public Function GetSvcCoordTypesDictionary() As IDictionary(Of Integer, SvcCoordType)
        Dim dict As New Generic.Dictionary(Of Integer, SvcCoordType)
        For Each scType As SvcCoordType In ListSvcCoordTypes()
            dict.Add(scType.ScTypeID, scType)
        Next
        Return dict
    End Function

    ''' <summary>
    ''' Both columns come from the object, so the caller chooses ScTypeID; returns the affected row
    ''' count from ExecuteNonQuery.
    ''' </summary>
    Public Function AddSvcCoordType(ByVal objSvcCoordType As SvcCoordType) As Integer
        Dim sql As String = "INSERT INTO SvcCoord_Type " & _
            "(ScTypeID, ScTypeDesc) " & _
            "VALUES (@ScTypeID, @ScTypeDesc)"
        Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddIntegerToCommand(comm, "@ScTypeID", objSvcCoordType.ScTypeID)
        SqlHelper.AddStringToCommand(comm, "@ScTypeDesc", objSvcCoordType.ScTypeDesc)
        Return comm.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' ScTypeID only selects the row; the result is 0 when no type has that ID, which lets a caller
    ''' tell a missing row from a successful change.
    ''' </summary>
    Public Function UpdateSvcCoordType(ByVal objSvcCoordType As SvcCoordType) As Integer
        Dim sql As New StringBuilder()
        sql.Append("Update SvcCoord_Type ")
        sql.Append(" SET ScTypeDesc = @ScTypeDesc")
        sql.Append(" WHERE ScTypeID = @ScTypeID")
        Dim comm As New SqlCommand(sql.ToString(), dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddStringToCommand(comm, "@ScTypeDesc", objSvcCoordType.ScTypeDesc)
        SqlHelper.AddIntegerToCommand(comm, "@ScTypeID", objSvcCoordType.ScTypeID)
        Return comm.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches, otherwise the single row for that ID.
    ''' </summary>
    Public Function FindSvcCoordType(ByVal scTypeID As Integer) As SvcCoordType
	    Dim reader As SqlDataReader = Nothing
	    Try
            Dim sql As String = "SELECT ScTypeID, ScTypeDesc FROM SvcCoord_Type  WHERE ScTypeID = @ScTypeID"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddIntegerToCommand(comm, "@ScTypeID", scTypeID)
	        reader = comm.ExecuteReader
            If reader.Read Then
                Return GetSvcCoordTypeFromReader(reader)
	        End If
            Return Nothing
	    Finally
    	    If reader IsNot Nothing Then reader.Close()
	    End Try
    End Function

    ''' <summary>
    ''' Returns the rows removed, 0 for an unknown ID.
    ''' </summary>
    Public Function DeleteSvcCoordType(ByVal scTypeID As Integer) As Integer
        Dim sql As String = "DELETE FROM SvcCoord_Type  WHERE ScTypeID = @ScTypeID"
        Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddIntegerToCommand(comm, "@ScTypeID", scTypeID)
        Return comm.ExecuteNonQuery()
    End Function

End Class
End Namespace
