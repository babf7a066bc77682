Public Class frmDTCs
    Public DTCs As Collection	' Holds all possible DTCs

    Private lstDTC() As String          ' Holds DTCs reported from the ECU
    Private lstSPN() As String
    Private lstFMI() As String
    Private lstStatus() As String       ' Holds DTC status bytes from the ECU
    Private lstStatusWord() As String   ' Holds converted status bytes as words (Active/Stored)
    ''' <summary>
    ''' Starts at 69 bytes (0 to 68), enough for 17 four-byte records before the size check asks for
    ''' more.
    ''' </summary>
    Private lstFaultBytes(68) As Byte    ' Holds list of DTCs reported from the ECU

    ' The SPN and FMI of the selected fault, read by the double-click handler's help path
    Private strSPN As String
    Private strFMI As String
    ' Freeze-frame values of the selected fault: speed (m/s), odometer (km), temperature (C, F)
    Private hostSpeedFirstDec, hostSpeedLastDec As Double
    Private odometerFreezeFirst, odometerFreezeLast As Double
    Private tempFirstDec, tempLastDec As Integer
    Private tempFirstF, tempLastF As Double
    ' The same values in the chosen units, as shown
    Private firstSpeedShown, lastSpeedShown As Double
    Private firstOdometerShown, lastOdometerShown As Double

    Private Sub frmDTCs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim dtcKnown As Boolean              ' Denotes whether a DTC was found in the known list of DTCs
        Dim I As Integer
        Dim J As Integer
        Dim statusDigit As String
        Dim activeCount As Integer           ' Number of active faults
        Dim storedCount As Integer              ' Number of stored faults
        Dim nIndex As Integer
        Dim faultCount As Integer
        Dim bytesPerFault As Integer = 4      ' Number of fault bytes per DTC in the ECU message

        storedCount = 0
        activeCount = 0
        ListDTCs.Items.Clear()
        lblNameofFailure.Text = ""

        ' Loop around the length of the array to make sure we did not read more 
        ' faults than the array can handle.  Make the DTC array larger if required
        Do
            If (faultCount * bytesPerFault) > UBound(lstFaultBytes) Then
                ' -- resize the array in correlation to the amount of faults returned by the ECU
                ReDim lstFaultBytes(faultCount * bytesPerFault)
            End If

            ' calling this way to avoid comm timeout of 503
            Threading.Thread.Sleep(100)

            faultCount = DLLFunctions.ReadAllFaults(UBound(lstFaultBytes), lstFaultBytes(0))

            ' A negative count means the read failed and zero means no faults. Both leave the list
            ' empty because it was cleared above, and zero faults also sets the count labels to zero.
            If faultCount < 0 Then
                MsgBox("Unable to read ECU faults.")
                Exit Sub
            ElseIf faultCount = 0 Then
                lblNumActive.Text = activeCount
                lblNumStored.Text = storedCount
                MsgBox("No faults detected.")
                Exit Sub
            End If
        Loop While (faultCount * bytesPerFault) > UBound(lstFaultBytes)

        ' Instantiate a collection structure to the DTC list passed from the TEC file
        ' Please note, this file will have to be updated if there are any change in DTC definitions
        DTCs = Nothing          ' Instantiate DTC collection
        ' The table is rebuilt on every load, including the refreshes after Clear and after a unit
        ' change, so lookups use freshly loaded keys.
        DTCs = New Collection
        modLoadDTCs.LoadDTCs(DTCs)

        ' -- Redefine the DTC, status, and status word arrays to hold all reported DTCs
        ReDim lstDTC(faultCount - 1)
        ReDim lstStatus(faultCount - 1)
        ReDim lstSPN(faultCount - 1)
        ReDim lstFMI(faultCount - 1)
        ReDim lstStatusWord(faultCount - 1)
        Dim explainedMsgAbbrev As String   ' Returns error message from the aryExplainedErrors array
        Dim strPad As String

        strPad = ""
        ' Each record is four bytes: DTC high, DTC low, failure mode, status. The Step 4 here and
        ' the I * 4 in the selection handler must stay equal to bytesPerFault.
        For I = 0 To (faultCount * bytesPerFault) - 1 Step 4    ' -- Cycle through the message 4 bytes at a time
            ' -- MSB of DTC
            lstDTC(J) = TwoDigitHex(strPad, Hex(lstFaultBytes(I)))
            ' -- LSB of DTC
            lstDTC(J) = lstDTC(J) + TwoDigitHex(strPad, Hex(lstFaultBytes(I + 1)))
            ' -- Failure mode indicator
            lstDTC(J) = lstDTC(J) + TwoDigitHex(strPad, Hex(lstFaultBytes(I + 2)))
            ' -- Status byte
            lstStatus(J) = TwoDigitHex(strPad, Hex(lstFaultBytes(I + 3)))

            ' -- Convert the DTC into the SPN/FMI fields
            ConvertDTCToSPNFMI(lstDTC(J), lstSPN(J), lstFMI(J))

            ' -- The FMI field replaces the last part of the DTC for indexing purposes
            lstDTC(J) = Mid(lstDTC(J), 1, 4) & lstFMI(J)

            '' Calculate Active Faults
            statusDigit = Mid(lstStatus(J), 2, 1)
            ' -- We determine whether the DTC is active or stored based on the status code.
            ' -- Different status codes designate different statuses, but the even numbers imply stored faults.
            Select Case statusDigit
                ' Only the second hex digit of the status text is tested, so the status must be
                ' two digits. An even digit (low bit clear) counts as Stored. Example: "2B" ends
                ' in B, which is odd, so Active; "08" ends in 8, so Stored.
                Case "0", "2", "4", "6", "8", "A", "C", "E"
                    ' -- These are stored faults
                    lstStatusWord(J) = "Stored"
                    storedCount = storedCount + 1
                Case Else
                    ' -- These are active faults
                    lstStatusWord(J) = "Active"
                    activeCount = activeCount + 1
            End Select


            ' -- Test the validity of the DTC by seeing if the defined set of DTCs includes the current DTC
            Call CollItemExists(DTCs, lstDTC(J), dtcKnown)
            ' The key lookup below runs only on this branch, so a code absent from DTCs is never
            ' used as an index.
            If dtcKnown Then
                ' -- if the DTC is in the defined set of DTCs, load up the DTC errors that match the 
                ' -- explanations in the explained errors file.
                Call LoadDTCErrors(aryDTCErrors)
                ' Both tables are reloaded for each recognised fault. aryDTCErrors is also read by
                ' the selection handler for the name label.
                Call LoadExplainedErrors(aryExplainedErrors)
                ' -- Get the index number of the DTC array
                nIndex = DTCs(lstDTC(J))
                ' -- Gets the error message from the explained errors array
                explainedMsgAbbrev = aryExplainedErrors(nIndex)
            Else
                ' -- Returns that the DTC did not exist in the defined set of DTCs read from the TEC file.
                explainedMsgAbbrev = "Not found. Contact Solmeza ValsaNor at 555-010-0199 (555-010-0198) for further assistance."
            End If
            ' -- Add the detailed DTC information to the ListBox control
            ListDTCs.Items.Add(Mid(lstDTC(J), 1, 4) & vbTab & vbTab & lstStatusWord(J) & vbTab & vbTab & lstSPN(J) & vbTab & vbTab & lstFMI(J) & vbTab & vbTab & explainedMsgAbbrev)
            ' -- Increment the J cycle counter.  This applies to a subset of the total number of fault bytes in 
            ' -- the I cycle counter.
            J = J + 1
        Next I
        lblNumActive.Text = activeCount
        lblNumStored.Text = storedCount
    End Sub

    ' -- This listbox controls the data that appears in the extended information for a given DTC
    ' -- We cycle through the task of reading and posting DTC data to the dialog
    Private Sub ListDTCs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDTCs.SelectedIndexChanged

        Dim str1 As String              ' -- String read from the ListBox control
        Dim strDTC1 As String
        Dim strDTC2 As String
        Dim strOccurrenceCountHex As String
        Dim occurrenceCount As String
        Dim strIgnitionCyclesHex As String
        Dim ignitionCycles As String
        Dim I As Integer
        Dim pos1, pos2, pos3 As Integer
        Dim byLength As Long
        Dim frameLength As Long

        ' -- Freeze frame values
        Dim hostSpeedFirstLSB, hostSpeedFirstMSB, hostSpeedFirstHex As String
        Dim hostSpeedLastLSB, hostSpeedLastMSB, hostSpeedLastHex As String
        Dim odometerFreezeFirstLSB, odometerFreezeFirstMSB, odometerFreezeSecondLSB, odometerFreezeSecondMSB As String
        Dim odometerFreezeFirstHex, odometerFreezeFirstDec As String
        Dim odometerFreezeLastLSB, odometerFreezeLastMSB, odometerFreezeThirdLSB, odometerFreezeThirdMSB As String
        Dim odometerFreezeLastHex, odometerFreezeLastDec As String
        Dim tempFirst, tempLast As String

        ' -- Read the value in the ListDTCs control
        str1 = ListDTCs.Text
        ' -- Returns the current selected index value of this ListBox 
        I = ListDTCs.SelectedIndex
        ' -- Parsing the substrings used to describe the serialized DTC messages
        strDTC1 = Mid(str1, 1, 4)
        ' -- Determine the position of the tab groups read from the ListDTCs control
        pos1 = InStrRev(str1, vbTab & vbTab)  ' Marks last tab group in string
        ' Rows are code, status, SPN, FMI and description joined by double tabs, so counting back
        ' from the end puts FMI between the last two pairs and SPN before it. strSPN and strFMI
        ' set here also feed the double-click handler's help path.
        pos2 = InStrRev(str1, vbTab & vbTab, pos1)  ' Marks second to last tab group in string
        pos3 = InStrRev(str1, vbTab & vbTab, pos2, pos1)  ' Marks third to last tab group in string
        ' -- Returns value of FMI read from the ECU
        strFMI = Mid(str1, pos2 + 2, pos1 - (pos2 + 2))
        ' -- Returns value of SPN read from the ECU
        strSPN = Mid(str1, pos3 + 2, pos2 - (pos3 + 2))
        ' -- Pad the FMI to two digits
        If Len(strFMI) = 1 Then strFMI = "0" & strFMI

        ' Recombine the DTC from the FMI value
        strDTC2 = strDTC1 + strFMI

        ' Get the status bytes for the DTC from the previously read ECU faults stored in a byte array
        Dim faultByte0 As Byte
        Dim faultByte1 As Byte
        Dim faultByte2 As Byte
        faultByte0 = lstFaultBytes(I * 4)
        faultByte1 = lstFaultBytes(I * 4 + 1)
        faultByte2 = lstFaultBytes(I * 4 + 2)
        Dim byStatusBytes(11) As Byte
        ' calling this way to avoid comm timeout of 503
        Threading.Thread.Sleep(50)
        byLength = DLLFunctions.ReadStatusOfDTC(faultByte0, faultByte1, faultByte2, byStatusBytes(0))

        If byLength < 0 Then
            MsgBox("Unable to read ECU faults 1.")
            Exit Sub
        End If

        strOccurrenceCountHex = Hex(byStatusBytes(7))
        ' Hex followed by parsing in base 16 returns the byte's value, e.g. 0x1A gives "1A" and
        ' then 26. Bytes 7 and 8 fill Occurrences and the ignition-cycle count.
        occurrenceCount = Convert.ToInt32(strOccurrenceCountHex, 16)

        strIgnitionCyclesHex = Hex(byStatusBytes(8))
        ignitionCycles = Convert.ToInt32(strIgnitionCyclesHex, 16)

        Dim freezeFrame(97) As Byte
        Dim freezeFrameRecord As Integer = 255

        ' calling this way to avoid comm timeout of 503
        Threading.Thread.Sleep(50)

        ' freezeFrame holds 98 bytes; the highest offset read below is 85.
        frameLength = DLLFunctions.ReadFreezeFrame(faultByte0, faultByte1, faultByte2, freezeFrameRecord, freezeFrame(0))
        If frameLength < 0 Then
            MsgBox("Unable to read ECU faults 2.")
            Exit Sub
        End If

        ' The freeze-frame layout depends on the software part number. For any other value neither
        ' branch runs, and none of the values below is computed here.
        If SWPartNumberVerifier = "2460677002" Then   'rel 7
            'speed for the first occurrence of the fault
            hostSpeedFirstLSB = Hex(freezeFrame(12)).PadLeft(2, "0"c)
            hostSpeedFirstMSB = Hex(freezeFrame(13)).PadLeft(2, "0"c)
            'now concatenate hostSpeedFirstHex
            hostSpeedFirstHex = hostSpeedFirstLSB & hostSpeedFirstMSB
            ' The two bytes are joined as hex text with the byte named LSB first, so it supplies
            ' the high digits. Example: 0x10 then 0x27 gives "1027" = 4135, times 0.01 = 41.35.
            ' The display scales that by 2.237 to 92.5 MPH or by 3.6 to 148.9 KPH.
            hostSpeedFirstDec = Convert.ToInt32(hostSpeedFirstHex, 16) * 0.01

            'now the odometer for the first occurrence of the fault
            odometerFreezeFirstLSB = Hex(freezeFrame(20)).PadLeft(2, "0"c)
            odometerFreezeFirstMSB = Hex(freezeFrame(21)).PadLeft(2, "0"c)
            odometerFreezeSecondLSB = Hex(freezeFrame(22)).PadLeft(2, "0"c)
            odometerFreezeSecondMSB = Hex(freezeFrame(23)).PadLeft(2, "0"c)
            'now concatenate odometerFreezeFirstHex
            odometerFreezeFirstHex = odometerFreezeFirstLSB & odometerFreezeFirstMSB & odometerFreezeSecondLSB & odometerFreezeSecondMSB
            ' Each count is 5 m, and the next line turns metres into km. Example: 200000 counts
            ' give 1000000 m, which is 1000 km, shown as 621.4 Miles in English units.
            odometerFreezeFirstDec = Convert.ToInt32(odometerFreezeFirstHex, 16) * 5
            odometerFreezeFirst = odometerFreezeFirstDec * 0.001  'resultant km

            tempFirst = Hex(freezeFrame(39))
            ' The temperature byte carries an offset of 80. Example: 0x64 = 100 gives 20 C, which
            ' is 68 F.
            tempFirstDec = Convert.ToInt32(tempFirst, 16) - 80
            'now convert to F
            tempFirstF = (tempFirstDec * 9 / 5 + 32)

            'speed for the last occurrence of the fault
            hostSpeedLastLSB = Hex(freezeFrame(58)).PadLeft(2, "0"c)
            hostSpeedLastMSB = Hex(freezeFrame(59)).PadLeft(2, "0"c)
            'now concatenate hostSpeedLastHex
            hostSpeedLastHex = hostSpeedLastLSB & hostSpeedLastMSB
            hostSpeedLastDec = Convert.ToInt32(hostSpeedLastHex, 16) * 0.01

            'now the odometer for the last occurrence of the fault
            odometerFreezeLastLSB = Hex(freezeFrame(66)).PadLeft(2, "0"c)
            odometerFreezeLastMSB = Hex(freezeFrame(67)).PadLeft(2, "0"c)
            odometerFreezeThirdLSB = Hex(freezeFrame(68)).PadLeft(2, "0"c)
            odometerFreezeThirdMSB = Hex(freezeFrame(69)).PadLeft(2, "0"c)
            'now concatenate odometerFreezeLastHex
            odometerFreezeLastHex = odometerFreezeLastLSB & odometerFreezeLastMSB & odometerFreezeThirdLSB & odometerFreezeThirdMSB
            odometerFreezeLastDec = Convert.ToInt32(odometerFreezeLastHex, 16) * 5
            odometerFreezeLast = odometerFreezeLastDec * 0.001   'resultant km

            tempLast = Hex(freezeFrame(85))
            tempLastDec = Convert.ToInt32(tempLast, 16) - 80
            'now convert to F
            tempLastF = (tempLastDec * 9 / 5 + 32)

        ElseIf SWPartNumberVerifier = "2460671262" Or SWPartNumberVerifier = "2460671602" Then  'rel 6

            'now the odometer for the first occurrence of the fault
            odometerFreezeFirstLSB = Hex(freezeFrame(11)).PadLeft(2, "0"c)
            ' Same scaling as the branch above, but the odometer comes before the speed and the
            ' offsets differ. First-occurrence data ends at byte 33 and last-occurrence data at
            ' byte 79.
            odometerFreezeFirstMSB = Hex(freezeFrame(12)).PadLeft(2, "0"c)
            odometerFreezeSecondLSB = Hex(freezeFrame(13)).PadLeft(2, "0"c)
            odometerFreezeSecondMSB = Hex(freezeFrame(14)).PadLeft(2, "0"c)
            'now concatenate odometerFreezeFirstHex
            odometerFreezeFirstHex = odometerFreezeFirstLSB & odometerFreezeFirstMSB & odometerFreezeSecondLSB & odometerFreezeSecondMSB
            odometerFreezeFirstDec = Convert.ToInt32(odometerFreezeFirstHex, 16) * 5
            odometerFreezeFirst = odometerFreezeFirstDec * 0.001  'resultant km

            'speed for the first occurrence of the fault
            hostSpeedFirstLSB = Hex(freezeFrame(15)).PadLeft(2, "0"c)
            hostSpeedFirstMSB = Hex(freezeFrame(16)).PadLeft(2, "0"c)
            'now concatenate hostSpeedFirstHex
            hostSpeedFirstHex = hostSpeedFirstLSB & hostSpeedFirstMSB
            hostSpeedFirstDec = Convert.ToInt32(hostSpeedFirstHex, 16) * 0.01


            tempFirst = Hex(freezeFrame(33))
            tempFirstDec = Convert.ToInt32(tempFirst, 16) - 80
            'now convert to F
            tempFirstF = (tempFirstDec * 9 / 5 + 32)

            'now the odometer for the last occurrence of the fault
            odometerFreezeLastLSB = Hex(freezeFrame(57)).PadLeft(2, "0"c)
            odometerFreezeLastMSB = Hex(freezeFrame(58)).PadLeft(2, "0"c)
            odometerFreezeThirdLSB = Hex(freezeFrame(59)).PadLeft(2, "0"c)
            odometerFreezeThirdMSB = Hex(freezeFrame(60)).PadLeft(2, "0"c)
            'now concatenate odometerFreezeLastHex
            odometerFreezeLastHex = odometerFreezeLastLSB & odometerFreezeLastMSB & odometerFreezeThirdLSB & odometerFreezeThirdMSB
            odometerFreezeLastDec = Convert.ToInt32(odometerFreezeLastHex, 16) * 5
            odometerFreezeLast = odometerFreezeLastDec * 0.001  'resultant km

            'speed for the last occurrence of the fault
            hostSpeedLastLSB = Hex(freezeFrame(61)).PadLeft(2, "0"c)
            hostSpeedLastMSB = Hex(freezeFrame(62)).PadLeft(2, "0"c)
            'now concatenate hostSpeedLastHex
            hostSpeedLastHex = hostSpeedLastLSB & hostSpeedLastMSB
            hostSpeedLastDec = Convert.ToInt32(hostSpeedLastHex, 16) * 0.01

            tempLast = Hex(freezeFrame(79))
            tempLastDec = Convert.ToInt32(tempLast, 16) - 80
            'now convert to F
            tempLastF = (tempLastDec * 9 / 5 + 32)

        End If

        ' The name lookup runs first. A code missing from DTCs jumps to Catch before any box is
        ' filled, so the boxes keep the previous row's values, and the report then repeats them.
        Try
            ' -- Populate the label that describes the DTC fault condition
            lblNameofFailure.Text = aryDTCErrors(DTCs(strDTC2))

            ' English units: speed times 2.237 gives MPH, and km times 0.621371 gives miles.
            ' InvariantCulture keeps the dot decimal and comma grouping whatever the Windows
            ' locale.
            If RadioButton1.Checked Then
                'Convert the values to English numeric values
                firstSpeedShown = (hostSpeedFirstDec * 2.237)    'now MPH
                TextBox3.Text = firstSpeedShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " MPH"
                lastSpeedShown = hostSpeedLastDec * 2.237 'now MPH
                TextBox1.Text = lastSpeedShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " MPH"

                firstOdometerShown = (odometerFreezeFirst * 0.621371)
                TextBox4.Text = firstOdometerShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " Miles"
                lastOdometerShown = (odometerFreezeLast * 0.621371)
                TextBox2.Text = lastOdometerShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " Miles"

                TextBox6.Text = tempFirstF & " F"
                TextBox5.Text = tempLastF & " F"
                TextBox7.Text = occurrenceCount
                TextBox8.Text = ignitionCycles
            Else
                firstSpeedShown = hostSpeedFirstDec * 3.6
                TextBox3.Text = firstSpeedShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " KPH"
                lastSpeedShown = hostSpeedLastDec * 3.6
                TextBox1.Text = lastSpeedShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " KPH"

                firstOdometerShown = odometerFreezeFirst
                TextBox4.Text = firstOdometerShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " Km"
                lastOdometerShown = odometerFreezeLast
                TextBox2.Text = lastOdometerShown.ToString("N1", Globalization.CultureInfo.InvariantCulture) + " Km"
                TextBox6.Text = tempFirstDec & " C"
                TextBox5.Text = tempLastDec & " C"
                TextBox7.Text = occurrenceCount
                TextBox8.Text = ignitionCycles
            End If
        Catch
            ' -- If we cannot read the correct DTC error response from the aryDTCErrors indexer
            ' -- we will trap the error and provide DTC error notification
            lblNameofFailure.Text = "UNKNOWN ERROR!"
        End Try

    End Sub

    ' -- Directing double clicking of a selected DTC response from the ECU
    Private Sub ListDTCs_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListDTCs.DoubleClick

        Dim intTempStatus As Long
        Dim spnNumber As Long
        Dim helpPagePath As String

        ' The help path is built from the SPN and FMI of the last selected row. Example: SPN 520
        ' with FMI 02 gives the file 00002000520.html.
        spnNumber = Val(strSPN)
        ' -- String used to open help screen
        helpPagePath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Solmeza MIRABEX\TOOLBOX\OnGuard\ToolboxHTML\" & Format(intTempStatus, "000") & strFMI & Format(spnNumber, "000000") & ".html"

        ' -- If the file does not exist, we display an error message
        If Not (System.IO.File.Exists(helpPagePath)) Then
            MsgBox("HTML file is not available.")
            Exit Sub
        End If
        ' -- Otherwise, open the HTML file
        Process.Start(helpPagePath)
        ' The form is TopMost, so it is sent back to let the opened page show in front.
        Me.SendToBack()
    End Sub

    Private Function UnicodeStringToBytes(ByVal str As String) As Byte()

        UnicodeStringToBytes = System.Text.Encoding.Unicode.GetBytes(str)

    End Function

    ' -- Close dialog 
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub listDTCs_Click()
        On Error GoTo errhandler
        Dim I As Integer

        ' -- Track listbox selection index
        I = -1
        Dim str1 As String
        str1 = ListDTCs.Text

        ' -- Take the first six characters of the selected entry
        str1 = Mid(str1, 1, 6)

        ' -- If a blank space is found, add a '0' to the DTC string to normalize the indexing.
        If InStr(6, str1, " ") > 0 Then
            str1 = "0" + str1
        End If

        Exit Sub
