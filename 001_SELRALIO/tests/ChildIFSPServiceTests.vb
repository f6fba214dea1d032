Imports System.Data.SqlClient

Public Class ChildIFSPServiceTests
    ''' <summary>
    ''' Gives child IDs from 900000000 to 999999998, apart from the coordinator's clinician IDs,
    ''' which start at 800000000.
    ''' </summary>
    Private ReadOnly childID As Long = 900000000L + New Random().Next(99999999)

    Public Sub New()
        LoadSettings()
        gUserName = "tester"
    End Sub

    ''' <summary>
    ''' Formats with the current culture's short date pattern, the same text the date fields show
    ''' and parse.
    ''' </summary>
    Private Shared Function D(ByVal y As Integer, ByVal m As Integer, ByVal day As Integer) As String
        Return String.Format("{0:d}", New Date(y, m, day))
    End Function

    ''' <summary>
    ''' Building and showing the form must not show any message; f is assigned inside the lambda
    ''' that Messages runs.
    ''' </summary>
    Private Function Open() As Child_IFSPService
        Dim f As Child_IFSPService = Nothing
        Assert.Empty(Messages(Sub()
                                  f = New Child_IFSPService(childID)
                                  f.Show()
                              End Sub))
        Return f
    End Function

    Private Shared Function Click(ByVal b As Button) As String
        ' Joins every message with "|", so an empty string means the click showed none.
        Return String.Join("|", Messages(Sub() b.PerformClick()))
    End Function

    ''' <summary>
    ''' Seeds an IFSP covering 2014-01-01 to 2016-12-31 before opening, so a service can be added
    ''' under it.
    ''' </summary>
    Private Function OpenWithIfsp() As Child_IFSPService
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand("INSERT INTO IFSP (ChildID, DateEffective, DateEnd) VALUES (@C, @B, @E)", con)
            cmd.Parameters.AddWithValue("@C", childID)
            cmd.Parameters.AddWithValue("@B", New Date(2014, 1, 1))
            cmd.Parameters.AddWithValue("@E", New Date(2016, 12, 31))
            cmd.ExecuteNonQuery()
        End Using
        Return Open()
    End Function

    <Fact>
    Public Sub AnIfspAndAServiceAreAddedEditedAndShownAgainAfterReopening()
        Dim f = Open()
        Click(f.btnAddNewIFSP)
        f.cbIFSPType.SelectedValue = 1
        f.ndtpDateEffective.Text = D(2013, 1, 15)
        f.ndtpDateEnd.Text = D(2014, 1, 14)
        f.cbFap.Checked = True
        f.tbIfspNote.Text = "Mom's request"
        Assert.Equal("", Click(f.btnSaveIFSP))
        Click(f.btnAddNewSvc)
        f.cbSvcTypeID.SelectedValue = 9
        f.ndtpSvcBegin.Text = D(2013, 2, 1)
        f.ndtpSvcEnd.Text = D(2014, 1, 14)
        f.tbDays.Text = "2"
        f.tbWeeks.Text = "20"
        f.tbMins.Text = "30"
        ' 2 days over 20 weeks gives the 40 units checked after reopening.
        Assert.Equal("", Click(f.btnSaveSvc))
        f.Close()

        f = Open()
        Assert.Equal(1, f.lstIFSP.Items.Count)
        Assert.Equal("Mom's request", f.tbIfspNote.Text)
        Assert.True(f.cbFap.Checked)
        Assert.Equal(1, f.lstService.Items.Count)
        Assert.Equal("I-Physical Therapy", f.cbSvcTypeID.SelectedText)
        Assert.Equal("40", f.tbUnits.Text)
        f.tbMins.Text = "45"
        f.ndtpDateEnd.Text = D(2014, 1, 31)
        ' The service is saved before the IFSP; the IFSP note has to survive both saves.
        Assert.Equal("", Click(f.btnSaveSvc) & Click(f.btnSaveIFSP))
        Assert.Equal("Mom's request", f.tbIfspNote.Text)
        f.Close()

        f = Open()
        Assert.Equal("45", f.tbMins.Text)
        Assert.Equal(D(2014, 1, 31), f.ndtpDateEnd.Text)
        f.Close()
    End Sub

    <Theory>
    <InlineData("", "123", "30", "Please enter a valid start date...")>
    <InlineData("2014-01-02", "", "30", "Please enter Service Auth # ...")>
    <InlineData("2015-09-30", "123", "30", "Please enter ICD-9 Code ...")>
    <InlineData("2015-10-01", "123", "30", "Please enter ICD-10 Code ...")>
    <InlineData("2014-01-01", "", "61", "Mandate minute is out of range... ")>
    Public Sub TheServiceChecksRefuseWithTheFormsMessage(ByVal begin As String, ByVal auth As String, ByVal mins As String, ByVal expected As String)
        Dim f = OpenWithIfsp()
        Click(f.btnAddNewSvc)
        f.cbSvcTypeID.SelectedValue = 9
        If begin <> "" Then f.ndtpSvcBegin.Text = String.Format("{0:d}", Date.Parse(begin))
        f.ndtpSvcEnd.Text = D(2016, 12, 31)
        f.tbNyeisAuthNum.Text = auth
        f.tbMins.Text = mins
        Assert.Equal(expected, Click(f.btnSaveSvc))
        ' A refused save adds no service to the list.
        Assert.Equal(0, f.lstService.Items.Count)
        f.Close()
    End Sub

    <Theory>
    <InlineData("", "2014-12-31", "Please enter a valid start date...")>
    <InlineData("2014-01-01", "", "Please enter a valid end date...")>
    Public Sub TheIfspChecksRefuseWithTheFormsMessage(ByVal effective As String, ByVal ending As String, ByVal expected As String)
        Dim f = Open()
        Click(f.btnAddNewIFSP)
        If effective <> "" Then f.ndtpDateEffective.Text = String.Format("{0:d}", Date.Parse(effective))
        If ending <> "" Then f.ndtpDateEnd.Text = String.Format("{0:d}", Date.Parse(ending))
        Assert.Equal(expected, Click(f.btnSaveIFSP))
        Assert.Equal(0, f.lstIFSP.Items.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub TheReportDueDatesFollowTheEffectiveDate()
        Dim f = Open()
        Click(f.btnAddNewIFSP)
        ' Due dates need an effective date first.
        Assert.Equal("Please enter a valid start date...", Click(f.btnCalDueDate))
        f.ndtpDateEffective.Text = D(2024, 1, 31)
        Click(f.btnCalDueDate)
        ' Adding months to January 31 keeps the day where the month has one and uses the last day
        ' otherwise: 3 months gives April 30, 6 July 31, 9 October 31 and 12 January 31 of the
        ' next year.
        Assert.Equal(D(2024, 4, 30), f.ndtpProgRpt3mDue.Text)
        Assert.Equal(D(2024, 7, 31), f.ndtpProgRpt6mDue.Text)
        Assert.Equal(D(2024, 7, 31), f.ndtpDateReview.Text)
        Assert.Equal(D(2024, 10, 31), f.ndtpProgRpt9mDue.Text)
        Assert.Equal(D(2025, 1, 31), f.ndtpProgRpt12mDue.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub SvcCoordDetailsShowTheCoordinatorsOwnProfileOrSayThereIsNone()
        ' The user name comes from childID, so the coordinator and clinician rows of this run
        ' match only each other.
        Dim user As String = "sc" & childID.ToString
        Dim clinicianID As Long = 800000000L + New Random().Next(99999999)
        Dim svcCoordID, noProfileID As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand("INSERT INTO SvcCoord (LastName, FirstName, UserName) VALUES ('Stone', 'Sam', @U); SELECT SCOPE_IDENTITY()", con)
            cmd.Parameters.AddWithValue("@U", user)
            svcCoordID = CLng(cmd.ExecuteScalar())
            noProfileID = CLng(New SqlCommand("INSERT INTO SvcCoord (LastName, FirstName) VALUES ('Reed', 'Ola'); SELECT SCOPE_IDENTITY()", con).ExecuteScalar())
            ' The clinician shares the coordinator's UserName, which gives that coordinator a
            ' provider profile.
            cmd = New SqlCommand("INSERT INTO Clinician (ClinicianID, LastName, FirstName, UserName) VALUES (@ID, 'Stone', 'Sam', @U); " & _
                "INSERT INTO IFSP (ChildID, SvcCoordID, DateEffective, DateEnd) VALUES (@C, @S, '2014-01-01', '2016-12-31')", con)
            cmd.Parameters.AddWithValue("@ID", clinicianID)
            cmd.Parameters.AddWithValue("@U", user)
            cmd.Parameters.AddWithValue("@C", childID)
            cmd.Parameters.AddWithValue("@S", svcCoordID)
            cmd.ExecuteNonQuery()
        End Using
        Dim f = Open()
        Dim shown As String = Nothing
        Dim read As EventHandler = Nothing
        ' The popup holds Click until it closes, so an Idle handler reads it once it appears,
        ' unhooks itself and closes it; read is declared first so the lambda can refer to itself
        ' in RemoveHandler.
        read = Sub(s, e)
                   Dim popup = Application.OpenForms.OfType(Of ClinicianPopupDetails)().FirstOrDefault()
                   If popup Is Nothing Then Return
                   RemoveHandler Application.Idle, read
                   shown = popup.tbClinicianID.Text & " " & popup.lblName.Text
                   popup.Close()
               End Sub
        AddHandler Application.Idle, read
        Assert.Equal("", Click(f.btnSvcCoordDetails))
        Assert.Equal(clinicianID & " Stone, Sam", shown)
        f.cbSvcCoordID.SelectedValue = noProfileID
        ' The second coordinator has no UserName, so no profile is found and the message is shown.
        Assert.Equal("This service coordinator has no provider profile.", Click(f.btnSvcCoordDetails))
        f.Close()
    End Sub
End Class
