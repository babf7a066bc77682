Imports System.Threading
Imports E8_PABS

''' <summary>
''' Checks what the main screen shows after connecting and polling the unit.
''' </summary>
Public Class MainScreenTests

    <Fact>
    Public Sub ConnectIdentifyAndPoll()
        Dim text As New Dictionary(Of String, String)
        Dim ui = WithMain(Sub(main, r)
                              ' 700 ms of message loop lets the polling timers tick before the
                              ' boxes are read.
                              Pump(700)
                              For Each box In {main.txtSystemConfig, main.txtSerialNum, main.txtDate, main.txtPartNum, main.txtSystemName,
                                               main.txtNumDTCs, main.txtWarningLamp, main.txtFeatures, main.TextBox1, main.TextBox4}
                                  text(box.Name) = box.Text
                              Next
                          End Sub)
        ' No message box may appear while connecting and polling.
        Assert.Empty(ui.Messages)
        Assert.Equal("Cab 12V  4S/4M", text("txtSystemConfig"))
        Assert.Equal("081500423177", text("txtSerialNum"))
        Assert.Equal("06/17/2024", text("txtDate"))
        Assert.Equal("4005000350", text("txtPartNum"))
        Assert.Equal("E8 ABS   250k Baud", text("txtSystemName"))
        ' Two is the number of faults whose status has bit 0 set, the count Fn_ReadNumberOfDTCs
        ' returns.
        Assert.Equal("2", text("txtNumDTCs"))
        Assert.Equal("OFF", text("txtWarningLamp"))
        Assert.Equal("ATC, ESC, HSA, EAP", text("txtFeatures"))
        Assert.Equal("19.8 mph", text("TextBox1"))
        Assert.Equal("19.7 mph", text("TextBox4"))
    End Sub
End Class