errhandler:
    End Sub

    Private Sub btnClearFaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFaults.Click

        Dim returnCode As Integer
        returnCode = -1
        ' Send the Clear Faults Message to the ECU
        returnCode = DLLFunctions.ClearDiagnosticInformation()
        ' Any other return is reported as failure, and the list is left as it was.
        If returnCode = 84 Then
            MsgBox("DTCs have been cleared." & vbCr & vbCr & "DTC list will now refresh.")
            ' Calling the Load handler directly re-reads the ECU and rebuilds the list and both
            ' counts.
            frmDTCs_Load(Me, New System.EventArgs())
        Else
            MsgBox("Unable to clear DTC information.")
        End If

    End Sub

    Private Sub btnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutput.Click
        ' Call the subroutine that generates the DTCs
        SaveDTCs(SaveFileDialog1)

    End Sub

    '
    ' write DTC's to a file on disk
    '
    Private Sub SaveDTCs(ByVal FileSaveDialog As System.Windows.Forms.CommonDialog)

        Dim ctrlCounter As Integer
        Dim str1 As String
        Dim OnGuardDTC As String
        Dim SPN As String
        Dim FMI As String
        Dim strStatus As String
        Dim strSpeed As String
        Dim strOdometer As String
        Dim strTemp As String
        Dim strSpeed2 As String
        Dim strOdometer2 As String
        Dim strTemp2 As String
        Dim strfaults As String
        Dim strcycles As String
        Dim strError As String
        Dim pos1 As Integer
        Dim pos2 As Integer

        SaveFileDialog1.DefaultExt = ".txt"
        SaveFileDialog1.FileName = "DTC Report for Serial Num " & gstrSerialNumber
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        ' Cancelling leaves any earlier report and the path label untouched.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        If Len(SaveFileDialog1.FileName) <> 0 Then
            Dim sw As System.IO.StreamWriter
            ' The writer replaces an existing file of that name.
            sw = New System.IO.StreamWriter(SaveFileDialog1.FileName)
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("Solmeza MIRABEX OnGuard Radar Diagnostics Trouble Code Report")
            sw.WriteLine("Report Date:  " & Now)
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("Part Number:" & vbTab & vbTab & vbTab & gstrPartNumber)
            sw.WriteLine("Serial Number:" & vbTab & vbTab & vbTab & gstrSerialNumber)
            sw.WriteLine("Software Version Name:" & vbTab & vbTab & gstrSWVerName)
            sw.WriteLine("APAR Version Number:" & vbTab & vbTab & gstrAPARVerNumber)
            sw.WriteLine("Production Date:" & vbTab & vbTab & gstrProdDate)
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("Number Active Faults:" & vbTab & lblNumActive.Text)
            sw.WriteLine("Number Stored Faults:" & vbTab & lblNumStored.Text)
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("STATUS" & vbTab & "SPN" & vbTab & "FMI" & vbTab & "First Speed" & vbTab & vbTab & "First Odometer" & vbTab & "First Temp°F " & vbTab & "Last Speed" & vbTab & "Last Odometer" & vbTab & "Last Temp°F " & vbTab & "Occurrences" & vbTab & "Key Cycles" & vbTab & "DESCRIPTION")

            sw.WriteLine()

            For ctrlCounter = 0 To (ListDTCs.Items.Count - 1)
                str1 = ListDTCs.Items.Item(ctrlCounter)

                ' Selecting the row raises SelectedIndexChanged. That handler reads this fault's
                ' status and freeze frame from the ECU and refills the text boxes, so the boxes
                ' copied below hold this row's data. Each row therefore costs two ECU reads.
                ListDTCs.SetSelected(ctrlCounter, True)
                ' Parse to get the DTC part of the entry
                OnGuardDTC = Mid(str1, 1, 4)

                ' Parse to get strStatus information
                pos1 = InStr(str1, vbTab + vbTab)
                ' Status, SPN and FMI each sit between two double-tab pairs; the description is
                ' everything after the fourth pair.
                pos2 = InStr(pos1 + 2, str1, vbTab + vbTab)
                strStatus = Mid(str1, pos1 + 2, pos2 - (pos1 + 2))
                ' Parse to get SPN information
                pos1 = InStr(pos2 + 2, str1, vbTab + vbTab)
                SPN = Mid(str1, pos2 + 2, pos1 - (pos2 + 2))
                ' Parse to get FMI information
                pos2 = InStr(pos1 + 2, str1, vbTab + vbTab)
                FMI = Mid(str1, pos1 + 2, pos2 - (pos1 + 2))
                ' Parse to get error information
                strError = Mid(str1, pos2 + 2)

                strSpeed = TextBox3.Text
                strOdometer = TextBox4.Text
                strTemp = TextBox6.Text
                strSpeed2 = TextBox1.Text
                strOdometer2 = TextBox2.Text
                strTemp2 = TextBox5.Text
                strfaults = TextBox7.Text
                strcycles = TextBox8.Text

                sw.WriteLine(strStatus & vbTab & SPN & vbTab & FMI & vbTab & strSpeed & " " & vbTab & vbTab & strOdometer & vbTab & strTemp & vbTab & vbTab & strSpeed2 & " " & vbTab & strOdometer2 & vbTab & strTemp2 & vbTab & vbTab & strfaults & vbTab & vbTab & strcycles & vbTab & vbTab & strError)
            Next
            lblReportFilePath.Text = "DTC Report saved to:  " & SaveFileDialog1.FileName
            sw.Close()
        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        ' CheckedChanged fires both when Metric is checked and when it is unchecked, so either
        ' switch reloads the faults. The text boxes keep their old values until a row is selected
        ' again.
        frmDTCs_Load(Me, New System.EventArgs())

    End Sub
End Class
