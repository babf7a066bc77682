Option Strict Off
Option Explicit On
Public Class frmDTCs
    Public DTCs As Collection
    Private lstDTC() As String
    Private lstSPN() As String
    Private lstFMI() As String
    Private lstStatus() As String
    Private lstStatusWord() As String
    Private lstOccurCnt() As Integer
    Private strSPN As String   ' Selected SPN
    Private strFMI As String   ' Selected FMI

Private Sub frmDTCs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim Cnt As Integer
    Dim Index As Integer
    Dim Status As String
    Dim w As Integer
    Dim Active As Integer
    Dim Stored As Integer
    Dim bytReply() As Byte
    Dim statusNibble As Integer
    Dim Found As Boolean
    Dim y As Integer
    Dim DTCNameError As String

    ' The first read uses a buffer with upper bound 17 * 4 = 68 (69 bytes). A larger reported
    ' count resizes it and repeats the read.
    Const MAXNUMDTCS As Integer = 17 'The ABS reports only 17 max entries into the DTC log

    ' Retrieve number of DTCs
    Dim bytBuffer(MAXNUMDTCS * 4) As Byte

    LabelHdr.BackColor = Color.FromArgb(&H0, &H6B, &HB6)

    Dim NumFaults As Integer
    Dim BytesPerFault As Integer = 4
    Stored = 0
    Active = 0
    ListDTCs.Items.Clear()
    lblNameofFailure.Text = ""

    ' Read all of the faults from the current ECU
    ' Number of faults is returned with the call
    Do
        ' NumFaults is 0 on the first pass, so the buffer is only resized after the unit reports
        ' more faults than fit.
        If NumFaults * BytesPerFault > UBound(bytBuffer) Then
            ReDim bytBuffer(NumFaults * BytesPerFault)
        End If

        System.Threading.Thread.Sleep(100)  ' wait 100ms
        NumFaults = DLLFunctions.ReadAllFaults(UBound(bytBuffer), bytBuffer(0))
        ' A negative count means the read failed and zero means no faults. Both leave the list
        ' already cleared, and zero faults also sets the count labels to zero.
        If NumFaults < 0 Then
            MsgBox("Unable to read ECU faults.")
            Exit Sub
        ElseIf NumFaults = 0 Then
            lblNumActive.Text = CStr(Active)
            lblNumStored.Text = CStr(Stored)
            MsgBox("No faults detected.")
            Exit Sub
        End If
    Loop While NumFaults * BytesPerFault > UBound(bytBuffer)

    DTCs = Nothing
    DTCs = New Collection
    Call LoadDTCs(DTCs)

    ' Reset the array bounds for the DTC data
    ReDim lstDTC(0 To NumFaults - 1)
    ReDim lstStatus(0 To NumFaults - 1)
    ReDim lstSPN(0 To NumFaults - 1)     ' Each DTC has an SPN
    ReDim lstFMI(0 To NumFaults - 1)     ' Each DTC has an FMI
    ReDim lstStatusWord(0 To NumFaults - 1)  ' String of status ("Active" or "Stored")
    ReDim lstOccurCnt(0 To NumFaults - 1)    ' Occurence Count

    ' Load the DTCs into the array
    Index = 0
    ReDim bytReply(15)

    ' Load the DTC and status
    ' Each DTC is three bytes long and is followed by
    ' a status byte
    Dim strBuf As String = ""
    ' Each fault is four bytes: three DTC bytes, then one status byte. The Cnt = Cnt + 3 below
    ' plus Next steps Cnt by 4 per fault.
    For Cnt = 0 To NumFaults * BytesPerFault - 1
        w = DLLFunctions.ReadStatusOfDTC(bytBuffer(Cnt), bytBuffer(Cnt + 1), bytBuffer(Cnt + 2), bytReply(0))
        ' The occurrence count is taken from byte 5 of the status reply.
        lstOccurCnt(Index) = bytReply(5)
        lstDTC(Index) = TwoDigitHex(strBuf, Hex(bytBuffer(Cnt)))
        lstDTC(Index) = lstDTC(Index) + TwoDigitHex(strBuf, Hex(bytBuffer(Cnt + 1)))
        lstDTC(Index) = lstDTC(Index) + TwoDigitHex(strBuf, Hex(bytBuffer(Cnt + 2)))
        lstStatus(Index) = TwoDigitHex(strBuf, Hex(bytBuffer(Cnt + 3)))

        ' Build the SPN and the FMI from the DTC
        ConvertDTCToSPNFMI(lstDTC(Index), lstSPN(Index), lstFMI(Index))

        ' Change the DTC to a four digit SPN followed by the FMI
        lstDTC(Index) = Mid(lstDTC(Index), 1, 4) + lstFMI(Index)

        ' See if the DTC is active or stored and set the status word
        Status = Mid(lstStatus(Index), 2, 1)
        ' An odd low hex digit of the status byte marks the fault Active; an even one marks it
        ' Stored.
        statusNibble = Val("&H" & Status)
        If (statusNibble And 1) = 0 Then
            lstStatusWord(Index) = "Stored"
            Stored = Stored + 1
        Else
            lstStatusWord(Index) = "Active"
            Active = Active + 1
        End If

        ' Get the description of the error and see if it found.
        CollItemExists(DTCs, lstSPN(Index) & lstFMI(Index), Found)

        ' Determine the DTC error
        If Found Then
            ' The selection handler reads aryExplainedErrors, so it needs the tables loaded here.
            LoadDTCErrors(aryDTCErrors)
            LoadExplainedErrors(aryExplainedErrors)

            ' DTCs maps the SPN & FMI key to an index into the error tables.
            y = DTCs(lstSPN(Index) + lstFMI(Index))
            DTCNameError = aryDTCErrors(y)
        Else
            DTCNameError = "Not found. Contact Solmeza ValsaNor at 800-555-0199 (800-555-HELP) for further assistance."
        End If

        ' Add the appropriate values into the listbox
        ListDTCs.Items.Add(lstStatusWord(Index) & vbTab & vbTab & lstSPN(Index) & vbTab + vbTab & lstFMI(Index) + vbTab & CStr(lstOccurCnt(Index)) + vbTab & DTCNameError)

        ' Increment the array index to the next available slot
        Index = Index + 1

        ' Move to the next DTC in the buffer
        Cnt = Cnt + 3
    Next Cnt

    ' Sorting reorders rows alphabetically, so list positions no longer match the lst* array
    ' indexes. Handlers must parse the row text instead.
    ListDTCs.Sorted = True

    lblNumActive.Text = CStr(Active)
    lblNumStored.Text = CStr(Stored)

