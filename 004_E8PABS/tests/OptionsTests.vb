Imports System.IO
Imports E8_PABS

''' <summary>The System, Options and Help menus of the main screen.</summary>
Public Class OptionsTests

    ''' <summary>
    ''' Relaunching the adapter program must reload the main screen; Exit must hide it, and Close
    ''' must release the adapter.
    ''' </summary>
    <Fact>
    Public Sub AdapterSelectionReloadsThenExitAndClose()
        ' The returned mark file appears only if the registered script really runs.
        Dim mark As String = FakeProgram("Adapter_Selection.exe")
        Dim reloaded As String() = Nothing, exited As Boolean, linked As Integer
        Assert.Empty(WithMain(Sub(main, r)
                                  main.AdapterSelectionToolStripMenuItem1.PerformClick()
                                  ' The boxes are read straight after the reload.
                                  reloaded = {main.txtPartNum.Text, main.txtSystemName.Text, main.txtSystemConfig.Text}
                                  main.ExitToolStripMenuItem1.PerformClick()
                                  exited = Not main.Visible
                                  ' A second main screen is opened so that its Close button can be
                                  ' tested apart from Exit.
                                  Using other As New frmE8Main
                                      other.Show()
                                      other.btnClose.PerformClick()
                                      Dim data(3) As Byte
                                      ' The read runs after Close, so a negative result shows the
                                      ' link was released.
                                      linked = DLLFunctions.ReadDataByID(4, data(0), &HF1, &HF4)
                                  End Using
                              End Sub).Messages)
        ' The script runs as a separate process, so the loop is pumped to give it time to leave
        ' its mark.
        Pump(300)
        Assert.True(File.Exists(mark))
        ' The reload starts from empty boxes and globals, so nothing is shown twice.
        Assert.Equal({"4005000350", "E8 ABS   250k Baud", "Cab 12V  4S/4M"}, reloaded)
        Assert.True(exited)
        ' Close releases the adapter.
        Assert.True(linked < 0)
    End Sub

    <Fact>
    Public Sub SaveParametersWritesEveryIdentifier()
        Dim par As String = Path.Combine(Path.GetTempPath(), "e8-parameters.par")
        ' The file is removed so that the asserts read only this save.
        File.Delete(par)
        Dim title As String = Nothing
        Assert.Empty(WithMain(Sub(main, r)
                                  main.SaveParametersToFileToolStripMenuItem.PerformClick()
                                  ' The menu opens the default instance of frmSaveParameters,
                                  ' which Open finds among the open forms.
                                  Dim f = Open(Of frmSaveParameters)()
                                  ' OnTick is set before btnYes, because the click shows the save
                                  ' dialog modally.
                                  r.OnTick = SaveAs(f.SaveFileDialog1, par)
                                  f.btnYes.PerformClick()
                                  title = f.lblTitle.Text
                              End Sub).Messages)
        Dim lines = File.ReadAllLines(par)
        ' The header carries the same serial number the main screen shows.
        Assert.Equal(";Solmeza MIRABEX E8 ABS Parameters for Unit: 081500423177", lines(0))
        ' 209 data lines, one for each DataID slot 0 to 208. Comment lines starting with ";" and
        ' lines of four characters or fewer are not counted.
        Assert.Equal(209, lines.Count(Function(l) l.Length > 4 AndAlso Not l.StartsWith(";")))
        ' One identifier's line exactly as written, including its trailing space.
        Assert.Contains("F1F4 08 02 03 00 ", lines)
        ' The title changes to name the file that was written, confirming the save.
        Assert.Equal("Parameters have been saved to file:  " & par, title)
    End Sub

    <Fact>
    Public Sub DisableEAPAndHiddenLevel3Messages()
        Dim eap(1) As Byte
        Dim ui = WithMain(Sub(main, r)
                              ' The unit's two bytes at identifier (8, 126) are read straight
                              ' after the click, to show what it wrote.
                              main.EnableEAPToolStripMenuItem.PerformClick()
                              DLLFunctions.ReadDataByID(2, eap(0), 8, 126)
                              main.SendHBEDLevel3MessageToolStripMenuItem.PerformClick()
                              main.ODTSToolStripMenuItem.PerformClick()
                              ' Disconnecting before the second ODTS click makes the send fail,
                              ' which produces the third message.
                              DLLFunctions.Disconnect()
                              main.ODTSToolStripMenuItem.PerformClick()
                          End Sub)
        Assert.Equal({0, 1}, eap)
        ' The messages appear in order: HBED sent, RSA sent, then the RSA failure after the
        ' disconnect.
        Assert.Equal({"Simulate HBED message sent successfully.", "Simulate RSA message sent successfully.", "Unable to simulate RSA message."}, ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub ContactAndAbout()
        Dim shown As String() = Nothing
        WithMain(Sub(main, r)
                     main.ContactInformationToolStripMenuItem.PerformClick()
                     main.AboutToolStripMenuItem1.PerformClick()
                     ' Both dialogs are default instances still open when the body ends; WithMain
                     ' closes them afterwards.
                     shown = {Open(Of frmContact)().lblContact.Text, Open(Of frmAbout)().lblTitle.Text}
                 End Sub)
        Assert.Equal({"Solmeza ValsaNor at 555-010-0100 (555-010-0199)", "E8PABS"}, shown)
    End Sub
End Class
