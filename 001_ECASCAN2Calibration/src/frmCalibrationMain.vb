' Main calibration menu form. On load it reads an adapter vendor value from the current user's
' registry into a shared variable, and it closes itself if that value is not set. Its buttons open
' the calibration form, close the form, or launch the diagnostics executable. That executable is
' found through the App Paths registry key, and the handler waits until it exits. A menu item
' opens a bundled PDF manual.
Imports System.IO
Imports Microsoft.Win32

Public Class frmCalibrationMain

    Private Sub btnCalibrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrate.Click
        frmCalibrate.Show()
    End Sub

    Private Sub btnDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiagnostics.Click
        Const strDiagnosticsExe As String = "ECAS_CAN2.exe"
        Dim exeStartInfo As ProcessStartInfo
        Dim exeProcess As Process
        Dim strEXEPath As String
        Dim strExePathToRun As String
        ' Disabling the form while the diagnostics program runs stops repeat clicks; the Finally
        ' block re-enables and reactivates it on every path, including errors.
        Me.Enabled = False
        exeProcess = New Process
        exeStartInfo = New ProcessStartInfo
        Try
            strEXEPath = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\" & strDiagnosticsExe, "Path", Nothing))
            Debug.Print("exe to find in registry " & strDiagnosticsExe)
            Debug.Print("  exe Path = " & strEXEPath)
            ' A missing App Paths entry or Path value comes back as Nothing, which is reported as
            ' a bad install instead of being used to build a path.
            If strEXEPath Is Nothing Then
                MsgBox(String.Format("ECAS CAN2 Software ({0}) was not installed properly", strDiagnosticsExe), MsgBoxStyle.Critical)
            Else
                ' InStrRev gives the position of the last backslash, so for "C:\Tools" (last at 3,
                ' length 8) a separator is added before the file name.
                If InStrRev(strEXEPath, "\") <> Len(strEXEPath) Then
                    strEXEPath = strEXEPath & "\"
                End If
                strExePathToRun = strEXEPath & strDiagnosticsExe
                If File.Exists(strExePathToRun) Then
                    With exeStartInfo
                        .FileName = strExePathToRun
                        .WindowStyle = ProcessWindowStyle.Normal
                    End With
                    exeProcess.StartInfo = exeStartInfo
                    exeProcess.Start()
                    ' WaitForExit blocks the UI thread, so this form stays unresponsive until the
                    ' diagnostics program closes.
                    exeProcess.WaitForExit()
                    exeProcess.Dispose()
                Else
                    MsgBox(String.Format("ECAS CAN2 Software ({0}) could not be opened at location {1}", strDiagnosticsExe, strEXEPath), MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        Finally
            Me.Enabled = True
            Me.Activate()
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        btnExit_Click(sender, e)
    End Sub

    Private Sub frmCalibrationMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSolmezaMirabex As String

        ' A missing value returns Nothing, which is still copied into sAdapter before the check
        ' below.
        strSolmezaMirabex = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & "Solmeza MIRABEX" & "\" & "Solmeza MIRABEX PC Diagnostics" & "\", "Vendor", Nothing))
        sAdapter = strSolmezaMirabex                                                              'SET GLOBAL VARIABLE

        If strSolmezaMirabex Is Nothing Then
            MsgBox("Define adapter from Toolbox utility menu")
            ' Closing during Load ends the form before it is shown, so the ShowDialog call in Main
            ' returns at once.
            Me.Close()
        End If
    End Sub

    Private Sub MaintenanceManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceManualToolStripMenuItem.Click

        ' OPEN PDF MAINTENANCE MANUAL USED FOR HELP
        Dim pdfPath As String = Application.StartupPath & "\TOOLBOXhtml\Documents\"
        ' Process.Start on a document path opens it in the program associated with that file type.
        Process.Start(pdfPath & "\mm1315.pdf") 'open document
        Me.SendToBack()

    End Sub
End Class
