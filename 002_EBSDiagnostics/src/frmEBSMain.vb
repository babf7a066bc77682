' Runs the main screen of an EBS diagnostic tool: on load it connects through the last chosen
' adapter, opens a diagnostic session with the ECU and reads a fixed chain of identification
' values into seven read-only boxes. Several of these values are also copied into shared globals.
' Each read runs only if the one before it succeeded, so the first failure shows a message and
' leaves the later boxes empty. Once the last read succeeds, a timer sends a keep-alive on each
' tick until one fails. A connect failure can lead to adapter selection, which runs an external
' program and then repeats the whole load, while the close and exit paths disconnect before
' closing.
Imports System.Runtime.InteropServices
Public Class frmEBSMain
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
        (ByVal hwnd As Long, _
         ByVal lpOperation As String, _
         ByVal lpFile As String, _
         ByVal lpParameters As String, _
         ByVal lpDirectory As String, _
         ByVal nShowCmd As Long) As Long
    Dim PARFileArray(0) As String
    Private Sub frmEBSMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ECU Data Attributes
        Dim VehicConfig As String
        Dim ECUPartNum As Byte()
        Dim ECUSerialNum As Byte()
        Dim ECUManufDate As Byte()
        Dim EBSSWVersion As Byte()
        Dim LastVendor As String
        Dim SysCheckFlag As Integer
        ' Stays 0 unless Connect fails, where it becomes 2, and only that value triggers the
        ' adapter-selection prompt at the end of this handler.
        SysCheckFlag = 0

        'Display Attributes
        Dim TbDtVehiMod As Byte()
        Dim TbDtVehiConfig As Byte()
        Dim TbDtEbsSwNum As Byte()
        Dim strVehiMod As String
        Dim strVehiMod2 As String
        Dim strVehiMod3 As String
        Dim strVehiMod4 As String
        Dim strPartNum As String
        Dim strPad As String = ""
        Dim strMonth As String
        Dim strDay As String
        Dim strYear As String
        Dim i As Integer
        Dim lngRetFunct As Long

        ' Any runtime error from here on jumps to L0, which shows a message and leaves the handler
        ' without reaching the Show call.
        On Error GoTo L0
        Dim bolRetFunct As Boolean
        ' Clearing first means a repeated load, such as the one after adapter selection, starts
        ' from empty boxes rather than values from an earlier run.
        bolRetFunct = ClearMainFormInfo()

        '+++++++++++++++++++++ Connection +++++++++++++++++++++
        LastVendor = Get_LastVendor()
        ' An empty vendor skips the connection but leaves SysCheckFlag at 0, so the form is still
        ' shown, with empty boxes and no adapter prompt.
        If LastVendor = "" Then
            MsgBox("Ensure that correct adapter is selected in Adapter Selection.", , "Communication Error")
        Else
            ' These globals are set just before Connect, which receives the vendor name together
            ' with its length.
            glConnSpeed = 250
            gsAdapterVendorName = LastVendor
            gintConnectMode = 3

            lngRetFunct = -1

            lngRetFunct = Connect(Len(gsAdapterVendorName), gsAdapterVendorName, glConnSpeed, gintConnectMode)

            If lngRetFunct < 0 Then
                SysCheckFlag = 2
                MsgBox("Unable to connect to adapter.")
                bolRetFunct = ClearMainFormInfo()
            Else
                lngRetFunct = -1
                lngRetFunct = StartDiagSession(1)
                ' A failed session start is retried once; a second failure exits the handler, so
                ' neither the Show call nor the adapter prompt runs on that path.
                If lngRetFunct < 0 Then
                    lngRetFunct = StartDiagSession(1)
                    If lngRetFunct < 0 Then
                        MsgBox("Unable to start diagnostic session with ECU.")
                        Exit Sub
                    End If
                End If

                '+++++++++++++++++++++ Connection +++++++++++++++++++++

                'ECU Part Number
                lngRetFunct = -1
                ReDim ECUPartNum(4)
                ' The first argument is the buffer's element count: ReDim ECUPartNum(4) makes five
                ' elements to match 5, and every later read pairs its ReDim bound plus one in the
                ' same way, from 1 for the vehicle model up to 31 for the software version.
                lngRetFunct = ReadDataByID(5, ECUPartNum(0), 241, 146)
                If lngRetFunct < 0 Then
                    MsgBox("Unable to read ECU Part Number.")
                Else
                    strPartNum = ""
                    For i = 0 To UBound(ECUPartNum)
                        ' Each byte gives two hex digits. Bytes 12 05 0A give "12050A".
                        strPartNum = strPartNum & TwoDigitHex(strPad, Hex(ECUPartNum(i)))
                    Next
                    Me.txtEcuPartNum.Text = strPartNum
                    ' Part number, serial number, production date and software version name are
                    ' copied to globals; the vehicle fields and the software number stay on this
                    ' form only.
                    gstrPartNumber = strPartNum

                    'ECU Serial Number'
                    lngRetFunct = -1
                    ReDim ECUSerialNum(5)
                    lngRetFunct = ReadDataByID(6, ECUSerialNum(0), 241, 140)
                    If lngRetFunct < 0 Then
                        MsgBox("Unable to read ECU Serial Number.")
                    Else
                        Me.txtEcuSerialNum.Text = ""
                        ' The fixed bound 5 matches ReDim ECUSerialNum(5), so all six bytes are
                        ' shown.
                        For i = 0 To 5
                            Me.txtEcuSerialNum.Text = Me.txtEcuSerialNum.Text & TwoDigitHex(strPad, Hex(ECUSerialNum(i)))
                        Next
                        gstrSerialNumber = Me.txtEcuSerialNum.Text

                        'ECU Manufacturing Date
                        lngRetFunct = -1
                        ReDim ECUManufDate(3)
                        lngRetFunct = ReadDataByID(4, ECUManufDate(0), 241, 139)
                        If lngRetFunct < 0 Then
                            MsgBox("Unable to read ECU Manufcturing Date.")
                        Else
                            strYear = ""
                            For i = 0 To 1
                                strYear = strYear & TwoDigitHex(strPad, Hex(ECUManufDate(i)))
                            Next
                            ' The first two bytes form the leading part and each later byte
                            ' follows a dash. Bytes 01 02 03 04 give "0102-3-4".
                            strMonth = "-" & Hex(ECUManufDate(2))
                            strDay = "-" & Hex(ECUManufDate(3))
                            Me.txtEcuManufacDate.Text = ""
                            Me.txtEcuManufacDate.Text = strYear & strMonth & strDay
                            gstrProdDate = Me.txtEcuManufacDate.Text

                            'Vehicle Configuration
                            lngRetFunct = -1
                            ReDim TbDtVehiConfig(1)
                            lngRetFunct = ReadDataByID(2, TbDtVehiConfig(0), 3, 1)
                            If lngRetFunct < 0 Then
                                MsgBox("Unable to read Vehicle Configuration.")
                            Else
                                For i = 0 To UBound(TbDtVehiConfig)
                                    ' VehicConfig starts as Nothing, which the & operator treats
                                    ' as an empty string, and because it is local it starts empty
                                    ' again on each load.
                                    VehicConfig = VehicConfig & Hex(TbDtVehiConfig(i))
                                Next
                                Me.txtVehicleConfig.Text = ""
                                strVehiMod = "4x2"
                                strVehiMod2 = "4x4"
                                strVehiMod3 = "6x4"
                                strVehiMod4 = "6x6"
                                ' Hex drops leading zeros and the pieces are joined as text. Bytes
                                ' 01 00 give "1", then "10", which matches the 4x2 case. Bytes 05 05
                                ' give "55" (6x6). Any other value leaves the field empty.
                                If VehicConfig = "10" Then  '4x2
                                    Me.txtVehicleConfig.Text = strVehiMod
                                Else
                                    If VehicConfig = "14" Then  '4x4
                                        Me.txtVehicleConfig.Text = strVehiMod2
                                    Else
                                        If VehicConfig = "51" Then  '6x4
                                            Me.txtVehicleConfig.Text = strVehiMod3
                                        Else
                                            If VehicConfig = "55" Then  '6x6
                                                Me.txtVehicleConfig.Text = strVehiMod4
                                            End If
                                        End If
                                    End If
                                End If


                                'EBS Vehicle Model
                                lngRetFunct = -1
                                ReDim TbDtVehiMod(0)
                                lngRetFunct = ReadDataByID(1, TbDtVehiMod(0), 3, 207)
                                If lngRetFunct < 0 Then
                                    MsgBox("Unable to read EBS Vehicle Model.")
                                Else
                                    Me.txtEbsVehicleMod.Text = ""
                                    strVehiMod = "Tractor"
                                    strVehiMod2 = "Bus"
                                    strVehiMod3 = "Truck"
                                    ' Only 0 and 1 have their own labels; any other byte, for
                                    ' example 7, is shown as Truck.
                                    Select Case TbDtVehiMod(0)
                                        Case Is = 0
                                            'Tractor
                                            Me.txtEbsVehicleMod.Text = strVehiMod
                                        Case Is = 1
                                            'Bus
                                            Me.txtEbsVehicleMod.Text = strVehiMod2
                                        Case Else
                                            'Truck
                                            Me.txtEbsVehicleMod.Text = strVehiMod3
                                    End Select

                                    'EBS Software Number
                                    lngRetFunct = -1
                                    ReDim TbDtEbsSwNum(6)
                                    lngRetFunct = ReadDataByID(7, TbDtEbsSwNum(0), 241, 148)
                                    If lngRetFunct < 0 Then
                                        MsgBox("Unable to read EBS Software Number.")
                                    Else
                                        Me.txtEbsSWNum.Text = ""
                                        For i = 0 To UBound(TbDtEbsSwNum)
                                            Me.txtEbsSWNum.Text = Me.txtEbsSWNum.Text & TwoDigitHex(strPad, Hex(TbDtEbsSwNum(i)))
                                        Next

                                        'EBS Software Version'
                                        lngRetFunct = -1

                                        ReDim EBSSWVersion(30)
                                        ' The buffer holds 31 bytes, but only the first seven are
                                        ' turned into characters with Chr, so bytes spelling
                                        ' ABC1234 followed by anything else display as ABC1234.
                                        lngRetFunct = ReadDataByID(31, EBSSWVersion(0), 241, 149)
                                        If lngRetFunct < 0 Then
                                            MsgBox("Unable to read EBS Software Version.")
                                        Else
                                            Me.txtEbsSWVer.Text = ""

                                            For i = 0 To 6
                                                Me.txtEbsSWVer.Text = Me.txtEbsSWVer.Text & Chr(EBSSWVersion(i))
                                            Next

                                            gstrSWVerName = Me.txtEbsSWVer.Text
                                            ' The keep-alive timer starts only after every read
                                            ' above has succeeded, and it ticks every 1500 ms.
                                            Me.Timer1.Interval = 1500
                                            Me.Timer1.Start()
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        'Show EBSMain after processes pass
        If SysCheckFlag = 2 And numTries < 1 Then
            ' Counting the attempt before reopening means that, once numTries is 1 or more, a
            ' later connect failure shows the form instead of prompting again.
            numTries += 1
            MsgBox("Ensure that the correct adapter is selected in the following window.")
            ' This click handler runs the adapter program and then calls this Load handler again,
            ' so the current call reaches Exit Sub only after that nested load returns.
            AdapterSelectionToolStripMenuItem1_Click(Me, New System.EventArgs)
        Else
            Me.Show()
        End If

        Exit Sub
