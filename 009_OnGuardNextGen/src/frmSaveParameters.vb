' Reads the parameters listed in the DataID table from the ECU and writes them to a .par text file
' chosen by the user. SaveParams asks for a file name, then requests EOL security access. It picks
' the DataID list loader from SWPartNumberVerifier, then writes a header and one line for each
' entry with a nonzero size. A failed read closes the file and stops, leaving the lines written so
' far. btnNo and btnOK only close the form, and btnOK is shown when saving completes.
Imports System.IO

Public Class frmSaveParameters

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        SaveParams(SaveFileDialog1)
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    'Save Parameters
    Private Sub SaveParams(ByVal FileSaveDialog As CommonDialog)
        Dim lngResult As Long
        Dim aryGetDataArray() As Byte
        Dim hexBytes() As String
        Dim lngLoop As Integer
        Dim lngParam As Integer

        'Select filename to save to
        SaveFileDialog1.DefaultExt = ".par"
        SaveFileDialog1.FileName = "Parameters for Serial Num " & gstrSerialNumber
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "Text Files (*.par)|*.par"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK OrElse Len(SaveFileDialog1.FileName) = 0 Then
            'User clicked Cancel Button.
            Exit Sub
        End If

        'Initialize variables.
        lngResult = -1

        'Gain EOL Security Access
        lngResult = GainSecurityAccess(nDiagSessionWABCOEOL)
        ' A failed security access only shows a message, and the save continues regardless.
        If lngResult < 0 Then
            MsgBox("Unable to gain EOL security access to ECU.")
        End If

        Dim parWriter As StreamWriter
        parWriter = New StreamWriter(SaveFileDialog1.FileName)

        lblTitle.Text = "Saving parameters to file..."
        lblTitle.ForeColor = Color.Blue
        btnYes.Visible = False
        btnNo.Visible = False
        ProgressBarSave.Visible = True

        'Load ECU Parameters to text file
        lngResult = -1
        Dim HexVal1 As String = ""
        Dim HexVal2 As String = ""
        'Get the DataID list according to the controller
        If SWPartNumberVerifier = "2460677002" Then
            lngResult = LoadDataIDs()
        ElseIf SWPartNumberVerifier = "2460671262" Or SWPartNumberVerifier = "2460671602" Then
            lngResult = LoadDataIDsECR1()
        End If

        ' The writer is already open, so it is closed before leaving, and the file exists but
        ' holds nothing.
        If lngResult <> 0 Then
            MsgBox("Error loading the DataID list.")
            parWriter.Close()
            Exit Sub
        End If

        parWriter.WriteLine(";Solmeza MIRABEX OnGuard Parameters for Unit: " & gstrSerialNumber)
        parWriter.WriteLine(";Save Date:   " & Now)
        parWriter.WriteLine()


        ' The maximum is the upper bound of DataID, matching the last value lngParam takes in the
        ' loop.
        ProgressBarSave.Maximum = UBound(DataID)

        For lngParam = 0 To UBound(DataID)
            ' Refresh repaints the form so the label and progress bar update while this loop runs
            ' on the UI thread.
            Me.Refresh()
            ProgressBarSave.Value = lngParam
            ' Entries with size zero are skipped and add no line to the file.
            If DataID(lngParam).intSize <> 0 Then
                ' The buffer is sized to exactly intSize bytes, so an intSize of 4 gives indices 0
                ' to 3.
                ReDim aryGetDataArray(0 To DataID(lngParam).intSize - 1)
                lngResult = ReadDataByID(DataID(lngParam).intSize, aryGetDataArray(0), DataID(lngParam).HOB, DataID(lngParam).LOB)
                If lngResult < 0 Then
                    MsgBox("Unable to read data from ECU. i = " & lngParam & " - " & Hex(DataID(lngParam).HOB) & " - " & Hex(DataID(lngParam).LOB))
                    parWriter.Close()
                    Exit Sub
                Else
                    Call TwoDigitHex(HexVal1, Hex(DataID(lngParam).HOB))
                    Call TwoDigitHex(HexVal2, Hex(DataID(lngParam).LOB))
                    ' Each parameter starts on a new line. The TwoDigitHex results for HOB and LOB
                    ' are joined as its identifier, and each data byte follows with a trailing
                    ' space.
                    parWriter.WriteLine()
                    parWriter.Write(HexVal1 & HexVal2 & " ")
                    ReDim hexBytes(UBound(aryGetDataArray))
                    For lngLoop = 0 To UBound(aryGetDataArray)
                        Call TwoDigitHex(hexBytes(lngLoop), Hex(aryGetDataArray(lngLoop)))
                        parWriter.Write(hexBytes(lngLoop) & " ")
                    Next
                End If
            End If
        Next lngParam

        parWriter.Close()

        lblTitle.Text = "Parameters have been saved to file:  " & SaveFileDialog1.FileName
        btnOK.Visible = True

    End Sub

End Class
