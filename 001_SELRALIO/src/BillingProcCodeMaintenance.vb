' Shows a modal dialog that creates a new billing procedure code or edits an existing one, copying
' model properties into text boxes and check boxes and back again. Each shared Show function picks
' a private constructor that sets addMode, then returns whatever objBillingProcCode holds once the
' dialog closes. SaveChanges validates the form, copies the controls into a model, hands it to
' BillingProcCodeDao as an add or an update, and keeps the saved instance.
Imports IxlaZo.Validation
Imports IxlaZo.Exceptions
Imports IxlaZo.Sql
Imports IxlaZo.Windows
Imports System.ComponentModel

Public Class BillingProcCodeMaintenance
    Implements IPersistentForm

    ''' <summary>
    ''' Nothing in add mode until the first successful save; after that it holds the instance last
    ''' written to the database.
    ''' </summary>
    Private objBillingProcCode As Models.BillingProcCode

    Private persistentDecorator As PersistentFormDecorator
    ''' <summary>
    ''' Edit mode opens the IEditableObject edit before any control is filled, so CancelChanges can
    ''' call CancelEdit on that open edit.
    ''' </summary>
    Private Sub New(ByVal objBillingProcCode As Models.BillingProcCode)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Start things off in edit mode
        If TypeOf (objBillingProcCode) Is IEditableObject Then
            DirectCast(objBillingProcCode, IEditableObject).BeginEdit()
        End If

        Me.objBillingProcCode = objBillingProcCode
        addMode = False
        Me.InitControls()
        Me.LoadBillingProcCodeInformation()

        persistentDecorator = New PersistentFormDecorator(Me)

    End Sub
    ''' <summary>
    ''' No model exists in add mode, so no load step runs and the controls keep their designer
    ''' values.
    ''' </summary>
    Private Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'This code segment runs only when adding the Billing Proc Code
        addMode = True

        Me.InitControls()

        persistentDecorator = New PersistentFormDecorator(Me)

    End Sub



    Private addMode As Boolean = False

    ''' <summary>
    ''' Returns Nothing if the dialog closes without a successful save, because only SaveChanges
    ''' assigns objBillingProcCode here.
    ''' </summary>
    Public Shared Function ShowNewBillingProcCodeDialog(ByVal parent As Form) As Models.BillingProcCode

        Dim dlg As New BillingProcCodeMaintenance()
        dlg.ShowDialog(parent)
        Return dlg.objBillingProcCode

    End Function


    ''' <summary>
    ''' Edits are written into the passed instance itself, so the caller gets back that same object.
    ''' </summary>
    Public Shared Function ShowBillingProcCodeDialog(ByVal parent As Form, ByVal objBillingProcCode As Models.BillingProcCode) As Models.BillingProcCode

        Dim dlg As New BillingProcCodeMaintenance(objBillingProcCode)
        dlg.ShowDialog(parent)
        Return dlg.objBillingProcCode

    End Function

    Private Sub InitControls()

        Dim manager As New DatabaseManager()
        Try

        Finally
            manager.CloseConnection()
        End Try
    End Sub


    ''' <summary>
    ''' A string property that is Nothing leaves its text box unchanged, while each boolean sets its
    ''' check box directly.
    ''' </summary>
    Private Sub LoadBillingProcCodeInformation()

        If objBillingProcCode.ProcCode IsNot Nothing Then
            tbProcCode.Text = objBillingProcCode.ProcCode.ToString()
        End If

        If objBillingProcCode.ProcDesc IsNot Nothing Then
            tbProcDesc.Text = objBillingProcCode.ProcDesc.ToString()
        End If

        cbSlp.Checked = objBillingProcCode.Slp

        cbPt.Checked = objBillingProcCode.Pt

        cbOt.Checked = objBillingProcCode.Ot

        cbSi.Checked = objBillingProcCode.Si

        cbSw.Checked = objBillingProcCode.Sw

        cbFt.Checked = objBillingProcCode.Ft

        If objBillingProcCode.Note IsNot Nothing Then
            tbNote.Text = objBillingProcCode.Note.ToString()
        End If

    End Sub
    ''' <summary>
    ''' Overwrites the listed properties on the given instance and returns that same instance, so in
    ''' edit mode the object under edit changes in place.
    ''' </summary>
    Public Function GetBillingProcCodeFromControls(Byval objBillingProcCode as Models.BillingProcCode) As Models.BillingProcCode

        objBillingProcCode.ProcCode = FormHelper.GetString(tbProcCode.Text)
        objBillingProcCode.ProcDesc = FormHelper.GetString(tbProcDesc.Text)
        objBillingProcCode.Slp = FormHelper.GetBoolean(cbSlp)
        objBillingProcCode.Pt = FormHelper.GetBoolean(cbPt)
        objBillingProcCode.Ot = FormHelper.GetBoolean(cbOt)
        objBillingProcCode.Si = FormHelper.GetBoolean(cbSi)
        objBillingProcCode.Sw = FormHelper.GetBoolean(cbSw)
        objBillingProcCode.Ft = FormHelper.GetBoolean(cbFt)

        objBillingProcCode.Note = FormHelper.GetString(tbNote.Text)

        Return objBillingProcCode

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

        If TypeOf (objBillingProcCode) Is IEditableObject Then
            DirectCast(objBillingProcCode, IEditableObject).CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when validation fails or the database call throws; the exception is shown to
    ''' the user and the connection is closed either way.
    ''' </summary>
    Public Function SaveChanges() As Boolean Implements IPersistentForm.SaveChanges

        Dim manager As New DatabaseManager()
        Try
            formValidator.Validate()
            If formValidator.IsValid Then
                'Go into edit mode
                If TypeOf (objBillingProcCode) Is IEditableObject Then
                    DirectCast(objBillingProcCode, IEditableObject).BeginEdit()
                End If


                Dim dao As New Dao.BillingProcCodeDao(manager)
                Dim newBillingProcCode As Models.BillingProcCode

                ' In add mode objBillingProcCode is still Nothing here, so the BeginEdit above is
                ' skipped. Clearing addMode after the insert means a later save, such as Apply
                ' followed by OK, updates the new record instead of adding it twice.
                If addMode Then
                    newBillingProcCode = GetBillingProcCodeFromControls(New Models.BillingProcCode)
                    dao.AddBillingProcCode(newBillingProcCode)

                    addMode = False
                Else
                    newBillingProcCode = Me.GetBillingProcCodeFromControls(objBillingProcCode)
                    dao.UpdateBillingProcCode(newBillingProcCode)
                End If

                ' Keeping the saved instance is what lets the Show functions return it.
                objBillingProcCode = newBillingProcCode

                'Exit edit mode
                If TypeOf (objBillingProcCode) Is IEditableObject Then
                    DirectCast(objBillingProcCode, IEditableObject).EndEdit()
                End If

                Return True
            End If

            Return False

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Billing Proc Code")
            Return False
        Finally
            manager.CloseConnection()
        End Try
    End Function

End Class
