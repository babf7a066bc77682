''' <summary>
''' Checks parameter settings against compatibility rules and turns them into a table of memory
''' writes, all driven by the global P0xx_ setting variables. ParamCompatRules evaluates the rules
''' for one PARRec record, collects the codes of every parameter found in conflict, and stamps those
''' records with a status plus the strParErrorCode and blnProgramSuccessful globals.
''' LoadAddressRules reads the same globals and rebuilds MWAddrList in ascending address order, one
''' bit-field write per slot. Both see whatever values are set when they are called, so rule checks
''' and the address table follow the current settings at call time. The trailing helpers do the
''' tire-size, inch and byte-split arithmetic for LoadAddressRules and the 14 percent tire check for
''' the rules.
''' </summary>
Module modParamRules

    ' Check a parameter against the compatibility rules
    Public Function ParamCompatRules(ByVal index As Integer) As Integer
        ' Evaluates only the rules for the parameter whose code is PARRec(index).sName, lists the
        ' codes of every parameter whose current value conflicts, then marks those records.
        ' Returns 1 when no rule counted a conflict and 0 when at least one did. It never clears
        ' an existing sStatus, strParErrorCode or blnProgramSuccessful, so a passing check leaves
        ' earlier failures in place. index must lie within the bounds of PARRec.
        Dim NumListParams As Integer
        Dim ParameterList() As String
        Dim inner As Integer
        Dim outer As Integer
        ' The list starts with one slot at index 0 whose value is never matched, because the
        ' marking loop begins at 1. NumListParams therefore starts at 0 and counts only real
        ' entries, and each entry is added by raising the count, growing the array with ReDim
        ' Preserve, then writing the new top index.
        ReDim ParameterList(0)
        NumListParams = UBound(ParameterList)
        ParameterList(NumListParams) = "ABC"

        ' Add incompatible parameters to the list
        Select Case PARRec(index).sName
            ' Vehicle type rules. A Tractor accepts only axle configs 4X2, 6X4 and 6X2 and rejects
            ' trailer control 4. A Coach accepts only 6X2 and rejects a third tire size of 2.
            Case "001"
                ' The Tractor checks are independent Ifs, so a Tractor with axle 8X4 and trailer
                ' control 4 lists both 002 and 005 in one call.
                If P001_strVehicleType = "Tractor" Then
                    If P002_strAxleConfig <> "4X2" And P002_strAxleConfig <> "6X4" _
                    And P002_strAxleConfig <> "6X2" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "002"
                    End If

                    If P005_intTrailerCtrl = 4 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "005"
                    End If
                End If

                If P001_strVehicleType = "Coach" Then
                    If P002_strAxleConfig <> "6X2" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "002"
                    End If

                    If P008_intTireSizeA3 = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "008"
                    End If
                End If

                ' With vehicle type N/A, any mass calculation value other than 2 puts 035 on the
                ' list.
                If P001_strVehicleType = "N/A" Then
                    If P015_blnHiSA = True Then
                        If P011_intValveConfig = 3 Then
                            NumListParams = NumListParams + 1
                            ReDim Preserve ParameterList(NumListParams)
                            ParameterList(NumListParams) = "003"
                        End If
                    End If

                    If P035_intMassCalc <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "035"
                    End If
                End If

            ' Axle rules: 4X2 and 4X4 need base config 4S4M and a third tire size of exactly 2,
            ' while every other axle config rejects a third tire size of 2. Example: 6X4 with P008
            ' at 2 lists 008, and 4X2 with base 6S6M and P008 at 2 lists only 003.
            Case "002"
                If P002_strAxleConfig = "4X2" Or P002_strAxleConfig = "4X4" Then
                    If P003_strBaseConfig <> "4S4M" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "003"
                    End If

                    If P008_intTireSizeA3 <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "008"
                    End If
                Else
                    If P008_intTireSizeA3 = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "008"
                    End If
                End If

            ' For the six-sensor base configs 6S6M and 6S4M, a third tire size of 2 conflicts with
            ' RSC or ESC, and a tandem value of 2 conflicts with ESC. Any other base config lists
            ' nothing here.
            Case "003"
                If P003_strBaseConfig = "6S6M" Or P003_strBaseConfig = "6S4M" Then
                    If (P016_blnRSC = True Or P019_blnESC = True) And P008_intTireSizeA3 = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "008"
                    End If

                    If P010_intTandem = 2 And P019_blnESC = True Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "010"
                    End If
                End If

            ' No list entry here: an ABS off-road switch value of 3 is rewritten to 2 in the
            ' global itself. The call then returns 1, so the caller sees a pass while the setting
            ' has changed underneath it.
            Case "004"
                If P004_intABSOffRoadSw = 3 Then
                    P004_intABSOffRoadSw = 2
                End If

            ' Trailer control 1 needs RSC or ESC; with both off, 005 lists itself.
            Case "005"
                If P005_intTrailerCtrl = 1 Then
                    If P016_blnRSC = False And P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "005"
                    End If
                End If

            ' The tire-size checks report through the record's own status instead of the list. The
            ' counter is raised without adding a slot, so the function returns 0 while
            ' UBound(ParameterList) stays 0. The marking loop then does no work, and the 0953
            ' status written here is not replaced by 0952.
            Case "007"
                ' Example: first-axle 500 and second-axle 580 revolutions per mile differ by 80,
                ' which is not below 70 (14 percent of 500), so the pair fails.
                If Not LessThan14PercentDiff(P006_intTireSizeA1, P007_intTireSizeA2) Then
                    NumListParams = NumListParams + 1
                    PARRec(index).sStatus = "0953,Parameter difference invalid"
                    strParErrorCode = "T"
                    blnProgramSuccessful = False
                End If
            Case "008"
                ' The third axle is compared with the first only when its size is not 2, the value
                ' case 002 demands for 4X2 and 4X4.
                If P008_intTireSizeA3 <> 2 Then
                    If Not LessThan14PercentDiff(P006_intTireSizeA1, P008_intTireSizeA3) Then
                        NumListParams = NumListParams + 1
                        PARRec(index).sStatus = "0953,Parameter difference invalid"
                        strParErrorCode = "T"
                        blnProgramSuccessful = False
                    End If
                End If

            ' A wheelbase value of 2 conflicts with ESC, and the code lists itself.
            Case "009"
                If P009_intWheelBase = 2 Then
                    If P019_blnESC = True Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "009"
                    End If
                End If

            ' Tandem value 2 with ESC is rejected unless the axle config is 4X2 or 4X4. In
            ' LoadAddressRules, a P010 of 2 likewise produces no tandem length entry under ESC.
            Case "010"
                If P010_intTandem = 2 And P019_blnESC = True Then
                    If P002_strAxleConfig <> "4X2" And P002_strAxleConfig <> "4X4" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "010"
                    End If
                End If

            ' Valve configs 1 and 2 need either the FA valve or ESC. Any other valve config
            ' rejects the FA valve. Case 017 applies the same pairing from the FA valve side.
            Case "011"
                If P011_intValveConfig = 1 Or P011_intValveConfig = 2 Then
                    If Not P017_blnFAValve And Not P019_blnESC Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If
                Else
                    If P017_blnFAValve = True Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If
                End If

            ' Transmission rules: types 1 and 3 reject HiSA; type 2 needs a nonzero P030; types 1
            ' and 2 need mass calculation 2, while type 3 rejects it. The checks are independent,
            ' so several can fire at once.
            Case "012"
                If (P012_intTransType = 1 Or P012_intTransType = 3) And _
                    P015_blnHiSA = True Then
                    NumListParams = NumListParams + 1
                    ReDim Preserve ParameterList(NumListParams)
                    ParameterList(NumListParams) = "012"
                End If

                If P012_intTransType = 2 And P030_intETC7SA = 0 Then
                    NumListParams = NumListParams + 1
                    ReDim Preserve ParameterList(NumListParams)
                    ParameterList(NumListParams) = "030"
                End If

                ' Example: type 1 with HiSA on and P035 at 1 lists 012 and 035. Type 2 with P030
                ' at 0 and P035 at 1 lists 030 and 035.
                If (P012_intTransType = 1 Or P012_intTransType = 2) And P035_intMassCalc <> 2 Then
                    NumListParams = NumListParams + 1
                    ReDim Preserve ParameterList(NumListParams)
                    ParameterList(NumListParams) = "035"
                End If

                If P012_intTransType = 3 Then
                    If P035_intMassCalc = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "035"
                    End If
                End If

            ' HiSA on needs a valve config other than 3, transmission type 2 and the FA valve on.
            ' Each unmet condition lists its own code.
            Case "015"
                If P015_blnHiSA = True Then
                    If P011_intValveConfig = 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If

                    If P012_intTransType <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "012"
                    End If

                    If P017_blnFAValve = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "017"
                    End If
                End If

            ' RSC on requires vehicle type not N/A, P018 not 4, ESC off, and ATC on. It also
            ' requires settings 021, 022, 023, 024 and 025 to sit at 3, 3, 4, 2 and 2, the only
            ' values cases 021 to 025 accept with ESC off.
            Case "016"
                If P016_blnRSC = True Then

                    If P001_strVehicleType = "N/A" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "001"
                    End If

                    If P018_intRSCAccDir = 4 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "018"
                    End If

                    If P019_blnESC = True Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "019"
                    End If

                    If P021_intSASDir <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "021"
                    End If

                    If P022_intESCModDir <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "022"
                    End If

                    If P023_intESCCalProc <> 4 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "023"
                    End If

                    If P024_intESCCalRightVal <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "024"
                    End If

                    If P025_intESCCalLeftVal <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "025"
                    End If

                    If P031_blnATC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "031"
                    End If

                End If

            ' With the FA valve on, the valve config must be 1 or 2; with it off, anything but 3
            ' is listed.
            Case "017"
                If P017_blnFAValve = True Then
                    If Not P011_intValveConfig = 1 And Not P011_intValveConfig = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If
                Else
                    If P011_intValveConfig <> 3 Then 'Valve Config "A"
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If
                End If

            ' P018 at 4 conflicts with RSC, while case 019 lists 018 unless it is exactly 4 when
            ' ESC is on.
            Case "018"
                If P018_intRSCAccDir = 4 Then
                    If P016_blnRSC = True Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "018"
                    End If
                End If

            ' ESC on has the widest rule set. It rejects vehicle type N/A, trailer control 4,
            ' valve config 3, RSC also on, the FA valve off, ATC off, and the values 021=3, 022=3
            ' and 023=4. It requires P018 at 4. Each failed check adds one code, so a single call
            ' can list many.
            Case "019"
                If P019_blnESC = True Then
                    If P001_strVehicleType = "N/A" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "001"
                    End If

                    ' This repeats the axle rule of case 002 from the ESC side, so a 6X4 with P008
                    ' at 2 is flagged whichever parameter is checked.
                    If P002_strAxleConfig <> "4X2" And P002_strAxleConfig <> "4X4" Then
                        If P008_intTireSizeA3 = 2 Then
                            NumListParams = NumListParams + 1
                            ReDim Preserve ParameterList(NumListParams)
                            ParameterList(NumListParams) = "008"
                        End If
                    End If

                    If P005_intTrailerCtrl = 4 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "005"
                    End If
                    If P011_intValveConfig = 3 Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "011"
                    End If
                    ' RSC and ESC together are rejected from both sides: this lists 016, and case
                    ' 016 lists 019 for the same pair.
                    If P016_blnRSC = True Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "016"
                    End If
                    If P017_blnFAValve = False Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "017"
                    End If
                    If P018_intRSCAccDir <> 4 Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "018"
                    End If

                    If P021_intSASDir = 3 Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "021"
                    End If
                    If P022_intESCModDir = 3 Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "022"
                    End If
                    If P023_intESCCalProc = 4 Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "023"
                    End If
                    If P031_blnATC = False Then

                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "031"
                    End If
                End If

            ' XBR on needs RSC or ESC; with both off, 020 lists itself.
            Case "020"
                If P020_blnXBR = True Then
                    If P016_blnRSC = False And P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "020"
                    End If
                End If

            ' A P021 value other than 3 needs ESC. Combined with case 019, which rejects 3 under
            ' ESC, the value must be 3 without ESC and anything else with it.
            Case "021"
                If P021_intSASDir <> 3 Then
                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "019"
                    End If
                End If

            ' Same pattern for P022: values other than 3 need ESC on.
            Case "022"
                If P022_intESCModDir <> 3 Then
                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "019"
                    End If
                End If

            ' P023 at 3 requires both P024 and P025 to be moved off 2.
            Case "023"
                If P023_intESCCalProc = 3 Then
                    If P024_intESCCalRightVal = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "024"
                    End If

                    If P025_intESCCalLeftVal = 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "025"
                    End If
                End If

                ' With ESC off, P023 must be exactly 4, the value case 016 asks of an RSC vehicle.
                ' P023 at 3 without ESC can therefore list 024, 025 and 023 in one call.
                If P023_intESCCalProc <> 4 Then
                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "023"
                    End If
                End If

            ' A P024 value other than 2 needs P023 at 3 and ESC on. Case 025 applies the same rule
            ' to P025. LoadAddressRules writes these values only when they are not 2.
            Case "024"
                If P024_intESCCalRightVal <> 2 Then
                    If P023_intESCCalProc <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "023"
                    End If

                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "024"
                    End If
                End If

            Case "025"
                If P025_intESCCalLeftVal <> 2 Then
                    If P023_intESCCalProc <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "023"
                    End If

                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "025"
                    End If
                End If

            ' VDC2 on needs ESC. LoadAddressRules likewise writes the P026 bit only with ESC on.
            Case "026"
                If P026_blnVDC2 = True Then
                    If P019_blnESC = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "026"
                    End If
                End If

            ' A nonzero P030 needs transmission type 2 and HiSA on. With case 012 this means type
            ' 2 needs a nonzero value and every other type needs 0.
            Case "030"
                If P030_intETC7SA <> 0 Then
                    If P012_intTransType <> 2 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "012"
                    End If

                    If P015_blnHiSA = False Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "030"
                    End If
                End If

            ' ATC off needs P029 at 3, P033 not 3 or 4, and P034 not 3.
            Case "031"
                If P031_blnATC = False Then
                    If P029_intATCSwitchType <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "029"
                    End If

                    If P033_intASRSwitch = 3 Or P033_intASRSwitch = 4 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "031"
                    End If

                    If P034_intABSSwitch = 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "034"
                    End If
                End If

            ' P033 at 2 requires a 4X4 axle config, and P033 at 3 rejects P034 at 3. Case 034
            ' applies the same 4X4 rule to P034 at 2.
            Case "033"
                If P033_intASRSwitch = 2 Then
                    If P002_strAxleConfig <> "4X4" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "002"
                    End If
                End If

                If P033_intASRSwitch = 3 Then
                    If P034_intABSSwitch = 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "034"
                    End If
                End If

            Case "034"
                If P034_intABSSwitch = 2 Then
                    If P002_strAxleConfig <> "4X4" Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "002"
                    End If
                End If

            ' A mass calculation other than 2 requires transmission type 3, the reverse side of
            ' the type rules in case 012.
            Case "035"
                If P035_intMassCalc <> 2 Then
                    If P012_intTransType <> 3 Then
                        NumListParams = NumListParams + 1
                        ReDim Preserve ParameterList(NumListParams)
                        ParameterList(NumListParams) = "012"
                    End If
                End If
        End Select

        ' Mark the parameters in the list as incompatible
        If NumListParams > 0 Then
            ' For each listed code after slot 0, the first PARRec record with that sName gets the
            ' 0952 status and the global failure flags. A code listed twice marks the same record
            ' twice. A code with no matching record is passed over. The parameter under test can
            ' mark itself, as cases 005 and 009 do.
            For outer = 1 To UBound(ParameterList)
                ' PARRec is searched from index 0 on every pass, so the lookup is a full linear
                ' scan per listed code.
                For inner = 0 To UBound(PARRec)
                    If PARRec(inner).sName = ParameterList(outer) Then
                        PARRec(inner).sStatus = "0952,Parameter incompatibility"
                        strParErrorCode = "T"
                        blnProgramSuccessful = False
                        ' Stopping at the first match means that when two records share a name,
                        ' only the earlier one is marked.
                        Exit For
                    End If
                Next inner
            Next outer
        Else
            ' Reached only when no rule counted a conflict. This includes codes with no Case at
            ' all, such as 006, 013, 014, 027, 028, 029 and 032.
            ParamCompatRules = 1

            Exit Function
        End If
        ' At least one conflict was counted. The 0 also covers the tire-size failures of cases 007
        ' and 008 that never reached the list.
        ParamCompatRules = 0

    End Function

    ' Parameter rules for messages to set memory address to non-default values

    Public Sub LoadAddressRules()
        ' Load the MWAddrList array with the addresses to change based on specific parameter values
        Dim x As Integer = 0

        ' Rebuilds MWAddrList from slot 0. Each slot names a two-byte location by AddrHOB and
        ' AddrLOB, byte 0 or 1 of it, and a bit field of NumBitsToChange bits starting at
        ' StartBitToChange that stays within 8 bits. It also holds the DataToSet value and the
        ' parameter code it follows. The cursor x moves forward before each block, and a block
        ' whose conditions fail steps x back so the next block reuses the slot. Nothing resizes
        ' the array until the end, so MWAddrList must already have room for every slot written.
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H9
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 3
        MWAddrList(x).Param = "016"
        ' This bit follows RSC or ESC, while bit 4 in the next block follows ESC alone. With only
        ' RSC on, the pair reads 1 then 0.
        If P016_blnRSC = True Or P019_blnESC = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H9
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "019"
        If P019_blnESC = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H9
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 5
        MWAddrList(x).Param = "001"
        ' A match on one specific part number string in gsMIRABEXPartNum forces this bit to 0
        ' whatever the vehicle type. Otherwise Tractor and N/A give 1 and all other types give 0.
        If gsMIRABEXPartNum = "4460046410" Then
            MWAddrList(x).DataToSet = 0
        Else
            If P001_strVehicleType = "Tractor" Or P001_strVehicleType = "N/A" Then
                MWAddrList(x).DataToSet = 1
            Else
                MWAddrList(x).DataToSet = 0
            End If
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HB
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 2
        MWAddrList(x).Param = "002"
        ' Written only for 6X2 with base config 6S6M. Otherwise the list carries no entry for this
        ' bit.
        If P002_strAxleConfig = "6X2" And P003_strBaseConfig = "6S6M" Then
            MWAddrList(x).DataToSet = 1
        Else
            ' Stepping back cancels this block's increment. The next block sets every field of the
            ' same slot again, so nothing from this block survives.
            x -= 1
        End If

        ' The three tire entries, for codes 006, 007 and 008, are written unconditionally, one
        ' whole byte each, across addresses 00 0C and 00 0D.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HC
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "006"
        ' Tire sizes are written as rolling circumference in 25 mm steps. Example: 500 revolutions
        ' per mile gives 1609344 / 500 = 3218.688 mm. Dividing by 25 gives 128.75, which CInt
        ' rounds to 129, within the 8-bit field.
        MWAddrList(x).DataToSet = CInt(TireSizeRPMtoMM(P006_intTireSizeA1) / 25)

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HC
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "007"
        MWAddrList(x).DataToSet = CInt(TireSizeRPMtoMM(P007_intTireSizeA2) / 25)

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HD
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "008"
        ' A third tire size of 2 means no third axle (4X2, 4X4); the first axle's size is written then.
        MWAddrList(x).DataToSet = CInt(TireSizeRPMtoMM(If(P008_intTireSizeA3 = 2, P006_intTireSizeA1, P008_intTireSizeA3)) / 25)

        ' The next three entries, all at address 00 0E, exist only with RSC or ESC on, and each
        ' steps x back when no vehicle branch matches. Branches are tried in order, so a 6X4
        ' Tractor with 6S6M passes the 4X2 and 4S4M/6S4M tests and gets 5.
        x = x + 1
        If P016_blnRSC = True Or P019_blnESC = True Then
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 0
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 4
            If P001_strVehicleType = "Firetruck" Or P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = 1
                MWAddrList(x).Param = "001"
            ElseIf (P001_strVehicleType = "Tractor" Or P001_strVehicleType = "Truck") _
            And P002_strAxleConfig = "4X2" Then
                MWAddrList(x).DataToSet = 1
            ElseIf P001_strVehicleType = "Tractor" And _
            P002_strAxleConfig = "6X4" And _
           (P003_strBaseConfig = "4S4M" Or P003_strBaseConfig = "6S4M") Then
                MWAddrList(x).DataToSet = 7
            ElseIf P001_strVehicleType = "Tractor" And _
            (P002_strAxleConfig = "6X4" Or P002_strAxleConfig = "6X2") And _
            P003_strBaseConfig = "6S6M" Then
                MWAddrList(x).DataToSet = 5
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        ' Tractor with 6X4 or 6X2, Truck, and Firetruck give 2; Tractor 4X2 and Coach give 1. A
        ' Tractor on any other axle, or vehicle type N/A, drops the entry.
        x = x + 1
        If P016_blnRSC = True Or P019_blnESC = True Then
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "001"
            If P001_strVehicleType = "Tractor" And P002_strAxleConfig = "4X2" Then
                MWAddrList(x).DataToSet = 1
            ElseIf P001_strVehicleType = "Tractor" And _
            (P002_strAxleConfig = "6X4" Or P002_strAxleConfig = "6X2") Then
                MWAddrList(x).DataToSet = 2
            ElseIf P001_strVehicleType = "Truck" Or P001_strVehicleType = "Firetruck" Then
                MWAddrList(x).DataToSet = 2
            ElseIf P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = 1
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        ' With RSC or ESC on, the high nibble of byte 1 gets 5 for a Tractor and 15, the full
        ' 4-bit value, for every other vehicle type.
        x = x + 1
        If P016_blnRSC = True Or P019_blnESC = True Then
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 4
            MWAddrList(x).Param = "001"
            If P001_strVehicleType = "Tractor" Then
                MWAddrList(x).DataToSet = 5
            Else
                MWAddrList(x).DataToSet = 15
            End If
        Else
            x = x - 1
        End If

        ' P013 and P014 are copied as whole bytes into address 00 0F with no range check, so only
        ' values 0 to 255 fit the 8-bit fields.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HF
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "013"
        MWAddrList(x).DataToSet = P013_intCCVSSABrake

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HF
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "014"
        MWAddrList(x).DataToSet = P014_intCCVSSASpeed

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H12
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 2
        MWAddrList(x).Param = "028"
        If P028_blnCCVSbyABS = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If


        ' HiSA drives its bits with the same polarity here, at bit 5 below, and at 00 15 byte 1
        ' bit 7. The bit at 00 13 byte 1 bit 6 is inverted, as are the ATC and TSC1HB bits, where
        ' true writes 0.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H12
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 2
        MWAddrList(x).Param = "015"
        If P015_blnHiSA = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H12
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 5
        MWAddrList(x).Param = "015"
        If P015_blnHiSA = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H12
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 6
        MWAddrList(x).Param = "031"
        If P031_blnATC = True Then
            MWAddrList(x).DataToSet = 0
        Else
            MWAddrList(x).DataToSet = 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H13
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 6
        MWAddrList(x).Param = "015"
        If P015_blnHiSA = True Then
            MWAddrList(x).DataToSet = 0
        Else
            MWAddrList(x).DataToSet = 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H15
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 5
        MWAddrList(x).Param = "026"

        ' The P026 bit is written only with ESC on; without ESC, the slot is dropped rather than
        ' cleared.
        If P019_blnESC = True Then
            If P026_blnVDC2 = True Then
                MWAddrList(x).DataToSet = 1
            Else
                MWAddrList(x).DataToSet = 0
            End If
        Else
            x = x - 1
        End If

        x = x + 1

        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H15
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 7
        MWAddrList(x).Param = "032"

        If P032_blnTSC1HB = True Then
            MWAddrList(x).DataToSet = 0
        Else
            MWAddrList(x).DataToSet = 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H15
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 7
        MWAddrList(x).Param = "015"
        If P015_blnHiSA = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        ' P029 at 1 writes 0, and any other value writes 1.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H16
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "029"
        If P029_intATCSwitchType = 1 Then
            MWAddrList(x).DataToSet = 0
        Else
            MWAddrList(x).DataToSet = 1
        End If

        ' Switch settings 1, 2 and 3 map to field values 0, 1 and 2. Any other value, including 4,
        ' writes 3, the top of the 2-bit field. P034 in the next block uses the same mapping.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H16
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 2
        MWAddrList(x).StartBitToChange = 3
        MWAddrList(x).Param = "033"
        If P033_intASRSwitch = 1 Then
            MWAddrList(x).DataToSet = &H0
        ElseIf P033_intASRSwitch = 2 Then
            MWAddrList(x).DataToSet = &H1
        ElseIf P033_intASRSwitch = 3 Then
            MWAddrList(x).DataToSet = &H2
        Else
            MWAddrList(x).DataToSet = &H3
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H16
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 2
        MWAddrList(x).StartBitToChange = 5
        MWAddrList(x).Param = "034"
        If P034_intABSSwitch = 1 Then
            MWAddrList(x).DataToSet = &H0
        ElseIf P034_intABSSwitch = 2 Then
            MWAddrList(x).DataToSet = &H1
        ElseIf P034_intABSSwitch = 3 Then
            MWAddrList(x).DataToSet = &H2
        Else
            MWAddrList(x).DataToSet = &H3
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H19
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 1
        MWAddrList(x).Param = "016"
        ' Set to 1 when HiSA, ESC or XBR is on. Otherwise it is 1 only when RSC and the FA valve
        ' are both on, and every other combination writes 0.
        If P015_blnHiSA = True Or P019_blnESC = True Or P020_blnXBR = True Then
            MWAddrList(x).DataToSet = 1
        Else
            If P016_blnRSC = True And P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 1
            ElseIf P016_blnRSC = True And P017_blnFAValve = False Then
                MWAddrList(x).DataToSet = 0
            Else
                MWAddrList(x).DataToSet = 0
            End If
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H19
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 2
        MWAddrList(x).Param = "027"
        If P027_blnHRW = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H1B
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 3
        MWAddrList(x).Param = "002"
        ' Axle and base pairs: 6X4 with 6S6M writes 0, 6X2 with 6S6M writes 1, and 4S4M or 6S4M
        ' writes 1 for any axle. Other axles on 6S6M and unknown base configs drop the entry.
        If P002_strAxleConfig = "6X4" And P003_strBaseConfig = "6S6M" Then
            MWAddrList(x).DataToSet = 0
        ElseIf P002_strAxleConfig = "6X2" And P003_strBaseConfig = "6S6M" Then
            MWAddrList(x).DataToSet = 1
        ElseIf P003_strBaseConfig = "4S4M" Or P003_strBaseConfig = "6S4M" Then
            MWAddrList(x).DataToSet = 1
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H1B
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 2
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "003"
        If P003_strBaseConfig = "6S4M" Then
            MWAddrList(x).DataToSet = 0
        ElseIf P003_strBaseConfig = "4S4M" Or P003_strBaseConfig = "6S6M" And P002_strAxleConfig = "6X2" Then
            MWAddrList(x).DataToSet = 1
        ElseIf (P003_strBaseConfig = "6S6M" And P002_strAxleConfig <> "6X2") Then
            MWAddrList(x).DataToSet = 2
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "020"
        If P020_blnXBR = True Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        ' Param depends on the branch here, and branch order settles ties. HiSA wins outright with
        ' 0. RSC gives 1 only when HiSA and XBR are both off. After that, ESC and XBR give 0.
        ' Example: RSC and XBR on with HiSA and ESC off falls through to the XBR branch and writes
        ' 0 under code 020. With all four off, the entry is dropped.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 6
        If P015_blnHiSA = True Then
            MWAddrList(x).Param = "015"
            MWAddrList(x).DataToSet = 0
        ElseIf P016_blnRSC = True And P015_blnHiSA = False And P020_blnXBR = False Then
            MWAddrList(x).Param = "016"
            MWAddrList(x).DataToSet = 1
        ElseIf P019_blnESC = True Then
            MWAddrList(x).Param = "019"
            MWAddrList(x).DataToSet = 0
        ElseIf P020_blnXBR = True Then
            MWAddrList(x).Param = "020"
            MWAddrList(x).DataToSet = 0
        Else
            x = x - 1
        End If

        ' Bits 3 and 5 of byte 1 are always written. They are 1 only for a Tractor and a Truck
        ' respectively, and 0 for every other vehicle type.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 3
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Tractor" Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 5
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Truck" Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        ' Only valve config 2 on a Tractor or Truck writes this bit, as 1. Every other case drops
        ' the entry.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 6
        MWAddrList(x).Param = "011"
        If P011_intValveConfig = 2 And (P001_strVehicleType = "Tractor" _
            Or P001_strVehicleType = "Truck") Then
            MWAddrList(x).DataToSet = 1
        Else
            x = x - 1
        End If

        ' An 8X4 axle sets this bit; every other axle config writes 0 rather than dropping the
        ' entry.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H40
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 7
        MWAddrList(x).Param = "002"
        If P002_strAxleConfig = "8X4" Then
            MWAddrList(x).DataToSet = 1
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H41
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "012"
        ' Transmission types 1 and 2 fill the 4-bit field with 15 and set the companion bit in the
        ' next block to 1. Type 3 writes both only when P035 is 1, and CInt(1 / 2) rounds 0.5 to
        ' the even value 0. Other types drop both entries.
        If P012_intTransType = 1 Or P012_intTransType = 2 Then
            MWAddrList(x).DataToSet = 15
        ElseIf P012_intTransType = 3 Then
            If P035_intMassCalc = 1 Then
                MWAddrList(x).DataToSet = CInt(P035_intMassCalc / 2)
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H41
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "012"
        If P012_intTransType = 1 Or P012_intTransType = 2 Then
            MWAddrList(x).DataToSet = 1
        ElseIf P012_intTransType = 3 Then
            If P035_intMassCalc = 1 Then
                MWAddrList(x).DataToSet = 0
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H42
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "002"
        ' Coach is checked first, so a Coach writes &HA whatever its axle config. Other vehicles
        ' get &HA for 4X2 and 15 for 6X4 or 6X2, and any other axle config drops the entry.
        If P001_strVehicleType = "Coach" Then
            MWAddrList(x).DataToSet = &HA
        ElseIf P002_strAxleConfig = "4X2" Then
            MWAddrList(x).DataToSet = &HA
        ElseIf P002_strAxleConfig = "6X4" Then
            MWAddrList(x).DataToSet = 15
        ElseIf P002_strAxleConfig = "6X2" And P001_strVehicleType <> "Coach" Then
            MWAddrList(x).DataToSet = 15
        Else
            x = x - 1
        End If

        ' This and the next two blocks at 00 42 use one table keyed on vehicle type and the FA
        ' valve. A Truck with the FA valve gets 10, 8 and 0. A Coach gets 10, 4 and 0. A Truck
        ' without the FA valve, a Firetruck and N/A get none of the three entries.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H42
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Tractor" Then
            If P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 9
            Else
                MWAddrList(x).DataToSet = 11
            End If
        ElseIf P001_strVehicleType = "Truck" And P017_blnFAValve = True Then
            MWAddrList(x).DataToSet = 10
        ElseIf P001_strVehicleType = "Coach" Then
            MWAddrList(x).DataToSet = 10
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H42
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Tractor" Then
            If P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 3
            Else
                MWAddrList(x).DataToSet = 0
            End If
        ElseIf P001_strVehicleType = "Truck" Then
            If P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 8
            Else
                x = x - 1
            End If
        ElseIf P001_strVehicleType = "Coach" Then
            MWAddrList(x).DataToSet = 4
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H42
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Tractor" Then
            If P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 10
            Else
                MWAddrList(x).DataToSet = 11
            End If
        ElseIf P001_strVehicleType = "Truck" Then
            If P017_blnFAValve = True Then
                MWAddrList(x).DataToSet = 0
            Else
                x = x - 1
            End If
        ElseIf P001_strVehicleType = "Coach" Then
            MWAddrList(x).DataToSet = 0
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &H44
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 3
        MWAddrList(x).Param = "018"
        ' Only P018 at 3 writes this bit, as 1; every other value leaves no entry.
        If P018_intRSCAccDir = 3 Then
            MWAddrList(x).DataToSet = 1
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HE5
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 2
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "005"
        ' Trailer control 1, 2 and 3 map to field values 2, 1 and 0; anything else, such as 4,
        ' writes 3.
        If P005_intTrailerCtrl = 1 Then
            MWAddrList(x).DataToSet = &H2
        ElseIf P005_intTrailerCtrl = 2 Then
            MWAddrList(x).DataToSet = &H1
        ElseIf P005_intTrailerCtrl = 3 Then
            MWAddrList(x).DataToSet = &H0
        Else
            MWAddrList(x).DataToSet = &H3
        End If

        ' Always written: &H8 for a Tractor and &H7 for every other vehicle type, N/A included.
        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HE9
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 4
        MWAddrList(x).Param = "001"
        If (P001_strVehicleType <> "Tractor") Then
            MWAddrList(x).DataToSet = &H7
        Else
            MWAddrList(x).DataToSet = &H8
        End If

        ' The three 00 EA entries and their x increments sit inside this RSC-or-ESC test, so
        ' nothing needs stepping back when the test fails. Each entry also needs RSC or XBR, so
        ' ESC alone without XBR writes none of them. With the FA valve on, a Tractor or Truck
        ' qualifies; with it off, only a Tractor does.
        If P016_blnRSC = True Or P019_blnESC = True Then
            x = x + 1
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HEA
            MWAddrList(x).ByteToChange = 0
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 4
            MWAddrList(x).Param = "001"
            If P017_blnFAValve = True Then
                If P001_strVehicleType = "Tractor" Or P001_strVehicleType = "Truck" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &HA
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            Else
                If P001_strVehicleType = "Tractor" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &HC
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            End If

            x = x + 1
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HEA
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "001"
            If P017_blnFAValve = True Then
                If P001_strVehicleType = "Tractor" Or P001_strVehicleType = "Truck" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &H8
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            Else
                If P001_strVehicleType = "Tractor" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &H0
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            End If

            x = x + 1
            MWAddrList(x).AddrHOB = &H0
            MWAddrList(x).AddrLOB = &HEA
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 4
            MWAddrList(x).StartBitToChange = 4
            MWAddrList(x).Param = "001"
            If P017_blnFAValve = True Then
                If P001_strVehicleType = "Tractor" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &HA
                    Else
                        x = x - 1
                    End If
                ElseIf P001_strVehicleType = "Truck" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &H0
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            Else
                If P001_strVehicleType = "Tractor" Then
                    If P016_blnRSC = True Or P020_blnXBR = True Then
                        MWAddrList(x).DataToSet = &HC
                    Else
                        x = x - 1
                    End If
                Else
                    x = x - 1
                End If
            End If
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H0
        MWAddrList(x).AddrLOB = &HEC
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "030"
        ' A P030 of 0 writes nothing, matching the rule that allows 0 only with transmission types
        ' other than 2.
        If P030_intETC7SA <> 0 Then
            MWAddrList(x).DataToSet = P030_intETC7SA
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H1
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "024"
        ' When P024 is not 2, byte 0 at 01 01 is cleared and byte 1 takes the value times five
        ' through CInt(P024 / 0.2); for example, 3 gives 15 and 12 gives 60. A P024 of 2 drops
        ' both entries. P025 at 01 02 follows the same scheme.
        If P024_intESCCalRightVal <> 2 Then
            MWAddrList(x).DataToSet = 0
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H1
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "024"
        If P024_intESCCalRightVal <> 2 Then
            MWAddrList(x).DataToSet = CInt(P024_intESCCalRightVal / 0.2)

        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H2
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "025"
        If P025_intESCCalLeftVal <> 2 Then
            MWAddrList(x).DataToSet = 0
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H2
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "025"
        If P025_intESCCalLeftVal <> 2 Then
            MWAddrList(x).DataToSet = CInt(P025_intESCCalLeftVal / 0.2)
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H4
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "023"
        ' P023 values 2 and 3 write 1 and 3. Any other value, including the 4 that an RSC vehicle
        ' without ESC requires, writes nothing.
        If P023_intESCCalProc = 2 Then
            MWAddrList(x).DataToSet = 1
        ElseIf P023_intESCCalProc = 3 Then
            MWAddrList(x).DataToSet = 3
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H5
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "002"
        ' Each listed axle config gets its own 4-bit code, and an unlisted string drops the entry.
        ' Base configs in byte 1 follow the same pattern in the next block.
        If P002_strAxleConfig = "4X2" Then
            MWAddrList(x).DataToSet = 0
        ElseIf P002_strAxleConfig = "4X4" Then
            MWAddrList(x).DataToSet = 8
        ElseIf P002_strAxleConfig = "6X4" Then
            MWAddrList(x).DataToSet = 2
        ElseIf P002_strAxleConfig = "6X2" Then
            MWAddrList(x).DataToSet = 1
        ElseIf P002_strAxleConfig = "8X6" Then
            MWAddrList(x).DataToSet = &HB
        ElseIf P002_strAxleConfig = "6X6" Then
            MWAddrList(x).DataToSet = &HA
        ElseIf P002_strAxleConfig = "8X4" Then
            MWAddrList(x).DataToSet = 4
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H5
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "003"
        If P003_strBaseConfig = "4S4M" Then
            MWAddrList(x).DataToSet = 0
        ElseIf P003_strBaseConfig = "6S6M" Then
            MWAddrList(x).DataToSet = 1
        ElseIf P003_strBaseConfig = "6S4M" Then
            MWAddrList(x).DataToSet = 2
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H6
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        ' The first matching branch wins. With RSC and ESC both off, the value is &H70. ESC is
        ' tested before RSC, so a Tractor with both on gets &H7F, not &H74. Unmatched cases, such
        ' as ESC on with vehicle type N/A, also fall back to &H70.
        If P019_blnESC = False And P016_blnRSC = False Then
            MWAddrList(x).DataToSet = &H70
        ElseIf P019_blnESC = True And (P001_strVehicleType = "Tractor") Then
            MWAddrList(x).DataToSet = &H7F
        ElseIf (P001_strVehicleType = "Truck" Or P001_strVehicleType = "Coach" Or P001_strVehicleType = "Firetruck") _
        And P019_blnESC = True Then
            MWAddrList(x).DataToSet = &H5F
        ElseIf P016_blnRSC = True And P001_strVehicleType = "Truck" Then
            MWAddrList(x).DataToSet = &H54
        ElseIf P016_blnRSC = True And P001_strVehicleType = "Tractor" Then
            MWAddrList(x).DataToSet = &H74
        Else
            MWAddrList(x).DataToSet = &H70
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H7
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Tractor" Then
            MWAddrList(x).DataToSet = 4
        ElseIf P001_strVehicleType = "Truck" Or P001_strVehicleType = "Firetruck" Then
            MWAddrList(x).DataToSet = &H24
        ElseIf P001_strVehicleType = "Coach" Then
            MWAddrList(x).DataToSet = &HC
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H7
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        ' Each vehicle type has a pair of values chosen by whether P035 is 2; N/A drops the entry.
        If P001_strVehicleType = "Tractor" Then
            If P035_intMassCalc = 2 Then
                MWAddrList(x).DataToSet = &H69
            Else
                MWAddrList(x).DataToSet = &H68
            End If
        ElseIf P001_strVehicleType = "Truck" Then
            If P035_intMassCalc = 2 Then
                MWAddrList(x).DataToSet = &H6D
            Else
                MWAddrList(x).DataToSet = &H68
            End If
        ElseIf P001_strVehicleType = "Firetruck" Then
            If P035_intMassCalc = 2 Then
                MWAddrList(x).DataToSet = &H7A
            Else
                MWAddrList(x).DataToSet = &H78
            End If
        ElseIf P001_strVehicleType = "Coach" Then
            If P035_intMassCalc = 2 Then
                MWAddrList(x).DataToSet = &H2B
            Else
                MWAddrList(x).DataToSet = &H28
            End If
        Else
            x = x - 1
        End If

        ' Only a Coach with ESC on gets an entry here, &H10.
        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H8
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P001_strVehicleType = "Coach" And P019_blnESC = True Then
            MWAddrList(x).DataToSet = &H10
        Else
            x = x - 1
        End If

        ' Only an 8X4 with ESC on gets an entry here, 1 in the low four bits.
        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HC
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 4
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "002"
        If P002_strAxleConfig = "8X4" And P019_blnESC = True Then
            MWAddrList(x).DataToSet = 1
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HD
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        ' With ESC on, a Tractor writes 1 and every other vehicle type writes 0, N/A included.
        ' Without ESC, nothing is written.
        If P019_blnESC = True Then
            If P001_strVehicleType = "Tractor" Then
                MWAddrList(x).DataToSet = &H1
            Else
                MWAddrList(x).DataToSet = &H0
            End If
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HD
        MWAddrList(x).ByteToChange = 1
        ' This 7-bit field from bit 0 shares its byte with the single P022 bit at bit 7, which the
        ' next block writes. Both exist only with ESC on, and the 7-bit field is also dropped for
        ' vehicle type N/A.
        MWAddrList(x).NumBitsToChange = 7
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P019_blnESC = True Then
            If P001_strVehicleType = "Tractor" Then
                MWAddrList(x).DataToSet = &H0
            ElseIf P001_strVehicleType = "Truck" Or P001_strVehicleType = "Firetruck" Then
                MWAddrList(x).DataToSet = &H22
            ElseIf P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &H1
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HD
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 7
        MWAddrList(x).Param = "022"
        If P019_blnESC = True Then
            If P022_intESCModDir = 1 Then
                MWAddrList(x).DataToSet = 1
            Else
                MWAddrList(x).DataToSet = 0
            End If
        Else
            x = x - 1
        End If

        ' This slot holds a wheelbase-derived value as two entries, with the high-order byte in
        ' byte 0 and the low-order byte in byte 1. With ESC on, the value is the wheelbase in mm
        ' minus half of P010 in mm. With RSC only and an axle other than 4X2 or 4X4, a fixed 148
        ' inches is used. Otherwise the slot is dropped.
        x = x + 1
        ' LOB and HOB are shared by the wheelbase and tandem blocks below. Each
        ' SplitWBtoByteValues call sets both before they are read.
        Dim LOB As Integer
        Dim HOB As Integer
        If P019_blnESC = True Then
            ' Example: P010 = 56 gives CInt(1422.4) = 1422 mm, halved to 711. P009 = 200 gives
            ' 5080 mm, so TFS = 4369, which splits into HOB 17 and LOB 17 (17 * 256 + 17).
            Dim WBR As Integer = CInt(ConvertInchesToMM(P010_intTandem) / 2)
            Dim TFS As Integer = ConvertInchesToMM(P009_intWheelBase) - WBR ' Converting wheelbase to TFS for ESC

            SplitWBtoByteValues(TFS, LOB, HOB)

            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 0
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "009"
            MWAddrList(x).DataToSet = HOB

            x = x + 1
            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "009"
            MWAddrList(x).DataToSet = LOB
        ElseIf P016_blnRSC = True And P002_strAxleConfig <> "4X2" And P002_strAxleConfig <> "4X4" Then
            ' 148 inches is CInt(3759.2) = 3759 mm, split into HOB 14 and LOB 175.
            SplitWBtoByteValues(ConvertInchesToMM(148), LOB, HOB)

            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 0
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "009"
            MWAddrList(x).DataToSet = HOB

            x = x + 1
            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &HE
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "009"
            MWAddrList(x).DataToSet = LOB
        Else
            x = x - 1
        End If

        x = x + 1

        ' With ESC on, a 4X2 writes &HFF to both bytes regardless of P010. Other axles write P010
        ' in mm as high and low bytes, unless P010 is 2, which drops the slot. Without ESC, RSC on
        ' axles other than 4X2 or 4X4 writes a fixed 56 inches: 1422 mm, split into HOB 5 and LOB
        ' 142.
        If P019_blnESC = True Then
            If P002_strAxleConfig = "4X2" Then
                MWAddrList(x).AddrHOB = &H1
                MWAddrList(x).AddrLOB = &H11
                MWAddrList(x).ByteToChange = 0
                MWAddrList(x).NumBitsToChange = 8
                MWAddrList(x).StartBitToChange = 0
                MWAddrList(x).Param = "010"
                MWAddrList(x).DataToSet = &HFF

                x = x + 1
                MWAddrList(x).AddrHOB = &H1
                MWAddrList(x).AddrLOB = &H11
                MWAddrList(x).ByteToChange = 1
                MWAddrList(x).NumBitsToChange = 8
                MWAddrList(x).StartBitToChange = 0
                MWAddrList(x).Param = "010"
                MWAddrList(x).DataToSet = &HFF
            ElseIf Not P010_intTandem = 2 Then
                SplitWBtoByteValues(ConvertInchesToMM(P010_intTandem), LOB, HOB)
                MWAddrList(x).AddrHOB = &H1
                MWAddrList(x).AddrLOB = &H11
                MWAddrList(x).ByteToChange = 0
                MWAddrList(x).NumBitsToChange = 8
                MWAddrList(x).StartBitToChange = 0
                MWAddrList(x).Param = "010"
                MWAddrList(x).DataToSet = HOB

                x = x + 1
                MWAddrList(x).AddrHOB = &H1
                MWAddrList(x).AddrLOB = &H11
                MWAddrList(x).ByteToChange = 1
                MWAddrList(x).NumBitsToChange = 8
                MWAddrList(x).StartBitToChange = 0
                MWAddrList(x).Param = "010"
                MWAddrList(x).DataToSet = LOB
            Else
                x = x - 1
            End If
        ElseIf P016_blnRSC = True And P002_strAxleConfig <> "4X2" And P002_strAxleConfig <> "4X4" Then
            SplitWBtoByteValues(ConvertInchesToMM(56), LOB, HOB)
            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &H11
            MWAddrList(x).ByteToChange = 0
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "010"
            MWAddrList(x).DataToSet = HOB

            x = x + 1
            MWAddrList(x).AddrHOB = &H1
            MWAddrList(x).AddrLOB = &H11
            MWAddrList(x).ByteToChange = 1
            MWAddrList(x).NumBitsToChange = 8
            MWAddrList(x).StartBitToChange = 0
            MWAddrList(x).Param = "010"
            MWAddrList(x).DataToSet = LOB
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H14
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 7
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "019"
        ' This 7-bit field is written in every case: 3 with ESC on and 0 with it off. The P021 bit
        ' beside it at bit 7 exists only with ESC.
        If P019_blnESC = True Then
            MWAddrList(x).DataToSet = &H3
        Else
            MWAddrList(x).DataToSet = 0
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H14
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 1
        MWAddrList(x).StartBitToChange = 7
        MWAddrList(x).Param = "021"
        If P019_blnESC = True Then
            If P021_intSASDir = 1 Then
                MWAddrList(x).DataToSet = 1
            Else
                MWAddrList(x).DataToSet = 0
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H21
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        ' The entries at 01 21, 01 22 and 01 28 exist only with ESC on. At 01 21, a vehicle type
        ' outside the four named ones drops the entry. The later addresses only split Coach from
        ' every other type, N/A included.
        If P019_blnESC = True Then
            If P001_strVehicleType = "Tractor" Or P001_strVehicleType = "Truck" Then
                MWAddrList(x).DataToSet = &H64
            ElseIf P001_strVehicleType = "Firetruck" Or P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &H0
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H21
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P019_blnESC = True Then
            If P001_strVehicleType = "Tractor" Or P001_strVehicleType = "Truck" Then
                MWAddrList(x).DataToSet = &H96
            ElseIf P001_strVehicleType = "Firetruck" Or P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &H0
            Else
                x = x - 1
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H22
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P019_blnESC = True Then
            If P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &H3C
            Else
                MWAddrList(x).DataToSet = &H50
            End If
        Else
            x = x - 1
        End If


        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H28
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P019_blnESC = True Then
            If P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &H3
            Else
                MWAddrList(x).DataToSet = &HFF
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &H28
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "001"
        If P019_blnESC = True Then
            If P001_strVehicleType = "Coach" Then
                MWAddrList(x).DataToSet = &HB
            Else
                MWAddrList(x).DataToSet = &HFF
            End If
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HE5
        MWAddrList(x).ByteToChange = 0
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "035"
        ' Both bytes at 01 E5 are written only when P035 is 1.
        If P035_intMassCalc = 1 Then
            MWAddrList(x).DataToSet = &H23
        Else
            x = x - 1
        End If

        x = x + 1
        MWAddrList(x).AddrHOB = &H1
        MWAddrList(x).AddrLOB = &HE5
        MWAddrList(x).ByteToChange = 1
        MWAddrList(x).NumBitsToChange = 8
        MWAddrList(x).StartBitToChange = 0
        MWAddrList(x).Param = "035"
        If P035_intMassCalc = 1 Then
            MWAddrList(x).DataToSet = &H64
        Else
            x = x - 1
        End If

        ' Sets the upper bound to the last filled slot. Preserve keeps slots 0 to x, and anything
        ' beyond, such as entries left from an earlier call with more slots, is discarded.
        ReDim Preserve MWAddrList(x)


    End Sub

    ' True when two tire sizes (revolutions per mile) differ by less than 14% of the first
    Public Function LessThan14PercentDiff(ByVal TireSize1 As Integer, ByVal TireSize2 As Integer) As Boolean
        ' Compares against 14 percent of the first argument only, so the test is not symmetric.
        ' 500 against 570 differ by 70, which is not below 70, so it fails. 570 against 500
        ' passes, because 14 percent of 570 is 79.8. The comparison itself is done in Double.
        Return Math.Abs(TireSize1 - TireSize2) < TireSize1 * 0.14
    End Function

    ' Tire rolling circumference in mm from revolutions per mile (1 mile = 1609344 mm); the
    ' inverse of the revolutions per mile frmMain calculates from the stored circumference
    Public Function TireSizeRPMtoMM(ByVal RevsPerMile As Integer) As Double
        ' Dividing with / gives a Double. For example, 500 gives 3218.688. A zero input yields
        ' positive infinity rather than an exception, and the later CInt in LoadAddressRules then
        ' throws an OverflowException.
        Return 1609344 / RevsPerMile
    End Function

    ' Inches to whole millimetres
    Public Function ConvertInchesToMM(ByVal Inches As Integer) As Integer
        ' CInt rounds to the nearest whole number, with halves going to even. 56 inches is 1422.4
        ' mm and becomes 1422; 148 inches becomes 3759.
        Return CInt(Inches * 25.4)
    End Function

    ' Splits a wheelbase value into its low and high order bytes
    Public Sub SplitWBtoByteValues(ByVal Value As Integer, ByRef LOB As Integer, ByRef HOB As Integer)
        ' Integer division and Mod by 256 give the high and low bytes, so 4369 splits into 17 and
        ' 17. Because \ truncates toward zero and Mod keeps the sign of Value, a negative Value
        ' gives a negative LOB. A Value of 65536 or more leaves HOB above 255.
        HOB = Value \ 256
        LOB = Value Mod 256
    End Sub

End Module
