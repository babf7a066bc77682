Module modGlobalVariables
    Public LOGPathAndFilename As String
    Public PARPathAndFilename As String
    Public VERPathAndFilename As String
    ''' <summary>
    ''' The array is declared with upper bound 0, so it holds one slot, and storing a second
    ''' argument needs a ReDim first.
    ''' </summary>
    Public CommandLineArgs(0) As String
    Public ProgramMode As String
    Public EEPROMOff As Boolean
    Public Logging As Boolean
    ''' <summary>
    ''' The OEM rule functions write to this stream without checking it, so it must be open before
    ''' any of them runs, or the call throws NullReferenceException.
    ''' </summary>
    Public WriteStreamLOG As System.IO.StreamWriter
    Public blnPartNumberFound As Boolean
    Public intLocPartNumber As Integer
    Public blnVINFound As Boolean
    Public blnEEPROMFound As Boolean
    Public blnFileUsed As Boolean
    Public gsAdapterVendorName As String
    Public gstrPartNumber As String
    Public gstrSerialNumber As String
    Public gstrSWVerName As String
    Public gstrProdDate As String
    Public numTries As Integer
    Public gsPath As String
    Public glConnSpeed As Long
    Public Const nDiagSessionDefault As Integer = 1 'Diag session default
    Public Const nDiagSessionCustEOL As Integer = 64 '40 in hex
    Public Const nDiagSessionCustEOLSAT As Integer = 1
    Public Const nDiagSessionWABCOEOL As Integer = 96 '60 in hex
    ''' <summary>
    ''' 97 is 61 in hex, one above the 96 session.
    ''' </summary>
    Public Const nDiagSessionWABCOEOLSAT As Integer = 97

    ''error code
    Public strCompErrorCode As String
    Public strParErrorCode As String
    Public blnProgramSuccessful As Boolean
    Public blnClearActiveFaults As Boolean
    Public blnClearInactiveFaults As Boolean
    Public blnReadActiveFaults As Boolean
    Public blnReadInactiveFaults As Boolean
    Public intChecks As Integer
    Public blnVEPSParFile As Boolean
    Public blnModuleCorrect As Boolean

    ''VIAS
    Public strOEM As String

    'VIAS variables
    Public gstrVINfromPAR As String
    Public gstrPartNumfromPAR As String
    Public ClientCode As String

    ''' <summary>
    ''' This is one PAR record. sData is text, but the OEM rules compare it with numbers.
    ''' </summary>
    Structure PARRecord
        Public sType As String
        Public sName As String
        Public sAccess As String
        Public sData As String
        Public sStatus As String
        Public sComment As String
    End Structure

    '/ Declares structure of each record in DEF file
    Structure DEFRecord
        Public sType As String
        Public sName As String
        Public sAccess As String
        Public sUnits As String
        Public sDefault As String
        Public sLowLimit As String
        Public sHighLimit As String
        Public sScaling As String
        Public bExistsInPAR As Boolean
    End Structure

    'Variables used to store necessary Detailed System Parameters
    Public P001_strVehicleType As String
    Public P002_strAxleConfig As String
    Public P003_strBaseConfig As String
    Public P004_intABSOffRoadSw As Integer
    Public P005_intTrailerCtrl As Integer
    Public P006_intTireSizeA1 As Integer
    Public P007_intTireSizeA2 As Integer
    Public P008_intTireSizeA3 As Integer
    Public P009_intWheelBase As Integer
    Public P010_intTandem As Integer
    Public P011_intValveConfig As Integer
    Public P012_intTransType As Integer
    Public P013_intCCVSSABrake As Integer
    Public P014_intCCVSSASpeed As Integer
    Public P015_blnHiSA As Boolean
    Public P016_blnRSC As Boolean
    Public P017_blnFAValve As Boolean
    Public P018_intRSCAccDir As Integer
    Public P019_blnESC As Boolean
    Public P020_blnXBR As Boolean
    Public P021_intSASDir As Integer
    Public P022_intESCModDir As Integer
    Public P023_intESCCalProc As Integer
    ''' <summary>
    ''' This is declared Decimal despite its prefix, so fractional values are kept, and the same
    ''' holds for P025.
    ''' </summary>
    Public P024_intESCCalRightVal As Decimal
    Public P025_intESCCalLeftVal As Decimal
    Public P026_blnVDC2 As Boolean
    Public P027_blnHRW As Boolean
    Public P028_blnCCVSbyABS As Boolean
    Public P029_intATCSwitchType As Integer
    Public P030_intETC7SA As Integer
    Public P031_blnATC As Boolean
    Public P032_blnTSC1HB As Boolean
    Public P033_intASRSwitch As Integer
    Public P034_intABSSwitch As Integer
    Public P035_intMassCalc As Integer
    Public gsMWPartNumECU As String
    Public gsMIRABEXPartNum As String
    ''' <summary>
    ''' Each address is split into a high and a low byte, and the full address is HOB * 256 + LOB.
    ''' This block runs from 0*256+0 = 0 to 0*256+8 = 8.
    ''' </summary>
    Public Const CustParamNoCheckSumStartAddrHOB As Integer = 0 ' HOB or High Order Byte
    Public Const CustParamNoCheckSumStartAddrLOB As Integer = 0 ' LOB or Low Order Byte
    Public Const CustParamNoCheckSumEndAddrHOB As Integer = 0   ' HOB or High Order Byte
    Public Const CustParamNoCheckSumEndAddrLOB As Integer = 8   ' LOB or Low Order Byte
    Public Const CustParam1StartAddrHOB As Integer = 0          ' HOB or High Order Byte
    Public Const CustParam1StartAddrLOB As Integer = 9          ' LOB or Low Order Byte
    Public Const CustParam1EndAddrHOB As Integer = 0            ' HOB or High Order Byte
    Public Const CustParam1EndAddrLOB As Integer = 16           ' LOB or Low Order Byte
    Public Const CustParam2StartAddrHOB As Integer = 0          ' HOB or High Order Byte
    Public Const CustParam2StartAddrLOB As Integer = 18         ' LOB or Low Order Byte
    Public Const CustParam2EndAddrHOB As Integer = 0            ' HOB or High Order Byte
    Public Const CustParam2EndAddrLOB As Integer = 27           ' LOB or Low Order Byte
    Public Const CustParam3StartAddrHOB As Integer = 0         ' HOB or High Order Byte
    Public Const CustParam3StartAddrLOB As Integer = 64          ' LOB or Low Order Byte
    Public Const CustParam3EndAddrHOB As Integer = 0            ' HOB or High Order Byte
    Public Const CustParam3EndAddrLOB As Integer = 68           ' LOB or Low Order Byte
    Public Const CustParam4StartAddrHOB As Integer = 0         ' HOB or High Order Byte
    Public Const CustParam4StartAddrLOB As Integer = 224          ' LOB or Low Order Byte
    Public Const CustParam4EndAddrHOB As Integer = 0            ' HOB or High Order Byte
    Public Const CustParam4EndAddrLOB As Integer = 238          ' LOB or Low Order Byte
    ''' <summary>
    ''' The ESC blocks use HOB = 1, so this one spans 1*256+0 = 256 to 1*256+41 = 297.
    ''' </summary>
    Public Const ESCCustParam1StartAddrHOB As Integer = 1          ' HOB or High Order Byte
    Public Const ESCCustParam1StartAddrLOB As Integer = 0        ' LOB or Low Order Byte
    Public Const ESCCustParam1EndAddrHOB As Integer = 1          ' HOB or High Order Byte
    Public Const ESCCustParam1EndAddrLOB As Integer = 41           ' LOB or Low Order Byte
    ''' <summary>
    ''' This block spans 1*256+226 = 482 to 1*256+240 = 496.
    ''' </summary>
    Public Const ESCCustParam2StartAddrHOB As Integer = 1          ' HOB or High Order Byte
    Public Const ESCCustParam2StartAddrLOB As Integer = 226      ' LOB or Low Order Byte
    Public Const ESCCustParam2EndAddrHOB As Integer = 1          ' HOB or High Order Byte
    Public Const ESCCustParam2EndAddrLOB As Integer = 240       ' LOB or Low Order Byte
    Public Const TireSizeMin As Integer = 418                   ' 16.5x6 (100 Series)
    Public Const TireSizeMax As Integer = 631                   ' 24.00x7 (100 Series)
    Public Const WBSmallRangeMin As Integer = 144               ' 100.5 Small Range min
    Public Const WBSmallRangeMax As Integer = 323               ' 360 Small Range max
    Public Const WBLargeRangeMin As Integer = 160               ' 100.5 Large Range min
    Public Const WBLargeRangeMax As Integer = 359               ' 360 Large Range max
    ''' <summary>
    ''' Both address parts are Byte, so each must lie between 0 and 255.
    ''' </summary>
    Public Structure OtherRules
        Public Name As String
        Public SetIfParamSetTo As Integer
        Public AddrHOB As Byte
        'Single Character string OR two in the same address; correspond to the 2nd character in the Name.  EX: Name = "A3", ByteToChange = "3".  Name = "R" and ByteToChange = "8R",
        Public AddrLOB As Byte
        Public ByteToChange As String
        Public BitToChange As Integer
        Public SetTo As Integer 'bit to set High (1) or Low (0)
    End Structure
    ''' <summary>
    ''' The array starts with one element at index 0, and a longer rule list needs a ReDim first.
    ''' </summary>
    Public structRules(0) As OtherRules

    Public gintConnectMode As Integer
    Public Const gMemoryType As Integer = 32

    ''' <summary>
    ''' As in OtherRules, each Byte address part holds 0 to 255, so HOB * 256 + LOB reaches at most
    ''' 65535.
    ''' </summary>
    Structure Address
        Public AddrHOB As Byte
        Public AddrLOB As Byte
        Public ByteToChange As Integer
        Public NumBitsToChange As Integer
        Public StartBitToChange As Integer
        Public DataToSet As Integer 'bit to set High (1) or Low (0)
        Public Param As String
        Public Status As String
        Public Flag As Integer 'Any Command Line Parameter Changers will have a nonzero Flag.  Ordered ascending to determine priority (lowest; letters then numbers; R through VR, then A through VA, then EC through VC)
    End Structure
    ''' <summary>
    ''' Upper bound 75 gives 76 entries, indices 0 to 75.
    ''' </summary>
    Public MWAddrList(75) As Address
    ''' <summary>
    ''' Both error arrays have upper bound 508, which gives 509 slots each, enough for the largest
    ''' fault table of the programs sharing this module, and their Object elements accept any value.
    ''' </summary>
    Public aryDTCErrors(508) As Object
    Public aryExplainedErrors(508) As Object
    ''' <summary>
    ''' The array starts with a single record, and the OEM rule functions index it by parameter, so
    ''' that index must lie within its current bounds.
    ''' </summary>
    Public PARRec(0) As PARRecord

    Public gstrCyclePwrCall As String = "Please exit this window, cycle power and try again. If problem persists, please contact ValsaNor at 800-555-0100."
    ''' <summary>
    ''' The text starts with two spaces so it can follow another sentence directly when the strings
    ''' are joined.
    ''' </summary>
    Public gstrValsaNorHelp As String = "  Please contact ValsaNor at 800-555-0100."
End Module
