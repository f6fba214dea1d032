<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_AssignedList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Child_AssignedList))
        Me.dgChildren_Assigned = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnOpenMdiForm = New System.Windows.Forms.Button
        Me.lblCounts = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtDaysComingDue = New System.Windows.Forms.TextBox
        Me.txtDaysExpired = New System.Windows.Forms.TextBox
        Me.optComingDueCase = New System.Windows.Forms.RadioButton
        Me.optExpiredCase = New System.Windows.Forms.RadioButton
        Me.optCurrentCase = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.dgChildren_Assigned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgChildren_Assigned
        '
        Me.dgChildren_Assigned.AddMenuText = "New..."
        Me.dgChildren_Assigned.AllowDeleteKey = True
        Me.dgChildren_Assigned.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgChildren_Assigned.CaptionText = "Assigned Children"
        Me.dgChildren_Assigned.ConfirmDeleteCaption = "Confirm Delete"
        Me.dgChildren_Assigned.ConfirmDeleteMessage = "Are you sure you want to delete this item?"
        Me.dgChildren_Assigned.DataMember = ""
        Me.dgChildren_Assigned.DeleteMenuText = "Delete"
        Me.dgChildren_Assigned.DisabledColor = System.Drawing.SystemColors.ControlLight
        Me.dgChildren_Assigned.DisabledSelectedColor = System.Drawing.Color.Blue
        Me.dgChildren_Assigned.EditMenuText = "Edit..."
        Me.dgChildren_Assigned.EnableRowDrag = False
        Me.dgChildren_Assigned.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChildren_Assigned.IsSelectedItemHighlighted = True
        Me.dgChildren_Assigned.Location = New System.Drawing.Point(8, 95)
        Me.dgChildren_Assigned.Name = "dgChildren_Assigned"
        Me.dgChildren_Assigned.PromptOnDelete = True
        Me.dgChildren_Assigned.SelectedItems = CType(resources.GetObject("dgChildren_Assigned.SelectedItems"), System.Collections.ICollection)
        Me.dgChildren_Assigned.SelectionMode = False
        Me.dgChildren_Assigned.ShowAddMenu = True
        Me.dgChildren_Assigned.ShowDeleteMenu = True
        Me.dgChildren_Assigned.ShowEditMenu = True
        Me.dgChildren_Assigned.ShowEditOnDoubleClick = False
        Me.dgChildren_Assigned.SingleClickBooleanColumns = True
        Me.dgChildren_Assigned.Size = New System.Drawing.Size(800, 225)
        Me.dgChildren_Assigned.TabIndex = 0
        Me.dgChildren_Assigned.ValidationCaption = "Validation Error"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(733, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(8, 328)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnOpenMdiForm
        '
        Me.btnOpenMdiForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenMdiForm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenMdiForm.Location = New System.Drawing.Point(89, 328)
        Me.btnOpenMdiForm.Name = "btnOpenMdiForm"
        Me.btnOpenMdiForm.Size = New System.Drawing.Size(150, 23)
        Me.btnOpenMdiForm.TabIndex = 111
        Me.btnOpenMdiForm.Text = "Open Child's Record"
        Me.btnOpenMdiForm.UseVisualStyleBackColor = True
        '
        'lblCounts
        '
        Me.lblCounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounts.Location = New System.Drawing.Point(358, 333)
        Me.lblCounts.Name = "lblCounts"
        Me.lblCounts.Size = New System.Drawing.Size(59, 13)
        Me.lblCounts.TabIndex = 112
        Me.lblCounts.Text = "lblCounts"
        Me.lblCounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtDaysComingDue)
        Me.GroupBox1.Controls.Add(Me.txtDaysExpired)
        Me.GroupBox1.Controls.Add(Me.optComingDueCase)
        Me.GroupBox1.Controls.Add(Me.optExpiredCase)
        Me.GroupBox1.Controls.Add(Me.optCurrentCase)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(450, 85)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Service Coordination Cases"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(334, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Refresh"
        '
        'txtDaysComingDue
        '
        Me.txtDaysComingDue.Location = New System.Drawing.Point(272, 59)
        Me.txtDaysComingDue.Name = "txtDaysComingDue"
        Me.txtDaysComingDue.Size = New System.Drawing.Size(40, 20)
        Me.txtDaysComingDue.TabIndex = 4
        Me.txtDaysComingDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysExpired
        '
        Me.txtDaysExpired.Location = New System.Drawing.Point(272, 38)
        Me.txtDaysExpired.Name = "txtDaysExpired"
        Me.txtDaysExpired.Size = New System.Drawing.Size(40, 20)
        Me.txtDaysExpired.TabIndex = 3
        Me.txtDaysExpired.Text = " "
        Me.txtDaysExpired.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optComingDueCase
        '
        Me.optComingDueCase.AutoSize = True
        Me.optComingDueCase.Location = New System.Drawing.Point(15, 61)
        Me.optComingDueCase.Name = "optComingDueCase"
        Me.optComingDueCase.Size = New System.Drawing.Size(254, 17)
        Me.optComingDueCase.TabIndex = 2
        Me.optComingDueCase.TabStop = True
        Me.optComingDueCase.Text = "IFSP Coming Due within the next # of days ==>>"
        Me.optComingDueCase.UseVisualStyleBackColor = True
        '
        'optExpiredCase
        '
        Me.optExpiredCase.AutoSize = True
        Me.optExpiredCase.Location = New System.Drawing.Point(15, 40)
        Me.optExpiredCase.Name = "optExpiredCase"
        Me.optExpiredCase.Size = New System.Drawing.Size(230, 17)
        Me.optExpiredCase.TabIndex = 1
        Me.optExpiredCase.TabStop = True
        Me.optExpiredCase.Text = "IFSP expired within the past # of days ==>>"
        Me.optExpiredCase.UseVisualStyleBackColor = True
        '
        'optCurrentCase
        '
        Me.optCurrentCase.AutoSize = True
        Me.optCurrentCase.Location = New System.Drawing.Point(15, 19)
        Me.optCurrentCase.Name = "optCurrentCase"
        Me.optCurrentCase.Size = New System.Drawing.Size(180, 17)
        Me.optCurrentCase.TabIndex = 0
        Me.optCurrentCase.TabStop = True
        Me.optCurrentCase.Text = "Children currently assigned to me"
        Me.optCurrentCase.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(248, 333)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Number of Children:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(421, 333)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 13)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Note: Double click on the grid's row header to open the child's record."
        '
        'Child_AssignedList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 358)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCounts)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOpenMdiForm)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgChildren_Assigned)
        Me.MinimumSize = New System.Drawing.Size(424, 168)
        Me.Name = "Child_AssignedList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assigned Children"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgChildren_Assigned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents reqChildID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDob As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateAgeOut As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateExtAgeOut As IxlaZo.Validation.CompareValidator
    Friend WithEvents dgChildren_Assigned As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOpenMdiForm As System.Windows.Forms.Button
    Friend WithEvents lblCounts As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optExpiredCase As System.Windows.Forms.RadioButton
    Friend WithEvents optCurrentCase As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optComingDueCase As System.Windows.Forms.RadioButton
    Friend WithEvents txtDaysComingDue As System.Windows.Forms.TextBox
    Friend WithEvents txtDaysExpired As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
