''' <summary>
''' Looks up the folder of the named executable under the machine-wide App Paths registry key, adds
''' a trailing backslash if it lacks one, launches the program with focus and returns the process ID
''' from Shell.
''' </summary>
Module LoadExe
    Function LoadTBExe(ByVal strExeName As String) As Integer

        Dim strEXEPath As String

        strEXEPath = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\" & strExeName, "Path", Nothing))
        Debug.Print("exe to find in registry " & strExeName)
        Debug.Print("  exe Path = " & strEXEPath)

        If InStrRev(strEXEPath, "\") <> Len(strEXEPath) Then strEXEPath = strEXEPath & "\"

        LoadTBExe = Shell(strEXEPath & strExeName, AppWinStyle.NormalFocus)

    End Function
End Module
