' Loads report choices from dbo.SvcCoord_Report as SvcCoordReportSelection objects and deletes
' them by ReportID, with no insert or update. The list returns only rows whose Inactive is 0, and
' the dictionary is built from that list, while the find by ID reads any row.
' GetSvcCoordReportSelectionFromReader maps each row and keeps PositionID nullable. Commands share
' the DatabaseManager's connection and current transaction, and readers are closed in Finally
' blocks.
Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
Public Class SvcCoordReportSelectionDao

    Protected Const ADD_DB_COLS As String = "PositionID, ReportName, ReportDesc, ReportFile, Note"
    Protected Const DB_COLS As String = "ReportID, PositionID, ReportName, ReportDesc, ReportFile, Note"
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        Me.dbManager = dbManager
    End Sub

    Protected Function GetSvcCoordReportSelectionFromReader(ByVal reader As System.Data.SqlClient.SqlDataReader) As SvcCoordReportSelection
        Dim returnSvcCoordReportSelection As New SvcCoordReportSelection()
        returnSvcCoordReportSelection.ReportID = SqlHelper.GetIntegerFromDbCol(reader, "ReportID")
        ' PositionID may be NULL in the table, so it is read into a nullable integer rather than
        ' defaulting to zero.
        returnSvcCoordReportSelection.PositionID = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "PositionID")
        returnSvcCoordReportSelection.ReportName = SqlHelper.GetStringFromDbCol(reader, "ReportName")
        returnSvcCoordReportSelection.ReportDesc = SqlHelper.GetStringFromDbCol(reader, "ReportDesc")
        returnSvcCoordReportSelection.ReportFile = SqlHelper.GetStringFromDbCol(reader, "ReportFile")
        returnSvcCoordReportSelection.Note = SqlHelper.GetStringFromDbCol(reader, "Note")
        Return returnSvcCoordReportSelection
    End Function

    Public Function ListSvcCoordReportSelections() As IList(Of SvcCoordReportSelection)
	    Dim reader As SqlDataReader = Nothing
        Dim retval As New Generic.List(Of SvcCoordReportSelection)
	    Try
            ' Rows with Inactive NULL fail the = 0 test and are left out; NULL PositionIDs sort
            ' before numbered positions, and reports within a position are ordered by name.
            Dim sql As String = "SELECT ReportID, PositionID, ReportName, ReportDesc, ReportFile, Note FROM [dbo].[SvcCoord_Report] WHERE [Inactive] = 0 " _
                & " ORDER BY PositionID, ReportName"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
	        reader = comm.ExecuteReader
	        While reader.Read
                retval.Add(GetSvcCoordReportSelectionFromReader(reader))
	        End While
	    Finally
	        If reader IsNot Nothing Then reader.Close()
	    End Try
        Return retval
    End Function

    ''' <summary>
    ''' Holds active reports only, keyed by ReportID; Dictionary.Add throws on a repeated ID.
    ''' </summary>
    Public Function GetSvcCoordReportSelectionsDictionary() As IDictionary(Of Integer, SvcCoordReportSelection)
        Dim dict As New Generic.Dictionary(Of Integer, SvcCoordReportSelection)
        For Each reportSelection As SvcCoordReportSelection In ListSvcCoordReportSelections()
            dict.Add(reportSelection.ReportID, reportSelection)
        Next
        Return dict
    End Function

    ''' <summary>
    ''' Has no Inactive filter, so an ID missing from the list can still be found here; returns
    ''' Nothing when no row matches.
    ''' </summary>
    Public Function FindSvcCoordReportSelection(ByVal reportID As Integer) As SvcCoordReportSelection
	    Dim reader As SqlDataReader = Nothing
	    Try
            Dim sql As String = "SELECT ReportID, PositionID, ReportName, ReportDesc, ReportFile, Note FROM [dbo].[SvcCoord_Report] " _
                & " WHERE ReportID = @ReportID"
            Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddIntegerToCommand(comm, "@ReportID", reportID)
	        reader = comm.ExecuteReader
            If reader.Read Then
                Return GetSvcCoordReportSelectionFromReader(reader)
	        End If
            Return Nothing
	    Finally
    	    If reader IsNot Nothing Then reader.Close()
	    End Try
    End Function

    ''' <summary>
    ''' Returns the rows removed, 0 when the ID does not exist.
    ''' </summary>
    Public Function DeleteSvcCoordReportSelection(ByVal reportID As Integer) As Integer
        Dim sql As String = "DELETE FROM [dbo].[SvcCoord_Report] " _
            & " WHERE ReportID = @ReportID"
        Dim comm As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddIntegerToCommand(comm, "@ReportID", reportID)
        Return comm.ExecuteNonQuery()
    End Function

End Class
End Namespace
