' A modal dialog for adding or editing one BillingInputMethod record. Two shared entry points
' build the form in add or edit mode, show it and return whatever record the form holds when it
' closes. The form passes itself to a PersistentFormDecorator through IPersistentForm, exposing
' its OK, Apply and Cancel buttons and its save and cancel methods. SaveChanges validates the
' form, copies the text boxes into a record and sends it to BillingInputMethodDao's add or update
' call, closing the DatabaseManager connection on every path.
Option Strict On

Imports SELRALIO.Models
Imports IxlaZo.Windows
Imports IxlaZo.Sql
Imports IxlaZo.StringHelper
Imports System.Resources
Imports System.ComponentModel


Public Class BillingInputMethodMaintenance : Inherits Form : Implements IPersistentForm

#Region "Create, Destroy, and Member variables"

    Private objBillingInputMethod As BillingInputMethod
    Private persistentDecorator As PersistentFormDecorator

    ''' <summary>
    ''' Stays true only until the first successful save, so a later Apply or OK updates that row
    ''' instead of adding a second one.
    ''' </summary>
    Private addMode As Boolean = False

    Private Sub New(ByVal objBillingInputMethod As BillingInputMethod)

        InitializeComponent()
        ' Opening the edit before the controls are loaded is what lets CancelChanges roll the
        ' record back with CancelEdit. Records that are not IEditableObject get no rollback.
        If TypeOf objBillingInputMethod Is IEditableObject Then CType(objBillingInputMethod, IEditableObject).BeginEdit()
        Me.objBillingInputMethod = objBillingInputMethod
        addMode = False
        InitControls()
        LoadBillingInputMethodInformation()
        persistentDecorator = New PersistentFormDecorator(CType(Me, IPersistentForm))
    End Sub

    Private Sub New()
        InitializeComponent()
        addMode = True
        InitControls()
        persistentDecorator = New PersistentFormDecorator(CType(Me, IPersistentForm))
    End Sub

#End Region

    Public Shared Function ShowNewBillingInputMethodDialog(ByVal parent As Form) As BillingInputMethod
        Dim frm As New BillingInputMethodMaintenance()
        frm.ShowDialog(parent)
        ' In add mode the field is set only by a successful SaveChanges, so this returns Nothing
        ' if the user never saved.
        Return frm.objBillingInputMethod
    End Function

    Public Shared Function ShowBillingInputMethodDialog(ByVal parent As Form, ByVal objBillingInputMethod As BillingInputMethod) As BillingInputMethod
        Dim frm As New BillingInputMethodMaintenance(objBillingInputMethod)
        frm.ShowDialog(parent)
        ' Edit mode fills and returns the same instance that was passed in, so the caller's object
        ' carries any saved changes.
        Return frm.objBillingInputMethod
    End Function

#Region "Intialization"

    Private Sub InitControls()
        Dim manager = New DatabaseManager()
        Try
        Finally
            manager.CloseConnection()
        End Try
    End Sub


    Private Sub LoadBillingInputMethodInformation()
        Me.tbId.Text = Me.objBillingInputMethod.Id.ToString()
        ' A Nothing description leaves the text box empty.
        If (Me.objBillingInputMethod.BillingInputMethodDesc IsNot Nothing) Then
            Me.tbBillingInputMethodDesc.Text = Me.objBillingInputMethod.BillingInputMethodDesc.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Fills the given instance in place and returns it, so in edit mode the form's own record is
    ''' overwritten with the control values.
    ''' </summary>
    Public Function GetBillingInputMethodFromControls(ByVal objBillingInputMethod As BillingInputMethod) As BillingInputMethod
        objBillingInputMethod.Id = FormHelper.GetInteger(Me.tbId.Text)
        
        objBillingInputMethod.BillingInputMethodDesc = FormHelper.GetString(Me.tbBillingInputMethodDesc.Text)
        Return objBillingInputMethod
    End Function

#End Region

#Region "IPersistentForm Members"

    Public Function GetOk() As Button Implements IxlaZo.Windows.IPersistentForm.GetOk
        Return Me.btnOk
    End Function

    Public Function GetApply() As Button Implements IxlaZo.Windows.IPersistentForm.GetApply
        Return Me.btnApply
    End Function

    Public Function GetCancel() As Button Implements IxlaZo.Windows.IPersistentForm.GetCancel
        Return Me.btnCancel
    End Function

    Public Sub CancelChanges() Implements IxlaZo.Windows.IPersistentForm.CancelChanges
        If TypeOf objBillingInputMethod Is IEditableObject Then CType(objBillingInputMethod, IEditableObject).CancelEdit()
    End Sub


#End Region

    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        Dim manager = New DatabaseManager()
        Try
            Me.formValidator.Validate()
            If Me.formValidator.IsValid Then
                ' In add mode before the first save the field is Nothing, and TypeOf Nothing Is
                ' returns False, so no edit is begun.
                If TypeOf objBillingInputMethod Is IEditableObject Then CType(objBillingInputMethod, IEditableObject).BeginEdit()
                Dim objBillingInputMethodDao = New SELRALIO.Dao.BillingInputMethodDao(manager)

                Dim objNewBillingInputMethod As BillingInputMethod
                If addMode Then
                    objNewBillingInputMethod = GetBillingInputMethodFromControls(New BillingInputMethod())
                    objBillingInputMethodDao.AddBillingInputMethod(objNewBillingInputMethod)
                    addMode = False
                Else
                    objNewBillingInputMethod = GetBillingInputMethodFromControls(objBillingInputMethod)
                    objBillingInputMethodDao.UpdateBillingInputMethod(objNewBillingInputMethod)
                End If
                ' Keeping the saved instance means the dialog's shared entry points return it.
                objBillingInputMethod = objNewBillingInputMethod
                If TypeOf objBillingInputMethod Is IEditableObject Then CType(objBillingInputMethod, IEditableObject).EndEdit()
                Return True
            Else
                ' A failed validation leaves the record and the database untouched.
                Return False
            End If
        Catch ex As Exception
            ' Any error from the DAO or connection is shown to the user and reported as a failed
            ' save.
            IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Billing Input Method")
            Return False
        Finally
            manager.CloseConnection()
        End Try

    End Function

End Class
