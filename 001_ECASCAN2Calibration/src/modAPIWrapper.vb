Imports System.Runtime.InteropServices

Module modAPIWrapper

#Region " P/Invoke DLL Directives - ECAS Diagnostic .dll "

    ''' <summary>
    ''' Production record filled by apiReadProductionData from a 28-byte reply. The string fields
    ''' hold the raw bytes written as hex digits; they are not text sent by the unit.
    ''' </summary>
    Public Structure MirabexProductionData
        Public nFactoryCode As Integer
        Public sProductNumber As String
        Public sVersion As String
        Public sBarcode As String
        Public sDateOfProduction As String
        Public sParameterVersion As String
        Public nReserved As Integer
        Public nProductionCode As Integer
        Public nChecksum As Integer
    End Structure

    ' Identifies the ECAS Diagnostic DLL.
    Public Const ECASDIAGDLL As String = "J1939Diag.dll"

    ' Constants used for monitoring API calls.
    Public Const NO_RETURNCODE As Integer = 9999
    ''' <summary>
    ''' Every wrapper returns this when the call throws, and stores the exception in
    ''' apiLastException. Because it is negative, callers' "&lt; 0" checks treat it like a bus
    ''' error.
    ''' </summary>
    Public Const GOT_EXCEPTION As Integer = -9999

    ' Public variable used to hold exception information.
    Public apiLastException As Exception

    ' Diagnostic session modes, access code and fingerprint.
    Public Const gnDiagSessionDefault As Byte = 129
    ''' <summary>
    ''' 133 is &amp;H85, the session value GainSecurityAccess passes to apiStartDiagSession and to
    ''' CalcPassword2Bytes.
    ''' </summary>
    Public Const gnDiagSessionFlash As Byte = 133
    Public Const gnAccessCodeFlash As Byte = 1
    Public Const gsFingerprintID As String = "TOOLBOXCAL"


    ' <IN> nLen Integer
    '          Number of vendor specific characters to follow/hold in vendorname variable.
    ' <IN> sVendorName ByVal  
    '          J2534 vendor information is required with the version of the device in the
    '          format of: (Vendor Name) (Version number: number.number.number.number),
    '          returned by AuthenticateID procedure.
    ' <IN> nSpeed Integer
    '          One of the following ECAS J1939 bus bit rates:
    '              250 (for 250 K bits per second)
    ' <IN> nMode Integer
    '          If the ECAS DLL monitors the J1939 bus, set this flag to 1 (VCI).
    '          If not, set it to 0 (PassThru).
    ' <OUT> return value Integer Represents the executed ECAS DLL API function's comm status.
    '          >= 0 if success; otherwise < 0. Error code values are:
    '              GeneralError = 1
    '              BadParameter = 2  - one or more parameters is invalid
    '              INIError = 3      - INI file not present or INI entries missing/invalid
    '              InvalidConnection = 4
    '              TimeoutExpired = 5
    '              InvalidHEXFile = 6
    '              ConvertPasswordError = 7
    '              Positive ECU response code = 51; applies to those responses listed in section
    '                SAE J1939-73 which are less than 128.
    '              CheckSumIncorrect = 1001
    '              MemoryMismatch = 1002
    '              WPMDMismatch = 1003
    ' Creates the device communications channel that serves as the virtual vehicle communications interface
    ' (VCI). The VCI is used to monitor the CAN data bus parameters designated by an ECU (electronic control unit)
    ' connected to that device. Also, the J1939Diag Windows Dynamic Link Library handles all of the J1939 Diagnostic
    ' protocol requests and responses needed to communicate with a vehicle and transfers that information to an
    ' application. Finally, a supported J2534 type pass-through device can be used to both monitor the J1939 and
    ' J1708/J1587 data bus protocols, or just the J1939 data link.
    Public Declare Function Connect Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                           ByVal sVendorName As String, _
                                           ByVal nSpeed As Integer, _
                                           ByVal nMode As Integer) As Integer


    ' <OUT> return value Integer Represents the executed ECAS DLL API function's comm status.
    '          >= 0 if success; otherwise < 0. Error code values are:
    '              GeneralError = 1
    '              BadParameter = 2  - one or more parameters is invalid
    '              INIError = 3      - INI file not present or INI entries missing/invalid
    '              InvalidConnection = 4
    '              TimeoutExpired = 5
    '              InvalidHEXFile = 6
    '              ConvertPasswordError = 7
    '              Positive ECU response code = 51; applies to those responses listed in section
    '                SAE J1939-73 which are less than 128.
    '              CheckSumIncorrect = 1001
    '              MemoryMismatch = 1002
    '              WPMDMismatch = 1003
    ' Closes and destroys a previously created device communications channel (VCI).
    Public Declare Function Disconnect Lib "J1939Diag.dll" () As Integer


    ' <IN> nLen Integer
    '          Number of bytes to follow variable bytes.
    ' <IN/OUT> bytes Byte
    '          Holds the data returned from the ECU.
    ' <IN> Addr Byte
    '          Hex address of ECU data.
    ' <OUT> return value Integer Represents the executed ECAS DLL API function's comm status.
    '          >= 0 if success; otherwise < 0. Error code values are:
    '              GeneralError = 1
    '              BadParameter = 2  - one or more parameters is invalid
    '              INIError = 3      - INI file not present or INI entries missing/invalid
    '              InvalidConnection = 4
    '              TimeoutExpired = 5
    '              InvalidHEXFile = 6
    '              ConvertPasswordError = 7
    '              Positive ECU response code = 51; applies to those responses listed in section
    '                SAE J1939-73 which are less than 128.
    '              CheckSumIncorrect = 1001
    '              MemoryMismatch = 1002
    '              WPMDMismatch = 1003
    ' Once a DiagSessionControl has been requested, this function can be used to read information in non-volatile
    ' memory and some volatile memory. It should be noted that proper ECU security access is required to read from
    ' some memory locations.
    Public Declare Function ReadDataByLocID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                          ByRef bytes As Byte, ByVal Addr As Byte) As Integer


    ' <IN> nLen Integer
    '          Number of bytes to follow variable bytes.
    ' <IN/OUT> bytes Byte
    '          Holds the data to be written into the ECU.
    ' <IN> Addr Byte
    '          Hex address of ECU data.
    ' <OUT> return value Integer Represents the executed ECAS DLL API function's comm status.
    '          >= 0 if success; otherwise < 0. Error code values are:
    '              GeneralError = 1
    '              BadParameter = 2  - one or more parameters is invalid
    '              INIError = 3      - INI file not present or INI entries missing/invalid
    '              InvalidConnection = 4
    '              TimeoutExpired = 5
    '              InvalidHEXFile = 6
    '              ConvertPasswordError = 7
    '              Positive ECU response code = 51; applies to those responses listed in section
    '                SAE J1939-73 which are less than 128.
    '              CheckSumIncorrect = 1001
    '              MemoryMismatch = 1002
    '              WPMDMismatch = 1003
    ' Writes a record to either volatile or non-volatile memory, depending on the ECU address. Proper ECU
    ' security access must be obtained for writing data to the non-volatile memory locations. VOLATILE memory
    ' is just RAM. It contains information such as fault conditions, calibration numbers, ECU serial numbers, etc.
    ' All fault clearing functions take place at the volatile memory locations. Setting calibration constants
    ' ("Tweaking") also take place at volatile memory locations. All other volatile memory locations should
    ' be treated as READ ONLY. To perform constant tweaks and fault clears, a DiagSessionControl must be made
    ' before writing to the appropriate address, otherwise the ECU will return a negative NACK. After the information
    ' has been written into volatile memory, the information should be read back to verify that the data has been
    ' properly written. NON-VOLATILE memory locations are EEPROM locations. Information written to these locations
    ' (like calibration numbers) will continue to be held in memory even when the ECU loses power. After writing
    ' the data to "non-volatile" memory locations, it is advisable to read the data back to make sure that it is
    ' stored properly before sending a RoutineControlStart to program the data record.
    Public Declare Function WriteDataByLocID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                           ByVal Addr As Byte, _
                                                           ByRef bytes As Byte) As Integer

    ''' <summary>
    ''' Same buffer rule as the other calls: the wrappers pass the first array element ByRef, so the
    ''' library works on the caller's array, which needs room for nLen bytes.
    ''' </summary>
    Public Declare Function ReadDataByECUID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                           ByRef bytes As Byte, ByVal Addr As Byte) As Integer

    Public Declare Function ReadIOControlByLocalID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                             ByRef bytes As Byte, ByVal Addr As Byte) As Integer

    ''' <summary>
    ''' SupportParameter is a separate byte after the address; apiActivateValvesLamps always passes
    ''' 6.
    ''' </summary>
    Public Declare Function IOControlByLocalID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                             ByRef bytes As Byte, ByVal Addr As Byte, _
                                                             ByVal SupportParameter As Byte) As Integer

    Public Declare Function StartRoutineByLocalID Lib "J1939Diag.dll" (ByVal nLen As Integer, _
                                                                 ByRef bytes As Byte, ByVal Addr As Byte) As Integer


    <DllImport("J1939Diag.dll", EntryPoint:="StartDiagSession")> _
    Public Function apiStartDiagSession(ByVal nMode As Byte) As Integer
    End Function


    ''' <summary>
    ''' The library fills seed. GainSecurityAccess passes it to CalcPassword2Bytes unchanged.
    ''' </summary>
    <DllImport("J1939Diag.dll", EntryPoint:="RequestSecurityAccess2B")> _
    Public Function apiRequestSecurityAccess2B(ByVal nMode As Byte, _
                                               ByRef seed As UInt32) As Integer
    End Function


    ''' <summary>
    ''' Takes the 3-byte buffer built by apiSendKey2B: the mode byte, then the key's high byte, then
    ''' its low byte.
    ''' </summary>
    <DllImport("J1939Diag.dll", EntryPoint:="SendKey2B")> _
    Public Function SendKey2B(ByVal nLen As Short, _
                              ByVal bytes As Byte()) As Integer
    End Function


    ''' <summary>
    ''' GainSecurityAccess treats any nonzero result from this call as failure, not only negative
    ''' ones.
    ''' </summary>
    <DllImport("J1939Diag.dll", EntryPoint:="CalcPassword2Bytes")> _
    Public Function CalcPassword2Bytes(ByVal nMode As Byte, _
                                       ByVal seed As UInt32, _
                                       ByRef key As UInt32) As Integer
    End Function


    ' Must be sent periodically to keep these modes active.
    <DllImport("J1939Diag.dll", EntryPoint:="TesterPresent")> _
    Public Function TesterPresent() As Integer
    End Function

