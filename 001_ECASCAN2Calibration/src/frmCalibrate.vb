' Declares the designer-managed half of a Windows Forms calibration form and the state it shares
' with the rest of the class. The constructor builds the controls through InitializeComponent, and
' Dispose releases the component container before handing off to the base form. The Friend
' WithEvents fields let handlers declared with Handles attach to the buttons, timers and other
' controls. The plain fields at the end are private state shared across the class's methods.
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCalibrate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field below is
    ''' Nothing and any access to one would fail.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), and
            ' only when it exists, so the finalizer path never touches it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnResetUpper As System.Windows.Forms.Button
    Friend WithEvents gboxSaveLevels As System.Windows.Forms.GroupBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Upper, Lower and Normal label groups each cover the same eight positions: front left,
    ''' front, front right, rear left, rear right, lift axle left, lift axle right and lifting
    ''' bellows.
    ''' </summary>
    Friend WithEvents lblUpperLiftAxleLeft As System.Windows.Forms.Label
    Friend WithEvents lblUpperRearRight As System.Windows.Forms.Label
    Friend WithEvents lblUpperLiftingBellows As System.Windows.Forms.Label
    Friend WithEvents lblUpperLiftAxleRight As System.Windows.Forms.Label
    Friend WithEvents lblUpperFrontLeft As System.Windows.Forms.Label
    Friend WithEvents lblUpperFront As System.Windows.Forms.Label
    Friend WithEvents lblUpperRearLeft As System.Windows.Forms.Label
    Friend WithEvents lblUpperFrontRight As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblLowerLiftAxleLeft As System.Windows.Forms.Label
    Friend WithEvents lblLowerRearRight As System.Windows.Forms.Label
    Friend WithEvents lblLowerLiftingBellows As System.Windows.Forms.Label
    Friend WithEvents lblLowerLiftAxleRight As System.Windows.Forms.Label
    Friend WithEvents lblLowerFrontLeft As System.Windows.Forms.Label
    Friend WithEvents lblLowerFront As System.Windows.Forms.Label
    Friend WithEvents lblLowerFrontRight As System.Windows.Forms.Label
    Friend WithEvents lblLowerRearLeft As System.Windows.Forms.Label
    Friend WithEvents lblNormalLiftAxleLeft As System.Windows.Forms.Label
    Friend WithEvents lblNormalRearRight As System.Windows.Forms.Label
    Friend WithEvents lblNormalLiftingBellows As System.Windows.Forms.Label
    Friend WithEvents lblNormalLiftAxleRight As System.Windows.Forms.Label
    Friend WithEvents lblNormalFrontLeft As System.Windows.Forms.Label
    Friend WithEvents lblNormalFront As System.Windows.Forms.Label
    Friend WithEvents lblNormalFrontRight As System.Windows.Forms.Label
    Friend WithEvents lblNormalRearLeft As System.Windows.Forms.Label
    ''' <summary>
    ''' One panel for each of the three level groups, named to match the label prefixes Lower, Upper
    ''' and Normal.
    ''' </summary>
    Friend WithEvents pnlLower As System.Windows.Forms.Panel
    Friend WithEvents pnlUpper As System.Windows.Forms.Panel
    Friend WithEvents pnlNormal As System.Windows.Forms.Panel
    Friend WithEvents richtxtSubHeader As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick handlers run on the UI thread and can update
    ''' the labels directly.
    ''' </summary>
    Friend WithEvents tmrCurrentData As System.Windows.Forms.Timer
    Friend WithEvents tmrTesterPresent As System.Windows.Forms.Timer
    Friend WithEvents btnActivateRearAxleRight As System.Windows.Forms.Button
    Friend WithEvents btnActivateRearAxleLeft As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents tmrValveActivation As System.Windows.Forms.Timer
    Friend WithEvents cmbActivationTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named like a button, btnExit is declared as a TextBox, so its handlers get TextBox
    ''' events and properties.
    ''' </summary>
    Friend WithEvents btnExit As System.Windows.Forms.TextBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnSteps As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnPressureCal As System.Windows.Forms.Button

    ''' <summary>
    ''' Class-level Dim fields are private; apart from nSleep, they start at False, 0 or Nothing.
    ''' </summary>
    Dim bRearSensorLeftOnly As Boolean
    Dim sValveStatus As String
    Dim nRet As Integer
    Dim bConnected As Boolean
    Dim nSleep As Integer = 100
    Dim actions As String
    ''' <summary>
    ''' Declaring the upper bound as 8 gives nine bytes, indexes 0 through 8, all zero until
    ''' written.
    ''' </summary>
    Dim ActivationBytes(8) As Byte
    Dim boolPrompted As Boolean
    Dim bchargeUp As Boolean
    Dim bVentUp As Boolean
    Dim ValveTimerActuations As Integer

End Class
