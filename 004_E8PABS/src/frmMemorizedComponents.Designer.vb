<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemorizedComponents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemorizedComponents))
        Me.Button1 = New System.Windows.Forms.Button
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkFADiff = New System.Windows.Forms.CheckBox
        Me.chkRADiff = New System.Windows.Forms.CheckBox
        Me.chkDBR = New System.Windows.Forms.CheckBox
        Me.chkTBV = New System.Windows.Forms.CheckBox
        Me.chkAux1 = New System.Windows.Forms.CheckBox
        Me.chkAux2 = New System.Windows.Forms.CheckBox
        Me.chkAux3 = New System.Windows.Forms.CheckBox
        Me.chkAux4 = New System.Windows.Forms.CheckBox
        Me.chkAux5 = New System.Windows.Forms.CheckBox
        Me.chkAux6 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(193, 414)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 27)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(22, 21)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(279, 25)
        Me.LabelHdr.TabIndex = 24
        Me.LabelHdr.Text = " Memorized Components "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkAux6)
        Me.GroupBox2.Controls.Add(Me.chkAux5)
        Me.GroupBox2.Controls.Add(Me.chkAux4)
        Me.GroupBox2.Controls.Add(Me.chkAux3)
        Me.GroupBox2.Controls.Add(Me.chkAux2)
        Me.GroupBox2.Controls.Add(Me.chkAux1)
        Me.GroupBox2.Controls.Add(Me.chkTBV)
        Me.GroupBox2.Controls.Add(Me.chkDBR)
        Me.GroupBox2.Controls.Add(Me.chkRADiff)
        Me.GroupBox2.Controls.Add(Me.chkFADiff)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(23, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 359)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        '
        'chkFADiff
        '
        Me.chkFADiff.AutoSize = True
        Me.chkFADiff.Location = New System.Drawing.Point(35, 30)
        Me.chkFADiff.Name = "chkFADiff"
        Me.chkFADiff.Size = New System.Drawing.Size(144, 17)
        Me.chkFADiff.TabIndex = 21
        Me.chkFADiff.Text = "Front Axle Diff Brake"
        Me.chkFADiff.UseVisualStyleBackColor = True
        '
        'chkRADiff
        '
        Me.chkRADiff.AutoSize = True
        Me.chkRADiff.Location = New System.Drawing.Point(35, 62)
        Me.chkRADiff.Name = "chkRADiff"
        Me.chkRADiff.Size = New System.Drawing.Size(142, 17)
        Me.chkRADiff.TabIndex = 22
        Me.chkRADiff.Text = "Rear Axle Diff Brake"
        Me.chkRADiff.UseVisualStyleBackColor = True
        '
        'chkDBR
        '
        Me.chkDBR.AutoSize = True
        Me.chkDBR.Location = New System.Drawing.Point(35, 94)
        Me.chkDBR.Name = "chkDBR"
        Me.chkDBR.Size = New System.Drawing.Size(113, 17)
        Me.chkDBR.TabIndex = 23
        Me.chkDBR.Text = "DBR (Retarder)"
        Me.chkDBR.UseVisualStyleBackColor = True
        '
        'chkTBV
        '
        Me.chkTBV.AutoSize = True
        Me.chkTBV.Location = New System.Drawing.Point(35, 126)
        Me.chkTBV.Name = "chkTBV"
        Me.chkTBV.Size = New System.Drawing.Size(135, 17)
        Me.chkTBV.TabIndex = 24
        Me.chkTBV.Text = "Trailer Brake Valve"
        Me.chkTBV.UseVisualStyleBackColor = True
        '
        'chkAux1
        '
        Me.chkAux1.AutoSize = True
        Me.chkAux1.Location = New System.Drawing.Point(35, 158)
        Me.chkAux1.Name = "chkAux1"
        Me.chkAux1.Size = New System.Drawing.Size(58, 17)
        Me.chkAux1.TabIndex = 25
        Me.chkAux1.Text = "Aux 1"
        Me.chkAux1.UseVisualStyleBackColor = True
        '
        'chkAux2
        '
        Me.chkAux2.AutoSize = True
        Me.chkAux2.Location = New System.Drawing.Point(35, 190)
        Me.chkAux2.Name = "chkAux2"
        Me.chkAux2.Size = New System.Drawing.Size(58, 17)
        Me.chkAux2.TabIndex = 26
        Me.chkAux2.Text = "Aux 2"
        Me.chkAux2.UseVisualStyleBackColor = True
        '
        'chkAux3
        '
        Me.chkAux3.AutoSize = True
        Me.chkAux3.Location = New System.Drawing.Point(35, 222)
        Me.chkAux3.Name = "chkAux3"
        Me.chkAux3.Size = New System.Drawing.Size(58, 17)
        Me.chkAux3.TabIndex = 27
        Me.chkAux3.Text = "Aux 3"
        Me.chkAux3.UseVisualStyleBackColor = True
        '
        'chkAux4
        '
        Me.chkAux4.AutoSize = True
        Me.chkAux4.Location = New System.Drawing.Point(35, 254)
        Me.chkAux4.Name = "chkAux4"
        Me.chkAux4.Size = New System.Drawing.Size(58, 17)
        Me.chkAux4.TabIndex = 28
        Me.chkAux4.Text = "Aux 4"
        Me.chkAux4.UseVisualStyleBackColor = True
        '
        'chkAux5
        '
        Me.chkAux5.AutoSize = True
        Me.chkAux5.Location = New System.Drawing.Point(35, 286)
        Me.chkAux5.Name = "chkAux5"
        Me.chkAux5.Size = New System.Drawing.Size(58, 17)
        Me.chkAux5.TabIndex = 29
        Me.chkAux5.Text = "Aux 5"
        Me.chkAux5.UseVisualStyleBackColor = True
        '
        'chkAux6
        '
        Me.chkAux6.AutoSize = True
        Me.chkAux6.Location = New System.Drawing.Point(35, 318)
        Me.chkAux6.Name = "chkAux6"
        Me.chkAux6.Size = New System.Drawing.Size(58, 17)
        Me.chkAux6.TabIndex = 30
        Me.chkAux6.Text = "Aux 6"
        Me.chkAux6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(58, 416)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "&Reset"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmMemorizedComponents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(329, 453)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMemorizedComponents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMemorizedComponents"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFADiff As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAux1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTBV As System.Windows.Forms.CheckBox
    Friend WithEvents chkDBR As System.Windows.Forms.CheckBox
    Friend WithEvents chkRADiff As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
