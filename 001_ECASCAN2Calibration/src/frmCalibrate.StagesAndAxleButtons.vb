Imports ECAS_CAN2_Calibration.modAPIWrapper

Partial Public Class frmCalibrate
    Inherits System.Windows.Forms.Form

#Region "Calibration - Control Enabling/Disabling for Cal Status..."

    ''' <summary>
    ''' Enables/Disables controls based on which cal stage we are at.
    ''' </summary>
    ''' <param name="Stage">Current cal stage.</param>
    ''' <remarks></remarks>
    Public Sub EnableControlsForCalibration(ByVal Stage As String)

        ' The stage strings must match exactly, and an unknown string changes nothing. The stages
        ' run Start, Normal, Upper, Lower, Finish. Each one disables the button of the step just
        ' done and enables the next.
        Select Case Stage

            Case "Start"

                lblStatus.Text = "Calibrate NORMAL level and then save..."

                gboxActivateLevels.Enabled = True

                ' White is the unselected state that ActivateColor and the axle check test
                ' against. Charge and Vent therefore start this stage deselected.
                btnCharge.BackColor = Color.White
                btnVent.BackColor = Color.White

                btnStartCalibration.Enabled = False
                btnSaveNormalLevel.Enabled = True

                'TESTER
                btnSteps.Text = "SAVE NORMAL LEVEL"

                'Check to make sure that all needed options for each cal have been selected before beginning
                If btnActivateLiftingTagAxle.BackColor = Color.White Or btnActivateRearAxleMiddle.BackColor = Color.White Then

                    MsgBox("Verify that both REAR and LIFTING/TAG axles have been selected.")

                End If

            Case "Normal"

                lblStatus.Text = "Calibrate UPPER level and then save..."

                btnSaveNormalLevel.Enabled = False
                btnSaveUpperLevel.Enabled = True

                'TESTER
                btnSteps.Text = "SAVE UPPER LEVEL"

            Case "Upper"

                lblStatus.Text = "Calibrate LOWER level and then save..."

                btnSaveUpperLevel.Enabled = False
                btnSaveLowerLevel.Enabled = True

                'TESTER
                btnSteps.Text = "SAVE LOWER LEVEL"

            Case "Lower"

                lblStatus.Text = "Finish calibration..."

                btnSaveLowerLevel.Enabled = False
                btnFinishCalibration.Enabled = True

                'TESTER
                btnSteps.Text = "FINISH CALIBRATION"

            ' Finish leaves lblStatus and the btnSteps caption showing the Lower stage text.
            Case "Finish"

                btnFinishCalibration.Enabled = False
                btnStartCalibration.Enabled = True
                gboxActivateLevels.Enabled = False

                ' Grey is not White, so the first click on these buttons after Finish turns them
                ' White rather than SteelBlue.
                btnCharge.BackColor = Color.FromArgb(224, 224, 224)
                btnVent.BackColor = Color.FromArgb(224, 224, 224)

        End Select

    End Sub

    ''' <summary>
    ''' Begin calibration process here...
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnStartCalibration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartCalibration.Click

        Dim lngSecurityKey As UInt32 'security key
        Dim lngSeed As UInt32

        Dim bBCDCentury As Byte, bBCDMonth As Byte, bBCDYear As Byte, bBCDDay As Byte

        'Begin new diagnostic session (BOTH SUSPENSIONS)
        nRet = apiStartDiagSession(gnDiagSessionFlash)

        If nRet < 0 Then
            UpdateStatus("StartDiagSession Flash", nRet)
            GoTo CalibrationFailed
        End If

        'Request seed from ECU
        nRet = apiRequestSecurityAccess2B(1, lngSeed)

        If nRet < 0 Then
            UpdateStatus("RequestSecurityAccess2B", nRet)
            GoTo CalibrationFailed
        End If

        'Calc password from seed
        nRet = CalcPassword2Bytes(gnDiagSessionFlash, lngSeed, lngSecurityKey)

        ' Unlike the other steps, any nonzero result counts as failure here. The fixed code NO_RETURNCODE
        ' is reported in place of nRet.
        If nRet <> 0 Then
            UpdateStatus("CalcPassword2Bytes EOL ERROR", NO_RETURNCODE)
            GoTo CalibrationFailed
        End If

        'Send key to ECU
        GetBCDDate(Now(), bBCDCentury, bBCDYear, bBCDMonth, bBCDDay)
        nRet = apiSendKey2B(1, lngSecurityKey)

        If nRet < 0 Then
            UpdateStatus("SendKey2B", nRet)
            GoTo CalibrationFailed
        End If

        'DID AA97 (Service Description - Should contain "TOOLBOXCAL")
        nRet = apiWriteDataByLocID(System.Text.Encoding.ASCII.GetBytes("TOOLBOXCAL"), 152)

        If nRet < 0 Then
            UpdateStatus("WriteDataByLocID", nRet)
            GoTo CalibrationFailed
        End If

        'DID AA99 (Program Date - Should contain the current date that the ECU is going to be calibrated)
        nRet = apiWriteDataByLocID(New Byte() {bBCDYear, bBCDMonth, bBCDDay}, 153)

        If nRet < 0 Then
            UpdateStatus("WriteDataByLocID", nRet)
            GoTo CalibrationFailed
        End If

' Every GoTo above lands here, and so does the normal fall-through after the last write. Only the
' sign of the last nRet decides between entering the Start stage and reporting failure.
CalibrationFailed:

        ' Entering Start enables the activation group and the normal-level save button.
        If nRet >= 0 Then

            EnableControlsForCalibration("Start")

        Else

            lblStatus.Text = "Unable to gain security access to perform calibration."

        End If

    End Sub

    ''' <summary>
    ''' Activates/Deactivates buttons (colors) based on press.
    ''' </summary>
    ''' <param name="btnControl">Button control to change.</param>
    ''' <remarks></remarks>
    Private Sub ActivateColor(ByVal btnControl As System.Windows.Forms.Control)

        ' The back colour is the only record of whether a valve button is selected. White toggles
        ' to SteelBlue, and any other colour, including the grey set at Finish, toggles to White.
        If btnControl.BackColor = Color.White Then

            btnControl.BackColor = Color.SteelBlue
            btnControl.ForeColor = Color.White

        Else

            btnControl.BackColor = Color.White
            btnControl.ForeColor = Color.SteelBlue

        End If

    End Sub

    ''' <summary>
    ''' Changes color of "Activate Rear Axle" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnRearAxle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateRearAxleMiddle.Click

        ActivateColor(btnActivateRearAxleMiddle)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate FRONT AXLE LEFT" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnActivateFrontAxleLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateFrontAxleLeft.Click

        ActivateColor(btnActivateFrontAxleLeft)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate FRONT AXLE RIGHT" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnActivateFrontAxleRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateFrontAxleRight.Click

        ActivateColor(btnActivateFrontAxleRight)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate Lifting Tag Axle" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnLiftingTagAxle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateLiftingTagAxle.Click

        ActivateColor(btnActivateLiftingTagAxle)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate Lifting Bellows" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnLiftingBellows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLiftingBellows.Click

        ActivateColor(btnLiftingBellows)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate AXLE 2 - MID" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnActivateAxle2Middle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateAxle2Middle.Click

        ActivateColor(btnActivateAxle2Middle)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate AXLE 2 - TRANSVERSE THROTTLING" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnActivateAxle2TransverseThrottling_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateAxle2TransverseThrottling.Click

        ActivateColor(btnActivateAxle2TransverseThrottling)

    End Sub

    ''' <summary>
    ''' Changes color of "Activate AXLE 2 - CONNECTION VALVE" button on click.
    ''' </summary>
    ''' <param name="sender">System supplied sender.</param>
    ''' <param name="e">System supplied event.</param>
    ''' <remarks></remarks>
    Private Sub btnActivateAxle2ConnectionValve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivateAxle2ConnectionValve.Click

        ActivateColor(btnActivateAxle2ConnectionValve)

    End Sub

#End Region

End Class
