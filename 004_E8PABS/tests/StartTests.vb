Imports System.IO
Imports System.Threading
Imports E8_PABS

Public Class StartTests
    ''' <summary>A copy of the E8 unit file with another system configuration (F1F4).</summary>
    Private Shared Function UnitWithConfig(ByVal config As String) As String
        ' Replaces each unit-file line starting with "did F1F4 " and keeps every other line, so
        ' "07 02 03 00" gives the line "did F1F4 07 02 03 00".
        Return EditedUnit(Function(lines) lines.Select(Function(l) If(l.StartsWith("did F1F4 "), "did F1F4 " & config, l)))
    End Function

    <Fact>
    Public Sub StartsOnlyFromToolboxAndChecksTheConfiguration()
        Dim ui As New UiRunner
        ' Without the mutex below being held, Main shows only the toolbox message.
        ui.Run(Sub() MainEntryPoint.Main())
        Assert.Equal({"Unable to load application since not started from TOOLBOX Main Screen."}, ui.Messages.ToArray())

        ' Main gets past the toolbox check only while this named mutex is held, so it stays held
        ' for this block.
        Using toolbox As New Mutex(True, "{82F1091B-CA75-43BD-B1E1-C870612D5A57}")
            Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", "e8")
            Dim shown As String = Nothing
            ' OnTick reads the part number the form shows, then closes the form so that Run can
            ' return.
            ui = New UiRunner With {.OnTick = Sub(f)
                                                  shown = CType(f, frmE8Main).txtPartNum.Text
                                                  f.Close()
                                              End Sub}
            ui.Run(Sub() MainEntryPoint.Main())
            Assert.Empty(ui.Messages)
            Assert.Equal("4005000350", shown)
        End Using

        ' Each of the three settings below is refused with its own message.
        Assert.Equal({"This is not a Tractor ABS unit."}, WithMain(Sub(m, r) Return, UnitWithConfig("07 02 03 00")).Messages.ToArray())
        Assert.Equal({"This is not a Pneumatic ECU, it is a SmartTrac Hydraulic ECU."}, WithMain(Sub(m, r) Return, UnitWithConfig("08 07 01 00")).Messages.ToArray())
        Assert.Equal({"This is not an E8 Tractor ABS unit."}, WithMain(Sub(m, r) Return, UnitWithConfig("08 02 05 00")).Messages.ToArray())

        ' An older PABS unit is handed to PABS_J1939.exe, and this screen closes.
        Dim mark As String = FakeProgram("PABS_J1939.exe")
        Dim closed As Boolean
        ' Pump(500) lets the form handle events for half a second, so the hand-off and the close
        ' can happen before the check.
        Assert.Empty(WithMain(Sub(m, r)
                                  Pump(500)
                                  ' The check runs inside the callback because the form may
                                  ' already be disposed when it returns.
                                  closed = m.IsDisposed OrElse Not m.Visible
                              End Sub, UnitWithConfig("08 02 02 00")).Messages)
        Assert.True(closed)
        Assert.True(File.Exists(mark))
    End Sub
End Class
