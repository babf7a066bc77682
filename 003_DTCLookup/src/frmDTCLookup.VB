Public Class frmDTCLookup

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDTCLookup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill ECU Type Combo Box
        cboECUType.Items.Add("ABS (J1708)")
        cboECUType.Items.Add("ABS E4.4 (J1939)")
        cboECUType.Items.Add("ABS E8  (J1939)")
        cboECUType.Items.Add("HABS D")
        cboECUType.Items.Add("HABS E")
        cboECUType.Items.Add("HPB")
        cboECUType.Items.Add("Trailer ABS")
        cboECUType.Items.Add("Trailer RSS")
        cboECUType.Items.Add("OnLane (LDW)")
        cboECUType.Items.Add("OnGuard")
        cboECUType.Items.Add("ECAS")
        cboECUType.Items.Add("EBS")

        ' Disable Find until an ECU Type is selected
        cmdFind.Enabled = False
        cmdLookupMM.Enabled = False

        ' Drop the ECU Type combo box for the user to select
        cboECUType.DroppedDown = True
    End Sub

    Private Sub cmdLookupMM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookupMM.Click

        'the following changed to My.Computer.Registry.GetValue commands due to 64 bit registry requirements
        Dim sMMLocation As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\WINDOWS\CurrentVersion\App Paths\MW_Main.exe\", "Path", Nothing)

        ' Create Maintenance Manual Location by replacing 'Main' Directory with Relative Location
        Select Case cboECUType.SelectedIndex
            Case 0, 1 ' ABS J1708 / J1939
                sMMLocation = Replace(sMMLocation, "Main", "\Tractor\ToolboxHTML\Documents\mm0112.pdf")
            Case 2 ' E8
                sMMLocation = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\E8\ToolboxHTML\Documents\mm0112.pdf"
            Case 3 ' HABS D
                sMMLocation = Replace(sMMLocation, "Main", "\HABS\ToolboxHTML\Documents\Eman.pdf")
            Case 4 ' HABS E
                sMMLocation = Replace(sMMLocation, "Main", "\HABS_E\ToolboxHTML\Documents\mm0677.pdf")
            Case 5 ' HPB
                sMMLocation = Replace(sMMLocation, "Main", "\HPB\ToolboxHTML\Documents\mm0401.pdf")
            Case 6 ' Trailer ABS
                sMMLocation = Replace(sMMLocation, "Main", "\Trailer\ToolboxHTML\Documents\mm0180.pdf")
            Case 7 ' RSS
                sMMLocation = Replace(sMMLocation, "Main", "\RSS\ToolboxHTML\Documents\Eman.pdf")
            Case 8 ' LDW
                sMMLocation = Replace(sMMLocation, "Main", "\LDW\ToolboxHTML\Documents\mm1291.pdf")
            Case 9
                sMMLocation = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\OnGuard\ToolboxHTML\Documents\mm1306.pdf"
            Case 10 ' ECAS
                sMMLocation = Replace(sMMLocation, "Main", "\ECAS\ToolboxHTML\Documents\mm1315.pdf")
            Case 11 'EBS
                sMMLocation = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\EBS\ToolboxHTML\Documents\TP15143.pdf"
        End Select

        If Not System.IO.File.Exists(sMMLocation) Then
            MsgBox("The Maintence Manual for the specified ECU could not be found.")
        Else
            System.Diagnostics.Process.Start(sMMLocation)
        End If

    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        ' Declare Filename
        Dim sFileName As String

        ' Make sure we can look up ECAS
        If cboECUType.SelectedIndex = 10 Then
            MsgBox("Please refer to the ECAS manual for the DTC listing.")
            txtFMI.Enabled = False
            txtSPN.Enabled = False
            cmdFind.Enabled = False
            Exit Sub
        End If

        ' Pad Numbers with Leading Zero
        If Len(txtSPN.Text) = 1 Then
            txtSPN.Text = "00" + txtSPN.Text
        ElseIf Len(txtSPN.Text) = 2 Then
            txtSPN.Text = "0" + txtSPN.Text
        End If
        If Len(txtFMI.Text) = 1 Then
            txtFMI.Text = "0" + txtFMI.Text
        End If

        ' Create File Location
        Dim sRetriveKey As String = "HKEY_LOCAL_MACHINE\Software\Microsoft\WINDOWS\CurrentVersion\App Paths\MW_Main.exe\"
        sFileName = My.Computer.Registry.GetValue(sRetriveKey, "Path", Nothing)

        Select Case cboECUType.SelectedIndex
            Case 0 'ABS J1708
                sFileName = Replace(sFileName, "Main", "Tractor\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + SidToSpn_PABS(txtSPN.Text) + ".html"
            Case 1 ' ABS J1939
                sFileName = Replace(sFileName, "Main", "Tractor\ToolboxHTML\")
                sFileName = sFileName + SpnToSid_PABS(txtSPN.Text) + txtFMI.Text + PadSPN(txtSPN.Text) + ".html"
            Case 2 ' E8
                sFileName = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\Tractor\ToolboxHTML\"
                sFileName = sFileName + SpnToSid_PABS(txtSPN.Text) + txtFMI.Text + PadSPN(txtSPN.Text) + ".html"
            Case 3 ' HABS D
                sFileName = Replace(sFileName, "Main", "HABS\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + "000000.html"
            Case 4 ' HABS E
                sFileName = Replace(sFileName, "Main", "HABS_E\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + "00" + PadSPN_HABS_E(txtSPN.Text) + ".html"
            Case 5 ' HPB
                sFileName = Replace(sFileName, "Main", "HPB\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + SidToSpn_HPB(txtSPN.Text) + ".html"
            Case 6 ' Trailer ABS
                sFileName = Replace(sFileName, "Main", "Trailer\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + "000000.html"
            Case 7 ' RSS
                sFileName = Replace(sFileName, "Main", "RSS\ToolboxHTML\")
                sFileName = sFileName + txtSPN.Text + txtFMI.Text + "000000.html"
            Case 8 ' LDW
                sFileName = Replace(sFileName, "Main", "LDW\ToolboxHTML\")
                sFileName = sFileName + "000" + txtFMI.Text + PadSPN(txtSPN.Text) + ".html"
            Case 9 ' OnGuard
                sFileName = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\OnGuard\ToolboxHTML\"
                sFileName = sFileName + "000" + txtFMI.Text + PadSPN(txtSPN.Text) + ".html"
            Case 11 'EBS
                sFileName = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Solmeza MIRABEX\TOOLBOX\EBS\ToolboxHTML\"
                sFileName = sFileName + "000" + txtFMI.Text + PadSPN(txtSPN.Text) + ".html"
        End Select

        ' Check to see if the file exists
        If Not System.IO.File.Exists(sFileName) Then
            MsgBox("A help file for the specified fault could not be found.  Please make sure the SID/SPN and FMI are entered correctly.")
        Else
            System.Diagnostics.Process.Start(sFileName)
        End If

    End Sub

    Private Function PadSPN(ByVal sNum As String) As String
        Select Case Len(sNum)
            Case 5
                PadSPN = "0" + sNum
            Case 4
                PadSPN = "00" + sNum
            Case 3
                PadSPN = "000" + sNum
            Case Else
                PadSPN = sNum
        End Select
    End Function

    Private Function PadSPN_HABS_E(ByVal sNum As String) As String
        Dim sOut As String = sNum

        Select Case Val(sNum)
            Case 23
                sNum = "1438"
            Case 54
                sNum = "2581"
            Case 101
                sNum = "1439"
        End Select
        Select Case Len(sNum)
            Case 1
                sOut = "000" + sNum
            Case 2
                sOut = "00" + sNum
            Case 3
                sOut = "0" + sNum
            Case Else
                sOut = sNum
        End Select

        PadSPN_HABS_E = sOut

    End Function

    Private Function SpnToSid_PABS(ByVal SPN As String) As String

        SpnToSid_PABS = SPN

        ' Lookup SPN
        Dim iHold As Long = Val(SPN)
        Select Case iHold
            Case 789 To 811
                ' Range of SPNs 789 - 811 map to PABS SID 001 - 023
                iHold = iHold - 788
                If iHold < 10 Then
                    SpnToSid_PABS = "00" + CStr(iHold)
                Else
                    SpnToSid_PABS = "0" + CStr(iHold)
                End If
            Case 1045, 1069
                ' 1045 and 1069 map to PABS SID 055 and 079
                iHold = iHold - 990
                SpnToSid_PABS = "0" + CStr(iHold)
            Case 520210
                SpnToSid_PABS = "088"
            Case 1807
                SpnToSid_PABS = "089"
            Case 2622
                SpnToSid_PABS = "094"
            Case 564
                SpnToSid_PABS = "102"
            Case 566
                SpnToSid_PABS = "151"
            Case 639
                SpnToSid_PABS = "231"
            Case 627
                SpnToSid_PABS = "251"
            Case 630
                SpnToSid_PABS = "253"
            Case 629
                SpnToSid_PABS = "254"
        End Select

    End Function

    Private Function SidToSpn_PABS(ByVal SID As String) As String

        SidToSpn_PABS = SID

        Dim iHold As Long = Val(SID)
        Select Case iHold
            Case 16
                SidToSpn_PABS = "001045"
            Case 1 To 23
                'Range of SPNS 789 - 811 map to PABS SIDs of 001 - 023
                iHold = iHold + 788
                SidToSpn_PABS = "000" + CStr(iHold)
            Case 55, 79
                ' PABS message SID 055/079 map to SPNs 1045 and 1069
                iHold = iHold + 990
                SidToSpn_PABS = "00" + CStr(iHold)
            Case 88
                SidToSpn_PABS = "520210"
            Case 89
                SidToSpn_PABS = "001807"
            Case 94
                SidToSpn_PABS = "002622"
            Case 102
                SidToSpn_PABS = "000564"
            Case 151
                SidToSpn_PABS = "000566"
            Case 231
                SidToSpn_PABS = "000639"
            Case 251
                SidToSpn_PABS = "000627"
            Case 253
                SidToSpn_PABS = "000630"
            Case 254
                SidToSpn_PABS = "000629"
        End Select

    End Function

    Private Function SidToSpn_HPB(ByVal SID As String) As String

        SidToSpn_HPB = SID

        Dim iHold As Long = Val(SID)
        Select Case iHold
            Case 1 To 19
                'Range of SPNS 001 - 019 map to HPB DTC list range of 789 - 807
                iHold = iHold + 788
                SidToSpn_HPB = "000" + CStr(iHold)
            Case 42 To 51
                'Range of SPNS 042 - 051 map to HPB DTC list range of 932 - 941
                iHold = iHold + 890
                SidToSpn_HPB = "000" + CStr(iHold)
            Case 23
                SidToSpn_HPB = "001438"
            Case 30
                SidToSpn_HPB = "000818"
            Case 57
                SidToSpn_HPB = "002580"
            Case 59
                SidToSpn_HPB = "001049"
            Case 60
                SidToSpn_HPB = "002581"
            Case 61
                SidToSpn_HPB = "000619"
            Case 62
                SidToSpn_HPB = "001052"
            Case 70
                SidToSpn_HPB = "000070"
            Case 98
                SidToSpn_HPB = "003540"
            Case 100
                SidToSpn_HPB = "003541"
            Case 101
                SidToSpn_HPB = "001439"
            Case 158
                SidToSpn_HPB = "000158"
            Case 224
                SidToSpn_HPB = "000920"
            Case 231
                SidToSpn_HPB = "000639"
            Case 234
                SidToSpn_HPB = "000617"
            Case 235
                SidToSpn_HPB = "000618"
            Case 246
                SidToSpn_HPB = "000597"
            Case 251
                SidToSpn_HPB = "002597"
            Case 254
                SidToSpn_HPB = "000629"
        End Select

    End Function

    Private Sub cboECUType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboECUType.SelectedIndexChanged
        ' Enable Find Button
        txtFMI.Enabled = True
        txtFMI.BackColor = Color.White
        txtSPN.Enabled = True
        txtSPN.BackColor = Color.White
        cmdFind.Enabled = True
        cmdFind.BackColor = Color.White
        cmdLookupMM.Enabled = True
        cmdLookupMM.BackColor = Color.White

        ' Change the label for J1939 systems
        If cboECUType.SelectedIndex = 1 Or cboECUType.SelectedIndex = 2 Or cboECUType.SelectedIndex > 7 Then
            Label1.Text = "Enter SPN To Find"
        Else
            Label1.Text = "Enter SID To Find"
        End If
    End Sub

    Private Sub txtFMI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFMI.TextChanged

    End Sub

End Class
