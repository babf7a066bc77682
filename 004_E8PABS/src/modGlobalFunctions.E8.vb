''' <summary>
''' What E8 PABS adds to the shared modGlobalFunctions: the J1939 parameter groups behind the lamp
''' and switch states, and the count of active faults the main screen polls.
''' </summary>
Partial Module modGlobalFunctions

    ''' <summary>
    ''' Requests one parameter group (8 bytes). On failure every byte is &amp;HFF, so each two-bit
    ''' state reads 3, "not available".
    ''' </summary>
    Private Function ReadPGN(ByVal PGNMid As Byte, ByVal PGNLow As Byte, ByVal Data() As Byte) As Integer
        ReadPGN = RequestPGN(0, PGNMid, PGNLow, Data(0))
        If ReadPGN < 0 Then
            For i As Integer = 0 To UBound(Data)
                Data(i) = &HFF
            Next
        End If
    End Function

    ''' <summary>
    ''' Sets ParkBrakeSwitch (CCVS, PGN 65265, byte 1 bits 3-4), BrakeSwitch (CCVS byte 4 bits 5-6)
    ''' and ATCSwitch (EBC1, PGN 61441, byte 3 bits 3-4, the ATC off-road switch). Returns the
    ''' CCVS request's result, negative on failure.
    ''' </summary>
    Public Function ReadCCVS() As Integer
        Dim Data(7) As Byte
        ReadPGN(&HF0, &H1, Data)
        ATCSwitch = (Data(2) >> 2) And 3
        ReadCCVS = ReadPGN(&HFE, &HF1, Data)
        ParkBrakeSwitch = (Data(0) >> 2) And 3
        BrakeSwitch = (Data(3) >> 4) And 3
    End Function

    ''' <summary>
    ''' Sets the lamps and switches EBC1 (PGN 61441) carries: ABSSwitch (byte 3 bits 1-2),
    ''' HSASwitch (byte 3 bits 5-6), ABSLamp (byte 6 bits 5-6), ATCLamp (byte 6 bits 7-8) and
    ''' TWLamp (byte 8 bits 7-8, the tractor-mounted trailer warning lamp). Returns the request's
    ''' result, negative on failure.
    ''' </summary>
    Public Function ReadLampStatuses() As Integer
        Dim Data(7) As Byte
        ReadLampStatuses = ReadPGN(&HF0, &H1, Data)
        ABSSwitch = Data(2) And 3
        HSASwitch = (Data(2) >> 4) And 3
        ABSLamp = (Data(5) >> 4) And 3
        ATCLamp = (Data(5) >> 6) And 3
        TWLamp = (Data(7) >> 6) And 3
    End Function

    ''' <summary>
    ''' Counts the unit's active faults: those whose status byte has bit 0 (test failed) set, the
    ''' same rule the DTC screen uses. Returns a negative value when the faults cannot be read.
    ''' </summary>
    Public Function Fn_ReadNumberOfDTCs() As Integer
        Dim Faults(17 * 4) As Byte
        Dim NumFaults As Integer = ReadAllFaults(UBound(Faults), Faults(0))
        Dim Active As Integer = 0
        If NumFaults < 0 Then Return NumFaults
        For i As Integer = 0 To NumFaults - 1
            If (Faults(i * 4 + 3) And 1) = 1 Then Active += 1
        Next
        Return Active
    End Function
End Module
