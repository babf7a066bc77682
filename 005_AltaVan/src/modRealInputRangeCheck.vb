''' <summary>
''' Checks five numeric parameters against lower bounds, collects the codes of those below their
''' bound, then marks the matching PARRec entries as failed and clears blnProgramSuccessful.
''' sWorkPar grows one slot per failed check.
''' </summary>
Module modRealInputRangeCheck

    ''' <summary>
    ''' Returns 1 when every checked value is in range and 0 when any is below its bound.
    ''' </summary>
    Public Function RangeCheck() As Integer

        Dim I As Integer
        Dim X As Integer
        Dim outOfRangeCount As Integer
        Dim sWorkPar(0) As String

        outOfRangeCount = UBound(sWorkPar)
        ' Slot 0 holds a placeholder so flagged names start at index 1, and outOfRangeCount counts
        ' them.
        sWorkPar(outOfRangeCount) = "ABC"

        'Range checks:
        '008 Not out of range
        If P008_intTireSizeA3 <> 2 Then
            ' A value of exactly 2 skips its check; any other value fails when below its bound,
            ' here TireSizeMin.
            If P008_intTireSizeA3 >= TireSizeMin Then
            Else
                outOfRangeCount = outOfRangeCount + 1
                ReDim Preserve sWorkPar(outOfRangeCount)
                sWorkPar(outOfRangeCount) = "008"
            End If
        End If
        '010 Not out of range
        If P010_intTandem <> 2 Then
            ' With no earlier failure, P010_intTandem of 40 is below 51, so outOfRangeCount
            ' becomes 1 and "010" lands at index 1.
            If P010_intTandem >= 51 Then
            Else
                outOfRangeCount = outOfRangeCount + 1
                ReDim Preserve sWorkPar(outOfRangeCount)
                sWorkPar(outOfRangeCount) = "010"
            End If
        End If
        '024 Not out of range
        If P024_intESCCalRightVal <> 2 Then
            If P024_intESCCalRightVal >= 8 Then
            Else
                outOfRangeCount = outOfRangeCount + 1
                ReDim Preserve sWorkPar(outOfRangeCount)
                sWorkPar(outOfRangeCount) = "024"
            End If
        End If
        '025 Not out of range
        If P025_intESCCalLeftVal <> 2 Then
            If P025_intESCCalLeftVal >= 8 Then
            Else
                outOfRangeCount = outOfRangeCount + 1
                ReDim Preserve sWorkPar(outOfRangeCount)
                sWorkPar(outOfRangeCount) = "025"
            End If
        End If
        '035 Not out of range
        If P035_intMassCalc <> 2 Then
            If P035_intMassCalc >= 4 Then
            Else
                outOfRangeCount = outOfRangeCount + 1
                ReDim Preserve sWorkPar(outOfRangeCount)
                sWorkPar(outOfRangeCount) = "035"
            End If
        End If

        ' Exit For leaves only the inner loop, so just the first PARRec entry per flagged code is
        ' updated; a code with no entry still yields 0 with no log line.
        If outOfRangeCount > 0 Then
            For I = 1 To UBound(sWorkPar)
                For X = 0 To UBound(PARRec)
                    If PARRec(X).sName = sWorkPar(I) Then
                        WriteStreamLOG.WriteLine(CStr(Now) & vbTab & "Parameter record data in .par file out of range:  " & PARRec(X).sName)
                        PARRec(X).sStatus = "0002"
                        strParErrorCode = "T"
                        blnProgramSuccessful = False
                        Exit For
                    End If
                Next
            Next
        Else
            Return 1
        End If

        Return 0
    End Function

End Module
