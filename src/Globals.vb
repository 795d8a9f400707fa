' Holds the shared state, lookup tables and byte-offset maps the radio programming application
' reads and writes, plus the table of supported radio models and the functions that choose one
' entry from it. LoadRadioList fills the two model combo boxes on the main form and the first four
' RadioList slots. The three Search functions then scan RadioList and leave the chosen slot index
' in the module-level SearchResult, returning False after a message box when nothing matches, so
' LoadRadioList must run before any search. Option Compare Text makes every string comparison here
' case-insensitive, including the model-name match in SearchBy_File_Info.
Option Compare Text
Option Explicit On
Option Strict Off


Imports ThreadTupleList = System.Collections.Generic.List(Of System.Tuple(Of System.Threading.AutoResetEvent, System.Threading.Thread))
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.Win32

Module Globals

    Public Filefwrev As String 'The continuous version of file fwrev obtained from . Used for Customer message.

    Public Const debugEn As Boolean = False

    Public mo As Short
    Public day As Short
    Public year As Short

    Public S19MessageString As String
    Public S19MessageDetection As Integer
    Public DMR_Programmer As Boolean = True

    Public HelpFileName As String
    Public VoiceFilename As String
    Public FCCID As String

    Public path As String
    Public crc32Result As Double 'used to calculate the crc32

    '************Structure Offsets for Safe Channel Switching
    Public Const u8FreqIdx As Integer = 0  '         1                 ' --- offset to start
    ''' <summary>
    ''' Byte offsets into the DMR configuration record, with each field's size in the trailing
    ''' column. Each offset is the previous offset plus the previous size; for example, u32CustomF
    ''' at 2 plus 4 bytes gives u16Flags at 6. Every value equals the matching EE_DMR_ constant
    ''' further down, such as u8aManYr 89 and EE_DMR_EEDOMYR &amp;H59.
    ''' </summary>
    Public Const u8FreqBand As Integer = 1 '          1                 ' --- offset to start
    Public Const u32CustomF As Integer = 2 '          4                 ' --- offset to start
    Public Const u16Flags As Integer = 6  '          2                 ' --- offset to start
    Public Const u8MinRelayTime As Integer = 8 '          1                 ' --- offset to start
    Public Const u8Vol As Integer = 9 '           1                 ' --- offset to start
    Public Const s16FOff As Integer = 10 '          2                 ' --- offset to start
    Public Const s16CsThrs As Integer = 12 '          2                 ' --- offset to start
    Public Const s16RssiCal As Integer = 14 '          2                 ' --- offset to start
    Public Const u16LVT_10V As Integer = 16 '          2                 ' --- offset to start
    Public Const u16LVT_12V As Integer = 18 '          2                 ' --- offset to start
    Public Const u32UHFFreqLoLimit As Integer = 20 '          4                 ' --- offset to start
    Public Const u32UHFFreqHiLimit As Integer = 24 '          4                 ' --- offset to start
    Public Const u32VHFFreqLoLimit As Integer = 28 '          4                 ' --- offset to start
    Public Const u32VHFFreqHiLimit As Integer = 32 '          4                 ' --- offset to start
    Public Const u32UHFAlign As Integer = 36 '          4                 ' --- offset to start
    Public Const u32VHFAlign As Integer = 40 '          4                 ' --- offset to start
    Public Const u8Serial As Integer = 44 '          10                 ' --- offset to start
    ''' <summary>
    ''' The next offset is 89, so the 35 bytes from 54 through 88 lie between this offset and
    ''' u8aManYr, which is the span given for EE_DMR_EECust below.
    ''' </summary>
    Public Const u8CustomerIDNum As Integer = 54 '          10                 ' --- offset to start
    Public Const u8aManYr As Integer = 89 '          2                 ' --- offset to start
    Public Const u8aManWk As Integer = 91 '          2                 ' --- offset to start
    Public Const u8PassWord As Integer = 93 '          9                 ' --- offset to start
    Public Const u8ProcessorName As Integer = 102 '      17                ' --- offset to start
    Public Const u8model As Integer = 119 '          1                 ' --- offset to start
    ''' <summary>
    ''' Four bytes, 120 through 123, followed directly by u8Slot at 124.
    ''' </summary>
    Public Const u32dop As Integer = 120 '          4     (checksum)    ' --- offset to start '120-123 RESERVED
    Public Const u8Slot As Integer = 124 '        1                 ' --- offset to start '124 RESERVED
    Public Const u8Spare1 As Integer = 125 '        7     (checksum)    ' --- offset to start '125-131 RESERVED

    'variables to show dmr channel structures start address in the descendant config array for both fw32-EEPROM and and fw16 PM..
    Public Const stDmrChArray0_u16RxSqMode As Integer = &H7E
    ''' <summary>
    ''' The constants from the &amp;H7E start above form seven channel blocks of &amp;H1A (26) bytes
    ''' each. Each constant equals EE_DMR_ChanStruct + n * EE_DMR_ChanStruct_size + the matching
    ''' EE_DMR_..._offset. For the group ID of block 3, that is &amp;H7E + 3 * &amp;H1A + &amp;HC =
    ''' &amp;H7E + &amp;H4E + &amp;HC = &amp;HD8, the value of stDmrChArray3_u32DmrGrpId.
    ''' </summary>
    Public Const stDmrChArray0_u16CcRx As Integer = &H80
    Public Const stDmrChArray0_u16Replay As Integer = &H82
    Public Const stDmrChArray0_u16RPDelay As Integer = &H84
    ''' <summary>
    ''' The unit and group IDs are four bytes each, so they step by 4: &amp;H86, then &amp;H8A, then
    ''' &amp;H8E for the first tone field.
    ''' </summary>
    Public Const stDmrChArray0_u32DmrUnitId As Integer = &H86
    Public Const stDmrChArray0_u32DmrGrpId As Integer = &H8A
    Public Const stDmrChArray0_u16PreAnnToneTm_Sec As Integer = &H8E
    Public Const stDmrChArray0_u16PreAnnToneLevel As Integer = &H90
    Public Const stDmrChArray0_u16PreAnnToneFreq As Integer = &H92
    ''' <summary>
    ''' Relay and Spare0 take one byte each and Spare1 takes two, which closes block 0 at &amp;H98,
    ''' exactly where block 1 starts.
    ''' </summary>
    Public Const stDmrChArray0_u8Relay As Integer = &H94
    Public Const stDmrChArray0_u8Spare0 As Integer = &H95
    Public Const stDmrChArray0_u16Spare1 As Integer = &H96            'not used in decription file, may eliminate the spare1 any where..
    ''' <summary>
    ''' Block 1 starts 26 bytes after block 0: &amp;H7E + &amp;H1A = &amp;H98. Each later block
    ''' repeats the same twelve field offsets from its own start.
    ''' </summary>
    Public Const stDmrChArray1_u16RxSqMode As Integer = &H98
    Public Const stDmrChArray1_u16CcRx As Integer = &H9A
    Public Const stDmrChArray1_u16Replay As Integer = &H9C
    Public Const stDmrChArray1_u16RPDelay As Integer = &H9E
    Public Const stDmrChArray1_u32DmrUnitId As Integer = &HA0
    Public Const stDmrChArray1_u32DmrGrpId As Integer = &HA4
    Public Const stDmrChArray1_u16PreAnnToneTm_Sec As Integer = &HA8
    Public Const stDmrChArray1_u16PreAnnToneLevel As Integer = &HAA
    Public Const stDmrChArray1_u16PreAnnToneFreq As Integer = &HAC
    Public Const stDmrChArray1_u8Relay As Integer = &HAE
    Public Const stDmrChArray1_u8Spare0 As Integer = &HAF
    Public Const stDmrChArray1_u16Spare1 As Integer = &HB0            'not used in decription file, may eliminate the spare1 any where..
    Public Const stDmrChArray2_u16RxSqMode As Integer = &HB2
    Public Const stDmrChArray2_u16CcRx As Integer = &HB4
    Public Const stDmrChArray2_u16Replay As Integer = &HB6
    Public Const stDmrChArray2_u16RPDelay As Integer = &HB8
    Public Const stDmrChArray2_u32DmrUnitId As Integer = &HBA
    Public Const stDmrChArray2_u32DmrGrpId As Integer = &HBE
    Public Const stDmrChArray2_u16PreAnnToneTm_Sec As Integer = &HC2
    Public Const stDmrChArray2_u16PreAnnToneLevel As Integer = &HC4
    Public Const stDmrChArray2_u16PreAnnToneFreq As Integer = &HC6
    Public Const stDmrChArray2_u8Relay As Integer = &HC8
    Public Const stDmrChArray2_u8Spare0 As Integer = &HC9
    Public Const stDmrChArray2_u16Spare1 As Integer = &HCA            'not used in decription file, may eliminate the spare1 any where..
    Public Const stDmrChArray3_u16RxSqMode As Integer = &HCC
    Public Const stDmrChArray3_u16CcRx As Integer = &HCE
    Public Const stDmrChArray3_u16Replay As Integer = &HD0
    Public Const stDmrChArray3_u16RPDelay As Integer = &HD2
    Public Const stDmrChArray3_u32DmrUnitId As Integer = &HD4
    Public Const stDmrChArray3_u32DmrGrpId As Integer = &HD8
    Public Const stDmrChArray3_u16PreAnnToneTm_Sec As Integer = &HDC
    Public Const stDmrChArray3_u16PreAnnToneLevel As Integer = &HDE
    Public Const stDmrChArray3_u16PreAnnToneFreq As Integer = &HE0
    Public Const stDmrChArray3_u8Relay As Integer = &HE2
    Public Const stDmrChArray3_u8Spare0 As Integer = &HE3
    Public Const stDmrChArray3_u16Spare1 As Integer = &HE4            'not used in decription file, may eliminate the spare1 any where..
    Public Const stDmrChArray4_u16RxSqMode As Integer = &HE6
    Public Const stDmrChArray4_u16CcRx As Integer = &HE8
    Public Const stDmrChArray4_u16Replay As Integer = &HEA
    Public Const stDmrChArray4_u16RPDelay As Integer = &HEC
    Public Const stDmrChArray4_u32DmrUnitId As Integer = &HEE
    Public Const stDmrChArray4_u32DmrGrpId As Integer = &HF2
    Public Const stDmrChArray4_u16PreAnnToneTm_Sec As Integer = &HF6
    Public Const stDmrChArray4_u16PreAnnToneLevel As Integer = &HF8
    Public Const stDmrChArray4_u16PreAnnToneFreq As Integer = &HFA
    Public Const stDmrChArray4_u8Relay As Integer = &HFC
    Public Const stDmrChArray4_u8Spare0 As Integer = &HFD
    Public Const stDmrChArray4_u16Spare1 As Integer = &HFE
    ''' <summary>
    ''' Block 5 starts at &amp;H7E + 5 * &amp;H1A = &amp;H7E + &amp;H82 = &amp;H100, the first
    ''' offset here above one byte in size.
    ''' </summary>
    Public Const stDmrChArray5_u16RxSqMode As Integer = &H100
    Public Const stDmrChArray5_u16CcRx As Integer = &H102
    Public Const stDmrChArray5_u16Replay As Integer = &H104
    Public Const stDmrChArray5_u16RPDelay As Integer = &H106
    Public Const stDmrChArray5_u32DmrUnitId As Integer = &H108
    Public Const stDmrChArray5_u32DmrGrpId As Integer = &H10C
    Public Const stDmrChArray5_u16PreAnnToneTm_Sec As Integer = &H110
    Public Const stDmrChArray5_u16PreAnnToneLevel As Integer = &H112
    Public Const stDmrChArray5_u16PreAnnToneFreq As Integer = &H114
    Public Const stDmrChArray5_u8Relay As Integer = &H116
    Public Const stDmrChArray5_u8Spare0 As Integer = &H117
    Public Const stDmrChArray5_u16Spare1 As Integer = &H118
    Public Const stDmrChArray6_u16RxSqMode As Integer = &H11A
    Public Const stDmrChArray6_u16CcRx As Integer = &H11C
    Public Const stDmrChArray6_u16Replay As Integer = &H11E
    Public Const stDmrChArray6_u16RPDelay As Integer = &H120
    Public Const stDmrChArray6_u32DmrUnitId As Integer = &H122
    Public Const stDmrChArray6_u32DmrGrpId As Integer = &H126
    Public Const stDmrChArray6_u16PreAnnToneTm_Sec As Integer = &H12A
    Public Const stDmrChArray6_u16PreAnnToneLevel As Integer = &H12C
    Public Const stDmrChArray6_u16PreAnnToneFreq As Integer = &H12E
    Public Const stDmrChArray6_u8Relay As Integer = &H130
    Public Const stDmrChArray6_u8Spare0 As Integer = &H131
    Public Const stDmrChArray6_u16Spare1 As Integer = &H132
    ''' <summary>
    ''' The board serial follows the seventh block: &amp;H7E + 7 * &amp;H1A = &amp;H134, the same
    ''' value as EE_DMR_Board_SERIALN. Its ten bytes bring the next field to &amp;H13E.
    ''' </summary>
    Public Const stDmrChArray6_u8BoardSerial As Integer = &H134
    ''' <summary>
    ''' The CRC is four bytes from &amp;H13E through &amp;H141, so the following ConfigUnion offset
    ''' starts at &amp;H142.
    ''' </summary>
    Public Const u32Crc32 As Integer = &H13E

    'Dont need the config union right now.. may be use when the config union struct is coppied..
    Public Const ConfigUnion As Integer = &H142


    'U/VHF Band Constant Declarations
    Public Const UHF_BAND As Short = 0
    ''' <summary>
    ''' Band codes. The bandwidth constants further down run the other way round, with Wide = 0 and
    ''' Narrow = 1, so the two sets must not be swapped.
    ''' </summary>
    Public Const VHF_BAND As Short = 1

    'Power setting constants
    Public Const NoPwrSet As Short = 0
    Public Const HiLoPerChan As Short = 1

    'Compander Constant Declarations
    Public Const NoCompand As Short = 0
    Public Const RadioCompand As Short = 1

    'Processor type constant declaration
    Public Const MOTGR8 As Short = 1
    ''' <summary>
    ''' Processor codes stored in RadioListItemType.ProcType. LoadRadioList assigns the value 4 to
    ''' all four entries it fills.
    ''' </summary>
    Public Const ATMEGA8 As Short = 2
    Public Const MOTAP16 As Short = 3
    Public Const KL25 As Short = 4                 'RQX850 DUAL BAND MODEL
    Public Const PIC33 As Short = 5                'RQX411RDA_DMR

    'Programmable Options
    Public TerminalWinVis As Boolean = False
    Public DigitalAudioEn As Boolean = True     'will always be on for this DMR programmer
    Public CurrComPort As Short = 0
    Public CurrFingerCode As String
    Public ProgCfg As Byte
    Public Connected As Boolean = False
    Public Reading As Boolean = False
    Public WavFileLocation As String = ""
    Public SNDFileLocation As String = ""

    Public Const MAX_SCANNED_SYSTEMS As Short = 10

    ''' <summary>
    ''' Bandwidth codes. Narrow is the nonzero value.
    ''' </summary>
    Public Const Narrow As Short = 1
    Public Const Wide As Short = 0

    ''' <summary>
    ''' Position lookups. Both strings hold the same sixteen characters in different orders, so a
    ''' code taken from one cannot be looked up in the other. For example, '*' is at zero-based
    ''' index 14 in DTMFstr and at index 10 in DTMFstr2, and 'A' moves from 10 to 12.
    ''' </summary>
    Public Const DTMFstr As String = "0123456789ABCD*#"
    Public Const DTMFstr2 As String = "0123456789*#ABCD"
    ''' <summary>
    ''' IDstr is the first fourteen characters of DTMFstr, without '*' and '#'. IDstr2 adds '.'
    ''' after the ten digits.
    ''' </summary>
    Public Const IDstr As String = "0123456789ABCD"
    Public Const IDstr2 As String = "0123456789."

    ''' <summary>
    ''' Twenty-seven values: 3 through 18, then 24 through 34, skipping 19 to 23. A table position
    ''' therefore does not map to a value by a fixed offset; position 16 holds 24.
    ''' </summary>
    Public VHF_Freq_Table() As Byte = {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}
    ''' <summary>
    ''' One hundred fourteen contiguous values from 9 through 122, so the value at position p is p +
    ''' 9 and position 113 is the last.
    ''' </summary>
    Public UHF_Freq_Table() As Byte = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 121, 122}
    Public VHF_CA_Busi_Freq_Table() As Byte = {1, 2}
    Public UHF_CA_Busi_Freq_Table() As Byte = {1, 2}
    Public UHF_CA_GMRS_Freq_Table() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22}

    ''' <summary>
    ''' Entries 0 through 51 carry a two-digit prefix equal to their own index, so the prefix and
    ''' the index can be converted into each other. Both index 0 and index 44 read as None. From
    ''' index 52 on, the entries have no numeric prefix and begin with DQC.
    ''' </summary>
    Public QC_DQC_Table() As String = {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 06", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"}
    ''' <summary>
    ''' The last index that has a numbered prefix in QC_DQC_Table. Any index above 51 falls in the
    ''' DQC part of that table.
    ''' </summary>
    Public Const LAST_CTCSS_QC_CODE As Short = 51

    'Password constants
    Public Const BD_PW As String = "wally"
    Public LastPW As String = ""
    Public PWPPassed As Boolean = False
    Public Rev As Single        'Major Firmware Revision information
    Public firmwareRev As Single
    Public fileRev As Integer
    Public bootRev As Integer
    Public LastRecord As Integer
    Public ifirmwareRev As Integer
    Public NXDN_DMR_fwrev As Short

    '*****************************************************************************************
    'Radio Type constants and variables
    Public RadioType As Byte
    Public Const SST454 As Short = 1
    Public Const RTX454 As Short = 2
    Public Const JMX141 As Short = 4
    Public Const SST444 As Short = 5
    Public Const SST444D As Short = 6
    Public Const JMX141D As Short = 7
    Public Const PBS446D As Short = 9
    Public Const JMX141X As Short = 14
    Public Const SST444X As Short = 15
    Public Const PBS446X As Short = 16
    Public Const RQX456 As Short = 18 'Dual Band Portable
    Public Const RQX457 As Short = 20
    Public Const RQX411RDA As Short = 38 'Dual Band Low Power Digital Portable Radio
    Public Const RQX411RDA_NX As Short = 41 'Dual Band Low Power Digital Portable Radio
    Public Const RQX411RDA_DMR As Short = 43
    Public Const LM_RIB As Short = 46
    Public Const RLMVHFUHF_DMR As Short = 47

    'Diagnostic defined strings
    Public SoundString() As String

    'Mem Map versioning
    Public MemMapId As Short
    Public Const SST444V600 As Short = 5
    Public Const JMX141V460 As Short = 30
    Public Const JMX141V1401 As Short = 40         'MemMapIds start at 1 and go up to 15
    Public Const RQX111V3801 As Short = 45
    Public Const RQX111V4101 As Short = 46
    ''' <summary>
    ''' Shares the value 46 with RQX111V4101. LoadRadioList uses 46 and 47 as MemMapId for its
    ''' analog and DMR entries.
    ''' </summary>
    Public Const LM_RIB_4601 As Short = 46
    Public Const LM_RIB_DMR_4701 As Short = 47

    'Driver command strings
    Public Const cmd_Write As String = "*02"
    ''' <summary>
    ''' Each command string is an asterisk followed by two digits. The Command_ integers below form
    ''' a separate numeric set that does not share these values.
    ''' </summary>
    Public Const cmd_Read As String = "*03"
    Public Const cmd_SaveRam2ExtFlash As String = "*04"
    Public Const cmd_Read_version As String = "*07"
    Public Const cmd_DumpConfiguration As String = "*08"
    Public Const cmd_CustomFreqToRAM As String = "*16"      'Added for compression control
    Public Const cmd_ReturnBatteryVoltage As String = "*39"
    Public Const cmd_RCD_Msg As String = "*60"
    Public Const cmd_Play_Msg As String = "*61"
    Public Const cmd_Dump_Msg As String = "*62"
    Public Const cmd_Goto_HIGH_BootLoader As String = "*64"
    Public Const cmd_Goto_LOW_BootLoader As String = "*65"
    Public Const cmd_Read_NXDN_fwrev As String = "*67"
    Public Const cmd_Load_Factory_Configuration As String = "*80"
    Public Const cmd_Write_Flash As String = "*96"
    Public Const cmd_Read_Flash As String = "*97"
    Public Const cmd_WriteToCC1125 As String = "*98"
    Public Const cmd_DumpCC1125 As String = "*99"
    ''' <summary>
    ''' Numeric acknowledge and command codes. The values 4 through 6 are not defined among them.
    ''' </summary>
    Public Const Command_Nack As Integer = 0
    Public Const Command_Ack As Integer = 1
    Public Const Command_Read_PM As Integer = 2
    Public Const Command_Write_PM As Integer = 3
    Public Const Command_Write_CM As Integer = 7
    Public Const Command_Reset As Integer = 8
    Public Const Command_Read_ID As Integer = 9

    'SRecord Image for NXDN
    Public NXDN_Srec_image(176128, 3) As Byte
    'SRecord Image for DMR
    Public DMR_Srec_image(352255, 3) As Byte '2 Mby, 4Bytes

    Public Echo3 As String
    Public EndofSRecord As Integer

    ''' <summary>
    ''' The module-level dialog instances are created once and reused, so properties set on them,
    ''' such as FileName or Filter, carry over from one ShowDialog call to the next.
    ''' </summary>
    Public open_HEXFileDialog As New OpenFileDialog

    ''' <summary>
    ''' These are structure values, so assigning one to another copies the fields. Their Buf and
    ''' Future arrays start as Nothing until something allocates them.
    ''' </summary>
    Public DestRadio As Radio2DataType
    Public SourceRadio2 As Radio2DataType

    Public AudioData As AudioDataType
    Public P_Data As Print_Data
    Public IniData As IniDataType, TempIniData As IniDataType

    Public ByteBuffer2() As Byte
    Public AudioBuffer() As Byte
    Public Audio_File_Name As String
    Public AudTermLenth As Integer

    Public _frmMessages As Boolean = False

    Public AUD_Dnld_Time As Double
    Public _diaDotSndSave As Boolean = False

    'Radio specific definitions
    Public ModelName As String
    Public ModelNumber As Byte = 0
    Public BaseStation As Boolean
    Public VHFmodel As Boolean
    Public CallBox As Boolean
    Public CAN As Boolean            'Allows Canada Business Band
    Public MURS As Boolean           'Allows Murs band
    Public GMRS As Boolean           'Allows GMRS band
    Public XT_Model As Boolean
    Public Analog_Model As Boolean
    Public NXDN_model As Boolean
    Public DMR_model As Boolean
    Public DigitalMode As Boolean = False
    Public DigitalBoard As Boolean = False
    Public TwoToneEncode As Boolean
    Public TwoToneDecode As Boolean
    Public PQCDecodeEn As Boolean
    Public DTMFEncode As Boolean
    Public SelCallEncode As Boolean
    Public ScanChan As Boolean
    Public Zfixed As Boolean
    Public NChanfixed As Boolean
    Public ListenInEn As Boolean
    Public MessagesEN As Boolean
    Public Compand As Byte
    Public Companding As Boolean = False
    Public PWR_adj As Byte
    Public ProcType As Byte
    Public FamilyType As Byte
    Public N_Table_Freqs As Short
    Public SevenSerEn As Boolean
    Public WidebandEn As Boolean
    Public EepromBytes As Integer
    Public MaxChans As Short

    Public ModelDescription As String

    Public PotSteps As Short = 255

    Public MyCancel As Boolean = False
    Public PassedString As String = ""
    Public InBoot As Boolean = False
    Public CurrentOsVersion As String = ""
    Public OldValue As String
    Public AlignActiveFrame As String = ""
    Public NowTuning As Byte

    Public TXing As Boolean = False

    'Common MsgBox Parameter Definitions
    Public msgtext As String
    Public msgtitle As String

    Public UnitIDListLen As Byte
    Public GroupIDListLen As Byte
    Public StatusListLen As Byte

    Public MyLength As Integer

    Public VHF_Hard_thisMax As Double
    Public VHF_Hard_thisMin As Double
    Public UHF_Hard_thisMax As Double
    Public UHF_Hard_thisMin As Double


    Public Const NTABS As Integer = 2          ' number of tabs added under additional function group 


    Public Const NTABS2 As Integer = 30        ' number of tabs added under Auxillary Audio function group 
    Public Const NTABS3 As Integer = 40
    Public Const NTABS4 As Integer = 50
    Public Const NTABS5 As Integer = 7
    Public Const NTABS6 As Integer = 20
    '****************************************************************************
    'Added for control over WDC-2
    Public NumofComs As Short
    Public Searching4Com As Boolean
    Public MURS_Programmer As Boolean = False
    ''' <summary>
    ''' This field has no As clause, so under Option Strict Off it is typed Object holding a String.
    ''' The String is the current user's roaming application-data folder with a fixed subfolder
    ''' appended.
    ''' </summary>
    Public AppPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\LM_DMR_PCPS"
    '***************************************************************************

    '*         Memory Map Section
    '*         of the Config Frame
    '*

    Public openFileDialog1 As New OpenFileDialog    'Added as a global
    Public open_FW_FileDialog As New OpenFileDialog
    Public SaveFileDialog1 As New SaveFileDialog    'Added to save files as

    ''' <summary>
    ''' A file-record layout. MarshalAs fixes the string lengths for interop marshalling, and
    ''' VBFixedString and VBFixedArray fix them for Visual Basic FileGet and FilePut. Future holds
    ''' 13 bytes (bounds 0 to 12). A fresh instance's arrays are still Nothing until they are
    ''' allocated.
    ''' </summary>
    Public Structure Radio2DataType
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=10)> <VBFixedString(10)> Public FileID As String
        Public RadioType As Byte
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=25)> <VBFixedString(25)> Public ModelName As String
        Public fwrev As Single
        <VBFixedArray(12)> Public Future() As Byte
        Public BufLen As Short
        ''' <summary>
        ''' The attribute gives an upper bound of 1023, so a record carries 1024 buffer bytes.
        ''' </summary>
        <VBFixedArray(1023)> Public Buf() As Byte
    End Structure

    ''' <summary>
    ''' The same shape as Radio2DataType, but with an 18-character name, an Integer BufLen and a Buf
    ''' of 65537 bytes (bounds 0 to 65536).
    ''' </summary>
    Public Structure Radio3DataType
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> <VBFixedString(10)> Public FileID As String
        Public RadioType As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=18)> <VBFixedString(18)> Public ModelName As String
        Public fwrev As Single
        <VBFixedArray(12)> Public Future() As Byte
        Public BufLen As Integer
        <VBFixedArray(65536)> Public Buf() As Byte
    End Structure

    ''' <summary>
    ''' Buf has bounds 0 to 524300, which is 524301 bytes. BufLen is an Integer, so it can express
    ''' lengths of that size.
    ''' </summary>
    Public Structure AudioDataType
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=10)> <VBFixedString(10)> Public FileID As String
        Public MessagesRecorded As Byte
        Public MessagesEnabled As Byte
        Public BufLen As Integer
        <VBFixedArray(524300)> Public Buf() As Byte
    End Structure

    ''' <summary>
    ''' CurrFingerCode and ModelName are Char arrays fixed at 9 and 18 characters for file I/O. The
    ''' two configuration bytes follow them.
    ''' </summary>
    Public Structure IniDataType
        Public CurrComPort As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=9)> <VBFixedString(9)> Public CurrFingerCode() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=18)> <VBFixedString(18)> Public ModelName() As Char
        Public ProgCfg1 As Byte
        Public ProgCfg2 As Byte
    End Structure

    ''' <summary>
    ''' The values match the Win32 process priority-class flags 0x20, 0x40, 0x80 and 0x100.
    ''' </summary>
    Public Enum PRIORITY_CLASS As Integer
        NORMAL_PRIORITY_CLASS = 32
        IDLE_PRIORITY_CLASS = 64
        HIGH_PRIORITY_CLASS = 128
        REALTIME_PRIORITY_CLASS = 256
    End Enum

    Public Structure Print_Data
        Public P_data() As String
        Public P_font() As Font
        Public P_brush() As Brush
        Public P_x() As Integer
        Public P_y() As Integer
    End Structure

    'Vendor specific file info 
    'Modified to add file classifications
    Public Structure RadioListItemType
        ''' <summary>
        ''' Describes one supported model. The Search functions read RadioType, ModelInfo, Name,
        ''' fwrev and DropDownPos, and the other fields are only filled by LoadRadioList.
        ''' LoadRadioList stores each name as an array of the name's own length, six or seven
        ''' characters, not eighteen.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=18)> <VBFixedString(18)> Public DefNamePref() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=18)> <VBFixedString(18)> Public Name() As Char
        Public fwrev As Single
        Public DropDownPos As Short
        Public ID_Num As Short
        Public RadioType As Byte
        ''' <summary>
        ''' The model modifier compared by SearchBy_Radio_Info. It is a Short, so RIB_MODEL's value
        ''' of 128 fits in it.
        ''' </summary>
        Public ModelInfo As Short
        Public Band As Short
        Public MaxChan As Short
        Public NFreqTable As Short
        Public EepromBytes As Integer
        Public MemMapId As Short
        Public FamilyType As Byte
        Public PWR_adj As Byte
        Public Compand As Byte
        Public ProcType As Byte
        Public Base As Boolean
        Public DTMF_Enc As Boolean
        Public SelCall_Enc As Boolean
        Public TwoTone_Enc As Boolean
        Public TwoTone_Dec As Boolean
        Public ListenInEnab As Boolean
        Public CallBox As Boolean
        Public ScanChan As Boolean
        Public Zfixed As Boolean
        Public NChanfixed As Boolean
        Public Messages As Boolean
        Public Analog As Boolean
        Public NXDN As Boolean
        Public DMR As Boolean
        Public SevenSerEn As Boolean
        Public WidebandEn As Boolean
    End Structure

    ''' <summary>
    ''' Five slots, 0 through 4. LoadRadioList fills slots 0 to 3, so slot 4 keeps default values:
    ''' zero numbers, False flags and Nothing arrays. SearchByDD_Index scans slots 0 to 3, while the
    ''' other two searches scan all five slots.
    ''' </summary>
    Public RadioList(4) As RadioListItemType

    '**********************************************************************
    '*                      Memory Map Section
    '*                       of the Config Frame
    '*
    '*
    Public Const EE_EFlag0 As Integer = &H0                '  1 byte   (index = 0)
    ''' <summary>
    ''' Byte offsets of the analog configuration frame. Each trailing index is the decimal form of
    ''' the hex value, for example &amp;HC4 = 196.
    ''' </summary>
    Public Const EE_EFlag1 As Integer = &H1                '  1 byte   (index = 1)
    Public Const EE_WeatherCh As Integer = &H5           ' 1 byte  (index = 5)
    Public Const EE_PwrStrobActiveDelay As Integer = &H7 '  1 byte  (index = 7)
    Public Const EE_PWRSTRBOFFTIM As Integer = &H8 '  1 byte  (index = 8)
    Public Const EE_InbandDecodeResetTime As Integer = &H9 '  1 byte  (index = 9)
    Public Const EE_WeatherAlertTimeout As Integer = &HC '  1 byte  (index = 12)
    Public Const EE_MinimumRelayTime As Integer = &HD '  1 byte  (index = 13)
    Public Const EE_ProgVol As Integer = &HE '  1 byte  (index = 14)
    Public Const EE_BeepVol As Integer = &HF '  1 byte  (index = 15)
    Public Const EE_RecordPlayDelay As Integer = &H10 '  1 byte  (index = 16)
    Public Const EE_RecordPlayRepeats As Integer = &H11 '  1 byte  (index = 17)
    Public Const EE_ChanStruct As Integer = &H20 '  21 byte  (index = 32)
    Public Const EE_RX_QC1 As Integer = &H24 '  5 byte  (index = 36)
    Public Const EE_EECust As Integer = &H98 '  15 bytes  (index = 152)
    Public Const EE_Password As Integer = &HBB '  9 bytes  (index = 187)
    Public Const EE_FINGER As Integer = &HC4 '  (index = 196)
    Public Const EE_EEDLFW As Integer = &HC7 '  3 bytes  (index = 199)
    Public Const EE_SensorOnEndMessageLoc As Integer = &HD0
    Public Const EE_MsgEn As Integer = &HD1              ' 11 bytes (index = 209)
    Public Const EE_Retries As Integer = &HD2 '  1 bytes  (index = 210)
    Public Const EE_PCBSerNum As Integer = &HEA '  7 bytes  (index = 234)
    ''' <summary>
    ''' The case serial starts at &amp;HE0 and its seven bytes end at &amp;HE6, below the PCB serial
    ''' at &amp;HEA, even though it is listed second.
    ''' </summary>
    Public Const EE_CaseSerNum As Integer = &HE0 '  7 bytes  (index = 224)

    Public Const EE_Selcall_Start_Dly As Integer = &H320
    Public Const EE_Selcall_On_Time As Integer = &H321
    Public Const EE_Selcall_Freq As Integer = &H322
    Public Const EE_Pri_InbandDecode As Integer = &H1CD
    Public Const EE_Sec_InbandDecode As Integer = &H2C7

    ''' <summary>
    ''' Low and high band limits plus the alignment frequency, each two bytes and packed back to
    ''' back: &amp;H38F, &amp;H391, &amp;H393. The VHF set continues the same pattern at &amp;H395.
    ''' </summary>
    Public Const EE_UHFRADFRQL As Integer = &H38F '  2 bytes  (index = 911)
    Public Const EE_UHFRADFRQH As Integer = &H391 '  2 bytes  (index = 913)
    Public Const EE_UHFALGNFREQ As Integer = &H393 '  2 bytes  (index = 915)
    ' '
    Public Const EE_VHFRADFRQL As Integer = &H395 '  2 bytes  (index = 917)
    Public Const EE_VHFRADFRQH As Integer = &H397 '  2 bytes  (index = 919)
    Public Const EE_VHFALGNFREQ As Integer = &H399 '  2 bytes  (index = 921)

    Public Const EE_RefFreq1 As Integer = &H340 '  2 bytes  (index = 832)
    Public Const EE_RefFreq2 As Integer = &H341 '  1 byte  (index = 833)
    Public Const EE_TX_XT_High_Pwr As Integer = &H343 '  1 byte  (index = 835)
    Public Const EE_TX_High_Pwr As Integer = &H344 '  1 byte  (index = 836)
    Public Const EE_TX_Low_Pwr As Integer = &H345 '  1 byte  (index = 837)
    Public Const EE_NB_DTMF_Dev As Integer = &H34A '  1 byte  (index = 842)
    Public Const EE_NB_QC_Dev As Integer = &H34B '  1 byte  (index = 843)
    Public Const EE_DigSN_DEV As Integer = &H34C '  1 byte  (index = 844)
    Public Const EE_NB_Voice_dev As Integer = &H34D '  1 byte  (index = 845)
    Public Const EE_NB_Voice_QC_dev As Integer = &H34E '  1 byte  (index = 846)
    Public Const EE_DigN_DEV As Integer = &H34F '  1 byte  (index = 847)
    '
    ' 06/17/03 ADDED WIDEBAND CONSTANTS
    Public Const EE_WB_Sq_Open As Integer = &H355 '  1 byte  (index = 853)
    Public Const EE_WB_Sq_Hyst As Integer = &H356 '  1 byte  (index = 854)
    Public Const EE_WB_DTMF_Dev As Integer = &H357 '  1 byte  (index = 855)
    Public Const EE_WB_QC_Dev As Integer = &H358 '  1 byte  (index = 856)
    Public Const EE_WB_Voice_dev As Integer = &H359 '  1 byte  (index = 857)
    Public Const EE_WB_Voice_QC_dev As Integer = &H35A '  1 byte  (index = 858)
    Public Const EE_DtmfDel As Integer = &H35D '  1 byte  (index = 861)
    Public Const EE_DtmfOn As Integer = &H35E '  1 byte  (index = 862)
    Public Const EE_DtmfOff As Integer = &H35F '  1 byte  (index = 863)
    '
    ' END WIDEBAND CONSTANTS
    '

    Public Const EE_Saved_RefFreq1 As Integer = &H360 '  2 bytes  (index = 864)
    ''' <summary>
    ''' The saved block mirrors the live block 32 bytes higher. EE_RefFreq1 &amp;H340 maps to
    ''' &amp;H360, and EE_DtmfOff &amp;H35F maps to &amp;H37F, so a live offset plus &amp;H20 gives
    ''' its saved copy.
    ''' </summary>
    Public Const EE_Saved_RefFreq2 As Integer = &H361 '  1 byte  (index = 865)
    Public Const EE_Saved_TX_XT_High_Pwr As Integer = &H363 '  1 byte  (index = 867)
    Public Const EE_Saved_TX_High_Pwr As Integer = &H364 '  1 byte  (index = 868)
    Public Const EE_Saved_TX_Low_Pwr As Integer = &H365 '  1 byte  (index = 869)
    Public Const EE_Saved_NB_DTMF_Dev As Integer = &H36A '  1 byte  (index = 874)
    Public Const EE_Saved_NB_QC_Dev As Integer = &H36B '  1 byte  (index = 875)
    Public Const EE_Saved_DigSN_DEV As Integer = &H36C '  1 byte  (index = 876)
    Public Const EE_Saved_NB_Voice_dev As Integer = &H36D '  1 byte  (index = 877)
    Public Const EE_Saved_NB_Voice_QC_dev As Integer = &H36E '  1 byte  (index = 878)
    Public Const EE_Saved_DigN_DEV As Integer = &H36F '  1 byte  (index = 879)
    '
    ' 06/17/03 ADDED BACKUP WIDEBAND CONSTANTS
    Public Const EE_Saved_WB_Sq_Open As Integer = &H375 '  1 byte  (index = 885)
    Public Const EE_Saved_WB_Sq_Hyst As Integer = &H376 '  1 byte  (index = 886)
    Public Const EE_Saved_WB_DTMF_Dev As Integer = &H377 '  1 byte  (index = 887)
    Public Const EE_Saved_WB_QC_Dev As Integer = &H378 '  1 byte  (index = 888)
    Public Const EE_Saved_WB_Voice_dev As Integer = &H379 '  1 byte  (index = 889)
    Public Const EE_Saved_WB_Voice_QC_dev As Integer = &H37A '  1 byte  (index = 890)
    ''' <summary>
    ''' These two slope entries at &amp;H37B and &amp;H37C have no live counterpart at &amp;H35B and
    ''' &amp;H35C in this map.
    ''' </summary>
    Public Const EE_Saved_WB_QC_Dev_Slp As Integer = &H37B '  1 byte  (index = 891)
    Public Const EE_Saved_WB_Voice_Dev_Slp As Integer = &H37C '  1 byte  (index = 892)
    Public Const EE_Saved_DtmfDel As Integer = &H37D '  1 byte  (index = 893)
    Public Const EE_Saved_DtmfOn As Integer = &H37E '  1 byte  (index = 894)
    Public Const EE_Saved_DtmfOff As Integer = &H37F '  1 byte  (index = 895)
    '
    ' END BACKUP WIDEBAND CONSTANTS
    '
    Public Const EE_EERADMOD As Integer = &H380 '  1 byte  (index = 896)
    ''' <summary>
    ''' Seven bytes from &amp;H384 through &amp;H38A, so the serial number starts at &amp;H38B.
    ''' </summary>
    Public Const EE_FCC_ID As Integer = &H384 '  7 bytes  (index = 900)
    Public Const EE_SERIALN As Integer = &H38B '  10 bytes  (index = 907)
    ''' <summary>
    ''' These three constants reuse the addresses of EE_VHFRADFRQL, EE_VHFRADFRQH and EE_VHFALGNFREQ
    ''' (&amp;H395, &amp;H397, &amp;H399). Writing through either name changes the same bytes.
    ''' </summary>
    Public Const EE_RADFRQL As Integer = &H395 '  2 bytes  (index = 917)
    Public Const EE_RADFRQH As Integer = &H397 '  2 bytes  (index = 919)
    Public Const EE_ALGNFREQ As Integer = &H399 '  2 bytes  (index = 921)
    ''' <summary>
    ''' Four bytes, &amp;H39B through &amp;H39E.
    ''' </summary>
    Public Const EE_EEDOMYRWK As Integer = &H39B '  4 bytes  (index = 923)
    Public Const EE_IDCodeTableDef As Integer = &H3A2 '  47 bytes  (index = 930)
    Public Const EE_TwoToneTable As Integer = &H3C0 '  24 bytes  (index = 960)

    '************************************************
    'DMR CONFIG
    '************************************************

    Public Const EE_DMR_FreqId = &H0                                                             '0 - 1 byte
    ''' <summary>
    ''' The DMR record offsets have the same values as the u8/u16/u32 offsets at the top of the
    ''' module. Either set can address the same field, for example EE_DMR_Flags &amp;H6 and u16Flags
    ''' 6.
    ''' </summary>
    Public Const EE_DMR_FreqBand = &H1                                                           '1 - 1 byte
    Public Const EE_DMR_CustomFreq = &H2                                                         '2 - 4 byte
    Public Const EE_DMR_Flags = &H6                                                              '6 - 2 Bytes
    Public Const EE_DMR_MinRelayTime = &H8                                                       '8 - 1 byte
    Public Const EE_DMR_SpeakerVolume = &H9                                                      '9 - 1 byte
    Public Const EE_DMR_FreqOffset = &HA                                                         '10 - 2 bytes
    Public Const EE_DMR_CarrierSenseThreshold = &HC                                              '12 - 2 bytes
    Public Const EE_DMR_RssiCalib = &HE                                                          '14 - 2 bytes
    Public Const EE_DMR_LowVoltThreshold10 = &H10                                                '16 - 2 bytes
    Public Const EE_DMR_LowVoltThreshold12 = &H12                                                '18 - 2 bytes   '10V and 12V LowVoltage threshold
    Public Const EE_DMR_UHFRADFRQL = &H14                                                        ' 20  (4 bytes)
    Public Const EE_DMR_UHFRADFRQH = &H18                                                        ' 24  (4 bytes)
    Public Const EE_DMR_VHFRADFRQL = &H1C                                                        ' 28  (4 bytes)
    Public Const EE_DMR_VHFRADFRQH = &H20                                                        ' 32  (4 bytes)
    Public Const EE_DMR_UHFALIGNFRQ = &H24                                                       ' 36  (4 bytes)
    Public Const EE_DMR_VHFALIGNFRQ = &H28                                                       ' 40  (4 bytes)
    Public Const EE_DMR_SERIALN = &H2C                                                           ' 44  (10 bytes)
    ''' <summary>
    ''' Thirty-five bytes, 54 through 88, ending just before EE_DMR_EEDOMYR at 89.
    ''' </summary>
    Public Const EE_DMR_EECust = &H36                                                            ' 54  (35 bytes)
    Public Const EE_DMR_EEDOMYR = &H59                                                           ' 89  (2 bytes)
    Public Const EE_DMR_EEDOMWK = &H5B                                                           ' 91  (2 bytes)
    Public Const EE_DMR_Password = &H5D                                                          ' 93  (9 bytes)
    Public Const EE_DMR_ProcessorName = &H66                                                     ' 102  (17 bytes)
    Public Const EE_DMR_Model = &H77                                                             ' 119  (1 byte)
    Public Const EE_DMR_dop = &H78                                                               ' 120  (4 bytes) Date Of Programming
    Public Const EE_DMR_Slot = &H7C                                                              ' 124  (1 bytes)
    Public Const EE_DMR_u8Spare1 = &H7D                                                          ' 125  (7 bytes)
    ''''Array size of stDmrChArr, stDmrCh (unChannelCfgUnion)  08/21/2018
    Public Const EE_DMR_ChanStruct_size As Integer = &H1A                                        ' size of stDmrChArr[EE_DMR_MAX_CHANS] (unChannelCfgUnion): 26(0x1a) bytes
    ''' <summary>
    ''' The start of the channel array. Channel n begins at &amp;H7E + n * EE_DMR_ChanStruct_size;
    ''' channel 6 begins at &amp;H7E + &amp;H9C = &amp;H11A, which matches
    ''' stDmrChArray6_u16RxSqMode.
    ''' </summary>
    Public Const EE_DMR_ChanStruct = &H7E
    'Offset of each dmr registers inside individual 26bytes of array of stDmrChArr, stDmrCh (unChannelCfgUnion)  index: 0 -25 08/21/2018 
    Public Const EE_DMR_RxSqMode_offset As Integer = &H0            ' 0 -1  (unsigned short int)
    ''' <summary>
    ''' Inside a 26-byte channel, two-byte fields sit at even offsets 0 to 6, the two four-byte IDs
    ''' at 8 and &amp;HC, and the three two-byte tone fields at &amp;H10, &amp;H12 and &amp;H14.
    ''' Single bytes follow at &amp;H16 and &amp;H17, and two bytes at &amp;H18, for a total of
    ''' &amp;H1A.
    ''' </summary>
    Public Const EE_DMR_RxColorCode_offset As Integer = &H2         ' 2 -3
    Public Const EE_DMR_Replay_offset As Integer = &H4              ' 4 -5
    Public Const EE_DMR_RecNPlayDelay_offset As Integer = &H6       ' 6 -7
    Public Const EE_DMR_UnitID_offset As Integer = &H8              ' 8 -11
    Public Const EE_DMR_GroupID_offset As Integer = &HC                'bytes (unsigned long int)
    Public Const EE_DMR_PreAnnToneTime_offset As Integer = &H10        'bytes (unsigned short int)
    Public Const EE_DMR_PreAnnToneLevel_offset As Integer = &H12       'bytes (unsigned short int)
    Public Const EE_DMR_PreAnnToneFreq_offset As Integer = &H14        'bytes (unsigned short int)
    Public Const EE_DMR_RelayEnable_offset As Integer = &H16           ' 1 byte
    Public Const EE_DMR_Spare0_offset As Integer = &H17                '1 byte
    Public Const EE_DMR_Spare1_offset As Integer = &H18                '2 bytes, not shown in description file.. may be omitted from this one
    ''' <summary>
    ''' The board serial follows the seven channels: &amp;H7E + 7 * &amp;H1A = &amp;H134, which is
    ''' 308.
    ''' </summary>
    Public Const EE_DMR_Board_SERIALN = &H134                                                    '308  (10 bytes)

    '************************************************

#Region "Private Methods"

#End Region
#Region "Public Methods"
    ''' <summary>
    ''' Clears and refills both combo boxes, then writes slots 0 to 3 of RadioList. Clearing first
    ''' means repeated calls do not duplicate items. Items are inserted at positions 0 and 1 of each
    ''' combo, matching the DropDownPos values of the analog entries (0 and 1) and of the DMR
    ''' entries (2 and 3, also 0 and 1). Band, NFreqTable and NChanfixed are never assigned, so they
    ''' keep their default zero or False. This must run before any Search function, because they
    ''' only read RadioList.
    ''' </summary>
    Public Sub LoadRadioList()

        My.Forms.frmMain.cmbAnalogType.Items.Clear()       'ANALOG
        My.Forms.frmMain.cmbAnalogType.Items.Insert(0, (LM_STR))
        My.Forms.frmMain.cmbAnalogType.Items.Insert(1, (RIB_STR))
        My.Forms.frmMain.cmbDMRType.Items.Clear()          'DMR 
        My.Forms.frmMain.cmbDMRType.Items.Insert(0, (LM_DMR_STR))         'LM-700
        My.Forms.frmMain.cmbDMRType.Items.Insert(1, (RIB_DMR_STR))        'RIB-700

        ' Slot 0: RadioType 46, ModelInfo LM (0), fwrev 46 and DropDownPos 0.
        RadioList(0).DefNamePref = CStr("LM-600").ToCharArray()
        RadioList(0).Name = CStr("LM-600").ToCharArray
        RadioList(0).fwrev = 46
        RadioList(0).DropDownPos = 0
        RadioList(0).ID_Num = 0
        RadioList(0).RadioType = 46
        RadioList(0).ModelInfo = LM
        RadioList(0).MaxChan = 1
        RadioList(0).ProcType = KL25
        RadioList(0).Compand = RadioCompand
        RadioList(0).MemMapId = 46
        RadioList(0).FamilyType = 46
        RadioList(0).PWR_adj = 0
        RadioList(0).EepromBytes = &H400 '1024
        RadioList(0).Base = False
        RadioList(0).DTMF_Enc = False
        RadioList(0).SelCall_Enc = False
        RadioList(0).TwoTone_Enc = False
        RadioList(0).TwoTone_Dec = False
        RadioList(0).CallBox = False
        RadioList(0).ScanChan = False
        RadioList(0).Zfixed = False
        RadioList(0).ListenInEnab = False
        RadioList(0).Messages = True
        RadioList(0).Analog = True
        RadioList(0).NXDN = False
        RadioList(0).DMR = False
        RadioList(0).SevenSerEn = False
        RadioList(0).WidebandEn = False

        ' Slot 1: RadioType 46, with ModelInfo set to RIB_MODEL, whose value is 128.
        ' SearchBy_Radio_Info reaches this slot only when it is given ModelInfo 128.
        RadioList(1).DefNamePref = CStr("RIB-600").ToCharArray()
        RadioList(1).Name = CStr("RIB-600").ToCharArray
        RadioList(1).fwrev = 46
        RadioList(1).DropDownPos = 1
        RadioList(1).ID_Num = 1
        RadioList(1).RadioType = 46
        RadioList(1).ModelInfo = RIB_MODEL
        RadioList(1).MaxChan = 1
        RadioList(1).ProcType = KL25
        RadioList(1).Compand = RadioCompand
        RadioList(1).MemMapId = 46
        RadioList(1).FamilyType = 46
        RadioList(1).PWR_adj = 0
        RadioList(1).EepromBytes = &H400 '1024
        RadioList(1).Base = False
        RadioList(1).DTMF_Enc = False
        RadioList(1).SelCall_Enc = False
        RadioList(1).TwoTone_Enc = False
        RadioList(1).TwoTone_Dec = False
        RadioList(1).CallBox = False
        RadioList(1).ScanChan = False
        RadioList(1).Zfixed = False
        RadioList(1).ListenInEnab = False
        RadioList(1).Messages = True
        RadioList(1).Analog = True
        RadioList(1).NXDN = False
        RadioList(1).DMR = False
        RadioList(1).SevenSerEn = False
        RadioList(1).WidebandEn = False

        ' Slot 2 shares DropDownPos 0 with slot 0 but has the higher fwrev of 47, so
        ' SearchByDD_Index(0) returns 2. It has ModelInfo LM_I (0) and RadioType 47.
        RadioList(2).DefNamePref = CStr("LM-700").ToCharArray()
        RadioList(2).Name = CStr("LM-700").ToCharArray
        RadioList(2).fwrev = 47
        RadioList(2).DropDownPos = 0
        RadioList(2).ID_Num = 0
        RadioList(2).RadioType = 47
        RadioList(2).ModelInfo = LM_I
        RadioList(2).MaxChan = 1
        RadioList(2).ProcType = KL25
        RadioList(2).Compand = RadioCompand
        RadioList(2).MemMapId = 47
        RadioList(2).FamilyType = 47
        RadioList(2).PWR_adj = 0
        RadioList(2).EepromBytes = &H400 '1024
        RadioList(2).Base = False
        RadioList(2).DTMF_Enc = False
        RadioList(2).SelCall_Enc = False
        RadioList(2).TwoTone_Enc = False
        RadioList(2).TwoTone_Dec = False
        RadioList(2).CallBox = False
        RadioList(2).ScanChan = False
        RadioList(2).Zfixed = False
        RadioList(2).ListenInEnab = False
        RadioList(2).Messages = True
        RadioList(2).Analog = False
        RadioList(2).NXDN = False
        RadioList(2).DMR = True
        RadioList(2).SevenSerEn = False
        RadioList(2).WidebandEn = False

        ' Slot 3 shares DropDownPos 1 with slot 1 and has fwrev 47, so SearchByDD_Index(1) returns
        ' 3. Its ModelInfo is RIB_DMR_MODEL (1).
        RadioList(3).DefNamePref = CStr("RIB-700").ToCharArray()
        RadioList(3).Name = CStr("RIB-700").ToCharArray
        RadioList(3).fwrev = 47
        RadioList(3).DropDownPos = 1
        RadioList(3).ID_Num = 1
        RadioList(3).RadioType = 47
        RadioList(3).ModelInfo = RIB_DMR_MODEL
        RadioList(3).MaxChan = 1
        RadioList(3).ProcType = KL25
        RadioList(3).Compand = RadioCompand
        RadioList(3).MemMapId = 47
        RadioList(3).FamilyType = 47
        RadioList(3).PWR_adj = 0
        RadioList(3).EepromBytes = &H400 '1024
        RadioList(3).Base = False
        RadioList(3).DTMF_Enc = False
        RadioList(3).SelCall_Enc = False
        RadioList(3).TwoTone_Enc = False
        RadioList(3).TwoTone_Dec = False
        RadioList(3).CallBox = False
        RadioList(3).ScanChan = False
        RadioList(3).Zfixed = False
        RadioList(3).ListenInEnab = False
        RadioList(3).Messages = True
        RadioList(3).Analog = False
        RadioList(3).NXDN = False
        RadioList(3).DMR = True
        RadioList(3).SevenSerEn = False
        RadioList(3).WidebandEn = False

    End Sub

    ''' <summary>
    ''' Among slots 0 to 3 whose DropDownPos equals Index, this picks the one with the highest fwrev
    ''' and stores its slot in SearchResult. A later slot replaces the current pick only when its
    ''' fwrev is strictly greater, so on a tie the first slot wins. For example, Index 1 matches
    ''' slot 1 (46) and slot 3 (47), giving 3. SearchResult is reset to 0 first.
    ''' </summary>
    Public Function SearchByDD_Index(ByRef Index As Short) As Boolean
        Dim temp1 As Single  'A temp variable
        Dim i As Short
        SearchResult = 0
        temp1 = 0.0
        For i = 0 To 3
            If RadioList(i).DropDownPos = Index Then
                If RadioList(i).fwrev > temp1 Then
                    temp1 = RadioList(i).fwrev
                    SearchResult = i
                End If
            End If
        Next i
        ' Under Option Strict Off, the Single temp1 converts to Boolean, so any nonzero value
        ' counts as found. temp1 stays 0 when no slot matched or when every match had fwrev 0. In
        ' that case a message is shown, False is returned and SearchResult stays 0.
        If temp1 Then
            Return True
        Else
            MsgBox("Drop Down List selection not found in list of supported Radios", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "System Error!")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Scans RadioList for slots whose RadioType and ModelInfo both equal the arguments, and stores
    ''' in SearchResult the match whose fwrev is judged closest to the requested revision. The ByRef
    ''' arguments are only read and never assigned. When nothing matches, SearchResult keeps
    ''' whatever value it had before the call.
    ''' </summary>
    Public Function SearchBy_Radio_Info(ByRef fwrev As Single,
                                        ByRef RadioType As Byte,
                                        ByRef ModelInfo As Integer) As Boolean
        'ModelInfo can be a modifier including but not limited to modelnumber, or protocol.

        Dim i, NumberOfMatchingIDs As Integer
        Dim temp1, temp2 As Single


        i = 0
        NumberOfMatchingIDs = 0
        ' The loop runs i from 0 through 4, so it covers every RadioList slot, including slot 4,
        ' which LoadRadioList leaves at its defaults.
        Do
            ' The first match records its offset from the requested revision in temp1 and its slot
            ' in SearchResult. Every later match goes through the comparison branch instead.
            Select Case NumberOfMatchingIDs = 0
                Case False
                    If (RadioList(i).RadioType = RadioType And RadioList(i).ModelInfo = ModelInfo) Then
                        NumberOfMatchingIDs += 1
                        temp2 = RadioList(i).fwrev - fwrev
                        ' temp1 is the offset of the current pick. If the pick is at or above the
                        ' request, a new match replaces it when it is a smaller nonnegative offset
                        ' or when it is any negative offset. If the pick is below the request,
                        ' only a nonnegative offset with a smaller magnitude replaces it. For a
                        ' request of 46.5: 47 then 46 ends on 46; 46 then 47 also keeps 46 because
                        ' 0.5 is not less than 0.5; and 46 then 46.8 switches to 46.8.
                        If temp1 >= 0 Then
                            If temp2 >= 0 Then
                                If temp2 < temp1 Then
                                    SearchResult = i
                                    temp1 = temp2
                                End If
                            Else
                                SearchResult = i
                                temp1 = temp2
                            End If
                        Else
                            If temp2 >= 0 Then
                                If Math.Abs(temp2) < Math.Abs(temp1) Then
                                    SearchResult = i
                                    temp1 = temp2
                                End If
                            End If
                        End If
                    End If
                Case True
                    If (RadioList(i).RadioType = RadioType And RadioList(i).ModelInfo = ModelInfo) Then
                        NumberOfMatchingIDs += 1
                        temp1 = RadioList(i).fwrev - fwrev
                        SearchResult = i
                    End If
            End Select
            i += 1
        Loop Until i > 4
        ' The Integer count converts to Boolean, so any nonzero count means success.
        If NumberOfMatchingIDs Then
            Return True
        Else
            ' ModelInfo values 2 and 3 get a separate message that points to a different
            ' programmer instead of the generic not-found text.
            If (ModelInfo = 2) Or (ModelInfo = 3) Then
                MsgBox("This radio's is an NXDN model. Use the LM-NXDN-PCPS programmer.", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Radio ID Not Found!")
            Else
                MsgBox("This radio's ID is not found in list of supported Radios", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Radio ID Not Found!")
            End If

            Return False
        End If

    End Function

    ''' <summary>
    ''' Scans slots 0 to 4 for entries whose trimmed Name and RadioType equal the arguments, and
    ''' stores the chosen slot in SearchResult. The name test ignores case because of Option Compare
    ''' Text. The result is the closest match below the requested fwrev if one exists, and otherwise
    ''' the closest match at or above it, with ties keeping the earlier slot. When nothing matches,
    ''' SearchResult is left unchanged.
    ''' </summary>
    Public Function SearchBy_File_Info(ByRef fwrev As Single,
                                       ByRef RadioType As Byte,
                                       ByRef Name As String) As Boolean
        Dim NumberOfMatchingIDs, i As Integer
        Dim temp1, temp2 As Single

        NumberOfMatchingIDs = 0
        i = 0
        Do
            Select Case NumberOfMatchingIDs = 0
                Case True
                    ' CStr turns the Char array into a String, and RTrim drops trailing spaces so
                    ' that padded names still compare equal to Name.
                    If RTrim(CStr((RadioList(i).Name))) = Name And RadioList(i).RadioType = RadioType Then
                        NumberOfMatchingIDs += 1
                        temp2 = RadioList(i).fwrev - fwrev
                        SearchResult = i
                        temp1 = temp2
                    End If
                Case False
                    If RTrim(CStr((RadioList(i).Name))) = Name And RadioList(i).RadioType = RadioType Then
                        NumberOfMatchingIDs += 1
                        temp2 = RadioList(i).fwrev - fwrev
                        ' A below-request match always replaces an at-or-above pick, but once the
                        ' pick is below, only a closer below-request match replaces it. For a
                        ' request of 47 with matches at 46 and 48, the result is 46 in either
                        ' order: 48 then 46 gives offsets 1 then -1 and switches, while 46 then 48
                        ' keeps 46 because 1 is not negative.
                        If temp1 >= 0 Then
                            If temp2 >= 0 Then
                                If temp2 < temp1 Then
                                    SearchResult = i
                                    temp1 = temp2
                                End If
                            Else
                                SearchResult = i
                                temp1 = temp2
                            End If
                        Else
                            If temp2 < 0 Then
                                If Math.Abs(temp2) < Math.Abs(temp1) Then
                                    SearchResult = i
                                    temp1 = temp2
                                End If
                            End If
                        End If
                    End If
            End Select
            i += 1
        Loop Until i > 4
        ' The nonzero count converts to True. On failure a message is shown and False is returned.
        If NumberOfMatchingIDs Then
            Return True
        Else
            MsgBox("File Information not found in list of supported Radios", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Radio Not Supported!")
            Return False
        End If
    End Function

#End Region
    '
    '*****************************************************
    'Radio2 Additions


#Region "Fixed Constant Declarations"
    ''' <summary>
    ''' These strings are the combo-box texts that LoadRadioList inserts. The _MODEL values and the
    ''' ModelInfo constants are what the searches compare, not these strings.
    ''' </summary>
    Public Const LM_STR As String = "LM-600" & "Analog " & "Loudmouth Wireless PA speaker"
    Public Const LM_FWREV As Double = 46
    Public Const LM_DDPOS As Short = 0
    Public Const LM_FNAM As String = "LM-600"
    Public Const LM_NAM As String = "LM-600"
    Public Const LM As Short = 0
    Public Const LM_I As Short = 0
    Public Const LM_RTYPE As Short = 46
    ''' <summary>
    ''' Matched against RadioListItemType.ModelInfo by SearchBy_Radio_Info. Slot 0 and slot 2 both
    ''' use 0 and are told apart only by RadioType, 46 versus 47.
    ''' </summary>
    Public Const LM_MODEL As Integer = 0            'Model info modifier. 0=LM-600; 1=RIB-600

    Public Const RIB_STR As String = "RIB-600" & "Analog " & "Radio-to-Intercom Bridge"
    Public Const RIB_FWREV As Double = 46
    Public Const RIB_DDPOS As Short = 1
    Public Const RIB_FNAM As String = "RIB-600"
    Public Const RIB_NAM As String = "RIB-600"
    Public Const RIB As Short = 1
    Public Const RIB_I As Short = 1
    Public Const RIB_RTYPE As Short = 46
    ''' <summary>
    ''' Its value is 128, and slot 1's ModelInfo is set from it, so a caller must pass 128 to
    ''' SearchBy_Radio_Info to reach that slot.
    ''' </summary>
    Public Const RIB_MODEL As Integer = 128       'Model info modifier. 0=LM-600; 1=RIB-600

    Public Const LM_DMR_STR As String = "LM-700" & "DMR " & "Loudmouth Wireless PA speaker"
    Public Const LM_DMR_FWREV As Double = 47
    Public Const LM_DMR_DDPOS As Short = 0
    Public Const LM_DMR_FNAM As String = "LM-700"
    Public Const LM_DMR_NAM As String = "LM-700"
    Public Const LM_DMR As Short = 2
    Public Const LM_DMR_I As Short = 2
    Public Const LM_DMR_RTYPE As Short = 47
    Public Const LM_DMR_MODEL As Integer = 0            'Model info modifier. 0=LM-600; 1=RIB-600

    Public Const RIB_DMR_STR As String = "RIB-700" & "DMR " & "Loudmouth Wireless PA speaker"
    Public Const RIB_DMR_FWREV As Double = 47
    Public Const RIB_DMR_DDPOS As Short = 1
    Public Const RIB_DMR_FNAM As String = "RIB-700"
    Public Const RIB_DMR_NAM As String = "RIB-700"
    Public Const RIB_DMR As Short = 3
    Public Const RIB_DMR_I As Short = 3
    Public Const RIB_DMR_RTYPE As Short = 47
    ''' <summary>
    ''' Its value is 1, used as slot 3's ModelInfo together with RadioType 47.
    ''' </summary>
    Public Const RIB_DMR_MODEL As Integer = 1           'Model info modifier. 0=LM-600; 1=RIB-600


#End Region

    ''' <summary>
    ''' The same value as RadioList's upper bound, so the array itself has five slots, 0 through 4.
    ''' </summary>
    Public Const RadioListSize As Short = 4
    ''' <summary>
    ''' The RadioList slot chosen by the most recent successful search. Callers must read it only
    ''' after a search returns True, because only SearchByDD_Index resets it on failure.
    ''' </summary>
    Public SearchResult As Short

    '************************************************
End Module
