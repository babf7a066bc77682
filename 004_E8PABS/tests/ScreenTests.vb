Imports E8_PABS

''' <summary>The Display and Components screens, opened from the main screen's menus.</summary>
Public Class ScreenTests

    ''' <summary>Reads nLen bytes of an identifier from the unit, as the screens do.</summary>
    Private Shared Function Unit(ByVal nLen As Integer, ByVal hob As Byte, ByVal lob As Byte) As Byte()
        ' With nLen - 1 as the upper bound, the array holds nLen bytes; nLen must be at least 1,
        ' or data(0) has no element to pass.
        Dim data(nLen - 1) As Byte
        ' The first element is passed ByRef as the buffer start. The result is not checked, so a
        ' test sees only the bytes.
        DLLFunctions.ReadDataByID(nLen, data(0), hob, lob)
        Return data
    End Function

    <Fact>
    Public Sub Voltages()
        Dim shown As String() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  ' Each screen test opens its screen from the menu, then finds it
                                  ' with Open.
                                  main.VoltagesToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmVoltages)()
                                  shown = {f.lblVoltageType.Text, f.lblSupplyVoltage1.Text, f.lblSupplyVoltage2.Text}
                              End Sub).Messages)
        ' "12 V" agrees with the 12 V in the main screen's "Cab 12V 4S/4M".
        Assert.Equal({"12 V", "12.6 V", "12.5 V"}, shown)
    End Sub

    <Fact>
    Public Sub MemorizedComponentsAndReset()
        Dim before As Boolean() = Nothing, after As Boolean() = Nothing, hidden As Byte() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.MemorizedComponentsToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmMemorizedComponents)()
                                  ' The order of these boxes fixes the order of the before and
                                  ' after arrays.
                                  Dim boxes = {f.chkRADiff, f.chkDBR, f.chkFADiff, f.chkTBV, f.chkAux1, f.chkAux2, f.chkAux3, f.chkAux4, f.chkAux5, f.chkAux6}
                                  before = boxes.Select(Function(c) c.Checked).ToArray()
                                  ' Button2 resets the memorized components, after which every box
                                  ' is unchecked.
                                  f.Button2.PerformClick()
                                  after = boxes.Select(Function(c) c.Checked).ToArray()
                                  ' Options › Reset Memorized Components (hidden) sends the same routine.
                                  Dim memorized As Byte() = {&H41, &H24}
                                  ' Two bytes are written back first, so that the hidden reset
                                  ' below has something to clear.
                                  Assert.Equal(2, DLLFunctions.WriteDataByID(2, memorized(0), 3, &HA7))
                                  ' The hidden menu item must leave both bytes at (3, A7) as zero.
                                  main.ResetMemorizedComponentsToolStripMenuItem.PerformClick()
                                  hidden = Unit(2, 3, &HA7)
                              End Sub).Messages)
        Assert.Equal({True, False, True, False, False, False, True, False, False, True}, before)
        Assert.All(after, Sub(c) Assert.False(c))
        Assert.Equal({0, 0}, hidden)
    End Sub

    <Fact>
    Public Sub ABSCircumferencesEventsAndLamp()
        Dim shown As String() = Nothing, lamp As String = Nothing, warning As String = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.ABSToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmABS)()
                                  ' 700 ms gives the screen time to refresh before its labels are
                                  ' read.
                                  Pump(700)
                                  shown = {f.TextBox1.Text, f.TextBox2.Text, f.lblABSCounts.Text, f.lblSwitchState.Text, f.lblLampState.Text}
                                  ' The lamp is switched on, then 1200 ms of pumping lets both
                                  ' this screen and the main screen refresh.
                                  f.cmdOn.PerformClick()
                                  Pump(1200)
                                  lamp = f.lblLampState.Text
                                  warning = main.txtWarningLamp.Text
                              End Sub).Messages)
        Assert.Equal({"3200 mm", "3250 mm", "300", "OFF", "OFF"}, shown)
        ' The main screen's warning lamp box follows the same lamp, so both read ON.
        Assert.Equal({"ON", "ON"}, {lamp, warning})
    End Sub

    <Fact>
    Public Sub ATCSwitchesEnableAndLamp()
        Dim shown As String() = Nothing, lamp As String = Nothing, atc As Byte() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  ' The main screen is pumped before the ATC screen opens, so its
                                  ' polling has run first.
                                  Pump(700)
                                  main.ATCToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmATC)()
                                  ' Park brake reads ON while the brake switch reads OFF; the two
                                  ' come from different bit pairs in CCVS.
                                  shown = {f.lblSwitchState.Text, f.lblParkBrake.Text, f.lblBrakeSwitch.Text, f.lblLampState.Text}
                                  ' The byte at identifier (7, 54) is read after each button.
                                  f.cmdDisableATC.PerformClick()
                                  ' Disable leaves 1 and Enable leaves 0, as the assert below
                                  ' expects.
                                  atc = {Unit(1, 7, 54)(0), 0}
                                  f.cmdEnableATC.PerformClick()
                                  atc(1) = Unit(1, 7, 54)(0)
                                  f.cmdOn.PerformClick()
                                  Pump(1200)
                                  lamp = f.lblLampState.Text
                              End Sub).Messages)
        Assert.Equal({"OFF", "ON", "OFF", "OFF"}, shown)
        Assert.Equal({1, 0}, atc)
        Assert.Equal("ON", lamp)
    End Sub

    <Fact>
    Public Sub ESCCountersMenuAndInfo()
        Dim shown As String() = Nothing, menu As String() = Nothing, info As String() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.ESCToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmESC)()
                                  shown = {f.lblRSCEngineEvents.Text, f.lblRSCBrakeEvents.Text, f.lblESCEngineEvents.Text, f.lblESCBrakeEvents.Text,
                                           f.lbl0Right.Text, f.lbl720Right.Text, f.lblESCLearningState.Text, f.lblSteeringAngle.Text,
                                           f.lblLateralAccel.Text, f.lblPressureSensor.Text, f.lblParkBrake.Text}
                                  ' The EOL button opens frmESCMenu, whose status box shows each
                                  ' command's result.
                                  f.btnESC_EOL.PerformClick()
                                  Dim m = Open(Of frmESCMenu)()
                                  ' txtStatus is read after each of the two buttons, so it
                                  ' reflects the last one pressed.
                                  m.btnSetStatus.PerformClick()
                                  menu = {m.txtStatus.Text, Nothing}
                                  m.btnClearStatus.PerformClick()
                                  menu(1) = m.txtStatus.Text
                                  ' frmESCInfo reads its values after the menu's commands have
                                  ' run, so it shows the learning state that follows them.
                                  f.btnESCInfo.PerformClick()
                                  Dim i = Open(Of frmESCInfo)()
                                  info = {i.lblESCMounting.Text, i.lblSASMounting.Text, i.lblStraightDriving.Text, i.lblSteeringRatio.Text, i.lblEOLStatus.Text}
                              End Sub).Messages)
        ' Label texts are compared exactly, including the padded "Complete    " and the
        ' one-decimal angle and acceleration.
        Assert.Equal({"528", "5", "3", "0", "17", "18", "Complete    ", "-1.0", "3.0", "52.9 psi", "ON"}, shown)
        Assert.Equal("SAS Calibration message sent successfully.", menu(0))
        Assert.StartsWith("The ATC lamp on the dash should begin to blink", menu(1))
        ' ESC initialization started the learning again.
        Assert.Equal({"Forward Facing", "Standard", "Not Complete", "Not Complete", "Not Complete"}, info)

        ' A failed EOL status read shows no state; a failed steering angle read shows no angle, though the
        ' lateral acceleration read after it succeeds.
        ' Each row: the identifier the unit lacks, the message, the learning state shown.
        For Each failed In {({"D070", "Unable to read ESC EOL status.", ""}), ({"D051", "Unable to read ESC measurement data.", "Complete    "})}
            ' The unit file is copied without the line for one identifier ("did <id> "), so
            ' reading that identifier fails.
            Dim unit As String = EditedUnit(Function(lines) lines.Where(Function(l) Not l.StartsWith("did " & failed(0) & " ")))
            ' Each failure must raise exactly its own message and no other.
            Assert.Equal({failed(1)}, WithMain(Sub(main, r)
                                                   main.ESCToolStripMenuItem.PerformClick()
                                                   Dim f = Open(Of frmESC)()
                                                   shown = {f.lblESCLearningState.Text, f.lblSteeringAngle.Text}
                                               End Sub, unit).Messages.ToArray())
            ' In both cases the steering angle is empty; the learning state is empty only when the
            ' EOL status read failed.
            Assert.Equal({failed(2), ""}, shown)
        Next
    End Sub

    <Fact>
    Public Sub HillStartAndLamp()
        Dim shown As String() = Nothing, hsa As Byte() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  ' The main screen's poll runs first, so the switch and brake
                                  ' values the screen shows are in place.
                                  Pump(700)
                                  main.HillStartToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmHillStart)()
                                  shown = {f.lblBrakePedal.Text, f.lblPressureSensor.Text, f.lblHSASwitch.Text}
                                  f.cmdOn.PerformClick()
                                  ' The byte at identifier (0, 3) is read straight after cmdOn and
                                  ' must be 1.
                                  hsa = Unit(1, 0, 3)
                              End Sub).Messages)
        ' "Applied " carries a trailing space, matched exactly.
        Assert.Equal({"Applied ", "52.9 psi", "ON"}, shown)
        Assert.Equal({1}, hsa)
    End Sub

    <Fact>
    Public Sub ValvesSequence()
        Dim enabled As Boolean() = Nothing, sent As Byte() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.ActivateValvesToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmValves)()
                                  ' Which radio buttons are enabled depends on the unit's
                                  ' modulator count and trailer configuration.
                                  enabled = {f.RadioButton3.Enabled, f.RadioButton5.Enabled, f.RadioButton9.Enabled, f.RadioButton10.Enabled}
                                  f.RadioButton7.Checked = True
                                  f.btnSend.PerformClick()
                                  ' Three bytes at identifier (0, 1) are read after the send.
                                  sent = Unit(3, 0, 1)
                              End Sub).Messages)
        ' 4 modulators: rear valves but no third axle; the trailer configuration allows TBV + ABS.
        Assert.Equal({True, False, False, True}, enabled)
        ' The front axle 3/2 valve ends switched off (its closing entry, no increase or decrease).
        Assert.Equal({&H99, 0, 0}, sent)
    End Sub

    <Fact>
    Public Sub LampsSwitchOnAndOff()
        Dim shown As New List(Of String)
        Assert.Empty(WithMain(Sub(main, r)
                                  main.LampTestToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmLamps)()
                                  Pump(700)
                                  ' The TW and ATC lamps are toggled on while the ABS lamp is left
                                  ' alone, so it still reads OFF.
                                  f.cmdTWLOnOff.PerformClick()
                                  f.cmdATCLampOnOff.PerformClick()
                                  Pump(1200)
                                  shown.AddRange({f.lblABSLampState.Text, f.lblATCLampState.Text, f.lblTWLampState.Text})
                                  ' A second TW press switches that lamp back off, seen after
                                  ' another 1200 ms of refresh.
                                  f.cmdTWLOnOff.PerformClick()
                                  Pump(1200)
                                  shown.Add(f.lblTWLampState.Text)
                              End Sub).Messages)
        Assert.Equal({"OFF", "ON", "ON", "OFF"}, shown)
    End Sub

    <Fact>
    Public Sub RelayAndEngineDatalink()
        Dim relay As String = Nothing, outputs As Byte() = Nothing, link As String = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.RelayToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmRelay)()
                                  ' The relay is activated, then 700 ms lets the relay label
                                  ' refresh before it is read.
                                  f.cmdActivateRetarder.PerformClick()
                                  Pump(700)
                                  relay = f.lblRelayState.Text
                                  outputs = Unit(1, 0, 2)
                                  main.EngineDatalinkToolStripMenuItem.PerformClick()
                                  ' frmDatalink reads EEC1 in its Load handler, so the label is
                                  ' already set without pumping. "OK" means the request succeeded
                                  ' and bytes 4 and 5 were not both FF.
                                  Dim d = Open(Of frmDatalink)()
                                  link = d.lblDatalinkState.Text
                              End Sub).Messages)
        Assert.Equal("ON", relay)
        Assert.Equal({1}, outputs)
        Assert.Equal("OK", link)
    End Sub

    <Fact>
    Public Sub EAPCountersAndSolenoids()
        Dim shown As String() = Nothing, solenoid As Byte() = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  ' PerformClick does nothing on a disabled menu item, so the item
                                  ' is asserted enabled before it is clicked.
                                  Assert.True(main.EAPToolStripMenuItem.Enabled)
                                  main.EAPToolStripMenuItem.PerformClick()
                                  Dim f = Open(Of frmEAP)()
                                  shown = {f.lblRegenTime.Text, f.lblPRActivations.Text, f.lblAirDelivered.Text, f.lblECURunTime.Text, f.lblMaxAirConsumption.Text}
                                  f.cmdActivateAirDryer.PerformClick()
                                  ' The two bytes at identifier (0, 4) are read after the air
                                  ' dryer button and must be 02 0A.
                                  solenoid = Unit(2, 0, 4)
                              End Sub).Messages)
        Assert.Equal({"3600 sec", "10", "10000 ltr", "86400 sec", "500 ltr"}, shown)
        Assert.Equal({2, &HA}, solenoid)
    End Sub
End Class
