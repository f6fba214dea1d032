Imports System.Data.SqlClient

Public Class ChildContactTests
    Public Sub New()
        LoadSettings()
    End Sub

    Private Shared Function Insert(ByVal sql As String, ParamArray values() As Object) As Long
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand(sql & "; SELECT SCOPE_IDENTITY()", con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return CLng(cmd.ExecuteScalar())
        End Using
    End Function

    <Fact>
    Public Sub ContactInfoLoadsAChildAndAnEditSurvivesReopeningWhileCancelUndoesOne()
        ' One unique text serves as both the region name and the last name, so both lookups are
        ' unambiguous.
        Dim name As String = "Kid" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim regionID As Long = Insert("INSERT INTO Region (RegionName) VALUES (@p0)", name)
        Dim childID As Long = Insert("INSERT INTO Child (LastName, FirstName, Dob, SexID, RegionID, ContactFN, DateAgeOut) VALUES (@p0, 'Ann', '2023-05-06', 2, @p1, 'Mary', NULL)", name, regionID)

        Using f As New Child_Contact(childID)
            f.Show()
            Assert.Equal(name & ", Ann", f.lblName.Text)
            Assert.Equal(name, f.lblRegion.Text)
            Assert.Equal("Female", f.cbSexID.SelectedText)
            ' The NULL DateAgeOut shows as an empty date field.
            Assert.Equal("", f.ndtpDateAgeOut.Text)
            Assert.False(f.btnSave.Visible)
            f.tbContactFN.Text = "Maria"
            f.ndtpDateAgeOut.Text = "05/06/2026"
            Assert.True(f.btnSave.Visible)
            f.btnSave.PerformClick()
            Assert.False(f.btnSave.Visible)
            f.tbContactFN.Text = "Typo"
            ' Cancel brings back the last saved value and hides itself again.
            f.btnCancel.PerformClick()
            Assert.Equal("Maria", f.tbContactFN.Text)
            Assert.False(f.btnCancel.Visible)
        End Using

        ' A new instance reads from the database in its constructor, so the saved values appear
        ' without Show.
        Using f As New Child_Contact(childID)
            Assert.Equal("Maria", f.tbContactFN.Text)
            Assert.Equal(regionID, CLng(f.cbRegionID.SelectedValue))
            Assert.Equal("05/06/2026", f.lblAgeOut.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ProviderPopupShowsAClinicianWithTrainingHoursPerYear()
        Dim clinicianID As Long = Insert("INSERT INTO Clinician (LastName, FirstName, Ssn, Npi, RenderingProvider, LanguageID1) VALUES ('Ng', 'Lou', '123-45-6789', '99887', 1, 2)")
        ' Three records: two in 2024 and one in 2025.
        Insert("INSERT INTO Clinician_TrainingHour (ClinicianID, DateCompleted, Hours, Comment) VALUES (@p0, '2024-02-01', 1.5, 'CPR'), (@p0, '2024-09-01', 2, 'Feeding'), (@p0, '2025-01-10', 3, 'Autism')", clinicianID)

        Using f As New ClinicianPopupDetails(clinicianID)
            Assert.Equal("Ng, Lou", f.lblName.Text)
            Assert.Equal("99887", f.tbNpi.Text)
            Assert.Equal("123-45-6789", f.tbSsn.Text)
            Assert.True(f.cbRenderingProvider.Checked)
            Assert.Equal("Spanish", f.cbLanguageID1.SelectedText)
            Dim summary = CType(f.UltraGrid2.DataSource, DataTable)
            ' The summary has one row per year, newest first; the 2024 row adds 1.5 + 2 = 3.5
            ' hours, and UltraGrid1 lists all three records.
            Assert.Equal(2, summary.Rows.Count)
            Assert.Equal(2025, CInt(summary.Rows(0)("Year")))
            Assert.Equal(3.5D, CDec(summary.Rows(1)("Total Hours")))
            Assert.Equal(3, CType(f.UltraGrid1.DataSource, DataTable).Rows.Count)
        End Using
    End Sub
End Class
