Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports IxlaZo.Windows

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Child_IFSPService
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, methods of this class can handle their events
    ''' through Handles clauses, and assigning a different control to a field moves those handlers
    ''' from the old instance to the new one.
    ''' </summary>
    Friend WithEvents cbRateExtraID As ComboBoxWithBlank
    Friend WithEvents lblFap As System.Windows.Forms.Label
    Friend WithEvents cbFap As System.Windows.Forms.CheckBox
    Friend WithEvents lblCPSEApproved As System.Windows.Forms.Label
    Friend WithEvents cbCPSEApproved As System.Windows.Forms.CheckBox
    Friend WithEvents lblOriginalEffectiveDate As System.Windows.Forms.Label
    ''' <summary>
    ''' Field declaration order has no effect on the form: tab order and placement come from each
    ''' control's TabIndex and Location properties, so pairs like this label and picker can be
    ''' reordered here freely.
    ''' </summary>
    Friend WithEvents ndtpOriginalEffectiveDate As NullableDateTimePicker
    Friend WithEvents lblRenewalCompleted As System.Windows.Forms.Label
    Friend WithEvents cbRenewalCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateReceivedIFSP As System.Windows.Forms.Label
    Friend WithEvents ndtpDateReceivedIFSP As NullableDateTimePicker
    Friend WithEvents lblM6DateApproved As System.Windows.Forms.Label
    Friend WithEvents ndtpM6DateApproved As NullableDateTimePicker
    Friend WithEvents lblM6DateConsent As System.Windows.Forms.Label
    Friend WithEvents ndtpM6DateConsent As NullableDateTimePicker
    Friend WithEvents lblM12DateApproved As System.Windows.Forms.Label
    Friend WithEvents ndtpM12DateApproved As NullableDateTimePicker
    Friend WithEvents lblM12DateConsent As System.Windows.Forms.Label
    Friend WithEvents ndtpM12DateConsent As NullableDateTimePicker
    Friend WithEvents btnGetPayRate As System.Windows.Forms.Button
    Friend WithEvents btnGetBillRate As System.Windows.Forms.Button
    Friend WithEvents btnShowBillRate As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tbReferringID As NumericTextBox
    Friend WithEvents btnReferringDetails As System.Windows.Forms.Button
    Friend WithEvents btnFindReferring As System.Windows.Forms.Button
    Friend WithEvents tbReferringName As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Infragistics expandable group box shows its content through the separate
    ''' UltraExpandableGroupBoxPanel, so controls meant to collapse with the box belong in that
    ''' panel rather than directly in the box.
    ''' </summary>
    Friend WithEvents UltraExpandableGroupBox3 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel3 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblReferringCount As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the older System.Windows.Forms.DataGrid, not the Infragistics UltraGrid brought in
    ''' by the UltraWinGrid import, so code written for one grid's API will not work against the
    ''' other.
    ''' </summary>
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    Friend WithEvents txtSearchReferring As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchReferring As System.Windows.Forms.Button
    ''' <summary>
    ''' Button and Label are not namespace-qualified here. They resolve through the file's Imports
    ''' and any project-wide imports, so importing another namespace that also defines one of these
    ''' names makes the reference ambiguous.
    ''' </summary>
    Friend WithEvents btnUpdatePTOTOpra As Button
    Friend WithEvents btnUpdateSLPOpra As Button
    ''' <summary>
    ''' Friend access makes these combo boxes and labels reachable from any code in the same
    ''' assembly, not only from this form, so renaming or removing one can break callers outside
    ''' this class.
    ''' </summary>
    Friend WithEvents cbDiag10ID2 As ComboBoxWithBlank
    Friend WithEvents Label16 As Label
    Friend WithEvents cbDiag10ID1 As ComboBoxWithBlank
    Friend WithEvents Label17 As Label

End Class
