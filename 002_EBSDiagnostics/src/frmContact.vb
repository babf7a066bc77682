''' <summary>
''' Help › Contact Information.
''' </summary>
Public Class frmContact
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblContact As New Label
    Friend WithEvents btnOK As New Button

    Public Sub New()
        Me.Text = "Contact Information"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 90)
        ' The label is 36 pixels high, so the contact text can wrap onto a second line.
        lblContact.SetBounds(12, 12, 296, 36)
        lblContact.Text = "Solmeza ValsaNor at 555-010-0100 (555-010-0199)"
        btnOK.SetBounds(233, 55, 75, 23)
        btnOK.Text = "OK"
        ' Enter presses OK, which closes the window.
        Me.AcceptButton = btnOK
        Me.Controls.AddRange(New Control() {lblContact, btnOK})
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
