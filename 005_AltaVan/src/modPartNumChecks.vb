''' <summary>
''' Checks that the option flags loaded from the parameter file fit the installed ECU, chosen by the
''' first six characters of gsMWPartNumECU. Each known prefix has its own rule over P015_blnHiSA,
''' P016_blnRSC, P019_blnESC and P031_blnATC. The first broken rule names one parameter code, which
''' is reported to frmMain.ListStatus with an error code in strCompErrorCode. The flags and PARRec
''' are read as they stand when called.
''' </summary>
Module modPartNumChecks

    ''' <summary>
    ''' Returns True only when the prefix is known and its branch reaches Return bVal; every other
    ''' path sets strCompErrorCode and returns False.
    ''' </summary>
    Public Function PartNumChecks() As Boolean

        Dim I As Integer
        Dim sInValidConfig As String = ""
        Dim sECUPartNum As String
        Dim bVal As Boolean
        ' Mid$ takes at most six characters, so a shorter part number matches no case and falls to
        ' Case Else.
        sECUPartNum = Mid$(gsMWPartNumECU, 1, 6)
        bVal = True
        ' Each ElseIf chain is ordered, so only the first broken rule is reported; with prefix
        ' 400866, RSC off, ESC on and ATC off, the chain reaches the last Else and names 031.
        Select Case sECUPartNum
            'For kit part numbers 4008644010, 4008644060, 4008644070, and 4008644090
            'cannot have HiSA in params.par
            Case "400860"
                If P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                Else
                    Return bVal
                End If
            Case "400862"
                'For kit part numbers 4008620010, 4008662051, 4008620052, and 4008662053
                If Not P015_blnHiSA And Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P015_blnHiSA And P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            Case "400864"
                'For kit part number 4008644030, must have 031 in the params.par but not in the combination of 015, x, or 031
                If P015_blnHiSA And Not P031_blnATC Then
                    sInValidConfig = "031"
                ElseIf P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                Else
                    Return bVal
                End If
            Case "400865"
                'For kit part number 4008644050, must have "016" in params.par
                If Not P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            Case "400866"
                If P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf Not P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            Case "400868"
                If P015_blnHiSA Then
                    sInValidConfig = "015"
                ElseIf Not P016_blnRSC Then
                    sInValidConfig = "016"
                ElseIf P019_blnESC Then
                    sInValidConfig = "019"
                ElseIf P031_blnATC Then
                    Return bVal
                Else
                    sInValidConfig = "031"
                End If
            Case Else
                strCompErrorCode = "1952,Invalid ECU part number for EOL programming"
                bVal = False
                frmMain.ListStatus.Items.Add("Invalid ECU part number (" & gsMWPartNumECU & ") for programming. (Error: B11)")
                Return bVal
        End Select

        ' Reached only when a case set sInValidConfig; C1 is logged once per PARRec entry named by
        ' that code, or not at all, while C2 below is always logged.
        For I = 0 To UBound(PARRec)
            If PARRec(I).sName = sInValidConfig Then
                frmMain.ListStatus.Items.Add("Mismatch found between installed ECU and the configuration file. (Error: C1)")
            End If
        Next
        strCompErrorCode = "1953,Invalid #S#M/ESC/RSC/HiSA configuration for part number"
        bVal = False
        frmMain.ListStatus.Items.Add(sInValidConfig & " incorrect for installed ECU part number. (Error: C2)")
        Return bVal

    End Function

End Module
