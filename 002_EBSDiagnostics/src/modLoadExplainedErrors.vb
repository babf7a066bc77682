''' <summary>
''' The module keeps no state of its own. All advice text exists only in the array the caller passes
''' in, so every caller that wants the text must supply an array and call the loader itself.
''' </summary>
Module modLoadExplainedErrors

    ''' <summary>
    ''' Fills slots 0 through 315 of the caller's array with advice text, one string per slot. Each
    ''' slot from 0 to 315 is assigned exactly once, so none of them is left as Nothing. The
    ''' parameter is ByVal, but an array is a reference type, so the writes land in the caller's own
    ''' array and nothing is returned. A String() argument is also accepted through array
    ''' covariance, because every value stored here is a String.
    ''' </summary>
    Public Sub LoadExplainedErrors(aryExplainedErrors() As Object)

        ' Doubled quotes inside a VB string literal produce one quote character, so the text shows
        ' terminal 15 wrapped in quotes. Steps are separated by vbCrLf, which is carriage return
        ' plus line feed, and each step starts with "- ".
        aryExplainedErrors(0) = _
            "- Check the electric supply line ""terminal 15"" (increased electric resistance ?)" & vbCrLf & _
            "- Check the ignition switch (increased electric resistance ?)" & vbCrLf & _
            "- Check the terminal 15 line for other voltage drops while ignition is switched on" & vbCrLf & _
            "- Does the voltage at ""terminal 15"" decrease very slowly after ignition off ? (it is not permissable, if the voltage decrease lasts several seconds)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' A one-line entry needs no vbCrLf. This slot holds just a single step.
        aryExplainedErrors(1) = "- Check pressure of the tires"


        ' For faults about a missing or wrong CAN message, the advice has two lines: read the
        ' sending ECU's failure memory, then check the chassis-CAN wiring to it. The same shape
        ' recurs at 81, 83, 179, 201 to 203, 247 to 249 and 315.
        aryExplainedErrors(2) = _
            "- Check the failure memory of the ECU, that transmits the time & date message and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the relevant ECU"""

        ' Slots are written in rising index order, and nothing checks the array's length first.
        ' The caller must size the array for indexes 0 to 315, for example Dim a(315) As Object.
        ' With Dim a(300) the writes to 0 through 300 succeed, and the write to 301 throws
        ' IndexOutOfRangeException, which leaves a partly filled array. If the argument is
        ' Nothing, the first write, to slot 0, already throws. This text has three steps, so it
        ' holds two vbCrLf separators, and splitting on vbCrLf gives three lines.
        aryExplainedErrors(3) = _
            "- Check, whether the brake pedal is always slightly activated (cannot return to 0-position)" & vbCrLf & _
            "- Check, whether the accelerator pedal is always slightly activated (cannot return to 0-position)" & vbCrLf & _
            "- Replace the EBS brake-signal transmitter, if the other two items were faultless"""

        ' This is the last slot of the front-right block, offset 8. Its text matches 20, and only
        ' the block position tells which wheel it belongs to.
        aryExplainedErrors(4) = _
            "- Check the supply-line of the TCV pressure sensor (short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' Through array covariance, a caller may also pass an array of another reference type,
        ' such as a Control(). Storing a String in it then throws ArrayTypeMismatchException at
        ' run time, on the first write. Slot 4 above and this slot both cover the TCV
        ' pressure-sensor supply line: 4 is the short to +UB, and this slot is the short to GND
        ' with an extra check of the sensor itself.
        aryExplainedErrors(5) = _
            "- Check the supply-line of the TCV pressure sensor (short circuit to GND ?)" & vbCrLf & _
            "- Check the pressure sensor in the TCV (supply current too high ? internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' Slots 6 and 7 have the same text, as do 8 and 9. Both members of each pair still need
        ' their own assignment, or the second slot stays Nothing.
        aryExplainedErrors(6) = "- Check the voltage supply of the vehicle (battery defect ?, voltage governer defect ?)"
        ' This is the rear-right block (k = 3). Offsets are the same as in the other blocks, for
        ' example 39 + 2 = 41 for a short to UB.
        aryExplainedErrors(7) = "- Check the voltage supply of the vehicle (battery defect ?, voltage governer defect ?)"
        ' Slots 8 and 9 close with a single quote, so their stored text has no trailing quote
        ' character. Multi-line entries such as slot 5 end in three quotes, which leaves one
        ' literal quote at the very end of the string. Code that compares, trims or splits these
        ' texts sees that difference.
        aryExplainedErrors(8) = "- Replace EBS centralmodule"
        ' Nothing in the code ties this slot to slot 8. A change of wording has to be made in both
        ' literals, or the two will drift apart.
        aryExplainedErrors(9) = "- Replace EBS centralmodule"

        ' Slots 10 and 11 hold the same chassis-CAN wiring advice.
        aryExplainedErrors(10) = "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between the EBS-centralmodule and the other chassis-CAN ECUs."

        ' This repeats slot 10 character for character, including the final period. Most other
        ' single-line entries have no period at the end.
        aryExplainedErrors(11) = "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between the EBS-centralmodule and the other chassis-CAN ECUs."

        ' Slots 12 to 65 form six blocks of nine wheel-speed texts, one per wheel: front left 12,
        ' front right 21, rear left 30, rear right 39, additional left 48 and additional right 57.
        ' A block therefore starts at 12 + 9k for k from 0 to 5. Inside each block the offsets are
        ' 0 oscillation, 1 air gap, 2 short to UB, 3 short to GND, 4 interruption, 5 shorted coil,
        ' 6 pole-wheel check, 7 sporadic failure and 8 pole wheel with bearing.
        aryExplainedErrors(12) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the front axle-modulator (if the other effects were already checked)"""

        ' Offset 1 of the front-left block. The text names only the axle's modulator and no side,
        ' so slot 22 in the front-right block holds the identical string. Its three lines are two
        ' checks followed by a conditional replacement.
        aryExplainedErrors(13) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if sensor and airgap are correct"""

        ' Offset 2, 12 + 2. Only offsets 2 to 5 name both the side and the axle. That is why slots
        ' 14 to 17 differ from 23 to 26 only in the word left versus right.
        aryExplainedErrors(14) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the front axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' Offset 3, short to GND. Compared with the short-to-UB text at 14, it adds a check of the
        ' sensor itself before the modulator replacement, which gives three lines instead of two.
        aryExplainedErrors(15) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the front axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the front axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' Offset 4, interruption. It has the same three-line shape as offset 3, and only the cause
        ' in parentheses changes in the first two lines.
        aryExplainedErrors(16) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the front axle (interruption ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the front axle (internal interruption ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' Offset 5, shorted coil, the last of the four wiring-failure slots of the front-left
        ' block. The side-neutral texts for offsets 6 to 8 follow.
        aryExplainedErrors(17) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the front axle (shorted coil ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the front axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' Each configurable output also has an "is something connected" slot: 77 for the retarder
        ' relay, 147 for the TCV, 259 for the brake-light relay and 283 for ASR/ATC. For the TCV
        ' this slot is not adjacent to its driver slots.
        aryExplainedErrors(18) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' Offset 7. Unlike every other slot of the block, its first line is a conditional heading
        ' without the "- " prefix, and the two dashed steps below apply only under that condition.
        ' The same three lines recur at 28, 37, 46, 55 and 64.
        aryExplainedErrors(19) = _
            "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
            "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
            "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' The modulator supply-line slots are not symmetric across axles. Front uses 84 for
        ' resistance, 85 for short to UB and 86 for short to GND. Rear has only 87 for resistance.
        ' Slot 88 covers the rear and additional modulator together, and 89 is the additional-axle
        ' resistance. A fixed per-axle stride does not apply here.
        aryExplainedErrors(20) = _
            "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
            "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' The front-right block starts here, nine slots after 12. Offsets 0 and 1 (21 and 22) are
        ' word-for-word copies of 12 and 13, because those texts name only the front axle
        ' modulator and no side.
        aryExplainedErrors(21) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the front axle-modulator (if the other effects were already checked)"""

        ' Identical to 13. Both refer only to the front axle modulator, so a wording change must
        ' be made in both places.
        aryExplainedErrors(22) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if sensor and airgap are correct"""

        ' Offset 2 of the front-right block, 21 + 2 = 23. It differs from slot 14 only in the word
        ' right.
        aryExplainedErrors(23) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the front axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' 21 + 3 = 24, short to GND for the right front sensor. Like 15, it has three lines with a
        ' sensor check in the middle.
        aryExplainedErrors(24) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the front axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the front axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 21 + 4 = 25, interruption of the right front sensor or its wiring.
        aryExplainedErrors(25) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the front axle (interruption ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the front axle (internal interruption ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 21 + 5 = 26, shorted coil. The block's three side-neutral texts follow, at offsets 6 to
        ' 8.
        aryExplainedErrors(26) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the front axle (shorted coil ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the front axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the front-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' Offset 6 is the same one-line pole-wheel check in all six blocks, at slots 18, 27, 36,
        ' 45, 54 and 63. It closes with a single quote, so no trailing quote is stored.
        aryExplainedErrors(27) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' Offset 7. The stored text equals slot 19 exactly, heading line included.
        aryExplainedErrors(28) = _
                    "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
                    "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
                    "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' Offset 8, the last slot of the front-right block, equal to slot 20. The next slot, 30,
        ' starts the rear-left block.
        aryExplainedErrors(29) = _
                    "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
                    "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' Rear-left block, 12 + 9 × 2 = 30. From here on, offsets 0 and 1 name the rear axle
        ' modulator instead of the front one. That is their only difference from 12 and 13.
        aryExplainedErrors(30) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the rear axle-modulator (if the other effects were already checked)"""

        ' 30 + 1 = 31, the air-gap text naming the rear axle modulator. Slot 40 holds the same
        ' string.
        aryExplainedErrors(31) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if sensor and airgap are correct"""

        ' 30 + 2 = 32, short to UB of the left rear sensor. It uses the two-line form that ends
        ' with the modulator replacement.
        aryExplainedErrors(32) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the rear axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' 30 + 3 = 33, short to GND. The middle line checks the left rear sensor itself.
        aryExplainedErrors(33) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the rear axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the rear axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 30 + 4 = 34, interruption of the left rear sensor.
        aryExplainedErrors(34) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the rear axle (interruption ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the rear axle (internal interruption ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 30 + 5 = 35, shorted coil of the left rear sensor.
        aryExplainedErrors(35) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the rear axle (shorted coil ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the rear axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 30 + 6 = 36, the pole-wheel line shared by all six blocks.
        aryExplainedErrors(36) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' 30 + 7 = 37, the sporadic-failure heading plus two steps, as in slot 19.
        aryExplainedErrors(37) = _
            "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
            "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
            "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' 30 + 8 = 38, the last slot of the rear-left block. Rear right starts at 39.
        aryExplainedErrors(38) = _
            "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
            "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' This slot mirrors 167 for the second sensor signal. Keep the wording of the two groups
        ' in step when editing either one.
        aryExplainedErrors(39) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the rear axle-modulator (if the other effects were already checked)"""

        ' Rear-right offset 1, 39 + 1 = 40. It is the same string as slot 31, since it names only
        ' the rear axle modulator.
        aryExplainedErrors(40) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if sensor and airgap are correct"""

        ' Right rear short to UB. Like the other offset-2 slots, it has two lines, and the
        ' replacement depends only on the wiring check.
        aryExplainedErrors(41) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the rear axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' 39 + 3 = 42, short to GND of the right rear sensor, in three lines.
        aryExplainedErrors(42) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the rear axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the rear axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 39 + 4 = 43, interruption of the right rear sensor.
        aryExplainedErrors(43) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the rear axle (interruption ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the rear axle (internal interruption ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 39 + 5 = 44, shorted coil of the right rear sensor.
        aryExplainedErrors(44) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the rear axle (shorted coil ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the rear axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the rear-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' This is the only slot that ties the additional-axle air gap to lift-axle information
        ' from ECAS.
        aryExplainedErrors(45) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' 39 + 7 = 46, the sporadic-failure text with its undashed heading.
        aryExplainedErrors(46) = _
            "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
            "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
            "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' 39 + 8 = 47, the last slot of the rear-right block. The two additional-axle blocks
        ' follow at 48 and 57.
        aryExplainedErrors(47) = _
            "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
            "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' Additional-left block, 12 + 9 × 4 = 48. Offsets 0 and 1 now name the additional axle
        ' modulator, so 48 and 57 share one wording and 49 and 58 another.
        aryExplainedErrors(48) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the additional axle-modulator (if the other effects were already checked)"""

        ' 48 + 1 = 49, the air-gap text for the additional axle. It has the same string as slot
        ' 58.
        aryExplainedErrors(49) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if sensor and airgap are correct"""

        ' 48 + 2 = 50, short to UB of the left sensor on the additional axle.
        aryExplainedErrors(50) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the additional axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' 48 + 3 = 51, short to GND, with a sensor check before the modulator replacement.
        aryExplainedErrors(51) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the additional axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the additional axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' Worked example of the block layout: additional left is k = 4, so its block starts at 12
        ' + 36 = 48. The interruption offset 4 then gives 52, and that is this slot's text.
        aryExplainedErrors(52) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the additional axle (interruption ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the additional axle (internal interruption ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 48 + 5 = 53, shorted coil of the left additional-axle sensor.
        aryExplainedErrors(53) = _
            "- Check the wiring and the relating electric connectors of the left wheel speed sensor at the additional axle (shorted coil ?)" & vbCrLf & _
            "- Check the left wheel speed sensor at the additional axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 48 + 6 = 54, the shared pole-wheel check.
        aryExplainedErrors(54) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' 48 + 7 = 55, the sporadic-failure text.
        aryExplainedErrors(55) = _
            "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
            "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
            "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' 48 + 8 = 56, pole wheel and wheel bearing. The last block begins at 57.
        aryExplainedErrors(56) = _
            "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
            "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' Additional-right block, 12 + 9 × 5 = 57, the sixth and final wheel-speed block. Its last
        ' slot is 57 + 8 = 65.
        aryExplainedErrors(57) = _
            "- Check, whether there are inadmissable oscillation-effects at the relevant foundation brake" & vbCrLf & _
            "- Check, whether there are inadmissable oscillation-effects at the fixing of the relevant wheel speed sensor" & vbCrLf & _
            "- Check the isolation of the wheel-speed sensor wiring (high frequencies might be induced)" & vbCrLf & _
            "- replace the additional axle-modulator (if the other effects were already checked)"""

        ' The brake-light relay uses only two slots. Its interruption and short-circuit checks
        ' share slot 258, unlike the three-slot groups at 74, 143 and 280.
        aryExplainedErrors(58) = _
            "- Check the relevant wheel speed sensor and its fixing. Is the distance between pole wheel and sensor (airgap) too wide ?" & vbCrLf & _
            "- Check the wheel speed sensor for correct voltage output (is voltage output sufficient ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if sensor and airgap are correct"""

        ' 57 + 2 = 59, short to UB of the right sensor on the additional axle.
        aryExplainedErrors(59) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the additional axle (short circuit to UB ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the wiring of the relevant wheel speed sensor ist faultless"""

        ' 57 + 3 = 60, short to GND of the right additional-axle sensor.
        aryExplainedErrors(60) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the additional axle (short circuit to GND ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the additional axle (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 57 + 4 = 61, interruption of the right additional-axle sensor.
        aryExplainedErrors(61) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the additional axle (interruption ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the additional axle (internal interruption ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' The long first bullet is a single line, because line breaks come only from vbCrLf and
        ' any wrapping is up to the display. The deep indent of the next source line adds no
        ' spaces to the text, since it lies outside the literal.
        aryExplainedErrors(62) = _
            "- Check the wiring and the relating electric connectors of the right wheel speed sensor at the additional axle (shorted coil ?)" & vbCrLf & _
            "- Check the right wheel speed sensor at the additional axle (internal shorted coil ?)" & vbCrLf & _
            "- Replace the additional-axle modulator, if the relevant wheel speed sensor and its wiring is faultless"""

        ' 57 + 6 = 63, the pole-wheel check, single-line.
        aryExplainedErrors(63) = "- Check the relevant pole-wheel (Is it damaged ? dirty ?)"

        ' 57 + 7 = 64, the last copy of the sporadic-failure text.
        aryExplainedErrors(64) = _
            "If the failure is not sporadic and occurs several times, then the following workshop activity is suitable:" & vbCrLf & _
            "- Check the fixing and mounting of the relevant wheel speed sensor (Can vibrations cause chattering ?)" & vbCrLf & _
            "- Check the relevant foundation brake for inadmissable vibrations (return spring defect ? brake linings loosened ?)"""

        ' 57 + 8 = 65, the final slot of the six wheel-speed blocks. Slot 66 begins the ABS-valve
        ' texts.
        aryExplainedErrors(65) = _
            "- Check the relevant pole wheel (is it damaged ?)" & vbCrLf & _
            "- Check the relevant wheel-bearing (is it loosened ?)"""

        ' Slots 293 and 294 are identical. Slot 295 differs on purpose: its memory bit may not
        ' clear by diagnostic command, so it gives a driving procedure instead.
        aryExplainedErrors(66) = _
            "- Check the wiring and the relating electric connectors of the left ABS-valve (short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the wiring of the left ABS-valve is faultless"""

        ' Slots 297 to 305 and 311 share a two-line shape. The first line checks the EOL setting
        ' for one named function, and the second replaces the central module only if those
        ' parameters are correct.
        aryExplainedErrors(67) = _
            "- Check the wiring and the relating electric connectors of the left ABS-valve (short circuit to GND ?)" & vbCrLf & _
            "- Check the left ABS-valve (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the left ABS-valve and its wiring is faultless"""

        ' Slots 66 to 69 cover the left ABS valve in this order: short to UB, short to GND,
        ' interruption, then both shorts. Slots 70 to 73 repeat the same four cases for the right
        ' valve, so a right-valve slot is the left one plus 4, for example 68 + 4 = 72.
        aryExplainedErrors(68) = _
            "- Check the wiring and the relating electric connectors of the left ABS-valve (interruption ?)" & vbCrLf & _
            "- Check the left ABS-valve (internal interruption ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the left ABS-valve and its wiring is faultless"""

        ' The combined case. Its wiring line names both UB and GND, while the component check
        ' still asks only about an internal short to GND.
        aryExplainedErrors(69) = _
            "- Check the wiring and the relating electric connectors of the left ABS-valve (short circuits to UB and/or GND ?)" & vbCrLf & _
            "- Check the left ABS-valve (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the left ABS-valve and its wiring is faultless"""

        ' This wording matches slots 8 and 9, but it is a separate literal in a separate slot.
        aryExplainedErrors(70) = _
            "- Check the wiring and the relating electric connectors of the right ABS-valve (short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the wiring of the right ABS-valve is faultless"""

        ' Right valve short to GND, 67 + 4 = 71. It has the three-line shape of slot 67.
        aryExplainedErrors(71) = _
            "- Check the wiring and the relating electric connectors of the right ABS-valve (short circuit to GND ?)" & vbCrLf & _
            "- Check the right ABS-valve (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the right ABS-valve and its wiring is faultless"""

        ' Right valve interruption, 68 + 4 = 72.
        aryExplainedErrors(72) = _
            "- Check the wiring and the relating electric connectors of the right ABS-valve (interruption ?)" & vbCrLf & _
            "- Check the right ABS-valve (internal interruption ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the right ABS-valve and its wiring is faultless"""

        ' Right valve combined short, 69 + 4 = 73, the last of the per-valve slots before the
        ' retarder relay group.
        aryExplainedErrors(73) = _
            "- Check the wiring and the relating electric connectors of the right ABS-valve (short circuits to UB and/or GND ?)" & vbCrLf & _
            "- Check the right ABS-valve (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the right ABS-valve and its wiring is faultless"""

        ' Short to UB of the retarder control relay. The three lines end with replacing the
        ' central module only if the relay and wiring pass. The short-to-GND text at 75 differs
        ' only in the cause.
        aryExplainedErrors(74) = _
            "- Check the wiring and the relating electric connectors of the retarder control relay (short circuit to UB ?)" & vbCrLf & _
            "- Check the retarder control relay (Internal short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the retarder control relay and the relevant wiring is faultless"""

        ' Short to GND. It has the same three lines as 74 with GND in place of UB.
        aryExplainedErrors(75) = _
            "- Check the wiring and the relating electric connectors of the retarder control relay (short circuit to GND ?)" & vbCrLf & _
            "- Check the retarder control relay (Internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the retarder control relay and the relevant wiring is faultless"""

        ' Among the switched-output groups, only the interruption texts (here, 145 and 282) open
        ' with an EOL configuration check. That gives four lines instead of the three used for
        ' shorts.
        aryExplainedErrors(76) = _
            "- Check the EOL configuration in the EBS-centralmodule (retarder control relay yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the retarder control relay (interruption ?)" & vbCrLf & _
            "- Check the retarder control relay (internal interruption ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the retarder control relay and the relevant wiring is faultless"""


        ' The configuration question comes first and the replacement last. Between them, a pin
        ' check asks whether anything is wired to the relay pins.
        aryExplainedErrors(77) = _
            "- Check EBS-centralmodule for correct EOL-configuration (retarder control relay yes/no)" & vbCrLf & _
            "- Is something connected to the relevant retarder control relay pins of the centralmodule ?" & vbCrLf & _
            "- Replace the EBS-centralmodule"""


        ' Slots 78 and 79 address both ABS valves together and name the low line. Slot 78 has two
        ' lines and 79 has three, mirroring the short-to-UB and short-to-GND pair at 66 and 67.
        aryExplainedErrors(78) = _
            "- Check the wiring and the relating electric connectors of the left and right ABS-valve (Lowline has short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the wiring of both ABS-valves is faultless"""

        ' The three-line GND case for both valves. The final step needs both valves and their
        ' wiring to pass.
        aryExplainedErrors(79) = _
            "- Check the wiring and the relating electric connectors of the left and right ABS-valve (Lowline has short circuit to GND ?)" & vbCrLf & _
            "- Check the left and right ABS-valve (internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if both ABS-valves and its wiring are faultless"""

        ' The doubled quotes make the two parameter names appear in quotes, which marks them as
        ' configuration names rather than prose.
        aryExplainedErrors(80) = _
            "- Check the air gap of all wheel speed sensors (might be too wide)" & vbCrLf & _
            "- Check the parameters ""wheel diameter"" and ""pole wheel teeth numbers"" (if applicable)" & vbCrLf & _
            "- Is the speed signal of the tachograph ECU (on chassis CAN data link) correct ?" & vbCrLf & _
            "- Is the speed signal of the tachograph ECU (on chassis CAN data link) not available ?"""


        ' This names the tachograph ECU directly instead of "the ECU that transmits" a message.
        ' Slot 80 above covers the speed signal this ECU sends.
        aryExplainedErrors(81) = _
            "- Check the failure memory of the tachograph-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the tachograph-ECU"""

        'The following text was redesigned according to the new fault log excel file (version 3.3)
        aryExplainedErrors(82) = _
            "a) When tires were changed, the speedometer must be calibrated to the new tire dimensions." & vbCrLf & _
            "- Check the TCO-signal (function of speedometer)" & vbCrLf & _
            "- Is the TCO-speed signal correctly calibrated ?" & vbCrLf & _
            "- Check the vehicle-specific parameters of the speedometer" & vbCrLf & _
            "b) The EBS-centralmodule must have correct parameters" & vbCrLf & _
            "- Check the parameters in the EBS-centralmodule (speedometer signal source, tire dimensions)" & vbCrLf & _
            "c) The ESC function requires a correct assembly of the ESC-module" & vbCrLf & _
            "- Check the assembly position of the ESC-module (mechanical hardware-coding between ESC-module and vehicle-frame)" & vbCrLf & _
            "- Check the correct electric connection of the ESC-module" & vbCrLf & _
            "- Check the fixing of the ESC-module"""


        ' This names a message rather than the sending ECU, so its second line refers only to "the
        ' relevant ECU".
        aryExplainedErrors(83) = _
            "- Check the failure memory of the ECU, that transmits the vehicle-distance message and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the relevant ECU"""

        ' The resistance case for the front modulator supply. It checks both the +UB and the GND
        ' line and ends by replacing the modulator, while the short-circuit texts at 85 and 86 end
        ' by replacing the central module.
        aryExplainedErrors(84) = _
            "- Check the supply-line (+UB) of the front axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Check the supply-line (GND) of the front axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Replace the front axle modulator"""

        ' Permanent short to +UB. It has two lines and ends with the central-module replacement,
        ' like 95, 252 and 254.
        aryExplainedErrors(85) = _
            "- Check the supply-line of the front axle modulator (permanent short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' Short to GND. This adds a check of the modulator's own supply current, which gives three
        ' lines.
        aryExplainedErrors(86) = _
            "- Check the supply-line of the front axle modulator (short circuit to GND ?)" & vbCrLf & _
            "- Check the front axle modulator (supply current too high ? internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The rear modulator resistance text. It has the same three-line shape as 84 and ends by
        ' replacing the rear modulator.
        aryExplainedErrors(87) = _
            "- Check the supply-line (+UB) of the rear axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Check the supply-line (GND) of the rear axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Replace the rear axle modulator"""

        ' A single step names both the rear and the additional modulator supply.
        aryExplainedErrors(88) = _
            "- Check the supply-line of the rear axle modulator and the additional-axle modulator (permanent short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The additional-axle resistance case. Replacing the additional modulator is its last
        ' step.
        aryExplainedErrors(89) = _
            "- Check the supply-line (+UB) of the additional axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Check the supply-line (GND) of the additional axle modulator (increased resistance ? Corroded contacts ?)" & vbCrLf & _
            "- Replace the additional axle modulator"""

        ' The trailer-link texts 90, 91, 92 and 94 share a three-line shape: 90 names the CAN Low
        ' Line, 94 the CAN High Line, and 91 and 92 are identical and name neither.
        aryExplainedErrors(90) = _
            "- Check wiring and relating connectors between EBS-centralmodule and trailer connector (ISO 11992, the CAN Low Line might be faulty)" & vbCrLf & _
            "- Check wiring, connectors and ECU within trailer EBS system (ISO 11992, the CAN Low Line might be faulty)" & vbCrLf & _
            "- Check EBS-centralmodule"""

        ' The same string as 92, held in a separate literal.
        aryExplainedErrors(91) = _
            "- Check wiring and relating connectors between EBS-centralmodule and trailer connector (ISO 11992)" & vbCrLf & _
            "- Check wiring, connectors and ECU within trailer EBS system" & vbCrLf & _
            "- Check EBS-centralmodule"""

        ' The same string as 91.
        aryExplainedErrors(92) = _
            "- Check wiring and relating connectors between EBS-centralmodule and trailer connector (ISO 11992)" & vbCrLf & _
            "- Check wiring, connectors and ECU within trailer EBS system" & vbCrLf & _
            "- Check EBS-centralmodule"""

        ' A single line closed with one quote, so no trailing quote is stored. It points to a
        ' failure message from the trailer rather than to wiring.
        aryExplainedErrors(93) = _
            "- Check the electronic brake system of the trailer (trailer has sent a failure message to the tractor)"

        ' The high-line counterpart of 90. The two differ only in Low versus High, in both of the
        ' first two lines.
        aryExplainedErrors(94) = _
            "- Check wiring and relating connectors between EBS-centralmodule and trailer connector (ISO 11992, the CAN High Line might be faulty)" & vbCrLf & _
            "- Check wiring, connectors and ECU within trailer EBS system (ISO 11992, the CAN High Line might be faulty)" & vbCrLf & _
            "- Check EBS-centralmodule"""

        ' Brake signal transmitter supply, short to +UB. It has the same two-line shape as the
        ' modulator supply text at 85.
        aryExplainedErrors(95) = _
            "- Check the supply-line of the brake signal transmitter (permanent short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The short-to-GND counterpart, in three lines as at 86.
        aryExplainedErrors(96) = _
            "- Check the supply-line of the brake signal transmitter (short circuit to GND ?)" & vbCrLf & _
            "- Check the brake signal transmitter (supply current too high ? internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' Slots 97 to 100 cover the two brake switches of the BST. Slots 97 and 98 are the first
        ' switch (short to GND, then interruption), and 99 and 100 are the second switch in the
        ' same order, so second = first + 2.
        aryExplainedErrors(97) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (short to GND at first switch signal ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of first brake-switch" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' First switch interruption, 97 + 1 = 98.
        aryExplainedErrors(98) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruption of first switch signal ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of first brake-switch" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' Second switch short to GND, 97 + 2 = 99.
        aryExplainedErrors(99) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (short to GND at second switch signal ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of second brake-switch" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' Second switch interruption, 98 + 2 = 100. This closes the brake-switch group.
        aryExplainedErrors(100) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruption of second switch signal ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of second brake-switch" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' Slots 101 to 111 are the front modulator group, 112 to 126 the rear group and 127 to 142
        ' the additional group, so the groups hold 11, 15 and 16 slots. The rear group has
        ' separate left and right channel texts, and the additional group has an extra
        ' configuration text at 132.
        aryExplainedErrors(101) = _
            "- Replace front axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' Of the first five slots in the group, only this one names the wiring between the central
        ' module and the modulator. Slots 101 and 103 are identical two-step replacement texts.
        aryExplainedErrors(102) = _
            "- Check the wiring (voltage supply and CAN) and the relating electric connectors between EBS-centralmodule and front axle modulator (interruption ?, short circuit ?)" & vbCrLf & _
            "- Replace front axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The same string as 101.
        aryExplainedErrors(103) = _
            "- Replace front axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' A single line with one closing quote. Slot 106 has the same wording in its own literal.
        aryExplainedErrors(104) = "- Replace front axle modulator"

        ' Two steps about the modulator version and the configuration parameters. The rear (116)
        ' and additional (131) slots differ only in the axle name.
        aryExplainedErrors(105) = _
            "- check the correctness of the front axle-modulator version (right number ?)" & vbCrLf & _
            "- check the front axle configuration-parameters in the EBS-centralmodule (pn. backup, lining-wear-sensors, number of control-circuits 1m/2m, etc.)"""

        'The following text was discussed on April, 29th, 2009
        aryExplainedErrors(106) = "- Replace front axle modulator"

        ' A five-line leakage text with four separators. The same shape recurs for rear (118),
        ' additional (134) and trailer control (148), each naming its own circuit.
        aryExplainedErrors(107) = _
            "- Check, if there is a leakage during brake-pedal activation" & vbCrLf & _
            "- Are the pneumatic lines between BST and front axle-modulator blocked ?" & vbCrLf & _
            "- Is the supply pressure sensing (front axle circuit) faulty ?" & vbCrLf & _
            "- Change the front axle-modulator" & vbCrLf & _
            "- Change the Brake signal transmitter (BST)"""

        ' Spring-brake-chamber leakage for both sides of the front axle. The rear group splits
        ' this into left (119) and right (124).
        aryExplainedErrors(108) = _
            "- Check left and right spring brake chambers at the front axle for internal leakage (check not necessary for normal brake chambers)" & vbCrLf & _
            "- Replace the front axle-modulator"""

        'The following text was discussed on April, 29th, 2009
        aryExplainedErrors(109) = "- Replace front axle-modulator"

        ' A four-line supply-pressure text. The rear group repeats it per channel at 120 and 126,
        ' and once for both channels at 122.
        aryExplainedErrors(110) = _
            "- Check the supply pressure of the front axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the front axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the front axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the front axle-modulator"""

        ' The first line has a space before its closing quote. That space is inside the literal,
        ' so the stored line ends in a space before vbCrLf. The same holds at 123, 125, 139 and
        ' 141.
        aryExplainedErrors(111) = _
            "- Check left and right spring brake chambers at the front axle for internal leakage (check not necessary for normal brake chambers) " & vbCrLf & _
            "- Check the pneumatic backup brake lines of the front axle-modulator (kinked ? captured or residual brake pressure ?)" & vbCrLf & _
            "- Replace front axle-modulator"""


        ' The rear modulator group starts here. Slots 112 to 116 match 101 to 105 with rear in
        ' place of front.
        aryExplainedErrors(112) = _
            "- Replace rear axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The rear counterpart of 102: the wiring check, then the two replacements.
        aryExplainedErrors(113) = _
            "- Check the wiring (voltage supply and CAN) and the relating electric connectors between EBS-centralmodule and rear axle modulator (interruption ?, short circuit ?)" & vbCrLf & _
            "- Replace rear axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The same string as 112.
        aryExplainedErrors(114) = _
            "- Replace rear axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The rear counterpart of 104, single-line.
        aryExplainedErrors(115) = "- Replace rear axle modulator"

        ' The rear counterpart of 105. The two lines differ from it only in the axle.
        aryExplainedErrors(116) = _
                "- check the correctness of the rear axle-modulator version (right number ?)" & vbCrLf & _
                "- check the rear axle configuration-parameters in the EBS-centralmodule (pn. backup, lining-wear-sensors, number of control-circuits 1m/2m, etc.)"""

        'The following text was discussed on April, 29th, 2009
        aryExplainedErrors(117) = "- Replace rear axle modulator"

        ' The rear counterpart of 107, naming the rear axle circuit in its third line.
        aryExplainedErrors(118) = _
            "- Check, if there is a leakage during brake-pedal activation" & vbCrLf & _
            "- Are the pneumatic lines between BST and rear axle-modulator blocked ?" & vbCrLf & _
            "- Is the supply pressure sensing (rear axle circuit) faulty ?" & vbCrLf & _
            "- Change the rear axle-modulator" & vbCrLf & _
            "- Change the Brake signal transmitter (BST)"""

        ' Left chamber only. The right chamber has its own slot at 124.
        aryExplainedErrors(119) = _
            "- Check left spring brake chamber at the rear axle for internal leakage (check not necessary for normal brake chambers)" & vbCrLf & _
            "- Replace the rear axle-modulator"""

        ' The left-channel supply text. Slot 126 is the right-channel counterpart, and 122 is the
        ' version that names both channels together.
        aryExplainedErrors(120) = _
            "- Check the supply pressure of the rear axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply line (left channel) of the rear axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake line (left channel) of the rear axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the rear axle-modulator"""

        'The following text was discussed on April, 29th, 2009
        aryExplainedErrors(121) = "- Replace rear axle-modulator"

        ' This names the supply and brake lines in the plural without a channel, unlike 120 and
        ' 126.
        aryExplainedErrors(122) = _
            "- Check the supply pressure of the rear axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the rear axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the rear axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the rear axle-modulator"""

        ' Left chamber with a check of the backup lines. Its right-side counterpart is 125.
        aryExplainedErrors(123) = _
            "- Check left spring brake chamber at the rear axle for internal leakage (check not necessary for normal brake chambers) " & vbCrLf & _
            "- Check the pneumatic backup brake lines of the rear axle-modulator (kinked ? captured or residual brake pressure ?)" & vbCrLf & _
            "- Replace rear axle-modulator"""

        ' The right-chamber counterpart of 119.
        aryExplainedErrors(124) = _
            "- Check right spring brake chamber at the rear axle for internal leakage (check not necessary for normal brake chambers)" & vbCrLf & _
            "- Replace the rear axle-modulator"""

        ' The right-chamber counterpart of 123, including the space at the end of the first line.
        aryExplainedErrors(125) = _
            "- Check right spring brake chamber at the rear axle for internal leakage (check not necessary for normal brake chambers) " & vbCrLf & _
            "- Check the pneumatic backup brake lines of the rear axle-modulator (kinked ? captured or residual brake pressure ?)" & vbCrLf & _
            "- Replace rear axle-modulator"""

        ' The right-channel counterpart of 120. It ends the rear group.
        aryExplainedErrors(126) = _
            "- Check the supply pressure of the rear axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply line (right channel) of the rear axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake line (right channel) of the rear axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the rear axle-modulator"""

        ' The additional group starts here, with the same two steps as 101 and 112 but naming the
        ' additional modulator.
        aryExplainedErrors(127) = _
            "- Replace additional axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' Five lines, the longest of the three communication texts (102, 113, 128). It adds an EOL
        ' system-type check and a check of the configuration pin, whose name is quoted through
        ' doubled quotes.
        aryExplainedErrors(128) = _
            "- Check the correct configuration of the EBS-centralmodule (EOL-parameter: EBS-system-type -> additional axle modulator yes/no)" & vbCrLf & _
            "- Check the wiring (voltage supply and CAN) and the relating electric connectors between EBS-centralmodule and additional axle modulator (interruption ?, short circuit ?)" & vbCrLf & _
            "- Check the wiring of the Configuration-Pin (""bridge"") of the additional axle modulator" & vbCrLf & _
            "- Replace additional axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The same string as 127.
        aryExplainedErrors(129) = _
            "- Replace additional axle modulator" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The additional-axle counterpart of 104 and 115.
        aryExplainedErrors(130) = "- Replace additional axle modulator"

        ' The additional-axle counterpart of 105 and 116.
        aryExplainedErrors(131) = _
            "- check the correctness of the additional axle-modulator version (right number ?)" & vbCrLf & _
            "- check the additional axle configuration-parameters in the EBS-centralmodule (pn. backup, lining-wear-sensors, number of control-circuits 1m/2m, etc.)"""

        ' No slot in the front or rear groups matches this text. It checks the EOL system type and
        ' the modulator type.
        aryExplainedErrors(132) = _
            "- Check the correct EOL parameter setting for EBS-system-type" & vbCrLf & _
            "- Check the correct axle-modulator type (correct number ?)"""


        'The following text was discussed on April, 29th, 2009
        aryExplainedErrors(133) = "- Replace additional axle modulator"

        ' The additional-axle counterpart of 107 and 118.
        aryExplainedErrors(134) = _
            "- Check, if there is a leakage during brake-pedal activation" & vbCrLf & _
            "- Are the pneumatic lines between BST and additional axle-modulator blocked ?" & vbCrLf & _
            "- Is the supply pressure sensing (additional axle circuit) faulty ?" & vbCrLf & _
            "- Change the additional axle-modulator" & vbCrLf & _
            "- Change the Brake signal transmitter (BST)"""

        ' The same string as 140. Both name the left and right chambers together, since this group
        ' has no per-side split.
        aryExplainedErrors(135) = _
            "- Check left and right spring brake chambers at the additional axle for internal leakage (check not necessary for normal brake chambers)" & vbCrLf & _
            "- Replace the additional axle-modulator"""

        ' The same string as 138 and 142.
        aryExplainedErrors(136) = _
            "- Check the supply pressure of the additional axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the additional axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the additional axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the additional axle-modulator"""

        ' A single-line replacement. Its hyphenated wording follows 109 and 121, while 133 uses
        ' the unhyphenated form.
        aryExplainedErrors(137) = "- Replace additional axle-modulator"

        ' The same string as 136.
        aryExplainedErrors(138) = _
            "- Check the supply pressure of the additional axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the additional axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the additional axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the additional axle-modulator"""

        ' The same string as 141, including the space at the end of the first line.
        aryExplainedErrors(139) = _
            "- Check left and right spring brake chambers at the additional axle for internal leakage (check not necessary for normal brake chambers) " & vbCrLf & _
            "- Check the pneumatic backup brake lines of the additional axle-modulator (kinked ? captured or residual brake pressure ?)" & vbCrLf & _
            "- Replace additional axle-modulator"""

        ' The same string as 135.
        aryExplainedErrors(140) = _
            "- Check left and right spring brake chambers at the additional axle for internal leakage (check not necessary for normal brake chambers)" & vbCrLf & _
            "- Replace the additional axle-modulator"""

        ' The same string as 139.
        aryExplainedErrors(141) = _
            "- Check left and right spring brake chambers at the additional axle for internal leakage (check not necessary for normal brake chambers) " & vbCrLf & _
            "- Check the pneumatic backup brake lines of the additional axle-modulator (kinked ? captured or residual brake pressure ?)" & vbCrLf & _
            "- Replace additional axle-modulator"""

        ' The same string as 136. It ends the additional modulator group.
        aryExplainedErrors(142) = _
            "- Check the supply pressure of the additional axle-modulator (supply sensing correct ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the additional axle-modulator (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the additional axle-modulator (broken ? leaky ?)" & vbCrLf & _
            "- Replace the additional axle-modulator"""

        ' Trailer control valve solenoids: 143 is the short to UB, 144 the short to GND and 145
        ' the interruption, in the same order as 74 to 76.
        aryExplainedErrors(143) = _
            "- Check the wiring and the relating electric connectors of the TCV solenoids (short circuit to UB ?)" & vbCrLf & _
            "- Check the TCV solenoids (Internal short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the TCV solenoids and the relevant wiring is faultless"""

        ' The short-to-GND counterpart of 143.
        aryExplainedErrors(144) = _
            "- Check the wiring and the relating electric connectors of the TCV solenoids (short circuit to GND ?)" & vbCrLf & _
            "- Check the TCV solenoids (Internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the TCV solenoids and the relevant wiring is faultless"""

        ' This interruption text opens with the TCV EOL check, like 76.
        aryExplainedErrors(145) = _
            "- Check the EOL configuration in the EBS-centralmodule (parameter TCV yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the TCV solenoids (interruption ?)" & vbCrLf & _
            "- Check the TCV solenoids (internal interruption ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the TCV solenoids and the relevant wiring is faultless"""

        ' This sits between the solenoid group and its configuration slot at 147, and concerns the
        ' trailer-control supply pressure.
        aryExplainedErrors(146) = _
            "- Check the supply pressure of the trailer-control (insufficient supply pressure during driving ?)" & vbCrLf & _
            "- Check the pneumatic supply lines of the trailer-control (blocked ? kinked ?)" & vbCrLf & _
            "- Check the pneumatic brake lines of the trailer-control (broken ? leaky ?)" & vbCrLf & _
            "- Replace the trailer-control-valve"""

        ' Three lines with the same shape as 77, with TCV in place of the retarder relay.
        aryExplainedErrors(147) = _
            "- Check EBS-centralmodule for correct EOL-configuration (TCV yes/no)" & vbCrLf & _
            "- Is something connected to the relevant TCV-pins of the centralmodule ?" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The trailer-control counterpart of 107, naming the third circuit.
        aryExplainedErrors(148) = _
            "- Check, if there is a leakage during brake-pedal activation" & vbCrLf & _
            "- Are the pneumatic lines between BST and Trailer-control valve blocked ?" & vbCrLf & _
            "- Is the supply pressure sensing (3rd circuit trailer) faulty ?" & vbCrLf & _
            "- Change the trailer control valve" & vbCrLf & _
            "- Change the Brake signal transmitter (BST)"""

        ' This ends with replacing the central module, after checks of the lines, the wiring and
        ' the valve's pressure sensor.
        aryExplainedErrors(149) = _
            "- Check the relevant pneumatic brake lines (trailer control) for captured or residual brake pressure" & vbCrLf & _
            "- Check the wiring and the relating connectors between centralmodule and trailer control valve" & vbCrLf & _
            "- Check the pressure sensor of the trailer control valve" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' Slots 150 and 151 differ only in that 151 first checks the TCV EOL configuration. Their
        ' other three lines are identical.
        aryExplainedErrors(150) = _
            "- Check the wiring and the relating electric connectors of the TCV pressure sensor (interruption ? short circuits ?)" & vbCrLf & _
            "- Check the TCV pressure sensor (correct electric function ? correct output signal ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the TCV sensor and its wiring is faultless"""

        ' The four-line form of 150, with the configuration check on top.
        aryExplainedErrors(151) = _
            "- Check the EBS centralmodule for correct EOL configuration (parameter: TCV yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the TCV pressure sensor (interruption ? short circuits ?)" & vbCrLf & _
            "- Check the TCV pressure sensor (correct electric function ? correct output signal ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the TCV sensor and its wiring is faultless"""

        ' Lining wear sensors use slots 152 to 163, four per axle, in the order left high, left
        ' low, right high, right low. The axles start at front 152, rear 156 and additional 160.
        ' For example, rear right low is 156 + 3 = 159.
        aryExplainedErrors(152) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the front axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the front axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 152 + 1 = 153, left front, output signal too low.
        aryExplainedErrors(153) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the front axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the front axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 152 + 2 = 154, right front, output signal too high.
        aryExplainedErrors(154) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the front axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the front axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 152 + 3 = 155, right front, output signal too low.
        aryExplainedErrors(155) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the front axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the front axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' The rear axle starts here, at 152 + 4 = 156, with left rear too high.
        aryExplainedErrors(156) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the rear axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the rear axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 156 + 1 = 157, left rear, too low.
        aryExplainedErrors(157) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the rear axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the rear axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 156 + 2 = 158, right rear, too high.
        aryExplainedErrors(158) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the rear axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the rear axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 156 + 3 = 159, right rear, too low, which matches the worked example at 152.
        aryExplainedErrors(159) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the rear axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the rear axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' The additional axle starts here, at 152 + 8 = 160.
        aryExplainedErrors(160) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the additional axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the additional axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 160 + 1 = 161, left additional, too low.
        aryExplainedErrors(161) = _
            "- Check the wiring and the relating electric connectors of the left lining wear sensor at the additional axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the left lining wear sensor at the additional axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 160 + 2 = 162, right additional, too high.
        aryExplainedErrors(162) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the additional axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the additional axle (output voltage signal too high ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' 160 + 3 = 163, the last lining-wear signal slot.
        aryExplainedErrors(163) = _
            "- Check the wiring and the relating electric connectors of the right lining wear sensor at the additional axle (interruption ?, short circuits ?)" & vbCrLf & _
            "- Check the right lining wear sensor at the additional axle (output voltage signal too low ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the relevant lining wear sensor and its wiring is faultless"""

        ' The same string as 166. Both cover a mismatch between the two BST sensor signals.
        aryExplainedErrors(164) = _
            "- Check / replace the EBS brake-signal-transmitter (Are both sensor signals identical when applying the brake ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if both sensor-signals of BST are correct"""

        ' A general BST wiring text in three lines. The per-signal versions follow at 167 to 172.
        aryExplainedErrors(165) = _
            "- Check the wiring and the relating electric connectors of the EBS brake-signal transmitter (interruption ? short circuits ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the BST and its wiring is faultless"""

        ' The same string as 164.
        aryExplainedErrors(166) = _
            "- Check / replace the EBS brake-signal-transmitter (Are both sensor signals identical when applying the brake ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if both sensor-signals of BST are correct"""

        ' The first sensor-signal group is 167 to 169: 167 is the signal too high when unbraked,
        ' and 168 and 169 are identical wiring texts. The second signal repeats this at 170 to
        ' 172, so second = first + 3.
        aryExplainedErrors(167) = _
            "- Check the EBS brake-signal transmitter for correct function of first sensor-signal (signal too high in unbraked condition ?)" & vbCrLf & _
            "- Replace the centralmodule, if the BST is faultless"""

        ' The same string as 169.
        aryExplainedErrors(168) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruptions or short circuits in first circuit ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of first sensor-signal" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' The same string as 168.
        aryExplainedErrors(169) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruptions or short circuits in first circuit ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of first sensor-signal" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' 167 + 3 = 170, the second signal too high when unbraked.
        aryExplainedErrors(170) = _
            "- Check the EBS brake-signal transmitter for correct function of second sensor-signal (signal too high in unbraked condition ?)" & vbCrLf & _
            "- Replace the centralmodule, if the BST is faultless"""

        ' 168 + 3 = 171. It has the same string as 172.
        aryExplainedErrors(171) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruptions or short circuits in second circuit ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of second sensor-signal" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' The same string as 171.
        aryExplainedErrors(172) = _
            "- Check the wiring and the relating electric connectors of the EBS-BST (interruptions or short circuits in second circuit ?)" & vbCrLf & _
            "- Check the EBS brake-signal transmitter for correct function of second sensor-signal" & vbCrLf & _
            "- Replace the centralmodule, if the BST and its wiring is faultless"""

        ' Two lines: the tire sizes, then the EOL parameters they depend on.
        aryExplainedErrors(173) = _
            "- Check all tires of the vehicle concerning correct size" & vbCrLf & _
            "- Check the EOL-parameters of the EBS-centralmodule (tire circumference, pole wheel teeth numbers)"""

        ' This lists possible causes as questions rather than as steps. Its last line has the same
        ' wording as the last line of 260 and 261.
        aryExplainedErrors(174) = _
            "- unfavourable way of driving (fading-effect) ?" & vbCrLf & _
            "- control line to the trailer (e.g. yellow coupling head) not connected ?" & vbCrLf & _
            "- faulty foundation brakes in the towing vehicle" & vbCrLf & _
            "- faulty foundation brakes in the trailer" & vbCrLf & _
            "- wrong parameters inside centralmodule (limit values, characteristics of foundation brake, ...) ?"""

        ' The lining-wear supply pairs are front 175/176, rear 177/178 and additional 256/257. The
        ' first of each pair has two lines, and the second has three, with a sensor check.
        aryExplainedErrors(175) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the front axle (short circuits ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the wiring of the relevant lining wear sensors is faultless"""

        ' The three-line counterpart of 175.
        aryExplainedErrors(176) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the front axle (short circuits ?)" & vbCrLf & _
            "- Check the left and right lining wear sensor at the front axle (supply current too high? internal short circuits ?)" & vbCrLf & _
            "- Replace the front axle-modulator, if the relevant lining wear sensors and their wiring are faultless"""

        ' The rear counterpart of 175.
        aryExplainedErrors(177) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the rear axle (short circuits ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the wiring of the relevant lining wear sensors is faultless"""

        ' The rear counterpart of 176. The additional-axle pair is at 256 and 257, not directly
        ' after this slot.
        aryExplainedErrors(178) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the rear axle (short circuits ?)" & vbCrLf & _
            "- Check the left and right lining wear sensor at the rear axle (supply current too high? internal short circuits ?)" & vbCrLf & _
            "- Replace the rear axle-modulator, if the relevant lining wear sensors and their wiring are faultless"""

        ' A message-named CAN text like 83, with the AIR1 message as the subject.
        aryExplainedErrors(179) = _
            "- Check the failure memory of the ECU, that transmits the AIR1 message and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the relevant ECU"""

        ' Slots 180 to 185 hold the same two-line lining text in six separate literals, each of
        ' which must be edited on its own.
        aryExplainedErrors(180) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' The same string as 180.
        aryExplainedErrors(181) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' The same string as 180.
        aryExplainedErrors(182) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' The same string as 180.
        aryExplainedErrors(183) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' The same string as 180.
        aryExplainedErrors(184) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' The same string as 180, the last of the six copies.
        aryExplainedErrors(185) = _
            "- The relevant brake lining might be worn out" & vbCrLf & _
            "- Replace the relevant brake lining"""

        ' Two replacement steps that name two modules. Slot 187 pairs front and rear, 266 pairs
        ' ESC and rear, and 272 pairs ESC and additional.
        aryExplainedErrors(186) = _
            "- Replace rear axle modulator" & vbCrLf & _
            "- Replace additional axle modulator"""

        ' The front and rear modulator pair.
        aryExplainedErrors(187) = _
            "- Replace front axle modulator" & vbCrLf & _
            "- Replace rear axle modulator"""

        ' Doubled quotes put the parameter name in quotes. It has four lines and ends with the
        ' central-module replacement.
        aryExplainedErrors(188) = _
            "- Check EBS-centralmodule for correct EOL configuration (parameter ""red lamp"" yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the red failure lamp (interruption ? short circuits ?)" & vbCrLf & _
            "- Check the red failure lamp (faulty ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the red-lamp and the wiring is faultless"""

        ' Slots 189 to 192 are identical transmission-ECU texts.
        aryExplainedErrors(189) = _
            "- Check the failure memory of the transmission-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the transmission-ECU"""

        ' The same string as 189.
        aryExplainedErrors(190) = _
            "- Check the failure memory of the transmission-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the transmission-ECU"""

        ' The same string as 189.
        aryExplainedErrors(191) = _
            "- Check the failure memory of the transmission-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the transmission-ECU"""

        ' The same string as 189, the last of the transmission group.
        aryExplainedErrors(192) = _
            "- Check the failure memory of the transmission-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the transmission-ECU"""

        ' Slots 193 to 195 and 240 to 242 hold the same engine-ECU string.
        aryExplainedErrors(193) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        ' The same string as 193.
        aryExplainedErrors(194) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        ' The same string as 193.
        aryExplainedErrors(195) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        ' Slots 196 and 197 are identical terminal 30a texts. Slots 198 and 199 are identical
        ' terminal 30b texts with two extra lines on the rear and additional modulators.
        aryExplainedErrors(196) = _
            "- Check the relevant fuse at terminal 30a (might be blown)" & vbCrLf & _
            "- Check the electric supply line ""terminal 30a"" (broken ? increased electric resistance ?)" & vbCrLf & _
            "- Check the terminal 30a line for other voltage drops" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        ' The same string as 196.
        aryExplainedErrors(197) = _
            "- Check the relevant fuse at terminal 30a (might be blown)" & vbCrLf & _
            "- Check the electric supply line ""terminal 30a"" (broken ? increased electric resistance ?)" & vbCrLf & _
            "- Check the terminal 30a line for other voltage drops" & vbCrLf & _
            "- Replace EBS-centralmodule"""


        ' Six lines, so five vbCrLf separators.
        aryExplainedErrors(198) = _
            "- Check the relevant fuse at terminal 30b (might be blown)" & vbCrLf & _
            "- Check the electric supply line ""terminal 30b"" (broken ? increased electric resistance ?)" & vbCrLf & _
            "- Check the terminal 30b line for other voltage drops" & vbCrLf & _
            "- Check the voltage supply lines to the rear axle-modulator and the additional-axle modulator (there might be short circuits to ground)" & vbCrLf & _
            "- Check the rear axle-modulator and the additional-axle modulator (there might be internal short circuits of the voltage supply to ground potential)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The same string as 198.
        aryExplainedErrors(199) = _
            "- Check the relevant fuse at terminal 30b (might be blown)" & vbCrLf & _
            "- Check the electric supply line ""terminal 30b"" (broken ? increased electric resistance ?)" & vbCrLf & _
            "- Check the terminal 30b line for other voltage drops" & vbCrLf & _
            "- Check the voltage supply lines to the rear axle-modulator and the additional-axle modulator (there might be short circuits to ground)" & vbCrLf & _
            "- Check the rear axle-modulator and the additional-axle modulator (there might be internal short circuits of the voltage supply to ground potential)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' Two lines. Slots 201 to 203 then address the ECAS ECU over chassis CAN.
        aryExplainedErrors(200) = _
            "- Check, if airgap at wheelspeed sensors (additional axle) is too high" & vbCrLf & _
            "- Check, that ECAS sends correct ASC1 liftaxle info"""

        ' Slots 201 to 203 are identical ECAS texts.
        aryExplainedErrors(201) = _
            "- Check the failure memory of the ECAS-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and ECAS-ECU"""

        ' The same string as 201.
        aryExplainedErrors(202) = _
            "- Check the failure memory of the ECAS-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and ECAS-ECU"""

        ' The same string as 201.
        aryExplainedErrors(203) = _
            "- Check the failure memory of the ECAS-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and ECAS-ECU"""

        ' The same string as 238.
        aryExplainedErrors(204) = _
            "- Check EOL-parameter for mounting-direction (SAS)" & vbCrLf & _
            "- Check the mechanical steering elements at the front axle (defect, twisted, faulty assembly, etc.)" & vbCrLf & _
            "- Check the mounting position of the steering angle sensor on the steering shaft (cranky, faulty assembly, etc.)" & vbCrLf & _
            "- Replace the steering angle sensor"""

        ' A single line closed with one quote, so no trailing quote is stored.
        aryExplainedErrors(205) = _
            "- Check the wiring and connectors (voltage supply) to the steering wheel sensor"

        ' The same string as 207.
        aryExplainedErrors(206) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameter (steering ratio, wheelbase, wheel diameter, etc.)" & vbCrLf & _
            "- Check, whether the SAS is correctly assembled" & vbCrLf & _
            "- Replace the steering angle sensor"""

        ' The same string as 206. Slots 225 and 234 share this first line but name the ESC module
        ' instead of the SAS.
        aryExplainedErrors(207) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameter (steering ratio, wheelbase, wheel diameter, etc.)" & vbCrLf & _
            "- Check, whether the SAS is correctly assembled" & vbCrLf & _
            "- Replace the steering angle sensor"""

        ' Two lines, where the first line holds two sentences.
        aryExplainedErrors(208) = _
            "- Check the wiring (CAN) to the steering wheel sensor. Failure is detected by the steering wheel sensor." & vbCrLf & _
            "- Check / replace the steering wheel sensor"""

        ' Three lines that start with the EOL check for the sensor.
        aryExplainedErrors(209) = _
            "- Check centralmodule for correct EOL-configuration (steering wheel sensor yes/no)" & vbCrLf & _
            "- Check the wiring between EBS-centralmodule and steering wheel sensor" & vbCrLf & _
            "- Check the steering wheel sensor / replace the steering wheel sensor"""

        ' Two lines: the mechanical connection first, then the replacement.
        aryExplainedErrors(210) = _
            "- Check, if SAS is mechanically connected to the steering-column (does is rotate ?)" & vbCrLf & _
            "- Check and replace steering angle sensor"""

        ' A single line with one closing quote.
        aryExplainedErrors(211) = _
            "- Check, if the correct SAS-type is assembled"

        ' A single line with one closing quote.
        aryExplainedErrors(212) = _
            "- Replace steering angle sensor"

        ' The second and third lines begin with five spaces inside the literal, so they are stored
        ' indented as sub-items of the first. Unlike source indentation, these spaces are part of
        ' the text.
        aryExplainedErrors(213) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameters of the steering wheel sensor" & vbCrLf & _
            "     - SAS assembled (yes/no)" & vbCrLf & _
            "     - SAS type"""

        ' Four lines. The last two combine a check and a replacement in each line.
        aryExplainedErrors(214) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameter (steering wheel sensor type)" & vbCrLf & _
            "- Check, whether the correct SAS type is assembled at the vehicle" & vbCrLf & _
            "- Check the steering angle sensor / replace the steering angle sensor" & vbCrLf & _
            "- Check the centralmodule / replace the centralmodule"""


        ' Two lines: the loosened connection, then the replacement.
        aryExplainedErrors(215) = _
            "- Check the mechanical connection between steering angle sensor and steering shaft (loosened ?)" & vbCrLf & _
            "- Replace the steering angle sensor"""

        ' After SAS Type, the first two quotes produce one literal quote and the third ends the
        ' string. The parameter name therefore appears quoted and the literal closes before the &
        ' vbCrLf.
        aryExplainedErrors(216) = _
            "- Check the EOL-Parameter ""SAS Type""" & vbCrLf & _
            "- Check the steering wheel sensor / replace the steering wheel sensor"""

        ' The calibration step comes first, and the replacement only if calibration fails.
        aryExplainedErrors(217) = _
            "- Perform calibration procedure of SAS" & vbCrLf & _
            "- If SAS cannot be calibrated, replace SAS"""

        ' Slots 218 to 237 are the ESC-module texts. The single line "Replace ESC-module" appears
        ' at 218, 219, 220, 223, 226, 227, 230, 231 and 233.
        aryExplainedErrors(218) = "- Replace ESC-module"

        ' The same string as 218.
        aryExplainedErrors(219) = "- Replace ESC-module"

        'The following text was redesigned according to the new fault log excel file (version 3.3)
        aryExplainedErrors(220) = "- Replace ESC-module"

        'The following text was redesigned according to the new fault log excel file (version 3.3)
        aryExplainedErrors(221) = _
            "- Check EOL-parameters for mounting-direction (ESC-module, SAS)" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Check correct mounting direction of steering angle sensor" & vbCrLf & _
            "- Replace ESC-module"""

        ' Check and replace steps for both the ESC module and the SAS.
        aryExplainedErrors(222) = _
            "- Check / replace ESC-module" & vbCrLf & _
            "- Check / replace steering angle sensor"""

        ' The same string as 218.
        aryExplainedErrors(223) = "- Replace ESC-module"

        ' Four lines whose first two match 228, followed by checks of both the ESC module and the
        ' SAS.
        aryExplainedErrors(224) = _
            "- Check EOL-parameter for mounting-direction of ESC-module" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Check and replace ESC-module" & vbCrLf & _
            "- Check and replace steering angle sensor"""


        ' The same string as 234.
        aryExplainedErrors(225) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameter (steering ratio, wheelbase, wheel diameter, etc.)" & vbCrLf & _
            "- Check, whether the ESC-module is assembled in correct position" & vbCrLf & _
            "- Replace the ESC-module"""

        ' The same string as 218.
        aryExplainedErrors(226) = "- Replace ESC-module"

        ' The same string as 218.
        aryExplainedErrors(227) = "- Replace ESC-module"

        ' The same three lines as 235, 236 and 237.
        aryExplainedErrors(228) = _
            "- Check EOL-parameter for mounting-direction of ESC-module" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Replace ESC-module"""

        ' A single line that differs from 218 by its "Check /" prefix.
        aryExplainedErrors(229) = "- Check / replace ESC-module"

        ' The same string as 218.
        aryExplainedErrors(230) = "- Replace ESC-module"

        ' The same string as 218.
        aryExplainedErrors(231) = "- Replace ESC-module"

        ' The same string as 221.
        aryExplainedErrors(232) = _
            "- Check EOL-parameters for mounting-direction (ESC-module, SAS)" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Check correct mounting direction of steering angle sensor" & vbCrLf & _
            "- Replace ESC-module"""

        ' The same string as 218.
        aryExplainedErrors(233) = "- Replace ESC-module"

        ' The same string as 225.
        aryExplainedErrors(234) = _
            "- Check the EBS-centralmodule concerning correct EOL-parameter (steering ratio, wheelbase, wheel diameter, etc.)" & vbCrLf & _
            "- Check, whether the ESC-module is assembled in correct position" & vbCrLf & _
            "- Replace the ESC-module"""

        ' The same string as 228.
        aryExplainedErrors(235) = _
            "- Check EOL-parameter for mounting-direction of ESC-module" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Replace ESC-module"""

        ' The same string as 228.
        aryExplainedErrors(236) = _
            "- Check EOL-parameter for mounting-direction of ESC-module" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Replace ESC-module"""

        ' The same string as 228, the last of the four copies.
        aryExplainedErrors(237) = _
            "- Check EOL-parameter for mounting-direction of ESC-module" & vbCrLf & _
            "- Check correct mounting direction (assembly position) of ESC-module" & vbCrLf & _
            "- Replace ESC-module"""

        ' The same string as 204, the mounting-direction text for the SAS.
        aryExplainedErrors(238) = _
            "- Check EOL-parameter for mounting-direction (SAS)" & vbCrLf & _
            "- Check the mechanical steering elements at the front axle (defect, twisted, faulty assembly, etc.)" & vbCrLf & _
            "- Check the mounting position of the steering angle sensor on the steering shaft (cranky, faulty assembly, etc.)" & vbCrLf & _
            "- Replace the steering angle sensor"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(239) = _
            "- Check the failure memory of the CCVS-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the CCVS-ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(240) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(241) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(242) = _
            "- Check the failure memory of the engine-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the engine-ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(243) = _
            "- Check the failure memory of the driveline retarder ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the driveline retarder ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(244) = _
            "- Check the failure memory of the driveline retarder ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the driveline retarder ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(245) = _
            "- Check the failure memory of the exhaust retarder ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the exhaust retarder ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(246) = _
            "- Check the failure memory of the exhaust retarder ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the exhaust retarder ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(247) = _
            "- Check the failure memory of the ECU, that transmits the vehicle weight message and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the relevant ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(248) = _
            "- Check the failure memory of the ECU, that transmits the BRAKES message and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the relevant ECU"""

        'The following text was discussed on Feb. 12th, 2010
        aryExplainedErrors(249) = _
            "- Check the failure memory of the haltbrake ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the haltbrake ECU"""

        'The following text was discussed on March 11th, 2010
        aryExplainedErrors(250) = _
            "- Check EBS-system for correct parameters concerning steeraxle-function (3rd axle)" & vbCrLf & _
            "- Check the sensing of the steering-system. Possible causes are: " & vbCrLf & _
            "  a) Failure of sensing by defect sensor or broken wiring etc. or " & vbCrLf & _
            "  b) De-adjustment of sensor by external influences or loosened screws" & vbCrLf & _
            "- Check steering wheel angle sensing / replace SAS if necessary"""

        'The following text was discussed on March 11th, 2010
        aryExplainedErrors(251) = _
            "- Check the failure memory of the ESC-ECU (steering system, 3rd axle) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the ESC-ECU (steering system, 3rd axle)"""

        'The following text was discussed on March 11th, 2010
        aryExplainedErrors(252) = _
            "- Check the supply-line of the ESC-module (permanent short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        'The following text was discussed on March 11th, 2010
        aryExplainedErrors(253) = _
            "- Check the supply-line of the ESC-module (short circuit to GND ?)" & vbCrLf & _
            "- Check the ESC-module (supply current too high ? internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        'The following text was discussed on March 11th, 2010
        aryExplainedErrors(254) = _
            "- Check the supply-line of the steering angle sensor (permanent short circuit to +UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        'The following text was discussed on April, 29th, 2010
        aryExplainedErrors(255) = _
            "- Check the supply-line of the steering angle sensor (short circuit to GND ?)" & vbCrLf & _
            "- Check the steering angle sensor (supply current too high ? internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        'The following text was discussed on March 23rd, 2012
        aryExplainedErrors(256) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the additional axle (short circuits ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the wiring of the relevant lining wear sensors is faultless"""

        'The following text was discussed on March 23rd, 2012
        aryExplainedErrors(257) = _
            "- Check the wiring and the relating electric connectors of the left and right lining wear sensor at the additional axle (short circuits ?)" & vbCrLf & _
            "- Check the left and right lining wear sensor at the additional axle (supply current too high? internal short circuits ?)" & vbCrLf & _
            "- Replace the additional axle-modulator, if the relevant lining wear sensors and their wiring are faultless"""

        'The following text was discussed on April 17th, 2012
        aryExplainedErrors(258) = _
            "- Check EBS-centralmodule for correct EOL-configuration (brake-light relay yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the brake-light relay (interruption, short circuits ?)" & vbCrLf & _
            "- Check the brake-light relay (Internal interruption or short circuits ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the brake-light relay and the relevant wiring is faultless"""

        'The following text was discussed on April 17th, 2012
        aryExplainedErrors(259) = _
            "- Check EBS-centralmodule for correct EOL-configuration (brake-light relay yes/no)" & vbCrLf & _
            "- Is something connected to the relevant brake-light relay pins of the centralmodule ?" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        ' The same string as 261. Its last line matches the last line of 174.
        aryExplainedErrors(260) = _
            "- was the vehicle operated on long distance slopes ?" & vbCrLf & _
            "- unfavourable way of driving or an insufficient use of retarders ?" & vbCrLf & _
            "- wrong parameters inside centralmodule (limit values, characteristics of foundation brake, ...) ?"""

        ' The same string as 260.
        aryExplainedErrors(261) = _
            "- was the vehicle operated on long distance slopes ?" & vbCrLf & _
            "- unfavourable way of driving or an insufficient use of retarders ?" & vbCrLf & _
            "- wrong parameters inside centralmodule (limit values, characteristics of foundation brake, ...) ?"""

        'The following text was discussed at SAE 2012 in Orlando
        aryExplainedErrors(262) = _
            "- For a correct EBS-function, a right combination of EBS-centralmodule, front-axle modulator, rear-axle modulator, additional-axle modulator (optional) and ESC-module (optional) must be assembled in the vehicle. Please read the numbers of all these components and check them for compatibility against each other."

        'The following text was discussed at SAE 2012 in Orlando
        aryExplainedErrors(263) = _
            "- For a correct EBS-function, a right combination of EBS-centralmodule, front-axle modulator, rear-axle modulator, additional-axle modulator (optional) and ESC-module (optional) must be assembled in the vehicle. Please read the numbers of all these components and check them for compatibility against each other."

        'The following text was discussed at SAE 2012 in Orlando
        aryExplainedErrors(264) = _
            "- For a correct EBS-function, a right combination of EBS-centralmodule, front-axle modulator, rear-axle modulator, additional-axle modulator (optional) and ESC-module (optional) must be assembled in the vehicle. Please read the numbers of all these components and check them for compatibility against each other."

        'The following text was discussed at SAE 2012 in Orlando
        aryExplainedErrors(265) = _
            "- For a correct EBS-function, a right combination of EBS-centralmodule, front-axle modulator, rear-axle modulator, additional-axle modulator (optional) and ESC-module (optional) must be assembled in the vehicle. Please read the numbers of all these components and check them for compatibility against each other."

        'The following text was discussed on May 4th, 2012
        aryExplainedErrors(266) = _
            "- Replace ESC-module" & vbCrLf & _
            "- Replace rear axle modulator"""

        'The following text was discussed on June 4th, 2012
        aryExplainedErrors(267) = _
            "- Check centralmodule for correct EOL-configuration (ESC yes/no)" & vbCrLf & _
            "- Check the wiring between EBS-centralmodule and ESC-module" & vbCrLf & _
            "- Check the ESC-module / replace ESC-module (correct assembly position of ESP-module is important)"""

        'The following text was discussed on May 4th, 2012
        aryExplainedErrors(268) = _
            "- Check and replace the ESC module (correct CAN data block counter ?)"

        'The following text was discussed on April 17th, 2013
        ' The following text was discussed on May 8th, 2013
        ' The following text was discussed on June 7th, 2013
        aryExplainedErrors(269) = _
            "- Check / Replace ESC-module" & vbCrLf & _
            "- Check / Replace EBS-centralmodule"""

        'The following text was discussed on April 17th, 2013
        aryExplainedErrors(270) = _
            "- Check the assembly position, the lateral inclination and correct fixing of the ESC-module" & vbCrLf & _
            "- Check and replace the ESC module (correct assembly position is important)"""

        ' A single line with one closing quote.
        aryExplainedErrors(271) = _
            "- Check the EBS-centralmodule concerning correct ESC specific EOL parameters"

        'The following text was discussed on April 24th, 2012
        ' The following text was discussed on May 8th, 2013
        aryExplainedErrors(272) = _
            "- Replace ESC-module" & vbCrLf & _
            "- Replace additional axle modulator"""

        'The following text was discussed on April 24th, 2012
        ' The following text was discussed on May 8th, 2013
        aryExplainedErrors(273) = _
            "- Replace ESC-module" & vbCrLf & _
            "- Replace EBS-centralmodule"""

        'The following text was discussed on November 7th, 2012
        ' This revised version was discussed on May 8th, 2013
        aryExplainedErrors(274) = _
            "- For a correct EBS-function, a right combination of EBS-centralmodule, front-axle modulator, rear-axle modulator, additional-axle modulator (optional) and ESC-module (optional) must be assembled in the vehicle. Please read the numbers of all these components and check them for compatibility against each other."

        'The following text was discussed on May 8th, 2013
        aryExplainedErrors(275) = "The ESC calibration procedure was started by diagnosis" & vbCrLf & _
            "- The ESC calibration-procedure must be executed by use of the diagnostic documentation." & vbCrLf & _
            "Remark: If the ESC calibration procedure cannot be finished in time, please check the failure memory for other active ESC failures."""

        ' The highest index written is 315, so an array declared with upper bound 315 is exactly
        ' large enough. Any slots beyond 315 keep whatever the caller already stored there.
        aryExplainedErrors(276) = _
            "- Check the assembly of the steering angle sensor (was the sensor rotated several times before connected to the steering shaft ?)" & vbCrLf & _
            "- Check, if the steering ratio EOL parameters (if available) are correct"""


        'The following text was discussed on May 9th, 2013
        aryExplainedErrors(277) = "- Has the driver executed normal driving-manoeuvres since the last ESC-calibration phase ? If not, the ESC calibration-phase must be repeated and the driver must drive in a normal way (not too aggressive) in the following period. Remark: If the way of driving is too aggressive, then the calibration-values are not determined within an admissable time." & vbCrLf & _
                                    "- Check the EBS-centralmodule concerning correct ESC specific EOL parameters (e.g. wheel base, pole-wheel teeth-numbers, tire-circumference, ...)" & vbCrLf & _
            "- Is the vehicle damaged at the front axle ?" & vbCrLf & _
            "- check / replace the ESC module" & vbCrLf & _
            "- check / replace the steering wheel sensor"""

        'The following text was discussed on May 9th, 2013
        ' The following text was discussed on September 10th, 2013
        aryExplainedErrors(278) = "- The ESC function was temporary not available (e.g. invalid or missing external CAN-data / engine, steeringsystem, trailer, etc.)" & vbCrLf & _
            "- Repair EMAS system or EMAS signal line (if assembled at the vehicle)" & vbCrLf & "- Repair faulty external system" & vbCrLf & _
        "Remark: It is not necessary to repair the EBS/ESC-System in the towing vehicle, if no other failures are stored in the EBS-failure memory"""

        'The following text was discussed on May 14th, 2013
        aryExplainedErrors(279) = "- Check Brakesystem of the trailer"

        'The following text was discussed on November 6th, 2013
        aryExplainedErrors(280) = _
            "- Check the wiring and the relating electric connectors of the ASR/ATC solenoid (short circuit to UB ?)" & vbCrLf & _
            "- Check the ASR/ATC solenoid (Internal short circuit to UB ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the ASR/ATC solenoid and the relevant wiring is faultless"""

        'The following text was discussed on November 6th, 2013
        aryExplainedErrors(281) = _
            "- Check the wiring and the relating electric connectors of the ASR/ATC solenoid (short circuit to GND ?)" & vbCrLf & _
            "- Check the ASR/ATC solenoid (Internal short circuit to GND ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the ASR/ATC solenoid and the relevant wiring is faultless"""

        'The following text was discussed on November 6th, 2013
        aryExplainedErrors(282) = _
            "- Check the EOL configuration in the EBS-centralmodule (ASR/ATC valve yes/no)" & vbCrLf & _
            "- Check the wiring and the relating electric connectors of the ASR/ATC solenoid (interruption ?)" & vbCrLf & _
            "- Check the ASR/ATC solenoid (internal interruption ?)" & vbCrLf & _
            "- Replace the EBS-centralmodule, if the ASR/ATC solenoid and the relevant wiring is faultless"""

        'The following text was discussed on Februar 7th, 2014
        aryExplainedErrors(283) = _
            "- Check EBS-centralmodule for correct EOL-configuration (ASR/ATC valve yes/no)" & vbCrLf & _
            "- Is something connected to the relevant ASR/ATC-valve pins of the centralmodule ?" & vbCrLf & _
            "- Replace the EBS-centralmodule"""

        'The following text was discussed on April 25th, 2014
        ' The following text was discussed on September 10th, 2014
        aryExplainedErrors(284) = _
            "- Check the XBR-electronic device (Customer specific system) and replace it, if necessary " & vbCrLf & _
            "- Check the EBS-Centralmodule and replace it, if necessary"""

        'The following text was discussed on April 25th, 2014
        aryExplainedErrors(285) = _
            "- Check the failure memory of the XBR-ECU (Customer specific system) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on April 25th, 2014
        aryExplainedErrors(286) = _
            "- Check the failure memory of the XBR-ECU (Customer specific system) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on June 20th, 2014
        aryExplainedErrors(287) = _
            "- Check the XBR-electronic device (ACC system) and replace it, if necessary " & vbCrLf & _
            "- Check the EBS-Centralmodule and replace it, if necessary"""

        'The following text was discussed on June 20th, 2014
        aryExplainedErrors(288) = _
            "- Check the failure memory of the XBR-ECU (ACC) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on June 20th, 2014
        aryExplainedErrors(289) = _
            "- Check the failure memory of the XBR-ECU (ACC) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on September 10th, 2014 (normal XBR function for EPH / AEBS function)
        aryExplainedErrors(290) = _
            "- Check the XBR-electronic device (EPH / AEBS) and replace it, if necessary " & vbCrLf & _
            "- Check the EBS-Centralmodule and replace it, if necessary"""

        'The following text was discussed on September 10th, 2014 (normal XBR function for EPH / AEBS function)
        aryExplainedErrors(291) = _
            "- Check the failure memory of the XBR-ECU (EPH / AEBS) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on September 10th, 2014 (normal XBR function for EPH / AEBS function)
        aryExplainedErrors(292) = _
            "- Check the failure memory of the XBR-ECU (EPH / AEBS) and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the XBR-ECU"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(293) = "- Check and repair all failures stored in failure-memory" & vbCrLf & _
            "- After repair clear the failure memory and reset the failure-memorybit" & vbCrLf & _
            "Remark: Memorybit can be resetted e.g. by diagnostic command."""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(294) = "- Check and repair all failures stored in failure-memory" & vbCrLf & _
            "- After repair clear the failure memory and reset the failure-memorybit" & vbCrLf & _
            "Remark: Memorybit can be resetted e.g. by diagnostic command."""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(295) = "- Check and repair all failures stored in failure-memory" & vbCrLf & _
            "- After repair clear the failure memory" & vbCrLf & _
            "Remark: ESC-Memorybit might not be eraseable by diagnostic command. To delete the memory-bit, it is necessary to drive approx. 100 m straight on and then turn the steering wheel by min. 180°."""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(296) = "- Check and repair all wheel speed sensor failures stored in failure-memory" & vbCrLf & _
            "- After repair clear the failure memory"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(297) = "- Check the correct EOL parameter setting for STOP function (stability optimization)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(298) = "- Check the correct EOL parameter setting for ARB function (halt brake, anti roll brake)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(299) = "- Check the correct EOL parameter setting for RAG function (wheel speed calibration function)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(300) = "- Check the correct EOL parameter setting for speedometer-adjustment function" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(301) = "- Check the correct EOL parameter setting for KENN function (brake feeling curve)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(302) = "- Check the correct EOL parameter setting for SPGV function (voltage supply)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(303) = "- Check the correct EOL parameter setting for END function (valve activation)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(304) = "- Check the correct EOL parameter setting for EEFU function (general configuration)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(305) = "- Check the correct EOL parameter setting for XBR function (external brake function)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(306) = "Check the correct EOL parameter setting for ESC function (Group 1 / General Configuration Parameters):" & vbCrLf & _
            "- EBS vehicle model" & vbCrLf & _
            "- ESC config" & vbCrLf & _
            "- Vehicle Type" & vbCrLf & _
            "- All Wheel Drive" & vbCrLf & _
            "- SAS type" & vbCrLf & _
            "- RSC limitation" & vbCrLf & _
            "- RSC/YC control speed limitation"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(307) = "Check the correct EOL parameter setting for ESC function (Group 2 / Axle Parameters - Geometry, Configuration):" & vbCrLf & _
            "- Vehicle Type" & vbCrLf & _
            "- Lift option axles 1, ..." & vbCrLf & _
            "- Axle tire type" & vbCrLf & _
            "- Wheelbase (FA1 to FA2)" & vbCrLf & _
            "- Wheelbase (FA1 to RA1)" & vbCrLf & _
            "- Wheelbase (RA1 to RA2)" & vbCrLf & _
            "- Locking Speed 1 and 2 (PA, TA)" & vbCrLf & _
            "- Steering Plausibility Offset (PA, TA)" & vbCrLf & _
            "- Steering Sensing Type (PA, TA)" & vbCrLf & _
            "- Steering Force (PA, TA)"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(308) = "Check the correct EOL parameter setting for ESC function (Group 3 / Steering Ratio Parameters):" & vbCrLf & _
            "- Steering angle inner/outer left/right" & vbCrLf & _
            "- Steering ratio inner/outer left/right" & vbCrLf & _
            "- Mode of Steering ratio Determination"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(309) = "Check the correct EOL parameter setting for ESC function (Group 4 / Roll Stability Control Parameters):" & vbCrLf & _
            "- RSC characteristic" & vbCrLf & _
            "- RSC Speed characteristic" & vbCrLf & _
            "- Only optional: Trailer pulse function"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(310) = "Check the correct EOL parameter setting for ESC function (Group 5 / Additional Geometry Parameters):" & vbCrLf & _
            "- track width front/drive axle" & vbCrLf & _
            "- Wheelbase between AM-FA/AM-RA/AM-AA" & vbCrLf & _
            "- Sensor distance to reference axle"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(311) = "- Check the correct EOL parameter setting for AEBS function (autonomous emergency brake system)" & vbCrLf & _
            "- If these EOL-parameters are correct, replace EBS centralmodule"""

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(312) = "- Replace EBS centralmodule"

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(313) = "- Replace EBS centralmodule"

        'The following text was discussed on December 18th, 2014
        aryExplainedErrors(314) = "- Execute EOL parameter setting for the relevant vehicle. The parameters are still on default setting."

        'The following text was also discussed on December 18th, 2014
        aryExplainedErrors(315) = _
            "- Check the failure memory of the AEBS-ECU and repair all failures" & vbCrLf & _
            "- Check the wiring of the chassis-CAN data connection and the relating electric connectors between EBS-centralmodule and the AEBS-ECU"""

    End Sub
End Module
