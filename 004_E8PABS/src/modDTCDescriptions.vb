''' <summary>
''' Fills a caller-supplied array with English description texts, one per index from 0 to 254, so a
''' numeric code can be turned into readable text by a plain array lookup. The single procedure
''' writes every slot in that range on each call and reads none of them, so calling it again gives
''' the same result. The array must already exist with an upper bound of at least 254 before the
''' call. The module keeps no state of its own and holds no copy of the table. Many texts recur at
''' several indices, so the mapping only works one way, from index to text.
''' </summary>
Module modDTCDescriptions
    ''' <summary>
    ''' The parameter is ByVal, but an array is a reference type, so the assignments below change
    ''' the caller's own array; ByVal only means that replacing the whole array here would not reach
    ''' the caller. Elements are typed Object, so a reader needs CStr or a cast to get a String
    ''' back. If the array is Nothing, the first write raises NullReferenceException. If its upper
    ''' bound is below 254, the first write past the end raises IndexOutOfRangeException; slots
    ''' already written keep their new texts and the rest keep their old values. Slots above 254 are
    ''' never touched, so a larger array keeps whatever it held there.
    ''' </summary>
    Sub LoadExplainedErrors(ByVal aryExplainedErrors() As Object)

        ' Each text is stored at an explicit index rather than appended, so editing one line
        ' changes only that slot. The writes run from top to bottom, so if the same index were
        ' assigned twice, the later line would win.
        aryExplainedErrors(0) = "bad intelligent device or component"
        ' Indices 0, 1, 8 and 11 share this device text. This is one of many places where distinct
        ' indices map to identical strings, so comparing texts cannot recover which index produced
        ' them.
        aryExplainedErrors(1) = "bad intelligent device or component"
        aryExplainedErrors(2) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(3) = "voltage above normal or shorted high"
        aryExplainedErrors(4) = "out of calibration" 'wrong sensor
        ' The plain invalid-data text is stored at 5, 10, 167, 204 and 224. A whole-string
        ' comparison treats it as different from the longer invalid-data-or-timeout text at 254.
        aryExplainedErrors(5) = "invalid data" 'no sensor
        aryExplainedErrors(6) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(7) = "abnormal update rate"
        aryExplainedErrors(8) = "bad intelligent device or component"
        ' From here to 24, eleven texts run in a fixed order: below range, erratic, voltage high,
        ' voltage low, current low, current high, mechanical, frequency, update rate, rate of
        ' change and cause unknown. The same order comes back in full from 51 onward.
        aryExplainedErrors(9) = "out of calibration" 'wrong sensor
        aryExplainedErrors(10) = "invalid data"
        aryExplainedErrors(11) = "bad intelligent device or component"
        aryExplainedErrors(12) = "out of calibration"
        aryExplainedErrors(13) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(14) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(15) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(16) = "voltage above normal or shorted high"
        aryExplainedErrors(17) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(18) = "current below normal or open circuit"
        aryExplainedErrors(19) = "current above normal or grounded circuit"
        ' This slot breaks the pattern. Where the twelve-text cycle starting at 51 puts the device
        ' text in twelfth place, this slot holds the timeout text, which appears nowhere else.
        aryExplainedErrors(20) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(21) = "abnormal frequency, pulse width or period"
        ' Indices 27 to 50 form six groups of four in a fixed order, so for any index n in this
        ' range, (n - 27) Mod 4 selects the text: 0 voltage high, 1 voltage low, 2 current low, 3
        ' calibration. Example: 42 gives (42 - 27) Mod 4 = 15 Mod 4 = 3, out of calibration, which
        ' matches the assignment at 42.
        aryExplainedErrors(22) = "abnormal update rate"
        aryExplainedErrors(23) = "abnormal rate of change"
        aryExplainedErrors(24) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(25) = "message timeout"
        aryExplainedErrors(26) = "abnormal update rate"
        aryExplainedErrors(27) = "voltage above normal or shorted high"
        aryExplainedErrors(28) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(29) = "current below normal or open circuit"
        aryExplainedErrors(30) = "out of calibration" 'wrong sensor
        aryExplainedErrors(31) = "voltage above normal or shorted high"
        aryExplainedErrors(32) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(33) = "current below normal or open circuit"
        aryExplainedErrors(34) = "out of calibration" 'wrong sensor
        aryExplainedErrors(35) = "voltage above normal or shorted high"
        aryExplainedErrors(36) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(37) = "current below normal or open circuit"
        aryExplainedErrors(38) = "out of calibration" 'wrong sensor
        aryExplainedErrors(39) = "voltage above normal or shorted high"
        aryExplainedErrors(40) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(41) = "current below normal or open circuit"
        aryExplainedErrors(42) = "out of calibration" 'wrong sensor
        aryExplainedErrors(43) = "voltage above normal or shorted high"
        aryExplainedErrors(44) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(45) = "current below normal or open circuit"
        ' From 51 to 122 the twelve texts repeat six times without change, so the text depends
        ' only on (n - 51) Mod 12. Example: 65 gives 14 Mod 12 = 2, the third text of the cycle,
        ' voltage above normal, which matches the entry at 65. Likewise, 122 gives 71 Mod 12 = 11,
        ' the device text.
        aryExplainedErrors(46) = "out of calibration" 'wrong sensor
        aryExplainedErrors(47) = "voltage above normal or shorted high"
        aryExplainedErrors(48) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(49) = "current below normal or open circuit"
        aryExplainedErrors(50) = "out of calibration" 'wrong sensor
        aryExplainedErrors(51) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(52) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(53) = "voltage above normal or shorted high"
        aryExplainedErrors(54) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(55) = "current below normal or open circuit"
        aryExplainedErrors(56) = "current above normal or grounded circuit"
        aryExplainedErrors(57) = "mechanical system not responding properly or out of adjustment"
        ' This is the second pass of the cycle. Each pass starts at 51 + 12k, which the Mod 12
        ' rule depends on, so editing a text inside one pass breaks that rule for that index only.
        aryExplainedErrors(58) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(59) = "abnormal update rate"
        aryExplainedErrors(60) = "abnormal rate of change"
        aryExplainedErrors(61) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(62) = "bad intelligent device or component"
        aryExplainedErrors(63) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(64) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(65) = "voltage above normal or shorted high"
        aryExplainedErrors(66) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(67) = "current below normal or open circuit"
        aryExplainedErrors(68) = "current above normal or grounded circuit"
        aryExplainedErrors(69) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(70) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(71) = "abnormal update rate"
        aryExplainedErrors(72) = "abnormal rate of change"
        aryExplainedErrors(73) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(74) = "bad intelligent device or component"
        aryExplainedErrors(75) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(76) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(77) = "voltage above normal or shorted high"
        aryExplainedErrors(78) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(79) = "current below normal or open circuit"
        aryExplainedErrors(80) = "current above normal or grounded circuit"
        aryExplainedErrors(81) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(82) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(83) = "abnormal update rate"
        aryExplainedErrors(84) = "abnormal rate of change"
        aryExplainedErrors(85) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(86) = "bad intelligent device or component"
        aryExplainedErrors(87) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(88) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(89) = "voltage above normal or shorted high"
        aryExplainedErrors(90) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(91) = "current below normal or open circuit"
        aryExplainedErrors(92) = "current above normal or grounded circuit"
        aryExplainedErrors(93) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(94) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(95) = "abnormal update rate"
        aryExplainedErrors(96) = "abnormal rate of change"
        aryExplainedErrors(97) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(98) = "bad intelligent device or component"
        aryExplainedErrors(99) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(100) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(101) = "voltage above normal or shorted high"
        aryExplainedErrors(102) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(103) = "current below normal or open circuit"
        aryExplainedErrors(104) = "current above normal or grounded circuit"
        aryExplainedErrors(105) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(106) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(107) = "abnormal update rate"
        aryExplainedErrors(108) = "abnormal rate of change"
        aryExplainedErrors(109) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(110) = "bad intelligent device or component"
        aryExplainedErrors(111) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(112) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(113) = "voltage above normal or shorted high"
        aryExplainedErrors(114) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(115) = "current below normal or open circuit"
        aryExplainedErrors(116) = "current above normal or grounded circuit"
        aryExplainedErrors(117) = "mechanical system not responding properly or out of adjustment"
        ' From 123 to 143 the pattern shrinks to seven groups of three with no voltage-low text,
        ' and (n - 123) Mod 3 gives 0 voltage high, 1 current low, 2 current high. Example: 137
        ' gives 14 Mod 3 = 2, current above normal, which matches the line at 137.
        aryExplainedErrors(118) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(119) = "abnormal update rate"
        aryExplainedErrors(120) = "abnormal rate of change"
        aryExplainedErrors(121) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(122) = "bad intelligent device or component"
        aryExplainedErrors(123) = "voltage above normal or shorted high"
        aryExplainedErrors(124) = "current below normal or open circuit"
        aryExplainedErrors(125) = "current above normal or grounded circuit"
        aryExplainedErrors(126) = "voltage above normal or shorted high"
        aryExplainedErrors(127) = "current below normal or open circuit"
        aryExplainedErrors(128) = "current above normal or grounded circuit"
        aryExplainedErrors(129) = "voltage above normal or shorted high"
        aryExplainedErrors(130) = "current below normal or open circuit"
        aryExplainedErrors(131) = "current above normal or grounded circuit"
        aryExplainedErrors(132) = "voltage above normal or shorted high"
        aryExplainedErrors(133) = "current below normal or open circuit"
        aryExplainedErrors(134) = "current above normal or grounded circuit"
        aryExplainedErrors(135) = "voltage above normal or shorted high"
        aryExplainedErrors(136) = "current below normal or open circuit"
        aryExplainedErrors(137) = "current above normal or grounded circuit"
        aryExplainedErrors(138) = "voltage above normal or shorted high"
        ' The regular runs end here. From 144 onward the texts follow no single fixed cycle, so
        ' each index has to be read from its own line rather than worked out.
        aryExplainedErrors(139) = "current below normal or open circuit"
        aryExplainedErrors(140) = "current above normal or grounded circuit"
        aryExplainedErrors(141) = "voltage above normal or shorted high"
        aryExplainedErrors(142) = "current below normal or open circuit"
        aryExplainedErrors(143) = "current above normal or grounded circuit"
        aryExplainedErrors(144) = "out of calibration" 'wrong sensor
        aryExplainedErrors(145) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(146) = "voltage above normal or shorted high"
        aryExplainedErrors(147) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(148) = "current below normal or open circuit"
        aryExplainedErrors(149) = "current above normal or grounded circuit"
        aryExplainedErrors(150) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(151) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(152) = "voltage above normal or shorted high"
        aryExplainedErrors(153) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(154) = "current below normal or open circuit"
        ' Several slots from here on have trailing remarks that are narrower than the shared text.
        ' Only the quoted string goes into the array, so a caller reading the slot never sees the
        ' remark.
        aryExplainedErrors(155) = "current above normal or grounded circuit"
        aryExplainedErrors(156) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(157) = "voltage above normal or shorted high"
        aryExplainedErrors(158) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(159) = "current below normal or open circuit"
        aryExplainedErrors(160) = "out of calibration" 'Out of Input Range
        aryExplainedErrors(161) = "voltage above normal or shorted high"
        aryExplainedErrors(162) = "voltage below normal or shorted low / shorted to ground"
        ' Indices 168 and 169 both store the open-circuit text. The distinction in their trailing
        ' remarks is not stored, so code that must tell them apart has to test the index, not the
        ' text.
        aryExplainedErrors(163) = "current below normal or open circuit"
        aryExplainedErrors(164) = "out of calibration" 'Out of Plausibility
        aryExplainedErrors(165) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(166) = "out of calibration" 'Out of Input Range
        aryExplainedErrors(167) = "invalid data"
        ' This text appears only at 173. With 25, 245 and 254 it is one of four texts used just
        ' once, so a text match on any of these four identifies a single index.
        aryExplainedErrors(168) = "current below normal or open circuit" 'no reference voltage
        aryExplainedErrors(169) = "current below normal or open circuit" 'wrong reference voltage
        aryExplainedErrors(170) = "abnormal update rate"
        aryExplainedErrors(171) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(172) = "bad intelligent device or component"
        aryExplainedErrors(173) = "CAN line defective"
        aryExplainedErrors(174) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(175) = "voltage above normal or shorted high"
        aryExplainedErrors(176) = "current below normal or open circuit"
        aryExplainedErrors(177) = "out of calibration"
        aryExplainedErrors(178) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(179) = "voltage above normal or shorted high"
        aryExplainedErrors(180) = "current below normal or open circuit"
        aryExplainedErrors(181) = "out of calibration" 'Out of Input Range
        aryExplainedErrors(182) = "voltage above normal or shorted high"
        aryExplainedErrors(183) = "current below normal or open circuit"
        ' Indices 189 and 190 pair a below-range text with an above-range text. The above-range
        ' wording first appears at 190 and otherwise occurs only at 206, 210, 232 and 248.
        aryExplainedErrors(184) = "out of calibration" 'Plausibility between 2 values
        aryExplainedErrors(185) = "voltage above normal or shorted high"
        ' From 191 to 201 the eleven-step order seen at 14 to 24 reappears unchanged, and 202 then
        ' adds the device text as the cycle at 51 does. This run is not on the 51 + 12k grid,
        ' because (191 - 51) Mod 12 = 8, so the Mod 12 rule above does not reach here.
        aryExplainedErrors(186) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(187) = "current below normal or open circuit"
        aryExplainedErrors(188) = "out of calibration" 'wrong value
        aryExplainedErrors(189) = "data valid, but below normal operation range (most severe level)" 'under target value
        aryExplainedErrors(190) = "data valid, but above normal operation range (most severe level)" 'over target value
        aryExplainedErrors(191) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(192) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(193) = "voltage above normal or shorted high"
        aryExplainedErrors(194) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(195) = "current below normal or open circuit"
        aryExplainedErrors(196) = "current above normal or grounded circuit"
        aryExplainedErrors(197) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(198) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(199) = "abnormal update rate"
        aryExplainedErrors(200) = "abnormal rate of change"
        aryExplainedErrors(201) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(202) = "bad intelligent device or component"
        aryExplainedErrors(203) = "out of calibration"
        aryExplainedErrors(204) = "invalid data"
        aryExplainedErrors(205) = "current below normal or open circuit"
        ' Another full twelve-text cycle runs from 211 to 222. It is also off the grid at 51,
        ' since (211 - 51) Mod 12 = 4, so its positions must be read line by line.
        aryExplainedErrors(206) = "data valid, but above normal operation range (most severe level)"
        aryExplainedErrors(207) = "current above normal or grounded circuit"
        aryExplainedErrors(208) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(209) = "current below normal or open circuit"
        aryExplainedErrors(210) = "data valid, but above normal operation range (most severe level)"
        aryExplainedErrors(211) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(212) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(213) = "voltage above normal or shorted high"
        aryExplainedErrors(214) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(215) = "current below normal or open circuit"
        aryExplainedErrors(216) = "current above normal or grounded circuit"
        aryExplainedErrors(217) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(218) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(219) = "abnormal update rate"
        aryExplainedErrors(220) = "abnormal rate of change"
        aryExplainedErrors(221) = "failure mode not identifiable / root cause not known"
        aryExplainedErrors(222) = "bad intelligent device or component"
        aryExplainedErrors(223) = "out of calibration"
        aryExplainedErrors(224) = "invalid data"
        aryExplainedErrors(225) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(226) = "bad intelligent device or component"
        aryExplainedErrors(227) = "mechanical system not responding properly or out of adjustment"
        ' The cycle from 233 drops the cause-unknown step, so 243 holds the device text one slot
        ' earlier than the run at 191 would place it.
        aryExplainedErrors(228) = "bad intelligent device or component"
        aryExplainedErrors(229) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(230) = "voltage above normal or shorted high"
        aryExplainedErrors(231) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(232) = "data valid, but above normal operation range (most severe level)"
        aryExplainedErrors(233) = "data valid, but below normal operation range (most severe level)"
        aryExplainedErrors(234) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(235) = "voltage above normal or shorted high"
        aryExplainedErrors(236) = "voltage below normal or shorted low / shorted to ground"
        aryExplainedErrors(237) = "current below normal or open circuit"
        aryExplainedErrors(238) = "current above normal or grounded circuit"
        aryExplainedErrors(239) = "mechanical system not responding properly or out of adjustment"
        ' This is the only slot with this initialization text. A caller that matches on this
        ' string will therefore find index 245 and no other.
        aryExplainedErrors(240) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(241) = "abnormal update rate"
        aryExplainedErrors(242) = "abnormal rate of change"
        aryExplainedErrors(243) = "bad intelligent device or component"
        ' Slots 249 to 253 repeat the tail of the cycle, from erratic to rate of change, but skip
        ' every voltage and current text, so 250 is mechanical rather than voltage high.
        aryExplainedErrors(244) = "out of calibration"
        aryExplainedErrors(245) = "ESC initialization not complete"
        aryExplainedErrors(246) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(247) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(248) = "data valid, but above normal operation range (most severe level)"
        aryExplainedErrors(249) = "data erratric, intermittend or incorrect"
        aryExplainedErrors(250) = "mechanical system not responding properly or out of adjustment"
        aryExplainedErrors(251) = "abnormal frequency, pulse width or period"
        aryExplainedErrors(252) = "abnormal update rate"
        aryExplainedErrors(253) = "abnormal rate of change"
        ' This is the last slot written, so an array declared with bounds 0 to 254 ends up fully
        ' filled. Its combined invalid-data-and-timeout text appears only here.
        aryExplainedErrors(254) = "invalid data or time out"

    End Sub

End Module
