<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBSMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBSMain))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SystemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdapterSelectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticTroubleCodesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMemoryBitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintenanceManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdapterSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticTroubleCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MisalignmentAnglesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputParametersToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartClearMemoryBitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEbsSWVer = New System.Windows.Forms.TextBox()
        Me.lblEbsSWVer = New System.Windows.Forms.Label()
        Me.txtEcuPartNum = New System.Windows.Forms.TextBox()
        Me.txtEbsSWNum = New System.Windows.Forms.TextBox()
        Me.txtEcuSerialNum = New System.Windows.Forms.TextBox()
        Me.lblEcuPartNum = New System.Windows.Forms.Label()
        Me.lblEcuSerialNum = New System.Windows.Forms.Label()
        Me.lblVehicleConfig = New System.Windows.Forms.Label()
        Me.lblEbsSWNum = New System.Windows.Forms.Label()
        Me.txtEbsVehicleMod = New System.Windows.Forms.TextBox()
        Me.txtVehicleConfig = New System.Windows.Forms.TextBox()
        Me.lblEbsVehicleMod = New System.Windows.Forms.Label()
        Me.txtEcuManufacDate = New System.Windows.Forms.TextBox()
        Me.lblEcuManDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(742, 526)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 28)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemToolStripMenuItem1, Me.DisplayToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(822, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SystemToolStripMenuItem1
        '
        Me.SystemToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdapterSelectionToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.SystemToolStripMenuItem1.Name = "SystemToolStripMenuItem1"
        Me.SystemToolStripMenuItem1.Size = New System.Drawing.Size(57, 20)
        Me.SystemToolStripMenuItem1.Text = "&System"
        '
        'AdapterSelectionToolStripMenuItem1
        '
        Me.AdapterSelectionToolStripMenuItem1.Name = "AdapterSelectionToolStripMenuItem1"
        Me.AdapterSelectionToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.AdapterSelectionToolStripMenuItem1.Text = "&Adapter Selection"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'DisplayToolStripMenuItem1
        '
        Me.DisplayToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiagnosticTroubleCodesToolStripMenuItem1, Me.ClearMemoryBitsToolStripMenuItem})
        Me.DisplayToolStripMenuItem1.Name = "DisplayToolStripMenuItem1"
        Me.DisplayToolStripMenuItem1.Size = New System.Drawing.Size(57, 20)
        Me.DisplayToolStripMenuItem1.Text = "&Display"
        '
        'DiagnosticTroubleCodesToolStripMenuItem1
        '
        Me.DiagnosticTroubleCodesToolStripMenuItem1.Name = "DiagnosticTroubleCodesToolStripMenuItem1"
        Me.DiagnosticTroubleCodesToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.DiagnosticTroubleCodesToolStripMenuItem1.Text = "&Diagnostic Trouble Codes"
        '
        'ClearMemoryBitsToolStripMenuItem
        '
        Me.ClearMemoryBitsToolStripMenuItem.Name = "ClearMemoryBitsToolStripMenuItem"
        Me.ClearMemoryBitsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ClearMemoryBitsToolStripMenuItem.Text = "Clear Memory Bits"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaintenanceManualToolStripMenuItem, Me.ContactInformationToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "&Help"
        '
        'MaintenanceManualToolStripMenuItem
        '
        Me.MaintenanceManualToolStripMenuItem.Name = "MaintenanceManualToolStripMenuItem"
        Me.MaintenanceManualToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.MaintenanceManualToolStripMenuItem.Text = "&Repair Guide"
        '
        'ContactInformationToolStripMenuItem
        '
        Me.ContactInformationToolStripMenuItem.Name = "ContactInformationToolStripMenuItem"
        Me.ContactInformationToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ContactInformationToolStripMenuItem.Text = "&Contact Information"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.AboutToolStripMenuItem1.Text = "&About"
        '
        'SystemToolStripMenuItem
        '
        Me.SystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdapterSelectionToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        Me.SystemToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.SystemToolStripMenuItem.Text = "System"
        '
        'AdapterSelectionToolStripMenuItem
        '
        Me.AdapterSelectionToolStripMenuItem.Name = "AdapterSelectionToolStripMenuItem"
        Me.AdapterSelectionToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AdapterSelectionToolStripMenuItem.Text = "&Adapter Selection"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'DisplayToolStripMenuItem
        '
        Me.DisplayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiagnosticTroubleCodesToolStripMenuItem, Me.MisalignmentAnglesToolStripMenuItem})
        Me.DisplayToolStripMenuItem.Name = "DisplayToolStripMenuItem"
        Me.DisplayToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.DisplayToolStripMenuItem.Text = "Display"
        '
        'DiagnosticTroubleCodesToolStripMenuItem
        '
        Me.DiagnosticTroubleCodesToolStripMenuItem.Name = "DiagnosticTroubleCodesToolStripMenuItem"
        Me.DiagnosticTroubleCodesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DiagnosticTroubleCodesToolStripMenuItem.Text = "&Diagnostic Trouble Codes"
        '
        'MisalignmentAnglesToolStripMenuItem
        '
        Me.MisalignmentAnglesToolStripMenuItem.Name = "MisalignmentAnglesToolStripMenuItem"
        Me.MisalignmentAnglesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MisalignmentAnglesToolStripMenuItem.Text = "&Misalignment Angles"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutputParametersToFileToolStripMenuItem, Me.StartClearMemoryBitsToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'OutputParametersToFileToolStripMenuItem
        '
        Me.OutputParametersToFileToolStripMenuItem.Name = "OutputParametersToFileToolStripMenuItem"
        Me.OutputParametersToFileToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.OutputParametersToFileToolStripMenuItem.Text = "Save &Parameters to File"
        '
        'StartClearMemoryBitsToolStripMenuItem
        '
        Me.StartClearMemoryBitsToolStripMenuItem.Name = "StartClearMemoryBitsToolStripMenuItem"
        Me.StartClearMemoryBitsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.StartClearMemoryBitsToolStripMenuItem.Text = "Start &Service Alignment"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.Visible = False
        '
        'ContactToolStripMenuItem
        '
        Me.ContactToolStripMenuItem.Name = "ContactToolStripMenuItem"
        Me.ContactToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ContactToolStripMenuItem.Text = "&Contact"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txtEbsSWVer)
        Me.GroupBox1.Controls.Add(Me.lblEbsSWVer)
        Me.GroupBox1.Controls.Add(Me.txtEcuPartNum)
        Me.GroupBox1.Controls.Add(Me.txtEbsSWNum)
        Me.GroupBox1.Controls.Add(Me.txtEcuSerialNum)
        Me.GroupBox1.Controls.Add(Me.lblEcuPartNum)
        Me.GroupBox1.Controls.Add(Me.lblEcuSerialNum)
        Me.GroupBox1.Controls.Add(Me.lblVehicleConfig)
        Me.GroupBox1.Controls.Add(Me.lblEbsSWNum)
        Me.GroupBox1.Controls.Add(Me.txtEbsVehicleMod)
        Me.GroupBox1.Controls.Add(Me.txtVehicleConfig)
        Me.GroupBox1.Controls.Add(Me.lblEbsVehicleMod)
        Me.GroupBox1.Controls.Add(Me.txtEcuManufacDate)
        Me.GroupBox1.Controls.Add(Me.lblEcuManDate)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(39, 220)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 291)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "EBS Production Information"
        '
        'txtEbsSWVer
        '
        Me.txtEbsSWVer.BackColor = System.Drawing.Color.White
        Me.txtEbsSWVer.Location = New System.Drawing.Point(226, 256)
        Me.txtEbsSWVer.Name = "txtEbsSWVer"
        Me.txtEbsSWVer.ReadOnly = True
        Me.txtEbsSWVer.Size = New System.Drawing.Size(206, 20)
        Me.txtEbsSWVer.TabIndex = 14
        '
        'lblEbsSWVer
        '
        Me.lblEbsSWVer.AutoSize = True
        Me.lblEbsSWVer.BackColor = System.Drawing.Color.White
        Me.lblEbsSWVer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEbsSWVer.Location = New System.Drawing.Point(71, 256)
        Me.lblEbsSWVer.Name = "lblEbsSWVer"
        Me.lblEbsSWVer.Size = New System.Drawing.Size(135, 13)
        Me.lblEbsSWVer.TabIndex = 13
        Me.lblEbsSWVer.Text = "EBS Software Version:"
        '
        'txtEcuPartNum
        '
        Me.txtEcuPartNum.BackColor = System.Drawing.Color.White
        Me.txtEcuPartNum.Location = New System.Drawing.Point(226, 34)
        Me.txtEcuPartNum.Name = "txtEcuPartNum"
        Me.txtEcuPartNum.ReadOnly = True
        Me.txtEcuPartNum.Size = New System.Drawing.Size(206, 20)
        Me.txtEcuPartNum.TabIndex = 2
        '
        'txtEbsSWNum
        '
        Me.txtEbsSWNum.BackColor = System.Drawing.Color.White
        Me.txtEbsSWNum.Location = New System.Drawing.Point(226, 219)
        Me.txtEbsSWNum.Name = "txtEbsSWNum"
        Me.txtEbsSWNum.ReadOnly = True
        Me.txtEbsSWNum.Size = New System.Drawing.Size(206, 20)
        Me.txtEbsSWNum.TabIndex = 12
        '
        'txtEcuSerialNum
        '
        Me.txtEcuSerialNum.BackColor = System.Drawing.Color.White
        Me.txtEcuSerialNum.Location = New System.Drawing.Point(226, 71)
        Me.txtEcuSerialNum.Name = "txtEcuSerialNum"
        Me.txtEcuSerialNum.ReadOnly = True
        Me.txtEcuSerialNum.Size = New System.Drawing.Size(206, 20)
        Me.txtEcuSerialNum.TabIndex = 4
        '
        'lblEcuPartNum
        '
        Me.lblEcuPartNum.AutoSize = True
        Me.lblEcuPartNum.BackColor = System.Drawing.Color.White
        Me.lblEcuPartNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcuPartNum.Location = New System.Drawing.Point(96, 34)
        Me.lblEcuPartNum.Name = "lblEcuPartNum"
        Me.lblEcuPartNum.Size = New System.Drawing.Size(110, 13)
        Me.lblEcuPartNum.TabIndex = 1
        Me.lblEcuPartNum.Text = "ECU Part Number:"
        '
        'lblEcuSerialNum
        '
        Me.lblEcuSerialNum.AutoSize = True
        Me.lblEcuSerialNum.BackColor = System.Drawing.Color.White
        Me.lblEcuSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcuSerialNum.Location = New System.Drawing.Point(87, 71)
        Me.lblEcuSerialNum.Name = "lblEcuSerialNum"
        Me.lblEcuSerialNum.Size = New System.Drawing.Size(119, 13)
        Me.lblEcuSerialNum.TabIndex = 3
        Me.lblEcuSerialNum.Text = "ECU Serial Number:"
        '
        'lblVehicleConfig
        '
        Me.lblVehicleConfig.AutoSize = True
        Me.lblVehicleConfig.BackColor = System.Drawing.Color.White
        Me.lblVehicleConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehicleConfig.Location = New System.Drawing.Point(74, 145)
        Me.lblVehicleConfig.Name = "lblVehicleConfig"
        Me.lblVehicleConfig.Size = New System.Drawing.Size(132, 13)
        Me.lblVehicleConfig.TabIndex = 7
        Me.lblVehicleConfig.Text = "Vehicle Configuration:"
        '
        'lblEbsSWNum
        '
        Me.lblEbsSWNum.AutoSize = True
        Me.lblEbsSWNum.BackColor = System.Drawing.Color.White
        Me.lblEbsSWNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEbsSWNum.Location = New System.Drawing.Point(74, 219)
        Me.lblEbsSWNum.Name = "lblEbsSWNum"
        Me.lblEbsSWNum.Size = New System.Drawing.Size(132, 13)
        Me.lblEbsSWNum.TabIndex = 11
        Me.lblEbsSWNum.Text = "EBS Software Number"
        '
        'txtEbsVehicleMod
        '
        Me.txtEbsVehicleMod.BackColor = System.Drawing.Color.White
        Me.txtEbsVehicleMod.Location = New System.Drawing.Point(226, 182)
        Me.txtEbsVehicleMod.Name = "txtEbsVehicleMod"
        Me.txtEbsVehicleMod.ReadOnly = True
        Me.txtEbsVehicleMod.Size = New System.Drawing.Size(206, 20)
        Me.txtEbsVehicleMod.TabIndex = 10
        '
        'txtVehicleConfig
        '
        Me.txtVehicleConfig.BackColor = System.Drawing.Color.White
        Me.txtVehicleConfig.Location = New System.Drawing.Point(226, 145)
        Me.txtVehicleConfig.Name = "txtVehicleConfig"
        Me.txtVehicleConfig.ReadOnly = True
        Me.txtVehicleConfig.Size = New System.Drawing.Size(206, 20)
        Me.txtVehicleConfig.TabIndex = 8
        '
        'lblEbsVehicleMod
        '
        Me.lblEbsVehicleMod.AutoSize = True
        Me.lblEbsVehicleMod.BackColor = System.Drawing.Color.White
        Me.lblEbsVehicleMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEbsVehicleMod.Location = New System.Drawing.Point(87, 182)
        Me.lblEbsVehicleMod.Name = "lblEbsVehicleMod"
        Me.lblEbsVehicleMod.Size = New System.Drawing.Size(119, 13)
        Me.lblEbsVehicleMod.TabIndex = 9
        Me.lblEbsVehicleMod.Text = "EBS Vehicle Model:"
        '
        'txtEcuManufacDate
        '
        Me.txtEcuManufacDate.BackColor = System.Drawing.Color.White
        Me.txtEcuManufacDate.Location = New System.Drawing.Point(226, 108)
        Me.txtEcuManufacDate.Name = "txtEcuManufacDate"
        Me.txtEcuManufacDate.ReadOnly = True
        Me.txtEcuManufacDate.Size = New System.Drawing.Size(206, 20)
        Me.txtEcuManufacDate.TabIndex = 6
        '
        'lblEcuManDate
        '
        Me.lblEcuManDate.AutoSize = True
        Me.lblEcuManDate.BackColor = System.Drawing.Color.White
        Me.lblEcuManDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcuManDate.Location = New System.Drawing.Point(54, 108)
        Me.lblEcuManDate.Name = "lblEcuManDate"
        Me.lblEcuManDate.Size = New System.Drawing.Size(152, 13)
        Me.lblEcuManDate.TabIndex = 5
        Me.lblEcuManDate.Text = "ECU Manufacturing Date:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 34.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(24, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(581, 120)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "EBS3 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Electronic Brake System" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmEBSMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(822, 570)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(838, 608)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(838, 608)
        Me.Name = "frmEBSMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EBS"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEcuSerialNum As System.Windows.Forms.TextBox
    Friend WithEvents lblEcuSerialNum As System.Windows.Forms.Label
    Friend WithEvents lblVehicleConfig As System.Windows.Forms.Label
    Friend WithEvents txtVehicleConfig As System.Windows.Forms.TextBox
    Friend WithEvents lblEcuManDate As System.Windows.Forms.Label
    Friend WithEvents txtEcuManufacDate As System.Windows.Forms.TextBox
    Friend WithEvents lblEbsVehicleMod As System.Windows.Forms.Label
    Friend WithEvents txtEbsVehicleMod As System.Windows.Forms.TextBox
    Friend WithEvents lblEbsSWNum As System.Windows.Forms.Label
    Friend WithEvents txtEbsSWNum As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticTroubleCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OutputParametersToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartClearMemoryBitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MisalignmentAnglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticTroubleCodesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintenanceManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblEcuPartNum As System.Windows.Forms.Label
    Friend WithEvents txtEcuPartNum As System.Windows.Forms.TextBox
    Friend WithEvents txtEbsSWVer As System.Windows.Forms.TextBox
    Friend WithEvents lblEbsSWVer As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ClearMemoryBitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
