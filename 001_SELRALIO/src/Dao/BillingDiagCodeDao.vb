Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes ICD-9 diagnosis codes in Billing_DiagCode; DiagCode10ID is the matching
''' ICD-10 code (Billing_DiagCode10.DiagID).
''' </summary>
Public Class BillingDiagCodeDao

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
	''' Maps the row the reader is positioned on; any SELECT that uses it must return all six named
	''' columns.
	''' </summary>
	Protected Function GetBillingDiagCodeFromReader(ByVal reader As SqlDataReader) As BillingDiagCode
		Dim objBillingDiagCode As New BillingDiagCode
		objBillingDiagCode.DiagID = SqlHelper.GetIntegerFromDbCol(reader, "DiagID")
		objBillingDiagCode.DiagCode = SqlHelper.GetStringFromDbCol(reader, "DiagCode")
		objBillingDiagCode.DiagDesc = SqlHelper.GetStringFromDbCol(reader, "DiagDesc")
		' Holds the DiagID of the matching Billing_DiagCode10 row, read as a plain Integer.
		objBillingDiagCode.DiagCode10ID = SqlHelper.GetIntegerFromDbCol(reader, "DiagCode10ID")
		objBillingDiagCode.Note = SqlHelper.GetStringFromDbCol(reader, "Note")
		objBillingDiagCode.Inactive = SqlHelper.GetBooleanFromDbCol(reader, "Inactive")
		Return objBillingDiagCode
	End Function

	Public Function ListBillingDiagCodes() As IList(Of BillingDiagCode)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingDiagCodes As New List(Of BillingDiagCode)
			' No id or Inactive filter here: every ICD-9 row, inactive ones included, ordered by
			' code text.
			Dim cmd As New SqlCommand("SELECT DiagID, DiagCode, DiagDesc, DiagCode10ID, Note, Inactive FROM Billing_DiagCode ORDER BY DiagCode", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingDiagCodes.Add(GetBillingDiagCodeFromReader(dtr))
			Loop
			Return billingDiagCodes
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Inserts the code and writes the new DiagID back into it.
	''' </summary>
	Public Function AddBillingDiagCode(ByVal objBillingDiagCode As BillingDiagCode) As Integer
		' DiagID is left out so the database assigns it; DiagCode10ID is written as given, so the
		' caller picks the ICD-10 match first.
		Dim cmd As New SqlCommand("INSERT INTO Billing_DiagCode (DiagCode, DiagDesc, DiagCode10ID, Note, Inactive) VALUES (@DiagCode, @DiagDesc, @DiagCode10ID, @Note, @Inactive)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingDiagCodeValues(cmd, objBillingDiagCode)
		' The affected-row count is returned to the caller; the new id travels back on the object
		' instead.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' Read directly after the insert on the same connection and transaction, so the last
		' identity of this session is the one just generated.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' @@IDENTITY arrives as a decimal and is narrowed to Integer here.
		objBillingDiagCode.DiagID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateBillingDiagCode(ByVal objBillingDiagCode As BillingDiagCode) As Integer
		' All editable columns are rewritten, including the ICD-10 link; DiagID only selects the
		' row, and 0 rows affected means no such DiagID.
		Dim cmd As New SqlCommand("UPDATE Billing_DiagCode SET DiagCode = @DiagCode, DiagDesc = @DiagDesc, DiagCode10ID = @DiagCode10ID, Note = @Note, Inactive = @Inactive WHERE DiagID = @DiagID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		AddBillingDiagCodeValues(cmd, objBillingDiagCode)
		SqlHelper.AddIntegerToCommand(cmd, "@DiagID", objBillingDiagCode.DiagID)
		Return cmd.ExecuteNonQuery()
	End Function

	Protected Sub AddBillingDiagCodeValues(ByVal cmd As SqlCommand, ByVal objBillingDiagCode As BillingDiagCode)
		SqlHelper.AddStringToCommand(cmd, "@DiagCode", objBillingDiagCode.DiagCode)
		SqlHelper.AddStringToCommand(cmd, "@DiagDesc", objBillingDiagCode.DiagDesc)
		' The ICD-10 link is bound as a plain Integer, the same way it is read back.
		SqlHelper.AddIntegerToCommand(cmd, "@DiagCode10ID", objBillingDiagCode.DiagCode10ID)
		SqlHelper.AddStringToCommand(cmd, "@Note", objBillingDiagCode.Note)
		SqlHelper.AddBooleanToCommand(cmd, "@Inactive", objBillingDiagCode.Inactive)
	End Sub

End Class
End Namespace
