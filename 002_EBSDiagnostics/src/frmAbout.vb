''' <summary>
''' Help › About: the running program's title and version.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As New Label
    Friend WithEvents lblVersion As New Label
    Friend WithEvents btnOK As New Button

    Public Sub New()
        Me.Text = "About"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 110)
        lblTitle.SetBounds(12, 12, 296, 20)
        lblVersion.SetBounds(12, 38, 296, 20)
        btnOK.SetBounds(233, 75, 75, 23)
        btnOK.Text = "OK"
        ' AcceptButton makes Enter press OK, and btnOK_Click closes the window.
        Me.AcceptButton = btnOK
        Me.Controls.AddRange(New Control() {lblTitle, lblVersion, btnOK})
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title and version come from the running assembly and are read when the form loads,
        ' not in the constructor.
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
