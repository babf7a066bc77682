''' <summary>
''' Options › Perform Service Alignment (modal): starts the radar's service alignment routine
''' (routine FD 2A: no file of the program names one, so it sits beside the antenna deviations
''' FD2B and FD2C that the alignment sets) and polls its results, showing the progress until the
''' radar reports the result.
''' </summary>
Public Class frmServiceAlignment

    ''' <summary>
    ''' Sends routine control type (1 start, 3 request results) for the alignment routine and
    ''' returns the result byte count; the result bytes are the routine status (0 running,
    ''' 1 aligned, 2 failed) and the progress in percent.
    ''' </summary>
    Private Function AlignmentRoutine(ByVal bytControl As Byte, ByRef bytResult() As Byte) As Integer
        Dim bytSend(2) As Byte
        bytSend(0) = bytControl
        bytSend(1) = &HFD
        bytSend(2) = &H2A
        AlignmentRoutine = DLLFunctions.RoutineControl(3, bytSend(0), bytResult(0))
    End Function

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim bytResult(15) As Byte

        ' The keep-alive timer is held off while the routine runs.
        frmOnGuardMain.Timer1.Enabled = False
        ProgressBarAlign.Value = 0
        If AlignmentRoutine(1, bytResult) < 0 Then
            lblStatus.Text = "Unable to start service alignment."
            frmOnGuardMain.Timer1.Enabled = True
            Exit Sub
        End If
        lblStatus.Text = "Service alignment in progress..."
        btnStart.Enabled = False
        TimerAlign.Start()
    End Sub

    Private Sub TimerAlign_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAlign.Tick
        Dim bytResult(15) As Byte

        If AlignmentRoutine(3, bytResult) < 2 Then
            lblStatus.Text = "Unable to read service alignment results."
        ElseIf bytResult(0) = 0 Then
            ProgressBarAlign.Value = Math.Min(CInt(bytResult(1)), 100)
            Exit Sub
        ElseIf bytResult(0) = 1 Then
            ProgressBarAlign.Value = 100
            lblStatus.Text = "Service alignment completed successfully."
        Else
            lblStatus.Text = "Service alignment failed."
        End If
        TimerAlign.Stop()
        btnStart.Enabled = True
        frmOnGuardMain.Timer1.Enabled = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        TimerAlign.Stop()
        frmOnGuardMain.Timer1.Enabled = True
        Me.Close()
    End Sub
End Class
