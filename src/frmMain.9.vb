' Loads the settings held in RadioData into the main form's controls, choosing one of two layouts
' by DMR_Programmer. In the DMR_Programmer branch the per-slot DMRPrefs arrays are read by index:
' 0 feeds the Live controls, 1 and 2 the SenseClosed and SenseOpened controls, and 3 to 6 the
' Message1 to Message4 controls. That branch also reads the Flags bits, serial numbers and
' ReadOnlys frequency limits, and writes some clamped values back into RadioData. The other branch
' fills UserPrefs values into this form and the Hold form, picks the model entry in cmbDMRType,
' works out the battery saver and call tone states, and then calls EnableMenus. Option Compare
' Text makes the String comparisons here case-insensitive, including the model prefix match.
Option Compare Text

Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FromWhere is used only in the non-DMR_Programmer branch, where it is passed to EnableMenus.
    ''' Both branches return True, so a caller sees a failure only as an exception, for example when
    ''' a stored value is larger than a combo box's item count and is assigned to SelectedIndex.
    ''' </summary>
    Function CommitRadioData2FormData(Optional FromWhere As String = "") As Boolean
        Dim i As Integer
        Dim l As Short
        Dim TurnOffFl As String
        ' Reading is raised before any control is touched. The non-DMR_Programmer branch lowers it
        ' again once the model combo is chosen, and the DMR_Programmer branch leaves it raised.
        Reading = True
        If DMR_Programmer = True Then
            If ModelName = "LM-700" Then
                ' The label text uses the label's AccessibleDescription as a fixed prefix, so only
                ' the model suffix differs between the two cases.
                lblDMRType.Text = lblDMRType.AccessibleDescription + "LM-700DMR Loudmouth Wireless PA speaker"
            Else
                lblDMRType.Text = lblDMRType.AccessibleDescription + "RIB-700DMR Loudmouth Wireless PA speaker"
            End If
            With RadioData
                rtbDMRCustID.Text = .DMRPrefs.EECust
                ' The Flags bits are read with mixed polarity. &H40, &H80, &H100 and &H400 show as
                ' checked when the bit is clear, while &H200 and &H800 show as checked when the
                ' bit is set. For example, Flags = &H240 unchecks chkInterruptModeEn and checks
                ' chkLegacy.
                chkInterruptModeEn.CheckState = IIf(.DMRPrefs.Flags And &H40, 0, 1)
                chkPTTProg.CheckState = IIf(.DMRPrefs.Flags And &H80, 0, 1)
                chkHearAllEnabled.CheckState = IIf(.DMRPrefs.Flags And &H100, 0, 1)
                chkLegacy.CheckState = IIf(.DMRPrefs.Flags And &H200, 1, 0)
                chkBatteryEnable.CheckState = IIf(.DMRPrefs.Flags And &H400, 0, 1)
                chkAllCallDisable.CheckState = IIf(.DMRPrefs.Flags And &H800, 1, 0)
                ' Levels below 5 are raised to 5 in RadioData itself, not only on screen, because
                ' the list starts at level 5 and the index is level - 5. A level of 7 selects
                ' index 2, and a stored 3 becomes 5 and selects index 0.
                If .DMRPrefs.SpeakerVolume < 5 Then .DMRPrefs.SpeakerVolume = 5
                cbSpkrVol.SelectedIndex = .DMRPrefs.SpeakerVolume - 5
                rtbMinimumRelayTime.Text = .DMRPrefs.MinRelayTime.ToString
                rtbMinimumRelayTime.SelectionAlignment = HorizontalAlignment.Center
                ' Slot 0 of each array is used directly as a SelectedIndex, so every stored value
                ' must lie below that combo's item count or the assignment throws.
                cmbLiveSQtype.SelectedIndex = .DMRPrefs.RxSqMode(0)
                cmbLiveColorCode.SelectedIndex = .DMRPrefs.RxColorCode(0)
                rtbLiveUnitID.Text = .DMRPrefs.UnitID(0).ToString
                rtbLiveUnitID.SelectionAlignment = HorizontalAlignment.Center
                ' A group ID of 0 leaves the group check box cleared. &HFFFFFF (16777215), the
                ' largest 24-bit value, is shown as the text All Call instead of digits, so the
                ' box can hold either form.
                If .DMRPrefs.GroupID(0) = 0 Then
                    chkLiveGroupID.Checked = False
                    rtbLiveGroupID.Text = .DMRPrefs.GroupID(0).ToString
                Else
                    chkLiveGroupID.Checked = True
                    If .DMRPrefs.GroupID(0) = 16777215 Then
                        rtbLiveGroupID.Text = "All Call"
                    Else
                        rtbLiveGroupID.Text = .DMRPrefs.GroupID(0).ToString
                    End If
                End If
                rtbLiveGroupID.SelectionAlignment = HorizontalAlignment.Center
                cbLivePATime.SelectedIndex = .DMRPrefs.PreAnnToneTime(0)
                cbLivePAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(0)
                If .DMRPrefs.PreAnnToneLevel(0) < 5 Then .DMRPrefs.PreAnnToneLevel(0) = 5
                cbLivePAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(0) - 5
                cbLiveNumberOfReplays.SelectedIndex = .DMRPrefs.Replay(0)
                cbLiveReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(0)
                ' RelayEnable is cast straight to CheckState, so 0 gives Unchecked, 1 gives
                ' Checked and 2 gives Indeterminate.
                chkLiveUseRelay.CheckState = CType(.DMRPrefs.RelayEnable(0), CheckState)

                'test PA enable
                chkSenseClosedEn.CheckState = IIf((.DMRPrefs.Flags And &H1) = 0, 1, 0)
                ' The handler is called explicitly because assigning a CheckState equal to the
                ' current one raises no CheckedChanged event. Without this call, the dependent
                ' controls could keep the enabled state left from an earlier load.
                chkSenseClosedEn_CheckedChanged(chkSenseClosedEn, New System.EventArgs)
                ' Slot 1 fills the SenseClosed controls the same way slot 0 fills the Live
                ' controls, with the same level clamp of 5.
                cbSenseClosedPA.SelectedIndex = .DMRPrefs.PreAnnToneTime(1)
                cbSenseClosedPAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(1)
                If .DMRPrefs.PreAnnToneLevel(1) < 5 Then .DMRPrefs.PreAnnToneLevel(1) = 5
                cbSenseClosedPAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(1) - 5
                cbSenseClosedNumberOfReplays.SelectedIndex = .DMRPrefs.Replay(1)
                cbSenseClosedReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(1)
                chkSenseClosedUseRelay.CheckState = CType(.DMRPrefs.RelayEnable(1), CheckState)

                'test PA enable
                chkSenseOpenedEn.CheckState = IIf((.DMRPrefs.Flags And &H2) = 0, 1, 0)
                ' Bit &H2 is read the same way as &H1, where a clear bit checks the box, and the
                ' handler is invoked directly for the same reason.
                chkSenseOpenedEn_CheckedChanged(chkSenseOpenedEn, New System.EventArgs)
                ' Slot 2 fills the SenseOpened controls in the same pattern.
                cbSenseOpenedPA.SelectedIndex = .DMRPrefs.PreAnnToneTime(2)
                cbSenseOpenedPAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(2)
                If .DMRPrefs.PreAnnToneLevel(2) < 5 Then .DMRPrefs.PreAnnToneLevel(2) = 5
                cbSenseOpenedPAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(2) - 5
                cbSenseOpenedNumberOfReplays.SelectedIndex = .DMRPrefs.Replay(2)
                cbSenseOpenedReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(2)
                chkSenseOpenedUseRelay.CheckState = CType(.DMRPrefs.RelayEnable(2), CheckState)

                ' newww     Message1      3
                If .DMRPrefs.RxSqMode(3) = 0 Then .DMRPrefs.RxSqMode(3) = 4
                If .DMRPrefs.RxSqMode(3) = 0 Then
                    tlpMessage1.Enabled = False
                    tlpMessage1_c.Enabled = False

                    chkMessage_1_En.Checked = True
                    lblMessage1UnitID.Enabled = False
                    cbMessage1SqType.SelectedIndex = 3
                Else
                    ' A stored mode of 0 was rewritten to 4 just above, so an unset slot shows as
                    ' disabled. Mode 1 enables the color code and forces the group check box off
                    ' and its box disabled, whatever GroupID holds. Mode 2 disables the color code
                    ' and enables the group box only for a non-zero GroupID. Mode 3 enables both,
                    ' using the same GroupID rule. The type combo index is mode - 1, so mode 3
                    ' selects index 2.
                    If .DMRPrefs.RxSqMode(3) = 1 Then
                        tlpMessage1.Enabled = True
                        tlpMessage1_c.Enabled = True
                        lblMessage1_ColorCode.Enabled = True
                        cmbMessage1_ColorCode.Enabled = True
                        chkMessage1GroupID.Checked = False
                        rtbMessage1GroupID.Enabled = False
                        chkMessage_1_En.Checked = True
                        cbMessage1SqType.SelectedIndex = .DMRPrefs.RxSqMode(3) - 1
                    ElseIf .DMRPrefs.RxSqMode(3) = 2 Then
                        tlpMessage1.Enabled = True
                        tlpMessage1_c.Enabled = True
                        lblMessage1_ColorCode.Enabled = False
                        cmbMessage1_ColorCode.Enabled = False
                        If .DMRPrefs.GroupID(3) = 0 Then
                            chkMessage1GroupID.Checked = False
                            rtbMessage1GroupID.Enabled = False
                        Else
                            chkMessage1GroupID.Checked = True
                            rtbMessage1GroupID.Enabled = True
                        End If
                        chkMessage_1_En.Checked = True
                        cbMessage1SqType.SelectedIndex = .DMRPrefs.RxSqMode(3) - 1
                    ElseIf .DMRPrefs.RxSqMode(3) = 3 Then
                        chkMessage_1_En.Checked = True
                        tlpMessage1.Enabled = True
                        tlpMessage1_c.Enabled = True
                        lblMessage1_ColorCode.Enabled = True
                        cmbMessage1_ColorCode.Enabled = True
                        If .DMRPrefs.GroupID(3) = 0 Then
                            chkMessage1GroupID.Checked = False
                            rtbMessage1GroupID.Enabled = False
                        Else
                            chkMessage1GroupID.Checked = True
                            rtbMessage1GroupID.Enabled = True
                        End If
                        cbMessage1SqType.SelectedIndex = .DMRPrefs.RxSqMode(3) - 1
                    ' Mode 4 has no entry in the type combo, so its text is blanked and the slot's
                    ' panels and unit label are disabled.
                    ElseIf .DMRPrefs.RxSqMode(3) = 4 Then
                        chkMessage_1_En.Checked = False
                        cbMessage1SqType.Text = ""
                        tlpMessage1.Enabled = False
                        tlpMessage1_c.Enabled = False
                        lblMessage1UnitID.Enabled = False
                        cbMessage1SqType.Text = ""
                    End If
                End If

                ' The color code, group and unit fields are filled whatever mode was chosen above,
                ' so a disabled slot still carries its stored values in the controls.
                cmbMessage1_ColorCode.SelectedIndex = .DMRPrefs.RxColorCode(3)
                If .DMRPrefs.GroupID(3) = 16777215 Then
                    rtbMessage1GroupID.Text = "All Call"
                Else
                    rtbMessage1GroupID.Text = .DMRPrefs.GroupID(3).ToString
                End If
                rtbMessage1GroupID.SelectionAlignment = HorizontalAlignment.Center
                rtbMessage1UnitID.Text = .DMRPrefs.UnitID(3).ToString
                rtbMessage1UnitID.SelectionAlignment = HorizontalAlignment.Center
                ' The handler is invoked directly after the group check box and its text are
                ' final, because CheckedChanged does not fire when Checked already had the
                ' assigned value.
                chkMessage1GroupID_CheckedChanged(chkMessage1GroupID, New System.EventArgs)
                cbMessage1PATime.SelectedIndex = .DMRPrefs.PreAnnToneTime(3)
                cbMessage1PAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(3)
                ' This uses the same clamp as the other pre-announcement levels: values below 5
                ' are stored back as 5, and the index is level - 5.
                If .DMRPrefs.PreAnnToneLevel(3) < 5 Then .DMRPrefs.PreAnnToneLevel(3) = 5
                cbMessage1PAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(3) - 5
                cbMessage1NumberOfReplays.SelectedIndex = .DMRPrefs.Replay(3)
                cbMessage1ReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(3)
                chkMessage1UseRelay.CheckState = CType(.DMRPrefs.RelayEnable(3), CheckState)

                ' newww     Message2      4
                If .DMRPrefs.RxSqMode(4) = 0 Then .DMRPrefs.RxSqMode(4) = 4
                If .DMRPrefs.RxSqMode(4) = 0 Then
                    tlpMessage2.Enabled = False
                    tlpMessage2_c.Enabled = False

                    chkMessage_2_En.Checked = True
                    lblMessage2UnitID.Enabled = False
                    cbMessage2SqType.SelectedIndex = 3
                Else
                    ' Slot 4 uses the same mode rules as slot 3, applied to the Message2 controls.
                    If .DMRPrefs.RxSqMode(4) = 1 Then
                        tlpMessage2.Enabled = True
                        tlpMessage2_c.Enabled = True
                        lblMessage2_ColorCode.Enabled = True
                        cmbMessage2_ColorCode.Enabled = True
                        chkMessage2GroupID.Checked = False
                        rtbMessage2GroupID.Enabled = False
                        chkMessage_2_En.Checked = True
                        cbMessage2SqType.SelectedIndex = .DMRPrefs.RxSqMode(4) - 1
                    ElseIf .DMRPrefs.RxSqMode(4) = 2 Then
                        tlpMessage2.Enabled = True
                        tlpMessage2_c.Enabled = True
                        lblMessage2_ColorCode.Enabled = False
                        cmbMessage2_ColorCode.Enabled = False
                        If .DMRPrefs.GroupID(4) = 0 Then
                            chkMessage2GroupID.Checked = False
                            rtbMessage2GroupID.Enabled = False
                        Else
                            chkMessage2GroupID.Checked = True
                            rtbMessage2GroupID.Enabled = True
                        End If
                        chkMessage_2_En.Checked = True
                        cbMessage2SqType.SelectedIndex = .DMRPrefs.RxSqMode(4) - 1
                    ElseIf .DMRPrefs.RxSqMode(4) = 3 Then
                        chkMessage_2_En.Checked = True
                        tlpMessage2.Enabled = True
                        tlpMessage2_c.Enabled = True
                        lblMessage2_ColorCode.Enabled = True
                        cmbMessage2_ColorCode.Enabled = True
                        If .DMRPrefs.GroupID(4) = 0 Then
                            chkMessage2GroupID.Checked = False
                            rtbMessage2GroupID.Enabled = False
                        Else
                            chkMessage2GroupID.Checked = True
                            rtbMessage2GroupID.Enabled = True
                        End If
                        cbMessage2SqType.SelectedIndex = .DMRPrefs.RxSqMode(4) - 1
                    ElseIf .DMRPrefs.RxSqMode(4) = 4 Then
                        chkMessage_2_En.Checked = False
                        cbMessage2SqType.Text = ""
                        tlpMessage2.Enabled = False
                        tlpMessage2_c.Enabled = False
                        lblMessage2UnitID.Enabled = False
                        cbMessage2SqType.Text = ""
                    End If
                End If

                cmbMessage2_ColorCode.SelectedIndex = .DMRPrefs.RxColorCode(4)
                If .DMRPrefs.GroupID(4) = 16777215 Then
                    rtbMessage2GroupID.Text = "All Call"
                Else
                    rtbMessage2GroupID.Text = .DMRPrefs.GroupID(4).ToString
                End If
                rtbMessage2GroupID.SelectionAlignment = HorizontalAlignment.Center
                ' The same explicit handler call is made here, after the group text is set and
                ' before the unit ID is filled.
                chkMessage2GroupID_CheckedChanged(chkMessage2GroupID, New System.EventArgs)
                rtbMessage2UnitID.Text = .DMRPrefs.UnitID(4).ToString
                rtbMessage2UnitID.SelectionAlignment = HorizontalAlignment.Center
                cbMessage2PATime.SelectedIndex = .DMRPrefs.PreAnnToneTime(4)
                cbMessage2PAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(4)
                ' Slot 4 levels below 5 are clamped in RadioData before index level - 5 is
                ' selected.
                If .DMRPrefs.PreAnnToneLevel(4) < 5 Then .DMRPrefs.PreAnnToneLevel(4) = 5
                cbMessage2PAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(4) - 5
                cbMessage2NumberOfReplays.SelectedIndex = .DMRPrefs.Replay(4)
                cbMessage2ReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(4)
                chkMessage2UseRelay.CheckState = CType(.DMRPrefs.RelayEnable(4), CheckState)

                ' newww     Message3      5
                If .DMRPrefs.RxSqMode(5) = 0 Then .DMRPrefs.RxSqMode(5) = 4
                If .DMRPrefs.RxSqMode(5) = 0 Then
                    tlpMessage3.Enabled = False
                    tlpMessage3_c.Enabled = False

                    chkMessage_3_En.Checked = True
                    lblMessage3UnitID.Enabled = False
                    cbMessage3SqType.SelectedIndex = 3
                Else
                    ' Slot 5 uses the same mode rules, applied to the Message3 controls.
                    If .DMRPrefs.RxSqMode(5) = 1 Then
                        tlpMessage3.Enabled = True
                        tlpMessage3_c.Enabled = True
                        chkMessage_3_En.Checked = True
                        lblMessage3_ColorCode.Enabled = True
                        cmbMessage3_ColorCode.Enabled = True
                        chkMessage3GroupID.Checked = False
                        rtbMessage3GroupID.Enabled = False
                        cbMessage3SqType.SelectedIndex = .DMRPrefs.RxSqMode(5) - 1
                    ElseIf .DMRPrefs.RxSqMode(5) = 2 Then
                        tlpMessage3.Enabled = True
                        tlpMessage3_c.Enabled = True
                        lblMessage3_ColorCode.Enabled = False
                        cmbMessage3_ColorCode.Enabled = False
                        If .DMRPrefs.GroupID(5) = 0 Then
                            chkMessage3GroupID.Checked = False
                            rtbMessage3GroupID.Enabled = False
                        Else
                            chkMessage3GroupID.Checked = True
                            rtbMessage3GroupID.Enabled = True
                        End If
                        chkMessage_3_En.Checked = True
                        cbMessage3SqType.SelectedIndex = .DMRPrefs.RxSqMode(5) - 1
                    ElseIf .DMRPrefs.RxSqMode(5) = 3 Then
                        chkMessage_3_En.Checked = True
                        tlpMessage3.Enabled = True
                        tlpMessage3_c.Enabled = True
                        lblMessage3_ColorCode.Enabled = True
                        cmbMessage3_ColorCode.Enabled = True

                        If .DMRPrefs.GroupID(5) = 0 Then
                            chkMessage3GroupID.Checked = False
                            rtbMessage3GroupID.Enabled = False
                        Else
                            chkMessage3GroupID.Checked = True
                            rtbMessage3GroupID.Enabled = True
                        End If

                        cbMessage3SqType.SelectedIndex = .DMRPrefs.RxSqMode(5) - 1
                    ElseIf .DMRPrefs.RxSqMode(5) = 4 Then
                        chkMessage_3_En.Checked = False
                        tlpMessage3.Enabled = False
                        tlpMessage3_c.Enabled = False
                        lblMessage3UnitID.Enabled = False
                        cbMessage3SqType.Text = ""
                    End If
                End If

                cmbMessage3_ColorCode.SelectedIndex = .DMRPrefs.RxColorCode(5)
                If .DMRPrefs.GroupID(5) = 16777215 Then
                    rtbMessage3GroupID.Text = "All Call"
                Else
                    rtbMessage3GroupID.Text = .DMRPrefs.GroupID(5).ToString
                End If
                rtbMessage3GroupID.SelectionAlignment = HorizontalAlignment.Center
                chkMessage3GroupID_CheckedChanged(chkMessage3GroupID, New System.EventArgs)
                rtbMessage3UnitID.Text = .DMRPrefs.UnitID(5).ToString
                rtbMessage3UnitID.SelectionAlignment = HorizontalAlignment.Center
                cbMessage3PATime.SelectedIndex = .DMRPrefs.PreAnnToneTime(5)
                cbMessage3PAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(5)
                ' The same level clamp applies to slot 5.
                If .DMRPrefs.PreAnnToneLevel(5) < 5 Then .DMRPrefs.PreAnnToneLevel(5) = 5
                cbMessage3PAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(5) - 5
                cbMessage3NumberOfReplays.SelectedIndex = .DMRPrefs.Replay(5)
                cbMessage3ReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(5)
                chkMessage3UseRelay.CheckState = CType(.DMRPrefs.RelayEnable(5), CheckState)

                ' newww     Message4      6
                If .DMRPrefs.RxSqMode(6) = 0 Then .DMRPrefs.RxSqMode(6) = 4
                If .DMRPrefs.RxSqMode(6) = 0 Then
                    tlpMessage4.Enabled = False
                    tlpMessage4_c.Enabled = False

                    chkMessage_4_En.Checked = True
                    lblMessage4UnitID.Enabled = False
                    cbMessage4SqType.SelectedIndex = 3
                Else
                    ' Slot 6 uses the same mode rules, applied to the Message4 controls.
                    If .DMRPrefs.RxSqMode(6) = 1 Then
                        tlpMessage4.Enabled = True
                        tlpMessage4_c.Enabled = True
                        lblMessage4_ColorCode.Enabled = True
                        cmbMessage4_ColorCode.Enabled = True
                        chkMessage4GroupID.Checked = False
                        rtbMessage4GroupID.Enabled = False
                        chkMessage_4_En.Checked = True
                        cbMessage4SqType.SelectedIndex = .DMRPrefs.RxSqMode(6) - 1
                    ElseIf .DMRPrefs.RxSqMode(6) = 2 Then
                        tlpMessage4.Enabled = True
                        tlpMessage4_c.Enabled = True
                        chkMessage_4_En.Checked = True
                        lblMessage4_ColorCode.Enabled = False
                        cmbMessage4_ColorCode.Enabled = False
                        If .DMRPrefs.GroupID(6) = 0 Then
                            chkMessage4GroupID.Checked = False
                            rtbMessage4GroupID.Enabled = False
                        Else
                            chkMessage4GroupID.Checked = True
                            rtbMessage4GroupID.Enabled = True
                        End If
                        cbMessage4SqType.SelectedIndex = .DMRPrefs.RxSqMode(6) - 1
                    ElseIf .DMRPrefs.RxSqMode(6) = 3 Then
                        chkMessage_4_En.Checked = True
                        tlpMessage4.Enabled = True
                        tlpMessage4_c.Enabled = True
                        lblMessage4_ColorCode.Enabled = True
                        cmbMessage4_ColorCode.Enabled = True
                        If .DMRPrefs.GroupID(6) = 0 Then
                            chkMessage4GroupID.Checked = False
                            rtbMessage4GroupID.Enabled = False
                        Else
                            chkMessage4GroupID.Checked = True
                            rtbMessage4GroupID.Enabled = True
                        End If
                        cbMessage4SqType.SelectedIndex = .DMRPrefs.RxSqMode(6) - 1
                    ElseIf .DMRPrefs.RxSqMode(6) = 4 Then
                        chkMessage_4_En.Checked = False
                        tlpMessage4.Enabled = False
                        tlpMessage4_c.Enabled = False
                        lblMessage4UnitID.Enabled = False
                        cbMessage4SqType.Text = ""
                    End If
                End If

                cmbMessage4_ColorCode.SelectedIndex = .DMRPrefs.RxColorCode(6)
                If .DMRPrefs.GroupID(6) = 16777215 Then
                    rtbMessage4GroupID.Text = "All Call"
                Else
                    rtbMessage4GroupID.Text = .DMRPrefs.GroupID(6).ToString
                End If
                rtbMessage4GroupID.SelectionAlignment = HorizontalAlignment.Center
                chkMessage4GroupID_CheckedChanged(chkMessage4GroupID, New System.EventArgs)
                rtbMessage4UnitID.Text = .DMRPrefs.UnitID(6).ToString
                rtbMessage4UnitID.SelectionAlignment = HorizontalAlignment.Center
                cbMessage4PATime.SelectedIndex = .DMRPrefs.PreAnnToneTime(6)
                cbMessage4PAfreq.SelectedIndex = .DMRPrefs.PreAnnToneFreq(6)
                ' The same level clamp applies to slot 6.
                If .DMRPrefs.PreAnnToneLevel(6) < 5 Then .DMRPrefs.PreAnnToneLevel(6) = 5
                cbMessage4PAvol.SelectedIndex = .DMRPrefs.PreAnnToneLevel(6) - 5
                cbMessage4NumberOfReplays.SelectedIndex = .DMRPrefs.Replay(6)
                cbMessage4ReplayDelay.SelectedIndex = .DMRPrefs.RecNPlayDelay(6)
                chkMessage4UseRelay.CheckState = CType(.DMRPrefs.RelayEnable(6), CheckState)

                ' The model radio buttons follow ModelName, and any name other than the one tested
                ' here selects rb_Model_RIB.
                If ModelName = "LM-700" Then
                    rb_Model_LM.Checked = True
                Else
                    rb_Model_RIB.Checked = True
                End If

                ' Both serial numbers are copied as stored, with no formatting or check on their
                ' length.
                rtbSerNumb.Text = .DMRPrefs.SERIALN
                rtbSerNumb.SelectionAlignment = HorizontalAlignment.Center
                rtbBoardSerNumb.Text = .DMRPrefs.Board_SERIALN
                rtbBoardSerNumb.SelectionAlignment = HorizontalAlignment.Center

                ' The week number treats Monday as the first day and counts week 1 as the first
                ' week with at least four days in the new year. The "0#" format pads it to two
                ' digits, so week 5 shows as 05.
                Dim dte As Integer = DatePart(DateInterval.WeekOfYear, Date.Today, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
                ' The year is taken from the Thursday of the current week. With Monday first,
                ' Weekday returns 1 to 7, so 4 - Weekday moves Monday forward 3 days and Sunday
                ' back 3 days. When a week crosses New Year, the year then matches the week
                ' number; for example, late December days in week 1 report the following year.
                Dim yr As Integer = Date.Today.AddDays(4 - Weekday(Date.Today, FirstDayOfWeek.Monday)).Year
                rtbYear.Text = yr.ToString
                rtbYear.SelectionAlignment = HorizontalAlignment.Center
                rtbWeek.Text = Format(dte, "0#")
                rtbWeek.SelectionAlignment = HorizontalAlignment.Center

                ' The ReadOnlys frequency limits are shown as their raw numeric values, with no
                ' unit conversion or scaling.
                rtbVHFMaxFreq.Text = .ReadOnlys.VHFRADFRQH.ToString
                rtbVHFMaxFreq.SelectionAlignment = HorizontalAlignment.Center
                rtbVHFMinFreq.Text = .ReadOnlys.VHFRADFRQL.ToString
                rtbVHFMinFreq.SelectionAlignment = HorizontalAlignment.Center
                rtbVHFAlignFreq.Text = .ReadOnlys.VHFALGNFREQ.ToString
                rtbVHFAlignFreq.SelectionAlignment = HorizontalAlignment.Center
                rtbUHFMaxFreq.Text = .ReadOnlys.UHFRADFRQH.ToString
                rtbUHFMaxFreq.SelectionAlignment = HorizontalAlignment.Center
                rtbUHFMinFreq.Text = .ReadOnlys.UHFRADFRQL.ToString
                rtbUHFMinFreq.SelectionAlignment = HorizontalAlignment.Center
                rtbUHFAlignFreq.Text = .ReadOnlys.UHFALGNFREQ.ToString
                rtbUHFAlignFreq.SelectionAlignment = HorizontalAlignment.Center

            End With
            ' The return value is set before the repaint, and the DMR_Programmer branch ends here
            ' without touching the menus or the Hold form.
            CommitRadioData2FormData = True
            Me.Refresh()
        Else
            ' In the non-DMR_Programmer layout, the weather panel is moved to a fixed client
            ' position before it is filled.
            pnlWeather.Location = New System.Drawing.Point(340, 59)
            chkWeatherAlertRelayEn.Checked = RadioData.UserPrefs.WeatherAlertRelayEn
            ' A WeatherCh of 255 selects index 7, and any other value is used directly as the
            ' index, so it must be below the combo's item count.
            If RadioData.UserPrefs.WeatherCh = 255 Then
                cmbWxFreq.SelectedIndex = 7
            Else
                cmbWxFreq.SelectedIndex = RadioData.UserPrefs.WeatherCh
            End If
            ' The timeout is shown here unscaled, while Hold.rtbRepDlyTime further down shows the
            ' same value divided by 32.
            rtbWeatherAlertTimeout.Text = RadioData.UserPrefs.WeatherAlertTimeout.ToString
            chkLowBatAlert.Checked = RadioData.UserPrefs.LowBatteryAlertEn
            ' This value is provisional, because the channel 16 checks below overwrite
            ' chkBatterySaverEn in every case.
            chkBatterySaverEn.Checked = RadioData.UserPrefs.BatterySaverEn
            ' Index 0 stays selected if no combo item matches ModelName.
            cmbDMRType.SelectedIndex = 0
            ' Each item is matched by comparing its first Len(ModelName) characters with
            ' ModelName, and the first match wins. For example, a ModelName of AB matches an item
            ' ABC Radio. An empty ModelName gives length 0, so the first item matches. On a match,
            ' ModelDescription takes the whole item text and cmbTypeLastIndex records the index;
            ' with no match, neither changes.
            l = Len(ModelName)
            For i = 0 To cmbDMRType.Items.Count - 1
                If Microsoft.VisualBasic.Left(cmbDMRType.Items.Item(i), l) = ModelName Then
                    ModelDescription = cmbDMRType.Items.Item(i)
                    cmbDMRType.SelectedIndex = i
                    cmbTypeLastIndex = cmbDMRType.SelectedIndex
                    Exit For
                End If
            Next
            ' Reading is lowered before the Hold controls are set.
            Reading = False
            ' IIf gives 1 for True and 0 for False, which the CheckState assignment turns into
            ' Checked and Unchecked.
            Hold.chkTXBeepEnable.CheckState = IIf(RadioData.UserPrefs.TXBEEPENA, 1, 0)
            Hold.chkRxRogerBeep.CheckState = IIf(RadioData.UserPrefs.RXBEEPENA, 1, 0)
            Hold.chkAutoTurnOff.CheckState = IIf(RadioData.UserPrefs.AUTOTURNOFF, 1, 0)

            ' Conform channel 16 state with general Battery Saver Enable condition
            ' First possibility: Special RF channel "16" is disabled by the disabled channels
            ' function available on the advanced menu of DMR programmmer
            If (RadioData.ChanStruct(0, 8) And &H40) = &H40 Then
                chkBatterySaverEn.CheckState = CheckState.Unchecked
                ' Second possibility: Auto turn off is allowed and Power Save at End of Bank (PSEB) is enabled
                ' in that case the channel 16 is NOT disabled by the PSEB function
            ElseIf Hold.chkAutoTurnOff.CheckState = CheckState.Checked Then
                chkBatterySaverEn.CheckState = CheckState.Unchecked
                ' Third possibility:
            Else
                ' The stored PSEB flag reaches the box only when channel 16 is not disabled and
                ' auto turn off is unchecked.
                chkBatterySaverEn.CheckState = IIf(RadioData.UserPrefs.PSEB, 1, 0)
            End If

            ' Dont change the Call Tone level when switching between the DMR and APCO25
            If DMR_model = True Then
                ' DigitalMode is set only when DMR_model is True; the other branch leaves it
                ' unchanged.
                DigitalMode = True
                ' APCO25 Call Tone Level is ON/OFF - 0 / 1 
                Hold.rbSendCallToneHigh.Visible = False
                Hold.rbSendCallToneLow.Visible = False
                ' Only the on and disabled pair is offered in this mode. rbSendCallToneDis stays
                ' visible in both branches, because each falls back to it when CALLTONE is False.
                Hold.rbSendCallToneOn.Visible = True
                If RadioData.UserPrefs.CALLTONE = True Then
                    Hold.rbSendCallToneOn.Checked = True
                Else
                    Hold.rbSendCallToneDis.Checked = True
                End If
            Else
                Hold.rbSendCallToneHigh.Visible = True
                Hold.rbSendCallToneLow.Visible = True
                Hold.rbSendCallToneOn.Visible = False

                If RadioData.UserPrefs.CALLTONE = True Then
                    ' CALLTONELevel is consulted only when CALLTONE is True: True selects High and
                    ' False selects Low.
                    If RadioData.UserPrefs.CALLTONELevel = True Then
                        Hold.rbSendCallToneHigh.Checked = True
                    Else
                        Hold.rbSendCallToneLow.Checked = True
                    End If
                Else
                    Hold.rbSendCallToneDis.Checked = True
                End If
            End If
            TurnOffFl = RadioData.UserPrefs.RecordPlayRepeats
            Hold.rtbCALLTONEDuration.SelectionAlignment = HorizontalAlignment.Center

            ' Here the PTT programming state comes from UserPrefs, whereas the DMR_Programmer
            ' branch takes it from Flags bit &H80 with inverted polarity.
            chkPTTProg.CheckState = IIf(RadioData.UserPrefs.PTTPROGMDENA, 1, 0)

            ' PWRSTRBOFFTIM is divided by 32 and shown with at most two decimals, and results of
            ' 7.96 or more show as 8. For example, 50 gives 1.5625, shown as 1.56, and 255 gives
            ' 7.96875, shown as 8. The quotient passes through the String TurnOffFl and through
            ' CStr before CDbl, so these conversions follow the current culture's decimal
            ' separator.
            TurnOffFl = RadioData.UserPrefs.PWRSTRBOFFTIM / 32
            If CDbl(TurnOffFl) >= 7.96 Then
                rtbBattSvrSleepTm.Text = "8"
            Else
                rtbBattSvrSleepTm.Text = Math.Round(CDbl(CStr(RadioData.UserPrefs.PWRSTRBOFFTIM / 32)), 2)
            End If
            rtbBattSvrSleepTm.SelectionAlignment = HorizontalAlignment.Center

            ' InbandDecodeResetTime is assigned without scaling and is converted to text
            ' implicitly.
            Hold.rtbResetTime.Text = RadioData.UserPrefs.InbandDecodeResetTime
            Hold.rtbResetTime.SelectionAlignment = HorizontalAlignment.Center

            ' WeatherAlertTimeout gets the same divide-by-32 display as the battery saver time.
            ' For example, a stored 96 shows as 3.
            TurnOffFl = RadioData.UserPrefs.WeatherAlertTimeout / 32
            If CDbl(TurnOffFl) >= 7.96 Then
                Hold.rtbRepDlyTime.Text = "8"
            Else
                Hold.rtbRepDlyTime.Text = Math.Round(CDbl(CStr(RadioData.UserPrefs.WeatherAlertTimeout / 32)), 2)
            End If
            Hold.rtbRepDlyTime.SelectionAlignment = HorizontalAlignment.Center

            ' Menu visibility is set here before EnableMenus receives the caller's FromWhere
            ' value.
            tsmNXDN_Firmware.Visible = False
            tsmDMR_Firmware.Visible = False
            tsmSelcall_Table.Visible = True
            EnableMenus(FromWhere)

            ' pnlMain_DMR is made visible only in this branch, before the focus is moved and the
            ' form is repainted.
            pnlMain_DMR.Visible = True
            ' Set focus on first control of DMR tab to make accesible all controls for screenreaders
            rtbDMRCustID.Focus()
            Me.Refresh()
            CommitRadioData2FormData = True
        End If
    End Function

End Class
