''' <summary>
''' Shows which components the device reports as memorized, as check boxes, and lets the user clear
''' them. DisplayMemorized reads two flag bytes through DLLFunctions.ReadDataByID and maps single
''' bits to check boxes; it runs on load and again after a successful reset. If either DLL call
''' fails, a message is shown and the boxes keep their previous state.
''' </summary>
Public Class frmMemorizedComponents

    Private Sub frmMemorizedComponents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)

        Call DisplayMemorized()
    End Sub

    Private Sub DisplayMemorized()

        ' The upper bound of 1 gives two bytes: data(0) holds the RA, DBR, FA and TBV bits, and
        ' data(1) holds the six Aux bits.
        Dim data(1) As Byte
        Dim iError As Integer = -1

        iError = DLLFunctions.ReadDataByID(2, data(0), 3, &HA7)
        ' A negative result means the read failed. The sub returns before any box changes.
        If (iError < 0) Then

            MsgBox("Unable to read Memorized Components.")
            Exit Sub
        End If

        ' For example, data(0) = &HC1 checks RADiff, FADiff and TBV and clears DBR. Bits &H2, &H8,
        ' &H10 and &H20 are ignored.
        If ((data(0) And 1) = 0) Then
            chkRADiff.Checked = False
        Else
            chkRADiff.Checked = True
        End If

        If ((data(0) And 4) = 0) Then
            chkDBR.Checked = False
        Else
            chkDBR.Checked = True
        End If

        If ((data(0) And &H40) = 0) Then
            chkFADiff.Checked = False
        Else
            chkFADiff.Checked = True
        End If

        If ((data(0) And &H80) = 0) Then
            chkTBV.Checked = False
        Else
            chkTBV.Checked = True
        End If

        ' Bits 0 to 5 of data(1) map to Aux1 to Aux6 in order, so &H05 checks Aux1 and Aux3. Bits
        ' 6 and 7 are ignored.
        If ((data(1) And 1) = 0) Then
            chkAux1.Checked = False
        Else
            chkAux1.Checked = True
        End If

        If ((data(1) And &H2) = 0) Then
            chkAux2.Checked = False
        Else
            chkAux2.Checked = True
        End If

        If ((data(1) And &H4) = 0) Then
            chkAux3.Checked = False
        Else
            chkAux3.Checked = True
        End If

        If ((data(1) And &H8) = 0) Then
            chkAux4.Checked = False
        Else
            chkAux4.Checked = True
        End If

        If ((data(1) And &H10) = 0) Then
            chkAux5.Checked = False
        Else
            chkAux5.Checked = True
        End If

        If ((data(1) And &H20) = 0) Then
            chkAux6.Checked = False
        Else
            chkAux6.Checked = True
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'This will mark all memorized components as FALSE and allow all components to function again for same IGN cycle without power cycle

        On Error GoTo ResetErrHandler

        Dim TempData(15) As Byte
        Dim RoutineData(15) As Byte
        Dim iError As Integer

        ' The request is 1, 0, 3 in the first three bytes. The other thirteen bytes stay zero.
        TempData(0) = &H1
        TempData(1) = &H0
        TempData(2) = &H3

        iError = -1



        iError = DLLFunctions.RoutineControl(&H3, TempData(0), RoutineData(0))

        If (iError < 0) Then


            MsgBox("Unable to Reset Memorized Components.")
            Exit Sub
        End If


        ' Reading again makes the boxes show the device state after the reset.
        Call DisplayMemorized()

        Exit Sub

' Any runtime error raised after On Error lands here and is reported with its number and
' description.
ResetErrHandler:

        MsgBox("Error=" & Err.Number & " :" & Err.Description)
        Exit Sub

    End Sub
End Class 'frmMemorizedComponents
