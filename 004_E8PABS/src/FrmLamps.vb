''' <summary>
''' Shows and switches three lamps (ABS, ATC and TWL) on a form. On load and on each timer tick,
''' ReadAndDisplayStatus reads ABSLamp, ATCLamp and TWLamp, updates the labels and button captions,
''' and resets each lamp's state byte. A button click flips that lamp's state byte, and
''' ActivateLamps sends all three combined through DLLFunctions.IOControl. The timer and the buttons
''' share the three state fields, so the next tick overwrites a toggle with whatever the lamp values
''' read.
''' </summary>
Public Class frmLamps
    Public nWhich As Integer
    ''' <summary>
    ''' Each state holds either 0 or its own bit: 8 for ABS, 16 for ATC, 32 for TWL.
    ''' </summary>
    Dim ABSLampState As Byte
    Dim ATCLampState As Byte
    Dim TWLampState As Byte

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub ActivateLamps()
        Dim byDat(15) As Byte
        Dim nResult As Integer = -1
        ' The bits are distinct, so adding them acts as a bitwise OR. For example, ABS on and TWL
        ' on gives 8 + 32 = 40, and the maximum of 56 fits in a Byte.
        byDat(0) = ABSLampState + ATCLampState + TWLampState
        byDat(1) = &H1
        byDat(2) = &HF4


        nResult = DLLFunctions.IOControl(3, byDat(0), 0, 2, 3)

    End Sub

    Private Sub frmLamps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        ReadAndDisplayStatus()
        nWhich = 0

        ' Polls every 100 ms so the display follows changes to the lamp values.
        Timer1.Interval = 100
        Timer1.Enabled = True
    End Sub
    Private Function ReadAndDisplayStatus() As Object
        ' Any runtime error skips to the end, leaving any later lamps unrefreshed.
        On Error GoTo LocalErr

        'Check ABS Lamp state
        ABSLampState = 0
        cmdABSLampOnOff.Text = "Turn ABS Lamp On"
        ' Values other than 0 or 1 show N/A and leave the state at 0, so that lamp's button would
        ' turn it on.
        If ABSLamp = 0 Then
            lblABSLampState.Text = "OFF"
            lblABSLampState.BackColor = Color.White
        ElseIf ABSLamp = 1 Then
            lblABSLampState.Text = "ON"
            lblABSLampState.BackColor = Color.Yellow
            ABSLampState = 8
            cmdABSLampOnOff.Text = "Turn ABS Lamp Off"
        Else
            lblABSLampState.Text = "N/A"
            lblABSLampState.BackColor = Color.White
        End If


        'Check ATC Lamp state
        ATCLampState = 0
        cmdATCLampOnOff.Text = "Turn ATC Lamp On"
        If ATCLamp = 0 Then
            lblATCLampState.Text = "OFF"
            lblATCLampState.BackColor = Color.White
        ElseIf ATCLamp = 1 Then
            lblATCLampState.Text = "ON"
            lblATCLampState.BackColor = Color.Yellow
            ATCLampState = 16
            cmdATCLampOnOff.Text = "Turn ATC Lamp Off"
        Else
            lblATCLampState.Text = "N/A"
            lblATCLampState.BackColor = Color.White
        End If


        'Check TWL Lamp state
        TWLampState = 0
        cmdTWLOnOff.Text = "Turn TWL On"
        If TWLamp = 0 Then
            lblTWLampState.Text = "OFF"
            lblTWLampState.BackColor = Color.White
        ElseIf TWLamp = 1 Then
            lblTWLampState.Text = "ON"
            lblTWLampState.BackColor = Color.Yellow
            TWLampState = 32
            cmdTWLOnOff.Text = "Turn TWL Off"
        Else
            lblTWLampState.Text = "N/A"
            lblTWLampState.BackColor = Color.White
        End If


LocalErr:
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ReadAndDisplayStatus()
    End Sub

    Private Sub cmdTWLOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTWLOnOff.Click
        ' Only this lamp's bit changes. The other two lamps are sent with their last-read states.
        If TWLampState = 0 Then
            TWLampState = 32
        Else
            TWLampState = 0
        End If
        ActivateLamps()
    End Sub

    Private Sub cmdABSLampOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdABSLampOnOff.Click
        If ABSLampState = 0 Then
            ABSLampState = 8
        Else
            ABSLampState = 0
        End If
        ActivateLamps()
    End Sub

    Private Sub cmdATCLampOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdATCLampOnOff.Click
        If ATCLampState = 0 Then
            ATCLampState = 16
        Else
            ATCLampState = 0
        End If
        ActivateLamps()
    End Sub
End Class
