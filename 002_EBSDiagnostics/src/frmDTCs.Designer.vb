<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDTCs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDTCs))
        Me.ListDTCs = New System.Windows.Forms.ListBox
        Me.btnOutput = New System.Windows.Forms.Button
        Me.btnClearFaults = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblFailureName = New System.Windows.Forms.Label
        Me.lblNameofFailure = New System.Windows.Forms.Label
        Me.lblSPN = New System.Windows.Forms.Label
        Me.lblFMI = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblReportFilePath = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNumActive = New System.Windows.Forms.Label
        Me.lblNumStored = New System.Windows.Forms.Label
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ListDTCs
        '
        Me.ListDTCs.BackColor = System.Drawing.Color.White
        Me.ListDTCs.FormattingEnabled = True
        Me.ListDTCs.HorizontalScrollbar = True
        Me.ListDTCs.Location = New System.Drawing.Point(12, 143)
        Me.ListDTCs.Name = "ListDTCs"
        Me.ListDTCs.Size = New System.Drawing.Size(795, 173)
        Me.ListDTCs.TabIndex = 0
        '
        'btnOutput
        '
        Me.btnOutput.BackColor = System.Drawing.Color.White
        Me.btnOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOutput.Location = New System.Drawing.Point(32, 532)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(156, 24)
        Me.btnOutput.TabIndex = 1
        Me.btnOutput.Text = "Generate DTC Report"
        Me.btnOutput.UseVisualStyleBackColor = False
        '
        'btnClearFaults
        '
        Me.btnClearFaults.BackColor = System.Drawing.Color.White
        Me.btnClearFaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFaults.Location = New System.Drawing.Point(328, 532)
        Me.btnClearFaults.Name = "btnClearFaults"
        Me.btnClearFaults.Size = New System.Drawing.Size(156, 24)
        Me.btnClearFaults.TabIndex = 2
        Me.btnClearFaults.Text = "Clear DTCs"
        Me.btnClearFaults.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(624, 532)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(156, 24)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.White
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(9, 116)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(43, 13)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status"
        '
        'lblFailureName
        '
        Me.lblFailureName.AutoSize = True
        Me.lblFailureName.BackColor = System.Drawing.Color.White
        Me.lblFailureName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFailureName.Location = New System.Drawing.Point(9, 322)
        Me.lblFailureName.Name = "lblFailureName"
        Me.lblFailureName.Size = New System.Drawing.Size(85, 13)
        Me.lblFailureName.TabIndex = 7
        Me.lblFailureName.Text = "Repair Guide:"
        '
        'lblNameofFailure
        '
        Me.lblNameofFailure.AutoSize = True
        Me.lblNameofFailure.BackColor = System.Drawing.Color.White
        Me.lblNameofFailure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameofFailure.ForeColor = System.Drawing.Color.Blue
        Me.lblNameofFailure.Location = New System.Drawing.Point(159, 341)
        Me.lblNameofFailure.Name = "lblNameofFailure"
        Me.lblNameofFailure.Size = New System.Drawing.Size(0, 13)
        Me.lblNameofFailure.TabIndex = 8
        '
        'lblSPN
        '
        Me.lblSPN.AutoSize = True
        Me.lblSPN.BackColor = System.Drawing.Color.White
        Me.lblSPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPN.Location = New System.Drawing.Point(106, 116)
        Me.lblSPN.Name = "lblSPN"
        Me.lblSPN.Size = New System.Drawing.Size(32, 13)
        Me.lblSPN.TabIndex = 9
        Me.lblSPN.Text = "SPN"
        '
        'lblFMI
        '
        Me.lblFMI.AutoSize = True
        Me.lblFMI.BackColor = System.Drawing.Color.White
        Me.lblFMI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMI.Location = New System.Drawing.Point(199, 116)
        Me.lblFMI.Name = "lblFMI"
        Me.lblFMI.Size = New System.Drawing.Size(28, 13)
        Me.lblFMI.TabIndex = 10
        Me.lblFMI.Text = "FMI"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.Title = "Generate Fault Report"
        '
        'lblReportFilePath
        '
        Me.lblReportFilePath.AutoSize = True
        Me.lblReportFilePath.BackColor = System.Drawing.Color.White
        Me.lblReportFilePath.ForeColor = System.Drawing.Color.Blue
        Me.lblReportFilePath.Location = New System.Drawing.Point(26, 489)
        Me.lblReportFilePath.Name = "lblReportFilePath"
        Me.lblReportFilePath.Size = New System.Drawing.Size(0, 13)
        Me.lblReportFilePath.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(251, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "System/State"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Number of Active DTCs:   "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(342, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Number of Stored DTCs:   "
        '
        'lblNumActive
        '
        Me.lblNumActive.AutoSize = True
        Me.lblNumActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumActive.ForeColor = System.Drawing.Color.Blue
        Me.lblNumActive.Location = New System.Drawing.Point(217, 47)
        Me.lblNumActive.Name = "lblNumActive"
        Me.lblNumActive.Size = New System.Drawing.Size(15, 13)
        Me.lblNumActive.TabIndex = 14
        Me.lblNumActive.Text = "#"
        '
        'lblNumStored
        '
        Me.lblNumStored.AutoSize = True
        Me.lblNumStored.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumStored.ForeColor = System.Drawing.Color.Blue
        Me.lblNumStored.Location = New System.Drawing.Point(505, 47)
        Me.lblNumStored.Name = "lblNumStored"
        Me.lblNumStored.Size = New System.Drawing.Size(15, 13)
        Me.lblNumStored.TabIndex = 15
        Me.lblNumStored.Text = "#"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 340)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(795, 165)
        Me.RichTextBox1.TabIndex = 18
        Me.RichTextBox1.Text = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label11.Location = New System.Drawing.Point(12, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(309, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Double click on fault to bring up detailed help screen"
        '
        'frmDTCs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(819, 596)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblNumStored)
        Me.Controls.Add(Me.lblNumActive)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblReportFilePath)
        Me.Controls.Add(Me.lblFMI)
        Me.Controls.Add(Me.lblSPN)
        Me.Controls.Add(Me.lblNameofFailure)
        Me.Controls.Add(Me.lblFailureName)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnClearFaults)
        Me.Controls.Add(Me.btnOutput)
        Me.Controls.Add(Me.ListDTCs)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDTCs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnostic Trouble Codes"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListDTCs As System.Windows.Forms.ListBox
    Friend WithEvents btnOutput As System.Windows.Forms.Button
    Friend WithEvents btnClearFaults As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblFailureName As System.Windows.Forms.Label
    Friend WithEvents lblNameofFailure As System.Windows.Forms.Label
    Friend WithEvents lblSPN As System.Windows.Forms.Label
    Friend WithEvents lblFMI As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblReportFilePath As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNumActive As System.Windows.Forms.Label
    Friend WithEvents lblNumStored As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
