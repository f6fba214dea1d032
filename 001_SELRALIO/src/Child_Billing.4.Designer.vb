Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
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
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance226 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance227 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance228 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance229 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance230 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance231 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance232 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance233 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance234 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        'UltraWinGrid.UltraGrid3
        '
        Me.UltraGrid3.Location = New System.Drawing.Point(72, 196)
        Me.UltraGrid3.Name = "UltraGrid3"
        Me.UltraGrid3.Size = New System.Drawing.Size(848, 77)
        Me.UltraGrid3.TabIndex = 5
        Me.UltraGrid3.Text = "UltraGrid3"
        '
        'lblMedicaid
        '
        Me.lblMedicaid.Location = New System.Drawing.Point(12, 124)
        Me.lblMedicaid.Name = "lblMedicaid"
        Me.lblMedicaid.Size = New System.Drawing.Size(54, 70)
        Me.lblMedicaid.TabIndex = 66
        Me.lblMedicaid.Text = "2. Medicaid"
        '
        'UltraWinGrid.UltraGrid4
        '
        Me.UltraGrid4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid4.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.UltraGrid4.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4.DisplayLayout.GroupByBox.Hidden = True
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.UltraGrid4.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.UltraGrid4.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.UltraGrid4.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4.DisplayLayout.Override.CellAppearance = Appearance8
        Me.UltraGrid4.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraGrid4.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.UltraGrid4.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4.DisplayLayout.Override.RowAppearance = Appearance11
        Me.UltraGrid4.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid4.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.TopFixed
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.UltraGrid4.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4.Location = New System.Drawing.Point(72, 273)
        Me.UltraGrid4.Name = "UltraGrid4"
        Me.UltraGrid4.Size = New System.Drawing.Size(848, 77)
        Me.UltraGrid4.TabIndex = 6
        Me.UltraGrid4.Text = "UltraGrid4"
        '
        'lblEscrow
        '
        Me.lblEscrow.Location = New System.Drawing.Point(12, 47)
        Me.lblEscrow.Name = "lblEscrow"
        Me.lblEscrow.Size = New System.Drawing.Size(54, 70)
        Me.lblEscrow.TabIndex = 65
        Me.lblEscrow.Text = "1. McGuinness Escrow"
        '
        'UltraWinGrid.UltraGrid5
        '
        Me.UltraGrid5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid5.DisplayLayout.Appearance = Appearance13
        Me.UltraGrid5.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid5.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid5.DisplayLayout.GroupByBox.Appearance = Appearance14
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid5.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance15
        Me.UltraGrid5.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid5.DisplayLayout.GroupByBox.Hidden = True
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid5.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.UltraGrid5.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid5.DisplayLayout.MaxRowScrollRegions = 1
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid5.DisplayLayout.Override.ActiveCellAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.SystemColors.Highlight
        Appearance18.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid5.DisplayLayout.Override.ActiveRowAppearance = Appearance18
        Me.UltraGrid5.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.UltraGrid5.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid5.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid5.DisplayLayout.Override.CardAreaAppearance = Appearance19
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Appearance20.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid5.DisplayLayout.Override.CellAppearance = Appearance20
        Me.UltraGrid5.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid5.DisplayLayout.Override.CellPadding = 0
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid5.DisplayLayout.Override.GroupByRowAppearance = Appearance21
        Appearance22.TextHAlignAsString = "Left"
        Me.UltraGrid5.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.UltraGrid5.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid5.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid5.DisplayLayout.Override.RowAppearance = Appearance23
        Me.UltraGrid5.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid5.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.TopFixed
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid5.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.UltraGrid5.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid5.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid5.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid5.Location = New System.Drawing.Point(72, 350)
        Me.UltraGrid5.Name = "UltraGrid5"
        Me.UltraGrid5.Size = New System.Drawing.Size(848, 77)
        Me.UltraGrid5.TabIndex = 7
        Me.UltraGrid5.Text = "UltraGrid5"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpRemittance)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(947, 452)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Remittance Info"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grpRemittance
        '
        Me.grpRemittance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRemittance.Controls.Add(Me.Label30)
        Me.grpRemittance.Controls.Add(Me.btnRebill)
        Me.grpRemittance.Controls.Add(Me.lblBalance3)
        Me.grpRemittance.Controls.Add(Me.Label19)
        Me.grpRemittance.Controls.Add(Me.Label17)
        Me.grpRemittance.Controls.Add(Me.tbAmtBilled3)
        Me.grpRemittance.Controls.Add(Me.Label16)
        Me.grpRemittance.Controls.Add(Me.lblInitialTransmit)
        Me.grpRemittance.Controls.Add(Me.ndtpInitialTransmit)
        Me.grpRemittance.Controls.Add(Me.lblDateTransmit)
        Me.grpRemittance.Controls.Add(Me.ndtpNyeisLastRebillDate)
        Me.grpRemittance.Controls.Add(Me.ndtpDateTransmit)
        Me.grpRemittance.Controls.Add(Me.lblNyeisInitialBillDate)
        Me.grpRemittance.Controls.Add(Me.ndtpNyeisInitialBillDate)
        Me.grpRemittance.Controls.Add(Me.lblNyeisInitialBillClaimNum)
        Me.grpRemittance.Controls.Add(Me.tbNyeisInitialBillClaimNum)
        Me.grpRemittance.Controls.Add(Me.lblNyeisLastRebillClaimNum)
        Me.grpRemittance.Controls.Add(Me.tbNyeisLastRebillClaimNum)
        Me.grpRemittance.Controls.Add(Me.lblOriginalPaidICN)
        Me.grpRemittance.Controls.Add(Me.tbOriginalPaidICN)
        Me.grpRemittance.Controls.Add(Me.Label13)
        Me.grpRemittance.Controls.Add(Me.tbAmtPmtReceive3)
        Me.grpRemittance.Controls.Add(Me.Label14)
        Me.grpRemittance.Controls.Add(Me.ndtpDatePmtReceive2)
        Me.grpRemittance.Controls.Add(Me.lblPaidByAuthNum)
        Me.grpRemittance.Controls.Add(Me.tbPaidByAuthNum)
        Me.grpRemittance.Controls.Add(Me.lblPayerClaimControlNum)
        Me.grpRemittance.Controls.Add(Me.tbPayerClaimControlNum)
        Me.grpRemittance.Controls.Add(Me.lblDebitAmt)
        Me.grpRemittance.Controls.Add(Me.tbDebitAmt)
        Me.grpRemittance.Controls.Add(Me.lblDebitDate)
        Me.grpRemittance.Controls.Add(Me.ndtpDebitDate)
        Me.grpRemittance.Controls.Add(Me.lblDebitByAuthNum)
        Me.grpRemittance.Controls.Add(Me.tbDebitByAuthNum)
        Me.grpRemittance.Controls.Add(Me.lblDebitPayerClaimControlNum)
        Me.grpRemittance.Controls.Add(Me.tbDebitPayerClaimControlNum)
        Me.grpRemittance.Controls.Add(Me.lblAdjGroupCode)
        Me.grpRemittance.Controls.Add(Me.tbAdjGroupCode)
        Me.grpRemittance.Controls.Add(Me.lblAdjReasonCode)
        Me.grpRemittance.Controls.Add(Me.tbAdjReasonCode)
        Me.grpRemittance.Controls.Add(Me.lblAdjProductionDate)
        Me.grpRemittance.Controls.Add(Me.ndtpAdjProductionDate)
        Me.grpRemittance.Controls.Add(Me.lblAdjPayerClaimControlNum)
        Me.grpRemittance.Controls.Add(Me.tbAdjPayerClaimControlNum)
        Me.grpRemittance.Location = New System.Drawing.Point(8, 8)
        Me.grpRemittance.Name = "grpRemittance"
        Me.grpRemittance.Size = New System.Drawing.Size(930, 433)
        Me.grpRemittance.TabIndex = 0
        Me.grpRemittance.TabStop = False
        Me.grpRemittance.Text = "Remittance Info (Read only)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(161, 368)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(255, 13)
        Me.Label30.TabIndex = 165
        Me.Label30.Text = "Send to Rebill Queue and Re-submit this Billing Entry"
        '
        'btnRebill
        '
        Me.btnRebill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRebill.Location = New System.Drawing.Point(159, 394)
        Me.btnRebill.Name = "btnRebill"
        Me.btnRebill.Size = New System.Drawing.Size(150, 23)
        Me.btnRebill.TabIndex = 164
        Me.btnRebill.Text = "Send To Rebill Queue"
        Me.btnRebill.Visible = False
        '
        'lblBalance3
        '
        Me.lblBalance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance3.Location = New System.Drawing.Point(374, 44)
        Me.lblBalance3.Name = "lblBalance3"
        Me.lblBalance3.Size = New System.Drawing.Size(99, 23)
        Me.lblBalance3.TabIndex = 163
        Me.lblBalance3.Text = "Balance:"
        Me.lblBalance3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(303, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 23)
        Me.Label19.TabIndex = 162
        Me.Label19.Text = "Balance:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(61, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 23)
        Me.Label17.TabIndex = 152
        Me.Label17.Text = "Amt Billed:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtBilled3
        '
        Me.tbAmtBilled3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbAmtBilled3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtBilled3.InputMask = Nothing
        Me.tbAmtBilled3.IsDecimalAllowed = True
        Me.tbAmtBilled3.Location = New System.Drawing.Point(159, 19)
        Me.tbAmtBilled3.Name = "tbAmtBilled3"
        Me.tbAmtBilled3.ReadOnly = True
        Me.tbAmtBilled3.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtBilled3.TabIndex = 151
        Me.tbAmtBilled3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(513, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 23)
        Me.Label16.TabIndex = 134
        Me.Label16.Text = "Nyeis Last Transmit:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInitialTransmit
        '
        Me.lblInitialTransmit.Location = New System.Drawing.Point(513, 20)
        Me.lblInitialTransmit.Name = "lblInitialTransmit"
        Me.lblInitialTransmit.Size = New System.Drawing.Size(130, 23)
        Me.lblInitialTransmit.TabIndex = 114
        Me.lblInitialTransmit.Text = "Covansys Initial Transmit:"
        Me.lblInitialTransmit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpInitialTransmit
        '
        Me.ndtpInitialTransmit.DateFormat = "MM/dd/yyyy"
        Me.ndtpInitialTransmit.Location = New System.Drawing.Point(647, 21)
        Me.ndtpInitialTransmit.Name = "ndtpInitialTransmit"
        Me.ndtpInitialTransmit.Size = New System.Drawing.Size(100, 20)
        Me.ndtpInitialTransmit.TabIndex = 95
        '
        'lblDateTransmit
        '
        Me.lblDateTransmit.Location = New System.Drawing.Point(513, 44)
        Me.lblDateTransmit.Name = "lblDateTransmit"
        Me.lblDateTransmit.Size = New System.Drawing.Size(130, 23)
        Me.lblDateTransmit.TabIndex = 115
        Me.lblDateTransmit.Text = "Covansys Last Transmit:"
        Me.lblDateTransmit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpNyeisLastRebillDate
        '
        Me.ndtpNyeisLastRebillDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpNyeisLastRebillDate.Location = New System.Drawing.Point(647, 117)
        Me.ndtpNyeisLastRebillDate.Name = "ndtpNyeisLastRebillDate"
        Me.ndtpNyeisLastRebillDate.Size = New System.Drawing.Size(100, 20)
        Me.ndtpNyeisLastRebillDate.TabIndex = 99
        '
        'ndtpDateTransmit
        '
        Me.ndtpDateTransmit.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateTransmit.Location = New System.Drawing.Point(647, 45)
        Me.ndtpDateTransmit.Name = "ndtpDateTransmit"
        Me.ndtpDateTransmit.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateTransmit.TabIndex = 96
        '
        'lblNyeisInitialBillDate
        '
        Me.lblNyeisInitialBillDate.Location = New System.Drawing.Point(513, 68)
        Me.lblNyeisInitialBillDate.Name = "lblNyeisInitialBillDate"
        Me.lblNyeisInitialBillDate.Size = New System.Drawing.Size(130, 23)
        Me.lblNyeisInitialBillDate.TabIndex = 116
        Me.lblNyeisInitialBillDate.Text = "Nyeis Initial Transmit:"
        Me.lblNyeisInitialBillDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpNyeisInitialBillDate
        '
        Me.ndtpNyeisInitialBillDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpNyeisInitialBillDate.Location = New System.Drawing.Point(647, 69)
        Me.ndtpNyeisInitialBillDate.Name = "ndtpNyeisInitialBillDate"
        Me.ndtpNyeisInitialBillDate.Size = New System.Drawing.Size(100, 20)
        Me.ndtpNyeisInitialBillDate.TabIndex = 97
        '
        'lblNyeisInitialBillClaimNum
        '
        Me.lblNyeisInitialBillClaimNum.Location = New System.Drawing.Point(513, 92)
        Me.lblNyeisInitialBillClaimNum.Name = "lblNyeisInitialBillClaimNum"
        Me.lblNyeisInitialBillClaimNum.Size = New System.Drawing.Size(130, 23)
        Me.lblNyeisInitialBillClaimNum.TabIndex = 117
        Me.lblNyeisInitialBillClaimNum.Text = "Nyeis Initial Claim Num:"
        Me.lblNyeisInitialBillClaimNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNyeisInitialBillClaimNum
        '
        Me.tbNyeisInitialBillClaimNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNyeisInitialBillClaimNum.Location = New System.Drawing.Point(647, 93)
        Me.tbNyeisInitialBillClaimNum.MaxLength = 50
        Me.tbNyeisInitialBillClaimNum.Name = "tbNyeisInitialBillClaimNum"
        Me.tbNyeisInitialBillClaimNum.Size = New System.Drawing.Size(260, 20)
        Me.tbNyeisInitialBillClaimNum.TabIndex = 98
        '
        'lblNyeisLastRebillClaimNum
        '
        Me.lblNyeisLastRebillClaimNum.Location = New System.Drawing.Point(513, 140)
        Me.lblNyeisLastRebillClaimNum.Name = "lblNyeisLastRebillClaimNum"
        Me.lblNyeisLastRebillClaimNum.Size = New System.Drawing.Size(130, 23)
        Me.lblNyeisLastRebillClaimNum.TabIndex = 119
        Me.lblNyeisLastRebillClaimNum.Text = "Nyeis Last Claim Num:"
        Me.lblNyeisLastRebillClaimNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNyeisLastRebillClaimNum
        '
        Me.tbNyeisLastRebillClaimNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNyeisLastRebillClaimNum.Location = New System.Drawing.Point(647, 141)
        Me.tbNyeisLastRebillClaimNum.MaxLength = 50
        Me.tbNyeisLastRebillClaimNum.Name = "tbNyeisLastRebillClaimNum"
        Me.tbNyeisLastRebillClaimNum.Size = New System.Drawing.Size(260, 20)
        Me.tbNyeisLastRebillClaimNum.TabIndex = 100
        '
        'lblOriginalPaidICN
        '
        Me.lblOriginalPaidICN.Location = New System.Drawing.Point(25, 140)
        Me.lblOriginalPaidICN.Name = "lblOriginalPaidICN"
        Me.lblOriginalPaidICN.Size = New System.Drawing.Size(130, 23)
        Me.lblOriginalPaidICN.TabIndex = 120
        Me.lblOriginalPaidICN.Text = "FH Original Paid ICN:"
        Me.lblOriginalPaidICN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbOriginalPaidICN
        '
        Me.tbOriginalPaidICN.Location = New System.Drawing.Point(159, 141)
        Me.tbOriginalPaidICN.MaxLength = 20
        Me.tbOriginalPaidICN.Name = "tbOriginalPaidICN"
        Me.tbOriginalPaidICN.Size = New System.Drawing.Size(320, 20)
        Me.tbOriginalPaidICN.TabIndex = 101
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(25, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 23)
        Me.Label13.TabIndex = 121
        Me.Label13.Text = "Amt Pmt Received:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtPmtReceive3
        '
        Me.tbAmtPmtReceive3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbAmtPmtReceive3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtPmtReceive3.InputMask = Nothing
        Me.tbAmtPmtReceive3.IsDecimalAllowed = True
        Me.tbAmtPmtReceive3.Location = New System.Drawing.Point(159, 45)
        Me.tbAmtPmtReceive3.Name = "tbAmtPmtReceive3"
        Me.tbAmtPmtReceive3.ReadOnly = True
        Me.tbAmtPmtReceive3.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtPmtReceive3.TabIndex = 102
        Me.tbAmtPmtReceive3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(25, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 23)
        Me.Label14.TabIndex = 122
        Me.Label14.Text = "Date Pmt Received:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDatePmtReceive2
        '
        Me.ndtpDatePmtReceive2.DateFormat = "MM/dd/yyyy"
        Me.ndtpDatePmtReceive2.Location = New System.Drawing.Point(159, 69)
        Me.ndtpDatePmtReceive2.Name = "ndtpDatePmtReceive2"
        Me.ndtpDatePmtReceive2.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDatePmtReceive2.TabIndex = 103
        '
        'lblPaidByAuthNum
        '
        Me.lblPaidByAuthNum.Location = New System.Drawing.Point(25, 92)
        Me.lblPaidByAuthNum.Name = "lblPaidByAuthNum"
        Me.lblPaidByAuthNum.Size = New System.Drawing.Size(130, 23)
        Me.lblPaidByAuthNum.TabIndex = 123
        Me.lblPaidByAuthNum.Text = "Paid By Auth Num:"
        Me.lblPaidByAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPaidByAuthNum
        '
        Me.tbPaidByAuthNum.Location = New System.Drawing.Point(159, 93)
        Me.tbPaidByAuthNum.MaxLength = 50
        Me.tbPaidByAuthNum.Name = "tbPaidByAuthNum"
        Me.tbPaidByAuthNum.Size = New System.Drawing.Size(320, 20)
        Me.tbPaidByAuthNum.TabIndex = 104
        '
        'lblPayerClaimControlNum
        '
        Me.lblPayerClaimControlNum.Location = New System.Drawing.Point(25, 116)
        Me.lblPayerClaimControlNum.Name = "lblPayerClaimControlNum"
        Me.lblPayerClaimControlNum.Size = New System.Drawing.Size(130, 23)
        Me.lblPayerClaimControlNum.TabIndex = 124
        Me.lblPayerClaimControlNum.Text = "Payer Claim Control #:"
        Me.lblPayerClaimControlNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPayerClaimControlNum
        '
        Me.tbPayerClaimControlNum.Location = New System.Drawing.Point(159, 117)
        Me.tbPayerClaimControlNum.MaxLength = 250
        Me.tbPayerClaimControlNum.Name = "tbPayerClaimControlNum"
        Me.tbPayerClaimControlNum.Size = New System.Drawing.Size(320, 20)
        Me.tbPayerClaimControlNum.TabIndex = 105
        '
        'lblDebitAmt
        '
        Me.lblDebitAmt.Location = New System.Drawing.Point(25, 188)
        Me.lblDebitAmt.Name = "lblDebitAmt"
        Me.lblDebitAmt.Size = New System.Drawing.Size(130, 23)
        Me.lblDebitAmt.TabIndex = 125
        Me.lblDebitAmt.Text = "Debit Amt:"
        Me.lblDebitAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDebitAmt
        '
        Me.tbDebitAmt.InputMask = Nothing
        Me.tbDebitAmt.IsDecimalAllowed = True
        Me.tbDebitAmt.Location = New System.Drawing.Point(159, 189)
        Me.tbDebitAmt.Name = "tbDebitAmt"
        Me.tbDebitAmt.Size = New System.Drawing.Size(80, 20)
        Me.tbDebitAmt.TabIndex = 106
        '
        'lblDebitDate
        '
        Me.lblDebitDate.Location = New System.Drawing.Point(25, 212)
        Me.lblDebitDate.Name = "lblDebitDate"
        Me.lblDebitDate.Size = New System.Drawing.Size(130, 23)
        Me.lblDebitDate.TabIndex = 126
        Me.lblDebitDate.Text = "Debit Date:"
        Me.lblDebitDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDebitDate
        '
        Me.ndtpDebitDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpDebitDate.Location = New System.Drawing.Point(159, 213)
        Me.ndtpDebitDate.Name = "ndtpDebitDate"
        Me.ndtpDebitDate.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDebitDate.TabIndex = 107
        '
        'lblDebitByAuthNum
        '
        Me.lblDebitByAuthNum.Location = New System.Drawing.Point(25, 236)
        Me.lblDebitByAuthNum.Name = "lblDebitByAuthNum"
        Me.lblDebitByAuthNum.Size = New System.Drawing.Size(130, 23)
        Me.lblDebitByAuthNum.TabIndex = 127
        Me.lblDebitByAuthNum.Text = "Debit By Auth Num:"
        Me.lblDebitByAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDebitByAuthNum
        '
        Me.tbDebitByAuthNum.Location = New System.Drawing.Point(159, 237)
        Me.tbDebitByAuthNum.MaxLength = 50
        Me.tbDebitByAuthNum.Name = "tbDebitByAuthNum"
        Me.tbDebitByAuthNum.Size = New System.Drawing.Size(320, 20)
        Me.tbDebitByAuthNum.TabIndex = 108
        '
        'lblDebitPayerClaimControlNum
        '
        Me.lblDebitPayerClaimControlNum.Location = New System.Drawing.Point(15, 260)
        Me.lblDebitPayerClaimControlNum.Name = "lblDebitPayerClaimControlNum"
        Me.lblDebitPayerClaimControlNum.Size = New System.Drawing.Size(140, 23)
        Me.lblDebitPayerClaimControlNum.TabIndex = 128
        Me.lblDebitPayerClaimControlNum.Text = "Debit Payer Claim Control #:"
        Me.lblDebitPayerClaimControlNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDebitPayerClaimControlNum
        '
        Me.tbDebitPayerClaimControlNum.Location = New System.Drawing.Point(159, 261)
        Me.tbDebitPayerClaimControlNum.MaxLength = 250
        Me.tbDebitPayerClaimControlNum.Name = "tbDebitPayerClaimControlNum"
        Me.tbDebitPayerClaimControlNum.Size = New System.Drawing.Size(320, 20)
        Me.tbDebitPayerClaimControlNum.TabIndex = 109
        '
        'lblAdjGroupCode
        '
        Me.lblAdjGroupCode.Location = New System.Drawing.Point(474, 188)
        Me.lblAdjGroupCode.Name = "lblAdjGroupCode"
        Me.lblAdjGroupCode.Size = New System.Drawing.Size(169, 23)
        Me.lblAdjGroupCode.TabIndex = 129
        Me.lblAdjGroupCode.Text = "Covansys Adj Group Code:"
        Me.lblAdjGroupCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdjGroupCode
        '
        Me.tbAdjGroupCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAdjGroupCode.Location = New System.Drawing.Point(647, 189)
        Me.tbAdjGroupCode.MaxLength = 50
        Me.tbAdjGroupCode.Name = "tbAdjGroupCode"
        Me.tbAdjGroupCode.Size = New System.Drawing.Size(260, 20)
        Me.tbAdjGroupCode.TabIndex = 110
        '
        'lblAdjReasonCode
        '
        Me.lblAdjReasonCode.Location = New System.Drawing.Point(513, 212)
        Me.lblAdjReasonCode.Name = "lblAdjReasonCode"
        Me.lblAdjReasonCode.Size = New System.Drawing.Size(130, 23)
        Me.lblAdjReasonCode.TabIndex = 130
        Me.lblAdjReasonCode.Text = "Adj Reason Code:"
        Me.lblAdjReasonCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdjReasonCode
        '
        Me.tbAdjReasonCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAdjReasonCode.Location = New System.Drawing.Point(647, 213)
        Me.tbAdjReasonCode.MaxLength = 50
        Me.tbAdjReasonCode.Name = "tbAdjReasonCode"
        Me.tbAdjReasonCode.Size = New System.Drawing.Size(260, 20)
        Me.tbAdjReasonCode.TabIndex = 111
        '
        'lblAdjProductionDate
        '
        Me.lblAdjProductionDate.Location = New System.Drawing.Point(513, 236)
        Me.lblAdjProductionDate.Name = "lblAdjProductionDate"
        Me.lblAdjProductionDate.Size = New System.Drawing.Size(130, 23)
        Me.lblAdjProductionDate.TabIndex = 131
        Me.lblAdjProductionDate.Text = "Adj Production Date:"
        Me.lblAdjProductionDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpAdjProductionDate
        '
        Me.ndtpAdjProductionDate.DateFormat = "MM/dd/yyyy"
        Me.ndtpAdjProductionDate.Location = New System.Drawing.Point(647, 237)
        Me.ndtpAdjProductionDate.Name = "ndtpAdjProductionDate"
        Me.ndtpAdjProductionDate.Size = New System.Drawing.Size(100, 20)
        Me.ndtpAdjProductionDate.TabIndex = 112
        '
        'lblAdjPayerClaimControlNum
        '
        Me.lblAdjPayerClaimControlNum.Location = New System.Drawing.Point(483, 260)
        Me.lblAdjPayerClaimControlNum.Name = "lblAdjPayerClaimControlNum"
        Me.lblAdjPayerClaimControlNum.Size = New System.Drawing.Size(160, 23)
        Me.lblAdjPayerClaimControlNum.TabIndex = 132
        Me.lblAdjPayerClaimControlNum.Text = "Adj Payer Claim Control #:"
        Me.lblAdjPayerClaimControlNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdjPayerClaimControlNum
        '
        Me.tbAdjPayerClaimControlNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAdjPayerClaimControlNum.Location = New System.Drawing.Point(647, 261)
        Me.tbAdjPayerClaimControlNum.MaxLength = 250
        Me.tbAdjPayerClaimControlNum.Name = "tbAdjPayerClaimControlNum"
        Me.tbAdjPayerClaimControlNum.Size = New System.Drawing.Size(260, 20)
        Me.tbAdjPayerClaimControlNum.TabIndex = 113
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grpInsertNote)
        Me.TabPage4.Controls.Add(Me.grpNoteHistory)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(947, 452)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Internal Notes"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grpInsertNote
        '
        Me.grpInsertNote.Controls.Add(Me.btnDeleteNote)
        Me.grpInsertNote.Controls.Add(Me.btnEditNote)
        Me.grpInsertNote.Controls.Add(Me.Label24)
        Me.grpInsertNote.Controls.Add(Me.tbNote)
        Me.grpInsertNote.Controls.Add(Me.lblEventID)
        Me.grpInsertNote.Controls.Add(Me.cbEventID)
        Me.grpInsertNote.Controls.Add(Me.btnInsertNote)
        Me.grpInsertNote.Location = New System.Drawing.Point(8, 290)
        Me.grpInsertNote.Name = "grpInsertNote"
        Me.grpInsertNote.Size = New System.Drawing.Size(642, 152)
        Me.grpInsertNote.TabIndex = 96
        Me.grpInsertNote.TabStop = False
        Me.grpInsertNote.Text = "Insert a New Note or Modify Note"
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.Location = New System.Drawing.Point(541, 123)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteNote.TabIndex = 105
        Me.btnDeleteNote.Text = "Delete Note"
        Me.btnDeleteNote.Visible = False
        '
        'btnEditNote
        '
        Me.btnEditNote.Location = New System.Drawing.Point(463, 123)
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.Size = New System.Drawing.Size(75, 23)
        Me.btnEditNote.TabIndex = 104
        Me.btnEditNote.Text = "Edit Note"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(13, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 20)
        Me.Label24.TabIndex = 100
        Me.Label24.Text = "Note:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbNote
        '
        Me.tbNote.AcceptsReturn = True
        Me.tbNote.Location = New System.Drawing.Point(90, 46)
        Me.tbNote.MaxLength = 2147483646
        Me.tbNote.Multiline = True
        Me.tbNote.Name = "tbNote"
        Me.tbNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNote.Size = New System.Drawing.Size(539, 71)
        Me.tbNote.TabIndex = 101
        '
        'lblEventID
        '
        Me.lblEventID.Location = New System.Drawing.Point(2, 21)
        Me.lblEventID.Name = "lblEventID"
        Me.lblEventID.Size = New System.Drawing.Size(82, 20)
        Me.lblEventID.TabIndex = 98
        Me.lblEventID.Text = "Subject/Event:"
        Me.lblEventID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEventID
        '
        Me.cbEventID.AddBlank = True
        Me.cbEventID.BlankItemText = ""
        Me.cbEventID.BlankValue = Nothing
        Me.cbEventID.Data = Nothing
        Me.cbEventID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEventID.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbEventID.Location = New System.Drawing.Point(90, 21)
        Me.cbEventID.Name = "cbEventID"
        Me.cbEventID.Size = New System.Drawing.Size(260, 21)
        Me.cbEventID.TabIndex = 99
        '
        'btnInsertNote
        '
        Me.btnInsertNote.Location = New System.Drawing.Point(360, 123)
        Me.btnInsertNote.Name = "btnInsertNote"
        Me.btnInsertNote.Size = New System.Drawing.Size(100, 23)
        Me.btnInsertNote.TabIndex = 97
        Me.btnInsertNote.Text = "Insert Note"
        Me.btnInsertNote.UseVisualStyleBackColor = True
        '
        'grpNoteHistory
        '
        Me.grpNoteHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNoteHistory.Controls.Add(Me.UltraGrid4Note)
        Me.grpNoteHistory.Location = New System.Drawing.Point(8, 8)
        Me.grpNoteHistory.Name = "grpNoteHistory"
        Me.grpNoteHistory.Size = New System.Drawing.Size(930, 276)
        Me.grpNoteHistory.TabIndex = 95
        Me.grpNoteHistory.TabStop = False
        Me.grpNoteHistory.Text = "Note History"
        '
        'UltraWinGrid.UltraGrid4Note
        '
        Appearance224.BackColor = System.Drawing.SystemColors.Window
        Appearance224.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4Note.DisplayLayout.Appearance = Appearance224
        Me.UltraGrid4Note.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance225.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance225.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance225.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance225.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Appearance = Appearance225
        Appearance226.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance226
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.Hidden = True
        Appearance227.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance227.BackColor2 = System.Drawing.SystemColors.Control
        Appearance227.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance227.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4Note.DisplayLayout.GroupByBox.PromptAppearance = Appearance227
        Me.UltraGrid4Note.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4Note.DisplayLayout.MaxRowScrollRegions = 1
        Appearance228.BackColor = System.Drawing.SystemColors.Window
        Appearance228.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveCellAppearance = Appearance228
        Appearance229.BackColor = System.Drawing.SystemColors.Highlight
        Appearance229.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4Note.DisplayLayout.Override.ActiveRowAppearance = Appearance229
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4Note.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance230.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.CardAreaAppearance = Appearance230
        Appearance231.BorderColor = System.Drawing.Color.Silver
        Appearance231.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4Note.DisplayLayout.Override.CellAppearance = Appearance231
        Me.UltraGrid4Note.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid4Note.DisplayLayout.Override.CellPadding = 0
        Appearance232.BackColor = System.Drawing.SystemColors.Control
        Appearance232.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance232.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance232.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance232.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4Note.DisplayLayout.Override.GroupByRowAppearance = Appearance232
        Appearance233.TextHAlignAsString = "Left"
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderAppearance = Appearance233
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4Note.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance234.BackColor = System.Drawing.SystemColors.Window
        Appearance234.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4Note.DisplayLayout.Override.RowAppearance = Appearance234
        Me.UltraGrid4Note.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
    End Sub
End Class
