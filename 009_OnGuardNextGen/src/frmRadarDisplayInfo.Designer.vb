<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRadarDisplayInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRadarDisplayInfo))
        Me.btnSWID = New System.Windows.Forms.Button
        Me.txtData = New System.Windows.Forms.TextBox
        Me.btnCompID = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnSWID
        '
        Me.btnSWID.Location = New System.Drawing.Point(88, 100)
        Me.btnSWID.Name = "btnSWID"
        Me.btnSWID.Size = New System.Drawing.Size(93, 47)
        Me.btnSWID.TabIndex = 0
        Me.btnSWID.Text = "Software ID"
        Me.btnSWID.UseVisualStyleBackColor = True
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(53, 270)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(353, 20)
        Me.txtData.TabIndex = 1
        '
        'btnCompID
        '
        Me.btnCompID.Location = New System.Drawing.Point(248, 100)
        Me.btnCompID.Name = "btnCompID"
        Me.btnCompID.Size = New System.Drawing.Size(93, 47)
        Me.btnCompID.TabIndex = 2
        Me.btnCompID.Text = "Component ID"
        Me.btnCompID.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(172, 183)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(93, 47)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "Clear Textbox"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'frmRadarDisplayInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(454, 378)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCompID)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.btnSWID)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRadarDisplayInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RadarDisplayInformation"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSWID As System.Windows.Forms.Button
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents btnCompID As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
End Class
