' Drives a vehicle level and pressure calibration dialog for an ECU reached through an adapter
' API. On load the form resets its saved-level labels, shows a one-time safety prompt and calls
' ConnectToECU. ConnectToECU connects, opens a default diagnostic session, checks the part number
' and reads three status bytes that decide which axle activation buttons may be used.
' btnSteps_Click then walks the height calibration by the button's caption: security access,
' saving normal, upper and lower levels through ECU routines, and a final plausibility check that
' reloads the form on failure. btnPressureCal_Click runs a separate two-step pressure calibration.
' Shared flags such as boolGainedSecAccess, boolMidCal and boolPrompted carry state between the
' handlers.
Imports System.Threading

Partial Public Class frmCalibrate
    Inherits System.Windows.Forms.Form

    'Dim delegate for threading
    Public Delegate Sub UpdateCurrentData_Delegate(ByVal s As String, ByVal oObj As Control)

    'Dim delegate for updating status
    Public Delegate Sub UpdateStatus_Delegate(ByVal s As String, ByVal nCode As Integer)

    'Dim return variable from API

    'Dim boolean value for connection

    'Dim variable for thread timer

    'Connect to ECU
    Public Function ConnectToECU() As Integer

        'Reset variables
        richtxtSubHeader.Text = ""
        ' Disabling the whole form blocks clicks while the blocking adapter calls run. Every exit
        ' path re-enables it, through the early return, the success branch or the bSuccess check
        ' at the end.
        Me.Enabled = False
        lblStatus.Text = "Connecting to ECU.."
        lblStatus.Refresh()

        ' Connect to the adapter
        nRet = apiConnect(sAdapter, 250, 4)

        Dim bSuccess As Boolean

        ' Results below zero or above 128 count as a failed connection. For example, a result of
        ' 200 takes this branch and the function returns -1, so frmCalibrate_Load closes the form.
        If nRet < 0 Or nRet > 128 Then
            UpdateStatus("Connect", nRet)
            lblStatus.Text = "Unable to connect to adapter."
            MsgBox("Unable to connect to adapter.")
            nRet = -1
        Else

            ' bConnected is set as soon as the adapter answers, even if the diagnostic session or
            ' a later read then fails.
            bConnected = True

            ' Start a default diagnostic session
            nRet = apiStartDiagSession(gnDiagSessionDefault)

            ' On this failure and the later ones nRet stays negative and is returned unchanged,
            ' which frmCalibrate_Load treats as a reason to close the form.
            If nRet < 0 Then
                UpdateStatus("StartDiagSession Default", nRet)
                lblStatus.Text = "Unable to connect to ECU."
                MsgBox("Unable to connect to ECU.")
            Else
                ' Read production data so we can display part number
                Dim ProductionData As New MirabexProductionData

                ' ProductionData is filled by this call; only sProductNumber is used below.
                nRet = apiReadProductionData(ProductionData)
                If nRet < 0 Then
                    UpdateStatus("ReadProductionData", nRet)
                    lblStatus.Text = "Unable to read ECU production data."
                    MsgBox("Unable to read ECU production data.")
                Else

                    ' The status text is written before the part number check, so it still shows
                    ' the part number when the next test rejects the ECU.
                    lblStatus.Text = String.Format("Connected to Part Number: {0} - Start Calibration!", ProductionData.sProductNumber)

                    ' Any product number other than this exact string is rejected with -1 after
                    ' re-enabling the form; the comparison is an exact string match with no
                    ' trimming.
                    If ProductionData.sProductNumber <> "4461703000" Then
                        ' Warn the user and exit
                        MsgBox("A 24V ECU is connected." + Chr(13) + "" + Chr(13) + "Please perform calibration within the diagnostics software.")
                        Me.Enabled = True
                        Return -1
                    End If

                    Dim ECUData(3) As Byte
                    Dim ECUStatus, LSSS, FSS As String

                    ' ECUData is redimensioned to a single element, and the same buffer is reused
                    ' for all three reads; only ECUData(0) is used after each one.
                    ReDim ECUData(0)

                    'Read ECU status via ECU details, LSSS and FSS
                    nRet = apiReadByLocalID(1, ECUData, 48)
                    ' The status bytes are read in turn with the values 48, 49 and 52. The first
                    ' failure stops the chain, leaves bSuccess False and returns the negative
                    ' result.
                    If nRet < 0 Then
                        UpdateStatus("ReadByLocalID", nRet)
                        lblStatus.Text = "Unable to read ECU data."
                    Else
                        ' Convert.ToString with base 2 drops leading zeros, so PadLeft restores a
                        ' fixed 8-character string whose position 1 is the highest bit and
                        ' position 8 the lowest. For example, byte 5 gives "101" and then
                        ' "00000101".
                        ECUStatus = Convert.ToString(ECUData(0), 2).PadLeft(8, "0"c)

                        nRet = apiReadByLocalID(1, ECUData, 49)
                        If nRet < 0 Then
                            UpdateStatus("ReadByLocalID", nRet)
                            lblStatus.Text = "Unable to read ECU data."
                        Else
                            LSSS = Convert.ToString(ECUData(0), 2).PadLeft(8, "0"c)

                            nRet = apiReadByLocalID(1, ECUData, 52)
                            If nRet < 0 Then
                                UpdateStatus("ReadByLocalID", nRet)
                                lblStatus.Text = "Unable to read ECU data."
                            Else
                                FSS = Convert.ToString(ECUData(0), 2).PadLeft(8, "0"c)

                                'Send status to program globals
                                '===================================================================================================
                                'LSSS Status - determines which components are fitted
                                VehicleDecisionParameters(0) = Mid(ECUStatus, 7, 1)
                                ' Mid is 1-based, so position 7 is the second-lowest bit of the
                                ' ECUStatus byte. With ECUStatus "00000101" it yields "0", which
                                ' compares equal to 0, and the lifting/tag axle button is enabled.
                                If VehicleDecisionParameters(0) = 0 Then
                                    btnActivateLiftingTagAxle.Enabled = True
                                    lblLifting.Enabled = True
                                End If

                                ' Position 8 is the lowest bit of the LSSS byte; only when it is 1
                                ' are the front-left and front-right buttons enabled, e.g. LSSS
                                ' "00000001".
                                VehicleDecisionParameters(1) = Mid(LSSS, 8, 1)
                                If VehicleDecisionParameters(1) = 1 Then
                                    btnActivateFrontAxleLeft.Enabled = True
                                    btnActivateFrontAxleRight.Enabled = True
                                End If

                                ' The rear middle button is enabled regardless of the status bits.
                                btnActivateRearAxleMiddle.Enabled = True

                                ' Position 7 of LSSS must be 0 for the rear-left and rear-right
                                ' buttons. LSSS "00000011" would enable the front pair but not the
                                ' rear pair.
                                VehicleDecisionParameters(2) = Mid(LSSS, 7, 1)
                                If VehicleDecisionParameters(2) = 0 Then
                                    btnActivateRearAxleLeft.Enabled = True
                                    btnActivateRearAxleRight.Enabled = True
                                End If

                                ' Entries 3 and 4 record LSSS position 6 and FSS position 5 (the
                                ' bit worth 8 in the FSS byte); this method stores them but does
                                ' not act on them.
                                VehicleDecisionParameters(3) = Mid(LSSS, 6, 1)
                                VehicleDecisionParameters(4) = Mid(FSS, 5, 1)
                                ' Only on full success does the current-data timer start and the
                                ' tester-present timer stop. The bSuccess flag set here keeps the
                                ' final check from touching Me.Enabled again.
                                tmrCurrentData.Enabled = True
                                tmrTesterPresent.Enabled = False
                                btnStartCalibration.Enabled = True
                                Me.Enabled = True
                                bSuccess = True
                                gboxActivateLevels.Enabled = True
                                btnCharge.BackColor = Color.White
                                btnVent.BackColor = Color.White
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' On any failure path that did not return early, the form is re-enabled here before the
        ' result goes back to the caller.
        If Not bSuccess Then Me.Enabled = True
        ' On success this is the non-negative result of the last status read.
        Return nRet
    End Function

    'Execute height calibration process
    Private Sub btnSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSteps.Click
        Dim btn As String
        Dim objC As Object
        Dim Response() As Byte
        'presets
        btn = btnSteps.Text
        ' The handler is a state machine keyed on btnSteps' caption, so each Case string must
        ' match the caption text exactly. A caption with no Case, such as "CALIBRATION
        ' SUCCESSFUL", makes a click do nothing.
        Select Case btn
            Case "START HEIGHT CALIBRATION"
                ' AreActivLevelsSel also disables every selected activation-level control, so
                ' starting locks the chosen levels even if security access then fails.
                If Not (AreActivLevelsSel) Then
                    MsgBox("Please select activation levels before starting calibration.")
                Else
                    'Gain security access
                    nRet = GainSecurityAccess()
                    ' On failure, Exit Select skips setting boolGainedSecAccess and the call to
                    ' EnableControlsForCalibration. The caption therefore stays at the start step
                    ' and the user can click again.
                    If nRet < 0 Then
                        lblStatus.Text = "Unable to gain security access to perform calibration."
                        Exit Select
                    End If
                    boolGainedSecAccess = True
                    EnableControlsForCalibration("Start")
                End If

                '------------------------------------------------------------------

            Case "SAVE NORMAL LEVEL"
                ' All activation-level controls are disabled, then charge and vent are explicitly
                ' enabled. boolMidCal marks a height calibration in progress until the finish step
                ' clears it.
                For Each objC In gboxActivateLevels.Controls
                    objC.Enabled = False
                Next
                btnCharge.Enabled = True
                btnVent.Enabled = True
                boolMidCal = True
                ' Pressure calibration stays disabled while height calibration runs; only the
                ' finish step turns it back on.
                btnPressureCal.Enabled = False
                Me.Enabled = False
                ' The grey backs on charge and vent show they are busy while the form is disabled;
                ' each save branch restores white afterwards whatever the outcome.
                btnCharge.BackColor = Color.FromArgb(224, 224, 224)
                btnVent.BackColor = Color.FromArgb(224, 224, 224)

                lblStatus.Text = "Saving normal level..."
                Me.Refresh()

                ' A two-byte reply buffer is used, and the routine is started with first argument
                ' 2. The third argument selects the level: 2 here for normal, 3 for upper and 4
                ' for lower.
                ReDim Response(1)
                nRet = apiStartRoutineByLocalID(2, Response, 2)
                If nRet < 0 Then
                    UpdateStatus("StartRoutineByLocalID", nRet)
                    lblStatus.Text = "Unable to save normal level."
                Else
                    ' When CheckSaveResults accepts the reply, the live readings shown at that
                    ' moment are copied into the normal-level column as the stored values.
                    If CheckSaveResults(Response) Then
                        'If calibration is successful store values
                        'and update normal values
                        lblNormalFront.Text = lblFrontLevel.Text
                        lblNormalFrontLeft.Text = lblFrontLeftLevel.Text
                        lblNormalFrontRight.Text = lblFrontRightLevel.Text
                        lblNormalRearLeft.Text = lblRearLeftLevel.Text
                        lblNormalRearRight.Text = lblRearRightLevel.Text
                        lblNormalLiftAxleLeft.Text = lblLiftAxleLeftLevel.Text
                        lblNormalLiftAxleRight.Text = lblLiftAxleRightLevel.Text
                        lblNormalLiftingBellows.Text = lblLiftingBellowsLevel.Text
                        pnlNormal.Enabled = True
                        EnableControlsForCalibration("Normal")
                        btnResetNormal.Enabled = True
                        MsgBox("Normal level saved.")
                    Else
                        ' A rejected save result closes the whole calibration form rather than
                        ' letting the user repeat this step.
                        Me.Enabled = True
                        Me.Close()
                    End If
                End If
                ' These lines run after every outcome of the save, including a failed routine
                ' call, so a failed call leaves the form usable.
                btnCharge.BackColor = Color.White
                btnVent.BackColor = Color.White
                Me.Enabled = True

                '----------------------------------------------------------------------

            Case "SAVE UPPER LEVEL"
                ' Unlike the normal step, the upper and lower steps neither disable the
                ' activation-level controls nor touch boolMidCal; they keep the state set when the
                ' normal level was saved.
                Me.Enabled = False

                btnCharge.BackColor = Color.FromArgb(224, 224, 224)
                btnVent.BackColor = Color.FromArgb(224, 224, 224)

                lblStatus.Text = "Saving upper level..."
                Me.Refresh()

                ReDim Response(1)
                nRet = apiStartRoutineByLocalID(2, Response, 3)
                If nRet < 0 Then
                    UpdateStatus("StartRoutineByLocalID", nRet)
                    lblStatus.Text = "Unable to save upper level."
                Else
                    If CheckSaveResults(Response) Then
                        'If calibration is successful store values
                        'and update upper values
                        lblUpperFront.Text = lblFrontLevel.Text
                        lblUpperFrontLeft.Text = lblFrontLeftLevel.Text
                        lblUpperFrontRight.Text = lblFrontRightLevel.Text
                        lblUpperRearLeft.Text = lblRearLeftLevel.Text
                        lblUpperRearRight.Text = lblRearRightLevel.Text
                        lblUpperLiftAxleLeft.Text = lblLiftAxleLeftLevel.Text
                        lblUpperLiftAxleRight.Text = lblLiftAxleRightLevel.Text
                        lblUpperLiftingBellows.Text = lblLiftingBellowsLevel.Text
                        pnlUpper.Enabled = True
                        ' nSleep blocks the UI thread between storing the upper values and
                        ' advancing the step, so the form stays frozen for that time.
                        Thread.Sleep(nSleep)
                        EnableControlsForCalibration("Upper")
                        btnResetUpper.Enabled = True
                        MsgBox("Upper level saved.")
                    Else
                        Me.Enabled = True
                        Me.Close()
                    End If
                End If
                btnCharge.BackColor = Color.White
                btnVent.BackColor = Color.White
                Me.Enabled = True

                '-------------------------------------------------------------------

            Case "SAVE LOWER LEVEL"
                ' This follows the same sequence as the upper level, with third routine argument 4
                ' and the results copied into the lower-level column.
                Me.Enabled = False
                btnCharge.BackColor = Color.FromArgb(224, 224, 224)
                btnVent.BackColor = Color.FromArgb(224, 224, 224)

                lblStatus.Text = "Saving lower level..."
                Me.Refresh()

                ReDim Response(1)
                nRet = apiStartRoutineByLocalID(2, Response, 4)
                If nRet < 0 Then
                    UpdateStatus("StartRoutineByLocalID", nRet)
                    lblStatus.Text = "Unable to save lower level."
                Else
                    If CheckSaveResults(Response) Then
                        'If calibration is successful store values
                        'and update lower values
                        lblLowerFront.Text = lblFrontLevel.Text
                        lblLowerFrontLeft.Text = lblFrontLeftLevel.Text
                        lblLowerFrontRight.Text = lblFrontRightLevel.Text
                        lblLowerRearLeft.Text = lblRearLeftLevel.Text
                        lblLowerRearRight.Text = lblRearRightLevel.Text
                        lblLowerLiftAxleLeft.Text = lblLiftAxleLeftLevel.Text
                        lblLowerLiftAxleRight.Text = lblLiftAxleRightLevel.Text
                        lblLowerLiftingBellows.Text = lblLiftingBellowsLevel.Text
                        pnlLower.Enabled = True
                        Thread.Sleep(nSleep)
                        EnableControlsForCalibration("Lower")
                        btnResetLower.Enabled = True
                        MsgBox("Lower level saved.")
                    Else
                        Me.Enabled = True
                        Me.Close()
                    End If
                End If
                btnCharge.BackColor = Color.White
                btnVent.BackColor = Color.White
                Me.Enabled = True

                '-------------------------------------------------------------------------

            Case "FINISH CALIBRATION"

                Me.Enabled = False
                lblStatus.Text = "Running plausibility check to finish calibration..."
                Me.Refresh()
                Dim PositiveResponseMsg, sNegativeResponseMsg As String

                ' The plausibility check uses a six-byte buffer and routine arguments 6 and 5.
                ' Only Response(0) is examined: 0 means success and 1 to 5 name the failing check.
                ReDim Response(5)
                nRet = apiStartRoutineByLocalID(6, Response, 5)
                ' If the routine call itself fails, only the status is updated and the caption
                ' stays at the finish step, so the user can click again.
                If nRet < 0 Then
                    UpdateStatus("StartRoutineByLocalID", nRet)
                Else
                    sNegativeResponseMsg = ""
                    PositiveResponseMsg = ""

                    ' Success re-enables the activation buttons by the same
                    ' VehicleDecisionParameters rules as ConnectToECU. It also disables btnSteps,
                    ' so the new caption cannot be clicked.
                    If Response(0) = 0 Then
                        lblStatus.Text = "Calibration successfully completed!"
                        MsgBox("Calibration successfully completed!")
                        btnSteps.Text = "CALIBRATION SUCCESSFUL"

                        If VehicleDecisionParameters(0) = 0 Then
                            btnActivateLiftingTagAxle.Enabled = True
                            lblLifting.Enabled = True
                        End If
                        If VehicleDecisionParameters(1) = 1 Then
                            btnActivateFrontAxleLeft.Enabled = True
                            btnActivateFrontAxleRight.Enabled = True
                        End If
                        btnActivateRearAxleMiddle.Enabled = True
                        If VehicleDecisionParameters(2) = 0 Then
                            btnActivateRearAxleLeft.Enabled = True
                            btnActivateRearAxleRight.Enabled = True
                        End If
                        btnSteps.Enabled = False

                    Else
                        ' A code outside 1 to 5 matches no Case and leaves sNegativeResponseMsg
                        ' empty, so the first message box shows no text.
                        Select Case Response(0)
                            Case 1
                                sNegativeResponseMsg = "Height sensor failure"
                            Case 2
                                sNegativeResponseMsg = "Difference of calibrated upper level to normal level at front axle is not within specified tolerance."
                            Case 3
                                sNegativeResponseMsg = "Difference of calibrated lower level to normal level at front axle is not within specified tolerance."
                            Case 4
                                sNegativeResponseMsg = "Difference of calibrated upper level to normal level at rear axle is not within specified tolerance."
                            Case 5
                                sNegativeResponseMsg = "Difference of calibrated lower level to normal level at rear axle is not within specified tolerance."
                        End Select
                        MsgBox(sNegativeResponseMsg)
                        MsgBox("Calibration will now restart.")

                        ' Calling the Load handler directly resets the saved-level labels and
                        ' reconnects. boolPrompted is already True, so the safety prompt is
                        ' skipped, and if reconnection fails the form closes.
                        Call frmCalibrate_Load(Me, New System.EventArgs)
                    End If
                End If
                ' These lines run after success, after a rejected check and after a failed call.
                ' They clear the mid-calibration flag and allow pressure calibration again.
                Me.Enabled = True
                boolMidCal = False
                btnPressureCal.Enabled = True

        End Select
    End Sub


    'Gain security access if not yet gained
    Private Sub btnCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCharge.Click

        ' Charge and vent only request security access while boolGainedSecAccess is False, which
        ' the start step sets. On failure, only the status label changes.
        If boolGainedSecAccess = False Then
            Dim lRet As Integer

            'Gain security access
            lRet = GainSecurityAccess()
            If lRet < 0 Then
                lblStatus.Text = "Unable to gain security access to perform calibration."
                Exit Sub
            End If
        End If

    End Sub


    'Gain security access if not yet gained
    Private Sub btnVent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVent.Click

        ' This is the same check as in btnCharge_Click.
        If boolGainedSecAccess = False Then
            Dim lRet As Integer

            'Gain security access
            lRet = GainSecurityAccess()
            If lRet < 0 Then
                lblStatus.Text = "Unable to gain security access to perform calibration."
                Exit Sub
            End If
        End If
    End Sub

    'setup form when loaded.
    '------------------------------------------------------------
    'Resets the saved level labels and current readings, asks the
    'user to confirm the safety warning and connects to the ECU.
    '------------------------------------------------------------
    Private Sub frmCalibrate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'reset these global variable settings
        boolMidCal = False
        ' These resets matter because this handler also runs when the finish step restarts
        ' calibration, not only on first load.
        btnPressureCal.Enabled = True

        btnSteps.Text = "START HEIGHT CALIBRATION"

        'load and reset all labels default values.
        '-----------------------------------------------------------
        For Each RchObj As Control In pnlLower.Controls
            ' Only controls whose text is numeric are reset to "...", so caption labels in the
            ' panels keep their text; a reading such as "12.5" becomes "...".
            If IsNumeric(RchObj.Text) Then
                RchObj.Text = "..."
            End If
        Next

        For Each RchObj2 As Control In pnlNormal.Controls
            If IsNumeric(RchObj2.Text) Then
                RchObj2.Text = "..."
            End If
        Next

        For Each RchObj3 As Control In pnlUpper.Controls
            If IsNumeric(RchObj3.Text) Then
                RchObj3.Text = "..."
            End If
        Next

        SetCurrentReadingsZero()
        ' The combo starts at index 4, the fifth entry; setting it throws if the list holds fewer
        ' than five items.
        cmbActivationTime.SelectedIndex = 4

        'if not prompted yet show the safety warning.
        If Not (boolPrompted) Then
            ' The warning is shown only while boolPrompted is False. Answering No closes the form
            ' without connecting. Yes sets the flag before connecting, so a restart from the
            ' finish step reconnects without asking again.
            If MsgBox("ATTENTION! Activation of components may trigger sudden movement of the vehicle/machine." + vbNewLine + vbNewLine + "CAUTION! RISK OF INJURY!" + vbNewLine + vbNewLine + "Have you taken all security measures which are required in order to avoid injury to person and material assets?", vbYesNo + vbCritical) = vbYes Then
                'confirmed so make it true and don't prompt again
                boolPrompted = True
                ' A negative result from ConnectToECU, including the part-number rejection, closes
                ' the form.
                If ConnectToECU() < 0 Then
                    'if connection failed close form.
                    Close()
                End If
            Else
                'no then close the form
                Close()
            End If
        Else
            ' This is the path taken when the finish step reloads the form after a failed
            ' plausibility check.
            If ConnectToECU() < 0 Then
                'connection failed then close form
                Close()
            End If

        End If

    End Sub

    'Start pressure calibration
    Private Sub btnPressureCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPressureCal.Click
        ' The pressure routine gets a seven-byte buffer, of which only Response(0) is read.
        Dim Response(6) As Byte
        Dim lRet As Integer
        Dim sPositiveResponseMsg, sNegativeResponseMsg As String

        ' The two steps are chosen by the button caption. The first tells the user to exhaust the
        ' bags and disables the lifting/tag and rear middle buttons; the second writes the values
        ' to the ECU.
        If btnPressureCal.Text = "START PRESSURE CALIBRATION" Then
            MsgBox("Exhaust all air bags to calibrate the pressure sensors to 0 kPa.")
            btnPressureCal.Text = "SAVE PRESSURE VALUES TO ECU"   'next step when done exhausting air
            ' SteelBlue is the back colour that AreActivLevelsSel and DeselectActivLevels test for
            ' within gboxActivateLevels.
            btnActivateLiftingTagAxle.BackColor = Color.SteelBlue
            btnActivateRearAxleMiddle.BackColor = Color.SteelBlue
            btnActivateLiftingTagAxle.ForeColor = Color.White
            btnActivateRearAxleMiddle.ForeColor = Color.White
            btnActivateLiftingTagAxle.Enabled = False
            btnActivateRearAxleMiddle.Enabled = False
        ElseIf btnPressureCal.Text = "SAVE PRESSURE VALUES TO ECU" Then
            ' A security failure exits before the routine runs. The caption stays at the save step
            ' and the two buttons stay disabled, so the user can retry.
            If boolGainedSecAccess = False Then
                'Gain security access
                lRet = GainSecurityAccess()
                If lRet < 0 Then
                    lblStatus.Text = "Unable to gain security access to save pressure values to ECU."
                    Exit Sub
                End If
            End If

            ' The routine uses first argument 7 and third argument 16. A result of 0 in
            ' Response(0) renames the button to "PRESSURE VALUES SAVED" and disables it.
            lRet = apiStartRoutineByLocalID(7, Response, 16)
            ' If the call itself fails, the caption stays at the save step and only the status
            ' label reports it.
            If lRet < 0 Then
                lblStatus.Text = "Unable to save pressure values to the ECU"
            Else
                sNegativeResponseMsg = ""
                sPositiveResponseMsg = ""
                If Response(0) = 0 Then
                    lblStatus.Text = "Pressure values successfully saved to ECU"
                    MsgBox("Pressure values successfully saved to ECU")
                    btnPressureCal.Text = "PRESSURE VALUES SAVED"
                    btnPressureCal.Enabled = False

                Else
                    ' Codes 7 to 12 name the failing pressure sensor, and any other value leaves
                    ' the message empty. Any failure resets the caption, so the user starts again
                    ' by exhausting the bags.
                    Select Case Response(0)
                        Case 7
                            sNegativeResponseMsg = "Calibrated value from pressure sensor front axle is faulty or not within valid range."
                        Case 8
                            sNegativeResponseMsg = "Calibrated value from pressure sensor driving axle left is faulty or not within valid range."
                        Case 9
                            sNegativeResponseMsg = "Calibrated value from pressure sensor driving axle right is faulty or not within valid range."
                        Case 10
                            sNegativeResponseMsg = "Calibrated value from pressure sensor lifting/trailing axle left is faulty or not within valid range."
                        Case 11
                            sNegativeResponseMsg = "Calibrated value from pressure sensor lifting/trailing axle right is faulty or not within valid range."
                        Case 12
                            sNegativeResponseMsg = "Calibrated value from pressure sensor lift bellow is faulty or not within valid range."
                    End Select
                    lblStatus.Text = sNegativeResponseMsg
                    MsgBox(sNegativeResponseMsg)
                    MsgBox("Pressure values not saved to ECU.")
                    btnPressureCal.Text = "START PRESSURE CALIBRATION"

                End If
            End If
            ' These lines run after any routine outcome and re-enable the two buttons disabled in
            ' the first step.
            btnActivateLiftingTagAxle.Enabled = True 'pressure cal done
            btnActivateRearAxleMiddle.Enabled = True

        End If
    End Sub

    'when steps are pressed then check if any levels are selected.
    Private Function AreActivLevelsSel() As Boolean
        ' Any control in the group box with the SteelBlue back colour counts as selected, and each
        ' selected one is disabled as a side effect. The function returns False when none match,
        ' for example when the group box is empty.
        Dim boolSel As Boolean = False
        For Each uiObj As Control In gboxActivateLevels.Controls
            If uiObj.BackColor = Color.SteelBlue Then
                boolSel = True
                uiObj.Enabled = False
            End If
        Next
        Return boolSel
    End Function

    ''' <summary>
    ''' Every SteelBlue control in the group box is switched back to a white back with SteelBlue
    ''' text. No return value is assigned, so the function returns False.
    ''' </summary>
    Private Function DeselectActivLevels() As Boolean
        For Each uiObj As Control In gboxActivateLevels.Controls
            If uiObj.BackColor = Color.SteelBlue Then
                uiObj.BackColor = Color.White
                uiObj.ForeColor = Color.SteelBlue
            End If
        Next
    End Function

End Class
