<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDTCLookup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDTCLookup))
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtSPN = New System.Windows.Forms.TextBox
        Me.txtFMI = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdFind = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboECUType = New System.Windows.Forms.ComboBox
        Me.cmdLookupMM = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(345, 208)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 41)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtSPN
        '
        Me.txtSPN.BackColor = System.Drawing.Color.LightGray
        Me.txtSPN.Location = New System.Drawing.Point(184, 124)
        Me.txtSPN.Name = "txtSPN"
        Me.txtSPN.Size = New System.Drawing.Size(93, 20)
        Me.txtSPN.TabIndex = 2
        '
        'txtFMI
        '
        Me.txtFMI.BackColor = System.Drawing.Color.LightGray
        Me.txtFMI.Location = New System.Drawing.Point(184, 169)
        Me.txtFMI.Name = "txtFMI"
        Me.txtFMI.Size = New System.Drawing.Size(93, 20)
        Me.txtFMI.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Enter SPN To Find"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Enter FMI To Find"
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.LightGray
        Me.cmdFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFind.Location = New System.Drawing.Point(345, 131)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(90, 41)
        Me.cmdFind.TabIndex = 6
        Me.cmdFind.Text = "&Lookup DTC"
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Enter ECU Type"
        '
        'cboECUType
        '
        Me.cboECUType.FormattingEnabled = True
        Me.cboECUType.Location = New System.Drawing.Point(184, 59)
        Me.cboECUType.Name = "cboECUType"
        Me.cboECUType.Size = New System.Drawing.Size(114, 21)
        Me.cboECUType.TabIndex = 11
        '
        'cmdLookupMM
        '
        Me.cmdLookupMM.BackColor = System.Drawing.Color.LightGray
        Me.cmdLookupMM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLookupMM.Location = New System.Drawing.Point(345, 59)
        Me.cmdLookupMM.Name = "cmdLookupMM"
        Me.cmdLookupMM.Size = New System.Drawing.Size(90, 41)
        Me.cmdLookupMM.TabIndex = 12
        Me.cmdLookupMM.Text = "&Maintenance Manual"
        Me.cmdLookupMM.UseVisualStyleBackColor = False
        '
        'frmDTCLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(511, 279)
        Me.Controls.Add(Me.cmdLookupMM)
        Me.Controls.Add(Me.cboECUType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFMI)
        Me.Controls.Add(Me.txtSPN)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDTCLookup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DTC and Maintenance Manual Lookup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtSPN As System.Windows.Forms.TextBox
    Friend WithEvents txtFMI As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboECUType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLookupMM As System.Windows.Forms.Button

End Class
