''' <summary>
''' Sends fixed three-byte requests through SendDMRequest and shows the reply bytes as hex text in
''' txtData. Each request button turns frmOnGuardMain.Timer1 off for the duration of the call and
''' back on afterward, whatever the result. Replies are appended to the existing text, so earlier
''' output stays until btnClear empties the box.
''' </summary>
Public Class frmRadarDisplayInfo

    Private Sub frmRadarDisplayInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnSWID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSWID.Click
        Dim requestResult As Integer
        Dim intLoop As Integer
        Dim outGetRequestIDs(2) As Byte
        Dim resultBytes(12) As Byte
        ' The main form's timer is stopped while the request is outstanding; it is re-enabled
        ' before the result is checked, so a failed request still leaves it running.
        frmOnGuardMain.Timer1.Enabled = False
        outGetRequestIDs(0) = &HDA
        outGetRequestIDs(1) = &HFE
        outGetRequestIDs(2) = &H0
        ' Upper bounds rather than lengths are passed: 2 for the three request bytes and 12 for
        ' the thirteen-byte reply buffer.
        requestResult = SendDMRequest(UBound(outGetRequestIDs), outGetRequestIDs(0), resultBytes(0), UBound(resultBytes))
        frmOnGuardMain.Timer1.Enabled = True
        If requestResult < 0 Then
            MsgBox("Error sending request")
        Else
            For intLoop = 0 To UBound(resultBytes)
                ' Hex does not pad, so a byte of 5 shows as "5" and 255 as "FF", each preceded by
                ' a space.
                txtData.Text = txtData.Text & " " & Hex(resultBytes(intLoop))
            Next
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtData.Text = ""
    End Sub

    Private Sub btnCompID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompID.Click
        Dim requestResult As Integer
        Dim intLoop As Integer
        Dim outGetRequestIDs(2) As Byte
        ' Twenty-three reply bytes are read here, against thirteen in btnSWID_Click.
        Dim resultBytes(22) As Byte
        frmOnGuardMain.Timer1.Enabled = False
        outGetRequestIDs(0) = &HEB
        outGetRequestIDs(1) = &HFE
        outGetRequestIDs(2) = &H0
        requestResult = SendDMRequest(UBound(outGetRequestIDs), outGetRequestIDs(0), resultBytes(0), UBound(resultBytes))
        frmOnGuardMain.Timer1.Enabled = True
        If requestResult < 0 Then
            MsgBox("Error sending request")
        Else
            For intLoop = 0 To UBound(resultBytes)
                txtData.Text = txtData.Text & " " & Hex(resultBytes(intLoop))
            Next
        End If
    End Sub
End Class
