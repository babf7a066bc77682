Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports ECAS_CAN2_Calibration

''' <summary>
''' The calibration jobs through the program's own forms, against the J1939Diag.dll stand-in and its
''' unit description stubs/units/ecas_can2.txt.
''' </summary>
Public Class CalibrationTests
    Private Const AppPathKey As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\ECAS_CAN2.exe"
    ''' <summary>
    ''' Full HKEY_CURRENT_USER path whose Vendor value is written before each run; StartTests shows
    ''' that without this value Main stops at the adapter prompt.
    ''' </summary>
    Private Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\"

    <Fact>
    Public Sub CalibrationScreenConnectsAndShowsReadings()
        ' The find and replacement pair rewrites the io 18 line of the unit description, after
        ' which the second level label reads "Error" while the first keeps 3000.
        Dim ui = RunCalibration(Sub(cal)
                                    Assert.Equal("Connected to Part Number: 4461703000 - Start Calibration!", cal.lblStatus.Text)
                                    Assert.True(cal.btnActivateFrontAxleLeft.Enabled And cal.btnActivateLiftingTagAxle.Enabled And cal.btnActivateRearAxleLeft.Enabled)
                                    Assert.Equal({"3000", "Error", "450", "65.27", "..."},
                                                 {cal.lblFrontLeftLevel.Text, cal.lblFrontRightLevel.Text, cal.lblFrontPressure.Text, cal.lblFrontPressurePSI.Text, cal.lblLiftingBellowsPressure.Text})
                                End Sub, "io 18 3000", "io 18 61000")
        ' The first message is the component activation warning, which RunCalibration's default
        ' Yes answers.
        Assert.StartsWith("ATTENTION! Activation of components", ui.Messages(0))
    End Sub

    <Fact>
    Public Sub OtherPartNumberGets24VMessageAndCloses()
        ' A different part-number response closes the calibration form before body runs, so body
        ' receives Nothing and the last message sends the user to the diagnostics software.
        Dim ui = RunCalibration(Sub(cal) Assert.Null(cal), "44 61 70 30 00", "44 61 70 24 00")
        Assert.Equal("A 24V ECU is connected." & vbCr & vbCr & "Please perform calibration within the diagnostics software.", ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub HoldingChargeOrVentMovesTheSelectedAxle()
        RunCalibration(Sub(cal)
                           ' Only the rear middle axle is selected, so charging and venting move
                           ' the rear reading while the front-left reading stays at 3000.
                           cal.btnActivateRearAxleMiddle.PerformClick()
                           Hold(cal.btnCharge, 500)
                           Assert.Equal("Activating valves.", cal.lblStatus.Text)
                           Dim raised = CInt(cal.lblRearLeftLevel.Text)
                           Assert.True(raised > 3100)
                           Assert.Equal("3000", cal.lblFrontLeftLevel.Text)
                           ' Venting for as long as the charge must bring the rear-left reading
                           ' back below the value captured after charging.
                           Hold(cal.btnVent, 500)
                           Assert.True(CInt(cal.lblRearLeftLevel.Text) < raised)
                       End Sub)
    End Sub

    <Fact>
    Public Sub HeightCalibrationRestartsWhenUpperTooCloseThenCompletes()
        Dim ui = RunCalibration(Sub(cal)
                                    ' Every axle button is clicked before the height steps start,
                                    ' so all four groups are active.
                                    For Each b In {cal.btnActivateFrontAxleLeft, cal.btnActivateFrontAxleRight, cal.btnActivateRearAxleMiddle, cal.btnActivateLiftingTagAxle}
                                        b.PerformClick()
                                    Next
                                    ' A 0 ms charge leaves the upper level too close to normal at
                                    ' the front axle, so the form reports the tolerance failure
                                    ' and returns to its start button text.
                                    CalibrateHeight(cal, 0, 2000)
                                    Assert.Equal("START HEIGHT CALIBRATION", cal.btnSteps.Text)
                                    ' A 600 ms charge gives enough difference, and the second pass
                                    ' saves the normal, upper and lower levels in turn.
                                    CalibrateHeight(cal, 600, 2000)
                                    Assert.Equal("Calibration successfully completed!", cal.lblStatus.Text)
                                    Assert.Equal("CALIBRATION SUCCESSFUL", cal.btnSteps.Text)
                                End Sub)
        ' Skip(4) drops the first four messages, beginning with the activation warning, so the
        ' list starts at the tolerance failure.
        Assert.Equal({"Difference of calibrated upper level to normal level at front axle is not within specified tolerance.", "Calibration will now restart.",
                      "Normal level saved.", "Upper level saved.", "Lower level saved.", "Calibration successfully completed!"}, ui.Messages.Skip(4))
        ' This run rewrites the io 18 line so the height sensor reading is out of range; the
        ' second step click then reports it and the form disposes itself.
        Dim failed = RunCalibration(Sub(cal)
                                        cal.btnActivateRearAxleMiddle.PerformClick()
                                        cal.btnSteps.PerformClick()
                                        cal.btnSteps.PerformClick()
                                        Assert.True(cal.IsDisposed)
                                    End Sub, "io 18 3000 10", "io 18 5200 10")
        Assert.Equal("Calibrated value from height sensor is not within valid range, Front Axle Right", failed.Messages.Last())
    End Sub

    <Fact>
    Public Sub PressureCalibrationNeedsExhaustedBags()
        Dim ui = RunCalibration(Sub(cal)
                                    cal.btnActivateFrontAxleLeft.PerformClick()
                                    ' Two clicks without venting: the first asks for exhausted
                                    ' bags, the second finds the front pressure out of range,
                                    ' refuses to save and puts the button back to its start text.
                                    cal.btnPressureCal.PerformClick()
                                    cal.btnPressureCal.PerformClick()
                                    Assert.Equal("START PRESSURE CALIBRATION", cal.btnPressureCal.Text)
                                    cal.btnPressureCal.PerformClick()
                                    ' This time the bags are vented for 2000 ms before the saving
                                    ' click, so the reading is low enough to be accepted.
                                    Hold(cal.btnVent, 2000)
                                    cal.btnPressureCal.PerformClick()
                                    Assert.Equal("Pressure values successfully saved to ECU", cal.lblStatus.Text)
                                    Assert.Equal("PRESSURE VALUES SAVED", cal.btnPressureCal.Text)
                                End Sub)
        ' Skip(1) drops the activation warning.
        Assert.Equal({"Exhaust all air bags to calibrate the pressure sensors to 0 kPa.",
                      "Calibrated value from pressure sensor front axle is faulty or not within valid range.",
                      "Pressure values not saved to ECU.",
                      "Exhaust all air bags to calibrate the pressure sensors to 0 kPa.",
                      "Pressure values successfully saved to ECU"}, ui.Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub DiagnosticsStartsEcasCan2FromAppPathsAndWaits()
        ' A new random folder on each run, so no ECAS_CAN2.exe is there until the test writes one.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim exe = Path.Combine(folder, "ECAS_CAN2.exe")
        Directory.CreateDirectory(folder)
        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(AppPathKey)
            Dim registered = key.GetValue("Path")
            ' With no Path value registered, the first click must report an improper installation.
            key.DeleteValue("Path", False)
            Dim ui As New UiRunner
            Dim enabledAfter As Boolean
            ' Each call opens a new main form on the UI thread, presses Diagnostics and closes it;
            ' enabledAfter keeps only the value from the last call.
            Dim click = Sub() ui.Run(Sub()
                                         Dim main As New frmCalibrationMain
                                         main.Show()
                                         main.btnDiagnostics.PerformClick()
                                         enabledAfter = main.Enabled
                                         main.Close()
                                     End Sub)
            click()
            ' A registered folder that holds no executable gives the could-not-be-opened message,
            ' which names the folder followed by a backslash.
            key.SetValue("Path", folder)
            click()
            ' The script touches a file named after itself plus .ran, which proves that it ran;
            ' chmod makes it executable, as the shell-script form requires.
            File.WriteAllText(exe, "#!/bin/sh" & vbLf & "touch ""$0.ran""" & vbLf)
            Process.Start("chmod", "+x " & exe).WaitForExit()
            click()
            ' Puts back the Path value that was registered before the test, if there was one.
            If registered IsNot Nothing Then key.SetValue("Path", registered)
            Assert.Equal({"ECAS CAN2 Software (ECAS_CAN2.exe) was not installed properly",
                          "ECAS CAN2 Software (ECAS_CAN2.exe) could not be opened at location " & folder & "\"}, ui.Messages)
            Assert.True(File.Exists(exe & ".ran") And enabledAfter)
        End Using
    End Sub

    <Fact>
    Public Sub ManualAndExitWarnMidCalibration()
        RunCalibration(Sub(cal)
                           ' The main form stays open behind the calibration form and is found
                           ' through OpenForms.
                           Dim main = Application.OpenForms.OfType(Of frmCalibrationMain)().First()
                           ' Opening the maintenance manual throws Win32Exception in this
                           ' environment, and the test expects that.
                           Assert.Throws(Of System.ComponentModel.Win32Exception)(Sub() main.MaintenanceManualToolStripMenuItem.PerformClick())
                           cal.btnActivateRearAxleMiddle.PerformClick()
                           cal.btnActivateLiftingTagAxle.PerformClick()
                           ' Two step clicks leave height calibration in progress, so exiting has
                           ' to ask first.
                           cal.btnSteps.PerformClick()
                           cal.btnSteps.PerformClick()
                           ' The queued answers are Yes for the activation warning, Ok for the
                           ' normal-level box and No for this exit prompt, which keeps the form
                           ' open; the next exit falls back to the default Yes and closes it.
                           Raise(cal.picExit, "OnClick", EventArgs.Empty)
                           Assert.False(cal.IsDisposed)
                           Raise(cal.picExit, "OnClick", EventArgs.Empty)
                           Assert.True(cal.IsDisposed)
                       End Sub, answers:={MsgBoxResult.Yes, MsgBoxResult.Ok, MsgBoxResult.No})
    End Sub

    ''' <summary>
    ''' Points the stand-in at the unit description (with find replaced, when given), opens the
    ''' main window and Calibration as the user does, answering Yes unless answers says otherwise,
    ''' runs body with the calibration form (Nothing if it closed) and closes every window.
    ''' </summary>
    Private Shared Function RunCalibration(ByVal body As Action(Of frmCalibrate), Optional ByVal find As String = Nothing,
                                           Optional ByVal replacement As String = Nothing, Optional ByVal answers As MsgBoxResult() = Nothing) As UiRunner
        ' Walks up from the test binary folder until stubs/units/ecas_can2.txt is found; TrimEnd
        ' removes a trailing slash so GetDirectoryName returns the parent and not the same folder.
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "stubs/units/ecas_can2.txt"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Dim unit As String = Path.Combine(dir, "stubs/units/ecas_can2.txt")
        If find IsNot Nothing Then
            ' The edited text goes into a temp file, so the checked-in description itself is not
            ' changed.
            Dim changed As String = Path.GetTempFileName()
            File.WriteAllText(changed, File.ReadAllText(unit).Replace(find, replacement))
            unit = changed
        End If
        ' The environment variable and the Vendor value are both set before the main form is
        ' created.
        Environment.SetEnvironmentVariable("J1939DIAG_UNIT", unit)
        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")

        ' Yes is the answer once the queued answers are used up.
        Dim ui As New UiRunner With {.Answer = MsgBoxResult.Yes}
        For Each a In If(answers, {})
            ui.Answers.Enqueue(a)
        Next
        ui.Run(Sub()
                   Try
                       Dim main As New frmCalibrationMain
                       main.Show()
                       main.btnCalibrate.PerformClick()
                       ' Gives the calibration form's timers 300 ms to connect and fill the labels
                       ' before body looks at them.
                       Pump(300)
                       ' FirstOrDefault skips disposed forms, so body gets Nothing when the
                       ' calibration form closed itself while opening.
                       body(Application.OpenForms.OfType(Of frmCalibrate)().FirstOrDefault(Function(f) Not f.IsDisposed))
                   Finally
                       ' This runs even when body throws; ToList takes a copy because Close
                       ' removes entries from OpenForms, and each form is enabled again before it
                       ' is closed.
                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                           f.Enabled = True
                           f.Close()
                       Next
                   End Try
               End Sub)
        Return ui
    End Function

    ''' <summary>Steps START, SAVE NORMAL, charge, SAVE UPPER, vent, SAVE LOWER, FINISH.</summary>
    Private Shared Sub CalibrateHeight(ByVal cal As frmCalibrate, ByVal chargeMs As Integer, ByVal ventMs As Integer)
        cal.btnSteps.PerformClick()
        cal.btnSteps.PerformClick()
        ' The charge hold between saving normal and saving upper decides how far the upper level
        ' sits from normal.
        Hold(cal.btnCharge, chargeMs)
        cal.btnSteps.PerformClick()
        Hold(cal.btnVent, ventMs)
        cal.btnSteps.PerformClick()
        cal.btnSteps.PerformClick()
    End Sub

    ''' <summary>A press held for ms milliseconds: MouseDown, then Click and MouseUp on release.</summary>
    Private Shared Sub Hold(ByVal btn As Button, ByVal ms As Integer)
        ' The left button is used so handlers that check for a left press respond.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        Raise(btn, "OnMouseDown", e)
        Pump(ms)
        ' Click is raised between down and up, the order that a real press produces.
        btn.PerformClick()
        Raise(btn, "OnMouseUp", e)
        ' A further 200 ms lets the timers act on the release.
        Pump(200)
    End Sub

    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' The On* raisers are protected members of Control, so reflection is used to raise the
        ' events without real input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Lets the form's timers run for ms milliseconds.</summary>
    Private Shared Sub Pump(ByVal ms As Integer)
        ' WinForms timers tick only while this thread processes messages, so the loop calls
        ' DoEvents with short sleeps until the time is up.
        Dim until = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub
End Class
