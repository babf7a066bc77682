<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblName = New System.Windows.Forms.Label
        Me.txtFactoryCode = New System.Windows.Forms.TextBox
        Me.txtVersion = New System.Windows.Forms.TextBox
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txtMWPartNum = New System.Windows.Forms.TextBox
        Me.txtReserved = New System.Windows.Forms.TextBox
        Me.txtProdCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtVIN = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblFinalResult = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.lblLiveStatus = New System.Windows.Forms.Label
        Me.ListStatus = New System.Windows.Forms.ListBox
        Me.lblPass = New System.Windows.Forms.Label
        Me.lblFail = New System.Windows.Forms.Label
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.picExit = New System.Windows.Forms.PictureBox
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.White
        Me.lblName.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblName.Location = New System.Drawing.Point(127, 104)
        Me.lblName.MinimumSize = New System.Drawing.Size(0, 25)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(534, 56)
        Me.lblName.TabIndex = 4
        Me.lblName.Text = "Aftermarket Programming"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFactoryCode
        '
        Me.txtFactoryCode.Location = New System.Drawing.Point(556, 721)
        Me.txtFactoryCode.Name = "txtFactoryCode"
        Me.txtFactoryCode.Size = New System.Drawing.Size(96, 20)
        Me.txtFactoryCode.TabIndex = 5
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(239, 602)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(96, 20)
        Me.txtVersion.TabIndex = 7
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(239, 644)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(96, 20)
        Me.txtBarcode.TabIndex = 8
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(495, 548)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(157, 20)
        Me.txtDate.TabIndex = 9
        '
        'txtMWPartNum
        '
        Me.txtMWPartNum.Location = New System.Drawing.Point(495, 591)
        Me.txtMWPartNum.Name = "txtMWPartNum"
        Me.txtMWPartNum.Size = New System.Drawing.Size(157, 20)
        Me.txtMWPartNum.TabIndex = 10
        '
        'txtReserved
        '
        Me.txtReserved.Location = New System.Drawing.Point(495, 634)
        Me.txtReserved.Name = "txtReserved"
        Me.txtReserved.Size = New System.Drawing.Size(157, 20)
        Me.txtReserved.TabIndex = 11
        '
        'txtProdCode
        '
        Me.txtProdCode.Location = New System.Drawing.Point(495, 676)
        Me.txtProdCode.Name = "txtProdCode"
        Me.txtProdCode.Size = New System.Drawing.Size(157, 20)
        Me.txtProdCode.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(466, 724)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 14)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Factory Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 562)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 14)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "MIRABEX Part Number"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(176, 605)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 14)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Version"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(173, 647)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 14)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Barcode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(443, 551)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 14)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(385, 597)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 14)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "IXTADOR Part Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(418, 637)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 14)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Reserved"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(385, 682)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 14)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Production Code"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(197, 727)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 14)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "VIN"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVIN
        '
        Me.txtVIN.Location = New System.Drawing.Point(239, 724)
        Me.txtVIN.Name = "txtVIN"
        Me.txtVIN.Size = New System.Drawing.Size(96, 20)
        Me.txtVIN.TabIndex = 22
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'LblFinalResult
        '
        Me.LblFinalResult.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFinalResult.ForeColor = System.Drawing.SystemColors.Window
        Me.LblFinalResult.Location = New System.Drawing.Point(239, 124)
        Me.LblFinalResult.Name = "LblFinalResult"
        Me.LblFinalResult.Size = New System.Drawing.Size(326, 111)
        Me.LblFinalResult.TabIndex = 30
        Me.LblFinalResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(11, 13)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(777, 108)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 31
        Me.picLogo.TabStop = False
        '
        'lblLiveStatus
        '
        Me.lblLiveStatus.AutoSize = True
        Me.lblLiveStatus.Location = New System.Drawing.Point(48, 534)
        Me.lblLiveStatus.Name = "lblLiveStatus"
        Me.lblLiveStatus.Size = New System.Drawing.Size(65, 14)
        Me.lblLiveStatus.TabIndex = 32
        Me.lblLiveStatus.Text = "VCP Status:"
        Me.lblLiveStatus.Visible = False
        '
        'ListStatus
        '
        Me.ListStatus.FormattingEnabled = True
        Me.ListStatus.ItemHeight = 14
        Me.ListStatus.Location = New System.Drawing.Point(40, 172)
        Me.ListStatus.Name = "ListStatus"
        Me.ListStatus.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListStatus.Size = New System.Drawing.Size(727, 242)
        Me.ListStatus.TabIndex = 33
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.BackColor = System.Drawing.Color.Green
        Me.lblPass.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass.ForeColor = System.Drawing.SystemColors.Window
        Me.lblPass.Location = New System.Drawing.Point(322, 428)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(149, 56)
        Me.lblPass.TabIndex = 35
        Me.lblPass.Text = "PASS"
        Me.lblPass.Visible = False
        '
        'lblFail
        '
        Me.lblFail.AutoSize = True
        Me.lblFail.BackColor = System.Drawing.Color.Red
        Me.lblFail.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFail.ForeColor = System.Drawing.SystemColors.Window
        Me.lblFail.Location = New System.Drawing.Point(335, 428)
        Me.lblFail.Name = "lblFail"
        Me.lblFail.Size = New System.Drawing.Size(125, 56)
        Me.lblFail.TabIndex = 36
        Me.lblFail.Text = "FAIL"
        Me.lblFail.Visible = False
        '
        'OpenFile
        '
        Me.OpenFile.FileName = "Choose File For Download"
        '
        'picExit
        '
        Me.picExit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picExit.Image = CType(resources.GetObject("picExit.Image"), System.Drawing.Image)
        Me.picExit.Location = New System.Drawing.Point(743, 436)
        Me.picExit.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(55, 55)
        Me.picExit.TabIndex = 37
        Me.picExit.TabStop = False
        Me.picExit.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(817, 503)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblFail)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.ListStatus)
        Me.Controls.Add(Me.lblLiveStatus)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.LblFinalResult)
        Me.Controls.Add(Me.txtVIN)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtProdCode)
        Me.Controls.Add(Me.txtReserved)
        Me.Controls.Add(Me.txtMWPartNum)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.txtFactoryCode)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solmeza MIRABEX Aftermarket Programming"
        Me.TopMost = True
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtFactoryCode As System.Windows.Forms.TextBox
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtMWPartNum As System.Windows.Forms.TextBox
    Friend WithEvents txtReserved As System.Windows.Forms.TextBox
    Friend WithEvents txtProdCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblFinalResult As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblLiveStatus As System.Windows.Forms.Label
    Friend WithEvents ListStatus As System.Windows.Forms.ListBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblFail As System.Windows.Forms.Label
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
End Class
