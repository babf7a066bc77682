''' <summary>
''' Each rules function checks one PARRec entry, chosen by index, against the values its vehicle
''' maker allows. It returns 1 when the value is accepted and 0 when it is rejected, because False
''' becomes 0 in an Integer result. A rejection also sets sStatus, sets strParErrorCode to "T" and
''' clears blnProgramSuccessful. sData is a String compared with numbers, so it is converted to a
''' number first, and non-numeric text throws InvalidCastException.
''' </summary>
Module modOEMSpecificRules
    'This function adjust Dalnemex RULES flags corresponding to certain parameter
    Public Function DalnemexRules(ByVal Parameter As Integer) As Integer
        'Same variable used for the function name must be the one returned - to DLL
        DalnemexRules = 1 'Assume valid and set to false accordingly.

        'Check the parameter with requirements listed in notes.
        Select Case PARRec(Parameter).sName
            ' In DalnemexRules, a case that leaves the Select without jumping to NoError falls
            ' through to the generic log line and is rejected, so an empty Then branch means
            ' rejected. Here 3 and 4 are rejected, 5 passes only for the listed part numbers, and
            ' any other value passes.
            Case "001"                  'Vehicle Type (equivalent to Customer Option Mapping)

                If (PARRec(Parameter).sData = 3) Or _
                   (PARRec(Parameter).sData = 4) Then
                ElseIf (PARRec(Parameter).sData = 5) AndAlso _
                       (gsMWPartNumECU <> "4008644050" And _
                        gsMWPartNumECU <> "4008646060" And _
                        gsMWPartNumECU <> "4008646070" And _
                        gsMWPartNumECU <> "4008646080" And _
                        gsMWPartNumECU <> "4008646090") Then      'Only ASRTEC part numbers can use Hybrid A&T
                    ' This path writes its own log message and jumps straight to InvalidValue, so
                    ' the generic log line is skipped.
                    WriteStreamLOG.WriteLine(Now & vbTab & "Vehicle Type (001) N/A not allowable for installed part number " & _
                                            gsMWPartNumECU & ":  " & PARRec(Parameter).sName)
                    GoTo InvalidValue
                Else
                    GoTo NoError
                End If

            Case "002"                  'Brake System
                ' Only 1, 3 or 4 pass.
                If ((PARRec(Parameter).sData <> 1) And _
                    (PARRec(Parameter).sData <> 3) And _
                    (PARRec(Parameter).sData <> 4)) Then
                Else
                    GoTo NoError
                End If

            Case "003"                  'Traction Relay
                ' Every value except 3 passes.
                If (PARRec(Parameter).sData <> 3) Then
                    GoTo NoError
                End If

            Case "005"                  'ESC Option
                ' 2 and 3 are rejected.
                If ((PARRec(Parameter).sData <> 2) And _
                    (PARRec(Parameter).sData <> 3)) Then
                    GoTo NoError
                End If

            Case "016"
                If PARRec(Parameter).sData <> 1 Then
                    GoTo NoError
                Else
                    ' This reads the global P018_intRSCAccDir rather than record 018, so the
                    ' global must already hold the value meant for this build when 016 is checked.
                    If P018_intRSCAccDir <> 3 Then
                        ' This failure is reported on the form's status list instead of the log
                        ' file, and it skips the generic log line.
                        frmMain.lblLiveStatus.Text = "RSC Accelerometer Direction (018) must be set to ZZ (3) for RSC Applications:  " & _
                                                     PARRec(Parameter).sName
                        frmMain.ListStatus.Items.Add(frmMain.lblLiveStatus.Text)
                        GoTo InvalidValue
                    Else
                        GoTo NoError
                    End If
                End If

            Case "018"                  'Accelerometer Direction
                ' 1 and 2 are rejected.
                If ((PARRec(Parameter).sData <> 1) And _
                    (PARRec(Parameter).sData <> 2)) Then
                    GoTo NoError
                End If

            Case "022"                  'ESC Pressure Sensor Direction
                If PARRec(Parameter).sData <> 1 Then
                    GoTo NoError
                End If

            Case "023"                  'ESC Modulator Direction
                ' Only 2 or 4 pass.
                If ((PARRec(Parameter).sData <> 2) And _
                    (PARRec(Parameter).sData <> 4)) Then
                Else
                    GoTo NoError
                End If

            Case "024"                  'ESC Calibration Proc (Right)
                If (PARRec(Parameter).sData = 2) Then
                    GoTo NoError
                End If

            Case "025"                  'ESC Calibration Procedure (Left)
                If (PARRec(Parameter).sData = 2) Then
                    GoTo NoError
                End If

            Case "030"                  'Transmission Inhibit Switch Type
                If PARRec(Parameter).sData <> 2 Then
                    GoTo NoError
                End If
            Case "033"                  'ASR (Engine Retarder) Switch Type
                ' Only 4 or 5 pass, and 034 below follows the same rule.
                If ((PARRec(Parameter).sData <> 4) And _
                    (PARRec(Parameter).sData <> 5)) Then
                Else
                    GoTo NoError
                End If
            Case "034"                  'ABS Switch Type
                If ((PARRec(Parameter).sData <> 4) And _
                    (PARRec(Parameter).sData <> 5)) Then
                Else
                    GoTo NoError
                End If
            Case "035"                  'Gross Axle Weight CalculationOption
                If (PARRec(Parameter).sData = 2) Then
                    GoTo NoError
                End If
            Case Else
                GoTo NoError
        End Select

        'All conditions not met - invalid parameter
        WriteStreamLOG.WriteLine(Now & vbTab & "Invalid parameter value selected for this build/point in time:  " & _
                                PARRec(Parameter).sName)

InvalidValue:
        PARRec(Parameter).sStatus = "0951,Invalid parameter value selection"
        strParErrorCode = "T"
        blnProgramSuccessful = False
        DalnemexRules = False
' InvalidValue also falls through to here, and the status it set stays in place.
NoError:
        Exit Function
    End Function

    ''' <summary>
    ''' Unlike DalnemexRules, leaving the Select here means the value passed. Only an explicit jump
    ''' to InvalidParamValue rejects it, and every rejection writes the same generic log line.
    ''' </summary>
    Public Function MISATIXRules(ByVal Parameter As Integer) As Integer
        'Same variable used for the function name must be the one returned - to DLL
        MISATIXRules = 1 'Assume valid and set to false accordingly.

        'Check the parameter with requirements listed in notes.
        Select Case PARRec(Parameter).sName
            Case "001"                  'Vehicle Type (equivalent to Customer Option Mapping)
                If (PARRec(Parameter).sData = 1) Then           '  Propulsion Only (4x2)            "550-4003"       "550-3938"
                Else                                            ' Everything else (6x4 Dalnemex)     "550-4004"      All others
                    GoTo InvalidParamValue
                End If

            Case "002"                  'Brake System
                ' Only 1 or 3 pass, and the empty Then branch here means accepted.
                If (PARRec(Parameter).sData = 1) Or _
                   (PARRec(Parameter).sData = 3) Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "003"                  'Traction Relay
                If PARRec(Parameter).sData = 3 Then
                    GoTo InvalidParamValue
                End If

            Case "004"              'Retarder IFI
                If PARRec(Parameter).sData = 2 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "005"                  'ESC Option
                If Not (PARRec(Parameter).sData = 1) Then
                    GoTo InvalidParamValue
                End If

            Case "016"
                If PARRec(Parameter).sData = 2 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "017"
                If PARRec(Parameter).sData = 1 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "018"                  'Accelerometer Direction
                If PARRec(Parameter).sData = 4 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "019"
                If PARRec(Parameter).sData = 1 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "021"                  'Brake Pressure Sensor Direction
                If PARRec(Parameter).sData = 1 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "022"                  'ESC Pressure Sensor Direction
                If PARRec(Parameter).sData = 2 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "023"                  'ESC Modulator Direction
                ' Only 2 or 3 pass, where DalnemexRules allows 2 or 4 for this parameter.
                If ((PARRec(Parameter).sData <> 2) And _
                    (PARRec(Parameter).sData <> 3)) Then
                    GoTo InvalidParamValue
                End If

            Case "026"                  'EBS
                If PARRec(Parameter).sData = 2 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "027"
                If PARRec(Parameter).sData = 1 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "029"
                If PARRec(Parameter).sData = 3 Then
                Else
                    GoTo InvalidParamValue
                End If
            Case "030"                  'Transmission Inhibit Switch Type
                If PARRec(Parameter).sData = 2 Then
                    GoTo InvalidParamValue
                End If

            Case "031"
                If PARRec(Parameter).sData = 1 Then
                Else
                    GoTo InvalidParamValue
                End If
            Case "032"
                If PARRec(Parameter).sData = 2 Then
                Else
                    GoTo InvalidParamValue
                End If

            Case "033"                  'ASR (Engine Retarder) Switch Type
                If ((PARRec(Parameter).sData <> 4) And _
                    (PARRec(Parameter).sData <> 5)) Then
                    GoTo InvalidParamValue
                End If
            Case "034"                  'ABS Switch Type
                If ((PARRec(Parameter).sData <> 4) And _
                    (PARRec(Parameter).sData <> 5)) Then
                    GoTo InvalidParamValue
                End If
            Case "035"                  'Gross Axle Weight CalculationOption
                If (PARRec(Parameter).sData = 2) Then
                Else
                    GoTo InvalidParamValue
                End If
            Case Else
                GoTo NoError
        End Select

        ' Any case that did not jump reaches this line, so the result keeps the 1 set at the
        ' start.
        Exit Function


InvalidParamValue:
        'All conditions not met - invalid parameter
        WriteStreamLOG.WriteLine(Now & vbTab & "Invalid parameter value selected for this build/point in time:  " & _
                                PARRec(Parameter).sName)

        PARRec(Parameter).sStatus = "0951,Invalid parameter value selection"
        strParErrorCode = "T"
        blnProgramSuccessful = False
        MISATIXRules = False

NoError:
        Exit Function
    End Function

End Module