End Sub

Private Sub ListDTCs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListDTCs.DoubleClick
    Dim SPN As Long
    Dim HTMLFilePath As String
    SPN = Val(strSPN)
    ' For SPN 523 and FMI "03" the file name is 00003000523.html.
    HTMLFilePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Solmeza MIRABEX\TOOLBOX\E8\ToolboxHTML\000" & strFMI & Format(SPN, "000000") & ".html"
    If System.IO.File.Exists(HTMLFilePath) = False Then
        MsgBox("HTML file is not available.")
    Else
        Process.Start(HTMLFilePath)
        ' The form is TopMost, so it is sent back to let the opened page show in front.
        Me.SendToBack()
    End If
End Sub

Private Sub ListDTCs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListDTCs.SelectedIndexChanged

    Dim strSelected As String
    Dim intFPos, intSPos, intTPos As Integer
    strSelected = ListDTCs.Text
    ' The row layout is Status, two tabs, SPN, two tabs, FMI, tab, count, tab, description.
    intFPos = InStr(strSelected, vbTab & vbTab)   'find first tab after status
    intSPos = InStr(intFPos + 1, strSelected, vbTab & vbTab)   'find second tab after status
    intTPos = InStr(intSPos + 2, strSelected, vbTab)   'find tab after SPN and FMI
    strSPN = Mid(strSelected, intFPos + 2, intSPos - (intFPos + 2))
    strFMI = Mid(strSelected, intSPos + 2, intTPos - (intSPos + 2))
    ' Description keys use a two-digit FMI.
    If Len(strFMI) = 1 Then     ' FMI cannot be one digit, "0" needs to be inserted for lookup.
        strFMI = "0" & strFMI
    End If
    Dim SPNFMI As String
    SPNFMI = strSPN + strFMI    ' Combine SPN and FMI for creating lookup array of Description of Failure

    ' A missing key or unloaded table shows the fallback text instead of raising.
    Try
        lblNameofFailure.Text = aryExplainedErrors(CInt(DTCs(SPNFMI)))
    Catch
        lblNameofFailure.Text = "UNKNOWN ERROR!"
    End Try
End Sub

Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' Close this form
    Me.Close()
End Sub

