''' <summary>
''' What 005 alone adds to the shared modGlobalFunctions module.
''' </summary>
Partial Module modGlobalFunctions

    ''' <summary>
    ''' Security access in the customer EOL session, which the memory writes need. Below 0 on
    ''' failure.
    ''' </summary>
    Public Function GainEOLSecurityAccess() As Integer
        Return GainSecurityAccess(nDiagSessionCustEOL)
    End Function

    ''' <summary>
    ''' Takes one PAR record: MODULE (the file's module, E4 for this program), E4-PART-NUM (the
    ''' ECU part number), VIN, COMP (T once a run has used the file) and the parameters 001 to 035.
    ''' Parameter data are codes: 001 vehicle type 1 Tractor, 2 Truck, 3 Firetruck, 4 Coach,
    ''' 5 N/A; 002 axle configuration 1 4X2, 2 4X4, 3 6X4, 4 6X2, 5 8X6, 6 6X6, 7 8X4; 003 base
    ''' configuration 1 4S4M, 2 6S6M, 3 6S4M; the on/off parameters 1 on, 2 off; the others their
    ''' number. Returns 1 for a record it takes, 0 for any other.
    ''' </summary>
    Public Function OrganizeParameters(ByVal sName As String, ByVal sData As String) As Integer

        Dim iCode As Integer
        If IsNumeric(sName) Then iCode = CInt(Val(sData))   'the parameters 001 to 035
        Dim blnOn As Boolean = (iCode = 1)

        Select Case UCase(Trim(sName))
            Case "MODULE"
                blnModuleCorrect = (UCase(Trim(sData)) = "E4")
            Case "E4-PART-NUM"
                blnPartNumberFound = True
                gstrPartNumfromPAR = Trim(sData)
            Case "VIN"
                blnVINFound = True
                gstrVINfromPAR = Trim(sData)
            Case "COMP"
                blnFileUsed = (UCase(Trim(sData)) = "T")
            Case "001" : P001_strVehicleType = CodeText(iCode, "Tractor", "Truck", "Firetruck", "Coach", "N/A")
            Case "002" : P002_strAxleConfig = CodeText(iCode, "4X2", "4X4", "6X4", "6X2", "8X6", "6X6", "8X4")
            Case "003" : P003_strBaseConfig = CodeText(iCode, "4S4M", "6S6M", "6S4M")
            Case "004" : P004_intABSOffRoadSw = iCode
            Case "005" : P005_intTrailerCtrl = iCode
            Case "006" : P006_intTireSizeA1 = iCode
            Case "007" : P007_intTireSizeA2 = iCode
            Case "008" : P008_intTireSizeA3 = iCode
            Case "009" : P009_intWheelBase = iCode
            Case "010" : P010_intTandem = iCode
            Case "011" : P011_intValveConfig = iCode
            Case "012" : P012_intTransType = iCode
            Case "013" : P013_intCCVSSABrake = iCode
            Case "014" : P014_intCCVSSASpeed = iCode
            Case "015" : P015_blnHiSA = blnOn
            Case "016" : P016_blnRSC = blnOn
            Case "017" : P017_blnFAValve = blnOn
            Case "018" : P018_intRSCAccDir = iCode
            Case "019" : P019_blnESC = blnOn
            Case "020" : P020_blnXBR = blnOn
            Case "021" : P021_intSASDir = iCode
            Case "022" : P022_intESCModDir = iCode
            Case "023" : P023_intESCCalProc = iCode
            Case "024" : P024_intESCCalRightVal = CDec(Val(sData))
            Case "025" : P025_intESCCalLeftVal = CDec(Val(sData))
            Case "026" : P026_blnVDC2 = blnOn
            Case "027" : P027_blnHRW = blnOn
            Case "028" : P028_blnCCVSbyABS = blnOn
            Case "029" : P029_intATCSwitchType = iCode
            Case "030" : P030_intETC7SA = iCode
            Case "031" : P031_blnATC = blnOn
            Case "032" : P032_blnTSC1HB = blnOn
            Case "033" : P033_intASRSwitch = iCode
            Case "034" : P034_intABSSwitch = iCode
            Case "035" : P035_intMassCalc = iCode
            Case Else
                Return 0
        End Select

        Return 1

    End Function

    'The text for a code counted from 1, or "" for a code out of the list
    Private Function CodeText(ByVal iCode As Integer, ByVal ParamArray Texts() As String) As String
        If iCode < 1 Or iCode > Texts.Length Then Return ""
        Return Texts(iCode - 1)
    End Function

End Module
