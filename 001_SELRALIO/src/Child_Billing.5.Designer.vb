Partial Class Child_Billing
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4Note.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.UltraGrid4Note.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4Note.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4Note.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4Note.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid4Note.Location = New System.Drawing.Point(3, 16)
        Me.UltraGrid4Note.Name = "UltraGrid4Note"
        Me.UltraGrid4Note.Size = New System.Drawing.Size(924, 257)
        Me.UltraGrid4Note.TabIndex = 53
        Me.UltraGrid4Note.Text = "NoteHistory"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpMissedSession)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(947, 452)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Missed Session"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'grpMissedSession
        '
        Me.grpMissedSession.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMissedSession.Controls.Add(Me.UltraGrid4MissedSession)
        Me.grpMissedSession.Location = New System.Drawing.Point(8, 8)
        Me.grpMissedSession.Name = "grpMissedSession"
        Me.grpMissedSession.Size = New System.Drawing.Size(930, 435)
        Me.grpMissedSession.TabIndex = 96
        Me.grpMissedSession.TabStop = False
        Me.grpMissedSession.Text = "Missed Session History (Read Only)"
        '
        'UltraGrid4MissedSession
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraGrid4MissedSession.DisplayLayout.Appearance = Appearance2
        Me.UltraGrid4MissedSession.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4MissedSession.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4MissedSession.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4MissedSession.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.UltraGrid4MissedSession.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraGrid4MissedSession.DisplayLayout.GroupByBox.Hidden = True
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid4MissedSession.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.UltraGrid4MissedSession.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid4MissedSession.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid4MissedSession.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid4MissedSession.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.UltraGrid4MissedSession.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid4MissedSession.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4MissedSession.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid4MissedSession.DisplayLayout.Override.CellAppearance = Appearance9
        Me.UltraGrid4MissedSession.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        Me.UltraGrid4MissedSession.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid4MissedSession.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance12.TextHAlignAsString = "Left"
        Me.UltraGrid4MissedSession.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.UltraGrid4MissedSession.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid4MissedSession.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid4MissedSession.DisplayLayout.Override.RowAppearance = Appearance11
        Me.UltraGrid4MissedSession.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid4MissedSession.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.UltraGrid4MissedSession.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraGrid4MissedSession.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid4MissedSession.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.UltraGrid4MissedSession.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid4MissedSession.Location = New System.Drawing.Point(3, 16)
        Me.UltraGrid4MissedSession.Name = "UltraGrid4MissedSession"
        Me.UltraGrid4MissedSession.Size = New System.Drawing.Size(924, 416)
        Me.UltraGrid4MissedSession.TabIndex = 53
        '
        'lstSvcDate
        '
        Me.lstSvcDate.FormatString = "MM/dd/yyyy"
        Me.lstSvcDate.FormattingEnabled = True
        Me.lstSvcDate.Location = New System.Drawing.Point(10, 22)
        Me.lstSvcDate.Name = "lstSvcDate"
        Me.lstSvcDate.Size = New System.Drawing.Size(120, 472)
        Me.lstSvcDate.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(866, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 32
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(942, 500)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 33
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(1018, 500)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 34
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Visible = False
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(755, 500)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(110, 23)
        Me.btnAddNew.TabIndex = 31
        Me.btnAddNew.Text = "Add New Svc Date"
        Me.btnAddNew.Visible = False
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(70, 500)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(60, 20)
        Me.lblCount.TabIndex = 175
        Me.lblCount.Text = "Count"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpBilling
        '
        Me.grpBilling.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBilling.Controls.Add(Me.btnClone)
        Me.grpBilling.Controls.Add(Me.lblValidateBilling)
        Me.grpBilling.Controls.Add(Me.lblValidateOutcome)
        Me.grpBilling.Controls.Add(Me.btnClose)
        Me.grpBilling.Controls.Add(Me.Label27)
        Me.grpBilling.Controls.Add(Me.lblNoteCount)
        Me.grpBilling.Controls.Add(Me.Label22)
        Me.grpBilling.Controls.Add(Me.lblCount)
        Me.grpBilling.Controls.Add(Me.btnAddNew)
        Me.grpBilling.Controls.Add(Me.btnDelete)
        Me.grpBilling.Controls.Add(Me.btnCancel)
        Me.grpBilling.Controls.Add(Me.btnSave)
        Me.grpBilling.Controls.Add(Me.lstSvcDate)
        Me.grpBilling.Controls.Add(Me.TabControl1)
        Me.grpBilling.Location = New System.Drawing.Point(10, 320)
        Me.grpBilling.Name = "grpBilling"
        Me.grpBilling.Size = New System.Drawing.Size(1104, 532)
        Me.grpBilling.TabIndex = 133
        Me.grpBilling.TabStop = False
        Me.grpBilling.Text = "List of Service Dates"
        '
        'btnClone
        '
        Me.btnClone.Location = New System.Drawing.Point(626, 500)
        Me.btnClone.Name = "btnClone"
        Me.btnClone.Size = New System.Drawing.Size(100, 23)
        Me.btnClone.TabIndex = 176
        Me.btnClone.Text = "Clone For Re-bill"
        Me.btnClone.Visible = False
        '
        'lblValidateBilling
        '
        Me.lblValidateBilling.AutoSize = True
        Me.lblValidateBilling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidateBilling.ForeColor = System.Drawing.Color.Red
        Me.lblValidateBilling.Location = New System.Drawing.Point(300, 497)
        Me.lblValidateBilling.Name = "lblValidateBilling"
        Me.lblValidateBilling.Size = New System.Drawing.Size(118, 13)
        Me.lblValidateBilling.TabIndex = 180
        Me.lblValidateBilling.Text = "Validate Outcome 1"
        '
        'lblValidateOutcome
        '
        Me.lblValidateOutcome.AutoSize = True
        Me.lblValidateOutcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidateOutcome.ForeColor = System.Drawing.Color.Red
        Me.lblValidateOutcome.Location = New System.Drawing.Point(300, 514)
        Me.lblValidateOutcome.Name = "lblValidateOutcome"
        Me.lblValidateOutcome.Size = New System.Drawing.Size(118, 13)
        Me.lblValidateOutcome.TabIndex = 179
        Me.lblValidateOutcome.Text = "Validate Outcome 2"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(154, 500)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 20)
        Me.Label27.TabIndex = 178
        Me.Label27.Text = "Internal Notes:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNoteCount
        '
        Me.lblNoteCount.Location = New System.Drawing.Point(251, 500)
        Me.lblNoteCount.Name = "lblNoteCount"
        Me.lblNoteCount.Size = New System.Drawing.Size(60, 20)
        Me.lblNoteCount.TabIndex = 177
        Me.lblNoteCount.Text = "Count"
        Me.lblNoteCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 500)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 20)
        Me.Label22.TabIndex = 176
        Me.Label22.Text = "Svc Dates:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Child_Billing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1142, 878)
        Me.Controls.Add(Me.grpBilling)
        Me.Controls.Add(Me.grpService)
        Me.Controls.Add(Me.grpIFSP)
        Me.Controls.Add(Me.ChildInfoBox)
        Me.MinimumSize = New System.Drawing.Size(1140, 858)
        Me.Name = "Child_Billing"
        Me.RightToLeftLayout = True
        Me.Text = "Billing Details"
        Me.ChildInfoBox.ResumeLayout(False)
        Me.ChildInfoBox.PerformLayout()
        Me.grpIFSP.ResumeLayout(False)
        Me.grpIFSP.PerformLayout()
        Me.grpService.ResumeLayout(False)
        Me.grpService.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpCptCode.ResumeLayout(False)
        Me.grpSvcCoordTime.ResumeLayout(False)
        CType(Me.grdSCBillTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.grdSCNoteTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInternalOffice.ResumeLayout(False)
        Me.grpInternalOffice.PerformLayout()
        CType(Me.UltraGrid4InvoiceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid4NoteWithVoid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPayableStatus.ResumeLayout(False)
        Me.grpPayableStatus.PerformLayout()
        Me.grpBillableStatus.ResumeLayout(False)
        Me.grpBillableStatus.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpPaymentHistory.ResumeLayout(False)
        Me.grpPaymentHistory.PerformLayout()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.grpRemittance.ResumeLayout(False)
        Me.grpRemittance.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.grpInsertNote.ResumeLayout(False)
        Me.grpInsertNote.PerformLayout()
        Me.grpNoteHistory.ResumeLayout(False)
        CType(Me.UltraGrid4Note, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.grpMissedSession.ResumeLayout(False)
        CType(Me.UltraGrid4MissedSession, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBilling.ResumeLayout(False)
        Me.grpBilling.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
