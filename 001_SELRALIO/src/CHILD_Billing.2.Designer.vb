Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblProcID3.Size = New System.Drawing.Size(72, 23)
        Me.lblProcID3.TabIndex = 150
        Me.lblProcID3.Text = "CPT Code 3:"
        Me.lblProcID3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpSvcCoordTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grpSvcCoordTime.Controls.Add(Me.Label29)
        Me.grpSvcCoordTime.Controls.Add(Me.btnRefreshScTime)
        Me.grpSvcCoordTime.Controls.Add(Me.btnEditScTime)
        Me.grpSvcCoordTime.Controls.Add(Me.btnAddScTime)
        Me.grpSvcCoordTime.Controls.Add(Me.grdSCBillTime)
        Me.grpSvcCoordTime.Location = New System.Drawing.Point(477, 8)
        Me.grpSvcCoordTime.Name = "grpSvcCoordTime"
        Me.grpSvcCoordTime.Size = New System.Drawing.Size(460, 210)
        Me.grpSvcCoordTime.TabIndex = 160
        Me.grpSvcCoordTime.TabStop = False
        Me.grpSvcCoordTime.Text = "Service Coordination - Bill Time Composed "
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Label29.Location = New System.Drawing.Point(367, 133)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 42)
        Me.Label29.TabIndex = 141
        Me.Label29.Text = "Manually Insert Time from SC Activity Note"
        Me.btnRefreshScTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnRefreshScTime.Location = New System.Drawing.Point(366, 20)
        Me.btnRefreshScTime.Name = "btnRefreshScTime"
        Me.btnRefreshScTime.Size = New System.Drawing.Size(87, 23)
        Me.btnRefreshScTime.TabIndex = 140
        Me.btnRefreshScTime.Text = "Refresh Time"
        Me.btnEditScTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnEditScTime.Location = New System.Drawing.Point(367, 49)
        Me.btnEditScTime.Name = "btnEditScTime"
        Me.btnEditScTime.Size = New System.Drawing.Size(87, 23)
        Me.btnEditScTime.TabIndex = 139
        Me.btnEditScTime.Text = "Modify Time"
        Me.btnAddScTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAddScTime.Location = New System.Drawing.Point(366, 177)
        Me.btnAddScTime.Name = "btnAddScTime"
        Me.btnAddScTime.Size = New System.Drawing.Size(87, 23)
        Me.btnAddScTime.TabIndex = 138
        Me.btnAddScTime.Text = "Insert SC Time"
        Me.grdSCBillTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdSCBillTime.CaptionVisible = False
        Me.grdSCBillTime.DataMember = ""
        Me.grdSCBillTime.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSCBillTime.Location = New System.Drawing.Point(10, 20)
        Me.grdSCBillTime.Name = "grdSCBillTime"
        Me.grdSCBillTime.Size = New System.Drawing.Size(350, 180)
        Me.grdSCBillTime.TabIndex = 137
        Appearance1.BackColor = System.Drawing.Color.LightYellow
        Me.UltraExpandableGroupBox1.Appearance = Appearance1
        Me.UltraExpandableGroupBox1.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UltraExpandableGroupBox1.Expanded = False
        Me.UltraExpandableGroupBox1.ExpandedSize = New System.Drawing.Size(460, 242)
        Me.UltraExpandableGroupBox1.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Near
        Me.UltraExpandableGroupBox1.Location = New System.Drawing.Point(477, 214)
        Me.UltraExpandableGroupBox1.Name = "UltraExpandableGroupBox1"
        Me.UltraExpandableGroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UltraExpandableGroupBox1.ShowFocus = False
        Me.UltraExpandableGroupBox1.Size = New System.Drawing.Size(460, 18)
        Me.UltraExpandableGroupBox1.TabIndex = 161
        Me.UltraExpandableGroupBox1.Text = "Service Coordination - Activity Note Time from SC Note"
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label28)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnGetSvcCoordTime)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.grdSCNoteTime)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(454, 223)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(225, 13)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "Select SC Activity Time, then click [Insert] =>>"
        Me.btnGetSvcCoordTime.BackColor = System.Drawing.Color.Yellow
        Me.btnGetSvcCoordTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetSvcCoordTime.Location = New System.Drawing.Point(235, 2)
        Me.btnGetSvcCoordTime.Name = "btnGetSvcCoordTime"
        Me.btnGetSvcCoordTime.Size = New System.Drawing.Size(194, 23)
        Me.btnGetSvcCoordTime.TabIndex = 142
        Me.btnGetSvcCoordTime.Text = "Insert Activity Note Time to Billing"
        Me.btnGetSvcCoordTime.UseVisualStyleBackColor = False
        Me.grdSCNoteTime.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdSCNoteTime.CaptionVisible = False
        Me.grdSCNoteTime.CausesValidation = False
        Me.grdSCNoteTime.DataMember = ""
        Me.grdSCNoteTime.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSCNoteTime.Location = New System.Drawing.Point(7, 31)
        Me.grdSCNoteTime.Name = "grdSCNoteTime"
        Me.grdSCNoteTime.Size = New System.Drawing.Size(440, 180)
        Me.grdSCNoteTime.TabIndex = 20
        Me.grpInternalOffice.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grpInternalOffice.Controls.Add(Me.UltraGrid4InvoiceInfo)
        Me.grpInternalOffice.Controls.Add(Me.UltraGrid4NoteWithVoid)
        Me.grpInternalOffice.Controls.Add(Me.lblInitialInput)
        Me.grpInternalOffice.Controls.Add(Me.tbInitialInput)
        Me.grpInternalOffice.Controls.Add(Me.tbVerifiedBy)
        Me.grpInternalOffice.Controls.Add(Me.ndtpDateVoidSubmitted)
        Me.grpInternalOffice.Controls.Add(Me.lblSkipBillingValidation)
        Me.grpInternalOffice.Controls.Add(Me.lblDateVoidSubmitted)
        Me.grpInternalOffice.Controls.Add(Me.cbSkipBillingValidation)
        Me.grpInternalOffice.Controls.Add(Me.lblVoidSubmitted)
        Me.grpInternalOffice.Controls.Add(Me.cbVoid4Internal)
        Me.grpInternalOffice.Controls.Add(Me.lblVoid4Internal)
        Me.grpInternalOffice.Controls.Add(Me.lblVerified)
        Me.grpInternalOffice.Controls.Add(Me.ndtpDateVerified)
        Me.grpInternalOffice.Controls.Add(Me.cbVoidSubmitted)
        Me.grpInternalOffice.Controls.Add(Me.cbVerified)
        Me.grpInternalOffice.Controls.Add(Me.lblDateVerified)
        Me.grpInternalOffice.Controls.Add(Me.lblVerifiedBy)
        Me.grpInternalOffice.Location = New System.Drawing.Point(477, 223)
        Me.grpInternalOffice.Name = "grpInternalOffice"
        Me.grpInternalOffice.Size = New System.Drawing.Size(460, 220)
        Me.grpInternalOffice.TabIndex = 159
        Me.grpInternalOffice.TabStop = False
        Me.grpInternalOffice.Text = "Internal Office"
        Me.UltraGrid4InvoiceInfo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Appearance = Appearance2
        Me.UltraGrid4InvoiceInfo.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4InvoiceInfo.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4InvoiceInfo.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4InvoiceInfo.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.UltraGrid4InvoiceInfo.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4InvoiceInfo.DisplayLayout.GroupByBox.Hidden = True
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4InvoiceInfo.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.UltraGrid4InvoiceInfo.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4InvoiceInfo.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.CellAppearance = Appearance9
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.RowAppearance = Appearance12
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4InvoiceInfo.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.UltraGrid4InvoiceInfo.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4InvoiceInfo.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4InvoiceInfo.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4InvoiceInfo.Location = New System.Drawing.Point(236, 10)
        Me.UltraGrid4InvoiceInfo.Name = "UltraGrid4InvoiceInfo"
        Me.UltraGrid4InvoiceInfo.Size = New System.Drawing.Size(217, 100)
        Me.UltraGrid4InvoiceInfo.TabIndex = 159
        Me.UltraGrid4InvoiceInfo.Text = "InvoiceInfo"
        Me.UltraGrid4NoteWithVoid.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Appearance = Appearance14
        Me.UltraGrid4NoteWithVoid.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4NoteWithVoid.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4NoteWithVoid.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4NoteWithVoid.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.UltraGrid4NoteWithVoid.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4NoteWithVoid.DisplayLayout.GroupByBox.Hidden = True
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4NoteWithVoid.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.UltraGrid4NoteWithVoid.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4NoteWithVoid.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.CellAppearance = Appearance21
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.CellPadding = 0
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.TextHAlignAsString = "Left"
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.HeaderAppearance = Appearance23
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.RowAppearance = Appearance24
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4NoteWithVoid.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.UltraGrid4NoteWithVoid.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4NoteWithVoid.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4NoteWithVoid.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4NoteWithVoid.Location = New System.Drawing.Point(236, 114)
        Me.UltraGrid4NoteWithVoid.Name = "UltraGrid4NoteWithVoid"
        Me.UltraGrid4NoteWithVoid.Size = New System.Drawing.Size(217, 100)
        Me.UltraGrid4NoteWithVoid.TabIndex = 158
        Me.UltraGrid4NoteWithVoid.Text = "NoteWithVoid"
        Me.lblInitialInput.Location = New System.Drawing.Point(7, 187)
        Me.lblInitialInput.Name = "lblInitialInput"
        Me.lblInitialInput.Size = New System.Drawing.Size(116, 23)
        Me.lblInitialInput.TabIndex = 156
        Me.lblInitialInput.Text = "Initial Input:"
        Me.lblInitialInput.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbInitialInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbInitialInput.Location = New System.Drawing.Point(130, 188)
        Me.tbInitialInput.MaxLength = 120
        Me.tbInitialInput.Name = "tbInitialInput"
        Me.tbInitialInput.ReadOnly = True
        Me.tbInitialInput.Size = New System.Drawing.Size(100, 20)
        Me.tbInitialInput.TabIndex = 157
        Me.tbInitialInput.TabStop = False
        Me.tbVerifiedBy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbVerifiedBy.Location = New System.Drawing.Point(130, 44)
        Me.tbVerifiedBy.MaxLength = 50
        Me.tbVerifiedBy.Name = "tbVerifiedBy"
        Me.tbVerifiedBy.ReadOnly = True
        Me.tbVerifiedBy.Size = New System.Drawing.Size(100, 20)
        Me.tbVerifiedBy.TabIndex = 143
        Me.tbVerifiedBy.TabStop = False
        Me.ndtpDateVoidSubmitted.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateVoidSubmitted.Location = New System.Drawing.Point(130, 140)
        Me.ndtpDateVoidSubmitted.Name = "ndtpDateVoidSubmitted"
        Me.ndtpDateVoidSubmitted.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateVoidSubmitted.TabIndex = 29
        Me.lblSkipBillingValidation.Location = New System.Drawing.Point(7, 163)
        Me.lblSkipBillingValidation.Name = "lblSkipBillingValidation"
        Me.lblSkipBillingValidation.Size = New System.Drawing.Size(116, 23)
        Me.lblSkipBillingValidation.TabIndex = 154
        Me.lblSkipBillingValidation.Text = "Skip Billing Validation:"
        Me.lblSkipBillingValidation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDateVoidSubmitted.Location = New System.Drawing.Point(7, 139)
        Me.lblDateVoidSubmitted.Name = "lblDateVoidSubmitted"
        Me.lblDateVoidSubmitted.Size = New System.Drawing.Size(116, 23)
        Me.lblDateVoidSubmitted.TabIndex = 153
        Me.lblDateVoidSubmitted.Text = "Date Void Submitted:"
        Me.lblDateVoidSubmitted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbSkipBillingValidation.Location = New System.Drawing.Point(130, 162)
        Me.cbSkipBillingValidation.Name = "cbSkipBillingValidation"
        Me.cbSkipBillingValidation.Size = New System.Drawing.Size(100, 24)
        Me.cbSkipBillingValidation.TabIndex = 30
        Me.cbSkipBillingValidation.Text = "Skip Validation"
        Me.lblVoidSubmitted.Location = New System.Drawing.Point(7, 115)
        Me.lblVoidSubmitted.Name = "lblVoidSubmitted"
        Me.lblVoidSubmitted.Size = New System.Drawing.Size(116, 23)
        Me.lblVoidSubmitted.TabIndex = 152
        Me.lblVoidSubmitted.Text = "Void Submitted:"
        Me.lblVoidSubmitted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbVoid4Internal.Location = New System.Drawing.Point(130, 88)
        Me.cbVoid4Internal.Name = "cbVoid4Internal"
        Me.cbVoid4Internal.Size = New System.Drawing.Size(100, 24)
        Me.cbVoid4Internal.TabIndex = 27
        Me.cbVoid4Internal.Text = "Voided"
        Me.lblVoid4Internal.Location = New System.Drawing.Point(7, 89)
        Me.lblVoid4Internal.Name = "lblVoid4Internal"
        Me.lblVoid4Internal.Size = New System.Drawing.Size(116, 23)
        Me.lblVoid4Internal.TabIndex = 151
        Me.lblVoid4Internal.Text = "Internal Void:"
        Me.lblVoid4Internal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVerified.Location = New System.Drawing.Point(7, 19)
        Me.lblVerified.Name = "lblVerified"
        Me.lblVerified.Size = New System.Drawing.Size(116, 23)
        Me.lblVerified.TabIndex = 148
        Me.lblVerified.Text = "Verified:"
        Me.lblVerified.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ndtpDateVerified.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateVerified.Location = New System.Drawing.Point(130, 66)
        Me.ndtpDateVerified.Name = "ndtpDateVerified"
        Me.ndtpDateVerified.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateVerified.TabIndex = 26
        Me.cbVoidSubmitted.Location = New System.Drawing.Point(130, 114)
        Me.cbVoidSubmitted.Name = "cbVoidSubmitted"
        Me.cbVoidSubmitted.Size = New System.Drawing.Size(100, 24)
        Me.cbVoidSubmitted.TabIndex = 28
        Me.cbVoidSubmitted.Text = "Void Submitted"
        Me.cbVerified.Location = New System.Drawing.Point(130, 18)
        Me.cbVerified.Name = "cbVerified"
        Me.cbVerified.Size = New System.Drawing.Size(100, 24)
        Me.cbVerified.TabIndex = 25
        Me.cbVerified.Text = "Verified"
        Me.lblDateVerified.Location = New System.Drawing.Point(7, 65)
        Me.lblDateVerified.Name = "lblDateVerified"
        Me.lblDateVerified.Size = New System.Drawing.Size(116, 23)
        Me.lblDateVerified.TabIndex = 150
        Me.lblDateVerified.Text = "Date Verified:"
        Me.lblDateVerified.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVerifiedBy.Location = New System.Drawing.Point(7, 43)
        Me.lblVerifiedBy.Name = "lblVerifiedBy"
        Me.lblVerifiedBy.Size = New System.Drawing.Size(116, 23)
        Me.lblVerifiedBy.TabIndex = 149
        Me.lblVerifiedBy.Text = "Verified By:"
        Me.lblVerifiedBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPayableStatus.Controls.Add(Me.lblPmtIssueReasonID)
        Me.grpPayableStatus.Controls.Add(Me.cbPmtIssueReasonID)
        Me.grpPayableStatus.Controls.Add(Me.lblLateFeeWaiver)
        Me.grpPayableStatus.Controls.Add(Me.cbLateFeeWaiver)
        Me.grpPayableStatus.Controls.Add(Me.lblDateLateFeeApplied)
        Me.grpPayableStatus.Controls.Add(Me.ndtpDateLateFeeApplied)
        Me.grpPayableStatus.Controls.Add(Me.lblLateFee)
        Me.grpPayableStatus.Controls.Add(Me.tbLateFee)
        Me.grpPayableStatus.Controls.Add(Me.lblDaysLate)
        Me.grpPayableStatus.Controls.Add(Me.tbDaysLate)
        Me.grpPayableStatus.Controls.Add(Me.lblPenaltyFeeWaiver)
        Me.grpPayableStatus.Controls.Add(Me.cbPenaltyFeeWaiver)
        Me.grpPayableStatus.Controls.Add(Me.lblDatePenaltyFeeApplied)
        Me.grpPayableStatus.Controls.Add(Me.ndtpDatePenaltyFeeApplied)
        Me.grpPayableStatus.Controls.Add(Me.lblPenaltyFee)
        Me.grpPayableStatus.Controls.Add(Me.tbPenaltyFee)
        Me.grpPayableStatus.Controls.Add(Me.ndtpDateIn)
        Me.grpPayableStatus.Controls.Add(Me.lblPmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.cbPmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.lblAmtPmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.tbAmtPmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.lblDatePmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.ndtpDatePmtIssue)
        Me.grpPayableStatus.Controls.Add(Me.lblPaymentID)
        Me.grpPayableStatus.Controls.Add(Me.tbPaymentID)
        Me.grpPayableStatus.Controls.Add(Me.cbVisitTypeID)
        Me.grpPayableStatus.Controls.Add(Me.ndtpDateMakeupFor)
        Me.grpPayableStatus.Controls.Add(Me.lblDateIn)
        Me.grpPayableStatus.Controls.Add(Me.lblDateMakeupFor)
        Me.grpPayableStatus.Controls.Add(Me.lblInputMethodCode)
        Me.grpPayableStatus.Controls.Add(Me.cbInputMethodCode)
        Me.grpPayableStatus.Controls.Add(Me.lblVisitTypeID)
        Me.grpPayableStatus.Location = New System.Drawing.Point(10, 203)
        Me.grpPayableStatus.Name = "grpPayableStatus"
        Me.grpPayableStatus.Size = New System.Drawing.Size(460, 240)
        Me.grpPayableStatus.TabIndex = 1
        Me.grpPayableStatus.TabStop = False
        Me.grpPayableStatus.Text = "Payable Status"
        Me.lblPmtIssueReasonID.Location = New System.Drawing.Point(2, 42)
        Me.lblPmtIssueReasonID.Name = "lblPmtIssueReasonID"
        Me.lblPmtIssueReasonID.Size = New System.Drawing.Size(95, 23)
        Me.lblPmtIssueReasonID.TabIndex = 173
        Me.lblPmtIssueReasonID.Text = "Reason Not-Pay:"
        Me.lblPmtIssueReasonID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPmtIssueReasonID.AddBlank = True
        Me.cbPmtIssueReasonID.BlankItemText = ""
        Me.cbPmtIssueReasonID.BlankValue = Nothing
        Me.cbPmtIssueReasonID.Data = Nothing
        Me.cbPmtIssueReasonID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPmtIssueReasonID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", ""})
        Me.cbPmtIssueReasonID.Location = New System.Drawing.Point(100, 42)
        Me.cbPmtIssueReasonID.Name = "cbPmtIssueReasonID"
        Me.cbPmtIssueReasonID.Size = New System.Drawing.Size(240, 21)
        Me.cbPmtIssueReasonID.TabIndex = 174
        Me.lblLateFeeWaiver.Location = New System.Drawing.Point(269, 65)
        Me.lblLateFeeWaiver.Name = "lblLateFeeWaiver"
        Me.lblLateFeeWaiver.Size = New System.Drawing.Size(81, 23)
        Me.lblLateFeeWaiver.TabIndex = 159
        Me.lblLateFeeWaiver.Text = "Late Fee:"
        Me.lblLateFeeWaiver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbLateFeeWaiver.Location = New System.Drawing.Point(354, 64)
        Me.cbLateFeeWaiver.Name = "cbLateFeeWaiver"
        Me.cbLateFeeWaiver.Size = New System.Drawing.Size(88, 24)
        Me.cbLateFeeWaiver.TabIndex = 160
        Me.cbLateFeeWaiver.Text = "Waiver"
        Me.lblDateLateFeeApplied.Location = New System.Drawing.Point(269, 88)
        Me.lblDateLateFeeApplied.Name = "lblDateLateFeeApplied"
        Me.lblDateLateFeeApplied.Size = New System.Drawing.Size(81, 23)
        Me.lblDateLateFeeApplied.TabIndex = 161
        Me.lblDateLateFeeApplied.Text = "Date Applied:"
        Me.lblDateLateFeeApplied.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ndtpDateLateFeeApplied.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateLateFeeApplied.Location = New System.Drawing.Point(354, 89)
        Me.ndtpDateLateFeeApplied.Name = "ndtpDateLateFeeApplied"
        Me.ndtpDateLateFeeApplied.Size = New System.Drawing.Size(96, 20)
        Me.ndtpDateLateFeeApplied.TabIndex = 162
        Me.lblLateFee.Location = New System.Drawing.Point(269, 111)
        Me.lblLateFee.Name = "lblLateFee"
        Me.lblLateFee.Size = New System.Drawing.Size(81, 23)
        Me.lblLateFee.TabIndex = 163
        Me.lblLateFee.Text = "Late Fee:"
        Me.lblLateFee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbLateFee.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbLateFee.InputMask = Nothing
        Me.tbLateFee.IsDecimalAllowed = True
        Me.tbLateFee.Location = New System.Drawing.Point(354, 112)
        Me.tbLateFee.Name = "tbLateFee"
        Me.tbLateFee.ReadOnly = True
        Me.tbLateFee.Size = New System.Drawing.Size(74, 20)
        Me.tbLateFee.TabIndex = 164
        Me.tbLateFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblDaysLate.Location = New System.Drawing.Point(269, 134)
        Me.lblDaysLate.Name = "lblDaysLate"
        Me.lblDaysLate.Size = New System.Drawing.Size(81, 23)
        Me.lblDaysLate.TabIndex = 165
        Me.lblDaysLate.Text = "Days Late:"
        Me.lblDaysLate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbDaysLate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbDaysLate.InputMask = Nothing
        Me.tbDaysLate.IsDecimalAllowed = False
        Me.tbDaysLate.Location = New System.Drawing.Point(354, 135)
        Me.tbDaysLate.Name = "tbDaysLate"
        Me.tbDaysLate.ReadOnly = True
        Me.tbDaysLate.Size = New System.Drawing.Size(74, 20)
        Me.tbDaysLate.TabIndex = 166
        Me.tbDaysLate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblPenaltyFeeWaiver.Location = New System.Drawing.Point(269, 158)
        Me.lblPenaltyFeeWaiver.Name = "lblPenaltyFeeWaiver"
        Me.lblPenaltyFeeWaiver.Size = New System.Drawing.Size(81, 23)
        Me.lblPenaltyFeeWaiver.TabIndex = 167
        Me.lblPenaltyFeeWaiver.Text = "Penalty Fee:"
        Me.lblPenaltyFeeWaiver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPenaltyFeeWaiver.Location = New System.Drawing.Point(354, 157)
        Me.cbPenaltyFeeWaiver.Name = "cbPenaltyFeeWaiver"
        Me.cbPenaltyFeeWaiver.Size = New System.Drawing.Size(74, 24)
        Me.cbPenaltyFeeWaiver.TabIndex = 168
        Me.cbPenaltyFeeWaiver.Text = "Waiver"
        Me.lblDatePenaltyFeeApplied.Location = New System.Drawing.Point(269, 181)
        Me.lblDatePenaltyFeeApplied.Name = "lblDatePenaltyFeeApplied"
        Me.lblDatePenaltyFeeApplied.Size = New System.Drawing.Size(81, 23)
        Me.lblDatePenaltyFeeApplied.TabIndex = 169
        Me.lblDatePenaltyFeeApplied.Text = "Date Applied:"
        Me.lblDatePenaltyFeeApplied.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ndtpDatePenaltyFeeApplied.DateFormat = "MM/dd/yyyy"
        Me.ndtpDatePenaltyFeeApplied.Location = New System.Drawing.Point(354, 182)
        Me.ndtpDatePenaltyFeeApplied.Name = "ndtpDatePenaltyFeeApplied"
        Me.ndtpDatePenaltyFeeApplied.Size = New System.Drawing.Size(96, 20)
        Me.ndtpDatePenaltyFeeApplied.TabIndex = 170
        Me.lblPenaltyFee.Location = New System.Drawing.Point(269, 205)
        Me.lblPenaltyFee.Name = "lblPenaltyFee"
        Me.lblPenaltyFee.Size = New System.Drawing.Size(81, 23)
        Me.lblPenaltyFee.TabIndex = 171
        Me.lblPenaltyFee.Text = "Penalty Fee:"
        Me.lblPenaltyFee.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbPenaltyFee.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbPenaltyFee.InputMask = Nothing
        Me.tbPenaltyFee.IsDecimalAllowed = True
        Me.tbPenaltyFee.Location = New System.Drawing.Point(354, 206)
        Me.tbPenaltyFee.Name = "tbPenaltyFee"
        Me.tbPenaltyFee.ReadOnly = True
        Me.tbPenaltyFee.Size = New System.Drawing.Size(74, 20)
        Me.tbPenaltyFee.TabIndex = 172
        Me.tbPenaltyFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ndtpDateIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ndtpDateIn.Location = New System.Drawing.Point(100, 208)
        Me.ndtpDateIn.MaxLength = 50
        Me.ndtpDateIn.Name = "ndtpDateIn"
        Me.ndtpDateIn.ReadOnly = True
        Me.ndtpDateIn.Size = New System.Drawing.Size(160, 20)
        Me.ndtpDateIn.TabIndex = 158
        Me.ndtpDateIn.TabStop = False
        Me.lblPmtIssue.Location = New System.Drawing.Point(2, 17)
        Me.lblPmtIssue.Name = "lblPmtIssue"
        Me.lblPmtIssue.Size = New System.Drawing.Size(95, 23)
        Me.lblPmtIssue.TabIndex = 117
        Me.lblPmtIssue.Text = "Pmt Issue Status:"
        Me.lblPmtIssue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPmtIssue.AddBlank = True
        Me.cbPmtIssue.BlankItemText = ""
        Me.cbPmtIssue.BlankValue = Nothing
        Me.cbPmtIssue.Data = Nothing
        Me.cbPmtIssue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPmtIssue.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            ""})
        Me.cbPmtIssue.Location = New System.Drawing.Point(100, 18)
        Me.cbPmtIssue.Name = "cbPmtIssue"
        Me.cbPmtIssue.Size = New System.Drawing.Size(160, 21)
        Me.cbPmtIssue.TabIndex = 19
        Me.lblAmtPmtIssue.Location = New System.Drawing.Point(2, 65)
        Me.lblAmtPmtIssue.Name = "lblAmtPmtIssue"
        Me.lblAmtPmtIssue.Size = New System.Drawing.Size(95, 23)
        Me.lblAmtPmtIssue.TabIndex = 118
        Me.lblAmtPmtIssue.Text = "Amt Pmt Issued:"
        Me.lblAmtPmtIssue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbAmtPmtIssue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtPmtIssue.InputMask = Nothing
        Me.tbAmtPmtIssue.IsDecimalAllowed = True
        Me.tbAmtPmtIssue.Location = New System.Drawing.Point(100, 66)
        Me.tbAmtPmtIssue.Name = "tbAmtPmtIssue"
        Me.tbAmtPmtIssue.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtPmtIssue.TabIndex = 20
        Me.tbAmtPmtIssue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblDatePmtIssue.Location = New System.Drawing.Point(2, 88)
        Me.lblDatePmtIssue.Name = "lblDatePmtIssue"
        Me.lblDatePmtIssue.Size = New System.Drawing.Size(95, 23)
        Me.lblDatePmtIssue.TabIndex = 119
        Me.lblDatePmtIssue.Text = "Date Pmt Issued:"
        Me.lblDatePmtIssue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ndtpDatePmtIssue.DateFormat = "MM/dd/yyyy"
        Me.ndtpDatePmtIssue.Location = New System.Drawing.Point(100, 89)
        Me.ndtpDatePmtIssue.Name = "ndtpDatePmtIssue"
        Me.ndtpDatePmtIssue.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDatePmtIssue.TabIndex = 21
        Me.lblPaymentID.Location = New System.Drawing.Point(2, 111)
        Me.lblPaymentID.Name = "lblPaymentID"
        Me.lblPaymentID.Size = New System.Drawing.Size(95, 23)
        Me.lblPaymentID.TabIndex = 120
        Me.lblPaymentID.Text = "Payment ID:"
        Me.lblPaymentID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbPaymentID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbPaymentID.InputMask = Nothing
        Me.tbPaymentID.IsDecimalAllowed = False
        Me.tbPaymentID.Location = New System.Drawing.Point(100, 112)
        Me.tbPaymentID.Name = "tbPaymentID"
        Me.tbPaymentID.ReadOnly = True
        Me.tbPaymentID.Size = New System.Drawing.Size(80, 20)
        Me.tbPaymentID.TabIndex = 121
        Me.cbVisitTypeID.AddBlank = True
        Me.cbVisitTypeID.BlankItemText = ""
        Me.cbVisitTypeID.BlankValue = Nothing
        Me.cbVisitTypeID.Data = Nothing
        Me.cbVisitTypeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVisitTypeID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            ""})
        Me.cbVisitTypeID.Location = New System.Drawing.Point(100, 135)
        Me.cbVisitTypeID.Name = "cbVisitTypeID"
        Me.cbVisitTypeID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbVisitTypeID.Size = New System.Drawing.Size(160, 21)
        Me.cbVisitTypeID.TabIndex = 22
        Me.ndtpDateMakeupFor.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateMakeupFor.Location = New System.Drawing.Point(100, 159)
        Me.ndtpDateMakeupFor.Name = "ndtpDateMakeupFor"
        Me.ndtpDateMakeupFor.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateMakeupFor.TabIndex = 23
        Me.lblDateIn.Location = New System.Drawing.Point(2, 207)
        Me.lblDateIn.Name = "lblDateIn"
        Me.lblDateIn.Size = New System.Drawing.Size(95, 23)
        Me.lblDateIn.TabIndex = 156
    End Sub

#End Region

End Class
