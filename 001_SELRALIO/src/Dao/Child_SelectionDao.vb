Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
    ''' <summary>
    ''' Reads the children (Child_View: the child with its sex and region as text) for the selection
    ''' search and its list.
    ''' </summary>
    Public Class Child_SelectionDao
        ''' <summary>
        ''' Must name every column GetChild_SelectionFromReader reads; both List overloads select
        ''' exactly these.
        ''' </summary>
        Protected Const DB_COLS As String = "ChildID, LastName, FirstName, MidName, NyeisID, Eiid, Dob, DateAgeOut, DateExtAgeOut, CPSEApproved, Sex, RegionName, ContactLN, ContactFN, ContactRelation, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Email, MotherLN, MotherFN, FatherLN, FatherFN"

#Region " Contructors and property "

        ''' <summary>
        ''' Supplies connection and current transaction for every query here.
        ''' </summary>
        Protected dbManager As IxlaZo.Sql.DatabaseManager
        Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
            MyBase.New()
            Me.dbManager = dbManager
        End Sub

#End Region

#Region " Private and Protected Methods "

        Protected Function GetChild_SelectionFromReader(ByVal reader As SqlDataReader) As Child_Selection
            ' Arguments are positional, so their order must follow the Child_Selection
            ' constructor; ChildID is read as Int64.
            Return New Child_Selection(SqlHelper.GetInt64FromDbCol(reader, "ChildID"), _
                SqlHelper.GetStringFromDbCol(reader, "LastName"), SqlHelper.GetStringFromDbCol(reader, "FirstName"), _
                SqlHelper.GetStringFromDbCol(reader, "MidName"), SqlHelper.GetStringFromDbCol(reader, "NyeisID"), _
                SqlHelper.GetStringFromDbCol(reader, "Eiid"), SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "Dob"), _
                SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateAgeOut"), SqlHelper2.GetNullableOfDateTimeFromDbCol(reader, "DateExtAgeOut"), _
                SqlHelper.GetBooleanFromDbCol(reader, "CPSEApproved"), SqlHelper.GetStringFromDbCol(reader, "Sex"), _
                SqlHelper.GetStringFromDbCol(reader, "RegionName"), SqlHelper.GetStringFromDbCol(reader, "ContactLN"), _
                SqlHelper.GetStringFromDbCol(reader, "ContactFN"), SqlHelper.GetStringFromDbCol(reader, "ContactRelation"), _
                SqlHelper.GetStringFromDbCol(reader, "Add1"), SqlHelper.GetStringFromDbCol(reader, "Add2"), _
                SqlHelper.GetStringFromDbCol(reader, "City"), SqlHelper.GetStringFromDbCol(reader, "State"), _
                SqlHelper.GetStringFromDbCol(reader, "Zip"), SqlHelper.GetStringFromDbCol(reader, "Phone1"), _
                SqlHelper.GetStringFromDbCol(reader, "Phone1Ext"), SqlHelper.GetStringFromDbCol(reader, "Phone2"), _
                SqlHelper.GetStringFromDbCol(reader, "Phone2Ext"), SqlHelper.GetStringFromDbCol(reader, "Email"), _
                SqlHelper.GetStringFromDbCol(reader, "MotherLN"), SqlHelper.GetStringFromDbCol(reader, "MotherFN"), _
                SqlHelper.GetStringFromDbCol(reader, "FatherLN"), SqlHelper.GetStringFromDbCol(reader, "FatherFN"))
        End Function

        ''' <summary>
        ''' Both List overloads funnel through here, so mapping and closing the reader happen in one
        ''' place; the command must arrive fully set up.
        ''' </summary>
        Protected Function ListFromCommand(ByVal cmd As SqlCommand) As IList(Of Child_Selection)
            Dim dtr As SqlDataReader = Nothing
            Try
                Dim child_Selections As New List(Of Child_Selection)
                dtr = cmd.ExecuteReader()
                Do While dtr.Read()
                    child_Selections.Add(GetChild_SelectionFromReader(dtr))
                Loop
                Return child_Selections
            Finally
                If dtr IsNot Nothing Then
                    ' Closed in Finally so the shared connection is freed even when a read throws.
                    dtr.Close()
                End If
            End Try
        End Function

#End Region

#Region " Methods to Access Database "

        Public Function ListChild_Selections() As IList(Of Child_Selection)
            ' No filter: every child in Child_View, sorted by last name, then first name.
            Dim sql As String = "SELECT " & DB_COLS & " FROM Child_View ORDER BY LastName, FirstName"
            Return ListFromCommand(New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction))
        End Function

        ''' <summary>
        ''' The children that match all (MatchAll) or any of the criteria set: text anywhere in the
        ''' column, the rest equal. With no criterion set every child is listed.
        ''' </summary>
        Public Function ListChild_Selections(ByVal searchParams As Child_SelectionSearchCriteria) As IList(Of Child_Selection)
            ' Created with empty text but with connection and transaction set; parameters are
            ' added while the conditions are collected, and the text is filled in at the end.
            Dim cmd As New SqlCommand("", dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
            Dim conditions As New List(Of String)
            ' Each key serves as both column name and parameter name, so it must be an exact
            ' Child_View column. User text reaches the command only as a parameter value, and a
            ' new text criterion needs just one entry here.
            Dim texts As New Dictionary(Of String, String) From {
                {"LastName", searchParams.LastName}, {"FirstName", searchParams.FirstName}, {"MidName", searchParams.MidName},
                {"NyeisID", searchParams.NyeisID}, {"Eiid", searchParams.Eiid}, {"Sex", searchParams.Sex},
                {"RegionName", searchParams.RegionName}, {"ContactLN", searchParams.ContactLN}, {"ContactFN", searchParams.ContactFN},
                {"ContactRelation", searchParams.ContactRelation}, {"Add1", searchParams.Add1}, {"Add2", searchParams.Add2},
                {"City", searchParams.City}, {"State", searchParams.State}, {"Zip", searchParams.Zip},
                {"Phone1", searchParams.Phone1}, {"Phone1Ext", searchParams.Phone1Ext}, {"Phone2", searchParams.Phone2},
                {"Phone2Ext", searchParams.Phone2Ext}, {"Email", searchParams.Email}, {"MotherLN", searchParams.MotherLN},
                {"MotherFN", searchParams.MotherFN}, {"FatherLN", searchParams.FatherLN}, {"FatherFN", searchParams.FatherFN}}

            For Each col As KeyValuePair(Of String, String) In texts
                ' Nothing skips the column; an empty string still adds a condition, and "%%"
                ' matches every non-null value. E.g. LastName "ith" becomes "%ith%", matching
                ' Smith and Griffith.
                If col.Value IsNot Nothing Then
                    conditions.Add(col.Key & " LIKE @" & col.Key)
                    SqlHelper.AddStringToCommand(cmd, "@" & col.Key, "%" & col.Value & "%")
                End If
            Next

            ' Non-text criteria test equality and are added only when they hold a value; ChildID
            ' is bound as Int64 to match the key's type.
            If (searchParams.ChildID.HasValue) Then
                conditions.Add("ChildID = @ChildID")
                SqlHelper2.AddNullableOfInt64ToCommand(cmd, "@ChildID", searchParams.ChildID)
            End If

            ' Dates are compared with =, so only an exact match counts, not a range around the
            ' date.
            If (searchParams.Dob.HasValue) Then
                conditions.Add("Dob = @Dob")
                SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@Dob", searchParams.Dob)
            End If

            If (searchParams.DateAgeOut.HasValue) Then
                conditions.Add("DateAgeOut = @DateAgeOut")
                SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@DateAgeOut", searchParams.DateAgeOut)
            End If

            If (searchParams.DateExtAgeOut.HasValue) Then
                conditions.Add("DateExtAgeOut = @DateExtAgeOut")
                SqlHelper2.AddNullableOfDateTimeToCommand(cmd, "@DateExtAgeOut", searchParams.DateExtAgeOut)
            End If

            ' False filters for children not approved rather than being ignored; only Nothing
            ' leaves it out.
            If (searchParams.CPSEApproved.HasValue) Then
                conditions.Add("CPSEApproved = @CPSEApproved")
                SqlHelper2.AddNullableOfBooleanToCommand(cmd, "@CPSEApproved", searchParams.CPSEApproved)
            End If

            Dim sql As String = "SELECT " & DB_COLS & " FROM Child_View"
            ' With no condition the WHERE is left off and every child is listed, whatever MatchAll
            ' says.
            If conditions.Count > 0 Then
                ' Text conditions always come before the others in the joined string; e.g.
                ' MatchAll False with City and Dob set gives "City LIKE @City OR Dob = @Dob".
                sql &= " WHERE " & String.Join(If(searchParams.MatchAll, " AND ", " OR "), conditions)
            End If
            ' The sort order is the same as the unfiltered list, so both overloads show children
            ' alike.
            cmd.CommandText = sql & " ORDER BY LastName, FirstName"

            ' The command already carries its connection, transaction and parameters, as
            ' ListFromCommand expects.
            Return ListFromCommand(cmd)
        End Function

#End Region

    End Class
End Namespace
