''' <summary>
''' Shows counters from a connected unit's EAP data and lets the operator clear them or drive two
''' solenoids. On load, and again after a clear, ReadAndDisplayEAPStatus makes four ReadDataByID
''' requests into one shared buffer and decodes fixed offsets of each reply into labels. The clear
''' button sends a RoutineControl request. The two activate buttons send the same IOControl request
''' and differ only in their first two control bytes. Button1 closes the form.
''' </summary>
Public Class frmEAP

#Region " Non-Event procedures "

    ''' <summary>
    ''' This reads the current EAP Data and display on the screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadAndDisplayEAPStatus()
        ' Indices 0 to 20 give 21 bytes, enough for the longest reply (18 bytes for 312E). The
        ' same buffer is reused for all four reads, so bytes a read does not overwrite keep
        ' earlier values.
        Dim TmpResponseData(20) As Byte
        Dim RetCode As Integer = -1

        ' The first argument matches the number of bytes decoded afterwards (&H10 = 16 here, &HC =
        ' 12 and &H12 = 18 below). The buffer is passed through its first element, and the last
        ' two bytes select the data identifier.
        RetCode = ReadDataByID(&H10, TmpResponseData(0), &H31, &H2A)
        ' A failed read only shows a message. The labels below are still filled from whatever the
        ' buffer then holds.
        If RetCode < 0 Then
            MsgBox("Unable to read EAP Data 312A.")
        End If
        ' Each four-byte field is read most significant byte first. For example, 00 00 0E 10 gives
        ' 3600 sec.
        lblRegenTime.Text = ((TmpResponseData(0) * &H1000000) + (TmpResponseData(1) * &H10000) + (TmpResponseData(2) * &H100) + TmpResponseData(3)) & " sec"
        lblIdleTime.Text = ((TmpResponseData(4) * &H1000000) + (TmpResponseData(5) * &H10000) + (TmpResponseData(6) * &H100) + TmpResponseData(7)) & " sec"
        lblPumpEngUnloaded.Text = ((TmpResponseData(8) * &H1000000) + (TmpResponseData(9) * &H10000) + (TmpResponseData(10) * &H100) + TmpResponseData(11)) & " sec"
        lblPumpEngLoaded.Text = ((TmpResponseData(12) * &H1000000) + (TmpResponseData(13) * &H10000) + (TmpResponseData(14) * &H100) + TmpResponseData(15)) & " sec"

        RetCode = -1

        ' This reply is decoded from bytes 0 to 3 and 8 to 15. Bytes 4 to 7 are not shown.
        RetCode = ReadDataByID(&H10, TmpResponseData(0), &H31, &H2C)
        If RetCode < 0 Then
            MsgBox("Unable to read EAP Data 312C.")
        End If
        lblIdleMode.Text = ((TmpResponseData(0) * &H1000000) + (TmpResponseData(1) * &H10000) + (TmpResponseData(2) * &H100) + TmpResponseData(3)) & " sec"
        lblPumpTime.Text = ((TmpResponseData(8) * &H1000000) + (TmpResponseData(9) * &H10000) + (TmpResponseData(10) * &H100) + TmpResponseData(11)) & " sec"
        ' This count has no unit suffix, unlike the timers above.
        lblPRActivations.Text = ((TmpResponseData(12) * &H1000000) + (TmpResponseData(13) * &H10000) + (TmpResponseData(14) * &H100) + TmpResponseData(15))

        RetCode = -1

        ' Only 12 bytes are requested here, so bytes 12 to 20 still hold the previous reply.
        RetCode = ReadDataByID(&HC, TmpResponseData(0), &H31, &H2D)
        If RetCode < 0 Then
            MsgBox("Unable to read EAP Data 312D.")
        End If
        lblAirDelivered.Text = ((TmpResponseData(0) * &H1000000) + (TmpResponseData(1) * &H10000) + (TmpResponseData(2) * &H100) + TmpResponseData(3)) & " ltr"
        lblAirForwarded.Text = ((TmpResponseData(4) * &H1000000) + (TmpResponseData(5) * &H10000) + (TmpResponseData(6) * &H100) + TmpResponseData(7)) & " ltr"
        lblCartridgeRunTime.Text = ((TmpResponseData(8) * &H1000000) + (TmpResponseData(9) * &H10000) + (TmpResponseData(10) * &H100) + TmpResponseData(11)) & " sec"


        RetCode = -1

        ' This is the longest read, 18 bytes. Its last two bytes form the only two-byte field.
        RetCode = ReadDataByID(&H12, TmpResponseData(0), &H31, &H2E)
        If RetCode < 0 Then
            MsgBox("Unable to read EAP Data 312E.")
        End If
        lblECURunTime.Text = ((TmpResponseData(0) * &H1000000) + (TmpResponseData(1) * &H10000) + (TmpResponseData(2) * &H100) + TmpResponseData(3)) & " sec"
        lblMCPVRunTime.Text = ((TmpResponseData(4) * &H1000000) + (TmpResponseData(5) * &H10000) + (TmpResponseData(6) * &H100) + TmpResponseData(7)) & " sec"
        lblDryerRunTime.Text = ((TmpResponseData(8) * &H1000000) + (TmpResponseData(9) * &H10000) + (TmpResponseData(10) * &H100) + TmpResponseData(11))
        lblPurgeActivations.Text = ((TmpResponseData(12) * &H1000000) + (TmpResponseData(13) * &H10000) + (TmpResponseData(14) * &H100) + TmpResponseData(15))
        ' The last two of the 18 bytes are a two-byte value. For example, 01 F4 gives 500 ltr.
        lblMaxAirConsumption.Text = ((TmpResponseData(16) * &H100) + TmpResponseData(17)) & " ltr"
    End Sub

#End Region

#Region " Event procedures "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '=============================================================================
        '     Routine Name: Button1_Click
        '         Date: 2/7/07
        '=============================================================================
        Me.Close()
    End Sub

    Private Sub frmEAP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The four header labels get the same blue before the first read fills the counters.
        LabelHdr.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr2.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr3.BackColor = Color.FromArgb(0, 107, 182)
        LabelHdr4.BackColor = Color.FromArgb(0, 107, 182)

        ' The data is read once when the form opens. After that it is refreshed only by the clear
        ' button.
        ReadAndDisplayEAPStatus()

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        '=============================================================================
        '     Routine Name: cmdClear_Click
        '         Date: 05/15/08
        '
        '  Description: This procedure is used to activate Clear EAP Accumulators
        '==============================================================================
        Dim RequestData(15) As Byte
        Dim DataLength As Integer
        Dim ResultData(15) As Byte

        ' The request bytes are 01 00 07. They are passed with RoutineControl's first argument,
        ' &H3, to start the clear.
        RequestData(0) = &H1
        RequestData(1) = &H0
        RequestData(2) = &H7
        DataLength = -1

        ' A negative result means the request failed.
        DataLength = RoutineControl(&H3, RequestData(0), ResultData(0))

        If DataLength < 0 Then
            MsgBox("Unable to clear EAP accumulators.")
        End If

        ' The data is read again even when the clear failed, so the labels show what the unit now
        ' reports.
        ReadAndDisplayEAPStatus()

    End Sub

    Private Sub cmdActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate.Click
        '=============================================================================
        '     Routine Name: cmdActivate_Click
        '         Date: 05/15/08
        '
        '  Description: This procedure is used to activate EAP Solenoid
        '==============================================================================

        Dim ReturnCode As Integer = -1
        Dim ControlValues(15) As Byte

        ControlValues(0) = &H1
        ' The control bytes are 01 96 for the EAP solenoid. The rest of the 16-byte array stays
        ' zero.
        ControlValues(1) = &H96

        ' The return code is not checked, so a failed request gives the operator no message.
        ReturnCode = IOControl(&H2, ControlValues(0), &H0, &H4, &H3)

    End Sub

    Private Sub cmdActivateAirDryer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateAirDryer.Click
        '=============================================================================
        '     Routine Name: cmdActivateAirDryer_Click
        '         Date: 05/15/08
        '
        '  Description: This procedure is used to activate air dryer solenoid
        '==============================================================================

        Dim ReturnCode As Integer = -1
        Dim ControlValues(15) As Byte

        ControlValues(0) = &H2
        ' The control bytes are 02 0A for the air dryer solenoid. The IOControl arguments are the
        ' same as in cmdActivate_Click.
        ControlValues(1) = &HA

        ReturnCode = IOControl(&H2, ControlValues(0), &H0, &H4, &H3)

    End Sub

#End Region

End Class
