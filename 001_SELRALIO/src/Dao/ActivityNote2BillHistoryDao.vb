' Reads and writes rows of dbo.ActivityNote2Bill as ActivityNote2BillHistory objects, using the
' DatabaseManager handed to the constructor. Every command is built on that manager's connection
' and its current transaction, so each call joins whatever transaction the caller has open. All
' reads pass through GetActivityNote2BillHistoryFromReader, which maps one reader row. The two
' list methods are limited to the child held in gSelectingChildID and skip rows whose Deleted flag
' is nonzero, and the dictionary methods key those lists by BillNum. Add, update, find and delete
' each address a single row by BillNum, and Add writes the generated BillNum back onto the object
' it was given.
Imports System.Text
Imports SELRALIO.Models
Imports IxlaZo.Sql
Namespace Dao
Public Class ActivityNote2BillHistoryDao
    Protected Const ADD_DB_COLS As String = "ChildID, LastName, FirstName, IFSPID, ServiceID, SvcName, ClinicianID, SCID, SCName, DateSvc, TotalMinutes, TotalUnits, BillStatus, DateBilled, BillingID, SessionID, DateCreated, BillDesc, ErrorID, ErrorDesc, Comment"
    ''' <summary>
    ''' Select list shared by every SELECT in this class. GetActivityNote2BillHistoryFromReader
    ''' looks columns up by name, so each column it reads must appear here or the mapping fails at
    ''' run time.
    ''' </summary>
    Protected Const DB_COLS As String = "BillNum, ChildID, LastName, FirstName, IFSPID, ServiceID, SvcName, ClinicianID, SCID, SCName, DateSvc, TotalMinutes, TotalUnits, BillStatus, DateBilled, BillingID, SessionID, DateCreated, BillDesc, ErrorID, ErrorDesc, Comment"
    ''' <summary>
    ''' Supplies both the connection and the current transaction for every command, so all work here
    ''' takes part in the caller's transaction.
    ''' </summary>
    Protected dbManager As DatabaseManager

    ''' <summary>
    ''' Only stores the manager. The connection and transaction are fetched from it again for each
    ''' command rather than cached.
    ''' </summary>
    Public Sub New(ByVal dbManager As DatabaseManager)
        MyBase.New()
        Me.dbManager = dbManager
    End Sub

    ''' <summary>
    ''' Maps the reader's current row, so the caller must already have called Read and got True.
    ''' BillNum is the only column read as a plain Int64. The other numeric and date columns use
    ''' SqlHelper2's nullable readers, so a database NULL comes back as Nothing instead of a default
    ''' value.
    ''' </summary>
    Protected Function GetActivityNote2BillHistoryFromReader(ByVal reader As SqlClient.SqlDataReader) As ActivityNote2BillHistory
        Dim objActivityNote2BillHistory As New ActivityNote2BillHistory
        With objActivityNote2BillHistory
            ' This key is what the dictionaries, UpdateActivityNote2BillHistory,
            ' FindActivityNote2BillHistory and DeleteActivityNote2BillHistory all rely on.
            .BillNum = SqlHelper.GetInt64FromDbCol(reader, "BillNum")
            .ChildID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "ChildID")
            .LastName = SqlHelper.GetStringFromDbCol(reader, "LastName")
            .FirstName = SqlHelper.GetStringFromDbCol(reader, "FirstName")
            .IFSPID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "IFSPID")
            .ServiceID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "ServiceID")
            .SvcName = SqlHelper.GetStringFromDbCol(reader, "SvcName")
            .ClinicianID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "ClinicianID")
            .SCID = SqlHelper.GetStringFromDbCol(reader, "SCID")
            .SCName = SqlHelper.GetStringFromDbCol(reader, "SCName")
            .DateSvc = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateSvc")
            .TotalMinutes = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "TotalMinutes")
            .TotalUnits = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "TotalUnits")
            .BillStatus = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "BillStatus")
            .DateBilled = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateBilled")
            .BillingID = SqlHelper2.GetNullableOfInt64FromDbCol(reader, "BillingID")
            .SessionID = SqlHelper.GetStringFromDbCol(reader, "SessionID")
            .DateCreated = SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateCreated")
            .BillDesc = SqlHelper.GetStringFromDbCol(reader, "BillDesc")
            .ErrorID = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "ErrorID")
            .ErrorDesc = SqlHelper.GetStringFromDbCol(reader, "ErrorDesc")
            .Comment = SqlHelper.GetStringFromDbCol(reader, "Comment")
        End With
        Return objActivityNote2BillHistory
    End Function

    ''' <summary>
    ''' Returns every non-deleted row for the child in gSelectingChildID, with no row cap, unlike
    ''' the search overload. The list is empty when nothing matches.
    ''' </summary>
    Public Function ListActivityNote2BillsHistory() As IList(Of ActivityNote2BillHistory)
        Dim reader As SqlClient.SqlDataReader = Nothing
        Dim results As New List(Of ActivityNote2BillHistory)
        ' The child filter is built from the text form of gSelectingChildID, so this query follows
        ' whichever child that global holds at call time. Newest DateCreated comes first, and
        ' BillNum DESC orders rows that share the same DateCreated.
        Dim listCommand As New SqlClient.SqlCommand("SELECT " & DB_COLS & " FROM dbo.ActivityNote2Bill " & " WHERE [Deleted] = 0 " & " AND ChildID = " & gSelectingChildID.ToString & " ORDER BY DateCreated DESC, BillNum DESC ", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        Try
            'Create and execute your SqlCommand
            reader = listCommand.ExecuteReader()
            'get your Model objects and add them to your results
            While reader.Read()
                ' Each row becomes a new object, and the list keeps the query's ordering.
                results.Add(GetActivityNote2BillHistoryFromReader(reader))
            End While
        Finally
            'make sure to close your reader
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
        Return results
    End Function

    ''' <summary>
    ''' Indexes the unfiltered, uncapped list by BillNum. Dictionary.Add throws ArgumentException if
    ''' two rows share a BillNum, and the dictionary keeps no ordering.
    ''' </summary>
    Public Function GetActivityNote2BillsHistoryDictionary() As IDictionary(Of Int64, ActivityNote2BillHistory)
        Dim objDictionary As New Dictionary(Of Int64, ActivityNote2BillHistory)
        Dim objactivityNote2Bill As ActivityNote2BillHistory
        Dim objList As IList(Of ActivityNote2BillHistory) = ListActivityNote2BillsHistory()
        For Each objactivityNote2Bill In objList
            ' Add, not the indexer, so a repeated key raises an error instead of silently
            ' replacing the earlier row.
            objDictionary.Add(objactivityNote2Bill.BillNum, objactivityNote2Bill)
        Next
        Return objDictionary
    End Function

    ''' <summary>
    ''' Builds a filtered query from whichever criteria are not Nothing. The results always stay
    ''' within the non-deleted rows of the child in gSelectingChildID and are capped at 1000. Text
    ''' criteria match substrings with LIKE, and other criteria match by equality.
    ''' </summary>
    Public Function ListActivityNote2BillsHistory(ByVal searchParams As ActivityNote2BillHistorySearchCriteria) As IList(Of ActivityNote2BillHistory)
        Dim reader As SqlClient.SqlDataReader = Nothing
        Dim results As New List(Of ActivityNote2BillHistory)
        Dim bFirstParam As Boolean = True
        Dim comparitor As String
        ' MatchAll decides whether the optional criteria must all hold (AND) or whether any one is
        ' enough (OR). Either way they are grouped under the fixed filters.
        If searchParams.MatchAll Then
            comparitor = " AND "
        Else
            comparitor = " OR "
        End If
        ' This fixed prefix always applies, whatever criteria are given. TOP 1000 caps the result,
        ' and the cap applies after the ORDER BY added below.
        Dim strSQL As String = "SELECT Top 1000 " & DB_COLS & " FROM dbo.ActivityNote2Bill " & " WHERE [Deleted] = 0 " & " AND ChildID = " & gSelectingChildID.ToString
        ' Records where the optional clauses start, so the later slice can find and remove the
        ' first joiner.
        Dim intFixedLen As Integer = strSQL.Length
        ' Forcing False makes every clause, including the first, start with comparitor rather than
        ' WHERE. The slice below depends on that exact prefix.
        bFirstParam = False
        If searchParams.BillNum IsNot Nothing Then
            ' Each criterion that is set appends one clause. Its parameter is added later under
            ' the same condition, so adding a criterion means changing both places in step.
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "BillNum = @BillNum"
            bFirstParam = False
        End If
        If searchParams.ChildID IsNot Nothing Then
            ' This is ANDed with the fixed ChildID filter above. With MatchAll set, a value other
            ' than gSelectingChildID therefore returns no rows.
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "ChildID = @ChildID"
            bFirstParam = False
        End If
        If searchParams.LastName IsNot Nothing Then
            ' Text criteria use LIKE. The % wildcards are added when the parameter is bound, not
            ' here.
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "LastName LIKE @LastName"
            bFirstParam = False
        End If
        If searchParams.FirstName IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "FirstName LIKE @FirstName"
            bFirstParam = False
        End If
        If searchParams.IFSPID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "IFSPID = @IFSPID"
            bFirstParam = False
        End If
        If searchParams.ServiceID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "ServiceID = @ServiceID"
            bFirstParam = False
        End If
        If searchParams.SvcName IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "SvcName LIKE @SvcName"
            bFirstParam = False
        End If
        If searchParams.ClinicianID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "ClinicianID = @ClinicianID"
            bFirstParam = False
        End If
        If searchParams.SCID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "SCID LIKE @SCID"
            bFirstParam = False
        End If
        If searchParams.SCName IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "SCName LIKE @SCName"
            bFirstParam = False
        End If
        If searchParams.DateSvc IsNot Nothing Then
            ' DATEDIFF in days equals 0 when both values fall on the same calendar date, so the
            ' time of day on either side is ignored.
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "DATEDIFF(d, DateSvc, @DateSvc) = 0 "
            bFirstParam = False
        End If
        If searchParams.TotalMinutes IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "TotalMinutes = @TotalMinutes"
            bFirstParam = False
        End If
        If searchParams.TotalUnits IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "TotalUnits = @TotalUnits"
            bFirstParam = False
        End If
        If searchParams.BillStatus IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "BillStatus = @BillStatus"
            bFirstParam = False
        End If
        If searchParams.DateBilled IsNot Nothing Then
            ' DateBilled, like DateCreated below, is compared exactly, so the time portion must
            ' match too.
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "DateBilled = @DateBilled"
            bFirstParam = False
        End If
        If searchParams.BillingID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "BillingID = @BillingID"
            bFirstParam = False
        End If
        If searchParams.SessionID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "SessionID LIKE @SessionID"
            bFirstParam = False
        End If
        If searchParams.DateCreated IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "DateCreated = @DateCreated"
            bFirstParam = False
        End If
        If searchParams.BillDesc IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "BillDesc LIKE @BillDesc"
            bFirstParam = False
        End If
        If searchParams.ErrorID IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "ErrorID = @ErrorID"
            bFirstParam = False
        End If
        If searchParams.ErrorDesc IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "ErrorDesc LIKE @ErrorDesc"
            bFirstParam = False
        End If
        If searchParams.Comment IsNot Nothing Then
            strSQL = strSQL & IIf(bFirstParam, " WHERE ", comparitor) & "Comment LIKE @Comment"
            bFirstParam = False
        End If
        ' Drops the leading joiner and brackets the rest. For example, with MatchAll and LastName
        ' plus BillStatus set, the tail " AND LastName LIKE @LastName AND BillStatus =
        ' @BillStatus" loses its first 5 characters and becomes " AND (LastName LIKE @LastName AND
        ' BillStatus = @BillStatus)". With OR the first 4 are dropped, giving " AND (... OR ...)",
        ' so the OR never escapes the Deleted and child filters.
        If strSQL.Length > intFixedLen Then
            strSQL = strSQL.Substring(0, intFixedLen) & " AND (" & strSQL.Substring(intFixedLen + comparitor.Length) & ")"
        End If
        ' This ordering differs from the unfiltered list's. With no criteria set, the query is
        ' just the fixed prefix plus this ORDER BY.
        strSQL = strSQL & " ORDER BY SCName, LastName, FirstName, DateSvc"
        Try
            ' Parameters are bound under the same conditions as the clauses above. A clause
            ' without its parameter fails at execution because its variable is undeclared.
            Dim findCommand As New SqlClient.SqlCommand(strSQL, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            If searchParams.BillNum IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@BillNum", searchParams.BillNum)
            End If
            If searchParams.ChildID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@ChildID", searchParams.ChildID)
            End If
            If searchParams.LastName IsNot Nothing Then
                ' Wrapping the value in % turns it into a substring match. Any % or _ already in
                ' the input is also treated as a LIKE wildcard.
                SqlHelper.AddStringToCommand(findCommand, "@LastName", "%" & searchParams.LastName & "%")
            End If
            If searchParams.FirstName IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@FirstName", "%" & searchParams.FirstName & "%")
            End If
            If searchParams.IFSPID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@IFSPID", searchParams.IFSPID)
            End If
            If searchParams.ServiceID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@ServiceID", searchParams.ServiceID)
            End If
            If searchParams.SvcName IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@SvcName", "%" & searchParams.SvcName & "%")
            End If
            If searchParams.ClinicianID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@ClinicianID", searchParams.ClinicianID)
            End If
            If searchParams.SCID IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@SCID", "%" & searchParams.SCID & "%")
            End If
            If searchParams.SCName IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@SCName", "%" & searchParams.SCName & "%")
            End If
            If searchParams.DateSvc IsNot Nothing Then
                ' Bound as a full DateTime. The DATEDIFF clause then uses only its date part.
                SqlHelper2.AddNullableOfDateTimeToCommand(findCommand, "@DateSvc", searchParams.DateSvc)
            End If
            If searchParams.TotalMinutes IsNot Nothing Then
                SqlHelper2.AddNullableOfInt32ToCommand(findCommand, "@TotalMinutes", searchParams.TotalMinutes)
            End If
            If searchParams.TotalUnits IsNot Nothing Then
                SqlHelper2.AddNullableOfInt32ToCommand(findCommand, "@TotalUnits", searchParams.TotalUnits)
            End If
            If searchParams.BillStatus IsNot Nothing Then
                SqlHelper2.AddNullableOfInt32ToCommand(findCommand, "@BillStatus", searchParams.BillStatus)
            End If
            If searchParams.DateBilled IsNot Nothing Then
                SqlHelper2.AddNullableOfDateTimeToCommand(findCommand, "@DateBilled", searchParams.DateBilled)
            End If
            If searchParams.BillingID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt64ToCommand(findCommand, "@BillingID", searchParams.BillingID)
            End If
            If searchParams.SessionID IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@SessionID", "%" & searchParams.SessionID & "%")
            End If
            If searchParams.DateCreated IsNot Nothing Then
                SqlHelper2.AddNullableOfDateTimeToCommand(findCommand, "@DateCreated", searchParams.DateCreated)
            End If
            If searchParams.BillDesc IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@BillDesc", "%" & searchParams.BillDesc & "%")
            End If
            If searchParams.ErrorID IsNot Nothing Then
                SqlHelper2.AddNullableOfInt32ToCommand(findCommand, "@ErrorID", searchParams.ErrorID)
            End If
            If searchParams.ErrorDesc IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@ErrorDesc", "%" & searchParams.ErrorDesc & "%")
            End If
            If searchParams.Comment IsNot Nothing Then
                SqlHelper.AddStringToCommand(findCommand, "@Comment", "%" & searchParams.Comment & "%")
            End If
            ' Runs inside the same Try, so the Finally block closes the reader on failure as well.
            reader = findCommand.ExecuteReader
            While reader.Read
                results.Add(GetActivityNote2BillHistoryFromReader(reader))
            End While
        Finally
            ' The same reader cleanup as in the unfiltered list.
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
        Return results
    End Function

    ''' <summary>
    ''' Keys the search results by BillNum, so it is subject to the same 1000-row cap and the same
    ''' exception on duplicate keys as the other dictionary method.
    ''' </summary>
    Public Function GetActivityNote2BillsHistoryDictionary(ByVal searchParams As ActivityNote2BillHistorySearchCriteria) As IDictionary(Of Int64, ActivityNote2BillHistory)
        Dim objDictionary As New Dictionary(Of Int64, ActivityNote2BillHistory)
        Dim objactivityNote2Bill As ActivityNote2BillHistory
        Dim objList As IList(Of ActivityNote2BillHistory) = ListActivityNote2BillsHistory(searchParams)
        For Each objactivityNote2Bill In objList
            objDictionary.Add(objactivityNote2Bill.BillNum, objactivityNote2Bill)
        Next
        Return objDictionary
    End Function

    ''' <summary>
    ''' Inserts one row from the object's fields, then reads the identity value the insert generated
    ''' into the object's BillNum. It returns the row count from the INSERT, not the new key.
    ''' </summary>
    Public Function AddActivityNote2BillHistory(ByVal objActivityNote2BillHistory As ActivityNote2BillHistory) As Integer
        Dim addCommand As SqlClient.SqlCommand
        ' BillNum is left out because the database assigns it. Nothing is written to Deleted here.
        Dim sqlQuery As String = "INSERT INTO dbo.ActivityNote2Bill (" & "ChildID, LastName, FirstName, IFSPID, ServiceID, SvcName, ClinicianID, SCID, SCName, DateSvc, TotalMinutes, TotalUnits, BillStatus, DateBilled, BillingID, SessionID, DateCreated, BillDesc, ErrorID, ErrorDesc, Comment" & ") VALUES (" & "@ChildID, @LastName, @FirstName, @IFSPID, @ServiceID, @SvcName, @ClinicianID, @SCID, @SCName, @DateSvc, @TotalMinutes, @TotalUnits, @BillStatus, @DateBilled, @BillingID, @SessionID, @DateCreated, @BillDesc, @ErrorID, @ErrorDesc, @Comment" & ")"
        addCommand = New SqlClient.SqlCommand(sqlQuery, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        ' Nothing values are sent through SqlHelper2's nullable binders, so unset fields are
        ' written as NULL.
        SqlHelper2.AddNullableOfInt64ToCommand(addCommand, "@ChildID", objActivityNote2BillHistory.ChildID)
        SqlHelper.AddStringToCommand(addCommand, "@LastName", objActivityNote2BillHistory.LastName)
        SqlHelper.AddStringToCommand(addCommand, "@FirstName", objActivityNote2BillHistory.FirstName)
        SqlHelper2.AddNullableOfInt64ToCommand(addCommand, "@IFSPID", objActivityNote2BillHistory.IFSPID)
        SqlHelper2.AddNullableOfInt64ToCommand(addCommand, "@ServiceID", objActivityNote2BillHistory.ServiceID)
        SqlHelper.AddStringToCommand(addCommand, "@SvcName", objActivityNote2BillHistory.SvcName)
        SqlHelper2.AddNullableOfInt64ToCommand(addCommand, "@ClinicianID", objActivityNote2BillHistory.ClinicianID)
        SqlHelper.AddStringToCommand(addCommand, "@SCID", objActivityNote2BillHistory.SCID)
        SqlHelper.AddStringToCommand(addCommand, "@SCName", objActivityNote2BillHistory.SCName)
        SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@DateSvc", objActivityNote2BillHistory.DateSvc)
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@TotalMinutes", objActivityNote2BillHistory.TotalMinutes)
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@TotalUnits", objActivityNote2BillHistory.TotalUnits)
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@BillStatus", objActivityNote2BillHistory.BillStatus)
        SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@DateBilled", objActivityNote2BillHistory.DateBilled)
        SqlHelper2.AddNullableOfInt64ToCommand(addCommand, "@BillingID", objActivityNote2BillHistory.BillingID)
        SqlHelper.AddStringToCommand(addCommand, "@SessionID", objActivityNote2BillHistory.SessionID)
        SqlHelper2.AddNullableOfDateTimeToCommand(addCommand, "@DateCreated", objActivityNote2BillHistory.DateCreated)
        SqlHelper.AddStringToCommand(addCommand, "@BillDesc", objActivityNote2BillHistory.BillDesc)
        SqlHelper2.AddNullableOfInt32ToCommand(addCommand, "@ErrorID", objActivityNote2BillHistory.ErrorID)
        SqlHelper.AddStringToCommand(addCommand, "@ErrorDesc", objActivityNote2BillHistory.ErrorDesc)
        SqlHelper.AddStringToCommand(addCommand, "@Comment", objActivityNote2BillHistory.Comment)
        ' The identity query below must run right after this insert, on the same connection and
        ' transaction, so that @@IDENTITY refers to this row.
        Dim rowsAffected As Integer = addCommand.ExecuteNonQuery()
        ' Capture the Identity Insert here
        Dim cmd As New SqlClient.SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        ' @@IDENTITY comes back as a numeric type, so it is read as Decimal and then converted to
        ' Int64.
        Dim rtn As Decimal = cmd.ExecuteScalar
        ' Writing the key back lets the caller pass the same object straight to
        ' UpdateActivityNote2BillHistory or DeleteActivityNote2BillHistory.
        objActivityNote2BillHistory.BillNum = Convert.ToInt64(rtn)
        Return rowsAffected
    End Function

    ''' <summary>
    ''' Overwrites every column except BillNum on the row whose BillNum matches the object. It
    ''' returns the number of rows changed, which is 0 when no row has that BillNum. The Deleted
    ''' flag is neither checked nor changed.
    ''' </summary>
    Public Function UpdateActivityNote2BillHistory(ByVal objActivityNote2BillHistory As ActivityNote2BillHistory) As Integer
        Dim sqlQuery As New StringBuilder
        sqlQuery.Append("Update dbo.ActivityNote2Bill ")
        sqlQuery.Append(" SET ChildID = @ChildID")
        sqlQuery.Append(", LastName = @LastName")
        sqlQuery.Append(", FirstName = @FirstName")
        sqlQuery.Append(", IFSPID = @IFSPID")
        sqlQuery.Append(", ServiceID = @ServiceID")
        sqlQuery.Append(", SvcName = @SvcName")
        sqlQuery.Append(", ClinicianID = @ClinicianID")
        sqlQuery.Append(", SCID = @SCID")
        sqlQuery.Append(", SCName = @SCName")
        sqlQuery.Append(", DateSvc = @DateSvc")
        sqlQuery.Append(", TotalMinutes = @TotalMinutes")
        sqlQuery.Append(", TotalUnits = @TotalUnits")
        sqlQuery.Append(", BillStatus = @BillStatus")
        sqlQuery.Append(", DateBilled = @DateBilled")
        sqlQuery.Append(", BillingID = @BillingID")
        sqlQuery.Append(", SessionID = @SessionID")
        sqlQuery.Append(", DateCreated = @DateCreated")
        sqlQuery.Append(", BillDesc = @BillDesc")
        sqlQuery.Append(", ErrorID = @ErrorID")
        sqlQuery.Append(", ErrorDesc = @ErrorDesc")
        sqlQuery.Append(", Comment = @Comment")
        sqlQuery.Append(" WHERE BillNum = @BillNum")
        Dim updateCommand As New SqlClient.SqlCommand(sqlQuery.ToString, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        ' Fields set to Nothing are written as NULL, so a partly filled object clears the columns
        ' it leaves empty.
        SqlHelper2.AddNullableOfInt64ToCommand(updateCommand, "@ChildID", objActivityNote2BillHistory.ChildID)
        SqlHelper.AddStringToCommand(updateCommand, "@LastName", objActivityNote2BillHistory.LastName)
        SqlHelper.AddStringToCommand(updateCommand, "@FirstName", objActivityNote2BillHistory.FirstName)
        SqlHelper2.AddNullableOfInt64ToCommand(updateCommand, "@IFSPID", objActivityNote2BillHistory.IFSPID)
        SqlHelper2.AddNullableOfInt64ToCommand(updateCommand, "@ServiceID", objActivityNote2BillHistory.ServiceID)
        SqlHelper.AddStringToCommand(updateCommand, "@SvcName", objActivityNote2BillHistory.SvcName)
        SqlHelper2.AddNullableOfInt64ToCommand(updateCommand, "@ClinicianID", objActivityNote2BillHistory.ClinicianID)
        SqlHelper.AddStringToCommand(updateCommand, "@SCID", objActivityNote2BillHistory.SCID)
        SqlHelper.AddStringToCommand(updateCommand, "@SCName", objActivityNote2BillHistory.SCName)
        SqlHelper2.AddNullableOfDateTimeToCommand(updateCommand, "@DateSvc", objActivityNote2BillHistory.DateSvc)
        SqlHelper2.AddNullableOfInt32ToCommand(updateCommand, "@TotalMinutes", objActivityNote2BillHistory.TotalMinutes)
        SqlHelper2.AddNullableOfInt32ToCommand(updateCommand, "@TotalUnits", objActivityNote2BillHistory.TotalUnits)
        SqlHelper2.AddNullableOfInt32ToCommand(updateCommand, "@BillStatus", objActivityNote2BillHistory.BillStatus)
        SqlHelper2.AddNullableOfDateTimeToCommand(updateCommand, "@DateBilled", objActivityNote2BillHistory.DateBilled)
        SqlHelper2.AddNullableOfInt64ToCommand(updateCommand, "@BillingID", objActivityNote2BillHistory.BillingID)
        SqlHelper.AddStringToCommand(updateCommand, "@SessionID", objActivityNote2BillHistory.SessionID)
        SqlHelper2.AddNullableOfDateTimeToCommand(updateCommand, "@DateCreated", objActivityNote2BillHistory.DateCreated)
        SqlHelper.AddStringToCommand(updateCommand, "@BillDesc", objActivityNote2BillHistory.BillDesc)
        SqlHelper2.AddNullableOfInt32ToCommand(updateCommand, "@ErrorID", objActivityNote2BillHistory.ErrorID)
        SqlHelper.AddStringToCommand(updateCommand, "@ErrorDesc", objActivityNote2BillHistory.ErrorDesc)
        SqlHelper.AddStringToCommand(updateCommand, "@Comment", objActivityNote2BillHistory.Comment)
        ' BillNum is bound only for the WHERE clause and is never part of SET, so an update cannot
        ' change a row's key.
        SqlHelper.AddInt64ToCommand(updateCommand, "@BillNum", objActivityNote2BillHistory.BillNum)
        Return updateCommand.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Looks up one row by BillNum alone, with no Deleted or child filter, so it can return rows
    ''' the list methods hide. It returns Nothing when no row matches.
    ''' </summary>
    Public Function FindActivityNote2BillHistory(ByVal billNum As Int64) As ActivityNote2BillHistory
        Dim reader As SqlClient.SqlDataReader = Nothing
        Try
            Dim findCommand As New SqlClient.SqlCommand("SELECT " & DB_COLS & " FROM dbo.ActivityNote2Bill " & " WHERE BillNum = @BillNum", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            SqlHelper.AddInt64ToCommand(findCommand, "@BillNum", billNum)
            reader = findCommand.ExecuteReader
            If reader.Read Then
                ' The row is mapped before the Finally block runs, so the reader is still open
                ' while its columns are read.
                Return GetActivityNote2BillHistoryFromReader(reader)
            End If
            ' Reached only when Read finds no row. The Finally block still closes the reader on
            ' this path.
            Return Nothing
        Finally
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Physically removes the row, whatever its Deleted flag, rather than flagging it. The return
    ''' value is the number of rows removed, which is 0 when the BillNum does not exist.
    ''' </summary>
    Public Function DeleteActivityNote2BillHistory(ByVal billNum As Int64) As Integer
        Dim deleteCommand As SqlClient.SqlCommand
        Dim sqlQuery As String = "DELETE FROM dbo.ActivityNote2Bill " & " WHERE BillNum = @BillNum"
        deleteCommand = New SqlClient.SqlCommand(sqlQuery, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
        SqlHelper.AddInt64ToCommand(deleteCommand, "@BillNum", billNum)
        Return deleteCommand.ExecuteNonQuery()
    End Function

End Class
End Namespace
