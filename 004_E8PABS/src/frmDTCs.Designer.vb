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
        Me.lblError = New System.Windows.Forms.Label
        Me.lblFailureName = New System.Windows.Forms.Label
        Me.lblNameofFailure = New System.Windows.Forms.Label
        Me.lblSPN = New System.Windows.Forms.Label
        Me.lblFMI = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.lblReportFilePath = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNumActive = New System.Windows.Forms.Label
        Me.lblNumStored = New System.Windows.Forms.Label
        Me.LabelHdr = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ListDTCs
        '
        Me.ListDTCs.BackColor = System.Drawing.Color.White
        Me.ListDTCs.FormattingEnabled = True
        Me.ListDTCs.HorizontalScrollbar = True
        Me.ListDTCs.Location = New System.Drawing.Point(54, 163)
        Me.ListDTCs.Name = "ListDTCs"
        Me.ListDTCs.Size = New System.Drawing.Size(707, 173)
        Me.ListDTCs.TabIndex = 0
        '
        'btnOutput
        '
        Me.btnOutput.BackColor = System.Drawing.Color.White
        Me.btnOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOutput.Location = New System.Drawing.Point(102, 453)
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
        Me.btnClearFaults.Location = New System.Drawing.Point(326, 453)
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
        Me.btnClose.Location = New System.Drawing.Point(556, 453)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(156, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.White
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(51, 139)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(43, 13)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status"
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.BackColor = System.Drawing.Color.White
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.Location = New System.Drawing.Point(340, 139)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(34, 13)
        Me.lblError.TabIndex = 6
        Me.lblError.Text = "Error"
        '
        'lblFailureName
        '
        Me.lblFailureName.AutoSize = True
        Me.lblFailureName.BackColor = System.Drawing.Color.White
        Me.lblFailureName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFailureName.Location = New System.Drawing.Point(72, 365)
        Me.lblFailureName.Name = "lblFailureName"
        Me.lblFailureName.Size = New System.Drawing.Size(75, 13)
        Me.lblFailureName.TabIndex = 7
        Me.lblFailureName.Text = "Description:"
        '
        'lblNameofFailure
        '
        Me.lblNameofFailure.AutoSize = True
        Me.lblNameofFailure.BackColor = System.Drawing.Color.White
        Me.lblNameofFailure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNameofFailure.ForeColor = System.Drawing.Color.Blue
        Me.lblNameofFailure.Location = New System.Drawing.Point(159, 364)
        Me.lblNameofFailure.Name = "lblNameofFailure"
        Me.lblNameofFailure.Size = New System.Drawing.Size(0, 13)
        Me.lblNameofFailure.TabIndex = 8
        '
        'lblSPN
        '
        Me.lblSPN.AutoSize = True
        Me.lblSPN.BackColor = System.Drawing.Color.White
        Me.lblSPN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPN.Location = New System.Drawing.Point(149, 139)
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
        Me.lblFMI.Location = New System.Drawing.Point(244, 139)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 70)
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
        Me.Label2.Location = New System.Drawing.Point(342, 70)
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
        Me.lblNumActive.Location = New System.Drawing.Point(217, 70)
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
        Me.lblNumStored.Location = New System.Drawing.Point(505, 70)
        Me.lblNumStored.Name = "lblNumStored"
        Me.lblNumStored.Size = New System.Drawing.Size(15, 13)
        Me.lblNumStored.TabIndex = 15
        Me.lblNumStored.Text = "#"
        '
        'LabelHdr
        '
        Me.LabelHdr.AutoSize = True
        Me.LabelHdr.BackColor = System.Drawing.Color.Blue
        Me.LabelHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHdr.ForeColor = System.Drawing.Color.White
        Me.LabelHdr.Location = New System.Drawing.Point(53, 21)
        Me.LabelHdr.Name = "LabelHdr"
        Me.LabelHdr.Size = New System.Drawing.Size(708, 25)
        Me.LabelHdr.TabIndex = 22
        Me.LabelHdr.Text = "                         Diagnostic Trouble Codes (DTCs)                        "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(294, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Count"
        '
        'frmDTCs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(817, 524)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelHdr)
        Me.Controls.Add(Me.lblNumStored)
        Me.Controls.Add(Me.lblNumActive)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblReportFilePath)
        Me.Controls.Add(Me.lblFMI)
        Me.Controls.Add(Me.lblSPN)
        Me.Controls.Add(Me.lblNameofFailure)
        Me.Controls.Add(Me.lblFailureName)
        Me.Controls.Add(Me.lblError)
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
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents lblFailureName As System.Windows.Forms.Label
    Friend WithEvents lblNameofFailure As System.Windows.Forms.Label
    Friend WithEvents lblSPN As System.Windows.Forms.Label
    Friend WithEvents lblFMI As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblReportFilePath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNumActive As System.Windows.Forms.Label
    Friend WithEvents lblNumStored As System.Windows.Forms.Label
    Friend WithEvents LabelHdr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
