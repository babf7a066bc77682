''' <summary>
''' What E8 PABS adds to the shared modGlobalVariables: the unit's configuration found on the
''' main screen, the lamp and switch states the component screens show, and the table of data
''' identifiers that Save Parameters reads.
''' </summary>
Partial Module modGlobalVariables
    ''' <summary>12 or 24 from the system configuration; 0 when the configuration names neither.</summary>
    Public gVoltageType As Integer
    Public gNumModulators As Integer
    Public gNumSensors As Integer
    Public gstrSystemName As String

    ' Lamp and switch states as the unit last reported them: 0 off, 1 on, any other value N/A.
    Public ABSLamp As Integer
    Public ATCLamp As Integer
    Public TWLamp As Integer
    Public ABSSwitch As Integer
    Public ATCSwitch As Integer
    Public HSASwitch As Integer
    Public BrakeSwitch As Integer
    Public ParkBrakeSwitch As Integer

    ''' <summary>One data identifier (high and low byte) and the number of bytes it holds.</summary>
    Structure DataIdentifier
        Public HOB As Byte
        Public LOB As Byte
        Public intSize As Integer
    End Structure

    ''' <summary>Filled by LoadDataIDs, slots 0 to 208.</summary>
    Public DataID(208) As DataIdentifier
End Module
