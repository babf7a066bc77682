''' <summary>
''' The globals only this program uses, beside the shared ones of modGlobalVariables.
''' </summary>
Partial Module modGlobalVariables
    Public gstrAPARVerNumber As String
    ''' <summary>The first five F194 bytes as hex text; picks the record layouts of the release.</summary>
    Public SWPartNumberVerifier As String
    Public cAccessSample As String
End Module
