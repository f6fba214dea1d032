' Reads and writes dbo.Child_NoteEvent rows as ChildNoteEvent objects holding an EventID and an
' EventDesc. Commands run on the connection and current transaction of the DatabaseManager passed
' to the constructor. List and Find map rows through GetChildNoteEventFromReader, the dictionary
' is built from the list, Add stores the new identity back on the object, and Delete refuses to
' remove the row with EventID 1.
Imports SELRALIO.Models
Imports IxlaZo.Sql

Namespace Dao
	Public Class ChildNoteEventDao

        ' Don't change these, if you want to change the columns used,
        '  change the DB_COLS and pass in the changed array to the GetLoadFromReader
        '  function.
        Protected Const ADD_DB_COLS As String = "EventDesc"
        ''' <summary>
        ''' Columns selected by List and Find; a column added here reaches the object only if
        ''' GetChildNoteEventFromReader also reads it.
        ''' </summary>
        Protected Const DB_COLS As String = "EventID, " & _
            "EventDesc"

        ' -------------------------- INSTANCE MANAGEMENT ------------------------
        Protected dbManager As DatabaseManager
        Public Sub New(ByVal dbManager As DatabaseManager)
            Me.dbManager = dbManager
        End Sub

        ' --------------------------  LOAD FROM READER --------------------------
        ' Start by creating the GetChildNoteEventFromReader which will associate the columns from the reader
        '  to the object.
        Protected Function GetChildNoteEventFromReader(ByVal reader As SqlClient.SqlDataReader) As ChildNoteEvent
            Dim objChildNoteEvent As New ChildNoteEvent

            objChildNoteEvent.EventID = SqlHelper.GetIntegerFromDbCol(reader, "EventID")
            objChildNoteEvent.EventDesc = SqlHelper.GetStringFromDbCol(reader, ADD_DB_COLS)

            Return objChildNoteEvent
        End Function

        ' --------------------------  GET ALL --------------------------
        ' This will return all objects in the Child_NoteEvent table.
        Public Function ListChildNoteEvents() As IList(Of ChildNoteEvent)
            Dim objChildNoteEvent As ChildNoteEvent
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String
            Dim reader As SqlClient.SqlDataReader = Nothing
            Dim lstChildNoteEvents As New List(Of ChildNoteEvent)

            strSql = "SELECT " & DB_COLS & " FROM dbo.Child_NoteEvent "

            ' Orders by PositionID, which is not in DB_COLS, so the list follows the table's
            ' stored position while the objects carry no position value.
            strSql = strSql & "ORDER BY PositionID "

            ' Reader is closed in Finally even if a read throws, freeing the shared connection for
            ' the next command; starting it as Nothing keeps the check valid when the command
            ' fails before ExecuteReader.
            Try
                cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
                reader = cmd.ExecuteReader
                While reader.Read
                    objChildNoteEvent = GetChildNoteEventFromReader(reader)
                    lstChildNoteEvents.Add(objChildNoteEvent)
                End While
            Finally
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try

            Return lstChildNoteEvents
        End Function

        ''' <summary>
        ''' Keys events by EventID; an empty table gives an empty dictionary, and a repeated EventID
        ''' would make Dictionary.Add throw ArgumentException.
        ''' </summary>
        Public Function GetChildNoteEventsDictionary() As IDictionary(Of Integer, ChildNoteEvent)
            Dim dictChildNoteEvents As New Dictionary(Of Integer, ChildNoteEvent)
            Dim lstChildNoteEvents As IList(Of ChildNoteEvent)
            Dim objChildNoteEvent As ChildNoteEvent

            lstChildNoteEvents = ListChildNoteEvents()

            For Each objChildNoteEvent In lstChildNoteEvents
                dictChildNoteEvents.Add(objChildNoteEvent.EventID, objChildNoteEvent)
            Next

            Return dictChildNoteEvents
        End Function


        ' --------------------------  ADD --------------------------
        Public Function AddChildNoteEvent(ByVal objChildNoteEvent As ChildNoteEvent) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim id As SqlClient.SqlCommand
            Dim intID As Decimal
            Dim strSql As String
            Dim intReturn As Integer

            strSql = "INSERT INTO dbo.Child_NoteEvent (" & _
                     "EventDesc) VALUES (" & _
                     "@EventDesc)"

            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddStringToCommand(cmd, "@EventDesc", objChildNoteEvent.EventDesc)
            intReturn = cmd.ExecuteNonQuery()

            ' Reads the new identity within the same transaction; @@IDENTITY arrives as Decimal
            ' and CType narrows it to Integer, throwing OverflowException beyond Integer.MaxValue.
            id = New SqlClient.SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            intID = id.ExecuteScalar
            objChildNoteEvent.EventID = CType(intID, Integer)

            Return intReturn
        End Function

        ' --------------------------  UPDATE --------------------------
        Public Function UpdateChildNoteEvent(ByVal objChildNoteEvent As ChildNoteEvent) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim sbSql As New Text.StringBuilder

            sbSql.Append("Update dbo.Child_NoteEvent ")
            sbSql.Append(" SET EventDesc = @EventDesc")
            sbSql.Append(" WHERE EventID = @EventID")

            cmd = New SqlClient.SqlCommand(sbSql.ToString(), dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddStringToCommand(cmd, "@EventDesc", objChildNoteEvent.EventDesc)
            SqlHelper.AddIntegerToCommand(cmd, "@EventID", objChildNoteEvent.EventID)

            Return cmd.ExecuteNonQuery
        End Function

        ' --------------------------  FIND --------------------------
        Public Function FindChildNoteEvent(ByVal eventID As Integer) As ChildNoteEvent
            Dim objChildNoteEvent As ChildNoteEvent
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String
            Dim reader As SqlClient.SqlDataReader = Nothing

            strSql = "SELECT " & DB_COLS & " FROM dbo.Child_NoteEvent " & _
                " WHERE EventID = @EventID"

            Try
                cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
                SqlHelper.AddIntegerToCommand(cmd, "@EventID", eventID)
                reader = cmd.ExecuteReader
                If reader.Read Then
                    objChildNoteEvent = GetChildNoteEventFromReader(reader)
                Else
                    objChildNoteEvent = Nothing
                End If
            Finally
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try

            Return objChildNoteEvent
        End Function

        ' --------------------------  DELETE --------------------------

        Public Function DeleteChildNoteEvent(ByVal eventID As Integer) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String

            ' EventID 1 is excluded, so it is never deleted here: DeleteChildNoteEvent(1) returns
            ' 0 whether or not that row exists, while an existing id such as 5 returns 1.
            strSql = "DELETE FROM dbo.Child_NoteEvent " & _
                     " WHERE EventID <> 1 AND  EventID = @EventID"

            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddIntegerToCommand(cmd, "@EventID", eventID)

            Return cmd.ExecuteNonQuery
        End Function

    End Class

End Namespace
