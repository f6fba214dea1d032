Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblDateIn.Text = "Date In:"
        Me.lblDateIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDateMakeupFor.Location = New System.Drawing.Point(2, 158)
        Me.lblDateMakeupFor.Name = "lblDateMakeupFor"
        Me.lblDateMakeupFor.Size = New System.Drawing.Size(95, 23)
        Me.lblDateMakeupFor.TabIndex = 155
        Me.lblDateMakeupFor.Text = "Date Makeup For:"
        Me.lblDateMakeupFor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInputMethodCode.Location = New System.Drawing.Point(2, 181)
        Me.lblInputMethodCode.Name = "lblInputMethodCode"
        Me.lblInputMethodCode.Size = New System.Drawing.Size(95, 23)
        Me.lblInputMethodCode.TabIndex = 157
        Me.lblInputMethodCode.Text = "Input Method:"
        Me.lblInputMethodCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbInputMethodCode.AddBlank = True
        Me.cbInputMethodCode.BlankItemText = ""
        Me.cbInputMethodCode.BlankValue = Nothing
        Me.cbInputMethodCode.Data = Nothing
        Me.cbInputMethodCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInputMethodCode.Enabled = False
        Me.cbInputMethodCode.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbInputMethodCode.Location = New System.Drawing.Point(100, 182)
        Me.cbInputMethodCode.Name = "cbInputMethodCode"
        Me.cbInputMethodCode.Size = New System.Drawing.Size(160, 21)
        Me.cbInputMethodCode.TabIndex = 24
        Me.lblVisitTypeID.Location = New System.Drawing.Point(2, 134)
        Me.lblVisitTypeID.Name = "lblVisitTypeID"
        Me.lblVisitTypeID.Size = New System.Drawing.Size(95, 23)
        Me.lblVisitTypeID.TabIndex = 154
        Me.lblVisitTypeID.Text = "Visit Type:"
        Me.lblVisitTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpBillableStatus
        '
        Me.grpBillableStatus.Controls.Add(Me.lblBalance)
        Me.grpBillableStatus.Controls.Add(Me.ndtpDateSubmitted)
        Me.grpBillableStatus.Controls.Add(Me.Label15)
        Me.grpBillableStatus.Controls.Add(Me.lblDatePmtReceive)
        Me.grpBillableStatus.Controls.Add(Me.ndtpDatePmtReceive)
        Me.grpBillableStatus.Controls.Add(Me.lblAmtPmtReceive)
        Me.grpBillableStatus.Controls.Add(Me.tbAmtPmtReceive)
        Me.grpBillableStatus.Controls.Add(Me.lblTransmit)
        Me.grpBillableStatus.Controls.Add(Me.lblDateSubmitted)
        Me.grpBillableStatus.Controls.Add(Me.cbTransmit)
        Me.grpBillableStatus.Controls.Add(Me.Label7)
        Me.grpBillableStatus.Controls.Add(Me.ndtpDateSvcEnd)
        Me.grpBillableStatus.Controls.Add(Me.ndtpDateSvcStart)
        Me.grpBillableStatus.Controls.Add(Me.Label8)
        Me.grpBillableStatus.Controls.Add(Me.lblDateSvc)
        Me.grpBillableStatus.Controls.Add(Me.dtpDateSvc)
        Me.grpBillableStatus.Controls.Add(Me.lblDateSvcStart)
        Me.grpBillableStatus.Controls.Add(Me.lblDateSvcEnd)
        Me.grpBillableStatus.Controls.Add(Me.lblSvcType)
        Me.grpBillableStatus.Controls.Add(Me.tbBillingSvcType)
        Me.grpBillableStatus.Controls.Add(Me.lblMethodCode)
        Me.grpBillableStatus.Controls.Add(Me.tbBillingMethod)
        Me.grpBillableStatus.Controls.Add(Me.lblLocationCode)
        Me.grpBillableStatus.Controls.Add(Me.tbBillingLocation)
        Me.grpBillableStatus.Controls.Add(Me.Label9)
        Me.grpBillableStatus.Controls.Add(Me.tbUnitsBilled)
        Me.grpBillableStatus.Controls.Add(Me.lblAmtBilled)
        Me.grpBillableStatus.Controls.Add(Me.tbAmtBilled)
        Me.grpBillableStatus.Controls.Add(Me.lblPriorAuthNumber)
        Me.grpBillableStatus.Controls.Add(Me.tbPriorAuthNumber)
        Me.grpBillableStatus.Location = New System.Drawing.Point(8, 8)
        Me.grpBillableStatus.Name = "grpBillableStatus"
        Me.grpBillableStatus.Size = New System.Drawing.Size(460, 192)
        Me.grpBillableStatus.TabIndex = 0
        Me.grpBillableStatus.TabStop = False
        Me.grpBillableStatus.Text = "Billable Status"
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.Location = New System.Drawing.Point(354, 162)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(99, 23)
        Me.lblBalance.TabIndex = 161
        Me.lblBalance.Text = "Balance:"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ndtpDateSubmitted
        '
        Me.ndtpDateSubmitted.DateFormat = "MM/dd/yyyy"
        Me.ndtpDateSubmitted.Location = New System.Drawing.Point(100, 163)
        Me.ndtpDateSubmitted.Name = "ndtpDateSubmitted"
        Me.ndtpDateSubmitted.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDateSubmitted.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(283, 162)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 23)
        Me.Label15.TabIndex = 160
        Me.Label15.Text = "Balance:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDatePmtReceive
        '
        Me.lblDatePmtReceive.Location = New System.Drawing.Point(276, 137)
        Me.lblDatePmtReceive.Name = "lblDatePmtReceive"
        Me.lblDatePmtReceive.Size = New System.Drawing.Size(72, 23)
        Me.lblDatePmtReceive.TabIndex = 159
        Me.lblDatePmtReceive.Text = "Date Rec'd:"
        Me.lblDatePmtReceive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpDatePmtReceive
        '
        Me.ndtpDatePmtReceive.DateFormat = "MM/dd/yyyy"
        Me.ndtpDatePmtReceive.Location = New System.Drawing.Point(354, 138)
        Me.ndtpDatePmtReceive.Name = "ndtpDatePmtReceive"
        Me.ndtpDatePmtReceive.Size = New System.Drawing.Size(100, 20)
        Me.ndtpDatePmtReceive.TabIndex = 10
        '
        'lblAmtPmtReceive
        '
        Me.lblAmtPmtReceive.Location = New System.Drawing.Point(272, 113)
        Me.lblAmtPmtReceive.Name = "lblAmtPmtReceive"
        Me.lblAmtPmtReceive.Size = New System.Drawing.Size(76, 23)
        Me.lblAmtPmtReceive.TabIndex = 157
        Me.lblAmtPmtReceive.Text = "Amt Rec'd:"
        Me.lblAmtPmtReceive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtPmtReceive
        '
        Me.tbAmtPmtReceive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtPmtReceive.InputMask = Nothing
        Me.tbAmtPmtReceive.IsDecimalAllowed = True
        Me.tbAmtPmtReceive.Location = New System.Drawing.Point(354, 114)
        Me.tbAmtPmtReceive.Name = "tbAmtPmtReceive"
        Me.tbAmtPmtReceive.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtPmtReceive.TabIndex = 9
        Me.tbAmtPmtReceive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTransmit
        '
        Me.lblTransmit.Location = New System.Drawing.Point(2, 137)
        Me.lblTransmit.Name = "lblTransmit"
        Me.lblTransmit.Size = New System.Drawing.Size(95, 23)
        Me.lblTransmit.TabIndex = 155
        Me.lblTransmit.Text = "Transmit Status:"
        Me.lblTransmit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateSubmitted
        '
        Me.lblDateSubmitted.Location = New System.Drawing.Point(2, 162)
        Me.lblDateSubmitted.Name = "lblDateSubmitted"
        Me.lblDateSubmitted.Size = New System.Drawing.Size(95, 23)
        Me.lblDateSubmitted.TabIndex = 118
        Me.lblDateSubmitted.Text = "Date Submitted:"
        Me.lblDateSubmitted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbTransmit
        '
        Me.cbTransmit.AddBlank = True
        Me.cbTransmit.BlankItemText = ""
        Me.cbTransmit.BlankValue = Nothing
        Me.cbTransmit.Data = Nothing
        Me.cbTransmit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTransmit.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cbTransmit.Location = New System.Drawing.Point(100, 138)
        Me.cbTransmit.Name = "cbTransmit"
        Me.cbTransmit.Size = New System.Drawing.Size(160, 21)
        Me.cbTransmit.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(182, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "(hh:mm am/pm)"
        '
        'ndtpDateSvcEnd
        '
        Me.ndtpDateSvcEnd.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.ndtpDateSvcEnd.InputMask = "{LOC}hh:mm tt"
        Me.ndtpDateSvcEnd.Location = New System.Drawing.Point(100, 66)
        Me.ndtpDateSvcEnd.Name = "ndtpDateSvcEnd"
        Me.ndtpDateSvcEnd.Size = New System.Drawing.Size(80, 20)
        Me.ndtpDateSvcEnd.TabIndex = 3
        Me.ndtpDateSvcEnd.Text = ": "
        '
        'ndtpDateSvcStart
        '
        Me.ndtpDateSvcStart.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.ndtpDateSvcStart.InputMask = "{LOC}hh:mm tt"
        Me.ndtpDateSvcStart.Location = New System.Drawing.Point(100, 42)
        Me.ndtpDateSvcStart.Name = "ndtpDateSvcStart"
        Me.ndtpDateSvcStart.Size = New System.Drawing.Size(80, 20)
        Me.ndtpDateSvcStart.TabIndex = 2
        Me.ndtpDateSvcStart.Text = ": "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(182, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 152
        Me.Label8.Text = "(hh:mm am/pm)"
        '
        'lblDateSvc
        '
        Me.lblDateSvc.Location = New System.Drawing.Point(2, 17)
        Me.lblDateSvc.Name = "lblDateSvc"
        Me.lblDateSvc.Size = New System.Drawing.Size(95, 23)
        Me.lblDateSvc.TabIndex = 139
        Me.lblDateSvc.Text = "Date Svc:"
        Me.lblDateSvc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDateSvc
        '
        Me.dtpDateSvc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDateSvc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateSvc.Location = New System.Drawing.Point(100, 18)
        Me.dtpDateSvc.Name = "dtpDateSvc"
        Me.dtpDateSvc.Size = New System.Drawing.Size(100, 20)
        Me.dtpDateSvc.TabIndex = 1
        '
        'lblDateSvcStart
        '
        Me.lblDateSvcStart.Location = New System.Drawing.Point(2, 41)
        Me.lblDateSvcStart.Name = "lblDateSvcStart"
        Me.lblDateSvcStart.Size = New System.Drawing.Size(95, 23)
        Me.lblDateSvcStart.TabIndex = 142
        Me.lblDateSvcStart.Text = "Time Start:"
        Me.lblDateSvcStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateSvcEnd
        '
        Me.lblDateSvcEnd.Location = New System.Drawing.Point(2, 65)
        Me.lblDateSvcEnd.Name = "lblDateSvcEnd"
        Me.lblDateSvcEnd.Size = New System.Drawing.Size(95, 23)
        Me.lblDateSvcEnd.TabIndex = 145
        Me.lblDateSvcEnd.Text = "Time End:"
        Me.lblDateSvcEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcType
        '
        Me.lblSvcType.Location = New System.Drawing.Point(278, 17)
        Me.lblSvcType.Name = "lblSvcType"
        Me.lblSvcType.Size = New System.Drawing.Size(70, 23)
        Me.lblSvcType.TabIndex = 146
        Me.lblSvcType.Text = "Svc Type:"
        Me.lblSvcType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBillingSvcType
        '
        Me.tbBillingSvcType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBillingSvcType.Location = New System.Drawing.Point(354, 18)
        Me.tbBillingSvcType.MaxLength = 10
        Me.tbBillingSvcType.Name = "tbBillingSvcType"
        Me.tbBillingSvcType.ReadOnly = True
        Me.tbBillingSvcType.Size = New System.Drawing.Size(50, 20)
        Me.tbBillingSvcType.TabIndex = 137
        Me.tbBillingSvcType.TabStop = False
        Me.tbBillingSvcType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMethodCode
        '
        Me.lblMethodCode.Location = New System.Drawing.Point(293, 41)
        Me.lblMethodCode.Name = "lblMethodCode"
        Me.lblMethodCode.Size = New System.Drawing.Size(55, 23)
        Me.lblMethodCode.TabIndex = 147
        Me.lblMethodCode.Text = "Method:"
        Me.lblMethodCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBillingMethod
        '
        Me.tbBillingMethod.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBillingMethod.Location = New System.Drawing.Point(354, 42)
        Me.tbBillingMethod.MaxLength = 10
        Me.tbBillingMethod.Name = "tbBillingMethod"
        Me.tbBillingMethod.ReadOnly = True
        Me.tbBillingMethod.Size = New System.Drawing.Size(50, 20)
        Me.tbBillingMethod.TabIndex = 138
        Me.tbBillingMethod.TabStop = False
        Me.tbBillingMethod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLocationCode
        '
        Me.lblLocationCode.Location = New System.Drawing.Point(290, 65)
        Me.lblLocationCode.Name = "lblLocationCode"
        Me.lblLocationCode.Size = New System.Drawing.Size(58, 23)
        Me.lblLocationCode.TabIndex = 148
        Me.lblLocationCode.Text = "Location:"
        Me.lblLocationCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBillingLocation
        '
        Me.tbBillingLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBillingLocation.Location = New System.Drawing.Point(354, 66)
        Me.tbBillingLocation.MaxLength = 10
        Me.tbBillingLocation.Name = "tbBillingLocation"
        Me.tbBillingLocation.ReadOnly = True
        Me.tbBillingLocation.Size = New System.Drawing.Size(50, 20)
        Me.tbBillingLocation.TabIndex = 140
        Me.tbBillingLocation.TabStop = False
        Me.tbBillingLocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(2, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 23)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Units:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUnitsBilled
        '
        Me.tbUnitsBilled.InputMask = Nothing
        Me.tbUnitsBilled.IsDecimalAllowed = False
        Me.tbUnitsBilled.Location = New System.Drawing.Point(100, 90)
        Me.tbUnitsBilled.Name = "tbUnitsBilled"
        Me.tbUnitsBilled.Size = New System.Drawing.Size(80, 20)
        Me.tbUnitsBilled.TabIndex = 4
        Me.tbUnitsBilled.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAmtBilled
        '
        Me.lblAmtBilled.Location = New System.Drawing.Point(2, 113)
        Me.lblAmtBilled.Name = "lblAmtBilled"
        Me.lblAmtBilled.Size = New System.Drawing.Size(95, 23)
        Me.lblAmtBilled.TabIndex = 150
        Me.lblAmtBilled.Text = "Amt Billed:"
        Me.lblAmtBilled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtBilled
        '
        Me.tbAmtBilled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtBilled.InputMask = Nothing
        Me.tbAmtBilled.IsDecimalAllowed = True
        Me.tbAmtBilled.Location = New System.Drawing.Point(100, 114)
        Me.tbAmtBilled.Name = "tbAmtBilled"
        Me.tbAmtBilled.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtBilled.TabIndex = 5
        Me.tbAmtBilled.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPriorAuthNumber
        '
        Me.lblPriorAuthNumber.Location = New System.Drawing.Point(248, 89)
        Me.lblPriorAuthNumber.Name = "lblPriorAuthNumber"
        Me.lblPriorAuthNumber.Size = New System.Drawing.Size(100, 23)
        Me.lblPriorAuthNumber.TabIndex = 151
        Me.lblPriorAuthNumber.Text = "Prior Auth Number:"
        Me.lblPriorAuthNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPriorAuthNumber
        '
        Me.tbPriorAuthNumber.Location = New System.Drawing.Point(354, 90)
        Me.tbPriorAuthNumber.MaxLength = 20
        Me.tbPriorAuthNumber.Name = "tbPriorAuthNumber"
        Me.tbPriorAuthNumber.Size = New System.Drawing.Size(80, 20)
        Me.tbPriorAuthNumber.TabIndex = 8
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpPaymentHistory)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(947, 452)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Payment Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpPaymentHistory
        '
        Me.grpPaymentHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPaymentHistory.Controls.Add(Me.btnShowPaymentHistory)
        Me.grpPaymentHistory.Controls.Add(Me.lblBalance2)
        Me.grpPaymentHistory.Controls.Add(Me.Label23)
        Me.grpPaymentHistory.Controls.Add(Me.Label21)
        Me.grpPaymentHistory.Controls.Add(Me.tbAmtPmtReceive2)
        Me.grpPaymentHistory.Controls.Add(Me.Label20)
        Me.grpPaymentHistory.Controls.Add(Me.tbAmtBilled2)
        Me.grpPaymentHistory.Controls.Add(Me.Label18)
        Me.grpPaymentHistory.Controls.Add(Me.dtpDateSvc2)
        Me.grpPaymentHistory.Controls.Add(Me.lblCovansys)
        Me.grpPaymentHistory.Controls.Add(Me.UltraGrid1)
        Me.grpPaymentHistory.Controls.Add(Me.lblNyeis)
        Me.grpPaymentHistory.Controls.Add(Me.UltraGrid2)
        Me.grpPaymentHistory.Controls.Add(Me.lblInsurance)
        Me.grpPaymentHistory.Controls.Add(Me.UltraGrid3)
        Me.grpPaymentHistory.Controls.Add(Me.lblMedicaid)
        Me.grpPaymentHistory.Controls.Add(Me.UltraGrid4)
        Me.grpPaymentHistory.Controls.Add(Me.lblEscrow)
        Me.grpPaymentHistory.Controls.Add(Me.UltraGrid5)
        Me.grpPaymentHistory.Location = New System.Drawing.Point(8, 8)
        Me.grpPaymentHistory.Name = "grpPaymentHistory"
        Me.grpPaymentHistory.Size = New System.Drawing.Size(930, 433)
        Me.grpPaymentHistory.TabIndex = 0
        Me.grpPaymentHistory.TabStop = False
        Me.grpPaymentHistory.Text = "Payment Posted History (Read only)"
        '
        'btnShowPaymentHistory
        '
        Me.btnShowPaymentHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowPaymentHistory.Location = New System.Drawing.Point(706, 16)
        Me.btnShowPaymentHistory.Name = "btnShowPaymentHistory"
        Me.btnShowPaymentHistory.Size = New System.Drawing.Size(214, 23)
        Me.btnShowPaymentHistory.TabIndex = 177
        Me.btnShowPaymentHistory.Text = "Show Payment History in Bigger Window"
        '
        'lblBalance2
        '
        Me.lblBalance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance2.Location = New System.Drawing.Point(590, 18)
        Me.lblBalance2.Name = "lblBalance2"
        Me.lblBalance2.Size = New System.Drawing.Size(99, 23)
        Me.lblBalance2.TabIndex = 163
        Me.lblBalance2.Text = "Balance:"
        Me.lblBalance2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(520, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 23)
        Me.Label23.TabIndex = 162
        Me.Label23.Text = "Balance:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(356, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 23)
        Me.Label21.TabIndex = 159
        Me.Label21.Text = "Amt Rec'd:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtPmtReceive2
        '
        Me.tbAmtPmtReceive2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbAmtPmtReceive2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtPmtReceive2.InputMask = Nothing
        Me.tbAmtPmtReceive2.IsDecimalAllowed = True
        Me.tbAmtPmtReceive2.Location = New System.Drawing.Point(433, 19)
        Me.tbAmtPmtReceive2.Name = "tbAmtPmtReceive2"
        Me.tbAmtPmtReceive2.ReadOnly = True
        Me.tbAmtPmtReceive2.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtPmtReceive2.TabIndex = 158
        Me.tbAmtPmtReceive2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(178, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 23)
        Me.Label20.TabIndex = 152
        Me.Label20.Text = "Amt Billed:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAmtBilled2
        '
        Me.tbAmtBilled2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbAmtBilled2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAmtBilled2.InputMask = Nothing
        Me.tbAmtBilled2.IsDecimalAllowed = True
        Me.tbAmtBilled2.Location = New System.Drawing.Point(276, 19)
        Me.tbAmtBilled2.Name = "tbAmtBilled2"
        Me.tbAmtBilled2.ReadOnly = True
        Me.tbAmtBilled2.Size = New System.Drawing.Size(80, 20)
        Me.tbAmtBilled2.TabIndex = 151
        Me.tbAmtBilled2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(2, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 23)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "Date Svc:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDateSvc2
        '
        Me.dtpDateSvc2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateSvc2.Location = New System.Drawing.Point(72, 19)
        Me.dtpDateSvc2.Name = "dtpDateSvc2"
        Me.dtpDateSvc2.Size = New System.Drawing.Size(100, 20)
        Me.dtpDateSvc2.TabIndex = 140
        '
        'lblCovansys
        '
        Me.lblCovansys.Location = New System.Drawing.Point(12, 355)
        Me.lblCovansys.Name = "lblCovansys"
        Me.lblCovansys.Size = New System.Drawing.Size(54, 70)
        Me.lblCovansys.TabIndex = 69
        Me.lblCovansys.Text = "5. Covansys"
        '
        'UltraGrid1
        '
        Me.UltraGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid1.DisplayLayout.Appearance = Appearance16
        Me.UltraGrid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.UltraGrid1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid1.DisplayLayout.GroupByBox.Hidden = True
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
        Me.UltraGrid1.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid1.DisplayLayout.Override.ActiveCellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.SystemColors.Highlight
        Appearance21.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid1.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.UltraGrid1.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid1.DisplayLayout.Override.CellAppearance = Appearance23
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 0
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance24.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.GroupByRowAppearance = Appearance24
        Appearance25.TextHAlignAsString = "Left"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance25
        Me.UltraGrid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance26
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid1.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.Bottom
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance27
        Me.UltraGrid1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid1.Location = New System.Drawing.Point(72, 42)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(848, 77)
        Me.UltraGrid1.TabIndex = 3
        Me.UltraGrid1.Text = "UltraGrid1"
        '
        'lblNyeis
        '
        Me.lblNyeis.Location = New System.Drawing.Point(12, 278)
        Me.lblNyeis.Name = "lblNyeis"
        Me.lblNyeis.Size = New System.Drawing.Size(54, 70)
        Me.lblNyeis.TabIndex = 68
        Me.lblNyeis.Text = "4. Nyeis"
        '
        'UltraGrid2
        '
        Me.UltraGrid2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Appearance28.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid2.DisplayLayout.Appearance = Appearance28
        Me.UltraGrid2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.GroupByBox.Appearance = Appearance29
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance30
        Me.UltraGrid2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid2.DisplayLayout.GroupByBox.Hidden = True
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid2.DisplayLayout.GroupByBox.PromptAppearance = Appearance31
        Me.UltraGrid2.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid2.DisplayLayout.Override.ActiveCellAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.SystemColors.Highlight
        Appearance33.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid2.DisplayLayout.Override.ActiveRowAppearance = Appearance33
        Me.UltraGrid2.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.UltraGrid2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid2.DisplayLayout.Override.CellAppearance = Appearance35
        Me.UltraGrid2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid2.DisplayLayout.Override.CellPadding = 0
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance36.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid2.DisplayLayout.Override.GroupByRowAppearance = Appearance36
        Appearance38.TextHAlignAsString = "Left"
        Me.UltraGrid2.DisplayLayout.Override.HeaderAppearance = Appearance38
        Me.UltraGrid2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid2.DisplayLayout.Override.RowAppearance = Appearance39
        Me.UltraGrid2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid2.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.Bottom
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Me.UltraGrid2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid2.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid2.Location = New System.Drawing.Point(72, 119)
        Me.UltraGrid2.Name = "UltraGrid2"
        Me.UltraGrid2.Size = New System.Drawing.Size(848, 77)
        Me.UltraGrid2.TabIndex = 4
        Me.UltraGrid2.Text = "UltraGrid2"
        '
        'lblInsurance
        '
        Me.lblInsurance.Location = New System.Drawing.Point(12, 201)
        Me.lblInsurance.Name = "lblInsurance"
        Me.lblInsurance.Size = New System.Drawing.Size(54, 70)
        Me.lblInsurance.TabIndex = 67
        Me.lblInsurance.Text = "3. Insurance"
        '
        'UltraGrid3
        '
        Me.UltraGrid3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.SystemColors.Window
        Appearance41.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid3.DisplayLayout.Appearance = Appearance41
        Me.UltraGrid3.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid3.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance42.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance42.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid3.DisplayLayout.GroupByBox.Appearance = Appearance42
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid3.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance43
        Me.UltraGrid3.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid3.DisplayLayout.GroupByBox.Hidden = True
        Appearance44.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance44.BackColor2 = System.Drawing.SystemColors.Control
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid3.DisplayLayout.GroupByBox.PromptAppearance = Appearance44
        Me.UltraGrid3.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid3.DisplayLayout.MaxRowScrollRegions = 1
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Appearance45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid3.DisplayLayout.Override.ActiveCellAppearance = Appearance45
        Appearance46.BackColor = System.Drawing.SystemColors.Highlight
        Appearance46.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid3.DisplayLayout.Override.ActiveRowAppearance = Appearance46
        Me.UltraGrid3.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.SingleSummary
        Me.UltraGrid3.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid3.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance47.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid3.DisplayLayout.Override.CardAreaAppearance = Appearance47
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Appearance48.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid3.DisplayLayout.Override.CellAppearance = Appearance48
        Me.UltraGrid3.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid3.DisplayLayout.Override.CellPadding = 0
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid3.DisplayLayout.Override.GroupByRowAppearance = Appearance1
        Appearance2.TextHAlignAsString = "Left"
        Me.UltraGrid3.DisplayLayout.Override.HeaderAppearance = Appearance2
        Me.UltraGrid3.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid3.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid3.DisplayLayout.Override.RowAppearance = Appearance3
        Me.UltraGrid3.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid3.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.Bottom
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid3.DisplayLayout.Override.TemplateAddRowAppearance = Appearance4
        Me.UltraGrid3.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid3.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid3.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
    End Sub

End Class
