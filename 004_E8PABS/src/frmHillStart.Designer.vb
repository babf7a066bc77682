<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHillStart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHillStart))
        Me.cmdClose = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblPressureSensor = New System.Windows.Forms.TextBox
        Me.lblBrakePedal = New System.Windows.Forms.TextBox
        Me.lblHSASwitch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdOn = New System.Windows.Forms.Button
        Me.cmdOff = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.LabelHdr2 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(128, 357)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 41)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPressureSensor)
        Me.GroupBox2.Controls.Add(Me.lblBrakePedal)
        Me.GroupBox2.Controls.Add(Me.lblHSASwitch)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(28, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 153)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'lblPressureSensor
        '
        Me.lblPressureSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureSensor.Location = New System.Drawing.Point(179, 66)
        Me.lblPressureSensor.Name = "lblPressureSensor"
        Me.lblPressureSensor.Size = New System.Drawing.Size(66, 20)
        Me.lblPressureSensor.TabIndex = 20
        '
        'lblBrakePedal
        '
        Me.lblBrakePedal.Location = New System.Drawing.Point(179, 28)
        Me.lblBrakePedal.Name = "lblBrakePedal"
        Me.lblBrakePedal.Size = New System.Drawing.Size(66, 20)
        Me.lblBrakePedal.TabIndex = 19
        '
        'lblHSASwitch
        '
        Me.lblHSASwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHSASwitch.Location = New System.Drawing.Point(179, 102)
        Me.lblHSASwitch.Name = "lblHSASwitch"
        Me.lblHSASwitch.Size = New System.Drawing.Size(66, 20)
        Me.lblHSASwitch.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Hill Start Switch Status:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Pressure Sensor:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Brake Pedal Status:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdOn)
        Me.GroupBox1.Controls.Add(Me.cmdOff)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(28, 239)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 89)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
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
        'Timer1
        '
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(27, 25)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(275, 25)
        Me.LabelHdr.TabIndex = 23
        Me.LabelHdr.Text = " Hill Start Aid Information"
        '
        'LabelHdr2
        '
        Me.LabelHdr2.AutoSize = True
        Me.LabelHdr2.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr2.ForeColor = System.Drawing.Color.White
        Me.LabelHdr2.Location = New System.Drawing.Point(28, 220)
        Me.LabelHdr2.Name = "LabelHdr2"
        Me.LabelHdr2.Size = New System.Drawing.Size(280, 25)
        Me.LabelHdr2.TabIndex = 24
        Me.LabelHdr2.Text = "         Activate Lamp        "
        '
        'frmHillStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(343, 404)
        Me.Controls.Add(Me.LabelHdr2)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHillStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXTADOR TOOLBOX Hill Start"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPressureSensor As System.Windows.Forms.TextBox
    Friend WithEvents lblBrakePedal As System.Windows.Forms.TextBox
    Friend WithEvents lblHSASwitch As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOn As System.Windows.Forms.Button
    Friend WithEvents cmdOff As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents LabelHdr2 As System.Windows.Forms.Label
End Class
