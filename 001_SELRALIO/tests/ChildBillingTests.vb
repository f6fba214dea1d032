Imports System.Data.SqlClient
Imports SELRALIO.Models

''' <summary>
''' Each test gets a freshly seeded child and a shown Child_Billing form, because xUnit builds a new
''' instance per test.
''' </summary>
Public Class ChildBillingTests
    ''' <summary>
    ''' Identity of the seeded billed session; Saved reads its columns straight from the table.
    ''' </summary>
    Private ReadOnly activityID As Long
    Private ReadOnly form As Child_Billing

    ''' <summary>
    ''' A child with an IFSP, a service (01/01-06/30/2024, bill rate 68) and a billed session of
    ''' 03/04/2024, 09:00-09:30, CPT code set, 1 unit, $68.00 billed, $20.00 received.
    ''' </summary>
    Public Sub New()
        LoadSettings()
        ' The globals are set before the form is built and before any save.
        gUserName = "billing"
        gIsAdministrator = 1
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim childID = Run(con, "INSERT INTO Child (LastName, FirstName) VALUES ('Billing', 'Bea')")
            Dim ifspID = Run(con, "INSERT INTO IFSP (ChildID, DateEffective, DateEnd) VALUES (" & childID & ", '2024-01-01', '2024-12-31')")
            Dim serviceID = Run(con, "INSERT INTO Service (IFSPID, SvcName, SvcTypeID, MethodID, LocationID, SvcBegin, SvcEnd, Units, BillingRate) " & _
                "VALUES (" & ifspID & ", 'PT home', 9, 1, 1, '2024-01-01', '2024-06-30', 48, 68)")
            Dim procID = Run(con, "INSERT INTO Billing_ProcCode (ProcCode) VALUES ('97110')")
            ' 1 unit at 68 billed, with 20 received, leaves a balance of 68 - 20 = 48.00.
            activityID = Run(con, "INSERT INTO Activity (ChildID, ServiceID, DateSvc, DateSvcStart, DateSvcEnd, ProcID1, UnitsBilled, AmtBilled, AmtPmtReceive) " & _
                "VALUES (" & childID & ", " & serviceID & ", '2024-03-04', '2024-03-04 09:00', '2024-03-04 09:30', " & procID & ", 1, 68, 20)")
            form = New Child_Billing(childID, 0, 0)
        End Using
        form.Show()
    End Sub

    ''' <summary>Runs an insert and returns the new row's identity.</summary>
    Private Shared Function Run(ByVal con As SqlConnection, ByVal sql As String) As Long
        Call New SqlCommand(sql, con).ExecuteNonQuery()
        ' @@IDENTITY belongs to the connection, so it has to run on the same connection as the
        ' insert; it returns the last identity made there, including one made by a trigger.
        Return CLng(New SqlCommand("Select @@IDENTITY", con).ExecuteScalar())
    End Function

    ''' <summary>
    ''' Reads one column of the seeded activity from the database, bypassing the form, so assertions
    ''' see only what was committed.
    ''' </summary>
    Private Function Saved(ByVal column As String) As Object
        Using con As New SqlConnection(gConStr)
            con.Open()
            Return New SqlCommand("SELECT " & column & " FROM Activity WHERE ActivityID = " & activityID, con).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub TheBillingOfTheServiceDateIsShownAndAnEditIsSaved()
        Assert.Equal("Billing, Bea", form.lblName.Text)
        Assert.Equal("PT home", form.tbSvcName.Text)
        Assert.Equal("1", form.lblCount.Text)
        Assert.Equal(#3/4/2024#, form.dtpDateSvc.Value.Date)
        Assert.Equal("09:30 AM", form.ndtpDateSvcEnd.Text)
        Assert.Equal("97110", form.cbProcID1.SelectedText)
        Assert.Equal("48.00", form.lblBalance.Text)
        ' Save shows only once something has changed; while an edit is pending the date list is
        ' disabled.
        Assert.False(form.btnSave.Visible)

        form.tbPriorAuthNumber.Text = "PA-7"
        Assert.True(form.btnSave.Visible)
        Assert.False(form.lstSvcDate.Enabled)
        form.btnSave.PerformClick()
        Assert.Equal("PA-7", Saved("PriorAuthNumber"))
        Assert.False(form.btnSave.Visible)
        Assert.True(form.btnClone.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub TheBalanceAndTheValidationLabelsFollowTheEntryAndSaveWaitsForThem()
        form.tbAmtPmtReceive.Text = "50"
        ' Receiving 50 against the 68 billed gives 68 - 50 = 18.00 on both balance labels.
        Assert.Equal("18.00", form.lblBalance.Text)
        Assert.Equal("18.00", form.lblBalance3.Text)
        form.tbUnitsBilled.Text = "2"
        ' 2 units at the rate of 68 give 136.00 billed, and 136 - 50 = 86.00 is left.
        Assert.Equal("136.00", form.tbAmtBilled.Text)
        Assert.Equal("86.00", form.lblBalance2.Text)
        Assert.Equal("", form.lblValidateBilling.Text & form.lblValidateOutcome.Text)

        ' 08:30 is before the 09:00 start.
        form.ndtpDateSvcEnd.Text = "08:30 AM"
        Assert.Equal("Time End must be after Time Start", form.lblValidateBilling.Text)
        ' July 1 is after the service end of June 30.
        form.dtpDateSvc.Value = #7/1/2024#
        Assert.Equal("Date Svc is outside the service period", form.lblValidateBilling.Text)
        form.cbProcID1.SelectedValue = Nothing
        Assert.Equal("CPT Code 1 is required", form.lblValidateOutcome.Text)

        Dim shown = Messages(Sub() form.btnSave.PerformClick())
        Assert.StartsWith("Please correct the following:", shown.Single())
        ' The refused save leaves the stored units at the seeded 1.
        Assert.Equal(1, CInt(Saved("UnitsBilled")))

        ' Skipping validation clears both labels and lets the save through, storing 2 units and a
        ' null CPT code.
        form.cbSkipBillingValidation.Checked = True
        Assert.Equal("", form.lblValidateBilling.Text & form.lblValidateOutcome.Text)
        form.btnSave.PerformClick()
        Assert.Equal(2, CInt(Saved("UnitsBilled")))
        Assert.True(IsDBNull(Saved("ProcID1")))
        form.Close()
    End Sub

    <Fact>
    Public Sub AnScNoteOfTheServiceDateIsListedAndInsertAddsItsTimeToTheEntry()
        ' This test seeds its own child, so the form opened by the constructor is closed first.
        form.Close()
        Dim childID, noteID As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            childID = Run(con, "INSERT INTO Child (LastName, FirstName) VALUES ('Coord', 'Cai')")
            Dim ifspID = Run(con, "INSERT INTO IFSP (ChildID, DateEffective, DateEnd) VALUES (" & childID & ", '2024-01-01', '2024-12-31')")
            Dim serviceID = Run(con, "INSERT INTO Service (IFSPID, SvcName, SvcTypeID, SvcBegin, SvcEnd) VALUES (" & ifspID & ", 'SC', 11, '2024-01-01', '2024-12-31')")
            Run(con, "INSERT INTO Activity (ChildID, ServiceID, DateSvc) VALUES (" & childID & ", " & serviceID & ", '2024-03-04')")
            Dim note = "INSERT INTO ActivityNote4SC (ServiceID, ChildID, ClinicianID, DateSvc, SvcTimeStart, SvcTimeEnd, SvcDuration, SvcNote, Deleted) VALUES (" & serviceID & ", " & childID & ", 1, "
            ' Of the three notes only the last one has the service date and is not deleted, so
            ' only it may be listed.
            Run(con, note & "'2024-03-05', '2024-03-05 10:00', '2024-03-05 10:30', 30, 'Next day', 0)")
            Run(con, note & "'2024-03-04', '2024-03-04 08:00', '2024-03-04 08:30', 30, 'Deleted', 1)")
            noteID = Run(con, note & "'2024-03-04', '2024-03-04 10:00', '2024-03-04 10:45', 45, 'Called mom', 0)")
        End Using
        Using sc As New Child_Billing(childID, 0, 0)
            sc.Show()
            ' The note grids sit in this group box.
            sc.UltraExpandableGroupBox1.Expanded = True
            Assert.Equal(noteID, CLng(CType(sc.grdSCNoteTime.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()("ID")))
            Assert.Empty(Messages(Sub() sc.btnGetSvcCoordTime.PerformClick()))
            ' Getting the time copies the note's ID, start and duration into the billing time
            ' list.
            Dim time = CType(sc.grdSCBillTime.DataSource, IList(Of GotoSvcCoordTime)).Single()
            Assert.Equal(noteID, time.NoteID.Value)
            Assert.Equal(#3/4/2024 10:00:00 AM#, time.SvcTimeStart.Value)
            Assert.Equal(45, time.SvcDuration.Value)

            sc.btnAddNew.PerformClick()
            Assert.Equal(0, CType(sc.grdSCNoteTime.DataSource, DataTable).Rows.Count)
            ' After Add New the record is unsaved, so the note grid is empty and getting the time
            ' is refused.
            Assert.Equal("Please save the billing record first ...", Messages(Sub() sc.btnGetSvcCoordTime.PerformClick()).Single())
        End Using
    End Sub
End Class
