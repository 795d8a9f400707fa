' Moves settings between on-screen fields and the shared RadioData and alignment structures, and
' switches menus to match connection and data state. Load routines turn stored bytes into display
' units (percent of PotSteps, and milliseconds or seconds from 1/32-second counts), and Commit
' routines convert back, clamping to a byte. Connection changes go through DisableMenusNoComm or
' EnableMenus_wComm, while file open and radio read call EnableMenus with the sender's name to
' pick which items come on. The factory reset writes defaults to the radio, then reloads every
' tuning page with the loading flag set. Option Compare Text makes string comparisons here, such
' as the model-name prefix match and the Select Case on sender names, case-insensitive.
Option Compare Text
#Region "Imports"
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Management
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender is read late-bound, so any control with a Text property works; CommitMainFormData
    ''' passes rtbAnalogCustID here, so the same handler stores the analog customer ID.
    ''' </summary>
    Private Sub rtbDMRCustID_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbDMRCustID.Leave
        ' RTrim drops trailing spaces only, so leading spaces are kept in EECust.
        RadioData.UserPrefs.EECust = RTrim(eventSender.Text)

    End Sub
    ''' <summary>
    ''' Validates the field being tuned, copies both two-tone deviations into the alignment data,
    ''' then converts the four delay and timing fields to 1/32-second counts and writes the rounded
    ''' value back to each box. Always returns True.
    ''' </summary>
    Private Function CommitDTMFData() As Boolean
        Dim tmpInt As Short
        ' NowTuning picks the one field whose range is checked; if it fails CompareMinMaxRTB, the
        ' box is restored to OldValue before the conversions below read it.
        Select Case NowTuning
            Case Is = 32  'sidetone level
                If Not CompareMinMaxRTB(rtbSidetoneLvl) Then
                    rtbSidetoneLvl.Text = OldValue
                End If
            Case Is = 33  'start delay
                If Not CompareMinMaxRTB(rtb2ToneStartDly) Then
                    rtb2ToneStartDly.Text = OldValue
                End If
            Case Is = 34  'start delay
                If Not CompareMinMaxRTB(rtbDTMFStartDly) Then
                    rtbDTMFStartDly.Text = OldValue
                End If
            Case Is = 35  'Dtmf on time
                If Not CompareMinMaxRTB(rtbDTMFOnTime) Then
                    rtbDTMFOnTime.Text = OldValue
                End If
            Case Is = 36  'dtmf off time
                If Not CompareMinMaxRTB(rtbDTMFOffTime) Then
                    rtbDTMFOffTime.Text = OldValue
                End If
        End Select

        ' CByte needs numeric text from 0 to 255, or the conversion throws.
        currAlignmentData.WDTMFDEV = CByte(rtb2toneWBDev.Text)
        currAlignmentData.NDTMFDEV = CByte(rtb2toneNBDev.Text)

        '----User Prefs---
        '2Tone Start Delay
        tmpInt = Fix(CInt(Val(rtb2ToneStartDly.Text) / 1000 * 32))
        ' A byte holds at most 255 counts, which is 7968 ms.
        If tmpInt > 255 Then tmpInt = 255
        RadioData.UserPrefs.TwoToneDel = CByte(tmpInt)
        rtb2ToneStartDly.Text = CStr(Int(RadioData.UserPrefs.TwoToneDel / 32 * 1000))
        rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center

        'DTMF Start Delay
        tmpInt = Fix(CShort(Val(rtbDTMFStartDly.Text) / 1000 * 32))
        If tmpInt > 255 Then tmpInt = 255
        RadioData.UserPrefs.DtmfDel = CByte(tmpInt)
        ' "7960" is converted to a number for this comparison, so it is numeric. Only a count of
        ' 255 (7968 ms) exceeds it and is shown as a round 8000; the two-tone delay above has no
        ' such cap and shows 7968.
        If Int(RadioData.UserPrefs.DtmfDel / 32 * 1000) > "7960" Then
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = CStr(Int(RadioData.UserPrefs.DtmfDel / 32 * 1000))
        End If
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        'DTMF On Time
        tmpInt = Fix(CShort(Val(rtbDTMFOnTime.Text) / 1000 * 32))
        If tmpInt > 255 Then tmpInt = 255
        RadioData.UserPrefs.DtmfOn = CByte(tmpInt)
        If Int(RadioData.UserPrefs.DtmfOn / 32 * 1000) > "7960" Then
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = CStr(Int(RadioData.UserPrefs.DtmfOn / 32 * 1000))
        End If
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center

        'DTMF Off Time
        tmpInt = Fix(CShort(Val(rtbDTMFOffTime.Text) / 1000 * 32))
        If tmpInt > 255 Then tmpInt = 255
        RadioData.UserPrefs.DtmfOff = CByte(tmpInt)
        If Int(RadioData.UserPrefs.DtmfOff / 32 * 1000) > "7960" Then
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = CStr(Int(RadioData.UserPrefs.DtmfOff / 32 * 1000))
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        Return True

    End Function
    ''' <summary>
    ''' Asks first, then locks the navigation and exit controls so nothing else can run while
    ''' defaults are restored and sent to the radio.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim ans As MsgBoxResult = MsgBox("Are you sure you want to reset all radio alignment values to the factory settings?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Reset to Factory Alignment")
        ' Brings the form back in front after the message box closes.
        BringToFront()
        If ans = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        flpSelect.Enabled = False
        lblSelect.Enabled = False
        cmdExit.Enabled = False
        cmdReset.Enabled = False

        ' Defaults are restored first so that the four Program calls below send the default
        ' values, in frequency, deviation, misc, power order.
        TuningComm.RestoreAlignmentsToDefaults()
        TuningComm.ProgramFrequencyData()
        TuningComm.ProgramDeviationData()
        TuningComm.ProgramMiscData()
        TuningComm.ProgramPowerData()

        ' The loading flag stays True only while every tuning page is refilled from the reset
        ' data, then is cleared before the controls are unlocked.
        loading = True
        LoadFreqData()
        LoadToneData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()
        loading = False

        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdExit.Enabled = True
        cmdReset.Enabled = True
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Marks the link as down and clears Connected. What else changes depends on the mode: tuning
    ''' is cancelled and closed, terminal mode is left as is, and otherwise the Edit and Radio menus
    ''' are disabled with any open drop-down closed.
    ''' </summary>
    Public Sub DisableMenusNoComm()
        lblComStatus.Text = "Dis-Connected"
        Connected = False
        lblComStatus.ForeColor = Color.Red

        'Set Radio terminal Shortcut Key
        mradioTerminal.ShortcutKeys = Keys.None

        If mTuneRadio.Checked Then
            ' Tuning is cancelled before its buttons are disabled and Exit is clicked, so the
            ' tuning session is shut down rather than left half-open.
            cmdCancel_Click(New Object(), New EventArgs())
            _cmdTune_1.Enabled = False
            _cmdTune_3.Enabled = False
            _cmdTune_4.Enabled = False
            _cmdTune_5.Enabled = False
            _cmdTune_7.Enabled = False
            cmdReset.Enabled = False
            cmdExit.PerformClick()
        ElseIf mradioTerminal.Checked Then
        Else
            _menuEdit_0.Enabled = False
            _menuEdit_0.HideDropDown()
            _menuRadio_0.Enabled = False
            _menuRadio_0.HideDropDown()
        End If

        ' The messages screen, when the flag says it is open, is redrawn to show the new
        ' connection state.
        If _frmMessages = True Then
            frmMessages.Set_Screen()
        End If


    End Sub
    ''' <summary>
    ''' Mirror of DisableMenusNoComm for a link that has come up.
    ''' </summary>
    Public Sub EnableMenus_wComm()
        lblComStatus.Text = "Connected"
        Connected = True
        lblComStatus.ForeColor = Color.Black
        lblComStatus.Refresh()

        'Set Radio terminal Shortcut Key
        mradioTerminal.ShortcutKeys = Keys.Control + Keys.Shift + Keys.Back + Keys.LButton


        If mTuneRadio.Checked Then
            _cmdTune_1.Enabled = True
            _cmdTune_3.Enabled = True
            _cmdTune_4.Enabled = True
            _cmdTune_5.Enabled = True
            _cmdTune_7.Enabled = True
            cmdReset.Enabled = True
        ElseIf mradioTerminal.Checked Then


            rtbTerminal.Focus()
        Else


            ' The Edit menu is set False here and True a few lines below, so it ends up enabled.
            _menuEdit_0.Enabled = False
            _menuRadio_0.Enabled = True
            mradioRead.Enabled = True
            tsmDMR_Firmware.Enabled = True
            tsmradioFirmware.Enabled = False


            _menuEdit_0.Enabled = True
            mTuneRadio.Enabled = True
            ' Program stays off while WaitForModel is set, so the radio cannot be written before
            ' its model is known.
            If WaitForModel = False Then
                mradioProgram.Enabled = True
            End If
        End If
        If _frmMessages = True Then
            MsgBox("Radio must be read before any messages should be recorded.", MsgBoxStyle.Exclamation, "Warning!")
            frmMessages.Set_Screen()
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Public Sub DisableMenus()
        _menuFile_0.Enabled = False
        _menuEdit_0.Enabled = False
        _menuRadio_0.Enabled = False
    End Sub
    ''' <summary>
    ''' Sending_Name selects the branch: "mfileOpen" and "mradioRead" turn on the file, edit and
    ''' table items, and any other name, including the empty default from LoadAnalogMainFormData,
    ''' only opens the top menus by connection state. The firmware and status lines after the Select
    ''' run in every branch and set the final firmware menu state.
    ''' </summary>
    Public Sub EnableMenus(ByVal Sending_Name As String)
        'Called when file is open after init or before read or after after file opened.
        Select Case Sending_Name
            Case Is = "mfileOpen"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                cmdAnalogFreqTone.Enabled = True
                mEdit_Frequency.Enabled = True
                mEditMessages.Enabled = True
                tsmGlobalOpt.Enabled = True
                tsmLive.Enabled = True
                tsmSenseClosed.Enabled = True
                tsmSenseOpened.Enabled = True
                tsmMessage1.Enabled = True
                tsmMessage2.Enabled = True
                tsmMessage3.Enabled = True
                tsmMessage4.Enabled = True

                mRadioID.Enabled = True
                mFrequency_Table.Enabled = True
                tsmSelcall_Table.Enabled = True

                ' After a file open, Program is offered only while a radio is connected.
                If Connected = True Then
                    mradioProgram.Enabled = True
                End If

            Case Is = "mradioRead"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                cmdAnalogFreqTone.Enabled = True
                mEdit_Frequency.Enabled = True
                mEditMessages.Enabled = True
                tsmGlobalOpt.Enabled = True
                tsmLive.Enabled = True
                tsmSenseClosed.Enabled = True
                tsmSenseOpened.Enabled = True
                tsmMessage1.Enabled = True
                tsmMessage2.Enabled = True
                tsmMessage3.Enabled = True
                tsmMessage4.Enabled = True

                mRadioID.Enabled = True
                mFrequency_Table.Enabled = True
                tsmSelcall_Table.Enabled = True
                ' After a read, programming and the firmware and Edit menus wait until the model
                ' is known.
                If WaitForModel = False Then
                    mradioProgram.Enabled = True

                    If NXDN_model = True Then
                        tsmNXDN_Firmware.Enabled = True
                    ElseIf DMR_model = True Then
                        tsmDMR_Firmware.Enabled = True
                    End If

                    _menuEdit_0.Enabled = True
                End If
                mradioTerminal.Enabled = True
            Case Else
                _menuFile_0.Enabled = True
                If Connected = True Then
                    _menuRadio_0.Enabled = True
                    mTuneRadio.Enabled = True
                Else
                    _menuRadio_0.Enabled = False
                    mTuneRadio.Enabled = False

                End If
                _menuEdit_0.Enabled = True
        End Select


        ' Whatever a branch did, the DMR firmware item always ends up visible and enabled, and the
        ' standard and NXDN items end up hidden and disabled.
        tsmradioFirmware.Visible = False
        tsmNXDN_Firmware.Visible = False
        tsmradioFirmware.Enabled = False
        tsmNXDN_Firmware.Enabled = False
        tsmDMR_Firmware.Visible = True
        tsmDMR_Firmware.Enabled = True
        pnlStatus.Visible = False
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Rebuilds the receive frequency list: index 0 is "none", and index i shows table entry i-1
    ''' with its bandwidth tag.
    ''' </summary>
    Private Sub SetFrequencyTable()
        Dim ItemIndex, LastIndex As Integer
        ' The old selection is restored at the end, so it must still be a valid index (or -1)
        ' after the list has been rebuilt with N_Table_Freqs entries, or setting SelectedIndex
        ' throws.
        LastIndex = Hold.cmbRxFrqTable.SelectedIndex
        Hold.cmbRxFrqTable.Items.Clear()
        Hold.cmbRxFrqTable.Items.Add("none")

        For ItemIndex = 1 To N_Table_Freqs
            Hold.cmbRxFrqTable.Items.Add(dot_star_tag(RadioData.FreqTable(ItemIndex - 1), RadioData.BWTable(ItemIndex - 1) = True))
        Next
        'remove any lines past the table
        ItemIndex = Hold.cmbRxFrqTable.Items.Count - 1
        If ItemIndex > N_Table_Freqs Then
            Do
                Hold.cmbRxFrqTable.Items.RemoveAt(ItemIndex)
                ItemIndex = ItemIndex - 1
            Loop While ItemIndex > N_Table_Freqs
        End If
        Hold.cmbRxFrqTable.SelectedIndex = LastIndex
    End Sub

    ''' <summary>
    ''' Pulls every main-page field into UserPrefs. Each numeric box is first passed through its
    ''' Leave handler, then converted. Always returns True.
    ''' </summary>
    Public Function CommitMainFormData() As Boolean


        Dim tmpByte, ChanNum As Byte
        Dim tmpNum As Int32
        tmpByte = 0

        rtbDMRCustID_Leave(rtbAnalogCustID, New EventArgs())
        '--Speaker Volume---
        OldValue = ""
        rtb_Leave(rtbBattSvrSleepTm, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbSpkrVol, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbPreAnnounceTone, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbDelayMessagePlayback, New System.ComponentModel.CancelEventArgs())

        ' Percent becomes pot steps: 50 percent stores half of PotSteps, rounded by CShort.
        ' LoadAnalogMainFormData applies the reverse scaling.
        RadioData.UserPrefs.ProgVol = CByte(CShort((CShort(rtbSpkrVol.Text) * PotSteps) / 100))

        RadioData.UserPrefs.PreAnnounceToneEn = IIf(chkPreAnnounceToneEn.CheckState = CheckState.Checked, True, False)
        tmpNum = CInt((CShort(rtbPreAnnounceTone.Text) * PotSteps) / 100)
        RadioData.UserPrefs.BeepVol = tmpNum

        RadioData.UserPrefs.RecordPlayDelay = CByte(Val(rtbDelayMessagePlayback.Text))
        ' The combo index is stored directly, so list order must match the radio's repeat codes,
        ' with index 0 meaning one play.
        RadioData.UserPrefs.RecordPlayRepeats = CByte(cmbRecordPlayRepeats.SelectedIndex) '0 = x1........
        '---Interrupt mode
        RadioData.UserPrefs.RelayOp = IIf(chkRelayOp.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.MinimumRelayTime = CByte(Val(rtbMinimumRelayTime.Text))
        RadioData.UserPrefs.SensorOnMsgEn = IIf(chkSensorOnMsgEn.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.SensorOffMsgEn = IIf(chkSensorOffMsgEn.CheckState = CheckState.Checked, True, False)
        '---Weather
        RadioData.UserPrefs.WeatherAlertEn = IIf(chkWeatherAlertEn.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.WeatherAlertRelayEn = IIf(chkWeatherAlertRelayEn.CheckState = CheckState.Checked, True, False)
        ' The selected index is stored as the weather channel, so cmbWxFreq order must match the
        ' channel numbering.
        RadioData.UserPrefs.WeatherCh = CByte(cmbWxFreq.SelectedIndex)
        RadioData.UserPrefs.WeatherAlertTimeout = CByte(Val(rtbWeatherAlertTimeout.Text))
        '--general
        RadioData.UserPrefs.LowBatteryAlertEn = IIf(chkLowBatAlert.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.BatterySaverEn = IIf(chkBatterySaverEn.CheckState = CheckState.Checked, True, False)
        RadioData.UserPrefs.InterruptModeEn = chkInterruptModeEn.Checked
        RadioData.UserPrefs.Record_n_Play = chkRecord_n_Play.Checked

        RadioData.UserPrefs.PTTPROGMDENA = IIf(chkPTTProg.CheckState = CheckState.Checked, True, False)
        ' PSEB always follows the battery saver box, the same source as BatterySaverEn.
        RadioData.UserPrefs.PSEB = IIf(chkBatterySaverEn.CheckState = CheckState.Checked, True, False)  'same as Battery saver check above

        ' Seconds become 1/32-second counts: 2.5 s gives 80. Anything over 7.96 s is capped, and
        ' 7.96 * 32 = 254.72 rounds to 255. CSng in the other branch needs numeric text.
        If Val(rtbBattSvrSleepTm.Text) > Val("7.96") Then
            RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(Val("7.96") * 32)
        Else
            RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(CSng(rtbBattSvrSleepTm.Text) * 32)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Fills the main page from UserPrefs and ChanStruct and selects the model entry, then hands
    ''' FromWhere to EnableMenus and shows the analog panel.
    ''' </summary>
    Public Function LoadAnalogMainFormData(Optional ByVal FromWhere As String = "") As Boolean

        Dim ItemCount As Integer
        Dim tmpHold2 As String
        Dim TypeLen As Short
        Dim FirstPchar As Boolean
        FirstPchar = False

        ' Reading stays True from here until the model type has been selected.
        Reading = True

        '-------
        '-----Radio_info form labels---
        '-------
        TypeLen = CShort((RadioData.ChanStruct(0, 8) And &H70) \ 15)      'gives type for newer radios
        If TypeLen = 0 Or TypeLen = 2 Then
            VHFmodel = True
        Else
            VHFmodel = False
        End If

        '------
        '---Speaker Volume----
        '---
        rtbSpkrVol.Text = CStr(CShort((CShort(RadioData.UserPrefs.ProgVol) * 100) / PotSteps))
        rtbSpkrVol.SelectionAlignment = HorizontalAlignment.Center
        chkPreAnnounceToneEn.Checked = RadioData.UserPrefs.PreAnnounceToneEn
        rtbPreAnnounceTone.Text = CStr(CInt(RadioData.UserPrefs.BeepVol * 100 / PotSteps))
        rtbPreAnnounceTone.SelectionAlignment = HorizontalAlignment.Center

        rtbDelayMessagePlayback.Text = RadioData.UserPrefs.RecordPlayDelay.ToString
        rtbDelayMessagePlayback.SelectionAlignment = HorizontalAlignment.Center
        cmbRecordPlayRepeats.SelectedIndex = RadioData.UserPrefs.RecordPlayRepeats
        chkInterruptModeEn.Checked = RadioData.UserPrefs.InterruptModeEn
        chkRecord_n_Play.Checked = RadioData.UserPrefs.Record_n_Play

        chkRelayOp.Checked = RadioData.UserPrefs.RelayOp
        ' CheckedChanged fires only when the value changes, so each handler is called directly to
        ' bring dependent controls in line even when the box already had this state.
        chkRelayOp_CheckedChanged(chkRelayOp, New EventArgs())
        rtbMinimumRelayTime.Text = RadioData.UserPrefs.MinimumRelayTime.ToString
        rtbMinimumRelayTime.SelectionAlignment = HorizontalAlignment.Center
        chkSensorOnMsgEn.Checked = RadioData.UserPrefs.SensorOnMsgEn
        chkSensorOnMsgEn_CheckedChanged(chkSensorOnMsgEn, New EventArgs())
        chkSensorOffMsgEn.Checked = RadioData.UserPrefs.SensorOffMsgEn
        chkSensorOffMsgEn_CheckedChanged(chkSensorOffMsgEn, New EventArgs())

        chkWeatherAlertRelayEn.Checked = RadioData.UserPrefs.WeatherAlertRelayEn
        ' A stored &HFF is shown as list entry 7; any other value is used as the index itself.
        If RadioData.UserPrefs.WeatherCh = &HFF Then
            cmbWxFreq.SelectedIndex = 7
        Else
            cmbWxFreq.SelectedIndex = RadioData.UserPrefs.WeatherCh        'first element =0
        End If

        rtbWeatherAlertTimeout.Text = RadioData.UserPrefs.WeatherAlertTimeout.ToString

        chkLowBatAlert.Checked = RadioData.UserPrefs.LowBatteryAlertEn
        chkBatterySaverEn.Checked = RadioData.UserPrefs.BatterySaverEn
        ' Called directly for the same reason as the CheckedChanged calls above.
        chkBatterySaverEn_click(chkBatterySaverEn, New EventArgs())
        '-------------------------------------------------------------
        '------------let's type radio right here.---------------------
        '-----IF any type has been read then I already got in type string above in type, just need index.

        cmbAnalogType.SelectedIndex = 0 'just to get started - im in this proc already.

        ' Each type entry is compared on its first Len(ModelName) characters, without regard to
        ' case. The first match is selected and recorded in cmbTypeLastIndex; with no match, entry
        ' 0 stays selected.
        TypeLen = CShort(Len(ModelName))
        For ItemCount = 0 To cmbAnalogType.Items.Count - 1
            If Strings.Left(CStr(cmbAnalogType.Items(ItemCount)), TypeLen) = ModelName Then
                ModelDescription = CStr(cmbAnalogType.Items(ItemCount))
                cmbAnalogType.SelectedIndex = ItemCount
                cmbTypeLastIndex = cmbAnalogType.SelectedIndex
                Exit For
            End If
        Next
        Reading = False


        'Customer id name
        rtbAnalogCustID.Text = RadioData.UserPrefs.EECust

        chkPTTProg.CheckState = IIf(RadioData.UserPrefs.PTTPROGMDENA, CheckState.Checked, CheckState.Unchecked)
        tmpHold2 = CStr(RadioData.UserPrefs.PWRSTRBOFFTIM / 32)

        ' The stored byte tops out at 255/32 = 7.96875, so 255 is the only value shown as 8.
        If CDbl(tmpHold2) >= 7.96 Then
            rtbBattSvrSleepTm.Text = "8"
        Else
            ' The value is rounded to two places, e.g. 80 gives
            ' 2.5.
            rtbBattSvrSleepTm.Text = Math.Round(CDbl(RadioData.UserPrefs.PWRSTRBOFFTIM / 32), 2)
        End If
        rtbBattSvrSleepTm.SelectionAlignment = HorizontalAlignment.Center

        ' Same 1/32-second conversion as the sleep time above, with a count of 255 shown as 8.
        tmpHold2 = CStr(RadioData.UserPrefs.PwrStrobActiveDelay / 32)
        If CDbl(tmpHold2) >= 7.96 Then
            rtbBattSvrDelayTm.Text = "8"
        Else
            rtbBattSvrDelayTm.Text = Math.Round(CDbl(RadioData.UserPrefs.PwrStrobActiveDelay / 32), 2)
        End If
        rtbBattSvrDelayTm.SelectionAlignment = HorizontalAlignment.Center

        ' Both firmware items are hidden here, but EnableMenus below makes the DMR item visible
        ' and enabled again.
        tsmNXDN_Firmware.Visible = False
        tsmDMR_Firmware.Visible = False
        tsmSelcall_Table.Visible = True

        ' With the default empty FromWhere, EnableMenus takes its Case Else branch.
        EnableMenus(FromWhere)
        pnlAnalogMain.Visible = True
        rtbAnalogCustID.Focus()
        Me.Refresh()
        Return True
    End Function

End Class
