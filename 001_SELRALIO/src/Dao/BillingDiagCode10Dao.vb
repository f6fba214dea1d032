Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes ICD-10 diagnosis codes in Billing_DiagCode10. Row 1 is the reserved "none"
''' row, which the list leaves out.
''' </summary>
Public Class BillingDiagCode10Dao

	''' <summary>
	''' Supplies connection and current transaction; inserts and the identity read below must share
	''' both so the new id belongs to this session.
	''' </summary>
	Protected dbManager As IxlaZo.Sql.DatabaseManager
	Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
		MyBase.New()
		Me.dbManager = dbManager
	End Sub

	''' <summary>
	''' Maps the row the reader is already positioned on; any SELECT that uses it must return all
	''' five named columns.
	''' </summary>
	Protected Function GetBillingDiagCode10FromReader(ByVal reader As SqlDataReader) As BillingDiagCode10
		Dim objBillingDiagCode10 As New BillingDiagCode10
		objBillingDiagCode10.DiagID = SqlHelper.GetIntegerFromDbCol(reader, "DiagID")
		objBillingDiagCode10.DiagCode = SqlHelper.GetStringFromDbCol(reader, "DiagCode")
		objBillingDiagCode10.DiagDesc = SqlHelper.GetStringFromDbCol(reader, "DiagDesc")
		objBillingDiagCode10.Note = SqlHelper.GetStringFromDbCol(reader, "Note")
		objBillingDiagCode10.Inactive = SqlHelper.GetBooleanFromDbCol(reader, "Inactive")
		Return objBillingDiagCode10
	End Function

	Public Function ListBillingDiagCode10s() As IList(Of BillingDiagCode10)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingDiagCode10s As New List(Of BillingDiagCode10)
			' DiagID > 1 drops the reserved row 1 (and any lower id), so it can't be picked or
			' edited from this list; rows are ordered by code text.
			Dim cmd As New SqlCommand("SELECT DiagID, DiagCode, DiagDesc, Note, Inactive FROM Billing_DiagCode10 WHERE DiagID > 1 ORDER BY DiagCode", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingDiagCode10s.Add(GetBillingDiagCode10FromReader(dtr))
			Loop
			Return billingDiagCode10s
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Inserts the code and writes the new DiagID back into it.
	''' </summary>
	Public Function AddBillingDiagCode10(ByVal objBillingDiagCode10 As BillingDiagCode10) As Integer
		' DiagID is left out so the database assigns it; the object's current DiagID is ignored
		' here.
		Dim cmd As New SqlCommand("INSERT INTO Billing_DiagCode10 (DiagCode, DiagDesc, Note, Inactive) VALUES (@DiagCode, @DiagDesc, @Note, @Inactive)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingDiagCode10Values(cmd, objBillingDiagCode10)
		' The affected-row count is what the caller gets back, not the new id.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' @@IDENTITY is the last identity value generated in this session, so it is read right
		' after the insert on the same connection and transaction with nothing run in between.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' @@IDENTITY comes back as a decimal; CType narrows it to Integer before it is stored on
		' the object.
		objBillingDiagCode10.DiagID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateBillingDiagCode10(ByVal objBillingDiagCode10 As BillingDiagCode10) As Integer
		' Rewrites every editable column, with DiagID only selecting the row; the returned count
		' is 0 when no row has that DiagID.
		Dim cmd As New SqlCommand("UPDATE Billing_DiagCode10 SET DiagCode = @DiagCode, DiagDesc = @DiagDesc, Note = @Note, Inactive = @Inactive WHERE DiagID = @DiagID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingDiagCode10Values(cmd, objBillingDiagCode10)
		SqlHelper.AddIntegerToCommand(cmd, "@DiagID", objBillingDiagCode10.DiagID)
		Return cmd.ExecuteNonQuery()
	End Function

	Protected Sub AddBillingDiagCode10Values(ByVal cmd As SqlCommand, ByVal objBillingDiagCode10 As BillingDiagCode10)
		SqlHelper.AddStringToCommand(cmd, "@DiagCode", objBillingDiagCode10.DiagCode)
		SqlHelper.AddStringToCommand(cmd, "@DiagDesc", objBillingDiagCode10.DiagDesc)
		SqlHelper.AddStringToCommand(cmd, "@Note", objBillingDiagCode10.Note)
		SqlHelper.AddBooleanToCommand(cmd, "@Inactive", objBillingDiagCode10.Inactive)
	End Sub

End Class
End Namespace
