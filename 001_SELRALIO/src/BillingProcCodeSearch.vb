' Collects billing proc code search criteria in a modal dialog, runs the query through
' BillingProcCodeDao, and then either opens a BillingProcCodeList or just keeps the matches for
' the caller. Four shared entry points create the dialog, optionally prefilled from existing
' criteria, show it modally and read its fields after it closes. The NoDisplay variants turn off
' results-form creation and return a SearchResults pair instead. btnSearch_Click sets the
' criteria, list and results-form fields, and it closes the dialog only when at least one code
' matches.
Imports System.Windows.Forms
Imports SELRALIO.Models
Imports IxlaZo.Sql
Imports SELRALIO.Dao
Imports IxlaZo.Windows
Imports IxlaZo.Exceptions

Public Class BillingProcCodeSearch
    Private resultsForm As Form
    ''' <summary>
    ''' When True, a successful search opens a BillingProcCodeList. The NoDisplay entry points set
    ''' it False before showing the dialog, so the matches are only handed back.
    ''' </summary>
    Private createNewResultsForm As Boolean = True
    Private objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria
    Private billingProcCodes As IList(Of BillingProcCode)

    ''' <summary>
    ''' Read-only pair returned by the NoDisplay entry points. Either member can be Nothing when the
    ''' dialog closed without a successful search.
    ''' </summary>
    Public Class SearchResults
        Private objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria
        Private _billingProcCodes As IList(Of BillingProcCode)

        Public Sub New(ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria, ByVal billingProcCodes As IList(Of BillingProcCode))
            Me.objBillingProcCodeSearchCriteria = objBillingProcCodeSearchCriteria
            Me._billingProcCodes = billingProcCodes
        End Sub

        Public ReadOnly Property BillingProcCodeSearchCriteria() As BillingProcCodeSearchCriteria
            Get
                Return objBillingProcCodeSearchCriteria
            End Get
        End Property

        Public ReadOnly Property BillingProcCodes() As IList(Of BillingProcCode)
            Get
                Return _billingProcCodes
            End Get
        End Property
    End Class

    Public Shared Function ShowNewBillingProcCodeSearchCriteriaDialogNoDisplay(ByVal parent As Form) As SearchResults
        Dim f As New BillingProcCodeSearch
        f.createNewResultsForm = False
        f.ShowDialog(parent)
        ' If the user closed without searching, both values are Nothing. After a search with zero
        ' matches, the criteria are set but the list is Nothing.
        Return New SearchResults(f.objBillingProcCodeSearchCriteria, f.billingProcCodes)
    End Function

    Public Shared Function ShowNewBillingProcCodeSearchCriteriaDialog(ByVal parent As Form) As Form
        Dim f As New BillingProcCodeSearch
        f.ShowDialog(parent)
        ' Nothing unless a search found matches. In that case the results form is already shown by
        ' btnSearch_Click.
        Return f.resultsForm
    End Function

    Public Shared Function ShowBillingProcCodeSearchCriteriaDialogNoDisplay(ByVal parent As Form, ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria) As SearchResults
        Dim f As New BillingProcCodeSearch(objBillingProcCodeSearchCriteria)
        f.createNewResultsForm = False
        f.ShowDialog(parent)
        Return New SearchResults(f.objBillingProcCodeSearchCriteria, f.billingProcCodes)
    End Function

    Public Shared Function ShowBillingProcCodeSearchCriteriaDialog(ByVal parent As Form, ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria) As Form
        Dim f As New BillingProcCodeSearch(objBillingProcCodeSearchCriteria)
        f.ShowDialog(parent)
        Return f.resultsForm
    End Function

    Public Sub New(ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria)
        InitializeComponent()
        InitControls()
        ' Must run after InitializeComponent because it writes into the controls. The criteria
        ' must not be Nothing, since MatchAll is read without a check.
        LoadBillingProcCodeSearchCriteriaInformation(objBillingProcCodeSearchCriteria)
    End Sub

    Public Sub New()
        InitializeComponent()
        InitControls()
    End Sub

    Private Sub InitControls()
        Dim objDatabaseManager As New DatabaseManager
        Try

        Finally
            objDatabaseManager.CloseConnection()
        End Try
    End Sub


    Private Sub LoadBillingProcCodeSearchCriteriaInformation(ByVal objBillingProcCodeSearchCriteria As BillingProcCodeSearchCriteria)
        If objBillingProcCodeSearchCriteria.MatchAll Then
            rbMatchAll.Checked = True
        Else
            rbMatchAny.Checked = True
        End If

        ' Only fields that are not Nothing overwrite the text boxes, so the others keep their
        ' designer values.
        If objBillingProcCodeSearchCriteria.ProcCode IsNot Nothing Then tbProcCode.Text = objBillingProcCodeSearchCriteria.ProcCode.ToString
        If objBillingProcCodeSearchCriteria.ProcDesc IsNot Nothing Then tbProcDesc.Text = objBillingProcCodeSearchCriteria.ProcDesc.ToString
        If objBillingProcCodeSearchCriteria.Note IsNot Nothing Then tbNote.Text = objBillingProcCodeSearchCriteria.Note.ToString

    End Sub

    Private Function GetBillingProcCodeSearchCriteriaFromControls() As BillingProcCodeSearchCriteria
        Dim objBillingProcCodeSearchCriteria As New BillingProcCodeSearchCriteria
        With objBillingProcCodeSearchCriteria
            ' A False here means match any, because the two radio buttons are mutually exclusive.
            .MatchAll = rbMatchAll.Checked
            .ProcCode = FormHelper.GetString(tbProcCode.Text)
            .ProcDesc = FormHelper.GetString(tbProcDesc.Text)
            .Note = FormHelper.GetString(tbNote.Text)
        End With
        Return objBillingProcCodeSearchCriteria
    End Function


    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim objDatabaseManager As New DatabaseManager
        ' Saved so the Finally block can restore it on every path.
        Dim orgCur As Cursor = Cursor

        Try
            ' Validate all data entry
            formValidator.Validate()
            ' The search runs only when formValidator reports the entries valid. Otherwise the
            ' dialog stays open and no field is changed.
            If formValidator.IsValid = True Then
                Cursor = Cursors.WaitCursor
                objBillingProcCodeSearchCriteria = GetBillingProcCodeSearchCriteriaFromControls()

                ' Present a List of matching Billing Proc Codes
                Dim objBillingProcCodeDao As New BillingProcCodeDao(objDatabaseManager)
                billingProcCodes = objBillingProcCodeDao.ListBillingProcCodes(objBillingProcCodeSearchCriteria)

                ' With zero matches, the user is told and the list is cleared. The dialog stays
                ' open so the criteria can be adjusted, and the criteria field keeps the last
                ' search.
                If billingProcCodes.Count = 0 Then
                    MessageBox.Show("No Billing Proc Codes met the specified criteria.", "No Billing Proc Codes Found")
                    billingProcCodes = Nothing
                Else
                    If createNewResultsForm Then
                        resultsForm = New BillingProcCodeList(billingProcCodes, objBillingProcCodeSearchCriteria)
                        ' The results form joins the dialog's MDI parent. Failing that, it joins
                        ' the owner when the owner is an MDI container; otherwise it opens as a
                        ' top-level form.
                        If Me.MdiParent IsNot Nothing Then
                            resultsForm.MdiParent = Me.MdiParent
                        Else
                            If Me.Owner IsNot Nothing AndAlso Me.Owner.IsMdiContainer Then
                                resultsForm.MdiParent = Me.Owner
                            End If
                        End If

                        resultsForm.Show()
                    End If
                    ' Closing here ends ShowDialog, which lets the shared entry points read the
                    ' fields set above.
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Searching Billing Proc Code")
        Finally
            ' The connection is closed and the cursor restored whether the search found matches,
            ' found none or threw.
            objDatabaseManager.CloseConnection()
            Cursor = orgCur
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
