''' <summary>
''' Shows wheel circumference readings and live ABS status, and lets the user switch the ABS lamp on
''' or off. On load it reads two circumference bytes once, shows the status, then starts a 500 ms
''' timer that re-reads the status on each tick. The status comes from the ABSSwitch and ABSLamp
''' values plus a two-byte ABS count read. The On and Off buttons build a lamp byte from the ATCLamp
''' and TWLamp values and send it through IOControl using the shared Fn_IOControlData buffer.
''' Closing stops the timer first.
''' </summary>
Public Class frmABS

    ''' <summary>
    ''' Command buffer shared by both lamp buttons; only the first three bytes are written here.
    ''' </summary>
    Dim Fn_IOControlData(15) As Byte

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Stopping the timer first keeps a tick from reading status while the form is closing.
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub frmABS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim SteerCircumference As Byte
        Dim TractorRearCircumference As Byte
        Dim readResult As Long

        Dim DataByte(2) As Byte
        Dim bComErrorCount As Integer

        LabelHdr.BackColor = System.Drawing.Color.FromArgb(0, 107, 182)
        LabelHdr2.BackColor = System.Drawing.Color.FromArgb(0, 107, 182)

        readResult = -1

        readResult = DLLFunctions.ReadDataByID(3, DataByte(0), 9, 0)

        If (readResult < 0) Then
            bComErrorCount = bComErrorCount + 1

            ' Retries the same read with a different first argument before warning the user.
            readResult = DLLFunctions.ReadDataByID(2, DataByte(0), 9, 0)

            If readResult < 0 Then
                MsgBox("Possible loss of communications.  Please check connection.")
                bComErrorCount = 0

            End If

        Else
            bComErrorCount = 0

        End If

        ' If both reads fail, DataByte keeps its zero defaults, so both boxes show 0 mm.
        SteerCircumference = DataByte(0)
        TractorRearCircumference = DataByte(1)

        ' Each raw unit is 25 mm, e.g. a byte of 40 shows as 1000 mm.
        TextBox1.Text = (SteerCircumference * 25) & " mm"
        TextBox2.Text = Format(TractorRearCircumference * 25, "#0 mm")


        ReadAndDisplayABSStatus()


        Timer1.Interval = 500
        Timer1.Enabled = True


    End Sub
    ''' <summary>
    ''' Switch and lamp values of 1 show ON in yellow, 0 shows OFF in white, and any other value
    ''' shows N/A.
    ''' </summary>
    Private Function ReadAndDisplayABSStatus()

        Dim ABSCountData(1) As Byte
        Dim ABSCount As Integer

        Dim ComResult As Integer
        Dim TimerWasOn As Boolean

        On Error GoTo ErrorHandler

        'Get status from J-Bus and display appropriate Switch and Lamp Status

        If (ABSSwitch = 1) Then
            lblSwitchState.Text = "ON"
            lblSwitchState.BackColor = System.Drawing.Color.Yellow
        ElseIf (ABSSwitch = 0) Then
            lblSwitchState.Text = "OFF"
            lblSwitchState.BackColor = System.Drawing.Color.White
        Else
            lblSwitchState.Text = "N/A"
            lblSwitchState.BackColor = System.Drawing.Color.White
        End If

        If (ABSLamp = 0) Then
            lblLampState.Text = "OFF"
            lblLampState.BackColor = System.Drawing.Color.White
        ElseIf (ABSLamp = 1) Then
            lblLampState.Text = "ON"
            lblLampState.BackColor = System.Drawing.Color.Yellow
        Else
            lblLampState.Text = "N/A"
            lblLampState.BackColor = System.Drawing.Color.White
        End If


        'Read ABS events on the application processor
        ComResult = -1
        ComResult = DLLFunctions.ReadDataByID(2, ABSCountData(0), 241, 1)

        If (ComResult < 0) Then
            ' The timer is paused while the modal box is up so ticks do not pile up further
            ' failure messages, then restored to its prior state, which leaves it off during the
            ' first call from Load.
            TimerWasOn = Timer1.Enabled
            Timer1.Enabled = False
            MsgBox("Unable to read current ABS counts.")
            Timer1.Enabled = TimerWasOn
            Exit Function
        End If

        ' The count is big-endian, e.g. bytes 1 and 44 give 256 + 44 = 300.
        ABSCount = ABSCountData(0) * &H100 + ABSCountData(1)
        lblABSCounts.Text = ABSCount
        lblABSCounts.BackColor = System.Drawing.Color.White


' Runtime errors jump here and the function just ends with the labels unchanged.
ErrorHandler:  'Error processing resumes


    End Function

    Private Sub cmdOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOn.Click

        Dim IOControlResult As Integer
        Dim ATCandTW As Integer

        On Error GoTo ErrorHandler

        'Get status of ABS Relay Lamp
        ATCandTW = 0

        ' The command byte carries the ATC and TW lamp states as 16 and 32 beside the ABS value 8,
        ' e.g. ATC on and TW off sends 24 here.
        If (ATCLamp = 1) Then
            ATCandTW = ATCandTW + 16
        End If

        If (TWLamp = 1) Then
            ATCandTW = ATCandTW + 32
        End If

        'Turn on the ABS lamp
        Fn_IOControlData(0) = ATCandTW + 8
        Fn_IOControlData(1) = 1

        'ABS Lamp ID
        Fn_IOControlData(2) = 244

        IOControlResult = DLLFunctions.IOControl(3, Fn_IOControlData(0), 0, 2, 3)

        If (IOControlResult < 0) Then

            MsgBox("Unable to turn on ABS Lamp.")
            Exit Sub

        End If


ErrorHandler:  'Error processing resumes


    End Sub

    Private Sub cmdOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOff.Click

        Dim IOControlResult As Integer
        Dim ATCandTW As Integer

        On Error GoTo ErrorHandler

        'Get status of ABS Relay Lamp
        ATCandTW = 0

        If (ATCLamp = 1) Then
            ATCandTW = ATCandTW + 16
        End If

        If (TWLamp = 1) Then
            ATCandTW = ATCandTW + 32
        End If

        'Turn off the ABS lamp
        Fn_IOControlData(0) = ATCandTW
        Fn_IOControlData(1) = 1

        'ABS Lamp ID
        Fn_IOControlData(2) = 244

        IOControlResult = DLLFunctions.IOControl(3, Fn_IOControlData(0), 0, 2, 3)

        If (IOControlResult < 0) Then

            MsgBox("Unable to turn off ABS Lamp.")
            Exit Sub

        End If


ErrorHandler:  'Error processing resumes

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ReadAndDisplayABSStatus()
    End Sub

End Class
