Imports SELRALIO.Models
Imports IxlaZo.Sql

Namespace Dao
	''' <summary>
	''' Data access for dbo.GotoSvcCoordTime, the service-coordination time composed for a billed
	''' activity. All commands share dbManager's connection and current transaction.
	''' </summary>
	Public Class GotoSvcCoordTimeDao

        ''' <summary>
        ''' The columns in DB_COLS are exactly the ones GetGotoSvcCoordTimeFromReader reads by name.
        ''' A new column must therefore be added here, in the reader and in AddParameters before it
        ''' is both read and written.
        ''' </summary>
        Protected Const DB_COLS As String = "Id, ActivityID, BillNum, NoteID, DateSvc, SvcTimeStart, " & _
            "SvcTimeEnd, SvcDuration, InternalNote, DateCreated"

        ' -------------------------- INSTANCE MANAGEMENT ------------------------
        Protected dbManager As DatabaseManager
        ''' <summary>
        ''' No connection is kept here. Each command takes dbManager's connection and current
        ''' transaction when it is built, so a call made while dbManager has a transaction open runs
        ''' inside it.
        ''' </summary>
        Public Sub New(ByVal dbManager As DatabaseManager)
            Me.dbManager = dbManager
        End Sub

        ' --------------------------  LOAD FROM READER --------------------------
        Protected Function GetGotoSvcCoordTimeFromReader(ByVal reader As SqlClient.SqlDataReader) As GotoSvcCoordTime
            Dim objGotoSvcCoordTime As New GotoSvcCoordTime

            ' Id and ActivityID are read as plain 64-bit values. The other numeric and date
            ' columns go through SqlHelper2's nullable readers, so a NULL there becomes an empty
            ' Nullable rather than zero or a default date.
            objGotoSvcCoordTime.Id = SqlHelper.GetInt64FromDbCol(reader, "Id")
            objGotoSvcCoordTime.ActivityID = SqlHelper.GetInt64FromDbCol(reader, "ActivityID")
            objGotoSvcCoordTime.BillNum = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "BillNum")
            objGotoSvcCoordTime.NoteID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "NoteID")
            objGotoSvcCoordTime.DateSvc = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateSvc")
            objGotoSvcCoordTime.SvcTimeStart = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "SvcTimeStart")
            objGotoSvcCoordTime.SvcTimeEnd = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "SvcTimeEnd")
            objGotoSvcCoordTime.SvcDuration = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "SvcDuration")
            objGotoSvcCoordTime.InternalNote = SqlHelper.GetStringFromDbCol(reader, "InternalNote")
            objGotoSvcCoordTime.DateCreated = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateCreated")

            Return objGotoSvcCoordTime
        End Function

        ' --------------------------  GET ALL --------------------------
        ' The times of the activity the list was opened for (gGotoActivityID), in time order.
        Public Function ListGotoSvcCoordTimes() As IList(Of GotoSvcCoordTime)
            Dim cmd As SqlClient.SqlCommand
            Dim reader As SqlClient.SqlDataReader = Nothing
            Dim lstGotoSvcCoordTimes As New List(Of GotoSvcCoordTime)

            ' Id is the last sort key, so rows with the same service date and start time still
            ' come back in a fixed order. In SQL Server NULLs sort first in ascending order, so
            ' rows with no DateSvc come at the top.
            Dim strSql As String = "SELECT " & DB_COLS & " FROM dbo.GotoSvcCoordTime " & _
                " WHERE ActivityID = @ActivityID ORDER BY DateSvc, SvcTimeStart, Id"

            Try
                cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
                ' The activity comes from the global gGotoActivityID rather than from a parameter,
                ' so the caller must set it first; its value at call time is used.
                SqlHelper.AddInt64ToCommand(cmd, "@ActivityID", gGotoActivityID)
                reader = cmd.ExecuteReader
                ' The reader stays open for the whole loop. The Finally block closes it even when
                ' mapping a row throws, so the shared connection is free again for the next
                ' command.
                While reader.Read
                    lstGotoSvcCoordTimes.Add(GetGotoSvcCoordTimeFromReader(reader))
                End While
            Finally
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try

            Return lstGotoSvcCoordTimes
        End Function

        ' --------------------------  ADD --------------------------
        ' The new Id, and the creation time when none was given, are written back into the object.
        Public Function AddGotoSvcCoordTime(ByVal objGotoSvcCoordTime As GotoSvcCoordTime) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim id As SqlClient.SqlCommand
            Dim intReturn As Integer

            ' Now is the local clock of the machine running the program, not the database server's
            ' time.
            If Not objGotoSvcCoordTime.DateCreated.HasValue Then
                objGotoSvcCoordTime.DateCreated = Now
            End If

            Dim strSql As String = "INSERT INTO dbo.GotoSvcCoordTime (ActivityID, BillNum, NoteID, DateSvc, " & _
                "SvcTimeStart, SvcTimeEnd, SvcDuration, InternalNote, DateCreated) VALUES (@ActivityID, @BillNum, " & _
                "@NoteID, @DateSvc, @SvcTimeStart, @SvcTimeEnd, @SvcDuration, @InternalNote, @DateCreated)"

            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            AddParameters(cmd, objGotoSvcCoordTime)
            ' intReturn is the INSERT's affected-row count, and that count is what the method
            ' returns; the new key is fetched separately below.
            intReturn = cmd.ExecuteNonQuery()

            ' @@IDENTITY is read on the same connection and transaction directly after the insert,
            ' so it gives the last identity value generated there. The numeric scalar is converted
            ' with CLng.
            id = New SqlClient.SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            objGotoSvcCoordTime.Id = CLng(id.ExecuteScalar)

            Return intReturn
        End Function

        ' --------------------------  UPDATE --------------------------
        Public Function UpdateGotoSvcCoordTime(ByVal objGotoSvcCoordTime As GotoSvcCoordTime) As Integer
            Dim cmd As SqlClient.SqlCommand

            Dim strSql As String = "UPDATE dbo.GotoSvcCoordTime SET ActivityID = @ActivityID, BillNum = @BillNum, " & _
                "NoteID = @NoteID, DateSvc = @DateSvc, SvcTimeStart = @SvcTimeStart, SvcTimeEnd = @SvcTimeEnd, " & _
                "SvcDuration = @SvcDuration, InternalNote = @InternalNote, DateCreated = @DateCreated WHERE Id = @Id"

            ' Every column except Id is written from the object, DateCreated included. The object
            ' must therefore carry all the values to be kept, because none is left out of the SET
            ' list.
            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            AddParameters(cmd, objGotoSvcCoordTime)
            ' SqlClient binds parameters by name, so adding @Id after the shared ones does not
            ' matter to the statement.
            SqlHelper.AddInt64ToCommand(cmd, "@Id", objGotoSvcCoordTime.Id)

            ' Returns 0 when no row has this Id.
            Return cmd.ExecuteNonQuery
        End Function

        ''' <summary>
        ''' Insert and update share this routine, so both write the same nine columns with the same
        ''' helpers and the same null handling.
        ''' </summary>
        Private Sub AddParameters(ByVal cmd As SqlClient.SqlCommand, ByVal objGotoSvcCoordTime As GotoSvcCoordTime)
            SqlHelper.AddInt64ToCommand(cmd, "@ActivityID", objGotoSvcCoordTime.ActivityID)
            SqlHelper2.AddNullableOfInt64ToCommand(cmd, "@BillNum", objGotoSvcCoordTime.BillNum)
            SqlHelper2.AddNullableOfInt64ToCommand(cmd, "@NoteID", objGotoSvcCoordTime.NoteID)
            SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@DateSvc", objGotoSvcCoordTime.DateSvc)
            SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@SvcTimeStart", objGotoSvcCoordTime.SvcTimeStart)
            SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@SvcTimeEnd", objGotoSvcCoordTime.SvcTimeEnd)
            SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@SvcDuration", objGotoSvcCoordTime.SvcDuration)
            SqlHelper.AddStringToCommand(cmd, "@InternalNote", objGotoSvcCoordTime.InternalNote)
            SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@DateCreated", objGotoSvcCoordTime.DateCreated)
        End Sub

        ' --------------------------  DELETE --------------------------
        Public Function DeleteGotoSvcCoordTime(ByVal Id As Long) As Integer
            Dim cmd As SqlClient.SqlCommand

            ' Deletes by Id alone and returns the affected-row count, which is 0 when no row
            ' matches.
            cmd = New SqlClient.SqlCommand("DELETE FROM dbo.GotoSvcCoordTime WHERE Id = @Id", _
                dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddInt64ToCommand(cmd, "@Id", Id)

            Return cmd.ExecuteNonQuery
        End Function

    End Class

End Namespace
