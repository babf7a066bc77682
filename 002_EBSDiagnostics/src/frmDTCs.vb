' Loads the ECU's fault records into a list when the form opens, and lets the user inspect, clear
' or save them. Each record is four bytes: three DTC bytes and a status byte. The DTC is converted
' to SPN and FMI, the record is classified as active or stored, and it is looked up in the DTCs
' collection for its system text. Each list row is tab-separated text, and later handlers parse
' SPN and FMI back out of it. Selecting a row sets strSPN and strFMI, which the double-click
' handler then reads, so a row must be selected before double-clicking.
Option Explicit On

Imports System.IO

Public Class frmDTCs

    ''' <summary>
    ''' Maps an SPN+FMI key to an index into aryDTCSystem and aryExplainedErrors; rebuilt on every
    ''' load.
    ''' </summary>
    Public DTCs As Collection

    ''' <summary>
    ''' Parallel arrays with one entry per returned record, resized on each load.
    ''' </summary>
    Dim lstDTC() As String
    Dim lstSPN() As String
    Dim lstFMI() As String
    Dim lstStatus() As String
    Dim lstStatusWord() As String
    Dim Key As Integer
    ''' <summary>
    ''' Set by the selection handler and read by the double-click handler to build the help page
    ''' name.
    ''' </summary>
    Dim strSPN As String
    Dim strFMI As String

    Private Sub frmDTCs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dataLineNum As Integer

        Dim FMIPtr As Integer
        ' Starts with indices 0 to 68, room for 17 four-byte records.
        Dim returnedBytes(68) As Byte
        Dim numReturned As Integer
        Dim bytesPerFMI As Integer = 4

        Dim NumActiveFMIs As Integer
        Dim NumStoredFMIs As Integer

        Dim allFMIs As ListView


        NumStoredFMIs = 0
        NumActiveFMIs = 0

        ListDTCs.Items.Clear()
        allFMIs = New ListView

        lblNameofFailure.Text = ""
        RichTextBox1.Text = ""

        Do
            ' numReturned is 0 on the first pass, so the buffer grows only after a read reports
            ' more records than fit. For example, 20 records need 80 bytes, which is more than 68,
            ' so the buffer gets indices 0 to 80 and the loop reads again.
            If numReturned * bytesPerFMI > UBound(returnedBytes) Then
                Dim tempBytes(numReturned * bytesPerFMI) As Byte

                returnedBytes = tempBytes
            End If

            System.Threading.Thread.Sleep(100)


            ' Passes the upper bound and the first element as the buffer start; the result is used
            ' as a record count.
            numReturned = ReadAllFaults(UBound(returnedBytes), returnedBytes(0))

            ' A negative count means the read failed and zero means no faults. Both leave the list
            ' empty, and zero faults also sets the count labels to zero.
            If numReturned < 0 Then
                MsgBox("Unable to read ECU faults.")
                Exit Sub
            ElseIf numReturned = 0 Then
                lblNumActive.Text = NumActiveFMIs
                lblNumStored.Text = NumStoredFMIs
                MsgBox("No faults detected.")
                Exit Sub
            End If
        Loop While numReturned * bytesPerFMI > UBound(returnedBytes)

        ' Recreated so LoadDTCs fills an empty collection on every reload.
        DTCs = Nothing
        DTCs = New Collection
        Call LoadDTCs(DTCs)

        ReDim lstDTC(0 To numReturned - 1)
        ReDim lstStatus(0 To numReturned - 1)
        ReDim lstSPN(0 To numReturned - 1)
        ReDim lstFMI(0 To numReturned - 1)
        ReDim lstStatusWord(0 To numReturned - 1)

        Dim strPad As String
        Dim Exists As Boolean
        Dim strStatusSub As String

        Dim systemText As String = ""
        strPad = ""

        ' The step is 4, matching bytesPerFMI, so each iteration handles one record and
        ' dataLineNum counts records.
        For FMIPtr = 0 To numReturned * bytesPerFMI - 1 Step 3 + 1
            lstDTC(dataLineNum) = TwoDigitHex(strPad, Hex(returnedBytes(FMIPtr)))
            lstDTC(dataLineNum) = lstDTC(dataLineNum) & TwoDigitHex(strPad, Hex(returnedBytes(FMIPtr + 1)))
            lstDTC(dataLineNum) = lstDTC(dataLineNum) & TwoDigitHex(strPad, Hex(returnedBytes(FMIPtr + 2)))
            lstStatus(dataLineNum) = TwoDigitHex(strPad, Hex(returnedBytes(FMIPtr + 3)))
            ' After conversion the DTC entry is replaced by SPN followed by FMI, the same form
            ' used as a collection key.
            ConvertDTCToSPNFMI(lstDTC(dataLineNum), lstSPN(dataLineNum), lstFMI(dataLineNum))
            lstDTC(dataLineNum) = lstSPN(dataLineNum) & lstFMI(dataLineNum)

            ' The second hex digit is the status byte's low nibble. An even digit means bit 0 is
            ' clear, so the record is Stored. For example, status text "05" gives "5", which is
            ' odd, so the record is Active.
            strStatusSub = Mid(lstStatus(dataLineNum), 2, 1)

            Select Case strStatusSub
                Case "0", "2", "4", "6", "8", "A", "C", "E"
                    lstStatusWord(dataLineNum) = "Stored"
                    NumStoredFMIs = NumStoredFMIs + 1
                Case Else
                    lstStatusWord(dataLineNum) = "Active"
                    NumActiveFMIs = NumActiveFMIs + 1
            End Select

            Call CollItemExists(DTCs, lstDTC(dataLineNum), Exists)

            If Exists = True Then

                ' Both lookup arrays are reloaded for each record whose key is found; Key then
                ' indexes aryDTCSystem.
                Call loadDTCSystem(aryDTCSystem)
                Call LoadExplainedErrors(aryExplainedErrors)

                Key = DTCs.Item(lstDTC(dataLineNum))
                systemText = aryDTCSystem(Key)
            Else
                systemText = "Not found. Contact Solmeza ValsaNor at 555-010-0100 (555-010-0199) for further assistance."
            End If

            ' Row layout is status, two tabs, SPN, two tabs, FMI, one tab, then the system text.
            ' The selection handler and SaveDTCs both parse rows by these tab positions, so
            ' changing the layout breaks them.
            ListDTCs.Items.Add(lstStatusWord(dataLineNum) & vbTab & vbTab & lstSPN(dataLineNum) & vbTab & vbTab & lstFMI(dataLineNum) & vbTab & systemText)

            dataLineNum = dataLineNum + 1

        Next FMIPtr

        lblNumActive.Text = NumActiveFMIs
        lblNumStored.Text = NumStoredFMIs

    End Sub

    Private Sub ListDTCs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDTCs.SelectedIndexChanged
        Dim tabnumber1 As Integer, tabnumber2 As Integer, tabnumber3 As Integer
        Dim DTCIn As String, spnStr As String, Key As String

        DTCIn = ListDTCs.Text

        ' tabnumber1 is the last single tab, before the system text. Searching backward from it
        ' finds the double tab before the FMI, then the double tab before the SPN. Each field lies
        ' between these positions, past the two tab characters.
        tabnumber1 = InStrRev(DTCIn, vbTab) ' Second TAB
        tabnumber2 = InStrRev(DTCIn, vbTab & vbTab, tabnumber1) ' First TAB 
        tabnumber3 = InStrRev(DTCIn, vbTab & vbTab, tabnumber2)
        spnStr = Mid(DTCIn, tabnumber3 + 2, tabnumber2 - (tabnumber3 + 2)) ' SPN

        tabnumber1 = InStrRev(DTCIn, vbTab) ' Second TAB
        tabnumber2 = InStrRev(DTCIn, vbTab & vbTab, tabnumber1) ' First TAB 
        tabnumber3 = InStrRev(DTCIn, vbTab & vbTab, tabnumber2)
        strFMI = Mid(DTCIn, tabnumber2 + 2, tabnumber1 - (tabnumber2 + 2)) ' FMI

        strSPN = Mid(DTCIn, tabnumber3 + 2, tabnumber2 - (tabnumber3 + 2))
        ' Pads a single-digit FMI, for example "5" to "05", so the key matches the collection's
        ' two-digit form.
        If Len(strFMI) = 1 Then strFMI = "0" & strFMI
        Key = spnStr & strFMI

        ' If the key is not in the collection, the Item lookup throws and the catch shows the
        ' unknown text instead.
        Try
            Me.RichTextBox1.Text = aryExplainedErrors(DTCs.Item(Key))

        Catch

            Me.RichTextBox1.Text = "UNKNOWN ERROR! "

        End Try
    End Sub

    Private Sub ListDTCs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListDTCs.DoubleClick
        Dim intSPN As Long, helpPagePath As String, lngFaultIndex As Long

        ' The page name is a three-digit index, the FMI, then the SPN padded to six digits. For
        ' example, index 0, FMI "05" and SPN 520 give "00005000520.html" under the common
        ' application data folder.
        intSPN = CLng(Val(strSPN))

        helpPagePath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) _
                            & "\Solmeza MIRABEX\TOOLBOX\EBS\ToolboxHTML\" _
                            & Format(lngFaultIndex, "000") & strFMI _
                            & Format(intSPN, "000000") & ".html"

        If File.Exists(helpPagePath) = False Then
            MsgBox("HTML file is not available.")
            Exit Sub
        Else
            Process.Start(helpPagePath)
            ' Sends the form behind other windows so the opened page is visible.
            Me.SendToBack()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub listDTCs_Click()
        'CLICK EVENT
        'Retrieve DTC selected value
        On Error GoTo errHandler
        Dim intKey As Integer
        Dim keyStr As String

        intKey = -1
        keyStr = ListDTCs.Text
        keyStr = Mid(keyStr, 1, 6)

        If InStr(6, keyStr, " ") > 0 Then
            keyStr = "0" & keyStr
        End If

errHandler:
        Exit Sub
    End Sub

    Private Sub btnClearFaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFaults.Click
        Dim returnCode As Integer
        returnCode = -1

        returnCode = ClearDiagnosticInformation()
        ' Only a return of 84 counts as success. The load handler is then rerun to refresh the
        ' list and the counts.
        If returnCode = 84 Then
            MsgBox("DTCs have been cleared." & Chr(13) & Chr(13) & "DTC list will now refresh.")
            frmDTCs_Load(Me, New System.EventArgs)
        Else
            MsgBox("Unable to clear DTC information.")
        End If
    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        SaveDTCs(SaveFileDialog1)
    End Sub

    Private Sub SaveDTCs(ByVal FileSaveDialog As CommonDialog)
        Dim lineIndex As Integer

        SaveFileDialog1.DefaultExt = ".txt"
        SaveFileDialog1.FileName = "DTC Report for Serial Num " & gstrSerialNumber
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        If Len(SaveFileDialog1.FileName) = 0 Then Exit Sub

        ' File contents are written out when the writer is closed at the end of this method.
        Dim tmpSW As New IO.StreamWriter(SaveFileDialog1.FileName)

        tmpSW.WriteLine()
        tmpSW.WriteLine()

        tmpSW.WriteLine("Solmeza MIRABEX EBS Diagnostics Trouble Code Report")
        tmpSW.WriteLine("Report Date:  " & Now)
        tmpSW.WriteLine()
        tmpSW.WriteLine()

        tmpSW.WriteLine("Part Number:" & vbTab & vbTab & vbTab & gstrPartNumber)
        tmpSW.WriteLine("Serial Number:" & vbTab & vbTab & vbTab & gstrSerialNumber)
        tmpSW.WriteLine("Software Version Name:" & vbTab & vbTab & gstrSWVerName)
        tmpSW.WriteLine("Production Date:" & vbTab & vbTab & gstrProdDate)
        tmpSW.WriteLine()
        tmpSW.WriteLine()

        tmpSW.WriteLine("Number Active Faults:" & vbTab & lblNumActive.Text)
        tmpSW.WriteLine("Number Stored Faults:" & vbTab & lblNumStored.Text)
        tmpSW.WriteLine()
        tmpSW.WriteLine()

        tmpSW.WriteLine()
        tmpSW.WriteLine("STATUS" & vbTab & vbTab & "SPN" & vbTab & vbTab & "FMI" & vbTab & "SYSTEM/STATE")
        tmpSW.WriteLine()

        Dim txtLine As String, statusField As String, Delim As Integer
        Dim EndByte As Integer
        Dim failureText As String
        Dim strSPN As String, strFMI As String

        ' Each row is parsed by its tab layout and selected in turn as it is written.
        For lineIndex = 0 To ListDTCs.Items.Count - 1
            txtLine = ListDTCs.Items(lineIndex)
            ListDTCs.SetSelected(lineIndex, True)

            'Active 
            Delim = InStr(txtLine, vbTab & vbTab)
            ' statusField keeps the first tab, so with the tab written after it the spacing matches
            ' the header's two tabs.
            statusField = Mid(txtLine, 1, Delim)

            'SPN Code
            EndByte = InStr(Delim + 2, txtLine, vbTab & vbTab)
            ' The SPN sits between the first and second double tabs.
            strSPN = Mid(txtLine, Delim + 2, EndByte - Delim - 2)

            'FMI Code
            Delim = InStr(EndByte + 2, txtLine, vbTab)
            ' The FMI runs from the second double tab to the next single tab; everything after
            ' that tab is the system text.
            strFMI = Mid(txtLine, EndByte + 2, Delim - EndByte - 2)

            'Failure Mode Wording
            failureText = Mid(txtLine, Delim + 1, Len(txtLine))

            tmpSW.WriteLine(statusField & vbTab & strSPN & vbTab & vbTab & strFMI & vbTab & failureText)
        Next lineIndex

        ' The saved path is shown on the form after all rows are written.
        lblReportFilePath.Text = "DTC Report saved to:  " & SaveFileDialog1.FileName

        tmpSW.Close()
    End Sub
End Class
