Imports System.Configuration
Imports System.Data.SqlClient

''' <summary>
''' The program-wide values the forms and DAOs read, set at start from App.config and from the user that
''' the operating system names (Windows authentication), looked up in the Clinician table.
''' </summary>
Public Module Globals
    Public gConStr As String
    Public gSiteID As Integer
    Public gFolder As String
    Public gActiveSvcCoord As Integer

    Public gUserName As String
    Public gClinicianID As Long
    Public gClinicianFirstName As String
    Public gClinicianLastName As String
    Public gIsAdministrator As Integer

    Public gChildID As Long
    Public gChildLastName As String
    Public gChildFirstName As String

    Public gSelectingChildID As Long
    Public gSelectingServiceID4SC As Long
    Public gSCKeywordInNote As String = ""
    Public gSelectingNewChildID As Long
    Public gSelectingNewServiceID As Long
    Public gSelectingNewActivityID As Long
    Public gGotoActivityID As Long

    Public gAssignedCaseOption As Integer
    Public gAssignedCaseDaysExpired As Long
    Public gAssignedCaseDaysComingDue As Long

    ''' <summary>Reads the settings; gConStr is the same SQL Server that DatabaseManager reads.</summary>
    Public Sub LoadSettings()
        Dim settings = ConfigurationManager.AppSettings
        gConStr = settings("DbConnectString")
        gSiteID = CInt(settings("SiteID"))
        gFolder = settings("Folder")
        gActiveSvcCoord = CInt(settings("ActiveSvcCoord"))
        gAssignedCaseOption = CInt(settings("AssignedCaseOption"))
        gAssignedCaseDaysExpired = CLng(settings("AssignedCaseDaysExpired"))
        gAssignedCaseDaysComingDue = CLng(settings("AssignedCaseDaysComingDue"))
    End Sub

    ''' <summary>Looks the user up in Clinician; False when no row has that user name.</summary>
    Public Function IdentifyUser(ByVal userName As String) As Boolean
        Using con As New SqlConnection(gConStr)
            con.Open()
            Dim cmd As New SqlCommand("SELECT ClinicianID, FirstName, LastName, IsAdministrator FROM [dbo].[Clinician] WHERE [UserName] = @UserName", con)
            cmd.Parameters.AddWithValue("@UserName", userName)
            Using reader As SqlDataReader = cmd.ExecuteReader()
                If Not reader.Read() Then Return False
                gUserName = userName
                gClinicianID = reader.GetInt64(0)
                gClinicianFirstName = reader("FirstName").ToString()
                gClinicianLastName = reader("LastName").ToString()
                gIsAdministrator = reader.GetInt32(3)
            End Using
        End Using
        Return True
    End Function
End Module