Private Sub listDTCs_Click()

    On Error GoTo Errorhandler

    Dim idx As Integer   ' Index of selected DTC
    Dim s As String

    idx = -1 ' make sure the index is invalid
    s = ListDTCs.Text
    s = Mid(s, 1, 6)
    If InStr(6, s, Chr(32)) > 0 Then
        s = "0" & s
    End If

    Exit Sub

Errorhandler:
    ' do nothing

End Sub

Private Sub btnClearFaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFaults.Click
    ' Clear the faults and refresh the list
    Dim result As Integer
    result = -1
    result = DLLFunctions.ClearDiagnosticInformation()
    ' The DLL signals success by returning the character code of "T" (84).
    If result = Asc("T") Then
        MsgBox("DTCs have been cleared." & Chr(13) & Chr(13) & "DTC list will now refresh.")
        ' The load handler is rerun to re-read the faults and rebuild the list and counts.
        Call frmDTCs_Load(Me, New System.EventArgs)   'Refresh the listDTCs
    Else
        MsgBox("Unable to clear DTC information.")
    End If
End Sub

Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
    ' Save the DTCs into a file
    SaveDTCs(Me.SaveFileDialog1)
End Sub

Private Sub SaveDTCs(ByVal FileSaveDialog As CommonDialog)
    Dim sw As System.IO.StreamWriter
    Dim X As Integer
    Dim Cnt As Integer
    Dim tabPos As Integer
    Dim StatusI As String
    Dim SPN As String
    Dim s As String
    Dim sysFMI As String
    Dim sysOccurance As String
    Dim sysError As String

    SaveFileDialog1.DefaultExt = ".txt"
    SaveFileDialog1.FileName = "DTC Report for Serial Num " & gstrSerialNumber
    SaveFileDialog1.InitialDirectory = "C:\"
    SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
    If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
        Exit Sub
    End If

    If Len(SaveFileDialog1.FileName) = 0 Then
        Exit Sub
    End If

    ' An existing file at this path is overwritten.
    sw = New System.IO.StreamWriter(SaveFileDialog1.FileName)

    sw.WriteLine()
    sw.WriteLine()
    sw.WriteLine("Solmeza MIRABEX E8 ABS Diagnostics Trouble Code Report")

    sw.WriteLine("Report Date:  " & Now)

    sw.WriteLine()
    sw.WriteLine()

    sw.WriteLine("Part Number:" & vbTab & vbTab & vbTab & gstrPartNumber)
    sw.WriteLine("Serial Number:" & vbTab & vbTab & vbTab & gstrSerialNumber)
    sw.WriteLine("Software Version Name:" & vbTab & vbTab & gstrSWVerName)
    sw.WriteLine("System Name:" & vbTab & vbTab & vbTab & gstrSystemName)
    sw.WriteLine("Production Date:" & vbTab & vbTab & gstrProdDate)

    sw.WriteLine()
    sw.WriteLine()

    sw.WriteLine("Number Active Faults:" & vbTab & lblNumActive.Text)
    sw.WriteLine("Number Stored Faults:" & vbTab & lblNumStored.Text)

    sw.WriteLine()
    sw.WriteLine()
    sw.WriteLine()

    sw.WriteLine("STATUS" & vbTab & "SPN" & vbTab & "FMI" & vbTab & "Count" & vbTab & "ERROR/DESCRIPTION")
    sw.WriteLine()

    For Cnt = 0 To ListDTCs.Items.Count - 1

        s = ListDTCs.Items(Cnt)

        ' Selecting the row raises SelectedIndexChanged, which updates lblNameofFailure. That
        ' label is written to the report below, so selection must come first.
        ListDTCs.SetSelected(Cnt, True)


        X = InStr(s, vbTab + vbTab)
        StatusI = Mid$(s, 1, X - 1)

        tabPos = InStr(X + 2, s, vbTab + vbTab)
        SPN = Mid$(s, X + 2, tabPos - X - 2)

        X = InStr(tabPos + 2, s, vbTab)
        sysFMI = Mid$(s, tabPos + 2, X - tabPos - 1)

        tabPos = InStr(X + 1, s, vbTab)
        sysOccurance = Mid$(s, X + 1, tabPos - X - 1)

        sysError = Mid$(s, tabPos + 1)

        sw.WriteLine(StatusI & vbTab & SPN & vbTab & sysFMI & sysOccurance & vbTab & sysError & ":" & vbTab & lblNameofFailure.Text)

    Next Cnt

    lblReportFilePath.Text = "DTC Report saved to:  " & SaveFileDialog1.FileName

    sw.Close()

End Sub
End Class
