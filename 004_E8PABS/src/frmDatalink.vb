''' <summary>
''' Components › Engine Datalink: shows whether the engine answers on the J1939 data link the unit
''' shares with it (EEC1, PGN 61444), refreshed every 500 ms.
''' </summary>
Public Class frmDatalink

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub frmDatalink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        ReadAndDisplayDatalink()
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub

    Private Sub ReadAndDisplayDatalink()
        Dim Data(7) As Byte
        Dim RetVal As Integer = -1

        RetVal = RequestPGN(0, &HF0, &H4, Data(0))
        ' The link is up when EEC1 carries an engine speed (bytes 4 and 5); FF FF is "not available".
        If RetVal < 0 Or (Data(3) = &HFF And Data(4) = &HFF) Then
            lblDatalinkState.Text = "N/A"
            lblDatalinkState.BackColor = Color.White
        Else
            lblDatalinkState.Text = "OK"
            lblDatalinkState.BackColor = Color.Yellow
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ReadAndDisplayDatalink()
    End Sub
End Class
