' Loads one Service row into the service edit controls, resets the IFSP header and service panels
' to their defaults, and validates and saves IFSP data through a stored procedure. Each save
' button runs a check function first and calls the matching save only when that check returns
' True. Each check stops at the first failing field, shows a message and focuses that field.
' Service_FormShow copies the row, then sets detail-button enablement from the referring and
' clinician ID boxes it just filled, and calls Service_ResetButtons last. Service_FormClear seeds
' those ID boxes with "1", which the load logic reads as no referring party or clinician.
' IFSP_FormSave uses IfspAddMode to choose between an insert ID of 0 and the shown ID, and leaves
' add mode once a positive ID comes back.
Imports System.Data.SqlClient

Partial Public Class Child_IFSPService
    Inherits Form
#Region "Subroutines"
    ''' <summary>
    ''' The query matches on ServiceID, and oServiceID is a Long, so its text is plain digits. If no
    ''' row matches, the controls keep their earlier values, and the button logic further down works
    ''' on whatever ID text is already shown.
    ''' </summary>
    Private Sub Service_FormShow(ByVal oServiceID As Long)
        Dim myConnection As SqlConnection = Nothing
        Dim myReader As SqlDataReader = Nothing
        Try
            Dim mySelect As String
            Dim myCommand As SqlCommand

            mySelect = "SELECT * "
            mySelect += " FROM [Service] "
            mySelect += " WHERE [ServiceID] = " & oServiceID.ToString
            myConnection = New SqlConnection(gConStr)
            myConnection.Open()
            myCommand = New SqlCommand(mySelect, myConnection)
            myReader = myCommand.ExecuteReader()
            ' Only the first row returned is read into the form.
            If myReader.Read Then
                tbServiceID.Text = myReader("ServiceID").ToString
                txtSvcName2.Text = myReader("SvcName").ToString
                ' ClinicianName fills two boxes: this one and tbClinicianName further down.
                txtTherapistName2.Text = myReader("ClinicianName").ToString
                ' These combos are set by value, so each must already be bound to a list whose
                ' value member holds the matching column value for the right entry to be selected.
                cbSvcTypeID.SelectedValue = myReader("SvcTypeID")
                cbMethodID.SelectedValue = myReader("MethodID")
                cbLocationID.SelectedValue = myReader("LocationID")

                ' The IsDate guard leaves the date control unchanged for NULL or non-date values.
                ' "{0:d}" gives the current culture's short date, so 1 October 2015 shows as
                ' 10/1/2015 under en-US.
                If IsDate(myReader("SvcBegin")) Then
                    ndtpSvcBegin.Text = String.Format("{0:d}", myReader("SvcBegin"))
                End If
                If IsDate(myReader("SvcEnd")) Then
                    ndtpSvcEnd.Text = String.Format("{0:d}", myReader("SvcEnd"))
                End If
                tbDays.Text = myReader("Days").ToString
                tbMins.Text = myReader("Mins").ToString
                tbWeeks.Text = myReader("Weeks").ToString
                tbUnits.Text = myReader("Units").ToString
                tbUnitsUsed.Text = myReader("UnitsUsed").ToString
                tbBillingRate.Text = myReader("BillingRate").ToString
                cbFrequencyID.SelectedValue = myReader("FrequencyID")
                cbStatus.SelectedValue = myReader("Status")
                tbNyeisAuthNum.Text = myReader("NyeisAuthNum").ToString
                tbAuthNum.Text = myReader("AuthNum").ToString
                cbDiagID1.SelectedValue = myReader("DiagID1")
                cbDiagID2.SelectedValue = myReader("DiagID2")
                cbDiag10ID1.SelectedValue = myReader("Diag10ID1")
                cbDiag10ID2.SelectedValue = myReader("Diag10ID2")
                tbReferringID.Text = myReader("ReferringID").ToString
                tbReferringName.Text = myReader("ReferringName").ToString
                tbClinicianID.Text = myReader("ClinicianID").ToString
                tbClinicianName.Text = myReader("ClinicianName").ToString

                If IsDate(myReader("AssignmentBegin")) Then
                    ndtpAssignmentBegin.Text = String.Format("{0:d}", myReader("AssignmentBegin"))
                End If
                If IsDate(myReader("AssignmentEnd")) Then
                    ndtpAssignmentEnd.Text = String.Format("{0:d}", myReader("AssignmentEnd"))
                End If
                tbPayableRate.Text = myReader("PayableRate").ToString
                cbRateChangeID.SelectedValue = myReader("RateChangeID")
                cbRateExtraID.SelectedValue = myReader("RateExtraID")
                ' The bit columns are converted with CBool straight into the check boxes.
                cbHoldPayment.Checked = CBool(myReader("HoldPayment"))
                cbPrescription.Checked = CBool(myReader("Prescription"))

                If IsDate(myReader("PrescriptionStart")) Then
                    ndtpPrescriptionStart.Text = String.Format("{0:d}", myReader("PrescriptionStart"))
                End If
                If IsDate(myReader("PrescriptionEnd")) Then
                    ndtpPrescriptionEnd.Text = String.Format("{0:d}", myReader("PrescriptionEnd"))
                End If
                tbSvcNote.Text = myReader("Note").ToString
            End If
            ' The reader and connection are closed as soon as the row has been copied. The Finally
            ' block closes them again, which both ADO.NET types allow without error.
            myReader.Close()
            myConnection.Close()

            ' Enable Referring/Therapist Details button based on service type
            '-----------------------------------------------------------------
            If CLng(tbReferringID.Text) <= 1 Then
                ' A referring ID of 1 or lower counts as none, which matches the "1" that
                ' Service_FormClear writes, so all three referring-related buttons are turned off.
                btnReferringDetails.Enabled = False
                btnUpdatePTOTOpra.Enabled = False
                btnUpdateSLPOpra.Enabled = False
            Else
                btnReferringDetails.Enabled = True
                ' The first letter of the service type's SelectedText picks the OPRA update
                ' button. For example, text starting with "H" or "I" enables btnUpdatePTOTOpra,
                ' "N" enables btnUpdateSLPOpra, and any other letter leaves both off.
                If cbSvcTypeID.SelectedText.Substring(0, 1) = "H" Or cbSvcTypeID.SelectedText.Substring(0, 1) = "I" Then
                    btnUpdatePTOTOpra.Enabled = True
                    btnUpdateSLPOpra.Enabled = False
                ElseIf cbSvcTypeID.SelectedText.Substring(0, 1) = "N" Then
                    btnUpdatePTOTOpra.Enabled = False
                    btnUpdateSLPOpra.Enabled = True
                Else
                    btnUpdatePTOTOpra.Enabled = False
                    btnUpdateSLPOpra.Enabled = False
                End If
            End If

            ' Only an ID of exactly 1 disables btnTherapistDetails. Any other value, including 0,
            ' enables it, unlike the "<= 1" test used for the referring ID.
            If CLng(tbClinicianID.Text) = 1 Then
                btnTherapistDetails.Enabled = False
            Else
                btnTherapistDetails.Enabled = True
            End If

            ' Service_ResetButtons is reached only when the load and the enablement logic above
            ' finish without an exception.
            Call Service_ResetButtons()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            If myReader IsNot Nothing Then myReader.Close()
            If myConnection IsNot Nothing Then myConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each combo goes back to index 0, its first entry, so every combo here needs at least one
    ''' item. Otherwise the assignment throws, and the exception text is shown. lblNoteCount is
    ''' reset to "0", while lblIFSPCount is blanked.
    ''' </summary>
    Private Sub IFSP_FormClear()
        Try
            ' Form Header
            '------------
            tbIfspid.Text = ""
            cbIFSPType.SelectedIndex = 0
            cbSvcCoordID.SelectedIndex = 0
            ndtpDateReceivedIFSP.Text = ""
            ndtpDateEffective.Text = ""
            ndtpDateEnd.Text = ""
            ndtpDateDischarged.Text = ""
            cbBillingWaiver.Checked = False
            cbPending.Checked = False
            ndtpDateReview.Text = ""
            cbReviewCompleted.Checked = False
            cbRenewalCompleted.Checked = False
            cbFap.Checked = False
            cbCPSEApproved.Checked = False
            ndtpOriginalEffectiveDate.Text = ""

            ' Tab 4 Summary
            '--------------
            ndtpM6DateApproved.Text = ""
            ndtpM6DateConsent.Text = ""
            ndtpM12DateApproved.Text = ""
            ndtpM12DateConsent.Text = ""

            'Tab 5 Progress Report
            '----------------------
            ndtpProgRpt3mDue.Text = ""
            ndtpProgRpt6mDue.Text = ""
            ndtpProgRpt9mDue.Text = ""
            ndtpProgRpt12mDue.Text = ""

            'Tab 6 IFSP Note
            '----------------
            tbIfspNote.Text = ""

            ' Summary/Services Tab
            '---------------------
            lblIFSPCount.Text = ""
            lblNoteCount.Text = "0"

            ' Both buttons start disabled after a clear.
            btnSvcCoordDetails.Enabled = False
            btnCalDueDate.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the service panel back to an empty state before a new service is entered. tbActualUsed
    ''' and tbUnitAvailable are cleared here, although Service_FormShow does not fill them.
    ''' </summary>
    Private Sub Service_FormClear()
        Try
            tbServiceID.Text = ""
            txtSvcName2.Text = ""
            txtTherapistName2.Text = ""
            cbSvcTypeID.SelectedIndex = 0
            cbMethodID.SelectedIndex = 0
            cbLocationID.SelectedIndex = 0

            ndtpSvcBegin.Text = ""
            ndtpSvcEnd.Text = ""
            tbDays.Text = ""
            tbMins.Text = ""
            tbWeeks.Text = ""
            tbUnits.Text = ""
            tbUnitsUsed.Text = ""
            tbBillingRate.Text = ""
            tbActualUsed.Text = ""
            tbUnitAvailable.Text = ""
            cbFrequencyID.SelectedIndex = 0

            cbStatus.SelectedIndex = 0

            tbNyeisAuthNum.Text = ""
            tbAuthNum.Text = ""

            cbDiagID1.SelectedIndex = 0
            cbDiagID2.SelectedIndex = 0
            cbDiag10ID1.SelectedIndex = 0
            cbDiag10ID2.SelectedIndex = 0

            ' The ID boxes get "1" rather than "" so that later CLng conversions succeed, and so
            ' that 1 is read as "no referring party or clinician".
            tbReferringID.Text = "1"
            tbReferringName.Text = ""
            tbClinicianID.Text = "1"
            tbClinicianName.Text = ""
            ndtpAssignmentBegin.Text = ""
            ndtpAssignmentEnd.Text = ""
            tbPayableRate.Text = ""

            cbRateChangeID.SelectedIndex = 0
            cbRateExtraID.SelectedIndex = 0

            cbHoldPayment.Checked = False
            cbPrescription.Checked = False
            ndtpPrescriptionStart.Text = ""
            ndtpPrescriptionEnd.Text = ""
            tbSvcNote.Text = ""

            lblSvcCount.Text = ""

            ' btnClone and btnTherapistDetails are disabled here, but btnReferringDetails is not
            ' touched.
            btnClone.Enabled = False
            btnTherapistDetails.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region
