Module DLLFunctions

#Region "Public J1939DIAG_UDS.DLL Functions"

    ''' <summary>
    ''' All library paths start with ".\", which Windows resolves against the process's current
    ''' directory, so the DLL must be found there. String arguments are marshaled as ANSI, the
    ''' Declare default.
    ''' </summary>
    Public Declare Function Connect Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByVal sVendorName As String, ByVal nSpeed As Integer, ByVal nMode As Integer) As Integer
    Public Declare Function StartDiagSession Lib ".\J1939DIAG_UDS.dll" (ByVal bSessionType As Byte) As Long
    Public Declare Function PreConnect Lib ".\J1939DIAG_UDS.dll" (ByVal ChallengeCode As String) As Boolean
    Public Declare Function RequestPGN Lib ".\J1939DIAG_UDS.dll" (ByVal PGNHigh As Byte, ByVal PGNMid As Byte, ByVal PGNLow As Byte, ByRef retBytes As Byte) As Integer
    ''' <summary>
    ''' Buffers are declared ByRef As Byte, so the DLL receives the address of one byte and relies
    ''' on nLen for how many bytes lie behind it. The buffer passed in must hold at least nLen
    ''' bytes.
    ''' </summary>
    Public Declare Function ReadDataByID Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte, ByVal AddrHOB As Byte, ByVal AddrLOB As Byte) As Integer
    Public Declare Function ReadMemoryByAddr Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte, ByVal AddrHOB As Byte, ByVal AddrLOB As Byte, ByVal MemType As Byte) As Integer
    Public Declare Function WriteDataByID Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte, ByVal AddrHOB As Byte, ByVal AddrLOB As Byte) As Integer
    Public Declare Function WriteMemoryByAddr Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte, ByVal AddrHOB As Byte, ByVal AddrLOB As Byte, ByVal MemType As Byte) As Integer
    Public Declare Function ReadAllFaults Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef faultList As Byte) As Integer
    Public Declare Function SendDM11Message Lib ".\J1939DIAG_UDS.dll" () As Integer
    Public Declare Function SendDMRequest Lib ".\J1939DIAG_UDS.dll" (ByVal Len As Integer, ByRef bytes As Byte) As Integer
    Public Declare Function ClearDiagnosticInformation Lib ".\J1939DIAG_UDS.dll" () As Long
    Public Declare Function RequestSecurityAccess4B Lib ".\J1939DIAG_UDS.dll" (ByVal bAccessMode As Byte, ByRef lSeed As UInteger) As Integer
    Public Declare Function CalcPassword4Bytes Lib ".\J1939DIAG_UDS.dll" (ByVal bSessionType As Integer, ByVal Seed As UInteger, ByRef Password As UInteger) As Integer
    Public Declare Function CalcPassword4BytesPABS Lib ".\J1939DIAG_UDS.dll" (ByVal bSessionType As Integer, ByVal Seed As UInteger, ByRef Password As UInteger) As Integer
    Public Declare Function ConvertPassword Lib ".\J1939DIAG_UDS.dll" (ByRef Numbers As UInteger, ByVal Key As UInteger) As Integer
    Public Declare Function SendKey4B Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte) As Integer
    Public Declare Function TesterPresent Lib ".\J1939DIAG_UDS.dll" () As Long
    Public Declare Function Disconnect Lib ".\J1939DIAG_UDS.dll" () As Integer
    ''' <summary>
    ''' The fault is named by its three DTC bytes as ReadAllFaults lists them. ReadStatusOfDTC
    ''' fills reply with the DTC bytes, the status and the fault's extended data (occurrence
    ''' counts); ReadFreezeFrame fills reply with the freeze frame of record bRecord (255: all).
    ''' Both return the reply length.
    ''' </summary>
    Public Declare Function ReadStatusOfDTC Lib ".\J1939DIAG_UDS.dll" (ByVal bDTC0 As Byte, ByVal bDTC1 As Byte, ByVal bDTC2 As Byte, ByRef reply As Byte) As Integer
    Public Declare Function ReadFreezeFrame Lib ".\J1939DIAG_UDS.dll" (ByVal bDTC0 As Byte, ByVal bDTC1 As Byte, ByVal bDTC2 As Byte, ByVal bRecord As Integer, ByRef reply As Byte) As Integer
    ''' <summary>
    ''' The request bytes are a PGN, least-significant byte first; this form fills up to
    ''' nReplyLen bytes of the unit's reply.
    ''' </summary>
    Public Declare Function SendDMRequest Lib ".\J1939DIAG_UDS.dll" (ByVal Len As Integer, ByRef bytes As Byte, ByRef reply As Byte, ByVal nReplyLen As Integer) As Integer
    Public Declare Function IOControl Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef bytes As Byte, ByVal IDHigh As Byte, ByVal IDLow As Byte, ByVal bControl As Byte) As Integer
    ''' <summary>
    ''' request holds nLen bytes: the routine control type, the routine ID high and low, then any
    ''' options. result receives the routine's result bytes; the return is their count.
    ''' </summary>
    Public Declare Function RoutineControl Lib ".\J1939DIAG_UDS.dll" (ByVal nLen As Integer, ByRef request As Byte, ByRef result As Byte) As Integer

#End Region

End Module
