<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivityNote2BillHistoryList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChildInfoBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblNyeisID As System.Windows.Forms.Label
    Friend WithEvents lblEIID As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblAgeOut As System.Windows.Forms.Label
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents dgActivityNote2BillsHistory As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblNyeisID = New System.Windows.Forms.Label
        Me.lblEIID = New System.Windows.Forms.Label
        Me.lblDOB = New System.Windows.Forms.Label
        Me.lblAgeOut = New System.Windows.Forms.Label
        Me.lblRegion = New System.Windows.Forms.Label
        Me.dgActivityNote2BillsHistory = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgActivityNote2BillsHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChildInfoBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChildInfoBox
        '
        Me.ChildInfoBox.Controls.Add(Me.Label1)
        Me.ChildInfoBox.Controls.Add(Me.Label2)
        Me.ChildInfoBox.Controls.Add(Me.Label3)
        Me.ChildInfoBox.Controls.Add(Me.Label4)
        Me.ChildInfoBox.Controls.Add(Me.Label5)
        Me.ChildInfoBox.Controls.Add(Me.Label6)
        Me.ChildInfoBox.Controls.Add(Me.lblName)
        Me.ChildInfoBox.Controls.Add(Me.lblNyeisID)
        Me.ChildInfoBox.Controls.Add(Me.lblEIID)
        Me.ChildInfoBox.Controls.Add(Me.lblDOB)
        Me.ChildInfoBox.Controls.Add(Me.lblAgeOut)
        Me.ChildInfoBox.Controls.Add(Me.lblRegion)
        Me.ChildInfoBox.Location = New System.Drawing.Point(8, 4)
        Me.ChildInfoBox.Name = "ChildInfoBox"
        Me.ChildInfoBox.Size = New System.Drawing.Size(800, 80)
        Me.ChildInfoBox.TabIndex = 0
        Me.ChildInfoBox.TabStop = False
        Me.ChildInfoBox.Text = "Child's Info"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "NYEIS ID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "EI ID:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(237, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "DOB:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(237, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Age Out:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Region:"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Yellow
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(80, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Name"
        '
        'lblNyeisID
        '
        Me.lblNyeisID.AutoSize = True
        Me.lblNyeisID.BackColor = System.Drawing.Color.Yellow
        Me.lblNyeisID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNyeisID.Location = New System.Drawing.Point(80, 38)
        Me.lblNyeisID.Name = "lblNyeisID"
        Me.lblNyeisID.TabIndex = 7
        Me.lblNyeisID.Text = "NYEIS ID"
        '
        'lblEIID
        '
        Me.lblEIID.AutoSize = True
        Me.lblEIID.BackColor = System.Drawing.Color.Yellow
        Me.lblEIID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIID.Location = New System.Drawing.Point(80, 60)
        Me.lblEIID.Name = "lblEIID"
        Me.lblEIID.TabIndex = 8
        Me.lblEIID.Text = "EI ID"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.BackColor = System.Drawing.Color.Yellow
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(297, 16)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.TabIndex = 9
        Me.lblDOB.Text = "DOB"
        '
        'lblAgeOut
        '
        Me.lblAgeOut.AutoSize = True
        Me.lblAgeOut.BackColor = System.Drawing.Color.Yellow
        Me.lblAgeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeOut.Location = New System.Drawing.Point(297, 38)
        Me.lblAgeOut.Name = "lblAgeOut"
        Me.lblAgeOut.TabIndex = 10
        Me.lblAgeOut.Text = "Age Out"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Yellow
        Me.lblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(297, 60)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.TabIndex = 11
        Me.lblRegion.Text = "Region"
        '
        'dgActivityNote2BillsHistory
        '
        Me.dgActivityNote2BillsHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgActivityNote2BillsHistory.CaptionText = "Svc Coord Activity Note To Billing History"
        Me.dgActivityNote2BillsHistory.DataMember = ""
        Me.dgActivityNote2BillsHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgActivityNote2BillsHistory.Location = New System.Drawing.Point(8, 92)
        Me.dgActivityNote2BillsHistory.Name = "dgActivityNote2BillsHistory"
        Me.dgActivityNote2BillsHistory.ReadOnly = True
        Me.dgActivityNote2BillsHistory.ShowAddMenu = False
        Me.dgActivityNote2BillsHistory.ShowDeleteMenu = False
        Me.dgActivityNote2BillsHistory.ShowEditMenu = False
        Me.dgActivityNote2BillsHistory.Size = New System.Drawing.Size(800, 443)
        Me.dgActivityNote2BillsHistory.TabIndex = 1
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(8, 543)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(733, 543)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        '
        'ActivityNote2BillHistoryList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 573)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.dgActivityNote2BillsHistory)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.MinimumSize = New System.Drawing.Size(424, 200)
        Me.Name = "ActivityNote2BillHistoryList"
        Me.Text = "Svc Coord Activity Note To Billing History"
        CType(Me.dgActivityNote2BillsHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
