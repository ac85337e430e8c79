''' <summary>
''' Converts PCDI-24 settings between three forms: a character dump of device memory with two
''' characters per byte, a tagged text listing with one line per setting, and a byte image in
''' dataArray. ConvertAvrEepDataToString_pcdi24 decodes a dump into a listing. CollectData_pcdi24
''' builds a listing from the Form1 controls into avrDataString, and ShowDataString_pcdi24 copies
''' avrDataString back into those controls. ConvertAvrStringToEepData_pcdi24 encodes a listing into
''' dataArray and sets dataArraySize. Each listing line begins with a two-digit hex tag such as 0a:,
''' and readers fetch values by tag and position through GetDataPosition and GetDataLength. The
''' encoder undoes the decoder's scale factors, so a decoded byte is written back at the same index
''' with the same scaling.
''' </summary>
Module pcdi24_mod
    ' ----------------------------------------------------------------------------------------------------
    '   Program: PCDI24.vb
    '   Program defining strings etc for PCDI-24 data downloaded from AVR
    ' ----------------------------------------------------------------------------------------------------

    Public avrEepDataString As String
    ''' <summary>
    ''' Tagged listing shared by the Form1 controls and the encoder. CollectData_pcdi24 overwrites
    ''' it from the controls and ShowDataString_pcdi24 reads it back, so it must hold a listing
    ''' before ShowDataString_pcdi24 runs. Each line has a tag, values separated by single spaces, a
    ''' label in angle brackets and a CRLF.
    ''' </summary>
    Public avrDataString As String
    ''' <summary>
    ''' Number of leading dataArray bytes that form a valid image. ConvertAvrStringToEepData_pcdi24
    ''' sets it to 348 after writing indices 0 to 347, and no other code in this module changes it.
    ''' </summary>
    Public dataArraySize As UInteger
    ''' <summary>
    ''' Byte image of the device settings. A VB bound of 2048 gives 2049 elements. The encoder
    ''' writes only the first 348, and the rest keep whatever was stored there before.
    ''' </summary>
    Public dataArray(2048) As Byte

    ' convert eeprom data to string for reading/writing to file
    Public Function ConvertAvrEepDataToString_pcdi24(ByVal StringIn As String) As String
        ' Decodes a character dump into the tagged listing. StringIn carries two characters per
        ' byte and starts at device byte 2, so character offset c maps to dataArray index c / 2 +
        ' 2. For example, offset 60 is index 32 and offset 690 is index 347. Only fields that the
        ' encoder fills from a listing are read, and the filler and default rpm runs are skipped.
        ' StringIn must be at least 692 characters long, or the last Substring throws
        ' ArgumentOutOfRangeException.
        Dim retStr As String
        ' These twelve temporaries hold one table row. Every row assigns all twelve before
        ' concatenating, so no value from an earlier row can leak into the next one.
        Dim tempStr1, tempStr2, tempStr3, tempStr4, tempStr5, tempStr6 As String
        Dim tempStr7, tempStr8, tempStr9, tempStr10 As String
        Dim tempStr11, tempStr12 As String

        retStr = "00: " & vbCrLf
        retStr = retStr & "01: " & AVRcommand_mod.AvrDeviceVerTxt & " <device ver>" & vbCrLf
        retStr = retStr & "02: " & AVRcommand_mod.AvrBootVer & " <boot ver>" & vbCrLf
        retStr = retStr & "03: " & AVRcommand_mod.AvrSoftwareVer & " <software ver>" & vbCrLf
        retStr = retStr & "04: " & AVRcommand_mod.AvrDataVer & " <data ver>" & vbCrLf

        ' Static angle is a 16-bit count of tenths of a degree at indices 2 and 3, so a count of
        ' 125 prints as 12.5. The encoder multiplies by 10 and stores the low byte first.
        tempStr1 = Convert16StrToDec(StringIn.Substring(0, 4)) / 10       ' static angle
        retStr = retStr & "05: " & tempStr1 & " <static angle>" & vbCrLf

        ' Rev limit is one byte counting hundreds of rpm. A stored 95 prints as 9500, and the
        ' encoder divides by 100 to get 95 back.
        tempStr1 = ConvertStrToDec(StringIn.Substring(4, 2)) * 100       ' rev limit
        retStr = retStr & "06: " & tempStr1 & " <rev limit>" & vbCrLf

        ' Delay compensation is one byte scaled by 10, so a stored 12 prints as 120. The encoder
        ' divides by 10 to reverse this.
        tempStr1 = ConvertStrToDec(StringIn.Substring(6, 2)) * 10        ' delay comp
        retStr = retStr & "07: " & tempStr1 & " <delay comp>" & vbCrLf

        ' Pulses per revolution and the setting number below are printed unscaled, and the encoder
        ' parses them straight back with CByte.
        tempStr1 = ConvertStrToDec(StringIn.Substring(8, 2))              ' pulse per rev
        retStr = retStr & "08: " & tempStr1 & " <pulse per rev>" & vbCrLf

        ' Offset 10 is index 7, the last single-byte header field. The dump then jumps to offset
        ' 60, skipping indices 8 to 31. The encoder fills those with a constant pattern and
        ' nothing here displays them.
        tempStr1 = ConvertStrToDec(StringIn.Substring(10, 2))              ' ignition setting nr
        retStr = retStr & "09: " & tempStr1 & " <ign setting nr>" & vbCrLf

        ' ignition angles #1 ---------------------------------------------------------------------------------------------
        tempStr1 = Convert16StrToDec(StringIn.Substring(60, 4)) / 10      ' ign angle1
        ' Each angle is a 4-character, 16-bit field in tenths of a degree, read at steps of 4.
        ' This row covers offsets 60 to 107, which are indices 32 to 55, the range the encoder
        ' fills for tag 0a at 32 + 2i.
        tempStr2 = Convert16StrToDec(StringIn.Substring(64, 4)) / 10      ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(68, 4)) / 10      ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(72, 4)) / 10      ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(76, 4)) / 10      ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(80, 4)) / 10      ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(84, 4)) / 10      ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(88, 4)) / 10      ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(92, 4)) / 10      ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(96, 4)) / 10   ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(100, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(104, 4)) / 10  ' ign angle12
        ' Values are joined in column order with single spaces, with the label last. Readers pick
        ' value n by its place after the tag, so this order decides which control and which
        ' dataArray pair each value reaches.
        retStr = retStr & "0a: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #1 TPS 0-33%>" & vbCrLf

        ' Row 0b follows directly at offset 108, index 56, matching the encoder's 56 + 2i. It runs
        ' to offset 155, index 79.
        tempStr1 = Convert16StrToDec(StringIn.Substring(108, 4)) / 10   ' ign angle1
        tempStr2 = Convert16StrToDec(StringIn.Substring(112, 4)) / 10   ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(116, 4)) / 10   ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(120, 4)) / 10   ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(124, 4)) / 10   ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(128, 4)) / 10   ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(132, 4)) / 10   ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(136, 4)) / 10   ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(140, 4)) / 10   ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(144, 4)) / 10  ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(148, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(152, 4)) / 10  ' ign angle12
        retStr = retStr & "0b: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #2 TPS 0-33%>" & vbCrLf

        ' Offsets 156 to 203, indices 80 to 103, hold the second filler run and are skipped. Row
        ' 0c starts at offset 204, index 104.
        tempStr1 = Convert16StrToDec(StringIn.Substring(204, 4)) / 10   ' ign angle1
        tempStr2 = Convert16StrToDec(StringIn.Substring(208, 4)) / 10   ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(212, 4)) / 10   ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(216, 4)) / 10   ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(220, 4)) / 10   ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(224, 4)) / 10   ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(228, 4)) / 10   ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(232, 4)) / 10   ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(236, 4)) / 10   ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(240, 4)) / 10  ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(244, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(248, 4)) / 10  ' ign angle12
        retStr = retStr & "0c: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #1 TPS 66%>" & vbCrLf

        ' Row 0d at offset 252 is index 128, directly after row 0c ends at index 127.
        tempStr1 = Convert16StrToDec(StringIn.Substring(252, 4)) / 10   ' ign angle1
        tempStr2 = Convert16StrToDec(StringIn.Substring(256, 4)) / 10   ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(260, 4)) / 10   ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(264, 4)) / 10   ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(268, 4)) / 10   ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(272, 4)) / 10   ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(276, 4)) / 10   ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(280, 4)) / 10   ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(284, 4)) / 10   ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(288, 4)) / 10  ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(292, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(296, 4)) / 10  ' ign angle12
        retStr = retStr & "0d: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #2 TPS 66%>" & vbCrLf

        ' Offsets 300 to 347, indices 152 to 175, hold the third filler run and are skipped. Row
        ' 0e starts at offset 348, index 176.
        tempStr1 = Convert16StrToDec(StringIn.Substring(348, 4)) / 10   ' ign angle1
        tempStr2 = Convert16StrToDec(StringIn.Substring(352, 4)) / 10   ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(356, 4)) / 10   ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(360, 4)) / 10   ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(364, 4)) / 10   ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(368, 4)) / 10   ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(372, 4)) / 10   ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(376, 4)) / 10   ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(380, 4)) / 10   ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(384, 4)) / 10  ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(388, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(392, 4)) / 10  ' ign angle12
        retStr = retStr & "0e: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #1 TPS 100%>" & vbCrLf

        ' Row 0f at offset 396 is index 200. It ends at offset 443, index 223, the last angle byte
        ' before the rpm rows.
        tempStr1 = Convert16StrToDec(StringIn.Substring(396, 4)) / 10   ' ign angle1
        tempStr2 = Convert16StrToDec(StringIn.Substring(400, 4)) / 10   ' ign angle2
        tempStr3 = Convert16StrToDec(StringIn.Substring(404, 4)) / 10   ' ign angle3
        tempStr4 = Convert16StrToDec(StringIn.Substring(408, 4)) / 10   ' ign angle4
        tempStr5 = Convert16StrToDec(StringIn.Substring(412, 4)) / 10   ' ign angle5
        tempStr6 = Convert16StrToDec(StringIn.Substring(416, 4)) / 10   ' ign angle6
        tempStr7 = Convert16StrToDec(StringIn.Substring(420, 4)) / 10   ' ign angle7
        tempStr8 = Convert16StrToDec(StringIn.Substring(424, 4)) / 10   ' ign angle8
        tempStr9 = Convert16StrToDec(StringIn.Substring(428, 4)) / 10   ' ign angle9
        tempStr10 = Convert16StrToDec(StringIn.Substring(432, 4)) / 10  ' ign angle10
        tempStr11 = Convert16StrToDec(StringIn.Substring(436, 4)) / 10  ' ign angle11
        tempStr12 = Convert16StrToDec(StringIn.Substring(440, 4)) / 10  ' ign angle12
        retStr = retStr & "0f: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " " _
                        & tempStr5 & " " & tempStr6 & " " & tempStr7 & " " & tempStr8 & " " & tempStr9 & " " & tempStr10 & " " & tempStr11 & " " & tempStr12 _
                        & " <ign angle #2 TPS 100%>" & vbCrLf

        ' ign rev #1 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(468, 2))          ' ign rev1
        ' Rpm rows use one byte per column, so their fields are 2 characters apart. Offsets 444 to
        ' 467, indices 224 to 235, hold the constant run the encoder writes and are skipped. Row
        ' 10 starts at offset 468, index 236.
        tempStr2 = ConvertStrToDec(StringIn.Substring(470, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(472, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(474, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(476, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(478, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(480, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(482, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(484, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(486, 2))              ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(488, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(490, 2))             ' ign rev12
        ' Rpm values are turned into hundreds by appending the text 00 instead of multiplying, so
        ' a stored 35 becomes 3500. A stored 0 becomes 000, which still parses as 0 when the
        ' encoder divides by 100. The last value has no trailing space, so its 00 is joined to the
        ' label text.
        retStr = retStr & "10: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #1 TPS 0-33%>" & vbCrLf

        ' ign rev #2 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(492, 2))          ' ign rev1
        ' Row 11 follows at offset 492, index 248, twelve bytes after row 10 began.
        tempStr2 = ConvertStrToDec(StringIn.Substring(494, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(496, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(498, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(500, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(502, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(504, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(506, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(508, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(510, 2))             ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(512, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(514, 2))             ' ign rev12
        retStr = retStr & "11: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #2 TPS 0-33%>" & vbCrLf

        ' ign rev #1 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(540, 2))          ' ign rev1
        ' Offsets 516 to 539, indices 260 to 271, hold the second constant rpm run and are
        ' skipped. Row 12 begins at offset 540, index 272.
        tempStr2 = ConvertStrToDec(StringIn.Substring(542, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(544, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(546, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(548, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(550, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(552, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(554, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(556, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(558, 2))             ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(560, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(562, 2))             ' ign rev12
        retStr = retStr & "12: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #1 TPS 66%>" & vbCrLf

        ' ign rev #2 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(564, 2))          ' ign rev1
        ' Row 13 at offset 564 is index 284, directly after row 12 ends at index 283.
        tempStr2 = ConvertStrToDec(StringIn.Substring(566, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(568, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(570, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(572, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(574, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(576, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(578, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(580, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(582, 2))             ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(584, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(586, 2))             ' ign rev12
        retStr = retStr & "13: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #2 TPS 66%>" & vbCrLf

        ' ign rev #1 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(612, 2))          ' ign rev1
        ' Offsets 588 to 611, indices 296 to 307, hold the third constant rpm run and are skipped.
        ' Row 14 begins at offset 612, index 308.
        tempStr2 = ConvertStrToDec(StringIn.Substring(614, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(616, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(618, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(620, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(622, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(624, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(626, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(628, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(630, 2))             ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(632, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(634, 2))             ' ign rev12
        retStr = retStr & "14: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #1 TPS 100%>" & vbCrLf

        ' ign rev #2 ----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(636, 2))          ' ign rev1
        ' Row 15 at offset 636 is index 320. It ends at offset 659, index 331.
        tempStr2 = ConvertStrToDec(StringIn.Substring(638, 2))          ' ign rev2
        tempStr3 = ConvertStrToDec(StringIn.Substring(640, 2))          ' ign rev3
        tempStr4 = ConvertStrToDec(StringIn.Substring(642, 2))          ' ign rev4
        tempStr5 = ConvertStrToDec(StringIn.Substring(644, 2))          ' ign rev5
        tempStr6 = ConvertStrToDec(StringIn.Substring(646, 2))          ' ign rev6
        tempStr7 = ConvertStrToDec(StringIn.Substring(648, 2))          ' ign rev7
        tempStr8 = ConvertStrToDec(StringIn.Substring(650, 2))          ' ign rev8
        tempStr9 = ConvertStrToDec(StringIn.Substring(652, 2))          ' ign rev9
        tempStr10 = ConvertStrToDec(StringIn.Substring(654, 2))             ' ign rev10
        tempStr11 = ConvertStrToDec(StringIn.Substring(656, 2))             ' ign rev11
        tempStr12 = ConvertStrToDec(StringIn.Substring(658, 2))             ' ign rev12
        retStr = retStr & "15: " & tempStr1 & "00 " & tempStr2 & "00 " & tempStr3 & "00 " & tempStr4 & "00 " _
                            & tempStr5 & "00 " & tempStr6 & "00 " & tempStr7 & "00 " & tempStr8 & "00 " & tempStr9 & "00 " & tempStr10 & "00 " & tempStr11 & "00 " & tempStr12 _
                            & "00 <ign rev #2 TPS 100%>" & vbCrLf

        ' ign pointd -------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(662, 2))
        ' Offsets 660 and 661 are index 332, the byte the encoder fixes at 5; it is skipped here.
        ' The two point counts at indices 333 and 334 share one line, map 1 first.
        tempStr2 = ConvertStrToDec(StringIn.Substring(664, 2))
        retStr = retStr & "16: " & tempStr1 & " " & tempStr2 & " <nr ign points>" & vbCrLf


        ' TPS enable -------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(666, 2))
        ' The TPS flag at index 335 is printed as a number. ShowDataString_pcdi24 later assigns
        ' this text to a Checked property, where 0 clears the box and any nonzero number checks
        ' it.
        retStr = retStr & "17: " & tempStr1 & " <enable TPS>" & vbCrLf
        ' TPS close -------------------------------------------------------------------------------------------------
        tempStr1 = Convert16StrToDec(StringIn.Substring(668, 4))
        ' TPS close and TPS open are raw 16-bit values at indices 336-337 and 338-339, printed
        ' without scaling. The encoder writes them back with CInt, splitting each into a low byte
        ' then a high byte.
        retStr = retStr & "18: " & tempStr1 & " <TPS close>" & vbCrLf
        ' TPS open -------------------------------------------------------------------------------------------------
        tempStr1 = Convert16StrToDec(StringIn.Substring(672, 4))
        ' TPS open follows at offset 672, index 338, and is also printed unscaled.
        retStr = retStr & "19: " & tempStr1 & " <TPS open>" & vbCrLf
        ' shift kill time -------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(676, 2)) * 10
        ' Kill time is one byte scaled by 10 at index 340. A stored 8 prints as 80, and the
        ' encoder divides by 10.
        retStr = retStr & "1a: " & tempStr1 & " <kill time>" & vbCrLf
        ' ignition map switch -----------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(678, 2))
        ' The map switch byte at index 341 is printed as a number. Like the TPS flag, it later
        ' sets a Checked property.
        retStr = retStr & "1b: " & tempStr1 & " <ign sw>" & vbCrLf
        ' advance1 -----------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToSignedDec(StringIn.Substring(680, 2)) / 10
        ' Advances are single bytes in tenths, read through the signed helper. The encoder keeps
        ' only the low byte of a count that may be negative, so -2.5 becomes -25 and is stored as
        ' 231. Dividing by 10 restores the fraction.
        retStr = retStr & "1c: " & tempStr1 & " <advance 1>" & vbCrLf
        ' advance2 -----------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToSignedDec(StringIn.Substring(682, 2)) / 10
        ' Advance 2 uses the same signed tenths encoding at offset 682, index 343.
        retStr = retStr & "1d: " & tempStr1 & " <advance 2>" & vbCrLf
        ' powerjet ----------------------------------------------------------------------------------------------------
        tempStr1 = ConvertStrToDec(StringIn.Substring(684, 2)) * 100
        ' The first two power-jet values (bytes 344 and 345) are hundreds of rpm. The last two
        ' (bytes 346 and 347) are printed unscaled. All four are unsigned, as the encoder stores them.
        tempStr2 = ConvertStrToDec(StringIn.Substring(686, 2)) * 100
        tempStr3 = ConvertStrToDec(StringIn.Substring(688, 2))
        tempStr4 = ConvertStrToDec(StringIn.Substring(690, 2))
        ' The four power-jet values stay in this order, on rpm, off rpm, on TPS and off TPS.
        ' ShowDataString_pcdi24 and the encoder address them by index 0 to 3.
        retStr = retStr & "1e: " & tempStr1 & " " & tempStr2 & " " & tempStr3 & " " & tempStr4 & " <power jet>" & vbCrLf

        ' The listing ends with the power-jet line and its CRLF. Nothing in StringIn past offset
        ' 691, index 347, is read.
        Return retStr
    End Function


    ''' <summary>
    ''' Copies each value of avrDataString into its Form1 control. Each field is located by tag and
    ''' value index with GetDataPosition, measured with GetDataLength and copied as raw text.
    ''' Controls therefore get the listing's units, for example a rev limit of 9500 rather than the
    ''' stored 95. avrDataString must already hold a listing in this tag layout.
    ''' </summary>
    Public Sub ShowDataString_pcdi24()
        Dim numChars As UInteger
        Dim dataPos As UInteger
        Dim angleNr, revNr As Byte

        ' dataError is cleared before any lookup and checked once at the end. Anything in between
        ' that sets it to 1 triggers one message after all controls have been written.
        dataError = 0
        ' Static Angle
        dataPos = GetDataPosition(avrDataString, "05:", 0)
        ' The position comes first and the length is measured from it, so both calls must use the
        ' same string. The text is copied as it stands, with no reparsing or rescaling.
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.StaticAngle.Text = avrDataString.Substring(dataPos, numChars)

        ' max rpm
        dataPos = GetDataPosition(avrDataString, "06:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' The rev limit reaches the control in full rpm, exactly as the listing holds it.
        Form1.RevLimit.Text = avrDataString.Substring(dataPos, numChars)

        ' delay
        dataPos = GetDataPosition(avrDataString, "07:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' Delay compensation is copied in the listing's scaled form, for example 120.
        Form1.DelayComp.Text = avrDataString.Substring(dataPos, numChars)

        ' pulse per rew
        dataPos = GetDataPosition(avrDataString, "08:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' Pulses per revolution and the map number below are copied unchanged.
        Form1.PulsesPerRev.Text = avrDataString.Substring(dataPos, numChars)

        ' ignition map nr
        dataPos = GetDataPosition(avrDataString, "09:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.IgnMap.Text = avrDataString.Substring(dataPos, numChars)

        ' Angle1
        For angleNr = 0 To 11
            ' angleNr n fills column n+1. Line order alternates map #1 and #2 within each throttle
            ' band: 0a/0b is band 1, 0c/0d band 2 and 0e/0f band 3. This matches the Ign1/Ign2 and
            ' Tps1..Tps3 control names.
            dataPos = GetDataPosition(avrDataString, "0a:", angleNr)
            ' angleNr selects which value after the tag is fetched, 0 for the first. The same tag
            ' is searched again on every pass.
            numChars = GetDataLength(avrDataString, dataPos)
            ' In each pass only the branch whose index matches runs, so each of the twelve values
            ' lands in exactly one control. Adding a column needs a new branch and a new control
            ' as well as a wider loop.
            If angleNr = 0 Then
                Form1.Ign1Tps1Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign1Tps1Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign1Tps1Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign1Tps1Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign1Tps1Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign1Tps1Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign1Tps1Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign1Tps1Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign1Tps1Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign1Tps1Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign1Tps1Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign1Tps1Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' Angle2
        For angleNr = 0 To 11
            ' Row 0b feeds map 2 in the first throttle band, the Ign2Tps1 controls.
            dataPos = GetDataPosition(avrDataString, "0b:", angleNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If angleNr = 0 Then
                Form1.Ign2Tps1Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign2Tps1Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign2Tps1Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign2Tps1Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign2Tps1Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign2Tps1Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign2Tps1Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign2Tps1Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign2Tps1Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign2Tps1Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign2Tps1Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign2Tps1Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' Angle3
        For angleNr = 0 To 11
            ' Row 0c feeds map 1 in the second band, the Ign1Tps2 controls.
            dataPos = GetDataPosition(avrDataString, "0c:", angleNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If angleNr = 0 Then
                Form1.Ign1Tps2Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign1Tps2Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign1Tps2Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign1Tps2Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign1Tps2Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign1Tps2Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign1Tps2Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign1Tps2Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign1Tps2Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign1Tps2Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign1Tps2Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign1Tps2Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' Angle4
        For angleNr = 0 To 11
            ' Row 0d feeds map 2 in the second band, the Ign2Tps2 controls.
            dataPos = GetDataPosition(avrDataString, "0d:", angleNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If angleNr = 0 Then
                Form1.Ign2Tps2Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign2Tps2Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign2Tps2Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign2Tps2Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign2Tps2Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign2Tps2Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign2Tps2Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign2Tps2Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign2Tps2Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign2Tps2Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign2Tps2Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign2Tps2Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' Angle5
        For angleNr = 0 To 11
            ' Row 0e feeds map 1 in the third band, the Ign1Tps3 controls.
            dataPos = GetDataPosition(avrDataString, "0e:", angleNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If angleNr = 0 Then
                Form1.Ign1Tps3Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign1Tps3Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign1Tps3Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign1Tps3Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign1Tps3Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign1Tps3Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign1Tps3Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign1Tps3Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign1Tps3Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign1Tps3Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign1Tps3Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign1Tps3Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' Angle6
        For angleNr = 0 To 11
            ' Row 0f feeds map 2 in the third band, the Ign2Tps3 controls.
            dataPos = GetDataPosition(avrDataString, "0f:", angleNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If angleNr = 0 Then
                Form1.Ign2Tps3Angle1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 1 Then
                Form1.Ign2Tps3Angle2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 2 Then
                Form1.Ign2Tps3Angle3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 3 Then
                Form1.Ign2Tps3Angle4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 4 Then
                Form1.Ign2Tps3Angle5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 5 Then
                Form1.Ign2Tps3Angle6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 6 Then
                Form1.Ign2Tps3Angle7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 7 Then
                Form1.Ign2Tps3Angle8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 8 Then
                Form1.Ign2Tps3Angle9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 9 Then
                Form1.Ign2Tps3Angle10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 10 Then
                Form1.Ign2Tps3Angle11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If angleNr = 11 Then
                Form1.Ign2Tps3Angle12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev1
        For revNr = 0 To 11
            ' Rpm rows 10 to 15 alternate map and band the same way as the angle rows. Values
            ' arrive in full rpm because the listing already carries the hundreds.
            dataPos = GetDataPosition(avrDataString, "10:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign1Tps1Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign1Tps1Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign1Tps1Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign1Tps1Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign1Tps1Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign1Tps1Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign1Tps1Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign1Tps1Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign1Tps1Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign1Tps1Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign1Tps1Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign1Tps1Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev2
        For revNr = 0 To 11
            ' Row 11 feeds map 2 in the first band.
            dataPos = GetDataPosition(avrDataString, "11:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign2Tps1Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign2Tps1Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign2Tps1Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign2Tps1Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign2Tps1Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign2Tps1Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign2Tps1Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign2Tps1Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign2Tps1Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign2Tps1Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign2Tps1Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign2Tps1Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev3
        For revNr = 0 To 11
            ' Row 12 feeds map 1 in the second band.
            dataPos = GetDataPosition(avrDataString, "12:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign1Tps2Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign1Tps2Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign1Tps2Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign1Tps2Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign1Tps2Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign1Tps2Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign1Tps2Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign1Tps2Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign1Tps2Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign1Tps2Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign1Tps2Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign1Tps2Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev4
        For revNr = 0 To 11
            ' Row 13 feeds map 2 in the second band.
            dataPos = GetDataPosition(avrDataString, "13:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign2Tps2Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign2Tps2Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign2Tps2Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign2Tps2Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign2Tps2Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign2Tps2Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign2Tps2Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign2Tps2Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign2Tps2Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign2Tps2Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign2Tps2Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign2Tps2Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev5
        For revNr = 0 To 11
            ' Row 14 feeds map 1 in the third band.
            dataPos = GetDataPosition(avrDataString, "14:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign1Tps3Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign1Tps3Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign1Tps3Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign1Tps3Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign1Tps3Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign1Tps3Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign1Tps3Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign1Tps3Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign1Tps3Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign1Tps3Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign1Tps3Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign1Tps3Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' IgnRev6
        For revNr = 0 To 11
            ' Row 15 feeds map 2 in the third band.
            dataPos = GetDataPosition(avrDataString, "15:", revNr)
            numChars = GetDataLength(avrDataString, dataPos)
            If revNr = 0 Then
                Form1.Ign2Tps3Rpm1.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 1 Then
                Form1.Ign2Tps3Rpm2.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 2 Then
                Form1.Ign2Tps3Rpm3.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 3 Then
                Form1.Ign2Tps3Rpm4.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 4 Then
                Form1.Ign2Tps3Rpm5.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 5 Then
                Form1.Ign2Tps3Rpm6.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 6 Then
                Form1.Ign2Tps3Rpm7.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 7 Then
                Form1.Ign2Tps3Rpm8.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 8 Then
                Form1.Ign2Tps3Rpm9.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 9 Then
                Form1.Ign2Tps3Rpm10.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 10 Then
                Form1.Ign2Tps3Rpm11.Text = avrDataString.Substring(dataPos, numChars)
            End If
            If revNr = 11 Then
                Form1.Ign2Tps3Rpm12.Text = avrDataString.Substring(dataPos, numChars)
            End If
        Next

        ' nr ign points
        dataPos = GetDataPosition(avrDataString, "16:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.IgnMap1Points.Text = avrDataString.Substring(dataPos, numChars)

        dataPos = GetDataPosition(avrDataString, "16:", 1)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.IgnMap2Points.Text = avrDataString.Substring(dataPos, numChars)

        ' TPS enable
        dataPos = GetDataPosition(avrDataString, "17:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' Assigning text to Checked uses VB's implicit String to Boolean conversion. The text 1,
        ' or any other nonzero number, checks the box and 0 clears it. Text that is neither a
        ' number nor True or False raises InvalidCastException.
        Form1.TpsEnable.Checked = avrDataString.Substring(dataPos, numChars)

        ' TPS close
        dataPos = GetDataPosition(avrDataString, "18:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' TPS close and open are raw counts, shown without scaling.
        Form1.TpsClose.Text = avrDataString.Substring(dataPos, numChars)

        ' TPS open
        dataPos = GetDataPosition(avrDataString, "19:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.TpsOpen.Text = avrDataString.Substring(dataPos, numChars)

        ' ignition kill time
        dataPos = GetDataPosition(avrDataString, "1a:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' Kill time arrives already multiplied by 10.
        Form1.ShiftKillTime.Text = avrDataString.Substring(dataPos, numChars)

        ' ignition map switch
        dataPos = GetDataPosition(avrDataString, "1b:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' The map switch uses the same text to Boolean conversion as the TPS flag.
        Form1.IgnMapSw.Checked = avrDataString.Substring(dataPos, numChars)

        ' ignition advance1
        dataPos = GetDataPosition(avrDataString, "1c:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        ' Advance text may carry a minus sign and one decimal, for example -2.5.
        Form1.Advance1.Text = avrDataString.Substring(dataPos, numChars)

        ' ignition advance2
        dataPos = GetDataPosition(avrDataString, "1d:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.Advance2.Text = avrDataString.Substring(dataPos, numChars)

        ' powerjet
        dataPos = GetDataPosition(avrDataString, "1e:", 0)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.PowerJet1OnRpm.Text = avrDataString.Substring(dataPos, numChars)
        dataPos = GetDataPosition(avrDataString, "1e:", 1)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.PowerJet1OffRpm.Text = avrDataString.Substring(dataPos, numChars)
        dataPos = GetDataPosition(avrDataString, "1e:", 2)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.PowerJet1OnTps.Text = avrDataString.Substring(dataPos, numChars)
        dataPos = GetDataPosition(avrDataString, "1e:", 3)
        numChars = GetDataLength(avrDataString, dataPos)
        Form1.PowerJet1OffTps.Text = avrDataString.Substring(dataPos, numChars)

        ' The message appears once, after every control has been updated. Controls that were
        ' already filled are not reverted.
        If (dataError = 1) Then
            MsgBox("Data error!", MsgBoxStyle.OkOnly, "Error!")
        End If

    End Sub

    ''' <summary>
    ''' Builds avrDataString from the current Form1 control values in display units. It uses the
    ''' same tags and line order as ConvertAvrEepDataToString_pcdi24, so the result can go to
    ''' ShowDataString_pcdi24 or ConvertAvrStringToEepData_pcdi24. No scaling happens here; the
    ''' encoder divides by the display factors.
    ''' </summary>
    Public Sub CollectData_pcdi24()
        Dim dataStr As String

        ' collect data -----------------------------------------------------------------------------------------------
        avrDataString = "00: " & vbCrLf
        ' The device line uses the fixed text PCDI-24, not the version text the decoder takes from
        ' AVRcommand_mod.
        avrDataString = avrDataString & "01: " & "PCDI-24" & " <device ver>" & vbCrLf
        avrDataString = avrDataString & "02: " & AVRcommand_mod.AvrBootVer & " <boot ver>" & vbCrLf
        avrDataString = avrDataString & "03: " & AVRcommand_mod.AvrSoftwareVer & " <software ver>" & vbCrLf
        ' The encoder reads the first four characters of this value as two 2-digit decimal
        ' numbers.
        avrDataString = avrDataString & "04: " & AVRcommand_mod.AvrDataVer & " <data ver>" & vbCrLf

        ' put other data into string ----------------------------------------------------------------------------------
        dataStr = Form1.StaticAngle.Value
        avrDataString = avrDataString & "05: " & dataStr & " <static angle>" & vbCrLf

        dataStr = Form1.RevLimit.Value
        avrDataString = avrDataString & "06: " & dataStr & " <rev limit>" & vbCrLf

        dataStr = Form1.DelayComp.Value
        avrDataString = avrDataString & "07: " & dataStr & " <delay comp>" & vbCrLf

        dataStr = Form1.PulsesPerRev.Value
        avrDataString = avrDataString & "08: " & dataStr & " <pulse per rev>" & vbCrLf

        dataStr = Form1.IgnMap.Value
        avrDataString = avrDataString & "09: " & dataStr & " <ign setting nr>" & vbCrLf

        ' ignition map #1 ---------------------------------------------------------------------------------------------
        ' ignition angle1
        dataStr = Form1.Ign1Tps1Angle1.Value
        ' dataStr and the eleven angle temporaries hold one row. All twelve are reassigned for
        ' each of the six angle rows.
        Dim angle2, angle3, angle4, angle5, angle6, angle7, angle8, angle9, angle10, angle11, angle12 As String
        angle2 = Form1.Ign1Tps1Angle2.Value
        angle3 = Form1.Ign1Tps1Angle3.Value
        angle4 = Form1.Ign1Tps1Angle4.Value
        angle5 = Form1.Ign1Tps1Angle5.Value
        angle6 = Form1.Ign1Tps1Angle6.Value
        angle7 = Form1.Ign1Tps1Angle7.Value
        angle8 = Form1.Ign1Tps1Angle8.Value
        angle9 = Form1.Ign1Tps1Angle9.Value
        angle10 = Form1.Ign1Tps1Angle10.Value
        angle11 = Form1.Ign1Tps1Angle11.Value
        angle12 = Form1.Ign1Tps1Angle12.Value
        ' Column order here must match the index order used by ShowDataString_pcdi24 and the
        ' encoder, column 1 first.
        avrDataString = avrDataString & "0a: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #1 TPS 0-33%>" & vbCrLf
        ' ignition angle2
        dataStr = Form1.Ign2Tps1Angle1.Value
        ' Map 2, first band, written under tag 0b.
        angle2 = Form1.Ign2Tps1Angle2.Value
        angle3 = Form1.Ign2Tps1Angle3.Value
        angle4 = Form1.Ign2Tps1Angle4.Value
        angle5 = Form1.Ign2Tps1Angle5.Value
        angle6 = Form1.Ign2Tps1Angle6.Value
        angle7 = Form1.Ign2Tps1Angle7.Value
        angle8 = Form1.Ign2Tps1Angle8.Value
        angle9 = Form1.Ign2Tps1Angle9.Value
        angle10 = Form1.Ign2Tps1Angle10.Value
        angle11 = Form1.Ign2Tps1Angle11.Value
        angle12 = Form1.Ign2Tps1Angle12.Value
        avrDataString = avrDataString & "0b: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #2 TPS 0-33%>" & vbCrLf

        ' ignition angle3
        dataStr = Form1.Ign1Tps2Angle1.Value
        ' Map 1, second band, tag 0c.
        angle2 = Form1.Ign1Tps2Angle2.Value
        angle3 = Form1.Ign1Tps2Angle3.Value
        angle4 = Form1.Ign1Tps2Angle4.Value
        angle5 = Form1.Ign1Tps2Angle5.Value
        angle6 = Form1.Ign1Tps2Angle6.Value
        angle7 = Form1.Ign1Tps2Angle7.Value
        angle8 = Form1.Ign1Tps2Angle8.Value
        angle9 = Form1.Ign1Tps2Angle9.Value
        angle10 = Form1.Ign1Tps2Angle10.Value
        angle11 = Form1.Ign1Tps2Angle11.Value
        angle12 = Form1.Ign1Tps2Angle12.Value
        avrDataString = avrDataString & "0c: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #1 TPS 66%>" & vbCrLf

        ' ignition angle4
        dataStr = Form1.Ign2Tps2Angle1.Value
        ' Map 2, second band, tag 0d.
        angle2 = Form1.Ign2Tps2Angle2.Value
        angle3 = Form1.Ign2Tps2Angle3.Value
        angle4 = Form1.Ign2Tps2Angle4.Value
        angle5 = Form1.Ign2Tps2Angle5.Value
        angle6 = Form1.Ign2Tps2Angle6.Value
        angle7 = Form1.Ign2Tps2Angle7.Value
        angle8 = Form1.Ign2Tps2Angle8.Value
        angle9 = Form1.Ign2Tps2Angle9.Value
        angle10 = Form1.Ign2Tps2Angle10.Value
        angle11 = Form1.Ign2Tps2Angle11.Value
        angle12 = Form1.Ign2Tps2Angle12.Value
        avrDataString = avrDataString & "0d: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #2 TPS 66%>" & vbCrLf

        ' ignition angle5
        dataStr = Form1.Ign1Tps3Angle1.Value
        ' Map 1, third band, tag 0e.
        angle2 = Form1.Ign1Tps3Angle2.Value
        angle3 = Form1.Ign1Tps3Angle3.Value
        angle4 = Form1.Ign1Tps3Angle4.Value
        angle5 = Form1.Ign1Tps3Angle5.Value
        angle6 = Form1.Ign1Tps3Angle6.Value
        angle7 = Form1.Ign1Tps3Angle7.Value
        angle8 = Form1.Ign1Tps3Angle8.Value
        angle9 = Form1.Ign1Tps3Angle9.Value
        angle10 = Form1.Ign1Tps3Angle10.Value
        angle11 = Form1.Ign1Tps3Angle11.Value
        angle12 = Form1.Ign1Tps3Angle12.Value
        avrDataString = avrDataString & "0e: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #1 TPS 100%>" & vbCrLf

        ' ignition angle6
        dataStr = Form1.Ign2Tps3Angle1.Value
        ' Map 2, third band, tag 0f.
        angle2 = Form1.Ign2Tps3Angle2.Value
        angle3 = Form1.Ign2Tps3Angle3.Value
        angle4 = Form1.Ign2Tps3Angle4.Value
        angle5 = Form1.Ign2Tps3Angle5.Value
        angle6 = Form1.Ign2Tps3Angle6.Value
        angle7 = Form1.Ign2Tps3Angle7.Value
        angle8 = Form1.Ign2Tps3Angle8.Value
        angle9 = Form1.Ign2Tps3Angle9.Value
        angle10 = Form1.Ign2Tps3Angle10.Value
        angle11 = Form1.Ign2Tps3Angle11.Value
        angle12 = Form1.Ign2Tps3Angle12.Value
        avrDataString = avrDataString & "0f: " & dataStr & " " & angle2 & " " & angle3 & " " & angle4 & " " _
                        & angle5 & " " & angle6 & " " & angle7 & " " & angle8 & " " & angle9 & " " & angle10 & " " & angle11 & " " & angle12 _
                        & " <ign angle #2 TPS 100%>" & vbCrLf

        ' ignition map #2 ---------------------------------------------------------------------------------------------
        Dim rev2, rev3, rev4, rev5, rev6, rev7, rev8, rev9, rev10, rev11, rev12 As String
        ' ignition rev1
        dataStr = Form1.Ign1Tps1Rpm1.Value
        ' Rpm values are written in full rpm, for example 3500. The encoder divides each by 100
        ' into one byte, so values much above 25500 overflow there.
        rev2 = Form1.Ign1Tps1Rpm2.Value
        rev3 = Form1.Ign1Tps1Rpm3.Value
        rev4 = Form1.Ign1Tps1Rpm4.Value
        rev5 = Form1.Ign1Tps1Rpm5.Value
        rev6 = Form1.Ign1Tps1Rpm6.Value
        rev7 = Form1.Ign1Tps1Rpm7.Value
        rev8 = Form1.Ign1Tps1Rpm8.Value
        rev9 = Form1.Ign1Tps1Rpm9.Value
        rev10 = Form1.Ign1Tps1Rpm10.Value
        rev11 = Form1.Ign1Tps1Rpm11.Value
        rev12 = Form1.Ign1Tps1Rpm12.Value
        ' The label reads Rpm where the decoder writes rev. Readers locate the row by the 10: tag
        ' passed to GetDataPosition.
        avrDataString = avrDataString & "10: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #1 TPS 0-33%>" & vbCrLf

        ' ignition rev2
        dataStr = Form1.Ign2Tps1Rpm1.Value
        ' Map 2, first band, tag 11.
        rev2 = Form1.Ign2Tps1Rpm2.Value
        rev3 = Form1.Ign2Tps1Rpm3.Value
        rev4 = Form1.Ign2Tps1Rpm4.Value
        rev5 = Form1.Ign2Tps1Rpm5.Value
        rev6 = Form1.Ign2Tps1Rpm6.Value
        rev7 = Form1.Ign2Tps1Rpm7.Value
        rev8 = Form1.Ign2Tps1Rpm8.Value
        rev9 = Form1.Ign2Tps1Rpm9.Value
        rev10 = Form1.Ign2Tps1Rpm10.Value
        rev11 = Form1.Ign2Tps1Rpm11.Value
        rev12 = Form1.Ign2Tps1Rpm12.Value
        avrDataString = avrDataString & "11: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #2 TPS 0-33%>" & vbCrLf

        ' ignition rev3
        dataStr = Form1.Ign1Tps2Rpm1.Value
        ' Map 1, second band, tag 12.
        rev2 = Form1.Ign1Tps2Rpm2.Value
        rev3 = Form1.Ign1Tps2Rpm3.Value
        rev4 = Form1.Ign1Tps2Rpm4.Value
        rev5 = Form1.Ign1Tps2Rpm5.Value
        rev6 = Form1.Ign1Tps2Rpm6.Value
        rev7 = Form1.Ign1Tps2Rpm7.Value
        rev8 = Form1.Ign1Tps2Rpm8.Value
        rev9 = Form1.Ign1Tps2Rpm9.Value
        rev10 = Form1.Ign1Tps2Rpm10.Value
        rev11 = Form1.Ign1Tps2Rpm11.Value
        rev12 = Form1.Ign1Tps2Rpm12.Value
        avrDataString = avrDataString & "12: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #1 TPS 66%>" & vbCrLf

        ' ignition rev4
        dataStr = Form1.Ign2Tps2Rpm1.Value
        ' Map 2, second band, tag 13.
        rev2 = Form1.Ign2Tps2Rpm2.Value
        rev3 = Form1.Ign2Tps2Rpm3.Value
        rev4 = Form1.Ign2Tps2Rpm4.Value
        rev5 = Form1.Ign2Tps2Rpm5.Value
        rev6 = Form1.Ign2Tps2Rpm6.Value
        rev7 = Form1.Ign2Tps2Rpm7.Value
        rev8 = Form1.Ign2Tps2Rpm8.Value
        rev9 = Form1.Ign2Tps2Rpm9.Value
        rev10 = Form1.Ign2Tps2Rpm10.Value
        rev11 = Form1.Ign2Tps2Rpm11.Value
        rev12 = Form1.Ign2Tps2Rpm12.Value
        avrDataString = avrDataString & "13: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #2 TPS 66%>" & vbCrLf

        ' ignition rev5
        dataStr = Form1.Ign1Tps3Rpm1.Value
        ' Map 1, third band, tag 14.
        rev2 = Form1.Ign1Tps3Rpm2.Value
        rev3 = Form1.Ign1Tps3Rpm3.Value
        rev4 = Form1.Ign1Tps3Rpm4.Value
        rev5 = Form1.Ign1Tps3Rpm5.Value
        rev6 = Form1.Ign1Tps3Rpm6.Value
        rev7 = Form1.Ign1Tps3Rpm7.Value
        rev8 = Form1.Ign1Tps3Rpm8.Value
        rev9 = Form1.Ign1Tps3Rpm9.Value
        rev10 = Form1.Ign1Tps3Rpm10.Value
        rev11 = Form1.Ign1Tps3Rpm11.Value
        rev12 = Form1.Ign1Tps3Rpm12.Value
        avrDataString = avrDataString & "14: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #1 TPS 100%>" & vbCrLf

        ' ignition rev6
        dataStr = Form1.Ign2Tps3Rpm1.Value
        ' Map 2, third band, tag 15.
        rev2 = Form1.Ign2Tps3Rpm2.Value
        rev3 = Form1.Ign2Tps3Rpm3.Value
        rev4 = Form1.Ign2Tps3Rpm4.Value
        rev5 = Form1.Ign2Tps3Rpm5.Value
        rev6 = Form1.Ign2Tps3Rpm6.Value
        rev7 = Form1.Ign2Tps3Rpm7.Value
        rev8 = Form1.Ign2Tps3Rpm8.Value
        rev9 = Form1.Ign2Tps3Rpm9.Value
        rev10 = Form1.Ign2Tps3Rpm10.Value
        rev11 = Form1.Ign2Tps3Rpm11.Value
        rev12 = Form1.Ign2Tps3Rpm12.Value
        avrDataString = avrDataString & "15: " & dataStr & " " & rev2 & " " & rev3 & " " & rev4 & " " _
                        & rev5 & " " & rev6 & " " & rev7 & " " & rev8 & " " & rev9 & " " & rev10 & " " & rev11 & " " & rev12 _
                        & " <ign Rpm #2 TPS 100%>" & vbCrLf

        ' ignition map points -----------------------------------------------------------------------------------------
        dataStr = Form1.IgnMap1Points.Value
        Dim nrIgn As String = Form1.IgnMap2Points.Value
        avrDataString = avrDataString & "16: " & dataStr & " " & nrIgn & " <nr ign points>" & vbCrLf

        ' TPS enable -------------------------------------------------------------------------------------------------
        dataStr = "0"
        ' Checkboxes are written as 0 or 1. CByte in the encoder can parse these, and
        ' ShowDataString_pcdi24 turns them back into Checked.
        If Form1.TpsEnable.Checked Then dataStr = "1"
        avrDataString = avrDataString & "17: " & dataStr & " <enable TPS>" & vbCrLf
        ' TPS close -------------------------------------------------------------------------------------------------
        dataStr = Form1.TpsClose.Value
        avrDataString = avrDataString & "18: " & dataStr & " <TPS close>" & vbCrLf
        ' TPS open -------------------------------------------------------------------------------------------------
        dataStr = Form1.TpsOpen.Value
        avrDataString = avrDataString & "19: " & dataStr & " <TPS open>" & vbCrLf
        ' shift kill time -------------------------------------------------------------------------------------------------
        dataStr = Form1.ShiftKillTime.Value
        avrDataString = avrDataString & "1a: " & dataStr & " <kill time>" & vbCrLf
        ' ignition map switch -----------------------------------------------------------------------------------------
        dataStr = "0"
        ' The map switch uses the same 0 or 1 encoding.
        If Form1.IgnMapSw.Checked Then dataStr = "1"
        avrDataString = avrDataString & "1b: " & dataStr & " <ign sw>" & vbCrLf
        ' advande 1 -----------------------------------------------------------------------------------------------------
        dataStr = Form1.Advance1.Value
        ' Advances may be negative. The encoder keeps only the low byte of their count in tenths.
        avrDataString = avrDataString & "1c: " & dataStr & " <advance 1>" & vbCrLf
        ' advande 2 -----------------------------------------------------------------------------------------------------
        dataStr = Form1.Advance2.Value
        avrDataString = avrDataString & "1d: " & dataStr & " <advance 2>" & vbCrLf
        ' powerjet ----------------------------------------------------------------------------------------------------
        dataStr = Form1.PowerJet1OnRpm.Value
        Dim pjOffRpm As String = Form1.PowerJet1OffRpm.Value
        Dim pjOnTps As String = Form1.PowerJet1OnTps.Value
        Dim pjOffTps As String = Form1.PowerJet1OffTps.Value
        ' The order on rpm, off rpm, on TPS, off TPS matches indices 0 to 3 used by the readers.
        avrDataString = avrDataString & "1e: " & dataStr & " " & pjOffRpm & " " & pjOnTps & " " & pjOffTps & " <power jet>" & vbCrLf

    End Sub

    ''' <summary>
    ''' Encodes a tagged listing into dataArray indices 0 to 347 and sets dataArraySize. Values are
    ''' found by tag and index, as in ShowDataString_pcdi24, and each is scaled by the inverse of
    ''' the decoder's factor. Each is stored in one byte, or two for 16-bit fields, low byte first.
    ''' A value that fails to parse, or that falls outside 0 to 255 where it goes straight into a
    ''' byte, raises an exception and leaves dataArray partly written.
    ''' </summary>
    Public Sub ConvertAvrStringToEepData_pcdi24(ByRef dataString As String)
        Dim numChars As UInteger
        Dim dataPos As UInteger
        Dim value As Integer

        ' data ----------------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "04:", 0)
        ' The data version is the four characters right after the tag, taken without GetDataLength
        ' and parsed as two 2-digit decimal numbers. For example, 0102 gives 1 and 2.
        dataArray(0) = CByte(dataString.Substring(dataPos, 2))
        dataArray(1) = CByte(dataString.Substring(dataPos + 2, 2))

        dataPos = GetDataPosition(dataString, "05:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Static angle in tenths: 12.5 gives 125, stored as 125 and 0. CInt rounds rather than
        ' truncates, so a product a hair below a whole count still gives that count. A negative
        ' angle such as -5.0 gives -50, stored as 206 and 255, its 16-bit two's complement.
        value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
        dataArray(2) = CByte(value And &HFF)
        dataArray(3) = CByte((value And &HFF00) >> 8)

        dataPos = GetDataPosition(dataString, "06:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Assigning the Double quotient to a Byte rounds it and checks its range. 9500 gives 95,
        ' while 26000 gives 260 and raises OverflowException.
        dataArray(4) = CDbl(dataString.Substring(dataPos, numChars)) / 100

        dataPos = GetDataPosition(dataString, "07:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Delay compensation divides by 10, so 120 gives 12. It has the same rounding and range
        ' check.
        dataArray(5) = CDbl(dataString.Substring(dataPos, numChars)) / 10

        dataPos = GetDataPosition(dataString, "08:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Pulses per revolution and the setting number are parsed directly into bytes 6 and 7.
        dataArray(6) = CByte(dataString.Substring(dataPos, numChars))

        dataPos = GetDataPosition(dataString, "09:", 0)
        numChars = GetDataLength(dataString, dataPos)
        dataArray(7) = CByte(dataString.Substring(dataPos, numChars))

        ' empty nrs #1 to #12 --------------------------------------------------------------------------------------
        For k As Byte = 0 To 11
            ' Indices 8 to 31 get twelve &HAA, &H0 pairs whatever the listing holds. The decoder
            ' does not display them.
            dataArray(8 + (2 * k)) = &HAA
            dataArray(9 + (2 * k)) = &H0
        Next

        ' nr 1 to 12 angles1 -------------------------------------------------------------------------------------
        ' data nr1 to 12
        For i As Byte = 0 To 11
            ' Row 0a goes to indices 32 + 2i, low byte first. For example, 30.0 degrees gives 300,
            ' stored as 44 and 1, because 1 * 256 + 44 = 300.
            dataPos = GetDataPosition(dataString, "0a:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            ' Masking before the shift keeps both parts within 0 to 255. The implicit Integer to
            ' Byte assignment therefore cannot overflow, even for negative angles.
            dataArray(32 + (2 * i)) = value And &HFF
            dataArray(33 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' nr 1 to 12 angles2 -------------------------------------------------------------------------------------
        ' data nr1 to 12
        For i As Byte = 0 To 11
            ' Row 0b fills indices 56 to 79.
            dataPos = GetDataPosition(dataString, "0b:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            dataArray(56 + (2 * i)) = (value And &HFF)
            dataArray(57 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' empty nrs #13 to #24 --------------------------------------------------------------------------------------
        For k As Byte = 0 To 11
            ' Second filler run, indices 80 to 103.
            dataArray(80 + (2 * k)) = &HAA
            dataArray(81 + (2 * k)) = &H0
        Next

        ' nr 1 to 12 angles3 ------------------------------------------------------------------------------------
        ' data nr1 to 12
        For i As Byte = 0 To 11
            ' Row 0c fills indices 104 to 127.
            dataPos = GetDataPosition(dataString, "0c:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            dataArray(104 + (2 * i)) = (value And &HFF)
            dataArray(105 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' nr 1 to 12 angles4 -------------------------------------------------------------------------------------
        ' data nr1 to 12
        For i As Byte = 0 To 11
            ' Row 0d fills indices 128 to 151.
            dataPos = GetDataPosition(dataString, "0d:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            dataArray(128 + (2 * i)) = (value And &HFF)
            dataArray(129 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' empty nrs #25 to #36 --------------------------------------------------------------------------------------
        For k As Byte = 0 To 11
            ' Third filler run, indices 152 to 175.
            dataArray(152 + (2 * k)) = &HAA
            dataArray(153 + (2 * k)) = &H0
        Next

        ' nr1 to nr12 angles5 ------------------------------------------------------------------------------------
        ' data nr1 to 12
        For i As Byte = 0 To 11
            ' Row 0e fills indices 176 to 199.
            dataPos = GetDataPosition(dataString, "0e:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            dataArray(176 + (2 * i)) = (value And &HFF)
            dataArray(177 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' nr 1 to 12 angles6 -------------------------------------------------------------------------------------
        ' data1 to 12
        For i As Byte = 0 To 11
            ' Row 0f fills indices 200 to 223.
            dataPos = GetDataPosition(dataString, "0f:", i)
            numChars = GetDataLength(dataString, dataPos)
            value = CInt(CDbl(dataString.Substring(dataPos, numChars)) * 10)
            dataArray(200 + (2 * i)) = (value And &HFF)
            dataArray(201 + (2 * i)) = (value And &HFF00) >> 8
        Next

        ' default rpm nrs 20 to 130 --------------------------------------------------------------------------
        For i As Byte = 0 To 11
            ' This run is constant and not taken from the listing. At i = 11 it writes 20 + 110,
            ' and the decoder skips indices 224 to 235.
            dataArray(224 + i) = 20 + 10 * i
        Next

        ' nr1 to nr12 rpm1 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            ' Row 10 stores one byte per column, in hundreds of rpm, at 236 + i. 3500 gives 35,
            ' and 000 from a zero byte gives 0. The Double to Byte assignment rounds and overflows
            ' above 255.
            dataPos = GetDataPosition(dataString, "10:", i)
            numChars = GetDataLength(dataString, dataPos)
            dataArray(236 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next

        ' nr1 to nr12 rpm2 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            ' Row 11 fills indices 248 to 259.
            dataPos = GetDataPosition(dataString, "11:", i)
            numChars = GetDataLength(dataString, dataPos)
            dataArray(248 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next

        ' default rpm nrs 20 to 130 --------------------------------------------------------------------------
        For k As Byte = 0 To 11
            ' Second constant run, indices 260 to 271.
            dataArray(260 + k) = 20 + 10 * k
        Next

        ' nr1 to nr12 rpm3 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            dataPos = GetDataPosition(dataString, "12:", i)
            numChars = GetDataLength(dataString, dataPos)
            ' Row 12 fills indices 272 to 283.
            dataArray(272 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next
        ' nr1 to nr12 rpm4 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            dataPos = GetDataPosition(dataString, "13:", i)
            numChars = GetDataLength(dataString, dataPos)
            ' Row 13 fills indices 284 to 295.
            dataArray(284 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next

        ' default rpm nrs 20 to 130 --------------------------------------------------------------------------
        For k As Byte = 0 To 11
            ' Third constant run, indices 296 to 307.
            dataArray(296 + k) = 20 + 10 * k
        Next

        ' nr1 to nr12 rpm5 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            dataPos = GetDataPosition(dataString, "14:", i)
            numChars = GetDataLength(dataString, dataPos)
            ' Row 14 fills indices 308 to 319.
            dataArray(308 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next

        ' nr1 to nr12 rpm6 --------------------------------------------------------------------------------------
        For i As Byte = 0 To 11
            dataPos = GetDataPosition(dataString, "15:", i)
            numChars = GetDataLength(dataString, dataPos)
            ' Row 15 fills indices 320 to 331, directly before the fixed byte at 332.
            dataArray(320 + i) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        Next

        ' The decoder never shows index 332; it skips from index 331 to 333.
        dataArray(332) = 5      ' size in 256 blocks
        ' nr ign points --------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "16:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' The point counts go unscaled to index 333 for map 1 and index 334 for map 2.
        dataArray(333) = CByte(dataString.Substring(dataPos, numChars))
        dataPos = GetDataPosition(dataString, "16:", 1)
        numChars = GetDataLength(dataString, dataPos)
        dataArray(334) = CByte(dataString.Substring(dataPos, numChars))
        ' TPS enable --------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "17:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' The TPS flag text, 0 or 1 when it comes from CollectData_pcdi24, is parsed into index
        ' 335.
        dataArray(335) = CByte(dataString.Substring(dataPos, numChars))
        ' TPS close --------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "18:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' TPS close is an unscaled 16-bit value split into a low byte at 336 and a high byte at
        ' 337. For example, 812 gives 44 and 3.
        value = CInt(dataString.Substring(dataPos, numChars))
        dataArray(336) = value And &HFF
        dataArray(337) = (value And &HFF00) >> 8
        ' TPS open --------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "19:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' TPS open uses the same split at indices 338 and 339.
        value = CInt(dataString.Substring(dataPos, numChars))
        dataArray(338) = (value And &HFF)
        dataArray(339) = (value And &HFF00) >> 8
        ' shift kill time --------------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "1a:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Kill time divides by 10 into index 340, so 80 gives 8.
        dataArray(340) = CDbl(dataString.Substring(dataPos, numChars)) / 10
        ' ignition map switch ----------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "1b:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' The map switch flag goes to index 341.
        dataArray(341) = CByte(dataString.Substring(dataPos, numChars))
        ' ignition advance1 ----------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "1c:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Multiplying by 10 gives tenths. And with a Double operand first converts it to a whole
        ' Long, then keeps the low byte. So -2.5 becomes -25 and is stored as 231, while 3.0
        ' becomes 30.
        value = CInt((CDbl(dataString.Substring(dataPos, numChars)) * 10) And &HFF)
        dataArray(342) = value
        ' ignition advance2 ----------------------------------------------------------------------------------
        dataPos = GetDataPosition(dataString, "1d:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' Advance 2 uses the same low-byte tenths encoding at index 343.
        value = CInt((CDbl(dataString.Substring(dataPos, numChars)) * 10) And &HFF)
        dataArray(343) = value
        ' power jet
        dataPos = GetDataPosition(dataString, "1e:", 0)
        numChars = GetDataLength(dataString, dataPos)
        ' The two power-jet rpm values are divided by 100 into indices 344 and 345, so 6000 gives
        ' 60.
        dataArray(344) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        dataPos = GetDataPosition(dataString, "1e:", 1)
        numChars = GetDataLength(dataString, dataPos)
        dataArray(345) = CDbl(dataString.Substring(dataPos, numChars)) / 100
        dataPos = GetDataPosition(dataString, "1e:", 2)
        numChars = GetDataLength(dataString, dataPos)
        ' The last two power-jet values go unscaled into indices 346 and 347.
        dataArray(346) = CByte(dataString.Substring(dataPos, numChars))
        dataPos = GetDataPosition(dataString, "1e:", 3)
        numChars = GetDataLength(dataString, dataPos)
        dataArray(347) = CByte(dataString.Substring(dataPos, numChars))

        ' 348 counts indices 0 to 347, the last byte written above. The filler and constant runs
        ' are included in that count.
        dataArraySize = 348

    End Sub

End Module
