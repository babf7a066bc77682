' Runs a diagnostic main window that connects to a chosen adapter, opens a diagnostic session and
' reads identification and configuration records from the ECU. It fills the form from those
' records and copies the results into shared globals. The software part number read first picks
' which record layout and access mode apply. Unknown part numbers close the window. A timer then
' keeps the session alive, and menu handlers open the other tool windows. Choosing an adapter
' re-runs the whole load sequence, which clears the form first so nothing is shown twice.
Imports System.Runtime.InteropServices
Public Class frmOnGuardMain
    Dim PARFileArray(0) As String

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long


    ''' <summary>
    ''' Runs as a strict sequence: connect, start session, read part number, read identity record,
    ''' version name, APAR text, then four component flags. Each step needs the one before it. A
    ''' failed read jumps to the tail, skipping later reads, the globals copy and the keep-alive
    ''' timer. This method is also called directly from the adapter-selection handler, so it must
    ''' tolerate running again on an already shown form.
    ''' </summary>
    Private Sub frmOnGuardMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AP As Byte()
        Dim retVal As Long
        Dim I As Integer
        Dim retstring() As String
        Dim APState() As Byte
        Dim ClearScreen As Boolean
        Dim adaptervendor As String
        Dim connecterror As Integer
        Dim SWVerNoA() As Byte
        Dim DevicePar1() As String
        Dim DevicePar2() As String
        Dim DevicePar2a() As Byte
        Dim DevicePar3() As String
        Dim DevicePar3a() As Byte

        ' The value 2 marks a failed adapter connection. The tail uses it to decide whether to
        ' offer adapter selection once more.
        connecterror = 0

        ' Any mode other than 1 is forced to 2, so Connect only ever receives 1 or 2.
        If (gintConnectMode <> 1) Then
            gintConnectMode = 2
        End If

        ' This keeps "D" if already set and otherwise defaults to "C". A supported part number
        ' below overwrites it with "C" or "E".
        If (cAccessSample <> "D") Then
            cAccessSample = "C"
        End If

        ClearScreen = ClearMainFormInfo()

        adaptervendor = Get_LastVendor()

        ' An empty vendor means no adapter has been chosen. The method goes straight to the tail
        ' without connecting, and because connecterror stays 0 the form is just shown.
        If (adaptervendor = "") Then
            MsgBox("Ensure that correct adapter is selected in Adapter Selection.", , "Communication Error")
            GoTo InitializationError
        End If

        glConnSpeed = 250
        gsAdapterVendorName = adaptervendor
        retVal = -1
        ' Connect receives the vendor name's length along with the name, the fixed speed of 250
        ' and the normalized mode.
        retVal = Connect(Len(gsAdapterVendorName), gsAdapterVendorName, glConnSpeed, gintConnectMode)
        If (retVal < 0) Then
            connecterror = 2
            MsgBox("Unable to connect to adapter.", , )
            ClearScreen = ClearMainFormInfo()
            GoTo InitializationError
        End If

        retVal = -1
        ' The session start is tried twice. A second result of -4 leaves without showing the form.
        ' Any other failure hands over to MW_Radar.exe and closes this window.
        retVal = StartDiagSession(nDiagSessionDefault)
        If retVal < 0 Then
            retVal = StartDiagSession(nDiagSessionDefault)
            If retVal = -4 Then
                Exit Sub
            ElseIf retVal < 0 Then
                LoadTBExe("MW_Radar.exe")
                Me.Close()
                Exit Sub
            End If
        End If

        retVal = -1
        retstring = New String(6) {}
        SWVerNoA = New Byte(6) {}
        ' A seven-byte buffer is passed by its first element together with the length 7. A failure
        ' skips all remaining reads.
        retVal = ReadDataByID(7, SWVerNoA(0), &HF1, &H94)
        If (retVal < 0) Then
            MsgBox("Unable to read ECU information (SW Part Number).", , )
            GoTo CheckInstalledComponents
        End If

        For I = 0 To 6
            TwoDigitHex(retstring(I), Hex(SWVerNoA(I)))
        Next I

        ' Only the first five of the seven bytes form the verifier, each written as hex. For
        ' example, bytes &H12, &H34, &H56, &H78, &H9A give "123456789A", as long as each entry
        ' comes out as two digits.
        SWPartNumberVerifier = retstring(0) & retstring(1) & retstring(2) & retstring(3) & retstring(4)

        retVal = -1
        ' The verifier string picks the record layout and the access mode. The first match reads
        ' 28 bytes, and the other two read 26 bytes with the same offsets.
        If SWPartNumberVerifier = "2460677002" Then
            cAccessSample = "C"
            AP = New Byte(27) {}
            DevicePar1 = New String(27) {}
            APState = New Byte(31) {}
            retVal = ReadDataByID(28, AP(0), &HF1, &HF0)
            If (retVal < 0) Then
                MsgBox("Unable to read ECU data.", , )
                GoTo InitializationError
            End If
            For I = 0 To 27
                TwoDigitHex(DevicePar1(I), Hex(AP(I)))
            Next

            ' Bytes 8–13 make the serial number and bytes 18–22 make the part number. The date is
            ' built as entry16/entry17/ followed by entries 14 and 15 joined, so the last group
            ' has four hex digits.
            txtSerialNum.Text = DevicePar1(8) & DevicePar1(9) & DevicePar1(10) & DevicePar1(11) & DevicePar1(12) & DevicePar1(13)
            txtDate.Text = DevicePar1(16) & "/" & DevicePar1(17) & "/" & DevicePar1(14) & DevicePar1(15)
            txtPartNum.Text = DevicePar1(18) & DevicePar1(19) & DevicePar1(20) & DevicePar1(21) & DevicePar1(22)
        ElseIf SWPartNumberVerifier = "2460671262" Then
            cAccessSample = "E"
            DevicePar2a = New Byte(25) {}
            DevicePar2 = New String(25) {}
            APState = New Byte(31) {}
            retVal = ReadDataByID(26, DevicePar2a(0), &HF1, &HF0)
            If (retVal < 0) Then
                MsgBox("Unable to read ECU data.", , )
                GoTo InitializationError
            End If
            For I = 0 To 25
                TwoDigitHex(DevicePar2(I), Hex(DevicePar2a(I)))
            Next I

            txtSerialNum.Text = DevicePar2(8) & DevicePar2(9) & DevicePar2(10) & DevicePar2(11) & DevicePar2(12) & DevicePar2(13)
            txtDate.Text = DevicePar2(16) & "/" & DevicePar2(17) & "/" & DevicePar2(14) & DevicePar2(15)
            txtPartNum.Text = DevicePar2(18) & DevicePar2(19) & DevicePar2(20) & DevicePar2(21) & DevicePar2(22)
        ElseIf SWPartNumberVerifier = "2460671602" Then
            cAccessSample = "E"
            DevicePar3a = New Byte(25) {}
            DevicePar3 = New String(25) {}
            APState = New Byte(31) {}
            retVal = ReadDataByID(26, DevicePar3a(0), &HF1, &HF0)
            If (retVal < 0) Then
                MsgBox("Unable to read ECU data.", , )
                GoTo InitializationError
            End If
            For I = 0 To 25
                TwoDigitHex(DevicePar3(I), Hex(DevicePar3a(I)))
            Next I

            txtSerialNum.Text = DevicePar3(8) & DevicePar3(9) & DevicePar3(10) & DevicePar3(11) & DevicePar3(12) & DevicePar3(13)
            txtDate.Text = DevicePar3(16) & "/" & DevicePar3(17) & "/" & DevicePar3(14) & DevicePar3(15)
            txtPartNum.Text = DevicePar3(18) & DevicePar3(19) & DevicePar3(20) & DevicePar3(21) & DevicePar3(22)
        Else
            ' An unrecognised part number stops the load here and closes the window, leaving the
            ' session open.
            MessageBox.Show("TOOLBOX 12.0 does not support the OnGuard radar software installed on this truck.  Please obtain latest TOOLBOX software or Contact Solmeza ValsaNor at 555-010-0100 (555-010-0100) for further assistance.", "Important Note", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.Close()
            Exit Sub
        End If

        retVal = -1
        ' The 32-byte version name is converted byte by byte with Chr and appended to
        ' gstrSWVerName, which ClearMainFormInfo blanked earlier. Any zero bytes become characters
        ' in the text.
        SWVerNoA = New Byte(31) {}
        retVal = ReadDataByID(32, SWVerNoA(0), &HF1, &H95)
        If (retVal < 0) Then
            MsgBox("Unable to read ECU information (SW Version Name).", , )
            GoTo CheckInstalledComponents
        End If

        txtSWVerName.Text = gstrSWVerName
        For I = 0 To 31
            txtSWVerName.Text = txtSWVerName.Text & Chr(SWVerNoA(I))
        Next I

        retVal = -1
        AP = New Byte(119) {}
        ' Only bytes 8 to 39 of the 120-byte record are used. They become 32 characters appended
        ' after the cleared global, then Trim strips leading and trailing spaces.
        retVal = ReadDataByID(120, AP(0), &HF1, &HA0)
        If (retVal < 0) Then
            MsgBox("Unable to read ECU information (APAR Version Number State).", , )
            GoTo CheckInstalledComponents
        End If

        txtAPAR.Text = gstrAPARVerNumber

        For I = 8 To 39
            txtAPAR.Text = txtAPAR.Text & Chr(AP(I))
        Next I
        txtAPAR.Text = Trim(txtAPAR.Text)

        retVal = -1
        ' One byte is reused for all four component reads. Zero means absent or manual, and any
        ' other value means installed or automated.
        APState = New Byte(0) {}
        retVal = ReadDataByID(1, APState(0), &HFD, &HE)
        If (retVal < 0) Then
            MsgBox("Unable to read installed component information (Driveline Retarder).", , )
            GoTo CheckInstalledComponents
        End If

        If APState(0) = 0 Then
            lblDrivelineRetState.Text = "Not Installed"
        Else
            lblDrivelineRetState.Text = "Installed"
        End If

        retVal = ReadDataByID(1, APState(0), &HFD, &HF)
        If (retVal < 0) Then
            MsgBox("Unable to read installed component information (Engine Retarder).", , )
            GoTo CheckInstalledComponents
        End If

        If APState(0) = 0 Then
            lblEngineRetState.Text = "Not Installed"
        Else
            lblEngineRetState.Text = "Installed"
        End If

        retVal = ReadDataByID(1, APState(0), &HFD, &H10)
        If (retVal < 0) Then
            MsgBox("Unable to read installed component information (Exhaust Retarder).", , )
            GoTo CheckInstalledComponents
        End If

        If APState(0) = 0 Then
            lblExhaustRetState.Text = "Not Installed"
        Else
            lblExhaustRetState.Text = "Installed"
        End If

        retVal = ReadDataByID(1, APState(0), &HFD, &HC)
        If (retVal < 0) Then
            MsgBox("Unable to read installed component information (Transmission).", , )
            GoTo CheckInstalledComponents
        End If

        If APState(0) = 0 Then
            lblTransmissionType.Text = "Manual"
        Else
            lblTransmissionType.Text = "Automated Manual"
        End If

        ' The globals are updated only when every read succeeded. Other windows can then read
        ' these values without querying the ECU again.
        gstrAPARVerNumber = txtAPAR.Text
        gstrPartNumber = txtPartNum.Text
        gstrProdDate = txtDate.Text
        gstrSerialNumber = txtSerialNum.Text
        gstrSWVerName = txtSWVerName.Text

        ' The keep-alive only starts after a complete, successful load, and it ticks every 1.5
        ' seconds.
        Timer1.Interval = 1500
        Timer1.Start()

' Both labels fall through to the same tail, so a skipped read and an initialization failure end
' the same way.
CheckInstalledComponents:

InitializationError:

        ' After a failed connection, adapter selection is offered only while numTries is below 1.
        ' Because that handler re-runs this method, the count stops endless retries. Every other
        ' outcome simply shows the form.
        If connecterror = 2 And numTries < 1 Then
            numTries = numTries + 1
            MsgBox("Ensure that the correct adapter is selected in the following window.")
            AdapterSelectionToolStripMenuItem1_Click(Me, New System.EventArgs)
        Else
            Me.Show()
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim retval As Integer
        retval = -1
        ' The window closes whatever Disconnect returns.
        retval = Disconnect()
        If (retval >= 0) Then

        End If
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim retVal As Long

        retVal = -1
        ' A failed TesterPresent turns the timer off, so the communication error appears once
        ' instead of every 1.5 seconds.
        retVal = TesterPresent()
        If (retVal < 0) Then
            Timer1.Enabled = False
            MsgBox("Communication Error")
        End If
    End Sub

    Private Sub AdapterSelectionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdapterSelectionToolStripMenuItem1.Click
        ' The external selector runs first, and the whole load sequence is then repeated to
        ' reconnect with whatever vendor is now stored.
        Me.SendToBack()
        LoadTBExe("Adapter_Selection.exe")
        Call frmOnGuardMain_Load(Me, New System.EventArgs())
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Disconnect()
        Me.Close()
    End Sub

    Private Sub DiagnosticTroubleCodesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagnosticTroubleCodesToolStripMenuItem1.Click
        ' This form moves behind so the trouble-code window opened next appears in front.
        Me.SendToBack()
        frmDTCs.Show()
    End Sub

    Private Sub MisalignmentAnglesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MisalignmentAnglesToolStripMenuItem1.Click
        frmMisalignmentAngles.Show()
    End Sub

    Private Sub SaveParametersToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveParametersToFileToolStripMenuItem.Click
        frmSaveParameters.Show()
    End Sub

    Private Sub PerformServiceAlignmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformServiceAlignmentToolStripMenuItem.Click
        ' Service alignment opens modally and blocks this form until it closes. The other menu
        ' windows open modelessly.
        frmServiceAlignment.ShowDialog()
    End Sub

    Private Sub ContactInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactInformationToolStripMenuItem.Click
        frmContact.Show()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        frmAbout.Show()
    End Sub

    Private Sub MaintenanceManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceManualToolStripMenuItem.Click
        Dim TB_filepath As String
        ' The manual sits at a fixed path under the common application data folder. If the file is
        ' missing, only a message is shown and nothing is launched.
        TB_filepath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Solmeza MIRABEX\TOOLBOX\OnGuard\ToolboxHTML\Documents\mm1306.pdf"
        If IO.File.Exists(TB_filepath) = False Then
            MsgBox("The Maintenance Manual is not available.")
        Else
            System.Diagnostics.Process.Start(TB_filepath)
            Me.SendToBack()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the production boxes and component states, and the globals Load appends the
    ''' software version name and APAR text to, so a reload shows each once.
    ''' </summary>
    Private Function ClearMainFormInfo() As Boolean
        txtSerialNum.Text = ""
        txtDate.Text = ""
        txtPartNum.Text = ""
        txtSWVerName.Text = ""
        txtAPAR.Text = ""
        lblDrivelineRetState.Text = ""
        lblEngineRetState.Text = ""
        lblExhaustRetState.Text = ""
        lblTransmissionType.Text = ""
        gstrSWVerName = ""
        gstrAPARVerNumber = ""
        ClearMainFormInfo = True
    End Function

    Private Sub RadarDisplayInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadarDisplayInfoToolStripMenuItem.Click
        frmRadarDisplayInfo.Show()
    End Sub

    Private Sub ParameterDecoderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParameterDecoderToolStripMenuItem.Click
        frmDecoder.Show()
    End Sub
End Class
