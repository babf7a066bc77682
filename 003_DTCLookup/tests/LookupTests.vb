Imports System.IO
Imports DTC_Lookup

''' <summary>
''' Each test drives frmDTCLookup inside a UiRunner and compares the runner's Messages with the
''' texts the form reports, so a test passes only when the form reports exactly those texts.
''' </summary>
Public Class LookupTests
    ''' <summary>
    ''' The second test writes a temporary folder into this App Paths key and places the manual
    ''' under that folder's parent, which is where the Maintenance Manual button must look for it.
    ''' </summary>
    Private Const MainPathKey As String = "HKEY_LOCAL_MACHINE\Software\Microsoft\WINDOWS\CurrentVersion\App Paths\MW_Main.exe\"

    ''' <summary>
    ''' Opens the form and makes one lookup, returning the runner's messages and the label text read
    ''' after the ECU type was chosen; a Win32Exception from the Find click is recorded as "opened",
    ''' so the list shows whether the form reached the help file.
    ''' </summary>
    Private Shared Function Lookup(ByVal ecuIndex As Integer, ByVal spn As String, ByVal fmi As String, ByRef label As String) As List(Of String)
        Dim ui As New UiRunner
        ' A ByRef parameter cannot be used inside a lambda, so the label goes through this local
        ' and is copied out once Run returns.
        Dim lbl As String = Nothing
        ui.Run(Sub()
                   Using f As New frmDTCLookup
                       f.Show()
                       ' The ECU type is set before Label1 is read, because the prompt changes
                       ' with the type: index 11 reads "Enter SPN To Find" and index 6 reads
                       ' "Enter SID To Find".
                       f.cboECUType.SelectedIndex = ecuIndex
                       lbl = f.Label1.Text
                       f.txtSPN.Text = spn
                       f.txtFMI.Text = fmi
                       Try
                           f.cmdFind.PerformClick()
                       Catch ex As ComponentModel.Win32Exception
                           ui.Messages.Add("opened")
                       End Try
                   End Using
               End Sub)
        label = lbl
        Return ui.Messages
    End Function

    <Fact>
    Public Sub LookupBuildsTheHelpFilePathPerEcuType()
        Dim label As String = Nothing
        Dim html As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "/Solmeza MIRABEX/TOOLBOX/EBS/ToolboxHTML/00003000521.html"
        ' The page is removed first so that the first lookup takes the not-found path.
        If File.Exists(html) Then File.Delete(html)
        ' ECU index 11 with SPN 521 and FMI 3 has no page yet, so the only message is the
        ' not-found text.
        Assert.Equal({"A help file for the specified fault could not be found.  Please make sure the SID/SPN and FMI are entered correctly."}, Lookup(11, "521", "3", label).ToArray())
        Assert.Equal("Enter SPN To Find", label)

        Directory.CreateDirectory(Path.GetDirectoryName(html))
        ' With the page present, the same lookup gets as far as opening it.
        File.WriteAllText(html, "<html></html>")
        Try
            ' Process.Start of an .html has no shell association under Mono: reaching it proves the path.
            Assert.Equal({"opened"}, Lookup(11, "521", "3", label).ToArray())
        Finally
            ' Finally removes the page even when the assert fails, so the next run starts without
            ' it.
            File.Delete(html)
        End Try

        ' Index 10 answers with the ECAS manual message whatever SPN and FMI are entered.
        Assert.Equal({"Please refer to the ECAS manual for the DTC listing."}, Lookup(10, "1", "1", label).ToArray())
        ' Only the label matters here; the returned messages are ignored.
        Lookup(6, "1", "1", label)
        Assert.Equal("Enter SID To Find", label)
    End Sub

    <Fact>
    Public Sub MaintenanceManualFromTheToolboxFolderThenClose()
        ' A random folder keeps files from earlier runs out of the first click's way; the "Main"
        ' folder itself is never created.
        Dim main As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Main")
        Dim pdf As String = Path.Combine(Path.GetDirectoryName(main), "ECAS/ToolboxHTML/Documents/mm1315.pdf")
        My.Computer.Registry.SetValue(MainPathKey, "Path", main)
        Dim ui As New UiRunner
        Dim closed As Boolean
        ui.Run(Sub()
                   ' There is no Using block because btnClose must close the form; IsDisposed then
                   ' shows whether closing also disposed it.
                   Dim f As New frmDTCLookup
                   f.Show()
                   f.cboECUType.SelectedIndex = 10
                   ' The first click comes before the PDF exists and produces the single message
                   ' checked below.
                   f.cmdLookupMM.PerformClick()
                   Directory.CreateDirectory(Path.GetDirectoryName(pdf))
                   File.WriteAllText(pdf, "")
                   ' Once the PDF exists, the second click tries to open it, and the form lets the
                   ' Win32Exception escape.
                   Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.cmdLookupMM.PerformClick())
                   f.btnClose.PerformClick()
                   closed = f.IsDisposed
               End Sub)
        ' Exactly one message is expected, so the successful second click must add none.
        Assert.Equal({"The Maintence Manual for the specified ECU could not be found."}, ui.Messages.ToArray())
        Assert.True(closed)
    End Sub
End Class
