' Fills a caller-supplied Object array with fixed English texts for diagnostic events, one text
' per index, so other code can turn a numeric event index into readable text. The single public
' routine writes indexes 0 through 508 in ascending order, each exactly once, and reads nothing
' back. Its result therefore does not depend on what the array held before, and calling it again
' gives the same contents. Entries are grouped by source: CAN message timeouts and signal range
' checks first, then bus and startup faults, sensor alignment and radar checks, voltage and
' temperature, processor exceptions, motors, plausibility and safety-monitor events, and finally a
' long run of generic internal faults. Option Strict Off permits late binding and implicit
' narrowing, but the routine only stores String values into Object slots, which needs neither.
Option Strict Off
Option Explicit On

''' <summary>
''' Has no fields and keeps no state between calls. Module members are shared, so callers invoke the
''' loader directly by name without creating an instance.
''' </summary>
Module modLoadExplainedErrors

    ''' <summary>
    ''' The array is passed ByVal, but arrays are reference types, so every element write lands in
    ''' the caller's own array. Only reassigning the parameter itself would stay local. The caller
    ''' must size the array to at least 509 elements, an upper bound of 508 set by the last write,
    ''' 424 + 84. A shorter array raises IndexOutOfRangeException part way through, after the lower
    ''' slots are already filled. Passing Nothing raises NullReferenceException on the first write.
    ''' Slots above 508 are left untouched.
    ''' </summary>
    Public Sub LoadExplainedErrors(ByVal aryExplainedErrors() As Object) '101 103 105 107 109
        ' Most CAN messages get a contiguous block: one timeout entry, then one out-of-range entry
        ' per checked signal of that message. For example, ACC1 takes slots 0 and 1, and ACC2
        ' takes 2 through 4. The index alone identifies the event, so inserting a line here would
        ' mean renumbering every later literal by hand.
        aryExplainedErrors(0) = "CAN Time Out ACC1"
        '102
        aryExplainedErrors(1) = "CAN Out of Range for signal ACC1_MODE"

        aryExplainedErrors(2) = "CAN Time Out ACC2"
        aryExplainedErrors(3) = "CAN Out of Range for signal ACC2_ACTV_DEMAND"
        aryExplainedErrors(4) = "CAN Out of Range for signal ACC2_RQST_DIST_MODE"

        ' AEBS2 occupies 5 through 8: the timeout, then usage demand, message counter and checksum
        ' each as a separate range entry.
        aryExplainedErrors(5) = "CAN Time Out AEBS2"
        aryExplainedErrors(6) = "CAN Out of Range for signal AEBS2_DRVR_USAGE_DEMAND"
        aryExplainedErrors(7) = "CAN Out of Range for signal AEBS2_MSG_COUNTER"
        aryExplainedErrors(8) = "CAN Out of Range for signal AEBS2_MSG_CHKSUM"

        ' CCSS takes only two slots, its timeout at 9 and one speed-limit signal at 10.
        aryExplainedErrors(9) = "CAN Timeout for CCSS"
        aryExplainedErrors(10) = "CAN Out of Range for signal CCSS_LOW_SET_LIM_SPEED"

        ' CCVS1 has four separate timeout slots, 11 through 14, one per listed source. The ten
        ' signal range entries that follow, 15 through 24, carry no source suffix, so each signal
        ' has only one text whichever source sent it.
        aryExplainedErrors(11) = "CAN Time Out CCVS1_SA1"
        aryExplainedErrors(12) = "CAN Time Out CCVS1_SA2"
        aryExplainedErrors(13) = "CAN Time Out CCVS1_SA3"
        aryExplainedErrors(14) = "CAN Time Out CCVS1_SA4"
        aryExplainedErrors(15) = "CAN Out of Range for signal CCVS1_PRK_BRK_SWT"
        aryExplainedErrors(16) = "CAN Out of Range for signal CCVS1_CC_PAUSE_SWT"
        aryExplainedErrors(17) = "CAN Out of Range for signal CCVS1_VEH_SPEED"
        aryExplainedErrors(18) = "CAN Out of Range for signal CCVS1_CC_ENABLE_SWT"
        aryExplainedErrors(19) = "CAN Out of Range for signal CCVS1_BRK_SWT"
        aryExplainedErrors(20) = "CAN Out of Range for signal CCVS1_CLUTCH_SWT"
        aryExplainedErrors(21) = "CAN Out of Range for signal CCVS1_SET_SWT"
        aryExplainedErrors(22) = "CAN Out of Range for signal CCVS1_RESUME_SWT"
        aryExplainedErrors(23) = "CAN Out of Range for signal CCVS1_CC_SET_SPEED"
        aryExplainedErrors(24) = "CAN Out of Range for signal CCVS1_CC_STATES"

        ' CCVS3 takes 25 through 27: the timeout, then two readiness-status signals.
        aryExplainedErrors(25) = "CAN Time Out CCVS3"
        aryExplainedErrors(26) = "CAN Out of Range for signal CCVS3_AEBS_READINESS_STATUS"
        aryExplainedErrors(27) = "CAN Out of Range for signal CCVS3_ACC_READINESS_STATUS"

        ' EBC1 signals are split across the table. Slots 28 through 32 are here, two more
        ' control-active signals sit at 387 and 388, and the trailer ABS warning entries are at
        ' 444 through 446. A second EBC1 timeout text appears at 445.
        aryExplainedErrors(28) = "CAN Time Out EBC1"
        aryExplainedErrors(29) = "CAN Out of Range for signal EBC1_ABS_CTRL_ACTV"
        aryExplainedErrors(30) = "CAN Out of Range for signal EBC1_EBS_BRK_SWT"
        aryExplainedErrors(31) = "CAN Out of Range for signal EBC1_BRKPED_POS_PERCENT"
        aryExplainedErrors(32) = "CAN Out of Range for signal EBC1_ABS_FUL_OPR"

        ' EBC2 spans 33 through 38: the timeout and five wheel or axle speed signals.
        aryExplainedErrors(33) = "CAN Time Out EBC2"
        aryExplainedErrors(34) = "CAN Out of Range for signal EBC2_FRNT_AXLE_SPD"
        aryExplainedErrors(35) = "CAN Out of Range for signal EBC2_RELSPD_REARAXLE_LW"
        aryExplainedErrors(36) = "CAN Out of Range for signal EBC2_RELSPD_REARAXLE_RW"
        aryExplainedErrors(37) = "CAN Out of Range for signal EBC2_RELSPD_FRNTAXLE_LW"
        aryExplainedErrors(38) = "CAN Out of Range for signal EBC2_RELSPD_FRNTAXLE_RW"

        ' EBC5 spans 39 through 43, holding the timeout and four brake and XBR status signals.
        aryExplainedErrors(39) = "CAN Time Out EBC5"
        aryExplainedErrors(40) = "CAN Out of Range for signal EBC5_FOUND_BRK_USE"
        aryExplainedErrors(41) = "CAN Out of Range for signal EBC5_XBR_ACTV_CTRL_MODE"
        aryExplainedErrors(42) = "CAN Out of Range for signal EBC5_XBR_SYS_STATE"
        aryExplainedErrors(43) = "CAN Out of Range for signal EBC5_XBR_ACCR_LIM"

        ' EC1 uses 44 through 46, EEC1 uses 47 through 50, and one more EEC1 signal lives at 389.
        aryExplainedErrors(44) = "CAN Time Out EC1"
        aryExplainedErrors(45) = "CAN Out of Range for signal EC1_ENG_SPD_IDLE"
        aryExplainedErrors(46) = "CAN Out of Range for signal EC1_ENG_REF_TRQ"

        aryExplainedErrors(47) = "CAN Time Out EEC1"
        aryExplainedErrors(48) = "CAN Out of Range for signal EEC1_PERTRQ"
        aryExplainedErrors(49) = "CAN Out of Range for signal EEC1_DDENG_PERTRQ"
        aryExplainedErrors(50) = "CAN Out of Range for signal EEC1_ENG_SPD"

        ' EEC2 has its timeout at 51 and pedal position at 52. Its kick-down switch entry is far
        ' away at 390.
        aryExplainedErrors(51) = "CAN Time Out EEC2"
        aryExplainedErrors(52) = "CAN Out of Range for signal EEC2_ACCPED_POS1"

        ' ERC1 appears as three blocks that differ only in the source suffix. The driveline block
        ' has four signal entries, 54 through 57. The engine and exhaust blocks have only two
        ' each, 59 to 60 and 62 to 63. Their RETSEL and ACTMAX entries were placed later at 391 to
        ' 392 and 393 to 394.
        aryExplainedErrors(53) = "CAN Time Out ERC1 from Driveline Retarder"
        aryExplainedErrors(54) = "CAN Out of Range for signal ERC1_ACTRET_PERTRQ from Driveline Retarder"
        aryExplainedErrors(55) = "CAN Out of Range for signal ERC1_RETSEL_NONENG from Driveline Retarder"
        aryExplainedErrors(56) = "CAN Out of Range for signal ERC1_DDRET_PERTRQ from Driveline Retarder"
        aryExplainedErrors(57) = "CAN Out of Range for signal ERC1_ACTMAX_PERTRQ from Driveline Retarder"

        aryExplainedErrors(58) = "CAN Time Out ERC1 from Engine Retarder"
        aryExplainedErrors(59) = "CAN Out of Range for signal ERC1_ACTRET_PERTRQ from Engine Retarder"
        aryExplainedErrors(60) = "CAN Out of Range for signal ERC1_DDRET_PERTRQ from Engine Retarder"

        aryExplainedErrors(61) = "CAN Time Out ERC1 from Exhaust Retarder"
        aryExplainedErrors(62) = "CAN Out of Range for signal ERC1_ACTRET_PERTRQ from Exhaust Retarder"
        aryExplainedErrors(63) = "CAN Out of Range for signal ERC1_DDRET_PERTRQ from Exhaust Retarder"

        ' ETC1 uses 64 through 67. Slots 68 and 69 hold turn-signal texts that have no timeout of
        ' their own here; the matching timeout is at 395.
        aryExplainedErrors(64) = "CAN Time Out ETC1"
        aryExplainedErrors(65) = "CAN Out of Range for signal ETC1_TRANS_SHAFT_SPD"
        aryExplainedErrors(66) = "CAN Out of Range for signal ETC1_TRANS_DL_ENGAGED"
        aryExplainedErrors(67) = "CAN Out of Range for signal ETC1_TRANS_SHIFT_ENGAGED"
        ' Indexes 68 and 69 carry identical text, as do many later pairs. A search of the array by
        ' text finds only the first such slot and cannot recover the other index.
        aryExplainedErrors(68) = "CAN Out of Range for signal OEL_TURN_SIG_SWT"
        aryExplainedErrors(69) = "CAN Out of Range for signal OEL_TURN_SIG_SWT"

        ' Three RC blocks follow, one per retarder source. Each has two slots, timeout then
        ' reference torque, covering 70 through 75.
        aryExplainedErrors(70) = "CAN Time Out RC from Driveline Retarder"
        aryExplainedErrors(71) = "CAN Out of Range for signal RC_REF_RET_TRQ from Driveline Retarder"

        aryExplainedErrors(72) = "CAN Time Out RC from Engine Retarder"
        aryExplainedErrors(73) = "CAN Out of Range for signal RC_REF_RET_TRQ from Engine Retarder"

        aryExplainedErrors(74) = "CAN Time Out RC from Exhaust Retarder"
        aryExplainedErrors(75) = "CAN Out of Range for signal RC_REF_RET_TRQ from Exhaust Retarder"

        ' TCO1 spans 76 through 78.
        aryExplainedErrors(76) = "CAN Time Out TCO1"
        aryExplainedErrors(77) = "CAN Out of Range for signal TCO1_OUT_SHAFT_SPD"
        aryExplainedErrors(78) = "CAN Out of Range for signal TCO1_VEH_SPD"

        ' The TD block, 79 through 84, has only signal entries; its timeout is written at 396
        ' instead.
        aryExplainedErrors(79) = "CAN Out of Range for signal TD_SECS"
        aryExplainedErrors(80) = "CAN Out of Range for signal TD_MINS"
        aryExplainedErrors(81) = "CAN Out of Range for signal TD_HRS"
        aryExplainedErrors(82) = "CAN Out of Range for signal TD_MNTHS"
        aryExplainedErrors(83) = "CAN Out of Range for signal TD_DAYS"
        aryExplainedErrors(84) = "CAN Out of Range for signal TD_YRS"

        ' VDC1 likewise has signal entries 85 through 88 here and its timeout at 397.
        aryExplainedErrors(85) = "CAN Out of Range for signal VDC1_ROP_ENG_CTRL_ACTV"
        aryExplainedErrors(86) = "CAN Out of Range for signal VDC1_ROP_BRK_CTRL_ACTV"
        aryExplainedErrors(87) = "CAN Out of Range for signal VDC1_YC_ENG_CTRL_ACTV"
        aryExplainedErrors(88) = "CAN Out of Range for signal VDC1_YC_BRK_CTRL_ACTV"

        ' VDC2 occupies 89 through 92. A further VDC2 signal, lateral acceleration, is stored at
        ' 410.
        aryExplainedErrors(89) = "CAN Time Out VDC2"
        aryExplainedErrors(90) = "CAN Out of Range for signal VDC2_STEER_WHL_ANGL"
        aryExplainedErrors(91) = "CAN Out of Range for signal VDC2_STEER_WHL_TRN_CNTR"
        aryExplainedErrors(92) = "CAN Out of Range for signal VDC2_YAW_RATE"

        ' Slot 93 has no timeout entry anywhere in the table. The VDHR distance entry at 94 has
        ' its timeout at 398.
        aryExplainedErrors(93) = "CAN Out of Range for signal VI_VEH_IDENT_NUM"

        aryExplainedErrors(94) = "CAN Out of Range for signal VDHR_HIGHRES_TOT_VEH_DIST"

        ' The six target A blocks are nine slots each: a timeout at 95 + 9 × (n − 1), then eight
        ' signal entries. For n = 3 that gives the timeout at 113 and signals 114 through 121. The
        ' sixth block ends at 148, so the target B blocks start at 149.
        aryExplainedErrors(95) = "CAN Time Out VTRGT1A"
        aryExplainedErrors(96) = "CAN Out of Range for signal VTRGT1A_OBJ_DIST"
        aryExplainedErrors(97) = "CAN Out of Range for signal VTRGT1A_OBJ_REL_SPEED"
        aryExplainedErrors(98) = "CAN Out of Range for signal VTRGT1A_OBJ_REL_ACCLN"
        aryExplainedErrors(99) = "CAN Out of Range for signal VTRGT1A_OBJ_ID"
        aryExplainedErrors(100) = "CAN Out of Range for signal VTRGT1A_OBJ_LIFE_TIME"
        aryExplainedErrors(101) = "CAN Out of Range for signal VTRGT1A_OBJ_DYN_PROP"
        aryExplainedErrors(102) = "CAN Out of Range for signal VTRGT1A_OBJ_CLASSIFY"
        ' This last signal of each A block closes it, so the next block's timeout follows directly
        ' at the next index.
        aryExplainedErrors(103) = "CAN Out of Range for signal VTRGT1A_IS_OBJ" '63

        aryExplainedErrors(104) = "CAN Time Out VTRGT2A"
        aryExplainedErrors(105) = "CAN Out of Range for signal VTRGT2A_OBJ_DIST"
        aryExplainedErrors(106) = "CAN Out of Range for signal VTRGT2A_OBJ_REL_SPEED"
        aryExplainedErrors(107) = "CAN Out of Range for signal VTRGT2A_OBJ_REL_ACCLN"
        aryExplainedErrors(108) = "CAN Out of Range for signal VTRGT2A_OBJ_ID"
        aryExplainedErrors(109) = "CAN Out of Range for signal VTRGT2A_OBJ_LIFE_TIME"
        aryExplainedErrors(110) = "CAN Out of Range for signal VTRGT2A_OBJ_DYN_PROP"
        aryExplainedErrors(111) = "CAN Out of Range for signal VTRGT2A_OBJ_CLASSIFY"
        aryExplainedErrors(112) = "CAN Out of Range for signal VTRGT2A_IS_OBJ" '63

        aryExplainedErrors(113) = "CAN Time Out VTRGT3A"
        aryExplainedErrors(114) = "CAN Out of Range for signal VTRGT3A_OBJ_DIST"
        aryExplainedErrors(115) = "CAN Out of Range for signal VTRGT3A_OBJ_REL_SPEED"
        aryExplainedErrors(116) = "CAN Out of Range for signal VTRGT3A_OBJ_REL_ACCLN"
        aryExplainedErrors(117) = "CAN Out of Range for signal VTRGT3A_OBJ_ID"
        aryExplainedErrors(118) = "CAN Out of Range for signal VTRGT3A_OBJ_LIFE_TIME"
        aryExplainedErrors(119) = "CAN Out of Range for signal VTRGT3A_OBJ_DYN_PROP"
        aryExplainedErrors(120) = "CAN Out of Range for signal VTRGT3A_OBJ_CLASSIFY"
        aryExplainedErrors(121) = "CAN Out of Range for signal VTRGT3A_IS_OBJ" '63

        aryExplainedErrors(122) = "CAN Time Out VTRGT4A"
        aryExplainedErrors(123) = "CAN Out of Range for signal VTRGT4A_OBJ_DIST"
        aryExplainedErrors(124) = "CAN Out of Range for signal VTRGT4A_OBJ_REL_SPEED"
        aryExplainedErrors(125) = "CAN Out of Range for signal VTRGT4A_OBJ_REL_ACCLN"
        aryExplainedErrors(126) = "CAN Out of Range for signal VTRGT4A_OBJ_ID"
        aryExplainedErrors(127) = "CAN Out of Range for signal VTRGT4A_OBJ_LIFE_TIME"
        aryExplainedErrors(128) = "CAN Out of Range for signal VTRGT4A_OBJ_DYN_PROP"
        aryExplainedErrors(129) = "CAN Out of Range for signal VTRGT4A_OBJ_CLASSIFY"
        aryExplainedErrors(130) = "CAN Out of Range for signal VTRGT4A_IS_OBJ" '63

        aryExplainedErrors(131) = "CAN Time Out VTRGT5A"
        aryExplainedErrors(132) = "CAN Out of Range for signal VTRGT5A_OBJ_DIST"
        aryExplainedErrors(133) = "CAN Out of Range for signal VTRGT5A_OBJ_REL_SPEED"
        aryExplainedErrors(134) = "CAN Out of Range for signal VTRGT5A_OBJ_REL_ACCLN"
        aryExplainedErrors(135) = "CAN Out of Range for signal VTRGT5A_OBJ_ID"
        aryExplainedErrors(136) = "CAN Out of Range for signal VTRGT5A_OBJ_LIFE_TIME"
        aryExplainedErrors(137) = "CAN Out of Range for signal VTRGT5A_OBJ_DYN_PROP"
        aryExplainedErrors(138) = "CAN Out of Range for signal VTRGT5A_OBJ_CLASSIFY"
        aryExplainedErrors(139) = "CAN Out of Range for signal VTRGT5A_IS_OBJ" '63

        aryExplainedErrors(140) = "CAN Time Out VTRGT6A"
        aryExplainedErrors(141) = "CAN Out of Range for signal VTRGT6A_OBJ_DIST"
        aryExplainedErrors(142) = "CAN Out of Range for signal VTRGT6A_OBJ_REL_SPEED"
        aryExplainedErrors(143) = "CAN Out of Range for signal VTRGT6A_OBJ_REL_ACCLN"
        aryExplainedErrors(144) = "CAN Out of Range for signal VTRGT6A_OBJ_ID"
        aryExplainedErrors(145) = "CAN Out of Range for signal VTRGT6A_OBJ_LIFE_TIME"
        aryExplainedErrors(146) = "CAN Out of Range for signal VTRGT6A_OBJ_DYN_PROP"
        aryExplainedErrors(147) = "CAN Out of Range for signal VTRGT6A_OBJ_CLASSIFY"
        aryExplainedErrors(148) = "CAN Out of Range for signal VTRGT6A_IS_OBJ" '63

        '63
        aryExplainedErrors(149) = "CAN Time Out VTRGT1B"
        ' The six target B blocks are eight slots each: a timeout at 149 + 8 × (n − 1), six signal
        ' entries, then the ACC object quality entry. For n = 4 the timeout is at 173 and the
        ' entries run 174 through 180. The sixth block ends at 196.
        aryExplainedErrors(150) = "CAN Out of Range for signal VTRGT1B_OBJ_DIST_Y"
        aryExplainedErrors(151) = "CAN Out of Range for signal VTRGT1B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(152) = "CAN Out of Range for signal VTRGT1B_OBS_PROB"
        aryExplainedErrors(153) = "CAN Out of Range for signal VTRGT1B_RCS"
        aryExplainedErrors(154) = "CAN Out of Range for signal VTRGT1B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(155) = "CAN Out of Range for signal VTRGT1B_EBA_STATOBJ_QLTY"
        '64
        aryExplainedErrors(156) = "CAN Out of Range for signal VTRGT1B_ACC_OBJ_QLTY"

        '63
        aryExplainedErrors(157) = "CAN Time Out VTRGT2B"
        aryExplainedErrors(158) = "CAN Out of Range for signal VTRGT2B_OBJ_DIST_Y"
        aryExplainedErrors(159) = "CAN Out of Range for signal VTRGT2B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(160) = "CAN Out of Range for signal VTRGT2B_OBS_PROB"
        aryExplainedErrors(161) = "CAN Out of Range for signal VTRGT2B_RCS"
        aryExplainedErrors(162) = "CAN Out of Range for signal VTRGT2B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(163) = "CAN Out of Range for signal VTRGT2B_EBA_STATOBJ_QLTY"
        '64
        aryExplainedErrors(164) = "CAN Out of Range for signal VTRGT2B_ACC_OBJ_QLTY"

        '63
        aryExplainedErrors(165) = "CAN Time Out VTRGT3B"
        aryExplainedErrors(166) = "CAN Out of Range for signal VTRGT3B_OBJ_DIST_Y"
        aryExplainedErrors(167) = "CAN Out of Range for signal VTRGT3B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(168) = "CAN Out of Range for signal VTRGT3B_OBS_PROB"
        aryExplainedErrors(169) = "CAN Out of Range for signal VTRGT3B_RCS"
        aryExplainedErrors(170) = "CAN Out of Range for signal VTRGT3B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(171) = "CAN Out of Range for signal VTRGT3B_EBA_STATOBJ_QLTY"
        '64
        aryExplainedErrors(172) = "CAN Out of Range for signal VTRGT3B_ACC_OBJ_QLTY"

        '63
        aryExplainedErrors(173) = "CAN Time Out VTRGT4B"
        aryExplainedErrors(174) = "CAN Out of Range for signal VTRGT4B_OBJ_DIST_Y"
        aryExplainedErrors(175) = "CAN Out of Range for signal VTRGT4B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(176) = "CAN Out of Range for signal VTRGT4B_OBS_PROB"
        aryExplainedErrors(177) = "CAN Out of Range for signal VTRGT4B_RCS"
        aryExplainedErrors(178) = "CAN Out of Range for signal VTRGT4B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(179) = "CAN Out of Range for signal VTRGT4B_EBA_STATOBJ_QLTY"
        '64
        aryExplainedErrors(180) = "CAN Out of Range for signal VTRGT4B_ACC_OBJ_QLTY"

        '63
        aryExplainedErrors(181) = "CAN Time Out VTRGT5B"
        aryExplainedErrors(182) = "CAN Out of Range for signal VTRGT5B_OBJ_DIST_Y"
        aryExplainedErrors(183) = "CAN Out of Range for signal VTRGT5B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(184) = "CAN Out of Range for signal VTRGT5B_OBS_PROB"
        aryExplainedErrors(185) = "CAN Out of Range for signal VTRGT5B_RCS"
        aryExplainedErrors(186) = "CAN Out of Range for signal VTRGT5B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(187) = "CAN Out of Range for signal VTRGT5B_EBA_STATOBJ_QLTY"
        ' 64
        aryExplainedErrors(188) = "CAN Out of Range for signal VTRGT5B_ACC_OBJ_QLTY"

        '63
        aryExplainedErrors(189) = "CAN Time Out VTRGT6B"
        aryExplainedErrors(190) = "CAN Out of Range for signal VTRGT6B_OBJ_DIST_Y"
        aryExplainedErrors(191) = "CAN Out of Range for signal VTRGT6B_OBJ_REL_SPEED_Y"
        aryExplainedErrors(192) = "CAN Out of Range for signal VTRGT6B_OBS_PROB"
        aryExplainedErrors(193) = "CAN Out of Range for signal VTRGT6B_RCS"
        aryExplainedErrors(194) = "CAN Out of Range for signal VTRGT6B_EBA_MOVOBJ_QLTY"
        aryExplainedErrors(195) = "CAN Out of Range for signal VTRGT6B_EBA_STATOBJ_QLTY"
        ' 64
        aryExplainedErrors(196) = "CAN Out of Range for signal VTRGT6B_ACC_OBJ_QLTY"

        ' Road data is the largest single block, a timeout at 197 followed by ten signal entries,
        ' 198 through 207.
        aryExplainedErrors(197) = "CAN Time Out VTROADDATA"
        aryExplainedErrors(198) = "CAN Out of Range for signal VTRD_ROAD_TYPE"
        aryExplainedErrors(199) = "CAN Out of Range for signal VTRD_RIGHT_LANE_RIDEABLE"
        aryExplainedErrors(200) = "CAN Out of Range for signal VTRD_LEFT_LANE_RIDEABLE"
        aryExplainedErrors(201) = "CAN Out of Range for signal VTRD_NUM_LANE_RIGHT"
        aryExplainedErrors(202) = "CAN Out of Range for signal VTRD_NUM_LANE_LEFT"
        aryExplainedErrors(203) = "CAN Out of Range for signal VTRD_LAT_DIST_LEFT_BORDER"
        aryExplainedErrors(204) = "CAN Out of Range for signal VTRD_LAT_DIST_RIGHT_BORDER"
        aryExplainedErrors(205) = "CAN Out of Range for signal VTRD_LANE_WIDTH"
        aryExplainedErrors(206) = "CAN Out of Range for signal VTRD_TUNNEL_DETECTION"
        aryExplainedErrors(207) = "CAN Out of Range for signal VTRD_SIDE_LOBE"

        ' ETC2, at 208 and 209, is the last per-message CAN block. From 210 on, entries describe
        ' bus-level, startup and controller conditions rather than individual signals.
        aryExplainedErrors(208) = "CAN Time Out ETC2"
        aryExplainedErrors(209) = "CAN Out of Range for signal ETC2_TRANS_CURRENT_GEAR"

        '210
        ' This DTC should not be disabled!

        aryExplainedErrors(210) = "CAN 0 Bus off"
        '211
        aryExplainedErrors(211) = "CAN 1 Bus Off"
        ' Slots 210 through 213 cover the two bus-off states and the two reset-mode timeouts.
        aryExplainedErrors(212) = "CAN Enter Reset Mode Timeout"
        aryExplainedErrors(213) = "CAN Leave Reset Mode Timeout"

        ' A near-identical bootloader text is stored again at 438. The two differ in spacing and
        ' capitalisation, so an exact string comparison treats them as different.
        aryExplainedErrors(214) = "Bootloader: invalid bootloader and application interface"

        ' The two address-claim failures, one per application, take 215 and 216.
        aryExplainedErrors(215) = "Address Claim Failed for ACC Controller application"
        aryExplainedErrors(216) = "Address Claim Failed for AEBS Controller application"

        aryExplainedErrors(217) = "Mirabex Production Data could not be read from EEPROM during startup"


        '0x0405
        aryExplainedErrors(218) = "The event intermediate ring buffer detected an overflow. Reported events may be lost"
        '0x0X07
        aryExplainedErrors(219) = "Dem PostBuild Configuration is invalid"

        '0x420
        aryExplainedErrors(220) = "NVM Error"
        '0x040F
        aryExplainedErrors(221) = "NVM Error"
        '0x0423  
        aryExplainedErrors(222) = "Write operation into EEPROM is refused then this event is set"
        '0x0425
        aryExplainedErrors(223) = "NVM event"
        '0x0427
        aryExplainedErrors(224) = "EEPROM verify failed"

        ' 00-1 10.04.2006
        aryExplainedErrors(225) = "Blockage Detection detected system damping"

        ' Slots 225 and 226 are the two blockage and self-test texts that precede the
        ' velocity-correction pair at 227 and 228. That pair shares one text.
        aryExplainedErrors(226) = "At startup there has to be done a selftest. If there could not be measured a safe object within 2 min"

        '0.2.17 27.10.2006           Error ID 947 deleted
        aryExplainedErrors(227) = "VDY velocity correction factor is Out of Range"

        '0.3.2 10.04.2007            New error ID 954 added 
        aryExplainedErrors(228) = "VDY velocity correction factor is Out of Range"

        ''END of MK Internal Enabled COMPONENT TESTER (MK5)

        ''Begin of Configurable Errors

        '0.4.4 19.06.2007         New Fast EOL
        '0.3.2 22.03.2007   Configurable Event text 
        'new error table

        'CT add CT_2_5_DTC_CHG
        aryExplainedErrors(229) = "EOL alignment failed in azimuth search - target lies to the left of the azimuth compensation region"
        ' The alignment block runs from 229 to 248. Azimuth EOL failures are at 229 through 234
        ' and elevation EOL failures at 235 through 242. Service alignment failures are at 243
        ' through 246, followed by two general alignment faults.
        aryExplainedErrors(230) = "EOL alignment failed in azimuth search - target lies to the right of the azimuth compensation region"
        aryExplainedErrors(231) = "EOL alignment failed due to sensor overdrive during azimuth alignment"
        aryExplainedErrors(232) = "EOL alignment failed due to low power of maximum peak during EOL azimuth alignment"
        aryExplainedErrors(233) = "Moving interference during EOL azimuth alignment detected"
        aryExplainedErrors(234) = "Main lobe of the antenna diagram results from an antenna outside [antmax-1 antmax+1] or antenna diagram includes multiple targets that are closer in power to each other"
        aryExplainedErrors(235) = "EOL alignment failed in elevation search - reflector plate is close to lowermost position"
        aryExplainedErrors(236) = "EOL alignment failed in elevation search - reflector plate is close to uppermost position"
        aryExplainedErrors(237) = "EOL alignment failed due to sensor overdrive during elevation alignment"
        aryExplainedErrors(238) = "EOL alignment failed due to low power of maximum peak during elevation alignment"
        aryExplainedErrors(239) = "EOL alignment in elevation failed due to narrow 6dB beam width of antenna diagram"
        aryExplainedErrors(240) = "EOL alignment in elevation failed due to wide 6dB beam width of antenna diagram"
        aryExplainedErrors(241) = "Moving interferer during EOL elevation alignment detected"
        aryExplainedErrors(242) = "Main lobe of the antenna diagram results from an antenna outside [antmax-1 antmax+1] or antenna diagram includes multiple targets that are closer in power to each other"
        aryExplainedErrors(243) = "Service alignment failed in azimuth search - target lies to the left of the azimuth compensation region"
        aryExplainedErrors(244) = "Service alignment failed in azimuth search - target lies to the right of the azimuth compensation region"
        aryExplainedErrors(245) = "Service alignment failed in elevation search - reflector plate is close to lowermost position"
        aryExplainedErrors(246) = "Service alignment failed in elevation search - reflector plate is close to uppermost position"
        aryExplainedErrors(247) = "Unknown error during alignment. Software did not respond on time"
        aryExplainedErrors(248) = "Timeout for duration of elevation alignment"
        'END CT add CT_2_5_DTC_CHG

        'CT add CT_2_6_DTC_CHG
        aryExplainedErrors(249) = "Alignment monitoring failed in azimuth - sensor looks too far right"
        ' Alignment monitoring uses two opposite-direction pairs: azimuth right and left at 249
        ' and 250, elevation low and high at 251 and 252.
        aryExplainedErrors(250) = "Alignment monitoring failed in azimuth - sensor looks too far left"
        aryExplainedErrors(251) = "Alignment monitoring failed in elevation - sensor looks too low"
        aryExplainedErrors(252) = "Alignment monitoring failed in elevation - sensor looks too high"

        ' Slots 253 and 254 share the same one-word text.
        aryExplainedErrors(253) = "Checks"
        aryExplainedErrors(254) = "Checks"

        'radar characteristics incorrect IF1
        aryExplainedErrors(255) = "Noise floor inhomogeneous over Range gates"
        ' Radar IF checks take 255 through 257. The VCO checks that follow take 258 through 266.
        aryExplainedErrors(256) = "In addition to real targets Doppler targets are present"
        aryExplainedErrors(257) = "VCO control output power too low"

        'radar characteristics incorrect VCO
        aryExplainedErrors(258) = "Interference lines or Noise in VCO-path too high"
        ' These VCO checks, 259 through 266, reappear with an EMC-Detection prefix at 268 through
        ' 276. Each one keeps the same order, with one extra chirp-slope entry inserted at 273.
        aryExplainedErrors(259) = "If channel DC level too high."
        aryExplainedErrors(260) = "VCO start frequency too low"
        aryExplainedErrors(261) = "VCO end frequency too high"
        aryExplainedErrors(262) = "VCO frequency slope too low"
        aryExplainedErrors(263) = "TX-center frequency wrong"
        aryExplainedErrors(264) = "Frequency chirp nonlinear"
        aryExplainedErrors(265) = "RF-frequency unstable"
        aryExplainedErrors(266) = "Prescaler in VCO-path permanently enabled"

        'radar characteristics incorrect VCO runtime
        aryExplainedErrors(267) = "EMC-Detection: high second peak in If channel"
        ' Within the EMC-Detection group, slot 267 and slot 277 have no plain VCO counterpart.
        ' Slot 278 closes the radar section with a startup timeout.
        aryExplainedErrors(268) = "EMC-Detection: If channel DC level too high"
        aryExplainedErrors(269) = "EMC-Detection: VCO start frequency too low"
        aryExplainedErrors(270) = "EMC-Detection: VCO end frequency too high"
        aryExplainedErrors(271) = "EMC-Detection: VCO frequency slope too low"
        aryExplainedErrors(272) = "EMC-Detection: TX-center frequency wrong"
        aryExplainedErrors(273) = "EMC-Detection: slope of the frequency chirp wrong"
        aryExplainedErrors(274) = "EMC-Detection: frequency chirp nonlinear"
        aryExplainedErrors(275) = "EMC-Detection: RF-frequency unstable"
        aryExplainedErrors(276) = "EMC-Detection: Prescaler in VCO-path permanently enabled"
        aryExplainedErrors(277) = "EMC-Detection: Requested Range gate length is not adjustable"
        aryExplainedErrors(278) = "Timeout of The RHC startup Phase"

        ' Slots 279 through 283 cover output power, supply voltage and temperature limits.
        aryExplainedErrors(279) = "VCO control output power too high"
        aryExplainedErrors(280) = "Local voltage monitoring detected a supply voltage low voltage condition"
        aryExplainedErrors(281) = "Local voltage monitoring detected a supply voltage high voltage condition"
        aryExplainedErrors(282) = "Temperature on high level"
        aryExplainedErrors(283) = "Under-temperature: U_TEMP0 < minimum operation Temperature limit"
        ' From 284 through 339 the voltage entries come in pairs. An even index holds the
        ' low-limit text and the following odd index holds the high-limit text. Slots 284 through
        ' 299 are eight such pairs for the diagnostic channels.
        aryExplainedErrors(284) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(285) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(286) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(287) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(288) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(289) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(290) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(291) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(292) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(293) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(294) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(295) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(296) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(297) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(298) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(299) = "Voltage of IUC-ADC diagnostic channel above upper limit"


        '0x301 adc Valid value
        aryExplainedErrors(300) = "ADC Under voltage detected"
        ' The even-low, odd-high rule continues through 339, with diagnostic-channel pairs
        ' interleaved at 304 to 307 and 314 to 315. For example, 317 is odd and holds an
        ' over-voltage text, while 306 is even and holds a below-limit text.
        aryExplainedErrors(301) = "ADC over voltage detected"

        aryExplainedErrors(302) = "ADC Under voltage detected"
        aryExplainedErrors(303) = "ADC over voltage detected"

        aryExplainedErrors(304) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(305) = "Voltage of IUC-ADC diagnostic channel above upper limit"
        aryExplainedErrors(306) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(307) = "Voltage of IUC-ADC diagnostic channel above upper limit"

        aryExplainedErrors(308) = "ADC Under voltage detected"
        aryExplainedErrors(309) = "ADC over voltage detected"
        aryExplainedErrors(310) = "ADC Under voltage detected"
        aryExplainedErrors(311) = "ADC over voltage detected"

        aryExplainedErrors(312) = "ADC Under voltage detected"
        aryExplainedErrors(313) = "ADC over voltage detected"

        aryExplainedErrors(314) = "Voltage of IUC-ADC diagnostic channel below lower limit"
        aryExplainedErrors(315) = "Voltage of IUC-ADC diagnostic channel above upper limit"

        aryExplainedErrors(316) = "ADC Under voltage detected"
        aryExplainedErrors(317) = "ADC over voltage detected"
        aryExplainedErrors(318) = "ADC Under voltage detected"
        aryExplainedErrors(319) = "ADC over voltage detected"

        aryExplainedErrors(320) = "ADC Under voltage detected"
        aryExplainedErrors(321) = "ADC over voltage detected"
        aryExplainedErrors(322) = "ADC Under voltage detected"
        aryExplainedErrors(323) = "ADC over voltage detected"

        aryExplainedErrors(324) = "ADC Under voltage detected"
        aryExplainedErrors(325) = "ADC over voltage detected"
        aryExplainedErrors(326) = "ADC Under voltage detected"
        aryExplainedErrors(327) = "ADC over voltage detected"

        aryExplainedErrors(328) = "ADC Under voltage detected"
        aryExplainedErrors(329) = "ADC over voltage detected"
        aryExplainedErrors(330) = "ADC Under voltage detected"
        aryExplainedErrors(331) = "ADC over voltage detected"

        aryExplainedErrors(332) = "ADC Under voltage detected"
        aryExplainedErrors(333) = "ADC over voltage detected"
        aryExplainedErrors(334) = "ADC Under voltage detected"
        aryExplainedErrors(335) = "ADC over voltage detected"

        aryExplainedErrors(336) = "ADC Under voltage detected"
        aryExplainedErrors(337) = "ADC over voltage detected"
        aryExplainedErrors(338) = "ADC Under voltage detected"
        aryExplainedErrors(339) = "ADC over voltage detected"

        ' 00-0.0.4 17.01.2005 error ID 840
        aryExplainedErrors(340) = "Short circuit PCB Temperature sensor"

        ' Slots 341 and 342 are reset-count and error-category texts. A third text in the same
        ' family sits at 352.
        aryExplainedErrors(341) = "Occurs when more than 3 CAT2 resets have occurred in an ignition cycle"
        aryExplainedErrors(342) = "Occurs when a CAT2 Error has been reported"

        '0.0.4 17.01.2005
        aryExplainedErrors(343) = "Watchdog Time too short"
        ' Watchdog timing tests take 343 through 346, and the exception self-test follows at 347.
        aryExplainedErrors(344) = "Watchdog Time too long"
        aryExplainedErrors(345) = "Watchdog Time expire test does not work"
        aryExplainedErrors(346) = "Watchdog double trigger test failed"

        aryExplainedErrors(347) = "Exception test failed"

        '0.1.0 10.03.2005
        aryExplainedErrors(348) = "The PCB Hw version check failed: PPAR Hw version and information from ADC driver do not match"

        '0.3.0 31.10.2006
        aryExplainedErrors(349) = "The cross-check of the voltages UBATT_SW and UBATT_SW_2 failed"

        '0.1.0 10.03.2005
        aryExplainedErrors(350) = "The cross-check of the voltages HALL_ELEVAT_A and HALL_ELEVAT_B failed"

        '0.1.0 10.03.2005
        aryExplainedErrors(351) = "Short circuit 2nd PCB Temperature Sensor"

        ' Slot 352 extends the error text at 342 with the undefined-exception cause.
        aryExplainedErrors(352) = "Occurs when a CAT2 Error has been reported because of an undefined Exception"

        '0.2.14 04.10.2006
        aryExplainedErrors(353) = "The absolute difference between temperature 0 and 1 is greater than the pre-defined max allowed difference of 10°C"

        ' Slot 354 is the supply-voltage range check for the microcontroller, separate from the
        ' ADC pairs above.
        aryExplainedErrors(354) = "At least one MCU supply voltage is Out of Range"

        ' Processor exception kinds occupy fifteen consecutive slots, 355 through 369, with one
        ' text per exception type.
        aryExplainedErrors(355) = "Exception Critical Input"
        aryExplainedErrors(356) = "Machine check exception detected, e.g. writing to NULL pointer"
        aryExplainedErrors(357) = "Exception Data Storage"
        aryExplainedErrors(358) = "Exception Instruction Storage"
        aryExplainedErrors(359) = "Exception alignment"
        aryExplainedErrors(360) = "Exception Program"
        aryExplainedErrors(361) = "Exception Floating-Point Unavailable"
        aryExplainedErrors(362) = "Exception APU Unavailable"
        aryExplainedErrors(363) = "Exception Fixed-Interval Timer"
        aryExplainedErrors(364) = "Exception Watchdog Timer"
        aryExplainedErrors(365) = "Exception Data TLB Error"
        aryExplainedErrors(366) = "Exception Instruction TLB Error"
        aryExplainedErrors(367) = "Exception SPE Unavailable"
        aryExplainedErrors(368) = "Exception Embedded Floating-Point Data"
        aryExplainedErrors(369) = "Exception Embedded Floating-Point Round"

        ' 0.0.4 18.01.2005
        aryExplainedErrors(370) = "Shutdown by OSEK"

        '0.0.6 15.02.2005
        aryExplainedErrors(371) = "MISC evaluation fails"

        ' Slot 372 is a parameter-signature check, and 373 is the hardware-software compatibility
        ' check.
        aryExplainedErrors(372) = "Signature in RAM which was transferred from FLSP to ACTL is unknown. The signature tells ACTL whether the CRC of PPAR in Flash is correct or not"

        '0.0.6 15.02.2005
        aryExplainedErrors(373) = "The Hw-Sw compatibility check failed: The Sw is not designed to run on that Hw version. Hw subcompat Ids min and max are defined in The application Sw infoblock"

        ' Slot 374 is a generic blockage text. The azimuth motor texts follow at 375 through 379,
        ' and the elevation motor texts at 380 and 381.
        aryExplainedErrors(374) = "Blockage detected"

        'new error table
        'CT 00euro07.06.29-4 start error ID 817
        aryExplainedErrors(375) = "Motor Azimuth: Blockage detected"
        aryExplainedErrors(376) = "Motor Azimuth: crosscheck between light barrier and bemf speed"
        aryExplainedErrors(377) = "Motor Azimuth: drum runs in a wrong direction."
        aryExplainedErrors(378) = "Motor Azimuth: light barrier speed is out of range for more than 5 minutes"
        aryExplainedErrors(379) = "Motor Azimuth: bemf speed is out of range for more than 5 minutes"


        aryExplainedErrors(380) = "Motor Elevation: plate is blocked or not available"
        aryExplainedErrors(381) = "Motor Elevation: Fault while setting back the original plate position occurred."

        ' Low Level Shutoff LLS
        aryExplainedErrors(382) = "LLS short to ground"

        ' Vehicle weight is reported by two sources, each getting a timeout slot followed by its
        ' signal slot. This covers 383 through 386.
        aryExplainedErrors(383) = "CAN Timeout for CVW from Brake system"
        aryExplainedErrors(384) = "CCAN Out of Range for signal BRKSYS_GROSS_COMB_VEH_WEIGHT"
        aryExplainedErrors(385) = "CAN Timeout for CVW Gearbox"
        aryExplainedErrors(386) = "CCAN Out of Range for signal GEARBX_GROSS_COMB_VEH_WEIGHT"
        'Fix Range#124  UDC 752786
        aryExplainedErrors(387) = "CAN Out of Range for signal EBC1_ASR_ENG_CTRL_ACTV"
        aryExplainedErrors(388) = "CAN Out of Range for signal EBC1_ASR_BRK_CTRL_ACTV"

        aryExplainedErrors(389) = "CAN Out of Range for signal EEC1_ACTENG_PERTRQ_HIGHRES"
        aryExplainedErrors(390) = "CAN Out of Range for signal EEC2_ACCPED_KICKDWN_SWT"

        aryExplainedErrors(391) = "CAN Out of Range for signal ERC1_RETSEL_NONENG from Engine Retarder"
        aryExplainedErrors(392) = "CAN Out of Range for signal ERC1_ACTMAX_PERTRQ from Engine Retarder"

        aryExplainedErrors(393) = "CAN Out of Range for signal ERC1_RETSEL_NONENG from Exhaust Retarder"
        aryExplainedErrors(394) = "CAN Out of Range for signal ERC1_ACTMAX_PERTRQ from Exhaust Retarder"

        ' These timeouts belong to signal-only blocks written earlier. OEL pairs with 68 and 69,
        ' TD with 79 through 84, VDC1 with 85 through 88, and VDHR with 94.
        aryExplainedErrors(395) = "CAN Time Out OEL"
        aryExplainedErrors(396) = "CAN Time Out TD"
        aryExplainedErrors(397) = "CAN Time Out VDC1"

        aryExplainedErrors(398) = "CAN Time Out VDHR"

        ' throw error with MV 24
        aryExplainedErrors(399) = "CAN Bus disconnect. No Messages visible on the CAN Bus."

        ' throw error with MV 25
        aryExplainedErrors(400) = "CAN Bus disconnect. No Messages visible on the CAN Bus."

        ' Slots 401 through 407 are the extended plausibility checks. Slot 408 is the not-aligned
        ' state.
        aryExplainedErrors(401) = "Extended Plausibility check for Signal Brake Pedal position"
        aryExplainedErrors(402) = "Extended Plausibility check for Signal Engine Accepts Torque Command"
        aryExplainedErrors(403) = "Extended Plausibility check for Vehicle Identification"
        aryExplainedErrors(404) = "Extended Plausibility check for Signal ABS Operational"
        aryExplainedErrors(405) = "Extended Plausibility check for Signal Brake System accepts ACC XBR"
        aryExplainedErrors(406) = "Extended Plausibility check for Signal Brake System accepts AEBS XBR"
        aryExplainedErrors(407) = "Extended Plausibility check for AEBS Event Count"

        aryExplainedErrors(408) = "Sensor is not Aligned."

        'This DTC should not be disabled! Though the error text IDSNOT is also similar
        '            but it DTC number is different. This is already null. This has been done to
        '            improve the efficiency.
        aryExplainedErrors(409) = "Signal outrange error at normal supply voltage"

        ' This VDC2 signal is stored apart from the rest of its block at 89 through 92.
        aryExplainedErrors(410) = "CAN Out of Range for signal VDC2_LAT_ACCLRN"


        'IMO 19.382
        aryExplainedErrors(411) = "No J1939 messages are being received on this CAN port"
        ' Slots 411 and 412 share one text, so only the index tells the two ports apart.
        aryExplainedErrors(412) = "No J1939 messages are being received on this CAN port"

        ' The safety-monitor texts run 413 through 427, and three more sit at 447 through 449.
        ' Several texts repeat within the range, for example 413 and 417, or 415, 416 and 424.
        aryExplainedErrors(413) = "functional safety monitor: ACC asks for invalid XBR deceleration"
        aryExplainedErrors(414) = "functional safety monitor: ACC asks for invalid XBR priority"
        aryExplainedErrors(415) = "functional safety monitor: ACC duty cycle of XBR usage is too high"
        aryExplainedErrors(416) = "functional safety monitor: ACC duty cycle of XBR usage is too high"
        aryExplainedErrors(417) = "functional safety monitor: ACC asks for invalid XBR deceleration"
        aryExplainedErrors(418) = "functional safety monitor: ACC asks for invalid control mode in its TSC1 message to the engine"
        aryExplainedErrors(419) = "functional safety monitor: ACC asks for invalid control mode in its TSC1 message to the engine retarder"
        aryExplainedErrors(420) = "functional safety monitor: ACC asks for invalid control mode in its TSC1 message to the driveline retarder"
        aryExplainedErrors(421) = "functional safety monitor: ACC asks for invalid control mode in its TSC1 message to the exhaust retarder"

        aryExplainedErrors(422) = "functional safety monitor: AEBS asks for invalid XBR priority"

        'Additional event
        aryExplainedErrors(423) = "functional safety monitor: AEBS asks for invalid XBR deceleration"
        aryExplainedErrors(424) = "functional safety monitor: ACC duty cycle of XBR usage is too high"
        aryExplainedErrors(425) = "functional safety monitor: AEBS asks for invalid XBR deceleration"
        aryExplainedErrors(426) = "functional safety monitor: AEBS asks for invalid control mode in its TSC1 message to the engine"
        aryExplainedErrors(427) = "functional safety monitor: AEBS asks for invalid values in its TC1 message to the gearbox"

        ' Error condition for yaw rate
        aryExplainedErrors(428) = "Measured yaw rate is not matching calculated one"

        ' Split from: R47015-546-r22 MK5 Sim Platform Tool (R47015-549)
        ' New DTC for FOO exception tests 
        aryExplainedErrors(429) = "Friend FOO Check Failed"

        'IMO 23.061 
        aryExplainedErrors(430) = "Engine cannot accept request from AEBS"

        aryExplainedErrors(431) = "Flash parameter section is invalid"
        aryExplainedErrors(432) = "Wrong version of flash parameter section: does not match application"

        'Review OnGuard DTCs
        aryExplainedErrors(433) = "Installation parameters are not set correctly"
        'Review OnGuard DTCs
        aryExplainedErrors(434) = "Installation parameters are not set correctly"

        'Flexible Parameter OnGuard Installation
        aryExplainedErrors(435) = "Flash parameters implausible/incorrect"

        ' configurable errortext for the brake pedal function does not accepted
        aryExplainedErrors(436) = "Brake pedal function not approved"

        'ACE Bootloader Error handling. Get error from appl and set DTC
        aryExplainedErrors(437) = "Bootloader error during software update"


        aryExplainedErrors(438) = "Bootloader : invalid Bootloader and application interface"

        ' Interface implementation for HRW signals 
        aryExplainedErrors(439) = "CAN Time Out HRW"
        ' The HRW block follows the usual layout: a timeout at 439, then four wheel-speed range
        ' entries, 440 through 443.
        aryExplainedErrors(440) = "CAN Out of Range for signal WBCCAN_OR_HRW_SPD_FRNTAXLE_LW"
        aryExplainedErrors(441) = "CAN Out of Range for signal WBCCAN_OR_HRW_SPD_FRNTAXLE_RW"
        aryExplainedErrors(442) = "CAN Out of Range for signal WBCCAN_OR_HRW_SPD_REARAXLE_LW"
        aryExplainedErrors(443) = "CAN Out of Range for signal WBCCAN_OR_HRW_SPD_REARAXLE_RW"

        ' Trailer ABS Warning
        aryExplainedErrors(444) = "CAN Out of Range for Signal EBC1_TRAILER_ABS_WARNING_SIGNAL"

        ' Slot 445 repeats the EBC1 timeout text already stored at 28. Slot 446 is a separate
        ' trailer warning entry.
        aryExplainedErrors(445) = "CAN Time Out EBC1"
        aryExplainedErrors(446) = "CAN Out of Range for Signal EBC1x_TRAILER_ABS_WARNING_SIGNAL"

        aryExplainedErrors(447) = "functional safety monitor :  ACC asks for invalid XBR priority"
        aryExplainedErrors(448) = "functional safety monitor:"
        aryExplainedErrors(449) = "functional safety monitor: ACC asks for invalid priority in its TSC1 message to the Engine"
        ' Slot 450 is a supply-voltage level check, unrelated to the safety-monitor entries just
        ' before it.
        aryExplainedErrors(450) = "Voltage detection: voltage below level 1"

        'Common error for CAN config
        aryExplainedErrors(451) = "CAN configuration is missing or invalid."

        ' Slots 452 and 453 are an external RAM check and a default-parameter fallback notice.
        aryExplainedErrors(452) = "CRC check of external RAM failed"
        aryExplainedErrors(453) = "Pickup parameters not set default is used"

        ' Brake system XBR ACL
        aryExplainedErrors(454) = "Brake system XBR Acceleration Limit (for medium priority XBRs)  is not configured correctly"

        ' Brake system Trailer ABS
        aryExplainedErrors(455) = "Brake system signals Trailer ABS Warning"

        ' ACE Frozen Values: implementation of frozen signal values
        aryExplainedErrors(456) = "Vehicle speed is frozen"
        ' The two frozen-value texts, vehicle speed and yaw rate, take 456 and 457.
        aryExplainedErrors(457) = "Yawrate is frozen"
        ' ACE OBCC - put on chooser with 102488 after application SW change
        aryExplainedErrors(458) = "resource for overrule condition AEBS not available"
        ' Code Review AEBS: detect if object data are newer than last artificial object before outputting damping level
        aryExplainedErrors(459) = "Latency of object data exceeded"

        aryExplainedErrors(460) = "Sensor is within illegal operation mode"

        'ACE OBCC - put on chooser with 102468 after application SW change
        aryExplainedErrors(461) = "resource for overrule condition FCW not available"

        ' Yaw-rate plausibility appears three times, at 462, 467 and 468. Each keeps its own index
        ' even though the text is the same.
        aryExplainedErrors(462) = "Yaw Rate plausibility check failed"
        aryExplainedErrors(463) = "front driven vehicle speed is implausible"

        'ACE Careful Points: implemented paranoid checking of config parameters
        aryExplainedErrors(464) = "configured NVM parameters for AEBS implausible"
        ' Slots 464 through 466 share one configuration-plausibility text.
        aryExplainedErrors(465) = "configured NVM parameters for AEBS implausible"
        aryExplainedErrors(466) = "configured NVM parameters for AEBS implausible"
        aryExplainedErrors(467) = "Yaw Rate plausibility check failed"
        aryExplainedErrors(468) = "Yaw Rate plausibility check failed"

        ' From here indexes are written as a sum rather than a single literal. The slot written is
        ' the sum itself: 385 + 84 = 469 continues right after 468, and each following line is one
        ' higher. When extending the table, the next free index is 509, not 425.
        aryExplainedErrors(385 + 84) = "Extended Plausibility check for ACC minimum speed"
        aryExplainedErrors(386 + 84) = "AEBS was disabled manually"

        ' Slots 472 through 475 hold the same words, but 472 and 475 end with a trailing space. An
        ' exact string comparison therefore splits them into two groups.
        aryExplainedErrors(387 + 84) = "implausible data content "
        aryExplainedErrors(388 + 84) = "implausible data content"
        aryExplainedErrors(389 + 84) = "implausible data content"
        aryExplainedErrors(390 + 84) = "implausible data content "

        ' Slot 476 is a source-address range check, and slot 477 is the first of the generic
        ' internal-fault entries.
        aryExplainedErrors(391 + 84) = "Configured Source address Out of Range"

        aryExplainedErrors(392 + 84) = "Extended Plausibility check for ACC maximum speed"

        aryExplainedErrors(393 + 84) = "internal fault"
        ' Slot 478 is the only non-generic entry inside the internal-fault run, so the shared text
        ' covers 477 and 479 through 508.
        aryExplainedErrors(394 + 84) = "Extended Plausibility check for Brake Pedal permanently depressed position"

        aryExplainedErrors(395 + 84) = "internal fault"

        aryExplainedErrors(396 + 84) = "internal fault"
        aryExplainedErrors(397 + 84) = "internal fault"
        aryExplainedErrors(398 + 84) = "internal fault"

        ' Each line here writes the same text to a distinct slot. Removing one would leave that
        ' slot holding whatever the caller's array already had.
        aryExplainedErrors(399 + 84) = "internal fault"
        aryExplainedErrors(400 + 84) = "internal fault"
        aryExplainedErrors(401 + 84) = "internal fault"
        aryExplainedErrors(402 + 84) = "internal fault"

        aryExplainedErrors(403 + 84) = "internal fault"
        aryExplainedErrors(404 + 84) = "internal fault"
        aryExplainedErrors(405 + 84) = "internal fault"
        aryExplainedErrors(406 + 84) = "internal fault"

        aryExplainedErrors(407 + 84) = "internal fault"
        aryExplainedErrors(408 + 84) = "internal fault"
        aryExplainedErrors(409 + 84) = "internal fault"
        aryExplainedErrors(410 + 84) = "internal fault"
        aryExplainedErrors(411 + 84) = "internal fault"

        aryExplainedErrors(412 + 84) = "internal fault"
        aryExplainedErrors(413 + 84) = "internal fault"
        aryExplainedErrors(414 + 84) = "internal fault"
        aryExplainedErrors(415 + 84) = "internal fault"
        aryExplainedErrors(416 + 84) = "internal fault"
        aryExplainedErrors(417 + 84) = "internal fault"
        aryExplainedErrors(418 + 84) = "internal fault"
        aryExplainedErrors(419 + 84) = "internal fault"
        aryExplainedErrors(420 + 84) = "internal fault"
        aryExplainedErrors(421 + 84) = "internal fault"
        aryExplainedErrors(422 + 84) = "internal fault"
        aryExplainedErrors(423 + 84) = "internal fault"
        ' This is the last write, at 424 + 84 = 508. Any array whose upper bound is below 508
        ' fails here or earlier.
        aryExplainedErrors(424 + 84) = "internal fault"

    End Sub
End Module
