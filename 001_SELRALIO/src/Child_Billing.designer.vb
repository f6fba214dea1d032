Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        grpService.Controls.Add(Me.lblSvcTypeID)
        grpService.Controls.Add(Me.ndtpSvcBegin)
        grpService.Controls.Add(Me.lblDays)
        grpService.Controls.Add(Me.tbMins)
        grpService.Controls.Add(Me.ndtpSvcEnd)
        grpService.Controls.Add(Me.tbDays)
        grpService.Controls.Add(Me.tbWeeks)
        grpService.Controls.Add(Me.lblSvcBegin)
        Me.grpService.Location = New System.Drawing.Point(10, 197)
        Me.grpService.Name = "grpService"
        Me.grpService.Size = New System.Drawing.Size(1104, 120)
        Me.grpService.TabIndex = 11
        Me.grpService.TabStop = False
        Me.grpService.Text = "Service Info"
        '
        'lblWeeks
        '
        Me.lblWeeks.Location = New System.Drawing.Point(647, 64)
        Me.lblWeeks.Name = "lblWeeks"
        Me.lblWeeks.Size = New System.Drawing.Size(80, 20)
        Me.lblWeeks.TabIndex = 117
        Me.lblWeeks.Text = "Total Weeks:"
        Me.lblWeeks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUnitAvailable
        '
        Me.tbUnitAvailable.BackColor = System.Drawing.SystemColors.Window
        Me.tbUnitAvailable.InputMask = Nothing
        Me.tbUnitAvailable.IsDecimalAllowed = False
        Me.tbUnitAvailable.Location = New System.Drawing.Point(858, 88)
        Me.tbUnitAvailable.Name = "tbUnitAvailable"
        Me.tbUnitAvailable.ReadOnly = True
        Me.tbUnitAvailable.Size = New System.Drawing.Size(50, 20)
        Me.tbUnitAvailable.TabIndex = 79
        Me.tbUnitAvailable.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbFrequencyName
        '
        Me.tbFrequencyName.Location = New System.Drawing.Point(554, 40)
        Me.tbFrequencyName.MaxLength = 44
        Me.tbFrequencyName.Name = "tbFrequencyName"
        Me.tbFrequencyName.Size = New System.Drawing.Size(71, 20)
        Me.tbFrequencyName.TabIndex = 70
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(770, 88)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "Units Available:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrequencyID
        '
        Me.lblFrequencyID.Location = New System.Drawing.Point(475, 40)
        Me.lblFrequencyID.Name = "lblFrequencyID"
        Me.lblFrequencyID.Size = New System.Drawing.Size(73, 20)
        Me.lblFrequencyID.TabIndex = 114
        Me.lblFrequencyID.Text = "Frequency:"
        Me.lblFrequencyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbActualUsed
        '
        Me.tbActualUsed.BackColor = System.Drawing.SystemColors.Window
        Me.tbActualUsed.InputMask = Nothing
        Me.tbActualUsed.IsDecimalAllowed = False
        Me.tbActualUsed.Location = New System.Drawing.Point(858, 64)
        Me.tbActualUsed.Name = "tbActualUsed"
        Me.tbActualUsed.ReadOnly = True
        Me.tbActualUsed.Size = New System.Drawing.Size(50, 20)
        Me.tbActualUsed.TabIndex = 78
        Me.tbActualUsed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbPayableRate
        '
        Me.tbPayableRate.InputMask = Nothing
        Me.tbPayableRate.IsDecimalAllowed = True
        Me.tbPayableRate.Location = New System.Drawing.Point(731, 40)
        Me.tbPayableRate.Name = "tbPayableRate"
        Me.tbPayableRate.Size = New System.Drawing.Size(50, 20)
        Me.tbPayableRate.TabIndex = 74
        Me.tbPayableRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(787, 64)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 20)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "Actual Used:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPayableRate
        '
        Me.lblPayableRate.Location = New System.Drawing.Point(647, 40)
        Me.lblPayableRate.Name = "lblPayableRate"
        Me.lblPayableRate.Size = New System.Drawing.Size(80, 20)
        Me.lblPayableRate.TabIndex = 62
        Me.lblPayableRate.Text = "Pay Rate:"
        Me.lblPayableRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUnitsUsed
        '
        Me.tbUnitsUsed.InputMask = Nothing
        Me.tbUnitsUsed.IsDecimalAllowed = False
        Me.tbUnitsUsed.Location = New System.Drawing.Point(858, 40)
        Me.tbUnitsUsed.Name = "tbUnitsUsed"
        Me.tbUnitsUsed.Size = New System.Drawing.Size(50, 20)
        Me.tbUnitsUsed.TabIndex = 77
        Me.tbUnitsUsed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbDiagCode2
        '
        Me.tbDiagCode2.Location = New System.Drawing.Point(999, 88)
        Me.tbDiagCode2.MaxLength = 44
        Me.tbDiagCode2.Name = "tbDiagCode2"
        Me.tbDiagCode2.Size = New System.Drawing.Size(90, 20)
        Me.tbDiagCode2.TabIndex = 83
        '
        'btnTherapistDetails
        '
        Me.btnTherapistDetails.Location = New System.Drawing.Point(468, 64)
        Me.btnTherapistDetails.Name = "btnTherapistDetails"
        Me.btnTherapistDetails.Size = New System.Drawing.Size(20, 21)
        Me.btnTherapistDetails.TabIndex = 81
        Me.btnTherapistDetails.TabStop = False
        Me.btnTherapistDetails.Text = "?"
        Me.btnTherapistDetails.UseVisualStyleBackColor = True
        Me.btnTherapistDetails.Visible = False
        '
        'lblUnitsUsed
        '
        Me.lblUnitsUsed.Location = New System.Drawing.Point(787, 40)
        Me.lblUnitsUsed.Name = "lblUnitsUsed"
        Me.lblUnitsUsed.Size = New System.Drawing.Size(71, 20)
        Me.lblUnitsUsed.TabIndex = 36
        Me.lblUnitsUsed.Text = "History Units:"
        Me.lblUnitsUsed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUnits
        '
        Me.tbUnits.BackColor = System.Drawing.SystemColors.Window
        Me.tbUnits.InputMask = Nothing
        Me.tbUnits.IsDecimalAllowed = False
        Me.tbUnits.Location = New System.Drawing.Point(857, 16)
        Me.tbUnits.Name = "tbUnits"
        Me.tbUnits.Size = New System.Drawing.Size(50, 20)
        Me.tbUnits.TabIndex = 76
        Me.tbUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(795, 16)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(63, 20)
        Me.lblUnits.TabIndex = 32
        Me.lblUnits.Text = "Total Units:"
        Me.lblUnits.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbDiagCode1
        '
        Me.tbDiagCode1.Location = New System.Drawing.Point(999, 64)
        Me.tbDiagCode1.MaxLength = 44
        Me.tbDiagCode1.Name = "tbDiagCode1"
        Me.tbDiagCode1.Size = New System.Drawing.Size(90, 20)
        Me.tbDiagCode1.TabIndex = 82
        '
        'tbNyeisAuthNum
        '
        Me.tbNyeisAuthNum.Location = New System.Drawing.Point(999, 16)
        Me.tbNyeisAuthNum.MaxLength = 44
        Me.tbNyeisAuthNum.Name = "tbNyeisAuthNum"
        Me.tbNyeisAuthNum.Size = New System.Drawing.Size(90, 20)
        Me.tbNyeisAuthNum.TabIndex = 80
        '
        'tbClinicianID
        '
        Me.tbClinicianID.InputMask = Nothing
        Me.tbClinicianID.IsDecimalAllowed = False
        Me.tbClinicianID.Location = New System.Drawing.Point(468, 87)
        Me.tbClinicianID.Name = "tbClinicianID"
        Me.tbClinicianID.ReadOnly = True
        Me.tbClinicianID.Size = New System.Drawing.Size(49, 20)
        Me.tbClinicianID.TabIndex = 55
        Me.tbClinicianID.TabStop = False
        Me.tbClinicianID.Visible = False
        '
        'lblNyeisAuthNum
        '
        Me.lblNyeisAuthNum.Location = New System.Drawing.Point(915, 16)
        Me.lblNyeisAuthNum.Name = "lblNyeisAuthNum"
        Me.lblNyeisAuthNum.Size = New System.Drawing.Size(81, 20)
        Me.lblNyeisAuthNum.TabIndex = 42
        Me.lblNyeisAuthNum.Text = "Nyeis Auth #:"
        Me.lblNyeisAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBillingRate
        '
        Me.lblBillingRate.Location = New System.Drawing.Point(677, 16)
        Me.lblBillingRate.Name = "lblBillingRate"
        Me.lblBillingRate.Size = New System.Drawing.Size(50, 20)
        Me.lblBillingRate.TabIndex = 40
        Me.lblBillingRate.Text = "Bill Rate:"
        Me.lblBillingRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAssignmentBegin
        '
        Me.lblAssignmentBegin.Location = New System.Drawing.Point(156, 88)
        Me.lblAssignmentBegin.Name = "lblAssignmentBegin"
        Me.lblAssignmentBegin.Size = New System.Drawing.Size(106, 20)
        Me.lblAssignmentBegin.TabIndex = 58
        Me.lblAssignmentBegin.Text = "Assignment Period:"
        Me.lblAssignmentBegin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbBillingRate
        '
        Me.tbBillingRate.InputMask = Nothing
        Me.tbBillingRate.IsDecimalAllowed = True
        Me.tbBillingRate.Location = New System.Drawing.Point(731, 16)
        Me.tbBillingRate.Name = "tbBillingRate"
        Me.tbBillingRate.Size = New System.Drawing.Size(50, 20)
        Me.tbBillingRate.TabIndex = 73
        Me.tbBillingRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDiagID2
        '
        Me.lblDiagID2.Location = New System.Drawing.Point(916, 88)
        Me.lblDiagID2.Name = "lblDiagID2"
        Me.lblDiagID2.Size = New System.Drawing.Size(80, 20)
        Me.lblDiagID2.TabIndex = 48
        Me.lblDiagID2.Text = "Diag Code 2:"
        Me.lblDiagID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbSvcType
        '
        Me.tbSvcType.Location = New System.Drawing.Point(554, 16)
        Me.tbSvcType.MaxLength = 44
        Me.tbSvcType.Name = "tbSvcType"
        Me.tbSvcType.Size = New System.Drawing.Size(35, 20)
        Me.tbSvcType.TabIndex = 67
        Me.tbSvcType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAuthNum
        '
        Me.lblAuthNum.Location = New System.Drawing.Point(916, 40)
        Me.lblAuthNum.Name = "lblAuthNum"
        Me.lblAuthNum.Size = New System.Drawing.Size(80, 20)
        Me.lblAuthNum.TabIndex = 44
        Me.lblAuthNum.Text = "Covansys #:"
        Me.lblAuthNum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpAssignmentEnd
        '
        Me.ndtpAssignmentEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpAssignmentEnd.Location = New System.Drawing.Point(366, 88)
        Me.ndtpAssignmentEnd.Name = "ndtpAssignmentEnd"
        Me.ndtpAssignmentEnd.Size = New System.Drawing.Size(100, 20)
        Me.ndtpAssignmentEnd.TabIndex = 66
        '
        'lblDiagID1
        '
        Me.lblDiagID1.Location = New System.Drawing.Point(916, 64)
        Me.lblDiagID1.Name = "lblDiagID1"
        Me.lblDiagID1.Size = New System.Drawing.Size(80, 20)
        Me.lblDiagID1.TabIndex = 46
        Me.lblDiagID1.Text = "Diag Code 1:"
        Me.lblDiagID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAuthNum
        '
        Me.tbAuthNum.Location = New System.Drawing.Point(999, 40)
        Me.tbAuthNum.MaxLength = 45
        Me.tbAuthNum.Name = "tbAuthNum"
        Me.tbAuthNum.Size = New System.Drawing.Size(90, 20)
        Me.tbAuthNum.TabIndex = 81
        '
        'ndtpAssignmentBegin
        '
        Me.ndtpAssignmentBegin.DateFormat = "MM/dd/yyyy"
        Me.ndtpAssignmentBegin.Location = New System.Drawing.Point(265, 88)
        Me.ndtpAssignmentBegin.Name = "ndtpAssignmentBegin"
        Me.ndtpAssignmentBegin.Size = New System.Drawing.Size(100, 20)
        Me.ndtpAssignmentBegin.TabIndex = 65
        '
        'tbLocationCode
        '
        Me.tbLocationCode.Location = New System.Drawing.Point(626, 16)
        Me.tbLocationCode.MaxLength = 44
        Me.tbLocationCode.Name = "tbLocationCode"
        Me.tbLocationCode.Size = New System.Drawing.Size(35, 20)
        Me.tbLocationCode.TabIndex = 69
        Me.tbLocationCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblClinicianName
        '
        Me.lblClinicianName.Location = New System.Drawing.Point(197, 64)
        Me.lblClinicianName.Name = "lblClinicianName"
        Me.lblClinicianName.Size = New System.Drawing.Size(65, 20)
        Me.lblClinicianName.TabIndex = 56
        Me.lblClinicianName.Text = "Clinician:"
        Me.lblClinicianName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstService
        '
        Me.lstService.FormattingEnabled = True
        Me.lstService.Location = New System.Drawing.Point(10, 16)
        Me.lstService.Name = "lstService"
        Me.lstService.Size = New System.Drawing.Size(140, 95)
        Me.lstService.TabIndex = 60
        '
        'tbMethodCode
        '
        Me.tbMethodCode.Location = New System.Drawing.Point(590, 16)
        Me.tbMethodCode.MaxLength = 44
        Me.tbMethodCode.Name = "tbMethodCode"
        Me.tbMethodCode.Size = New System.Drawing.Size(35, 20)
        Me.tbMethodCode.TabIndex = 68
        Me.tbMethodCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbClinicianName
        '
        Me.tbClinicianName.BackColor = System.Drawing.SystemColors.Window
        Me.tbClinicianName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbClinicianName.Location = New System.Drawing.Point(265, 64)
        Me.tbClinicianName.MaxLength = 48
        Me.tbClinicianName.Name = "tbClinicianName"
        Me.tbClinicianName.ReadOnly = True
        Me.tbClinicianName.Size = New System.Drawing.Size(200, 20)
        Me.tbClinicianName.TabIndex = 64
        '
        'tbSvcName
        '
        Me.tbSvcName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSvcName.Location = New System.Drawing.Point(265, 16)
        Me.tbSvcName.MaxLength = 44
        Me.tbSvcName.Name = "tbSvcName"
        Me.tbSvcName.Size = New System.Drawing.Size(200, 20)
        Me.tbSvcName.TabIndex = 61
        '
        'lblMins
        '
        Me.lblMins.Location = New System.Drawing.Point(475, 16)
        Me.lblMins.Name = "lblMins"
        Me.lblMins.Size = New System.Drawing.Size(73, 20)
        Me.lblMins.TabIndex = 26
        Me.lblMins.Text = "Billing Code:"
        Me.lblMins.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSvcTypeID
        '
        Me.lblSvcTypeID.Location = New System.Drawing.Point(182, 16)
        Me.lblSvcTypeID.Name = "lblSvcTypeID"
        Me.lblSvcTypeID.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcTypeID.TabIndex = 6
        Me.lblSvcTypeID.Text = "Service Type:"
        Me.lblSvcTypeID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ndtpSvcBegin
        '
        Me.ndtpSvcBegin.DateFormat = "MM/dd/yyyy"
        Me.ndtpSvcBegin.Location = New System.Drawing.Point(265, 40)
        Me.ndtpSvcBegin.Name = "ndtpSvcBegin"
        Me.ndtpSvcBegin.Size = New System.Drawing.Size(100, 20)
        Me.ndtpSvcBegin.TabIndex = 62
        '
        'lblDays
        '
        Me.lblDays.Location = New System.Drawing.Point(475, 64)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(73, 20)
        Me.lblDays.TabIndex = 28
        Me.lblDays.Text = "Mandate:"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbMins
        '
        Me.tbMins.InputMask = Nothing
        Me.tbMins.IsDecimalAllowed = False
        Me.tbMins.Location = New System.Drawing.Point(590, 64)
        Me.tbMins.Name = "tbMins"
        Me.tbMins.Size = New System.Drawing.Size(35, 20)
        Me.tbMins.TabIndex = 72
        Me.tbMins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ndtpSvcEnd
        '
        Me.ndtpSvcEnd.DateFormat = "MM/dd/yyyy"
        Me.ndtpSvcEnd.Location = New System.Drawing.Point(366, 40)
        Me.ndtpSvcEnd.Name = "ndtpSvcEnd"
        Me.ndtpSvcEnd.Size = New System.Drawing.Size(100, 20)
        Me.ndtpSvcEnd.TabIndex = 63
        '
        'tbDays
        '
        Me.tbDays.InputMask = Nothing
        Me.tbDays.IsDecimalAllowed = False
        Me.tbDays.Location = New System.Drawing.Point(554, 64)
        Me.tbDays.Name = "tbDays"
        Me.tbDays.Size = New System.Drawing.Size(35, 20)
        Me.tbDays.TabIndex = 71
        Me.tbDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbWeeks
        '
        Me.tbWeeks.InputMask = Nothing
        Me.tbWeeks.IsDecimalAllowed = False
        Me.tbWeeks.Location = New System.Drawing.Point(731, 64)
        Me.tbWeeks.Name = "tbWeeks"
        Me.tbWeeks.Size = New System.Drawing.Size(50, 20)
        Me.tbWeeks.TabIndex = 75
        Me.tbWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSvcBegin
        '
        Me.lblSvcBegin.Location = New System.Drawing.Point(182, 40)
        Me.lblSvcBegin.Name = "lblSvcBegin"
        Me.lblSvcBegin.Size = New System.Drawing.Size(80, 20)
        Me.lblSvcBegin.TabIndex = 22
        Me.lblSvcBegin.Text = "Svc Period:"
        Me.lblSvcBegin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1023, 499)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Close"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(140, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(955, 478)
        Me.TabControl1.TabIndex = 132
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpCptCode)
        Me.TabPage1.Controls.Add(Me.grpSvcCoordTime)
        Me.TabPage1.Controls.Add(Me.UltraExpandableGroupBox1)
        Me.TabPage1.Controls.Add(Me.grpInternalOffice)
        Me.TabPage1.Controls.Add(Me.grpPayableStatus)
        Me.TabPage1.Controls.Add(Me.grpBillableStatus)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(947, 452)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Billing Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpCptCode
        '
        Me.grpCptCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCptCode.Controls.Add(Me.lblProcID1)
        Me.grpCptCode.Controls.Add(Me.cbProcID1)
        Me.grpCptCode.Controls.Add(Me.cbUnit4)
        Me.grpCptCode.Controls.Add(Me.lblUnit1)
        Me.grpCptCode.Controls.Add(Me.lblUnit4)
        Me.grpCptCode.Controls.Add(Me.cbUnit1)
        Me.grpCptCode.Controls.Add(Me.cbProcID4)
        Me.grpCptCode.Controls.Add(Me.lblProcID2)
        Me.grpCptCode.Controls.Add(Me.lblProcID4)
        Me.grpCptCode.Controls.Add(Me.cbProcID2)
        Me.grpCptCode.Controls.Add(Me.cbUnit3)
        Me.grpCptCode.Controls.Add(Me.lblUnit2)
        Me.grpCptCode.Controls.Add(Me.lblUnit3)
        Me.grpCptCode.Controls.Add(Me.cbUnit2)
        Me.grpCptCode.Controls.Add(Me.cbProcID3)
        Me.grpCptCode.Controls.Add(Me.lblProcID3)
        Me.grpCptCode.Location = New System.Drawing.Point(477, 8)
        Me.grpCptCode.Name = "grpCptCode"
        Me.grpCptCode.Size = New System.Drawing.Size(460, 210)
        Me.grpCptCode.TabIndex = 159
        Me.grpCptCode.TabStop = False
        Me.grpCptCode.Text = "CPT Code && Unit"
        '
        'lblProcID1
        '
        Me.lblProcID1.Location = New System.Drawing.Point(6, 17)
        Me.lblProcID1.Name = "lblProcID1"
        Me.lblProcID1.Size = New System.Drawing.Size(72, 23)
        Me.lblProcID1.TabIndex = 146
        Me.lblProcID1.Text = "CPT Code 1:"
        Me.lblProcID1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbProcID1
        '
        Me.cbProcID1.AddBlank = True
        Me.cbProcID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbProcID1.BlankItemText = ""
        Me.cbProcID1.BlankValue = Nothing
        Me.cbProcID1.Data = Nothing
        Me.cbProcID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProcID1.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbProcID1.Location = New System.Drawing.Point(83, 18)
        Me.cbProcID1.Name = "cbProcID1"
        Me.cbProcID1.Size = New System.Drawing.Size(371, 21)
        Me.cbProcID1.TabIndex = 11
        '
        'cbUnit4
        '
        Me.cbUnit4.AddBlank = True
        Me.cbUnit4.BlankItemText = ""
        Me.cbUnit4.BlankValue = Nothing
        Me.cbUnit4.Data = Nothing
        Me.cbUnit4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit4.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbUnit4.Location = New System.Drawing.Point(83, 179)
        Me.cbUnit4.Name = "cbUnit4"
        Me.cbUnit4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbUnit4.Size = New System.Drawing.Size(60, 21)
        Me.cbUnit4.TabIndex = 18
        '
        'lblUnit1
        '
        Me.lblUnit1.Location = New System.Drawing.Point(38, 40)
        Me.lblUnit1.Name = "lblUnit1"
        Me.lblUnit1.Size = New System.Drawing.Size(40, 23)
        Me.lblUnit1.TabIndex = 147
        Me.lblUnit1.Text = "Unit:"
        Me.lblUnit1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnit4
        '
        Me.lblUnit4.Location = New System.Drawing.Point(38, 178)
        Me.lblUnit4.Name = "lblUnit4"
        Me.lblUnit4.Size = New System.Drawing.Size(40, 23)
        Me.lblUnit4.TabIndex = 153
        Me.lblUnit4.Text = "Unit:"
        Me.lblUnit4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbUnit1
        '
        Me.cbUnit1.AddBlank = True
        Me.cbUnit1.BlankItemText = ""
        Me.cbUnit1.BlankValue = Nothing
        Me.cbUnit1.Data = Nothing
        Me.cbUnit1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit1.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbUnit1.Location = New System.Drawing.Point(83, 41)
        Me.cbUnit1.Name = "cbUnit1"
        Me.cbUnit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbUnit1.Size = New System.Drawing.Size(60, 21)
        Me.cbUnit1.TabIndex = 12
        '
        'cbProcID4
        '
        Me.cbProcID4.AddBlank = True
        Me.cbProcID4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbProcID4.BlankItemText = ""
        Me.cbProcID4.BlankValue = Nothing
        Me.cbProcID4.Data = Nothing
        Me.cbProcID4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProcID4.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbProcID4.Location = New System.Drawing.Point(83, 156)
        Me.cbProcID4.Name = "cbProcID4"
        Me.cbProcID4.Size = New System.Drawing.Size(371, 21)
        Me.cbProcID4.TabIndex = 17
        '
        'lblProcID2
        '
        Me.lblProcID2.Location = New System.Drawing.Point(6, 63)
        Me.lblProcID2.Name = "lblProcID2"
        Me.lblProcID2.Size = New System.Drawing.Size(72, 23)
        Me.lblProcID2.TabIndex = 148
        Me.lblProcID2.Text = "CPT Code 2:"
        Me.lblProcID2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProcID4
        '
        Me.lblProcID4.Location = New System.Drawing.Point(6, 155)
        Me.lblProcID4.Name = "lblProcID4"
        Me.lblProcID4.Size = New System.Drawing.Size(72, 23)
        Me.lblProcID4.TabIndex = 152
        Me.lblProcID4.Text = "CPT Code 4:"
        Me.lblProcID4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbProcID2
        '
        Me.cbProcID2.AddBlank = True
        Me.cbProcID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbProcID2.BlankItemText = ""
        Me.cbProcID2.BlankValue = Nothing
        Me.cbProcID2.Data = Nothing
        Me.cbProcID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProcID2.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbProcID2.Location = New System.Drawing.Point(83, 64)
        Me.cbProcID2.Name = "cbProcID2"
        Me.cbProcID2.Size = New System.Drawing.Size(371, 21)
        Me.cbProcID2.TabIndex = 13
        '
        'cbUnit3
        '
        Me.cbUnit3.AddBlank = True
        Me.cbUnit3.BlankItemText = ""
        Me.cbUnit3.BlankValue = Nothing
        Me.cbUnit3.Data = Nothing
        Me.cbUnit3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit3.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbUnit3.Location = New System.Drawing.Point(83, 133)
        Me.cbUnit3.Name = "cbUnit3"
        Me.cbUnit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbUnit3.Size = New System.Drawing.Size(60, 21)
        Me.cbUnit3.TabIndex = 16
        '
        'lblUnit2
        '
        Me.lblUnit2.Location = New System.Drawing.Point(38, 86)
        Me.lblUnit2.Name = "lblUnit2"
        Me.lblUnit2.Size = New System.Drawing.Size(40, 23)
        Me.lblUnit2.TabIndex = 149
        Me.lblUnit2.Text = "Unit:"
        Me.lblUnit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnit3
        '
        Me.lblUnit3.Location = New System.Drawing.Point(38, 132)
        Me.lblUnit3.Name = "lblUnit3"
        Me.lblUnit3.Size = New System.Drawing.Size(40, 23)
        Me.lblUnit3.TabIndex = 151
        Me.lblUnit3.Text = "Unit:"
        Me.lblUnit3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbUnit2
        '
        Me.cbUnit2.AddBlank = True
        Me.cbUnit2.BlankItemText = ""
        Me.cbUnit2.BlankValue = Nothing
        Me.cbUnit2.Data = Nothing
        Me.cbUnit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnit2.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbUnit2.Location = New System.Drawing.Point(83, 87)
        Me.cbUnit2.Name = "cbUnit2"
        Me.cbUnit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbUnit2.Size = New System.Drawing.Size(60, 21)
        Me.cbUnit2.TabIndex = 14
        '
        'cbProcID3
        '
        Me.cbProcID3.AddBlank = True
        Me.cbProcID3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbProcID3.BlankItemText = ""
        Me.cbProcID3.BlankValue = Nothing
        Me.cbProcID3.Data = Nothing
        Me.cbProcID3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProcID3.Items.AddRange(New Object() { _
            "", "", "", "", "", "", "", "", "", "", _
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
        Me.cbProcID3.Location = New System.Drawing.Point(83, 110)
        Me.cbProcID3.Name = "cbProcID3"
        Me.cbProcID3.Size = New System.Drawing.Size(371, 21)
        Me.cbProcID3.TabIndex = 15
        '
        'lblProcID3
        '
        Me.lblProcID3.Location = New System.Drawing.Point(6, 109)
        Me.lblProcID3.Name = "lblProcID3"
    End Sub

End Class
