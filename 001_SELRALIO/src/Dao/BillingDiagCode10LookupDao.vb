Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' (DiagID, DiagCode) pairs of the active ICD-10 codes in Billing_DiagCode10, for combos.
''' </summary>
Public Class BillingDiagCode10LookupDao

	''' <summary>
	''' Supplies connection and current transaction for the lookup query.
	''' </summary>
	Protected dbManager As IxlaZo.Sql.DatabaseManager
	Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
		MyBase.New()
		Me.dbManager = dbManager
	End Sub

	Public Function ListBillingDiagCode10Lookups() As IList(Of BillingDiagCode10Lookup)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim lookups As New List(Of BillingDiagCode10Lookup)
			' Only rows with Inactive = 0, sorted by code text; unlike the full list this does not
			' filter out DiagID 1, so the reserved row appears whenever it is active.
			Dim cmd As New SqlCommand("SELECT DiagID, DiagCode FROM Billing_DiagCode10 WHERE Inactive = 0 ORDER BY DiagCode", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				lookups.Add(New BillingDiagCode10Lookup(SqlHelper.GetIntegerFromDbCol(dtr, "DiagID"), SqlHelper.GetStringFromDbCol(dtr, "DiagCode")))
			Loop
			Return lookups
		Finally
			If dtr IsNot Nothing Then
				' Closed in Finally so the shared connection is freed even if a read throws.
				dtr.Close()
			End If
		End Try
	End Function

End Class
End Namespace
