''' <summary>
''' Windows form that reads brake and stability data from vehicle modules and shows it in labels,
''' and opens the ESC menu and ESC info forms. On load it reads RSC and ESC event counters, steering
''' ratios, the learning status and the steering and lateral acceleration values, each through
''' ReadDataByID. It then calls DisplayESCCStatus for the switch states and the pressure sensor
''' reading. A failed read shows a message and ends loading at that point, so every later section is
''' skipped and keeps its designer values. ActivateBleedValves builds command bytes for IOControl
''' but is not called from the code shown here.
''' </summary>
Public Class frmESC

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Reuses one byte buffer for every IOControl call, so the second byte set here stays in place
    ''' for the later calls while only the first byte changes. The return values are stored but
    ''' never checked.
    ''' </summary>
    Private Sub ActivateBleedValves()

        Dim retval As Integer
        Dim InputData(15) As Byte

        ' Hold valves
        InputData(0) = &H3
        InputData(1) = &HF0
        retval = IOControl(2, InputData(0), 0, 1, 3)
        ' Switch Front Right to close.
        InputData(0) = &H7
        retval = IOControl(2, InputData(0), 0, 1, 3)
        ' Switch Rear Left to Close
        InputData(0) = &H8
        retval = IOControl(2, InputData(0), 0, 1, 3)
        ' Switch Rear Right to close.
        InputData(0) = &H9
        retval = IOControl(2, InputData(0), 0, 1, 3)
        ' Release Valves
        InputData(0) = &H15


    End Sub

    Private Sub frmESC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Applies the same RGB colour to all four header labels.
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr2.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr3.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr4.BackColor = Color.FromArgb(0, 107, 182)

        '***************************************************************************
        '       Get Current Fault Counters from RSC and display in text boxes.
        '       Do RSC first.
        '***************************************************************************
        Dim RetVal As Integer
        Dim RSCCounters(3) As Byte

        RetVal = -1
        ' A negative return means the read failed. The four bytes hold two 16-bit counters, low
        ' byte first.
        RetVal = ReadDataByID(4, RSCCounters(0), 241, 2)
        If RetVal < 0 Then
            MsgBox("Unable to read RSC counters.")
            Exit Sub
        End If
        'Display data on the screen.
        If RSCCounters(0) = &HFF And RSCCounters(1) = &HFF Then
            RSCCounters(0) = 0
            RSCCounters(1) = 0
        End If
        If RSCCounters(2) = &HFF And RSCCounters(3) = &HFF Then
            RSCCounters(2) = 0
            RSCCounters(3) = 0
        End If

        ' Each counter is high byte × 256 + low byte, so bytes 0x2C, 0x01 give 300. A pair reading
        ' 0xFF, 0xFF is set to 0 above, so it shows 0 instead of 65535.
        lblRSCEngineEvents.Text = RSCCounters(1) * 256 + RSCCounters(0)
        lblRSCBrakeEvents.Text = RSCCounters(3) * 256 + RSCCounters(2)
        '****************************************************************************
        '       Get ESC Fault counters.
        '****************************************************************************
        Dim ESCCounters(3) As Byte
        RetVal = -1
        RetVal = ReadDataByID(4, ESCCounters(0), 241, 3)
        If RetVal < 0 Then
            MsgBox("Unable to read ESC counters.")
            Exit Sub
        End If
        'Display data on the screen.
        If ESCCounters(0) = &HFF And ESCCounters(1) = &HFF Then
            ESCCounters(0) = 0
            ESCCounters(1) = 0
        End If
        If ESCCounters(2) = &HFF And ESCCounters(3) = &HFF Then
            ESCCounters(2) = 0
            ESCCounters(3) = 0
        End If

        lblESCEngineEvents.Text = ESCCounters(1) * 256 + ESCCounters(0)
        lblESCBrakeEvents.Text = ESCCounters(3) * 256 + ESCCounters(2)


        '****************************************************************************
        '       Get current steering ratios.
        '****************************************************************************
        Dim RatioData(3) As Byte
        Dim LeftRatioData(3) As Byte
        RetVal = -1
        ' The second ratio read runs only if the first succeeded, so a single check below covers
        ' both reads.
        RetVal = ReadDataByID(2, RatioData(0), 208, 87)
        If RetVal >= 0 Then RetVal = ReadDataByID(2, LeftRatioData(0), 208, 88)
        If RetVal < 0 Then
            MsgBox("Unable to read steering ratios.")
            Exit Sub
        End If
        ' Each raw byte is scaled by 0.2, so a raw value of 75 displays as 15.
        lbl0Right.Text = RatioData(0) * 0.2
        lbl720Right.Text = RatioData(1) * 0.2
        lbl0Left.Text = LeftRatioData(0) * 0.2
        lbl720Left.Text = LeftRatioData(1) * 0.2

        '****************************************************************************
        '       Get ESC EOL Status.
        '****************************************************************************
        Dim EOLData(3) As Byte
        RetVal = -1
        RetVal = ReadDataByID(2, EOLData(0), 208, 112)
        If RetVal < 0 Then
            MsgBox("Unable to read ESC EOL status.")
            Exit Sub
        End If
        ' Only bit 0x10 of the second byte is tested. A clear bit shows Complete, and the padding
        ' keeps both texts the same length.
        If (EOLData(1) And &H10) = 0 Then
            lblESCLearningState.Text = "Complete    "
        Else
            lblESCLearningState.Text = "Not Complete"
        End If

        '****************************************************************************
        '       Get the ESC measurement data.
        '****************************************************************************
        Dim MeasureData(3) As Byte
        Dim LateralAccelData(3) As Byte
        RetVal = -1
        RetVal = ReadDataByID(2, MeasureData(0), 208, 81)
        If RetVal >= 0 Then RetVal = ReadDataByID(2, LateralAccelData(0), 208, 82)
        If RetVal < 0 Then
            MsgBox("Unable to read ESC measurement data.")
            Exit Sub
        End If
        ' Bit 0x80 of the high byte marks a negative 16-bit value, so 65536 is subtracted. Bytes
        ' 0x38, 0xFF give 65336 − 65536 = −200, which shows as −20.0. The lateral value below is
        ' decoded the same way with a 0.00599 scale.
        If MeasureData(1) And &H80 Then
            lblSteeringAngle.Text = Format(((MeasureData(1) * 256) + MeasureData(0) - 65536) * 0.1, "#0.0")
        Else
            lblSteeringAngle.Text = Format(((MeasureData(1) * 256) + MeasureData(0)) * 0.1, "#0.0")
        End If
        If LateralAccelData(1) And &H80 Then
            lblLateralAccel.Text = Format(((LateralAccelData(1) * 256) + LateralAccelData(0) - 65536) * 0.00599, "#0.0")
        Else
            lblLateralAccel.Text = Format(((LateralAccelData(1) * 256) + LateralAccelData(0)) * 0.00599, "#0.0")
        End If


        DisplayESCCStatus()
    End Sub
    Private Function DisplayESCCStatus()

        ' Any runtime error jumps to the label at the end, so the remaining labels are left
        ' unchanged and no message is shown.
        On Error GoTo DisplayBrakeSystemStatusError
        'This sub gets the ATC switch and Park Brake switch anc Brake Switch status.
        '******************************************************************************
        Dim InputData(1) As Byte
        Dim Result As Integer
        Dim retval As Integer
        Dim StepPress As Double
        Dim CalculatedPresssure As Double
        ' Called before the three global switch values below are read. Its result is not used.
        Result = modGlobalFunctions.ReadCCVS()
        'check atc Switch
        If modGlobalVariables.ATCSwitch = 1 Then
            lblSwitchState.Text = "ON"
            lblSwitchState.BackColor = Color.Yellow
        ElseIf modGlobalVariables.ATCSwitch = 0 Then
            lblSwitchState.Text = "OFF"
            lblSwitchState.BackColor = Color.White
        Else
            ' A value other than 1 or 0 shows N/A on white. Only 1 turns the label yellow.
            lblSwitchState.Text = "N/A"
            lblSwitchState.BackColor = Color.White
        End If
        'check parkbrake switch
        If modGlobalVariables.ParkBrakeSwitch = 1 Then
            lblParkBrake.Text = "ON"
            lblParkBrake.BackColor = Color.Yellow
        ElseIf modGlobalVariables.ParkBrakeSwitch = 0 Then
            lblParkBrake.Text = "OFF"
            lblParkBrake.BackColor = Color.White
        Else
            lblParkBrake.Text = "N/A"
            lblParkBrake.BackColor = Color.White
        End If
        'check Brakeswitch
        If modGlobalVariables.BrakeSwitch = 1 Then
            lblBrakeSwitch.Text = "ON"
            lblBrakeSwitch.BackColor = Color.Yellow
        ElseIf modGlobalVariables.BrakeSwitch = 0 Then
            lblBrakeSwitch.Text = "OFF"
            lblBrakeSwitch.BackColor = Color.White
        Else
            lblBrakeSwitch.Text = "N/A"
            lblBrakeSwitch.BackColor = Color.White
        End If

        'Always read the ATC pressure no matter what. (ATC OR ESC)

        '*********************************************************************************
        '       Get the Pressure Sensor voltage.
        '*********************************************************************************
        retval = -1

        ' Reads one byte. On failure a message is shown and the function returns before the
        ' pressure label is touched.
        retval = ReadDataByID(1, InputData(0), 208, 50)
        If retval < 0 Then
            MsgBox("Unable to read Pressure Sensor data.")
            Exit Function
        End If

        ' Each raw step is multiplied by 19.6. For example, a raw value of 60 gives 1176.
        StepPress = InputData(0) * 19.6


        ' Readings at or below 500 are clamped to zero pressure, so small raw values never give a
        ' negative result.
        If StepPress <= 500 Then
            CalculatedPresssure = 0

        Else
            ' Continuing the example, (1176 − 500) / 400 = 1.69.
            CalculatedPresssure = (StepPress - 500) / 400
        End If

        ' The result is multiplied by 14.5 before display, so 1.69 becomes 24.5 psi.
        lblPressureSensor.Text = Format(CalculatedPresssure * 14.5, "#0.0 psi")

' Target of the error handler. Reaching it simply ends the function.
DisplayBrakeSystemStatusError:
    End Function

    Private Sub btnESC_EOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnESC_EOL.Click

        ' Shows the default instance of the menu form without closing this form.
        frmESCMenu.Show()

    End Sub

    Private Sub btnESCInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnESCInfo.Click

        frmESCInfo.Show()

    End Sub

End Class
