''' <summary>
''' What 005 alone adds to the shared DLLFunctions module.
''' </summary>
Partial Module DLLFunctions

    ''' <summary>
    ''' The memory type passed to ReadMemoryByAddr and WriteMemoryByAddr.
    ''' </summary>
    Public Enum DataType As Byte
        Hex = gMemoryType
    End Enum

End Module
