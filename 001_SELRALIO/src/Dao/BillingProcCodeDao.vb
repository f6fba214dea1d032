Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes billing CPT (procedure) codes in Billing_ProcCode.
''' </summary>
Public Class BillingProcCodeDao
	''' <summary>
	''' One column list shared by both List queries; it must name every column
	''' GetBillingProcCodeFromReader reads, so a new field means changing both.
	''' </summary>
	Protected Const DB_COLS As String = "ProcID, ProcCode, ProcDesc, Slp, Pt, Ot, Si, Sw, Ft, Note"

	''' <summary>
	''' Supplies connection and current transaction; the insert and its identity read must share
	''' both.
	''' </summary>
	Protected dbManager As IxlaZo.Sql.DatabaseManager
	Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
		MyBase.New()
		Me.dbManager = dbManager
	End Sub

	''' <summary>
	''' Maps the current row; all ten columns in DB_COLS must be present.
	''' </summary>
	Protected Function GetBillingProcCodeFromReader(ByVal reader As SqlDataReader) As BillingProcCode
		Dim objBillingProcCode As New BillingProcCode
		objBillingProcCode.ProcID = SqlHelper.GetIntegerFromDbCol(reader, "ProcID")
		objBillingProcCode.ProcCode = SqlHelper.GetStringFromDbCol(reader, "ProcCode")
		objBillingProcCode.ProcDesc = SqlHelper.GetStringFromDbCol(reader, "ProcDesc")
		objBillingProcCode.Slp = SqlHelper.GetBooleanFromDbCol(reader, "Slp")
		objBillingProcCode.Pt = SqlHelper.GetBooleanFromDbCol(reader, "Pt")
		objBillingProcCode.Ot = SqlHelper.GetBooleanFromDbCol(reader, "Ot")
		objBillingProcCode.Si = SqlHelper.GetBooleanFromDbCol(reader, "Si")
		objBillingProcCode.Sw = SqlHelper.GetBooleanFromDbCol(reader, "Sw")
		objBillingProcCode.Ft = SqlHelper.GetBooleanFromDbCol(reader, "Ft")
		objBillingProcCode.Note = SqlHelper.GetStringFromDbCol(reader, "Note")
		Return objBillingProcCode
	End Function

	''' <summary>
	''' Both List overloads funnel through here, so mapping and closing the reader happen in one
	''' place; the command must already have text, connection and transaction set.
	''' </summary>
	Protected Function ReadBillingProcCodes(ByVal cmd As SqlCommand) As IList(Of BillingProcCode)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingProcCodes As New List(Of BillingProcCode)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingProcCodes.Add(GetBillingProcCodeFromReader(dtr))
			Loop
			Return billingProcCodes
		Finally
			If dtr IsNot Nothing Then
				' Closed in Finally so the shared connection is freed even when a read throws.
				dtr.Close()
			End If
		End Try
	End Function

	Public Function ListBillingProcCodes() As IList(Of BillingProcCode)
		' No filter: every procedure code, ordered by code text.
		Dim sql As String = "SELECT " & DB_COLS & " FROM Billing_ProcCode ORDER BY ProcCode"
		Return ReadBillingProcCodes(New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction))
	End Function

	''' <summary>
	''' Text criteria match anywhere in the column (LIKE); MatchAll joins them with AND, else OR.
	''' No criterion set lists every code.
	''' </summary>
	Public Function ListBillingProcCodes(ByVal searchParams As BillingProcCodeSearchCriteria) As IList(Of BillingProcCode)
		' IIf returns Object, converted to String here; e.g. MatchAll = False with ProcCode and
		' Slp set gives "ProcCode LIKE @ProcCode OR Slp = @Slp".
		Dim combine As String = IIf(searchParams.MatchAll, " AND ", " OR ")
		Dim where As New List(Of String)
		' Built empty: parameters are added while the conditions are collected, and text,
		' connection and transaction are attached at the end.
		Dim cmd As New SqlCommand()

		' Each criterion adds its condition and its parameter together, so every name in the SQL
		' has a matching parameter.
		If searchParams.ProcID.HasValue Then
			where.Add("ProcID = @ProcID")
			SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@ProcID", searchParams.ProcID)
		End If
		' Nothing means not set; an empty string still adds the condition, and "%%" matches any
		' non-null ProcCode. E.g. "97" becomes "%97%", matching 97110 and 92597; % or _ typed by
		' the user act as LIKE wildcards.
		If searchParams.ProcCode IsNot Nothing Then
			where.Add("ProcCode LIKE @ProcCode")
			SqlHelper.AddStringToCommand(cmd, "@ProcCode", "%" & searchParams.ProcCode & "%")
		End If
		If searchParams.ProcDesc IsNot Nothing Then
			where.Add("ProcDesc LIKE @ProcDesc")
			SqlHelper.AddStringToCommand(cmd, "@ProcDesc", "%" & searchParams.ProcDesc & "%")
		End If
		' A flag of False filters for rows where it is false rather than being ignored; only
		' Nothing leaves it out. The same holds for Pt, Ot, Si, Sw and Ft.
		If searchParams.Slp.HasValue Then
			where.Add("Slp = @Slp")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Slp", searchParams.Slp)
		End If
		If searchParams.Pt.HasValue Then
			where.Add("Pt = @Pt")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Pt", searchParams.Pt)
		End If
		If searchParams.Ot.HasValue Then
			where.Add("Ot = @Ot")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Ot", searchParams.Ot)
		End If
		If searchParams.Si.HasValue Then
			where.Add("Si = @Si")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Si", searchParams.Si)
		End If
		If searchParams.Sw.HasValue Then
			where.Add("Sw = @Sw")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Sw", searchParams.Sw)
		End If
		If searchParams.Ft.HasValue Then
			where.Add("Ft = @Ft")
			SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@Ft", searchParams.Ft)
		End If
		' Note matches anywhere in the text, the same way as ProcCode and ProcDesc.
		If searchParams.Note IsNot Nothing Then
			where.Add("Note LIKE @Note")
			SqlHelper.AddStringToCommand(cmd, "@Note", "%" & searchParams.Note & "%")
		End If

		Dim sql As String = "SELECT " & DB_COLS & " FROM Billing_ProcCode"
		' With no criterion set the WHERE is omitted and every code is listed, whatever MatchAll
		' says.
		If where.Count > 0 Then
			sql &= " WHERE " & String.Join(combine, where.ToArray())
		End If
		sql &= " ORDER BY ProcCode"

		' Text, connection and transaction are attached only now, after all parameters are in
		' place.
		cmd.CommandText = sql
		cmd.Connection = dbManager.GetSqlConnection
		cmd.Transaction = dbManager.CurrentSqlTransaction
		Return ReadBillingProcCodes(cmd)
	End Function

	''' <summary>
	''' Inserts the code and writes the new ProcID back into it.
	''' </summary>
	Public Function AddBillingProcCode(ByVal objBillingProcCode As BillingProcCode) As Integer
		' ProcID is left out so the database assigns it.
		Dim sql As String = "INSERT INTO Billing_ProcCode (ProcCode, ProcDesc, Slp, Pt, Ot, Si, Sw, Ft, Note) VALUES (@ProcCode, @ProcDesc, @Slp, @Pt, @Ot, @Si, @Sw, @Ft, @Note)"
		Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingProcCodeValues(cmd, objBillingProcCode)
		' The affected-row count is returned; the new id goes back on the object.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' Read directly after the insert on the same connection and transaction, so the session's
		' last identity is this insert's.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' @@IDENTITY arrives as a decimal and is narrowed to Integer.
		objBillingProcCode.ProcID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateBillingProcCode(ByVal objBillingProcCode As BillingProcCode) As Integer
		' Every editable column is rewritten; ProcID only selects the row, and 0 rows affected
		' means no such ProcID.
		Dim sql As String = "UPDATE Billing_ProcCode SET ProcCode = @ProcCode, ProcDesc = @ProcDesc, Slp = @Slp, Pt = @Pt, Ot = @Ot, Si = @Si, Sw = @Sw, Ft = @Ft, Note = @Note WHERE ProcID = @ProcID"
		Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingProcCodeValues(cmd, objBillingProcCode)
		SqlHelper.AddIntegerToCommand(cmd, "@ProcID", objBillingProcCode.ProcID)
		Return cmd.ExecuteNonQuery()
	End Function

	Protected Sub AddBillingProcCodeValues(ByVal cmd As SqlCommand, ByVal objBillingProcCode As BillingProcCode)
		SqlHelper.AddStringToCommand(cmd, "@ProcCode", objBillingProcCode.ProcCode)
		SqlHelper.AddStringToCommand(cmd, "@ProcDesc", objBillingProcCode.ProcDesc)
		SqlHelper.AddBooleanToCommand(cmd, "@Slp", objBillingProcCode.Slp)
		SqlHelper.AddBooleanToCommand(cmd, "@Pt", objBillingProcCode.Pt)
		SqlHelper.AddBooleanToCommand(cmd, "@Ot", objBillingProcCode.Ot)
		SqlHelper.AddBooleanToCommand(cmd, "@Si", objBillingProcCode.Si)
		SqlHelper.AddBooleanToCommand(cmd, "@Sw", objBillingProcCode.Sw)
		SqlHelper.AddBooleanToCommand(cmd, "@Ft", objBillingProcCode.Ft)
		SqlHelper.AddStringToCommand(cmd, "@Note", objBillingProcCode.Note)
	End Sub

	''' <summary>
	''' Deletes by id alone and returns 1 if the row existed, else 0.
	''' </summary>
	Public Function DeleteBillingProcCode(ByVal procID As Integer) As Integer
		Dim sql As String = "DELETE FROM Billing_ProcCode WHERE ProcID = @ProcID"
		Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddIntegerToCommand(cmd, "@ProcID", procID)
		Return cmd.ExecuteNonQuery()
	End Function

End Class
End Namespace
