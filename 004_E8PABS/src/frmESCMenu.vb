''' <summary>
''' Window for running end-of-line steps on an ECU over a diagnostic connection through
''' DLLFunctions. Loading it first requests security access for the EOL diagnostic session, then
''' reads data identifier &amp;HB7. Each button sends a four-byte RoutineControl request and reports
''' success or failure, judged by a negative return value. The two routine buttons build identical
''' requests except for the fourth byte.
''' </summary>
Public Class frmESCMenu

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmESCMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        Label1.BackColor = Color.FromArgb(0, 107, 182)

        Dim XResult As Long = -1
        ' A negative result only shows a message; the form stays open and its buttons can still
        ' send requests.
        XResult = GainSecurityAccess(nDiagSessionCustEOL)

        If XResult < 0 Then
            MsgBox("Unable to gain EOL security access to ECU.")
        End If

        ' Runs whether or not security access succeeded.
        DisplaySystemChecked()

    End Sub

    Private Sub btnSetStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStatus.Click

        Dim bytSend(15) As Byte
        Dim bytReceive(8) As Byte

        bytSend(0) = 1
        bytSend(1) = 0
        bytSend(2) = 4
        bytSend(3) = 4
        
        Dim valueResult As Integer = -1

        ' Passing bytSend(0) by reference hands the DLL the start of the buffer; the length 4
        ' covers the bytes set above, and the rest of the 16-byte array stays zero.
        valueResult = DLLFunctions.RoutineControl(4, bytSend(0), bytReceive(0))

        If valueResult < 0 Then
            txtStatus.Text = "Unable to Calibrate SAS."
        Else
            txtStatus.Text = "SAS Calibration message sent successfully."
        End If


    End Sub

    Private Sub DisplaySystemChecked()

        Dim valueResult As Integer
        Dim bytValue(2) As Byte

        valueResult = -1
        ' Reads identifier &HB7 with a length of 2 into the start of bytValue; the status returned
        ' is not checked.
        valueResult = DLLFunctions.ReadDataByID(1, bytValue(0), 2, &HB7)

    End Sub

    Private Sub btnClearStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearStatus.Click

        Dim bytSend(15) As Byte
        Dim bytReceive(8) As Byte

        bytSend(0) = 1
        bytSend(1) = 0
        bytSend(2) = 4
        ' Only this fourth byte differs from the request sent by btnSetStatus.
        bytSend(3) = 1
        Dim valueResult As Integer = -1

        valueResult = DLLFunctions.RoutineControl(4, bytSend(0), bytReceive(0))

        If valueResult < 0 Then
            MsgBox("Unable to Initalize ESC EOL")
            txtStatus.Text = "Unable to Initalize ESC EOL"
        Else

            ' A successful send only shows the driving instructions; this form does not poll or
            ' confirm that the ECU has finished.
            txtStatus.Text = "The ATC lamp on the dash should begin to blink to notify you the ESC is in calibration mode." & vbCrLf & vbCrLf & _
                "You now need to drive straight ahead for 273 yds (250 m) at a speed of 12 mph (20 kph) or higher.  It doesn’t need to be all at once, turns are allowed.  The ECU will accumulate your straight driving until the required distance has been met." & vbCrLf & vbCrLf & _
                "Once the required straight distance driving has been accumulated, the ATC lamp should quit blinking and should go solid on, then making a turn in either direction should turn the ATC lamp off indicating the ESC Initialization is complete."

        End If
        
    End Sub

 End Class
