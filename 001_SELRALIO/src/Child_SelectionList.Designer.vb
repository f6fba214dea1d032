<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_SelectionList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents reqChildID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDob As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateAgeOut As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateExtAgeOut As IxlaZo.Validation.CompareValidator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Child_SelectionList))
        Me.dgChild_Selections = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.gbSearchCriteria = New System.Windows.Forms.GroupBox
        Me.ovSearchCriteria = New IxlaZo.Windows.ObjectViewer2
        Me.btnNewSearch = New System.Windows.Forms.Button
        Me.btnModifySearch = New System.Windows.Forms.Button
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCounts = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOpenMdiForm = New System.Windows.Forms.Button
        Me.splVertical = New System.Windows.Forms.Splitter
        CType(Me.dgChild_Selections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchCriteria.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgChild_Selections
        '
        Me.dgChild_Selections.AddMenuText = "New..."
        Me.dgChild_Selections.AllowDeleteKey = True
        Me.dgChild_Selections.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgChild_Selections.CaptionText = "Current Children"
        Me.dgChild_Selections.ConfirmDeleteCaption = "Confirm Delete"
        Me.dgChild_Selections.ConfirmDeleteMessage = "Are you sure you want to delete this item?"
        Me.dgChild_Selections.DataMember = ""
        Me.dgChild_Selections.DeleteMenuText = "Delete"
        Me.dgChild_Selections.DisabledColor = System.Drawing.SystemColors.ControlLight
        Me.dgChild_Selections.DisabledSelectedColor = System.Drawing.Color.Blue
        Me.dgChild_Selections.EditMenuText = "Edit..."
        Me.dgChild_Selections.EnableRowDrag = False
        Me.dgChild_Selections.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChild_Selections.IsSelectedItemHighlighted = True
        Me.dgChild_Selections.Location = New System.Drawing.Point(8, 43)
        Me.dgChild_Selections.Name = "dgChild_Selections"
        Me.dgChild_Selections.PromptOnDelete = True
        Me.dgChild_Selections.SelectedItems = CType(resources.GetObject("dgChild_Selections.SelectedItems"), System.Collections.ICollection)
        Me.dgChild_Selections.SelectionMode = False
        Me.dgChild_Selections.ShowAddMenu = False
        Me.dgChild_Selections.ShowDeleteMenu = False
        Me.dgChild_Selections.ShowEditMenu = False
        Me.dgChild_Selections.ShowEditOnDoubleClick = False
        Me.dgChild_Selections.SingleClickBooleanColumns = True
        Me.dgChild_Selections.Size = New System.Drawing.Size(720, 277)
        Me.dgChild_Selections.TabIndex = 0
        Me.dgChild_Selections.ValidationCaption = "Validation Error"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(653, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(8, 328)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "&Refresh"
        '
        'gbSearchCriteria
        '
        Me.gbSearchCriteria.Controls.Add(Me.ovSearchCriteria)
        Me.gbSearchCriteria.Dock = System.Windows.Forms.DockStyle.Left
        Me.gbSearchCriteria.Location = New System.Drawing.Point(0, 0)
        Me.gbSearchCriteria.Name = "gbSearchCriteria"
        Me.gbSearchCriteria.Size = New System.Drawing.Size(80, 358)
        Me.gbSearchCriteria.TabIndex = 2
        Me.gbSearchCriteria.TabStop = False
        Me.gbSearchCriteria.Text = "Search Criteria"
        Me.gbSearchCriteria.Visible = False
        '
        'ovSearchCriteria
        '
        Me.ovSearchCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ovSearchCriteria.AutoScroll = True
        Me.ovSearchCriteria.LabelBottomMargin = 2
        Me.ovSearchCriteria.LabelHeight = 23
        Me.ovSearchCriteria.LabelLeftInset = 2
        Me.ovSearchCriteria.LabelRightMargin = 2
        Me.ovSearchCriteria.LabelSuffix = ""
        Me.ovSearchCriteria.Location = New System.Drawing.Point(10, 60)
        Me.ovSearchCriteria.Name = "ovSearchCriteria"
        Me.ovSearchCriteria.PropertyDisplayLabels = Nothing
        Me.ovSearchCriteria.ShowNullProperties = False
        Me.ovSearchCriteria.ShowReadWriteOnly = True
        Me.ovSearchCriteria.Size = New System.Drawing.Size(0, 286)
        Me.ovSearchCriteria.TabIndex = 3
        '
        'btnNewSearch
        '
        Me.btnNewSearch.Location = New System.Drawing.Point(9, 12)
        Me.btnNewSearch.Name = "btnNewSearch"
        Me.btnNewSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnNewSearch.TabIndex = 0
        Me.btnNewSearch.Text = "New Search"
        '
        'btnModifySearch
        '
        Me.btnModifySearch.Enabled = False
        Me.btnModifySearch.Location = New System.Drawing.Point(89, 12)
        Me.btnModifySearch.Name = "btnModifySearch"
        Me.btnModifySearch.Size = New System.Drawing.Size(75, 23)
        Me.btnModifySearch.TabIndex = 1
        Me.btnModifySearch.Text = "Edit Criteria"
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.Label2)
        Me.pnlRight.Controls.Add(Me.lblCounts)
        Me.pnlRight.Controls.Add(Me.Label1)
        Me.pnlRight.Controls.Add(Me.btnOpenMdiForm)
        Me.pnlRight.Controls.Add(Me.btnNewSearch)
        Me.pnlRight.Controls.Add(Me.btnModifySearch)
        Me.pnlRight.Controls.Add(Me.btnClose)
        Me.pnlRight.Controls.Add(Me.btnRefresh)
        Me.pnlRight.Controls.Add(Me.dgChild_Selections)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(80, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(736, 358)
        Me.pnlRight.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(245, 333)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Number of Children:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCounts
        '
        Me.lblCounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCounts.Location = New System.Drawing.Point(355, 333)
        Me.lblCounts.Name = "lblCounts"
        Me.lblCounts.Size = New System.Drawing.Size(60, 13)
        Me.lblCounts.TabIndex = 110
        Me.lblCounts.Text = "lblCounts"
        Me.lblCounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(421, 333)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 13)
        Me.Label1.TabIndex = 109
        Me.Label1.Text = "Note: Double click on the grid's row header to open the child's record."
        '
        'btnOpenMdiForm
        '
        Me.btnOpenMdiForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenMdiForm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenMdiForm.Location = New System.Drawing.Point(89, 328)
        Me.btnOpenMdiForm.Name = "btnOpenMdiForm"
        Me.btnOpenMdiForm.Size = New System.Drawing.Size(150, 23)
        Me.btnOpenMdiForm.TabIndex = 108
        Me.btnOpenMdiForm.Text = "Open Child's Record"
        Me.btnOpenMdiForm.UseVisualStyleBackColor = True
        '
        'splVertical
        '
        Me.splVertical.Location = New System.Drawing.Point(80, 0)
        Me.splVertical.Name = "splVertical"
        Me.splVertical.Size = New System.Drawing.Size(3, 358)
        Me.splVertical.TabIndex = 0
        Me.splVertical.TabStop = False
        '
        'Child_SelectionList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 358)
        Me.Controls.Add(Me.splVertical)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.gbSearchCriteria)
        Me.MinimumSize = New System.Drawing.Size(424, 168)
        Me.Name = "Child_SelectionList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Current Children"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgChild_Selections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchCriteria.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgChild_Selections As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents btnNewSearch As System.Windows.Forms.Button
    Friend WithEvents btnModifySearch As System.Windows.Forms.Button
    Friend WithEvents ovSearchCriteria As IxlaZo.Windows.ObjectViewer2
    Friend WithEvents gbSearchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOpenMdiForm As System.Windows.Forms.Button
    Friend WithEvents lblCounts As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents splVertical As System.Windows.Forms.Splitter
End Class
