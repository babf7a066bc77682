''' <summary>
''' Lets the user switch a single relay on and off from a button. Each click only flips RelayState
''' and starts Timer1. Every tick then sends the current state to the device through
''' DLLFunctions.IOControl and repaints the label and button text. Because nothing here turns Timer1
''' off, the state is resent every 500 ms after the first click.
''' </summary>
Public Class frmRelay
    ''' <summary>
    ''' Sixteen-byte control buffer. Only bytes 0 to 2 are set on each tick, so the rest keep their
    ''' initial zero values.
    ''' </summary>
    Dim Fn_IOControlData(15) As Byte
    ''' <summary>
    ''' Zero means off, and the display treats any other value as on. This field alone drives what
    ''' the form shows.
    ''' </summary>
    Dim RelayState As Byte

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmRelay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_handler

        Label1.BackColor = Color.FromArgb(0, 107, 182)
        RelayState = 0
        Timer1.Enabled = False
        ReadAndDisplayRelayStatus()

Err_handler:

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Function_Return As Integer = -1

        ' Byte 0 carries the requested relay state, and bytes 1 and 2 are fixed values sent with
        ' every command.
        Fn_IOControlData(0) = RelayState
        Fn_IOControlData(1) = &H1
        Fn_IOControlData(2) = &HF4

        ' Function_Return is not inspected, so the status shown next comes from RelayState and not
        ' from any reply read back from the device.
        Function_Return = DLLFunctions.IOControl(3, Fn_IOControlData(0), &H0, &H2, &H3)
        ReadAndDisplayRelayStatus()
    End Sub

    Private Sub cmdActivateRetarder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateRetarder.Click
        On Error GoTo Err_handler

        ' Toggle relay state: on or off.
        If RelayState = 0 Then
            RelayState = 1
        Else
            RelayState = 0
        End If

        ' Sending is left to the timer rather than done here, so the first command goes out about
        ' half a second after the click.
        Timer1.Interval = 500
        Timer1.Enabled = True

Err_handler:
    End Sub

    Private Function ReadAndDisplayRelayStatus()
        On Error GoTo Err_handler

        ' Only the in-memory RelayState is tested here. The device itself is not queried for the
        ' relay's state.
        If RelayState = 0 Then
            lblRelayState.Text = "OFF"
            lblRelayState.BackColor = Color.White
            cmdActivateRetarder.Text = "Turn Relay On"
        Else
            lblRelayState.Text = "ON"
            lblRelayState.BackColor = Color.Yellow
            cmdActivateRetarder.Text = "Turn Relay Off"
        End If

Err_handler:
    End Function
End Class
