''' <summary>
''' Functions shared by the programs that talk to the unit through J1939DIAG_UDS.dll (DLLFunctions).
''' </summary>
Module modGlobalFunctions

    ''' <summary>
    ''' Pads hex text to two digits ("A" gives "0A"), stores it in strOut and returns it.
    ''' </summary>
    Public Function TwoDigitHex(ByRef strOut As String, ByVal strHex As String) As String
        strOut = strHex.PadLeft(2, "0"c)
        Return strOut
    End Function

    ''' <summary>
    ''' The adapter vendor the toolbox stores, or "" when none is stored.
    ''' </summary>
    Public Function Get_LastVendor() As String
        Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\", "Vendor", ""))
    End Function

    Public Function ConvertDTCToSpnFmi(ByVal strDTC As String, ByRef SPN As Long, ByRef FMI As String)

        'Given the DTC Data bytes, calculate SPN and FMI information.
        Dim hByte, mByte, lByte As Integer
        Dim zByte As Byte

        strDTC = Mid(strDTC, 1, 6)
        If InStr(6, strDTC, " ") > 0 Then
            strDTC = "0" & strDTC
        End If
        hByte = CLng("&H" & Mid(strDTC, 1, 2))
        mByte = CLng("&H" & Mid(strDTC, 3, 2))
        lByte = CLng("&H" & Mid(strDTC, 5, 2))

        ' Two digits, as every DTC table key is the SPN followed by a two-digit FMI.
        FMI = Format(lByte And &H1F, "00")
        zByte = lByte And &HE0
        zByte = zByte / 32

        SPN = "&H" & Hex(zByte) & Hex(mByte).PadLeft(2, "0"c) & Hex(hByte).PadLeft(2, "0"c)

    End Function

    Public Function CollItemExists(ByVal items As Collection, ByVal key As String, ByRef blnExists As Boolean)

        On Error GoTo ErrHandler
        If VarType(items.Item(key)) = VariantType.Integer Then
            blnExists = True
            Exit Function
        End If

ErrHandler:
        blnExists = False

    End Function

    ''' <summary>
    ''' Opens the diagnostic session nLevel and unlocks it: seed, key calculated for that session,
    ''' key sent. The first failing step stops the chain and its code (below 0) is returned.
    ''' </summary>
    Public Function GainSecurityAccess(ByVal nLevel As Integer) As Integer
        Dim nRetCode As Integer
        Dim seed As UInteger
        Dim key As UInteger
        Dim keyBytes(3) As Byte

        nRetCode = StartDiagSession(nLevel)
        If nRetCode < 0 Then Return nRetCode

        nRetCode = RequestSecurityAccess4B(1, seed)
        If nRetCode < 0 Then Return nRetCode

        nRetCode = CalcPassword4Bytes(nLevel, seed, key)
        If nRetCode < 0 Then Return nRetCode

        ' The key goes out high byte first.
        keyBytes(0) = key >> 24
        keyBytes(1) = (key >> 16) And &HFF
        keyBytes(2) = (key >> 8) And &HFF
        keyBytes(3) = key And &HFF
        Return SendKey4B(4, keyBytes(0))
    End Function

    ''' <summary>
    ''' The antenna deviation of a raw two-byte value (signed, 0.01 degree a bit, high byte first)
    ''' in degrees with two decimals: &amp;H012C gives "3.00", &amp;HFF9C gives "-1.00". The caller adds
    ''' the degree sign.
    ''' </summary>
    Public Function CalcAngleDeviation(ByVal raw As Long) As String
        If raw >= &H8000 Then raw = raw - &H10000
        Return (raw * 0.01).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
