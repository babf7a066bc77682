''' <summary>
''' Display › Clear Memory Bits: shows the memory bits the unit holds (data identifier 03A7) and
''' clears them on the user's word through the reset routine (01 00 03), as E8's memorized
''' components are reset.
''' </summary>
Public Class frmClearMemoryBits
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBits As New Label
    Friend WithEvents btnClear As New Button
    Friend WithEvents btnClose As New Button

    Public Sub New()
        Me.Text = "Clear Memory Bits"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.ClientSize = New Size(320, 90)
        lblBits.SetBounds(12, 12, 296, 20)
        btnClear.SetBounds(152, 55, 75, 23)
        btnClear.Text = "Clear"
        btnClose.SetBounds(233, 55, 75, 23)
        btnClose.Text = "Close"
        Me.Controls.AddRange(New Control() {lblBits, btnClear, btnClose})
    End Sub

    Private Sub frmClearMemoryBits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DisplayMemoryBits()
    End Sub

    Private Sub DisplayMemoryBits()
        ' Two-byte buffer: the read fills both bytes, and they are shown as two hex pairs, for
        ' example 45h and 02h give "Memory bits:  45 02".
        Dim data(1) As Byte
        Dim strPad As String = ""

        ' A negative return means the read failed.
        If ReadDataByID(2, data(0), 3, &HA7) < 0 Then
            lblBits.Text = "Unable to read memory bits."
        Else
            ' TwoDigitHex pads each Hex result, so a zero byte shows as 00 and a cleared unit
            ' reads "00 00".
            lblBits.Text = "Memory bits:  " & TwoDigitHex(strPad, Hex(data(0))) & " " & TwoDigitHex(strPad, Hex(data(1)))
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim RoutineID(15), Data(15) As Byte

        ' Nothing is sent unless the user answers Yes.
        If MsgBox("Clear the memory bits?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Only the first three of the sixteen identifier bytes are set; the rest stay zero.
        RoutineID(0) = &H1
        RoutineID(1) = &H0
        RoutineID(2) = &H3
        If RoutineControl(3, RoutineID(0), Data(0)) < 0 Then
            MsgBox("Unable to clear memory bits.")
        Else
            MsgBox("Memory bits have been cleared.")
        End If
        ' The bits are read again after success or failure, so the label always shows what the
        ' unit now holds.
        DisplayMemoryBits()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
