''' <summary>
''' The main window: an MDI container whose menu opens the forms that no other form opens. At load it
''' reads the settings and identifies the user; a user with no Clinician row cannot go on.
''' </summary>
Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu items are declared WithEvents so the Handles clauses below can bind their Click
    ''' events; InitializeComponent creates each one.
    ''' </summary>
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuChildren As ToolStripMenuItem
    Friend WithEvents mnuChildSimpleSearch As ToolStripMenuItem
    Friend WithEvents mnuChildSelectionSearch As ToolStripMenuItem
    Friend WithEvents mnuChildAssigned As ToolStripMenuItem
    Friend WithEvents mnuBilling As ToolStripMenuItem
    Friend WithEvents mnuBillingProcCodes As ToolStripMenuItem
    Friend WithEvents mnuBillingProcCodeList As ToolStripMenuItem
    Friend WithEvents mnuBillingProcUnits As ToolStripMenuItem
    Friend WithEvents mnuBillingPmtIssueReasons As ToolStripMenuItem
    Friend WithEvents mnuBillingDiagCodes As ToolStripMenuItem
    Friend WithEvents mnuBillingDiagCode10s As ToolStripMenuItem
    Friend WithEvents mnuBillingInputMethods As ToolStripMenuItem
    ''' <summary>
    ''' This item is placed last in the Billing Tables drop-down, after the input methods.
    ''' </summary>
    Friend WithEvents mnuOpraProviderDisciplines As ToolStripMenuItem
    Friend WithEvents mnuUser As ToolStripMenuItem
    Friend WithEvents mnuChangePassword As ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.MenuStrip1 = New MenuStrip()
        Me.mnuFile = New ToolStripMenuItem("&File")
        Me.mnuExit = New ToolStripMenuItem("E&xit")
        Me.mnuFile.DropDownItems.Add(Me.mnuExit)
        Me.MenuStrip1.Items.Add(Me.mnuFile)
        Me.mnuChildren = New ToolStripMenuItem("&Children")
        Me.mnuChildSimpleSearch = New ToolStripMenuItem("&Simple Search")
        Me.mnuChildSelectionSearch = New ToolStripMenuItem("Selection S&earch...")
        Me.mnuChildAssigned = New ToolStripMenuItem("&Assigned Children")
        Me.mnuChildren.DropDownItems.AddRange(New ToolStripItem() {Me.mnuChildSimpleSearch, Me.mnuChildSelectionSearch, Me.mnuChildAssigned})
        Me.MenuStrip1.Items.Add(Me.mnuChildren)
        Me.mnuBilling = New ToolStripMenuItem("&Billing Tables")
        Me.mnuBillingProcCodes = New ToolStripMenuItem("Billing &CPT Codes...")
        Me.mnuBillingProcCodeList = New ToolStripMenuItem("Billing CPT Code &List")
        Me.mnuBillingProcUnits = New ToolStripMenuItem("Billing Proc &Units")
        Me.mnuBillingPmtIssueReasons = New ToolStripMenuItem("Billing &Pmt Issue Reasons")
        Me.mnuBillingDiagCodes = New ToolStripMenuItem("Diag Codes ICD-&9")
        Me.mnuBillingDiagCode10s = New ToolStripMenuItem("Diag Codes ICD-1&0")
        Me.mnuBillingInputMethods = New ToolStripMenuItem("Billing &Input Methods")
        Me.mnuOpraProviderDisciplines = New ToolStripMenuItem("&OPRA Provider Disciplines")
        Me.mnuBilling.DropDownItems.AddRange(New ToolStripItem() {Me.mnuBillingProcCodes, Me.mnuBillingProcCodeList, Me.mnuBillingProcUnits, Me.mnuBillingPmtIssueReasons, Me.mnuBillingDiagCodes, Me.mnuBillingDiagCode10s, Me.mnuBillingInputMethods, Me.mnuOpraProviderDisciplines})
        Me.MenuStrip1.Items.Add(Me.mnuBilling)
        Me.mnuUser = New ToolStripMenuItem("&User")
        Me.mnuChangePassword = New ToolStripMenuItem("Change &Password")
        Me.mnuUser.DropDownItems.Add(Me.mnuChangePassword)
        Me.MenuStrip1.Items.Add(Me.mnuUser)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.IsMdiContainer = True
        Me.ClientSize = New Size(1024, 700)
        Me.Name = "Main"
        Me.Text = "SELRALIO - Early Intervention"
    End Sub

    ''' <summary>
    ''' LoadSettings must run first because IdentifyUser opens its connection with gConStr, which
    ''' LoadSettings fills.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadSettings()
        ' The name tried is the operating system's login name, taken from Environment.UserName,
        ' and it is looked up in Clinician.UserName.
        If Not IdentifyUser(Environment.UserName) Then
            MessageBox.Show("User " & Environment.UserName & " is not a clinician of this program.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Return stops the title from being extended after the window has already been asked
            ' to close.
            Me.Close()
            Return
        End If
        ' After a successful lookup the title reads, for example, "SELRALIO - Early Intervention -
        ' First Last".
        Me.Text = Me.Text & " - " & gClinicianFirstName & " " & gClinicianLastName
    End Sub

    ''' <summary>Shows a list inside this window; a list that cannot load tells why and stays closed.</summary>
    Private Sub ShowList(ByVal makeList As Func(Of Form))
        Try
            ' The form is built inside Try, so an exception thrown by a list's constructor is
            ' reported in the dialog below and the list is never shown.
            Dim f As Form = makeList()
            ' Maximized only once shown: Mono lays a child out for a wider window when it is
            ' maximized before it joins this one, and the right-hand buttons fall outside.
            Dim state As FormWindowState = f.WindowState
            f.WindowState = FormWindowState.Normal
            f.MdiParent = Me
            f.Show()
            ' The state saved before Show is put back here, so a list designed as Normal stays
            ' Normal and only a maximized one is maximized again.
            f.WindowState = state
        Catch ex As Exception
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error Opening List")
        End Try
    End Sub

    ''' <summary>The search dialog opens the matching codes as a list inside its owner, this window.</summary>
    Private Sub mnuChildSimpleSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChildSimpleSearch.Click
        ' Child_SimpleSearch is shown straight through ShowList as a child of this window, with no
        ' dialog step from this handler.
        ShowList(Function() New Child_SimpleSearch())
    End Sub

    ''' <summary>The search dialog opens the matching children as a list inside its owner, this window.</summary>
    Private Sub mnuChildSelectionSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChildSelectionSearch.Click
        ' The selection search goes through its own shared dialog method with this window as
        ' owner, not through ShowList, so an exception it throws is not caught here.
        Child_SelectionSearch.ShowNewChild_SelectionSearchCriteriaDialog(Me)
    End Sub

    Private Sub mnuChildAssigned_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChildAssigned.Click
        ShowList(Function() New Child_AssignedList())
    End Sub

    Private Sub mnuBillingProcCodes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingProcCodes.Click
        ' Like the selection search, the code search opens through its own dialog method with this
        ' window as owner.
        BillingProcCodeSearch.ShowNewBillingProcCodeSearchCriteriaDialog(Me)
    End Sub

    ''' <summary>All codes, without a search first (the only way in while there are none).</summary>
    Private Sub mnuBillingProcCodeList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingProcCodeList.Click
        ShowList(Function() New BillingProcCodeList())
    End Sub

    Private Sub mnuBillingProcUnits_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingProcUnits.Click
        ShowList(Function() New BillingProcUnitList())
    End Sub

    Private Sub mnuBillingPmtIssueReasons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingPmtIssueReasons.Click
        ShowList(Function() New BillingPmtIssueReasonList())
    End Sub

    Private Sub mnuBillingDiagCodes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingDiagCodes.Click
        ShowList(Function() New BillingDiagCodeList())
    End Sub

    Private Sub mnuBillingDiagCode10s_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingDiagCode10s.Click
        ShowList(Function() New BillingDiagCode10List())
    End Sub

    Private Sub mnuBillingInputMethods_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBillingInputMethods.Click
        ShowList(Function() New BillingInputMethodList())
    End Sub

    Private Sub mnuOpraProviderDisciplines_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpraProviderDisciplines.Click
        ShowList(Function() New OpraProviderDisciplineList())
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        ' Closing the main window also closes every MDI child list open inside it.
        Me.Close()
    End Sub

    Private Sub mnuChangePassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChangePassword.Click
        ' The change-password form is made a child directly, without ShowList, so it gets neither
        ' the window-state handling nor the error dialog.
        Dim frm As New UserChangePassword
        frm.MdiParent = Me
        frm.Show()
    End Sub
End Class
