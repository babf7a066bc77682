Imports System.Threading
Imports ECAS_CAN2_Calibration

Public Class StartTests
    Private Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\"

    <Fact>
    Public Sub StartGateAndAdapterCheck()
        Dim ui As New UiRunner
        ' Without the named mutex held, Main refuses to start and shows the toolbox message.
        ui.Run(Sub() MainEntryPoint.Main())
        Assert.Equal({"Unable to load application since not started from TOOLBOX Main Screen."}, ui.Messages.ToArray())

        ' Holding this mutex lets Main get past its start check for the rest of the test.
        Using toolbox As New Mutex(True, "{82F1091B-CA75-43BD-B1E1-C870612D5A57}")
            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics")
                ' With Vendor removed, Main stops at the adapter prompt.
                key.DeleteValue("Vendor", False)
            End Using
            ui = New UiRunner
            ui.Run(Sub() MainEntryPoint.Main())
            Assert.Equal({"Define adapter from Toolbox utility menu"}, ui.Messages.ToArray())

            My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
            Dim shown As String = Nothing
            ' OnTick records the title of the first form Main shows and closes it, so Main can
            ' return.
            ui = New UiRunner With {.OnTick = Sub(f)
                                                  shown = f.Text
                                                  f.Close()
                                              End Sub}
            ui.Run(Sub() MainEntryPoint.Main())
            Assert.Empty(ui.Messages)
            ' sAdapter holds the Vendor value that Main read from the registry.
            Assert.Equal("Stand-in adapter", sAdapter)
            Assert.NotNull(shown)
        End Using
    End Sub
End Class
