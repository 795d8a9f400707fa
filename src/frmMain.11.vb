Option Compare Text

Imports System
Imports System.IO.Ports
Imports System.Math
Imports System.Convert

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'converted from private to public
    Public WithEvents chkBatterySaverEn As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Read on both paths: it sets flag bit 128 when unchecked in DMR mode, and sets PTTPROGMDENA
    ''' directly otherwise.
    ''' </summary>
    Public WithEvents chkPTTProg As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns True when every field was assigned and False when any conversion or control access
    ''' raised an error. On False, RadioData keeps whatever fields were assigned before the failure.
    ''' </summary>
    Public Function CommitDMRFormData2RadioData() As Boolean
        ' Sends errors to L0, for example CInt on non-numeric ID text or CByte on a value above
        ' 255.
        On Error GoTo L0
        ' i is never changed, so only channel 0 of ChanStruct is written.
        Dim i As Byte = 0
        If Globals.DMR_Programmer Then
            ' Runs the customer ID box's Leave handler first, so whatever that handler does to the
            ' text happens before EECust reads it below, even if the user never left the box.
            rtbDMRCustID_Leave(rtbDMRCustID, New System.EventArgs())
            ' Flags is cleared so no bit from an earlier commit survives, then bits are ORed in.
            ' Most bits are set when their box is unchecked, but 512 and 2048 are set when
            ' checked. For example, only Sense Closed unchecked plus Legacy checked gives 1 Or 512
            ' = 513.
            Types.RadioData.DMRPrefs.Flags = 0
            If Not chkSenseClosedEn.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 1
            End If
            If Not chkSenseOpenedEn.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 2
            End If
            If Not chkInterruptModeEn.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 64
            End If
            If Not chkPTTProg.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 128
            End If
            If Not chkHearAllEnabled.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 256
            End If
            If chkLegacy.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 512
            End If
            If Not chkBatteryEnable.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 1024
            End If
            If chkAllCallDisable.Checked Then
                Types.RadioData.DMRPrefs.Flags = Types.RadioData.DMRPrefs.Flags Or 2048
            End If
            ' Val reads non-numeric text as 0, and CByte raises an error above 255, which leads to
            ' L0.
            Types.RadioData.DMRPrefs.MinRelayTime = CByte(Val(rtbMinimumRelayTime.Text))
            Types.RadioData.DMRPrefs.EECust = rtbDMRCustID.Text
            ' Stored as list index plus 5, so the first entry maps to 5; every PreAnnToneLevel
            ' below uses the same offset.
            Types.RadioData.DMRPrefs.SpeakerVolume = CByte(cbSpkrVol.SelectedIndex + 5)
            ' Slot 0 is the live slot, and slots 3 to 6 are messages 1 to 4. Slots 1 and 2 (sensor
            ' closed and opened) only get tone, replay, delay and relay values; their squelch,
            ' color code and IDs are not touched here.
            Types.RadioData.DMRPrefs.RxSqMode(0) = cmbLiveSQtype.SelectedIndex
            Types.RadioData.DMRPrefs.RxColorCode(0) = cmbLiveColorCode.SelectedIndex
            ' An empty box is written back as "0", so CInt succeeds and the form shows the value
            ' that was stored.
            If rtbLiveUnitID.Text = "" Then
                rtbLiveUnitID.Text = CStr(0)
            End If
            Types.RadioData.DMRPrefs.UnitID(0) = CInt(rtbLiveUnitID.Text)
            If rtbLiveGroupID.Text = "" Then
                rtbLiveGroupID.Text = CStr(0)
            End If
            ' "All Call" stores 16777215, which is 2^24 - 1, the largest 24-bit value; any other
            ' text must parse as an integer or control goes to L0.
            If rtbLiveGroupID.Text = "All Call" Then
                Types.RadioData.DMRPrefs.GroupID(0) = 16777215
            Else
                Types.RadioData.DMRPrefs.GroupID(0) = CInt(rtbLiveGroupID.Text)
            End If
            Types.RadioData.DMRPrefs.PreAnnToneTime(0) = cbLivePATime.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(0) = cbLivePAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(0) = cbLivePAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(0) = cbLiveNumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(0) = cbLiveReplayDelay.SelectedIndex
            ' CByte of CheckState gives 0 for unchecked, 1 for checked and 2 for indeterminate.
            Types.RadioData.DMRPrefs.RelayEnable(0) = CByte(chkLiveUseRelay.CheckState)
            Types.RadioData.DMRPrefs.PreAnnToneTime(1) = cbSenseClosedPA.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(1) = cbSenseClosedPAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(1) = cbSenseClosedPAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(1) = cbSenseClosedNumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(1) = cbSenseClosedReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(1) = CByte(chkSenseClosedUseRelay.CheckState)
            Types.RadioData.DMRPrefs.PreAnnToneTime(2) = cbSenseOpenedPA.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(2) = cbSenseOpenedPAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(2) = cbSenseOpenedPAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(2) = cbSenseOpenedNumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(2) = cbSenseOpenedReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(2) = CByte(chkSenseOpenedUseRelay.CheckState)
            ' An enabled message stores the squelch list index plus one (index 2 gives 3), and a
            ' disabled message stores 4. The same pattern repeats for slots 4 to 6.
            If chkMessage_1_En.Checked Then
                Types.RadioData.DMRPrefs.RxSqMode(3) = cbMessage1SqType.SelectedIndex + 1
            Else
                Types.RadioData.DMRPrefs.RxSqMode(3) = 4
            End If
            Types.RadioData.DMRPrefs.RxColorCode(3) = cmbMessage1_ColorCode.SelectedIndex
            If rtbMessage1UnitID.Text = "" Then
                rtbMessage1UnitID.Text = CStr(0)
            End If
            Types.RadioData.DMRPrefs.UnitID(3) = CInt(rtbMessage1UnitID.Text)
            If rtbMessage1GroupID.Text = "" Then
                rtbMessage1GroupID.Text = CStr(0)
            End If
            If rtbMessage1GroupID.Text = "All Call" Then
                Types.RadioData.DMRPrefs.GroupID(3) = 16777215
            Else
                Types.RadioData.DMRPrefs.GroupID(3) = CInt(rtbMessage1GroupID.Text)
            End If
            Types.RadioData.DMRPrefs.PreAnnToneTime(3) = cbMessage1PATime.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(3) = cbMessage1PAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(3) = cbMessage1PAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(3) = cbMessage1NumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(3) = cbMessage1ReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(3) = CByte(chkMessage1UseRelay.CheckState)
            If chkMessage_2_En.Checked Then
                Types.RadioData.DMRPrefs.RxSqMode(4) = cbMessage2SqType.SelectedIndex + 1
            Else
                Types.RadioData.DMRPrefs.RxSqMode(4) = 4
            End If
            Types.RadioData.DMRPrefs.RxColorCode(4) = cmbMessage2_ColorCode.SelectedIndex
            If rtbMessage2UnitID.Text = "" Then
                rtbMessage2UnitID.Text = CStr(0)
            End If
            Types.RadioData.DMRPrefs.UnitID(4) = CInt(rtbMessage2UnitID.Text)
            If rtbMessage2GroupID.Text = "" Then
                rtbMessage2GroupID.Text = CStr(0)
            End If
            If rtbMessage2GroupID.Text = "All Call" Then
                Types.RadioData.DMRPrefs.GroupID(4) = 16777215
            Else
                Types.RadioData.DMRPrefs.GroupID(4) = CInt(rtbMessage2GroupID.Text)
            End If
            Types.RadioData.DMRPrefs.PreAnnToneTime(4) = cbMessage2PATime.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(4) = cbMessage2PAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(4) = cbMessage2PAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(4) = cbMessage2NumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(4) = cbMessage2ReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(4) = CByte(chkMessage2UseRelay.CheckState)
            If chkMessage_3_En.Checked Then
                Types.RadioData.DMRPrefs.RxSqMode(5) = cbMessage3SqType.SelectedIndex + 1
            Else
                Types.RadioData.DMRPrefs.RxSqMode(5) = 4
            End If
            Types.RadioData.DMRPrefs.RxColorCode(5) = cmbMessage3_ColorCode.SelectedIndex
            If rtbMessage3UnitID.Text = "" Then
                rtbMessage3UnitID.Text = CStr(0)
            End If
            Types.RadioData.DMRPrefs.UnitID(5) = CInt(rtbMessage3UnitID.Text)
            If rtbMessage3GroupID.Text = "" Then
                rtbMessage3GroupID.Text = CStr(0)
            End If
            If rtbMessage3GroupID.Text = "All Call" Then
                Types.RadioData.DMRPrefs.GroupID(5) = 16777215
            Else
                Types.RadioData.DMRPrefs.GroupID(5) = CInt(rtbMessage3GroupID.Text)
            End If
            Types.RadioData.DMRPrefs.PreAnnToneTime(5) = cbMessage3PATime.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(5) = cbMessage3PAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(5) = cbMessage3PAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(5) = cbMessage3NumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(5) = cbMessage3ReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(5) = CByte(chkMessage3UseRelay.CheckState)
            If chkMessage_4_En.Checked Then
                Types.RadioData.DMRPrefs.RxSqMode(6) = cbMessage4SqType.SelectedIndex + 1
            Else
                Types.RadioData.DMRPrefs.RxSqMode(6) = 4
            End If
            Types.RadioData.DMRPrefs.RxColorCode(6) = cmbMessage4_ColorCode.SelectedIndex
            If rtbMessage4UnitID.Text = "" Then
                rtbMessage4UnitID.Text = CStr(0)
            End If
            Types.RadioData.DMRPrefs.UnitID(6) = CInt(rtbMessage4UnitID.Text)
            If rtbMessage4GroupID.Text = "" Then
                rtbMessage4GroupID.Text = CStr(0)
            End If
            If rtbMessage4GroupID.Text = "All Call" Then
                Types.RadioData.DMRPrefs.GroupID(6) = 16777215
            Else
                Types.RadioData.DMRPrefs.GroupID(6) = CInt(rtbMessage4GroupID.Text)
            End If
            Types.RadioData.DMRPrefs.PreAnnToneTime(6) = cbMessage4PATime.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneFreq(6) = cbMessage4PAfreq.SelectedIndex
            Types.RadioData.DMRPrefs.PreAnnToneLevel(6) = cbMessage4PAvol.SelectedIndex + 5
            Types.RadioData.DMRPrefs.Replay(6) = cbMessage4NumberOfReplays.SelectedIndex
            Types.RadioData.DMRPrefs.RecNPlayDelay(6) = cbMessage4ReplayDelay.SelectedIndex
            Types.RadioData.DMRPrefs.RelayEnable(6) = CByte(chkMessage4UseRelay.CheckState)
            ' Sets the result and clears the error handler before leaving, so the non-DMR code
            ' below never runs in DMR mode.
            CommitDMRFormData2RadioData = True
            On Error GoTo 0
            Exit Function
        End If
        ' OldValue is cleared before each rtb_Leave call, so no call sees a value left over from
        ' the one before.
        Globals.OldValue = ""
        rtb_Leave(rtbBattSvrSleepTm, New System.ComponentModel.CancelEventArgs())
        Globals.OldValue = ""
        rtb_Leave(My.Forms.Hold.rtbResetTime, New System.ComponentModel.CancelEventArgs())
        Globals.OldValue = ""
        ' The speaker volume combo is passed through the same rtb_Leave path as the text boxes.
        rtb_Leave(cbSpkrVol, New System.ComponentModel.CancelEventArgs())
        Globals.OldValue = ""
        Globals.OldValue = ""
        Globals.OldValue = ""
        rtb_Leave(My.Forms.Hold.rtbCALLTONEDuration, New System.ComponentModel.CancelEventArgs(False))
        ' Scales the volume text, read as a percentage, to PotSteps and rounds the result.
        ' Math.Round rounds halves to even, so 50 with 63 steps gives 31.5, which becomes 32.
        ' Non-numeric text makes CShort fail and sends control to L0.
        Dim j As Integer = CInt(Math.Round(CShort(cbSpkrVol.Text) * Globals.PotSteps / 100))
        ' ProgVol and BeepVol always receive the same scaled value.
        Types.RadioData.UserPrefs.ProgVol = CByte(j)
        Types.RadioData.UserPrefs.BeepVol = CByte(j)
        ' Uses the same Sense Closed box as DMR flag bit 1, but here a checked box means enabled,
        ' with no inversion.
        Types.RadioData.UserPrefs.SensorOnMsgEn = CBool(IIf(chkSenseClosedEn.CheckState = CheckState.Checked, True, False))
        Types.RadioData.UserPrefs.WeatherAlertEn = CBool(IIf(chkWeatherAlertEn.CheckState = CheckState.Checked, True, False))
        Types.RadioData.UserPrefs.WeatherAlertRelayEn = CBool(IIf(chkWeatherAlertRelayEn.CheckState = CheckState.Checked, True, False))
        ' The list index is stored directly as the weather channel number.
        Types.RadioData.UserPrefs.WeatherCh = CByte(cmbWxFreq.SelectedIndex)
        Types.RadioData.UserPrefs.WeatherAlertTimeout = CByte(Val(rtbWeatherAlertTimeout.Text))
        Types.RadioData.UserPrefs.LowBatteryAlertEn = CBool(IIf(chkLowBatAlert.CheckState = CheckState.Checked, True, False))
        Types.RadioData.UserPrefs.BatterySaverEn = CBool(IIf(chkBatterySaverEn.CheckState = CheckState.Checked, True, False))
        ' Index 0 leaves channel 0's frequency bytes unchanged; any other index selects table
        ' entry index - 1.
        If My.Forms.Hold.cmbRxFrqTable.SelectedIndex <> 0 Then
            If Globals.VHFmodel Then
                ' The table entry is padded to four digits and split into two pairs, each passed
                ' through BinToBcd. For example, 525 becomes "0525", giving pairs 05 and 25.
                Types.RadioData.ChanStruct(i, 0) = Types.BinToBcd(CByte(Strings.Left(Format(Globals.VHF_Freq_Table(My.Forms.Hold.cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Types.RadioData.ChanStruct(i, 1) = Types.BinToBcd(CByte(Strings.Right(Format(Globals.VHF_Freq_Table(My.Forms.Hold.cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            Else
                Types.RadioData.ChanStruct(i, 0) = Types.BinToBcd(CByte(Strings.Left(Format(Globals.UHF_Freq_Table(My.Forms.Hold.cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Types.RadioData.ChanStruct(i, 1) = Types.BinToBcd(CByte(Strings.Right(Format(Globals.UHF_Freq_Table(My.Forms.Hold.cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            End If
            ' Bytes 2 and 3 copy bytes 0 and 1, so both byte pairs hold the same frequency.
            Types.RadioData.ChanStruct(i, 2) = Types.RadioData.ChanStruct(i, 0)
            Types.RadioData.ChanStruct(i, 3) = Types.RadioData.ChanStruct(i, 1)
        End If
        ' Indexes above 51 are turned into a code by DQCCodeFromIndex and split into a high and a
        ' low byte; 291 gives 1 and 35. Lower indexes store 0 as the high byte and the BCD of the
        ' index as the low byte.
        j = My.Forms.Hold.cmbRxScc.SelectedIndex
        If j > 51 Then
            j = DQCCodeFromIndex(CShort(j))
            Types.RadioData.ChanStruct(i, 4) = CByte(Fix(j / 256) And 255)
            Types.RadioData.ChanStruct(i, 5) = CByte(j And 255)
        Else
            Types.RadioData.ChanStruct(i, 4) = 0
            Types.RadioData.ChanStruct(i, 5) = Types.BinToBcd(CByte(j))
        End If
        ' Bit 64 is ORed into byte 4 after either branch, so it sits on top of the DQC high byte
        ' or on top of 0.
        If My.Forms.Hold.chkQCDecodePol.CheckState = CheckState.Checked Then
            Types.RadioData.ChanStruct(i, 4) = CByte(Types.RadioData.ChanStruct(i, 4) Or 64)
        End If
        Types.RadioData.UserPrefs.RXBEEPENA = CBool(IIf(My.Forms.Hold.chkRxRogerBeep.CheckState = CheckState.Checked, True, False))
        Types.RadioData.UserPrefs.TXBEEPENA = CBool(IIf(My.Forms.Hold.chkTXBeepEnable.CheckState = CheckState.Checked, True, False))
        Types.RadioData.UserPrefs.AUTOTURNOFF = CBool(IIf(My.Forms.Hold.chkAutoTurnOff.CheckState = CheckState.Checked, True, False))
        ' CALLTONE is True unless the disable radio button is selected.
        Types.RadioData.UserPrefs.CALLTONE = CBool(IIf(My.Forms.Hold.rbSendCallToneDis.Checked, False, True))
        Types.RadioData.UserPrefs.CALLTONELevel = CBool(IIf(My.Forms.Hold.rbSendCallToneHigh.Checked, True, False))
        ' The duration is stored as text times 16: "2.5" gives 40. Values above about 15.9
        ' overflow CByte and send control to L0.
        Types.RadioData.UserPrefs.RecordPlayRepeats = CByte(CSng(My.Forms.Hold.rtbCALLTONEDuration.Text) * 16)
        Types.RadioData.UserPrefs.PTTPROGMDENA = CBool(IIf(chkPTTProg.CheckState = CheckState.Checked, True, False))
        ' PSEB mirrors BatterySaverEn, which is set above from the same checkbox.
        Types.RadioData.UserPrefs.PSEB = CBool(IIf(chkBatterySaverEn.CheckState = CheckState.Checked, True, False))
        ' The sleep time is capped at 7.96. At the cap, 7.96 * 32 = 254.72, which CByte rounds to
        ' 255; below it, "1.5" gives 48. Non-numeric text passes the Val test as 0 but then makes
        ' CSng fail, leading to L0.
        If Val(rtbBattSvrSleepTm.Text) > Val("7.96") Then
            Types.RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(Val("7.96") * 32)
        Else
            Types.RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(CSng(rtbBattSvrSleepTm.Text) * 32)
        End If
        ' The reset time text must be a whole number from 0 to 255, or control goes to L0.
        Types.RadioData.UserPrefs.InbandDecodeResetTime = CByte(My.Forms.Hold.rtbResetTime.Text)
        Return True
' The handler is cleared before returning False, so an error after this point is not caught here.
' Fields assigned before the failure keep their new values.
L0:
        On Error GoTo 0
        Return False
    End Function
End Class
