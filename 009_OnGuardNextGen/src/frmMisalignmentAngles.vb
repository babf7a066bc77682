Public Class frmMisalignmentAngles

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub frmMisalignmentAngles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rxbuffer(1) As Byte
        Dim bytesread As Long
        Dim ChkStr(3) As String
        Dim i As Integer
        Dim AntFunctionAz As Byte
        Dim AntFunctionEl As Byte
        Dim ParamAz As Byte
        Dim ParamEl As Byte
        Dim AzimuthAngle As Long
        Dim ElevationAngle As Long
        Dim strPresentation As String
        strPresentation = ""

        AntFunctionAz = &HFD
        ParamAz = &H2B
        AntFunctionEl = &HFD
        ParamEl = &H2C

        ' Read azimuth antenna deviation
        bytesread = DLLFunctions.ReadDataByID(&H2, rxbuffer(0), AntFunctionAz, ParamAz)
        If bytesread < 0 Then
            MsgBox("Unable to read Azimuth Antenna Deviation.")
            Exit Sub
        End If

        ' Convert each value to hex using modGlobalFunctions.TwoDigitHex
        For i = 0 To 1
            ' Copy the azimuth bytes out now, because the elevation read below reuses rxbuffer and
            ' overwrites them.
            modGlobalFunctions.TwoDigitHex(ChkStr(i), Hex(rxbuffer(i)))
        Next

        ' Read elevation antenna deviation
        bytesread = DLLFunctions.ReadDataByID(&H2, rxbuffer(0), AntFunctionEl, ParamEl)
        ' Nothing is displayed until both reads succeed, so if the elevation read fails the
        ' azimuth label stays blank as well.
        If bytesread < 0 Then
            MsgBox("Unable to read Elevation Antenna Deviation.")
            Exit Sub
        End If

        ' Convert each value to hex using modGlobalFunctions.TwoDigitHex
        For i = 2 To 3
            ' i - 2 maps buffer bytes 0 and 1 into ChkStr slots 2 and 3.
            modGlobalFunctions.TwoDigitHex(ChkStr(i), Hex(rxbuffer(i - 2)))
        Next

        ' Combine the hex digits into the raw angle values
        AzimuthAngle = CLng("&H" & ChkStr(0) & ChkStr(1))
        ' The first byte is the high byte. For example, bytes 01 and 2C give "&H012C", which is
        ' 300.
        ElevationAngle = CLng("&H" & ChkStr(2) & ChkStr(3))

        ' Display azimuth antenna deviation on form
        strPresentation = modGlobalFunctions.CalcAngleDeviation(AzimuthAngle)
        lblAzimuth.Text = strPresentation & Chr(186)
        strPresentation = ""

        ' Display elevation antenna deviation on form
        strPresentation = modGlobalFunctions.CalcAngleDeviation(ElevationAngle)
        lblElevation.Text = strPresentation & Chr(186)

    End Sub
End Class
