<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLamps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLamps))
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdTWLOnOff = New System.Windows.Forms.Button
        Me.cmdATCLampOnOff = New System.Windows.Forms.Button
        Me.cmdABSLampOnOff = New System.Windows.Forms.Button
        Me.lblATCLampState = New System.Windows.Forms.TextBox
        Me.lblABSLampState = New System.Windows.Forms.TextBox
        Me.lblTWLampState = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(356, 249)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 31)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdTWLOnOff)
        Me.GroupBox2.Controls.Add(Me.cmdATCLampOnOff)
        Me.GroupBox2.Controls.Add(Me.cmdABSLampOnOff)
        Me.GroupBox2.Controls.Add(Me.lblATCLampState)
        Me.GroupBox2.Controls.Add(Me.lblABSLampState)
        Me.GroupBox2.Controls.Add(Me.lblTWLampState)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(38, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(440, 155)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'cmdTWLOnOff
        '
        Me.cmdTWLOnOff.Location = New System.Drawing.Point(304, 102)
        Me.cmdTWLOnOff.Name = "cmdTWLOnOff"
        Me.cmdTWLOnOff.Size = New System.Drawing.Size(98, 36)
        Me.cmdTWLOnOff.TabIndex = 23
        Me.cmdTWLOnOff.Text = "Turn TW Lamp Off"
        Me.cmdTWLOnOff.UseVisualStyleBackColor = True
        '
        'cmdATCLampOnOff
        '
        Me.cmdATCLampOnOff.Location = New System.Drawing.Point(304, 61)
        Me.cmdATCLampOnOff.Name = "cmdATCLampOnOff"
        Me.cmdATCLampOnOff.Size = New System.Drawing.Size(98, 36)
        Me.cmdATCLampOnOff.TabIndex = 22
        Me.cmdATCLampOnOff.Text = "Turn ATC Lamp Off"
        Me.cmdATCLampOnOff.UseVisualStyleBackColor = True
        '
        'cmdABSLampOnOff
        '
        Me.cmdABSLampOnOff.Location = New System.Drawing.Point(304, 19)
        Me.cmdABSLampOnOff.Name = "cmdABSLampOnOff"
        Me.cmdABSLampOnOff.Size = New System.Drawing.Size(98, 36)
        Me.cmdABSLampOnOff.TabIndex = 21
        Me.cmdABSLampOnOff.Text = "Turn ABS Lamp Off"
        Me.cmdABSLampOnOff.UseVisualStyleBackColor = True
        '
        'lblATCLampState
        '
        Me.lblATCLampState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATCLampState.Location = New System.Drawing.Point(179, 66)
        Me.lblATCLampState.Name = "lblATCLampState"
        Me.lblATCLampState.Size = New System.Drawing.Size(66, 20)
        Me.lblATCLampState.TabIndex = 20
        '
        'lblABSLampState
        '
        Me.lblABSLampState.Location = New System.Drawing.Point(179, 28)
        Me.lblABSLampState.Name = "lblABSLampState"
        Me.lblABSLampState.Size = New System.Drawing.Size(66, 20)
        Me.lblABSLampState.TabIndex = 19
        '
        'lblTWLampState
        '
        Me.lblTWLampState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTWLampState.Location = New System.Drawing.Point(179, 102)
        Me.lblTWLampState.Name = "lblTWLampState"
        Me.lblTWLampState.Size = New System.Drawing.Size(66, 20)
        Me.lblTWLampState.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Trailer Warning Lamp:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "ATC Lamp Status:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "ABS Lamp Status:"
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
        Me.LabelHdr.Location = New System.Drawing.Point(39, 31)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(439, 25)
        Me.LabelHdr.TabIndex = 17
        Me.LabelHdr.Text = "                   Lamp Activation                  "
        '
        'frmLamps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 303)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLamps"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXTADOR TOOLBOX Lamps"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblATCLampState As System.Windows.Forms.TextBox
    Friend WithEvents lblABSLampState As System.Windows.Forms.TextBox
    Friend WithEvents lblTWLampState As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdTWLOnOff As System.Windows.Forms.Button
    Friend WithEvents cmdATCLampOnOff As System.Windows.Forms.Button
    Friend WithEvents cmdABSLampOnOff As System.Windows.Forms.Button
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
End Class
