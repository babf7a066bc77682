''' <summary>
''' Shows two supply voltages, reading them once on load and again on each Timer1 tick. Load picks a
''' multiplier from gVoltageType: 0.14 for 24 and 0.07 for any other value. ReadAndDisplayVoltages
''' reads one byte per channel through ReadDataByID and scales it, so a byte of 125 at 24 V shows as
''' 17.5 V, while zero shows as 0 V. A negative status from either read ends that refresh early and
''' leaves the later label unchanged, and the empty eComError handler swallows any runtime error.
''' Closing the form stops the timer first.
''' </summary>
Public Class frmVoltages

    Private dVoltageMultiplier As Double
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub ReadAndDisplayVoltages()

        On Error GoTo eComError

        Dim dStatus As Integer = -1

        Dim bValue(1) As Byte
        dStatus = ReadDataByID(1, bValue(0), 208, 48)
        If dStatus < 0 Then
            Exit Sub
        End If
        If bValue(0) = 0 Then
            Me.lblSupplyVoltage1.Text = "0 V"
        Else
            Me.lblSupplyVoltage1.Text = Format(bValue(0) * dVoltageMultiplier, "##.# V")
        End If

        dStatus = -1
        Dim bValue2(1) As Byte
        dStatus = ReadDataByID(1, bValue2(0), 208, 49)
        If dStatus < 0 Then
            Exit Sub
        End If
        If bValue2(0) = 0 Then
            Me.lblSupplyVoltage2.Text = "0 V"
        Else
            Me.lblSupplyVoltage2.Text = Format(bValue2(0) * dVoltageMultiplier, "##.# V")
        End If
        Application.DoEvents()

        Exit Sub

eComError:

    End Sub

    Private Sub frmVoltages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)

        If gVoltageType = 24 Then
            dVoltageMultiplier = 0.14
            lblVoltageType.Text = "24 V"
        Else
            dVoltageMultiplier = 0.07
            lblVoltageType.Text = "12 V"
        End If
        ReadAndDisplayVoltages()
        Timer1.Enabled = True 'refresh voltages every 500 ms
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'read and display voltages
        ReadAndDisplayVoltages()
    End Sub
End Class
