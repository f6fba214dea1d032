' Holds one report-selection record in a private structure and supports editing with rollback.
' BeginEdit copies the structure into a backup, CancelEdit copies the backup back, and EndEdit
' drops it. Every property reads or writes a field of the current structure, so the backup is
' untouched between BeginEdit and the end of the edit. Validate hands each field, with a length
' limit and a display label, to an outside field validator.
Option Explicit On
Option Strict On

Namespace Models
Public Class SvcCoordReportSelection
    Implements System.ComponentModel.IEditableObject

#Region " Declarations "

    ''' <summary>
    ''' Current values. After the parameterless constructor the structure holds ReportID 0, a
    ''' PositionID with no value, and every string set to Nothing.
    ''' </summary>
    Private objSvcCoordReportSelectionData As SvcCoordReportSelectionData
    ''' <summary>
    ''' Snapshot taken by BeginEdit. The data is a structure, so assigning it copies every field,
    ''' and later property sets leave the snapshot as it was.
    ''' </summary>
    Private backupData As SvcCoordReportSelectionData

    ''' <summary>
    ''' True from BeginEdit until CancelEdit or EndEdit. When it is False, CancelEdit and EndEdit do
    ''' nothing.
    ''' </summary>
    Private inTransaction As Boolean = False

    Public Structure SvcCoordReportSelectionData

        Friend reportID As Integer
        Friend positionID As Nullable(Of Integer)
        Friend reportName As String
        Friend reportDesc As String
        Friend reportFile As String
        Friend note As String

    End Structure

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

    Public Sub New(ByVal reportID As Integer, _
                ByVal positionID As Nullable(Of Integer), _
                ByVal reportName As String, _
                ByVal reportDesc As String, _
                ByVal reportFile As String, _
                ByVal note As String)

        objSvcCoordReportSelectionData.reportID = reportID
        objSvcCoordReportSelectionData.positionID = positionID
        objSvcCoordReportSelectionData.reportName = reportName
        objSvcCoordReportSelectionData.reportDesc = reportDesc
        objSvcCoordReportSelectionData.reportFile = reportFile
        objSvcCoordReportSelectionData.note = note

    End Sub

#End Region

#Region " Properties "

    Public Property ReportID() As Integer
        Get
            Return objSvcCoordReportSelectionData.reportID
        End Get
        Set(ByVal Value As Integer)
            objSvcCoordReportSelectionData.reportID = Value
        End Set
    End Property

    Public Property PositionID() As Nullable(Of Integer)
        Get
            Return objSvcCoordReportSelectionData.positionID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            objSvcCoordReportSelectionData.positionID = Value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return objSvcCoordReportSelectionData.reportName
        End Get
        Set(ByVal Value As String)
            objSvcCoordReportSelectionData.reportName = Value
        End Set
    End Property

    Public Property ReportDesc() As String
        Get
            Return objSvcCoordReportSelectionData.reportDesc
        End Get
        Set(ByVal Value As String)
            objSvcCoordReportSelectionData.reportDesc = Value
        End Set
    End Property

    Public Property ReportFile() As String
        Get
            Return objSvcCoordReportSelectionData.reportFile
        End Get
        Set(ByVal Value As String)
            objSvcCoordReportSelectionData.reportFile = Value
        End Set
    End Property

    Public Property Note() As String
        Get
            Return objSvcCoordReportSelectionData.note
        End Get
        Set(ByVal Value As String)
            objSvcCoordReportSelectionData.note = Value
        End Set
    End Property

#End Region

#Region " IEditableObject Implementation "

    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit

        ' A nested BeginEdit is ignored. After two BeginEdit calls, CancelEdit rolls back to the
        ' values from before the first one.
        If Not inTransaction Then

            backupData = objSvcCoordReportSelectionData
            inTransaction = True

        End If

    End Sub

    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit

        If inTransaction Then

            ' Restores every field at once, including values changed through several properties.
            ' For example, ReportName set from "A" to "B" returns to "A".
            objSvcCoordReportSelectionData = backupData
            inTransaction = False

        End If

    End Sub

    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit

        If inTransaction Then

            ' Assigning Nothing to a structure resets its fields to default values. The backup is
            ' read again only after a new BeginEdit overwrites it.
            backupData = Nothing
            inTransaction = False

        End If

    End Sub

#End Region

#Region " Object Specific Functions "

    ''' <summary>
    ''' Passes reportID to the required check and the four strings with their maximum lengths (150
    ''' for the name, 250 for the rest) to the validator. PositionID is not passed. This method
    ''' returns nothing, so any result stays with the validator object.
    ''' </summary>
    Public Sub Validate(ByVal objFieldValidator As IxlaZo.Validation.FieldValidator)

        With objFieldValidator

            .ValidateRequired(objSvcCoordReportSelectionData.reportID, "Report ID")
            .ValidateValueLength(objSvcCoordReportSelectionData.reportName, 150, "Report Name")
            .ValidateValueLength(objSvcCoordReportSelectionData.reportDesc, 250, "Report Desc")
            .ValidateValueLength(objSvcCoordReportSelectionData.reportFile, 250, "Report File")
            .ValidateValueLength(objSvcCoordReportSelectionData.note, 250, "Note")

        End With

    End Sub
#End Region

End Class
End Namespace
