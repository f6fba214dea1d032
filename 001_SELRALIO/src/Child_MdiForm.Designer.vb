<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_MdiForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("287cc256-fc73-42ae-ad2d-009a9d9ee62c"))
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("a610aeee-c244-4567-95a7-39f86399c11f"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("287cc256-fc73-42ae-ad2d-009a9d9ee62c"), -1)
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._Child_MdiFormUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Child_MdiFormUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Child_MdiFormUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Child_MdiFormUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Child_MdiFormAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabbedMdiManager1 = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.PrintScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBar1
        '
        UltraExplorerBarItem8.Key = "ContactInfo"
        Appearance12.Image = My.Resources.Resources.Administrator_48x48
        UltraExplorerBarItem8.Settings.AppearancesLarge.Appearance = Appearance12
        UltraExplorerBarItem8.Text = "Contact Info"
        UltraExplorerBarItem8.ToolTipText = "Child's Contact Info"
        UltraExplorerBarItem1.Key = "SupervisionNotes"
        Appearance1.Image = My.Resources.Resources.notes_edit_48x48
        UltraExplorerBarItem1.Settings.AppearancesLarge.Appearance = Appearance1
        UltraExplorerBarItem1.Text = "Supervision Notes"
        UltraExplorerBarItem1.Visible = False
        UltraExplorerBarItem2.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem2.Text = "New Item"
        UltraExplorerBarItem3.Key = "IFSPServices"
        Appearance3.Image = My.Resources.Resources.application_64x64
        UltraExplorerBarItem3.Settings.AppearancesLarge.Appearance = Appearance3
        UltraExplorerBarItem3.Text = "IFSP Services"
        UltraExplorerBarItem3.ToolTipText = "Child's IFSP & Auth Services"
        UltraExplorerBarItem4.Key = "BillingDetails"
        Appearance5.Image = My.Resources.Resources.invoice_icon_48
        UltraExplorerBarItem4.Settings.AppearancesLarge.Appearance = Appearance5
        UltraExplorerBarItem4.Text = "Billing Details"
        UltraExplorerBarItem4.ToolTipText = "View Billing Details"
        UltraExplorerBarItem5.Key = "Overview"
        Appearance7.Image = My.Resources.Resources.Spreadsheet2_48x48
        UltraExplorerBarItem5.Settings.AppearancesLarge.Appearance = Appearance7
        UltraExplorerBarItem5.Text = "Billing Summary"
        UltraExplorerBarItem5.ToolTipText = "View Billing Summary"
        UltraExplorerBarItem5.Visible = False
        UltraExplorerBarItem6.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem6.Text = "New Item"
        UltraExplorerBarItem7.Key = "ViewDocument"
        Appearance8.Image = My.Resources.Resources.pdf_48x48
        UltraExplorerBarItem7.Settings.AppearancesLarge.Appearance = Appearance8
        UltraExplorerBarItem7.Text = "View Documents (Pdf)"
        UltraExplorerBarItem7.ToolTipText = "View Child's Case Documents"
        UltraExplorerBarItem11.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem11.Text = "New Item"
        UltraExplorerBarItem11.Visible = False
        UltraExplorerBarItem9.Key = "AttachDocument"
        Appearance9.Image = My.Resources.Resources.Oficina_PDF_48x48
        UltraExplorerBarItem9.Settings.AppearancesLarge.Appearance = Appearance9
        UltraExplorerBarItem9.Text = "Attach PDF Document"
        UltraExplorerBarItem9.ToolTipText = "Attach PDF to Child's Document Folder"
        UltraExplorerBarItem9.Visible = False
        UltraExplorerBarItem10.Key = "PrintDocument"
        Appearance4.Image = My.Resources.Resources.pdf_48x48
        UltraExplorerBarItem10.Settings.AppearancesLarge.Appearance = Appearance4
        UltraExplorerBarItem10.Text = "Print Documents"
        UltraExplorerBarItem10.ToolTipText = "Print Child's Case Documents"
        UltraExplorerBarItem12.Settings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.Separator
        UltraExplorerBarItem12.Text = "New Item"
        UltraExplorerBarItem13.Key = "SvcCoordActivityNote"
        Appearance10.Image = My.Resources.Resources.application_edit_64x64
        UltraExplorerBarItem13.Settings.AppearancesLarge.Appearance = Appearance10
        UltraExplorerBarItem13.Text = "Svc Coord Activity Note"
        UltraExplorerBarItem13.ToolTipText = "Enter & Manage Service Coordination Activity Note"
        UltraExplorerBarItem15.Key = "NoteToBillingHistory"
        Appearance11.Image = My.Resources.Resources.Programas_48x48
        UltraExplorerBarItem15.Settings.AppearancesLarge.Appearance = Appearance11
        UltraExplorerBarItem15.Text = "Note To Billing History"
        UltraExplorerBarItem15.ToolTipText = "View Svc Coord Activity Note To Billing History"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem8, UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem11, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem12, UltraExplorerBarItem13, UltraExplorerBarItem15})
        UltraExplorerBarGroup2.Text = "Child Related"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup2})
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 26)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(160, 631)
        Me.UltraExplorerBar1.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.UltraExplorerBar1.TabIndex = 1
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'UltraDockManager1
        '
        Me.UltraDockManager1.CompressUnpinnedTabs = False
        Appearance2.TextHAlignAsString = "Center"
        Me.UltraDockManager1.DefaultPaneSettings.CaptionAppearance = Appearance2
        DockableControlPane2.Control = Me.UltraExplorerBar1
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(236, 154, 160, 230)
        DockableControlPane2.Settings.ShowCaption = Infragistics.Win.DefaultableBoolean.[True]
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "Child Related Menu"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane2.Size = New System.Drawing.Size(160, 657)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane2})
        Me.UltraDockManager1.DragWindowStyle = Infragistics.Win.UltraWinDock.DragWindowStyle.LayeredWindowWithIndicators
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.ShowCloseButton = False
        Me.UltraDockManager1.ShowDisabledButtons = False
        Me.UltraDockManager1.ShowPinButton = False
        Me.UltraDockManager1.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2003
        '
        '_Child_MdiFormUnpinnedTabAreaLeft
        '
        Me._Child_MdiFormUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._Child_MdiFormUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Child_MdiFormUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 24)
        Me._Child_MdiFormUnpinnedTabAreaLeft.Name = "_Child_MdiFormUnpinnedTabAreaLeft"
        Me._Child_MdiFormUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._Child_MdiFormUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 657)
        Me._Child_MdiFormUnpinnedTabAreaLeft.TabIndex = 2
        '
        '_Child_MdiFormUnpinnedTabAreaRight
        '
        Me._Child_MdiFormUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._Child_MdiFormUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Child_MdiFormUnpinnedTabAreaRight.Location = New System.Drawing.Point(884, 24)
        Me._Child_MdiFormUnpinnedTabAreaRight.Name = "_Child_MdiFormUnpinnedTabAreaRight"
        Me._Child_MdiFormUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._Child_MdiFormUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 657)
        Me._Child_MdiFormUnpinnedTabAreaRight.TabIndex = 3
        '
        '_Child_MdiFormUnpinnedTabAreaTop
        '
        Me._Child_MdiFormUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._Child_MdiFormUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Child_MdiFormUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 24)
        Me._Child_MdiFormUnpinnedTabAreaTop.Name = "_Child_MdiFormUnpinnedTabAreaTop"
        Me._Child_MdiFormUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._Child_MdiFormUnpinnedTabAreaTop.Size = New System.Drawing.Size(884, 0)
        Me._Child_MdiFormUnpinnedTabAreaTop.TabIndex = 4
        '
        '_Child_MdiFormUnpinnedTabAreaBottom
        '
        Me._Child_MdiFormUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._Child_MdiFormUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Child_MdiFormUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 681)
        Me._Child_MdiFormUnpinnedTabAreaBottom.Name = "_Child_MdiFormUnpinnedTabAreaBottom"
        Me._Child_MdiFormUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._Child_MdiFormUnpinnedTabAreaBottom.Size = New System.Drawing.Size(884, 0)
        Me._Child_MdiFormUnpinnedTabAreaBottom.TabIndex = 5
        '
        '_Child_MdiFormAutoHideControl
        '
        Me._Child_MdiFormAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Child_MdiFormAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._Child_MdiFormAutoHideControl.Name = "_Child_MdiFormAutoHideControl"
        Me._Child_MdiFormAutoHideControl.Owner = Me.UltraDockManager1
        Me._Child_MdiFormAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._Child_MdiFormAutoHideControl.TabIndex = 6
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 24)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(165, 657)
        Me.WindowDockingArea1.TabIndex = 7
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.UltraExplorerBar1)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(160, 657)
        Me.DockableWindow1.TabIndex = 12
        '
        'UltraTabbedMdiManager1
        '
        Me.UltraTabbedMdiManager1.MdiParent = Me
        Me.UltraTabbedMdiManager1.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2003
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintScreenToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(884, 24)
        Me.mnuMain.TabIndex = 10
        Me.mnuMain.Text = "MainMenu"
        '
        'PrintScreenToolStripMenuItem
        '
        Me.PrintScreenToolStripMenuItem.Name = "PrintScreenToolStripMenuItem"
        Me.PrintScreenToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.PrintScreenToolStripMenuItem.Text = "Print Screen"
        '
        'Child_MdiForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 681)
        Me.Controls.Add(Me._Child_MdiFormAutoHideControl)
        Me.Controls.Add(Me._Child_MdiFormUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._Child_MdiFormUnpinnedTabAreaTop)
        Me.Controls.Add(Me._Child_MdiFormUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._Child_MdiFormUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.Name = "Child_MdiForm"
        Me.Text = "Child_MdiForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        CType(Me.UltraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraDockManager1 As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _Child_MdiFormAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents _Child_MdiFormUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Child_MdiFormUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Child_MdiFormUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Child_MdiFormUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents UltraTabbedMdiManager1 As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents PrintScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
