<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESC))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnESC_EOL = New System.Windows.Forms.Button
        Me.btnESCInfo = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblBrakeSwitch = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSwitchState = New System.Windows.Forms.TextBox
        Me.lblPressureSensor = New System.Windows.Forms.TextBox
        Me.lblParkBrake = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblESCEngineEvents = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblRSCEngineEvents = New System.Windows.Forms.TextBox
        Me.lblESCBrakeEvents = New System.Windows.Forms.TextBox
        Me.lblRSCBrakeEvents = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbl720Left = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl0Left = New System.Windows.Forms.TextBox
        Me.lbl720Right = New System.Windows.Forms.TextBox
        Me.lbl0Right = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblLateralAccel = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblSteeringAngle = New System.Windows.Forms.TextBox
        Me.lblESCLearningState = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.LabelHdr2 = New System.Windows.Forms.Label
        Me.LabelHdr3 = New System.Windows.Forms.Label
        Me.LabelHdr4 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(472, 439)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 31)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnESC_EOL
        '
        Me.btnESC_EOL.BackColor = System.Drawing.Color.White
        Me.btnESC_EOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnESC_EOL.Location = New System.Drawing.Point(95, 439)
        Me.btnESC_EOL.Name = "btnESC_EOL"
        Me.btnESC_EOL.Size = New System.Drawing.Size(75, 31)
        Me.btnESC_EOL.TabIndex = 1
        Me.btnESC_EOL.Text = "&ESC EOL"
        Me.btnESC_EOL.UseVisualStyleBackColor = False
        '
        'btnESCInfo
        '
        Me.btnESCInfo.BackColor = System.Drawing.Color.White
        Me.btnESCInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnESCInfo.Location = New System.Drawing.Point(288, 439)
        Me.btnESCInfo.Name = "btnESCInfo"
        Me.btnESCInfo.Size = New System.Drawing.Size(82, 31)
        Me.btnESCInfo.TabIndex = 2
        Me.btnESCInfo.Text = "ESC &Info"
        Me.btnESCInfo.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBrakeSwitch)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblSwitchState)
        Me.GroupBox2.Controls.Add(Me.lblPressureSensor)
        Me.GroupBox2.Controls.Add(Me.lblParkBrake)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(33, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 190)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        '
        'lblBrakeSwitch
        '
        Me.lblBrakeSwitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblBrakeSwitch.Location = New System.Drawing.Point(178, 105)
        Me.lblBrakeSwitch.Name = "lblBrakeSwitch"
        Me.lblBrakeSwitch.Size = New System.Drawing.Size(66, 20)
        Me.lblBrakeSwitch.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(35, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Brake Switch Status:"
        '
        'lblSwitchState
        '
        Me.lblSwitchState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSwitchState.Location = New System.Drawing.Point(178, 30)
        Me.lblSwitchState.Name = "lblSwitchState"
        Me.lblSwitchState.Size = New System.Drawing.Size(66, 20)
        Me.lblSwitchState.TabIndex = 20
        '
        'lblPressureSensor
        '
        Me.lblPressureSensor.Location = New System.Drawing.Point(178, 146)
        Me.lblPressureSensor.Name = "lblPressureSensor"
        Me.lblPressureSensor.Size = New System.Drawing.Size(66, 20)
        Me.lblPressureSensor.TabIndex = 19
        '
        'lblParkBrake
        '
        Me.lblParkBrake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblParkBrake.Location = New System.Drawing.Point(178, 66)
        Me.lblParkBrake.Name = "lblParkBrake"
        Me.lblParkBrake.Size = New System.Drawing.Size(66, 20)
        Me.lblParkBrake.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(47, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Park Brake Status:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "ATC Switch Status:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Pressure Sensor Status:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblESCEngineEvents)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblRSCEngineEvents)
        Me.GroupBox1.Controls.Add(Me.lblESCBrakeEvents)
        Me.GroupBox1.Controls.Add(Me.lblRSCBrakeEvents)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(344, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 190)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'lblESCEngineEvents
        '
        Me.lblESCEngineEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblESCEngineEvents.Location = New System.Drawing.Point(178, 105)
        Me.lblESCEngineEvents.Name = "lblESCEngineEvents"
        Me.lblESCEngineEvents.Size = New System.Drawing.Size(66, 20)
        Me.lblESCEngineEvents.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Yaw Engine Events:"
        '
        'lblRSCEngineEvents
        '
        Me.lblRSCEngineEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRSCEngineEvents.Location = New System.Drawing.Point(178, 30)
        Me.lblRSCEngineEvents.Name = "lblRSCEngineEvents"
        Me.lblRSCEngineEvents.Size = New System.Drawing.Size(66, 20)
        Me.lblRSCEngineEvents.TabIndex = 20
        '
        'lblESCBrakeEvents
        '
        Me.lblESCBrakeEvents.Location = New System.Drawing.Point(178, 146)
        Me.lblESCBrakeEvents.Name = "lblESCBrakeEvents"
        Me.lblESCBrakeEvents.Size = New System.Drawing.Size(66, 20)
        Me.lblESCBrakeEvents.TabIndex = 19
        '
        'lblRSCBrakeEvents
        '
        Me.lblRSCBrakeEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblRSCBrakeEvents.Location = New System.Drawing.Point(178, 66)
        Me.lblRSCBrakeEvents.Name = "lblRSCBrakeEvents"
        Me.lblRSCBrakeEvents.Size = New System.Drawing.Size(66, 20)
        Me.lblRSCBrakeEvents.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Roll Brake Events:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(44, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Roll Engine Events:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(47, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Yaw Brake Events:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl720Left)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lbl0Left)
        Me.GroupBox3.Controls.Add(Me.lbl720Right)
        Me.GroupBox3.Controls.Add(Me.lbl0Right)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(344, 260)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 157)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        '
        'lbl720Left
        '
        Me.lbl720Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl720Left.Location = New System.Drawing.Point(115, 105)
        Me.lbl720Left.Name = "lbl720Left"
        Me.lbl720Left.Size = New System.Drawing.Size(66, 20)
        Me.lbl720Left.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "0 Degrees:"
        '
        'lbl0Left
        '
        Me.lbl0Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl0Left.Location = New System.Drawing.Point(115, 67)
        Me.lbl0Left.Name = "lbl0Left"
        Me.lbl0Left.Size = New System.Drawing.Size(66, 20)
        Me.lbl0Left.TabIndex = 20
        '
        'lbl720Right
        '
        Me.lbl720Right.Location = New System.Drawing.Point(196, 105)
        Me.lbl720Right.Name = "lbl720Right"
        Me.lbl720Right.Size = New System.Drawing.Size(66, 20)
        Me.lbl720Right.TabIndex = 19
        '
        'lbl0Right
        '
        Me.lbl0Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lbl0Right.Location = New System.Drawing.Point(196, 67)
        Me.lbl0Right.Name = "lbl0Right"
        Me.lbl0Right.Size = New System.Drawing.Size(66, 20)
        Me.lbl0Right.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(204, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Right"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(125, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Left"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "720 Degrees:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblLateralAccel)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.lblSteeringAngle)
        Me.GroupBox4.Controls.Add(Me.lblESCLearningState)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(33, 260)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(280, 157)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        '
        'lblLateralAccel
        '
        Me.lblLateralAccel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblLateralAccel.Location = New System.Drawing.Point(159, 109)
        Me.lblLateralAccel.Name = "lblLateralAccel"
        Me.lblLateralAccel.Size = New System.Drawing.Size(85, 20)
        Me.lblLateralAccel.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(21, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Steering Angle Offset:"
        '
        'lblSteeringAngle
        '
        Me.lblSteeringAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSteeringAngle.Location = New System.Drawing.Point(159, 70)
        Me.lblSteeringAngle.Name = "lblSteeringAngle"
        Me.lblSteeringAngle.Size = New System.Drawing.Size(85, 20)
        Me.lblSteeringAngle.TabIndex = 20
        '
        'lblESCLearningState
        '
        Me.lblESCLearningState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblESCLearningState.Location = New System.Drawing.Point(159, 33)
        Me.lblESCLearningState.Name = "lblESCLearningState"
        Me.lblESCLearningState.Size = New System.Drawing.Size(85, 20)
        Me.lblESCLearningState.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(78, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "EOL Status:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(35, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "ESC Module Offset:"
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(35, 9)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(278, 25)
        Me.LabelHdr.TabIndex = 25
        Me.LabelHdr.Text = "           ATC Status          "
        '
        'LabelHdr2
        '
        Me.LabelHdr2.AutoSize = True
        Me.LabelHdr2.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr2.ForeColor = System.Drawing.Color.White
        Me.LabelHdr2.Location = New System.Drawing.Point(344, 9)
        Me.LabelHdr2.Name = "LabelHdr2"
        Me.LabelHdr2.Size = New System.Drawing.Size(279, 25)
        Me.LabelHdr2.TabIndex = 26
        Me.LabelHdr2.Text = "        Event Counters       "
        '
        'LabelHdr3
        '
        Me.LabelHdr3.AutoSize = True
        Me.LabelHdr3.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr3.ForeColor = System.Drawing.Color.White
        Me.LabelHdr3.Location = New System.Drawing.Point(35, 242)
        Me.LabelHdr3.Name = "LabelHdr3"
        Me.LabelHdr3.Size = New System.Drawing.Size(277, 25)
        Me.LabelHdr3.TabIndex = 27
        Me.LabelHdr3.Text = " ESC Measurement Data "
        '
        'LabelHdr4
        '
        Me.LabelHdr4.AutoSize = True
        Me.LabelHdr4.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr4.ForeColor = System.Drawing.Color.White
        Me.LabelHdr4.Location = New System.Drawing.Point(344, 242)
        Me.LabelHdr4.Name = "LabelHdr4"
        Me.LabelHdr4.Size = New System.Drawing.Size(281, 25)
        Me.LabelHdr4.TabIndex = 28
        Me.LabelHdr4.Text = "     Steering Ratio Data    "
        '
        'frmESC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(665, 479)
        Me.Controls.Add(Me.LabelHdr4)
        Me.Controls.Add(Me.LabelHdr3)
        Me.Controls.Add(Me.LabelHdr2)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnESCInfo)
        Me.Controls.Add(Me.btnESC_EOL)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmESC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXTADOR TOOLBOX - ESC"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnESC_EOL As System.Windows.Forms.Button
    Friend WithEvents btnESCInfo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBrakeSwitch As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchState As System.Windows.Forms.TextBox
    Friend WithEvents lblPressureSensor As System.Windows.Forms.TextBox
    Friend WithEvents lblParkBrake As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblESCEngineEvents As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRSCEngineEvents As System.Windows.Forms.TextBox
    Friend WithEvents lblESCBrakeEvents As System.Windows.Forms.TextBox
    Friend WithEvents lblRSCBrakeEvents As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl720Left As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl0Left As System.Windows.Forms.TextBox
    Friend WithEvents lbl720Right As System.Windows.Forms.TextBox
    Friend WithEvents lbl0Right As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLateralAccel As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSteeringAngle As System.Windows.Forms.TextBox
    Friend WithEvents lblESCLearningState As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents LabelHdr2 As System.Windows.Forms.Label
    Friend WithEvents LabelHdr3 As System.Windows.Forms.Label
    Friend WithEvents LabelHdr4 As System.Windows.Forms.Label
End Class
