Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
''' <summary>
''' Reads the contact codes of service-coordination activity notes (dbo.ActivityNote4SC_ContactCode).
''' </summary>
Public Class ActivityNote4SCContactCodeLookupDao
    ''' <summary>
    ''' Every command this class builds runs on this manager's connection and inside its current
    ''' transaction, so the lookup also sees rows that transaction has written but not committed.
    ''' </summary>
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    Public Function ListActivityNote4SCContactCodesLookup() As IList(Of ActivityNote4SCContactCodeLookup)
        Dim reader As SqlDataReader = Nothing
        Dim retval As New List(Of ActivityNote4SCContactCodeLookup)
        Try
            ' Sorted by the code text, so callers get the codes in display order; an empty table
            ' gives an empty list, not Nothing.
            Dim sql As String = "SELECT ContactCodeID, ContactCode FROM dbo.ActivityNote4SC_ContactCode ORDER BY ContactCode"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            reader = comm.ExecuteReader
            While reader.Read
                retval.Add(New ActivityNote4SCContactCodeLookup(SqlHelper.GetIntegerFromDbCol(reader, "ContactCodeID"), SqlHelper.GetStringFromDbCol(reader, "ContactCode")))
            End While
        Finally
            ' Closing in Finally frees the shared connection for later commands, even when a read
            ' or a column conversion throws partway through.
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return retval
    End Function

End Class
End Namespace
