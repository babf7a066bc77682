Imports System.IO
Imports System.Reflection
Imports EBSDiagnostics

''' <summary>
''' The diagnostic jobs, driven through the forms against the J1939DIAG_UDS stand-in and its EBS unit
''' (stubs/units/ebs.txt).
''' </summary>
Public Class EBSTests
    Private Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\"
    ''' <summary>
    ''' Folder holding the per-fault help pages; the double-click test writes one page here and
    ''' deletes it again.
    ''' </summary>
    Private Shared ReadOnly HtmlDir As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/EBS/ToolboxHTML/"

    Public Sub New()
        ' xUnit creates a new instance for each test, so every test starts on the ebs unit with an
        ' adapter registered and numTries at 1.
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", "ebs")
        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
        numTries = 1
    End Sub

    ''' <summary>Pumps messages until the condition holds or five seconds pass.</summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        ' Stops after five seconds even if the condition never holds, and the following assertion
        ' then fails.
        Dim start As Date = Now
        Do Until condition() OrElse (Now - start).TotalSeconds > 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Points the stand-in at the EBS unit with lines added; a later did line replaces the earlier one.</summary>
    Private Shared Sub UseUnitWith(ByVal ParamArray lines As String())
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test binary folder until it finds stubs/units/ebs.txt, in the same way
        ' as the calibration tests.
        Do Until File.Exists(Path.Combine(dir, "stubs/units/ebs.txt"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Dim unit As String = Path.GetTempFileName()
        ' Each call writes a new temp file, and the variable then holds that file's path in place
        ' of the unit name "ebs".
        File.WriteAllLines(unit, File.ReadAllLines(Path.Combine(dir, "stubs/units/ebs.txt")).Concat(lines))
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", unit)
    End Sub

    Private Shared Function Boxes(ByVal f As frmEBSMain) As String()
        ' The order matches the expected arrays: part number, serial, manufacture date, vehicle
        ' configuration, vehicle model, software number and software version.
        Return {f.txtEcuPartNum.Text, f.txtEcuSerialNum.Text, f.txtEcuManufacDate.Text, f.txtVehicleConfig.Text, f.txtEbsVehicleMod.Text, f.txtEbsSWNum.Text, f.txtEbsSWVer.Text}
    End Function

    ''' <summary>Opens and closes the main screen through ui; returns what its boxes showed.</summary>
    Private Shared Function ShowMain(ByVal ui As UiRunner) As String()
        Dim shown As String() = Nothing
        ui.Run(Sub()
                   ' Show runs the load code that fills the boxes; they are read before Using
                   ' disposes the form.
                   Using f As New frmEBSMain
                       f.Show()
                       shown = Boxes(f)
                   End Using
               End Sub)
        Return shown
    End Function

    ''' <summary>Runs code on the DTC screen of a connected unit.</summary>
    Private Shared Function OnDTCs(ByVal action As Action(Of frmDTCs), Optional ByVal ui As UiRunner = Nothing) As UiRunner
        ui = If(ui, New UiRunner)
        ui.Run(Sub()
                   ' The link is opened here because this test opens the DTC form directly,
                   ' without going through the main form.
                   Connect(8, "Stand-in", 250, 3)
                   Using d As New frmDTCs
                       d.Show()
                       action(d)
                   End Using
               End Sub)
        Return ui
    End Function

    <Fact>
    Public Sub ConnectShowsTheUnitsIdentification()
        Dim ui As New UiRunner
        Dim shown As String() = ShowMain(ui)
        Assert.Empty(ui.Messages)
        ' With no changes the unit fills all seven boxes and shows no message.
        Assert.Equal({"12050A3456", "00123456789A", "2024-6-17", "6x4", "Tractor", "44085512340001", "EBS5.12"}, shown)

        ' A configuration byte with a hex letter matches no configuration, and the later fields are still read.
        ' A year byte below 10 keeps its zero.
        UseUnitWith("did 0301 0A 00", "did F18B 20 05 06 17")
        ui = New UiRunner
        shown = ShowMain(ui)
        Assert.Empty(ui.Messages)
        Assert.Equal({"12050A3456", "00123456789A", "2005-6-17", "", "Tractor", "44085512340001", "EBS5.12"}, shown)
    End Sub

    <Fact>
    Public Sub AdapterAndConnectionMessages()
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics")
            ' With Vendor deleted, the main form shows the adapter message and leaves every box
            ' empty.
            key.DeleteValue("Vendor", False)
        End Using
        Dim ui As New UiRunner
        Dim shown As String() = ShowMain(ui)
        Assert.Equal({"Ensure that correct adapter is selected in Adapter Selection."}, ui.Messages.ToArray())
        Assert.All(shown, Sub(s) Assert.Equal("", s))

        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
        ' A unit name that does not exist makes every connection attempt fail.
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", "no-such-unit")
        numTries = 0
        ui = New UiRunner
        ' Adapter_Selection.exe is registered so the prompt can launch it and the reload can run.
        WithAdapterSelection(ui, Sub()
                                     Using f As New frmEBSMain
                                         f.Show()
                                     End Using
                                 End Sub)
        ' The adapter prompt comes once; the reload after it fails without a second prompt.
        Assert.Equal({"Unable to connect to adapter.", "Ensure that the correct adapter is selected in the following window.", "Unable to connect to adapter."}, ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub KeepAliveReportsALostLink()
        Dim ui As New UiRunner, interval As Integer, running As Boolean
        ui.Run(Sub()
                   Using f As New frmEBSMain
                       f.Show()
                       ' The keep-alive interval is read while the link is up.
                       interval = f.Timer1.Interval
                       ' Dropping the link makes the next tick fail; WaitFor pumps messages until
                       ' the Communication Error box is recorded, and the timer must be stopped by
                       ' then.
                       Disconnect()
                       WaitFor(Function() ui.Messages.Count > 0)
                       running = f.Timer1.Enabled
                   End Using
               End Sub)
        Assert.Equal(1500, interval)
        Assert.Equal({"Communication Error"}, ui.Messages.ToArray())
        Assert.False(running)
    End Sub

    ''' <summary>Runs the UI code with Adapter_Selection.exe registered as a program that exits at once.</summary>
    Private Shared Sub WithAdapterSelection(ByVal ui As UiRunner, ByVal action As Action)
        Const AppPath As String = "HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\Adapter_Selection.exe"
        Dim dir As String = Path.Combine(Path.GetTempPath(), "ebs-adapter-selection")
        Directory.CreateDirectory(dir)
        ' A shell script that does nothing, made executable, so launching it succeeds and returns
        ' at once.
        File.WriteAllText(Path.Combine(dir, "Adapter_Selection.exe"), "#!/bin/sh" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(dir, "Adapter_Selection.exe") & """").WaitForExit()
        ' The earlier registration is saved so Finally can put it back.
        Dim registered As Object = My.Computer.Registry.GetValue(AppPath, "Path", Nothing)
        My.Computer.Registry.SetValue(AppPath, "Path", dir)
        Try
            ui.Run(action)
        Finally
            If registered IsNot Nothing Then My.Computer.Registry.SetValue(AppPath, "Path", registered)
        End Try
    End Sub

    <Fact>
    Public Sub AdapterSelectionReloadsExitAndCloseDisconnect()
        Dim reloaded As String = Nothing, exited As Boolean, closed As Boolean, exitLink As Long, link As Long
        Dim ui As New UiRunner
        WithAdapterSelection(ui, Sub()
                       Using f As New frmEBSMain
                           f.Show()
                           ' The box is cleared so the test can see the reload after adapter
                           ' selection fill it again.
                           f.txtEcuPartNum.Text = ""
                           f.AdapterSelectionToolStripMenuItem1.PerformClick()
                           reloaded = f.txtEcuPartNum.Text
                           f.ExitToolStripMenuItem1.PerformClick()
                           exited = f.IsDisposed
                           ' After Exit, TesterPresent must return a negative value, which shows
                           ' that the link was closed.
                           exitLink = TesterPresent()
                       End Using
                       Using f As New frmEBSMain
                           f.Show()
                           f.btnClose.PerformClick()
                           closed = f.IsDisposed
                           ' The same check after Close.
                           link = TesterPresent()
                       End Using
                   End Sub)
        Assert.Empty(ui.Messages)
        Assert.Equal("12050A3456", reloaded)
        Assert.True(exited)
        Assert.True(closed)
        Assert.True(exitLink < 0)
        Assert.True(link < 0)
    End Sub

    <Fact>
    Public Sub ListsFaultsWithTextsAndCounts()
        Dim rows As String() = Nothing, counts As String() = Nothing
        Dim ui = OnDTCs(Sub(d)
                            ' Each row joins the status, two numbers and the fault text with tabs;
                            ' known faults take their text from aryDTCSystem, and an unknown one
                            ' gets the not-found contact text.
                            rows = d.ListDTCs.Items.Cast(Of String).ToArray()
                            counts = {d.lblNumActive.Text, d.lblNumStored.Text}
                        End Sub)
        Assert.Empty(ui.Messages)
        Assert.Equal({"Active" & vbTab & vbTab & "158" & vbTab & vbTab & "04" & vbTab & "Battery Potential (Voltage), Switched - voltage below normal or shorted low",
                      "Stored" & vbTab & vbTab & "620" & vbTab & vbTab & "03" & vbTab & aryDTCSystem(4),
                      "Active" & vbTab & vbTab & "629" & vbTab & vbTab & "12" & vbTab & aryDTCSystem(8),
                      "Stored" & vbTab & vbTab & "520205" & vbTab & vbTab & "13" & vbTab & aryDTCSystem(262),
                      "Active" & vbTab & vbTab & "4321" & vbTab & vbTab & "07" & vbTab & "Not found. Contact Solmeza ValsaNor at 555-010-0100 (555-010-0199) for further assistance."}, rows)
        ' Three Active rows and two Stored rows give the counts 3 and 2.
        Assert.Equal({"3", "2"}, counts)
    End Sub

    <Fact>
    Public Sub ListsMoreFaultsThanTheFirstBufferHolds()
        ' Thirteen extra fault lines added to the unit's five give 18 rows, more than the first
        ' read buffer holds.
        UseUnitWith(Enumerable.Range(1, 13).Select(Function(k) "fault " & (1000 + k) & " 2 09").ToArray())
        Dim rows As Integer
        Dim ui = OnDTCs(Sub(d) rows = d.ListDTCs.Items.Count)
        Assert.Empty(ui.Messages)
        Assert.Equal(18, rows)
    End Sub

    <Fact>
    Public Sub SelectExplainsAndDoubleClickOpensTheHelpPage()
        Dim html As String = HtmlDir & "00004000158.html"
        ' The page is deleted first, so the first double-click finds no page.
        If File.Exists(html) Then File.Delete(html)
        Dim explained As String = Nothing, unknown As String = Nothing, opened As Boolean
        Dim ui = OnDTCs(Sub(d)
                            Dim doubleClick As MethodInfo = GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                            ' Row 4 has no explanation and shows UNKNOWN ERROR!, while row 0 shows
                            ' aryExplainedErrors(0).
                            d.ListDTCs.SelectedIndex = 4
                            unknown = d.RichTextBox1.Text
                            d.ListDTCs.SelectedIndex = 0
                            explained = d.RichTextBox1.Text
                            ' The first double-click, with no page present, gives the
                            ' not-available message.
                            doubleClick.Invoke(d.ListDTCs, {EventArgs.Empty})
                            Directory.CreateDirectory(HtmlDir)
                            File.WriteAllText(html, "<html></html>")
                            Try
                                ' Because the call goes through MethodInfo.Invoke, the
                                ' Win32Exception arrives wrapped in a TargetInvocationException.
                                doubleClick.Invoke(d.ListDTCs, {EventArgs.Empty})
                            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                                ' No shell association for .html under Mono: reaching Process.Start proves the page name.
                                opened = True
                            Finally
                                File.Delete(html)
                            End Try
                        End Sub)
        Assert.Equal("UNKNOWN ERROR! ", unknown)
        ' Carriage returns are removed from both sides, since RichTextBox keeps line breaks as LF
        ' only.
        Assert.Equal(CStr(aryExplainedErrors(0)).Replace(vbCr, ""), explained.Replace(vbCr, ""))
        Assert.Equal({"HTML file is not available."}, ui.Messages.ToArray())
        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        Dim left As Integer = -1, counts As String() = Nothing
        Dim ui = OnDTCs(Sub(d)
                            ' Clearing shows two boxes, the cleared notice and then No faults
                            ' detected from the refreshed read, after which the list and both
                            ' counts are empty.
                            d.btnClearFaults.PerformClick()
                            left = d.ListDTCs.Items.Count
                            counts = {d.lblNumActive.Text, d.lblNumStored.Text}
                        End Sub)
        Assert.Equal({"DTCs have been cleared." & Chr(13) & Chr(13) & "DTC list will now refresh.", "No faults detected."}, ui.Messages.ToArray())
        Assert.Equal(0, left)
        Assert.Equal({"0", "0"}, counts)
    End Sub

    Private Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree, with each control followed by its descendants, so the save
        ' dialog's nested combo box and button can be found.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Descendants(k)))
    End Function

    <Fact>
    Public Sub WritesTheReport()
        Dim target As String = Path.Combine(Path.GetTempPath(), "ebs-dtc-report.txt")
        File.Delete(target)
        Dim typed As Boolean, saved As String = Nothing
        ' The save dialog gets the report's path typed in, then its Save button pressed.
        Dim ui As New UiRunner With {.OnTick = Sub(f)
                                                   ' typed makes sure the path is typed only once,
                                                   ' because the dialog stays open across several
                                                   ' ticks.
                                                   If typed OrElse f.Text <> "Generate Fault Report" Then Return
                                                   typed = True
                                                   ' The file-name box is the combo box whose default
                                                   ' text starts with DTC Report.
                                                   Descendants(f).OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("DTC Report")).Text = target
                                                   Dim save = Descendants(f).OfType(Of Button).First(Function(c) c.Text = "Save")
                                                   ' BeginInvoke queues the Save click to run after
                                                   ' this tick handler returns, not inside it.
                                                   f.BeginInvoke(New Action(AddressOf save.PerformClick))
                                               End Sub}
        ' This value is printed on the report's serial number line.
        gstrSerialNumber = "0123456789A"
        OnDTCs(Sub(d)
                   d.btnOutput.PerformClick()
                   saved = d.lblReportFilePath.Text
               End Sub, ui)
        Assert.Equal("DTC Report saved to:  " & target, saved)
        Dim report As String = File.ReadAllText(target)
        Assert.Contains("Serial Number:" & vbTab & vbTab & vbTab & "0123456789A", report)
        Assert.Contains("Number Active Faults:" & vbTab & "3", report)
        Assert.Contains("Active" & vbTab & vbTab & "158" & vbTab & vbTab & "04" & vbTab & "Battery Potential", report)
    End Sub

    <Fact>
    Public Sub ClearMemoryBits()
        Dim before As String = Nothing, after As String = Nothing
        Dim ui As New UiRunner With {.Answer = MsgBoxResult.Yes}
        ui.Run(Sub()
                   Connect(8, "Stand-in", 250, 3)
                   Using f As New frmClearMemoryBits
                       f.Show()
                       ' With Yes to the confirmation, the label changes from 45 02 to 00 00.
                       before = f.lblBits.Text
                       f.btnClear.PerformClick()
                       after = f.lblBits.Text
                   End Using
               End Sub)
        Assert.Equal("Memory bits:  45 02", before)
        Assert.Equal({"Clear the memory bits?", "Memory bits have been cleared."}, ui.Messages.ToArray())
        Assert.Equal("Memory bits:  00 00", after)
    End Sub

    <Fact>
    Public Sub HelpMenu()
        Dim guide As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/EBS/ToolboxHTML/Documents/TP15143.pdf"
        ' The guide is deleted so the first click reports it missing; the second click, after an
        ' empty file is written, throws Win32Exception while opening it.
        If File.Exists(guide) Then File.Delete(guide)
        Dim texts As New List(Of String), opened As Boolean
        Dim ui As New UiRunner With {.OnTick = Sub(f)
                                                   ' The label texts of the contact and about windows
                                                   ' are collected, and the windows are closed so the
                                                   ' menu clicks can return.
                                                   If TypeOf f Is frmContact OrElse TypeOf f Is frmAbout Then
                                                       texts.AddRange(f.Controls.OfType(Of Label).Select(Function(l) l.Text))
                                                       f.Close()
                                                   End If
                                               End Sub}
        ui.Run(Sub()
                   Using f As New frmEBSMain
                       f.Show()
                       f.MaintenanceManualToolStripMenuItem.PerformClick()
                       Directory.CreateDirectory(Path.GetDirectoryName(guide))
                       File.WriteAllText(guide, "")
                       Try
                           f.MaintenanceManualToolStripMenuItem.PerformClick()
                       Catch ex As ComponentModel.Win32Exception
                           opened = True
                       Finally
                           File.Delete(guide)
                       End Try
                       f.ContactInformationToolStripMenuItem.PerformClick()
                       f.AboutToolStripMenuItem1.PerformClick()
                       ' Waits for three texts: the contact line, the title and the version.
                       WaitFor(Function() texts.Count >= 3)
                   End Using
               End Sub)
        Assert.Equal({"The Repair Guide is not available."}, ui.Messages.ToArray())
        Assert.True(opened)
        Assert.Equal({"Solmeza ValsaNor at 555-010-0100 (555-010-0199)", "EBSDiagnostics"}, texts.Take(2).ToArray())
        Assert.StartsWith("Version ", texts(2))
    End Sub
End Class
