Imports Rsu = IxlaZo.Utility
Imports Ris = IxlaZo.Windows
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_Contact
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChildInfoBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblAgeOut As System.Windows.Forms.Label
    Friend WithEvents tbChildID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblEIID As System.Windows.Forms.Label
    Friend WithEvents lblNyeisID As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbContactRelation As System.Windows.Forms.TextBox
    Friend WithEvents lblContactRelation As System.Windows.Forms.Label
    Friend WithEvents tbContactFN As System.Windows.Forms.TextBox
    Friend WithEvents lblContactFN As System.Windows.Forms.Label
    Friend WithEvents lblContactLN As System.Windows.Forms.Label
    Friend WithEvents tbState As System.Windows.Forms.TextBox
    Friend WithEvents tbNote4Contact As System.Windows.Forms.TextBox
    Friend WithEvents lblNote4Contact As System.Windows.Forms.Label
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents tbContactLN As System.Windows.Forms.TextBox
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents tbAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd2 As System.Windows.Forms.Label
    Friend WithEvents tbAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdd1 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents tbPhone2Ext As System.Windows.Forms.TextBox
    Friend WithEvents lblAlternatePhone As System.Windows.Forms.Label
    Friend WithEvents cbAgencyID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblAgencyID As System.Windows.Forms.Label
    Friend WithEvents ndtpDateReferred As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblDateReferred As System.Windows.Forms.Label
    Friend WithEvents tbPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblWorkPhone As System.Windows.Forms.Label
    Friend WithEvents tbPhone1Ext As System.Windows.Forms.TextBox
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents tbPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents lblHomePhone As System.Windows.Forms.Label
    Friend WithEvents tbLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents tbFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblMidName As System.Windows.Forms.Label
    Friend WithEvents tbMidName As System.Windows.Forms.TextBox
    Friend WithEvents lblAka As System.Windows.Forms.Label
    Friend WithEvents tbAka As System.Windows.Forms.TextBox
    Friend WithEvents tbNyeisID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbLanguageID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents tbEiid As System.Windows.Forms.TextBox
    Friend WithEvents lblLanguageID As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbRegionID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents cbSexID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegionID As System.Windows.Forms.Label
    Friend WithEvents lblSexID As System.Windows.Forms.Label
    Friend WithEvents dtpDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbCPSEApproved As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateAgeOut As System.Windows.Forms.Label
    Friend WithEvents lblCPSEApproved As System.Windows.Forms.Label
    Friend WithEvents ndtpDateAgeOut As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents ndtpDateExtAgeOut As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents lblDateExtAgeOut As System.Windows.Forms.Label
    Friend WithEvents tbMotherLN As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents tbFatherFN As System.Windows.Forms.TextBox
    Friend WithEvents tbFosFax As System.Windows.Forms.TextBox
    Friend WithEvents lblMotherLN As System.Windows.Forms.Label
    Friend WithEvents tbFosCell As System.Windows.Forms.TextBox
    Friend WithEvents lblFatherFN As System.Windows.Forms.Label
    Friend WithEvents lblSvcContactPhone2 As System.Windows.Forms.Label
    Friend WithEvents tbFosPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcContactPhone1 As System.Windows.Forms.Label
    Friend WithEvents lblMotherFN As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFosZip As System.Windows.Forms.TextBox
    Friend WithEvents tbFosState As System.Windows.Forms.TextBox
    Friend WithEvents tbFosCity As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcCity As System.Windows.Forms.Label
    Friend WithEvents tbFosAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcAddr2 As System.Windows.Forms.Label
    Friend WithEvents tbFosAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcAddr1 As System.Windows.Forms.Label
    Friend WithEvents tbFosName As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcContactRelation As System.Windows.Forms.Label
    Friend WithEvents tbFosFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcContactFN As System.Windows.Forms.Label
    Friend WithEvents tbFosLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblSvcContactLN As System.Windows.Forms.Label
    Friend WithEvents tbFatherLN As System.Windows.Forms.TextBox
    Friend WithEvents tbMotherFN As System.Windows.Forms.TextBox
    Friend WithEvents lblFatherLN As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbZip As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbApt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbFosApt As System.Windows.Forms.TextBox
    Friend WithEvents cbService As System.Windows.Forms.CheckBox
    Friend WithEvents cbEvaluation As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ndtpDateCalled As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbNote4Program As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbFosExt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbNote2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbNote1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ndtpEvalRecdDate As IxlaZo.Windows.NullableDateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbEvaluatedOutside As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbEvalAgencyID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
