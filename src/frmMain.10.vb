' Builds the channel data the form works from: a nine-entry two-tone ring table, a 123-slot
' frequency and bandwidth table, and a default channel set loaded from a per-model .rdf file next
' to the executable. The frequency table is filled from one of five hard-coded lists, chosen by
' the VHFmodel, CAN and GMRS flags. dot_star_tag maps a single frequency back to a display number
' and, for named channels, a tag. Its numbers track the positions in those lists plus a fixed
' offset per list, so an edit to a list needs the matching edit in dot_star_tag. DQCCodeFromIndex
' turns an entry of the receive code list into a number with bit 15 set.
Imports LM_PCPS.Types

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes entries 0 through 8 of RadioData.TwoToneTable without resizing it, so the array must
    ''' already hold at least nine elements or the first out-of-range write throws. Every entry gets
    ''' the same three flags and equal durations; only the tone pair differs. By the existing
    ''' comments, a duration of 32 is 256 mS, so one unit is 8 mS.
    ''' </summary>
    Public Sub Init_TwoTone_Table()
        ' This routine is to establish parameters in the TwoToneTable

        RadioData.TwoToneTable(0).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(0).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(0).Xpond = True  ' enable transponder code
        ' In entries 0 through 7 the second tone is about 1.72 times the first: 569.1 / 330.5 ≈
        ' 1.722 here and 600.9 / 349.0 ≈ 1.722 in entry 1, while Tone1 climbs by one step per
        ' entry.
        RadioData.TwoToneTable(0).Tone1 = 330.5  ' 330.5 Hz (E4)
        RadioData.TwoToneTable(0).Duration1 = 32 '256mS
        RadioData.TwoToneTable(0).Tone2 = 569.1  '569.1 Hz
        RadioData.TwoToneTable(0).Duration2 = 32 '256mS

        RadioData.TwoToneTable(1).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(1).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(1).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(1).Tone1 = 349.0  '349.0 Hz (F4)
        RadioData.TwoToneTable(1).Duration1 = 32 '256mS
        RadioData.TwoToneTable(1).Tone2 = 600.9  '600.9 Hz
        RadioData.TwoToneTable(1).Duration2 = 32 '256mS

        RadioData.TwoToneTable(2).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(2).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(2).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(2).Tone1 = 368.5  '368.5 Hz (F#4)
        RadioData.TwoToneTable(2).Duration1 = 32 '256mS
        RadioData.TwoToneTable(2).Tone2 = 634.5  '634.5 Hz
        RadioData.TwoToneTable(2).Duration2 = 32 '256mS

        RadioData.TwoToneTable(3).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(3).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(3).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(3).Tone1 = 389.0  '389.0 Hz (G4)
        RadioData.TwoToneTable(3).Duration1 = 32 '256mS
        RadioData.TwoToneTable(3).Tone2 = 669.9  '669.9 Hz
        RadioData.TwoToneTable(3).Duration2 = 32 '256mS

        RadioData.TwoToneTable(4).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(4).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(4).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(4).Tone1 = 410.8  '410.8 Hz (G#4)
        RadioData.TwoToneTable(4).Duration1 = 32 '256mS
        RadioData.TwoToneTable(4).Tone2 = 707.3  '707.3 Hz
        RadioData.TwoToneTable(4).Duration2 = 32 '256mS

        RadioData.TwoToneTable(5).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(5).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(5).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(5).Tone1 = 433.7  '433.7 Hz (A4)
        RadioData.TwoToneTable(5).Duration1 = 32 '256mS
        RadioData.TwoToneTable(5).Tone2 = 746.8  '746.8 Hz
        RadioData.TwoToneTable(5).Duration2 = 32 '256mS

        RadioData.TwoToneTable(6).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(6).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(6).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(6).Tone1 = 457.9  '457.9 Hz (A#4)
        RadioData.TwoToneTable(6).Duration1 = 32 '256mS
        RadioData.TwoToneTable(6).Tone2 = 788.5  '788.5 Hz
        RadioData.TwoToneTable(6).Duration2 = 32 '256mS

        RadioData.TwoToneTable(7).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(7).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(7).Xpond = True  ' enable transponder code
        RadioData.TwoToneTable(7).Tone1 = 483.5  '483.5 Hz (B4)
        RadioData.TwoToneTable(7).Duration1 = 32 '256mS
        RadioData.TwoToneTable(7).Tone2 = 832.5  '832.5 Hz
        RadioData.TwoToneTable(7).Duration2 = 32 '256mS

        RadioData.TwoToneTable(8).RingTone = True ' select ring tone from generic two-tone table
        RadioData.TwoToneTable(8).MonTrip = False ' disable monitor/trip vocoder code
        RadioData.TwoToneTable(8).Xpond = True  ' enable transponder code
        ' Entry 8 has no new pair: it takes Tone1 of entry 0 (330.5 Hz) with Tone2 of entry 1
        ' (600.9 Hz), giving a ratio of about 1.818 instead of 1.72.
        RadioData.TwoToneTable(8).Tone1 = 330.5  ' 330.5 Hz (E4)
        RadioData.TwoToneTable(8).Duration1 = 32 '256mS
        RadioData.TwoToneTable(8).Tone2 = 600.9  ' 600.9 Hz
        RadioData.TwoToneTable(8).Duration2 = 32 '256mS

    End Sub

    ''' <summary>
    ''' Rebuilds both channel tables from scratch and fills the one list picked by VHFmodel, CAN and
    ''' GMRS. Those flags are read only here, so they must be set before the call, and any later
    ''' change needs another call.
    ''' </summary>
    Public Sub Init_Freq_Table_NB2()
        Dim index As Integer
        ' ReDim without Preserve throws away both tables and leaves 123 fresh slots, 0 to 122.
        ' Slots that the chosen branch does not assign keep the element type's default, so the
        ' short Canadian lists leave most of the table empty.
        ReDim RadioData.BWTable(0 To 122)  '123
        ReDim RadioData.FreqTable(0 To 122)  '123
        ' Every slot starts True, which the existing comments call 12.5 kHz; branches below clear
        ' the flag only on slots 0 and 1, where a 20K channel is wanted.
        For index = 0 To 122
            RadioData.BWTable(index) = True '12.5 kHz channel
        Next

        ' Five lists are possible: VHF with CAN (2 entries), VHF without CAN (27), UHF with CAN
        ' and not GMRS (2), UHF with CAN and GMRS (22), and UHF without CAN (114), where GMRS is
        ' ignored.
        If VHFmodel Then

            If CAN Then ' CSA version
                ' These two match dot_star_tag numbers 01 and 02 when CAN is set, so the number is
                ' the index plus 1.
                RadioData.FreqTable(0) = 151.055 : RadioData.FreqTable(1) = 151.115          ' Channel Set 001, Row 1,2
                RadioData.BWTable(0) = False : RadioData.BWTable(1) = False                  ' Channel Set 001, Row 1,2
            Else
                ' For indices 0 to 15 the dot_star_tag number is the index plus 3: 151.625 at
                ' index 0 is Red Dot 03. Numbers 01, 02 and 19 to 23 belong to frequencies not in
                ' this list.
                RadioData.FreqTable(0) = 151.625 : RadioData.FreqTable(1) = 151.955          ' Channel Set 001, Row 1,2
                RadioData.FreqTable(2) = 151.925 : RadioData.FreqTable(3) = 154.54           ' Channel Set 002, Row 1,2
                RadioData.FreqTable(4) = 154.515 : RadioData.FreqTable(5) = 154.655          ' Channel Set 002, Row 3,4
                RadioData.FreqTable(6) = 151.685 : RadioData.FreqTable(7) = 151.715          ' Channel Set 003, Row 1,2
                RadioData.FreqTable(8) = 151.775 : RadioData.FreqTable(9) = 151.805          ' Channel Set 003, Row 3,4
                RadioData.FreqTable(10) = 151.835 : RadioData.FreqTable(11) = 151.895        ' Channel Set 003, Row 5,6

                ' Note: the following channels are not programmed by the RSS, however, addressed frequencies may be edited here using the Channel List box
                RadioData.FreqTable(12) = 154.49                                 ' Channel Set 003, Row 7
                RadioData.FreqTable(13) = 151.655 : RadioData.FreqTable(14) = 151.745      ' Channel Set 004, Row 1,2
                RadioData.FreqTable(15) = 151.865                                ' Channel Set 004, Row 3
                ' From index 16 the offset becomes 8: 151.7 at index 16 is number 24, and 158.4075
                ' at index 26 is number 34.
                RadioData.FreqTable(16) = 151.7 : RadioData.FreqTable(17) = 151.76         ' New Addition 11/23/2010
                RadioData.FreqTable(18) = 152.7                                  ' Channel Set 02, Row 1
                RadioData.FreqTable(19) = 152.885 : RadioData.FreqTable(20) = 152.915      ' Channel Set 02, Row 2,3
                RadioData.FreqTable(21) = 152.945                                ' Channel Set 02, Row 4
                RadioData.FreqTable(22) = 151.5125 : RadioData.FreqTable(23) = 154.5275    ' Channel Set 02, Row 5,6
                RadioData.FreqTable(24) = 153.005                                ' Channel Set 02, Row 7
                RadioData.FreqTable(25) = 158.4 : RadioData.FreqTable(26) = 158.4075       ' Channel Set 05, Row 1,3

                RadioData.BWTable(0) = False : RadioData.BWTable(1) = False                  ' First two channels are 20K
            End If
        Else
            ' Under CAN, 458.6625 and 469.2625 are dot_star_tag numbers 01 and 02, again the index
            ' plus 1.
            If CAN And Not GMRS Then
                RadioData.FreqTable(0) = 458.6625 : RadioData.FreqTable(1) = 469.2625                ' Canadian License
                RadioData.BWTable(0) = False : RadioData.BWTable(1) = False                          ' First two channels are 20K
            ElseIf CAN And GMRS Then
                ' Each dot_star_tag number here is the index plus 1: 462.5625 at index 0 is
                ' GMRS/FRS 01, and 462.575 at index 15 is GMRS 16, because dot_star_tag tests CAN
                ' And GMRS for that frequency.
                RadioData.FreqTable(0) = 462.5625 : RadioData.FreqTable(1) = 462.5875 : RadioData.FreqTable(2) = 462.6125 : RadioData.FreqTable(3) = 462.6375
                RadioData.FreqTable(4) = 462.6625 : RadioData.FreqTable(5) = 462.6875 : RadioData.FreqTable(6) = 462.7125
                RadioData.FreqTable(7) = 467.5625 : RadioData.FreqTable(8) = 467.5875 : RadioData.FreqTable(9) = 467.6125 : RadioData.FreqTable(10) = 467.6375
                RadioData.FreqTable(11) = 467.6625 : RadioData.FreqTable(12) = 467.6875 : RadioData.FreqTable(13) = 467.7125
                RadioData.FreqTable(14) = 462.55 : RadioData.FreqTable(15) = 462.575 : RadioData.FreqTable(16) = 462.6 : RadioData.FreqTable(17) = 462.625
                RadioData.FreqTable(18) = 462.65 : RadioData.FreqTable(19) = 462.675 : RadioData.FreqTable(20) = 462.7 : RadioData.FreqTable(21) = 462.725

                ' All 22 channels of this list keep the narrow setting; unlike the other branches,
                ' slots 0 and 1 are not cleared.
                For index = 0 To 21
                    RadioData.BWTable(index) = True
                Next

            Else
                ' For this list the dot_star_tag number is the index plus 9: 469.2625 at index 0
                ' is 09 when CAN is false, and 464.8375 at index 113 is 122. Slots 0 and 1 keep
                ' the narrow flag, since this branch clears no BWTable entries.
                RadioData.FreqTable(0) = 469.2625
                RadioData.FreqTable(1) = 462.575 : RadioData.FreqTable(2) = 462.625 : RadioData.FreqTable(3) = 462.675
                RadioData.FreqTable(4) = 464.325 : RadioData.FreqTable(5) = 464.825 : RadioData.FreqTable(6) = 469.5 : RadioData.FreqTable(7) = 469.55
                RadioData.FreqTable(8) = 463.2625 : RadioData.FreqTable(9) = 464.9125 : RadioData.FreqTable(10) = 464.6 : RadioData.FreqTable(11) = 464.7
                RadioData.FreqTable(12) = 462.725 : RadioData.FreqTable(13) = 464.5 : RadioData.FreqTable(14) = 464.55
                RadioData.FreqTable(15) = 467.7625
                RadioData.FreqTable(16) = 467.8125
                RadioData.FreqTable(17) = 467.85 : RadioData.FreqTable(18) = 467.875 : RadioData.FreqTable(19) = 467.9 : RadioData.FreqTable(20) = 467.925
                '  next are ITU channel designators
                RadioData.FreqTable(21) = 461.0375
                ' Indices 21 to 76 step through each block in 0.025 MHz increments, and
                ' dot_star_tag gives them numbers 30 to 85.
                RadioData.FreqTable(22) = 461.0625 : RadioData.FreqTable(23) = 461.0875 : RadioData.FreqTable(24) = 461.1125 : RadioData.FreqTable(25) = 461.1375 : RadioData.FreqTable(26) = 461.1625
                RadioData.FreqTable(27) = 461.1875 : RadioData.FreqTable(28) = 461.2125 : RadioData.FreqTable(29) = 461.2375 : RadioData.FreqTable(30) = 461.2625 : RadioData.FreqTable(31) = 461.2875
                RadioData.FreqTable(32) = 461.3125 : RadioData.FreqTable(33) = 461.3375 : RadioData.FreqTable(34) = 461.3625
                RadioData.FreqTable(35) = 462.7625
                RadioData.FreqTable(36) = 462.7875 : RadioData.FreqTable(37) = 462.8125 : RadioData.FreqTable(38) = 462.8375 : RadioData.FreqTable(39) = 462.8625 : RadioData.FreqTable(40) = 462.8875 : RadioData.FreqTable(41) = 462.9125
                RadioData.FreqTable(42) = 464.4875
                RadioData.FreqTable(43) = 464.5125 : RadioData.FreqTable(44) = 464.5375 : RadioData.FreqTable(45) = 464.5625
                RadioData.FreqTable(46) = 466.0375
                RadioData.FreqTable(47) = 466.0625 : RadioData.FreqTable(48) = 466.0875 : RadioData.FreqTable(49) = 466.1125 : RadioData.FreqTable(50) = 466.1375 : RadioData.FreqTable(51) = 466.1625
                RadioData.FreqTable(52) = 466.1875 : RadioData.FreqTable(53) = 466.2125 : RadioData.FreqTable(54) = 466.2375 : RadioData.FreqTable(55) = 466.2625 : RadioData.FreqTable(56) = 466.2875
                RadioData.FreqTable(57) = 466.3125 : RadioData.FreqTable(58) = 466.3375 : RadioData.FreqTable(59) = 466.3625
                RadioData.FreqTable(60) = 467.7875
                RadioData.FreqTable(61) = 467.8375 : RadioData.FreqTable(62) = 467.8625 : RadioData.FreqTable(63) = 467.8875 : RadioData.FreqTable(64) = 467.9125
                RadioData.FreqTable(65) = 469.4875
                RadioData.FreqTable(66) = 469.5125 : RadioData.FreqTable(67) = 469.5375 : RadioData.FreqTable(68) = 469.5625
                RadioData.FreqTable(69) = 462.1875
                RadioData.FreqTable(70) = 462.4625 : RadioData.FreqTable(71) = 462.4875 : RadioData.FreqTable(72) = 462.5125
                RadioData.FreqTable(73) = 467.1875
                RadioData.FreqTable(74) = 467.4625 : RadioData.FreqTable(75) = 467.4875 : RadioData.FreqTable(76) = 467.5125
                ' start of ITU narrowing channels 451-478 MHz
                RadioData.FreqTable(77) = 451.1875
                RadioData.FreqTable(78) = 451.2375
                RadioData.FreqTable(79) = 451.2875
                RadioData.FreqTable(80) = 451.3375
                RadioData.FreqTable(81) = 451.4375
                RadioData.FreqTable(82) = 451.5375
                RadioData.FreqTable(83) = 451.6375
                RadioData.FreqTable(84) = 452.3125
                ' From here on the entries are not in ascending frequency order: index 85 is
                ' 452.5375 and index 86 is 452.4125. dot_star_tag numbers follow the index (94 and
                ' 95), not the frequency.
                RadioData.FreqTable(85) = 452.5375
                RadioData.FreqTable(86) = 452.4125
                RadioData.FreqTable(87) = 452.5125
                RadioData.FreqTable(88) = 452.7625
                RadioData.FreqTable(89) = 452.8625
                RadioData.FreqTable(90) = 456.1875
                RadioData.FreqTable(91) = 456.2375
                RadioData.FreqTable(92) = 456.2875
                RadioData.FreqTable(93) = 468.2125
                RadioData.FreqTable(94) = 468.2625
                RadioData.FreqTable(95) = 468.3125
                RadioData.FreqTable(96) = 468.3625
                RadioData.FreqTable(97) = 468.4125
                RadioData.FreqTable(98) = 468.4625
                RadioData.FreqTable(99) = 468.5125
                RadioData.FreqTable(100) = 468.5625
                RadioData.FreqTable(101) = 468.6125
                RadioData.FreqTable(102) = 468.6625
                RadioData.FreqTable(103) = 456.3375
                RadioData.FreqTable(104) = 456.4375
                RadioData.FreqTable(105) = 456.5375
                RadioData.FreqTable(106) = 456.6375
                RadioData.FreqTable(107) = 457.3125
                RadioData.FreqTable(108) = 457.4125
                RadioData.FreqTable(109) = 457.5125
                RadioData.FreqTable(110) = 457.7625
                RadioData.FreqTable(111) = 457.8625
                RadioData.FreqTable(112) = 461.3175 ' added Channel from 1988 Cellular Section
                RadioData.FreqTable(113) = 464.8375 ' added Channel from 1988 Cellular Section
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the default channel set for the radio model at RadioList(SearchResult) and pushes it
    ''' to the form. It returns False only when the file read fails.
    ''' </summary>
    Private Function Init_Channels() As Boolean

        Dim defFilename As String
        Dim RadioType As String

        ' RTrim removes trailing spaces from the stored prefix, so a prefix "ABC  " gives
        ' StartupPath & "\ABC_default.rdf" with no gap before "_default". SearchResult must
        ' already hold a valid RadioList index.
        RadioType = RTrim(RadioList(SearchResult).DefNamePref)
        defFilename = Application.StartupPath & "\" & RadioType & "_default.rdf"

        'Load the Channel File into RadioData
        If Not DiskLayer.readData(RadioData, defFilename) Then
            ' On a failed read the method leaves before the two calls below, so inbuf and the form
            ' are not touched.
            Return False
        End If

        ' These two calls run only after readData has succeeded, and in this order: RadioData and
        ' inbuf go to InBuftoDMRData first, then CommitRadioData2FormData is called with an empty
        ' string.
        InBuftoDMRData(RadioData, inbuf)
        CommitRadioData2FormData("")

        Init_Channels = True
    End Function

    ''' <summary>
    ''' Function to return the channel table index and description of a frequency
    ''' </summary>
    ''' <param name="frequency"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Returns the two-digit table index followed by the formatted frequency and its tag
    ''' </remarks>
    Public Function dot_star_tag(ByVal frequency As Single, ByVal bw As Byte, Optional ByRef dst_Tble As String = "", Optional ByRef dst_Tag As String = "") As String
        ' The frequency goes through one long If/ElseIf chain, and the first match wins. The
        ' result is the number padded to two digits, then two spaces, FormatFreq's text and, for
        ' named channels, two spaces and the tag. Example: 151.625 gives "03" + "  " + the
        ' formatted frequency + "  Red Dot", with dst_Tble "03" and dst_Tag " Red Dot".
        Dim tmp As String
        ' Stays 0 when no branch matches, so an unknown frequency returns "00" with the formatted
        ' frequency and no tag.
        Dim dot_star_tabl As Integer = 0
        tmp = "  " & FormatFreq(frequency)

        ' Each test is exact Single equality against an F-suffixed literal, so the argument must
        ' round to the same Single to match; a near value falls through to 00.
        If frequency = 151.625F Then
            ' Only tagged branches set dst_Tag. For untagged or unmatched frequencies it keeps
            ' what the caller passed in, while dst_Tble is overwritten on every call.
            dst_Tag = " Red Dot" : tmp = tmp & "  Red Dot" : dot_star_tabl = 3
        ElseIf frequency = 151.82F Then
            dst_Tag = " MURS" : tmp = tmp & "  MURS" : dot_star_tabl = 19
        ElseIf frequency = 151.88F Then
            dst_Tag = " MURS" : tmp = tmp & "  MURS" : dot_star_tabl = 20
        ElseIf frequency = 151.94F Then
            dst_Tag = " MURS" : tmp = tmp & "  MURS" : dot_star_tabl = 21
        ElseIf frequency = 151.955F Then
            dst_Tag = " Purple Dot" : tmp = tmp & "  Purple Dot" : dot_star_tabl = 4
        ElseIf frequency = 154.57F Then
            ' bw matters only for 154.57 and 154.6: 0 gives Blue Dot 02 or Green Dot 01, and any
            ' other value gives MURS 23 or 22.
            If bw = 0 Then
                dst_Tag = " Blue Dot" : tmp = tmp & "  Blue Dot" : dot_star_tabl = 2
            Else
                dst_Tag = " MURS" : tmp = tmp & "  MURS" : dot_star_tabl = 23
            End If
        ElseIf frequency = 154.6F Then
            If bw = 0 Then
                dst_Tag = " Green Dot" : tmp = tmp & "  Green Dot" : dot_star_tabl = 1
            Else
                dst_Tag = " MURS" : tmp = tmp & "  MURS" : dot_star_tabl = 22
            End If
        ElseIf frequency = 151.925F Then
            ' Untagged branches set only the number. These are the domestic VHF list positions
            ' plus 3: 151.925 is index 2, so it gets 05.
            dot_star_tabl = 5
        ElseIf frequency = 154.54F Then
            dot_star_tabl = 6
        ElseIf frequency = 154.515F Then
            dot_star_tabl = 7
        ElseIf frequency = 154.655F Then
            dot_star_tabl = 8
        ElseIf frequency = 151.685F Then
            dot_star_tabl = 9
        ElseIf frequency = 151.715F Then
            dot_star_tabl = 10
        ElseIf frequency = 151.775F Then
            dot_star_tabl = 11
        ElseIf frequency = 151.805F Then
            dot_star_tabl = 12
        ElseIf frequency = 151.835F Then
            dot_star_tabl = 13
        ElseIf frequency = 151.895F Then
            dot_star_tabl = 14
        ElseIf frequency = 154.49F Then
            dot_star_tabl = 15
        ElseIf frequency = 151.655F Then
            dot_star_tabl = 16
        ElseIf frequency = 151.745F Then
            dot_star_tabl = 17
        ElseIf frequency = 151.865F Then
            dot_star_tabl = 18
        ElseIf frequency = 151.7F Then
            ' Past the MURS numbers 19 to 23 the offset is 8, matching index 16 onward in the
            ' domestic VHF list.
            dot_star_tabl = 24 ' New Addition 11/23/2010
        ElseIf frequency = 151.76F Then
            dot_star_tabl = 25 ' New Addition 11/23/2010
        ElseIf frequency = 152.7F Then
            dot_star_tabl = 26
        ElseIf frequency = 152.885F Then
            dot_star_tabl = 27
        ElseIf frequency = 152.915F Then
            dot_star_tabl = 28
        ElseIf frequency = 152.945F Then
            dot_star_tabl = 29
        ElseIf frequency = 151.5125F Then
            dot_star_tabl = 30
        ElseIf frequency = 154.5275F Then
            dot_star_tabl = 31
        ElseIf frequency = 153.005F Then
            dot_star_tabl = 32
        ElseIf frequency = 158.4F Then
            dot_star_tabl = 33
        ElseIf frequency = 158.4075F Then  ' Virginia Medevac
            dot_star_tabl = 34
        ElseIf frequency = 151.055F Then   ' Canadian setup
            If CAN Then
                dot_star_tabl = 1
            Else
                dot_star_tabl = 35     ' Fire Operations
            End If
        ElseIf frequency = 151.115F Then   ' Canadian setup
            dot_star_tabl = 2
        ElseIf frequency = 154.1F Then
            dot_star_tabl = 1
        ElseIf frequency = 158.94F Then
            dot_star_tabl = 2
        ElseIf frequency = 458.6625F Then
            dot_star_tabl = 1
        ElseIf frequency = 469.2625F Then
            ' This frequency is index 1 of the Canadian UHF list and index 0 of the domestic one,
            ' hence 02 under CAN and 09 otherwise.
            If CAN Then
                dot_star_tabl = 2
            Else
                dot_star_tabl = 9
            End If
        ElseIf frequency = 462.575F Then
            ' CAN And GMRS selects the GMRS list numbering (index plus 1); any other flag
            ' combination uses the domestic UHF numbering (index plus 9), so 462.575 gives 16 or
            ' 10.
            If CAN And GMRS Then
                dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 16
            Else
                dst_Tag = " White Dot" : tmp = tmp & "  White Dot" : dot_star_tabl = 10
            End If

        ElseIf frequency = 462.625F Then
            If CAN And GMRS Then
                dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 18
            Else
                dst_Tag = " Black Dot" : tmp = tmp & "  Black Dot" : dot_star_tabl = 11
            End If

        ElseIf frequency = 462.675F Then
            If CAN And GMRS Then
                dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 20
            Else
                dst_Tag = " Orange Dot" : tmp = tmp & "  Orange Dot" : dot_star_tabl = 12
            End If

        ElseIf frequency = 464.325F Then
            dot_star_tabl = 13
        ElseIf frequency = 464.825F Then
            dot_star_tabl = 14
        ElseIf frequency = 469.5F Then
            dot_star_tabl = 15
        ElseIf frequency = 469.55F Then
            dot_star_tabl = 16
        ElseIf frequency = 463.2625F Then
            dot_star_tabl = 17
        ElseIf frequency = 464.9125F Then
            dot_star_tabl = 18
        ElseIf frequency = 464.6F Then
            dot_star_tabl = 19
        ElseIf frequency = 464.7F Then
            dot_star_tabl = 20
        ElseIf frequency = 462.725F Then
            ' Under CAN And GMRS this is GMRS 22; otherwise it is untagged 21, which is index 12
            ' of the domestic UHF list plus 9.
            If CAN And GMRS Then
                dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 22
            Else
                dot_star_tabl = 21
            End If

        ElseIf frequency = 464.5F Then
            dst_Tag = " Brown Dot" : tmp = tmp & "  Brown Dot" : dot_star_tabl = 22
        ElseIf frequency = 464.55F Then
            dst_Tag = " Yellow Dot" : tmp = tmp & "  Yellow Dot" : dot_star_tabl = 23
        ElseIf frequency = 467.7625F Then
            ' The one-letter tags " J" and " K" are written out exactly like the color tags.
            dst_Tag = " J" : tmp = tmp & "  J" : dot_star_tabl = 24
        ElseIf frequency = 467.8125F Then
            dst_Tag = " K" : tmp = tmp & "  K" : dot_star_tabl = 25
        ElseIf frequency = 467.85F Then
            dst_Tag = " Silver Star" : tmp = tmp & "  Silver Star" : dot_star_tabl = 26
        ElseIf frequency = 467.875F Then
            dst_Tag = " Gold Star" : tmp = tmp & "  Gold Star" : dot_star_tabl = 27
        ElseIf frequency = 467.9F Then
            dst_Tag = " Red Star" : tmp = tmp & "  Red Star" : dot_star_tabl = 28
        ElseIf frequency = 467.925F Then
            dst_Tag = " Blue Star" : tmp = tmp & "  Blue Star" : dot_star_tabl = 29

        ElseIf frequency = 461.0375F Then
            ' Numbers 30 to 122 continue the domestic UHF mapping of index plus 9: 461.0375 at
            ' index 21 is 30.
            dot_star_tabl = 30
        ElseIf frequency = 461.0625F Then
            dot_star_tabl = 31
        ElseIf frequency = 461.0875F Then
            dot_star_tabl = 32
        ElseIf frequency = 461.1125F Then
            dot_star_tabl = 33
        ElseIf frequency = 461.1375F Then
            dot_star_tabl = 34
        ElseIf frequency = 461.1625F Then
            dot_star_tabl = 35
        ElseIf frequency = 461.1875F Then
            dot_star_tabl = 36
        ElseIf frequency = 461.2125F Then
            dot_star_tabl = 37
        ElseIf frequency = 461.2375F Then
            dot_star_tabl = 38
        ElseIf frequency = 461.2625F Then
            dot_star_tabl = 39
        ElseIf frequency = 461.2875F Then
            dot_star_tabl = 40
        ElseIf frequency = 461.3125F Then
            dot_star_tabl = 41
        ElseIf frequency = 461.3375F Then
            dot_star_tabl = 42
        ElseIf frequency = 461.3625F Then
            dot_star_tabl = 43

        ElseIf frequency = 462.7625F Then
            dot_star_tabl = 44
        ElseIf frequency = 462.7875F Then
            dot_star_tabl = 45
        ElseIf frequency = 462.8125F Then
            dot_star_tabl = 46
        ElseIf frequency = 462.8375F Then
            dot_star_tabl = 47
        ElseIf frequency = 462.8625F Then
            dot_star_tabl = 48
        ElseIf frequency = 462.8875F Then
            dot_star_tabl = 49
        ElseIf frequency = 462.9125F Then
            dot_star_tabl = 50

        ElseIf frequency = 464.4875F Then
            dot_star_tabl = 51
        ElseIf frequency = 464.5125F Then
            dot_star_tabl = 52
        ElseIf frequency = 464.5375F Then
            dot_star_tabl = 53
        ElseIf frequency = 464.5625F Then
            dot_star_tabl = 54

        ElseIf frequency = 466.0375F Then
            dot_star_tabl = 55
        ElseIf frequency = 466.0625F Then
            dot_star_tabl = 56
        ElseIf frequency = 466.0875F Then
            dot_star_tabl = 57
        ElseIf frequency = 466.1125F Then
            dot_star_tabl = 58
        ElseIf frequency = 466.1375F Then
            dot_star_tabl = 59
        ElseIf frequency = 466.1625F Then
            dot_star_tabl = 60
        ElseIf frequency = 466.1875F Then
            dot_star_tabl = 61
        ElseIf frequency = 466.2125F Then
            dot_star_tabl = 62
        ElseIf frequency = 466.2375F Then
            dot_star_tabl = 63
        ElseIf frequency = 466.2625F Then
            dot_star_tabl = 64
        ElseIf frequency = 466.2875F Then
            dot_star_tabl = 65
        ElseIf frequency = 466.3125F Then
            dot_star_tabl = 66
        ElseIf frequency = 466.3375F Then
            dot_star_tabl = 67
        ElseIf frequency = 466.3625F Then
            dot_star_tabl = 68

        ElseIf frequency = 467.7875F Then
            dot_star_tabl = 69
        ElseIf frequency = 467.8375F Then
            dot_star_tabl = 70
        ElseIf frequency = 467.8625F Then
            dot_star_tabl = 71
        ElseIf frequency = 467.8875F Then
            dot_star_tabl = 72
        ElseIf frequency = 467.9125F Then
            dot_star_tabl = 73

        ElseIf frequency = 469.4875F Then
            dot_star_tabl = 74
        ElseIf frequency = 469.5125F Then
            dot_star_tabl = 75
        ElseIf frequency = 469.5375F Then
            dot_star_tabl = 76
        ElseIf frequency = 469.5625F Then
            dot_star_tabl = 77

        ElseIf frequency = 462.1875F Then
            dot_star_tabl = 78
        ElseIf frequency = 462.4625F Then
            dot_star_tabl = 79
        ElseIf frequency = 462.4875F Then
            dot_star_tabl = 80
        ElseIf frequency = 462.5125F Then
            dot_star_tabl = 81

        ElseIf frequency = 467.1875F Then
            dot_star_tabl = 82
        ElseIf frequency = 467.4625F Then
            dot_star_tabl = 83
        ElseIf frequency = 467.4875F Then
            dot_star_tabl = 84
        ElseIf frequency = 467.5125F Then
            dot_star_tabl = 85

            '-- add 451-478
        ElseIf frequency = 451.1875F Then
            dot_star_tabl = 86
        ElseIf frequency = 451.2375F Then
            dot_star_tabl = 87
        ElseIf frequency = 451.2875F Then
            dot_star_tabl = 88
        ElseIf frequency = 451.3375F Then
            dot_star_tabl = 89
        ElseIf frequency = 451.4375F Then
            dot_star_tabl = 90
        ElseIf frequency = 451.5375F Then
            dot_star_tabl = 91
        ElseIf frequency = 451.6375F Then
            dot_star_tabl = 92
        ElseIf frequency = 452.3125F Then
            dot_star_tabl = 93
        ElseIf frequency = 452.5375F Then
            dot_star_tabl = 94
        ElseIf frequency = 452.4125F Then
            dot_star_tabl = 95
        ElseIf frequency = 452.5125F Then
            dot_star_tabl = 96
        ElseIf frequency = 452.7625F Then
            dot_star_tabl = 97
        ElseIf frequency = 452.8625F Then
            dot_star_tabl = 98
        ElseIf frequency = 456.1875F Then
            dot_star_tabl = 99
        ElseIf frequency = 456.2375F Then
            dot_star_tabl = 100
        ElseIf frequency = 456.2875F Then
            dot_star_tabl = 101
        ElseIf frequency = 468.2125F Then
            dot_star_tabl = 102
        ElseIf frequency = 468.2625F Then
            dot_star_tabl = 103
        ElseIf frequency = 468.3125F Then
            dot_star_tabl = 104
        ElseIf frequency = 468.3625F Then
            dot_star_tabl = 105
        ElseIf frequency = 468.4125F Then
            dot_star_tabl = 106
        ElseIf frequency = 468.4625F Then
            dot_star_tabl = 107
        ElseIf frequency = 468.5125F Then
            dot_star_tabl = 108
        ElseIf frequency = 468.5625F Then
            dot_star_tabl = 109
        ElseIf frequency = 468.6125F Then
            dot_star_tabl = 110
        ElseIf frequency = 468.6625F Then
            dot_star_tabl = 111
        ElseIf frequency = 456.3375F Then
            dot_star_tabl = 112
        ElseIf frequency = 456.4375F Then
            dot_star_tabl = 113
        ElseIf frequency = 456.5375F Then
            dot_star_tabl = 114
        ElseIf frequency = 456.6375F Then
            dot_star_tabl = 115
        ElseIf frequency = 457.3125F Then
            dot_star_tabl = 116
        ElseIf frequency = 457.4125F Then
            dot_star_tabl = 117
        ElseIf frequency = 457.5125F Then
            dot_star_tabl = 118
        ElseIf frequency = 457.7625F Then
            dot_star_tabl = 119
        ElseIf frequency = 457.8625F Then
            dot_star_tabl = 120
        ElseIf frequency = 461.3175F Then
            dot_star_tabl = 121
        ElseIf frequency = 464.8375F Then
            dot_star_tabl = 122

        ElseIf frequency = 462.5625F Then
            ' These GMRS/FRS, FRS and GMRS branches apply the CAN GMRS list numbering whatever the
            ' flags are. 462.575, 462.625, 462.675 and 462.725 matched earlier in the chain, which
            ' is why numbers 16, 18, 20 and 22 are set there and not here.
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 1
        ElseIf frequency = 462.5875F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 2
        ElseIf frequency = 462.6125F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 3
        ElseIf frequency = 462.6375F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 4
        ElseIf frequency = 462.6625F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 5
        ElseIf frequency = 462.6875F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 6
        ElseIf frequency = 462.7125F Then
            dst_Tag = " GMRS/FRS" : tmp = tmp & "  GMRS/FRS" : dot_star_tabl = 7

        ElseIf frequency = 467.5625F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 8
        ElseIf frequency = 467.5875F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 9
        ElseIf frequency = 467.6125F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 10
        ElseIf frequency = 467.6375F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 11
        ElseIf frequency = 467.6625F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 12
        ElseIf frequency = 467.6875F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 13
        ElseIf frequency = 467.7125F Then
            dst_Tag = " FRS" : tmp = tmp & "  FRS" : dot_star_tabl = 14

        ElseIf frequency = 462.55F Then
            ' Only the odd numbers 15, 17, 19 and 21 are left for this group; the even ones in
            ' between come from the branches above.
            dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 15
        ElseIf frequency = 462.6F Then
            dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 17
        ElseIf frequency = 462.65F Then
            dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 19
        ElseIf frequency = 462.7F Then
            dst_Tag = " GMRS" : tmp = tmp & "  GMRS" : dot_star_tabl = 21

        End If

        ' The "00" format pads to at least two digits, so numbers up to 99 take two characters and
        ' 100 to 122 take three. The prefix of the returned string therefore has no fixed width.
        dst_Tble = Format(dot_star_tabl, "00")
        dot_star_tag = Format(dot_star_tabl, "00") & tmp
    End Function

    ''' <summary>
    ''' Index must be a valid position in Hold.cmbRxScc; it is passed ByRef but never changed.
    ''' </summary>
    Private Function DQCCodeFromIndex(ByRef Index As Short) As Integer
        ' The last three characters of the item text are trimmed and prefixed with "&O", so CInt
        ' reads them as an octal literal: an item ending in "023" becomes "&O023", which is 19.
        Dim tmp As String = "&O" & Trim(Strings.Right(Hold.cmbRxScc.Items(Index), 3))
        ' Adding &H8000 sets bit 15, so "023" gives 19 + 32768 = 32787 (&H8013). If the three
        ' characters are not octal digits, CInt throws instead of returning a value.
        DQCCodeFromIndex = &H8000 + CInt(tmp)
    End Function

End Class
