Partial Class frmCalibrate
    Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()

    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalibrate))
    Me.Label1 = New System.Windows.Forms.Label
    Me.gboxCurrentReadings = New System.Windows.Forms.GroupBox
    Me.lblLiftingBellowsPressurePSI = New System.Windows.Forms.Label
    Me.lblLiftAxleRightPressurePSI = New System.Windows.Forms.Label
    Me.lblLiftAxleLeftPressurePSI = New System.Windows.Forms.Label
    Me.lblRearRightPressurePSI = New System.Windows.Forms.Label
    Me.lblRearLeftPressurePSI = New System.Windows.Forms.Label
    Me.lblFrontRightPressurePSI = New System.Windows.Forms.Label
    Me.lblFrontLeftPressurePSI = New System.Windows.Forms.Label
    Me.lblFrontPressurePSI = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label23 = New System.Windows.Forms.Label
    Me.lblLiftingBellowsPressure = New System.Windows.Forms.Label
    Me.lblLiftAxleRightPressure = New System.Windows.Forms.Label
    Me.lblLiftAxleLeftPressure = New System.Windows.Forms.Label
    Me.lblRearRightPressure = New System.Windows.Forms.Label
    Me.lblRearLeftPressure = New System.Windows.Forms.Label
    Me.lblFrontRightPressure = New System.Windows.Forms.Label
    Me.lblFrontLeftPressure = New System.Windows.Forms.Label
    Me.lblFrontPressure = New System.Windows.Forms.Label
    Me.lblLiftingBellowsLevel = New System.Windows.Forms.Label
    Me.lblLiftAxleRightLevel = New System.Windows.Forms.Label
    Me.lblLiftAxleLeftLevel = New System.Windows.Forms.Label
    Me.lblRearRightLevel = New System.Windows.Forms.Label
    Me.lblRearLeftLevel = New System.Windows.Forms.Label
    Me.lblFrontRightLevel = New System.Windows.Forms.Label
    Me.lblFrontLeftLevel = New System.Windows.Forms.Label
    Me.lblFrontLevel = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.gboxActivateLevels = New System.Windows.Forms.GroupBox
    Me.TextBox1 = New System.Windows.Forms.TextBox
    Me.btnActivateRearAxleRight = New System.Windows.Forms.Button
    Me.btnActivateRearAxleLeft = New System.Windows.Forms.Button
    Me.btnActivateLiftingTagAxle = New System.Windows.Forms.Button
    Me.btnActivateRearAxleMiddle = New System.Windows.Forms.Button
    Me.btnActivateAxle2ConnectionValve = New System.Windows.Forms.Button
    Me.btnActivateAxle2TransverseThrottling = New System.Windows.Forms.Button
    Me.btnActivateAxle2Middle = New System.Windows.Forms.Button
    Me.btnLiftingBellows = New System.Windows.Forms.Button
    Me.btnActivateFrontAxleRight = New System.Windows.Forms.Button
    Me.btnVent = New System.Windows.Forms.Button
    Me.btnCharge = New System.Windows.Forms.Button
    Me.btnActivateFrontAxleLeft = New System.Windows.Forms.Button
    Me.lblLifting2 = New System.Windows.Forms.Label
    Me.lblLifting = New System.Windows.Forms.Label
    Me.lblRear = New System.Windows.Forms.Label
    Me.lblFront = New System.Windows.Forms.Label
    Me.cmbActivationTime = New System.Windows.Forms.ComboBox
    Me.gboxCalibrateLevels = New System.Windows.Forms.GroupBox
    Me.btnResetLower = New System.Windows.Forms.Button
    Me.btnResetUpper = New System.Windows.Forms.Button
    Me.btnResetNormal = New System.Windows.Forms.Button
    Me.btnSaveLowerLevel = New System.Windows.Forms.Button
    Me.btnStartCalibration = New System.Windows.Forms.Button
    Me.btnSaveNormalLevel = New System.Windows.Forms.Button
    Me.btnFinishCalibration = New System.Windows.Forms.Button
    Me.btnSaveUpperLevel = New System.Windows.Forms.Button
    Me.richtxtSubHeader = New System.Windows.Forms.RichTextBox
    Me.gboxCalibrateKneeling = New System.Windows.Forms.GroupBox
    Me.btnCalibrateKneeling = New System.Windows.Forms.Button
    Me.btnStartKneelingCalibration = New System.Windows.Forms.Button
    Me.gboxSaveLevels = New System.Windows.Forms.GroupBox
    Me.pnlUpper = New System.Windows.Forms.Panel
    Me.Label4 = New System.Windows.Forms.Label
    Me.lblUpperRearLeft = New System.Windows.Forms.Label
    Me.lblUpperLiftAxleLeft = New System.Windows.Forms.Label
    Me.lblUpperFrontRight = New System.Windows.Forms.Label
    Me.lblUpperFront = New System.Windows.Forms.Label
    Me.lblUpperRearRight = New System.Windows.Forms.Label
    Me.lblUpperFrontLeft = New System.Windows.Forms.Label
    Me.lblUpperLiftAxleRight = New System.Windows.Forms.Label
    Me.lblUpperLiftingBellows = New System.Windows.Forms.Label
    Me.pnlNormal = New System.Windows.Forms.Panel
    Me.Label3 = New System.Windows.Forms.Label
    Me.lblNormalLiftAxleLeft = New System.Windows.Forms.Label
    Me.lblNormalRearLeft = New System.Windows.Forms.Label
    Me.lblNormalRearRight = New System.Windows.Forms.Label
    Me.lblNormalFrontRight = New System.Windows.Forms.Label
    Me.lblNormalLiftingBellows = New System.Windows.Forms.Label
    Me.lblNormalFront = New System.Windows.Forms.Label
    Me.lblNormalLiftAxleRight = New System.Windows.Forms.Label
    Me.lblNormalFrontLeft = New System.Windows.Forms.Label
    Me.pnlLower = New System.Windows.Forms.Panel
    Me.lblLowerLiftAxleLeft = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.lblLowerRearRight = New System.Windows.Forms.Label
    Me.lblLowerRearLeft = New System.Windows.Forms.Label
    Me.lblLowerLiftingBellows = New System.Windows.Forms.Label
    Me.lblLowerFrontRight = New System.Windows.Forms.Label
    Me.lblLowerLiftAxleRight = New System.Windows.Forms.Label
    Me.lblLowerFront = New System.Windows.Forms.Label
    Me.lblLowerFrontLeft = New System.Windows.Forms.Label
    Me.Label43 = New System.Windows.Forms.Label
    Me.Label44 = New System.Windows.Forms.Label
    Me.Label45 = New System.Windows.Forms.Label
    Me.Label46 = New System.Windows.Forms.Label
    Me.Label49 = New System.Windows.Forms.Label
    Me.Label50 = New System.Windows.Forms.Label
    Me.Label51 = New System.Windows.Forms.Label
    Me.Label52 = New System.Windows.Forms.Label
    Me.tmrCurrentData = New System.Windows.Forms.Timer(Me.components)
    Me.tmrTesterPresent = New System.Windows.Forms.Timer(Me.components)
    Me.tmrValveActivation = New System.Windows.Forms.Timer(Me.components)
    Me.Label18 = New System.Windows.Forms.Label
    Me.btnExit = New System.Windows.Forms.TextBox
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.RadioButton1 = New System.Windows.Forms.RadioButton
    Me.RadioButton2 = New System.Windows.Forms.RadioButton
    Me.btnSteps = New System.Windows.Forms.Button
    Me.Label16 = New System.Windows.Forms.Label
    Me.lblStatus = New System.Windows.Forms.Label
    Me.btnPressureCal = New System.Windows.Forms.Button
    Me.picExit = New System.Windows.Forms.PictureBox
    Me.gboxCurrentReadings.SuspendLayout()
    Me.gboxActivateLevels.SuspendLayout()
    Me.gboxCalibrateLevels.SuspendLayout()
    Me.gboxCalibrateKneeling.SuspendLayout()
    Me.gboxSaveLevels.SuspendLayout()
    Me.pnlUpper.SuspendLayout()
    Me.pnlNormal.SuspendLayout()
    Me.pnlLower.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Black
    Me.Label1.Location = New System.Drawing.Point(134, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(49, 16)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Levels"
    '
    'gboxCurrentReadings
    '
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftingBellowsPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleRightPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleLeftPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearRightPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearLeftPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontRightPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontLeftPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontPressurePSI)
    Me.gboxCurrentReadings.Controls.Add(Me.Label22)
    Me.gboxCurrentReadings.Controls.Add(Me.Label23)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftingBellowsPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleRightPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleLeftPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearRightPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearLeftPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontRightPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontLeftPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontPressure)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftingBellowsLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleRightLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblLiftAxleLeftLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearRightLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblRearLeftLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontRightLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontLeftLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.lblFrontLevel)
    Me.gboxCurrentReadings.Controls.Add(Me.Label14)
    Me.gboxCurrentReadings.Controls.Add(Me.Label13)
    Me.gboxCurrentReadings.Controls.Add(Me.Label12)
    Me.gboxCurrentReadings.Controls.Add(Me.Label11)
    Me.gboxCurrentReadings.Controls.Add(Me.Label10)
    Me.gboxCurrentReadings.Controls.Add(Me.Label9)
    Me.gboxCurrentReadings.Controls.Add(Me.Label8)
    Me.gboxCurrentReadings.Controls.Add(Me.Label7)
    Me.gboxCurrentReadings.Controls.Add(Me.Label6)
    Me.gboxCurrentReadings.Controls.Add(Me.Label5)
    Me.gboxCurrentReadings.Controls.Add(Me.Label2)
    Me.gboxCurrentReadings.Controls.Add(Me.Label1)
    Me.gboxCurrentReadings.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gboxCurrentReadings.ForeColor = System.Drawing.Color.SteelBlue
    Me.gboxCurrentReadings.Location = New System.Drawing.Point(546, 108)
    Me.gboxCurrentReadings.Name = "gboxCurrentReadings"
    Me.gboxCurrentReadings.Size = New System.Drawing.Size(425, 269)
    Me.gboxCurrentReadings.TabIndex = 5
    Me.gboxCurrentReadings.TabStop = False
    Me.gboxCurrentReadings.Text = "Current Levels and Pressures"
    '
    'lblLiftingBellowsPressurePSI
    '
    Me.lblLiftingBellowsPressurePSI.AutoSize = True
    Me.lblLiftingBellowsPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftingBellowsPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblLiftingBellowsPressurePSI.Location = New System.Drawing.Point(348, 234)
    Me.lblLiftingBellowsPressurePSI.Name = "lblLiftingBellowsPressurePSI"
    Me.lblLiftingBellowsPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftingBellowsPressurePSI.TabIndex = 41
    Me.lblLiftingBellowsPressurePSI.Text = "..."
    '
    'lblLiftAxleRightPressurePSI
    '
    Me.lblLiftAxleRightPressurePSI.AutoSize = True
    Me.lblLiftAxleRightPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleRightPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleRightPressurePSI.Location = New System.Drawing.Point(348, 210)
    Me.lblLiftAxleRightPressurePSI.Name = "lblLiftAxleRightPressurePSI"
    Me.lblLiftAxleRightPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleRightPressurePSI.TabIndex = 40
    Me.lblLiftAxleRightPressurePSI.Text = "..."
    '
    'lblLiftAxleLeftPressurePSI
    '
    Me.lblLiftAxleLeftPressurePSI.AutoSize = True
    Me.lblLiftAxleLeftPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleLeftPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleLeftPressurePSI.Location = New System.Drawing.Point(348, 186)
    Me.lblLiftAxleLeftPressurePSI.Name = "lblLiftAxleLeftPressurePSI"
    Me.lblLiftAxleLeftPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleLeftPressurePSI.TabIndex = 39
    Me.lblLiftAxleLeftPressurePSI.Text = "..."
    '
    'lblRearRightPressurePSI
    '
    Me.lblRearRightPressurePSI.AutoSize = True
    Me.lblRearRightPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearRightPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblRearRightPressurePSI.Location = New System.Drawing.Point(348, 162)
    Me.lblRearRightPressurePSI.Name = "lblRearRightPressurePSI"
    Me.lblRearRightPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblRearRightPressurePSI.TabIndex = 38
    Me.lblRearRightPressurePSI.Text = "..."
    '
    'lblRearLeftPressurePSI
    '
    Me.lblRearLeftPressurePSI.AutoSize = True
    Me.lblRearLeftPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearLeftPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblRearLeftPressurePSI.Location = New System.Drawing.Point(348, 138)
    Me.lblRearLeftPressurePSI.Name = "lblRearLeftPressurePSI"
    Me.lblRearLeftPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblRearLeftPressurePSI.TabIndex = 37
    Me.lblRearLeftPressurePSI.Text = "..."
    '
    'lblFrontRightPressurePSI
    '
    Me.lblFrontRightPressurePSI.AutoSize = True
    Me.lblFrontRightPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontRightPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblFrontRightPressurePSI.Location = New System.Drawing.Point(348, 114)
    Me.lblFrontRightPressurePSI.Name = "lblFrontRightPressurePSI"
    Me.lblFrontRightPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontRightPressurePSI.TabIndex = 36
    Me.lblFrontRightPressurePSI.Text = "..."
    '
    'lblFrontLeftPressurePSI
    '
    Me.lblFrontLeftPressurePSI.AutoSize = True
    Me.lblFrontLeftPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontLeftPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblFrontLeftPressurePSI.Location = New System.Drawing.Point(348, 90)
    Me.lblFrontLeftPressurePSI.Name = "lblFrontLeftPressurePSI"
    Me.lblFrontLeftPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontLeftPressurePSI.TabIndex = 35
    Me.lblFrontLeftPressurePSI.Text = "..."
    '
    'lblFrontPressurePSI
    '
    Me.lblFrontPressurePSI.AutoSize = True
    Me.lblFrontPressurePSI.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontPressurePSI.ForeColor = System.Drawing.Color.Black
    Me.lblFrontPressurePSI.Location = New System.Drawing.Point(348, 66)
    Me.lblFrontPressurePSI.Name = "lblFrontPressurePSI"
    Me.lblFrontPressurePSI.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontPressurePSI.TabIndex = 34
    Me.lblFrontPressurePSI.Text = "..."
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.ForeColor = System.Drawing.Color.Black
    Me.Label22.Location = New System.Drawing.Point(348, 38)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(26, 16)
    Me.Label22.TabIndex = 33
    Me.Label22.Text = "psi"
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.Color.Black
    Me.Label23.Location = New System.Drawing.Point(348, 22)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(69, 16)
    Me.Label23.TabIndex = 32
    Me.Label23.Text = "Pressures"
    '
    'lblLiftingBellowsPressure
    '
    Me.lblLiftingBellowsPressure.AutoSize = True
    Me.lblLiftingBellowsPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftingBellowsPressure.ForeColor = System.Drawing.Color.Black
    Me.lblLiftingBellowsPressure.Location = New System.Drawing.Point(245, 234)
    Me.lblLiftingBellowsPressure.Name = "lblLiftingBellowsPressure"
    Me.lblLiftingBellowsPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftingBellowsPressure.TabIndex = 31
    Me.lblLiftingBellowsPressure.Text = "..."
    '
    'lblLiftAxleRightPressure
    '
    Me.lblLiftAxleRightPressure.AutoSize = True
    Me.lblLiftAxleRightPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleRightPressure.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleRightPressure.Location = New System.Drawing.Point(245, 210)
    Me.lblLiftAxleRightPressure.Name = "lblLiftAxleRightPressure"
    Me.lblLiftAxleRightPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleRightPressure.TabIndex = 30
    Me.lblLiftAxleRightPressure.Text = "..."
    '
    'lblLiftAxleLeftPressure
    '
    Me.lblLiftAxleLeftPressure.AutoSize = True
    Me.lblLiftAxleLeftPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleLeftPressure.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleLeftPressure.Location = New System.Drawing.Point(245, 186)
    Me.lblLiftAxleLeftPressure.Name = "lblLiftAxleLeftPressure"
    Me.lblLiftAxleLeftPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleLeftPressure.TabIndex = 29
    Me.lblLiftAxleLeftPressure.Text = "..."
    '
    'lblRearRightPressure
    '
    Me.lblRearRightPressure.AutoSize = True
    Me.lblRearRightPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearRightPressure.ForeColor = System.Drawing.Color.Black
    Me.lblRearRightPressure.Location = New System.Drawing.Point(245, 162)
    Me.lblRearRightPressure.Name = "lblRearRightPressure"
    Me.lblRearRightPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblRearRightPressure.TabIndex = 28
    Me.lblRearRightPressure.Text = "..."
    '
    'lblRearLeftPressure
    '
    Me.lblRearLeftPressure.AutoSize = True
    Me.lblRearLeftPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearLeftPressure.ForeColor = System.Drawing.Color.Black
    Me.lblRearLeftPressure.Location = New System.Drawing.Point(245, 138)
    Me.lblRearLeftPressure.Name = "lblRearLeftPressure"
    Me.lblRearLeftPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblRearLeftPressure.TabIndex = 27
    Me.lblRearLeftPressure.Text = "..."
    '
    'lblFrontRightPressure
    '
    Me.lblFrontRightPressure.AutoSize = True
    Me.lblFrontRightPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontRightPressure.ForeColor = System.Drawing.Color.Black
    Me.lblFrontRightPressure.Location = New System.Drawing.Point(245, 114)
    Me.lblFrontRightPressure.Name = "lblFrontRightPressure"
    Me.lblFrontRightPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontRightPressure.TabIndex = 26
    Me.lblFrontRightPressure.Text = "..."
    '
    'lblFrontLeftPressure
    '
    Me.lblFrontLeftPressure.AutoSize = True
    Me.lblFrontLeftPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontLeftPressure.ForeColor = System.Drawing.Color.Black
    Me.lblFrontLeftPressure.Location = New System.Drawing.Point(245, 90)
    Me.lblFrontLeftPressure.Name = "lblFrontLeftPressure"
    Me.lblFrontLeftPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontLeftPressure.TabIndex = 25
    Me.lblFrontLeftPressure.Text = "..."
    '
    'lblFrontPressure
    '
    Me.lblFrontPressure.AutoSize = True
    Me.lblFrontPressure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontPressure.ForeColor = System.Drawing.Color.Black
    Me.lblFrontPressure.Location = New System.Drawing.Point(245, 66)
    Me.lblFrontPressure.Name = "lblFrontPressure"
    Me.lblFrontPressure.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontPressure.TabIndex = 24
    Me.lblFrontPressure.Text = "..."
    '
    'lblLiftingBellowsLevel
    '
    Me.lblLiftingBellowsLevel.AutoSize = True
    Me.lblLiftingBellowsLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftingBellowsLevel.ForeColor = System.Drawing.Color.Black
    Me.lblLiftingBellowsLevel.Location = New System.Drawing.Point(134, 234)
    Me.lblLiftingBellowsLevel.Name = "lblLiftingBellowsLevel"
    Me.lblLiftingBellowsLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftingBellowsLevel.TabIndex = 23
    Me.lblLiftingBellowsLevel.Text = "..."
    '
    'lblLiftAxleRightLevel
    '
    Me.lblLiftAxleRightLevel.AutoSize = True
    Me.lblLiftAxleRightLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleRightLevel.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleRightLevel.Location = New System.Drawing.Point(134, 210)
    Me.lblLiftAxleRightLevel.Name = "lblLiftAxleRightLevel"
    Me.lblLiftAxleRightLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleRightLevel.TabIndex = 22
    Me.lblLiftAxleRightLevel.Text = "..."
    '
    'lblLiftAxleLeftLevel
    '
    Me.lblLiftAxleLeftLevel.AutoSize = True
    Me.lblLiftAxleLeftLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLiftAxleLeftLevel.ForeColor = System.Drawing.Color.Black
    Me.lblLiftAxleLeftLevel.Location = New System.Drawing.Point(134, 186)
    Me.lblLiftAxleLeftLevel.Name = "lblLiftAxleLeftLevel"
    Me.lblLiftAxleLeftLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblLiftAxleLeftLevel.TabIndex = 21
    Me.lblLiftAxleLeftLevel.Text = "..."
    '
    'lblRearRightLevel
    '
    Me.lblRearRightLevel.AutoSize = True
    Me.lblRearRightLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearRightLevel.ForeColor = System.Drawing.Color.Black
    Me.lblRearRightLevel.Location = New System.Drawing.Point(134, 162)
    Me.lblRearRightLevel.Name = "lblRearRightLevel"
    Me.lblRearRightLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblRearRightLevel.TabIndex = 20
    Me.lblRearRightLevel.Text = "..."
    '
    'lblRearLeftLevel
    '
    Me.lblRearLeftLevel.AutoSize = True
    Me.lblRearLeftLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRearLeftLevel.ForeColor = System.Drawing.Color.Black
    Me.lblRearLeftLevel.Location = New System.Drawing.Point(134, 138)
    Me.lblRearLeftLevel.Name = "lblRearLeftLevel"
    Me.lblRearLeftLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblRearLeftLevel.TabIndex = 19
    Me.lblRearLeftLevel.Text = "..."
    '
    'lblFrontRightLevel
    '
    Me.lblFrontRightLevel.AutoSize = True
    Me.lblFrontRightLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontRightLevel.ForeColor = System.Drawing.Color.Black
    Me.lblFrontRightLevel.Location = New System.Drawing.Point(134, 114)
    Me.lblFrontRightLevel.Name = "lblFrontRightLevel"
    Me.lblFrontRightLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontRightLevel.TabIndex = 18
    Me.lblFrontRightLevel.Text = "..."
    '
    'lblFrontLeftLevel
    '
    Me.lblFrontLeftLevel.AutoSize = True
    Me.lblFrontLeftLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontLeftLevel.ForeColor = System.Drawing.Color.Black
    Me.lblFrontLeftLevel.Location = New System.Drawing.Point(134, 90)
    Me.lblFrontLeftLevel.Name = "lblFrontLeftLevel"
    Me.lblFrontLeftLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontLeftLevel.TabIndex = 17
    Me.lblFrontLeftLevel.Text = "..."
    '
    'lblFrontLevel
    '
    Me.lblFrontLevel.AutoSize = True
    Me.lblFrontLevel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFrontLevel.ForeColor = System.Drawing.Color.Black
    Me.lblFrontLevel.Location = New System.Drawing.Point(134, 66)
    Me.lblFrontLevel.Name = "lblFrontLevel"
    Me.lblFrontLevel.Size = New System.Drawing.Size(20, 16)
    Me.lblFrontLevel.TabIndex = 16
    Me.lblFrontLevel.Text = "..."
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label14.ForeColor = System.Drawing.Color.Black
    Me.Label14.Location = New System.Drawing.Point(245, 38)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(32, 16)
    Me.Label14.TabIndex = 15
    Me.Label14.Text = "kPa"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.Color.Black
    Me.Label13.Location = New System.Drawing.Point(134, 38)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(77, 16)
    Me.Label13.TabIndex = 14
    Me.Label13.Text = "TimerTicks"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.Color.Black
    Me.Label12.Location = New System.Drawing.Point(6, 186)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(109, 16)
    Me.Label12.TabIndex = 13
    Me.Label12.Text = "Lifting Axle Left"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Black
    Me.Label11.Location = New System.Drawing.Point(6, 210)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(118, 16)
    Me.Label11.TabIndex = 12
    Me.Label11.Text = "Lifting Axle Right"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Black
    Me.Label10.Location = New System.Drawing.Point(6, 234)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(102, 16)
    Me.Label10.TabIndex = 11
    Me.Label10.Text = "Lifting Bellows"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Black
    Me.Label9.Location = New System.Drawing.Point(6, 114)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(78, 16)
    Me.Label9.TabIndex = 10
    Me.Label9.Text = "Front Right"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Black
    Me.Label8.Location = New System.Drawing.Point(6, 162)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(75, 16)
    Me.Label8.TabIndex = 9
    Me.Label8.Text = "Rear Right"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.Location = New System.Drawing.Point(6, 138)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(66, 16)
    Me.Label7.TabIndex = 8
    Me.Label7.Text = "Rear Left"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Black
    Me.Label6.Location = New System.Drawing.Point(6, 90)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(69, 16)
    Me.Label6.TabIndex = 7
    Me.Label6.Text = "Front Left"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.Black
    Me.Label5.Location = New System.Drawing.Point(6, 66)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(41, 16)
    Me.Label5.TabIndex = 6
    Me.Label5.Text = "Front"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(245, 22)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(69, 16)
    Me.Label2.TabIndex = 5
    Me.Label2.Text = "Pressures"
    '
    'gboxActivateLevels
    '
    Me.gboxActivateLevels.Controls.Add(Me.TextBox1)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateRearAxleRight)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateRearAxleLeft)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateLiftingTagAxle)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateRearAxleMiddle)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateAxle2ConnectionValve)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateAxle2TransverseThrottling)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateAxle2Middle)
    Me.gboxActivateLevels.Controls.Add(Me.btnLiftingBellows)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateFrontAxleRight)
    Me.gboxActivateLevels.Controls.Add(Me.btnVent)
    Me.gboxActivateLevels.Controls.Add(Me.btnCharge)
    Me.gboxActivateLevels.Controls.Add(Me.btnActivateFrontAxleLeft)
    Me.gboxActivateLevels.Controls.Add(Me.lblLifting2)
    Me.gboxActivateLevels.Controls.Add(Me.lblLifting)
    Me.gboxActivateLevels.Controls.Add(Me.lblRear)
    Me.gboxActivateLevels.Controls.Add(Me.lblFront)
    Me.gboxActivateLevels.Enabled = False
    Me.gboxActivateLevels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gboxActivateLevels.ForeColor = System.Drawing.Color.SteelBlue
    Me.gboxActivateLevels.Location = New System.Drawing.Point(73, 108)
    Me.gboxActivateLevels.Name = "gboxActivateLevels"
    Me.gboxActivateLevels.Size = New System.Drawing.Size(437, 269)
    Me.gboxActivateLevels.TabIndex = 32
    Me.gboxActivateLevels.TabStop = False
    Me.gboxActivateLevels.Text = "Activate Levels"
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(438, 28)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(67, 22)
    Me.TextBox1.TabIndex = 45
    Me.TextBox1.Text = "0"
    Me.TextBox1.Visible = False
    '
    'btnActivateRearAxleRight
    '
    Me.btnActivateRearAxleRight.BackColor = System.Drawing.Color.White
    Me.btnActivateRearAxleRight.Enabled = False
    Me.btnActivateRearAxleRight.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateRearAxleRight.Location = New System.Drawing.Point(248, 86)
    Me.btnActivateRearAxleRight.Name = "btnActivateRearAxleRight"
    Me.btnActivateRearAxleRight.Size = New System.Drawing.Size(77, 24)
    Me.btnActivateRearAxleRight.TabIndex = 44
    Me.btnActivateRearAxleRight.Text = "Right"
    Me.btnActivateRearAxleRight.UseVisualStyleBackColor = False
    '
    'btnActivateRearAxleLeft
    '
    Me.btnActivateRearAxleLeft.BackColor = System.Drawing.Color.White
    Me.btnActivateRearAxleLeft.Enabled = False
    Me.btnActivateRearAxleLeft.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateRearAxleLeft.Location = New System.Drawing.Point(156, 86)
    Me.btnActivateRearAxleLeft.Name = "btnActivateRearAxleLeft"
    Me.btnActivateRearAxleLeft.Size = New System.Drawing.Size(77, 24)
    Me.btnActivateRearAxleLeft.TabIndex = 43
    Me.btnActivateRearAxleLeft.Text = "Left"
    Me.btnActivateRearAxleLeft.UseVisualStyleBackColor = False
    '
    'btnActivateLiftingTagAxle
    '
    Me.btnActivateLiftingTagAxle.BackColor = System.Drawing.Color.White
    Me.btnActivateLiftingTagAxle.Enabled = False
    Me.btnActivateLiftingTagAxle.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateLiftingTagAxle.Location = New System.Drawing.Point(156, 116)
    Me.btnActivateLiftingTagAxle.Name = "btnActivateLiftingTagAxle"
    Me.btnActivateLiftingTagAxle.Size = New System.Drawing.Size(169, 24)
    Me.btnActivateLiftingTagAxle.TabIndex = 42
    Me.btnActivateLiftingTagAxle.Text = "Middle"
    Me.btnActivateLiftingTagAxle.UseVisualStyleBackColor = False
    '
    'btnActivateRearAxleMiddle
    '
    Me.btnActivateRearAxleMiddle.BackColor = System.Drawing.Color.White
    Me.btnActivateRearAxleMiddle.Enabled = False
    Me.btnActivateRearAxleMiddle.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateRearAxleMiddle.Location = New System.Drawing.Point(156, 56)
    Me.btnActivateRearAxleMiddle.Name = "btnActivateRearAxleMiddle"
    Me.btnActivateRearAxleMiddle.Size = New System.Drawing.Size(169, 24)
    Me.btnActivateRearAxleMiddle.TabIndex = 41
    Me.btnActivateRearAxleMiddle.Text = "Middle"
    Me.btnActivateRearAxleMiddle.UseVisualStyleBackColor = False
    '
    'btnActivateAxle2ConnectionValve
    '
    Me.btnActivateAxle2ConnectionValve.BackColor = System.Drawing.Color.White
    Me.btnActivateAxle2ConnectionValve.Enabled = False
    Me.btnActivateAxle2ConnectionValve.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateAxle2ConnectionValve.Location = New System.Drawing.Point(156, 236)
    Me.btnActivateAxle2ConnectionValve.Name = "btnActivateAxle2ConnectionValve"
    Me.btnActivateAxle2ConnectionValve.Size = New System.Drawing.Size(169, 24)
    Me.btnActivateAxle2ConnectionValve.TabIndex = 40
    Me.btnActivateAxle2ConnectionValve.Text = """Connection Valve"""
    Me.btnActivateAxle2ConnectionValve.UseVisualStyleBackColor = False
    Me.btnActivateAxle2ConnectionValve.Visible = False
    '
    'btnActivateAxle2TransverseThrottling
    '
    Me.btnActivateAxle2TransverseThrottling.BackColor = System.Drawing.Color.White
    Me.btnActivateAxle2TransverseThrottling.Enabled = False
    Me.btnActivateAxle2TransverseThrottling.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateAxle2TransverseThrottling.Location = New System.Drawing.Point(156, 206)
    Me.btnActivateAxle2TransverseThrottling.Name = "btnActivateAxle2TransverseThrottling"
    Me.btnActivateAxle2TransverseThrottling.Size = New System.Drawing.Size(169, 24)
    Me.btnActivateAxle2TransverseThrottling.TabIndex = 39
    Me.btnActivateAxle2TransverseThrottling.Text = "Transverse Throttling"
    Me.btnActivateAxle2TransverseThrottling.UseVisualStyleBackColor = False
    Me.btnActivateAxle2TransverseThrottling.Visible = False
    '
    'btnActivateAxle2Middle
    '
    Me.btnActivateAxle2Middle.BackColor = System.Drawing.Color.White
    Me.btnActivateAxle2Middle.Enabled = False
    Me.btnActivateAxle2Middle.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateAxle2Middle.Location = New System.Drawing.Point(156, 176)
    Me.btnActivateAxle2Middle.Name = "btnActivateAxle2Middle"
    Me.btnActivateAxle2Middle.Size = New System.Drawing.Size(169, 24)
    Me.btnActivateAxle2Middle.TabIndex = 38
    Me.btnActivateAxle2Middle.Text = "Middle"
    Me.btnActivateAxle2Middle.UseVisualStyleBackColor = False
    Me.btnActivateAxle2Middle.Visible = False
    '
    'btnLiftingBellows
    '
    Me.btnLiftingBellows.BackColor = System.Drawing.Color.White
    Me.btnLiftingBellows.Enabled = False
    Me.btnLiftingBellows.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnLiftingBellows.Location = New System.Drawing.Point(156, 146)
    Me.btnLiftingBellows.Name = "btnLiftingBellows"
    Me.btnLiftingBellows.Size = New System.Drawing.Size(169, 24)
    Me.btnLiftingBellows.TabIndex = 37
    Me.btnLiftingBellows.Text = "Lifting Bellows"
    Me.btnLiftingBellows.UseVisualStyleBackColor = False
    Me.btnLiftingBellows.Visible = False
    '
    'btnActivateFrontAxleRight
    '
    Me.btnActivateFrontAxleRight.BackColor = System.Drawing.Color.White
    Me.btnActivateFrontAxleRight.Enabled = False
    Me.btnActivateFrontAxleRight.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateFrontAxleRight.Location = New System.Drawing.Point(248, 26)
    Me.btnActivateFrontAxleRight.Name = "btnActivateFrontAxleRight"
    Me.btnActivateFrontAxleRight.Size = New System.Drawing.Size(77, 24)
    Me.btnActivateFrontAxleRight.TabIndex = 34
    Me.btnActivateFrontAxleRight.Text = "Right"
    Me.btnActivateFrontAxleRight.UseVisualStyleBackColor = False
    '
    'btnVent
    '
    Me.btnVent.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.btnVent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnVent.Image = CType(resources.GetObject("btnVent.Image"), System.Drawing.Image)
    Me.btnVent.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnVent.Location = New System.Drawing.Point(341, 145)
    Me.btnVent.Name = "btnVent"
    Me.btnVent.Size = New System.Drawing.Size(89, 89)
    Me.btnVent.TabIndex = 1
    Me.btnVent.Text = "Vent"
    Me.btnVent.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnVent.UseVisualStyleBackColor = False
    '
    'btnCharge
    '
    Me.btnCharge.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.btnCharge.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCharge.Image = CType(resources.GetObject("btnCharge.Image"), System.Drawing.Image)
    Me.btnCharge.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnCharge.Location = New System.Drawing.Point(341, 43)
    Me.btnCharge.Name = "btnCharge"
    Me.btnCharge.Size = New System.Drawing.Size(89, 89)
    Me.btnCharge.TabIndex = 0
    Me.btnCharge.Text = "Charge"
    Me.btnCharge.TextAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnCharge.UseVisualStyleBackColor = False
    '
    'btnActivateFrontAxleLeft
    '
    Me.btnActivateFrontAxleLeft.BackColor = System.Drawing.Color.White
    Me.btnActivateFrontAxleLeft.Enabled = False
    Me.btnActivateFrontAxleLeft.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnActivateFrontAxleLeft.Location = New System.Drawing.Point(156, 26)
    Me.btnActivateFrontAxleLeft.Name = "btnActivateFrontAxleLeft"
    Me.btnActivateFrontAxleLeft.Size = New System.Drawing.Size(77, 24)
    Me.btnActivateFrontAxleLeft.TabIndex = 33
    Me.btnActivateFrontAxleLeft.Text = "Left"
    Me.btnActivateFrontAxleLeft.UseVisualStyleBackColor = False
    '
    'lblLifting2
    '
    Me.lblLifting2.AutoSize = True
    Me.lblLifting2.Enabled = False
    Me.lblLifting2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLifting2.ForeColor = System.Drawing.Color.Black
    Me.lblLifting2.Location = New System.Drawing.Point(3, 179)
    Me.lblLifting2.Name = "lblLifting2"
    Me.lblLifting2.Size = New System.Drawing.Size(147, 16)
    Me.lblLifting2.TabIndex = 15
    Me.lblLifting2.Text = "2. lifting axle/tag axle"
    Me.lblLifting2.Visible = False
    '
    'lblLifting
    '
    Me.lblLifting.AutoSize = True
    Me.lblLifting.Enabled = False
    Me.lblLifting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLifting.ForeColor = System.Drawing.Color.Black
    Me.lblLifting.Location = New System.Drawing.Point(14, 120)
    Me.lblLifting.Name = "lblLifting"
    Me.lblLifting.Size = New System.Drawing.Size(142, 16)
    Me.lblLifting.TabIndex = 14
    Me.lblLifting.Text = "Lifting Axle/Tag Axle"
    '
    'lblRear
    '
    Me.lblRear.AutoSize = True
    Me.lblRear.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRear.ForeColor = System.Drawing.Color.Black
    Me.lblRear.Location = New System.Drawing.Point(80, 60)
    Me.lblRear.Name = "lblRear"
    Me.lblRear.Size = New System.Drawing.Size(71, 16)
    Me.lblRear.TabIndex = 5
    Me.lblRear.Text = "Rear Axle"
    '
    'lblFront
    '
    Me.lblFront.AutoSize = True
    Me.lblFront.Enabled = False
    Me.lblFront.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFront.ForeColor = System.Drawing.Color.Black
    Me.lblFront.Location = New System.Drawing.Point(77, 30)
    Me.lblFront.Name = "lblFront"
    Me.lblFront.Size = New System.Drawing.Size(74, 16)
    Me.lblFront.TabIndex = 4
    Me.lblFront.Text = "Front Axle"
    '
    'cmbActivationTime
    '
    Me.cmbActivationTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbActivationTime.ForeColor = System.Drawing.Color.SteelBlue
    Me.cmbActivationTime.FormattingEnabled = True
    Me.cmbActivationTime.Items.AddRange(New Object() {"1", "10", "25", "50", "100", "150", "200", "250"})
    Me.cmbActivationTime.Location = New System.Drawing.Point(509, 150)
    Me.cmbActivationTime.Name = "cmbActivationTime"
    Me.cmbActivationTime.Size = New System.Drawing.Size(67, 21)
    Me.cmbActivationTime.TabIndex = 46
    Me.cmbActivationTime.Visible = False
    '
    'gboxCalibrateLevels
    '
    Me.gboxCalibrateLevels.Controls.Add(Me.btnResetLower)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnResetUpper)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnResetNormal)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnSaveLowerLevel)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnStartCalibration)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnSaveNormalLevel)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnFinishCalibration)
    Me.gboxCalibrateLevels.Controls.Add(Me.btnSaveUpperLevel)
    Me.gboxCalibrateLevels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gboxCalibrateLevels.ForeColor = System.Drawing.Color.SteelBlue
    Me.gboxCalibrateLevels.Location = New System.Drawing.Point(1120, 368)
    Me.gboxCalibrateLevels.Name = "gboxCalibrateLevels"
    Me.gboxCalibrateLevels.Size = New System.Drawing.Size(288, 178)
    Me.gboxCalibrateLevels.TabIndex = 33
    Me.gboxCalibrateLevels.TabStop = False
    Me.gboxCalibrateLevels.Text = "Calibrate levels"
    Me.gboxCalibrateLevels.Visible = False
    '
    'btnResetLower
    '
    Me.btnResetLower.BackColor = System.Drawing.Color.White
    Me.btnResetLower.Enabled = False
    Me.btnResetLower.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnResetLower.Image = CType(resources.GetObject("btnResetLower.Image"), System.Drawing.Image)
    Me.btnResetLower.Location = New System.Drawing.Point(6, 117)
    Me.btnResetLower.Name = "btnResetLower"
    Me.btnResetLower.Size = New System.Drawing.Size(38, 24)
    Me.btnResetLower.TabIndex = 44
    Me.btnResetLower.UseVisualStyleBackColor = False
    '
    'btnResetUpper
    '
    Me.btnResetUpper.BackColor = System.Drawing.Color.White
    Me.btnResetUpper.Enabled = False
    Me.btnResetUpper.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnResetUpper.Image = CType(resources.GetObject("btnResetUpper.Image"), System.Drawing.Image)
    Me.btnResetUpper.Location = New System.Drawing.Point(6, 87)
    Me.btnResetUpper.Name = "btnResetUpper"
    Me.btnResetUpper.Size = New System.Drawing.Size(38, 24)
    Me.btnResetUpper.TabIndex = 43
    Me.btnResetUpper.UseVisualStyleBackColor = False
    '
    'btnResetNormal
    '
    Me.btnResetNormal.BackColor = System.Drawing.Color.White
    Me.btnResetNormal.Enabled = False
    Me.btnResetNormal.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnResetNormal.Image = CType(resources.GetObject("btnResetNormal.Image"), System.Drawing.Image)
    Me.btnResetNormal.Location = New System.Drawing.Point(6, 57)
    Me.btnResetNormal.Name = "btnResetNormal"
    Me.btnResetNormal.Size = New System.Drawing.Size(38, 24)
    Me.btnResetNormal.TabIndex = 42
    Me.btnResetNormal.UseVisualStyleBackColor = False
    '
    'btnSaveLowerLevel
    '
    Me.btnSaveLowerLevel.BackColor = System.Drawing.Color.White
    Me.btnSaveLowerLevel.Enabled = False
    Me.btnSaveLowerLevel.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnSaveLowerLevel.Location = New System.Drawing.Point(50, 117)
    Me.btnSaveLowerLevel.Name = "btnSaveLowerLevel"
    Me.btnSaveLowerLevel.Size = New System.Drawing.Size(209, 24)
    Me.btnSaveLowerLevel.TabIndex = 41
    Me.btnSaveLowerLevel.Text = "Save lower level"
    Me.btnSaveLowerLevel.UseVisualStyleBackColor = False
    '
    'btnStartCalibration
    '
    Me.btnStartCalibration.BackColor = System.Drawing.Color.White
    Me.btnStartCalibration.Enabled = False
    Me.btnStartCalibration.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnStartCalibration.Location = New System.Drawing.Point(50, 27)
    Me.btnStartCalibration.Name = "btnStartCalibration"
    Me.btnStartCalibration.Size = New System.Drawing.Size(209, 24)
    Me.btnStartCalibration.TabIndex = 37
    Me.btnStartCalibration.Text = "Start calibration"
    Me.btnStartCalibration.UseVisualStyleBackColor = False
    '
    'btnSaveNormalLevel
    '
    Me.btnSaveNormalLevel.BackColor = System.Drawing.Color.White
    Me.btnSaveNormalLevel.Enabled = False
    Me.btnSaveNormalLevel.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnSaveNormalLevel.Location = New System.Drawing.Point(50, 57)
    Me.btnSaveNormalLevel.Name = "btnSaveNormalLevel"
    Me.btnSaveNormalLevel.Size = New System.Drawing.Size(209, 24)
    Me.btnSaveNormalLevel.TabIndex = 38
    Me.btnSaveNormalLevel.Text = "Save normal level"
    Me.btnSaveNormalLevel.UseVisualStyleBackColor = False
    '
    'btnFinishCalibration
    '
    Me.btnFinishCalibration.BackColor = System.Drawing.Color.White
    Me.btnFinishCalibration.Enabled = False
    Me.btnFinishCalibration.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnFinishCalibration.Location = New System.Drawing.Point(50, 147)
    Me.btnFinishCalibration.Name = "btnFinishCalibration"
    Me.btnFinishCalibration.Size = New System.Drawing.Size(209, 24)
    Me.btnFinishCalibration.TabIndex = 40
    Me.btnFinishCalibration.Text = "Finish calibration"
    Me.btnFinishCalibration.UseVisualStyleBackColor = False
    '
    'btnSaveUpperLevel
    '
    Me.btnSaveUpperLevel.BackColor = System.Drawing.Color.White
    Me.btnSaveUpperLevel.Enabled = False
    Me.btnSaveUpperLevel.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnSaveUpperLevel.Location = New System.Drawing.Point(50, 87)
    Me.btnSaveUpperLevel.Name = "btnSaveUpperLevel"
    Me.btnSaveUpperLevel.Size = New System.Drawing.Size(209, 24)
    Me.btnSaveUpperLevel.TabIndex = 39
    Me.btnSaveUpperLevel.Text = "Save upper level"
    Me.btnSaveUpperLevel.UseVisualStyleBackColor = False
    '
    'richtxtSubHeader
    '
    Me.richtxtSubHeader.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.richtxtSubHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.richtxtSubHeader.ForeColor = System.Drawing.Color.Black
    Me.richtxtSubHeader.Location = New System.Drawing.Point(1120, 102)
    Me.richtxtSubHeader.Name = "richtxtSubHeader"
    Me.richtxtSubHeader.Size = New System.Drawing.Size(309, 66)
    Me.richtxtSubHeader.TabIndex = 44
    Me.richtxtSubHeader.Text = "Detailed Fault Information"
    '
    'gboxCalibrateKneeling
    '
    Me.gboxCalibrateKneeling.Controls.Add(Me.btnCalibrateKneeling)
    Me.gboxCalibrateKneeling.Controls.Add(Me.btnStartKneelingCalibration)
    Me.gboxCalibrateKneeling.Enabled = False
    Me.gboxCalibrateKneeling.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gboxCalibrateKneeling.ForeColor = System.Drawing.Color.SteelBlue
    Me.gboxCalibrateKneeling.Location = New System.Drawing.Point(1120, 267)
    Me.gboxCalibrateKneeling.Name = "gboxCalibrateKneeling"
    Me.gboxCalibrateKneeling.Size = New System.Drawing.Size(298, 54)
    Me.gboxCalibrateKneeling.TabIndex = 34
    Me.gboxCalibrateKneeling.TabStop = False
    Me.gboxCalibrateKneeling.Text = "Calibrate kneeling level"
    Me.gboxCalibrateKneeling.Visible = False
    '
    'btnCalibrateKneeling
    '
    Me.btnCalibrateKneeling.BackColor = System.Drawing.Color.White
    Me.btnCalibrateKneeling.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnCalibrateKneeling.Location = New System.Drawing.Point(6, 51)
    Me.btnCalibrateKneeling.Name = "btnCalibrateKneeling"
    Me.btnCalibrateKneeling.Size = New System.Drawing.Size(250, 24)
    Me.btnCalibrateKneeling.TabIndex = 38
    Me.btnCalibrateKneeling.Text = "Calibrate"
    Me.btnCalibrateKneeling.UseVisualStyleBackColor = False
    '
    'btnStartKneelingCalibration
    '
    Me.btnStartKneelingCalibration.BackColor = System.Drawing.Color.White
    Me.btnStartKneelingCalibration.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnStartKneelingCalibration.Location = New System.Drawing.Point(6, 21)
    Me.btnStartKneelingCalibration.Name = "btnStartKneelingCalibration"
    Me.btnStartKneelingCalibration.Size = New System.Drawing.Size(250, 24)
    Me.btnStartKneelingCalibration.TabIndex = 37
    Me.btnStartKneelingCalibration.Text = "Start calibration"
    Me.btnStartKneelingCalibration.UseVisualStyleBackColor = False
    '
    'gboxSaveLevels
    '
    Me.gboxSaveLevels.Controls.Add(Me.pnlUpper)
    Me.gboxSaveLevels.Controls.Add(Me.pnlNormal)
    Me.gboxSaveLevels.Controls.Add(Me.pnlLower)
    Me.gboxSaveLevels.Controls.Add(Me.Label43)
    Me.gboxSaveLevels.Controls.Add(Me.Label44)
    Me.gboxSaveLevels.Controls.Add(Me.Label45)
    Me.gboxSaveLevels.Controls.Add(Me.Label46)
    Me.gboxSaveLevels.Controls.Add(Me.Label49)
    Me.gboxSaveLevels.Controls.Add(Me.Label50)
    Me.gboxSaveLevels.Controls.Add(Me.Label51)
    Me.gboxSaveLevels.Controls.Add(Me.Label52)
    Me.gboxSaveLevels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.gboxSaveLevels.ForeColor = System.Drawing.Color.SteelBlue
    Me.gboxSaveLevels.Location = New System.Drawing.Point(22, 583)
    Me.gboxSaveLevels.Name = "gboxSaveLevels"
    Me.gboxSaveLevels.Size = New System.Drawing.Size(898, 116)
    Me.gboxSaveLevels.TabIndex = 43
    Me.gboxSaveLevels.TabStop = False
    Me.gboxSaveLevels.Text = "Calibration Save Levels (TimerTicks)"
    '
    'pnlUpper
    '
    Me.pnlUpper.Controls.Add(Me.Label4)
    Me.pnlUpper.Controls.Add(Me.lblUpperRearLeft)
    Me.pnlUpper.Controls.Add(Me.lblUpperLiftAxleLeft)
    Me.pnlUpper.Controls.Add(Me.lblUpperFrontRight)
    Me.pnlUpper.Controls.Add(Me.lblUpperFront)
    Me.pnlUpper.Controls.Add(Me.lblUpperRearRight)
    Me.pnlUpper.Controls.Add(Me.lblUpperFrontLeft)
    Me.pnlUpper.Controls.Add(Me.lblUpperLiftAxleRight)
    Me.pnlUpper.Controls.Add(Me.lblUpperLiftingBellows)
    Me.pnlUpper.Enabled = False
    Me.pnlUpper.Location = New System.Drawing.Point(6, 38)
    Me.pnlUpper.Name = "pnlUpper"
    Me.pnlUpper.Size = New System.Drawing.Size(874, 18)
    Me.pnlUpper.TabIndex = 45
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Black
    Me.Label4.Location = New System.Drawing.Point(5, 2)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(46, 16)
    Me.Label4.TabIndex = 15
    Me.Label4.Text = "Upper"
    '
    'lblUpperRearLeft
    '
    Me.lblUpperRearLeft.AutoSize = True
    Me.lblUpperRearLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperRearLeft.ForeColor = System.Drawing.Color.Black
    Me.lblUpperRearLeft.Location = New System.Drawing.Point(309, 0)
    Me.lblUpperRearLeft.Name = "lblUpperRearLeft"
    Me.lblUpperRearLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperRearLeft.TabIndex = 17
    Me.lblUpperRearLeft.Text = "..."
    '
    'lblUpperLiftAxleLeft
    '
    Me.lblUpperLiftAxleLeft.AutoSize = True
    Me.lblUpperLiftAxleLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperLiftAxleLeft.ForeColor = System.Drawing.Color.Black
    Me.lblUpperLiftAxleLeft.Location = New System.Drawing.Point(490, 0)
    Me.lblUpperLiftAxleLeft.Name = "lblUpperLiftAxleLeft"
    Me.lblUpperLiftAxleLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperLiftAxleLeft.TabIndex = 23
    Me.lblUpperLiftAxleLeft.Text = "..."
    Me.lblUpperLiftAxleLeft.Visible = False
    '
    'lblUpperFrontRight
    '
    Me.lblUpperFrontRight.AutoSize = True
    Me.lblUpperFrontRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperFrontRight.ForeColor = System.Drawing.Color.Black
    Me.lblUpperFrontRight.Location = New System.Drawing.Point(211, 0)
    Me.lblUpperFrontRight.Name = "lblUpperFrontRight"
    Me.lblUpperFrontRight.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperFrontRight.TabIndex = 16
    Me.lblUpperFrontRight.Text = "..."
    '
    'lblUpperFront
    '
    Me.lblUpperFront.AutoSize = True
    Me.lblUpperFront.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperFront.ForeColor = System.Drawing.Color.Black
    Me.lblUpperFront.Location = New System.Drawing.Point(57, 0)
    Me.lblUpperFront.Name = "lblUpperFront"
    Me.lblUpperFront.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperFront.TabIndex = 18
    Me.lblUpperFront.Text = "..."
    '
    'lblUpperRearRight
    '
    Me.lblUpperRearRight.AutoSize = True
    Me.lblUpperRearRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperRearRight.ForeColor = System.Drawing.Color.Black
    Me.lblUpperRearRight.Location = New System.Drawing.Point(395, 0)
    Me.lblUpperRearRight.Name = "lblUpperRearRight"
    Me.lblUpperRearRight.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperRearRight.TabIndex = 22
    Me.lblUpperRearRight.Text = "..."
    '
    'lblUpperFrontLeft
    '
    Me.lblUpperFrontLeft.AutoSize = True
    Me.lblUpperFrontLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperFrontLeft.ForeColor = System.Drawing.Color.Black
    Me.lblUpperFrontLeft.Location = New System.Drawing.Point(122, 0)
    Me.lblUpperFrontLeft.Name = "lblUpperFrontLeft"
    Me.lblUpperFrontLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperFrontLeft.TabIndex = 19
    Me.lblUpperFrontLeft.Text = "..."
    '
    'lblUpperLiftAxleRight
    '
    Me.lblUpperLiftAxleRight.AutoSize = True
    Me.lblUpperLiftAxleRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperLiftAxleRight.ForeColor = System.Drawing.Color.Black
    Me.lblUpperLiftAxleRight.Location = New System.Drawing.Point(618, 0)
    Me.lblUpperLiftAxleRight.Name = "lblUpperLiftAxleRight"
    Me.lblUpperLiftAxleRight.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperLiftAxleRight.TabIndex = 20
    Me.lblUpperLiftAxleRight.Text = "..."
    Me.lblUpperLiftAxleRight.Visible = False
    '
    'lblUpperLiftingBellows
    '
    Me.lblUpperLiftingBellows.AutoSize = True
    Me.lblUpperLiftingBellows.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUpperLiftingBellows.ForeColor = System.Drawing.Color.Black
    Me.lblUpperLiftingBellows.Location = New System.Drawing.Point(755, 0)
    Me.lblUpperLiftingBellows.Name = "lblUpperLiftingBellows"
    Me.lblUpperLiftingBellows.Size = New System.Drawing.Size(20, 16)
    Me.lblUpperLiftingBellows.TabIndex = 21
    Me.lblUpperLiftingBellows.Text = "..."
    Me.lblUpperLiftingBellows.Visible = False
    '
    'pnlNormal
    '
    Me.pnlNormal.Controls.Add(Me.Label3)
    Me.pnlNormal.Controls.Add(Me.lblNormalLiftAxleLeft)
    Me.pnlNormal.Controls.Add(Me.lblNormalRearLeft)
    Me.pnlNormal.Controls.Add(Me.lblNormalRearRight)
    Me.pnlNormal.Controls.Add(Me.lblNormalFrontRight)
    Me.pnlNormal.Controls.Add(Me.lblNormalLiftingBellows)
    Me.pnlNormal.Controls.Add(Me.lblNormalFront)
    Me.pnlNormal.Controls.Add(Me.lblNormalLiftAxleRight)
    Me.pnlNormal.Controls.Add(Me.lblNormalFrontLeft)
    Me.pnlNormal.Enabled = False
    Me.pnlNormal.Location = New System.Drawing.Point(6, 59)
    Me.pnlNormal.Name = "pnlNormal"
    Me.pnlNormal.Size = New System.Drawing.Size(874, 18)
    Me.pnlNormal.TabIndex = 44
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Black
    Me.Label3.Location = New System.Drawing.Point(-3, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(54, 16)
    Me.Label3.TabIndex = 14
    Me.Label3.Text = "Normal"
    '
    'lblNormalLiftAxleLeft
    '
    Me.lblNormalLiftAxleLeft.AutoSize = True
    Me.lblNormalLiftAxleLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalLiftAxleLeft.ForeColor = System.Drawing.Color.Black
    Me.lblNormalLiftAxleLeft.Location = New System.Drawing.Point(490, 0)
    Me.lblNormalLiftAxleLeft.Name = "lblNormalLiftAxleLeft"
    Me.lblNormalLiftAxleLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalLiftAxleLeft.TabIndex = 31
    Me.lblNormalLiftAxleLeft.Text = "..."
    Me.lblNormalLiftAxleLeft.Visible = False
    '
    'lblNormalRearLeft
    '
    Me.lblNormalRearLeft.AutoSize = True
    Me.lblNormalRearLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalRearLeft.ForeColor = System.Drawing.Color.Black
    Me.lblNormalRearLeft.Location = New System.Drawing.Point(309, 0)
    Me.lblNormalRearLeft.Name = "lblNormalRearLeft"
    Me.lblNormalRearLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalRearLeft.TabIndex = 25
    Me.lblNormalRearLeft.Text = "..."
    '
    'lblNormalRearRight
    '
    Me.lblNormalRearRight.AutoSize = True
    Me.lblNormalRearRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalRearRight.ForeColor = System.Drawing.Color.Black
    Me.lblNormalRearRight.Location = New System.Drawing.Point(395, 0)
    Me.lblNormalRearRight.Name = "lblNormalRearRight"
    Me.lblNormalRearRight.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalRearRight.TabIndex = 30
    Me.lblNormalRearRight.Text = "..."
    '
    'lblNormalFrontRight
    '
    Me.lblNormalFrontRight.AutoSize = True
    Me.lblNormalFrontRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalFrontRight.ForeColor = System.Drawing.Color.Black
    Me.lblNormalFrontRight.Location = New System.Drawing.Point(211, 0)
    Me.lblNormalFrontRight.Name = "lblNormalFrontRight"
    Me.lblNormalFrontRight.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalFrontRight.TabIndex = 24
    Me.lblNormalFrontRight.Text = "..."
    '
    'lblNormalLiftingBellows
    '
    Me.lblNormalLiftingBellows.AutoSize = True
    Me.lblNormalLiftingBellows.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalLiftingBellows.ForeColor = System.Drawing.Color.Black
    Me.lblNormalLiftingBellows.Location = New System.Drawing.Point(755, 0)
    Me.lblNormalLiftingBellows.Name = "lblNormalLiftingBellows"
    Me.lblNormalLiftingBellows.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalLiftingBellows.TabIndex = 29
    Me.lblNormalLiftingBellows.Text = "..."
    Me.lblNormalLiftingBellows.Visible = False
    '
    'lblNormalFront
    '
    Me.lblNormalFront.AutoSize = True
    Me.lblNormalFront.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalFront.ForeColor = System.Drawing.Color.Black
    Me.lblNormalFront.Location = New System.Drawing.Point(57, 0)
    Me.lblNormalFront.Name = "lblNormalFront"
    Me.lblNormalFront.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalFront.TabIndex = 26
    Me.lblNormalFront.Text = "..."
    '
    'lblNormalLiftAxleRight
    '
    Me.lblNormalLiftAxleRight.AutoSize = True
    Me.lblNormalLiftAxleRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalLiftAxleRight.ForeColor = System.Drawing.Color.Black
    Me.lblNormalLiftAxleRight.Location = New System.Drawing.Point(618, 0)
    Me.lblNormalLiftAxleRight.Name = "lblNormalLiftAxleRight"
    Me.lblNormalLiftAxleRight.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalLiftAxleRight.TabIndex = 28
    Me.lblNormalLiftAxleRight.Text = "..."
    Me.lblNormalLiftAxleRight.Visible = False
    '
    'lblNormalFrontLeft
    '
    Me.lblNormalFrontLeft.AutoSize = True
    Me.lblNormalFrontLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNormalFrontLeft.ForeColor = System.Drawing.Color.Black
    Me.lblNormalFrontLeft.Location = New System.Drawing.Point(122, 0)
    Me.lblNormalFrontLeft.Name = "lblNormalFrontLeft"
    Me.lblNormalFrontLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblNormalFrontLeft.TabIndex = 27
    Me.lblNormalFrontLeft.Text = "..."
    '
    'pnlLower
    '
    Me.pnlLower.Controls.Add(Me.lblLowerLiftAxleLeft)
    Me.pnlLower.Controls.Add(Me.Label15)
    Me.pnlLower.Controls.Add(Me.lblLowerRearRight)
    Me.pnlLower.Controls.Add(Me.lblLowerRearLeft)
    Me.pnlLower.Controls.Add(Me.lblLowerLiftingBellows)
    Me.pnlLower.Controls.Add(Me.lblLowerFrontRight)
    Me.pnlLower.Controls.Add(Me.lblLowerLiftAxleRight)
    Me.pnlLower.Controls.Add(Me.lblLowerFront)
    Me.pnlLower.Controls.Add(Me.lblLowerFrontLeft)
    Me.pnlLower.Enabled = False
    Me.pnlLower.Location = New System.Drawing.Point(6, 80)
    Me.pnlLower.Name = "pnlLower"
    Me.pnlLower.Size = New System.Drawing.Size(874, 18)
    Me.pnlLower.TabIndex = 43
    '
    'lblLowerLiftAxleLeft
    '
    Me.lblLowerLiftAxleLeft.AutoSize = True
    Me.lblLowerLiftAxleLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerLiftAxleLeft.ForeColor = System.Drawing.Color.Black
    Me.lblLowerLiftAxleLeft.Location = New System.Drawing.Point(490, 0)
    Me.lblLowerLiftAxleLeft.Name = "lblLowerLiftAxleLeft"
    Me.lblLowerLiftAxleLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerLiftAxleLeft.TabIndex = 39
    Me.lblLowerLiftAxleLeft.Text = "..."
    Me.lblLowerLiftAxleLeft.Visible = False
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.Black
    Me.Label15.Location = New System.Drawing.Point(3, 0)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(48, 16)
    Me.Label15.TabIndex = 16
    Me.Label15.Text = "Lower"
    '
    'lblLowerRearRight
    '
    Me.lblLowerRearRight.AutoSize = True
    Me.lblLowerRearRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerRearRight.ForeColor = System.Drawing.Color.Black
    Me.lblLowerRearRight.Location = New System.Drawing.Point(395, 0)
    Me.lblLowerRearRight.Name = "lblLowerRearRight"
    Me.lblLowerRearRight.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerRearRight.TabIndex = 38
    Me.lblLowerRearRight.Text = "..."
    '
    'lblLowerRearLeft
    '
    Me.lblLowerRearLeft.AutoSize = True
    Me.lblLowerRearLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerRearLeft.ForeColor = System.Drawing.Color.Black
    Me.lblLowerRearLeft.Location = New System.Drawing.Point(309, 0)
    Me.lblLowerRearLeft.Name = "lblLowerRearLeft"
    Me.lblLowerRearLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerRearLeft.TabIndex = 33
    Me.lblLowerRearLeft.Text = "..."
    '
    'lblLowerLiftingBellows
    '
    Me.lblLowerLiftingBellows.AutoSize = True
    Me.lblLowerLiftingBellows.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerLiftingBellows.ForeColor = System.Drawing.Color.Black
    Me.lblLowerLiftingBellows.Location = New System.Drawing.Point(755, 0)
    Me.lblLowerLiftingBellows.Name = "lblLowerLiftingBellows"
    Me.lblLowerLiftingBellows.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerLiftingBellows.TabIndex = 37
    Me.lblLowerLiftingBellows.Text = "..."
    Me.lblLowerLiftingBellows.Visible = False
    '
    'lblLowerFrontRight
    '
    Me.lblLowerFrontRight.AutoSize = True
    Me.lblLowerFrontRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerFrontRight.ForeColor = System.Drawing.Color.Black
    Me.lblLowerFrontRight.Location = New System.Drawing.Point(211, 0)
    Me.lblLowerFrontRight.Name = "lblLowerFrontRight"
    Me.lblLowerFrontRight.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerFrontRight.TabIndex = 32
    Me.lblLowerFrontRight.Text = "..."
    '
    'lblLowerLiftAxleRight
    '
    Me.lblLowerLiftAxleRight.AutoSize = True
    Me.lblLowerLiftAxleRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerLiftAxleRight.ForeColor = System.Drawing.Color.Black
    Me.lblLowerLiftAxleRight.Location = New System.Drawing.Point(618, 0)
    Me.lblLowerLiftAxleRight.Name = "lblLowerLiftAxleRight"
    Me.lblLowerLiftAxleRight.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerLiftAxleRight.TabIndex = 36
    Me.lblLowerLiftAxleRight.Text = "..."
    Me.lblLowerLiftAxleRight.Visible = False
    '
    'lblLowerFront
    '
    Me.lblLowerFront.AutoSize = True
    Me.lblLowerFront.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerFront.ForeColor = System.Drawing.Color.Black
    Me.lblLowerFront.Location = New System.Drawing.Point(57, 0)
    Me.lblLowerFront.Name = "lblLowerFront"
    Me.lblLowerFront.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerFront.TabIndex = 34
    Me.lblLowerFront.Text = "..."
    '
    'lblLowerFrontLeft
    '
    Me.lblLowerFrontLeft.AutoSize = True
    Me.lblLowerFrontLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLowerFrontLeft.ForeColor = System.Drawing.Color.Black
    Me.lblLowerFrontLeft.Location = New System.Drawing.Point(122, 0)
    Me.lblLowerFrontLeft.Name = "lblLowerFrontLeft"
    Me.lblLowerFrontLeft.Size = New System.Drawing.Size(20, 16)
    Me.lblLowerFrontLeft.TabIndex = 35
    Me.lblLowerFrontLeft.Text = "..."
    '
    'Label43
    '
    Me.Label43.AutoSize = True
    Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label43.ForeColor = System.Drawing.Color.Black
    Me.Label43.Location = New System.Drawing.Point(496, 18)
    Me.Label43.Name = "Label43"
    Me.Label43.Size = New System.Drawing.Size(109, 16)
    Me.Label43.TabIndex = 13
    Me.Label43.Text = "Lifting Axle Left"
    Me.Label43.Visible = False
    '
    'Label44
    '
    Me.Label44.AutoSize = True
    Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label44.ForeColor = System.Drawing.Color.Black
    Me.Label44.Location = New System.Drawing.Point(624, 18)
    Me.Label44.Name = "Label44"
    Me.Label44.Size = New System.Drawing.Size(118, 16)
    Me.Label44.TabIndex = 12
    Me.Label44.Text = "Lifting Axle Right"
    Me.Label44.Visible = False
    '
    'Label45
    '
    Me.Label45.AutoSize = True
    Me.Label45.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label45.ForeColor = System.Drawing.Color.Black
    Me.Label45.Location = New System.Drawing.Point(761, 18)
    Me.Label45.Name = "Label45"
    Me.Label45.Size = New System.Drawing.Size(102, 16)
    Me.Label45.TabIndex = 11
    Me.Label45.Text = "Lifting Bellows"
    Me.Label45.Visible = False
    '
    'Label46
    '
    Me.Label46.AutoSize = True
    Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label46.ForeColor = System.Drawing.Color.Black
    Me.Label46.Location = New System.Drawing.Point(217, 18)
    Me.Label46.Name = "Label46"
    Me.Label46.Size = New System.Drawing.Size(78, 16)
    Me.Label46.TabIndex = 10
    Me.Label46.Text = "Front Right"
    '
    'Label49
    '
    Me.Label49.AutoSize = True
    Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label49.ForeColor = System.Drawing.Color.Black
    Me.Label49.Location = New System.Drawing.Point(401, 18)
    Me.Label49.Name = "Label49"
    Me.Label49.Size = New System.Drawing.Size(75, 16)
    Me.Label49.TabIndex = 9
    Me.Label49.Text = "Rear Right"
    '
    'Label50
    '
    Me.Label50.AutoSize = True
    Me.Label50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label50.ForeColor = System.Drawing.Color.Black
    Me.Label50.Location = New System.Drawing.Point(315, 18)
    Me.Label50.Name = "Label50"
    Me.Label50.Size = New System.Drawing.Size(66, 16)
    Me.Label50.TabIndex = 8
    Me.Label50.Text = "Rear Left"
    '
    'Label51
    '
    Me.Label51.AutoSize = True
    Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label51.ForeColor = System.Drawing.Color.Black
    Me.Label51.Location = New System.Drawing.Point(128, 18)
    Me.Label51.Name = "Label51"
    Me.Label51.Size = New System.Drawing.Size(69, 16)
    Me.Label51.TabIndex = 7
    Me.Label51.Text = "Front Left"
    '
    'Label52
    '
    Me.Label52.AutoSize = True
    Me.Label52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label52.ForeColor = System.Drawing.Color.Black
    Me.Label52.Location = New System.Drawing.Point(63, 18)
    Me.Label52.Name = "Label52"
    Me.Label52.Size = New System.Drawing.Size(41, 16)
    Me.Label52.TabIndex = 6
    Me.Label52.Text = "Front"
    '
    'tmrCurrentData
    '
    Me.tmrCurrentData.Interval = 10
    '
    'tmrTesterPresent
    '
    Me.tmrTesterPresent.Interval = 1500
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(56, 78)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(138, 14)
    Me.Label18.TabIndex = 47
    Me.Label18.Text = "Select Activation Levels"
    '
    'btnExit
    '
    Me.btnExit.BackColor = System.Drawing.Color.SteelBlue
    Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExit.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.btnExit.Location = New System.Drawing.Point(949, 673)
    Me.btnExit.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(81, 26)
    Me.btnExit.TabIndex = 50
    Me.btnExit.TabStop = False
    Me.btnExit.Text = "Exit"
    Me.btnExit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.RadioButton1)
    Me.GroupBox4.Controls.Add(Me.RadioButton2)
    Me.GroupBox4.Enabled = False
    Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox4.ForeColor = System.Drawing.Color.SteelBlue
    Me.GroupBox4.Location = New System.Drawing.Point(1120, 194)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(298, 50)
    Me.GroupBox4.TabIndex = 39
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Calibration Type"
    Me.GroupBox4.Visible = False
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Checked = True
    Me.RadioButton1.Location = New System.Drawing.Point(8, 47)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(174, 20)
    Me.RadioButton1.TabIndex = 1
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "Three-Point Calibration"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(8, 21)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(163, 20)
    Me.RadioButton2.TabIndex = 0
    Me.RadioButton2.Text = "One-Point Calibration"
    Me.RadioButton2.UseVisualStyleBackColor = True
    Me.RadioButton2.Visible = False
    '
    'btnSteps
    '
    Me.btnSteps.BackColor = System.Drawing.Color.White
    Me.btnSteps.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSteps.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnSteps.Location = New System.Drawing.Point(275, 416)
    Me.btnSteps.Name = "btnSteps"
    Me.btnSteps.Size = New System.Drawing.Size(235, 96)
    Me.btnSteps.TabIndex = 51
    Me.btnSteps.Text = "START HEIGHT CALIBRATION"
    Me.btnSteps.UseVisualStyleBackColor = False
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.ForeColor = System.Drawing.Color.Black
    Me.Label16.Location = New System.Drawing.Point(0, 11)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(96, 24)
    Me.Label16.TabIndex = 52
    Me.Label16.Text = "STATUS:"
    '
    'lblStatus
    '
    Me.lblStatus.AutoSize = True
    Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblStatus.ForeColor = System.Drawing.Color.Black
    Me.lblStatus.Location = New System.Drawing.Point(133, 12)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(171, 24)
    Me.lblStatus.TabIndex = 53
    Me.lblStatus.Text = "Calibration Status"
    '
    'btnPressureCal
    '
    Me.btnPressureCal.BackColor = System.Drawing.Color.White
    Me.btnPressureCal.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPressureCal.ForeColor = System.Drawing.Color.SteelBlue
    Me.btnPressureCal.Location = New System.Drawing.Point(546, 416)
    Me.btnPressureCal.Name = "btnPressureCal"
    Me.btnPressureCal.Size = New System.Drawing.Size(235, 96)
    Me.btnPressureCal.TabIndex = 54
    Me.btnPressureCal.Text = "START PRESSURE CALIBRATION"
    Me.btnPressureCal.UseVisualStyleBackColor = False
    '
    'picExit
    '
    Me.picExit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.picExit.Cursor = System.Windows.Forms.Cursors.Hand
    Me.picExit.Image = CType(resources.GetObject("picExit.Image"), System.Drawing.Image)
    Me.picExit.Location = New System.Drawing.Point(963, 612)
    Me.picExit.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
    Me.picExit.Name = "picExit"
    Me.picExit.Size = New System.Drawing.Size(55, 55)
    Me.picExit.TabIndex = 49
    Me.picExit.TabStop = False
    '
    'frmCalibrate
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(1051, 726)
    Me.Controls.Add(Me.cmbActivationTime)
    Me.Controls.Add(Me.btnPressureCal)
    Me.Controls.Add(Me.lblStatus)
    Me.Controls.Add(Me.Label16)
    Me.Controls.Add(Me.btnSteps)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.picExit)
    Me.Controls.Add(Me.richtxtSubHeader)
    Me.Controls.Add(Me.Label18)
    Me.Controls.Add(Me.gboxSaveLevels)
    Me.Controls.Add(Me.GroupBox4)
    Me.Controls.Add(Me.gboxCalibrateKneeling)
    Me.Controls.Add(Me.gboxCalibrateLevels)
    Me.Controls.Add(Me.gboxActivateLevels)
    Me.Controls.Add(Me.gboxCurrentReadings)
    Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(161, Byte), Integer))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximumSize = New System.Drawing.Size(1059, 753)
    Me.MinimumSize = New System.Drawing.Size(1059, 753)
    Me.Name = "frmCalibrate"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Calibrate Height Sensors"
    Me.gboxCurrentReadings.ResumeLayout(False)
    Me.gboxCurrentReadings.PerformLayout()
    Me.gboxActivateLevels.ResumeLayout(False)
    Me.gboxActivateLevels.PerformLayout()
    Me.gboxCalibrateLevels.ResumeLayout(False)
    Me.gboxCalibrateKneeling.ResumeLayout(False)
    Me.gboxSaveLevels.ResumeLayout(False)
    Me.gboxSaveLevels.PerformLayout()
    Me.pnlUpper.ResumeLayout(False)
    Me.pnlUpper.PerformLayout()
    Me.pnlNormal.ResumeLayout(False)
    Me.pnlNormal.PerformLayout()
    Me.pnlLower.ResumeLayout(False)
    Me.pnlLower.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