L0:
        MsgBox("Caught exception...exiting program")

    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Disconnect from EBS ECU'
        Dim lngRetFunct As Integer
        lngRetFunct = -1
        ' The form closes whatever Disconnect returns, since the success branch does nothing.
        lngRetFunct = Disconnect()
        If lngRetFunct >= 0 Then
            'Status bar message
        End If
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim lngRetFunct As Long
        lngRetFunct = -1
        ' Each tick sends TesterPresent; the first failure disables the timer, so the error
        ' message appears once instead of every 1.5 seconds.
        lngRetFunct = TesterPresent()
        If lngRetFunct < 0 Then
            Me.Timer1.Enabled = False
            MsgBox("Communication Error")
        End If

    End Sub

    Private Sub AdapterSelectionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdapterSelectionToolStripMenuItem1.Click
        ' Sending this form back lets the adapter program's window come forward, and the Load
        ' handler then runs again to reconnect with whatever vendor Get_LastVendor returns at that
        ' point.
        Me.SendToBack()
        LoadTBExe("Adapter_Selection.exe")

        frmEBSMain_Load(Me, New System.EventArgs)
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        ' Unlike btnClose, the result of Disconnect is not checked before closing.
        Disconnect()
        Me.Close()
    End Sub

    Private Sub DiagnosticTroubleCodesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagnosticTroubleCodesToolStripMenuItem1.Click
        Me.SendToBack()
        ' The DTC form is shown without blocking, with this form pushed behind it.
        frmDTCs.Show()
    End Sub

    Private Sub ContactInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactInformationToolStripMenuItem.Click
        frmContact.Show()
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        frmAbout.Show()
    End Sub

    Private Sub MaintenanceManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaintenanceManualToolStripMenuItem.Click
        Dim filePath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Solmeza MIRABEX\TOOLBOX\EBS\ToolboxHTML\Documents\TP15143.pdf"
        ' A missing manual shows a message and returns before Process.Start, which opens the file
        ' with the program associated with its type.
        If System.IO.File.Exists(filePath) = False Then
            MsgBox("The Repair Guide is not available.")
            Return
        End If

        System.Diagnostics.Process.Start(filePath)

        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' Empties the seven read-only boxes that Load fills.
    ''' </summary>
    Private Function ClearMainFormInfo() As Boolean
        txtEcuPartNum.Text = ""
        txtEcuSerialNum.Text = ""
        txtEcuManufacDate.Text = ""
        txtVehicleConfig.Text = ""
        txtEbsVehicleMod.Text = ""
        txtEbsSWNum.Text = ""
        txtEbsSWVer.Text = ""
        ' True is the only value returned, so the bolRetFunct value that callers keep carries no
        ' status.
        Return True
    End Function

    Private Sub ClearMemoryBitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearMemoryBitsToolStripMenuItem.Click
        ' The clear-memory-bits form opens without blocking, and this form is not sent back,
        ' unlike with the DTC view.
        frmClearMemoryBits.Show()
    End Sub
End Class
