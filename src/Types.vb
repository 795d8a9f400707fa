' Holds the shared radio-programming data model and the conversion helpers that fill it and read
' it back. The structures nest into t_Radio, whose single module-level instance RadioData carries
' every setting between the screens and the transceiver, and currAlignmentData does the same for
' alignment values. VBFixedArray only fixes array sizes for file record I/O, so array fields stay
' Nothing until an Initialize call or a ReDim allocates them. The frequency helpers turn display
' strings in MHz into programmed integers and back, using the VHFmodel flag or an explicit band
' flag. The BCD and hex helpers convert other stored values. Option Compare Text makes plain
' string comparisons in this module case-insensitive.
Option Compare Text
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic

Module Types

    ''' <summary>
    ''' Distinct Short codes 0 through 7 naming switch and gate behaviours; code that stores or
    ''' compares these values should use the names rather than the literal numbers.
    ''' </summary>
    Public Const Not_Defined As Short = 0
    Public Const No_Switch As Short = 1
    Public Const Switch_On_When_Active As Short = 2
    Public Const GateGuard_Momentary As Short = 3
    Public Const GateGuard_Toggle As Short = 4
    Public Const GateGuard_On_Off As Short = 5
    Public Const Switch_On_When_Called As Short = 6
    Public Const Switch_On_When_Active_W_Turnoff As Short = 7

    ''' <summary>
    ''' One ANI and DTMF entry. Each byte array is paired with a digit-count field, and its size is
    ''' fixed by the ReDim bounds in Initialize.
    ''' </summary>
    Public Structure t_ANIEntry
        Dim NumDigits As Byte
        <VBFixedArray(9)> Dim ANIData() As Byte
        'DTMF Parameters
        Dim DTMF_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMFData() As Byte
        Dim DTMF_All_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_All_Data() As Byte
        Dim DTMF_Group_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Group_Data() As Byte
        Dim DTMF_Sec_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Sec_Data() As Byte

        ''' <summary>
        ''' Must run before any array field is indexed, because a structure's default value leaves
        ''' the arrays Nothing. The bounds are inclusive, so ANIData gets 10 bytes and each DTMF
        ''' array gets 8. t_Radio.Initialize calls this for every ANIList entry.
        ''' </summary>
        Public Sub Initialize()
            ReDim ANIData(9)
            ReDim DTMFData(7)
            'DTMF arrays
            ReDim DTMF_All_Data(7)
            ReDim DTMF_Group_Data(7)
            ReDim DTMF_Sec_Data(7)
        End Sub
    End Structure

    Public Structure t_Hidden
        Dim FINGER As String
        Dim EEDLFW As Integer
        Dim Password As String
    End Structure

    ''' <summary>
    ''' An ID signal with 16 Single code values and 8 data bytes. Initialize allocates both arrays
    ''' and must be called before either one is used.
    ''' </summary>
    Public Structure t_IDSignal
        <VBFixedArray(15)> Dim IDCODE() As Single
        Dim IDDelay As Single
        Dim IDDuration As Single
        Dim IDCodeLen As Short
        <VBFixedArray(7)> Dim IDCodeData() As Byte
        Public Sub Initialize()
            ReDim IDCODE(15)
            ReDim IDCodeData(7)
        End Sub
    End Structure

    Public Structure t_MessageData
        Dim SensorOnEndMessageLoc As Byte
        Dim MessagesEnabled As Byte
        Dim VoiceAlertMessageEnabled As Boolean
        Dim GreetingMessageEnabled As Boolean
        Dim SensorOnMessageEnabled As Boolean
        Dim SensorOffMessageEnabled As Boolean
        Dim PowerFailMessageEnabled As Boolean
        Dim LowBatteryMessageEnabled As Boolean
    End Structure

    'NXDN Preferences
    Public Structure t_NXDNPrefs
        Dim NXDN_Flag0 As Byte
        Dim NXDN_CD_Mode As Byte
        ''' <summary>
        ''' None of these arrays carry VBFixedArray. t_Radio.Initialize sizes all eight of them to
        ''' indexes 0 to 10, the same range as ANIList and PQCinfo.
        ''' </summary>
        Dim CallType() As Byte
        Dim SQType() As Byte
        Dim SUID As Integer
        Dim RXRAN() As Long
        Dim TXRAN() As Long
        Dim RXGroupVoice() As Long
        Dim DigitalPrimary() As Long
        Dim DigitalSecondary() As Long
        Dim DestID() As Integer
    End Structure

    ''' <summary>
    ''' Per-slot settings. t_Radio.Initialize sizes the Integer arrays and RelayEnable to indexes 0
    ''' to 7, but Spare1 is not given a size there, so it stays Nothing until it is assigned.
    ''' </summary>
    Public Structure t_DMRPrefs
        Dim FreqId As Byte
        Dim Model As Byte
        Dim FreqBand As Byte
        Dim CustomFreq As Integer
        Dim Flags As Integer
        Dim MinRelayTime As Byte
        Dim SpeakerVolume As Byte
        Dim FreqOffset As Short
        Dim CarrierSenseThreshold As Integer
        Dim RssiCalib As Integer
        Dim LowVoltThreshold10 As Integer
        Dim LowVoltThreshold12 As Integer
        Dim RADFRQL As Integer
        Dim RADFRQH As Integer
        Dim SERIALN As String
        Dim Board_SERIALN As String
        Dim EECust As String
        Dim DOMYRWK As String
        Dim ProcessorName As String
        Dim dop As String
        Dim Slot As Byte
        Dim RxSqMode() As Integer
        Dim RxColorCode() As Integer
        Dim Replay() As Integer
        Dim RecNPlayDelay() As Integer
        Dim UnitID() As Integer
        Dim GroupID() As Integer
        Dim PreAnnToneTime() As Integer
        Dim PreAnnToneLevel() As Integer
        Dim PreAnnToneFreq() As Integer
        Dim RelayEnable() As Byte
        Dim Spare0 As Byte
        Dim Spare1() As Byte
        Dim TDMAMode As Byte
    End Structure

    Public Structure t_PQCinfo
        Dim AllCall As Boolean
        Dim GroupCall As Boolean
        Dim Decod_w_Subtone As Boolean
        Dim Decod_w_SubtoneTurnOff As Boolean
        Dim AutoReset As Boolean
        Dim MonTrip As Boolean
        Dim MuteEnab As Boolean
        Dim GateGuard As Boolean
        Dim GateMethod As Byte
        Dim Tone1 As Single
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte
        Dim ToneAll As Integer
        Dim Sec_Tone1 As Single
        Dim Sec_Duration1 As Byte
        Dim Sec_Tone2 As Single
        Dim Sec_Duration2 As Byte
        Dim DurationAll As Byte
        Dim TX_Tone1 As Integer
        Dim TX_Duration1 As Byte
        Dim TX_Tone2 As Integer
        Dim TX_Duration2 As Byte
        Dim DecodeTableNumber As Byte
        Dim Sec_DecodeTableNumber As Byte
        Dim TwoToneEn As Boolean
    End Structure

    ''' <summary>
    ''' Channel settings held mostly as strings and flags, alongside the byte-level channel grid
    ''' kept in t_Radio.ChanStruct.
    ''' </summary>
    Public Structure t_ConvChnl
        Dim TxEnableBeep As Boolean
        Dim RxRogerBeep As Boolean
        Dim BusyChanTXInhibit As Boolean
        Dim MonitorLO As Boolean
        Dim NarrowMode As String
        Dim TXPwr As Boolean
        Dim TXCompanding As Boolean
        Dim QCEncodePol As Boolean
        Dim QCDecodePol As Boolean
        Dim TwoTone As Boolean
        Dim TwoToneEnc As Boolean
        Dim SqTight As Byte
        Dim RxFreq As Integer
        Dim TxFreq As Integer
        Dim RxSCC As String
        Dim TxSCC As String
        Dim TableFreq As Integer
        Dim EncodeANI As String
        Dim CallType As String
        Dim SQType As String
        Dim RXRAN As String
        Dim TXRAN As String
        Dim DestID As String
        Dim RXGroupVoice As String
        Dim DigitalPrimary As String
        Dim DigitalSecondary As String
        Dim RXColorCode As Byte
        Dim TXColorCode As Byte
        Dim RepeaterAddress As String
        Dim SlotSelection As String
        Dim RepeaterMode As String
    End Structure

    ''' <summary>
    ''' Factory and identity values for the radio, with separate VHF and UHF frequency limits kept
    ''' side by side.
    ''' </summary>
    Public Structure t_ReadOnlys
        Dim ALGNFREQ As Integer
        Dim ALGNFREQHIGH As Integer
        Dim RMODEL As Integer
        Dim FCC_ID As String
        Dim SERIALN As String
        Dim CaseSerNum As String
        Dim EEDOMYR As Byte
        Dim EEDOMWK As Byte
        Dim EERADMOD As Byte
        Dim RADFRQL As Integer
        Dim RADFRQH As Integer
        Dim VHFALGNFREQ As Integer
        Dim VHFRADFRQL As Integer
        Dim VHFRADFRQH As Integer
        Dim VHF_Hard_RADFRQL As Integer
        Dim VHF_Hard_RADFRQH As Integer
        Dim UHFALGNFREQ As Integer
        Dim UHFRADFRQL As Integer
        Dim UHFRADFRQH As Integer
        Dim UHF_Hard_RADFRQL As Integer
        Dim UHF_Hard_RADFRQH As Integer
        Dim PCBSerNum As String
    End Structure

    'All User defined captured variables are placed into this structure, the Programmer can then take this entire structure of parameters
    'to save a profile or use the values in the structure to program the transceiver.
    Public RadioData As t_Radio

    'Radio Programmable parameter types
    Public Structure t_Radio
        ''' <summary>
        ''' Nested structures inside this one are copied by value, so changes must be made through
        ''' RadioData.UserPrefs and its sibling fields directly, not through a local copy.
        ''' </summary>
        Dim UserPrefs As t_UserPrefs
        Dim ReadOnlys As t_ReadOnlys
        Dim Hidden As t_Hidden
        ''' <summary>
        ''' FreqTable and BWTable both cover indexes 0 to 122, so one index addresses a frequency
        ''' and its bandwidth flag together.
        ''' </summary>
        <VBFixedArray(122)> Dim FreqTable() As Single
        <VBFixedArray(122)> Dim BWTable() As Boolean
        <VBFixedArray(8)> Dim TwoToneTable() As t_TwoToneSignal
        Dim IDCodeTable As t_IDSignal
        Dim IDCodeTableDef As t_IDSignal
        ''' <summary>
        ''' Channel grid of 11 rows by 17 bytes, with indexes 0 to 10 and 0 to 16.
        ''' </summary>
        <VBFixedArray(10, 16)> Dim ChanStruct(,) As Byte
        <VBFixedArray(10)> Dim ANIList() As t_ANIEntry
        'Encode and Decode parameters
        <VBFixedArray(10)> Dim PrimaryInfo() As t_PQCinfo
        <VBFixedArray(10)> Dim PQCinfo() As t_PQCinfo
        <VBFixedArray(10)> Dim EncodeTableNumber() As Byte
        'Message Parameters
        Dim MessageData As t_MessageData
        'NXDN Preference parameters
        Dim NXDNPrefs As t_NXDNPrefs
        Dim DMRPrefs As t_DMRPrefs

        ''' <summary>
        ''' Call this once on RadioData before anything reads or writes its arrays; otherwise any
        ''' indexing throws a NullReferenceException. Reallocating with ReDim discards the existing
        ''' contents, so calling it again wipes every table.
        ''' </summary>
        Public Sub Initialize()
            'Frequency table arrays
            ReDim FreqTable(122)
            ReDim BWTable(122)
            ' t_TwoToneSignal holds no arrays, so ReDim alone leaves each of its 9 entries ready
            ' to use.
            ReDim TwoToneTable(8)
            'Create the IDCODE data fields
            IDCodeTable.Initialize()
            IDCodeTableDef.Initialize()
            'redim channel struct arrays
            ReDim ChanStruct(10, 16)
            'Initialize 11 entry list of structures
            ReDim ANIList(10)
            ' Each of the 11 ANI entries is initialized in place through the array element.
            ' Copying an entry to a local variable first would only initialize the copy.
            For ListEntry As Integer = 0 To 10
                ANIList(ListEntry).Initialize()
            Next
            ReDim PrimaryInfo(10)
            ReDim PQCinfo(10)
            ReDim EncodeTableNumber(10)
            ReDim NXDNPrefs.CallType(10)
            ReDim NXDNPrefs.SQType(10)
            ReDim NXDNPrefs.RXRAN(10)
            ReDim NXDNPrefs.TXRAN(10)
            ReDim NXDNPrefs.RXGroupVoice(10)
            ReDim NXDNPrefs.DigitalPrimary(10)
            ReDim NXDNPrefs.DigitalSecondary(10)
            ReDim NXDNPrefs.DestID(10)
            ' Every DMR per-slot array gets indexes 0 to 7, which is 8 slots.
            ReDim DMRPrefs.RxColorCode(7)
            ReDim DMRPrefs.RxSqMode(7)
            ReDim DMRPrefs.RxColorCode(7)
            ReDim DMRPrefs.Replay(7)
            ReDim DMRPrefs.RecNPlayDelay(7)
            ReDim DMRPrefs.UnitID(7)
            ReDim DMRPrefs.GroupID(7)
            ReDim DMRPrefs.PreAnnToneTime(7)
            ReDim DMRPrefs.PreAnnToneLevel(7)
            ReDim DMRPrefs.PreAnnToneFreq(7)
            ReDim DMRPrefs.RelayEnable(7)
        End Sub
    End Structure


    Public Structure t_TwoToneSignal
        Dim MonTrip As Boolean
        Dim Xpond As Boolean
        Dim RingTone As Boolean
        Dim Decod_w_Subtone As Boolean
        Dim Tone1 As Single
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte
        Dim EncodeFlags As Byte
    End Structure

    Public Structure t_UserPrefs
        Dim BeepVol As Byte
        Dim WeatherCh As Byte
        Dim WeatherAlertTimeout As Byte
        Dim DtmfDel As Byte
        Dim DtmfOn As Byte
        Dim DtmfOff As Byte
        Dim DTMFstl As Byte
        Dim TwoToneDel As Byte
        Dim EFlag0 As Byte
        Dim RelayOp As Boolean
        Dim SensorOnMsgEn As Boolean
        Dim SensorOffMsgEn As Boolean
        Dim InterruptModeEn As Boolean
        Dim EFlag1 As Byte
        Dim PreAnnounceToneEn As Boolean
        Dim WeatherAlertEn As Boolean
        Dim WeatherAlertRelayEn As Boolean
        Dim BatteryOperationEn As Boolean
        Dim LowBatteryAlertEn As Boolean
        Dim BatterySaverEn As Boolean
        Dim EFlag2 As Byte
        Dim EFlag3 As Byte
        Dim EFlag4 As Byte
        Dim TXBEEPENA As Boolean
        Dim RXBEEPENA As Boolean
        Dim AUTOTURNOFF As Boolean
        Dim CALLTONE As Boolean
        Dim CALLTONELevel As Boolean
        Dim RecordPlayDelay As Byte
        Dim RecordPlayRepeats As Byte
        Dim PTTPROGMDENA As Boolean
        Dim PSEB As Boolean
        Dim PWRSTRBOFFTIM As Byte
        Dim PwrStrobActiveDelay As Byte
        Dim ProgVol As Byte
        Dim ChnlLim As Byte
        Dim EECust As String
        Dim InbandDecodeResetTime As Byte
        Dim Retries As Byte
        Dim MinimumRelayTime As Byte
        Dim InbandSignal As Byte
        Dim Record_n_Play As Boolean
    End Structure

    'Alignment parameters structure
    Public Structure t_Alignments
        Dim FREF1 As Byte
        Dim FREF2 As Byte
        Dim WVDEV As Byte
        Dim WVQCDEV As Byte
        Dim NVDEV As Byte
        Dim NVQCDEV As Byte
        Dim DigN_DEV As Byte
        Dim DigSN_DEV As Byte
        Dim WQCDEV As Byte
        Dim NQCDEV As Byte
        Dim WDTMFDEV As Byte
        Dim NDTMFDEV As Byte
        Dim MODBAL As Byte
        Dim EEBALSLP As Byte
        Dim PWRL As Byte
        Dim PWRLSLP As Byte
        Dim PWRH As Byte
        Dim PWRH_XT As Byte
        Dim PWRHSLP As Byte
        Dim WSQSET As Byte
        Dim NSQSET As Byte
        Dim SQHYST As Byte
        Dim BATLOW As Byte
        Dim PSOFF As Byte
        Dim WVDEVSLP As Byte
        Dim NVDEVSLP As Byte
        Dim WQCDEVSLP As Byte
        Dim NQCDEVSLP As Byte
    End Structure

    'Alignment values from the current Transceiver
    Public currAlignmentData As t_Alignments

    ''' <summary>
    ''' Reference alphabet that hex2num uses to reject any character that is not a hex digit.
    ''' </summary>
    Public Const HEXstr As String = "0123456789ABCDEF"

    'This function converts a string to a programmed frequency number
    Public Function strToFreq(ByRef inFreq As String) As Integer
        ' Val returns 0 for a blank string, for text with no leading number, and for "0", so all
        ' three become 0, meaning no frequency. Otherwise the MHz value is scaled to steps of 2.5
        ' kHz on VHF or 6.25 kHz on UHF and then offset. For example, VHF "150" gives
        ' 150*400-47616 = 12384, and UHF "450" gives 450*160-47616 = 24384.
        If Val(inFreq) = 0 Then
            Return 0 ' Return 'none' if blank or not valid
        Else
            If VHFmodel Then
                Return CInt(CDbl(inFreq) * 400) - 47616
            Else
                Return CInt(CDbl(inFreq) * 160) - 47616
            End If
        End If
    End Function

    'This function converts a (programmed) frequency value to a string suitable for display
    Public Function freqToStr(ByRef inFreq As Integer) As String
        ' Reverses strToFreq, so 0 or less shows as blank. For example, VHF 12384 gives
        ' (12384+47616)*0.0025 = 150.00000, and UHF 24384 gives (24384+47616)*0.00625 = 450.00000,
        ' both formatted to 5 decimals.
        If inFreq <= 0 Then
            Return ""
        Else
            If VHFmodel Then
                Return FormatNumber((inFreq + 47616) * 0.0025, 5)
            Else
                Return FormatNumber((inFreq + 47616) * 0.00625, 5)
            End If
        End If
    End Function

    ''' <summary>
    ''' Same conversion as the overload above, but the band comes from VHF_Freq conversion, not from
    ''' VHFmodel, so a value can be shown for either band whatever model is loaded.
    ''' </summary>
    Public Function freqToStr(ByRef inFreq As Integer, ByVal VHF_Freq As Boolean) As String
        If inFreq <= 0 Then
            Return ""
        Else
            If VHF_Freq = True Then
                Return FormatNumber((inFreq + 47616) * 0.0025, 5)
            Else
                Return FormatNumber((inFreq + 47616) * 0.00625, 5)
            End If
        End If
    End Function

    'convert from bcd to binary (api comes in bcd format)
    Public Function BcdToBin(ByVal x As Byte) As Byte
        ' Splits a packed BCD byte into its tens nibble and units nibble. For example, &H25 (37)
        ' gives 2*10+5 = 25.
        BcdToBin = ((x \ 16) * 10) + (x Mod 16)
        Exit Function
    End Function

    'convert from binary to bcd (eprom stores info in bcd format)
    Public Function BinToBcd(ByVal x As Byte) As Byte
        ' Packs the decimal tens into the high nibble and the units into the low nibble. For
        ' example, 25 gives 2*16+5 = 37 (&H25). Only inputs 0 to 99 produce valid BCD; larger
        ' values give results that do not fit in a Byte.
        BinToBcd = ((x \ 10) * 16) + (x Mod 10)
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the position in the band's frequency table whose entry equals Index, not a string.
    ''' For example, with a table of 5, 9, 12, Index 9 returns 1. If nothing matches, the loop ends
    ''' with indx one past the last position (3 here), so the range check shows a message and
    ''' returns 0. Indx and indx are the same variable because identifiers are case-insensitive.
    ''' </summary>
    Public Function TableFreqStr(ByVal Index As Integer) As Integer
        Dim Indx As Integer

        'This loop looks for the index value in an array that contains an array of wide and narrow bytes for each Index table number.
        'This will allow the Table frequency to match correctly when changing from wide to narrow mode.
        If VHFmodel = True Then
            For indx = 0 To System.Linq.Enumerable.Count(LM_PCPS.VHF_Freq_Table) - 1
                If Val(Index) = LM_PCPS.VHF_Freq_Table(indx) Then
                    Exit For
                End If
            Next
            If indx > System.Linq.Enumerable.Count(LM_PCPS.VHF_Freq_Table) - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", 0 + 0, "Table Number Error!")
                indx = 0
            End If
        Else
            For indx = 0 To System.Linq.Enumerable.Count(UHF_Freq_Table) - 1
                If Val(Index) = UHF_Freq_Table(indx) Then
                    Exit For
                End If
            Next
            If indx > System.Linq.Enumerable.Count(LM_PCPS.UHF_Freq_Table) - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", 0 + 0, "Table Number Error!")
                indx = 0
            End If
        End If

        TableFreqStr = indx

        Exit Function
    End Function

    ''' <summary>
    ''' Str always writes a period as the decimal separator, and FormatNumber then renders the value
    ''' with 5 decimals for display.
    ''' </summary>
    Function FormatFreq(ByVal freq As Single) As String
        If VHFmodel Then Return (FormatNumber(Str(freq), 5))
        Return (FormatNumber(Str(freq), 5))
    End Function

    ''' <summary>
    ''' Builds the value one hex digit at a time, most significant digit first. For example, "1F"
    ''' gives 1, then 1*16+15 = 31. There is no length check, so strings longer than 7 digits can
    ''' exceed the Integer range.
    ''' </summary>
    Public Function str2num(ByVal hexn As String) As Integer
        Dim i, n As Integer
        Dim s As String

        n = 0
        s = "0123456789ABCDEF"
        For i = 1 To Len(hexn)
            n = (n * 16) + (InStr(s, Mid(hexn, i, 1), CompareMethod.Text) - 1)
        Next i
        str2num = n
    End Function

    'These functions will first check a string to make sure all characters are part of the HEXstr value
    'these functions return the decimal value of a hexadecimal string
    Public Function hex2num(ByRef hexn As String) As Integer
        ' Returns 0 for an empty string or for any character outside HEXstr; otherwise it parses
        ' the whole string as hex, so "FF" gives 255. On Error Resume Next means that if the parse
        ' throws, the assignment is skipped and the result stays 0.
        Dim i As Short
        hex2num = 0
        On Error Resume Next
        If hexn = "" Then
            Exit Function
        End If
        For i = 1 To Len(hexn)
            If InStr(HEXstr, Mid(hexn, i, 1), CompareMethod.Text) = 0 Then
                Exit Function
            End If
        Next
        hex2num = Int(Integer.Parse(hexn, Globalization.NumberStyles.HexNumber))
    End Function

    Public Function BoolWideNarrow(ByRef [var] As Boolean) As String
        ' Maps the narrow-mode flag to display text: True gives "Narrow" and False gives "Wide".
        BoolWideNarrow = IIf([var] = True, "Narrow", "Wide")
    End Function

End Module
