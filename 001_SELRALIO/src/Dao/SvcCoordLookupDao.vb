' Reads, inserts, updates and deletes rows of dbo.SvcCoord as SvcCoordLookup objects whose
' LastName holds a composed display name rather than the stored surname. The list and find queries
' build that text in SQL, and GetSvcCoordLookupFromReader maps each row. The dictionary method
' reuses the list. Every command runs on the DatabaseManager's connection inside its current
' transaction, so the caller controls commit and rollback, and readers are closed in Finally
' blocks so the shared connection is free for the next command.
Imports System.Data.SqlClient
Imports System.Text
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
Public Class SvcCoordLookupDao

    ''' <summary>
    ''' GetSvcCoordLookupFromReader reads this column name; it matches the alias given to the
    ''' composed name, not the raw table column.
    ''' </summary>
    Protected Const ADD_DB_COLS As String = "LastName"
    ''' <summary>
    ''' Mirrors the select list that the queries below spell out inline. Example: LastName NULL,
    ''' FirstName 'Ann' and Inactive 1 give ', Ann (Inactive)'; Inactive NULL or 0 adds no suffix.
    ''' </summary>
    Protected Const DB_COLS As String = "SvcCoordID, Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as LastName"
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    ''' <summary>
    ''' Expects a reader positioned on a row from one of the lookup queries, so LastName receives
    ''' the composed text.
    ''' </summary>
    Protected Function GetSvcCoordLookupFromReader(ByVal reader As System.Data.SqlClient.SqlDataReader) As SvcCoordLookup
        Dim returnSvcCoordLookup As New SvcCoordLookup()
        returnSvcCoordLookup.SvcCoordID = SqlHelper.GetInt64FromDbCol(reader, "SvcCoordID")
        returnSvcCoordLookup.LastName = SqlHelper.GetStringFromDbCol(reader, ADD_DB_COLS)
        Return returnSvcCoordLookup
    End Function

    Public Function ListSvcCoordsLookup() As IList(Of SvcCoordLookup)
	    Dim reader As SqlDataReader = Nothing
        Dim retval As New Generic.List(Of SvcCoordLookup)
	    Try
            Dim sql As String = "SELECT SvcCoordID, Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as LastName FROM dbo.SvcCoord ORDER BY LastName, FirstName"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
	        reader = comm.ExecuteReader
	        While reader.Read
                retval.Add(GetSvcCoordLookupFromReader(reader))
	        End While
	    Finally
	        If reader IsNot Nothing Then reader.Close()
	    End Try
        Return retval
    End Function

    ''' <summary>
    ''' Keyed by SvcCoordID; Dictionary.Add throws if two rows share an ID, and an empty table gives
    ''' an empty dictionary.
    ''' </summary>
    Public Function GetSvcCoordsLookupDictionary() As IDictionary(Of Long, SvcCoordLookup)
        Dim dict As New Generic.Dictionary(Of Long, SvcCoordLookup)
        For Each svcCoord As SvcCoordLookup In ListSvcCoordsLookup()
            dict.Add(svcCoord.SvcCoordID, svcCoord)
        Next
        Return dict
    End Function

    ''' <summary>
    ''' Stores the object's LastName as given, then writes the new identity back into SvcCoordID;
    ''' the return value is the insert's affected row count, not the ID.
    ''' </summary>
    Public Function AddSvcCoordLookup(ByVal objSvcCoordLookup As SvcCoordLookup) As Integer
        Dim sql As String = "INSERT INTO dbo.SvcCoord " & _
            "(LastName) " & _
            "VALUES (@LastName)"
        Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddStringToCommand(comm, "@LastName", objSvcCoordLookup.LastName)
        Dim retVal As Integer = comm.ExecuteNonQuery()
        ' Runs on the same connection and transaction as the insert so @@IDENTITY sees the value
        ' the insert generated; the scalar comes back as a numeric, hence the Decimal step.
        Dim newIDCommand As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        Dim newID As Decimal = CDec(newIDCommand.ExecuteScalar)
        objSvcCoordLookup.SvcCoordID = Convert.ToInt64(newID)
        Return retVal
    End Function

    Public Function UpdateSvcCoordLookup(ByVal objSvcCoordLookup As SvcCoordLookup) As Integer
        Dim sql As New StringBuilder()
        ' Example: with a stored LastName 'Smith', FirstName 'Ann' and the row active, a LastName
        ' of 'Smith, Ann' read back from a lookup leaves 'Smith', while 'Jones' overwrites it.
        sql.Append("Update dbo.SvcCoord ")
        ' A value equal to the composed display text from the lookup queries keeps the stored name.
        sql.Append(" SET LastName = CASE WHEN @LastName = Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END THEN LastName ELSE @LastName END")
        sql.Append(" WHERE SvcCoordID = @SvcCoordID")
        Dim comm As New SqlCommand(sql.ToString(), dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddStringToCommand(comm, "@LastName", objSvcCoordLookup.LastName)
        SqlHelper.AddInt64ToCommand(comm, "@SvcCoordID", objSvcCoordLookup.SvcCoordID)
        Return comm.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches; the Finally block still closes the reader after either
    ''' return.
    ''' </summary>
    Public Function FindSvcCoordLookup(ByVal svcCoordID As Long) As SvcCoordLookup
	    Dim reader As SqlDataReader = Nothing
	    Try
            Dim sql As String = "SELECT SvcCoordID, Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as LastName FROM dbo.SvcCoord  WHERE SvcCoordID = @SvcCoordID"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddInt64ToCommand(comm, "@SvcCoordID", svcCoordID)
	        reader = comm.ExecuteReader
            If reader.Read Then
                Return GetSvcCoordLookupFromReader(reader)
	        End If
            Return Nothing
	    Finally
    	    If reader IsNot Nothing Then reader.Close()
	    End Try
    End Function

    ''' <summary>
    ''' Returns the number of rows removed, 0 for an unknown ID.
    ''' </summary>
    Public Function DeleteSvcCoordLookup(ByVal svcCoordID As Long) As Integer
        Dim sql As String = "DELETE FROM dbo.SvcCoord  WHERE SvcCoordID = @SvcCoordID"
        Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddInt64ToCommand(comm, "@SvcCoordID", svcCoordID)
        Return comm.ExecuteNonQuery()
    End Function

End Class
End Namespace
