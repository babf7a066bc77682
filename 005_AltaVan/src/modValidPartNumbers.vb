''' <summary>
''' Checks the configuration parameters against the ECU part number in gsMWPartNumECU and, at the
''' first parameter that does not fit, records the failure in three places. ValidPartNumber reads
''' the shared globals P003_strBaseConfig and the P015, P016, P019 and P031 flags and sets strOEM
''' for each listed number. It then walks an ordered If/ElseIf chain for that number. A failure
''' writes a status into the matching PARRec entry, sets strCompErrorCode and adds a line to
''' frmMain.ListStatus; a pass changes at most strOEM. The globals must hold the current
''' configuration before the call, since the function reads them as they stand.
''' </summary>
Module modValidPartNumbers

    ''' <summary>
    ''' Matches the full ten-character ECU part number, unlike PartNumChecks, which uses a
    ''' six-character prefix. An unknown number returns True and leaves strOEM unchanged, so it does
    ''' not fail here.
    ''' </summary>
    Public Function ValidPartNumber() As Boolean

        Dim I As Integer
        ' Holds the three-digit name of the first failing parameter, such as "003" for base
        ' configuration, and is matched against PARRec(I).sName, so it must use the same spelling
        ' as those records.
        Dim sInValidConfig As String = ""
        ' Stays True for every passing branch, each of which returns it at once, so False is set
        ' only at the end after a rule has failed.
        Dim bVal As Boolean = True

        ' Within each case the first true test ends the chain, so the order of the tests decides
        ' which parameter is reported when several are wrong.
        Select Case gsMWPartNumECU
            ' Passes only with 4S4M and ESC, RSC, HiSA and ATC all off; for example, 4S4M with
            ' only ATC on reaches the Else and reports "031".
            Case "4008644050"
                strOEM = "Dalnemex"
                ' Every case checks P003 first, so a wrong base configuration is reported as "003"
                ' even when feature flags are also wrong. Only the first failing rule is ever
                ' reported.
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf Not P031_blnATC Then
                    ' Every earlier test has passed, so True is returned without touching PARRec,
                    ' strCompErrorCode or the status list.
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            ' Same order as 4008644050 but needs 6S6M and ATC on; 6S6M with ESC, RSC, HiSA and ATC
            ' all off fails as "031".
            Case "4008646060"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            ' Same rules as 4008644050 but with base configuration 6S6M. RSC is tested before ESC,
            ' so with both set this reports "016" rather than "019".
            Case "4008646070"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf Not P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            ' 4008646080 and 4008646090 both need 4S4M with RSC, ESC and HiSA off, tested in that
            ' order, and differ only in ATC, which must be off here and on for 4008646090.
            Case "4008646080"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf Not P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            Case "4008646090"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            ' From here the rules require RSC on (4008650560, 4008650580) or ESC on (4008662510
            ' onward) and decide on HiSA last. ATC is not checked in these cases.
            Case "4008650560"
                ' Needs 4S4M with RSC on and ESC and HiSA off; a 4S4M setup with RSC off reports
                ' "016" before ESC or HiSA is looked at.
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf Not P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf Not P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            ' Same rules as 4008650560 except that the base configuration must be 6S6M.
            Case "4008650580"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf Not P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf Not P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            ' 4008662510 and 4008662520 need ESC on and RSC and HiSA off, with 4S4M and 6S6M
            ' respectively; RSC on with ESC on reports "016".
            Case "4008662510"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf Not P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            Case "4008662520"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf Not P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            ' 4008662530 and 4008662540 repeat the 4008662510 and 4008662520 rules, except that
            ' HiSA must be on, so HiSA off reports "015".
            Case "4008662530"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            Case "4008662540"
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If
            ' Same tests in the same order as 4008644050, with ATC required off.
            Case "4008601190"   'Valve Washing PN.

                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf Not P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If

            ' Same as 4008601190 except that ATC must be on.
            Case "4008601200"   'Valve Washing PN.
                strOEM = "Dalnemex"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If

            ' These four cases also leave ATC unchecked. 4008668900 and 4008668910 require HiSA
            ' off, while 4008668920 and 4008668930 both require it on, although their last tests
            ' are written in opposite senses.
            Case "4008668900"
                ' Apart from strOEM, the rules for 4008668900 through 4008668930 match 4008662510
                ' through 4008662540 in turn: ESC on and RSC off, with the base configuration and
                ' HiSA setting of the matching case.
                strOEM = "MISATIX"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                Else
                    Return bVal
                End If

            Case "4008668910"
                strOEM = "MISATIX"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    sInValidConfig = "015"
                Else
                    Return bVal
                End If

            Case "4008668920"
                strOEM = "MISATIX"
                If P003_strBaseConfig <> "4S4M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P015_blnHiSA Then
                    Return bVal
                Else
                    sInValidConfig = "015"
                End If

            Case "4008668930"
                strOEM = "MISATIX"
                If P003_strBaseConfig <> "6S6M" Then
                    sInValidConfig = "003"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf Not P015_blnHiSA Then
                    sInValidConfig = "015"
                Else
                    Return bVal
                End If

            ' Returning here skips the status loop, error code and list entry, so an unlisted
            ' number leaves PARRec and strCompErrorCode as they were.
            Case Else
                Return bVal
        End Select

        ' The failing parameter's record gets a readable message as its status, replacing whatever
        ' was there. No record changes if none has that name.
        For I = 0 To UBound(PARRec)
            ' The loop does not exit on a match, so every record with that name is updated, not
            ' just the first.
            If PARRec(I).sName = sInValidConfig Then
                PARRec(I).sStatus = "Parameter " & sInValidConfig & " incorrect for this Solmeza MIRABEX kit part number."
            End If
        Next
        ' Reached only after a rule failed, so the error code and the status line always name a
        ' parameter.
        strCompErrorCode = "1953,Invalid #S#M/ESC/RSC/HiSA configuration for part number"
        bVal = False
        ' Unlike the PARRec status, this line adds the part number; for example, 4008644050 with
        ' ATC on adds "Parameter 031 incorrect for this Solmeza MIRABEX kit part number
        ' (4008644050)."
        frmMain.ListStatus.Items.Add("Parameter " & sInValidConfig & " incorrect for this Solmeza MIRABEX kit part number (" & gsMWPartNumECU & ").")
        Return bVal

    End Function

End Module
