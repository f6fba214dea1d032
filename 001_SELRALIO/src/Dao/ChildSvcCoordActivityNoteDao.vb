' Reads and writes rows of dbo.ActivityNote4SC, turning each result row into a
' ChildSvcCoordActivityNote through GetChildSvcCoordActivityNoteFromReader. Listing, lookup,
' update and delete all run on the connection and current transaction held by the DatabaseManager
' given to the constructor. Adding a note instead opens its own connection from gConStr and calls
' sp_SC_Note_Insert. The globals gSelectingChildID, gSelectingServiceID4SC and gSCKeywordInNote
' must be set before listing, because they choose which rows come back, and gUserName is recorded
' on insert and delete. Deleting only flags a row, and the list query hides flagged rows.
Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models
Namespace Dao
Public Class ChildSvcCoordActivityNoteDao
    ''' <summary>
    ''' The same column list as DB_COLS, minus the leading ID column.
    ''' </summary>
    Protected Const ADD_DB_COLS As String = "ServiceID, ChildID, ClinicianID, " _
                                            & "DateSvc, SvcTimeStart, SvcTimeStartCaption, SvcTimeEnd, SvcTimeEndCaption, SvcDuration, " _
                                            & "NonBillable, ContactCodeID, ContactCode, SvcNote, " _
                                            & "DateIn, StatusID, Billed, DateBilled, BillNum"

    ''' <summary>
    ''' Every column named here must also be read by GetChildSvcCoordActivityNoteFromReader, because
    ''' that method looks up values by column name; adding a read without adding the column here
    ''' breaks every SELECT that uses this list.
    ''' </summary>
    Protected Const DB_COLS As String = "ID, ServiceID, ChildID, ClinicianID, " _
                                    & "DateSvc, SvcTimeStart, SvcTimeStartCaption, SvcTimeEnd, SvcTimeEndCaption, SvcDuration, " _
                                    & "NonBillable, ContactCodeID, ContactCode, SvcNote, " _
                                    & "DateIn, StatusID, Billed, DateBilled, BillNum"

    'Constructor to take on dbManager object as parameter.
    Protected dbManager As DatabaseManager

    Public Sub New(ByVal dbManager As DatabaseManager)
        'Hang on to the passed in dbManager.
        Me.dbManager = dbManager
    End Sub

    ''' <summary>
    ''' Maps only the reader's current row and never advances it, so callers must call Read first
    ''' and keep the reader open until this returns.
    ''' </summary>
    Protected Function GetChildSvcCoordActivityNoteFromReader(ByVal reader As SqlDataReader) As ChildSvcCoordActivityNote
        ' Take the current row that the SqlDataReader is on and parse 
        ' out the values to build a new ChildSvcCoordActivityNote.
        Dim objChildSvcCoordActivityNote As New ChildSvcCoordActivityNote

        objChildSvcCoordActivityNote.Id = SqlHelper.GetInt64FromDbCol(reader, "ID")
        objChildSvcCoordActivityNote.ServiceID = SqlHelper.GetInt64FromDbCol(reader, "ServiceID")
        objChildSvcCoordActivityNote.ChildID = SqlHelper.GetInt64FromDbCol(reader, "ChildID")
        objChildSvcCoordActivityNote.ClinicianID = SqlHelper.GetInt64FromDbCol(reader, "ClinicianID")

        objChildSvcCoordActivityNote.DateSvc = SqlHelper.GetDateFromDbCol(reader, "DateSvc")
        ' Start and end times, duration, status, entry date, billing date and bill number use the
        ' nullable readers from SqlHelper2, so each of these properties may come back without a
        ' value.
        objChildSvcCoordActivityNote.SvcTimeStart = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "SvcTimeStart")
        objChildSvcCoordActivityNote.SvcTimeStartCaption = SqlHelper.GetStringFromDbCol(reader, "SvcTimeStartCaption")
        objChildSvcCoordActivityNote.SvcTimeEnd = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "SvcTimeEnd")
        objChildSvcCoordActivityNote.SvcTimeEndCaption = SqlHelper.GetStringFromDbCol(reader, "SvcTimeEndCaption")
        objChildSvcCoordActivityNote.SvcDuration = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "SvcDuration")
        objChildSvcCoordActivityNote.NonBillable = SqlHelper.GetBooleanFromDbCol(reader, "NonBillable")
        objChildSvcCoordActivityNote.ContactCodeID = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "ContactCodeID")
        objChildSvcCoordActivityNote.ContactCode = SqlHelper.GetStringFromDbCol(reader, "ContactCode")
        objChildSvcCoordActivityNote.SvcNote = SqlHelper.GetStringFromDbCol(reader, "SvcNote")
        objChildSvcCoordActivityNote.DateIn = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateIn")
        objChildSvcCoordActivityNote.StatusID = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "StatusID")
        objChildSvcCoordActivityNote.Billed = SqlHelper.GetBooleanFromDbCol(reader, "Billed")
        objChildSvcCoordActivityNote.DateBilled = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateBilled")
        objChildSvcCoordActivityNote.BillNum = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "BillNum")

        Return objChildSvcCoordActivityNote
    End Function

    ''' <summary>
    ''' Builds the list for one child and one service, newest first. Rows are ordered by DateSvc,
    ''' then SvcTimeStart, then SvcTimeEnd, each descending.
    ''' </summary>
    Public Function ListChildSvcCoordActivityNotes() As IList(Of ChildSvcCoordActivityNote)
        Dim sql As String
        Dim adDataReader As SqlDataReader = Nothing

        Dim childSvcCoordActivityNotes As New List(Of ChildSvcCoordActivityNote)

        'Changed on 01-16-2013 to retrieve this child's note in descending order.
        sql = "SELECT " & DB_COLS & " FROM dbo.ActivityNote4SC " _
                & " WHERE [Deleted] = 0 " _
                & " AND [ChildID] = " & gSelectingChildID.ToString _
                & " AND [ServiceID] = " & gSelectingServiceID4SC.ToString _
                & " AND [SvcNote] LIKE '%' + @Keyword + '%'" _
              & " ORDER BY DateSvc DESC, SvcTimeStart DESC, SvcTimeEnd DESC "
        ' ChildID and ServiceID are joined into the SQL text from the globals, while the keyword
        ' goes in as a parameter.
        Try
            Dim addCommand As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            ' The keyword is trimmed and wrapped in % on both sides. An empty keyword gives LIKE
            ' '%%', which matches every note whose SvcNote is not NULL; rows with a NULL SvcNote
            ' never match, whatever the keyword.
            addCommand.Parameters.AddWithValue("@Keyword", gSCKeywordInNote.Trim)

            adDataReader = addCommand.ExecuteReader()

            ' Each row read becomes one new object. With no matching rows the loop never runs and
            ' an empty list is returned, never Nothing.
            While adDataReader.Read()
                childSvcCoordActivityNotes.Add(GetChildSvcCoordActivityNoteFromReader(adDataReader))
            End While
        Finally
            ' Close the reader when done.
            If Not adDataReader Is Nothing Then
                ' The reader is closed in Finally so the shared connection is freed for the next
                ' command even if mapping a row throws.
                adDataReader.Close()
            End If
        End Try

        Return childSvcCoordActivityNotes
    End Function

    ''' <summary>
    ''' Uses the same filtered query as ListChildSvcCoordActivityNotes, so it depends on the same
    ''' globals and skips deleted rows.
    ''' </summary>
    Public Function GetChildSvcCoordActivityNotesDictionary() As IDictionary(Of Long, ChildSvcCoordActivityNote)
        Dim childSvcCoordActivityNotesDictionary As New Dictionary(Of Long, ChildSvcCoordActivityNote)
        Dim childSvcCoordActivityNotes As IList(Of ChildSvcCoordActivityNote) = ListChildSvcCoordActivityNotes()
        For Each childSvcCoordActivityNote As ChildSvcCoordActivityNote In childSvcCoordActivityNotes
            ' Dictionary.Add throws ArgumentException on a repeated key, so two rows with the same
            ' ID would stop the whole build.
            childSvcCoordActivityNotesDictionary.Add(childSvcCoordActivityNote.Id, childSvcCoordActivityNote)
        Next
        Return childSvcCoordActivityNotesDictionary
    End Function

    ''' <summary>
    ''' Runs outside dbManager's transaction because it opens its own connection. A rollback through
    ''' dbManager therefore does not undo this insert.
    ''' </summary>
    Public Function AddChildSvcCoordActivityNote(ByVal objChildSvcCoordActivityNote As ChildSvcCoordActivityNote) As Integer
        Dim myCMD As New SqlCommand
        Dim sql As String = ""
        Dim intRec As Long
        Dim myCon As SqlConnection


        ' The procedure is called positionally as a text command. Only these ten values are sent,
        ' so ChildID and ClinicianID on the object do not reach it.
        sql = "sp_SC_Note_Insert " _
            & "@ServiceID, " _
            & "@DateSvc, " _
            & "@SvcTimeStart, " _
            & "@SvcTimeEnd, " _
            & "@SvcDuration, " _
            & "@NonBillable, " _
            & "@ContactCodeID, " _
            & "@ContactCode, " _
            & "@SvcNote, " _
            & "@UserName"

        ' The connection is closed in Finally whether or not the insert succeeds.
        myCon = New SqlConnection(gConStr)
        Try
            myCon.Open()
            ' DoEvents lets the Windows Forms message loop process pending UI messages before and
            ' after the call.
            System.Windows.Forms.Application.DoEvents()
            myCMD.Connection = myCon
            myCMD.CommandText = sql
            SqlHelper.AddInt64ToCommand(myCMD, "@ServiceID", objChildSvcCoordActivityNote.ServiceID)
            SqlHelper.AddDateToCommand(myCMD, "@DateSvc", objChildSvcCoordActivityNote.DateSvc)
            ' Times are sent as short-time strings (for example "9:15 AM" under en-US). A time
            ' with no value formats as an empty string rather than NULL.
            SqlHelper.AddStringToCommand(myCMD, "@SvcTimeStart", String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeStart))
            SqlHelper.AddStringToCommand(myCMD, "@SvcTimeEnd", String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeEnd))
            SqlHelper2.AddNullableOfInt32ToCommand(myCMD, "@SvcDuration", objChildSvcCoordActivityNote.SvcDuration)
            SqlHelper.AddBooleanToCommand(myCMD, "@NonBillable", objChildSvcCoordActivityNote.NonBillable)
            SqlHelper2.AddNullableOfInt32ToCommand(myCMD, "@ContactCodeID", objChildSvcCoordActivityNote.ContactCodeID)
            SqlHelper.AddStringToCommand(myCMD, "@ContactCode", objChildSvcCoordActivityNote.ContactCode)
            SqlHelper.AddStringToCommand(myCMD, "@SvcNote", objChildSvcCoordActivityNote.SvcNote.Trim)
            SqlHelper.AddStringToCommand(myCMD, "@UserName", gUserName.ToString)
            ' A CommandTimeout of 0 means ADO.NET waits for the procedure with no time limit.
            myCMD.CommandTimeout = 0
            ' The first column of the first row returned becomes the new ID. If the procedure
            ' returns no rows, ExecuteScalar gives Nothing, which VB converts to 0.
            intRec = myCMD.ExecuteScalar
            System.Windows.Forms.Application.DoEvents()

            myCMD = Nothing
        Finally
            myCon.Close()
        End Try

        ' The new ID is written back onto the passed object, so the caller can use it for later
        ' updates or deletes.
        objChildSvcCoordActivityNote.Id = Convert.ToInt64(intRec)
        Return intRec
    End Function

    ''' <summary>
    ''' Overwrites the editable columns of one row by ID and returns the number of rows changed,
    ''' which is 0 when no row has that ID. ClinicianID, DateIn, StatusID and the billing columns
    ''' are left untouched.
    ''' </summary>
    Public Function UpdateChildSvcCoordActivityNote(ByVal objChildSvcCoordActivityNote As ChildSvcCoordActivityNote) As Integer
        Dim sql As New Text.StringBuilder
        sql.Append("Update dbo.ActivityNote4SC ")
        sql.Append(" SET ServiceID = @ServiceID")
        sql.Append(", ChildID = @ChildID")
        sql.Append(", DateSvc = @DateSvc")
        sql.Append(", SvcTimeStart = @SvcTimeStart")
        sql.Append(", SvcTimeStartCaption = @SvcTimeStartCaption")
        sql.Append(", SvcTimeEnd = @SvcTimeEnd")
        sql.Append(", SvcTimeEndCaption = @SvcTimeEndCaption")
        sql.Append(", SvcDuration = @SvcDuration")
        sql.Append(", NonBillable = @NonBillable")
        sql.Append(", ContactCodeID = @ContactCodeID")
        sql.Append(", ContactCode = @ContactCode")
        sql.Append(", SvcNote = @SvcNote")
        sql.Append(" WHERE ID = @ID")

        Dim addCommand As New SqlCommand(sql.ToString, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddInt64ToCommand(addCommand, "@ServiceID", objChildSvcCoordActivityNote.ServiceID)
        SqlHelper.AddInt64ToCommand(addCommand, "@ChildID", objChildSvcCoordActivityNote.ChildID)
        SqlHelper.AddDateToCommand(addCommand, "@DateSvc", objChildSvcCoordActivityNote.DateSvc)
        ' Only the time of day is taken from SvcTimeStart; the date comes from DateSvc. For
        ' example, a start time of 9:15 AM on any day becomes DateSvc's day at 9:15 AM, and
        ' seconds are dropped wherever the short time pattern omits them. If there is no value, or
        ' the combined text does not parse, NULL is sent.
        If objChildSvcCoordActivityNote.SvcTimeStart.HasValue AndAlso IsDate(String.Format("{0:d}", objChildSvcCoordActivityNote.DateSvc) & " " & String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeStart)) Then
            SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@SvcTimeStart", CDate(String.Format("{0:d}", objChildSvcCoordActivityNote.DateSvc) & " " & String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeStart)))
        Else
            SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@SvcTimeStart", Nothing)
        End If
        ' The caption holds the same short-time text, and is empty when there is no start time.
        SqlHelper.AddStringToCommand(addCommand, "@SvcTimeStartCaption", String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeStart))
        If objChildSvcCoordActivityNote.SvcTimeEnd.HasValue AndAlso IsDate(String.Format("{0:d}", objChildSvcCoordActivityNote.DateSvc) & " " & String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeEnd)) Then
            SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@SvcTimeEnd", CDate(String.Format("{0:d}", objChildSvcCoordActivityNote.DateSvc) & " " & String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeEnd)))
        Else
            SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@SvcTimeEnd", Nothing)
        End If

        SqlHelper.AddStringToCommand(addCommand, "@SvcTimeEndCaption", String.Format("{0:t}", objChildSvcCoordActivityNote.SvcTimeEnd))
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@SvcDuration", objChildSvcCoordActivityNote.SvcDuration)
        SqlHelper.AddBooleanToCommand(addCommand, "@NonBillable", objChildSvcCoordActivityNote.NonBillable)
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@ContactCodeID", objChildSvcCoordActivityNote.ContactCodeID)
        SqlHelper.AddStringToCommand(addCommand, "@ContactCode", objChildSvcCoordActivityNote.ContactCode)
        SqlHelper.AddStringToCommand(addCommand, "@SvcNote", objChildSvcCoordActivityNote.SvcNote.Trim)
        SqlHelper.AddInt64ToCommand(addCommand, "@ID", objChildSvcCoordActivityNote.Id)

        ' ExecuteNonQuery returns the affected row count, which callers can check to confirm the
        ' row existed.
        Return addCommand.ExecuteNonQuery()
    End Function


    ''' <summary>
    ''' Looks up by ID without checking Deleted, so a row flagged by DeleteChildSvcCoordActivityNote
    ''' is still returned here.
    ''' </summary>
    Public Function FindChildSvcCoordActivityNote(ByVal id As Long) As ChildSvcCoordActivityNote
        Dim sql As String
        Dim adDataReader As SqlDataReader = Nothing

        sql = "SELECT " & DB_COLS & " FROM dbo.ActivityNote4SC " _
            & " WHERE ID = @ID"
        Try
            Dim findCommand As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddInt64ToCommand(findCommand, "@ID", id)

            adDataReader = findCommand.ExecuteReader()

            ' Only the first row is mapped. The Return inside Try still runs the Finally block, so
            ' the reader closes after the object is built.
            If adDataReader.Read() Then
                Return GetChildSvcCoordActivityNoteFromReader(adDataReader)
            Else
                Return Nothing
            End If
        Finally
            ' Close the reader when done.
            If Not adDataReader Is Nothing Then
                adDataReader.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with Deleted set to 1, a server timestamp from
    ''' getdate() and the current gUserName. The list query then excludes it, but
    ''' FindChildSvcCoordActivityNote still returns it.
    ''' </summary>
    Public Function DeleteChildSvcCoordActivityNote(ByVal id As Long) As Integer
        Dim sql As String = "UPDATE " _
            & "[dbo].[ActivityNote4SC] " _
            & " SET [Deleted] = 1 " _
            & ", [DateDeleted] = getdate(), " _
            & " [DeletedBy] = @DeletedBy" _
        & " WHERE [ID] = @ID "
        Dim deleteCommand As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        deleteCommand.Parameters.AddWithValue("@DeletedBy", gUserName.ToString)
        SqlHelper.AddInt64ToCommand(deleteCommand, "@ID", id)

        ' Returns 1 when the ID exists and 0 otherwise. Deleting the same ID again still returns 1
        ' and refreshes DateDeleted and DeletedBy.
        Return deleteCommand.ExecuteNonQuery()
    End Function

End Class
End Namespace
