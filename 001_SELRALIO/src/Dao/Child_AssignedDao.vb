Imports System.Data.SqlClient
Imports IxlaZo.Sql
Imports SELRALIO.Models

Namespace Dao
    ''' <summary>
    ''' Reads the service-coordination caseload of the signed-in user (the coordinator whose UserName is
    ''' gUserName, set on an IFSP as its SvcCoordID) from Child_View, as gAssignedCaseOption asks:
    ''' 1 = children with a current IFSP (not discharged, not ended), 2 = children whose last IFSP ended
    ''' within the past gAssignedCaseDaysExpired days, 3 = children whose last IFSP ends within the next
    ''' gAssignedCaseDaysComingDue days.
    ''' </summary>
    Public Class Child_AssignedDao
        ''' <summary>
        ''' Must name every column GetChild_AssignedFromReader reads; it is the same list
        ''' Child_SelectionDao uses.
        ''' </summary>
        Protected Const DB_COLS As String = "ChildID, LastName, FirstName, MidName, NyeisID, Eiid, Dob, DateAgeOut, DateExtAgeOut, CPSEApproved, Sex, RegionName, ContactLN, ContactFN, ContactRelation, Add1, Add2, City, State, Zip, Phone1, Phone1Ext, Phone2, Phone2Ext, Email, MotherLN, MotherFN, FatherLN, FatherFN"

#Region " Contructors and property "

        ''' <summary>
        ''' Supplies connection and current transaction for the caseload query.
        ''' </summary>
        Protected dbManager As IxlaZo.Sql.DatabaseManager
        Public Sub New(ByVal dbManager As IxlaZo.Sql.DatabaseManager)
            MyBase.New()
            Me.dbManager = dbManager
        End Sub

#End Region

#Region " Private and Protected Methods "

        Protected Function GetChild_AssignedFromReader(ByVal reader As SqlDataReader) As Child_Assigned
            ' Arguments are positional, so their order must follow the Child_Assigned constructor;
            ' ChildID is read as Int64.
            Return New Child_Assigned(SqlHelper.GetInt64FromDbCol(reader, "ChildID"), _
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

#End Region

#Region " Methods to Access Database "

        Public Function ListChildren_Assigned() As IList(Of Child_Assigned)
            Dim dtr As SqlDataReader = Nothing

            Try
                Dim children As New List(Of Child_Assigned)
                ' The inner query keeps only IFSPs whose coordinator has the signed-in UserName;
                ' that filter runs before any GROUP BY, so MAX in options 2 and 3 looks only at
                ' this coordinator's IFSPs.
                Dim mine As String = "SELECT i.ChildID FROM IFSP i INNER JOIN SvcCoord s ON s.SvcCoordID = i.SvcCoordID WHERE s.UserName = @UserName"
                Select Case gAssignedCaseOption
                    Case 2
                        ' Option 2: the latest end date lies in [today − gAssignedCaseDaysExpired,
                        ' today). With 30 days, an end 30 days ago or yesterday counts and one
                        ' ending today does not. MAX skips NULL DateEnd, so a child whose IFSPs
                        ' all lack an end date drops out.
                        mine &= " GROUP BY i.ChildID HAVING MAX(i.DateEnd) >= @From AND MAX(i.DateEnd) < @Today"
                    Case 3
                        ' Option 3: the latest end date lies in [today, today +
                        ' gAssignedCaseDaysComingDue], both ends inclusive; with 14 days, an end
                        ' today or exactly 14 days ahead counts.
                        mine &= " GROUP BY i.ChildID HAVING MAX(i.DateEnd) >= @Today AND MAX(i.DateEnd) <= @To"
                    Case Else
                        ' Any other value, 1 included: a child counts if at least one of its IFSPs
                        ' with this coordinator is not discharged and has no end date or ends
                        ' today or later.
                        mine &= " AND i.DateDischarged IS NULL AND (i.DateEnd IS NULL OR i.DateEnd >= @Today)"
                End Select
                ' IN lists each child once however many IFSPs match; the result is sorted by last
                ' name, then first name.
                Dim sql As String = "SELECT " & DB_COLS & " FROM Child_View WHERE ChildID IN (" & mine & ") ORDER BY LastName, FirstName"

                Dim cmd As New SqlCommand(sql, dbManager.GetSqlConnection, dbManager.CurrentSqlTransaction)
                ' All four parameters are bound whatever the option, although each query text uses
                ' only some of them; SQL Server ignores the unused ones.
                SqlHelper.AddStringToCommand(cmd, "@UserName", gUserName)
                SqlHelper.AddDateTimeToCommand(cmd, "@Today", Date.Today)
                ' Window bounds count whole days from Date.Today, which is midnight. A negative
                ' setting reverses the window: −5 expired days puts @From five days ahead, so
                ' option 2 finds nothing.
                SqlHelper.AddDateTimeToCommand(cmd, "@From", Date.Today.AddDays(-gAssignedCaseDaysExpired))
                SqlHelper.AddDateTimeToCommand(cmd, "@To", Date.Today.AddDays(gAssignedCaseDaysComingDue))

                dtr = cmd.ExecuteReader()

                Do While dtr.Read()
                    children.Add(GetChild_AssignedFromReader(dtr))
                Loop

                Return children
            Finally
                If dtr IsNot Nothing Then
                    ' Closed in Finally so the shared connection is freed even when a read throws.
                    dtr.Close()
                End If
            End Try
        End Function

#End Region

    End Class
End Namespace
