''' <summary>
''' Builds a fixed lookup table of identifier pairs and their sizes by writing HOB, LOB and intSize
''' into successive DataID slots. LoadDataIDs moves one running slot counter from 0 to 208 and
''' groups the writes by HOB value: 3, 5, 7, 8, 9, 48, 49, 208, 241 and 253. Where LOB values are
''' consecutive and share an intSize, a short loop writes the run. Nothing here allocates or resizes
''' DataID, so the table must already exist at full length before the call. The only result is a
''' success or failure code, and the number of entries is fixed by the order of the writes.
''' </summary>
Module modDataIdentifiers
    ''' <summary>
    ''' Fills DataID with 209 entries at indexes 0 to 208 and returns 0. Any runtime error returns
    ''' -1 instead, including an index past the table's upper bound, so the table must hold at least
    ''' 209 elements.
    ''' </summary>
    Function LoadDataIDs() As Integer
        ' Entries written before an error are not cleared, so after -1 the table is only partly
        ' refreshed. Each call writes the same slots, so running it again gives the same result,
        ' and slots past 208 are never touched.
        On Error GoTo errhandler

        ' intIndex is the running slot position. After the last write it equals the number of
        ' entries, 209.
        Dim intIndex As Integer
        ' lngIndex is the offset added to each run's starting LOB. A loop from 0 To n therefore
        ' writes n+1 entries and uses n+1 slots.
        Dim lngIndex As Integer

        ' In most blocks intIndex is the next slot to write and is advanced after each write. The
        ' first eight entries instead advance it before writing. Before adding an entry, check
        ' whether the block above has already advanced intIndex, or two entries will share a slot
        ' or a slot will be left stale.
        intIndex = 0
        ' Entries run in ascending order of HOB, then LOB, with no pair repeated. Put new entries
        ' at their sorted position to keep that order.
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 171
        ' Every block sets all three fields and there is no default. A block that omits intSize
        ' would leave that slot with whatever value an earlier load put there.
        DataID(intIndex).intSize = 4

        ' The pre-increment blocks fill slots 1 to 7 with LOB 175, 176, 180, 181, 184, 185 and
        ' 198. intIndex leaves this run at 7, not 8.
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 175
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 176
        DataID(intIndex).intSize = 6

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 180
        DataID(intIndex).intSize = 4

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 181
        DataID(intIndex).intSize = 4

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 184
        DataID(intIndex).intSize = 4

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 185
        DataID(intIndex).intSize = 4

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 3
        DataID(intIndex).LOB = 198
        ' LOB 198 is the only HOB 3 entry with intSize 5, so it cannot join the loop that follows.
        DataID(intIndex).intSize = 5

        ' This step moves past LOB 198 because that block wrote without advancing afterwards.
        intIndex = intIndex + 1
        ' Ten identifiers with LOB 199 to 208, each 4 bytes, go into slots 8 to 17. The loop
        ' leaves intIndex at 18, the slot for LOB 213.
        For lngIndex = 0 To 9
            DataID(intIndex).HOB = 3
            ' With lngIndex 0 the LOB is 199, and with lngIndex 9 it is 208. Changing the upper
            ' bound changes both the LOB range and the number of slots the loop uses, which shifts
            ' every later slot.
            DataID(intIndex).LOB = 199 + lngIndex
            DataID(intIndex).intSize = 4

            ' The advance happens inside the loop, so each pass writes a fresh slot and none is
            ' overwritten.
            intIndex = intIndex + 1
        Next

        ' No advance is needed before this write, since the loop already moved intIndex on.
        DataID(intIndex).HOB = 3
        ' Slot 18 holds the last HOB 3 entry. LOB 209 to 212 are absent, which is why this entry
        ' stands outside the loop.
        DataID(intIndex).LOB = 213
        DataID(intIndex).intSize = 3

        ' The two HOB 5 entries go into slots 19 and 20.
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 5
        DataID(intIndex).LOB = 1
        ' Slot 19 holds LOB 1 with intSize 2. Slot 20 holds LOB 2 with intSize 64, the largest
        ' intSize in the table.
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 5
        DataID(intIndex).LOB = 2
        DataID(intIndex).intSize = 64
        ' intIndex is 21 here, the first HOB 7 entry. From here on every block advances after
        ' writing.
        intIndex = intIndex + 1

        ' Each loop writes consecutive LOB values from its start, so start 1 with 0 To 1 gives LOB
        ' 1 and 2. The next loop starts at 4, so no entry has LOB 3.
        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 7
            ' This loop writes LOB 1 and 2 into slots 21 and 22, and intIndex leaves the loop at
            ' 23.
            DataID(intIndex).LOB = 1 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 2
            DataID(intIndex).HOB = 7
            ' LOB 4, 5 and 6 go into slots 23 to 25, and intIndex leaves the loop at 26.
            DataID(intIndex).LOB = 4 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 7
        ' Slot 26 holds LOB 7 with intSize 2. LOB 8 is skipped, so LOB 9 follows in slot 27.
        DataID(intIndex).intSize = 2

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 9
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 17
        ' Slot 28 holds LOB 17. LOB 10 to 16 and 18 to 19 have no entries.
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 7
            ' LOB 20 and 21 go into slots 29 and 30. LOB 22 is absent, which ends this run.
            DataID(intIndex).LOB = 20 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 2
            DataID(intIndex).HOB = 7
            DataID(intIndex).LOB = 23 + lngIndex
            ' LOB 23 to 25 go into slots 31 to 33 with intSize 2. Their neighbours take 1, so a
            ' change of intSize splits the runs as well as a gap in LOB does.
            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 7
            DataID(intIndex).LOB = 26 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 29
        ' Slot 36 holds LOB 29 with intSize 25. LOB 28 is absent.
        DataID(intIndex).intSize = 25
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 30
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        For lngIndex = 0 To 7
            DataID(intIndex).HOB = 7
            ' Eight passes write LOB 32 to 39 into slots 38 to 45.
            DataID(intIndex).LOB = 32 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 4
            DataID(intIndex).HOB = 7
            ' LOB 48 to 52 go into slots 46 to 50, and intIndex leaves the loop at 51.
            DataID(intIndex).LOB = 48 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 53
        ' LOB 53 continues the LOB run but takes intSize 3, so it is written alone into slot 51.
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 54
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 61
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 80
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        For lngIndex = 0 To 4
            DataID(intIndex).HOB = 7
            ' LOB 82 to 86 go into slots 55 to 59. LOB 87 follows alone because its intSize is 2.
            DataID(intIndex).LOB = 82 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 87
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 89
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 97
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 7
            ' LOB 99 and 100 go into slots 63 and 64. LOB 101 is consecutive but takes intSize 2,
            ' so it is written separately.
            DataID(intIndex).LOB = 99 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 101
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 114
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 115
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 132
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 134
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 135
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        ' LOB 134 to 138 are consecutive but have intSize 3, 1, 3, 2 and 1, so each one is written
        ' alone, into slots 69 to 73.
        DataID(intIndex).LOB = 136
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 137
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 138
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 144
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 145
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 146
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        ' Slot 77 holds LOB 244, after a gap in LOB from 146.
        DataID(intIndex).LOB = 244
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 246
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        ' LOB 248 to 251 take 1 byte each. LOB 252 follows on its own because its value is 16
        ' bytes.
        For lngIndex = 0 To 3
            DataID(intIndex).HOB = 7
            ' LOB 248 to 251 go into slots 79 to 82.
            DataID(intIndex).LOB = 248 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 252
        DataID(intIndex).intSize = 16
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 7
        DataID(intIndex).LOB = 254
        ' Slot 84 holds LOB 254, the last HOB 7 entry. HOB 7 has 64 entries in all, in slots 21 to
        ' 84.
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        ' HOB 8 entries start at index 85.
        For lngIndex = 0 To 6
            DataID(intIndex).HOB = 8
            ' LOB 49 to 55 go into slots 85 to 91. LOB 56 continues the LOB values but takes
            ' intSize 2, so it follows alone.
            DataID(intIndex).LOB = 49 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 56
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 65
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 66
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 68
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 90
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 91
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 8
            DataID(intIndex).LOB = 93 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 95
        ' Slot 100 holds LOB 95 with intSize 4. The runs on either side have smaller sizes.
        DataID(intIndex).intSize = 4
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 96
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 97
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 100
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 101
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 103
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 112
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 113
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 115
        ' LOB 115, 116 and 117 go into slots 108 to 110 with intSize 4, 1 and 4. They cannot share
        ' a loop.
        DataID(intIndex).intSize = 4
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 116
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 117
        DataID(intIndex).intSize = 4
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 121
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 8
            ' LOB 122 and 123 go into slots 112 and 113.
            DataID(intIndex).LOB = 122 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 126
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        For lngIndex = 0 To 4
            DataID(intIndex).HOB = 8
            ' LOB 127 to 131 go into slots 115 to 119.
            DataID(intIndex).LOB = 127 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 8
            DataID(intIndex).LOB = 134 + lngIndex
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 138
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 8
        DataID(intIndex).LOB = 144
        ' Slot 123 holds LOB 144, the last HOB 8 entry. HOB 8 has 39 entries, in slots 85 to 123.
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        ' The two HOB 9 entries go into slots 124 and 125.
        DataID(intIndex).HOB = 9
        ' LOB 0 here is a real entry value, in slot 124.
        DataID(intIndex).LOB = 0
        DataID(intIndex).intSize = 3
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 9
        DataID(intIndex).LOB = 4
        DataID(intIndex).intSize = 1
        intIndex = intIndex + 1

        ' HOB 48 entries start at index 126.
        DataID(intIndex).HOB = 48
        ' HOB 48 has seven entries, in slots 126 to 132, with LOB values spread from 15 to 117.
        DataID(intIndex).LOB = 15
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 55
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 62
        DataID(intIndex).intSize = 6
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 76
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 78
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 85
        DataID(intIndex).intSize = 2

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 48
        DataID(intIndex).LOB = 117
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        ' HOB 49 entries start at index 133. Their sizes range from 2 to 41 bytes, so a single
        ' size cannot stand in for the whole group.
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 31
        DataID(intIndex).intSize = 10
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 32
        DataID(intIndex).intSize = 4
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 33
        ' Slot 135 holds LOB 33 with intSize 41, the largest size in this group.
        DataID(intIndex).intSize = 41
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 34
        DataID(intIndex).intSize = 13
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 35
        DataID(intIndex).intSize = 10
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 36
        DataID(intIndex).intSize = 11
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 37
        DataID(intIndex).intSize = 18
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 38
        DataID(intIndex).intSize = 9
        intIndex = intIndex + 1
        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 49
            ' LOB 39 and 40 go into slots 141 and 142. They are the only consecutive pair in HOB
            ' 49 that shares an intSize, and so the only HOB 49 entries written by a loop.
            DataID(intIndex).LOB = 39 + lngIndex
            DataID(intIndex).intSize = 10
            intIndex = intIndex + 1
        Next
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 41
        DataID(intIndex).intSize = 4
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 42
        DataID(intIndex).intSize = 16
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 43
        DataID(intIndex).intSize = 30
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 44
        DataID(intIndex).intSize = 16
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 45
        DataID(intIndex).intSize = 12
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 46
        DataID(intIndex).intSize = 18
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 47
        DataID(intIndex).intSize = 9
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        ' LOB 48 is absent. Slot 150 holds LOB 49, and slot 151 holds LOB 64.
        DataID(intIndex).LOB = 49
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1
        DataID(intIndex).HOB = 49
        DataID(intIndex).LOB = 64
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        ' HOB 208 entries start at index 152. These loops write runs of 6, 6, 5, 4 and 5
        ' consecutive LOB values.
        For lngIndex = 0 To 5
            DataID(intIndex).HOB = 208
            ' LOB 16 to 21 go into slots 152 to 157.
            DataID(intIndex).LOB = 16 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 5
            DataID(intIndex).HOB = 208
            ' LOB 32 to 37 go into slots 158 to 163.
            DataID(intIndex).LOB = 32 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 4
            DataID(intIndex).HOB = 208
            DataID(intIndex).LOB = 48 + lngIndex

            ' This run takes intSize 1, unlike the intSize 2 of the runs around it. LOB 48 to 52
            ' go into slots 164 to 168.
            DataID(intIndex).intSize = 1

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 3
            DataID(intIndex).HOB = 208
            ' LOB 64 to 67 go into slots 169 to 172.
            DataID(intIndex).LOB = 64 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 4
            DataID(intIndex).HOB = 208
            ' LOB 80 to 84 go into slots 173 to 177.
            DataID(intIndex).LOB = 80 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next

        ' LOB 85 and 86 carry on the run that ended at 84, but they take 4 bytes, so they need
        ' their own loop. LOB 87 and 88 go back to 2 bytes.
        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 208
            DataID(intIndex).LOB = 85 + lngIndex

            DataID(intIndex).intSize = 4

            intIndex = intIndex + 1
        Next
        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 208
            DataID(intIndex).LOB = 87 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next
        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 208
            ' LOB 96 and 97 take intSize 3 and go into slots 182 and 183. LOB 98 and 99 drop back
            ' to 2, so they need the next loop.
            DataID(intIndex).LOB = 96 + lngIndex

            DataID(intIndex).intSize = 3

            intIndex = intIndex + 1
        Next

        For lngIndex = 0 To 1
            DataID(intIndex).HOB = 208
            DataID(intIndex).LOB = 98 + lngIndex

            DataID(intIndex).intSize = 2

            intIndex = intIndex + 1
        Next
        DataID(intIndex).HOB = 208
        DataID(intIndex).LOB = 100
        ' Slot 186 holds LOB 100 with intSize 6, which ends the run from 96.
        DataID(intIndex).intSize = 6
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 208
        DataID(intIndex).LOB = 112
        ' Slot 187 holds LOB 112, the last HOB 208 entry. HOB 208 has 36 entries, in slots 152 to
        ' 187.
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        ' HOB 241 entries start at index 188.
        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 0
        ' Slot 188 holds LOB 0 with intSize 18.
        DataID(intIndex).intSize = 18
        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 1
        DataID(intIndex).intSize = 2
        intIndex = intIndex + 1

        For lngIndex = 0 To 1

            DataID(intIndex).HOB = 241
            ' LOB 2 and 3 go into slots 190 and 191 with intSize 4. LOB 4 returns to intSize 2 in
            ' slot 192.
            DataID(intIndex).LOB = 2 + lngIndex

            DataID(intIndex).intSize = 4

            intIndex = intIndex + 1

        Next

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 4
        DataID(intIndex).intSize = 2

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 138
        DataID(intIndex).intSize = 5

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 144
        ' Slot 194 holds LOB 144 with intSize 17.
        DataID(intIndex).intSize = 17

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 146
        DataID(intIndex).intSize = 5

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 147
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 151
        DataID(intIndex).intSize = 6

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 244
        DataID(intIndex).intSize = 4

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 241
        DataID(intIndex).LOB = 254
        ' Slot 199 holds LOB 254 with intSize 24. HOB 241 has 12 entries, in slots 188 to 199.
        DataID(intIndex).intSize = 24

        intIndex = intIndex + 1

        ' The HOB 253 entries fill slots 200 to 208, the end of the table.
        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 4
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 71
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 76
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 84
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 86
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 88
        DataID(intIndex).intSize = 1

        intIndex = intIndex + 1
        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 89
        ' Slot 206 holds LOB 89 with intSize 8. The LOB 88 entry just before it has intSize 1.
        DataID(intIndex).intSize = 8

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 98
        DataID(intIndex).intSize = 2

        intIndex = intIndex + 1

        DataID(intIndex).HOB = 253
        DataID(intIndex).LOB = 101
        ' This is the last write, to slot 208. If DataID ended at 207, this line would raise the
        ' error, and -1 would come back with slots 0 to 207 already filled.
        DataID(intIndex).intSize = 8

        intIndex = intIndex + 1

        ' intIndex is 209 here, the count of entries written. It is not returned, so callers see
        ' only 0 or -1.
        Return (0)

' Reached on any runtime error in the writes above. No entry already written is undone.
errhandler:
        ' The -1 gives no sign of which slot failed, and the value of intIndex at that point is
        ' lost.
        Return (-1)
    End Function
End Module
