' Provides a modal form for creating or editing one OpraProviderDiscipline through two text boxes.
' The shared Show functions build the form in add or edit mode, show it, and return whatever
' object the form holds afterwards. In edit mode the object is loaded into the controls and, if it
' is an IEditableObject, an edit is opened at construction. SaveChanges validates the controls,
' copies them into an object, and inserts or updates it through the DAO. CancelChanges rolls back
' the open edit, and the OK, Apply and Cancel buttons are handed out through the IPersistentForm
' contract.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports IxlaZo.Windows
Imports IxlaZo.Exceptions
Imports IxlaZo.Sql
Imports SELRALIO.Models
Imports SELRALIO.Dao

Public Class OpraProviderDisciplineMaintenance
    Inherits System.Windows.Forms.Form
    Implements IPersistentForm

#Region "Private Member Variable declarations"
    ''' <summary>
    ''' Holds the record being edited. It stays Nothing in add mode until the first successful save.
    ''' </summary>
    Private objOpraProviderDiscipline As OpraProviderDiscipline

    Private persistentDecorator As PersistentFormDecorator

    ''' <summary>
    ''' True only for the parameterless constructor, until the first successful insert.
    ''' </summary>
    Private addMode As Boolean = False
#End Region

#Region "Constructors"
    Private Sub New(ByVal objOpraProviderDiscipline As OpraProviderDiscipline)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'If objOpraProviderDiscipline is IEditableObject, call BeginEdit
        If (TypeOf objOpraProviderDiscipline Is IEditableObject) Then
            ' Opens the edit at construction so that CancelChanges has a matching BeginEdit to
            ' undo.
            CType(objOpraProviderDiscipline, IEditableObject).BeginEdit()
        End If
        Me.objOpraProviderDiscipline = objOpraProviderDiscipline

        addMode = False

        InitControls()
        ' Loading happens only in this constructor, because it reads properties of
        ' objOpraProviderDiscipline. In add mode that field is Nothing, so the text boxes start
        ' empty there.
        LoadOpraProviderDisciplineInformation()

        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub

    Private Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        addMode = True

        InitControls()

        persistentDecorator = New PersistentFormDecorator(Me)
    End Sub
#End Region

    Public Shared Function ShowNewOpraProviderDisciplineDialog(ByVal parent As Form) As OpraProviderDiscipline
        Dim opraProviderDisciplineDialog As OpraProviderDisciplineMaintenance = New OpraProviderDisciplineMaintenance()
        opraProviderDisciplineDialog.ShowDialog(parent)
        ' If the user closes the dialog without a successful save, the field was never assigned,
        ' so this returns Nothing.
        Return opraProviderDisciplineDialog.objOpraProviderDiscipline
    End Function

    Public Shared Function ShowOpraProviderDisciplineDialog(ByVal parent As Form, ByVal objOpraProviderDiscipline As OpraProviderDiscipline) As OpraProviderDiscipline
        Dim opraProviderDisciplineDialog As OpraProviderDisciplineMaintenance = New OpraProviderDisciplineMaintenance(objOpraProviderDiscipline)
        opraProviderDisciplineDialog.ShowDialog(parent)
        Return opraProviderDisciplineDialog.objOpraProviderDiscipline
    End Function

    Private Sub InitControls()
        Dim databaseManager As DatabaseManager = New DatabaseManager
        Try
        Finally
            databaseManager.CloseConnection()
        End Try
    End Sub

    Private Sub LoadOpraProviderDisciplineInformation()

        ' A property that is Nothing leaves its text box at the value the designer gave it.
        If (Not objOpraProviderDiscipline.DisciplineDesc Is Nothing) Then
            Me.tbDisciplineDesc.Text = objOpraProviderDiscipline.DisciplineDesc.ToString()
        End If
        If (Not objOpraProviderDiscipline.PositionID Is Nothing) Then
            Me.tbPositionID.Text = objOpraProviderDiscipline.PositionID.ToString()
        End If

    End Sub

    ''' <summary>
    ''' Writes into the object it is given and returns that same instance. In edit mode it therefore
    ''' changes the object on which BeginEdit was called.
    ''' </summary>
    Public Function GetOpraProviderDisciplineFromControls(ByVal objOpraProviderDiscipline As OpraProviderDiscipline) As OpraProviderDiscipline
        objOpraProviderDiscipline.DisciplineDesc = FormHelper.GetString(Me.tbDisciplineDesc.Text)
        objOpraProviderDiscipline.PositionID = FormHelper2.GetNullableOfInt32(Me.tbPositionID.Text)
        Return objOpraProviderDiscipline
    End Function

