Partial Module modGlobalVariables
    ''' <summary>
    ''' The EBS fault-text table, slots 0 to 315, filled by loadDTCSystem.
    ''' </summary>
    Public aryDTCSystem(315) As Object
End Module
