<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSvcCoordActivityNoteList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents reqId As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqServiceID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqChildID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqClinicianID As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents reqDateSvc As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDateSvc As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcTimeStart As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcTimeEnd As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpSvcDuration As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpContactCodeID As IxlaZo.Validation.CompareValidator
    Friend WithEvents reqSvcNote As IxlaZo.Validation.RequiredFieldValidator
    Friend WithEvents cmpDateIn As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpStatusID As IxlaZo.Validation.CompareValidator
    Friend WithEvents cmpDateBilled As IxlaZo.Validation.CompareValidator
    Friend WithEvents dgChildSvcCoordActivityNotes As IxlaZo.Grid.ValidatedDataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSvcCoordActivityNoteList))
        Me.dgChildSvcCoordActivityNotes = New IxlaZo.Grid.ValidatedDataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox
        Me.lblHistoryUnits = New System.Windows.Forms.Label
        Me.lblUnitAvailable = New System.Windows.Forms.Label
        Me.lblActualUsed = New System.Windows.Forms.Label
        Me.lblUnitsAllowed = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblServiceID = New System.Windows.Forms.Label
        Me.lblIFSPID = New System.Windows.Forms.Label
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
        Me.lblSelectOne = New System.Windows.Forms.Label
        Me.cbServiceID = New IxlaZo.Windows.ComboBoxWithBlank
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSearchString = New System.Windows.Forms.TextBox
        CType(Me.dgChildSvcCoordActivityNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChildInfoBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgChildSvcCoordActivityNotes
        '
        Me.dgChildSvcCoordActivityNotes.AddMenuText = "New..."
        Me.dgChildSvcCoordActivityNotes.AllowDeleteKey = True
        Me.dgChildSvcCoordActivityNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgChildSvcCoordActivityNotes.CaptionText = "Svc Coord Activity Notes"
        Me.dgChildSvcCoordActivityNotes.ConfirmDeleteCaption = "Confirm Delete"
        Me.dgChildSvcCoordActivityNotes.ConfirmDeleteMessage = "Are you sure you want to delete this item?"
        Me.dgChildSvcCoordActivityNotes.DataMember = ""
        Me.dgChildSvcCoordActivityNotes.DeleteMenuText = "Delete"
        Me.dgChildSvcCoordActivityNotes.DisabledColor = System.Drawing.SystemColors.ControlLight
        Me.dgChildSvcCoordActivityNotes.DisabledSelectedColor = System.Drawing.Color.Blue
        Me.dgChildSvcCoordActivityNotes.EditMenuText = "Edit..."
        Me.dgChildSvcCoordActivityNotes.EnableRowDrag = False
        Me.dgChildSvcCoordActivityNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgChildSvcCoordActivityNotes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgChildSvcCoordActivityNotes.IsSelectedItemHighlighted = True
        Me.dgChildSvcCoordActivityNotes.Location = New System.Drawing.Point(8, 157)
        Me.dgChildSvcCoordActivityNotes.Name = "dgChildSvcCoordActivityNotes"
        Me.dgChildSvcCoordActivityNotes.PromptOnDelete = True
        Me.dgChildSvcCoordActivityNotes.SelectedItems = CType(resources.GetObject("dgChildSvcCoordActivityNotes.SelectedItems"), System.Collections.ICollection)
        Me.dgChildSvcCoordActivityNotes.SelectionMode = False
        Me.dgChildSvcCoordActivityNotes.ShowAddMenu = True
        Me.dgChildSvcCoordActivityNotes.ShowDeleteMenu = True
        Me.dgChildSvcCoordActivityNotes.ShowEditMenu = True
        Me.dgChildSvcCoordActivityNotes.ShowEditOnDoubleClick = False
        Me.dgChildSvcCoordActivityNotes.SingleClickBooleanColumns = True
        Me.dgChildSvcCoordActivityNotes.Size = New System.Drawing.Size(800, 378)
        Me.dgChildSvcCoordActivityNotes.TabIndex = 0
        Me.dgChildSvcCoordActivityNotes.ValidationCaption = "Validation Error"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(728, 543)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Location = New System.Drawing.Point(88, 543)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(77, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit Note"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(8, 543)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(77, 23)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "&New Note"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(168, 543)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(77, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete Note"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(248, 543)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(77, 23)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "&Refresh"
        '
        'ChildInfoBox
        '
        Me.ChildInfoBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChildInfoBox.Controls.Add(Me.lblHistoryUnits)
        Me.ChildInfoBox.Controls.Add(Me.lblUnitAvailable)
        Me.ChildInfoBox.Controls.Add(Me.lblActualUsed)
        Me.ChildInfoBox.Controls.Add(Me.lblUnitsAllowed)
        Me.ChildInfoBox.Controls.Add(Me.Label14)
        Me.ChildInfoBox.Controls.Add(Me.Label15)
        Me.ChildInfoBox.Controls.Add(Me.Label16)
        Me.ChildInfoBox.Controls.Add(Me.lblServiceID)
        Me.ChildInfoBox.Controls.Add(Me.lblIFSPID)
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
        'lblHistoryUnits
        '
        Me.lblHistoryUnits.AutoSize = True
        Me.lblHistoryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryUnits.Location = New System.Drawing.Point(717, 38)
        Me.lblHistoryUnits.Name = "lblHistoryUnits"
        Me.lblHistoryUnits.Size = New System.Drawing.Size(13, 13)
        Me.lblHistoryUnits.TabIndex = 24
        Me.lblHistoryUnits.Text = "0"
        '
        'lblUnitAvailable
        '
        Me.lblUnitAvailable.AutoSize = True
        Me.lblUnitAvailable.BackColor = System.Drawing.Color.Yellow
        Me.lblUnitAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitAvailable.Location = New System.Drawing.Point(677, 60)
        Me.lblUnitAvailable.Name = "lblUnitAvailable"
        Me.lblUnitAvailable.Size = New System.Drawing.Size(14, 13)
        Me.lblUnitAvailable.TabIndex = 23
        Me.lblUnitAvailable.Text = "0"
        '
        'lblActualUsed
        '
        Me.lblActualUsed.AutoSize = True
        Me.lblActualUsed.BackColor = System.Drawing.Color.Yellow
        Me.lblActualUsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualUsed.Location = New System.Drawing.Point(677, 38)
        Me.lblActualUsed.Name = "lblActualUsed"
        Me.lblActualUsed.Size = New System.Drawing.Size(14, 13)
        Me.lblActualUsed.TabIndex = 22
        Me.lblActualUsed.Text = "0"
        '
        'lblUnitsAllowed
        '
        Me.lblUnitsAllowed.AutoSize = True
        Me.lblUnitsAllowed.BackColor = System.Drawing.Color.Yellow
        Me.lblUnitsAllowed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitsAllowed.Location = New System.Drawing.Point(677, 16)
        Me.lblUnitsAllowed.Name = "lblUnitsAllowed"
        Me.lblUnitsAllowed.Size = New System.Drawing.Size(14, 13)
        Me.lblUnitsAllowed.TabIndex = 21
        Me.lblUnitsAllowed.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(588, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Units Available:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(588, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Units Used:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(588, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Units Allowed:"
        '
        'lblServiceID
        '
        Me.lblServiceID.AutoSize = True
        Me.lblServiceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceID.Location = New System.Drawing.Point(487, 60)
        Me.lblServiceID.Name = "lblServiceID"
        Me.lblServiceID.Size = New System.Drawing.Size(14, 13)
        Me.lblServiceID.TabIndex = 17
        Me.lblServiceID.Text = "0"
        '
        'lblIFSPID
        '
        Me.lblIFSPID.AutoSize = True
        Me.lblIFSPID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFSPID.Location = New System.Drawing.Point(487, 38)
        Me.lblIFSPID.Name = "lblIFSPID"
        Me.lblIFSPID.Size = New System.Drawing.Size(14, 13)
        Me.lblIFSPID.TabIndex = 16
        Me.lblIFSPID.Text = "0"
        '
        'lblChildID
        '
        Me.lblChildID.AutoSize = True
        Me.lblChildID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChildID.Location = New System.Drawing.Point(487, 16)
        Me.lblChildID.Name = "lblChildID"
        Me.lblChildID.Size = New System.Drawing.Size(48, 13)
        Me.lblChildID.TabIndex = 15
        Me.lblChildID.Text = "ChildID"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Yellow
        Me.lblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(297, 60)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 13)
        Me.lblRegion.TabIndex = 14
        Me.lblRegion.Text = "Region"
        '
        'lblAgeOut
        '
        Me.lblAgeOut.AutoSize = True
        Me.lblAgeOut.BackColor = System.Drawing.Color.Yellow
        Me.lblAgeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeOut.Location = New System.Drawing.Point(297, 38)
        Me.lblAgeOut.Name = "lblAgeOut"
        Me.lblAgeOut.Size = New System.Drawing.Size(53, 13)
        Me.lblAgeOut.TabIndex = 13
        Me.lblAgeOut.Text = "Age Out"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.BackColor = System.Drawing.Color.Yellow
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(297, 16)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(33, 13)
        Me.lblDOB.TabIndex = 12
        Me.lblDOB.Text = "DOB"
        '
        'lblEIID
        '
        Me.lblEIID.AutoSize = True
        Me.lblEIID.BackColor = System.Drawing.Color.Yellow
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
        Me.lblNyeisID.BackColor = System.Drawing.Color.Yellow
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
        Me.lblName.BackColor = System.Drawing.Color.Yellow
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
        Me.Label9.Location = New System.Drawing.Point(427, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "ServiceID:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(427, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "IFSPID:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(427, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ChildID:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Region:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(237, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Age Out:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(237, 16)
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
        'lblSelectOne
        '
        Me.lblSelectOne.AutoSize = True
        Me.lblSelectOne.Location = New System.Drawing.Point(5, 88)
        Me.lblSelectOne.Name = "lblSelectOne"
        Me.lblSelectOne.Size = New System.Drawing.Size(357, 13)
        Me.lblSelectOne.TabIndex = 12
        Me.lblSelectOne.Text = "Select a Service: (Sorted by the assignment end date in descending order)"
        '
        'cbServiceID
        '
        Me.cbServiceID.AddBlank = True
        Me.cbServiceID.BlankItemText = ""
        Me.cbServiceID.BlankValue = Nothing
        Me.cbServiceID.Data = Nothing
        Me.cbServiceID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbServiceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbServiceID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbServiceID.Location = New System.Drawing.Point(8, 104)
        Me.cbServiceID.Name = "cbServiceID"
        Me.cbServiceID.Size = New System.Drawing.Size(565, 24)
        Me.cbServiceID.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(488, 548)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(234, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "* Sorted by the service date in descending order"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(579, 104)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(120, 23)
        Me.btnPrint.TabIndex = 15
        Me.btnPrint.Text = "&Print Activity Note"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(329, 543)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 23)
        Me.Button1.TabIndex = 123
        Me.Button1.Text = "Move to Different IFSP"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(329, 130)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(77, 23)
        Me.btnSearch.TabIndex = 126
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 135)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 13)
        Me.Label11.TabIndex = 125
        Me.Label11.Text = "Option: Search Keyword in Note"
        '
        'txtSearchString
        '
        Me.txtSearchString.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchString.Location = New System.Drawing.Point(168, 131)
        Me.txtSearchString.MaxLength = 100
        Me.txtSearchString.Name = "txtSearchString"
        Me.txtSearchString.Size = New System.Drawing.Size(155, 22)
        Me.txtSearchString.TabIndex = 124
        '
        'ChildSvcCoordActivityNoteList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(816, 573)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtSearchString)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblSelectOne)
        Me.Controls.Add(Me.cbServiceID)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.dgChildSvcCoordActivityNotes)
        Me.MinimumSize = New System.Drawing.Size(424, 168)
        Me.Name = "ChildSvcCoordActivityNoteList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Svc Coord Activity Notes"
        CType(Me.dgChildSvcCoordActivityNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChildInfoBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblServiceID As System.Windows.Forms.Label
    Friend WithEvents lblIFSPID As System.Windows.Forms.Label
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
    Friend WithEvents lblSelectOne As System.Windows.Forms.Label
    Friend WithEvents cbServiceID As IxlaZo.Windows.ComboBoxWithBlank
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblUnitAvailable As System.Windows.Forms.Label
    Friend WithEvents lblActualUsed As System.Windows.Forms.Label
    Friend WithEvents lblUnitsAllowed As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblHistoryUnits As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSearchString As System.Windows.Forms.TextBox


End Class