#Region "IPersistentForm Contract Implementation"
    Public Function GetOk() As System.Windows.Forms.Button Implements IPersistentForm.GetOk
        Return btnOk
    End Function

    Public Function GetApply() As System.Windows.Forms.Button Implements IPersistentForm.GetApply
        Return btnApply
    End Function
    Public Function GetCancel() As System.Windows.Forms.Button Implements IPersistentForm.GetCancel
        Return btnCancel
    End Function

    Public Sub CancelChanges() Implements IPersistentForm.CancelChanges
        If (TypeOf objOpraProviderDiscipline Is IEditableObject) Then
            CType(objOpraProviderDiscipline, IEditableObject).CancelEdit()
        End If
    End Sub

    Public Function SaveChanges() As Boolean Implements IPersistentForm.SaveChanges
        Dim databaseManager As DatabaseManager = New DatabaseManager
        Try

            formValidator.Validate()
            If (formValidator.IsValid()) Then

                'If objOpraProviderDiscipline is IEditableObject, call BeginEdit (it may have been reset to Edit/Insert modified status by (Apply)
                If (TypeOf objOpraProviderDiscipline Is IEditableObject) Then
                    ' An earlier Apply has already closed the edit with EndEdit, so a new edit is
                    ' opened before the fields are overwritten again.
                    CType(objOpraProviderDiscipline, IEditableObject).BeginEdit()
                End If
                Dim opraProviderDisciplineDao As OpraProviderDisciplineDao = New OpraProviderDisciplineDao(databaseManager)
                Dim tmpOpraProviderDiscipline As OpraProviderDiscipline
                If (addMode = True) Then
                    tmpOpraProviderDiscipline = GetOpraProviderDisciplineFromControls(New OpraProviderDiscipline())
                    opraProviderDisciplineDao.AddOpraProviderDiscipline(tmpOpraProviderDiscipline)
                    ' Switching to update mode after the first insert means a second Apply updates
                    ' the same record. For example, Apply then OK performs one insert followed by
                    ' one update, not two inserts.
                    addMode = False
                Else
                    tmpOpraProviderDiscipline = GetOpraProviderDisciplineFromControls(objOpraProviderDiscipline)
                    opraProviderDisciplineDao.UpdateOpraProviderDiscipline(tmpOpraProviderDiscipline)
                End If
                'Update the objOpraProviderDiscipline
                objOpraProviderDiscipline = tmpOpraProviderDiscipline 'Necessary if user is 'Applying' a new record

                'If objOpraProviderDiscipline is IEditableObject, call EndEdit
                If (TypeOf objOpraProviderDiscipline Is IEditableObject) Then
                    CType(objOpraProviderDiscipline, IEditableObject).EndEdit()
                End If
                Return True
            Else
                ' When validation fails, neither the object nor the database is touched. The False
                ' result tells the caller the save did not happen.
                Return False
            End If

        Catch ex As Exception
            ExceptionDialogBox.ShowExceptionDialog(ex, "Error Saving Opra Provider Discipline")
            ' Any exception from validation, the DAO or the edit calls is shown to the user and
            ' reported as a failed save. The Finally block then closes the connection on every
            ' path.
            Return False
        Finally
            databaseManager.CloseConnection()
        End Try
    End Function
#End Region

End Class
