<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmATC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmATC))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblBrakeSwitch = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSwitchState = New System.Windows.Forms.TextBox
        Me.lblLampState = New System.Windows.Forms.TextBox
        Me.lblParkBrake = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdOff = New System.Windows.Forms.Button
        Me.cmdOn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdEnableATC = New System.Windows.Forms.Button
        Me.cmdDisableATC = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.LabelHdr2 = New System.Windows.Forms.Label
        Me.LabelHdr3 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBrakeSwitch)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblSwitchState)
        Me.GroupBox2.Controls.Add(Me.lblLampState)
        Me.GroupBox2.Controls.Add(Me.lblParkBrake)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(40, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 178)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        '
        'lblBrakeSwitch
        '
        Me.lblBrakeSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBrakeSwitch.Location = New System.Drawing.Point(179, 141)
        Me.lblBrakeSwitch.Name = "lblBrakeSwitch"
        Me.lblBrakeSwitch.Size = New System.Drawing.Size(66, 20)
        Me.lblBrakeSwitch.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(33, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Brake Switch Status:"
        '
        'lblSwitchState
        '
        Me.lblSwitchState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwitchState.Location = New System.Drawing.Point(179, 66)
        Me.lblSwitchState.Name = "lblSwitchState"
        Me.lblSwitchState.Size = New System.Drawing.Size(66, 20)
        Me.lblSwitchState.TabIndex = 20
        '
        'lblLampState
        '
        Me.lblLampState.Location = New System.Drawing.Point(179, 28)
        Me.lblLampState.Name = "lblLampState"
        Me.lblLampState.Size = New System.Drawing.Size(66, 20)
        Me.lblLampState.TabIndex = 19
        '
        'lblParkBrake
        '
        Me.lblParkBrake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblParkBrake.Location = New System.Drawing.Point(179, 102)
        Me.lblParkBrake.Name = "lblParkBrake"
        Me.lblParkBrake.Size = New System.Drawing.Size(66, 20)
        Me.lblParkBrake.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Park Brake Status:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "ATC Switch Status:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "ATC Lamp Status:"
        '
        'cmdOff
        '
        Me.cmdOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOff.Location = New System.Drawing.Point(170, 30)
        Me.cmdOff.Name = "cmdOff"
        Me.cmdOff.Size = New System.Drawing.Size(75, 41)
        Me.cmdOff.TabIndex = 19
        Me.cmdOff.Text = "Turn Lamp O&ff"
        Me.cmdOff.UseVisualStyleBackColor = True
        '
        'cmdOn
        '
        Me.cmdOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOn.Location = New System.Drawing.Point(36, 30)
        Me.cmdOn.Name = "cmdOn"
        Me.cmdOn.Size = New System.Drawing.Size(75, 41)
        Me.cmdOn.TabIndex = 18
        Me.cmdOn.Text = "Turn Lamp &On"
        Me.cmdOn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdOn)
        Me.GroupBox1.Controls.Add(Me.cmdOff)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(40, 247)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 89)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(210, 474)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 41)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdEnableATC)
        Me.GroupBox3.Controls.Add(Me.cmdDisableATC)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(40, 372)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 89)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        '
        'cmdEnableATC
        '
        Me.cmdEnableATC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnableATC.Location = New System.Drawing.Point(36, 30)
        Me.cmdEnableATC.Name = "cmdEnableATC"
        Me.cmdEnableATC.Size = New System.Drawing.Size(75, 41)
        Me.cmdEnableATC.TabIndex = 18
        Me.cmdEnableATC.Text = "&Enable ATC"
        Me.cmdEnableATC.UseVisualStyleBackColor = True
        '
        'cmdDisableATC
        '
        Me.cmdDisableATC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisableATC.Location = New System.Drawing.Point(170, 30)
        Me.cmdDisableATC.Name = "cmdDisableATC"
        Me.cmdDisableATC.Size = New System.Drawing.Size(75, 41)
        Me.cmdDisableATC.TabIndex = 19
        Me.cmdDisableATC.Text = "&Disable ATC"
        Me.cmdDisableATC.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(42, 18)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(278, 25)
        Me.LabelHdr.TabIndex = 21
        Me.LabelHdr.Text = "           ATC Status          "
        '
        'LabelHdr2
        '
        Me.LabelHdr2.AutoSize = True
        Me.LabelHdr2.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr2.ForeColor = System.Drawing.Color.White
        Me.LabelHdr2.Location = New System.Drawing.Point(42, 231)
        Me.LabelHdr2.Name = "LabelHdr2"
        Me.LabelHdr2.Size = New System.Drawing.Size(280, 25)
        Me.LabelHdr2.TabIndex = 22
        Me.LabelHdr2.Text = "         Activate Lamp        "
        '
        'LabelHdr3
        '
        Me.LabelHdr3.AutoSize = True
        Me.LabelHdr3.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr3.ForeColor = System.Drawing.Color.White
        Me.LabelHdr3.Location = New System.Drawing.Point(42, 353)
        Me.LabelHdr3.Name = "LabelHdr3"
        Me.LabelHdr3.Size = New System.Drawing.Size(279, 25)
        Me.LabelHdr3.TabIndex = 23
        Me.LabelHdr3.Text = "     Enable/Disable ATC   "
        '
        'frmATC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(367, 522)
        Me.Controls.Add(Me.LabelHdr3)
        Me.Controls.Add(Me.LabelHdr2)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmATC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXTADOR TOOLBOX - Components - ATC"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSwitchState As System.Windows.Forms.TextBox
    Friend WithEvents lblLampState As System.Windows.Forms.TextBox
    Friend WithEvents lblParkBrake As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOff As System.Windows.Forms.Button
    Friend WithEvents cmdOn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblBrakeSwitch As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEnableATC As System.Windows.Forms.Button
    Friend WithEvents cmdDisableATC As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents LabelHdr2 As System.Windows.Forms.Label
    Friend WithEvents LabelHdr3 As System.Windows.Forms.Label
End Class
