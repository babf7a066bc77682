Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text
Imports AltaVan

''' <summary>
''' The programming jobs, run through frmMain against the AltaVan unit of the J1939DIAG_UDS stand-in
''' (stubs/units/altavan.txt), and the rules that decide PASS or FAIL.
''' </summary>
Public Class AltaVanTests
    Private Const VendorKey As String = "HKEY_CURRENT_USER\Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics\"
    Private Const VIN As String = "9ZZAV0E40RS000017"
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "AltaVanTests")
    Private Shared ReadOnly StubsBin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "bin"))

    ''' <summary>A file the unit takes: an RSC tractor, 6X4, 4S4M, for ECU part number 4008650560.</summary>
    Private Shared ReadOnly Good As String() = {"S,Aftermarket Programming file for the stand-in unit",
        "P,MODULE,R,E4", "P,E4-PART-NUM,R,4008650560", "P,VIN,R," & VIN, "P,001,W,1,Tractor", "P,002,W,3,6X4",
        "P,003,W,1,4S4M", "P,004,W,1", "P,005,W,2", "P,006,W,500", "P,007,W,520", "P,008,W,510", "P,009,W,200",
        "P,010,W,52", "P,011,W,2", "P,012,W,1", "P,013,W,3", "P,014,W,17", "P,015,W,2", "P,016,W,1", "P,017,W,1",
        "P,018,W,3", "P,019,W,2", "P,020,W,2", "P,021,W,3", "P,022,W,3", "P,023,W,4", "P,024,W,2", "P,025,W,2",
        "P,026,W,2", "P,027,W,1", "P,028,W,1", "P,029,W,1", "P,030,W,0", "P,031,W,1", "P,032,W,2", "P,033,W,1",
        "P,034,W,1", "P,035,W,2"}

    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Public Sub New()
        Directory.CreateDirectory(Dir)
        My.Computer.Registry.SetValue(VendorKey, "Vendor", "Stand-in adapter")
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", "altavan")
    End Sub

    ''' <summary>
    ''' Good with records replaced (or added) by the given ones, written to Dir\name by frmMain's
    ''' own WriteEncrFile. That adds the COMP record of a used file, so the records go in followed
    ''' by the cipher's padding (n bytes of value n up to a whole 8-byte block) and the file is cut
    ''' after that block: DES-CBC encrypts each block from those before it, so what stays is the
    ''' file of the records alone.
    ''' </summary>
    Private Shared Function Par(ByVal name As String, ByVal ParamArray records() As String) As String
        Dim lines As List(Of String) = Good.ToList()
        For Each r As String In records
            Dim i As Integer = lines.FindIndex(Function(l) l.StartsWith(String.Join(",", r.Split(","c).Take(2)) & ","))
            If i < 0 Then lines.Add(r) Else lines(i) = r
        Next
        Dim file As String = Path.Combine(Dir, name)
        IO.File.Delete(Path.ChangeExtension(file, ".4e"))     ' left by an earlier run
        Dim size As Integer = String.Join(vbCrLf, lines).Length + 2, pad As Integer = 8 - size Mod 8
        lines.Add(New String(ChrW(pad), pad))
        Using f As New frmMain
            GetType(frmMain).GetField("PARFileArray", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, lines.ToArray())
            f.WriteEncrFile(file)
        End Using
        Using fs As IO.FileStream = IO.File.OpenWrite(file)
            fs.SetLength(size + pad)
        End Using
        Return file
    End Function

    ''' <summary>A unit file: altavan.txt with lines replaced (by their first two words) or added.</summary>
    Private Shared Function Unit(ByVal name As String, ByVal ParamArray lines() As String) As String
        Dim text As List(Of String) = IO.File.ReadAllLines(Path.Combine(StubsBin, "..", "units", "altavan.txt")).ToList()
        For Each l As String In lines
            Dim i As Integer = text.FindIndex(Function(t) t.StartsWith(String.Join(" ", l.Split(" "c).Take(2)) & " "))
            If i < 0 Then text.Add(l) Else text(i) = l
        Next
        Dim file As String = Path.Combine(Dir, name)
        IO.File.WriteAllLines(file, text)
        Return file
    End Function

    ''' <summary>
    ''' Starts frmMain (its default instance, which the rule modules write to) with the one argument
    ''' "file;client code", as a started program has it, and returns the status list.
    ''' </summary>
    Private Shared Function Run(ByVal file As String, Optional ByVal ui As UiRunner = Nothing, Optional ByVal after As Action(Of frmMain) = Nothing) As String()
        Dim lines As String() = Nothing
        ReDim MWAddrList(75)    ' as in a fresh process: a run trims the list to the entries it sets
        mono_runtime_set_main_args(2, {"AltaVan.exe", file & ";TEST"})
        ui = If(ui, New UiRunner)
        ui.Run(Sub()
                   Dim f As frmMain = Global.AltaVan.My.MyProject.Forms.frmMain
                   f.Show()
                   lines = f.ListStatus.Items.Cast(Of String).ToArray()
                   If after IsNot Nothing Then after(f)
                   If Not f.IsDisposed Then f.Close()
               End Sub)
        Return lines
    End Function

    Private Shared Sub AssertFails(ByVal lines As String(), ByVal message As String)
        Assert.Contains(lines, Function(l) l.Contains(message))
        Assert.Equal("Final Result:  FAIL", lines.Last())
    End Sub

    ''' <summary>The unit's memory words 000-1F1, read as a tester connecting after the run would.</summary>
    Private Shared Function Memory() As Byte()
        Dim mem(&H1F2 * 2 - 1) As Byte
        Connect(8, "Stand-in", 250, 3)
        ReadMemoryByAddr(mem.Length, mem(0), 0, 0, DataType.Hex)
        Disconnect()
        Return mem
    End Function

    <Fact>
    Public Sub ProgrammingRunWritesTheUnitAndMarksTheFileUsed()
        ' The file is also left in stubs/bin for the start command (README).
        Dim sample As String = Par("altavan.e4")
        IO.File.Copy(sample, Path.Combine(StubsBin, "altavan.e4"), True)
        Dim lines As String() = Run(sample)
        Assert.Equal({"All DTCs cleared.", "Final Result:  PASS"}, lines.Skip(lines.Length - 3).Take(2))
        Assert.False(IO.File.Exists(sample))
        Assert.True(IO.File.Exists(Path.ChangeExtension(sample, ".4e")))
        Dim mem As Byte() = Memory()
        ' 006-008: 500, 520 and 510 revolutions a mile, 1609344 / 500 mm in 25 mm steps: 129, 124, 126
        Assert.Equal(New Byte() {129, 124, 126}, {mem(&H18), mem(&H19), mem(&H1A)})
        Assert.Equal(8, mem(&H44 * 2) And 8)    ' 018 = 3: bit 3 of word 044
        ' RSC without ESC on 6X4: wheelbase 148 in = 3759 mm (word 10E), tandem 56 in = 1422 mm (111)
        Assert.Equal(New Byte() {&HE, &HAF, 5, &H8E}, {mem(&H10E * 2), mem(&H10E * 2 + 1), mem(&H111 * 2), mem(&H111 * 2 + 1)})
        Assert.Equal(VIN, Encoding.ASCII.GetString(mem, &HAA * 2, 17))
        ' each block's checksum word: the sum of its bytes plus 1, low byte first
        Dim blocks As Integer() = {9, 16, 18, 27, 64, 68, 224, 238, 256, 297, 482, 496}
        For b As Integer = 0 To blocks.Length - 1 Step 2
            Dim sum As Integer = 1
            For i As Integer = blocks(b) * 2 To blocks(b + 1) * 2 + 1
                sum += mem(i)
            Next
            Assert.Equal(sum, mem(blocks(b + 1) * 2 + 2) + 256 * mem(blocks(b + 1) * 2 + 3))
        Next

        ' The run renamed the file .4e with its COMP record: it is refused.
        AssertFails(Run(Path.ChangeExtension(sample, ".4e")), "(Error: B7)")
    End Sub

    <Fact>
    Public Sub EachRefusalFailsWithItsCode()
        AssertFails(Run(Par("b8.e4", "P,MODULE,R,E2")), "(Error: B8)")
        AssertFails(Run(Par("b9.e4", "P,E4-PART-NUM,R,4008650580")), "(Error: B9)")
        AssertFails(Run(Par("b10.e4", "P,VIN,R,9ZZAV0E40RS000099")), "(Error: B10)")
        Dim lines As String() = Run(Par("c2.e4", "P,016,W,2"))     ' 4008650560 needs RSC
        AssertFails(lines, "016 incorrect for installed ECU part number. (Error: C2)")
        Assert.Contains("Mismatch found between installed ECU and the configuration file. (Error: C1)", lines)
        AssertFails(Run(Par("b17.e4", "P,007,W,600")), "Parameter Incompatibility. (Error: B17)")
        AssertFails(Run(Path.Combine(Dir, "missing.e4")), "(Error: B5)")
        Dim a1 As String = Par("a1.e4", "P,BAD")
        AssertFails(Run(a1), "(Error: A1)")
        Assert.True(IO.File.Exists(a1))

        ' The unit refuses: an ECU part number no rule knows, the EOL session, or it isn't there.
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", Unit("b11.txt", "did F100 ""E4ECU-4008990000"" 0A 00"))
        AssertFails(Run(Par("b11.e4", "P,E4-PART-NUM,R,4008990000")), "(Error: B11)")
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", Unit("b13.txt", "sessions 01"))
        AssertFails(Run(Par("b13.e4")), "Unable to gain security access to ECU. (Error: B13)")
        Environment.SetEnvironmentVariable("J1939DIAG_UDS_UNIT", Path.Combine(Dir, "none.txt"))
        AssertFails(Run(Par("b1.e4")), "(Error: B1)")

        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics")
            key.DeleteValue("Vendor", False)
        End Using
        Dim ui As New UiRunner
        Assert.Empty(Run(Par("novendor.e4"), ui))
        Assert.Equal({"Ensure that adapter is selected in Adapter Selection settings."}, ui.Messages.ToArray())
    End Sub

    <Fact>
    Public Sub KeepAliveThenExit()
        Dim kept As String() = Nothing, lost As String() = Nothing, closed As Boolean
        Run(Par("b9.e4", "P,E4-PART-NUM,R,4008650580"), after:=Sub(f)
                                                                    f.Timer1.Interval = 50
                                                                    Connect(8, "Stand-in", 250, 3)
                                                                    f.Timer1.Enabled = True
                                                                    Pump(Function() False, 300)
                                                                    kept = f.ListStatus.Items.Cast(Of String).ToArray()
                                                                    Disconnect()
                                                                    Pump(Function() Not f.Timer1.Enabled, 3000)
                                                                    lost = f.ListStatus.Items.Cast(Of String).ToArray()
                                                                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.picExit, {EventArgs.Empty})
                                                                    closed = f.IsDisposed OrElse Not f.Visible
                                                                End Sub)
        Assert.Equal("Final Result:  FAIL", kept.Last())
        Assert.Equal({"Communication Error (Error: B16)", gstrCyclePwrCall}, lost.Skip(kept.Length))
        Assert.True(closed)
    End Sub

    Private Shared Sub Pump(ByVal done As Func(Of Boolean), ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Loads the parameters of Good with the given records replaced, as a run does.</summary>
    Private Shared Sub Load(ByVal ParamArray records() As String)
        Dim recs As New List(Of PARRecord)
        For Each l As String In Good.Skip(1)
            Dim r As String = If(records.FirstOrDefault(Function(x) x.StartsWith(l.Substring(0, 6))), l)
            Dim parts As String() = r.Split(","c)
            OrganizeParameters(parts(1), parts(3))
            recs.Add(New PARRecord With {.sName = parts(1), .sData = parts(3), .sStatus = "0000"})
        Next
        PARRec = recs.ToArray()
    End Sub

    Private Shared Function Status(ByVal name As String) As String
        Return PARRec.First(Function(r) r.sName = name).sStatus
    End Function

    Private Shared Function Compat(ByVal name As String) As Integer
        Return ParamCompatRules(Array.FindIndex(PARRec, Function(r) r.sName = name))
    End Function

    <Fact>
    Public Sub CompatibilityRules()
        Load()
        Assert.All(Enumerable.Range(0, PARRec.Length), Sub(i) Assert.Equal(1, ParamCompatRules(i)))
        Load("P,007,W,569")     ' 69 below 14% of 500
        Assert.Equal(1, Compat("007"))
        Load("P,007,W,570")
        Assert.Equal(0, Compat("007"))
        Assert.Equal("0953,Parameter difference invalid", Status("007"))
        Load("P,002,W,7")       ' a tractor on 8X4
        Assert.Equal(0, Compat("001"))
        Assert.Equal("0952,Parameter incompatibility", Status("002"))
        Load("P,019,W,1")       ' ESC with RSC, without 018 = 4
        Assert.Equal(0, Compat("019"))
        Assert.Equal({"0952,Parameter incompatibility", "0952,Parameter incompatibility"}, {Status("016"), Status("018")})
        Load("P,004,W,3")
        Assert.Equal(1, Compat("004"))
        Assert.Equal(2, P004_intABSOffRoadSw)
    End Sub

    <Fact>
    Public Sub PartNumberRules()
        ' ECU part number, then HiSA, RSC, ESC, ATC: the parameter refused, "" when accepted
        Dim cases As String(,) = {
            {"4008600010", "0000", ""}, {"4008600010", "1000", "015"}, {"4008620010", "0001", "019"},
            {"4008620010", "1011", "019"}, {"4008620010", "0011", ""}, {"4008620010", "0010", "031"},
            {"4008644030", "1000", "031"}, {"4008644030", "1001", ""}, {"4008644030", "0010", "019"},
            {"4008650560", "0001", "016"}, {"4008650560", "0101", ""}, {"4008660000", "0011", ""},
            {"4008660000", "0111", "016"}, {"4008680000", "0100", "031"}, {"4008680000", "1101", "015"}}
        Dim ui As New UiRunner
        ui.Run(Sub()
                   Dim list As ListBox.ObjectCollection = Global.AltaVan.My.MyProject.Forms.frmMain.ListStatus.Items
                   For c As Integer = 0 To cases.GetUpperBound(0)
                       gsMWPartNumECU = cases(c, 0)
                       P015_blnHiSA = cases(c, 1)(0) = "1"c
                       P016_blnRSC = cases(c, 1)(1) = "1"c
                       P019_blnESC = cases(c, 1)(2) = "1"c
                       P031_blnATC = cases(c, 1)(3) = "1"c
                       list.Clear()
                       Dim ok As Boolean = PartNumChecks()
                       Assert.Equal(cases(c, 2), If(ok, "", CStr(list(list.Count - 1)).Substring(0, 3)))
                   Next
                   gsMWPartNumECU = "4008990000"
                   Assert.False(PartNumChecks())
                   Assert.EndsWith("(Error: B11)", CStr(list(list.Count - 1)))
               End Sub)
    End Sub

    ''' <summary>The entries LoadAddressRules makes for one memory word: byte, value.</summary>
    Private Shared Function Entries(ByVal word As Integer) As Integer()
        Return MWAddrList.Where(Function(a) a.AddrHOB * 256 + a.AddrLOB = word).SelectMany(Function(a) {a.ByteToChange, a.DataToSet}).ToArray()
    End Function

    <Fact>
    Public Sub AddressRulesConvertTheValues()
        Load("P,019,W,1", "P,016,W,2", "P,018,W,4", "P,010,W,56")    ' ESC, wheelbase 200 in, tandem 56 in
        ReDim MWAddrList(75)
        LoadAddressRules()
        ' wheelbase less half the tandem: 5080 - 711 = 4369 mm, high byte first; tandem 1422 mm
        Assert.Equal({0, 17, 1, 17}, Entries(&H10E))
        Assert.Equal({0, 5, 1, &H8E}, Entries(&H111))
        Assert.Equal({0, 129, 1, 124}, Entries(&HC))      ' 006 = 500, 007 = 520 revolutions a mile
        Assert.Empty(Entries(&H44))                        ' 018 is written for direction 3 only
        Assert.Equal({0, 1}, Entries(&HE5))               ' the entry after 018's: trailer control 2

        ' A third tire size of 2 (no third axle) writes the first axle's size.
        Load("P,008,W,2")
        ReDim MWAddrList(75)
        LoadAddressRules()
        Assert.Equal({0, 129}, Entries(&HD).Take(2))
    End Sub
End Class
