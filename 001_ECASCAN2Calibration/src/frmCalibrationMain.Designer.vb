<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalibrationMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalibrationMain))
        Me.btnCalibrate = New System.Windows.Forms.Button()
        Me.btnDiagnostics = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.picECAS_CAN2 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintenanceManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picECAS_CAN2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCalibrate
        '
        Me.btnCalibrate.BackColor = System.Drawing.Color.SteelBlue
        Me.btnCalibrate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalibrate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalibrate.ForeColor = System.Drawing.Color.White
        Me.btnCalibrate.Location = New System.Drawing.Point(382, 266)
        Me.btnCalibrate.Name = "btnCalibrate"
        Me.btnCalibrate.Size = New System.Drawing.Size(138, 74)
        Me.btnCalibrate.TabIndex = 0
        Me.btnCalibrate.Text = "&Calibration"
        Me.btnCalibrate.UseVisualStyleBackColor = False
        '
        'btnDiagnostics
        '
        Me.btnDiagnostics.BackColor = System.Drawing.Color.SteelBlue
        Me.btnDiagnostics.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiagnostics.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiagnostics.ForeColor = System.Drawing.Color.White
        Me.btnDiagnostics.Location = New System.Drawing.Point(123, 266)
        Me.btnDiagnostics.Name = "btnDiagnostics"
        Me.btnDiagnostics.Size = New System.Drawing.Size(145, 74)
        Me.btnDiagnostics.TabIndex = 1
        Me.btnDiagnostics.Text = "&Diagnostics"
        Me.btnDiagnostics.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(117, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(420, 33)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "ECAS CAN2 (TRUCK AND BUS)"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnExit.Location = New System.Drawing.Point(570, 424)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 26)
        Me.btnExit.TabIndex = 43
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(63, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(497, 14)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "* NOTE:  Calibration for 24V BUS must be completed through the Diagnostics button " & _
            "above"
        '
        'picExit
        '
        Me.picExit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picExit.Image = CType(resources.GetObject("picExit.Image"), System.Drawing.Image)
        Me.picExit.Location = New System.Drawing.Point(584, 363)
        Me.picExit.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(55, 55)
        Me.picExit.TabIndex = 42
        Me.picExit.TabStop = False
        '
        'picECAS_CAN2
        '
        Me.picECAS_CAN2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picECAS_CAN2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.picECAS_CAN2.Image = CType(resources.GetObject("picECAS_CAN2.Image"), System.Drawing.Image)
        Me.picECAS_CAN2.Location = New System.Drawing.Point(255, 83)
        Me.picECAS_CAN2.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.picECAS_CAN2.Name = "picECAS_CAN2"
        Me.picECAS_CAN2.Size = New System.Drawing.Size(141, 127)
        Me.picECAS_CAN2.TabIndex = 11
        Me.picECAS_CAN2.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(654, 24)
        Me.MenuStrip1.TabIndex = 46
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaintenanceManualToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'MaintenanceManualToolStripMenuItem
        '
        Me.MaintenanceManualToolStripMenuItem.Name = "MaintenanceManualToolStripMenuItem"
        Me.MaintenanceManualToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.MaintenanceManualToolStripMenuItem.Text = "&Maintenance Manual"
        '
        'frmCalibrationMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(654, 447)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picECAS_CAN2)
        Me.Controls.Add(Me.btnDiagnostics)
        Me.Controls.Add(Me.btnCalibrate)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(670, 485)
        Me.MinimumSize = New System.Drawing.Size(670, 485)
        Me.Name = "frmCalibrationMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ECAS CAN2 Calibration"
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picECAS_CAN2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCalibrate As System.Windows.Forms.Button
    Friend WithEvents btnDiagnostics As System.Windows.Forms.Button
    Friend WithEvents picECAS_CAN2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.TextBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintenanceManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
