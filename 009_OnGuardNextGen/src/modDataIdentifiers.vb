Module modDataIdentifiers
    ''' <summary>
    ''' One identifier that Save Parameters reads: its high and low byte and its length in bytes.
    ''' </summary>
    Structure DataIdentifier
        Public HOB As Byte
        Public LOB As Byte
        Public intSize As Integer
    End Structure

    Public DataID() As DataIdentifier

    ''' <summary>
    ''' The identifiers of software 2460677002, whose F1F0 record is 28 bytes. Returns 0.
    ''' </summary>
    Function LoadDataIDs() As Integer
        LoadDataIDs = LoadRadarDataIDs(28)
    End Function

    ''' <summary>
    ''' The identifiers of software 2460671262 and 2460671602, whose F1F0 record is 26 bytes.
    ''' </summary>
    Function LoadDataIDsECR1() As Integer
        LoadDataIDsECR1 = LoadRadarDataIDs(26)
    End Function

    ''' <summary>
    ''' Fills DataID with the identifiers the program reads from the radar, in ascending order,
    ''' and returns 0, or -1 on a runtime error.
    ''' </summary>
    Private Function LoadRadarDataIDs(ByVal intF1F0Size As Integer) As Integer
        On Error GoTo errhandler
        Dim aryIDs() As Integer = {&HF194, &HF195, &HF1A0, &HF1F0, &HFD0C, &HFD0E, &HFD0F, &HFD10, &HFD2B, &HFD2C}
        Dim arySizes() As Integer = {7, 32, 120, intF1F0Size, 1, 1, 1, 1, 2, 2}
        Dim intIndex As Integer

        ReDim DataID(UBound(aryIDs))
        For intIndex = 0 To UBound(aryIDs)
            DataID(intIndex).HOB = aryIDs(intIndex) \ 256
            DataID(intIndex).LOB = aryIDs(intIndex) Mod 256
            DataID(intIndex).intSize = arySizes(intIndex)
        Next
        LoadRadarDataIDs = 0
        Exit Function
errhandler:
        LoadRadarDataIDs = -1
    End Function
End Module
