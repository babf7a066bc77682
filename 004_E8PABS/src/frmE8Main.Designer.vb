<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmE8Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmE8Main))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SystemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdapterSelectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticTroubleCodesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoltagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MemorizedComponentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EOLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ATCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ESCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HillStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateValvesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EngineDatalinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EAPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveParametersToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetMemorizedComponentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM13TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableEAPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ODTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendHBEDLevel3MessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.StartServiceAlignmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFeatures = New System.Windows.Forms.TextBox()
        Me.txtSystemConfig = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSerialNum = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSystemName = New System.Windows.Forms.TextBox()
        Me.txtPartNum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtWarningLamp = New System.Windows.Forms.TextBox()
        Me.txtNumDTCs = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(742, 526)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 28)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemToolStripMenuItem1, Me.DisplayToolStripMenuItem1, Me.EOLToolStripMenuItem, Me.OptionsToolStripMenuItem1, Me.HelpToolStripMenuItem1})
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
        Me.DisplayToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiagnosticTroubleCodesToolStripMenuItem1, Me.VoltagesToolStripMenuItem, Me.MemorizedComponentsToolStripMenuItem})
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
        'VoltagesToolStripMenuItem
        '
        Me.VoltagesToolStripMenuItem.Name = "VoltagesToolStripMenuItem"
        Me.VoltagesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.VoltagesToolStripMenuItem.Text = "&Voltages"
        '
        'MemorizedComponentsToolStripMenuItem
        '
        Me.MemorizedComponentsToolStripMenuItem.Name = "MemorizedComponentsToolStripMenuItem"
        Me.MemorizedComponentsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MemorizedComponentsToolStripMenuItem.Text = "Memorized Components"
        '
        'EOLToolStripMenuItem
        '
        Me.EOLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABSToolStripMenuItem, Me.ATCToolStripMenuItem, Me.ESCToolStripMenuItem, Me.HillStartToolStripMenuItem, Me.ActivateValvesToolStripMenuItem, Me.LampTestToolStripMenuItem, Me.RelayToolStripMenuItem, Me.EngineDatalinkToolStripMenuItem, Me.EAPToolStripMenuItem})
        Me.EOLToolStripMenuItem.Name = "EOLToolStripMenuItem"
        Me.EOLToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.EOLToolStripMenuItem.Text = "Components"
        '
        'ABSToolStripMenuItem
        '
        Me.ABSToolStripMenuItem.Name = "ABSToolStripMenuItem"
        Me.ABSToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ABSToolStripMenuItem.Text = "ABS"
        '
        'ATCToolStripMenuItem
        '
        Me.ATCToolStripMenuItem.Name = "ATCToolStripMenuItem"
        Me.ATCToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ATCToolStripMenuItem.Text = "ATC"
        '
        'ESCToolStripMenuItem
        '
        Me.ESCToolStripMenuItem.Name = "ESCToolStripMenuItem"
        Me.ESCToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ESCToolStripMenuItem.Text = "ESC"
        '
        'HillStartToolStripMenuItem
        '
        Me.HillStartToolStripMenuItem.Name = "HillStartToolStripMenuItem"
        Me.HillStartToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.HillStartToolStripMenuItem.Text = "Hill Start"
        '
        'ActivateValvesToolStripMenuItem
        '
        Me.ActivateValvesToolStripMenuItem.Name = "ActivateValvesToolStripMenuItem"
        Me.ActivateValvesToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ActivateValvesToolStripMenuItem.Text = "Activate Valves"
        '
        'LampTestToolStripMenuItem
        '
        Me.LampTestToolStripMenuItem.Name = "LampTestToolStripMenuItem"
        Me.LampTestToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.LampTestToolStripMenuItem.Text = "Lamps"
        '
        'RelayToolStripMenuItem
        '
        Me.RelayToolStripMenuItem.Name = "RelayToolStripMenuItem"
        Me.RelayToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RelayToolStripMenuItem.Text = "Relay"
        '
        'EngineDatalinkToolStripMenuItem
        '
        Me.EngineDatalinkToolStripMenuItem.Name = "EngineDatalinkToolStripMenuItem"
        Me.EngineDatalinkToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EngineDatalinkToolStripMenuItem.Text = "Engine Datalink"
        '
        'EAPToolStripMenuItem
        '
        Me.EAPToolStripMenuItem.Enabled = False
        Me.EAPToolStripMenuItem.Name = "EAPToolStripMenuItem"
        Me.EAPToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EAPToolStripMenuItem.Text = "EAP"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveParametersToFileToolStripMenuItem, Me.ResetMemorizedComponentsToolStripMenuItem, Me.DM13TestToolStripMenuItem, Me.EnableEAPToolStripMenuItem, Me.ODTSToolStripMenuItem, Me.SendHBEDLevel3MessageToolStripMenuItem})
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "&Options"
        '
        'SaveParametersToFileToolStripMenuItem
        '
        Me.SaveParametersToFileToolStripMenuItem.Name = "SaveParametersToFileToolStripMenuItem"
        Me.SaveParametersToFileToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.SaveParametersToFileToolStripMenuItem.Text = "&Save Parameters to File"
        '
        'ResetMemorizedComponentsToolStripMenuItem
        '
        Me.ResetMemorizedComponentsToolStripMenuItem.Name = "ResetMemorizedComponentsToolStripMenuItem"
        Me.ResetMemorizedComponentsToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ResetMemorizedComponentsToolStripMenuItem.Text = "Reset Memorized Components"
        Me.ResetMemorizedComponentsToolStripMenuItem.Visible = False
        '
        'DM13TestToolStripMenuItem
        '
        Me.DM13TestToolStripMenuItem.Name = "DM13TestToolStripMenuItem"
        Me.DM13TestToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.DM13TestToolStripMenuItem.Text = "Clear Inactive Faults"
        Me.DM13TestToolStripMenuItem.Visible = False
        '
        'EnableEAPToolStripMenuItem
        '
        Me.EnableEAPToolStripMenuItem.Name = "EnableEAPToolStripMenuItem"
        Me.EnableEAPToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.EnableEAPToolStripMenuItem.Text = "Disable EAP"
        '
        'ODTSToolStripMenuItem
        '
        Me.ODTSToolStripMenuItem.Name = "ODTSToolStripMenuItem"
        Me.ODTSToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ODTSToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ODTSToolStripMenuItem.Text = "Send RSA Level 3 Message"
        Me.ODTSToolStripMenuItem.Visible = False
        '
        'SendHBEDLevel3MessageToolStripMenuItem
        '
        Me.SendHBEDLevel3MessageToolStripMenuItem.Name = "SendHBEDLevel3MessageToolStripMenuItem"
        Me.SendHBEDLevel3MessageToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.SendHBEDLevel3MessageToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.SendHBEDLevel3MessageToolStripMenuItem.Text = "Send HBED Level 3 Message"
        Me.SendHBEDLevel3MessageToolStripMenuItem.Visible = False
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
        Me.MaintenanceManualToolStripMenuItem.Enabled = False
        Me.MaintenanceManualToolStripMenuItem.Name = "MaintenanceManualToolStripMenuItem"
        Me.MaintenanceManualToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MaintenanceManualToolStripMenuItem.Text = "&NEED E8 Maintenance Manual HERE"
        '
        'ContactInformationToolStripMenuItem
        '
        Me.ContactInformationToolStripMenuItem.Name = "ContactInformationToolStripMenuItem"
        Me.ContactInformationToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.ContactInformationToolStripMenuItem.Text = "&Contact Information"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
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
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutputParametersToFileToolStripMenuItem, Me.StartServiceAlignmentToolStripMenuItem})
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
        'StartServiceAlignmentToolStripMenuItem
        '
        Me.StartServiceAlignmentToolStripMenuItem.Name = "StartServiceAlignmentToolStripMenuItem"
        Me.StartServiceAlignmentToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.StartServiceAlignmentToolStripMenuItem.Text = "Start &Service Alignment"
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
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(517, 343)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 163)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Wheel Sensor Data"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(185, 125)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(65, 20)
        Me.TextBox6.TabIndex = 35
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(85, 125)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(65, 20)
        Me.TextBox5.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(22, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "3rd"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(195, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Right"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(96, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Left"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(185, 85)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(65, 20)
        Me.TextBox4.TabIndex = 30
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(185, 47)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(65, 20)
        Me.TextBox2.TabIndex = 29
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(85, 47)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(65, 20)
        Me.TextBox1.TabIndex = 28
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(85, 85)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(65, 20)
        Me.TextBox3.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(22, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Rear"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Front"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFeatures)
        Me.GroupBox1.Controls.Add(Me.txtSystemConfig)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtSerialNum)
        Me.GroupBox1.Controls.Add(Me.lblText)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSystemName)
        Me.GroupBox1.Controls.Add(Me.txtPartNum)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(25, 220)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(459, 286)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ECU Product Information"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(111, 238)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Features:"
        '
        'txtFeatures
        '
        Me.txtFeatures.BackColor = System.Drawing.Color.White
        Me.txtFeatures.Location = New System.Drawing.Point(185, 235)
        Me.txtFeatures.Name = "txtFeatures"
        Me.txtFeatures.ReadOnly = True
        Me.txtFeatures.Size = New System.Drawing.Size(206, 20)
        Me.txtFeatures.TabIndex = 15
        '
        'txtSystemConfig
        '
        Me.txtSystemConfig.BackColor = System.Drawing.Color.White
        Me.txtSystemConfig.Location = New System.Drawing.Point(185, 77)
        Me.txtSystemConfig.Name = "txtSystemConfig"
        Me.txtSystemConfig.ReadOnly = True
        Me.txtSystemConfig.Size = New System.Drawing.Size(206, 20)
        Me.txtSystemConfig.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(41, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "System Configuration:"
        '
        'txtSerialNum
        '
        Me.txtSerialNum.BackColor = System.Drawing.Color.White
        Me.txtSerialNum.Location = New System.Drawing.Point(185, 196)
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.ReadOnly = True
        Me.txtSerialNum.Size = New System.Drawing.Size(206, 20)
        Me.txtSerialNum.TabIndex = 1
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.BackColor = System.Drawing.Color.White
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(81, 199)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(90, 13)
        Me.lblText.TabIndex = 1
        Me.lblText.Text = "Serial Number:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(90, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Part Number:"
        '
        'txtSystemName
        '
        Me.txtSystemName.BackColor = System.Drawing.Color.White
        Me.txtSystemName.Location = New System.Drawing.Point(185, 116)
        Me.txtSystemName.Name = "txtSystemName"
        Me.txtSystemName.ReadOnly = True
        Me.txtSystemName.Size = New System.Drawing.Size(206, 20)
        Me.txtSystemName.TabIndex = 3
        '
        'txtPartNum
        '
        Me.txtPartNum.BackColor = System.Drawing.Color.White
        Me.txtPartNum.Location = New System.Drawing.Point(185, 39)
        Me.txtPartNum.Name = "txtPartNum"
        Me.txtPartNum.ReadOnly = True
        Me.txtPartNum.Size = New System.Drawing.Size(206, 20)
        Me.txtPartNum.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(84, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "System Name:"
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.White
        Me.txtDate.Location = New System.Drawing.Point(185, 157)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(206, 20)
        Me.txtDate.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(53, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Date of Production:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Black", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(13, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(517, 136)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "E8 Pneumatic ABS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         J1939"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtWarningLamp)
        Me.GroupBox3.Controls.Add(Me.txtNumDTCs)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(517, 220)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(281, 112)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DTC Status"
        '
        'txtWarningLamp
        '
        Me.txtWarningLamp.Location = New System.Drawing.Point(185, 65)
        Me.txtWarningLamp.Name = "txtWarningLamp"
        Me.txtWarningLamp.Size = New System.Drawing.Size(65, 20)
        Me.txtWarningLamp.TabIndex = 29
        '
        'txtNumDTCs
        '
        Me.txtNumDTCs.Location = New System.Drawing.Point(185, 30)
        Me.txtNumDTCs.Name = "txtNumDTCs"
        Me.txtNumDTCs.Size = New System.Drawing.Size(65, 20)
        Me.txtNumDTCs.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(23, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Warning Lamp Status: "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Number of Active DTCs:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(533, -22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(252, 211)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'frmE8Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(822, 570)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(838, 608)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(838, 608)
        Me.Name = "frmE8Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solmeza MIRABEX E8 PABS"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSerialNum As System.Windows.Forms.TextBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPartNum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSystemName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticTroubleCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OutputParametersToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartServiceAlignmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MisalignmentAnglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticTroubleCodesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveParametersToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintenanceManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EOLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWarningLamp As System.Windows.Forms.TextBox
    Friend WithEvents txtNumDTCs As System.Windows.Forms.TextBox
    Friend WithEvents LampTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateValvesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DM13TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSystemConfig As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ABSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ATCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HillStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineDatalinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VoltagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFeatures As System.Windows.Forms.TextBox
    Friend WithEvents ResetMemorizedComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EAPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemorizedComponentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableEAPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ODTSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendHBEDLevel3MessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


End Class
