''' <summary>
''' Reads three values through ReadDataByID in turn and shows the ESC module's mounting direction,
''' the SAS module's mounting, and three calibration states. The first failed read stops the load.
''' </summary>
Public Class frmESCInfo
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmESCInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr2.BackColor = Color.FromArgb(0, 107, 182)

        Dim databyte(1) As Byte
        Dim RetVal As Integer = -1

        RetVal = ReadDataByID(1, databyte(0), &H8, &H67)
        If RetVal < 0 Then
            MsgBox("Unable to read ESC Module Mounting info.")
            Exit Sub
        End If
        ' Only the low two bits pick the facing, so every value matches a case; for example, a
        ' byte of &H06 masks to 2, Left Facing.
        Select Case (databyte(0) And &H3)
            Case 0
                lblESCMounting.Text = "Rear Facing   "
            Case 1
                lblESCMounting.Text = "Forward Facing"
            Case 2
                lblESCMounting.Text = "Left Facing   "
            Case 3
                lblESCMounting.Text = "Right Facing  "
        End Select

        RetVal = -1
        ' The first read's buffer is reused, so this read overwrites the ESC mounting byte.
        RetVal = ReadDataByID(1, databyte(0), &H7, &H1E)
        If RetVal < 0 Then
            MsgBox("Unable to read SAS Module Mounting info.")
            Exit Sub
        End If
        If (databyte(0) And &H1) = 0 Then
            lblSASMounting.Text = "Standard"
        Else
            lblSASMounting.Text = "Inverted"
        End If

        Dim databyte2(3) As Byte
        RetVal = -1
        ' Only the second byte of this read is examined below.
        RetVal = ReadDataByID(2, databyte2(0), &HD0, &H70)
        If RetVal < 0 Then
            MsgBox("Unable to read calibration status info.")
            Exit Sub
        End If
        ' In that byte a set bit means Not Complete: bit 0 for straight driving, &H8 for steering
        ' ratio, &H10 for EOL. For example, &H09 leaves only EOL Complete.
        If (databyte2(1) And &H1) = 0 Then
            lblStraightDriving.Text = "Complete    "
        Else
            lblStraightDriving.Text = "Not Complete"
        End If

        If (databyte2(1) And &H8) = 0 Then
            lblSteeringRatio.Text = "Complete    "
        Else
            lblSteeringRatio.Text = "Not Complete"
        End If

        If (databyte2(1) And &H10) = 0 Then
            lblEOLStatus.Text = "Complete    "
        Else
            lblEOLStatus.Text = "Not Complete"
        End If

    End Sub
End Class
