Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes billing input methods in Billing_InputMethod. The Id is typed by the user,
''' not generated.
''' </summary>
Public Class BillingInputMethodDao

	''' <summary>
	''' Supplies connection and current transaction for every command here.
	''' </summary>
	Protected dbManager As IxlaZo.Sql.DatabaseManager
	Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
		MyBase.New()
		Me.dbManager = dbManager
	End Sub

	Public Function ListBillingInputMethods() As IList(Of BillingInputMethod)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim billingInputMethods As New List(Of BillingInputMethod)
			' Ordered numerically by the user-chosen Id; an empty table gives an empty list.
			Dim cmd As New SqlCommand("SELECT Id, BillingInputMethodDesc FROM Billing_InputMethod ORDER BY Id", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				billingInputMethods.Add(New BillingInputMethod(SqlHelper.GetIntegerFromDbCol(dtr, "Id"), SqlHelper.GetStringFromDbCol(dtr, "BillingInputMethodDesc")))
			Loop
			Return billingInputMethods
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	Public Function AddBillingInputMethod(ByVal objBillingInputMethod As BillingInputMethod) As Integer
		' The Id is bound from the object, so the caller must pick a value not already used;
		' nothing is read back because no id is generated.
		Dim cmd As New SqlCommand("INSERT INTO Billing_InputMethod (Id, BillingInputMethodDesc) VALUES (@Id, @BillingInputMethodDesc)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddIntegerToCommand(cmd, "@Id", objBillingInputMethod.Id)
		SqlHelper.AddStringToCommand(cmd, "@BillingInputMethodDesc", objBillingInputMethod.BillingInputMethodDesc)
		' Returns the number of rows inserted.
		Return cmd.ExecuteNonQuery()
	End Function

	''' <summary>
	''' The Id selects the row; the form shows it editable, but a changed Id matches no row.
	''' </summary>
	Public Function UpdateBillingInputMethod(ByVal objBillingInputMethod As BillingInputMethod) As Integer
		' Only the description is written; Id stays as the key.
		Dim cmd As New SqlCommand("UPDATE Billing_InputMethod SET BillingInputMethodDesc = @BillingInputMethodDesc WHERE Id = @Id", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddStringToCommand(cmd, "@BillingInputMethodDesc", objBillingInputMethod.BillingInputMethodDesc)
		SqlHelper.AddIntegerToCommand(cmd, "@Id", objBillingInputMethod.Id)
		' The affected count tells the caller whether any row was updated: 0 means nothing
		' matched.
		Return cmd.ExecuteNonQuery()
	End Function

End Class
End Namespace
