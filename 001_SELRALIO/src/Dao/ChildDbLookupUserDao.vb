' Reads and writes dbo.UserLogin rows as ChildDbLookupUser objects for a user lookup list. Every
' command runs on the connection and current transaction of the DatabaseManager given to the
' constructor, so calls made while that transaction is open take part in it. List and Find fill
' UserName with a composed display text rather than the stored login, through
' GetChildDbLookupUserFromReader. The dictionary is built from the list, Add writes the new
' identity back onto the object, and Update recognises the display text so a loaded object can be
' saved back without altering the login.
Imports SELRALIO.Models
Imports IxlaZo.Sql

Namespace Dao
	Public Class ChildDbLookupUserDao

        ' Don't change these, if you want to change the columns used,
        '  change the DB_COLS and pass in the changed array to the GetLoadFromReader
        '  function.
        Protected Const ADD_DB_COLS As String = "UserName"
        ''' <summary>
        ''' Display text: login, last name and first name, each NULL read as empty, plus '
        ''' (Inactive)' when Inactive is 1. For login u1, last Ln, first Fn, an active row gives 'u1
        ''' - Ln, Fn ' with a trailing space, and an inactive one gives 'u1 - Ln, Fn  (Inactive)'
        ''' with two spaces.
        ''' </summary>
        Protected Const DB_COLS As String = "UserID, " & _
            "Isnull(UserName,'') + ' - ' + Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + ' ' +  CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as UserName"

        ' -------------------------- INSTANCE MANAGEMENT ------------------------
        Protected dbManager As DatabaseManager
        Public Sub New(ByVal dbManager As DatabaseManager)
            Me.dbManager = dbManager
        End Sub

        ' --------------------------  LOAD FROM READER --------------------------
        ' Start by creating the GetChildDbLookupUserFromReader which will associate the columns from the reader
        '  to the object.
        Protected Function GetChildDbLookupUserFromReader(ByVal reader As SqlClient.SqlDataReader) As ChildDbLookupUser
            Dim objChildDbLookupUser As New ChildDbLookupUser

            objChildDbLookupUser.UserID = SqlHelper.GetIntegerFromDbCol(reader, "UserID")
            objChildDbLookupUser.UserName = SqlHelper.GetStringFromDbCol(reader, ADD_DB_COLS)

            Return objChildDbLookupUser
        End Function

        ' --------------------------  GET ALL --------------------------
        ' This will return all objects in the UserLogin table.
        Public Function ListChildDbLookupUsers() As IList(Of ChildDbLookupUser)
            Dim objChildDbLookupUser As ChildDbLookupUser
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String
            Dim reader As SqlClient.SqlDataReader = Nothing
            Dim lstChildDbLookupUsers As New List(Of ChildDbLookupUser)

            ' Repeats the DB_COLS expression inline; a change to the display format must also be
            ' made in FindChildDbLookupUserand in the UPDATE comparison, or saving a loaded object
            ' would overwrite the login with display text.
            strSql = "SELECT UserID, " & _
            "Isnull(UserName,'') + ' - ' + Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + ' ' +  CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as UserName FROM dbo.UserLogin ORDER BY UserName"
            ' Reader starts as Nothing so Finally can tell whether ExecuteReader was reached;
            ' closing it even when a read throws lets the shared connection run the next command.
            Try
                cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
                reader = cmd.ExecuteReader
                While reader.Read
                    objChildDbLookupUser = GetChildDbLookupUserFromReader(reader)
                    lstChildDbLookupUsers.Add(objChildDbLookupUser)
                End While
            Finally
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try

            Return lstChildDbLookupUsers
        End Function

        ''' <summary>
        ''' Keys users by UserID; an empty table gives an empty dictionary, and a repeated UserID
        ''' would make Dictionary.Add throw ArgumentException.
        ''' </summary>
        Public Function GetChildDbLookupUsersDictionary() As IDictionary(Of Integer, ChildDbLookupUser)
            Dim dictChildDbLookupUsers As New Dictionary(Of Integer, ChildDbLookupUser)
            Dim lstChildDbLookupUsers As IList(Of ChildDbLookupUser)
            Dim objChildDbLookupUser As ChildDbLookupUser

            lstChildDbLookupUsers = ListChildDbLookupUsers()

            For Each objChildDbLookupUser In lstChildDbLookupUsers
                dictChildDbLookupUsers.Add(objChildDbLookupUser.UserID, objChildDbLookupUser)
            Next

            Return dictChildDbLookupUsers
        End Function


        ' --------------------------  ADD --------------------------
        Public Function AddChildDbLookupUser(ByVal objChildDbLookupUser As ChildDbLookupUser) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim id As SqlClient.SqlCommand
            Dim intID As Decimal
            Dim strSql As String
            Dim intReturn As Integer

            strSql = "INSERT INTO dbo.UserLogin (" & _
                     "UserName) VALUES (" & _
                     "@UserName)"

            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddStringToCommand(cmd, "@UserName", objChildDbLookupUser.UserName)
            intReturn = cmd.ExecuteNonQuery()

            ' Reads the identity on the same connection and transaction right after the insert;
            ' @@IDENTITY arrives as Decimal and CType narrows it to Integer, throwing
            ' OverflowException beyond the Integer range.
            id = New SqlClient.SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            intID = id.ExecuteScalar
            objChildDbLookupUser.UserID = CType(intID, Integer)

            Return intReturn
        End Function

        ' --------------------------  UPDATE --------------------------
        Public Function UpdateChildDbLookupUser(ByVal objChildDbLookupUser As ChildDbLookupUser) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim sbSql As New Text.StringBuilder

            sbSql.Append("Update dbo.UserLogin ")
            ' A UserName equal to the row's display text (as loaded by Find or List) keeps the stored login.
            sbSql.Append(" SET UserName = CASE WHEN @UserName = Isnull(UserName,'') + ' - ' + Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + ' ' +  CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END THEN UserName ELSE @UserName END")
            sbSql.Append(" WHERE UserID = @UserID")

            cmd = New SqlClient.SqlCommand(sbSql.ToString(), dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddStringToCommand(cmd, "@UserName", objChildDbLookupUser.UserName)
            SqlHelper.AddIntegerToCommand(cmd, "@UserID", objChildDbLookupUser.UserID)

            Return cmd.ExecuteNonQuery
        End Function

        ' --------------------------  FIND --------------------------
        Public Function FindChildDbLookupUser(ByVal userID As Integer) As ChildDbLookupUser
            Dim objChildDbLookupUser As ChildDbLookupUser
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String
            Dim reader As SqlClient.SqlDataReader = Nothing

            strSql = "SELECT UserID, " & _
            "Isnull(UserName,'') + ' - ' + Isnull(LastName,'') + ', ' + Isnull(FirstName,'') + ' ' +  CASE [Inactive] WHEN 1 THEN ' (Inactive)' ELSE '' END as UserName FROM dbo.UserLogin " & _
            " WHERE UserID = @UserID"

            Try
                cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
                SqlHelper.AddIntegerToCommand(cmd, "@UserID", userID)
                reader = cmd.ExecuteReader
                If reader.Read Then
                    objChildDbLookupUser = GetChildDbLookupUserFromReader(reader)
                Else
                    objChildDbLookupUser = Nothing
                End If
            Finally
                If reader IsNot Nothing Then
                    reader.Close()
                End If
            End Try

            Return objChildDbLookupUser
        End Function

        ' --------------------------  DELETE --------------------------
        Public Function DeleteChildDbLookupUser(ByVal userID As Integer) As Integer
            Dim cmd As SqlClient.SqlCommand
            Dim strSql As String

            strSql = "DELETE FROM dbo.UserLogin " & _
                     " WHERE UserID = @UserID"

            cmd = New SqlClient.SqlCommand(strSql, dbManager.GetSqlConnection(), dbManager.CurrentSqlTransaction)
            SqlHelper.AddIntegerToCommand(cmd, "@UserID", userID)

            Return cmd.ExecuteNonQuery
        End Function

    End Class

End Namespace
