Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
''' <summary>
''' Reads and writes OPRA provider disciplines in OpraProviderDiscipline.
''' </summary>
Public Class OpraProviderDisciplineDao

	''' <summary>
	''' Every command is built on dbManager's connection and current transaction, so these calls
	''' join whatever transaction dbManager has open.
	''' </summary>
	Protected dbManager As IxlaZo.Sql.DatabaseManager
	Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
		MyBase.New()
		Me.dbManager = dbManager
	End Sub

	Protected Function GetOpraProviderDisciplineFromReader(ByVal reader As SqlDataReader) As OpraProviderDiscipline
		Dim objOpraProviderDiscipline As New OpraProviderDiscipline
		' DisciplineID is read as a 32-bit integer, not the 64-bit keys used by other tables.
		' PositionID may be NULL and then stays empty.
		objOpraProviderDiscipline.DisciplineID = SqlHelper.GetIntegerFromDbCol(reader, "DisciplineID")
		objOpraProviderDiscipline.DisciplineDesc = SqlHelper.GetStringFromDbCol(reader, "DisciplineDesc")
		objOpraProviderDiscipline.PositionID = SqlHelper2.GetNullableOfInt32FromDbCol(reader, "PositionID")
		Return objOpraProviderDiscipline
	End Function

	Public Function ListOpraProviderDisciplines() As IList(Of OpraProviderDiscipline)
		Dim dtr As SqlDataReader = Nothing
		Try
			Dim opraProviderDisciplines As New List(Of OpraProviderDiscipline)
			' Sorting by PositionID first puts disciplines with no position at the top, because
			' SQL Server orders NULL lowest. Within each position, disciplines are ordered by
			' description.
			Dim cmd As New SqlCommand("SELECT DisciplineID, DisciplineDesc, PositionID FROM OpraProviderDiscipline ORDER BY PositionID, DisciplineDesc", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
			dtr = cmd.ExecuteReader()
			Do While dtr.Read()
				opraProviderDisciplines.Add(GetOpraProviderDisciplineFromReader(dtr))
			Loop
			' Returning from inside Try still runs Finally, so the reader is closed before the
			' list reaches the caller.
			Return opraProviderDisciplines
		Finally
			If dtr IsNot Nothing Then
				dtr.Close()
			End If
		End Try
	End Function

	''' <summary>
	''' Inserts the discipline and writes the new DisciplineID back into it.
	''' </summary>
	Public Function AddOpraProviderDiscipline(ByVal objOpraProviderDiscipline As OpraProviderDiscipline) As Integer
		Dim cmd As New SqlCommand("INSERT INTO OpraProviderDiscipline (DisciplineDesc, PositionID) VALUES (@DisciplineDesc, @PositionID)", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddStringToCommand(cmd, "@DisciplineDesc", objOpraProviderDiscipline.DisciplineDesc)
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@PositionID", objOpraProviderDiscipline.PositionID)
		' ret is the INSERT's row count and becomes the return value; the key is read by the next
		' command on the same connection and transaction.
		Dim ret As Integer = cmd.ExecuteNonQuery()

		Dim cmdGetId As New SqlCommand("Select @@IDENTITY", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		' CType turns the numeric @@IDENTITY result into Integer. A value above Integer.MaxValue
		' would throw OverflowException here, after the row is already inserted.
		objOpraProviderDiscipline.DisciplineID = CType(cmdGetId.ExecuteScalar(), Integer)
		Return ret
	End Function

	Public Function UpdateOpraProviderDiscipline(ByVal objOpraProviderDiscipline As OpraProviderDiscipline) As Integer
		Dim cmd As New SqlCommand("UPDATE OpraProviderDiscipline SET DisciplineDesc = @DisciplineDesc, PositionID = @PositionID WHERE DisciplineID = @DisciplineID", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
		SqlHelper.AddStringToCommand(cmd, "@DisciplineDesc", objOpraProviderDiscipline.DisciplineDesc)
		SqlHelper2.AddNullableOfInt32ToCommand(cmd, "@PositionID", objOpraProviderDiscipline.PositionID)
		' The WHERE clause matches on DisciplineID, so the returned count is 0 when the object's
		' key matches no row.
		SqlHelper.AddIntegerToCommand(cmd, "@DisciplineID", objOpraProviderDiscipline.DisciplineID)
		Return cmd.ExecuteNonQuery()
	End Function

End Class
End Namespace
