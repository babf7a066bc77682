Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

''' <summary>
''' Runs a single ECU parameter-programming pass from a form. On load it resets the global flags and
''' calls StartProgram. StartProgram reads an encrypted configuration file named on the command
''' line, connects to a diagnostic adapter, reads the ECU's identity and checks it against the file.
''' It then writes each parameter into its bit field, writes the VIN, rewrites the block checksums
''' and clears fault codes. Progress and errors go to ListStatus, and the outcome goes to
''' blnProgramSuccessful and the global error-code strings, while a timer keeps the ECU session
''' alive. On success the file is re-encrypted with one extra record and its .e4 extension is
''' changed to .4e.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Lines of the decrypted configuration file, one per element. DecryptFileParse fills it, and
    ''' WriteEncrFile writes it back with one extra record appended.
    ''' </summary>
    Private PARFileArray(0) As String
    Private DEFFileArray(0) As String
    Private EEPROMOutput(127) As String
    ''' <summary>
    ''' Byte images of the ECU parameter blocks. ReadParamBlocks replaces each with a buffer sized
    ''' from its address range, and every block except CustParamNoCheckSum is later passed to
    ''' WriteChecksum.
    ''' </summary>
    Private CustParamNoCheckSum(0) As Byte
    Private CustParam1(0) As Byte
    Private CustParam2(0) As Byte
    Private CustParam3(0) As Byte
    Private CustParam4(0) As Byte
    Private ESCCustParam1(0) As Byte
    Private ESCCustParam2(0) As Byte
    Private DEFRec(0) As DEFRecord
    Public DTCs As Collection
    Private lstDTC() As String
    Private lstSPN() As Long
    Private lstSID() As Long
    Private lstFMI() As Integer
    Private lstStatus() As Byte

    ''' <summary>
    ''' Declaration of the user32 ShowWindow call, taking one of the SHOW_WINDOW values below as the
    ''' display command.
    ''' </summary>
    Private Declare Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As SHOW_WINDOW) As Boolean
    Private Enum SHOW_WINDOW As Integer
        SW_HIDE = 0 'Hides the window. Another window is activated.
        SW_SHOWMINIMIZED = 2 'Activates and displays the window as an icon in the taskbar
    End Enum

    ''' <summary>
    ''' Resets the flags the run reads, then shows and repaints the form before StartProgram so the
    ''' status list is visible. StartProgram runs synchronously on the UI thread, so the form only
    ''' updates where it calls Refresh or DoEvents.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer = 0
        intChecks = 0

        'Get the program path
        gsPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        ' CodeBase is a file URI, so GetDirectoryName yields text such as file:\C:\Tools. Dropping
        ' the first six characters leaves C:\Tools.
        If InStr(gsPath, "file:\") <> 0 Then
            gsPath = Mid(gsPath, 7)
        End If
        ' Cleared because StartProgram builds the path by appending command-line arguments to
        ' whatever this holds.
        PARPathAndFilename = ""

        gsAdapterVendorName = ""
        ProgramMode = ""
        Logging = False
        EEPROMOff = False
        blnClearActiveFaults = False
        blnClearInactiveFaults = False
        blnReadActiveFaults = False
        blnReadInactiveFaults = False
        blnVEPSParFile = False
        blnModuleCorrect = False
        strOEM = ""

        Me.Show()
        Me.Refresh()
        StartProgram()

    End Sub

    'Check for the existance of a given file name and path
    Public Function FileExists(ByVal strPathAndName As String) As Boolean
        If System.IO.File.Exists(strPathAndName) Then
            FileExists = True
        Else
            FileExists = False
        End If
    End Function

    'NOTE:  This function reads non-encrypted files.
    'This function opens a file, reads each line, then saves each line in an array.
    Public Function FileRead(ByVal strPathAndName As String, ByRef FileArray() As String) As Boolean

        ' Index of the last filled element. Starting at -1 makes the first ReDim create element 0.
        Dim iArrayIndex As Integer = -1

        Try
            ' Uses the fixed VB file number 1, so no other file may be open under that number
            ' while this runs.
            FileOpen(1, strPathAndName, OpenMode.Input)

            'Loop until the end of file is reached
            While Not EOF(1)
                'Index position of last array element
                ReDim Preserve FileArray(iArrayIndex + 1)
                'Set current array element
                iArrayIndex = UBound(FileArray)
                'Add the current line to the Array
                FileArray(iArrayIndex) = LineInput(1)
            End While

            ' Trims the array to the lines read. For an empty file iArrayIndex is still -1 and the
            ' result is a zero-length array.
            ReDim Preserve FileArray(iArrayIndex)
            FileRead = True
            FileClose(1)

        Catch ex As Exception
            ' Any open or read error returns False, and lines already read stay in FileArray.
            FileRead = False
        End Try
    End Function

    'NOTE: This function reads encrypted files.
    Private Function DecryptFileContents(ByVal FileName As String) As String

        ' Decrypts the whole file with DES using the same key and IV as WriteEncrFile, so files
        ' written there can be read back here. DES needs each string to encode to exactly eight
        ' bytes.
        Dim des As New DESCryptoServiceProvider
        Dim cs As CryptoStream
        Dim fs As FileStream
        Dim reader As StreamReader

        'Give the object a key and an initialization vector.
        'These must be the same values used to encode the data.
        des.Key = Encoding.ASCII.GetBytes("KEY_HERE")
        des.IV = Encoding.ASCII.GetBytes("IV_HERE_")

        'Open the file and decrypt its contents.
        fs = New FileStream(FileName, FileMode.Open, FileAccess.Read)
        Dim desDec As ICryptoTransform = des.CreateDecryptor
        cs = New CryptoStream(fs, desDec, CryptoStreamMode.Read)
        reader = New System.IO.StreamReader(cs)
        ' The decrypted bytes are decoded and returned as one string, and line splitting is left
        ' to DecryptFileParse. There is no handler here, so an open or decryption error goes back
        ' to the caller as an exception.
        DecryptFileContents = reader.ReadToEnd()
        fs.Close()

    End Function

    'This function completes the decryption started above by breaking up the 
    'Data in the Memory string into a file array, similar to the FileRead function
    Public Function DecryptFileParse(ByVal DecryptString As String, ByRef FileArray() As String) As Boolean

        ' Any error, including a Nothing input whose Length cannot be read, jumps to ErrHandler
        ' and returns False.
        On Error GoTo ErrHandler

        Dim i As Integer
        Dim iArrayIndex As Integer = -1
        Dim k As Integer = 1

        ' Splits on carriage returns. Each pass takes the text from k up to the next CR, removes
        ' line feeds and trims spaces. For A CR LF B the passes give A and then B, because the LF
        ' left at the start of the second piece is removed.
        While k < DecryptString.Length

            i = InStr(k, DecryptString, ControlChars.Cr)
            ' When there is no further CR, the end of the string is treated as a CR just past the
            ' last character, so the rest is taken.
            If i = 0 Then i = DecryptString.Length + 1
            If i > 0 Then

                ReDim Preserve FileArray(iArrayIndex + 1)
                iArrayIndex = UBound(FileArray)

                FileArray(iArrayIndex) = Trim(Mid(DecryptString, k, i - k))
                FileArray(iArrayIndex) = Replace(FileArray(iArrayIndex), ControlChars.Lf, "")
                ' Continues just after the CR that was found.
                k = i + 1

            End If

        End While

        Return True

ErrHandler:

        Return False

    End Function

    ''' <summary>
    ''' Turns PARFileArray into PARRec records. Returns 1 when at least one record was kept, 2 when
    ''' none were, and 0 on any runtime error.
    ''' </summary>
    Public Function ParsePARFileData() As Integer

        Dim iCount As Integer = 0
        Dim iParamCount As Integer = 0
        Dim i As Integer
        Dim iPos1 As Integer
        Dim iPos2 As Integer
        Dim iRet As Integer

        On Error GoTo ErrHandler

        For iCount = 0 To UBound(PARFileArray)

            ' Blank lines are skipped by undoing the increment at the bottom of the loop, so
            ' iParamCount stays on the same slot.
            If PARFileArray(iCount) = "" Then
                iParamCount = iParamCount - 1
            Else

                ' The slot is grown before the type is known, so a skipped line leaves a slot that
                ' the next record overwrites. The final ReDim drops any slot left over.
                ReDim Preserve PARRec(iParamCount)
                PARRec(iParamCount).sType = Trim(Mid(PARFileArray(iCount), 1, 1))

                ' Lines whose first character is s, r or f, in either case, are skipped like blank
                ' lines and never produce a record.
                If LCase(PARRec(iParamCount).sType) = "s" Or LCase(PARRec(iParamCount).sType) = "r" Or LCase(PARRec(iParamCount).sType) = "f" Then

                    iParamCount = iParamCount - 1

                Else

                    PARRec(iParamCount).sName = ""      'Command code or Parameter name
                    PARRec(iParamCount).sAccess = ""    'Read Only (RO) or Write (WR)
                    PARRec(iParamCount).sData = ""      'Command "GO" or Parameter data
                    ' Status 0000 is the starting state. Later steps overwrite it with 0006 only
                    ' while it is still 0000.
                    PARRec(iParamCount).sStatus = "0000" 'Status Bytes

                    PARRec(iParamCount).sComment = ""   'Comment

                    'Parse the P type records remaining
                    If LCase(PARRec(iParamCount).sType) = "p" Then
                        'Parse the parameter name field
                        iPos1 = InStr(PARFileArray(iCount), ",")
                        ' Fields are comma separated: type, name, access, data and an optional
                        ' comment. For P,NAME,W,12,comment the commas fall at 2, 7, 9 and 12,
                        ' giving name NAME, access W, data 12 and comment comment.
                        iPos2 = InStr(iPos1 + 1, PARFileArray(iCount), ",")

                        ' SkipField treats two adjacent commas as an empty field. That is a format
                        ' error, status 0007, which also marks the whole run as failed.
                        iRet = SkipField(iPos1, iPos2)

                        If iRet = 0 Then
                            PARRec(iParamCount).sName = Mid(PARFileArray(iCount), iPos1 + 1, iPos2 - iPos1 - 1)
                        Else
                            PARRec(iParamCount).sStatus = "0007"     'Incorrect Data Format: data parsing error
                            strParErrorCode = "T"
                            blnProgramSuccessful = False
                        End If

                        'Parse the access rights field
                        iPos1 = InStr(iPos2, PARFileArray(iCount), ",")
                        ' The search starts at iPos2 and so finds that same comma again, making
                        ' iPos1 the comma that ends the previous field.
                        iPos2 = InStr(iPos1 + 1, PARFileArray(iCount), ",")
                        iRet = SkipField(iPos1, iPos2)

                        If iRet = 0 Then
                            ' Only the first character after the comma is kept as the access code,
                            ' whatever follows it.
                            PARRec(iParamCount).sAccess = Mid(PARFileArray(iCount), iPos1 + 1, 1)
                        Else
                            PARRec(iParamCount).sStatus = "0007"     'Incorrect Data Format: data parsing error
                            strParErrorCode = "T"
                            blnProgramSuccessful = False
                        End If

                        'Parse the data & comment fields

                        iPos1 = InStr(iPos2, PARFileArray(iCount), ",")
                        iPos2 = InStr(iPos1 + 1, PARFileArray(iCount), ",")

                        ' No comma after the data means there is no comment, so the rest of the
                        ' line becomes the data. An empty rest is a format error.
                        If iPos2 = 0 Then
                            PARRec(iParamCount).sData = Mid(PARFileArray(iCount), iPos1 + 1, Len(PARFileArray(iCount)) - iPos1)
                            'Throw a invalid data format error if the data field is missing
                            If PARRec(iParamCount).sData = "" Then
                                PARRec(iParamCount).sStatus = "0007"     'Incorrect Data Format: data parsing error
                                strParErrorCode = "T"
                                blnProgramSuccessful = False
                            End If
                        Else

                            iRet = SkipField(iPos1, iPos2)

                            If iRet = 0 Then
                                ' The two DTC-reading commands keep an empty data field and,
                                ' below, an empty comment.
                                If Not PARRec(iParamCount).sName = "READACTIVEDTCS" And Not PARRec(iParamCount).sName = "READINACTIVEDTCS" Then
                                    PARRec(iParamCount).sData = Mid(PARFileArray(iCount), iPos1 + 1, iPos2 - iPos1 - 1)
                                End If
                            Else
                                PARRec(iParamCount).sStatus = "0007"      'Incorrect Data Format: data parsing error
                                strParErrorCode = "T"
                                blnProgramSuccessful = False
                            End If

                        End If

                        'Parse the comment field if it exists
                        If iPos2 <> 0 Then
                            ' If the comma found here is the last character of the line, the
                            ' comment is empty and stays as the empty string.
                            iPos1 = InStr(iPos2, PARFileArray(iCount), ",")

                            'If there is a comment populate it
                            If iPos1 <> Len(PARFileArray(iCount)) Then
                                If Not PARRec(iParamCount).sName = "READACTIVEDTCS" And Not PARRec(iParamCount).sName = "READINACTIVEDTCS" Then
                                    PARRec(iParamCount).sComment = Mid(PARFileArray(iCount), iPos1 + 1, Len(PARFileArray(iCount)) - iPos1)
                                End If
                            End If

                        End If

                    Else
                        ' Any record type other than p, s, r or f is kept as a record but marked
                        ' with status 0007.
                        PARRec(iParamCount).sStatus = "0007"      'Incorrect Data Format: data parsing error
                        strParErrorCode = "T"
                        blnProgramSuccessful = False
                    End If

                End If

            End If

            iParamCount = iParamCount + 1

        Next iCount

        ' At this point iParamCount is one past the last kept record, so zero means nothing was
        ' kept.
        If iParamCount = 0 Then
            ParsePARFileData = 2
        Else
            ParsePARFileData = 1
        End If

        'Remove the auto-incremented record
        ReDim Preserve PARRec(iParamCount - 1)
        Exit Function

ErrHandler:

        ParsePARFileData = 0

    End Function

    ''' <summary>
    ''' Returns 1 when the two comma positions are adjacent, meaning the field between them is
    ''' empty, and 0 otherwise. Commas at 7 and 8 give 1.
    ''' </summary>
    Public Function SkipField(ByVal pos1 As Integer, ByVal pos2 As Integer) As Integer

        If pos2 - pos1 = 1 Then
            SkipField = 1
        Else
            SkipField = 0
        End If

    End Function

    'This function changes the file extension from .e4 to .4e to indicate that the file was used
    Public Function ChangeFilePath(ByVal strPathAndName As String) As Boolean

        Dim strName As String

        ' Replaces every .e4 in the path, ignoring case, so C:\jobs\a.E4 becomes C:\jobs\a.4e.
        strName = Replace(strPathAndName, ".e4", ".4e", , , CompareMethod.Text)
        ' File.Move raises an exception when the source is missing or the target name already
        ' exists, and nothing here catches it.
        System.IO.File.Move(strPathAndName, strName)

    End Function

    ''' <summary>
    ''' Replaces VERPathAndFilename with an empty file and returns 1, or 0 on any error. File.Delete
    ''' does not fail when the file is absent.
    ''' </summary>
    Public Function CreateVerFile() As Integer

        On Error GoTo ErrHandler

        System.IO.File.Delete(VERPathAndFilename)
        Dim ObjFileStream As New System.IO.StreamWriter(VERPathAndFilename)

        ObjFileStream.Close()
        CreateVerFile = 1
        Exit Function

ErrHandler:

        CreateVerFile = 0

    End Function

    ''' <summary>
    ''' Chooses a log file name and recreates that file empty, returning False on any error.
    ''' </summary>
    Public Function CreateLogFile() As Boolean

        On Error GoTo ErrHandler

        Dim blnFileExists As Boolean
        Dim ObjFileStream As System.IO.StreamWriter
        Dim i As Integer

        'Use the first free log file name, or the oldest of the 10 log files
        i = 1
        ' Names are the assembly name plus 1 to 10 with a .log extension, lowercased. The first
        ' missing name is used, so with logs 1 to 3 present the run writes log 4.
        While i <= 10
            LOGPathAndFilename = LCase(gsPath & "\" & My.Application.Info.AssemblyName & i & ".log")
            blnFileExists = FileExists(LOGPathAndFilename)
            If Not blnFileExists Then Exit While
            ' When all ten exist, the one with the earliest timestamp is reused, for example log 7
            ' if it is the oldest. The outer loop then ends because i passes 10.
            If blnFileExists = True And i = 10 Then
                Dim strOldestLog, strLogFile As String
                Dim j As Integer
                strOldestLog = LCase(gsPath & "\" & My.Application.Info.AssemblyName & "1.log")
                j = 2
                While j < 11
                    strLogFile = LCase(gsPath + "\" + My.Application.Info.AssemblyName & j & ".log")
                    If FileDateTime(strLogFile) < FileDateTime(strOldestLog) Then
                        strOldestLog = strLogFile
                    End If
                    j = j + 1
                End While
                LOGPathAndFilename = strOldestLog
            End If
            i = i + 1
        End While
        ' Deleting first makes a reused log start empty.
        System.IO.File.Delete(LOGPathAndFilename)
        ObjFileStream = New System.IO.StreamWriter(LOGPathAndFilename)
        ObjFileStream.Close()
        CreateLogFile = True
        Exit Function
ErrHandler:

        CreateLogFile = False

    End Function

    ''' <summary>
    ''' Ticks only run while the UI thread pumps messages, which happens during the DoEvents calls
    ''' in StartProgram and after it returns. A failed TesterPresent disables the timer, so the
    ''' error is reported once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'This is needed so, that when writting to the servicedayport we dont have to worry
        'prematurly shutting down the ECU
        Dim lRet As Long = -1
        lRet = TesterPresent()
        If lRet < 0 Then
            Timer1.Enabled = False
            ListStatus.Items.Add("Communication Error (Error: B16)")
            ListStatus.Items.Add(gstrCyclePwrCall)
            strCompErrorCode = "1009"
            blnProgramSuccessful = False
        End If

    End Sub

    ''' <summary>
    ''' Stops the keep-alive timer before closing the form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Timer1.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads an inclusive range of ECU addresses into CustParamBlock, two bytes per address.
    ''' Returns the read's result, which ReadParamBlocks counts as success only when it is at least
    ''' 1.
    ''' </summary>
    Public Function ReadCustParam(ByVal StartAddrHOB As Byte, ByVal StartAddrLOB As Byte, _
                                ByVal EndAddrHOB As Byte, ByVal EndAddrLOB As Byte, _
                                ByRef CustParamBlock() As Byte) As Integer

        Dim intRet As Integer
        Dim buff1(0) As Byte
        Dim numBytes As Integer
        Dim numBlocks As Byte

        ' Each address is the high byte times 256 plus the low byte. For 0x0010 to 0x001F this
        ' gives 16 addresses and 32 bytes. numBlocks is a Byte, so the span must stay within 255
        ' addresses.
        numBlocks = EndAddrHOB * 256 + EndAddrLOB - (StartAddrHOB * 256 + StartAddrLOB) + 1
        numBytes = numBlocks * 2
        ' ReDim with upper bound numBytes creates numBytes + 1 elements, one more than the read
        ' fills.
        ReDim buff1(numBytes)

        ' buff1(0) is passed as the start of the buffer that the read fills.
        intRet = ReadMemoryByAddr(numBytes, buff1(0), StartAddrHOB, StartAddrLOB, DataType.Hex)

        CustParamBlock = buff1
        ReadCustParam = intRet

    End Function

    ''' <summary>
    ''' Reads each address from StartAddrLOB to EndAddrLOB and sums all their bytes. Stores the sum
    ''' plus one, low byte first, at the address just after the end. Returns -1 if any address fails
    ''' four reads, otherwise the result of the write.
    ''' </summary>
    Public Function WriteChecksum(ByVal StartAddrHOB As Byte, ByVal StartAddrLOB As Byte, _
                      ByVal EndAddrHOB As Byte, ByVal EndAddrLOB As Byte, _
                      ByVal CustParamBlock() As Byte) As Integer

        Dim intRet As Integer
        Dim Data(2) As Byte
        Dim numBytes As Integer
        Dim i, j As Integer
        Dim Sum As Integer
        Dim HighByte As Byte
        Dim LowByte As Byte
        Dim ReadBlock(2) As Byte
        intRet = -1

        numBytes = 2
        Sum = 0

        ' Only the low address bytes are iterated, and StartAddrHOB is used for every read, so the
        ' block must stay inside one 256-address page. The write uses EndAddrHOB.
        For i = StartAddrLOB To EndAddrLOB
            ' Allows up to four attempts per address. Exit For leaves j at the successful attempt,
            ' so j reaching 4 means every attempt failed.
            For j = 0 To 3

                intRet = -1
                intRet = ReadMemoryByAddr(2, ReadBlock(0), StartAddrHOB, i, DataType.Hex)

                If intRet >= 0 Then Exit For

            Next j

            If j > 3 Then Return -1

            ' Each address contributes both of its bytes. If a block sums to 0x1234, the stored
            ' checksum is 0x1235, written as 0x35 and then 0x12.
            Sum = Sum + ReadBlock(0) + ReadBlock(1)

        Next i

        Sum = Sum + 1

        ' Integer division splits the sum into two bytes. HighByte is a Byte, so the sum plus one
        ' must stay below 65536.
        HighByte = Sum \ 256
        LowByte = Sum - HighByte * 256

        Data(0) = LowByte
        Data(1) = HighByte

        ' EndAddrLOB + 1 is the checksum's own address, which lies outside the summed range.
        intRet = WriteToAddress(numBytes, Data, EndAddrHOB, EndAddrLOB + 1)

        Return intRet

    End Function

    ''' <summary>
    ''' Writes Data at the address and returns 1 on success or 0 on failure, unlike the
    ''' negative-on-failure results of the underlying calls. A failed write is retried once, and
    ''' security access is requested before the retry when the failure code was -127.
    ''' </summary>
    Public Function WriteToAddress(ByVal DataBytes As Integer, ByRef Data() As Byte, _
                                 ByVal AddrHOB As Byte, ByVal AddrLOB As Byte) As Integer

        Dim intRet As Integer

        intRet = WriteMemoryByAddr(DataBytes, Data(0), AddrHOB, AddrLOB, DataType.Hex)
        If intRet < 0 Then
            'Security Access Issue
            If intRet = -127 Then 'error code for not having security level
                intRet = GainEOLSecurityAccess()
            End If

            intRet = WriteMemoryByAddr(DataBytes, Data(0), AddrHOB, AddrLOB, DataType.Hex)
            If intRet < 0 Then
                ' Only the console sees the failure code and address; callers just get 0.
                Console.WriteLine(intRet & "=" & intRet & "..." & "couldn't write to:  " & AddrHOB & " " & AddrLOB)
                Return 0
            End If
        End If

        Return 1

    End Function

    ''' <summary>
    ''' Runs the whole programming sequence once, each step only if the previous one succeeded.
    ''' Failures either jump to JumpToFail or fall out of the nested blocks to reach it. The path
    ''' past parsing ends at JumpToEnd, which reports PASS or FAIL from blnProgramSuccessful and
    ''' exits.
    ''' </summary>
    Public Function StartProgram()

        Dim i, j, k, flag As Integer 'Used as Index values and to get return values from functions
        Dim blnSuccess As Boolean 'Stores boolean values
        Dim lRet As Long 'temporary return code from functions
        Dim strTemp As String 'temporary string
        Dim blnProgramError As Boolean 'checking for failures
        Dim strCheckApp As String = "P,E4-PART-NUM,0004"
        Dim strCheckSER As String = "P,E4-SERIAL-NUM,0004"
        Dim strCheckID As String = "P,E4-COMP-ID,0004"
        blnVEPSParFile = False
        Dim buff As String
        blnPartNumberFound = False
        blnVINFound = False
        blnEEPROMFound = False
        ' The run starts as successful. Each failing step clears blnProgramSuccessful, and the
        ' error-code strings start at F and 1000 until a failing step overwrites them.
        blnProgramSuccessful = True
        blnFileUsed = False
        blnProgramError = False
        strParErrorCode = "F"
        strCompErrorCode = "1000"

        Dim ReadBytes() As Byte
        Dim Data() As Byte
        Dim HexAddr() As String
        Dim failedChecksumBlock As Integer = 0
        Dim DecryptedString As String
        Dim FileCopied As Boolean
        Dim objItem As String

        'Gets the programs root commands eg. programname / VEPS; AltaVan / VEPS; etc.
        Dim strCommands() As String
        strCommands = System.Environment.GetCommandLineArgs()
        ' i is still 0 from its declaration, so CommandLineArgs receives every argument, with
        ' element 0 being the program path.
        For Each objItem In strCommands
            ReDim Preserve CommandLineArgs(i)
            CommandLineArgs(i) = objItem
            i = i + 1
        Next

        'Gets the command from the command line
        For i = 1 To UBound(CommandLineArgs)
            ' Arguments after the program path are joined with single spaces, which rebuilds a
            ' path that contained spaces. The expected text is path;client code, so C:\My
            ' Files\a.e4;ABC gives that path and a ClientCode of ABC with a trailing space.
            PARPathAndFilename = PARPathAndFilename & CommandLineArgs(i) & " "
        Next

        i = InStr(PARPathAndFilename, ";")
        ClientCode = Mid(PARPathAndFilename, i + 1, Len(PARPathAndFilename) - i)
        ' Without a semicolon i is 0 and Mid gets a length of -1, which raises an
        ' ArgumentException.
        PARPathAndFilename = Mid(PARPathAndFilename, 1, i - 1)

        ' The file is decrypted now but parsed only after the ECU has been read. If the file is
        ' missing, DecryptedString stays Nothing and the later existence check reports it.
        If FileExists(PARPathAndFilename) Then DecryptedString = DecryptFileContents(PARPathAndFilename)
        buff = Get_LastVendor()

        ' Without a remembered adapter vendor the method returns before connecting, so neither
        ' Disconnect nor the FAIL display runs.
        If buff = "" Then
            MsgBox("Ensure that adapter is selected in Adapter Selection settings.", , "Communication Error")
            Exit Function
        End If

        'Connect to the adapter
        gintConnectMode = 3
        glConnSpeed = 250
        gsAdapterVendorName = buff
        lRet = -1
        lblLiveStatus.Text = "Connecting to adapter..."
        ListStatus.Items.Add(lblLiveStatus.Text)
        Me.Refresh()

        lRet = Connect(Len(gsAdapterVendorName), gsAdapterVendorName, glConnSpeed, gintConnectMode)

        ' A failed connection falls out of the If chain to JumpToFail, which still calls
        ' Disconnect.
        If lRet < 0 Then
            ListStatus.Items.Add("Unable to connect to adapter " & gsAdapterVendorName & " (Error: B1)")
            ListStatus.Items.Add(gstrCyclePwrCall)
            Me.Refresh()
            strCompErrorCode = "1007"
            blnProgramSuccessful = False
        Else

            lblLiveStatus.Text = "Successfully connected to adapter " & gsAdapterVendorName
            ListStatus.Items.Add(lblLiveStatus.Text)
            Application.DoEvents()
            Me.Refresh()

            lRet = -1
            ' A diagnostic session must be open before the identifier reads below.
            lRet = StartDiagSession(nDiagSessionDefault)

            If lRet < 0 Then
                ListStatus.Items.Add("Unable to start diagnostic session with ECU. (Error: B2)")
                ListStatus.Items.Add(gstrCyclePwrCall)
                strCompErrorCode = "1008"
                blnProgramSuccessful = False
            Else

                lRet = -1
                ' Buffers for the two identity reads: 28 bytes of production data and 18 bytes of
                ' component ID.
                ReDim Data(27)
                ReDim HexAddr(27)
                ReDim ReadBytes(17)
                Dim CharBuffer As String = ""
                strTemp = ""

                lblLiveStatus.Text = "Reading ECU data..."
                ListStatus.Items.Add(lblLiveStatus.Text)
                Application.DoEvents()


                Me.Refresh()
                ' Reads 28 bytes of production data into Data, starting at Data(0).
                lRet = ReadDataByID(28, Data(0), &HF1, &HF0)

                If lRet < 0 Then
                    ListStatus.Items.Add("Unable to read ECU Production Data. (Error: B3)")
                    ListStatus.Items.Add(gstrCyclePwrCall)
                    strCompErrorCode = "1008"
                    blnProgramSuccessful = False
                Else

                    'THe ReadDataByIDFunciton puts the bytes read into data
                    'This puts them into HEx as a index of 27
                    For i = 0 To UBound(Data)
                        ' HexAddr(i) receives the text TwoDigitHex builds from Hex of each byte.
                        ' The part number is then the texts of bytes 2 to 6 joined in order, and
                        ' the serial check string uses bytes 8 to 13.
                        Call TwoDigitHex(HexAddr(i), Hex(Data(i)))
                    Next i
                    'for part number
                    gsMIRABEXPartNum = HexAddr(2) + Mid(HexAddr(3), 1, 1) + Mid(HexAddr(3), 2, 1) + HexAddr(4) + HexAddr(5) + Mid(HexAddr(6), 1, 1) + Mid(HexAddr(6), 2, 1)

                    'Get the ECU Serial Number for header
                    strCheckSER = "P,E4-SERIAL-NUM,0000," + HexAddr(8) + HexAddr(9) + HexAddr(10) + HexAddr(11) + HexAddr(12) + HexAddr(13)
                    lRet = -1
                    lRet = ReadDataByID(18, ReadBytes(0), &HF1, &H0)
                    If lRet < 0 Then
                        ListStatus.Items.Add("Unable to read ECU Component ID. (Error: B4)")
                        ListStatus.Items.Add(gstrCyclePwrCall)
                        strCompErrorCode = "1008"
                        blnProgramSuccessful = False

                    Else
                        ' Bytes are taken as characters until the first line feed (10) or the end
                        ' of the 18 bytes.
                        For i = 0 To UBound(ReadBytes)
                            If ReadBytes(i) = 10 Then Exit For
                            CharBuffer = CharBuffer & Chr(ReadBytes(i))
                        Next i

                        ' Characters 7 to 16 of that text are the ECU part number that is later
                        ' compared with the file's. From ABCDEF1234567890 this gives 1234567890.
                        gsMWPartNumECU = Mid(CharBuffer, 7, 10)

                        'See if VCP is connected
                        Timer1.Enabled = True
                        ' From here a TesterPresent is sent about every 1.5 seconds whenever
                        ' messages are pumped, keeping the ECU session open during the slower
                        ' steps.
                        Timer1.Interval = 1500
                        Timer1.Start()

                        'Make sure program file was named correctly and exists
                        i = FileExists(PARPathAndFilename)

                        ' FileExists returns a Boolean, which converts to -1 for True and 0 for
                        ' False, so 0 here means the file is missing.
                        If i = 0 Then
                            ListStatus.Items.Add("Aftermarket Programming configuration file for download not found: " & " (Error: B5)")
                            ListStatus.Items.Add(PARPathAndFilename)
                            blnProgramSuccessful = False

                        Else
                            lblLiveStatus.Text = "Reading Aftermarket Programming configuration file..."
                            ListStatus.Items.Add(lblLiveStatus.Text)
                            Application.DoEvents()
                            Me.Refresh()
                            ' Parses the text decrypted at the start into PARFileArray.
                            blnSuccess = DecryptFileParse(DecryptedString, PARFileArray)
                            If blnSuccess = False Then
                                strCompErrorCode = "1001"
                                strParErrorCode = "T"
                                blnProgramSuccessful = False
                                ListStatus.Items.Add("Errors reading the Aftermarket Programming configuration file. (Error: B6)")
                            Else

                                ' Results 0 and 2 from ParsePARFileData are both failures; only 1
                                ' goes on to the checks.
                                i = ParsePARFileData()
                                If i = 0 Then
                                    ListStatus.Items.Add("Errors parsing the Aftermarket Programming configuration file. (Error: A1)")
                                    blnProgramSuccessful = False
                                Else
                                    ' With no records the run is marked failed and continues at
                                    ' JumpToEnd.
                                    If i = 2 Then
                                        ListStatus.Items.Add("No parameters were found in the Aftermarket Programming configuration file. (Error: A2)")
                                        blnProgramSuccessful = False
                                        blnProgramError = True
                                    Else
                                        'Check if the file has been used        
                                        For i = 0 To UBound(PARRec)
                                            ' OrganizeParameters gets each record's name and data
                                            ' in file order, and the loop stops as soon as
                                            ' blnFileUsed is set.
                                            k = OrganizeParameters(PARRec(i).sName, PARRec(i).sData)
                                            If blnFileUsed Then Exit For
                                        Next i

                                        ' The file-used, module, part-number and VIN checks below
                                        ' read flags left by the loop above, in that order. Each
                                        ' failing check jumps to JumpToFail, except a missing VIN,
                                        ' which reaches JumpToEnd.
                                        If blnFileUsed = True Then
                                            ListStatus.Items.Add("Selected file for download has been successfully used before. Please restart Aftermarket Programming and select a different file. (Error: B7)")
                                            GoTo JumpToFail
                                        End If

                                        If Not blnModuleCorrect Then
                                            ListStatus.Items.Add("Module of the Aftermarket Programming file for download is incorrect for this application. (Error: B8)")
                                            ListStatus.Items.Add("Ensure that the Aftermarket Programming file extension was not renamed.")
                                            ListStatus.Items.Add("Please exit this window and select Aftermarket Programming to try again.")
                                            GoTo JumpToFail
                                        End If

                                        'Validate Part Number if part number is Found
                                        If blnPartNumberFound Then
                                            ' Both part numbers are trimmed of spaces before
                                            ' comparing; any other difference, including case, is
                                            ' a mismatch.
                                            If Not Trim(gsMWPartNumECU) = Trim(gstrPartNumfromPAR) Then
                                                ListStatus.Items.Add("Part Number of installed ECU (" & gsMWPartNumECU & ") does not match part number of Aftermarket Programming configuration file (" & gstrPartNumfromPAR & ") (Error: B9)")
                                                GoTo JumpToFail
                                            Else
                                                ListStatus.Items.Add("Part number match between installed ECU and Aftermarket Programming configuration file.")
                                            End If
                                        End If

                                        'Throw an error if a part number is not found
                                        If Not blnPartNumberFound Then
                                            ListStatus.Items.Add("Part number is missing from the Aftermarket Programming configuration file. (Error: A3)" & gstrValsaNorHelp)
                                            GoTo JumpToFail
                                        End If


                                        ' With no VIN in the file nothing is written to the ECU,
                                        ' and the run falls through to JumpToEnd and reports FAIL.
                                        If Not blnVINFound Then
                                            ListStatus.Items.Add("VIN not found in the Aftermarket Programming configuration file. (Error: A4)" & gstrValsaNorHelp)
                                            blnProgramSuccessful = False
                                        Else

                                            'Validate the VIN
                                            Dim Data2(50) As Byte
                                            Dim blnValidConfig As Boolean = False
                                            Dim strVINEng As String = ""

                                            ' Requests the VIN parameter group into Data2. If the
                                            ' request fails, no comparison is made and the run
                                            ' continues to the part-number checks.
                                            lRet = RequestPGN(0, 254, 236, Data2(0)) 'session is disabled at this point
                                            If lRet < 0 Then
                                                If blnVEPSParFile = True Then
                                                End If
                                            Else
                                                'To Populate the Eng VIN
                                                For i = 0 To 16
                                                    strVINEng = strVINEng & Chr(Data2(i))
                                                Next i
                                                ListStatus.Items.Add("VIN read from engine: " & " " & strVINEng)
                                                If Not gstrVINfromPAR = strVINEng Then
                                                    ListStatus.Items.Add("This Aftermarket Programming file does not work for this vehicle. (Error: B10)" & gstrValsaNorHelp)
                                                    blnProgramSuccessful = False
                                                    GoTo JumpToEnd
                                                End If
                                            End If

                                            lblLiveStatus.Text = "Ensuring that Aftermarket Programming configuration data is valid for ECU part number..."
                                            ListStatus.Items.Add(lblLiveStatus.Text)
                                            Application.DoEvents()
                                            Me.Refresh()

                                            'Call the part number checking function

                                            'Stop program if compatibility checks fail
                                            If Not PartNumChecks() Then
                                                strParErrorCode = "T"
                                                blnProgramSuccessful = False
                                                'Unless the parameter has been skipped, set the status to'could not be set'
                                                For i = 0 To UBound(PARRec)
                                                    ' A failed compatibility check marks every record
                                                    ' still at 0000 as could not be set. Records that
                                                    ' already failed keep their own status.
                                                    If PARRec(i).sStatus = "0000" Then
                                                        PARRec(i).sStatus = "0006,Parameter could not be set"
                                                    End If
                                                Next i
                                            Else

                                                lblLiveStatus.Text = "Validating parameters against rule sets..."
                                                ListStatus.Items.Add(lblLiveStatus.Text)
                                                Application.DoEvents()
                                                Me.Refresh()
                                                'Loop through the rules to check to ensure that 
                                                'it is okay to write all of the parameters together
                                                For i = 0 To UBound(PARRec)
                                                    ' ParamCompatRules is called with each record index,
                                                    ' and the loop stops at the first 0, which skips all
                                                    ' ECU writes.
                                                    k = ParamCompatRules(i)
                                                    If k = 0 Then Exit For
                                                Next i
                                                If k = 0 Then
                                                    ListStatus.Items.Add("Parameter Incompatibility. (Error: B17)" & gstrValsaNorHelp)
                                                Else

                                                    lblLiveStatus.Text = "Reading ECU data..."
                                                    ListStatus.Items.Add(lblLiveStatus.Text)
                                                    Application.DoEvents()
                                                    Me.Refresh()
                                                    ' All seven parameter blocks must read successfully
                                                    ' before any write. On failure every record is
                                                    ' marked 0007.
                                                    lRet = ReadParamBlocks()
                                                    If lRet = 0 Then
                                                        strCompErrorCode = "1008"
                                                        strParErrorCode = "T"
                                                        blnProgramSuccessful = False
                                                        ListStatus.Items.Add("Before writing parameters:" & "  Unable to read parameters from ECU. (Error: B12)")
                                                        ListStatus.Items.Add(gstrCyclePwrCall)
                                                        For i = 0 To UBound(PARRec)
                                                            PARRec(i).sStatus = "0007"
                                                        Next i
                                                    Else

                                                        'Load Data into the MWAddr array.
                                                        LoadAddressRules()

                                                        'Gains security access to ECU
                                                        lRet = GainEOLSecurityAccess()

                                                        ' Security access is needed for the writes below; a
                                                        ' negative result jumps to JumpToFail.
                                                        If lRet < 0 Then
                                                            ListStatus.Items.Add("Unable to gain security access to ECU. (Error: B13)")
                                                            ListStatus.Items.Add(gstrCyclePwrCall)
                                                            strCompErrorCode = "1008"
                                                            blnProgramSuccessful = False
                                                            GoTo JumpToFail
                                                        End If
                                                        lblLiveStatus.Text = "Setting ECU parameters..."
                                                        ListStatus.Items.Add(lblLiveStatus.Text)
                                                        Application.DoEvents()
                                                        Me.Refresh()
                                                        lRet = 0
                                                        flag = 0
                                                        ' Writes each address rule in turn and stops at the
                                                        ' first failure, leaving later entries unwritten.
                                                        ' tempInt carries DataToSet in and may come back
                                                        ' replaced, and it is stored back only when flag
                                                        ' came back above zero.
                                                        For i = 0 To UBound(MWAddrList)
                                                            flag = 0
                                                            Dim tempInt As Integer = MWAddrList(i).DataToSet
                                                            lRet = SetMainParameterNumeric(tempInt, i, flag)
                                                            If flag > 0 Then
                                                                MWAddrList(i).Flag = flag
                                                                MWAddrList(i).DataToSet = tempInt
                                                            End If
                                                            If lRet = 0 Then
                                                                MWAddrList(i).Status = "FAIL"
                                                                Exit For
                                                            End If


                                                        Next i

                                                        ' Copies results back to the records. Each address
                                                        ' rule updates the first record with the same name,
                                                        ' taking the converted value when flagged and status
                                                        ' 0006 when its write failed.
                                                        For i = 0 To UBound(MWAddrList)

                                                            For k = 0 To UBound(PARRec)

                                                                If PARRec(k).sName = MWAddrList(i).Param Then
                                                                    If MWAddrList(i).Flag > 0 Then PARRec(k).sData = MWAddrList(i).DataToSet
                                                                    If Not MWAddrList(i).Status = "FAIL" Then
                                                                        'PASS condition
                                                                        Exit For
                                                                    Else
                                                                        'FAIL condition
                                                                        PARRec(k).sStatus = "0006,Parameter could not be set"
                                                                        Exit For
                                                                    End If
                                                                End If
                                                            Next k
                                                        Next i
                                                        ' lRet holds the result of the last write attempted.
                                                        ' It starts at 0, so an empty MWAddrList also counts
                                                        ' as a failure.
                                                        If lRet = 0 Then
                                                            blnProgramSuccessful = False
                                                        Else
                                                            lRet = -1

                                                            ' VIN buffers: 17 characters in, 17 read back, and a
                                                            ' two-byte word for each write.
                                                            Dim VINin(16) As Byte
                                                            Dim VINout(16) As Byte
                                                            Dim DataIn1(1) As Byte
                                                            Dim DataOut1(1) As Byte
                                                            Dim ECUVIN As String
                                                            i = 0
                                                            buff = ""
                                                            DataIn1(0) = 0
                                                            DataIn1(1) = 0

                                                            'Load VIN from PAR file into VINin()
                                                            For j = 0 To 16
                                                                ' gstrVINfromPAR must hold at least 17 characters.
                                                                ' Past its end Mid returns an empty string, and Asc
                                                                ' of that raises an error.
                                                                VINin(j) = Asc(Mid(gstrVINfromPAR, j + 1, 1))
                                                            Next j

                                                            'Gain security access
                                                            lRet = -1
                                                            ' Security access is requested again before the VIN
                                                            ' writes. Its result is replaced by the first
                                                            ' write's result without being checked.
                                                            lRet = GainEOLSecurityAccess()

                                                            j = 0
                                                            ' Each address holds two VIN characters: the
                                                            ' explicit i = i + 1 plus the For step advance i by
                                                            ' two while j advances by one. So i = 0 writes
                                                            ' characters 1 and 2 at &HAA, i = 2 writes 3 and 4
                                                            ' at &HAB, and i = 16, the 17th character, goes to
                                                            ' &HB2.
                                                            For i = 0 To 16

                                                                DataIn1(0) = VINin(i)

                                                                ' The last character has no partner, so that word is
                                                                ' read first and its second byte is written back
                                                                ' unchanged beside the character.
                                                                If i <> 16 Then
                                                                    DataIn1(1) = VINin(i + 1)
                                                                    lRet = WriteToAddress(2, DataIn1, &H0, &HAA + j)

                                                                    If lRet < 1 Then
                                                                        'write to ECU
                                                                        lRet = WriteToAddress(2, DataIn1, &H0, &HAA + j)

                                                                    End If

                                                                Else
                                                                    'Get the byte from the ECU and copy to the datain1(1)
                                                                    lRet = ReadMemoryByAddr(2, DataOut1(0), &H0, &HAA + j, DataType.Hex)

                                                                    If lRet < 0 Then
                                                                        'read from ECU again
                                                                        lRet = ReadMemoryByAddr(2, DataOut1(0), &H0, &HAA + j, DataType.Hex)
                                                                    End If

                                                                    If lRet < 0 Then
                                                                        Exit For
                                                                    Else

                                                                        DataIn1(1) = DataOut1(1)

                                                                        lRet = WriteToAddress(2, DataIn1, &H0, &HAA + j)

                                                                        If lRet < 1 Then
                                                                            'write to ECU
                                                                            lRet = WriteToAddress(2, DataIn1, &H0, &HAA + j)
                                                                        End If

                                                                    End If

                                                                End If

                                                                'Error break to skip validation of VIN
                                                                If lRet < 1 Then
                                                                    ' Any failed write or read ends the loop with lRet
                                                                    ' below 1.
                                                                    Exit For
                                                                End If

                                                                j = j + 1

                                                                i = i + 1

                                                            Next i

                                                            ' WriteToAddress returns 1 or 0, so any value below
                                                            ' 1 here means the VIN loop stopped on a failure.
                                                            If lRet < 1 Then
                                                                strParErrorCode = "T"
                                                                blnProgramSuccessful = False
                                                                ListStatus.Items.Add("Unable to write the VIN to the ECU. (Error: B14)")
                                                                ListStatus.Items.Add(gstrCyclePwrCall)
                                                            Else
                                                                ' Reads the VIN back as 17 bytes and turns it into
                                                                ' ECUVIN.
                                                                lRet = ReadDataByID(17, VINout(0), &HF1, &H90)
                                                                'Load the VIN read from the ECU into ECUVIN
                                                                ECUVIN = ""
                                                                For i = 0 To 16
                                                                    ECUVIN = ECUVIN & Chr(VINout(i))
                                                                Next i
                                                            End If
                                                            failedChecksumBlock = 0
                                                            ' Checksums are skipped when ProgramMode is diag.
                                                            ' The six checksummed blocks are written in order,
                                                            ' each only if the previous one succeeded.
                                                            ' failedChecksumBlock records the 1-based position
                                                            ' of the first failure, for example 3 for
                                                            ' CustParam3.
                                                            If Not ProgramMode = "diag" Then
                                                                'Set the checksums
                                                                lblLiveStatus.Text = "Updating checksums..."
                                                                ListStatus.Items.Add(lblLiveStatus.Text)
                                                                Application.DoEvents()
                                                                Me.Refresh()

                                                                lRet = WriteChecksum(CustParam1StartAddrHOB, CustParam1StartAddrLOB, CustParam1EndAddrHOB, CustParam1EndAddrLOB, CustParam1)

                                                                If lRet >= 1 Then
                                                                    lRet = WriteChecksum(CustParam2StartAddrHOB, CustParam2StartAddrLOB, CustParam2EndAddrHOB, CustParam2EndAddrLOB, CustParam2)

                                                                    If lRet >= 1 Then
                                                                        lRet = WriteChecksum(CustParam3StartAddrHOB, CustParam3StartAddrLOB, CustParam3EndAddrHOB, CustParam3EndAddrLOB, CustParam3)

                                                                        If lRet >= 1 Then
                                                                            lRet = WriteChecksum(CustParam4StartAddrHOB, CustParam4StartAddrLOB, CustParam4EndAddrHOB, CustParam4EndAddrLOB, CustParam4)

                                                                            If lRet >= 1 Then
                                                                                lRet = WriteChecksum(ESCCustParam1StartAddrHOB, ESCCustParam1StartAddrLOB, ESCCustParam1EndAddrHOB, ESCCustParam1EndAddrLOB, ESCCustParam1)

                                                                                If lRet >= 1 Then
                                                                                    lRet = WriteChecksum(ESCCustParam2StartAddrHOB, ESCCustParam2StartAddrLOB, ESCCustParam2EndAddrHOB, ESCCustParam2EndAddrLOB, ESCCustParam2)

                                                                                    If lRet < 1 Then failedChecksumBlock = 6
                                                                                Else
                                                                                    failedChecksumBlock = 5
                                                                                End If
                                                                            Else
                                                                                failedChecksumBlock = 4
                                                                            End If
                                                                        Else
                                                                            failedChecksumBlock = 3
                                                                        End If
                                                                    Else
                                                                        failedChecksumBlock = 2
                                                                    End If
                                                                Else
                                                                    failedChecksumBlock = 1
                                                                End If
                                                                ' A checksum failure ends the run at JumpToEnd as
                                                                ' FAIL and skips the DTC clear.
                                                                If failedChecksumBlock > 0 Then
                                                                    ListStatus.Items.Add("Unable to write checksum to ECU:  Block " & failedChecksumBlock & ". Error: B15")
                                                                    ListStatus.Items.Add(gstrCyclePwrCall)
                                                                    strCompErrorCode = "1008"
                                                                    blnProgramSuccessful = False
                                                                    GoTo JumpToEnd
                                                                End If


                                                            End If

                                                            Dim DTC_Cleared As Boolean = False

                                                            lblLiveStatus.Text = "Clearing DTCs..."
                                                            ListStatus.Items.Add(lblLiveStatus.Text)
                                                            Application.DoEvents()
                                                            Me.Refresh()

                                                            ' Clearing is tried twice. A second failure is not
                                                            ' reported and does not change the result.
                                                            lRet = ClearDiagnosticInformation()
                                                            If lRet < 0 Then
                                                                lRet = ClearDiagnosticInformation()
                                                            End If
                                                            If lRet >= 0 Then

                                                                DTC_Cleared = True
                                                                ListStatus.Items.Add("All DTCs cleared.")

                                                            End If

                                                        End If
                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If

JumpToEnd:

                                    ' blnProgramSuccessful decides the outcome. On PASS the file
                                    ' is rewritten encrypted with the extra record before its
                                    ' extension changes, so the renamed file holds the new
                                    ' contents.
                                    If blnProgramSuccessful = False Then

                                        ListStatus.Items.Add("Final Result: " & " FAIL")
                                        lblFail.Visible = True
                                        picExit.Visible = True
                                        Me.Refresh()

                                    Else
                                        ''SUCCESSFUL
                                        'ENCRYPT FILE
                                        WriteEncrFile(PARPathAndFilename)

                                        'Rename the file extensions to indicate that file has been run
                                        FileCopied = ChangeFilePath(PARPathAndFilename)


                                        ListStatus.Items.Add("Final Result: " & " PASS")
                                        ListStatus.Items.Add("Please proceed to PABS J1939 diagnostics to review DTCs.")
                                        lblPass.Visible = True
                                        picExit.Visible = True
                                        Application.DoEvents()
                                        Me.Refresh()
                                    End If

                                    ' Both outcomes of this branch disconnect, stop the keep-alive
                                    ' timer and clear TopMost before returning.
                                    lRet = Disconnect()

                                    Timer1.Enabled = False

                                    TopMost = False         'Needed to allow the MsgBox to be on top

                                    Exit Function

                                End If

                            End If

                        End If

                    End If

                End If
            End If
        End If

' Reached by GoTo from the checks above or by falling out of the If chain after any earlier
' failure. It always reports FAIL, even if the adapter never connected, and still calls
' Disconnect.
JumpToFail:
        blnProgramSuccessful = False
        ListStatus.Items.Add("Final Result: " & " FAIL")
        lblFail.Visible = True
        picExit.Visible = True
        Application.DoEvents()
        Me.Refresh()

        lRet = Disconnect()

        Timer1.Enabled = False

        TopMost = False

    End Function

    ''' <summary>
    ''' Rewrites FilePath from PARFileArray with one extra record appended. The text is encrypted
    ''' with the same DES key and IV that DecryptFileContents uses.
    ''' </summary>
    Public Function WriteEncrFile(ByVal FilePath As String) As Integer

        Dim des As DESCryptoServiceProvider
        Dim enc As ICryptoTransform
        Dim cs As CryptoStream
        Dim fs As FileStream
        Dim sw As StreamWriter
        Dim bytes() As Byte
        Dim key As String = ""
        Dim iv As String = ""
        key = "KEY_HERE"
        iv = "IV_HERE_"
        Dim FileName As String = FilePath
        Dim fileText As String = ""
        Dim lineIndex, Company As Integer

        ' Lines are joined with CR LF, which DecryptFileParse splits apart again.
        For lineIndex = 0 To UBound(PARFileArray)
            fileText = fileText + PARFileArray(lineIndex) + ControlChars.CrLf
        Next lineIndex

        ' The next time the file is read, the appended line parses as a P record named COMP with
        ' access R and data T.
        fileText = fileText + "P,COMP,R,T" + ControlChars.CrLf
        Try
            ' Create the file for the header data to be stored in
            ' Open the file for writing
            If key = String.Empty Or iv = String.Empty Then
                sw = New StreamWriter(FileName, False)
                sw.Write(fileText)
                sw.Close()

            Else

                ' FileMode.Create truncates the existing file, so its previous contents are
                ' replaced by the encrypted form.
                fs = New FileStream(FileName, FileMode.Create, FileAccess.Write)
                des = New DESCryptoServiceProvider
                ' Give the object a key and an initialization vector
                ' Both of these values must be the same on both sides
                des.Key = Encoding.ASCII.GetBytes(key)
                des.IV = Encoding.ASCII.GetBytes(iv)

                ' Get an encryptor.
                enc = des.CreateEncryptor
                cs = New CryptoStream(fs, enc, CryptoStreamMode.Write)
                ' The text is encoded as ASCII, so any non-ASCII character is written as a
                ' question mark.
                bytes = Encoding.ASCII.GetBytes(fileText)
                cs.Write(bytes, 0, bytes.Length)
                ' Closing the CryptoStream flushes the final padded block, so it must be closed
                ' before the FileStream.
                cs.Close()
                fs.Close()

                ' Clear the DES object and all related keys.
                des.Clear()

            End If
        Catch

            ' A failure only shows a message box, and the caller still goes on to rename the file.
            MsgBox("Failed to create file")

        End Try
        Return Company
    End Function

    ''' <summary>
    ''' Reads the seven parameter blocks in a fixed order into their fields, stopping at the first
    ''' read that returns below 1. Returns 1 only when all seven succeed; any failure or runtime
    ''' error reaches ErrHandler and returns 0.
    ''' </summary>
    Public Function ReadParamBlocks() As Integer

        On Error GoTo ErrHandler
        Dim intRet As Integer
        Dim Data1(0) As Byte

        intRet = ReadCustParam(CustParamNoCheckSumStartAddrHOB, CustParamNoCheckSumStartAddrLOB, CustParamNoCheckSumEndAddrHOB, CustParamNoCheckSumEndAddrLOB, CustParamNoCheckSum)

        If intRet >= 1 Then

            intRet = ReadCustParam(CustParam1StartAddrHOB, CustParam1StartAddrLOB, CustParam1EndAddrHOB, CustParam1EndAddrLOB, CustParam1)

            If intRet >= 1 Then
                intRet = ReadCustParam(CustParam2StartAddrHOB, CustParam2StartAddrLOB, CustParam2EndAddrHOB, CustParam2EndAddrLOB, CustParam2)
                If intRet >= 1 Then
                    intRet = ReadCustParam(CustParam3StartAddrHOB, CustParam3StartAddrLOB, CustParam3EndAddrHOB, CustParam3EndAddrLOB, CustParam3)
                    If intRet >= 1 Then
                        intRet = ReadCustParam(CustParam4StartAddrHOB, CustParam4StartAddrLOB, CustParam4EndAddrHOB, CustParam4EndAddrLOB, CustParam4)

                        If intRet >= 1 Then
                            intRet = ReadCustParam(ESCCustParam1StartAddrHOB, ESCCustParam1StartAddrLOB, ESCCustParam1EndAddrHOB, ESCCustParam1EndAddrLOB, ESCCustParam1)


                            If intRet >= 1 Then

                                intRet = ReadCustParam(ESCCustParam2StartAddrHOB, ESCCustParam2StartAddrLOB, ESCCustParam2EndAddrHOB, ESCCustParam2EndAddrLOB, ESCCustParam2)

                                If intRet >= 1 Then
                                    Return 1
                                End If
                            End If
                        End If

                    End If
                End If
            End If

        End If

ErrHandler:

        Return 0

    End Function

    ''' <summary>
    ''' Writes one MWAddrList entry into its bit field: reads the two-byte word, replaces the chosen
    ''' bits of one byte and writes the word back. Returns 1 on success and 0 on failure. For
    ''' addresses 0x000C and 0x000D, flag and ParamData also carry back a value computed from the
    ''' written byte.
    ''' </summary>
    Public Function SetMainParameterNumeric(ByRef ParamData As Integer, ByVal index As Integer, ByRef flag As Integer) As Integer

        '
        'Save Data to Address
        '       This includes strip out bytes not used
        '       Integration of bytes already on bus
        '       Error Checking
        '

        '
        'Updates the parameter byte so that the byte holds all the parameters that are being written to the byte
        '

        On Error GoTo ErrHandler

        Dim DataByte, CurrentByteValue, AddData, ShiftData, MaskData, InvertMask As Byte 'Holds data on byte level
        Dim intRet As Integer
        Dim Data(2) As Byte

        ' The read must succeed first so that the untouched bits and the other byte are written
        ' back as they were.
        intRet = ReadMemoryByAddr(2, Data(0), MWAddrList(index).AddrHOB, MWAddrList(index).AddrLOB, DataType.Hex)

        If intRet < 0 Then

            If Logging = True Then
            End If
            ListStatus.Items.Add("Unable to read memory address before setting parameter. (Error: B18)")
            ListStatus.Items.Add(gstrCyclePwrCall)
            strCompErrorCode = "1008"
            strParErrorCode = "T"
            blnProgramSuccessful = False
            GoTo EndSetMainParameterNumeric
        End If

        'Get the previous value of the byte
        'Masks out the bit so that way we can now insert the new bit value into the byte
        'Change the value of the byte so that the new data value is present
        If MWAddrList(index).ByteToChange = 0 Then
            ' ByteToChange picks which byte of the word is edited; any value other than 0 or 1 is
            ' reported as a rule-table error.
            CurrentByteValue = Data(0)
        ElseIf MWAddrList(index).ByteToChange = 1 Then
            CurrentByteValue = Data(1)
        Else
            If Logging = True Then
            End If
            ListStatus.Items.Add("VCP program error:  ByteToChange for parameter " & MWAddrList(index).Param & " neither 0 nor 1. (Error: B19)")
            ListStatus.Items.Add(gstrCyclePwrCall)
            strCompErrorCode = "1950,No rules found - VCP programming error"
            strParErrorCode = "T"
            blnProgramSuccessful = False
            GoTo EndSetMainParameterNumeric
        End If

        ' Builds the mask from the field width and start bit. With 3 bits from bit 2 the mask is 7
        ' * 4 = 28 (0x1C) and InvertMask is 227 (0xE3). A current byte of 0xFF becomes 0xE3,
        ' DataToSet 5 shifts to 20 (0x14), and the new byte is 0xF7.
        MaskData = (2 ^ MWAddrList(index).NumBitsToChange) - 1
        MaskData = MaskData * (2 ^ MWAddrList(index).StartBitToChange)
        InvertMask = 255 - MaskData
        ShiftData = CurrentByteValue And InvertMask
        AddData = MWAddrList(index).DataToSet * CInt(2 ^ MWAddrList(index).StartBitToChange)
        ' Addition acts as a bitwise OR because the target bits were cleared, provided DataToSet
        ' fits in NumBitsToChange bits.
        DataByte = ShiftData + AddData

        If MWAddrList(index).ByteToChange = 0 Then
            Data(0) = DataByte
        Else
            Data(1) = DataByte
        End If

        'Write the Data to the Address
        intRet = WriteToAddress(2, Data, MWAddrList(index).AddrHOB, MWAddrList(index).AddrLOB)

        If intRet = 0 Then 'unsuccessfully wrote byte and want to go to next parameter

            'Set status of the parameter to fail due to intRet
            ListStatus.Items.Add("Unable to write parameter: " & " " & MWAddrList(index).Param & ". (Error: B20)")
            ListStatus.Items.Add(gstrCyclePwrCall)
            strCompErrorCode = "1008"
            strParErrorCode = "T"
            blnProgramSuccessful = False

            'Set the paramData return value
            If MWAddrList(index).ByteToChange = 0 Then
                ' On a failed write ParamData returns the byte that was attempted.
                ParamData = Data(0)
            Else
                ParamData = Data(1)
            End If

            GoTo EndSetMainParameterNumeric

        Else
            ' After a successful write to 0x000C, flag returns the entry's index and ParamData
            ' returns 1609344 divided by 25 times the written byte. A byte of 200 gives 1609344 /
            ' 5000 = 321.87, stored as 322. A byte of 0 gives infinity, whose conversion to
            ' Integer fails and lands in ErrHandler.
            If MWAddrList(index).AddrHOB = 0 And MWAddrList(index).AddrLOB = &HC Then
                flag = index
                If MWAddrList(index).ByteToChange = 0 Then
                    ParamData = (1609344 / (Data(0) * 25))
                Else
                    ParamData = (1609344 / (Data(1) * 25))
                End If
            ElseIf MWAddrList(index).AddrHOB = 0 And MWAddrList(index).AddrLOB = &HD And Not P008_intTireSizeA3 = 2 Then
                ' Address 0x000D is converted only when P008_intTireSizeA3 is not 2 and only from
                ' byte 0. Otherwise ParamData keeps the value passed in.
                flag = index
                If MWAddrList(index).ByteToChange = 0 Then
                    ParamData = (1609344 / (Data(0) * 25))
                End If
            End If
        End If

        Return 1

' Runtime errors report B21 and then fall through to the shared exit, which returns 0.
ErrHandler:
        ListStatus.Items.Add("Error while trying to set parameters. (Error: B21)")
        ListStatus.Items.Add(gstrCyclePwrCall)
EndSetMainParameterNumeric:
        Return 0

    End Function

    ''' <summary>
    ''' Maps an SPN to a SID. SPNs 789 to 811 shift down by 788 (800 gives 12), 1045 and 1069 shift
    ''' down by 990 (giving 55 and 79), a fixed list maps single values, and any other SPN is
    ''' returned unchanged.
    ''' </summary>
    Public Function ConvertSpnToSid(ByVal SPN As Long) As Long

        'For special ODX handling
        Dim SID As Long = SPN

        If SPN >= 789 And SPN <= 811 Then
            SID = SPN - 788
        ElseIf SPN = 1045 Or SPN = 1069 Then
            SID = SPN - 990
        Else
            Select Case SPN
                Case 520210
                    SID = 88
                Case 1807
                    SID = 89
                Case 2622
                    SID = 94
                Case 564
                    SID = 102
                Case 566
                    SID = 151
                Case 639
                    SID = 231
                Case 627
                    SID = 251
                Case 630
                    SID = 253
                Case 629
                    SID = 254
            End Select
        End If

        Return SID

    End Function

    Private Sub picExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExit.Click
        Me.Close()
    End Sub

End Class
