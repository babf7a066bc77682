' Drives a bench test of brake valves through diagnostic I/O control calls to an ECU. The user
' picks one valve on a form and runs a timed sequence on it. On load the form enables radio
' buttons to match gNumModulators and the trailer brake configuration read from the ECU, then
' requests EOL security access. Each radio button stores an index in ValveSelected, and the Send
' button routes that index to ActivateATCValve, ActivateTBV or CycleValve, which end in IOControl
' calls fed from the shared Fn_IOControlData buffer. Sequences block the UI thread with Sleep and
' call DoEvents so the status text can repaint.
Option Explicit On

Public Class frmValves
    ''' <summary>
    ''' Index 0 to 10 set by the radio buttons; it indexes ValveByte in ActivateValve and Message in
    ''' CycleValve, and 6 stands for all modulators.
    ''' </summary>
    Private ValveSelected As Integer
    ''' <summary>
    ''' Command buffer shared by ActivateValve and ActivateTBV: byte 0 is the valve mask, byte 1 the
    ''' increase byte and byte 2 the decrease byte; later bytes are not set in this form.
    ''' </summary>
    Private Fn_IOControlData(5) As Byte



    Private Sub frmValves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'set valve control to front axle valves
        '
        RadioButton3.Enabled = False
        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        RadioButton6.Enabled = False



        ' Buttons 3 and 4 need more than two modulators, buttons 5 and 6 more than four; e.g.
        ' gNumModulators = 4 enables 3 and 4 only.
        If gNumModulators > 2 Then
            RadioButton3.Enabled = True
            RadioButton4.Enabled = True
            If gNumModulators > 4 Then
                RadioButton5.Enabled = True
                RadioButton6.Enabled = True
            End If
        End If

        ' When this changes the checked state, its CheckedChanged handler sets ValveSelected to 1.
        RadioButton2.Checked = True

        'header background: #006bb6
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)


        'Read Trailer Brake Config from ECU
        'set trailer brake radio button
        Dim ReturnValue As Integer
        Dim DataBytes(1) As Byte
        ReturnValue = -1

        ReturnValue = DLLFunctions.ReadDataByID(&H1, DataBytes(0), &H8, &H33)
        ' A failed read only shows a message; the Select Case below still runs on whatever
        ' DataBytes(0) holds.
        If ReturnValue < 0 Then
            MsgBox("Unable to read Trailer Brake Config.")
        End If

        RadioButton9.Enabled = False : RadioButton10.Enabled = False 'trailer brake
        ' Only the low two bits matter: 1 enables RadioButton10, 2 enables RadioButton9, and 0 or
        ' 3 leave both trailer brake buttons disabled.
        Select Case (DataBytes(0) And &H3)
            Case Is = &H1
                RadioButton10.Enabled = True
            Case Is = &H2
                RadioButton9.Enabled = True
        End Select

        'gain EOL security access after reading EOL config from ECU
        ReturnValue = -1
        ' Requested after the config read; on failure only a message is shown and the form stays
        ' open.
        ReturnValue = GainSecurityAccess(nDiagSessionCustEOL)
        If ReturnValue < 0 Then
            MsgBox("Unable to gain EOL security access to ECU.")
        End If


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'close form
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim i, ReturnValue As Integer
        Dim Valve(5) As Integer
        Valve(0) = &H1
        Valve(1) = &H10
        Valve(2) = &H20
        Valve(3) = &H2
        Valve(4) = &H40
        Valve(5) = &H4


        ' Both buttons stay disabled while the blocking sequence runs, because the DoEvents calls
        ' inside it would otherwise let a click start another sequence or close the form.
        btnSend.Enabled = False
        btnClose.Enabled = False

        ' 7 and 8 take the ATC 3/2 path, 9 the trailer brake valve, and 10 an increase and hold on
        ' the TBV + ABS entry followed by a full cycle.
        If ValveSelected = 7 Or ValveSelected = 8 Then
            ReturnValue = ActivateATCValve()
        ElseIf ValveSelected = 9 Then
            ReturnValue = ActivateTBV()
        ElseIf ValveSelected = 10 Then

            txtStatus.Text = "TBV + ABS Valve INCREASE"
            ReturnValue = ActivateValve(ValveSelected, &HA7, 0, 0)

            txtStatus.Text = "TBV + ABS Valve HOLD"
            ReturnValue = ActivateValve(ValveSelected, &H0, 0, 2)

            ' For index 10 only this CycleValve result decides the error message.
            ReturnValue = CycleValve(ValveSelected)
        ElseIf ValveSelected = 6 Then
            ' ReturnValue starts at 0, so Math.Min keeps 0 unless a modulator cycle returns a
            ' negative value; modulators 0 to gNumModulators - 1 run one after another.
            For i = 0 To gNumModulators - 1 'cycle all valves
                ReturnValue = Math.Min(ReturnValue, CycleValve(i))
            Next
        Else
            ReturnValue = CycleValve(ValveSelected)
        End If


        txtStatus.Text = "   "

        btnSend.Enabled = True
        btnClose.Enabled = True

        If ReturnValue < 0 Then
            MsgBox("Unable to activate valve.")
        End If

    End Sub

    Private Function ActivateATCValve() As Integer

        Dim ReturnValue As Integer
        ' Selected is 7 or 8 here; the opening command uses ValveByte 7 or 8 and the closing ones
        ' use Selected + 4, i.e. index 11 or 12.
        Dim Selected As Integer = ValveSelected

        ' open ATC Valve
        txtStatus.Text = "ATC ValveINCREASE"
        ReturnValue = ActivateValve(Selected, &H8C, 0, 0)

        'close ATC Valve with a delay
        System.Threading.Thread.Sleep(300)
        ' DoEvents after each status change lets the label repaint despite the blocking Sleep.
        System.Windows.Forms.Application.DoEvents()
        txtStatus.Text = "ATC Valve HOLD"
        ' Math.Min keeps any negative result across the three commands.
        ReturnValue = Math.Min(ReturnValue, ActivateValve(Selected + 4, &H0, 0, 0))
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(300)
        System.Windows.Forms.Application.DoEvents()

        'switch off ATC Valve
        ReturnValue = Math.Min(ReturnValue, ActivateValve(Selected + 4, &H0, 0, 0))

        Return ReturnValue
    End Function

    Private Function ActivateTBV() As Integer

        'BYTE DECREASE
        'BYTE INCREASE
        'BYTE DURATION

        Dim i As Integer
        Dim ReturnValue As Integer

        '       Byte       | Output
        ' DECREASE INCREASE  |  On Off
        '----------------------------
        '      0x00   0xFF  |   1  0   CLEAR
        '       X     0x00  |   0  1   BUILD-UP
        '      0xFF    X    |   1  0   DUMP
        '      0x00   0x00  |   0  0   HOLD

        Fn_IOControlData(0) = &H8
        ' Mask &H8 with increase &HFF and decrease 0; the same three bytes go out on every pass.
        Fn_IOControlData(1) = &HFF
        Fn_IOControlData(2) = 0

        For i = 1 To 3

            txtStatus.Text = "Trailer Brake Valve HOLD    "
            ' ReturnValue starts at 0, so any negative IOControl result is kept. The command is
            ' sent once per pass and the BUILD UP phase only waits, so three passes take about six
            ' seconds.
            ReturnValue = Math.Min(ReturnValue, DLLFunctions.IOControl(&H3, Fn_IOControlData(0), &H0&, &H1&, 3))
            System.Threading.Thread.Sleep(1000)
            System.Windows.Forms.Application.DoEvents()

            txtStatus.Text = "Trailer Brake Valve BUILD UP"
            System.Threading.Thread.Sleep(1000)
            System.Windows.Forms.Application.DoEvents()
        Next 'i

        Return ReturnValue


    End Function

    Private Function ActivateValve(ByVal Which As Byte, ByVal Increase As Byte, ByVal Decrease As Byte, ByVal Duration As Byte) As Integer

        Dim i As Integer
        Dim ValveByte() As Integer
        ' Indices 0 to 5 are the wheel modulators, 6 (All) maps to 0, and 7 to 12 are the ATC and
        ' TBV entries; Which above 12 throws IndexOutOfRangeException.
        ValveByte = New Integer() {&H1, &H10, &H20, &H2, &H40, &H4, _
            &H0, &H88, &H80, &H8, &H8, &H99, &HA2}

        Fn_IOControlData(0) = ValveByte(Which)
        Fn_IOControlData(1) = Increase
        Fn_IOControlData(2) = Decrease

        ' Duration 0 sends the command once; otherwise it is sent Duration times with a one-second
        ' wait after each, e.g. Duration 4 sends four times over about four seconds.
        If Duration = 0 Then
            ActivateValve = DLLFunctions.IOControl(&H3, Fn_IOControlData(0), &H0&, &H1&, 3)

        Else
            For i = 1 To Duration
                ' DoEvents before each send repaints the status text the caller set.
                System.Windows.Forms.Application.DoEvents()
                ActivateValve = DLLFunctions.IOControl(&H3, Fn_IOControlData(0), &H0&, &H1&, 3)
                System.Threading.Thread.Sleep(1000)
            Next i
        End If

        ' A non-negative result becomes 0 and a negative one is returned as is; in the loop only
        ' the last send's result counts.
        If ActivateValve >= 0 Then ActivateValve = 0

    End Function

    Private Function CycleValve(ByVal Which As Byte) As Integer

        '       Byte       | Output
        ' DECREASE INCREASE  |  On Off
        '----------------------------
        '      0x00   0xFF  |   1  0   CLEAR
        '       X     0x00  |   0  1   BUILD-UP
        '      0xFF    X    |   1  0   DUMP
        '      0x00   0x00  |   0  0   HOLD

        Dim ReturnValue As Integer
        Dim Message() As String
        ' Indexed by Which, so it has the same 13 entries as ValveByte in ActivateValve.
        Message = New String() {"Right Front", "Left Front", "Right Rear", _
            "Left Rear", "Right 3rd", "Left 3rd", "All", "Front Axle 3/2", _
            "Rear Axle 3/2", "TBV", "TBV + ABS", "Front Axle 3/2", "Rear Axle 3/2"}

        ' hold valve
        ReturnValue = ActivateValve(Which, &H0, &H11, &H0)
        ' Each status text is set after the previous command returns, so it labels the command
        ' that follows. The sleeps add up to about twelve seconds: 4 + 2 + 2 + 4 one-second sends
        ' plus two single sends.
        txtStatus.Text = Message(Which) & " HOLD"
        'Clear valve 0x04'
        ReturnValue = ActivateValve(Which, &H0, &H0, &H4)
        txtStatus.Text = Message(Which) & " DECREASE"
        'Dump  valve
        ReturnValue = ActivateValve(Which, &H0, &HFF, &H2)
        txtStatus.Text = Message(Which) & " HOLD"
        'build-up
        ReturnValue = ActivateValve(Which, &H0, &H0, &H2)
        txtStatus.Text = Message(Which) & " INCREASE"
        'rest valve
        ReturnValue = ActivateValve(Which, &H11, &H0, 0)
        txtStatus.Text = Message(Which) & " HOLD"
        'off
        ReturnValue = ActivateValve(Which, &H0, &H0, &H4)

        txtStatus.Text = "  "
        ' Only the final off command's result is returned; earlier results are overwritten.
        CycleValve = ReturnValue

    End Function


    ''' <summary>
    ''' Each handler stores a fixed index without reading Checked, so it also runs when its button
    ''' is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ValveSelected = 0
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ValveSelected = 1
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ValveSelected = 2
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ValveSelected = 3
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        ValveSelected = 6
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        ValveSelected = 4
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ValveSelected = 5
    End Sub

    ''' <summary>
    ''' 7 and 8 both go to ActivateATCValve, which adds 4 to the index for the closing commands.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        '2 Axle 3/2 Valve
        ValveSelected = 7
    End Sub

    Private Sub RadioButton8_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        ValveSelected = 8
    End Sub

    Private Sub RadioButton9_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        ValveSelected = 9
    End Sub

    Private Sub RadioButton10_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        ValveSelected = 10
    End Sub


End Class
