' Polls the ECU on a timer for four level readings and five pressures and shows each on a label
' through UpdateCurrentData. API results are reported through UpdateStatus, and both of these
' marshal onto the UI thread when called from another thread. Reset buttons step the Normal, Upper
' and Lower save stages backwards, clearing the chosen level's panel and every later one. While
' Charge or Vent is held, tmrValveActivation calls ValveActivation on each tick, which builds a
' fresh activation array from the axle buttons' colours and VehicleDecisionParameters and sends
' it. The shared fields sValveStatus, bchargeUp, bVentUp and ValveTimerActuations link the mouse
' handlers to that timer, and CheckSaveResults turns a two-byte save reply into a fault message
' naming the affected wheel positions.
Partial Public Class frmCalibrate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefixes the message with a millisecond timestamp and appends a decoded return code, while
    ''' an nCode left at NO_RETURNCODE adds nothing. A call from another thread re-enters through
    ''' Invoke, so the text is only written on the thread that owns richtxtSubHeader.
    ''' </summary>
    Public Sub UpdateStatus(ByVal s As String, Optional ByVal nCode As Integer = NO_RETURNCODE)
        Dim st As DateTime = Date.Now
        Dim sst As String = ""
        Dim sFullStatus As String = st.ToString("yyyyMMdd-HH:mm:ss.fff> ")

        If Me.richtxtSubHeader.InvokeRequired Then
            Dim d As New UpdateStatus_Delegate(AddressOf UpdateStatus)
            Me.Invoke(d, New Object() {s, nCode})
        Else
            If nCode <> NO_RETURNCODE Then
                ' Non-negative codes are shown in hex, so 26 gives ": Success=1A". GOT_EXCEPTION
                ' is tested only after this check, so it takes effect only as a negative code, and
                ' its branch appends the last exception's message directly.
                If nCode >= 0 Then
                    sst = ": Success=" + Hex(nCode)
                ElseIf nCode = GOT_EXCEPTION Then
                    sst = apiLastException.Message
                Else
                    sst = String.Format(": ERROR={0}", ErrorCodeDescription(nCode))
                End If
            End If

            Me.richtxtSubHeader.Text = sFullStatus + s + sst
            Me.richtxtSubHeader.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Decodes a save reply in which byte 0 is a result code and byte 1 flags wheel positions. A
    ''' code of 0 returns True at once. Any other code shows a critical message box and returns
    ''' False, and codes other than 1, 18 and 19 leave the message as just the position list. A
    ''' reply too short to index, or any other exception, returns False with no message.
    ''' </summary>
    Private Function CheckSaveResults(ByVal bBytes() As Byte)
        Dim sMessage As String = ""
        Dim sBinary As String = ""

        Try
            Select Case bBytes(0)
                Case 0
                    Return True
                Case 1
                    sMessage = "Height sensor failure"
                Case 19
                    sMessage = "Calibrated value from height sensor is not within valid range"
                Case 18
                    sMessage = "Rotation of height sensors at same axle are in opposite direction"
            End Select
            ' Byte 1 becomes an 8-character binary string with the most significant bit first, and
            ' each pair of characters maps to one position: characters 7-8 (bits 1-0) are front
            ' left, 5-6 front right, 3-4 rear left, and 1-2 (bits 7-6) rear right. For example,
            ' &H24 gives "00100100", so code 1 reports "Height sensor failure, Front Axle Right,
            ' Rear Axle Left".
            sBinary = Convert.ToString(bBytes(1), 2).PadLeft(8, "0")

            If Mid(sBinary, 7, 2).Contains("1") Then sMessage += ", Front Axle Left"
            If Mid(sBinary, 5, 2).Contains("1") Then sMessage += ", Front Axle Right"
            If Mid(sBinary, 3, 2).Contains("1") Then sMessage += ", Rear Axle Left"
            If Mid(sBinary, 1, 2).Contains("1") Then sMessage += ", Rear Axle Right"

            MsgBox(sMessage, MsgBoxStyle.Critical)

            Return False

        Catch ex As Exception

            Return False
        End Try

    End Function
    Private Sub SetCurrentReadingsZero()
        'Resets all numeric current readings to "..."
        For Each c As Control In gboxCurrentReadings.Controls
            If TypeOf (c) Is Label Then
                If c.Text = "..." Then
                Else
                    Try
                        ' The subtraction is always zero once both CInt calls succeed, so this
                        ' only tests that the text converts to a number. Caption text and "Error"
                        ' throw, are caught, and stay as they are.
                        If CInt(c.Text) - CInt(c.Text) = 0 Then c.Text = "..."
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next
    End Sub
    Private Sub ChangeCurrentReading(ByVal Change As Integer)
        'Used to increment or decrement current reading
        For Each c As Control In gboxCurrentReadings.Controls
            If TypeOf (c) Is Label Then
                Try
                    ' CInt rounds a half to the nearest even integer, so "650.5" becomes 650 and
                    ' shows "651" with Change = 1, and the psi labels lose their decimals the same
                    ' way. Captions and "..." fail to convert and are left unchanged.
                    c.Text = CInt(c.Text) + Change
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub
    Private Sub ClearUpper()
        'Used to empty upper save readings and disable the upper panel
        pnlUpper.Enabled = False
        For Each c As Control In pnlUpper.Controls
            If TypeOf (c) Is Label Then
                ' The caption is recognised only by its exact text "Upper", and every other label
                ' in the panel is reset, so a renamed caption would be blanked too.
                If c.Text = "Upper" Then
                Else
                    c.Text = "..."
                End If
            End If
        Next

    End Sub
    Private Sub ClearNormal()
        'Used to empty normal save readings and disable the normal panel
        pnlNormal.Enabled = False
        ' Follows the same rule as ClearUpper with the caption "Normal". The panel is disabled
        ' first and stays so until other code enables it again.
        For Each c As Control In pnlNormal.Controls
            If TypeOf (c) Is Label Then
                If c.Text = "Normal" Then
                Else
                    c.Text = "..."
                End If
            End If
        Next
    End Sub
    Private Sub ClearLower()
        'Used to empty lower save readings and disable the lower panel
        pnlLower.Enabled = False
        For Each c As Control In pnlLower.Controls
            If TypeOf (c) Is Label Then
                ' "Lower" is the only label text this loop keeps.
                If c.Text = "Lower" Then
                Else
                    c.Text = "..."
                End If
            End If
        Next
    End Sub

    Private Sub btnResetLower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetLower.Click
        ' Steps back to the state after the upper level was saved. Only the lower reading is
        ' cleared and its save re-enabled, while Finish is switched off.
        EnableControlsForCalibration("Upper")
        btnSaveLowerLevel.Enabled = True
        Me.btnFinishCalibration.Enabled = False
        ClearLower()
        btnResetLower.Enabled = False
    End Sub

    Private Sub btnResetNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetNormal.Click
        ' Returns to the start: all three panels are cleared, Normal becomes the only enabled
        ' save, and every reset button is disabled because no saved level remains.
        EnableControlsForCalibration("Start")
        btnSaveLowerLevel.Enabled = False
        btnSaveUpperLevel.Enabled = False
        btnSaveNormalLevel.Enabled = True
        Me.btnFinishCalibration.Enabled = False
        ClearLower()
        ClearUpper()
        ClearNormal()
        btnResetUpper.Enabled = False
        btnResetNormal.Enabled = False
        btnResetLower.Enabled = False
    End Sub

    Private Sub btnResetUpper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetUpper.Click
        ' Clears the upper reading and the lower one taken after it, so a reset always discards
        ' the chosen level and each level saved later in the Normal, Upper, Lower order. The lower
        ' reset goes off because no lower reading is left.
        EnableControlsForCalibration("Normal")
        btnSaveLowerLevel.Enabled = False
        btnSaveUpperLevel.Enabled = True
        Me.btnFinishCalibration.Enabled = False
        ClearLower()
        ClearUpper()
        btnResetUpper.Enabled = False
        btnResetLower.Enabled = False
    End Sub

    Private Function HeightCalc(ByVal x As Integer) As Decimal
        ' Scales the raw value by 0.1, subtracts an offset of 3200 and rounds to a whole number,
        ' so raw 32500 gives 50 and raw 30000 gives -200.
        Return Math.Round((0.1 * x) - 3200.0, 0)
    End Function

    Private Function kPaCalc(ByVal x As Integer) As Decimal
        ' Each raw count is a tenth of a kPa, so raw 4000 gives 400. The tick's 6000 kPa limit
        ' therefore sits near raw 60000, the same ceiling used for the level readings.
        Return (0.1 * x)
    End Function

    Private Function kPaToPSICalc(ByVal x As Decimal) As Decimal
        ' The Decimal from kPaCalc keeps its tenths. For example, raw 6505 gives 650.5 kPa and
        ' shows 94.35 psi.
        Return Math.Round((x * 0.145037738), 2)
    End Function


    ''' <summary>
    ''' Reads nine ECU values in a fixed order: four levels (IDs &amp;H17 to &amp;H1A), then five
    ''' pressures (IDs &amp;H9 to &amp;HE). Each read runs only if the one before returned a
    ''' non-negative code, so the first failure is reported through UpdateStatus and every later
    ''' label keeps its previous text.
    ''' </summary>
    Private Sub tmrCurrentData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCurrentData.Tick

        Dim bSuccess = False
        ' Declares two bytes, indices 0 and 1, which every read in this pass reuses.
        Dim IOstatusBytes(1) As Byte

        ' The timer is stopped for the pass and restarted at the end whatever the outcome, so the
        ' next pass is timed from the end of this one.
        tmrCurrentData.Stop()

        nRet = apiReadIOControlID(2, IOstatusBytes, &H17)
        If nRet < 0 Then
            UpdateStatus("IOControlByLocalID", nRet)
        Else
            ' The pair &HFF &HFF is treated as no value and shown as "...". Otherwise the bytes
            ' form a big-endian 16-bit count with byte 0 high. &H7D &H00 gives 32000, while &HEA
            ' &H61 gives 60001, which exceeds 60000 and is replaced by "Error".
            If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                UpdateCurrentData("...", lblFrontLeftLevel)
            Else
                UpdateCurrentData((IOstatusBytes(0) * 256) + IOstatusBytes(1), lblFrontLeftLevel)
                ' The limit check converts the text UpdateCurrentData has just written back to a
                ' number, rather than using the raw bytes.
                If lblFrontLeftLevel.Text <> "..." Then
                    If CInt(lblFrontLeftLevel.Text) > 60000 Then UpdateCurrentData("Error", lblFrontLeftLevel)
                End If
            End If

            nRet = apiReadIOControlID(2, IOstatusBytes, &H18)
            If nRet < 0 Then
                UpdateStatus("IOControlByLocalID", nRet)
            Else
                If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                    UpdateCurrentData("...", lblFrontRightLevel)
                Else
                    UpdateCurrentData((IOstatusBytes(0) * 256) + IOstatusBytes(1), lblFrontRightLevel)
                    If lblFrontRightLevel.Text <> "..." Then
                        If CInt(lblFrontRightLevel.Text) > 60000 Then UpdateCurrentData("Error", lblFrontRightLevel)
                    End If
                End If

                nRet = apiReadIOControlID(2, IOstatusBytes, &H19)
                If nRet < 0 Then
                    UpdateStatus("IOControlByLocalID", nRet)
                Else
                    If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                        UpdateCurrentData("...", lblRearLeftLevel)
                    Else
                        UpdateCurrentData((IOstatusBytes(0) * 256) + IOstatusBytes(1), lblRearLeftLevel)
                        If lblRearLeftLevel.Text <> "..." Then
                            If CInt(lblRearLeftLevel.Text) > 60000 Then UpdateCurrentData("Error", lblRearLeftLevel)
                        End If
                    End If

                    nRet = apiReadIOControlID(2, IOstatusBytes, &H1A)
                    If nRet < 0 Then
                        UpdateStatus("IOControlByLocalID", nRet)
                    Else
                        If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                            UpdateCurrentData("...", lblRearRightLevel)
                        Else
                            UpdateCurrentData((IOstatusBytes(0) * 256) + IOstatusBytes(1), lblRearRightLevel)
                            If lblRearRightLevel.Text <> "..." Then
                                If CInt(lblRearRightLevel.Text) > 60000 Then UpdateCurrentData("Error", lblRearRightLevel)
                            End If
                        End If

                        nRet = apiReadIOControlID(2, IOstatusBytes, &H9)
                        If nRet < 0 Then
                            UpdateStatus("IOControlByLocalID", nRet)
                        Else
                            If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                UpdateCurrentData("...", lblFrontPressure)
                            Else
                                ' The raw count is converted separately for the kPa label and the
                                ' psi label, so &H0F &HA0 (4000) shows 400 and 58.02.
                                UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblFrontPressure)
                                UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblFrontPressurePSI)
                                If lblFrontPressure.Text <> "..." Then
                                    ' CInt rounds the kPa text with halves going to even, so
                                    ' 6000.5 stays at 6000. Only readings of 6000.6 kPa (raw
                                    ' 60006) or more turn both the kPa and psi labels to "Error".
                                    If CInt(lblFrontPressure.Text) > 6000 Then
                                        UpdateCurrentData("Error", lblFrontPressure)
                                        UpdateCurrentData("Error", lblFrontPressurePSI)
                                    End If
                                End If
                            End If

                            nRet = apiReadIOControlID(2, IOstatusBytes, &HA)
                            If nRet < 0 Then
                                UpdateStatus("IOControlByLocalID", nRet)
                            Else
                                If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                    UpdateCurrentData("...", lblRearLeftPressure)
                                Else
                                    UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblRearLeftPressure)
                                    UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblRearLeftPressurePSI)
                                    If lblRearLeftPressure.Text <> "..." Then
                                        If CInt(lblRearLeftPressure.Text) > 6000 Then
                                            UpdateCurrentData("Error", lblRearLeftPressure)
                                            UpdateCurrentData("Error", lblRearLeftPressurePSI)
                                        End If
                                    End If
                                End If

                                nRet = apiReadIOControlID(2, IOstatusBytes, &HB)
                                If nRet < 0 Then
                                    UpdateStatus("IOControlByLocalID", nRet)
                                Else
                                    If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                        UpdateCurrentData("...", lblRearRightPressure)
                                    Else
                                        UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblRearRightPressure)
                                        UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblRearRightPressurePSI)
                                        If lblRearRightPressure.Text <> "..." Then
                                            If CInt(lblRearRightPressure.Text) > 6000 Then
                                                UpdateCurrentData("Error", lblRearRightPressure)
                                                UpdateCurrentData("Error", lblRearRightPressurePSI)
                                            End If
                                        End If
                                    End If

                                    nRet = apiReadIOControlID(2, IOstatusBytes, &HC)
                                    If nRet < 0 Then
                                        UpdateStatus("IOControlByLocalID", nRet)
                                    Else
                                        If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                            UpdateCurrentData("...", lblLiftAxleLeftPressure)
                                        Else
                                            UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblLiftAxleLeftPressure)
                                            UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblLiftAxleLeftPressurePSI)
                                            If lblLiftAxleLeftPressure.Text <> "..." Then
                                                If CInt(lblLiftAxleLeftPressure.Text) > 6000 Then
                                                    UpdateCurrentData("Error", lblLiftAxleLeftPressure)
                                                    UpdateCurrentData("Error", lblLiftAxleLeftPressurePSI)
                                                End If
                                            End If
                                        End If

                                        nRet = apiReadIOControlID(2, IOstatusBytes, &HD)
                                        If nRet < 0 Then
                                            UpdateStatus("IOControlByLocalID", nRet)
                                        Else
                                            If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                                UpdateCurrentData("...", lblLiftAxleRightPressure)
                                            Else
                                                UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblLiftAxleRightPressure)
                                                UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblLiftAxleRightPressurePSI)
                                                If lblLiftAxleRightPressure.Text <> "..." Then
                                                    If CInt(lblLiftAxleRightPressure.Text) > 6000 Then
                                                        UpdateCurrentData("Error", lblLiftAxleRightPressure)
                                                        UpdateCurrentData("Error", lblLiftAxleRightPressurePSI)
                                                    End If
                                                End If
                                            End If

                                            nRet = apiReadIOControlID(2, IOstatusBytes, &HE)
                                            If nRet < 0 Then
                                                UpdateStatus("IOControlByLocalID", nRet)
                                            Else
                                                If IOstatusBytes(0) = &HFF And IOstatusBytes(1) = &HFF Then
                                                    UpdateCurrentData("...", lblLiftingBellowsPressure)
                                                Else
                                                    UpdateCurrentData(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1)), lblLiftingBellowsPressure)
                                                    UpdateCurrentData(kPaToPSICalc(kPaCalc((IOstatusBytes(0) * 256) + IOstatusBytes(1))), lblLiftingBellowsPressurePSI)
                                                    If lblLiftingBellowsPressure.Text <> "..." Then
                                                        If CInt(lblLiftingBellowsPressure.Text) > 6000 Then
                                                            UpdateCurrentData("Error", lblLiftingBellowsPressure)
                                                            UpdateCurrentData("Error", lblLiftingBellowsPressurePSI)
                                                        End If
                                                    End If
                                                End If
                                                ' Set only when all nine reads returned non-negative
                                                ' codes, so a failure anywhere leaves it False.
                                                bSuccess = True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' lblStatus is only written on failure here, so a message from an earlier failed pass
        ' stays until other code replaces it.
        If bSuccess = False Then lblStatus.Text = "Unable to read ECU calibration data."
        tmrCurrentData.Start()
    End Sub

    ''' <summary>
    ''' Sets a control's text on the thread that owns it, re-entering through Invoke when called
    ''' from elsewhere. Numeric arguments reach it already converted to String by implicit
    ''' conversion.
    ''' </summary>
    Public Sub UpdateCurrentData(ByVal s As String, ByVal oObj As Control)

        If oObj.InvokeRequired Then
            Dim d As New UpdateCurrentData_Delegate(AddressOf UpdateCurrentData)
            Me.Invoke(d, New Object() {s, oObj})
        Else
            oObj.Text = s
        End If
    End Sub

    Private Sub tmrTesterPresent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTesterPresent.Tick
        ' Each tick only calls TesterPresent, on a timer separate from the reading and valve
        ' timers.
        TesterPresent()
    End Sub

    ''' <summary>
    ''' A button counts as selected only while its BackColor is SteelBlue. ReDim creates a new
    ''' zeroed nine-byte array (indices 0 to 8) on every call, so bits from the last activation
    ''' never carry over. Front axle bits live in byte 2 (16 left, 1 right) and rear bits in byte 0
    ''' (1 left, 64 right).
    ''' </summary>
    Private Sub ValveActivation()
        ' Work out all the activation bytes to tell ECU which valves/pumps to activate when
        ' button has been held down
        ReDim ActivationBytes(8)
        If btnActivateFrontAxleLeft.BackColor = Color.SteelBlue Then
            ActivationBytes(2) = ActivationBytes(2) Or 16
        End If
        If btnActivateFrontAxleRight.BackColor = Color.SteelBlue Then
            ActivationBytes(2) = ActivationBytes(2) Or 1
        End If
        ' Rear middle overrides the separate left and right buttons. If
        ' VehicleDecisionParameters(2) = 0, both rear bits are set. Otherwise, if (3) = 0, only
        ' value 1 is set, and if not, only 64. The lift/tag axle below makes the same three-way
        ' choice between byte 1 value 1 and byte 0 value 16.
        If btnActivateRearAxleMiddle.BackColor = Color.SteelBlue Then
            If VehicleDecisionParameters(2) = &H0 Then
                ActivationBytes(0) = ActivationBytes(0) Or 1
                ActivationBytes(0) = ActivationBytes(0) Or 64
            ElseIf VehicleDecisionParameters(3) = &H0 Then
                ActivationBytes(0) = ActivationBytes(0) Or 1
            Else
                ActivationBytes(0) = ActivationBytes(0) Or 64
            End If
        Else
            If btnActivateRearAxleLeft.BackColor = Color.SteelBlue Then
                ActivationBytes(0) = ActivationBytes(0) Or 1
            End If
            If btnActivateRearAxleRight.BackColor = Color.SteelBlue Then
                ActivationBytes(0) = ActivationBytes(0) Or 64
            End If
        End If
        If btnActivateLiftingTagAxle.BackColor = Color.SteelBlue Then
            If VehicleDecisionParameters(2) = &H0 Then
                ActivationBytes(1) = ActivationBytes(1) Or 1
                ActivationBytes(0) = ActivationBytes(0) Or 16
            ElseIf VehicleDecisionParameters(3) = &H0 Then
                ActivationBytes(1) = ActivationBytes(1) Or 1
            Else
                ActivationBytes(0) = ActivationBytes(0) Or 16
            End If
        End If
        ' Charge adds byte 0 value 4, plus byte 1 value 64 for a selected lift/tag axle when
        ' VehicleDecisionParameters(4) = 1. Both Charge and Vent put 10 in byte 8. For example,
        ' Charge with front left and rear left selected sends byte 0 = 5, byte 2 = 16, byte 5 =
        ' &H40 and byte 8 = 10.
        If sValveStatus = "Charge" Then
            ActivationBytes(8) = 10
            ActivationBytes(0) = ActivationBytes(0) Or 4
            If btnActivateLiftingTagAxle.BackColor = Color.SteelBlue Then
                If VehicleDecisionParameters(4) = 1 Then ActivationBytes(1) = ActivationBytes(1) Or 64
            End If
        ElseIf sValveStatus = "Vent" Then
            ActivationBytes(8) = 10
        End If
        ActivationBytes(5) = &H40       '   Set for Pump led

        ' The array is sent on every call, and the result goes to both the timestamped status line
        ' and lblStatus.
        nRet = apiActivateValvesLamps(sValveStatus, ActivationBytes)
        If nRet < 0 Then
            UpdateStatus("IOControlID", nRet)
            lblStatus.Text = "Error activating valves."
        Else
            UpdateStatus("Valves activated")
            lblStatus.Text = "Activating valves."
        End If
        ' TextBox1 keeps a running count that goes up by one per Charge activation and down by one
        ' otherwise. Implicit conversion adds to the text numerically, so the text must stay
        ' numeric.
        If sValveStatus = "Charge" Then
            TextBox1.Text = TextBox1.Text + 1
        Else
            TextBox1.Text = TextBox1.Text - 1
        End If

    End Sub

    Private Sub btnCharge_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCharge.MouseDown
        ' Starts tmrValveActivation with the selected interval while CHARGE is held down
        bchargeUp = False
        btnCharge.BackColor = Color.FromArgb(224, 224, 224)         'sets charge btn to light gray
        ' Repaints straight away so the grey shows before the first activation.
        Refresh()
        sValveStatus = "Charge"
        ' Cleared so MouseUp can tell whether any tick has happened yet.
        ValveTimerActuations = 0
        ' cmbActivationTime must hold a whole number of at least 1 ms, because CInt fails on other
        ' text and Timer.Interval rejects values below 1.
        tmrValveActivation.Interval = CInt(cmbActivationTime.Text)
        tmrValveActivation.Enabled = True
    End Sub

    Private Sub btnCharge_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCharge.MouseUp
        ' Button released - flags the timer to stop, activates once if the timer has not ticked yet
        bchargeUp = True
        ' The timer is not stopped here; its next tick sees bchargeUp and disables itself. With a
        ' 500 ms interval held for 1.2 s, the 500 and 1000 ms ticks activate, release comes at
        ' 1200 ms and the 1500 ms tick stops the timer, two activations in all. A 200 ms click
        ' gets its single activation from this handler instead.
        If ValveTimerActuations = 0 Then ValveActivation()
        btnCharge.BackColor = Color.White
    End Sub

    Private Sub tmrValveActivation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrValveActivation.Tick
        ' Each tick will tell the controller whether to activate the currently selected
        ' valves/pumps. If the button has been released the timer will stop ticking

        ValveTimerActuations = ValveTimerActuations + 1
        ' Any status other than "Charge" is governed by bVentUp. The counter rises on every tick,
        ' including the one that stops the timer.
        If sValveStatus = "Charge" Then
            If bchargeUp = False Then
                ValveActivation()
            Else
                tmrValveActivation.Enabled = False
            End If
        Else
            If bVentUp = False Then
                ValveActivation()
            Else
                tmrValveActivation.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnVent_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVent.MouseDown
        ' Starts tmrValveActivation with the selected interval while VENT is held down
        bVentUp = False
        btnVent.BackColor = Color.FromArgb(224, 224, 224)       'sets Vent btn to light gray
        Refresh()
        ' Both buttons share tmrValveActivation, ValveTimerActuations and sValveStatus, so the
        ' button pressed last decides what each tick sends.
        sValveStatus = "Vent"
        ValveTimerActuations = 0
        tmrValveActivation.Interval = CInt(cmbActivationTime.Text)
        tmrValveActivation.Enabled = True
    End Sub

    Private Sub btnVent_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVent.MouseUp
        ' Button released - flags the timer to stop, activates once if the timer has not ticked yet
        bVentUp = True
        ' Follows the same single-activation rule as btnCharge_MouseUp.
        If ValveTimerActuations = 0 Then ValveActivation()
        btnVent.BackColor = Color.White
    End Sub

    Private Sub btnActivateRearAxleLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateRearAxleLeft.Click
        ' The colour on the button after this call is what ValveActivation reads as the rear left
        ' selection.
        ActivateColor(btnActivateRearAxleLeft)
    End Sub

    Private Sub btnActivateRearAxleRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateRearAxleRight.Click
        ActivateColor(btnActivateRearAxleRight)
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Disconnects and closes with no mid-calibration check, unlike picExit_Click.
        Disconnect()
        Me.Close()
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        ' While boolMidCal is True the user must confirm. Any answer but Yes returns before
        ' Disconnect, so the form stays open and connected.
        If boolMidCal = True Then
            If MsgBox("Calibration not completed! Checksum fault will be active if calibration is not completed." + vbCrLf + vbCrLf + _
                      "Are you sure you want to exit calibration? Selecting NO will allow you to continue the calibration process.", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        End If
        Disconnect()
        Me.Close()
    End Sub
End Class
