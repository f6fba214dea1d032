' Presents a modal dialog for creating or editing one billing diagnosis code record. The
' constructor that takes an existing object starts an edit on it and copies its fields into the
' controls, while the parameterless one opens a blank form in add mode; both first fill the diag
' code 10 combo from the lookup DAO. Callers use the two shared Show functions, which return
' whatever object the form holds once the dialog closes. The OK, Apply and Cancel buttons,
' SaveChanges and CancelChanges are exposed through IPersistentForm, and the form is handed to a
' persistence decorator.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports IxlaZo.Exceptions
Imports IxlaZo.Sql
Imports IxlaZo.Validation
Imports IxlaZo.Windows

Public Class BillingDiagCodeMaintenance
    Implements IPersistentForm

    ''' <summary>
    ''' The record behind the form; in add mode it stays Nothing until the first successful save, so
    ''' ShowNewBillingDiagCodeDialog returns Nothing if the user never saves.
    ''' </summary>
    Private objBillingDiagCode As Models.BillingDiagCode

    Private persistentDecorator As PersistentFormDecorator

    ''' <summary>
    ''' True only from the parameterless constructor until the first successful save; SaveChanges
    ''' clears it so a later Apply updates the inserted row instead of inserting another.
    ''' </summary>
    Private addMode As Boolean = False

    Private Sub New(ByVal objBillingDiagCode As Models.BillingDiagCode)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The edit is begun before any fields are loaded, so a later CancelEdit in CancelChanges
        ' has an edit to roll back.
        If TypeOf objBillingDiagCode Is IEditableObject Then
            DirectCast(objBillingDiagCode, IEditableObject).BeginEdit()
        End If

        Me.objBillingDiagCode = objBillingDiagCode
        addMode = False

        ' Add any initialization after the InitializeComponent() call

        ' Initialize controls
        InitControls()

        ' Load the information
        LoadBillingDiagCodeInformation()

        ' Add persistence
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    ''' <summary>
    ''' LoadBillingDiagCodeInformation is not called here, because objBillingDiagCode is still
    ''' Nothing and that method dereferences it.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        addMode = True

        ' Initialize controls
        InitControls()

        ' Add persistence
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

#Region "Private Methods"

    ''' <summary>
    ''' Initialize controls in the form
    ''' </summary>
    Private Sub InitControls()

        Dim DiagCode10Lookups As IList(Of Models.BillingDiagCode10Lookup)

        ' The connection is closed in Finally even if listing the lookups throws; any such
        ' exception then escapes the constructor.
        Dim dbManager As DatabaseManager = New DatabaseManager()
        Try
            Dim daoDiagCode10Lookup As Dao.BillingDiagCode10LookupDao = New Dao.BillingDiagCode10LookupDao(dbManager)
            DiagCode10Lookups = daoDiagCode10Lookup.ListBillingDiagCode10Lookups()
        Finally
            dbManager.CloseConnection()
        End Try

        'ComboBoxWithBlank
        cbDiagCode10ID.DisplayMember = "DiagCode"
        cbDiagCode10ID.ValueMember = "DiagID"
        cbDiagCode10ID.AddBlank = False
        cbDiagCode10ID.Data = DiagCode10Lookups

    End Sub

    ''' <summary>
    ''' Load the information into form's controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadBillingDiagCodeInformation()

        ' Text fields are copied only when set, so a Nothing value leaves the box at its designer
        ' default.
        If Not objBillingDiagCode.DiagCode Is Nothing Then
            tbDiagCode.Text = objBillingDiagCode.DiagCode.ToString()
        End If

        If Not objBillingDiagCode.DiagDesc Is Nothing Then
            tbDiagDesc.Text = objBillingDiagCode.DiagDesc.ToString()
        End If

        ' Assigned without a Nothing check, unlike the text fields.
        cbDiagCode10ID.SelectedValue = objBillingDiagCode.DiagCode10ID

        If Not objBillingDiagCode.Note Is Nothing Then
            tbNote.Text = objBillingDiagCode.Note.ToString()
        End If

        cbInactive.Checked = objBillingDiagCode.Inactive

    End Sub

    ''' <summary>
    ''' Load the data from the form into a new or existing BillingDiagCode business object
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetBillingDiagCodeFromControls(ByVal objBillingDiagCode As Models.BillingDiagCode) As Models.BillingDiagCode

        objBillingDiagCode.DiagCode = FormHelper.GetString(tbDiagCode.Text)
        objBillingDiagCode.DiagDesc = FormHelper.GetString(tbDiagDesc.Text)
        ' With no item selected, DiagCode10ID keeps the value the object already had, which for a
        ' new object is the model's default.
        If Not cbDiagCode10ID.SelectedValue Is Nothing Then
            objBillingDiagCode.DiagCode10ID = FormHelper.GetInteger(cbDiagCode10ID.SelectedValue.ToString)
        End If
        objBillingDiagCode.Note = FormHelper.GetString(tbNote.Text)
        ' GetBoolean takes the checkbox control itself rather than its text.
        objBillingDiagCode.Inactive = FormHelper.GetBoolean(cbInactive)

        Return objBillingDiagCode

    End Function

