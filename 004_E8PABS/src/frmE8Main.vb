''' <summary>
''' Connects to a tractor ABS ECU through the adapter last chosen, checks from its system
''' configuration that it is an E8 pneumatic unit, and fills the form with configuration, serial
''' number, date, part number, system name, DTC count, warning lamp and enabled features. Loading is
''' one nested chain of reads: each step runs only if the one before it succeeded, and a unit
''' reporting another configuration either gets a message or is handed to PABS_J1939.exe. Only when
''' every read in the chain succeeds are the shown values copied into globals and Timer1 started.
''' From then on, Timer1_Tick refreshes the DTC count, wheel speeds and lamp every half second. Menu
''' items open other forms, run ECU routines, write the EAP parameter, or reload the form after a
''' new adapter is chosen.
''' </summary>
Public Class frmE8Main
    Dim PARFileArray(0) As String

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
    (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, _
    ByVal lpParameters As String, ByVal lpDirectory As String, _
    ByVal nShowCmd As Long) As Long
    ''' <summary>
    ''' Runs when the form loads, and again from the adapter selection menu. Every exit path except
    ''' the PABS_J1939 hand-over ends at Me.Show, whatever failed on the way.
    ''' </summary>
    Private Sub frmE8Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RetVal As Integer
        ' ConfigData is reused, first for the 4-byte system configuration and later for the 6- or
        ' 10-byte system name, so its 15 slots must hold the longer read.
        Dim ConfigData(14), SWversionName(31) As Byte
        ' &H19 is 25, the length of the ECU data read below, so only indexes 0 to 24 are filled
        ' and converted to hex.
        Dim DataArray(27) As Byte
        Dim DataArrayHex(27) As String
        Dim J As Integer
        Dim numCA, NumSAs As Integer
        Dim Vendor As String
        Dim bytData() As Byte
        Dim accessBytes(14) As Byte
        Dim featureListLen As Integer
        Dim WarningLampData() As Byte
        Dim featureList As String
        Dim J1587Speed, KeyStatus As Integer


        ' Clearing comes first so that a reload from the adapter menu does not add the new values
        ' to the text left by the last run.
        KeyStatus = ClearMainFormInfo()

        '************ Load File Sections **********
        Vendor = Get_LastVendor()
        ' With no vendor name there is nothing to connect to, so all reads are skipped and only
        ' the empty form is shown.
        If Vendor = "" Then
            MsgBox("Ensure that correct adapter is selected in Adapter Selection.", , "Communication Error")
        Else
            glConnSpeed = 250 ''2dea33x flash can only connect at 250
            gsAdapterVendorName = Vendor
            gintConnectMode = 3 'IDS merged J1939 & J1587 (AFTER flash lite)
            RetVal = -1
            ' A negative return means the connection failed. Otherwise the value is kept in
            ' J1587Speed and later shown after the system name as the "k Baud" figure.
            RetVal = Connect(Len(gsAdapterVendorName), gsAdapterVendorName, glConnSpeed, gintConnectMode)
            J1587Speed = RetVal
            If RetVal < 0 Then
                KeyStatus = 2
                MsgBox("Unable to connect to adapter.")
                KeyStatus = ClearMainFormInfo()
            Else
                '********** Read System Configuration ********************************
                RetVal = -1
                ' The checks run in order: byte 0 must be 8; byte 2 of 3 is the accepted case;
                ' otherwise byte 1 of 7 gives the hydraulic message, byte 2 of 2 hands over to the
                ' other program, and anything else is rejected.
                RetVal = ReadDataByID(4, ConfigData(0), &HF1, &HF4)
                If RetVal < 0 Then
                    MsgBox("Unable to read System Config.  Ensure good connections to ECU and key ON.")
                ElseIf ConfigData(0) <> 8 Then
                    MsgBox("This is not a Tractor ABS unit.")
                ElseIf ConfigData(2) <> 3 Then
                    If ConfigData(1) = 7 Then
                        MsgBox("This is not a Pneumatic ECU, it is a SmartTrac Hydraulic ECU.")
                    ElseIf ConfigData(2) = 2 Then
                        ' The connection is closed before PABS_J1939.exe is started and this form
                        ' closes. Exit Sub skips the Me.Show at the end.
                        RetVal = Disconnect()
                        RetVal = LoadTBExe("PABS_J1939.exe")
                        Me.Close()
                        Exit Sub
                    Else
                        MsgBox("This is not an E8 Tractor ABS unit.")
                    End If
                Else
                    ' A non-negative RetVal is used as the number of bytes read. The dotted list,
                    ' for example "8.4.3.1." for bytes 8,4,3,1, stays on screen only when byte 1
                    ' is not 2, 3, 5 or 6, and then gVoltageType stays 0.
                    For J = 0 To RetVal - 1
                        txtSystemConfig.Text = txtSystemConfig.Text & CStr(ConfigData(J)) & "."
                    Next J
                    gVoltageType = 0

                    If ConfigData(1) = 2 Then
                        txtSystemConfig.Text = "Cab 12V  "
                        gVoltageType = 12
                    ElseIf ConfigData(1) = 3 Then 'frame 12V
                        txtSystemConfig.Text = "Frame 12V  "
                        gVoltageType = 12
                    ElseIf ConfigData(1) = 5 Then
                        txtSystemConfig.Text = "Cab 24V  "
                        gVoltageType = 24
                    ElseIf ConfigData(1) = 6 Then 'FRAME 24V
                        txtSystemConfig.Text = "Frame 24V  "
                        gVoltageType = 24
                    End If

                    ' Security access is requested before the access bytes are read, but its
                    ' result does not stop the reads that follow.
                    RetVal = GainSecurityAccess(nDiagSessionCustEOL)
                    If RetVal < 0 Then
                    End If
                    RetVal = ReadDataByID(5, accessBytes(1), &HF1, &H8A)
                    RetVal = -1
                    RetVal = ReadDataByID(6, accessBytes(1), 3, &HB0)

                    gNumModulators = 0
                    gNumSensors = 0
                    ' The reads are given accessBytes(1) as their start, so the counts are taken
                    ' from index 1 onward. The low two bits of byte 1 plus 2 give how many bytes
                    ' follow. For example, &H01 gives 3, and bytes 2 to 4 are then examined.
                    numCA = (accessBytes(1) And &H3) + 2
                    For J = 2 To numCA + 1
                        ' Bits 5 and 6 give a value from 0 to 3, and the division is exact because
                        ' the mask leaves a multiple of &H20. &H20 gives 1, which adds two
                        ' sensors. &H40 or &H60 gives 2 or 3, which adds two sensors and two
                        ' modulators.
                        NumSAs = ((accessBytes(J) And &H60) / &H20)
                        If NumSAs > 0 Then
                            gNumSensors = gNumSensors + 2
                        End If
                        If NumSAs > 1 Then
                            gNumModulators = gNumModulators + 2
                        End If
                    Next J
                    txtSystemConfig.Text = txtSystemConfig.Text & CStr(gNumSensors) & "S/" & CStr(gNumModulators) & "M"
                    ' Sensors come in pairs, so more than four means a third pair. That enables
                    ' TextBox5 and TextBox6, which Timer1_Tick fills for k = 4 and 5.
                    If gNumSensors > 4 Then
                        TextBox5.Enabled = True
                        TextBox6.Enabled = True
                    End If

                    ' ********* READ ECU DATA ******************************************
                    RetVal = -1

                    'Make sure your assigning the right variables to the proper labels.
                    RetVal = ReadDataByID(&H19, DataArray(0), 7, 29)
                    If RetVal < 0 Then
                        MsgBox("Unable to read ECU data.")
                    Else
                        ' Each byte becomes a hex string. The serial number below is bytes 8 to 13
                        ' joined, which is twelve hex digits.
                        For J = 0 To 24
                            TwoDigitHex(DataArrayHex(J), Hex(DataArray(J)))
                        Next J

                        txtSerialNum.Text = DataArrayHex(8) & DataArrayHex(9) & DataArrayHex(10) & DataArrayHex(11) & DataArrayHex(12) & DataArrayHex(13)

                        ' Bytes 16 and 17 come first, then 14 and 15 joined together. For example,
                        ' &H1A, &H2B, &H3C and &H4D at 14 to 17 show as "3C/4D/1A2B".
                        txtDate.Text = DataArrayHex(16) & "/" & DataArrayHex(17) & "/" & DataArrayHex(14) & DataArrayHex(15)

                        RetVal = -1
                        RetVal = ReadDataByID(&H12, SWversionName(0), &HF1, 0)
                        If RetVal < 0 Then
                            MsgBox("Unable to read ECU information (SW Version Name).")
                        End If

                        ' gstrPartNumber was emptied by ClearMainFormInfo, so on this path the box
                        ' holds only the ten characters taken from bytes 6 to 15.
                        txtPartNum.Text = gstrPartNumber

                        For J = 6 To 15
                            txtPartNum.Text = txtPartNum.Text & Chr(SWversionName(J))
                        Next J

                        ' ********* READ System Name *****************************
                        RetVal = -1
                        ' If the 6-byte read fails, a 10-byte read is tried. The length that
                        ' succeeds, returned in RetVal, decides how many characters are shown.
                        RetVal = ReadDataByID(6, ConfigData(0), &HF1, &H97)
                        If RetVal < 0 Then
                            RetVal = ReadDataByID(10, ConfigData(0), &HF1, &H97)
                        End If
                        If RetVal < 0 Then
                            MsgBox("Unable to read System Name.")
                        Else
                            txtSystemName.Text = gstrSystemName
                            For J = 0 To RetVal - 1
                                txtSystemName.Text = txtSystemName.Text & Chr(ConfigData(J))
                            Next J
                            txtSystemName.Text = txtSystemName.Text & "   " & CStr(J1587Speed) & "k Baud"

                            RetVal = Fn_ReadNumberOfDTCs()
                            ' The count is shown as returned, so a negative value from a failed
                            ' read appears in the box as it is.
                            txtNumDTCs.Text = RetVal

                            ' ********** Read Warning Lamp Status *******************
                            WarningLampData = New Byte(2) {}
                            RetVal = -1
                            RetVal = ReadDataByID(2, WarningLampData(0), &HD0, &H40)
                            If RetVal = -1 Then
                                txtWarningLamp.Text = "N/A"
                                txtWarningLamp.BackColor = System.Drawing.Color.White
                            Else
                                ' Only bit 7 of the second byte decides the lamp state here.
                                ' Timer1_Tick takes the state from ABSLamp instead.
                                If (WarningLampData(1) And &H80) = &H80 Then
                                    txtWarningLamp.Text = "ON "
                                    txtWarningLamp.BackColor = System.Drawing.Color.Yellow
                                Else
                                    txtWarningLamp.Text = "OFF"
                                    txtWarningLamp.BackColor = System.Drawing.Color.White
                                End If
                            End If
                            ' bytData is shared by the ATC, ESC, XBR and EAP reads. Each read
                            ' overwrites the bytes the previous one left.
                            bytData = New Byte(3) {}

                            featureList = ""
                            ' *************Check for ATC
                            RetVal = ReadDataByID(1, bytData(0), 7, 54)
                            If RetVal < 0 Then
                                MsgBox("Unable to read ATC enabled.")
                            Else
                                ' ATC is listed when bit 0 is clear, whereas ESC, HSA, XBR and EAP
                                ' are listed when their bit 0 is set.
                                If (bytData(0) And 1) = 0 Then
                                    featureList = featureList & "ATC, "
                                End If

                                ' *************Check for ESC
                                RetVal = ReadDataByID(2, bytData(0), 7, 25)
                                If RetVal < 0 Then
                                    MsgBox("Unable to read ESC enabled.")
                                Else
                                    If (bytData(0) And 1) = 1 Then
                                        featureList = featureList + ("ESC, ")
                                    End If

                                    ' HSA comes from the second byte of the same 2-byte read as
                                    ' ESC.
                                    If (bytData(1) And 1) = 1 Then
                                        featureList = featureList + ("HSA, ")
                                    End If

                                    ' ************Check for XBR
                                    RetVal = ReadDataByID(3, bytData(0), 8, 121)
                                    If RetVal < 0 Then
                                        MsgBox("Unable to read XBR enabled.")
                                    Else
                                        If (bytData(0) And 1) = 1 Then
                                            featureList = featureList + ("XBR, ")
                                        End If
                                        ' ************Check for EAP
                                        RetVal = ReadDataByID(2, bytData(0), 8, 126)
                                        If RetVal < 0 Then
                                            MsgBox("Unable to read EAP enabled.")
                                        Else
                                            If (bytData(0) And 1) = 1 Then
                                                featureList = featureList + ("EAP, ")
                                                EAPToolStripMenuItem.Enabled = True
                                            End If

                                            ' Every entry ends with ", ", so the last two
                                            ' characters are removed. For example, "ATC, ESC, "
                                            ' (length 10) becomes "ATC, ESC". The shortest entry
                                            ' is 5 characters, so the length test passes for any
                                            ' non-empty list and leaves an empty list untouched.
                                            featureListLen = Len(featureList)

                                            If featureListLen > 3 Then
                                                txtFeatures.Text = Mid(featureList, 1, featureListLen - 2)

                                            End If

                                            ' The shown values, including the prefixed part number
                                            ' and system name, are copied to globals. A later
                                            ' reload starts by emptying the last two through
                                            ' ClearMainFormInfo.
                                            gstrPartNumber = txtPartNum.Text
                                            gstrProdDate = txtDate.Text
                                            gstrSerialNumber = txtSerialNum.Text
                                            gstrSystemName = txtSystemName.Text

                                            ' Polling starts only at the end of a fully successful
                                            ' chain. On any earlier failure the wheel speeds, DTC
                                            ' count and lamp are not refreshed.
                                            Timer1.Interval = 500
                                            Timer1.Start()

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Me.Show()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The form closes whatever Disconnect returns.
        Dim RetVal As Integer = -1
        RetVal = Disconnect()
        If RetVal >= 0 Then
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires every 500 ms once Load has started Timer1, and reads one speed per sensor counted in
    ''' gNumSensors.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim WheelSensor As Double
        Dim SensorData(2) As Byte
        Dim k As Integer
        ' bytReadTry is static, so it keeps its count across ticks. The warning therefore needs more
        ' than six failed reads in a row.
        Static bytReadTry As Integer
        Dim lngReadTry As Long
        lngReadTry = -1
        lngReadTry = Fn_ReadNumberOfDTCs()
        txtNumDTCs.Text = lngReadTry

        For k = 0 To gNumSensors - 1
            lngReadTry = -1
            lngReadTry = ReadDataByID(2, SensorData(0), &HD0, &H10 + k)
            ' A failed read is retried once right away. The shared failure count is reset only by
            ' a successful first attempt or after the warning.
            If lngReadTry < 0 Then
                bytReadTry = bytReadTry + 1
                lngReadTry = ReadDataByID(2, SensorData(0), &HD0, &H10 + k)
                If bytReadTry > 6 Then
                    ' The timer is stopped while the modal message box is open, so that further
                    ' ticks do not run and stack more boxes. It is restarted afterwards.
                    Timer1.Enabled = False
                    MsgBox("Possible loss of communications.  Please check connection.")
                    Timer1.Enabled = True
                    bytReadTry = 0
                End If
            Else
                bytReadTry = 0
            End If
            ' If the retry also fails, this sensor's box keeps its previous value.
            If lngReadTry < 0 Then
                Continue For
            End If

            ' The two bytes form a 16-bit count scaled by 0.0066. For example, &H05 and &H00 give
            ' 1280 × 0.0066 = 8.448, which shows as "8.4 mph". The largest count, 65535, gives
            ' about 432.5.
            WheelSensor = (SensorData(0) * 256 + SensorData(1)) * 0.0066
            'Assuming we will start with left front sensor.  Then left rear, right front, right rear,
            'third left and finally third right.
            Select Case k
                Case 0
                    TextBox1.Text = Format(WheelSensor, "#0.0 mph")
                Case 1
                    TextBox2.Text = Format(WheelSensor, "#0.0 mph")
                Case 2
                    TextBox3.Text = Format(WheelSensor, "#0.0 mph")
                Case 3
                    TextBox4.Text = Format(WheelSensor, "#0.0 mph")
                Case 4
                    TextBox5.Text = Format(WheelSensor, "#0.0 mph")
                Case 5
                    TextBox6.Text = Format(WheelSensor, "#0.0 mph")
            End Select
        Next k

        lngReadTry = -1
        ' The display follows ABSLamp after this call, not the returned value: 0 shows OFF, 1
        ' shows ON, and any other value shows N/A.
        lngReadTry = ReadLampStatuses()
        If ABSLamp = 0 Then
            txtWarningLamp.Text = "OFF"
            txtWarningLamp.BackColor = System.Drawing.Color.White
        ElseIf ABSLamp = 1 Then
            txtWarningLamp.Text = "ON"
            txtWarningLamp.BackColor = System.Drawing.Color.Yellow
        Else
            txtWarningLamp.Text = "N/A"
            txtWarningLamp.BackColor = System.Drawing.Color.White
        End If
    End Sub

    ''' <summary>
    ''' After the adapter tool is started, the Load handler runs again. It clears the form and
    ''' reconnects with whatever vendor Get_LastVendor now reports.
    ''' </summary>
    Private Sub AdapterSelectionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdapterSelectionToolStripMenuItem1.Click
        LoadTBExe("Adapter_Selection.exe")
        frmE8Main_Load(Me, New System.EventArgs)

    End Sub
    ''' <summary>
    ''' Disconnects before closing, as btnClose does.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Disconnect()
        Me.Close()
    End Sub

    Private Sub DiagnosticTroubleCodesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagnosticTroubleCodesToolStripMenuItem1.Click
        frmDTCs.ShowDialog()
    End Sub

    Private Sub SaveParametersToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveParametersToFileToolStripMenuItem.Click
        frmSaveParameters.Show()
    End Sub


    Private Sub ContactInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactInformationToolStripMenuItem.Click
        frmContact.Show()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        frmAbout.Show()
    End Sub

    Private Sub MaintenanceManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceManualToolStripMenuItem.Click
        Dim DirPath As String
        DirPath = Application.StartupPath
        ' The manual is expected in the program's startup folder, and Process.Start opens it with
        ' the program associated with PDF files.
        System.Diagnostics.Process.Start(DirPath & "\mm1306.pdf")
    End Sub

    Private Sub DepleteAccumulatorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmESC.Show()
    End Sub

    Private Sub LampTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampTestToolStripMenuItem.Click
        frmLamps.Show()
    End Sub

    Private Sub ActivateValvesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateValvesToolStripMenuItem.Click
        frmValves.Show()
    End Sub

    Private Sub SetSystemCheckedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmESCMenu.Show()
    End Sub

    Private Sub DM13TestToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DM13TestToolStripMenuItem.Click
        Dim lngreadtry As Integer
        Dim NewPGN(7) As Byte
        Dim AdditionalPGN(2) As Byte

        NewPGN(0) = &H0
        NewPGN(1) = &H0
        NewPGN(2) = &H3F
        NewPGN(3) = &HFF
        NewPGN(4) = &HFF
        NewPGN(5) = &HFF
        NewPGN(6) = &HFF
        NewPGN(7) = &HFF
        AdditionalPGN(0) = &HCC
        AdditionalPGN(1) = &HFE
        AdditionalPGN(2) = 0

        ' Only AdditionalPGN, from its first byte (&HCC, &HFE, 0), is passed to SendDMRequest with
        ' &H3. The result is not reported to the user.
        lngreadtry = SendDMRequest(&H3, AdditionalPGN(0))

    End Sub

    Private Sub ABSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSToolStripMenuItem.Click
        frmABS.Show()
    End Sub

    Private Sub ATCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ATCToolStripMenuItem.Click
        frmATC.Show()
    End Sub

    Private Sub RelayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelayToolStripMenuItem.Click
        frmRelay.Show()
    End Sub

    Private Sub EngineDatalinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineDatalinkToolStripMenuItem.Click
        frmDatalink.Show()
    End Sub

    Private Sub HillStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HillStartToolStripMenuItem.Click
        frmHillStart.Show()
    End Sub

    Private Sub ESCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESCToolStripMenuItem.Click
        frmESC.Show()
    End Sub

    Private Sub VoltagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoltagesToolStripMenuItem.Click
        frmVoltages.Show()
    End Sub

    Private Sub ResetMemorizedComponentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMemorizedComponentsToolStripMenuItem.Click
        Dim RoutineID(15), Data(15) As Byte
        Dim Res As Integer

        RoutineID(0) = &H1
        RoutineID(1) = &H0
        RoutineID(2) = &H3
        Res = -1
        ' The first argument matches how many RoutineID bytes are filled: 3 here, and 4 for the
        ' HBED and RSA routines below.
        Res = RoutineControl(3, RoutineID(0), Data(0))
        If Res < 0 Then
            MsgBox("Unable to reset components.")
        End If


    End Sub

    Private Sub EAPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EAPToolStripMenuItem.Click
        frmEAP.Show()
    End Sub

    Private Sub MemorizedComponentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemorizedComponentsToolStripMenuItem.Click
        frmMemorizedComponents.Show()
    End Sub

    Private Sub EnableEAPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableEAPToolStripMenuItem.Click
        Dim data(38) As Byte
        Dim Res As Integer
        Res = -1
        ' The write uses the same length and identifier pair (2, 8, 126) that Load reads to decide
        ' whether EAP is listed and its menu enabled. The reads before and after are not checked.
        Res = ReadDataByID(2, data(0), 8, 126)
        data(0) = 0
        data(1) = 1
        Res = WriteDataByID(2, data(0), 8, 126)
        If Res < 0 Then
            MsgBox("Unable to write EAP parameter")
        End If
        Res = ReadDataByID(2, data(0), 8, 126)
    End Sub

    Private Sub SendHBEDLevel3MessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendHBEDLevel3MessageToolStripMenuItem.Click
        Dim RoutineID(15), Data(15) As Byte
        Dim Res As Integer
        RoutineID(0) = &H1
        RoutineID(1) = &H0
        RoutineID(2) = &H8
        RoutineID(3) = &H1
        Res = -1
        ' Routine bytes 1,0,8,1 are sent. The RSA item below differs only in its last byte, which
        ' is 2.
        Res = RoutineControl(4, RoutineID(0), Data(0))
        If Res < 0 Then
            MsgBox("Unable to simulate HBED message.")
        Else
            MsgBox("Simulate HBED message sent successfully.")
        End If
    End Sub

    Private Sub ODTSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ODTSToolStripMenuItem.Click
        Dim RoutineID(15), Data(15) As Byte
        Dim Res As Integer
        RoutineID(0) = &H1
        RoutineID(1) = &H0
        RoutineID(2) = &H8
        RoutineID(3) = &H2
        Res = -1
        Res = RoutineControl(4, RoutineID(0), Data(0))
        If Res < 0 Then
            MsgBox("Unable to simulate RSA message.")
        Else
            MsgBox("Simulate RSA message sent successfully.")
        End If
    End Sub

    Private Sub EOLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EOLToolStripMenuItem.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Empties the information and DTC boxes, the wheel speeds, and the globals Load appends to,
    ''' so that a reload shows only what the unit now reports. Returns 0.
    ''' </summary>
    Private Function ClearMainFormInfo() As Integer
        ' All fourteen display boxes are emptied, including the wheel-speed boxes that only
        ' Timer1_Tick fills.
        For Each Box As TextBox In New TextBox() {txtSystemConfig, txtSerialNum, txtDate, txtPartNum, txtSystemName, txtFeatures, _
            txtNumDTCs, txtWarningLamp, TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6}
            Box.Text = ""
        Next
        gstrPartNumber = ""
        gstrSystemName = ""
        Return 0
    End Function
End Class
