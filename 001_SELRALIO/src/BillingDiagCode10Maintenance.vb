' A dialog form for adding a new BillingDiagCode10 record or editing an existing one. The shared
' Show functions pick a private constructor, show the form modally and return whatever object the
' form holds when it closes. Editing loads the record's fields into the controls. SaveChanges
' validates the form, checks for a duplicate code when adding, copies the controls into a record
' and passes it to BillingDiagCode10Dao to add or update. The PersistentFormDecorator gets the OK,
' Apply and Cancel buttons through the IPersistentForm members and calls SaveChanges and
' CancelChanges.
Imports IxlaZo.Exceptions
Imports IxlaZo.Windows
Imports SELRALIO.Models
Imports SELRALIO.Dao
Imports System.ComponentModel
Imports IxlaZo.Validation
Imports IxlaZo

Public Class BillingDiagCode10Maintenance
    Implements IPersistentForm

    ''' <summary>
    ''' The record being edited. In add mode it stays Nothing until the first successful save.
    ''' </summary>
    Private objBillingDiagCode10 As BillingDiagCode10
    Private persistentDecorator As PersistentFormDecorator
    ''' <summary>
    ''' True until the first successful add. It picks between the insert and update paths and turns
    ''' the duplicate check on or off.
    ''' </summary>
    Private addMode As Boolean = False

#Region " Public Class Methods "
    ''' <summary>
    ''' BeginEdit runs before the fields are loaded, so CancelChanges can roll the record back to
    ''' its state on entry.
    ''' </summary>
    Private Sub New(ByVal objBillingDiagCode10 As BillingDiagCode10)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        If TypeOf (objBillingDiagCode10) Is IEditableObject Then
            DirectCast(objBillingDiagCode10, IEditableObject).BeginEdit()
        End If

        Me.objBillingDiagCode10 = objBillingDiagCode10
        addMode = False
        InitControls()
        LoadBillingDiagCode10Information()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    ''' <summary>
    ''' Add mode has no record to load, so the controls keep their designer defaults.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        addMode = True
        InitControls()
        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub
    ''' <summary>
    ''' Returns Nothing if the dialog closes before a successful save, because the field is only set
    ''' in SaveChanges.
    ''' </summary>
    Public Shared Function ShowNewBillingDiagCode10Dialog(ByVal parent As Form) As BillingDiagCode10
        Dim billingdiagcode10Maintenance As New BillingDiagCode10Maintenance()
        billingdiagcode10Maintenance.ShowDialog(parent)
        Return billingdiagcode10Maintenance.objBillingDiagCode10
    End Function

    ''' <summary>
    ''' In edit mode the returned object is the one passed in. A save changes it in place, and a
    ''' cancel rolls it back only if it is an IEditableObject.
    ''' </summary>
    Public Shared Function ShowBillingDiagCode10Dialog(ByVal parent As Form, ByVal objBillingDiagCode10 As BillingDiagCode10) As BillingDiagCode10
        Dim billingdiagcode10Maintenance As New BillingDiagCode10Maintenance(objBillingDiagCode10)
        billingdiagcode10Maintenance.ShowDialog(parent)
        Return billingdiagcode10Maintenance.objBillingDiagCode10
    End Function

    Private Sub InitControls()

        Dim dbMgr As New IxlaZo.Sql.DatabaseManager

        Try
        Finally
            dbMgr.CloseConnection()
        End Try
    End Sub

    Private Sub LoadBillingDiagCode10Information()

        ' DiagCode, DiagDesc and Note are copied only when set, so a Nothing value leaves the
        ' designer text in place.
        If Not objBillingDiagCode10.DiagCode Is Nothing Then
            tbDiagCode.Text = objBillingDiagCode10.DiagCode.ToString
        End If

        If Not objBillingDiagCode10.DiagDesc Is Nothing Then
            tbDiagDesc.Text = objBillingDiagCode10.DiagDesc.ToString
        End If

        If Not objBillingDiagCode10.Note Is Nothing Then
            tbNote.Text = objBillingDiagCode10.Note.ToString
        End If

        cbInactive.Checked = objBillingDiagCode10.Inactive

    End Sub

    ''' <summary>
    ''' Writes into the object it is given and returns that same object. In edit mode this is the
    ''' caller's own record.
    ''' </summary>
    Public Function GetBillingDiagCode10FromControls(ByVal objBillingDiagCode10 As BillingDiagCode10) As BillingDiagCode10

        objBillingDiagCode10.DiagCode = FormHelper.GetString(tbDiagCode.Text)
        objBillingDiagCode10.DiagDesc = FormHelper.GetString(tbDiagDesc.Text)
        objBillingDiagCode10.Note = FormHelper.GetString(tbNote.Text)
        objBillingDiagCode10.Inactive = FormHelper.GetBoolean(cbInactive)

        Return objBillingDiagCode10
    End Function
#End Region

#Region " Implementation of IPersistentForm "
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
        If TypeOf (objBillingDiagCode10) Is IEditableObject Then
            DirectCast(objBillingDiagCode10, IEditableObject).CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' The order is validation, then the duplicate check, then the DAO call. Any failure returns
    ''' False so the form stays open. Exceptions are shown in a dialog instead of being thrown.
    ''' </summary>
    Public Function SaveChanges() As Boolean Implements IxlaZo.Windows.IPersistentForm.SaveChanges
        Dim dbMgr As New IxlaZo.Sql.DatabaseManager
        Dim cn As System.Data.SqlClient.SqlConnection = Nothing

        Try
            formValidator.Validate()
            If (formValidator.IsValid <> True) Then Return False

            ' Check for duplicate Billing Diag Code10
            If addMode Then
                Dim strSQL As String
                Dim cms As System.Data.SqlClient.SqlCommand
                Dim dr As System.Data.SqlClient.SqlDataReader

                ' Runs only when adding. It compares the trimmed text box value, and any matching
                ' row blocks the insert.
                strSQL = "SELECT DiagCode FROM [Billing_DiagCode10] WHERE DiagID > 1 AND DiagCode = @DiagCode"
                cn = New System.Data.SqlClient.SqlConnection(gConStr)
                cn.Open()
                cms = New System.Data.SqlClient.SqlCommand(strSQL, cn)
                cms.Parameters.AddWithValue("@DiagCode", tbDiagCode.Text.Trim)
                dr = cms.ExecuteReader
                If dr.Read Then
                    MessageBox.Show("Duplicate... This code already exists.")
                    dr.Close()
                    cn.Close()
                    Return False
                Else
                    dr.Close()
                    cn.Close()
                End If
            End If

            ' In add mode the field is Nothing on the first save, so TypeOf is False and this step
            ' is skipped.
            If (TypeOf (objBillingDiagCode10) Is IEditableObject) Then
                DirectCast(objBillingDiagCode10, IEditableObject).BeginEdit()
            End If

            Dim billingdiagcode10Dao As New BillingDiagCode10Dao(dbMgr)
            Dim objnewBillingDiagCode10 As BillingDiagCode10

            If addMode Then
                objnewBillingDiagCode10 = GetBillingDiagCode10FromControls(New BillingDiagCode10())
                billingdiagcode10Dao.AddBillingDiagCode10(objnewBillingDiagCode10)
                ' Later Apply or OK clicks update the new record instead of inserting it again.
                addMode = False
            Else
                objnewBillingDiagCode10 = GetBillingDiagCode10FromControls(objBillingDiagCode10)
                billingdiagcode10Dao.UpdateBillingDiagCode10(objnewBillingDiagCode10)
            End If

            objBillingDiagCode10 = objnewBillingDiagCode10
            If TypeOf (objBillingDiagCode10) Is IEditableObject Then
                DirectCast(objBillingDiagCode10, IEditableObject).EndEdit()
            End If

            Return True

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Billing Diag Code10")
            Return False

        Finally
            ' Closes the connection on every exit path, including early returns and exceptions.
            If cn IsNot Nothing Then cn.Close()
            dbMgr.CloseConnection()
        End Try

    End Function
#End Region

End Class
