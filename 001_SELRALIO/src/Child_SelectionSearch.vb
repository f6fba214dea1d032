' A modal search dialog for Child_Selection records. The user fills in the criteria controls, and
' btnSearch_Click validates them, turns them into a Child_SelectionSearchCriteria and asks
' Child_SelectionDao for matching rows. If there are matches, it either opens a
' Child_SelectionList window or, for the NoDisplay variants, just closes so the caller can read
' the criteria and rows through SearchResults. The shared Show functions create the dialog,
' optionally prefill it from existing criteria, and read the private fields once ShowDialog
' returns.
Imports SELRALIO.Models
Imports SELRALIO.Dao
Imports IxlaZo.Sql
Imports IxlaZo.Windows
Imports IxlaZo.Exceptions
Imports IxlaZo.Validation

Public Class Child_SelectionSearch

  ''' <summary>
  ''' Set only when createNewResultsForm is True and the search found rows; otherwise it stays
  ''' Nothing, and that Nothing is what the Show…Dialog functions return.
  ''' </summary>
  Private resultsForm As Form

  ''' <summary>
  ''' The NoDisplay functions set this to False before ShowDialog, so a successful search only
  ''' closes the dialog instead of opening a list window.
  ''' </summary>
  Private createNewResultsForm As Boolean = True


  ''' <summary>
  ''' Assigned only in btnSearch_Click, so it remains Nothing if the user closes the dialog without
  ''' a valid search.
  ''' </summary>
  Private objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria
  ''' <summary>
  ''' Nothing when no search ran or when the last search matched no rows.
  ''' </summary>
  Private child_Selections As IList(Of Child_Selection)


  Public Sub New(ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    InitControls()
    ' Runs after InitializeComponent because it writes straight into the designer-created
    ' controls.
    LoadChild_SelectionSearchCriteriaInformation(objChild_SelectionSearchCriteria)
  End Sub

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    InitControls()
  End Sub

  Public Shared Function ShowNewChild_SelectionSearchCriteriaDialogNoDisplay(ByVal parent As Form) As SearchResults
    Dim dialogBox As New Child_SelectionSearch
    dialogBox.createNewResultsForm = False
    dialogBox.ShowDialog(parent)

    ' ShowDialog has returned here, so these are the values left by the last search; both are
    ' Nothing if the user closed the dialog without searching.
    Dim results As New SearchResults(dialogBox.objChild_SelectionSearchCriteria, dialogBox.child_Selections)
    Return results
  End Function

  Public Shared Function ShowNewChild_SelectionSearchCriteriaDialog(ByVal parent As Form) As Form
    Dim dialogBox As New Child_SelectionSearch
    dialogBox.ShowDialog(parent)
    Return dialogBox.resultsForm
  End Function

  Public Shared Function ShowChild_SelectionSearchCriteriaDialogNoDisplay(ByVal parent As Form, ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria) As SearchResults
    Dim dialogBox As New Child_SelectionSearch(objChild_SelectionSearchCriteria)
    dialogBox.createNewResultsForm = False
    dialogBox.ShowDialog(parent)

    Dim results As New SearchResults(dialogBox.objChild_SelectionSearchCriteria, dialogBox.child_Selections)
    Return results
  End Function

  Public Shared Function ShowChild_SelectionSearchCriteriaDialog(ByVal parent As Form, ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria) As Form
    Dim dialogBox As New Child_SelectionSearch(objChild_SelectionSearchCriteria)
    dialogBox.ShowDialog(parent)
    Return dialogBox.resultsForm
  End Function

  Private Sub InitControls()
    Dim db As New DatabaseManager
    Try
    Finally
      db.CloseConnection()
    End Try
  End Sub

  ''' <summary>
  ''' The criteria argument must not be Nothing, since MatchAll is read without a check. Each
  ''' optional field is copied only when it is set, so empty criteria leave the controls at their
  ''' designer defaults.
  ''' </summary>
  Private Sub LoadChild_SelectionSearchCriteriaInformation(ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria)

  If objChild_SelectionSearchCriteria.MatchAll Then
    rbMatchAll.Checked = True
  Else
    rbMatchAny.Checked = True
  End If
  If Not objChild_SelectionSearchCriteria.LastName Is Nothing Then tbLastName.Text = objChild_SelectionSearchCriteria.LastName.ToString
  If Not objChild_SelectionSearchCriteria.FirstName Is Nothing Then tbFirstName.Text = objChild_SelectionSearchCriteria.FirstName.ToString
  If Not objChild_SelectionSearchCriteria.NyeisID Is Nothing Then tbNyeisID.Text = objChild_SelectionSearchCriteria.NyeisID.ToString
  If Not objChild_SelectionSearchCriteria.Eiid Is Nothing Then tbEiid.Text = objChild_SelectionSearchCriteria.Eiid.ToString
  ' Dob is nullable, so its value is formatted with ToShortDateString, which follows the current
  ' culture's short date pattern.
  If Not objChild_SelectionSearchCriteria.Dob Is Nothing Then ndtpDob.Text = objChild_SelectionSearchCriteria.Dob.Value.ToShortDateString
  If Not objChild_SelectionSearchCriteria.RegionName Is Nothing Then tbRegionName.Text = objChild_SelectionSearchCriteria.RegionName.ToString
  If Not objChild_SelectionSearchCriteria.ContactLN Is Nothing Then tbContactLN.Text = objChild_SelectionSearchCriteria.ContactLN.ToString
  If Not objChild_SelectionSearchCriteria.ContactFN Is Nothing Then tbContactFN.Text = objChild_SelectionSearchCriteria.ContactFN.ToString
  If Not objChild_SelectionSearchCriteria.MotherLN Is Nothing Then tbMotherLN.Text = objChild_SelectionSearchCriteria.MotherLN.ToString
  If Not objChild_SelectionSearchCriteria.MotherFN Is Nothing Then tbMotherFN.Text = objChild_SelectionSearchCriteria.MotherFN.ToString
  If Not objChild_SelectionSearchCriteria.FatherLN Is Nothing Then tbFatherLN.Text = objChild_SelectionSearchCriteria.FatherLN.ToString
  If Not objChild_SelectionSearchCriteria.FatherFN Is Nothing Then tbFatherFN.Text = objChild_SelectionSearchCriteria.FatherFN.ToString

  End Sub

  ''' <summary>
  ''' The inverse of LoadChild_SelectionSearchCriteriaInformation. MatchAll takes rbMatchAll's
  ''' state, so a checked rbMatchAny produces MatchAll = False.
  ''' </summary>
  Private Function GetChild_SelectionSearchCriteriaFromControls() As Child_SelectionSearchCriteria
    Dim objChild_SelectionSearchCriteria As New Child_SelectionSearchCriteria

  objChild_SelectionSearchCriteria.MatchAll = rbMatchAll.Checked
  objChild_SelectionSearchCriteria.LastName = FormHelper.GetString(tbLastName.Text)
  objChild_SelectionSearchCriteria.FirstName = FormHelper.GetString(tbFirstName.Text)
  objChild_SelectionSearchCriteria.NyeisID = FormHelper.GetString(tbNyeisID.Text)
  objChild_SelectionSearchCriteria.Eiid = FormHelper.GetString(tbEiid.Text)
  objChild_SelectionSearchCriteria.Dob = FormHelper2.GetNullableOfDateTime(ndtpDob.Text)
  objChild_SelectionSearchCriteria.RegionName = FormHelper.GetString(tbRegionName.Text)
  objChild_SelectionSearchCriteria.ContactLN = FormHelper.GetString(tbContactLN.Text)
  objChild_SelectionSearchCriteria.ContactFN = FormHelper.GetString(tbContactFN.Text)
  objChild_SelectionSearchCriteria.MotherLN = FormHelper.GetString(tbMotherLN.Text)
  objChild_SelectionSearchCriteria.MotherFN = FormHelper.GetString(tbMotherFN.Text)
  objChild_SelectionSearchCriteria.FatherLN = FormHelper.GetString(tbFatherLN.Text)
  objChild_SelectionSearchCriteria.FatherFN = FormHelper.GetString(tbFatherFN.Text)

  Return objChild_SelectionSearchCriteria
  End Function

  Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
    Dim db As New DatabaseManager
    Dim oldCursor As Cursor = Me.Cursor
    Try
      ' Nothing is queried unless the validator passes, so invalid input leaves the dialog open
      ' with the previous results unchanged.
      formValidator.Validate()
      If formValidator.IsValid Then
        Me.Cursor = Cursors.WaitCursor
        ' The criteria are stored in the field before the query, so SearchResults and
        ' Child_SelectionList receive the exact criteria that produced the rows.
        objChild_SelectionSearchCriteria = Me.GetChild_SelectionSearchCriteriaFromControls()
        Dim objChild_SelectionDao As New Child_SelectionDao(db)
        child_Selections = objChild_SelectionDao.ListChild_Selections(objChild_SelectionSearchCriteria)
        If child_Selections.Count = 0 Then
          MessageBox.Show("No Child_ Selections met the specified criteria.", "No Child_ Selections Found")
          ' An empty list is replaced by Nothing, and the dialog stays open so the user can change
          ' the criteria.
          child_Selections = Nothing
        Else
          If createNewResultsForm Then
            resultsForm = New Child_SelectionList(child_Selections, Me.objChild_SelectionSearchCriteria)
            ' The list window is attached to this dialog's own MDI parent first, then to an owner
            ' that is an MDI container; otherwise it opens as a standalone window.
            If Not Me.MdiParent Is Nothing Then
              resultsForm.MdiParent = Me.MdiParent
            ElseIf Not Me.Owner Is Nothing AndAlso Me.Owner.IsMdiContainer Then
              resultsForm.MdiParent = Me.Owner
            End If
            resultsForm.Show()
          End If
          ' Closing ends the ShowDialog call in the shared functions, and the Finally block still
          ' runs to close the connection and restore the cursor.
          Me.Close()
        End If
      End If
    Catch ex As Exception
      ' Any failure is shown to the user and the dialog stays open, because Close is not reached.
      ExceptionDialogBox.ShowExceptionDialog(ex, "Error Searching Child_ Selection")
    Finally
      db.CloseConnection()
      ' The cursor was captured before the Try, so it is restored even when validation fails or an
      ' exception occurs.
      Me.Cursor = oldCursor
    End Try

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub


  ''' <summary>
  ''' A read-only holder that gives NoDisplay callers the criteria and rows from the last search;
  ''' either value can be Nothing, as described for the fields above.
  ''' </summary>
  Public Class SearchResults


    Private objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria

    Private _child_Selections As IList(Of Child_Selection)

    Public Sub New(ByVal objChild_SelectionSearchCriteria As Child_SelectionSearchCriteria, ByVal childSelections As IList(Of Child_Selection))
      Me.objChild_SelectionSearchCriteria = objChild_SelectionSearchCriteria
      _child_Selections = childSelections
    End Sub

    Public ReadOnly Property Child_SelectionSearchCriteria() As Child_SelectionSearchCriteria
      Get
        Return objChild_SelectionSearchCriteria
      End Get
    End Property

    Public ReadOnly Property Child_Selections() As IList(Of Child_Selection)
      Get
        Return _child_Selections
      End Get
    End Property
  End Class
End Class
