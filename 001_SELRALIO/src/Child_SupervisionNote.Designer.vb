<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Child_SupervisionNote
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ChildInfoBox = New System.Windows.Forms.GroupBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.lblAgeOut = New System.Windows.Forms.Label
        Me.tbChildID = New IxlaZo.Windows.NumericTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblDOB = New System.Windows.Forms.Label
        Me.lblEIID = New System.Windows.Forms.Label
        Me.lblNyeisID = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpInsertNote = New System.Windows.Forms.GroupBox
        Me.btnDeleteNote = New System.Windows.Forms.Button
        Me.btnEditNote = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbNote = New System.Windows.Forms.TextBox
        Me.btnInsertNote = New System.Windows.Forms.Button
        Me.grpNoteHistory = New System.Windows.Forms.GroupBox
        Me.UltraGrid4Note = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDay45th = New System.Windows.Forms.Label
        Me.lblDay30th = New System.Windows.Forms.Label
        Me.lblSvcEnd = New System.Windows.Forms.Label
        Me.lblSvcBegin = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblDateEffective = New System.Windows.Forms.Label
        Me.lblDateEnd = New System.Windows.Forms.Label
        Me.ChildInfoBox.SuspendLayout()
        Me.grpInsertNote.SuspendLayout()
        Me.grpNoteHistory.SuspendLayout()
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChildInfoBox
        '
        Me.ChildInfoBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChildInfoBox.Controls.Add(Me.lblRegion)
        Me.ChildInfoBox.Controls.Add(Me.lblAgeOut)
        Me.ChildInfoBox.Controls.Add(Me.tbChildID)
        Me.ChildInfoBox.Controls.Add(Me.Label10)
        Me.ChildInfoBox.Controls.Add(Me.lblDOB)
        Me.ChildInfoBox.Controls.Add(Me.lblEIID)
        Me.ChildInfoBox.Controls.Add(Me.lblNyeisID)
        Me.ChildInfoBox.Controls.Add(Me.lblName)
        Me.ChildInfoBox.Controls.Add(Me.Label6)
        Me.ChildInfoBox.Controls.Add(Me.Label5)
        Me.ChildInfoBox.Controls.Add(Me.Label4)
        Me.ChildInfoBox.Controls.Add(Me.Label3)
        Me.ChildInfoBox.Controls.Add(Me.Label2)
        Me.ChildInfoBox.Controls.Add(Me.Label1)
        Me.ChildInfoBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChildInfoBox.Location = New System.Drawing.Point(10, 6)
        Me.ChildInfoBox.Name = "ChildInfoBox"
        Me.ChildInfoBox.Size = New System.Drawing.Size(1000, 63)
        Me.ChildInfoBox.TabIndex = 9
        Me.ChildInfoBox.TabStop = False
        Me.ChildInfoBox.Text = "Child's Info"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(277, 39)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(47, 13)
        Me.lblRegion.TabIndex = 14
        Me.lblRegion.Text = "Region"
        '
        'lblAgeOut
        '
        Me.lblAgeOut.AutoSize = True
        Me.lblAgeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgeOut.Location = New System.Drawing.Point(515, 39)
        Me.lblAgeOut.Name = "lblAgeOut"
        Me.lblAgeOut.Size = New System.Drawing.Size(53, 13)
        Me.lblAgeOut.TabIndex = 13
        Me.lblAgeOut.Text = "Age Out"
        '
        'tbChildID
        '
        Me.tbChildID.InputMask = Nothing
        Me.tbChildID.IsDecimalAllowed = False
        Me.tbChildID.Location = New System.Drawing.Point(919, 15)
        Me.tbChildID.Name = "tbChildID"
        Me.tbChildID.ReadOnly = True
        Me.tbChildID.Size = New System.Drawing.Size(65, 20)
        Me.tbChildID.TabIndex = 5
        Me.tbChildID.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(853, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Child ID:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOB.Location = New System.Drawing.Point(515, 18)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(33, 13)
        Me.lblDOB.TabIndex = 12
        Me.lblDOB.Text = "DOB"
        '
        'lblEIID
        '
        Me.lblEIID.AutoSize = True
        Me.lblEIID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEIID.Location = New System.Drawing.Point(78, 39)
        Me.lblEIID.Name = "lblEIID"
        Me.lblEIID.Size = New System.Drawing.Size(36, 13)
        Me.lblEIID.TabIndex = 11
        Me.lblEIID.Text = "EI ID"
        '
        'lblNyeisID
        '
        Me.lblNyeisID.AutoSize = True
        Me.lblNyeisID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNyeisID.Location = New System.Drawing.Point(78, 18)
        Me.lblNyeisID.Name = "lblNyeisID"
        Me.lblNyeisID.Size = New System.Drawing.Size(61, 13)
        Me.lblNyeisID.TabIndex = 10
        Me.lblNyeisID.Text = "NYEIS ID"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(277, 18)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(39, 13)
        Me.lblName.TabIndex = 9
        Me.lblName.Text = "Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(227, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Region:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(455, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Age Out:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(471, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "DOB:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "EI ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "NYEIS ID:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(233, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(919, 742)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'grpInsertNote
        '
        Me.grpInsertNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.grpInsertNote.Controls.Add(Me.btnDeleteNote)
        Me.grpInsertNote.Controls.Add(Me.btnEditNote)
        Me.grpInsertNote.Controls.Add(Me.Label24)
        Me.grpInsertNote.Controls.Add(Me.tbNote)
        Me.grpInsertNote.Controls.Add(Me.btnInsertNote)
        Me.grpInsertNote.Location = New System.Drawing.Point(12, 581)
        Me.grpInsertNote.Name = "grpInsertNote"
        Me.grpInsertNote.Size = New System.Drawing.Size(1000, 155)
        Me.grpInsertNote.TabIndex = 96
        Me.grpInsertNote.TabStop = False
        Me.grpInsertNote.Text = "Insert or Modify a Note"
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.Location = New System.Drawing.Point(907, 120)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteNote.TabIndex = 3
        Me.btnDeleteNote.Text = "Delete Note"
        '
        'btnEditNote
        '
        Me.btnEditNote.Location = New System.Drawing.Point(829, 120)
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.Size = New System.Drawing.Size(75, 23)
        Me.btnEditNote.TabIndex = 2
        Me.btnEditNote.Text = "Edit Note"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 20)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Note:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.AcceptsReturn = True
        Me.tbNote.Location = New System.Drawing.Point(53, 19)
        Me.tbNote.MaxLength = 2147483646
        Me.tbNote.Multiline = True
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(929, 95)
        Me.tbNote.TabIndex = 0
        '
        'btnInsertNote
        '
        Me.btnInsertNote.Location = New System.Drawing.Point(726, 120)
        Me.btnInsertNote.Name = "btnInsertNote"
        Me.btnInsertNote.Size = New System.Drawing.Size(100, 23)
        Me.btnInsertNote.TabIndex = 1
        Me.btnInsertNote.Text = "Insert Note"
        Me.btnInsertNote.UseVisualStyleBackColor = True
        '
        'grpNoteHistory
        '
        Me.grpNoteHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNoteHistory.Controls.Add(Me.UltraGrid4Note)
        Me.grpNoteHistory.Location = New System.Drawing.Point(10, 144)
        Me.grpNoteHistory.Name = "grpNoteHistory"
        Me.grpNoteHistory.Size = New System.Drawing.Size(1000, 431)
        Me.grpNoteHistory.TabIndex = 95
        Me.grpNoteHistory.TabStop = False
        Me.grpNoteHistory.Text = "Supervision Note History"
        '
        'UltraGrid4Note
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4Note.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid4Note.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Appearance = Appearance8
        Appearance2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Hidden = True
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance3.BackColor2 = System.Drawing.SystemColors.Control
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.UltraGrid4Note.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4Note.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Highlight
        Appearance5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4Note.DisplayLayout.Override.CellAppearance = Appearance7
        Me.UltraGrid4Note.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4Note.DisplayLayout.Override.CellPadding = 0
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.GroupByRowAppearance = Appearance17
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4Note.DisplayLayout.Override.RowAppearance = Appearance12
        Me.UltraGrid4Note.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4Note.DisplayLayout.Override.TemplateAddRowAppearance = Appearance9
        Me.UltraGrid4Note.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid4Note.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4Note.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4Note.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid4Note.Location = New System.Drawing.Point(3, 16)
        Me.UltraGrid4Note.Name = "UltraGrid4Note"
        Me.UltraGrid4Note.Size = New System.Drawing.Size(994, 412)
        Me.UltraGrid4Note.TabIndex = 4
        Me.UltraGrid4Note.Text = "NoteHistory"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblDay45th)
        Me.GroupBox1.Controls.Add(Me.lblDay30th)
        Me.GroupBox1.Controls.Add(Me.lblSvcEnd)
        Me.GroupBox1.Controls.Add(Me.lblSvcBegin)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblDateEffective)
        Me.GroupBox1.Controls.Add(Me.lblDateEnd)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 63)
        Me.GroupBox1.TabIndex = 97
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "The First Initial Service Coordination"
        '
        'lblDay45th
        '
        Me.lblDay45th.AutoSize = True
        Me.lblDay45th.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay45th.Location = New System.Drawing.Point(515, 20)
        Me.lblDay45th.Name = "lblDay45th"
        Me.lblDay45th.Size = New System.Drawing.Size(34, 13)
        Me.lblDay45th.TabIndex = 154
        Me.lblDay45th.Text = "Date"
        '
        'lblDay30th
        '
        Me.lblDay30th.AutoSize = True
        Me.lblDay30th.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay30th.Location = New System.Drawing.Point(277, 20)
        Me.lblDay30th.Name = "lblDay30th"
        Me.lblDay30th.Size = New System.Drawing.Size(34, 13)
        Me.lblDay30th.TabIndex = 153
        Me.lblDay30th.Text = "Date"
        '
        'lblSvcEnd
        '
        Me.lblSvcEnd.AutoSize = True
        Me.lblSvcEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSvcEnd.Location = New System.Drawing.Point(108, 43)
        Me.lblSvcEnd.Name = "lblSvcEnd"
        Me.lblSvcEnd.Size = New System.Drawing.Size(34, 13)
        Me.lblSvcEnd.TabIndex = 152
        Me.lblSvcEnd.Text = "Date"
        '
        'lblSvcBegin
        '
        Me.lblSvcBegin.AutoSize = True
        Me.lblSvcBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSvcBegin.Location = New System.Drawing.Point(108, 20)
        Me.lblSvcBegin.Name = "lblSvcBegin"
        Me.lblSvcBegin.Size = New System.Drawing.Size(34, 13)
        Me.lblSvcBegin.TabIndex = 151
        Me.lblSvcBegin.Text = "Date"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(206, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 20)
        Me.Label8.TabIndex = 150
        Me.Label8.Text = "30th Day:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(437, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 20)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "45th Day:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateEffective
        '
        Me.lblDateEffective.Location = New System.Drawing.Point(18, 16)
        Me.lblDateEffective.Name = "lblDateEffective"
        Me.lblDateEffective.Size = New System.Drawing.Size(84, 20)
        Me.lblDateEffective.TabIndex = 147
        Me.lblDateEffective.Text = "Effective Date:"
        Me.lblDateEffective.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateEnd
        '
        Me.lblDateEnd.Location = New System.Drawing.Point(18, 39)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(84, 20)
        Me.lblDateEnd.TabIndex = 148
        Me.lblDateEnd.Text = "End Date:"
        Me.lblDateEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Child_SupervisionNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 773)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpNoteHistory)
        Me.Controls.Add(Me.grpInsertNote)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.Name = "Child_SupervisionNote"
        Me.Text = "Supervision Notes"
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.grpInsertNote.ResumeLayout(False)
        Me.grpInsertNote.PerformLayout()
        Me.grpNoteHistory.ResumeLayout(False)
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChildInfoBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblAgeOut As System.Windows.Forms.Label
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
    Friend WithEvents tbChildID As IxlaZo.Windows.NumericTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpInsertNote As System.Windows.Forms.GroupBox
    Friend WithEvents btnInsertNote As System.Windows.Forms.Button
    Friend WithEvents grpNoteHistory As System.Windows.Forms.GroupBox
    Friend WithEvents UltraGrid4Note As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbNote As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents btnEditNote As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDateEffective As System.Windows.Forms.Label
    Friend WithEvents lblDateEnd As System.Windows.Forms.Label
    Friend WithEvents lblDay45th As System.Windows.Forms.Label
    Friend WithEvents lblDay30th As System.Windows.Forms.Label
    Friend WithEvents lblSvcEnd As System.Windows.Forms.Label
    Friend WithEvents lblSvcBegin As System.Windows.Forms.Label
End Class
