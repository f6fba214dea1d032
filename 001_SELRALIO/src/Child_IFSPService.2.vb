Imports IxlaZo.Windows
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Partial Public Class Child_IFSPService
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are instance fields, so each new form starts with both add-mode flags False and both
    ''' new-record IDs at 0.
    ''' </summary>
    Dim IfspAddMode As Boolean = False
    Dim SvcAddMode As Boolean = False
    Dim NewIFSPID As Long = 0
    Dim NewServiceID As Long = 0
    ''' <summary>
    ''' The child ID is optional and defaults to 0, so New() with no argument still builds the form.
    ''' </summary>
    Public Sub New(Optional ByVal iChildID As Long = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The text box exists only after InitializeComponent has run, so the ID is written here.
        ' It is written before InitControls, so that call already sees it. A form opened without
        ' an argument shows "0" here.
        tbChildID.Text = iChildID.ToString
        ' Add any initialization after the InitializeComponent() call.
        InitControls()
    End Sub
End Class
