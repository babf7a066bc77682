''' <summary>
''' Writes every ECU parameter listed in DataID to a text file chosen by the user. On Yes,
''' SaveParams asks for the file and requests EOL security access. It then loads the DataID list and
''' reads each entry with a non-zero size from the ECU, writing one hex line per entry while the
''' progress bar advances. After the file closes, the form shows the path and reveals OK, and OK or
''' No closes the form.
''' </summary>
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

    ''' <summary>
    ''' The FileSaveDialog argument is never used, because every setting and result comes from
    ''' SaveFileDialog1 directly.
    ''' </summary>
    Private Sub SaveParams(ByVal FileSaveDialog As CommonDialog)

        Dim DataBuf(260) As Byte
        SaveFileDialog1.DefaultExt = ".par"
        SaveFileDialog1.FileName = "E8 Parameters for Serial Num " & gstrSerialNumber
        SaveFileDialog1.InitialDirectory = "C:\"
        SaveFileDialog1.Filter = "Text Files (*.par)|*.par"

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        If Len(SaveFileDialog1.FileName) = 0 Then
            ' do nothing, user decided not to save.
            Exit Sub
        End If

        Dim Function_Return As Long = -1
        Dim strHexBytes() As String
        Dim intPtrIndex As Integer
        Dim byteIndex As Integer

        ' When access is refused, a message is shown but saving still goes on.
        Function_Return = GainSecurityAccess(nDiagSessionCustEOL)
        If Function_Return < 0 Then
            MsgBox("Unable to gain EOL security access to ECU.")
        End If

        ' The file is created before LoadDataIDs is called, so a failed load still leaves an empty
        ' file on disk.
        Dim MyFile As New IO.StreamWriter(SaveFileDialog1.FileName)

        lblTitle.Text = "Saving parameters to file..."
        lblTitle.ForeColor = Color.Blue
        btnYes.Visible = False
        btnNo.Visible = False
        ProgressBarSave.Visible = True

        Function_Return = -1
        Dim strHOB As String = ""
        Dim strLOB As String = ""

        Function_Return = LoadDataIDs()
        If (Function_Return <> 0) Then
            ' oops, error loading the DataID list.
            MsgBox("Error loading the DataID list.")
            MyFile.Close()
            Exit Sub
        End If

        MyFile.WriteLine(";" & "Solmeza MIRABEX E8 ABS Parameters for Unit: " & gstrSerialNumber)
        MyFile.WriteLine(";" & "Save Date:   " & Now)
        MyFile.WriteLine()
        ' The bar's maximum is the last index of DataID, so the final value set in the loop fills
        ' it completely.
        ProgressBarSave.Maximum = UBound(DataID)
        For intPtrIndex = 0 To UBound(DataID)
            Me.Refresh()
            ProgressBarSave.Value = intPtrIndex
            If DataID(intPtrIndex).intSize <> &H0 Then
                ' Each entry's buffer is resized to exactly its intSize bytes. Entries of size
                ' zero are skipped and produce no line.
                ReDim DataBuf(DataID(intPtrIndex).intSize - 1)
                Function_Return = DLLFunctions.ReadDataByID(DataID(intPtrIndex).intSize, DataBuf(0), DataID(intPtrIndex).HOB, DataID(intPtrIndex).LOB)

                ' A failed read is reported but the loop continues, and the buffer's current
                ' contents are still written for that entry.
                If Function_Return < 0 Then
                    MsgBox("Unable to read data from ECU. index = " & intPtrIndex & " " & "Addr = " & DataID(intPtrIndex).HOB & " " & DataID(intPtrIndex).LOB)
                End If

                TwoDigitHex(strHOB, Hex(DataID(intPtrIndex).HOB))
                TwoDigitHex(strLOB, Hex(DataID(intPtrIndex).LOB))


                MyFile.WriteLine()
                ' Each line starts with the two ID bytes joined as four hex digits. For example,
                ' HOB &H1 and LOB &HA3 give "01A3 ", followed by each data byte as two hex digits
                ' and a space.
                MyFile.Write(strHOB & strLOB & " ")

                ReDim strHexBytes(UBound(DataBuf))

                For byteIndex = 0 To UBound(DataBuf)
                    TwoDigitHex(strHexBytes(byteIndex), Hex(DataBuf(byteIndex)))
                    MyFile.Write(strHexBytes(byteIndex) & " ")
                Next
            End If
        Next

        MyFile.Close()
        lblTitle.Text = "Parameters have been saved to file:  " & SaveFileDialog1.FileName
        btnOK.Visible = True

    End Sub

End Class
