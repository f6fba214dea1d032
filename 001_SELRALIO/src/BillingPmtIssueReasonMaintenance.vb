' Lets the user create or edit one billing payment issue reason, whose only field on the form is
' ReasonDesc. Callers use one of the two shared Show functions, which build the form through a
' private constructor, show it modally and return whatever objBillingPmtIssueReason holds once it
' closes. In edit mode the object is opened with BeginEdit, so CancelChanges can roll it back with
' CancelEdit. SaveChanges validates the form, copies the text box into a model, inserts or updates
' it through the DAO, and stores the saved instance back in the field. The IPersistentForm members
' expose the OK, Apply and Cancel buttons and the save and cancel actions to the
' PersistentFormDecorator.
Imports IxlaZo.Windows
Imports IxlaZo.Sql
Imports IxlaZo.Exceptions
Imports SELRALIO.Dao
Imports SELRALIO.Models
Imports IxlaZo.Fields.DateAndTime
Imports System.ComponentModel

Public Class BillingPmtIssueReasonMaintenance
    Implements IPersistentForm
    ''' <summary>
    ''' Holds the record being edited; in add mode it stays Nothing until a save succeeds.
    ''' </summary>
    Private objBillingPmtIssueReason As BillingPmtIssueReason
    Private persistentDecorator As IxlaZo.Windows.PersistentFormDecorator
    ''' <summary>
    ''' True only until the first successful save, which decides between an insert and an update.
    ''' </summary>
    Private addMode As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before InitControls and the load step, because both use the
    ''' designer controls.
    ''' </summary>
    Private Sub New(ByVal objBillingPmtIssueReason As BillingPmtIssueReason)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Opens an edit scope on the caller's object so that CancelChanges can undo any changes
        ' made to it.
        If TypeOf objBillingPmtIssueReason Is IEditableObject Then
            DirectCast(objBillingPmtIssueReason, IEditableObject).BeginEdit()
        End If

        Me.objBillingPmtIssueReason = objBillingPmtIssueReason
        addMode = False

        InitControls()
        LoadBillingPmtIssueReasonInformation()

        persistentDecorator = New PersistentFormDecorator(Me)

    End Sub

    ''' <summary>
    ''' Add-mode constructor with no record; the text box starts empty.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        addMode = True

        InitControls()

        persistentDecorator = New PersistentFormDecorator(Me)

    End Sub

    Public Shared Function ShowNewBillingPmtIssueReasonDialog(ByVal parent As Form) As BillingPmtIssueReason
        Dim BillingPmtIssueReasonMaintenanceDialog = New BillingPmtIssueReasonMaintenance

        BillingPmtIssueReasonMaintenanceDialog.ShowDialog(parent)

        ' Returns Nothing if the dialog closed before any successful save.
        Return BillingPmtIssueReasonMaintenanceDialog.objBillingPmtIssueReason

    End Function

    Public Shared Function ShowBillingPmtIssueReasonDialog(ByVal parent As Form, ByVal objBillingPmtIssueReason As BillingPmtIssueReason) As BillingPmtIssueReason
        Dim BillingPmtIssueReasonMaintenanceDialog = New BillingPmtIssueReasonMaintenance(objBillingPmtIssueReason)

        BillingPmtIssueReasonMaintenanceDialog.ShowDialog(parent)

        Return BillingPmtIssueReasonMaintenanceDialog.objBillingPmtIssueReason

    End Function

    Private Sub InitControls()
        Dim dbManager = New DatabaseManager()

        Try
        Finally
            dbManager.CloseConnection()
        End Try

    End Sub

    Private Sub LoadBillingPmtIssueReasonInformation()

        ' A Nothing description leaves the text box as the designer set it.
        If (Not objBillingPmtIssueReason.ReasonDesc Is Nothing) Then
            Me.tbReasonDesc.Text = Me.objBillingPmtIssueReason.ReasonDesc.ToString()
        End If

    End Sub

    ''' <summary>
    ''' Writes into the instance it is given and returns that same instance rather than a copy.
    ''' </summary>
    Public Function GetBillingPmtIssueReasonFromControls(ByVal objBillingPmtIssueReason As BillingPmtIssueReason) As BillingPmtIssueReason

        objBillingPmtIssueReason.ReasonDesc = FormHelper.GetString(Me.tbReasonDesc.Text)
        Return objBillingPmtIssueReason

    End Function

    Public Function GetOk() As Button Implements IPersistentForm.GetOk
        Return btnOk
    End Function

    Public Function GetApply() As Button Implements IPersistentForm.GetApply
        Return btnApply
    End Function

    Public Function GetCancel() As Button Implements IPersistentForm.GetCancel
        Return btnCancel
    End Function

    Public Sub CancelChanges() Implements IPersistentForm.CancelChanges

        If TypeOf objBillingPmtIssueReason Is IEditableObject Then
            DirectCast(objBillingPmtIssueReason, IEditableObject).CancelEdit()
        End If

    End Sub

    Public Function SaveChanges() As Boolean Implements IPersistentForm.SaveChanges
        Dim dbManager = New DatabaseManager()

        Try
            'First, validate!
            formValidator.Validate()
            ' An invalid form returns False before any database work is done.
            If (formValidator.IsValid) Then
                'Start a transaction scope in case we're editing...
                If TypeOf objBillingPmtIssueReason Is IEditableObject Then
                    DirectCast(objBillingPmtIssueReason, IEditableObject).BeginEdit()
                End If

                Dim objBillingPmtIssueReasonDao As New BillingPmtIssueReasonDao(dbManager)
                Dim SavedBillingPmtIssueReason As BillingPmtIssueReason

                If addMode Then
                    ' A new object is built because the field is still Nothing in add mode.
                    SavedBillingPmtIssueReason = GetBillingPmtIssueReasonFromControls(New BillingPmtIssueReason())
                    objBillingPmtIssueReasonDao.AddBillingPmtIssueReason(SavedBillingPmtIssueReason)
                    ' Clearing the flag means a later save, such as Apply followed by OK, updates
                    ' this record instead of inserting it a second time.
                    addMode = False
                Else
                    ' Update old
                    SavedBillingPmtIssueReason = GetBillingPmtIssueReasonFromControls(objBillingPmtIssueReason)
                    objBillingPmtIssueReasonDao.UpdateBillingPmtIssueReason(SavedBillingPmtIssueReason)
                End If

                ' The shared Show functions return this saved instance.
                objBillingPmtIssueReason = SavedBillingPmtIssueReason

                If TypeOf objBillingPmtIssueReason Is IEditableObject Then
                    DirectCast(objBillingPmtIssueReason, IEditableObject).EndEdit()
                End If

                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Failures are shown to the user and reported as False; the connection is still closed
            ' in Finally.
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Billing Pmt Issue Reason")
            Return False
        Finally
            dbManager.CloseConnection()
        End Try

    End Function


End Class
