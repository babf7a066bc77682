<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEAP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEAP))
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabelHdr2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblMaxAirConsumption = New System.Windows.Forms.TextBox
        Me.lblPurgeActivations = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblMCPVRunTime = New System.Windows.Forms.TextBox
        Me.lblECURunTime = New System.Windows.Forms.TextBox
        Me.lblDryerRunTime = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblPumpEngLoaded = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblPumpEngUnloaded = New System.Windows.Forms.TextBox
        Me.lblIdleTime = New System.Windows.Forms.TextBox
        Me.lblRegenTime = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelHdr3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblPumpTime = New System.Windows.Forms.TextBox
        Me.lblIdleMode = New System.Windows.Forms.TextBox
        Me.lblPRActivations = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LabelHdr4 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblAirForwarded = New System.Windows.Forms.TextBox
        Me.lblAirDelivered = New System.Windows.Forms.TextBox
        Me.lblCartridgeRunTime = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdActivate = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdActivateAirDryer = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(710, 429)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(711, 105)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(126, 133)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'LabelHdr2
        '
        Me.LabelHdr2.AutoSize = True
        Me.LabelHdr2.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr2.ForeColor = System.Drawing.Color.White
        Me.LabelHdr2.Location = New System.Drawing.Point(371, 23)
        Me.LabelHdr2.Name = "LabelHdr2"
        Me.LabelHdr2.Size = New System.Drawing.Size(289, 25)
        Me.LabelHdr2.TabIndex = 27
        Me.LabelHdr2.Text = "  Run Time Accumulators  "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMaxAirConsumption)
        Me.GroupBox1.Controls.Add(Me.lblPurgeActivations)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblMCPVRunTime)
        Me.GroupBox1.Controls.Add(Me.lblECURunTime)
        Me.GroupBox1.Controls.Add(Me.lblDryerRunTime)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(371, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(291, 222)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        '
        'lblMaxAirConsumption
        '
        Me.lblMaxAirConsumption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblMaxAirConsumption.Location = New System.Drawing.Point(178, 180)
        Me.lblMaxAirConsumption.Name = "lblMaxAirConsumption"
        Me.lblMaxAirConsumption.Size = New System.Drawing.Size(98, 20)
        Me.lblMaxAirConsumption.TabIndex = 24
        '
        'lblPurgeActivations
        '
        Me.lblPurgeActivations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPurgeActivations.Location = New System.Drawing.Point(180, 141)
        Me.lblPurgeActivations.Name = "lblPurgeActivations"
        Me.lblPurgeActivations.Size = New System.Drawing.Size(96, 20)
        Me.lblPurgeActivations.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Maximum Air Consumption:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Purge Valve Activations:"
        '
        'lblMCPVRunTime
        '
        Me.lblMCPVRunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMCPVRunTime.Location = New System.Drawing.Point(180, 66)
        Me.lblMCPVRunTime.Name = "lblMCPVRunTime"
        Me.lblMCPVRunTime.Size = New System.Drawing.Size(96, 20)
        Me.lblMCPVRunTime.TabIndex = 20
        '
        'lblECURunTime
        '
        Me.lblECURunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblECURunTime.Location = New System.Drawing.Point(180, 28)
        Me.lblECURunTime.Name = "lblECURunTime"
        Me.lblECURunTime.Size = New System.Drawing.Size(96, 20)
        Me.lblECURunTime.TabIndex = 19
        '
        'lblDryerRunTime
        '
        Me.lblDryerRunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblDryerRunTime.Location = New System.Drawing.Point(180, 102)
        Me.lblDryerRunTime.Name = "lblDryerRunTime"
        Me.lblDryerRunTime.Size = New System.Drawing.Size(96, 20)
        Me.lblDryerRunTime.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Dryer Run Time:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "MCPV Run Time:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "ECU Run Time:"
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(39, 23)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(294, 25)
        Me.LabelHdr.TabIndex = 29
        Me.LabelHdr.Text = "   Customer Performance   "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.lblIdleTime)
        Me.GroupBox2.Controls.Add(Me.lblRegenTime)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(39, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 222)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.lblPumpEngLoaded)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.lblPumpEngUnloaded)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(258, 98)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Pump Time:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Engine Unloaded:"
        '
        'lblPumpEngLoaded
        '
        Me.lblPumpEngLoaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPumpEngLoaded.Location = New System.Drawing.Point(152, 62)
        Me.lblPumpEngLoaded.Name = "lblPumpEngLoaded"
        Me.lblPumpEngLoaded.Size = New System.Drawing.Size(89, 20)
        Me.lblPumpEngLoaded.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Engine Loaded:"
        '
        'lblPumpEngUnloaded
        '
        Me.lblPumpEngUnloaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPumpEngUnloaded.Location = New System.Drawing.Point(152, 23)
        Me.lblPumpEngUnloaded.Name = "lblPumpEngUnloaded"
        Me.lblPumpEngUnloaded.Size = New System.Drawing.Size(89, 20)
        Me.lblPumpEngUnloaded.TabIndex = 23
        '
        'lblIdleTime
        '
        Me.lblIdleTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdleTime.Location = New System.Drawing.Point(170, 66)
        Me.lblIdleTime.Name = "lblIdleTime"
        Me.lblIdleTime.Size = New System.Drawing.Size(89, 20)
        Me.lblIdleTime.TabIndex = 20
        '
        'lblRegenTime
        '
        Me.lblRegenTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegenTime.Location = New System.Drawing.Point(170, 28)
        Me.lblRegenTime.Name = "lblRegenTime"
        Me.lblRegenTime.Size = New System.Drawing.Size(89, 20)
        Me.lblRegenTime.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Idle Time:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Regeneration Time:"
        '
        'LabelHdr3
        '
        Me.LabelHdr3.AutoSize = True
        Me.LabelHdr3.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr3.ForeColor = System.Drawing.Color.White
        Me.LabelHdr3.Location = New System.Drawing.Point(39, 290)
        Me.LabelHdr3.Name = "LabelHdr3"
        Me.LabelHdr3.Size = New System.Drawing.Size(292, 25)
        Me.LabelHdr3.TabIndex = 31
        Me.LabelHdr3.Text = "       Compressor Data       "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblPumpTime)
        Me.GroupBox4.Controls.Add(Me.lblIdleMode)
        Me.GroupBox4.Controls.Add(Me.lblPRActivations)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(39, 309)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(292, 150)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        '
        'lblPumpTime
        '
        Me.lblPumpTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPumpTime.Location = New System.Drawing.Point(170, 66)
        Me.lblPumpTime.Name = "lblPumpTime"
        Me.lblPumpTime.Size = New System.Drawing.Size(89, 20)
        Me.lblPumpTime.TabIndex = 20
        '
        'lblIdleMode
        '
        Me.lblIdleMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdleMode.Location = New System.Drawing.Point(170, 28)
        Me.lblIdleMode.Name = "lblIdleMode"
        Me.lblIdleMode.Size = New System.Drawing.Size(89, 20)
        Me.lblIdleMode.TabIndex = 19
        '
        'lblPRActivations
        '
        Me.lblPRActivations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblPRActivations.Location = New System.Drawing.Point(170, 102)
        Me.lblPRActivations.Name = "lblPRActivations"
        Me.lblPRActivations.Size = New System.Drawing.Size(89, 20)
        Me.lblPRActivations.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "P/R Activations:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Pumping Time:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Idle Mode Time:"
        '
        'LabelHdr4
        '
        Me.LabelHdr4.AutoSize = True
        Me.LabelHdr4.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr4.ForeColor = System.Drawing.Color.White
        Me.LabelHdr4.Location = New System.Drawing.Point(371, 290)
        Me.LabelHdr4.Name = "LabelHdr4"
        Me.LabelHdr4.Size = New System.Drawing.Size(291, 25)
        Me.LabelHdr4.TabIndex = 33
        Me.LabelHdr4.Text = "        Dessicant Data         "
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblAirForwarded)
        Me.GroupBox5.Controls.Add(Me.lblAirDelivered)
        Me.GroupBox5.Controls.Add(Me.lblCartridgeRunTime)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(371, 309)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(291, 150)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        '
        'lblAirForwarded
        '
        Me.lblAirForwarded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirForwarded.Location = New System.Drawing.Point(180, 66)
        Me.lblAirForwarded.Name = "lblAirForwarded"
        Me.lblAirForwarded.Size = New System.Drawing.Size(96, 20)
        Me.lblAirForwarded.TabIndex = 20
        '
        'lblAirDelivered
        '
        Me.lblAirDelivered.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAirDelivered.Location = New System.Drawing.Point(180, 28)
        Me.lblAirDelivered.Name = "lblAirDelivered"
        Me.lblAirDelivered.Size = New System.Drawing.Size(96, 20)
        Me.lblAirDelivered.TabIndex = 19
        '
        'lblCartridgeRunTime
        '
        Me.lblCartridgeRunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCartridgeRunTime.Location = New System.Drawing.Point(180, 102)
        Me.lblCartridgeRunTime.Name = "lblCartridgeRunTime"
        Me.lblCartridgeRunTime.Size = New System.Drawing.Size(96, 20)
        Me.lblCartridgeRunTime.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Cartridge Run Time:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Air Forwarded:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Air Delivered:"
        '
        'cmdActivate
        '
        Me.cmdActivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActivate.Location = New System.Drawing.Point(711, 326)
        Me.cmdActivate.Name = "cmdActivate"
        Me.cmdActivate.Size = New System.Drawing.Size(135, 44)
        Me.cmdActivate.TabIndex = 35
        Me.cmdActivate.Text = "Activate Air &Compressor Solenoid"
        Me.cmdActivate.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Enabled = False
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(711, 290)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(135, 30)
        Me.cmdClear.TabIndex = 36
        Me.cmdClear.Text = "Clear &Accumulators"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(723, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 57)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "EAP"
        '
        'cmdActivateAirDryer
        '
        Me.cmdActivateAirDryer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActivateAirDryer.Location = New System.Drawing.Point(711, 378)
        Me.cmdActivateAirDryer.Name = "cmdActivateAirDryer"
        Me.cmdActivateAirDryer.Size = New System.Drawing.Size(135, 45)
        Me.cmdActivateAirDryer.TabIndex = 38
        Me.cmdActivateAirDryer.Text = "Activate Air &Dryer Solenoid"
        Me.cmdActivateAirDryer.UseVisualStyleBackColor = True
        '
        'frmEAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(878, 480)
        Me.Controls.Add(Me.cmdActivateAirDryer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdActivate)
        Me.Controls.Add(Me.LabelHdr4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.LabelHdr3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LabelHdr2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEAP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EAP - Electronic Air Processing"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelHdr2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMCPVRunTime As System.Windows.Forms.TextBox
    Friend WithEvents lblECURunTime As System.Windows.Forms.TextBox
    Friend WithEvents lblDryerRunTime As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMaxAirConsumption As System.Windows.Forms.TextBox
    Friend WithEvents lblPurgeActivations As System.Windows.Forms.TextBox
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPumpEngLoaded As System.Windows.Forms.TextBox
    Friend WithEvents lblPumpEngUnloaded As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblIdleTime As System.Windows.Forms.TextBox
    Friend WithEvents lblRegenTime As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelHdr3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPumpTime As System.Windows.Forms.TextBox
    Friend WithEvents lblIdleMode As System.Windows.Forms.TextBox
    Friend WithEvents lblPRActivations As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LabelHdr4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAirForwarded As System.Windows.Forms.TextBox
    Friend WithEvents lblAirDelivered As System.Windows.Forms.TextBox
    Friend WithEvents lblCartridgeRunTime As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdActivate As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdActivateAirDryer As System.Windows.Forms.Button
End Class
