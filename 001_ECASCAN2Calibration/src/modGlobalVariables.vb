''' <summary>
''' Shared public state, reachable from any module without qualification.
''' </summary>
Module modGlobalVariables

    Public sAdapter As String
    Public VehicleDecisionParameters(4) As Byte

    Public boolGainedSecAccess As Boolean
    Public boolMidCal As Boolean

End Module
