Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Text
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Data access for the SvcCoord table: it maps each row to a SvcCoord object and supports listing,
''' criteria search, lookup by ID, insert, update and delete. Every command runs on the connection
''' and current transaction of the shared DatabaseManager, so calls made inside a caller's
''' transaction commit or roll back with it.
''' </summary>
Public Class SvcCoordDao
	''' <summary>
	''' The column list for inserts, without SvcCoordID, because the database assigns that key and
	''' AddSvcCoord reads it back afterwards.
	''' </summary>
	Protected Const ADD_DB_COLS As String = "SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2"
	''' <summary>
	''' The same columns as ADD_DB_COLS with the SvcCoordID key in front; it is the set the SELECT
	''' statements below read and GetSvcCoordFromReader expects.
	''' </summary>
	Protected Const DB_COLS As String = "SvcCoordID, SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2"

#Region " Contructors and property "

        ''' <summary>
        ''' Supplies the connection and the current transaction for every command in this class; the
        ''' DAO does not open, commit or close either of them.
        ''' </summary>
        Protected dbManager As IxlaZo.Sql.DatabaseManager
        ''' <summary>
        ''' The manager is stored as given, so the DAO sees whatever transaction the manager holds
        ''' when each method runs, not the one present at construction.
        ''' </summary>
        Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
                MyBase.New()
                Me.dbManager = dbManager
        End Sub

#End Region

#Region " Private and Protected Methods "

	' Create an instance of SvcCoord from the data in the 
	' current row of the supplied SqlDataReader. It is assumed that
	' the reader will have valid data (only separated out to reduce code duplication)
	Protected Function GetSvcCoordFromReader(ByVal reader As SqlDataReader) As SvcCoord
		' Columns are read by name, not by position, so a query that feeds this method may list
		' them in any order, but it must select every name used below.
		Dim objSvcCoord As New SvcCoord

			objSvcCoord.SvcCoordID = SqlHelper.GetInt64FromDbCol(reader, "SvcCoordID")
			objSvcCoord.Scid = SqlHelper.GetStringFromDbCol(reader, "SCID")
			objSvcCoord.LastName = SqlHelper.GetStringFromDbCol(reader, "LastName")
			objSvcCoord.FirstName = SqlHelper.GetStringFromDbCol(reader, "FirstName")
			objSvcCoord.Company = SqlHelper.GetStringFromDbCol(reader, "Company")
			objSvcCoord.Add1 = SqlHelper.GetStringFromDbCol(reader, "Add1")
			objSvcCoord.Add2 = SqlHelper.GetStringFromDbCol(reader, "Add2")
			objSvcCoord.City = SqlHelper.GetStringFromDbCol(reader, "City")
			objSvcCoord.State = SqlHelper.GetStringFromDbCol(reader, "State")
			objSvcCoord.Zip = SqlHelper.GetStringFromDbCol(reader, "Zip")
			objSvcCoord.Phone1 = SqlHelper.GetStringFromDbCol(reader, "Phone1")
			objSvcCoord.Phone1Ext = SqlHelper.GetStringFromDbCol(reader, "Phone1Ext")
			objSvcCoord.Phone2 = SqlHelper.GetStringFromDbCol(reader, "Phone2")
			objSvcCoord.Phone2Ext = SqlHelper.GetStringFromDbCol(reader, "Phone2Ext")
			objSvcCoord.Fax = SqlHelper.GetStringFromDbCol(reader, "Fax")
			objSvcCoord.Cellular1 = SqlHelper.GetStringFromDbCol(reader, "Cellular1")
			objSvcCoord.Cellular2 = SqlHelper.GetStringFromDbCol(reader, "Cellular2")
			objSvcCoord.Email = SqlHelper.GetStringFromDbCol(reader, "Email")
			' IO is the only nullable numeric field, so a database NULL stays Nothing instead of
			' turning into zero.
			objSvcCoord.Io = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "IO")
			' Inactive is read as a plain Boolean, unlike the nullable Inactive filter in the
			' search criteria.
			objSvcCoord.Inactive = SqlHelper.GetBooleanFromDbCol(reader, "Inactive")
			objSvcCoord.UserName = SqlHelper.GetStringFromDbCol(reader, "UserName")
			objSvcCoord.Password = SqlHelper.GetStringFromDbCol(reader, "Password")
			objSvcCoord.Note1 = SqlHelper.GetStringFromDbCol(reader, "Note1")
			objSvcCoord.Note2 = SqlHelper.GetStringFromDbCol(reader, "Note2")

		Return objSvcCoord
	End Function