#End Region

    Public Shared Function ShowNewBillingDiagCodeDialog(ByVal parent As Form) As Models.BillingDiagCode
        Dim objBillingDiagCodeMaintenance As BillingDiagCodeMaintenance

        objBillingDiagCodeMaintenance = New BillingDiagCodeMaintenance()

        ' Show the form
        objBillingDiagCodeMaintenance.ShowDialog(parent)
        Return objBillingDiagCodeMaintenance.objBillingDiagCode

    End Function

    Public Shared Function ShowBillingDiagCodeDialog(ByVal parent As Form, ByVal objBillingDiagCode As Models.BillingDiagCode) As Models.BillingDiagCode
        Dim objBillingDiagCodeMaintenance As BillingDiagCodeMaintenance

        objBillingDiagCodeMaintenance = New BillingDiagCodeMaintenance(objBillingDiagCode)

        ' Show the form
        objBillingDiagCodeMaintenance.ShowDialog(parent)
        ' In edit mode the update path reuses the passed-in instance, so this is normally the same
        ' object the caller supplied.
        Return objBillingDiagCodeMaintenance.objBillingDiagCode

    End Function

#Region "IPersistentForm Members"

    Public Function GetOk() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetOk
        Return btnOk
    End Function

    Public Function GetApply() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetApply
        Return btnApply
    End Function

    Public Function GetCancel() As System.Windows.Forms.Button Implements IxlaZo.Windows.IPersistentForm.GetCancel
        Return btnCancel
    End Function

    ''' <summary>
    ''' Only objects implementing IEditableObject are rolled back; control values reach the object
    ''' only inside SaveChanges.
    ''' </summary>
    Public Sub CancelChanges() Implements IxlaZo.Windows.IPersistentForm.CancelChanges
        If TypeOf objBillingDiagCode Is IEditableObject Then
            DirectCast(objBillingDiagCode, IEditableObject).CancelEdit()
        End If
    End Sub

    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        Dim dbManager As DatabaseManager = New DatabaseManager()
        Try
            ' Validation runs before any edit or database call; an invalid form returns False and
            ' leaves the object untouched.
            formValidator.Validate()
            If formValidator.IsValid Then

                If TypeOf objBillingDiagCode Is IEditableObject Then
                    DirectCast(objBillingDiagCode, IEditableObject).BeginEdit()
                End If
                ' Begin the business object edit

                Dim daoBillingDiagCode As Dao.BillingDiagCodeDao = New Dao.BillingDiagCodeDao(dbManager)
                Dim objSavedBillingDiagCode As Models.BillingDiagCode
                If addMode Then
                    ' Add mode copies the controls into a fresh object rather than into the field,
                    ' which is still Nothing at this point.
                    objSavedBillingDiagCode = GetBillingDiagCodeFromControls(New Models.BillingDiagCode)
                    daoBillingDiagCode.AddBillingDiagCode(objSavedBillingDiagCode)
                    addMode = False
                Else
                    objSavedBillingDiagCode = GetBillingDiagCodeFromControls(objBillingDiagCode)
                    daoBillingDiagCode.UpdateBillingDiagCode(objSavedBillingDiagCode)
                End If
                ' The field now points at the saved object, so the Show functions return it and
                ' the next save updates it.
                objBillingDiagCode = objSavedBillingDiagCode

                ' End the business object edit
                If TypeOf objBillingDiagCode Is IEditableObject Then
                    ' Commits the edit begun above, so a later CancelChanges cannot revert past
                    ' this save.
                    DirectCast(objBillingDiagCode, IEditableObject).EndEdit()
                End If

                Return True
            Else
                Return False
            End If
        Catch e As Exception
            ' Any exception from validation, mapping or the DAO is shown to the user and reported
            ' as a failed save; the connection is still closed in Finally.
            ExceptionDialogBox.ShowExceptionDialog(e, "Error Saving Billing Diag Code")
            Return False
        Finally
            dbManager.CloseConnection()
        End Try
    End Function

#End Region

End Class
