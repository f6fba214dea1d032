Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes billing proc units in Billing_ProcUnit.
''' </summary>
Public Class BillingProcUnitDao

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
	''' Maps the current row; both UnitID and Units must be in the SELECT.
	''' </summary>
	Protected Function GetBillingProcUnitFromReader(ByVal reader As SqlDataReader) As BillingProcUnit
		Dim objBillingProcUnit As New BillingProcUnit
		objBillingProcUnit.UnitID = SqlHelper.GetIntegerFromDbCol(reader, "UnitID")
		' Units is nullable, so a row without a unit count stays distinguishable from one holding
		' 0.
		objBillingProcUnit.Units = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "Units")
		Return objBillingProcUnit
	End Function

	Public Function ListBillingProcUnits() As IList(Of BillingProcUnit)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingProcUnits As New List(Of BillingProcUnit)
			' In SQL Server a NULL Units sorts first; UnitID breaks ties so equal counts keep a
			' fixed order, e.g. 1 (id 7), 1 (id 9), 2 (id 3).
			Dim cmd As New SqlCommand("SELECT UnitID, Units FROM Billing_ProcUnit ORDER BY Units, UnitID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingProcUnits.Add(GetBillingProcUnitFromReader(dtr))
			Loop
			Return billingProcUnits
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Inserts the unit and writes the new UnitID back into it.
	''' </summary>
	Public Function AddBillingProcUnit(ByVal objBillingProcUnit As BillingProcUnit) As Integer
		Dim cmd As New SqlCommand("INSERT INTO Billing_ProcUnit (Units) VALUES (@Units)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' Bound through the nullable helper, as in the update, so insert and update write a
		' missing Units the same way.
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@Units", objBillingProcUnit.Units)
		' The affected-row count is returned; the new id goes back on the object.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		' Read right after the insert on the same connection and transaction, so the session's
		' last identity is this insert's.
		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		objBillingProcUnit.UnitID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateBillingProcUnit(ByVal objBillingProcUnit As BillingProcUnit) As Integer
		' UnitID selects the row; 0 rows affected means no such UnitID.
		Dim cmd As New SqlCommand("UPDATE Billing_ProcUnit SET Units = @Units WHERE UnitID = @UnitID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@Units", objBillingProcUnit.Units)
		SqlHelper.AddIntegerToCommand(cmd, "@UnitID", objBillingProcUnit.UnitID)
		Return cmd.ExecuteNonQuery()
	End Function

	Public Function DeleteBillingProcUnit(ByVal unitID As Integer) As Integer
		' Deletes by id alone and returns 1 if the row existed, else 0.
		Dim cmd As New SqlCommand("DELETE FROM Billing_ProcUnit WHERE UnitID = @UnitID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddIntegerToCommand(cmd, "@UnitID", unitID)
		Return cmd.ExecuteNonQuery()
	End Function

End Class
End Namespace