#Region "btnClose"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region
#Region "btnSave"
    ''' <summary>
    ''' Saving runs in two steps: IFSP_FormCheck must return True before IFSP_FormSave writes
    ''' anything.
    ''' </summary>
    Private Sub btnSaveIFSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveIFSP.Click
        Try
            If IFSP_FormCheck() Then
                IFSP_FormSave()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Exit Function returns the function's own default result, which is False. A failed field, an
    ''' exception and the normal path before myCheck = True therefore all give False.
    ''' </summary>
    Private Function IFSP_FormCheck() As Boolean
        Dim myCheck As Boolean
        Try
            myCheck = False
            ' Only the effective and end dates are required. Every other IFSP date is optional and
            ' is sent as NULL when blank.
            If Not IsDate(ndtpDateEffective.Text) Then
                MessageBox.Show("Please enter a valid start date...")
                ndtpDateEffective.Focus()
                Exit Function
            End If
            If Not IsDate(ndtpDateEnd.Text) Then
                MessageBox.Show("Please enter a valid end date...")
                ndtpDateEnd.Focus()
                Exit Function
            End If

            myCheck = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        Return myCheck
    End Function
    ''' <summary>
    ''' Sends every IFSP header field to sp_EI_Combined_IFSP_Update in one call and reads back the
    ''' record ID the procedure returns.
    ''' </summary>
    Private Sub IFSP_FormSave()
        Dim myConnection As New SqlConnection
        Try
            Dim mySP As String
            Dim myReturnedID As Long = 0
            Dim myCommand As New SqlCommand

            mySP = "sp_EI_Combined_IFSP_Update"
            myConnection.ConnectionString = gConStr
            myCommand.Connection = myConnection
            ' A CommandTimeout of 0 lets the procedure run with no time limit.
            myCommand.CommandTimeout = 0
            myCommand.CommandType = CommandType.StoredProcedure
            myCommand.CommandText = mySP

            myConnection.Open()

            ' In add mode the ID sent is 0. Otherwise tbIfspid must hold a number, or CLng throws
            ' and the save is reported as an exception.
            If IfspAddMode = True Then
                myCommand.Parameters.Add("@IFSPID", SqlDbType.BigInt).Value = 0L
            Else
                myCommand.Parameters.Add("@IFSPID", SqlDbType.BigInt).Value = CLng(tbIfspid.Text)
            End If

            myCommand.Parameters.Add("@ChildID", SqlDbType.BigInt).Value = CLng(tbChildID.Text)
            myCommand.Parameters.Add("@IFSPType", SqlDbType.Int).Value = CInt(cbIFSPType.SelectedValue)
            myCommand.Parameters.Add("@SvcCoordID", SqlDbType.BigInt).Value = CLng(cbSvcCoordID.SelectedValue)

            ' Each date follows the same pattern: text that IsDate accepts is parsed into a
            ' DateTime, while blank or invalid text becomes DBNull so the procedure gets NULL.
            If IsDate(ndtpDateReceivedIFSP.Text) Then
                myCommand.Parameters.Add("@DateReceivedIFSP", SqlDbType.DateTime).Value = DateTime.Parse(ndtpDateReceivedIFSP.Text)
            Else
                myCommand.Parameters.Add("@DateReceivedIFSP", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpDateEffective.Text) Then
                myCommand.Parameters.Add("@DateEffective", SqlDbType.DateTime).Value = DateTime.Parse(ndtpDateEffective.Text)
            Else
                myCommand.Parameters.Add("@DateEffective", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpDateEnd.Text) Then
                myCommand.Parameters.Add("@DateEnd", SqlDbType.DateTime).Value = DateTime.Parse(ndtpDateEnd.Text)
            Else
                myCommand.Parameters.Add("@DateEnd", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpDateDischarged.Text) Then
                myCommand.Parameters.Add("@DateDischarged", SqlDbType.DateTime).Value = DateTime.Parse(ndtpDateDischarged.Text)
            Else
                myCommand.Parameters.Add("@DateDischarged", SqlDbType.DateTime).Value = System.DBNull.Value
            End If

            If IsDate(ndtpProgRpt3mDue.Text) Then
                myCommand.Parameters.Add("@ProgRpt3mDue", SqlDbType.DateTime).Value = DateTime.Parse(ndtpProgRpt3mDue.Text)
            Else
                myCommand.Parameters.Add("@ProgRpt3mDue", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpProgRpt6mDue.Text) Then
                myCommand.Parameters.Add("@ProgRpt6mDue", SqlDbType.DateTime).Value = DateTime.Parse(ndtpProgRpt6mDue.Text)
            Else
                myCommand.Parameters.Add("@ProgRpt6mDue", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpProgRpt9mDue.Text) Then
                myCommand.Parameters.Add("@ProgRpt9mDue", SqlDbType.DateTime).Value = DateTime.Parse(ndtpProgRpt9mDue.Text)
            Else
                myCommand.Parameters.Add("@ProgRpt9mDue", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpProgRpt12mDue.Text) Then
                myCommand.Parameters.Add("@ProgRpt12mDue", SqlDbType.DateTime).Value = DateTime.Parse(ndtpProgRpt12mDue.Text)
            Else
                myCommand.Parameters.Add("@ProgRpt12mDue", SqlDbType.DateTime).Value = System.DBNull.Value
            End If

            If IsDate(ndtpM6DateApproved.Text) Then
                myCommand.Parameters.Add("@M6DateApproved", SqlDbType.DateTime).Value = DateTime.Parse(ndtpM6DateApproved.Text)
            Else
                myCommand.Parameters.Add("@M6DateApproved", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpM6DateConsent.Text) Then
                myCommand.Parameters.Add("@M6DateConsent", SqlDbType.DateTime).Value = DateTime.Parse(ndtpM6DateConsent.Text)
            Else
                myCommand.Parameters.Add("@M6DateConsent", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpM12DateApproved.Text) Then
                myCommand.Parameters.Add("@M12DateApproved", SqlDbType.DateTime).Value = DateTime.Parse(ndtpM12DateApproved.Text)
            Else
                myCommand.Parameters.Add("@M12DateApproved", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpM12DateConsent.Text) Then
                myCommand.Parameters.Add("@M12DateConsent", SqlDbType.DateTime).Value = DateTime.Parse(ndtpM12DateConsent.Text)
            Else
                myCommand.Parameters.Add("@M12DateConsent", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            If IsDate(ndtpDateReview.Text) Then
                myCommand.Parameters.Add("@DateReview", SqlDbType.DateTime).Value = DateTime.Parse(ndtpDateReview.Text)
            Else
                myCommand.Parameters.Add("@DateReview", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            ' The check boxes map directly onto bit parameters as True or False.
            myCommand.Parameters.Add("@ReviewCompleted", SqlDbType.Bit).Value = cbReviewCompleted.Checked
            myCommand.Parameters.Add("@BillingWaiver", SqlDbType.Bit).Value = cbBillingWaiver.Checked
            myCommand.Parameters.Add("@Pending", SqlDbType.Bit).Value = cbPending.Checked
            myCommand.Parameters.Add("@RenewalCompleted", SqlDbType.Bit).Value = cbRenewalCompleted.Checked
            myCommand.Parameters.Add("@Fap", SqlDbType.Bit).Value = cbFap.Checked
            myCommand.Parameters.Add("@CPSEApproved", SqlDbType.Bit).Value = cbCPSEApproved.Checked
            If IsDate(ndtpOriginalEffectiveDate.Text) Then
                myCommand.Parameters.Add("@OriginalEffectiveDate", SqlDbType.DateTime).Value = DateTime.Parse(ndtpOriginalEffectiveDate.Text)
            Else
                myCommand.Parameters.Add("@OriginalEffectiveDate", SqlDbType.DateTime).Value = System.DBNull.Value
            End If
            ' A non-blank note is trimmed in the text box as well as in the parameter. For
            ' example, "  hi " becomes "hi" in both places. An all-blank note leaves the box as it
            ' is and sends an empty string.
            If tbIfspNote.Text.Trim <> "" Then
                tbIfspNote.Text = tbIfspNote.Text.Trim
            End If
            myCommand.Parameters.Add("@Note", SqlDbType.NVarChar).Value = tbIfspNote.Text.Trim
            myCommand.Parameters.Add("@UserName", SqlDbType.NVarChar).Value = gUserName.ToString

            ' ExecuteScalar returns the first column of the first row. If no row comes back, the
            ' result is Nothing, which CLng turns into 0, so the save is reported as failed below.
            myReturnedID = CLng(myCommand.ExecuteScalar())
            myConnection.Close()

            ' Pending UI messages are processed before the result is acted on.
            Application.DoEvents()

            If myReturnedID > 0 Then
                If IfspAddMode Then
                    ' NewIFSPID is set before the list box is reloaded for this child, and
                    ' IfspAddMode is cleared only after that reload. Saves in update mode skip
                    ' this block and go straight to IFSP_ResetButtons.
                    NewIFSPID = myReturnedID
                    IFSP_LoadListbox(CLng(tbChildID.Text))
                    IfspAddMode = False
                End If
                IFSP_ResetButtons()
            Else
                ' A zero or negative ID leaves IfspAddMode unchanged, so a retry sends 0 again as
                ' a new record.
                MessageBox.Show("Error saving data... try again")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
            ' The connection is closed on every path, including after an exception. This second
            ' Close after a successful save is allowed.
            myConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saving a service follows the same two steps: Service_FormCheck has to pass before
    ''' Service_FormSave runs.
    ''' </summary>
    Private Sub btnSaveSvc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSvc.Click
        Try
            If Service_FormCheck() Then
                Service_FormSave()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order: service type, dates, authorization number, diagnosis codes,
    ''' then minutes. The date-dependent rules rely on the earlier IsDate check, because
    ''' CDate(ndtpSvcBegin.Text) would throw otherwise.
    ''' </summary>
    Private Function Service_FormCheck() As Boolean
        Dim myCheck As Boolean
        Try
            myCheck = False
            ' Index 0 is the first combo entry and counts as no selection.
            If cbSvcTypeID.SelectedIndex = 0 Then
                MessageBox.Show("Please select a service type...")
                cbSvcTypeID.Focus()
                Exit Function
            End If
            If Not IsDate(ndtpSvcBegin.Text) Then
                MessageBox.Show("Please enter a valid start date...")
                ndtpSvcBegin.Focus()
                Exit Function
            End If
            If Not IsDate(ndtpSvcEnd.Text) Then
                MessageBox.Show("Please enter a valid end date...")
                ndtpSvcEnd.Focus()
                Exit Function
            End If
            ' The cutoff strings are parsed by CDate under the current culture, and the comparison
            ' is strict. Under en-US, a begin date of 1/1/2014 needs no auth number, but 1/2/2014
            ' does.
            If Not IsNumeric(tbNyeisAuthNum.Text) And CDate(ndtpSvcBegin.Text) > CDate("1/1/2014") Then
                MessageBox.Show("Please enter Service Auth # ...")
                tbNyeisAuthNum.Focus()
                Exit Function
            End If
            ' ICD-9 is required only for begin dates strictly after 1/1/2014 and strictly before
            ' 10/1/2015. For example, 9/30/2015 needs it, 10/1/2015 does not.
            If cbDiagID1.SelectedIndex = 0 And CDate(ndtpSvcBegin.Text) > CDate("1/1/2014") And CDate(ndtpSvcBegin.Text) < CDate("10/1/2015") Then
                MessageBox.Show("Please enter ICD-9 Code ...")
                cbDiagID1.Focus()
                Exit Function
            End If
            ' ICD-10 is required from 10/1/2015 inclusive, so the two diagnosis windows meet at
            ' that date with no gap. A begin date on or before 1/1/2014 needs neither code.
            If cbDiag10ID1.SelectedIndex = 0 And CDate(ndtpSvcBegin.Text) >= CDate("10/1/2015") Then
                MessageBox.Show("Please enter ICD-10 Code ...")
                cbDiag10ID1.Focus()
                Exit Function
            End If

            ' Only the upper bound is checked, so 60 passes and 61 fails. Blank or non-numeric
            ' text makes CInt throw, which is caught and makes the check return False.
            If CInt(tbMins.Text) > 60 Then
                MessageBox.Show("Mandate minute is out of range... ")
                tbMins.Focus()
                Exit Function
            End If

            myCheck = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        Return myCheck
    End Function
#End Region
End Class
