Imports System.IO
Imports E8_PABS

''' <summary>
''' Covers the DTC screen (listing, explanation, help page, report and clear) and the menu item that
''' clears inactive faults.
''' </summary>
Public Class DTCTests

    <Fact>
    Public Sub ListExplainHelpClearAndReport()
        Dim report As String = Path.Combine(Path.GetTempPath(), "e8-dtc-report.txt")
        ' The report is deleted so that the final assert reads only this run's output.
        File.Delete(report)
        ' The help page for SPN 627 with FMI 02 is created so that the double-click below finds a
        ' file to open.
        Dim page As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/E8/ToolboxHTML/00002000627.html"
        Directory.CreateDirectory(Path.GetDirectoryName(page))
        File.WriteAllText(page, "<html></html>")
        Dim opened As Boolean
        Dim rows As String() = Nothing, active As String = Nothing, stored As String = Nothing, explained As String = Nothing
        ' WithMain opens the connected main screen; ui keeps the message-box texts for the last
        ' assert.
        Dim ui = WithMain(Sub(main, r)
                              Using dtcs As New frmDTCs
                                  dtcs.Show()
                                  rows = dtcs.ListDTCs.Items.Cast(Of String)().ToArray()
                                  active = dtcs.lblNumActive.Text
                                  stored = dtcs.lblNumStored.Text
                                  ' Selecting the 627 row fills lblNameofFailure, which is read on
                                  ' the next line.
                                  dtcs.ListDTCs.SelectedIndex = Array.FindIndex(rows, Function(x) x.Contains("627"))
                                  explained = dtcs.lblNameofFailure.Text
                                  ' A ListBox has no public way to raise DoubleClick, so the
                                  ' protected OnDoubleClick is invoked through reflection. The
                                  ' reflection call wraps the form's exception in a
                                  ' TargetInvocationException, hence the filter on the inner
                                  ' exception.
                                  Try
                                      ' Process.Start of the page has no shell association under Mono: reaching it proves the name.
                                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dtcs.ListDTCs, {EventArgs.Empty})
                                  Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                                      opened = True
                                  End Try
                                  ' OnTick must be set before the click, because btnOutput shows
                                  ' the save dialog modally and only the tick handler can fill it
                                  ' in. It is cleared afterwards so that later forms are left
                                  ' alone.
                                  r.OnTick = SaveAs(dtcs.SaveFileDialog1, report)
                                  dtcs.btnOutput.PerformClick()
                                  r.OnTick = Nothing
                                  ' Clearing reports the cleared text, then the refreshed list
                                  ' finds no faults; these are the two messages checked last.
                                  dtcs.btnClearFaults.PerformClick()
                              End Using
                          End Sub)
        ' Status bytes 2B and 0D have bit 0 set: active; 08 and 28: stored.
        Assert.Equal(2, rows.Count(Function(x) x.StartsWith("Active")))
        Assert.Equal({"2", "2"}, {active, stored})
        ' Rows are tab-separated: state, SPN, FMI, then the remaining columns as the screen writes
        ' them, ending in the fault name.
        Assert.Contains("Active" & vbTab & vbTab & "627" & vbTab & vbTab & "02" & vbTab & "3" & vbTab & "Power Supply", rows)
        ' SPN 4321 has no name known to the screen, so its row ends in "Not found."
        Assert.Contains(rows, Function(x) x.StartsWith("Stored" & vbTab & vbTab & "4321" & vbTab & vbTab & "07" & vbTab & "2" & vbTab & "Not found."))
        Assert.Equal("data erratric, intermittend or incorrect", explained)
        Assert.True(opened)
        File.Delete(page)
        Assert.Contains("Number Active Faults:" & vbTab & "2", File.ReadAllText(report))
        ' The order matters: the clear confirmation comes first, then the empty refresh.
        Assert.Equal({"DTCs have been cleared." & vbCr & vbCr & "DTC list will now refresh.", "No faults detected."}, ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub ClearInactiveFaultsKeepsTheActiveOnes()
        Dim before As Integer, after As Integer
        ' 69 bytes, the same buffer size Fn_ReadNumberOfDTCs uses (17 × 4 + 1). Each fault takes 4
        ' bytes with its status at offset 3, and 68 is passed as the upper bound.
        Dim faults(68) As Byte
        WithMain(Sub(main, r)
                     before = DLLFunctions.ReadAllFaults(68, faults(0))
                     ' Clicking this item should drop only the stored faults.
                     main.DM13TestToolStripMenuItem.PerformClick()
                     after = DLLFunctions.ReadAllFaults(68, faults(0))
                 End Sub)
        ' Of the 4 faults, the 2 stored ones are removed.
        Assert.Equal({4, 2}, {before, after})
        ' The survivors' status bytes, at offsets 3 and 7, are 2B and 0D; both have bit 0 set,
        ' which makes them active.
        Assert.Equal({&H2B, &HD}, {faults(3), faults(7)})
    End Sub
End Class
