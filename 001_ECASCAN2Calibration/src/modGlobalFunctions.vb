' Unlocks the ECU in the flash diagnostic session, then stamps it with a fingerprint and today's
' date. The steps run in a fixed order: start the session, get a seed, derive a key, send the key,
' then write two records. Any failing step is reported through frmCalibrate.UpdateStatus and its
' code is returned at once, so the writes only follow granted access.
Imports System.Text

Module modGlobalFunctions

    Public Function GainSecurityAccess() As Integer
        Dim nRetCode As Integer
        Dim bBCDCentury, bBCDDay, bBCDMonth, bBCDYear As Byte
        Dim seed As UInt32
        Dim key As UInt32
        Dim FingerPrint As String = "TOOLBOXCAL"
        Dim ManufacturingData() As Byte

        'start diagnostic session
        nRetCode = apiStartDiagSession(gnDiagSessionFlash)
        If nRetCode < 0 Then
            Call frmCalibrate.UpdateStatus("StartDiagSession Flash", nRetCode) : Return nRetCode
        End If

        'request security access
        nRetCode = apiRequestSecurityAccess2B(1, seed)
        If nRetCode < 0 Then
            Call frmCalibrate.UpdateStatus("RequestSecurityAccess2B", nRetCode) : Return nRetCode
        End If
        'the seed that was returned is in variable "seed"

        'calculate password
        nRetCode = CalcPassword2Bytes(gnDiagSessionFlash, seed, key)
        ' Any nonzero result aborts here, unlike the other steps; the status shows NO_RETURNCODE
        ' while the DLL's own code is still returned.
        If nRetCode <> 0 Then
            Call frmCalibrate.UpdateStatus("CalcPassword2Bytes EOL " & _
                                           "ERROR", NO_RETURNCODE) : Return nRetCode
        End If
        'the password is now in variable "key"


        Call GetBCDDate(Now, bBCDCentury, bBCDYear, bBCDMonth, bBCDDay)

        'send new "passkey" format >--< = nMode + 3Byte
        nRetCode = apiSendKey2B(1, key)
        If nRetCode < 0 Then
            Call frmCalibrate.UpdateStatus("SendKey2B", nRetCode) : Return nRetCode
        End If

        'write Fingerprint
        nRetCode = apiWriteDataByLocID(Encoding.ASCII.GetBytes(FingerPrint), &H98)
        If nRetCode < 0 Then
            Call frmCalibrate.UpdateStatus("WriteDataByLocID", nRetCode) : Return nRetCode
        End If

        ' Year, month and day in BCD, without the century byte; 7 November gives &H11 then &H07
        ' for month and day.
        ReDim ManufacturingData(2)
        ManufacturingData(0) = bBCDYear
        ManufacturingData(1) = bBCDMonth
        ManufacturingData(2) = bBCDDay

        'write ManufacturingData
        nRetCode = apiWriteDataByLocID(ManufacturingData, &H99)
        If nRetCode < 0 Then
            Call frmCalibrate.UpdateStatus("WriteDataByLocID", nRetCode) : Return nRetCode
        End If

        ' Reaching here means this is the last write's non-negative code.
        Return nRetCode
    End Function

End Module
