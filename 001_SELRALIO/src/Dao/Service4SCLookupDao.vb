Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
''' <summary>
''' Lists the service-coordination services (type name "K-...") of the child in gSelectingChildID,
''' from all of the child's IFSPs, for the activity-note forms.
''' </summary>
Public Class Service4SCLookupDao
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    ''' <summary>
    ''' Newest assignment end first. SvcName carries the assignment dates, e.g.
    ''' "Service Coordination (01/01/2024 - 12/31/2024)", so services of different IFSPs can be told apart.
    ''' </summary>
    Public Function ListServices4SCLookup() As IList(Of Service4SCLookup)
        Dim reader As SqlDataReader = Nothing
        Dim retval As New List(Of Service4SCLookup)
        Try
            Dim sql As String = "SELECT s.ServiceID, s.IFSPID, s.SvcName, s.AssignmentBegin, s.AssignmentEnd FROM [Service] s " _
                & " INNER JOIN dbo.IFSP i ON i.IFSPID = s.IFSPID " _
                & " INNER JOIN dbo.Service_Type t ON t.SvcTypeID = s.SvcTypeID " _
                & " WHERE i.ChildID = @ChildID AND t.SvcName LIKE 'K%' " _
                & " ORDER BY s.AssignmentEnd DESC, s.ServiceID DESC"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddInt64ToCommand(comm, "@ChildID", gSelectingChildID)
            reader = comm.ExecuteReader
            While reader.Read
                Dim svcName As String = SqlHelper.GetStringFromDbCol(reader, "SvcName")
                Dim assignmentBegin As DateTime? = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "AssignmentBegin")
                Dim assignmentEnd As DateTime? = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "AssignmentEnd")
                If assignmentBegin.HasValue Or assignmentEnd.HasValue Then svcName &= String.Format(" ({0:d} - {1:d})", assignmentBegin, assignmentEnd)
                retval.Add(New Service4SCLookup(SqlHelper.GetInt64FromDbCol(reader, "ServiceID"), SqlHelper.GetInt64FromDbCol(reader, "IFSPID"), svcName))
            End While
        Finally
            ' Without MARS the shared connection takes one open reader at a time.
            If reader IsNot Nothing Then reader.Close()
        End Try
        Return retval
    End Function

End Class
End Namespace
