<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GotoSvcCoordTimeList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GotoSvcCoordTimeList))
        Me.reqId = New IxlaZo.Validation.RequiredFieldValidator
        Me.reqActivityID = New IxlaZo.Validation.RequiredFieldValidator
        Me.cmpDateSvc = New IxlaZo.Validation.CompareValidator
        Me.cmpSvcTimeStart = New IxlaZo.Validation.CompareValidator
        Me.cmpSvcTimeEnd = New IxlaZo.Validation.CompareValidator
        Me.cmpSvcDuration = New IxlaZo.Validation.CompareValidator
        Me.cmpDateCreated = New IxlaZo.Validation.CompareValidator
        Me.dgGotoSvcCoordTimes = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox
        Me.lblServiceID = New System.Windows.Forms.Label
        Me.lblActivityID = New System.Windows.Forms.Label
        Me.lblChildID = New System.Windows.Forms.Label
        Me.lblRegion = New System.Windows.Forms.Label
        Me.lblAgeOut = New System.Windows.Forms.Label
        Me.lblDOB = New System.Windows.Forms.Label
        Me.lblEIID = New System.Windows.Forms.Label
        Me.lblNyeisID = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.reqId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reqActivityID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpSvcDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmpDateCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgGotoSvcCoordTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChildInfoBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'reqId
        '
        Me.reqId.ErrorMessage = "Id is required"
        Me.reqId.Icon = CType(resources.GetObject("reqId.Icon"), System.Drawing.Icon)
        Me.reqId.IconPadding = -15
        '
        'reqActivityID
        '
        Me.reqActivityID.ErrorMessage = "Activity ID is required"
        Me.reqActivityID.Icon = CType(resources.GetObject("reqActivityID.Icon"), System.Drawing.Icon)
        Me.reqActivityID.IconPadding = -15
        '
        'cmpDateSvc
        '
        Me.cmpDateSvc.ErrorMessage = "Date Svc must be a Date"
        Me.cmpDateSvc.Icon = CType(resources.GetObject("cmpDateSvc.Icon"), System.Drawing.Icon)
        Me.cmpDateSvc.IconPadding = -15
        Me.cmpDateSvc.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpDateSvc.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'cmpSvcTimeStart
        '
        Me.cmpSvcTimeStart.ErrorMessage = "Time Start must be a Date"
        Me.cmpSvcTimeStart.Icon = CType(resources.GetObject("cmpSvcTimeStart.Icon"), System.Drawing.Icon)
        Me.cmpSvcTimeStart.IconPadding = -15
        Me.cmpSvcTimeStart.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeStart.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'cmpSvcTimeEnd
        '
        Me.cmpSvcTimeEnd.ErrorMessage = "Time End must be a Date"
        Me.cmpSvcTimeEnd.Icon = CType(resources.GetObject("cmpSvcTimeEnd.Icon"), System.Drawing.Icon)
        Me.cmpSvcTimeEnd.IconPadding = -15
        Me.cmpSvcTimeEnd.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcTimeEnd.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'cmpSvcDuration
        '
        Me.cmpSvcDuration.ErrorMessage = "Duration must be an Integer"
        Me.cmpSvcDuration.Icon = CType(resources.GetObject("cmpSvcDuration.Icon"), System.Drawing.Icon)
        Me.cmpSvcDuration.IconPadding = -15
        Me.cmpSvcDuration.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpSvcDuration.Type = IxlaZo.Validation.ValidationDataType.Integer
        '
        'cmpDateCreated
        '
        Me.cmpDateCreated.ErrorMessage = "Date Created must be a Date"
        Me.cmpDateCreated.Icon = CType(resources.GetObject("cmpDateCreated.Icon"), System.Drawing.Icon)
        Me.cmpDateCreated.IconPadding = -15
        Me.cmpDateCreated.Operator = IxlaZo.Validation.ValidationCompareOperator.DataTypeCheck
        Me.cmpDateCreated.Type = IxlaZo.Validation.ValidationDataType.Date
        '
        'dgGotoSvcCoordTimes
        '
        Me.dgGotoSvcCoordTimes.AddMenuText = "New..."
        Me.dgGotoSvcCoordTimes.AllowDeleteKey = True
        Me.dgGotoSvcCoordTimes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgGotoSvcCoordTimes.CaptionText = "Svc Coord Activity Time"
        Me.dgGotoSvcCoordTimes.ConfirmDeleteCaption = "Confirm Delete"
        Me.dgGotoSvcCoordTimes.ConfirmDeleteMessage = "Are you sure you want to delete this item?"
        Me.dgGotoSvcCoordTimes.DataMember = ""
        Me.dgGotoSvcCoordTimes.DeleteMenuText = "Delete"
        Me.dgGotoSvcCoordTimes.DisabledColor = System.Drawing.SystemColors.ControlLight
        Me.dgGotoSvcCoordTimes.DisabledSelectedColor = System.Drawing.Color.Blue
        Me.dgGotoSvcCoordTimes.EditMenuText = "Edit..."
        Me.dgGotoSvcCoordTimes.EnableRowDrag = False
        Me.dgGotoSvcCoordTimes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgGotoSvcCoordTimes.IsSelectedItemHighlighted = True
        Me.dgGotoSvcCoordTimes.Location = New System.Drawing.Point(8, 90)
        Me.dgGotoSvcCoordTimes.Name = "dgGotoSvcCoordTimes"
        Me.dgGotoSvcCoordTimes.PromptOnDelete = True
        Me.dgGotoSvcCoordTimes.SelectedItems = CType(resources.GetObject("dgGotoSvcCoordTimes.SelectedItems"), System.Collections.ICollection)
        Me.dgGotoSvcCoordTimes.SelectionMode = False
        Me.dgGotoSvcCoordTimes.ShowAddMenu = True
        Me.dgGotoSvcCoordTimes.ShowDeleteMenu = True
        Me.dgGotoSvcCoordTimes.ShowEditMenu = True
        Me.dgGotoSvcCoordTimes.ShowEditOnDoubleClick = False
        Me.dgGotoSvcCoordTimes.SingleClickBooleanColumns = True
        Me.dgGotoSvcCoordTimes.Size = New System.Drawing.Size(800, 230)
        Me.dgGotoSvcCoordTimes.TabIndex = 0
        Me.dgGotoSvcCoordTimes.ValidationCaption = "Validation Error"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(728, 328)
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
        'ChildInfoBox
        '
        Me.ChildInfoBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChildInfoBox.Controls.Add(Me.lblServiceID)
        Me.ChildInfoBox.Controls.Add(Me.lblActivityID)
        Me.ChildInfoBox.Controls.Add(Me.lblChildID)
        Me.ChildInfoBox.Controls.Add(Me.lblRegion)
        Me.ChildInfoBox.Controls.Add(Me.lblAgeOut)
        Me.ChildInfoBox.Controls.Add(Me.lblDOB)
        Me.ChildInfoBox.Controls.Add(Me.lblEIID)
        Me.ChildInfoBox.Controls.Add(Me.lblNyeisID)
        Me.ChildInfoBox.Controls.Add(Me.lblName)
        Me.ChildInfoBox.Controls.Add(Me.Label9)
        Me.ChildInfoBox.Controls.Add(Me.Label8)
        Me.ChildInfoBox.Controls.Add(Me.Label7)
        Me.ChildInfoBox.Controls.Add(Me.Label6)
        Me.ChildInfoBox.Controls.Add(Me.Label5)
        Me.ChildInfoBox.Controls.Add(Me.Label4)
        Me.ChildInfoBox.Controls.Add(Me.Label3)
        Me.ChildInfoBox.Controls.Add(Me.Label2)
        Me.ChildInfoBox.Controls.Add(Me.Label1)
        Me.ChildInfoBox.Location = New System.Drawing.Point(8, 4)
        Me.ChildInfoBox.Name = "ChildInfoBox"
        Me.ChildInfoBox.Size = New System.Drawing.Size(800, 80)
        Me.ChildInfoBox.TabIndex = 10
        Me.ChildInfoBox.TabStop = False
        Me.ChildInfoBox.Text = "Child's Info"
        '
        'lblServiceID
        '
        Me.lblServiceID.AutoSize = True
        Me.lblServiceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceID.Location = New System.Drawing.Point(600, 60)
        Me.lblServiceID.Name = "lblServiceID"
        Me.lblServiceID.Size = New System.Drawing.Size(14, 13)
        Me.lblServiceID.TabIndex = 17
        Me.lblServiceID.Text = "0"
        '
        'lblActivityID
        '
        Me.lblActivityID.AutoSize = True
        Me.lblActivityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivityID.Location = New System.Drawing.Point(600, 38)
        Me.lblActivityID.Name = "lblActivityID"
        Me.lblActivityID.Size = New System.Drawing.Size(14, 13)
        Me.lblActivityID.TabIndex = 16
        Me.lblActivityID.Text = "0"
        '
        'lblChildID
        '
        Me.lblChildID.AutoSize = True
        Me.lblChildID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChildID.Location = New System.Drawing.Point(600, 16)
        Me.lblChildID.Name = "lblChildID"
        Me.lblChildID.Size = New System.Drawing.Size(48, 13)
        Me.lblChildID.TabIndex = 15
        Me.lblChildID.Text = "ChildID"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(350, 60)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 13)
        Me.lblRegion.TabIndex = 14
        Me.lblRegion.Text = "Region"
        '
        'lblAgeOut
        '
        Me.lblAgeOut.AutoSize = True
        Me.lblAgeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeOut.Location = New System.Drawing.Point(350, 38)
        Me.lblAgeOut.Name = "lblAgeOut"
        Me.lblAgeOut.Size = New System.Drawing.Size(53, 13)
        Me.lblAgeOut.TabIndex = 13
        Me.lblAgeOut.Text = "Age Out"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(350, 16)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(33, 13)
        Me.lblDOB.TabIndex = 12
        Me.lblDOB.Text = "DOB"
        '
        'lblEIID
        '
        Me.lblEIID.AutoSize = True
        Me.lblEIID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIID.Location = New System.Drawing.Point(80, 60)
        Me.lblEIID.Name = "lblEIID"
        Me.lblEIID.Size = New System.Drawing.Size(36, 13)
        Me.lblEIID.TabIndex = 11
        Me.lblEIID.Text = "EI ID"
        '
        'lblNyeisID
        '
        Me.lblNyeisID.AutoSize = True
        Me.lblNyeisID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNyeisID.Location = New System.Drawing.Point(80, 38)
        Me.lblNyeisID.Name = "lblNyeisID"
        Me.lblNyeisID.Size = New System.Drawing.Size(61, 13)
        Me.lblNyeisID.TabIndex = 10
        Me.lblNyeisID.Text = "NYEIS ID"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(80, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 13)
        Me.lblName.TabIndex = 9
        Me.lblName.Text = "Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(540, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "ServiceID:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(540, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "ActivityID:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(551, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ChildID:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(290, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Region:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(290, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Age Out:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "DOB:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "EI ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "NYEIS ID:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'GotoSvcCoordTimeList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 358)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.dgGotoSvcCoordTimes)
        Me.MinimumSize = New System.Drawing.Size(424, 168)
        Me.Name = "GotoSvcCoordTimeList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goto Svc Coord Activity Time"
        CType(Me.reqId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reqActivityID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDateSvc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcTimeEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpSvcDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmpDateCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgGotoSvcCoordTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents reqId As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqActivityID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDateSvc As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcTimeStart As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcTimeEnd As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcDuration As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateCreated As IxlaZo.Validation.CompareValidator
    Friend WithEvents dgGotoSvcCoordTimes As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ChildInfoBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblServiceID As System.Windows.Forms.Label
    Friend WithEvents lblActivityID As System.Windows.Forms.Label
    Friend WithEvents lblChildID As System.Windows.Forms.Label
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblAgeOut As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblEIID As System.Windows.Forms.Label
    Friend WithEvents lblNyeisID As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
