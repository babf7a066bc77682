''' <summary>
''' Display › Parameter Decoder: reads a .par file as Save Parameters writes it and shows each
''' identifier with its name, its value and its data bytes.
''' </summary>
Public Class frmDecoder

    ''' <summary>
    ''' Cancelling the dialog leaves the list and the file label as they were.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenFileDialog1.DefaultExt = ".par"
        OpenFileDialog1.Filter = "Text Files (*.par)|*.par"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        DecodeParFile(OpenFileDialog1.FileName)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lines starting with ";" are the header. Each parameter line holds the identifier (HOB and
    ''' LOB as four hex digits), then its data bytes in hex, each followed by a space.
    ''' </summary>
    Private Sub DecodeParFile(ByVal strFileName As String)
        Dim PARFileArray() As String
        Dim strLine As String
        Dim strFields() As String
        Dim aryData() As Byte
        Dim I As Integer
        Dim lvItem As ListViewItem

        ' Both are cleared first, so a failed read leaves no file name; rows added before the
        ' failure stay in the list.
        lvParams.Items.Clear()
        lblFile.Text = ""
        Try
            PARFileArray = IO.File.ReadAllLines(strFileName)
            For Each strLine In PARFileArray
                ' The trim drops the space written after the last byte. Without it, Split would
                ' yield an empty last field and CByte("&H") would throw, rejecting the whole file.
                strLine = Trim(strLine)
                If strLine <> "" And Not strLine.StartsWith(";") Then
                    ' Field 0 is the identifier and every later field is one hex byte. A double
                    ' space would give an empty field, which throws at the CByte below.
                    strFields = Split(strLine, " ")
                    ' For "FD2B FF 9C " UBound is 2, so aryData holds two bytes. An identifier
                    ' with no data, as F195 can be, gives UBound 0 and an empty array, and the
                    ' loop below does not run.
                    ReDim aryData(UBound(strFields) - 1)
                    For I = 1 To UBound(strFields)
                        ' "9C" becomes &H9C = 156. A field that is not hex, or is above FF, throws
                        ' and ends the read in the Catch.
                        aryData(I - 1) = CByte("&H" & strFields(I))
                    Next
                    ' The identifier is kept as written; ParameterName and DecodeValue match it
                    ' against upper-case texts.
                    lvItem = lvParams.Items.Add(strFields(0))
                    lvItem.SubItems.Add(ParameterName(strFields(0)))
                    lvItem.SubItems.Add(DecodeValue(strFields(0), aryData))
                    ' Skips the four-character identifier and its space, leaving the data bytes as
                    ' written, e.g. "FF 9C".
                    lvItem.SubItems.Add(Mid(strLine, 6))
                End If
            Next
        Catch
            ' Any failure lands here: a missing or unreadable file or a bad hex field.
            MsgBox("Unable to read the parameter file.")
            Exit Sub
        End Try
        lblFile.Text = strFileName
    End Sub

    ''' <summary>
    ''' The ten identifiers are those LoadRadarDataIDs fills DataID with; any other identifier gets
    ''' an empty name.
    ''' </summary>
    Private Function ParameterName(ByVal strID As String) As String
        Select Case strID
            Case "F194" : ParameterName = "SW Part Number"
            Case "F195" : ParameterName = "SW Version Name"
            Case "F1A0" : ParameterName = "APAR Version Number"
            Case "F1F0" : ParameterName = "Production Information"
            Case "FD0C" : ParameterName = "Transmission"
            Case "FD0E" : ParameterName = "Driveline Retarder"
            Case "FD0F" : ParameterName = "Engine Retarder"
            Case "FD10" : ParameterName = "Exhaust Retarder"
            Case "FD2B" : ParameterName = "Azimuth Antenna Deviation"
            Case "FD2C" : ParameterName = "Elevation Antenna Deviation"
            Case Else : ParameterName = ""
        End Select
    End Function

    ''' <summary>
    ''' The value as the main screen and Misalignment Angles show it; "" for an identifier or
    ''' length this program does not read.
    ''' </summary>
    Private Function DecodeValue(ByVal strID As String, ByVal aryData() As Byte) As String
        ' One text per data byte; an empty aryData has UBound -1 and gives an empty array.
        Dim strHex(UBound(aryData)) As String
        Dim I As Integer
        For I = 0 To UBound(aryData)
            ' Hex(7) is "7"; its result goes through TwoDigitHex into strHex(I), and F194 values
            ' below are read by joining these texts.
            TwoDigitHex(strHex(I), Hex(aryData(I)))
        Next
        DecodeValue = ""
        Select Case strID
            Case "F194"
                ' Bytes 24 60 67 70 02 00 07 give "2460677002"; the last two bytes are not part of
                ' the value.
                If UBound(aryData) >= 4 Then DecodeValue = String.Join("", strHex, 0, 5)
            Case "F195"
                DecodeValue = Trim(System.Text.Encoding.ASCII.GetString(aryData))
            Case "F1A0"
                ' Needs 40 bytes and reads 32 ASCII characters starting at byte 8.
                If UBound(aryData) >= 39 Then DecodeValue = Trim(System.Text.Encoding.ASCII.GetString(aryData, 8, 32))
            Case "F1F0"
                ' Needs 23 bytes. In the saved test record, bytes 8–13 (00 00 00 12 34 56) give
                ' serial 000000123456 and bytes 18–22 (40 06 17 22 00) give part 4006172200. The
                ' date is bytes 16 and 17, then 14 and 15 run together.
                If UBound(aryData) >= 22 Then DecodeValue = "Serial " & String.Join("", strHex, 8, 6) & ", Date " & strHex(16) & "/" & strHex(17) & "/" & strHex(14) & strHex(15) & ", Part " & String.Join("", strHex, 18, 5)
            Case "FD0C"
                ' Only 0 means Manual; any other byte is Automated Manual.
                If UBound(aryData) >= 0 Then DecodeValue = If(aryData(0) = 0, "Manual", "Automated Manual")
            Case "FD0E", "FD0F", "FD10"
                If UBound(aryData) >= 0 Then DecodeValue = If(aryData(0) = 0, "Not Installed", "Installed")
            Case "FD2B", "FD2C"
                ' The bytes form a big-endian word. CLng keeps Byte arithmetic from overflowing at
                ' *256. FF 9C gives 65436, which the decoder test shows as -1.00º; 00 96 gives
                ' 150, shown as 1.50º.
                If UBound(aryData) >= 1 Then DecodeValue = modGlobalFunctions.CalcAngleDeviation(CLng(aryData(0)) * 256 + aryData(1)) & Chr(186)
        End Select
    End Function
End Class
