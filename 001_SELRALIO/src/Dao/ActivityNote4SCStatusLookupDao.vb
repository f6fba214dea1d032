Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
''' <summary>
''' Reads the statuses of service-coordination activity notes (dbo.ActivityNote4SC_Status).
''' </summary>
Public Class ActivityNote4SCStatusLookupDao
    ''' <summary>
    ''' Supplies the connection and current transaction for the query, so the status list is read
    ''' inside whatever transaction is open.
    ''' </summary>
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    Public Function ListActivityNote4SCStatusesLookup() As IList(Of ActivityNote4SCStatusLookup)
        Dim reader As SqlDataReader = Nothing
        Dim retval As New List(Of ActivityNote4SCStatusLookup)
        Try
            ' Ordered by StatusID rather than by the description, so callers get the statuses in
            ' id order; an empty table gives an empty list.
            Dim sql As String = "SELECT StatusID, StatusDesc FROM dbo.ActivityNote4SC_Status ORDER BY StatusID"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            reader = comm.ExecuteReader
            While reader.Read
                retval.Add(New ActivityNote4SCStatusLookup(SqlHelper.GetIntegerFromDbCol(reader, "StatusID"), SqlHelper.GetStringFromDbCol(reader, "StatusDesc")))
            End While
        Finally
            ' Closing in Finally frees the shared connection even when a read or conversion throws
            ' partway through the loop.
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return retval
    End Function

End Class
End Namespace
