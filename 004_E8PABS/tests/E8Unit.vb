Imports System.IO
Imports System.Threading
Imports E8_PABS

''' <summary>
''' Runs 004's screens against the E8 unit of the J1939DIAG_UDS stand-in (stubs/units/e8.txt): the
''' toolbox's mutex and vendor are in place, the main screen is open (it connects and polls), and
''' Pump lets the screens' timers run.
''' </summary>
Module E8Unit
    Friend Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\"

    ''' <summary>Writes a copy of the E8 unit file with its lines changed by edit; returns the copy's path.</summary>
    Friend Function EditedUnit(ByVal edit As Func(Of IEnumerable(Of String), IEnumerable(Of String))) As String
        Dim unit As String = Path.Combine(Path.GetTempPath(), "e8-edited.txt")
        Dim e8 As String = Path.Combine(Environment.GetEnvironmentVariable("LD_LIBRARY_PATH").Split(":"c)(0), "..", "units", "e8.txt")
        File.WriteAllLines(unit, edit(File.ReadAllLines(e8)))
        Return unit
    End Function

    ''' <summary>Opens the main screen on the unit (or on a unit file given as a path) and runs body.</summary>
    Friend Function WithMain(ByVal body As Action(Of frmE8Main, UiRunner), Optional ByVal unit As String = "e8") As UiRunner
        Dim ui As New UiRunner
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", unit)
        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
        ui.Run(Sub()
                   Using main As New frmE8Main
                       main.Show()
                       body(main, ui)
                       For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot main).ToList()
                           f.Close()
                       Next
                   End Using
               End Sub)
        Return ui
    End Function

    ''' <summary>
    ''' Registers exe under App Paths as a script that leaves a mark when run; returns the mark's
    ''' path. App Paths (HKLM) moves to a folder of these tests, apart from the toolbox stand-in's.
    ''' </summary>
    Friend Function FakeProgram(ByVal exe As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "e8tests", exe)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "e8tests", "registry"))
        Directory.CreateDirectory(dir)
        Dim mark As String = Path.Combine(dir, "started")
        File.Delete(mark)
        File.WriteAllText(Path.Combine(dir, exe), "#!/bin/sh" & vbLf & "touch '" & mark & "'" & vbLf)
        Process.Start("chmod", "+x '" & Path.Combine(dir, exe) & "'").WaitForExit()
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\" & exe, "Path", dir)
        Return mark
    End Function

    ''' <summary>Runs the message loop for ms milliseconds, so timers tick.</summary>
    Friend Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' An OnTick handler that answers the save dialog dlg with the file path (Mono's dialog
    ''' holds the name box and the Save button as fields).
    ''' </summary>
    Friend Function SaveAs(ByVal dlg As FileDialog, ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   If f.GetType().Name <> "DialogForm" Then Return
                   Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
                   CType(field("fileNameComboBox"), ComboBox).Text = path
                   CType(field("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>The open form of type T (the screens open their default instances).</summary>
    Friend Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().First()
    End Function
End Module
