''' <summary>
''' Shows the live states of the ATC switch, ATC lamp, park brake switch and brake switch, and sends
''' commands that enable or disable ATC and switch the ATC lamp on or off. On load, and then on each
''' 300 ms tick of Timer1, DisplayATCStatus calls ReadCCVS and maps the shared values ATCSwitch,
''' ATCLamp, ParkBrakeSwitch and BrakeSwitch onto labels. The command buttons fill the class-level
''' ControlData buffer and pass its first element to DLLFunctions.RoutineControl or
''' DLLFunctions.IOControl. A negative return is treated as failure. The lamp buttons also read
''' ABSLamp and TWLamp, so the lamp mask they send keeps bits set for those lamps while they read 1.
''' </summary>
Public Class frmATC

    ''' <summary>
    ''' Shared 16-byte buffer that each command handler overwrites from index 0 before passing its
    ''' first element to the DLL call; bytes a handler does not set keep whatever an earlier handler
    ''' left.
    ''' </summary>
    Dim ControlData(15) As Byte
    ''' <summary>
    ''' Passed as the second buffer to RoutineControl; nothing in this form reads it afterwards.
    ''' </summary>
    Dim tmpData(15) As Byte

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Stopping the timer first keeps a tick from calling DisplayATCStatus while the form
        ' closes.
        Timer1.Enabled = False

        Me.Close()
    End Sub

    Private Sub frmATC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelHdr.BackColor = System.Drawing.Color.FromArgb(0, 107, 182)
        LabelHdr2.BackColor = System.Drawing.Color.FromArgb(0, 107, 182)
        LabelHdr3.BackColor = System.Drawing.Color.FromArgb(0, 107, 182)
        ' Filling the labels once here means they show real states before the first 300 ms tick.
        DisplayATCStatus()
        Timer1.Interval = 300
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Each state maps 1 to ON on yellow, 0 to OFF on white, and any other value to N/A on white.
    ''' An error anywhere jumps to the empty handler and returns, so labels not yet reached keep
    ''' their previous text.
    ''' </summary>
    Private Function DisplayATCStatus()


        Dim ccvsResult As Integer


        On Error GoTo ErrorHandler

        'call CCVS to get ABSSwitch and ABSLamp status
        ccvsResult = ReadCCVS()

        'Get ATC Switch State
        If ATCSwitch = 1 Then
            lblSwitchState.Text = "ON"
            lblSwitchState.BackColor = Color.Yellow
        ElseIf ATCSwitch = 0 Then
            lblSwitchState.Text = "OFF"
            lblSwitchState.BackColor = Color.White

        Else
            lblSwitchState.Text = "N/A"
            lblSwitchState.BackColor = Color.White
        End If

        'Get ATC Lamp State
        If ATCLamp = 0 Then
            lblLampState.Text = "OFF"
            lblLampState.BackColor = Color.White
        ElseIf ATCLamp = 1 Then
            lblLampState.Text = "ON"
            lblLampState.BackColor = Color.Yellow
        Else
            lblLampState.Text = "N/A"
            lblLampState.BackColor = Color.White
        End If

        'Get Park Brake Switch State

        If ParkBrakeSwitch = 1 Then
            lblParkBrake.Text = "ON"
            lblParkBrake.BackColor = Color.Yellow
        ElseIf ParkBrakeSwitch = 0 Then
            lblParkBrake.Text = "OFF"
            lblParkBrake.BackColor = Color.White
        Else
            lblParkBrake.Text = "N/A"
            lblParkBrake.BackColor = Color.White
        End If

        'Get Brake Switch
        If BrakeSwitch = 1 Then
            lblBrakeSwitch.Text = "ON"
            lblBrakeSwitch.BackColor = Color.Yellow
        ElseIf BrakeSwitch = 0 Then
            lblBrakeSwitch.Text = "OFF"
            lblBrakeSwitch.BackColor = Color.White
        Else
            lblBrakeSwitch.Text = "N/A"
            lblBrakeSwitch.BackColor = Color.White
        End If


        Exit Function

