''' <summary>
''' Shows a live brake reading and lets the user switch the HSA lamp on or off. Load reads and
''' displays once, then starts Timer1, and each tick repeats the same read. A failed read or any
''' runtime error in it disables the timer, so polling stops until the form is loaded again. The On
''' and Off buttons share the Fn_IOControlData buffer and differ only in its first byte.
''' </summary>
Public Class frmHillStart
    ''' <summary>
    ''' Shared by both lamp buttons; only bytes 0 to 2 are set, and it is passed by its first
    ''' element.
    ''' </summary>
    Dim Fn_IOControlData(15) As Byte

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub frmHillStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LabelHdr.BackColor = System.Drawing.Color.FromArgb(&H0, &H6B, &HB6)
        Me.LabelHdr2.BackColor = System.Drawing.Color.FromArgb(&H0, &H6B, &HB6)
        Call ReadAndDisplayHSAData()
        Timer1.Interval = 500                 'for E8_PABS display
        Timer1.Enabled = True
    End Sub
    Private Sub ReadAndDisplayHSAData()
        On Error GoTo BrakeReadErr

        Dim RetVal As Integer
        Dim InputVoltage As Double
        Dim PressureReading() As Byte
        ReDim PressureReading(1)

        RetVal = -1

        ' Only PressureReading(0) is used after this call.
        RetVal = ReadDataByID(1, PressureReading(0), &HD0, 50)
        If RetVal < 0 Then
            Timer1.Enabled = False
            MsgBox("Unable to read Pressure Sensor.")
            GoTo BrakeReadErr
        End If
        ' Counts above 34 mean applied and below 33 mean released; exactly 33 or 34 fall to N/A,
        ' the only branch that also sets ForeColor.
        If PressureReading(0) > 34 Then
            lblBrakePedal.Text = "Applied "
            lblBrakePedal.BackColor = Color.Red
        ElseIf PressureReading(0) < 33 Then
            lblBrakePedal.Text = "Released"
            lblBrakePedal.BackColor = Color.YellowGreen
        Else
            lblBrakePedal.Text = "N/A"
            lblBrakePedal.ForeColor = Color.Black
            lblBrakePedal.BackColor = Color.White
        End If
        ' For example, 100 counts gives 1960 mV, then (1960 - 500) / 400 = 3.65 bar, shown as 52.9
        ' psi; 25 counts or fewer (490 mV) shows 0.0 psi.
        InputVoltage = PressureReading(0) * 19.6        'Convert to mV
        If InputVoltage <= 500 Then
            InputVoltage = 0
        Else
            InputVoltage = (InputVoltage - 500) / 400       'Convert to Bars. [(X cnts -500mV)/400]
        End If
        lblPressureSensor.Text = Format((InputVoltage * 14.5), "#0.0 psi")

        ' Any HSASwitch value other than 0 or 1 shows N/A.
        If HSASwitch = 1 Then
            lblHSASwitch.Text = "ON"
            lblHSASwitch.BackColor = Color.Yellow
        ElseIf HSASwitch = 0 Then
            lblHSASwitch.Text = "OFF"
            lblHSASwitch.BackColor = Color.White
        Else
            lblHSASwitch.Text = "N/A"
            lblHSASwitch.BackColor = Color.White
        End If

        Exit Sub
BrakeReadErr:
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call ReadAndDisplayHSAData()
    End Sub

    Private Sub cmdOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOn.Click
        Dim RetVal As Integer
        On Error GoTo cmdOn_Err

        ' Byte 0 is 1 here and 0 in cmdOff_Click; bytes 1 and 2 are identical in both.
        Fn_IOControlData(0) = &H1
        Fn_IOControlData(1) = &H1
        Fn_IOControlData(2) = &HF4
        RetVal = IOControl(&H3, Fn_IOControlData(0), &H0, &H3, &H3)
        If RetVal < 0 Then
            MsgBox("Unable to turn on HSA Lamp.")
            Exit Sub
        End If
        Exit Sub
' Runtime errors end the handler with no message.
cmdOn_Err:


    End Sub

    Private Sub cmdOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOff.Click
        Dim RetVal As Integer
        On Error GoTo cmdOn_Err
        Fn_IOControlData(0) = &H0
        Fn_IOControlData(1) = &H1
        Fn_IOControlData(2) = &HF4
        RetVal = IOControl(&H3, Fn_IOControlData(0), &H0, &H3, &H3)
        If RetVal < 0 Then
            MsgBox("Unable to turn off HSA Lamp.")
            Exit Sub
        End If
        Exit Sub
cmdOn_Err:


    End Sub
End Class
