<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOnGuardMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnGuardMain))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SystemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdapterSelectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagnosticTroubleCodesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MisalignmentAnglesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParameterDecoderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveParametersToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformServiceAlignmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.lblTransmissionType = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblExhaustRetState = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblEngineRetState = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDrivelineRetState = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSWVerName = New System.Windows.Forms.TextBox()
        Me.txtSerialNum = New System.Windows.Forms.TextBox()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAPAR = New System.Windows.Forms.TextBox()
        Me.txtPartNum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemToolStripMenuItem1, Me.DisplayToolStripMenuItem1, Me.OptionsToolStripMenuItem1, Me.HelpToolStripMenuItem1})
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
        Me.DisplayToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiagnosticTroubleCodesToolStripMenuItem1, Me.MisalignmentAnglesToolStripMenuItem1, Me.ParameterDecoderToolStripMenuItem, Me.RadarDisplayInfoToolStripMenuItem})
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
        'MisalignmentAnglesToolStripMenuItem1
        '
        Me.MisalignmentAnglesToolStripMenuItem1.Name = "MisalignmentAnglesToolStripMenuItem1"
        Me.MisalignmentAnglesToolStripMenuItem1.Size = New System.Drawing.Size(210, 22)
        Me.MisalignmentAnglesToolStripMenuItem1.Text = "&Misalignment Angles"
        '
        'ParameterDecoderToolStripMenuItem
        '
        Me.ParameterDecoderToolStripMenuItem.Name = "ParameterDecoderToolStripMenuItem"
        Me.ParameterDecoderToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ParameterDecoderToolStripMenuItem.Text = "&Parameter Decoder"
        Me.RadarDisplayInfoToolStripMenuItem.Name = "RadarDisplayInfoToolStripMenuItem"
        Me.RadarDisplayInfoToolStripMenuItem.Text = "&Radar Display Information"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveParametersToFileToolStripMenuItem, Me.PerformServiceAlignmentToolStripMenuItem})
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "&Options"
        '
        'SaveParametersToFileToolStripMenuItem
        '
        Me.SaveParametersToFileToolStripMenuItem.Name = "SaveParametersToFileToolStripMenuItem"
        Me.SaveParametersToFileToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SaveParametersToFileToolStripMenuItem.Text = "&Save Parameters to File"
        '
        'PerformServiceAlignmentToolStripMenuItem
        '
        Me.PerformServiceAlignmentToolStripMenuItem.Name = "PerformServiceAlignmentToolStripMenuItem"
        Me.PerformServiceAlignmentToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.PerformServiceAlignmentToolStripMenuItem.Text = "&Perform Service Alignment"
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
        Me.MaintenanceManualToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.MaintenanceManualToolStripMenuItem.Text = "&Maintenance Manual"
        '
        'ContactInformationToolStripMenuItem
        '
        Me.ContactInformationToolStripMenuItem.Name = "ContactInformationToolStripMenuItem"
        Me.ContactInformationToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ContactInformationToolStripMenuItem.Text = "&Contact Information"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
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
        Me.GroupBox2.Controls.Add(Me.lblTransmissionType)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.lblExhaustRetState)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblEngineRetState)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.lblDrivelineRetState)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(517, 220)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 286)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "State of Components"
        '
        'lblTransmissionType
        '
        Me.lblTransmissionType.AutoSize = True
        Me.lblTransmissionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransmissionType.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblTransmissionType.Location = New System.Drawing.Point(155, 210)
        Me.lblTransmissionType.Name = "lblTransmissionType"
        Me.lblTransmissionType.Size = New System.Drawing.Size(32, 13)
        Me.lblTransmissionType.TabIndex = 26
        Me.lblTransmissionType.Text = "State"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 210)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Transmission Type:"
        '
        'lblExhaustRetState
        '
        Me.lblExhaustRetState.AutoSize = True
        Me.lblExhaustRetState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExhaustRetState.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblExhaustRetState.Location = New System.Drawing.Point(155, 164)
        Me.lblExhaustRetState.Name = "lblExhaustRetState"
        Me.lblExhaustRetState.Size = New System.Drawing.Size(32, 13)
        Me.lblExhaustRetState.TabIndex = 24
        Me.lblExhaustRetState.Text = "State"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Exhaust Retarder:"
        '
        'lblEngineRetState
        '
        Me.lblEngineRetState.AutoSize = True
        Me.lblEngineRetState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngineRetState.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblEngineRetState.Location = New System.Drawing.Point(155, 119)
        Me.lblEngineRetState.Name = "lblEngineRetState"
        Me.lblEngineRetState.Size = New System.Drawing.Size(32, 13)
        Me.lblEngineRetState.TabIndex = 22
        Me.lblEngineRetState.Text = "State"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Engine Retarder:"
        '
        'lblDrivelineRetState
        '
        Me.lblDrivelineRetState.AutoSize = True
        Me.lblDrivelineRetState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrivelineRetState.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblDrivelineRetState.Location = New System.Drawing.Point(155, 73)
        Me.lblDrivelineRetState.Name = "lblDrivelineRetState"
        Me.lblDrivelineRetState.Size = New System.Drawing.Size(32, 13)
        Me.lblDrivelineRetState.TabIndex = 20
        Me.lblDrivelineRetState.Text = "State"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Driveline Retarder:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txtSWVerName)
        Me.GroupBox1.Controls.Add(Me.txtSerialNum)
        Me.GroupBox1.Controls.Add(Me.lblText)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtAPAR)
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
        Me.GroupBox1.Text = "Radar Production Information"
        '
        'txtSWVerName
        '
        Me.txtSWVerName.BackColor = System.Drawing.Color.White
        Me.txtSWVerName.Location = New System.Drawing.Point(179, 142)
        Me.txtSWVerName.Name = "txtSWVerName"
        Me.txtSWVerName.ReadOnly = True
        Me.txtSWVerName.Size = New System.Drawing.Size(206, 20)
        Me.txtSWVerName.TabIndex = 2
        '
        'txtSerialNum
        '
        Me.txtSerialNum.BackColor = System.Drawing.Color.White
        Me.txtSerialNum.Location = New System.Drawing.Point(179, 100)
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
        Me.lblText.Location = New System.Drawing.Point(77, 100)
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
        Me.Label1.Location = New System.Drawing.Point(84, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Part Number:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Software Version Name:"
        '
        'txtAPAR
        '
        Me.txtAPAR.BackColor = System.Drawing.Color.White
        Me.txtAPAR.Location = New System.Drawing.Point(179, 180)
        Me.txtAPAR.Name = "txtAPAR"
        Me.txtAPAR.ReadOnly = True
        Me.txtAPAR.Size = New System.Drawing.Size(206, 20)
        Me.txtAPAR.TabIndex = 3
        '
        'txtPartNum
        '
        Me.txtPartNum.BackColor = System.Drawing.Color.White
        Me.txtPartNum.Location = New System.Drawing.Point(179, 58)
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
        Me.Label5.Location = New System.Drawing.Point(28, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "APAR Version Number:"
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.White
        Me.txtDate.Location = New System.Drawing.Point(179, 218)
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
        Me.Label4.Location = New System.Drawing.Point(47, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Date of Production:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(551, 167)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(557, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(223, 166)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'frmOnGuardMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(822, 570)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(838, 608)
        Me.MinimumSize = New System.Drawing.Size(838, 608)
        Me.Name = "frmOnGuardMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Next Generation OnGuard"
        Me.TopMost = True
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtAPAR As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSWVerName As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDrivelineRetState As System.Windows.Forms.Label
    Friend WithEvents lblEngineRetState As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblExhaustRetState As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTransmissionType As System.Windows.Forms.Label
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MisalignmentAnglesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdapterSelectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagnosticTroubleCodesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MisalignmentAnglesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveParametersToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformServiceAlignmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents MaintenanceManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParameterDecoderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadarDisplayInfoToolStripMenuItem As New System.Windows.Forms.ToolStripMenuItem

End Class
