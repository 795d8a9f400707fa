Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' The serial link to the radio: text commands over frmMain.SerialPort1 (code page 1252), the
''' replies gathered into Echo, and the status bar of the main form.
''' </summary>
Module Comm

    Public Echo As String = ""      'reply buffer of the last exchange
    Public inbuf() As Byte          'configuration image read from the radio or a file
    Public outBuf(1023) As Byte     'configuration image to write to the radio or a file

    ''' <summary>
    ''' Opens frmMain.SerialPort1 on "COM" &amp; CurrComPort, set up as btnForceComPort_Click does.
    ''' </summary>
    Public Sub SetSerialPort()

        With frmMain.SerialPort1
            If .IsOpen Then .Close()
            .PortName = "COM" + CStr(CurrComPort)
            If DMR_Programmer Then
                .BaudRate = CInt(frmMain.cmbBaud.Text)
            Else
                .BaudRate = 2400
            End If
            .DtrEnable = True
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .WriteTimeout = 3000
            .StopBits = IO.Ports.StopBits.One
            .Handshake = IO.Ports.Handshake.None
            .Encoding = System.Text.Encoding.GetEncoding(1252)
            .Open()
            .DiscardInBuffer()
            .DiscardOutBuffer()
        End With

    End Sub

    Public Sub Sleep(ByVal ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub

    ''' <summary>
    ''' Sends Out and waits until count characters have come back or waittime seconds have passed.
    ''' Echo holds exactly the characters received; True when count of them arrived.
    ''' </summary>
    Public Function SendChar(ByVal Out As String, ByVal count As Integer, ByVal waittime As Single, ByRef Echo As String) As Boolean
        Return SendCharFlash(Out, count, waittime, Echo, "")
    End Function

    ''' <summary>
    ''' SendChar that also stops as soon as ack shows in the reply (an empty ack never does).
    ''' </summary>
    Public Function SendCharFlash(ByVal Out As String, ByVal count As Integer, ByVal waittime As Single, ByRef Echo As String, ByVal ack As String) As Boolean
        Dim InByte() As Byte
        Dim j As Integer

        Echo = ""
        Try
            If Not frmMain.SerialPort1.IsOpen Then SetSerialPort()
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.Write(Out)
            Dim mStartTime As Double = DateAndTime.Timer
            Do While Len(Echo) < count And DateAndTime.Timer <= mStartTime + waittime
                j = frmMain.SerialPort1.BytesToRead
                If j > 0 Then
                    ReDim InByte(j - 1)
                    j = frmMain.SerialPort1.Read(InByte, 0, j)
                    For i As Integer = 0 To j - 1
                        Echo = Echo & Chr(InByte(i))
                    Next
                    If ack <> "" AndAlso InStr(Echo, ack) > 0 Then Exit Do
                Else
                    Threading.Thread.Sleep(2)
                End If
            Loop
        Catch ex As Exception
            Return False
        End Try
        Return Len(Echo) >= count Or (ack <> "" AndAlso InStr(Echo, ack) > 0)

    End Function

    ''' <summary>
    ''' Probes with "?"; the application firmware answers "??". Tried three times.
    ''' </summary>
    Public Function PingRadio() As Boolean
        For tries As Integer = 1 To 3
            If SendChar("?", 2, 1, Echo) AndAlso Left(Echo, 2) = "??" Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Identifies the radio with "*07", answered "TTMMVVVV": type (two decimal digits, 46 or 47),
    ''' model info (two hex digits: 00, 01 or 80) and firmware revision times 100 (four digits).
    ''' Leaves SearchResult on the RadioList entry; Name is "Unrecognized" when none matches.
    ''' </summary>
    Public Function ListenForModel(ByRef HWID As Byte, ByRef Name As String, ByRef fwrev As Single, ByRef MapId As Short) As Boolean
        Dim ModelInfo As Integer

        If Not SendChar(cmd_Read_version, 8, 2, Echo) Then Return False
        If Not IsNumeric(Left(Echo, 2)) Then Return False
        HWID = CByte(Left(Echo, 2))
        ModelInfo = CInt("&H" & Mid(Echo, 3, 2))
        fwrev = Val(Mid(Echo, 5, 4)) / 100
        If SearchBy_Radio_Info(fwrev, HWID, ModelInfo) Then
            Name = RTrim(CStr(RadioList(SearchResult).Name))
            MapId = RadioList(SearchResult).MemMapId
        Else
            Name = "Unrecognized"
        End If
        Return True

    End Function

    ''' <summary>
    ''' Reads the 1024-byte configuration memory with "*08" (two hex digits a byte, then CR LF)
    ''' into inbuf and decodes it into RadioData: the DMR image or the analog EE_* map.
    ''' </summary>
    Public Function readCurrRadioData() As Boolean
        SendChar(cmd_DumpConfiguration, 2050, 10, Echo)
        Try
            inbuf = HexToBytes(Echo, 1024)
            If DMR_model Then
                InBuftoDMRData(RadioData, inbuf)
            Else
                InBufToAnalogData(RadioData, inbuf)
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes the DMR configuration image, up to ConfigUnion, to the radio.
    ''' </summary>
    Public Function ProgramDMRRadio(ByRef Data As t_Radio, ByVal HWID As Byte, ByRef statusMsg As String, ByVal fwrev As Single, ByVal x As Integer) As Boolean
        Return RadioDataToOutbuf(Data, HWID, statusMsg, fwrev, x) AndAlso WriteOutBuf(ConfigUnion)
    End Function

    ''' <summary>
    ''' Writes the analog EE_* map below the alignment block (EE_RefFreq1) to the radio.
    ''' </summary>
    Public Function ProgramAnalogaRadio(ByRef Data As t_Radio, ByVal HWID As Byte, ByRef statusMsg As String, ByVal fwrev As Single, ByVal x As Integer) As Boolean
        Return RadioDataToOutbuf(Data, HWID, statusMsg, fwrev, x) AndAlso WriteOutBuf(EE_RefFreq1)
    End Function

    ''' <summary>
    ''' Writes outBuf(0 .. Length - 1) with "*02" + address + hex data + CR LF, 32 bytes a command,
    ''' each answered "OK"; the progress bar of the main form follows. True when all were taken.
    ''' </summary>
    Private Function WriteOutBuf(ByVal Length As Integer) As Boolean
        Dim Data As String

        UpdateStatusBarText("Programming Radio", ModelName)
        SetStatusBar()
        frmMain.ProgressBar1.Maximum = Length
        For Address As Integer = 0 To Length - 1 Step 32
            Data = ""
            For i As Integer = Address To Math.Min(Address + 31, Length - 1)
                Data &= formattedHex(outBuf(i), 2)
            Next
            SendChar(cmd_Write & formattedHex(Address, 4) & Data & vbCrLf, 4, 3, Echo)
            If Left(Echo, 2) <> "OK" Then Exit For
            frmMain.ProgressBar1.Value = Address
        Next
        ResetStatusBar()
        Return Left(Echo, 2) = "OK"

    End Function

    ''' <summary>
    ''' Reads the radio's 9-byte password with "*03" (DMR at EE_DMR_Password, analog at
    ''' EE_Password; the model is the one ListenForModel left in SearchResult). When one is set
    ''' and LastPW does not already hold it, the user is asked; the password or BD_PW passes.
    ''' </summary>
    Public Function CheckPassword() As Boolean
        Dim RadioPW As String

        SendChar(cmd_Read & formattedHex(IIf(RadioList(SearchResult).DMR, EE_DMR_Password, EE_Password), 4) & "09", 20, 3, Echo)
        Try
            RadioPW = BufStr(HexToBytes(Echo, 9), 0, 9)
        Catch ex As Exception
            MsgBox("The radio's password could not be read.", MsgBoxStyle.Critical, "No Radio!")
            Return False
        End Try
        If RadioPW <> "" And LastPW <> RadioPW And LastPW <> BD_PW Then
            LastPW = InputBox("This radio is password protected." & vbCrLf & "Enter the password:", "Password")
        End If
        PWPPassed = RadioPW = "" Or LastPW = RadioPW Or LastPW = BD_PW
        If Not PWPPassed Then MsgBox("Incorrect password!", MsgBoxStyle.Critical, "Password")
        Return PWPPassed

    End Function

    ''' <summary>
    ''' Decodes the DMR configuration image (EE_DMR_* offsets, seven channel records of
    ''' EE_DMR_ChanStruct_size bytes) into Data.
    ''' </summary>
    Public Sub InBuftoDMRData(ByRef Data As t_Radio, ByVal buf() As Byte)
        Dim At As Integer

        With Data.DMRPrefs
            .FreqId = buf(EE_DMR_FreqId)
            .FreqBand = buf(EE_DMR_FreqBand)
            .CustomFreq = GetLE(buf, EE_DMR_CustomFreq, 4)
            .Flags = GetLE(buf, EE_DMR_Flags, 2)
            .MinRelayTime = buf(EE_DMR_MinRelayTime)
            .SpeakerVolume = buf(EE_DMR_SpeakerVolume)
            .FreqOffset = Signed16(GetLE(buf, EE_DMR_FreqOffset, 2))
            .CarrierSenseThreshold = Signed16(GetLE(buf, EE_DMR_CarrierSenseThreshold, 2))
            .RssiCalib = Signed16(GetLE(buf, EE_DMR_RssiCalib, 2))
            .LowVoltThreshold10 = GetLE(buf, EE_DMR_LowVoltThreshold10, 2)
            .LowVoltThreshold12 = GetLE(buf, EE_DMR_LowVoltThreshold12, 2)
            .SERIALN = BufStr(buf, EE_DMR_SERIALN, 10)
            .EECust = BufStr(buf, EE_DMR_EECust, 35)
            .DOMYRWK = BufStr(buf, EE_DMR_EEDOMYR, 2) & BufStr(buf, EE_DMR_EEDOMWK, 2)
            .ProcessorName = BufStr(buf, EE_DMR_ProcessorName, 17)
            .Model = buf(EE_DMR_Model)
            .dop = CStr(GetLE(buf, EE_DMR_dop, 4))
            .Slot = buf(EE_DMR_Slot)
            For n As Integer = 0 To 6
                At = EE_DMR_ChanStruct + n * EE_DMR_ChanStruct_size
                .RxSqMode(n) = GetLE(buf, At + EE_DMR_RxSqMode_offset, 2)
                .RxColorCode(n) = GetLE(buf, At + EE_DMR_RxColorCode_offset, 2)
                .Replay(n) = GetLE(buf, At + EE_DMR_Replay_offset, 2)
                .RecNPlayDelay(n) = GetLE(buf, At + EE_DMR_RecNPlayDelay_offset, 2)
                .UnitID(n) = GetLE(buf, At + EE_DMR_UnitID_offset, 4)
                .GroupID(n) = GetLE(buf, At + EE_DMR_GroupID_offset, 4)
                .PreAnnToneTime(n) = GetLE(buf, At + EE_DMR_PreAnnToneTime_offset, 2)
                .PreAnnToneLevel(n) = GetLE(buf, At + EE_DMR_PreAnnToneLevel_offset, 2)
                .PreAnnToneFreq(n) = GetLE(buf, At + EE_DMR_PreAnnToneFreq_offset, 2)
                .RelayEnable(n) = buf(At + EE_DMR_RelayEnable_offset)
            Next
            .Board_SERIALN = BufStr(buf, EE_DMR_Board_SERIALN, 10)
        End With
        With Data.ReadOnlys
            .UHFRADFRQL = GetLE(buf, EE_DMR_UHFRADFRQL, 4)
            .UHFRADFRQH = GetLE(buf, EE_DMR_UHFRADFRQH, 4)
            .VHFRADFRQL = GetLE(buf, EE_DMR_VHFRADFRQL, 4)
            .VHFRADFRQH = GetLE(buf, EE_DMR_VHFRADFRQH, 4)
            .UHFALGNFREQ = GetLE(buf, EE_DMR_UHFALIGNFRQ, 4)
            .VHFALGNFREQ = GetLE(buf, EE_DMR_VHFALIGNFRQ, 4)
            .EEDOMYR = Val(BufStr(buf, EE_DMR_EEDOMYR, 2))
            .EEDOMWK = Val(BufStr(buf, EE_DMR_EEDOMWK, 2))
        End With
        HardLimits(Data.ReadOnlys)
        Data.Hidden.Password = BufStr(buf, EE_DMR_Password, 9)

    End Sub

    ''' <summary>
    ''' Encodes Data into outBuf, over the last image read (inbuf) so that bytes RadioData does not
    ''' hold keep their values: the DMR image for DMR models, else the analog EE_* map. DestRadio
    ''' gets the type (hex-coded, as readData decodes it), model name and firmware revision.
    ''' </summary>
    Public Function RadioDataToOutbuf(ByRef Data As t_Radio, ByVal Type As Byte, ByVal Name As String, ByVal fwrev As Single, ByVal MapId As Short) As Boolean
        Try
            If inbuf IsNot Nothing Then Array.Copy(inbuf, outBuf, outBuf.Length)
            If DMR_model Then
                DMRDataToOutbuf(Data)
            Else
                AnalogDataToOutbuf(Data)
            End If
        Catch ex As Exception
            Return False
        End Try
        DestRadio.RadioType = CByte("&H" & Type)
        DestRadio.ModelName = Name
        DestRadio.fwrev = fwrev
        Return True

    End Function

    Private Sub DMRDataToOutbuf(ByRef Data As t_Radio)
        Dim At As Integer

        With Data.DMRPrefs
            outBuf(EE_DMR_FreqId) = .FreqId
            outBuf(EE_DMR_FreqBand) = .FreqBand
            PutLE(EE_DMR_CustomFreq, 4, .CustomFreq)
            PutLE(EE_DMR_Flags, 2, .Flags)
            outBuf(EE_DMR_MinRelayTime) = .MinRelayTime
            outBuf(EE_DMR_SpeakerVolume) = .SpeakerVolume
            PutLE(EE_DMR_FreqOffset, 2, .FreqOffset)
            PutLE(EE_DMR_CarrierSenseThreshold, 2, .CarrierSenseThreshold)
            PutLE(EE_DMR_RssiCalib, 2, .RssiCalib)
            PutLE(EE_DMR_LowVoltThreshold10, 2, .LowVoltThreshold10)
            PutLE(EE_DMR_LowVoltThreshold12, 2, .LowVoltThreshold12)
            PutStr(.SERIALN, EE_DMR_SERIALN, 10)
            PutStr(.EECust, EE_DMR_EECust, 35)
            PutStr(Format(Data.ReadOnlys.EEDOMYR, "00") & Format(Data.ReadOnlys.EEDOMWK, "00"), EE_DMR_EEDOMYR, 4)
            PutStr(Data.Hidden.Password, EE_DMR_Password, 9)
            PutStr(.ProcessorName, EE_DMR_ProcessorName, 17)
            outBuf(EE_DMR_Model) = .Model
            PutLE(EE_DMR_dop, 4, Val(.dop))
            outBuf(EE_DMR_Slot) = .Slot
            For n As Integer = 0 To 6
                At = EE_DMR_ChanStruct + n * EE_DMR_ChanStruct_size
                PutLE(At + EE_DMR_RxSqMode_offset, 2, .RxSqMode(n))
                PutLE(At + EE_DMR_RxColorCode_offset, 2, .RxColorCode(n))
                PutLE(At + EE_DMR_Replay_offset, 2, .Replay(n))
                PutLE(At + EE_DMR_RecNPlayDelay_offset, 2, .RecNPlayDelay(n))
                PutLE(At + EE_DMR_UnitID_offset, 4, .UnitID(n))
                PutLE(At + EE_DMR_GroupID_offset, 4, .GroupID(n))
                PutLE(At + EE_DMR_PreAnnToneTime_offset, 2, .PreAnnToneTime(n))
                PutLE(At + EE_DMR_PreAnnToneLevel_offset, 2, .PreAnnToneLevel(n))
                PutLE(At + EE_DMR_PreAnnToneFreq_offset, 2, .PreAnnToneFreq(n))
                outBuf(At + EE_DMR_RelayEnable_offset) = .RelayEnable(n)
            Next
            PutStr(.Board_SERIALN, EE_DMR_Board_SERIALN, 10)
        End With
        With Data.ReadOnlys
            PutLE(EE_DMR_UHFRADFRQL, 4, .UHFRADFRQL)
            PutLE(EE_DMR_UHFRADFRQH, 4, .UHFRADFRQH)
            PutLE(EE_DMR_VHFRADFRQL, 4, .VHFRADFRQL)
            PutLE(EE_DMR_VHFRADFRQH, 4, .VHFRADFRQH)
            PutLE(EE_DMR_UHFALIGNFRQ, 4, .UHFALGNFREQ)
            PutLE(EE_DMR_VHFALIGNFRQ, 4, .VHFALGNFREQ)
        End With

    End Sub

    ''' <summary>
    ''' Decodes the analog EE_* map into what LoadAnalogMainFormData shows. Flag bits, lowest
    ''' first: EE_EFlag0 RelayOp, SensorOnMsgEn, SensorOffMsgEn, InterruptModeEn, Record_n_Play,
    ''' PTTPROGMDENA, PSEB; EE_EFlag1 PreAnnounceToneEn, WeatherAlertEn, WeatherAlertRelayEn,
    ''' BatteryOperationEn, LowBatteryAlertEn, BatterySaverEn.
    ''' </summary>
    Public Sub InBufToAnalogData(ByRef Data As t_Radio, ByVal buf() As Byte)
        With Data.UserPrefs
            .EFlag0 = buf(EE_EFlag0)
            .RelayOp = .EFlag0 And 1
            .SensorOnMsgEn = .EFlag0 And 2
            .SensorOffMsgEn = .EFlag0 And 4
            .InterruptModeEn = .EFlag0 And 8
            .Record_n_Play = .EFlag0 And 16
            .PTTPROGMDENA = .EFlag0 And 32
            .PSEB = .EFlag0 And 64
            .EFlag1 = buf(EE_EFlag1)
            .PreAnnounceToneEn = .EFlag1 And 1
            .WeatherAlertEn = .EFlag1 And 2
            .WeatherAlertRelayEn = .EFlag1 And 4
            .BatteryOperationEn = .EFlag1 And 8
            .LowBatteryAlertEn = .EFlag1 And 16
            .BatterySaverEn = .EFlag1 And 32
            .WeatherCh = buf(EE_WeatherCh)
            .PwrStrobActiveDelay = buf(EE_PwrStrobActiveDelay)
            .PWRSTRBOFFTIM = buf(EE_PWRSTRBOFFTIM)
            .InbandDecodeResetTime = buf(EE_InbandDecodeResetTime)
            .WeatherAlertTimeout = buf(EE_WeatherAlertTimeout)
            .MinimumRelayTime = buf(EE_MinimumRelayTime)
            .ProgVol = buf(EE_ProgVol)
            .BeepVol = buf(EE_BeepVol)
            .RecordPlayDelay = buf(EE_RecordPlayDelay)
            .RecordPlayRepeats = buf(EE_RecordPlayRepeats)
            .EECust = BufStr(buf, EE_EECust, 15)
        End With
        For j As Integer = 0 To UBound(Data.ChanStruct, 2)
            Data.ChanStruct(0, j) = buf(EE_ChanStruct + j)
        Next
        Data.Hidden.Password = BufStr(buf, EE_Password, 9)
        Data.Hidden.FINGER = BufStr(buf, EE_FINGER, 3)
        ' The band limits are held in 10 kHz steps; RadioData keeps them in Hz, as for DMR.
        With Data.ReadOnlys
            .UHFRADFRQL = GetLE(buf, EE_UHFRADFRQL, 2) * 10000
            .UHFRADFRQH = GetLE(buf, EE_UHFRADFRQH, 2) * 10000
            .VHFRADFRQL = GetLE(buf, EE_VHFRADFRQL, 2) * 10000
            .VHFRADFRQH = GetLE(buf, EE_VHFRADFRQH, 2) * 10000
        End With
        HardLimits(Data.ReadOnlys)

    End Sub

    Private Sub AnalogDataToOutbuf(ByRef Data As t_Radio)
        With Data.UserPrefs
            outBuf(EE_EFlag0) = .EFlag0 And &H80 Or Bits(.RelayOp, .SensorOnMsgEn, .SensorOffMsgEn, .InterruptModeEn, .Record_n_Play, .PTTPROGMDENA, .PSEB)
            outBuf(EE_EFlag1) = .EFlag1 And &HC0 Or Bits(.PreAnnounceToneEn, .WeatherAlertEn, .WeatherAlertRelayEn, .BatteryOperationEn, .LowBatteryAlertEn, .BatterySaverEn)
            outBuf(EE_WeatherCh) = .WeatherCh
            outBuf(EE_PwrStrobActiveDelay) = .PwrStrobActiveDelay
            outBuf(EE_PWRSTRBOFFTIM) = .PWRSTRBOFFTIM
            outBuf(EE_InbandDecodeResetTime) = .InbandDecodeResetTime
            outBuf(EE_WeatherAlertTimeout) = .WeatherAlertTimeout
            outBuf(EE_MinimumRelayTime) = .MinimumRelayTime
            outBuf(EE_ProgVol) = .ProgVol
            outBuf(EE_BeepVol) = .BeepVol
            outBuf(EE_RecordPlayDelay) = .RecordPlayDelay
            outBuf(EE_RecordPlayRepeats) = .RecordPlayRepeats
            PutStr(.EECust, EE_EECust, 15)
        End With
        For j As Integer = 0 To UBound(Data.ChanStruct, 2)
            outBuf(EE_ChanStruct + j) = Data.ChanStruct(0, j)
        Next
        PutStr(Data.Hidden.Password, EE_Password, 9)
        PutStr(Data.Hidden.FINGER, EE_FINGER, 3)

    End Sub

    ''' <summary>
    ''' The first n bytes of a hex reply ("0A1B...").
    ''' </summary>
    Public Function HexToBytes(ByVal s As String, ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        For i As Integer = 0 To n - 1
            b(i) = CByte("&H" & Mid(s, 2 * i + 1, 2))
        Next
        Return b
    End Function

    ''' <summary>
    ''' The frequency dialogs bound a typed frequency by the *_Hard_* limits, held as the channel
    ''' codes freqToStr shows (2.5 kHz steps on VHF, 6.25 kHz on UHF, from 47616): the band limits.
    ''' </summary>
    Private Sub HardLimits(ByRef r As t_ReadOnlys)
        r.VHF_Hard_RADFRQL = r.VHFRADFRQL \ 2500 - 47616
        r.VHF_Hard_RADFRQH = r.VHFRADFRQH \ 2500 - 47616
        r.UHF_Hard_RADFRQL = r.UHFRADFRQL \ 6250 - 47616
        r.UHF_Hard_RADFRQH = r.UHFRADFRQH \ 6250 - 47616
    End Sub

    ''' <summary>
    ''' An n-byte value at buf(At), low byte first.
    ''' </summary>
    Private Function GetLE(ByVal buf() As Byte, ByVal At As Integer, ByVal n As Integer) As Long
        For i As Integer = At + n - 1 To At Step -1
            GetLE = GetLE * 256 + buf(i)
        Next
    End Function

    Private Function Signed16(ByVal v As Long) As Integer
        Return IIf(v > 32767, v - 65536, v)
    End Function

    ''' <summary>
    ''' Stores v as n bytes at outBuf(At), low byte first (a negative v in two's complement).
    ''' </summary>
    Private Sub PutLE(ByVal At As Integer, ByVal n As Integer, ByVal v As Long)
        For i As Integer = 0 To n - 1
            outBuf(At + i) = (v >> (8 * i)) And &HFF
        Next
    End Sub

    ''' <summary>
    ''' A text field of n bytes, space-padded; it ends at the first 0 or &amp;HFF (blank memory)
    ''' byte.
    ''' </summary>
    Private Function BufStr(ByVal buf() As Byte, ByVal At As Integer, ByVal n As Integer) As String
        BufStr = ""
        For i As Integer = At To At + n - 1
            If buf(i) = 0 Or buf(i) = &HFF Then Exit For
            BufStr &= Chr(buf(i))
        Next
        Return RTrim(BufStr)
    End Function

    ''' <summary>
    ''' Stores text as n bytes at outBuf(At), cut to n or padded with spaces.
    ''' </summary>
    Private Sub PutStr(ByVal s As String, ByVal At As Integer, ByVal n As Integer)
        s = Left(s & Space(n), n)
        For i As Integer = 0 To n - 1
            outBuf(At + i) = Asc(s(i))
        Next
    End Sub

    ''' <summary>
    ''' The flags as bits of a byte, the first flag in the lowest bit.
    ''' </summary>
    Private Function Bits(ByVal ParamArray Flags() As Boolean) As Byte
        For i As Integer = 0 To Flags.Length - 1
            If Flags(i) Then Bits = Bits Or (1 << i)
        Next
    End Function

    Public Function formattedHex(ByVal value As Long, ByVal width As Integer) As String
        Return Right(New String("0"c, width) & Hex(value), width)
    End Function

    ''' <summary>
    ''' formattedHex that never cuts digits off: the "location" messages of the firmware upgrade
    ''' give a whole block address with a width of 2.
    ''' </summary>
    Public Function formattedHexint(ByVal value As Long, ByVal width As Integer) As String
        Return formattedHex(value, Math.Max(width, Len(Hex(value))))
    End Function

#Region "Status bar of the main form"

    Public Sub UpdateStatusBarText(ByVal inTxt As String, ByVal inTxt2 As String)
        With frmMain
            .pnlStatus.Visible = True
            .pnlStatus2.Visible = True
            .pnlStatus2.BringToFront()
            .LabelStatus.Text = inTxt
            .LabelStatus2.Text = inTxt2
            .Refresh()
        End With
    End Sub

    Public Sub SetStatusBar()
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
    End Sub

    Public Sub ResetStatusBar()
        With frmMain
            .pnlStatus.Visible = False
            .pnlStatus2.Visible = False
            .ProgressBar1.Visible = False
            .ProgressBar1.Value = 0
            .ProgressBar1.Maximum = 100
        End With
    End Sub

    Public Sub HideStatusBar()
        With frmMain
            .pnlStatus2.Visible = False
            .ProgressBar1.Visible = False
            .ProgressBar1.Value = 0
            .Refresh()
        End With
    End Sub

#End Region

End Module
