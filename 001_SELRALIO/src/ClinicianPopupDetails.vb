' Declares the designer-managed half of a Windows Forms dialog whose fields hold the controls for
' editing a clinician record. The first tab holds name, contact, login, licensing, provider-flag,
' language and employment-date inputs, with validator components alongside some of them. A second
' tab holds two grids, group boxes and an entry area with a date, an hours box, a comment and add,
' edit, delete and save buttons. Every control is declared WithEvents so methods in any part of
' this class can attach to its events with Handles clauses. The components container owns
' non-control components and is released when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ClinicianPopupDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its window handle and child controls
        ' even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The components container can also be Nothing, for example when
            ' the form has no non-control components, so both conditions are checked before
            ' releasing it.
            If disposing AndAlso components IsNot Nothing Then
                ' This releases components registered with the container, such as validators or
                ' other non-visual parts, which are not in the Controls collection and so are not
                ' reached by the base Dispose.
                components.Dispose()
            End If
        Finally
            ' The base class disposes the controls in the Controls collection and destroys the
            ' window handle. It runs last so the container is emptied first.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field: assigning a new instance detaches the
    ''' handlers from the old one and attaches them to the new one. Friend access lets other code in
    ''' the same assembly reach the control directly.
    ''' </summary>
    Friend WithEvents cmpLicenseExpiration As IxlaZo.Validation.CompareValidator
    Friend WithEvents ndtpLicenseExpiration As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents cmpPayableRate30Min As IxlaZo.Validation.CompareValidator
    Friend WithEvents cbInactive As System.Windows.Forms.CheckBox
    Friend WithEvents cmpPayableRate60Min As IxlaZo.Validation.CompareValidator
    Friend WithEvents lblStateID As System.Windows.Forms.Label
    Friend WithEvents tbStateID As System.Windows.Forms.TextBox
    Friend WithEvents lblClinicianID As System.Windows.Forms.Label
    Friend WithEvents tbClinicianID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents tbLastName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The form-level validator and the summary below are separate components from the per-field
    ''' compare validators, so changing one field's rules does not require touching these.
    ''' </summary>
    Friend WithEvents formValidator As IxlaZo.Validation.FormValidator
    Friend WithEvents validationSummary As IxlaZo.Validation.ValidationSummary
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents tbEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail2 As System.Windows.Forms.Label
    Friend WithEvents lblServiceCoordinator As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents tbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents cbServiceCoordinator As System.Windows.Forms.CheckBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblMidName As System.Windows.Forms.Label
    Friend WithEvents tbCellular2 As System.Windows.Forms.TextBox
    Friend WithEvents lblScid As System.Windows.Forms.Label
    Friend WithEvents tbMidName As System.Windows.Forms.TextBox
    Friend WithEvents lblCellular2 As System.Windows.Forms.Label
    Friend WithEvents tbScid As System.Windows.Forms.TextBox
    Friend WithEvents tbCellular1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCellular1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents tbFax As System.Windows.Forms.TextBox
    Friend WithEvents tbCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents tbPhone2Ext As System.Windows.Forms.TextBox
    Friend WithEvents lblDob As System.Windows.Forms.Label
    Friend WithEvents tbAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone2Ext As System.Windows.Forms.Label
    Friend WithEvents lblAdd2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NullableDateTimePicker is used here and for the other date fields, while dtpDateCompleted
    ''' on the second tab is a plain DateTimePicker. Code reading these values must handle the two
    ''' types differently.
    ''' </summary>
    Friend WithEvents ndtpDob As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents tbPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents tbAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone2 As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents tbPhone1Ext As System.Windows.Forms.TextBox
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents tbUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone1Ext As System.Windows.Forms.Label
    Friend WithEvents tbPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents tbState As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone1 As System.Windows.Forms.Label
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents tbZip As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseNum As System.Windows.Forms.Label
    Friend WithEvents lblSsn As System.Windows.Forms.Label
    Friend WithEvents tbLicenseNum As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseExpiration As System.Windows.Forms.Label
    Friend WithEvents tbSsn As System.Windows.Forms.TextBox
    Friend WithEvents lblDisciplineID As System.Windows.Forms.Label
    Friend WithEvents tbTaxonomyCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEin As System.Windows.Forms.Label
    Friend WithEvents cbDisciplineID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblTaxonomyCode As System.Windows.Forms.Label
    Friend WithEvents tbEin As System.Windows.Forms.TextBox
    Friend WithEvents tbNpi As System.Windows.Forms.TextBox
    Friend WithEvents lblNpi As System.Windows.Forms.Label
    Friend WithEvents cmpDob As IxlaZo.Validation.CompareValidator
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grpSummary As System.Windows.Forms.GroupBox
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The Infragistics expandable group box only shows its content through the panel declared
    ''' next. Controls meant to collapse with it must be children of that panel, not of the box
    ''' itself.
    ''' </summary>
    Friend WithEvents UltraExpandableGroupBox1 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateCompleted As System.Windows.Forms.Label
    Friend WithEvents dtpDateCompleted As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents tbHours As IxlaZo.Windows.NumericTextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbComment As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents btnImpersonate As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGoogleMap As System.Windows.Forms.Button
    Friend WithEvents btnCancelUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSaveUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' The two Infragistics grids are separate fields. Event handlers must name the right one,
    ''' because both expose the same event set.
    ''' </summary>
    Friend WithEvents UltraGrid2 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbEvaluationProvider As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbReferringProvider As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbRenderingProvider As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbIncorporate As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbLicensePermanent As System.Windows.Forms.CheckBox
    Friend WithEvents cbLanguageID2 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cbLanguageID1 As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblLanguageID As System.Windows.Forms.Label
    Friend WithEvents ndtpDateEmpStart As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ndtpDateEmpEnd As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' This checkbox is the last control field. Controls added later should be declared above the
    ''' non-control state that follows, keeping the designer's fields together.
    ''' </summary>
    Friend WithEvents cbHoldPayment As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' This is plain form state, not a control, so it has no events and is not disposed. It starts
    ''' False, as every Boolean field does, until code in this class sets it. Being Private, it is
    ''' visible only to the partial parts of this class.
    ''' </summary>
    Private AddTrainingHourMode As Boolean
End Class
