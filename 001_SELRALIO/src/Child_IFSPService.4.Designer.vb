Partial Class Child_IFSPService
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPrescriptionStart As System.Windows.Forms.Label
    Friend WithEvents cbPrescription As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrescription As System.Windows.Forms.Label
    Friend WithEvents btnAddNewSvc As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSvc As System.Windows.Forms.Button
    Friend WithEvents btnCancelSvc As System.Windows.Forms.Button
    Friend WithEvents btnSaveSvc As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lstIFSP As System.Windows.Forms.ListBox
    Friend WithEvents lstService As System.Windows.Forms.ListBox
    Friend WithEvents lblIFSPCount As System.Windows.Forms.Label
    Friend WithEvents lblSvcCount As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSvcCoordSearch As System.Windows.Forms.Button
    Friend WithEvents btnSvcCoordDetails As System.Windows.Forms.Button
    Friend WithEvents UltraExpandableGroupBox1 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblRowCount As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents txtSearchString As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents UltraExpandableGroupBox2 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblRowCount4SC As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents txtSearchString4SC As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch4SC As System.Windows.Forms.Button
    Friend WithEvents btnClone As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSvcName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTherapistName2 As System.Windows.Forms.TextBox

    Friend WithEvents grpInsertNote As System.Windows.Forms.GroupBox
    Friend WithEvents btnInsertNote As System.Windows.Forms.Button
    Friend WithEvents grpNoteHistory As System.Windows.Forms.GroupBox
    Friend WithEvents UltraGrid4Note As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lblEventID As System.Windows.Forms.Label
    Friend WithEvents cbEventID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents tbUnitAvailable As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tbActualUsed As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblNoteCount As System.Windows.Forms.Label
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents btnEditNote As System.Windows.Forms.Button
    Friend WithEvents lblHoldPayment As System.Windows.Forms.Label
    Friend WithEvents cbHoldPayment As System.Windows.Forms.CheckBox
    Friend WithEvents lblRateChangeID As System.Windows.Forms.Label
    Friend WithEvents cbRateChangeID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents lblRateExtraID As System.Windows.Forms.Label

End Class