#End Region

#Region " Methods to Access Database "

	''' <summary>
	''' Returns coordinators in last-name, first-name order, or an empty list when no row passes the
	''' filters.
	''' </summary>
	Public Function ListSvcCoords() As IList(Of SvcCoord)
		Dim dtr As SqlDataReader = Nothing

		Try
			Dim svcCoordList As New List(Of SvcCoord)

			Dim sql As String = "SELECT SvcCoordID, SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2 FROM SvcCoord "
            ' Rows with an ID of 1 or lower are always left out of this listing, while
            ' FindSvcCoord and DeleteSvcCoord still reach them.
            sql &= " Where SvcCoordID > 1 "
            ' When gActiveSvcCoord is 1, inactive coordinators are hidden as well; any other value
            ' lists active and inactive rows alike.
            If gActiveSvcCoord = 1 Then
                sql &= " and Inactive = 0 "
            End If
             sql &= " ORDER BY LastName, FirstName"


			' Passing CurrentSqlTransaction lets the query see rows that the caller's open
			' transaction has written but not yet committed.
			Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

			dtr = cmd.ExecuteReader()

			' Each row becomes a new SvcCoord before the reader moves on, because the reader holds
			' only the current row.
			Do While dtr.Read()
				svcCoordList.Add(GetSvcCoordFromReader(dtr))
			Loop

			Return svcCoordList
		Finally
			' The reader is closed even when Read or the mapping throws; an open reader would
			' block the next command on the same connection.
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Builds a lookup keyed by SvcCoordID from the unfiltered listing, so it carries the same ID
	''' &gt; 1 and gActiveSvcCoord filters. Dictionary.Add throws if two rows share an ID.
	''' </summary>
	Public Function GetSvcCoordsDictionary() As IDictionary(Of Long, SvcCoord)
		Dim dictSvcCoords As New Dictionary(Of Long, SvcCoord)
		Dim svcCoordList As IList(Of SvcCoord) = ListSvcCoords()
		For Each objSvcCoord As SvcCoord In svcCoordList
			' Add rather than the indexer, so a repeated ID raises an error instead of silently
			' replacing the earlier entry.
			dictSvcCoords.Add(objSvcCoord.SvcCoordID, objSvcCoord)
		Next
		Return dictSvcCoords
	End Function

	''' <summary>
	''' Builds one WHERE clause from whichever criteria are set: Nothing or no value skips a field.
	''' MatchAll decides whether the set criteria are joined with AND or with OR.
	''' </summary>
	Public Function ListSvcCoords(ByVal searchParams As SvcCoordSearchCriteria) As IList(Of SvcCoord)
		Dim dtr As SqlDataReader = Nothing

		Try
			Dim objSvcCoords As New List(Of SvcCoord)
			Dim first As Boolean = True 
			Dim combine As String

			' Every set criterion is joined with this word, so all of them must match under
			' MatchAll, and any one of them is enough otherwise.
			If searchParams.MatchAll Then
				combine = " AND "
			Else
				combine = " OR "
			End If

			Dim sql As String = "SELECT SvcCoordID, SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2 FROM SvcCoord "
            ' The same base filters as the parameterless ListSvcCoords; they always apply with
            ' AND, whatever MatchAll says.
            sql &= " Where SvcCoordID > 1 "
            If gActiveSvcCoord = 1 Then
                sql &= " And Inactive = 0 "
            End If

			' The criteria go in parentheses, so that Match Any does not let every coordinator through.
			sql &= " AND (" & IIf(searchParams.MatchAll, "1=1", "1=0")
			' With first already False, each criterion below is prefixed with combine, and the
			' seed 1=1 or 1=0 gives it a left operand. For example, MatchAll False with LastName
			' "Smi" and City "Aus" yields "AND (1=0 OR LastName LIKE @LastName OR City LIKE
			' @City)". With no criteria set, MatchAll True returns every row the base filters
			' allow, and MatchAll False returns none.
			first = False

			' The ID, IO and Inactive criteria compare for equality; the string criteria below use
			' LIKE for a substring match.
			If (searchParams.SvcCoordID.HasValue) Then
				sql &= IIf(first, " WHERE ", combine) & "SvcCoordID = @SvcCoordID"
				first = False
			End If

			' Only Nothing skips a string criterion. An empty string becomes the pattern "%%",
			' which matches every non-NULL value of that column.
			If (searchParams.Scid IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "SCID LIKE @SCID"
				first = False
			End If

			If (searchParams.LastName IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "LastName LIKE @LastName"
				first = False
			End If

			If (searchParams.FirstName IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "FirstName LIKE @FirstName"
				first = False
			End If

			If (searchParams.Company IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Company LIKE @Company"
				first = False
			End If

			If (searchParams.Add1 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Add1 LIKE @Add1"
				first = False
			End If

			If (searchParams.Add2 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Add2 LIKE @Add2"
				first = False
			End If

			If (searchParams.City IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "City LIKE @City"
				first = False
			End If

			If (searchParams.State IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "State LIKE @State"
				first = False
			End If

			If (searchParams.Zip IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Zip LIKE @Zip"
				first = False
			End If

			If (searchParams.Phone1 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Phone1 LIKE @Phone1"
				first = False
			End If

			If (searchParams.Phone1Ext IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Phone1Ext LIKE @Phone1Ext"
				first = False
			End If

			If (searchParams.Phone2 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Phone2 LIKE @Phone2"
				first = False
			End If

			If (searchParams.Phone2Ext IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Phone2Ext LIKE @Phone2Ext"
				first = False
			End If

			If (searchParams.Fax IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Fax LIKE @Fax"
				first = False
			End If

			If (searchParams.Cellular1 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Cellular1 LIKE @Cellular1"
				first = False
			End If

			If (searchParams.Cellular2 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Cellular2 LIKE @Cellular2"
				first = False
			End If

			If (searchParams.Email IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Email LIKE @Email"
				first = False
			End If

			If (searchParams.Io.HasValue) Then
				sql &= IIf(first, " WHERE ", combine) & "IO = @IO"
				first = False
			End If

			' When gActiveSvcCoord is 1 and MatchAll is True, searching with Inactive = True
			' yields "Inactive = 0 AND (1=1 AND Inactive = @Inactive)", so no row can match.
			If (searchParams.Inactive.HasValue) Then
				sql &= IIf(first, " WHERE ", combine) & "Inactive = @Inactive"
				first = False
			End If

			If (searchParams.UserName IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "UserName LIKE @UserName"
				first = False
			End If

			If (searchParams.Password IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Password LIKE @Password"
				first = False
			End If

			If (searchParams.Note1 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Note1 LIKE @Note1"
				first = False
			End If

			If (searchParams.Note2 IsNot Nothing) Then
				sql &= IIf(first, " WHERE ", combine) & "Note2 LIKE @Note2"
				first = False
			End If

                        ' Closes the parenthesis opened with the seed, so the ORDER BY falls
                        ' outside the grouped criteria.
                        sql &= ")"
                        sql &= " ORDER BY LastName, FirstName"

			Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

			' Each parameter block must test the same condition as its matching SQL block above. A
			' placeholder in the SQL with no parameter added makes the command fail when it runs.
			If (searchParams.SvcCoordID.HasValue) Then
				SqlHelper2.AddNullableOfInt64ToCommand(cmd, "@SvcCoordID", searchParams.SvcCoordID)
			End If

			If (searchParams.Scid IsNot Nothing) Then
				' The value is wrapped in % on both sides for a contains-match. Any % or _ the
				' caller types still acts as a LIKE wildcard, because the value is not escaped.
				SqlHelper.AddStringToCommand(cmd, "@SCID", "%" & searchParams.Scid & "%")
			End If

			If (searchParams.LastName IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@LastName", "%" & searchParams.LastName & "%")
			End If

			If (searchParams.FirstName IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@FirstName", "%" & searchParams.FirstName & "%")
			End If

			If (searchParams.Company IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Company", "%" & searchParams.Company & "%")
			End If

			If (searchParams.Add1 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Add1", "%" & searchParams.Add1 & "%")
			End If

			If (searchParams.Add2 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Add2", "%" & searchParams.Add2 & "%")
			End If

			If (searchParams.City IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@City", "%" & searchParams.City & "%")
			End If

			If (searchParams.State IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@State", "%" & searchParams.State & "%")
			End If

			If (searchParams.Zip IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Zip", "%" & searchParams.Zip & "%")
			End If

			If (searchParams.Phone1 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Phone1", "%" & searchParams.Phone1 & "%")
			End If

			If (searchParams.Phone1Ext IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Phone1Ext", "%" & searchParams.Phone1Ext & "%")
			End If

			If (searchParams.Phone2 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Phone2", "%" & searchParams.Phone2 & "%")
			End If

			If (searchParams.Phone2Ext IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Phone2Ext", "%" & searchParams.Phone2Ext & "%")
			End If

			If (searchParams.Fax IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Fax", "%" & searchParams.Fax & "%")
			End If

			If (searchParams.Cellular1 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Cellular1", "%" & searchParams.Cellular1 & "%")
			End If

			If (searchParams.Cellular2 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Cellular2", "%" & searchParams.Cellular2 & "%")
			End If

			If (searchParams.Email IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Email", "%" & searchParams.Email & "%")
			End If

			' IO and Inactive go through the nullable helpers, but they are added only when
			' HasValue is True, so a NULL value is never sent for them.
			If (searchParams.Io.HasValue) Then
				SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@IO", searchParams.Io)
			End If

			If (searchParams.Inactive.HasValue) Then
				SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Inactive", searchParams.Inactive)
			End If

			If (searchParams.UserName IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@UserName", "%" & searchParams.UserName & "%")
			End If

			If (searchParams.Password IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Password", "%" & searchParams.Password & "%")
			End If

			If (searchParams.Note1 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Note1", "%" & searchParams.Note1 & "%")
			End If

			If (searchParams.Note2 IsNot Nothing) Then
				SqlHelper.AddStringToCommand(cmd, "@Note2", "%" & searchParams.Note2 & "%")
			End If

			' Runs on the manager's connection and transaction; the Finally block closes the
			' reader whether the loop ends normally or throws.
			dtr = cmd.ExecuteReader()

			Do While dtr.Read()
				objSvcCoords.Add(GetSvcCoordFromReader(dtr))
			Loop

			Return objSvcCoords
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Applies the search to a keyed lookup. It throws on a duplicate ID, and it returns an empty
	''' dictionary when nothing matches.
	''' </summary>
	Public Function GetSvcCoordsDictionary(ByVal searchParams As SvcCoordSearchCriteria) As IDictionary(Of Long, SvcCoord)
		Dim dictSvcCoords As New Dictionary(Of Long, SvcCoord)
		Dim svcCoordList As IList(Of SvcCoord) = ListSvcCoords(searchParams)
		For Each objSvcCoord As SvcCoord In svcCoordList
			dictSvcCoords.Add(objSvcCoord.SvcCoordID, objSvcCoord)
		Next
		Return dictSvcCoords
	End Function

	''' <summary>
	''' Inserts the object's fields and returns the affected-row count from the INSERT. It then
	''' writes the new database key back into objSvcCoord.SvcCoordID, so the caller's object
	''' changes.
	''' </summary>
	Public Function AddSvcCoord(ByVal objSvcCoord As SvcCoord) As Integer
		' SvcCoordID is left out, since the database assigns it; it is read back after the insert.
		Dim sql As String = "INSERT INTO SvcCoord (SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2) VALUES (@SCID, @LastName, @FirstName, @Company, @Add1, @Add2, @City, @State, @Zip, @Phone1, @Phone1Ext, @Phone2, @Phone2Ext, @Fax, @Cellular1, @Cellular2, @Email, @IO, @Inactive, @UserName, @Password, @Note1, @Note2)"

        Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

		SqlHelper.AddStringToCommand(cmd, "@SCID", objSvcCoord.Scid)
		SqlHelper.AddStringToCommand(cmd, "@LastName", objSvcCoord.LastName)
		SqlHelper.AddStringToCommand(cmd, "@FirstName", objSvcCoord.FirstName)
		SqlHelper.AddStringToCommand(cmd, "@Company", objSvcCoord.Company)
		SqlHelper.AddStringToCommand(cmd, "@Add1", objSvcCoord.Add1)
		SqlHelper.AddStringToCommand(cmd, "@Add2", objSvcCoord.Add2)
		SqlHelper.AddStringToCommand(cmd, "@City", objSvcCoord.City)
		SqlHelper.AddStringToCommand(cmd, "@State", objSvcCoord.State)
		SqlHelper.AddStringToCommand(cmd, "@Zip", objSvcCoord.Zip)
		SqlHelper.AddStringToCommand(cmd, "@Phone1", objSvcCoord.Phone1)
		SqlHelper.AddStringToCommand(cmd, "@Phone1Ext", objSvcCoord.Phone1Ext)
		SqlHelper.AddStringToCommand(cmd, "@Phone2", objSvcCoord.Phone2)
		SqlHelper.AddStringToCommand(cmd, "@Phone2Ext", objSvcCoord.Phone2Ext)
		SqlHelper.AddStringToCommand(cmd, "@Fax", objSvcCoord.Fax)
		SqlHelper.AddStringToCommand(cmd, "@Cellular1", objSvcCoord.Cellular1)
		SqlHelper.AddStringToCommand(cmd, "@Cellular2", objSvcCoord.Cellular2)
		SqlHelper.AddStringToCommand(cmd, "@Email", objSvcCoord.Email)
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@IO", objSvcCoord.Io)
		SqlHelper.AddBooleanToCommand(cmd, "@Inactive", objSvcCoord.Inactive)
		SqlHelper.AddStringToCommand(cmd, "@UserName", objSvcCoord.UserName)
		SqlHelper.AddStringToCommand(cmd, "@Password", objSvcCoord.Password)
		SqlHelper.AddStringToCommand(cmd, "@Note1", objSvcCoord.Note1)
		SqlHelper.AddStringToCommand(cmd, "@Note2", objSvcCoord.Note2)

		' This count is what the method returns, normally 1; it is captured before the key lookup
		' runs.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' @@IDENTITY is read in the same session and transaction right after the INSERT, so it
		' returns the key that insert generated.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

		' SQL Server returns @@IDENTITY as a numeric value, which arrives as Decimal. If no
		' identity value exists in the session, the scalar is DBNull and CDec throws.
		Dim obj As Decimal = CDec(cmdGetId.ExecuteScalar())

		' Only after this line does the object carry its new key, ready for UpdateSvcCoord or
		' DeleteSvcCoord.
		objSvcCoord.SvcCoordID = Convert.ToInt64(obj)


		Return ret
	End Function

	''' <summary>
	''' Overwrites every column of the row whose ID matches objSvcCoord.SvcCoordID, so the object
	''' should be fully loaded, for example through FindSvcCoord, before it is changed. Returns 0
	''' when no row has that ID.
	''' </summary>
	Public Function UpdateSvcCoord(ByVal objSvcCoord As SvcCoord) As Integer
		Dim sql As New StringBuilder

			sql.Append("Update SvcCoord ")
			sql.Append(" SET SCID = @SCID")
			sql.Append(", LastName = @LastName")
			sql.Append(", FirstName = @FirstName")
			sql.Append(", Company = @Company")
			sql.Append(", Add1 = @Add1")
			sql.Append(", Add2 = @Add2")
			sql.Append(", City = @City")
			sql.Append(", State = @State")
			sql.Append(", Zip = @Zip")
			sql.Append(", Phone1 = @Phone1")
			sql.Append(", Phone1Ext = @Phone1Ext")
			sql.Append(", Phone2 = @Phone2")
			sql.Append(", Phone2Ext = @Phone2Ext")
			sql.Append(", Fax = @Fax")
			sql.Append(", Cellular1 = @Cellular1")
			sql.Append(", Cellular2 = @Cellular2")
			sql.Append(", Email = @Email")
			sql.Append(", IO = @IO")
			sql.Append(", Inactive = @Inactive")
			sql.Append(", UserName = @UserName")
			sql.Append(", Password = @Password")
			sql.Append(", Note1 = @Note1")
			sql.Append(", Note2 = @Note2")
			' Only the key selects the row, so an object whose SvcCoordID was never set from the
			' database updates nothing.
			sql.Append(" WHERE SvcCoordID = @SvcCoordID")

        Dim cmd As New SqlCommand(sql.ToString, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

		SqlHelper.AddStringToCommand(cmd, "@SCID", objSvcCoord.Scid)
		SqlHelper.AddStringToCommand(cmd, "@LastName", objSvcCoord.LastName)
		SqlHelper.AddStringToCommand(cmd, "@FirstName", objSvcCoord.FirstName)
		SqlHelper.AddStringToCommand(cmd, "@Company", objSvcCoord.Company)
		SqlHelper.AddStringToCommand(cmd, "@Add1", objSvcCoord.Add1)
		SqlHelper.AddStringToCommand(cmd, "@Add2", objSvcCoord.Add2)
		SqlHelper.AddStringToCommand(cmd, "@City", objSvcCoord.City)
		SqlHelper.AddStringToCommand(cmd, "@State", objSvcCoord.State)
		SqlHelper.AddStringToCommand(cmd, "@Zip", objSvcCoord.Zip)
		SqlHelper.AddStringToCommand(cmd, "@Phone1", objSvcCoord.Phone1)
		SqlHelper.AddStringToCommand(cmd, "@Phone1Ext", objSvcCoord.Phone1Ext)
		SqlHelper.AddStringToCommand(cmd, "@Phone2", objSvcCoord.Phone2)
		SqlHelper.AddStringToCommand(cmd, "@Phone2Ext", objSvcCoord.Phone2Ext)
		SqlHelper.AddStringToCommand(cmd, "@Fax", objSvcCoord.Fax)
		SqlHelper.AddStringToCommand(cmd, "@Cellular1", objSvcCoord.Cellular1)
		SqlHelper.AddStringToCommand(cmd, "@Cellular2", objSvcCoord.Cellular2)
		SqlHelper.AddStringToCommand(cmd, "@Email", objSvcCoord.Email)
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@IO", objSvcCoord.Io)
		SqlHelper.AddBooleanToCommand(cmd, "@Inactive", objSvcCoord.Inactive)
		SqlHelper.AddStringToCommand(cmd, "@UserName", objSvcCoord.UserName)
		SqlHelper.AddStringToCommand(cmd, "@Password", objSvcCoord.Password)
		SqlHelper.AddStringToCommand(cmd, "@Note1", objSvcCoord.Note1)
		SqlHelper.AddStringToCommand(cmd, "@Note2", objSvcCoord.Note2)
		' The key parameter is added last, but the parameters are matched by name, so their order
		' does not have to follow the SQL.
		SqlHelper.AddInt64ToCommand(cmd, "@SvcCoordID", objSvcCoord.SvcCoordID)

		' The affected-row count tells the caller whether a row with that ID existed: 1 if so, 0
		' if not.
		Dim ret As Integer = cmd.ExecuteNonQuery()


		Return ret
	End Function

	''' <summary>
	''' Looks up a single coordinator by key and returns Nothing when there is no such row. This
	''' lookup ignores the ID &gt; 1 and inactive filters that the list methods apply.
	''' </summary>
	Public Function FindSvcCoord(ByVal svcCoordID As Long) As SvcCoord
		Dim dtr As SqlDataReader = Nothing

		Try

			Dim sql As String = "SELECT SvcCoordID, SCID, LastName, FirstName, Company, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Fax, Cellular1, Cellular2, Email, IO, Inactive, UserName, Password, Note1, Note2 FROM SvcCoord " & _
				" WHERE SvcCoordID = @SvcCoordID"

			Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

			SqlHelper.AddInt64ToCommand(cmd, "@SvcCoordID", svcCoordID)

			dtr = cmd.ExecuteReader()

			' Only the first row is read; because the filter is on the key, at most one row is
			' expected.
			If dtr.Read() Then
				Return GetSvcCoordFromReader(dtr)
			Else
				Return Nothing
			End If
		Finally
			' The Return inside the Try runs GetSvcCoordFromReader first, and only then does this
			' Finally close the reader, so the mapping still sees an open reader.
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Deletes by key with no ID or inactive filter, and returns the affected-row count, which is 0
	''' when the ID does not exist.
	''' </summary>
	Public Function DeleteSvcCoord(ByVal svcCoordID As Long) As Integer
		Dim sql As String = "DELETE FROM SvcCoord " & _
		  " WHERE SvcCoordID = @SvcCoordID"

        Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)

		SqlHelper.AddInt64ToCommand(cmd, "@SvcCoordID", svcCoordID)
		' Runs inside the manager's current transaction, if one is open, so the delete can still
		' be rolled back by the caller.
		Return cmd.ExecuteNonQuery()
	End Function

#End Region

End Class
End Namespace
