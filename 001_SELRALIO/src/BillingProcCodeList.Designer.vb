Partial Class BillingProcCodeList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents reqProcID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpProcID As IxlaZo.Validation.CompareValidator
    Friend WithEvents reqProcCode As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents dgBillingProcCodes As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents btnNewSearch As System.Windows.Forms.Button
    Friend WithEvents btnModifySearch As System.Windows.Forms.Button
    Friend WithEvents ovSearchCriteria As IxlaZo.Windows.ObjectViewer2
    Friend WithEvents gbSearchCriteria As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents splVertical As System.Windows.Forms.Splitter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BillingProcCodeList))
        Me.reqProcID = New IxlaZo.Validation.RequiredFieldValidator
        Me.cmpProcID = New IxlaZo.Validation.CompareValidator
        Me.reqProcCode = New IxlaZo.Validation.RequiredFieldValidator
        Me.dgBillingProcCodes = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.gbSearchCriteria = New System.Windows.Forms.GroupBox
        Me.ovSearchCriteria = New IxlaZo.Windows.ObjectViewer2
        Me.btnNewSearch = New System.Windows.Forms.Button
        Me.btnModifySearch = New System.Windows.Forms.Button
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.splVertical = New System.Windows.Forms.Splitter
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.reqProcID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpProcID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqProcCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBillingProcCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchCriteria.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'reqProcID
        '
        Me.reqProcID.ErrorMessage = "CPT ID is required"
        Me.reqProcID.Icon = CType(resources.GetObject("reqProcID.Icon"), System.Drawing.Icon)
        Me.reqProcID.IconPadding = -15
        '
        'cmpProcID
        '
        Me.cmpProcID.ErrorMessage = "CPT ID must be an Integer"
        Me.cmpProcID.Icon = CType(resources.GetObject("cmpProcID.Icon"), System.Drawing.Icon)
        Me.cmpProcID.IconPadding = -15
        Me.cmpProcID.Operator = IxlaZo.Validation.ValidationCompareOperator.Equal
        Me.cmpProcID.Type = IxlaZo.Validation.ValidationDataType.Integer
        '
        'reqProcCode
        '
        Me.reqProcCode.ErrorMessage = "CPT Code is required"
        Me.reqProcCode.Icon = CType(resources.GetObject("reqProcCode.Icon"), System.Drawing.Icon)
        Me.reqProcCode.IconPadding = -15
        '
        'dgBillingProcCodes
        '
        Me.dgBillingProcCodes.AddMenuText = "New..."
        Me.dgBillingProcCodes.AllowDeleteKey = True
        Me.dgBillingProcCodes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBillingProcCodes.CaptionText = "Billing CPT Codes"
        Me.dgBillingProcCodes.ConfirmDeleteCaption = "Confirm Delete"
        Me.dgBillingProcCodes.ConfirmDeleteMessage = "Are you sure you want to delete this item?"
        Me.dgBillingProcCodes.DataMember = ""
        Me.dgBillingProcCodes.DeleteMenuText = "Delete"
        Me.dgBillingProcCodes.DisabledColor = System.Drawing.SystemColors.ControlLight
        Me.dgBillingProcCodes.DisabledSelectedColor = System.Drawing.Color.Blue
        Me.dgBillingProcCodes.EditMenuText = "Edit..."
        Me.dgBillingProcCodes.EnableRowDrag = False
        Me.dgBillingProcCodes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBillingProcCodes.IsSelectedItemHighlighted = True
        Me.dgBillingProcCodes.Location = New System.Drawing.Point(8, 37)
        Me.dgBillingProcCodes.Name = "dgBillingProcCodes"
        Me.dgBillingProcCodes.PromptOnDelete = True
        Me.dgBillingProcCodes.SelectedItems = CType(resources.GetObject("dgBillingProcCodes.SelectedItems"), System.Collections.ICollection)
        Me.dgBillingProcCodes.SelectionMode = False
        Me.dgBillingProcCodes.ShowAddMenu = True
        Me.dgBillingProcCodes.ShowDeleteMenu = False
        Me.dgBillingProcCodes.ShowEditMenu = True
        Me.dgBillingProcCodes.ShowEditOnDoubleClick = False
        Me.dgBillingProcCodes.SingleClickBooleanColumns = True
        Me.dgBillingProcCodes.Size = New System.Drawing.Size(627, 283)
        Me.dgBillingProcCodes.TabIndex = 0
        Me.dgBillingProcCodes.ValidationCaption = "Validation Error"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(560, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(88, 328)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(8, 328)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "&New..."
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(168, 328)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(248, 328)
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
        Me.gbSearchCriteria.Size = New System.Drawing.Size(176, 358)
        Me.gbSearchCriteria.TabIndex = 2
        Me.gbSearchCriteria.TabStop = False
        Me.gbSearchCriteria.Text = "Search Criteria"
        Me.gbSearchCriteria.Visible = False
        '
        'ovSearchCriteria
        '
        Me.ovSearchCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.ovSearchCriteria.Size = New System.Drawing.Size(160, 260)
        Me.ovSearchCriteria.TabIndex = 3
        '
        'btnNewSearch
        '
        Me.btnNewSearch.Location = New System.Drawing.Point(8, 8)
        Me.btnNewSearch.Name = "btnNewSearch"
        Me.btnNewSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnNewSearch.TabIndex = 0
        Me.btnNewSearch.Text = "New Search"
        '
        'btnModifySearch
        '
        Me.btnModifySearch.Enabled = False
        Me.btnModifySearch.Location = New System.Drawing.Point(88, 8)
        Me.btnModifySearch.Name = "btnModifySearch"
        Me.btnModifySearch.Size = New System.Drawing.Size(75, 23)
        Me.btnModifySearch.TabIndex = 1
        Me.btnModifySearch.Text = "Edit Criteria"
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.lblCount)
        Me.pnlRight.Controls.Add(Me.Label1)
        Me.pnlRight.Controls.Add(Me.Label12)
        Me.pnlRight.Controls.Add(Me.btnNewSearch)
        Me.pnlRight.Controls.Add(Me.btnModifySearch)
        Me.pnlRight.Controls.Add(Me.btnClose)
        Me.pnlRight.Controls.Add(Me.btnDelete)
        Me.pnlRight.Controls.Add(Me.btnNew)
        Me.pnlRight.Controls.Add(Me.btnEdit)
        Me.pnlRight.Controls.Add(Me.btnRefresh)
        Me.pnlRight.Controls.Add(Me.dgBillingProcCodes)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(176, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(640, 358)
        Me.pnlRight.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(182, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(505, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "This is an editable form. To save changes, place the cursor on another row after " & _
            "checking or unchecking."
        '
        'splVertical
        '
        Me.splVertical.Location = New System.Drawing.Point(176, 0)
        Me.splVertical.Name = "splVertical"
        Me.splVertical.Size = New System.Drawing.Size(3, 358)
        Me.splVertical.TabIndex = 0
        Me.splVertical.TabStop = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.Location = New System.Drawing.Point(376, 333)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(82, 13)
        Me.lblCount.TabIndex = 132
        Me.lblCount.Text = "lblCount"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(332, 333)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Count:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BillingProcCodeList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 358)
        Me.Controls.Add(Me.splVertical)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.gbSearchCriteria)
        Me.MinimumSize = New System.Drawing.Size(424, 168)
        Me.Name = "BillingProcCodeList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing CPT Codes"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.reqProcID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpProcID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqProcCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBillingProcCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchCriteria.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlRight.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
