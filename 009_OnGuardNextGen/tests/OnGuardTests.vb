Imports System.IO
Imports System.Reflection
Imports OnGuardNextGen

''' <summary>
''' Each test drives the real forms through WithMain against the unit the environment variable
''' names, and reads back the controls and the message texts in ui.Messages. OnTick lets a test act
''' on forms that are shown modally.
''' </summary>
Public Class OnGuardTests
    ''' <summary>
    ''' The registry key holding the Vendor value that WithMain sets; an empty value gives the
    ''' adapter message.
    ''' </summary>
    Private Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics"
    ''' <summary>
    ''' The DTC list joins its columns with two tabs.
    ''' </summary>
    Private Const TwoTabs As String = vbTab & vbTab
    ''' <summary>
    ''' The folder of unit files, five levels up from the test output; onguard.txt is copied and
    ''' edited below.
    ''' </summary>
    Private Shared ReadOnly Units As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/units"))

    ''' <summary>Shows the main screen on a radar unit of stubs/units and runs body with it on the UI thread.</summary>
    Private Shared Sub WithMain(ByVal ui As UiRunner, ByVal body As Action(Of frmOnGuardMain), Optional ByVal unit As String = "onguard", Optional ByVal vendor As String = "Stand-in adapter")
        ' Both the unit and the vendor are set before Show, so the load reads them.
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", unit)
        My.Computer.Registry.SetValue(VendorKey, "Vendor", vendor)
        ui.Run(Sub()
                   Dim main As frmOnGuardMain = OnGuardNextGen.My.MyProject.Forms.frmOnGuardMain
                   main.Show()
                   Try
                       body(main)
                   Finally
                       ' The list is copied because closing forms changes OpenForms. Every form is
                       ' closed even when body fails, so the next test starts with none open.
                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                           f.Close()
                       Next
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Polls for up to 10 seconds while pumping messages, so form timers such as the keep-alive
    ''' tick on this thread. Returns the final state of condition.
    ''' </summary>
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(10)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>Answers Mono's file dialog with a path.</summary>
    Private Shared Sub AnswerFileDialog(ByVal f As Form, ByVal file As String)
        ' Every other form is ignored, so OnTick handlers can call this on each form.
        If f.GetType().Name <> "DialogForm" Then Return
        ' The file name box is the editable plain ComboBox; the exact-type check skips derived
        ' combo boxes.
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    Private Shared Function TempFile(ByVal ext As String) As String
        Return Path.Combine(Path.GetTempPath(), "onguard-" & Guid.NewGuid().ToString("N") & ext)
    End Function

    Private Shared Function MainFields(ByVal m As frmOnGuardMain) As String()
        ' The order matches the expected arrays below; the software version name is compared
        ' without trailing spaces.
        Return {m.txtSerialNum.Text, m.txtDate.Text, m.txtPartNum.Text, m.txtSWVerName.Text.TrimEnd(), m.txtAPAR.Text, m.lblDrivelineRetState.Text, m.lblEngineRetState.Text, m.lblExhaustRetState.Text, m.lblTransmissionType.Text}
    End Function

    ''' <summary>The first fault's freeze frame and counters, in English then in Metric units.</summary>
    Private Shared Function FreezeFrames(ByVal d As frmDTCs) As String()
        Dim shown As New List(Of String)
        For Each metric As Boolean In {False, True}
            ' Checked means Metric. The first fault is selected after the units are set, so the
            ' text boxes show that fault in those units.
            d.RadioButton2.Checked = metric
            d.ListDTCs.SelectedIndex = 0
            shown.Add(String.Join("|", d.TextBox3.Text, d.TextBox4.Text, d.TextBox6.Text, d.TextBox1.Text, d.TextBox2.Text, d.TextBox5.Text, d.TextBox7.Text, d.TextBox8.Text))
        Next
        Return shown.ToArray()
    End Function

    ''' <summary>
    ''' English first, then Metric. Release 6 must show these same values through its own layout.
    ''' </summary>
    Private Shared ReadOnly Release7Frames As String() = {
        "55.9 MPH|310,518.4 Miles|68 F|60.4 MPH|310,839.6 Miles|86 F|5|18",
        "90.0 KPH|499,731.1 Km|20 C|97.2 KPH|500,248.0 Km|30 C|5|18"}

    ' ClearMainFormInfo: a second load shows the appended texts once.
    <Fact>
    Public Sub MainScreenFillsFromTheRadarOnEveryLoad()
        ' Two loads, each with its own runner. The second must show the same texts, not ones
        ' appended to the first.
        For pass As Integer = 1 To 2
            Dim ui As New UiRunner
            Dim shown As String() = Nothing
            Dim keepAlive As Boolean
            WithMain(ui, Sub(m)
                             shown = MainFields(m)
                             ' The keep-alive timer must be running once the load ends.
                             keepAlive = m.Timer1.Enabled
                         End Sub)
            Assert.Equal({"000000123456", "03/15/2026", "4006172200", "OnGuard NG 7.0.2", "OG-APAR-07.00.02", "Installed", "Installed", "Not Installed", "Automated Manual"}, shown)
            Assert.True(keepAlive)
            Assert.Empty(ui.Messages)
        Next
    End Sub

    ' release 6 reads its 26-byte record and its own freeze-frame layout; an unknown release
    ' gets its message and the screen closes.
    <Fact>
    Public Sub OtherReleasesUseTheirLayoutsAndAnUnknownOneIsRefused()
        Dim ui As New UiRunner
        Dim shown As String() = Nothing
        Dim frames As String() = Nothing
        WithMain(ui, Sub(m)
                         shown = MainFields(m)
                         m.DiagnosticTroubleCodesToolStripMenuItem1.PerformClick()
                         frames = FreezeFrames(OnGuardNextGen.My.MyProject.Forms.frmDTCs)
                     End Sub, "onguard-r6")
        ' Only the first five fields are compared.
        Assert.Equal({"000000654321", "11/30/2025", "4006171100", "OnGuard NG 6.1.2", "OG-APAR-06.01.02"}, shown.Take(5))
        Assert.Equal(Release7Frames, frames)

        Dim unit As String = TempFile(".txt")
        ' Changes the F194 part number to one no layout matches; SWPartNumberVerifier takes those
        ' first five bytes.
        File.WriteAllText(unit, File.ReadAllText(Path.Combine(Units, "onguard.txt")).Replace("did F194 24 60 67 70 02", "did F194 24 60 67 99 99"))
        ui = New UiRunner
        Dim closed As Boolean
        WithMain(ui, Sub(m) closed = Not m.Visible, unit)
        ' The copy is deleted before the asserts, so a failed assert does not leave it behind.
        File.Delete(unit)
        Assert.True(closed)
        Assert.Equal({"TOOLBOX 12.0 does not support the OnGuard radar software installed on this truck.  Please obtain latest TOOLBOX software or Contact Solmeza ValsaNor at 555-010-0100 (555-010-0100) for further assistance."}, ui.Messages)
    End Sub

    ' the keep-alive reports a lost link once; Close disconnects; no stored adapter is reported.
    <Fact>
    Public Sub KeepAliveReportsALostLinkAndCloseDisconnects()
        Dim ui As New UiRunner
        Dim stopped, closed As Boolean
        WithMain(ui, Sub(m)
                         ' Breaking the link makes the next keep-alive request fail; the timer
                         ' should stop and report it.
                         DLLFunctions.Disconnect()
                         stopped = WaitFor(Function() Not m.Timer1.Enabled)
                         ' The message is waited for separately, since it can follow the timer
                         ' stopping.
                         WaitFor(Function() ui.Messages.Count > 0)
                         m.btnClose.PerformClick()
                         closed = m.IsDisposed
                     End Sub)
        ' And evaluates both flags; each must hold.
        Assert.True(stopped And closed)
        ' Exactly one message, so the lost link is reported only once.
        Assert.Equal({"Communication Error"}, ui.Messages)

        ui = New UiRunner
        ' With no stored vendor the screen stays empty and only the adapter message appears.
        WithMain(ui, Sub(m) Assert.Equal("", m.txtSerialNum.Text), vendor:="")
        Assert.Equal({"Ensure that correct adapter is selected in Adapter Selection."}, ui.Messages)
    End Sub

    <Fact>
    Public Sub DtcScreenListsShowsFreezeFramesOpensHelpWritesTheReportAndClears()
        Dim report As String = TempFile(".txt")
        ' The help page named by the first fault's number is created, so the double-click finds a
        ' page to open.
        Dim html As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/OnGuard/ToolboxHTML/00009001590.html"
        Directory.CreateDirectory(Path.GetDirectoryName(html))
        File.WriteAllText(html, "<html></html>")
        Dim ui As New UiRunner With {.OnTick = Sub(f) AnswerFileDialog(f, report)}
        Dim rows, frames As String()
        Dim counts, savedTo As String
        Dim helpOpened As Boolean
        WithMain(ui, Sub(m)
                         m.DiagnosticTroubleCodesToolStripMenuItem1.PerformClick()
                         Dim d As frmDTCs = OnGuardNextGen.My.MyProject.Forms.frmDTCs
                         rows = d.ListDTCs.Items.Cast(Of String)().ToArray()
                         counts = d.lblNumActive.Text & "/" & d.lblNumStored.Text
                         frames = FreezeFrames(d)
                         Try
                             ' OnDoubleClick is protected and is reached by reflection. A
                             ' Win32Exception wrapped by the invocation means the page launch was
                             ' attempted, which counts as opened.
                             GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.ListDTCs, {EventArgs.Empty})
                         Catch ex As TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                             helpOpened = True
                         End Try
                         ' The save dialog is answered by OnTick with the report path.
                         d.btnOutput.PerformClick()
                         savedTo = d.lblReportFilePath.Text
                         d.btnClearFaults.PerformClick()
                         Assert.Empty(d.ListDTCs.Items)
                     End Sub)
        File.Delete(html)
        Assert.Equal({"3606" & TwoTabs & "Active" & TwoTabs & "1590" & TwoTabs & "09" & TwoTabs & "CAN Time Out ACC1",
                      "9F13" & TwoTabs & "Stored" & TwoTabs & "5023" & TwoTabs & "19" & TwoTabs & "CAN Out of Range for signal ACC2_ACTV_DEMAND"}, rows)
        ' One active and one stored fault.
        Assert.Equal("1/1", counts)
        Assert.Equal(Release7Frames, frames)
        Assert.True(helpOpened)
        Assert.Equal("DTC Report saved to:  " & report, savedTo)
        Dim lines As String() = File.ReadAllLines(report)
        File.Delete(report)
        Assert.Contains("Serial Number:" & vbTab & vbTab & vbTab & "000000123456", lines)
        ' The report uses Metric values because FreezeFrames left the Metric button checked last.
        Assert.Contains("Active" & vbTab & "1590" & vbTab & "09" & vbTab & "90.0 KPH " & vbTab & vbTab & "499,731.1 Km" & vbTab & "20 C" & vbTab & vbTab & "97.2 KPH " & vbTab & "500,248.0 Km" & vbTab & "30 C" & vbTab & vbTab & "5" & vbTab & vbTab & "18" & vbTab & vbTab & "CAN Time Out ACC1", lines)
        ' The clear confirmation comes first, then the refreshed empty list's message.
        Assert.Equal({"DTCs have been cleared." & vbCr & vbCr & "DTC list will now refresh.", "No faults detected."}, ui.Messages)
    End Sub

    ' the deviation rule: signed, 0.01 degree a bit.
    <Fact>
    Public Sub MisalignmentAnglesShowsBothSignedDeviations()
        Dim ui As New UiRunner
        Dim angles As String = Nothing
        WithMain(ui, Sub(m)
                         m.MisalignmentAnglesToolStripMenuItem1.PerformClick()
                         Dim a As frmMisalignmentAngles = OnGuardNextGen.My.MyProject.Forms.frmMisalignmentAngles
                         angles = a.lblAzimuth.Text & " " & a.lblElevation.Text
                     End Sub)
        ' FD2B 00 96 is 150, shown as 1.50º; FD2C FF 9C is 65436, which as a signed word is -100,
        ' shown as -1.00º.
        Assert.Equal("1.50º -1.00º", angles)
    End Sub

    <Fact>
    Public Sub ParameterDecoderShowsTheIdentifiersOfAParFile()
        Dim par As String = TempFile(".par")
        ' The file is laid out as Save Parameters writes it: a ";" header, a blank line, and a
        ' trailing space after each byte.
        File.WriteAllText(par, ";Solmeza MIRABEX OnGuard Parameters for Unit: 000000123456" & vbCrLf & vbCrLf &
                          "F194 24 60 67 70 02 00 07 " & vbCrLf & "FD0E 00 " & vbCrLf & "FD2B FF 9C ")
        Dim ui As New UiRunner With {.OnTick = Sub(f) AnswerFileDialog(f, par)}
        Dim rows As String() = Nothing
        WithMain(ui, Sub(m)
                         m.ParameterDecoderToolStripMenuItem.PerformClick()
                         Dim d As frmDecoder = OnGuardNextGen.My.MyProject.Forms.frmDecoder
                         d.btnOpen.PerformClick()
                         rows = d.lvParams.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
                     End Sub)
        File.Delete(par)
        ' The fourth column is the data text after the identifier, without its trailing space.
        Assert.Equal({"F194|SW Part Number|2460677002|24 60 67 70 02 00 07", "FD0E|Driveline Retarder|Not Installed|00", "FD2B|Azimuth Antenna Deviation|-1.00º|FF 9C"}, rows)
    End Sub

    <Fact>
    Public Sub SaveParametersWritesTheRadarIdentifiersToAParFile()
        Dim par As String = TempFile(".par")
        Dim ui As New UiRunner With {.OnTick = Sub(f) AnswerFileDialog(f, par)}
        Dim title As String = Nothing
        WithMain(ui, Sub(m)
                         m.SaveParametersToFileToolStripMenuItem.PerformClick()
                         Dim s As frmSaveParameters = OnGuardNextGen.My.MyProject.Forms.frmSaveParameters
                         ' Confirms the save; the file dialog that follows is answered by OnTick.
                         s.btnYes.PerformClick()
                         title = s.lblTitle.Text
                     End Sub)
        Dim lines As String() = File.ReadAllLines(par)
        File.Delete(par)
        Assert.Empty(ui.Messages)
        Assert.Equal("Parameters have been saved to file:  " & par, title)
        ' The header and blank lines are dropped, and only the identifier of F195 and F1A0 is
        ' compared. The F1F0 line holds 28 bytes, the release 7 record length.
        Assert.Equal({"F194 24 60 67 70 02 00 07 ", "F195", "F1A0", "F1F0 00 00 00 00 00 00 00 00 00 00 00 12 34 56 20 26 03 15 40 06 17 22 00 00 00 00 00 00 ", "FD0C 01 ", "FD0E 01 ", "FD0F 01 ", "FD10 00 ", "FD2B 00 96 ", "FD2C FF 9C "},
                     lines.Where(Function(l) l <> "" And Not l.StartsWith(";")).Select(Function(l) If(l.StartsWith("F195") Or l.StartsWith("F1A0"), l.Substring(0, 4), l)))
    End Sub

    ' the routine runs to its result, and the radar is aligned after it.
    <Fact>
    Public Sub ServiceAlignmentRunsToItsResult()
        Dim progress As New List(Of Integer)
        Dim result As String = Nothing
        ' The alignment form is modal, so it is driven from OnTick. Start is pressed once while
        ' the status is empty and the progress is recorded on every tick. When Start is enabled
        ' again the routine has ended, so the status is kept and the form closed.
        Dim ui As New UiRunner With {.OnTick = Sub(f)
                                                   Dim a As frmServiceAlignment = TryCast(f, frmServiceAlignment)
                                                   If a Is Nothing Then Return
                                                   If a.lblStatus.Text = "" Then a.btnStart.PerformClick()
                                                   progress.Add(a.ProgressBarAlign.Value)
                                                   If a.btnStart.Enabled Then
                                                       result = a.lblStatus.Text
                                                       a.btnClose.PerformClick()
                                                   End If
                                               End Sub}
        Dim angles As String = Nothing
        WithMain(ui, Sub(m)
                         m.PerformServiceAlignmentToolStripMenuItem.PerformClick()
                         ' Opened after the alignment, so it shows the deviations the routine
                         ' left.
                         m.MisalignmentAnglesToolStripMenuItem1.PerformClick()
                         Dim a As frmMisalignmentAngles = OnGuardNextGen.My.MyProject.Forms.frmMisalignmentAngles
                         angles = a.lblAzimuth.Text & " " & a.lblElevation.Text
                     End Sub)
        Assert.Equal("Service alignment completed successfully.", result)
        ' The progress values are compared once each, since several ticks can show the same value.
        Assert.Equal({0, 25, 50, 75, 100}, progress.Distinct())
        Assert.Equal("0.00º 0.00º", angles)
    End Sub

    <Fact>
    Public Sub RadarDisplayInfoShowsSoftwareAndComponentIdReplies()
        Dim ui As New UiRunner
        Dim shown As New List(Of String)
        WithMain(ui, Sub(m)
                         m.RadarDisplayInfoToolStripMenuItem.PerformClick()
                         Dim r As frmRadarDisplayInfo = OnGuardNextGen.My.MyProject.Forms.frmRadarDisplayInfo
                         r.btnSWID.PerformClick()
                         shown.Add(r.txtData.Text)
                         r.btnClear.PerformClick()
                         r.btnCompID.PerformClick()
                         shown.Add(r.txtData.Text)
                     End Sub)
        ' The replies are shown as hex bytes, each preceded by a space.
        Assert.Equal({" 1 4F 47 4E 47 20 52 37 2E 30 2E 32 0", " 53 4D 56 4E 2A 4F 6E 47 75 61 72 64 4E 47 2A 31 32 33 34 35 36 37 0"}, shown)
    End Sub

    <Fact>
    Public Sub HelpItemsOpenTheManualContactAndAbout()
        Dim manual As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/OnGuard/ToolboxHTML/Documents/mm1306.pdf"
        ' Removed so the first click finds no manual.
        If File.Exists(manual) Then File.Delete(manual)
        Dim ui As New UiRunner
        Dim opened As Boolean
        Dim forms As String() = Nothing
        WithMain(ui, Sub(m)
                         m.MaintenanceManualToolStripMenuItem.PerformClick()
                         Directory.CreateDirectory(Path.GetDirectoryName(manual))
                         File.WriteAllText(manual, "")
                         Try
                             ' Once the file exists, a Win32Exception from launching it counts as
                             ' opened.
                             m.MaintenanceManualToolStripMenuItem.PerformClick()
                         Catch ex As ComponentModel.Win32Exception
                             opened = True
                         End Try
                         m.ContactInformationToolStripMenuItem.PerformClick()
                         m.AboutToolStripMenuItem1.PerformClick()
                         forms = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Text).ToArray()
                     End Sub)
        File.Delete(manual)
        ' Only the first click, made without the file, gives a message.
        Assert.Equal({"The Maintenance Manual is not available."}, ui.Messages)
        Assert.True(opened)
        ' The forms are found by their titles.
        Assert.Contains("Contact Information", forms)
        Assert.Contains("About", forms)
    End Sub
End Class