#End Region

#Region " API Wrapper Functions "



    ''' <summary>
    ''' The length is read from sVendor before the Try block. A Nothing vendor string therefore
    ''' throws to the caller instead of returning GOT_EXCEPTION.
    ''' </summary>
    Public Function apiConnect(ByVal sVendor As String, _
                               ByVal nSpeed As Integer, _
                               ByVal nMode As Integer) As Integer
        'Get the length of the vendor passed - must be passed
        Dim nVendLen As Short = CShort(sVendor.Length)
        Try
            ' Connecting to the ECAS Diagnostic DLL.
            Return Connect(nVendLen, sVendor, nSpeed, nMode)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function


    ''' <summary>
    ''' Only the low 16 bits of nKey are sent. For example, nKey = &amp;H12345678 sends nMode+1,
    ''' &amp;H56, &amp;H78.
    ''' </summary>
    Public Function apiSendKey2B(ByVal nMode As Byte, _
                                 ByVal nKey As UInt32) As Integer
        Dim nLen As Short
        Dim bytes As Byte()

        Try
            nLen = 3
            ReDim bytes(nLen - 1)
            ' Byte plus the Integer literal widens to Integer. nMode = 255 gives 256, so CByte
            ' overflows and the call returns GOT_EXCEPTION.
            bytes(0) = CByte(nMode + 1)
            bytes(1) = CByte((nKey >> 8) And &HFFUL)
            bytes(2) = CByte(nKey And &HFFUL)

            Return SendKey2B(nLen, bytes)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function

    ''' <summary>
    ''' A four-digit year ABCD yields the century byte AB and the year byte CD. Month and day are
    ''' padded to two digits, so month 11 gives &amp;H11 and day 5 gives &amp;H05.
    ''' </summary>
    Public Sub GetBCDDate(ByVal DateToUse As Date, _
                             ByRef bBCDCentury As Byte, _
                             ByRef bBCDYear As Byte, _
                             ByRef bBCDMonth As Byte, _
                             ByRef bBCDDay As Byte)

        'array of BCD bytes - each byte holds two digits of the date part
        Dim BCDArray() As Byte = Nothing

        With DateToUse

            'bBCDCentury
            Convert2BCD(.Year, BCDArray)
            ' Years below 100 produce a single BCD byte, and the BCDArray(1) read below then
            ' throws.
            bBCDCentury = BCDArray(0)

            'bBCDYear
            bBCDYear = BCDArray(1)

            'bBCDMonth
            Convert2BCD(.Month, BCDArray)
            bBCDMonth = BCDArray(0)

            'bBCDDay
            Convert2BCD(.Day, BCDArray)
            bBCDDay = BCDArray(0)

        End With

    End Sub

    ''' <summary>
    ''' Packs decimal digits into BCD, two per byte, with the most significant digits first. For
    ''' example, 123 becomes "0123" and then {&amp;H01, &amp;H23}.
    ''' </summary>
    Private Sub Convert2BCD(ByVal Number As Long, ByRef BCD() As Byte)
        Dim i As Integer
        Dim nHigh, nLow As Byte
        Dim Breakup As String = CStr(Number)
        Dim output As String

        ' An odd digit count gets a leading zero so that every byte receives a full digit pair.
        If Len(Breakup) Mod 2 = 1 Then Breakup = "0" + Breakup

        ' The caller's array is replaced on every call and sized to one byte per digit pair.
        ReDim BCD((Len(Breakup) \ 2) - 1)


        output = ""

        For i = 1 To Len(Breakup) Step 2
            nHigh = CByte(Val(Mid(Breakup, i, 1)))
            nLow = CByte(Val(Mid(Breakup, i + 1, 1)))
            ' High digit in the upper nibble: for example, "4" and "7" give 4*16+7 = &H47.
            BCD((i - 1) \ 2) = CByte(nHigh * 16 + nLow)
            output = output & Number.ToString & ", " & BCD((i - 1) \ 2).ToString & ", " & Hex(BCD((i - 1) \ 2)).ToString & vbCrLf
        Next i

    End Sub

    ''' <summary>
    ''' The read and IO-control wrappers all pass bBytes(0) ByRef. An empty or Nothing array throws
    ''' inside the Try block and comes back as GOT_EXCEPTION.
    ''' </summary>
    Public Function apiReadByLocalID(ByVal nLen As Integer, _
                                     ByRef bBytes() As Byte, _
                                     ByVal Addr As Byte) As Integer
        Try
            Return ReadDataByLocID(nLen, bBytes(0), Addr)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function


    Public Function apiReadByECUID(ByVal nLen As Integer, _
                                   ByRef bBytes() As Byte, _
                                   ByVal Addr As Byte) As Integer
        Try
            Return ReadDataByECUID(nLen, bBytes(0), Addr)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function

    Public Function apiIOControlID(ByVal nLen As Integer, _
                                   ByRef bBytes() As Byte, _
                                   ByVal Addr As Byte, _
                                   ByVal SupportParameter As Byte) As Integer
        Try
            Return IOControlByLocalID(nLen, bBytes(0), Addr, SupportParameter)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function

    Public Function apiReadIOControlID(ByVal nLen As Integer, _
                                       ByRef bBytes() As Byte, _
                                       ByVal Addr As Byte) As Integer
        Try
            Return ReadIOControlByLocalID(nLen, bBytes(0), Addr)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function

    Public Function apiStartRoutineByLocalID(ByVal nLen As Integer, _
                                   ByRef bBytes() As Byte, _
                                   ByVal Addr As Byte) As Integer
        Try
            Return StartRoutineByLocalID(nLen, bBytes(0), Addr)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function

    Public Function apiActivateValvesLamps(ByVal ChargeVent As String, _
                                           ByVal ActivationBytes() As Byte) As Integer
        Try
            ' Always sends 9 bytes to local ID 88 (&H58) with support parameter 6, so
            ' ActivationBytes must hold at least 9 elements.
            Return apiIOControlID(9, ActivationBytes, 88, 6)
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try

    End Function

    ''' <summary>
    ''' Returns the library status. The fields are set only when the status is &gt;= 0; otherwise
    ''' the structure stays Nothing, with all fields at their defaults.
    ''' </summary>
    Public Function apiReadProductionData(ByRef MirabexProductionData As MirabexProductionData) As Integer
        MirabexProductionData = Nothing

        ' Upper bound 27 gives the 28 bytes requested below.
        Dim bBytes(27) As Byte

        Try
            'read - if no error proceed with setting the structure
            apiReadProductionData = apiReadByECUID(28, bBytes, &H8A)
            If apiReadProductionData >= 0 Then
                ''reading factory code from 2 bytes
                MirabexProductionData.nFactoryCode = bBytes(0) * 256 + bBytes(1)
                ' Each byte becomes exactly two hex digits, so &H0A prints as "0A" and the result
                ' is always ten characters.
                MirabexProductionData.sProductNumber = String.Format("{0:X2}{1:X2}{2:X2}{3:X2}{4:X2}", _
                                        bBytes(2), bBytes(3), bBytes(4), bBytes(5), bBytes(6))
                ' The same byte is shown in decimal and in hex; for example, 26 gives "Version:
                ' '26' (1Ah)".
                MirabexProductionData.sVersion = String.Format("Version: '{0}' ({1:X}h)", bBytes(7), bBytes(7))
                MirabexProductionData.sBarcode = String.Format("{0:X2}{1:X2}{2:X2}{3:X2}{4:X2}{5:X2}", _
                                        bBytes(8), bBytes(9), bBytes(10), bBytes(11), bBytes(12), bBytes(13))
                ' The four bytes are printed as hex digits and are not parsed as a date.
                MirabexProductionData.sDateOfProduction = String.Format("{0:X2}{1:X2}{2:X2}{3:X2}", _
                                        bBytes(14), bBytes(15), bBytes(16), bBytes(17))
                MirabexProductionData.sParameterVersion = String.Format("{0:X2}{1:X2}{2:X2}{3:X2}{4:X2}", _
                                        bBytes(18), bBytes(19), bBytes(20), bBytes(21), bBytes(22))
                MirabexProductionData.nReserved = bBytes(23)
                'reading production code from 2 bytes
                MirabexProductionData.nProductionCode = bBytes(24) * 256 + bBytes(25)
                'reading checksum from 2 bytes
                MirabexProductionData.nChecksum = bBytes(26) * 256 + bBytes(27)
            End If
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function


    ''' <summary>
    ''' The length comes from the array itself. An empty array throws at bBytes(0), and more than
    ''' 32767 bytes overflows CShort; both return GOT_EXCEPTION.
    ''' </summary>
    Public Function apiWriteDataByLocID(ByVal bBytes() As Byte, _
                                        ByVal Addr As Byte) As Integer
        Try
            Return WriteDataByLocID(CShort(bBytes.Length), Addr, bBytes(0))
        Catch ex As Exception
            'Set the global exception variable and return the special error code.
            apiLastException = ex
            Return GOT_EXCEPTION
        End Try
    End Function


    ''' <summary>
    ''' Takes the absolute value so that codes returned negated map to the same text. &amp;H10 to
    ''' &amp;H7F are ECU response names; 1 to 7 and 1001 to 1003 are the library codes listed above
    ''' the declarations.
    ''' </summary>
    Public Function ErrorCodeDescription(ByVal nErrorCode As Integer) As String
        Dim sError As String
        nErrorCode = System.Math.Abs(nErrorCode)
        Select Case nErrorCode
            Case &H10 : sError = "(GeneralReject)"
            Case &H11 : sError = "(ServiceNotSupported)"
            Case &H12 : sError = "(SubFunctionNotSupported-invalidFormat)"
            Case &H13 : sError = "(IncorrectMessageLength-invalidFormat)"
            Case &H21 : sError = "(EcuBusy)"
            Case &H22 : sError = "(ConditionsNotCorrect)"
            Case &H24 : sError = "(RequestSequenceError)"
            Case &H31 : sError = "(RequestOutOfRange)"
            Case &H33 : sError = "(SecurityAccessDenied)"
            Case &H35 : sError = "(InvalidKey)"
            Case &H36 : sError = "(ExceedNumberOfAttempts)"
            Case &H37 : sError = "(RequiredTimeDelayNotExpired)"
            Case &H70 : sError = "(UploadDownloadNotAccepted)"
            Case &H71 : sError = "(TransferDataSuspended)"
            Case &H72 : sError = "(GeneralProgrammingFailure)"
            Case &H73 : sError = "(WrongBlockSequenceCounter)"
            Case &H78 : sError = "(ResponsePending)"
            Case &H7E : sError = "(SubFuncNotSupportedInActiveSession)"
            Case &H7F : sError = "(ServiceNotSupportedInActiveSession)"
            Case &H1 : sError = " GeneralError"
            Case &H2 : sError = " BadParameter"
            Case &H3 : sError = " INIError"
            Case &H4 : sError = " Invalid Connection"
            Case &H5 : sError = " Timeout Expired"
            Case &H6 : sError = " Invalid HEX File"
            Case &H7 : sError = " Convert Password Error"
            ' &H3E9 to &H3EB are 1001 to 1003, matching CheckSumIncorrect, MemoryMismatch and
            ' WPMDMismatch.
            Case &H3E9 : sError = " Application Checksum Incorrect"
            Case &H3EA : sError = " Memory mismatch"
            Case &H3EB : sError = " WPD mismatch"
            Case Else : sError = "(unknown)"
        End Select

        ' Prints the code in hex without padding; for example, -&H33 gives "33H
        ' (SecurityAccessDenied)".
        Return String.Format("{0:X}H {1}", nErrorCode, sError)
    End Function
#End Region

End Module