ErrorHandler:


    End Function


    Private Sub cmdEnableATC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableATC.Click
        Dim RetCode As Integer
        'Enable ATC 0x01 0x00 0x02 0x01

        On Error GoTo ErrorHandler

        ' Bytes 01 00 02 01 go to routine control &H4; the disable handler sends the same bytes
        ' with 00 last, so only byte 3 separates enable from disable.
        ControlData(0) = &H1
        ControlData(1) = &H0
        ControlData(2) = &H2
        ControlData(3) = &H1

        RetCode = -1
        RetCode = DLLFunctions.RoutineControl(&H4, ControlData(0), tmpData(0))
        ' A negative return counts as failure; the message box is the only feedback, and nothing
        ' retries.
        If RetCode < 0 Then
            MsgBox("Unable to turn enable ATC.")
            Exit Sub


        End If


        Exit Sub
ErrorHandler:
        MsgBox("Unable to turn enable ATC.")
    End Sub

    Private Sub cmdDisableATC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisableATC.Click
        Dim RetCode As Integer

        'Disable ATC 0x01 0x00 0x02 0x00

        On Error GoTo ErrorHandler

        ControlData(0) = &H1
        ControlData(1) = &H0
        ControlData(2) = &H2
        ControlData(3) = &H0

        RetCode = -1
        RetCode = DLLFunctions.RoutineControl(&H4, ControlData(0), tmpData(0))
        If RetCode < 0 Then
            MsgBox("Unable to turn disable ATC.")
            Exit Sub


        End If

        Exit Sub
ErrorHandler:
        MsgBox("Unable to turn disable ATC.")
    End Sub

    Private Sub cmdOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOn.Click

        Dim RetCode As Integer
        Dim TmpByte As Integer

        On Error GoTo ErrorHandler

        TmpByte = 0
        If ABSLamp = 1 Then
            ' The lamp mask is built by adding bit values: 8 while ABSLamp reads 1, 32 while
            ' TWLamp reads 1, and &H10 below for the ATC lamp. With ABSLamp = 1 and TWLamp = 0 the
            ' byte is 16 + 8 = 24 (&H18).
            TmpByte = TmpByte + 8
        End If


        If TWLamp = 1 Then
            TmpByte = TmpByte + 32
        End If

        ControlData(0) = &H10 + TmpByte
        ControlData(1) = 1
        ControlData(2) = &HF4
        RetCode = -1
        'turn on ATC Lamp
        RetCode = DLLFunctions.IOControl(&H3, ControlData(0), 0, 2, 3)


        If RetCode < 0 Then
            MsgBox("Unable to turn on ATC Lamp.")
            Exit Sub
        End If

        Exit Sub
ErrorHandler:
        MsgBox("Unable to turn on ATC Lamp.")
    End Sub

    Private Sub cmdOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOff.Click
        Dim RetCode As Integer
        Dim TmpByte As Integer
        'turn off ATC Lamp

        On Error GoTo ErrorHandler

        TmpByte = 0


        If ABSLamp = 1 Then
            TmpByte = TmpByte + 8
        End If

        If TWLamp = 1 Then
            TmpByte = TmpByte + 32

        End If

        ' Same mask as the on button without &H10, so with both other lamps on the byte is 8 + 32
        ' = 40 (&H28) and only the ATC bit is clear.
        ControlData(0) = &H0 + TmpByte
        ControlData(1) = 1
        ControlData(2) = &HF4
        RetCode = -1
        RetCode = DLLFunctions.IOControl(&H3, ControlData(0), 0, 2, 3)


        If RetCode < 0 Then
            MsgBox("Unable to turn off ATC Lamp.")
            Exit Sub
        End If
        Exit Sub
ErrorHandler:
        MsgBox("Unable to turn off ATC Lamp.")
    End Sub



    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick re-reads and redraws all four states; errors are swallowed inside
        ' DisplayATCStatus, so polling continues.
        DisplayATCStatus()
    End Sub


End Class
