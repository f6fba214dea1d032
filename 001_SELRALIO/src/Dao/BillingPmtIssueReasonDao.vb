Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes billing payment-issue reasons in Billing_PmtIssueReason.
''' </summary>
Public Class BillingPmtIssueReasonDao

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
	''' Maps only the id and description of the current row; any SELECT that uses it must return
	''' both columns.
	''' </summary>
	Protected Function GetBillingPmtIssueReasonFromReader(ByVal reader As SqlDataReader) As BillingPmtIssueReason
		Dim objBillingPmtIssueReason As New BillingPmtIssueReason
		objBillingPmtIssueReason.ReasonID = SqlHelper.GetIntegerFromDbCol(reader, "ReasonID")
		objBillingPmtIssueReason.ReasonDesc = SqlHelper.GetStringFromDbCol(reader, "ReasonDesc")
		Return objBillingPmtIssueReason
	End Function

	Public Function ListBillingPmtIssueReasons() As IList(Of BillingPmtIssueReason)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingPmtIssueReasons As New List(Of BillingPmtIssueReason)
			' Sorted by the description text, not the id, for display.
			Dim cmd As New SqlCommand("SELECT ReasonID, ReasonDesc FROM Billing_PmtIssueReason ORDER BY ReasonDesc", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingPmtIssueReasons.Add(GetBillingPmtIssueReasonFromReader(dtr))
			Loop
			Return billingPmtIssueReasons
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Inserts the reason and writes the new ReasonID back into it.
	''' </summary>
	Public Function AddBillingPmtIssueReason(ByVal objBillingPmtIssueReason As BillingPmtIssueReason) As Integer
		' Only the description is inserted; ReasonID is assigned by the database.
		Dim cmd As New SqlCommand("INSERT INTO Billing_PmtIssueReason (ReasonDesc) VALUES (@ReasonDesc)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddStringToCommand(cmd, "@ReasonDesc", objBillingPmtIssueReason.ReasonDesc)
		' The affected-row count is returned; the new id is written onto the object below.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' Run right after the insert on the same connection and transaction, so the last identity
		' value of the session is this insert's.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' @@IDENTITY arrives as a decimal and is narrowed to Integer.
		objBillingPmtIssueReason.ReasonID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateBillingPmtIssueReason(ByVal objBillingPmtIssueReason As BillingPmtIssueReason) As Integer
		' ReasonID selects the row; a 0 result means no row had that id.
		Dim cmd As New SqlCommand("UPDATE Billing_PmtIssueReason SET ReasonDesc = @ReasonDesc WHERE ReasonID = @ReasonID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddStringToCommand(cmd, "@ReasonDesc", objBillingPmtIssueReason.ReasonDesc)
		SqlHelper.AddIntegerToCommand(cmd, "@ReasonID", objBillingPmtIssueReason.ReasonID)
		Return cmd.ExecuteNonQuery()
	End Function

	Public Function DeleteBillingPmtIssueReason(ByVal reasonID As Integer) As Integer
		' Deletes by id alone; the caller only needs the id, not the object.
		Dim cmd As New SqlCommand("DELETE FROM Billing_PmtIssueReason WHERE ReasonID = @ReasonID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddIntegerToCommand(cmd, "@ReasonID", reasonID)
		' Returns 1 when the row existed and was removed, 0 when no row had that id.
		Return cmd.ExecuteNonQuery()
	End Function

End Class
End Namespace
