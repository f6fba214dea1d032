' A modal dialog for adding or editing a billing proc unit record, whose only editable field is
' Units. Callers use the two shared Show functions, which pick a constructor: the edit one opens
' an IEditableObject edit on the given object and fills the text box, and the add one leaves the
' object field empty. Through IPersistentForm the form hands its OK, Apply and Cancel buttons and
' its save and cancel steps to a PersistentFormDecorator. After the dialog closes, the object
' field is returned to the caller.
Option Explicit On 

Imports System.ComponentModel
Imports IxlaZo.Sql
Imports IxlaZo.Exceptions
Imports SELRALIO.Dao
Imports IxlaZo.Windows
Imports SELRALIO.Models

Public Class BillingProcUnitMaintenance
    Implements IxlaZo.Windows.IPersistentForm

    Private objBillingProcUnit As BillingProcUnit
    Private persistentDecorator As PersistentFormDecorator
    ''' <summary>
    ''' Chooses insert or update in SaveChanges; the no-argument constructor sets it, and the first
    ''' successful insert clears it, so a later save updates that record instead of inserting it
    ''' again.
    ''' </summary>
    Private addMode As Boolean = False

    Private Sub New(ByVal objBillingProcUnit As BillingProcUnit)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        'Start edit transaction
        If TypeOf objBillingProcUnit Is IEditableObject Then
            ' The edit is opened before any field changes so that CancelChanges can roll back to
            ' the values held at this point.
            DirectCast(objBillingProcUnit, IEditableObject).BeginEdit()
        End If

        Me.objBillingProcUnit = objBillingProcUnit
        addMode = False
        InitControls()
        LoadBillingProcUnitInformation()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    Private Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        addMode = True
        InitControls()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    Public Shared Function ShowNewBillingProcUnitDialog(ByVal parent As Form) As BillingProcUnit
        Dim dialog As New BillingProcUnitMaintenance()
        dialog.ShowDialog(parent)
        ' In add mode the field stays Nothing until a save succeeds, so cancelling without saving
        ' returns Nothing.
        Return dialog.objBillingProcUnit
    End Function

    Public Shared Function ShowBillingProcUnitDialog(ByVal parent As Form, ByVal objBillingProcUnit As BillingProcUnit) As BillingProcUnit
        Dim dialog As New BillingProcUnitMaintenance(objBillingProcUnit)
        dialog.ShowDialog(parent)
        ' Returns the object passed in, or the object last saved, which is the same reference when
        ' updating.
        Return dialog.objBillingProcUnit
    End Function

    Private Sub InitControls()
        'Initialize Database Manager object
        Dim conn As New DatabaseManager()
        
        Try
        Finally
            ' Ensure database connection is closed
            conn.CloseConnection()
        End Try
    End Sub

    Private Sub LoadBillingProcUnitInformation()
        ' Units is nullable, so the text box stays blank when it has no value.
        If objBillingProcUnit.Units Is Nothing = False Then tbUnits.Text = objBillingProcUnit.Units.ToString()

    End Sub

    Public Function GetBillingProcUnitFromControls(ByVal objBillingProcUnit As BillingProcUnit) As BillingProcUnit
        ' The given object is changed in place and also returned, so SaveChanges can pass either a
        ' fresh object or the one being edited.
        objBillingProcUnit.Units = FormHelper2.GetNullableOfInt32(tbUnits.Text)

        Return objBillingProcUnit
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

    Public Sub CancelChanges() Implements IxlaZo.Windows.IPersistentForm.CancelChanges
        If TypeOf objBillingProcUnit Is IEditableObject Then
            ' In add mode before any save the field is Nothing, and TypeOf Nothing is False, so
            ' nothing is rolled back.
            DirectCast(objBillingProcUnit, IEditableObject).CancelEdit()
        End If
    End Sub

    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        'initialize database manager object
        Dim conn As New DatabaseManager()

        Try
            'validate on save
            formValidator.Validate()
            ' Invalid input returns False without touching the database.
            If formValidator.IsValid Then

                If TypeOf objBillingProcUnit Is IEditableObject Then
                    DirectCast(objBillingProcUnit, IEditableObject).BeginEdit()
                End If

                ' New Billing Proc Method
                Dim objBillingProcUnitDao As New BillingProcUnitDao(conn)
                Dim objNewBillingProcUnit As BillingProcUnit
                If addMode Then
                    ' add new billing proc unit
                    objNewBillingProcUnit = GetBillingProcUnitFromControls(New BillingProcUnit())
                    objBillingProcUnitDao.AddBillingProcUnit(objNewBillingProcUnit)
                    addMode = False
                Else
                    ' update exiting billing proc unit
                    objNewBillingProcUnit = GetBillingProcUnitFromControls(objBillingProcUnit)
                    objBillingProcUnitDao.UpdateBillingProcUnit(objNewBillingProcUnit)
                End If
                ' Keeping the saved object here lets the Show function return it and lets later
                ' saves or cancels work on it.
                objBillingProcUnit = objNewBillingProcUnit

                ' Commit the transaction
                If TypeOf objBillingProcUnit Is IEditableObject Then
                    ' EndEdit commits the changes held since the last BeginEdit.
                    DirectCast(objBillingProcUnit, IEditableObject).EndEdit()
                End If

                Return True
            Else
                Return False
            End If

        Catch e As Exception
            ' Failures from validation or the DAO are shown to the user and reported as an
            ' unsuccessful save; the Finally block still closes the connection.
            ExceptionDialogBox.ShowExceptionDialog(e, "Error Saving Billing Proc Unit")
            Return False
        Finally
            ' Ensure database connection is closed
            conn.CloseConnection()
        End Try

    End Function

#End Region

End Class
