Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'lblBattSvrSleepTm
        '
        Me.lblBattSvrSleepTm.AccessibleName = ""
        Me.lblBattSvrSleepTm.AutoSize = True
        Me.lblBattSvrSleepTm.BackColor = System.Drawing.SystemColors.Control
        Me.lblBattSvrSleepTm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBattSvrSleepTm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBattSvrSleepTm.Location = New System.Drawing.Point(3, 7)
        Me.lblBattSvrSleepTm.Name = "lblBattSvrSleepTm"
        Me.lblBattSvrSleepTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBattSvrSleepTm.Size = New System.Drawing.Size(137, 13)
        Me.lblBattSvrSleepTm.TabIndex = 38
        Me.lblBattSvrSleepTm.Text = "Power Saver ""Sleep"" Time:"
        '
        'rtbBattSvrDelayTm
        '
        Me.rtbBattSvrDelayTm.AccessibleName = "Battery Saver ""Delay"" Time"
        Me.rtbBattSvrDelayTm.Location = New System.Drawing.Point(205, 29)
        Me.rtbBattSvrDelayTm.MaxLength = 3
        Me.rtbBattSvrDelayTm.Name = "rtbBattSvrDelayTm"
        Me.rtbBattSvrDelayTm.Size = New System.Drawing.Size(47, 20)
        Me.rtbBattSvrDelayTm.TabIndex = 39
        Me.rtbBattSvrDelayTm.Tag = "D|0.5|8|"
        Me.rtbBattSvrDelayTm.Text = ".5"
        '
        'LblUOMBattSvrSleepTm
        '
        Me.LblUOMBattSvrSleepTm.AutoSize = True
        Me.LblUOMBattSvrSleepTm.BackColor = System.Drawing.SystemColors.Control
        Me.LblUOMBattSvrSleepTm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUOMBattSvrSleepTm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblUOMBattSvrSleepTm.Location = New System.Drawing.Point(258, 7)
        Me.LblUOMBattSvrSleepTm.Name = "LblUOMBattSvrSleepTm"
        Me.LblUOMBattSvrSleepTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblUOMBattSvrSleepTm.Size = New System.Drawing.Size(24, 13)
        Me.LblUOMBattSvrSleepTm.TabIndex = 36
        Me.LblUOMBattSvrSleepTm.Text = "sec"
        '
        'rtbBattSvrSleepTm
        '
        Me.rtbBattSvrSleepTm.AccessibleName = "Battery Saver ""Sleep"" Time"
        Me.rtbBattSvrSleepTm.Location = New System.Drawing.Point(205, 4)
        Me.rtbBattSvrSleepTm.MaxLength = 3
        Me.rtbBattSvrSleepTm.Name = "rtbBattSvrSleepTm"
        Me.rtbBattSvrSleepTm.Size = New System.Drawing.Size(47, 20)
        Me.rtbBattSvrSleepTm.TabIndex = 0
        Me.rtbBattSvrSleepTm.Tag = "D|0.5|8|"
        Me.rtbBattSvrSleepTm.Text = ".5"
        '
        'chkLowBatAlert
        '
        Me.chkLowBatAlert.AutoSize = True
        Me.chkLowBatAlert.BackColor = System.Drawing.SystemColors.Control
        Me.chkLowBatAlert.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLowBatAlert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLowBatAlert.Location = New System.Drawing.Point(6, 9)
        Me.chkLowBatAlert.Name = "chkLowBatAlert"
        Me.chkLowBatAlert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLowBatAlert.Size = New System.Drawing.Size(134, 17)
        Me.chkLowBatAlert.TabIndex = 4
        Me.chkLowBatAlert.Text = "Low Battery Alert Tone"
        Me.chkLowBatAlert.UseVisualStyleBackColor = False
        '
        'chkBatterySaverEn
        '
        Me.chkBatterySaverEn.AutoSize = True
        Me.chkBatterySaverEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkBatterySaverEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBatterySaverEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatterySaverEn.Location = New System.Drawing.Point(6, 30)
        Me.chkBatterySaverEn.Name = "chkBatterySaverEn"
        Me.chkBatterySaverEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBatterySaverEn.Size = New System.Drawing.Size(126, 17)
        Me.chkBatterySaverEn.TabIndex = 2
        Me.chkBatterySaverEn.Text = "Battery Saver Enable"
        Me.chkBatterySaverEn.UseVisualStyleBackColor = False
        '
        'chkPTTProg
        '
        Me.chkPTTProg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPTTProg.AutoSize = True
        Me.chkPTTProg.BackColor = System.Drawing.SystemColors.Control
        Me.chkPTTProg.Checked = True
        Me.chkPTTProg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPTTProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPTTProg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPTTProg.Location = New System.Drawing.Point(3, 186)
        Me.chkPTTProg.Name = "chkPTTProg"
        Me.chkPTTProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPTTProg.Size = New System.Drawing.Size(148, 17)
        Me.chkPTTProg.TabIndex = 6
        Me.chkPTTProg.Text = "Field Programming Enable"
        Me.chkPTTProg.UseVisualStyleBackColor = False
        '
        'cmdAnalogFreqTone
        '
        Me.cmdAnalogFreqTone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAnalogFreqTone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAnalogFreqTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAnalogFreqTone.Location = New System.Drawing.Point(429, 3)
        Me.cmdAnalogFreqTone.Name = "cmdAnalogFreqTone"
        Me.cmdAnalogFreqTone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAnalogFreqTone.Size = New System.Drawing.Size(110, 29)
        Me.cmdAnalogFreqTone.TabIndex = 3
        Me.cmdAnalogFreqTone.Text = "Radio Frequency"
        Me.cmdAnalogFreqTone.UseVisualStyleBackColor = False
        '
        'rtbDMRCustID
        '
        Me.rtbDMRCustID.Location = New System.Drawing.Point(81, 32)
        Me.rtbDMRCustID.MaxLength = 35
        Me.rtbDMRCustID.Name = "rtbDMRCustID"
        Me.rtbDMRCustID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDMRCustID.ShowSelectionMargin = True
        Me.rtbDMRCustID.Size = New System.Drawing.Size(272, 21)
        Me.rtbDMRCustID.TabIndex = 0
        Me.rtbDMRCustID.Text = ""
        '
        'pnlDMRType
        '
        Me.pnlDMRType.Controls.Add(Me.cmbDMRType)
        Me.pnlDMRType.Location = New System.Drawing.Point(53, 3)
        Me.pnlDMRType.Name = "pnlDMRType"
        Me.pnlDMRType.Size = New System.Drawing.Size(302, 21)
        Me.pnlDMRType.TabIndex = 56
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.pnlStatus2)
        Me.pnlStatus.Location = New System.Drawing.Point(3, 744)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(632, 369)
        Me.pnlStatus.TabIndex = 0
        '
        'pnlStatus2
        '
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(0, 230)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(629, 134)
        Me.pnlStatus2.TabIndex = 19
        '
        'lblComStatus
        '
        Me.lblComStatus.AutoSize = True
        Me.lblComStatus.ForeColor = System.Drawing.Color.Red
        Me.lblComStatus.Location = New System.Drawing.Point(531, 5)
        Me.lblComStatus.Name = "lblComStatus"
        Me.lblComStatus.Size = New System.Drawing.Size(77, 13)
        Me.lblComStatus.TabIndex = 58
        Me.lblComStatus.Text = "Dis-Connected"
        '
        'flpMain
        '
        Me.flpMain.Controls.Add(Me.pnlMain_DMR)
        Me.flpMain.Controls.Add(Me.pnlAnalogMain)
        Me.flpMain.Controls.Add(Me.pnlStatus)
        Me.flpMain.Controls.Add(Me.rtbTerminal)
        Me.flpMain.Controls.Add(Me.pnlTune)
        Me.flpMain.Location = New System.Drawing.Point(0, 25)
        Me.flpMain.Name = "flpMain"
        Me.flpMain.Size = New System.Drawing.Size(635, 372)
        Me.flpMain.TabIndex = 59
        '
        'pnlMain_DMR
        '
        Me.pnlMain_DMR.Controls.Add(Me.cmdDMRFreqTone)
        Me.pnlMain_DMR.Controls.Add(Me.lblDMRType)
        Me.pnlMain_DMR.Controls.Add(Me.tcMain)
        Me.pnlMain_DMR.Controls.Add(Me.btnProgAT25)
        Me.pnlMain_DMR.Controls.Add(Me.pnlDMRType)
        Me.pnlMain_DMR.Controls.Add(Me.lblDMRCustID)
        Me.pnlMain_DMR.Controls.Add(Me.rtbDMRCustID)
        Me.pnlMain_DMR.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain_DMR.Name = "pnlMain_DMR"
        Me.pnlMain_DMR.Size = New System.Drawing.Size(630, 369)
        Me.pnlMain_DMR.TabIndex = 0
        '
        'cmdDMRFreqTone
        '
        Me.cmdDMRFreqTone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDMRFreqTone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDMRFreqTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDMRFreqTone.Location = New System.Drawing.Point(360, 4)
        Me.cmdDMRFreqTone.Name = "cmdDMRFreqTone"
        Me.cmdDMRFreqTone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDMRFreqTone.Size = New System.Drawing.Size(110, 29)
        Me.cmdDMRFreqTone.TabIndex = 2
        Me.cmdDMRFreqTone.Text = "Radio Frequency"
        Me.cmdDMRFreqTone.UseVisualStyleBackColor = False
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpGlobalOpt)
        Me.tcMain.Controls.Add(Me.tpLive)
        Me.tcMain.Controls.Add(Me.tpSenseClosed)
        Me.tcMain.Controls.Add(Me.tpSenseOpened)
        Me.tcMain.Controls.Add(Me.tpMessage1)
        Me.tcMain.Controls.Add(Me.tpMessage2)
        Me.tcMain.Controls.Add(Me.tpMessage3)
        Me.tcMain.Controls.Add(Me.tpMessage4)
        Me.tcMain.Controls.Add(Me.tpdebug)
        Me.tcMain.Location = New System.Drawing.Point(3, 59)
        Me.tcMain.Multiline = True
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(623, 315)
        Me.tcMain.TabIndex = 1
        '
        'tpGlobalOpt
        '
        Me.tpGlobalOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tpGlobalOpt.Controls.Add(Me.tlpGlobalOpt)
        Me.tpGlobalOpt.Location = New System.Drawing.Point(4, 22)
        Me.tpGlobalOpt.Name = "tpGlobalOpt"
        Me.tpGlobalOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGlobalOpt.Size = New System.Drawing.Size(615, 289)
        Me.tpGlobalOpt.TabIndex = 7
        Me.tpGlobalOpt.Text = "Global Options"
        '
        'tlpGlobalOpt
        '
        Me.tlpGlobalOpt.ColumnCount = 3
        Me.tlpGlobalOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.28707!))
        Me.tlpGlobalOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.71293!))
        Me.tlpGlobalOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpGlobalOpt.Controls.Add(Me.lblSpkrVoUOM, 2, 0)
        Me.tlpGlobalOpt.Controls.Add(Me.chkBatteryEnable, 0, 7)
        Me.tlpGlobalOpt.Controls.Add(Me.chkLegacy, 0, 5)
        Me.tlpGlobalOpt.Controls.Add(Me.chkInterruptModeEn, 0, 4)
        Me.tlpGlobalOpt.Controls.Add(Me.cbSpkrVol, 1, 0)
        Me.tlpGlobalOpt.Controls.Add(Me.rtbMinimumRelayTime, 1, 1)
        Me.tlpGlobalOpt.Controls.Add(Me.chkAllCallDisable, 0, 3)
        Me.tlpGlobalOpt.Controls.Add(Me.lblMinimumRelayTime, 0, 1)
        Me.tlpGlobalOpt.Controls.Add(Me.chkHearAllEnabled, 0, 2)
        Me.tlpGlobalOpt.Controls.Add(Me.lblSpkrVo, 0, 0)
        Me.tlpGlobalOpt.Controls.Add(Me.chkPTTProg, 0, 6)
        Me.tlpGlobalOpt.Controls.Add(Me.lblMinimumRelayTimeUOM, 2, 1)
        Me.tlpGlobalOpt.Location = New System.Drawing.Point(0, 6)
        Me.tlpGlobalOpt.Name = "tlpGlobalOpt"
        Me.tlpGlobalOpt.RowCount = 8
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpGlobalOpt.Size = New System.Drawing.Size(367, 244)
        Me.tlpGlobalOpt.TabIndex = 584
        '
        'lblSpkrVoUOM
        '
        Me.lblSpkrVoUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSpkrVoUOM.AutoSize = True
        Me.lblSpkrVoUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpkrVoUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpkrVoUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpkrVoUOM.Location = New System.Drawing.Point(246, 8)
        Me.lblSpkrVoUOM.Name = "lblSpkrVoUOM"
        Me.lblSpkrVoUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpkrVoUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblSpkrVoUOM.TabIndex = 585
        Me.lblSpkrVoUOM.Text = "%"
        '
        'chkBatteryEnable
        '
        Me.chkBatteryEnable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkBatteryEnable.AutoSize = True
        Me.chkBatteryEnable.Location = New System.Drawing.Point(3, 218)
        Me.chkBatteryEnable.Name = "chkBatteryEnable"
        Me.chkBatteryEnable.Size = New System.Drawing.Size(95, 17)
        Me.chkBatteryEnable.TabIndex = 7
        Me.chkBatteryEnable.Text = "Battery Enable"
        Me.chkBatteryEnable.UseVisualStyleBackColor = True
        Me.chkBatteryEnable.Visible = False
        '
        'chkLegacy
        '
        Me.chkLegacy.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkLegacy.AutoSize = True
        Me.chkLegacy.Location = New System.Drawing.Point(3, 156)
        Me.chkLegacy.Name = "chkLegacy"
        Me.chkLegacy.Size = New System.Drawing.Size(105, 17)
        Me.chkLegacy.TabIndex = 5
        Me.chkLegacy.Text = "Record and Play"
        Me.chkLegacy.UseVisualStyleBackColor = True
        '
        'chkInterruptModeEn
        '
        Me.chkInterruptModeEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkInterruptModeEn.AutoSize = True
        Me.chkInterruptModeEn.Location = New System.Drawing.Point(3, 126)
        Me.chkInterruptModeEn.Name = "chkInterruptModeEn"
        Me.chkInterruptModeEn.Size = New System.Drawing.Size(137, 17)
        Me.chkInterruptModeEn.TabIndex = 4
        Me.chkInterruptModeEn.Text = "Interrupt Mode Enabled"
        Me.chkInterruptModeEn.UseVisualStyleBackColor = True
        '
        'cbSpkrVol
        '
        Me.cbSpkrVol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSpkrVol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSpkrVol.FormattingEnabled = True
        Me.cbSpkrVol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbSpkrVol.Location = New System.Drawing.Point(199, 4)
        Me.cbSpkrVol.Name = "cbSpkrVol"
        Me.cbSpkrVol.Size = New System.Drawing.Size(41, 21)
        Me.cbSpkrVol.TabIndex = 0
        '
        'rtbMinimumRelayTime
        '
        Me.rtbMinimumRelayTime.AccessibleName = "Minimum Relay Active Time "
        Me.rtbMinimumRelayTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMinimumRelayTime.Location = New System.Drawing.Point(191, 35)
        Me.rtbMinimumRelayTime.MaxLength = 3
        Me.rtbMinimumRelayTime.Name = "rtbMinimumRelayTime"
        Me.rtbMinimumRelayTime.Size = New System.Drawing.Size(49, 20)
        Me.rtbMinimumRelayTime.TabIndex = 1
        Me.rtbMinimumRelayTime.Tag = "I|0|255|"
        Me.rtbMinimumRelayTime.Text = ""
        '
        'chkAllCallDisable
        '
        Me.chkAllCallDisable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkAllCallDisable.AutoSize = True
        Me.chkAllCallDisable.Location = New System.Drawing.Point(3, 96)
        Me.chkAllCallDisable.Name = "chkAllCallDisable"
        Me.chkAllCallDisable.Size = New System.Drawing.Size(109, 17)
        Me.chkAllCallDisable.TabIndex = 3
        Me.chkAllCallDisable.Text = "All Call ID Disable"
        Me.chkAllCallDisable.UseVisualStyleBackColor = True
        '
        'lblMinimumRelayTime
        '
        Me.lblMinimumRelayTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinimumRelayTime.AutoSize = True
        Me.lblMinimumRelayTime.Location = New System.Drawing.Point(3, 38)
        Me.lblMinimumRelayTime.Name = "lblMinimumRelayTime"
        Me.lblMinimumRelayTime.Size = New System.Drawing.Size(140, 13)
        Me.lblMinimumRelayTime.TabIndex = 524
        Me.lblMinimumRelayTime.Text = "Minimum Relay Active Time "
        '
        'chkHearAllEnabled
        '
        Me.chkHearAllEnabled.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkHearAllEnabled.AutoSize = True
        Me.chkHearAllEnabled.Location = New System.Drawing.Point(3, 66)
        Me.chkHearAllEnabled.Name = "chkHearAllEnabled"
        Me.chkHearAllEnabled.Size = New System.Drawing.Size(176, 17)
        Me.chkHearAllEnabled.TabIndex = 2
        Me.chkHearAllEnabled.Text = "New Message Append Enabled"
        Me.chkHearAllEnabled.UseVisualStyleBackColor = True
        '
        'lblSpkrVo
        '
        Me.lblSpkrVo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSpkrVo.AutoSize = True
        Me.lblSpkrVo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpkrVo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpkrVo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpkrVo.Location = New System.Drawing.Point(3, 8)
        Me.lblSpkrVo.Name = "lblSpkrVo"
        Me.lblSpkrVo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpkrVo.Size = New System.Drawing.Size(85, 13)
        Me.lblSpkrVo.TabIndex = 522
        Me.lblSpkrVo.Text = "Speaker Volume"
        '
        'lblMinimumRelayTimeUOM
        '
        Me.lblMinimumRelayTimeUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinimumRelayTimeUOM.AutoSize = True
        Me.lblMinimumRelayTimeUOM.Location = New System.Drawing.Point(246, 38)
        Me.lblMinimumRelayTimeUOM.Name = "lblMinimumRelayTimeUOM"
        Me.lblMinimumRelayTimeUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMinimumRelayTimeUOM.TabIndex = 585
        Me.lblMinimumRelayTimeUOM.Text = "Sec."
        '
        'tpLive
        '
        Me.tpLive.BackColor = System.Drawing.SystemColors.Control
        Me.tpLive.Controls.Add(Me.tlpLive)
        Me.tpLive.Location = New System.Drawing.Point(4, 22)
        Me.tpLive.Name = "tpLive"
        Me.tpLive.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLive.Size = New System.Drawing.Size(615, 289)
        Me.tpLive.TabIndex = 0
        Me.tpLive.Text = "Live"
        '
        'tlpLive
        '
        Me.tlpLive.ColumnCount = 3
        Me.tlpLive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 63.68039!))
        Me.tlpLive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.31961!))
        Me.tlpLive.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpLive.Controls.Add(Me.lblLivePAvolUOM, 2, 6)
        Me.tlpLive.Controls.Add(Me.lblLivePAfreqUOM, 2, 5)
        Me.tlpLive.Controls.Add(Me.rtbLiveUnitID, 1, 1)
        Me.tlpLive.Controls.Add(Me.lblLiveReplayDelayUOM, 2, 8)
        Me.tlpLive.Controls.Add(Me.cmbLiveColorCode, 1, 2)
        Me.tlpLive.Controls.Add(Me.cmbLiveSQtype, 1, 0)
        Me.tlpLive.Controls.Add(Me.lblLivePA_UOM, 2, 4)
        Me.tlpLive.Controls.Add(Me.chkLiveUseRelay, 0, 9)
        Me.tlpLive.Controls.Add(Me.chkLiveGroupID, 0, 3)
        Me.tlpLive.Controls.Add(Me.rtbLiveGroupID, 1, 3)
        Me.tlpLive.Controls.Add(Me.lblLiveUnitID, 0, 1)
        Me.tlpLive.Controls.Add(Me.lblLivePA, 0, 4)
        Me.tlpLive.Controls.Add(Me.cbLivePATime, 1, 4)
        Me.tlpLive.Controls.Add(Me.lblcbLivePAfreq, 0, 5)
        Me.tlpLive.Controls.Add(Me.cbLivePAfreq, 1, 5)
        Me.tlpLive.Controls.Add(Me.lblLivePAvol, 0, 6)
        Me.tlpLive.Controls.Add(Me.cbLivePAvol, 1, 6)
        Me.tlpLive.Controls.Add(Me.lblLiveNumberOfReplays, 0, 7)
        Me.tlpLive.Controls.Add(Me.cbLiveNumberOfReplays, 1, 7)
        Me.tlpLive.Controls.Add(Me.lblLiveColorCode, 0, 2)
        Me.tlpLive.Controls.Add(Me.lblLiveReplayDelay, 0, 8)
        Me.tlpLive.Controls.Add(Me.cbLiveReplayDelay, 1, 8)
        Me.tlpLive.Controls.Add(Me.lblLiveSQtype, 0, 0)
        Me.tlpLive.Location = New System.Drawing.Point(3, 4)
        Me.tlpLive.Name = "tlpLive"
        Me.tlpLive.RowCount = 10
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpLive.Size = New System.Drawing.Size(401, 270)
        Me.tlpLive.TabIndex = 577
        '
        'lblLivePAvolUOM
        '
        Me.lblLivePAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLivePAvolUOM.AutoSize = True
        Me.lblLivePAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblLivePAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLivePAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLivePAvolUOM.Location = New System.Drawing.Point(280, 169)
        Me.lblLivePAvolUOM.Name = "lblLivePAvolUOM"
        Me.lblLivePAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLivePAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblLivePAvolUOM.TabIndex = 587
        Me.lblLivePAvolUOM.Text = "%"
        '
        'lblLivePAfreqUOM
        '
        Me.lblLivePAfreqUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLivePAfreqUOM.AutoSize = True
        Me.lblLivePAfreqUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblLivePAfreqUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLivePAfreqUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLivePAfreqUOM.Location = New System.Drawing.Point(280, 142)
        Me.lblLivePAfreqUOM.Name = "lblLivePAfreqUOM"
        Me.lblLivePAfreqUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLivePAfreqUOM.Size = New System.Drawing.Size(20, 13)
        Me.lblLivePAfreqUOM.TabIndex = 588
        Me.lblLivePAfreqUOM.Text = "Hz"
        '
        'rtbLiveUnitID
        '
        Me.rtbLiveUnitID.AccessibleName = "Unit ID"
        Me.rtbLiveUnitID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbLiveUnitID.Location = New System.Drawing.Point(198, 30)
        Me.rtbLiveUnitID.MaxLength = 8
        Me.rtbLiveUnitID.Name = "rtbLiveUnitID"
        Me.rtbLiveUnitID.Size = New System.Drawing.Size(76, 21)
        Me.rtbLiveUnitID.TabIndex = 1
        Me.rtbLiveUnitID.Tag = "I|1|16776415|"
        Me.rtbLiveUnitID.Text = ""
        '
        'lblLiveReplayDelayUOM
        '
        Me.lblLiveReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveReplayDelayUOM.AutoSize = True
        Me.lblLiveReplayDelayUOM.Location = New System.Drawing.Point(280, 223)
        Me.lblLiveReplayDelayUOM.Name = "lblLiveReplayDelayUOM"
        Me.lblLiveReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblLiveReplayDelayUOM.TabIndex = 589
        Me.lblLiveReplayDelayUOM.Text = "Sec."
        '
        'cmbLiveColorCode
        '
        Me.cmbLiveColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbLiveColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLiveColorCode.FormattingEnabled = True
        Me.cmbLiveColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbLiveColorCode.Location = New System.Drawing.Point(199, 57)
        Me.cmbLiveColorCode.Name = "cmbLiveColorCode"
        Me.cmbLiveColorCode.Size = New System.Drawing.Size(75, 21)
        Me.cmbLiveColorCode.TabIndex = 2
        '
        'cmbLiveSQtype
        '
        Me.cmbLiveSQtype.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbLiveSQtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLiveSQtype.FormattingEnabled = True
        Me.cmbLiveSQtype.Items.AddRange(New Object() {"Off", "Color Code Only", "ID only", "Color Code and ID"})
        Me.cmbLiveSQtype.Location = New System.Drawing.Point(180, 3)
        Me.cmbLiveSQtype.Name = "cmbLiveSQtype"
        Me.cmbLiveSQtype.Size = New System.Drawing.Size(94, 21)
        Me.cmbLiveSQtype.TabIndex = 0
        '
        'lblLivePA_UOM
        '
        Me.lblLivePA_UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLivePA_UOM.AutoSize = True
        Me.lblLivePA_UOM.Location = New System.Drawing.Point(280, 115)
        Me.lblLivePA_UOM.Name = "lblLivePA_UOM"
        Me.lblLivePA_UOM.Size = New System.Drawing.Size(29, 13)
        Me.lblLivePA_UOM.TabIndex = 588
        Me.lblLivePA_UOM.Text = "Sec."
        '
        'chkLiveUseRelay
        '
        Me.chkLiveUseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkLiveUseRelay.AutoSize = True
        Me.chkLiveUseRelay.Location = New System.Drawing.Point(3, 248)
        Me.chkLiveUseRelay.Name = "chkLiveUseRelay"
        Me.chkLiveUseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkLiveUseRelay.TabIndex = 564
        Me.chkLiveUseRelay.Text = "Relay Enable"
        Me.chkLiveUseRelay.UseVisualStyleBackColor = True
        '
        'chkLiveGroupID
        '
        Me.chkLiveGroupID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkLiveGroupID.AutoSize = True
        Me.chkLiveGroupID.Location = New System.Drawing.Point(3, 86)
        Me.chkLiveGroupID.Name = "chkLiveGroupID"
        Me.chkLiveGroupID.Size = New System.Drawing.Size(69, 17)
        Me.chkLiveGroupID.TabIndex = 3
        Me.chkLiveGroupID.Text = "Group ID"
        Me.chkLiveGroupID.UseVisualStyleBackColor = True
        '
        'rtbLiveGroupID
        '
        Me.rtbLiveGroupID.AccessibleName = "Group ID"
        Me.rtbLiveGroupID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbLiveGroupID.Location = New System.Drawing.Point(198, 84)
        Me.rtbLiveGroupID.MaxLength = 8
        Me.rtbLiveGroupID.Name = "rtbLiveGroupID"
        Me.rtbLiveGroupID.Size = New System.Drawing.Size(76, 21)
        Me.rtbLiveGroupID.TabIndex = 4
        Me.rtbLiveGroupID.Tag = "I|1|16776415|"
        Me.rtbLiveGroupID.Text = ""
        '
        'lblLiveUnitID
        '
        Me.lblLiveUnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveUnitID.AutoSize = True
        Me.lblLiveUnitID.Location = New System.Drawing.Point(3, 34)
        Me.lblLiveUnitID.Name = "lblLiveUnitID"
        Me.lblLiveUnitID.Size = New System.Drawing.Size(40, 13)
        Me.lblLiveUnitID.TabIndex = 560
        Me.lblLiveUnitID.Text = "Unit ID"
        '
        'lblLivePA
        '
        Me.lblLivePA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLivePA.AutoSize = True
        Me.lblLivePA.Location = New System.Drawing.Point(3, 115)
        Me.lblLivePA.Name = "lblLivePA"
        Me.lblLivePA.Size = New System.Drawing.Size(101, 13)
        Me.lblLivePA.TabIndex = 565
        Me.lblLivePA.Text = "Pre-Announce Time"
        '
        'cbLivePATime
        '
        Me.cbLivePATime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbLivePATime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLivePATime.FormattingEnabled = True
        Me.cbLivePATime.Location = New System.Drawing.Point(233, 111)
        Me.cbLivePATime.Name = "cbLivePATime"
        Me.cbLivePATime.Size = New System.Drawing.Size(41, 21)
        Me.cbLivePATime.TabIndex = 5
        '
        'lblcbLivePAfreq
        '
        Me.lblcbLivePAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblcbLivePAfreq.AutoSize = True
        Me.lblcbLivePAfreq.Location = New System.Drawing.Point(3, 142)
        Me.lblcbLivePAfreq.Name = "lblcbLivePAfreq"
        Me.lblcbLivePAfreq.Size = New System.Drawing.Size(156, 13)
        Me.lblcbLivePAfreq.TabIndex = 573
        Me.lblcbLivePAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'cbLivePAfreq
        '
        Me.cbLivePAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbLivePAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLivePAfreq.FormattingEnabled = True
        Me.cbLivePAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbLivePAfreq.Location = New System.Drawing.Point(191, 138)
        Me.cbLivePAfreq.Name = "cbLivePAfreq"
        Me.cbLivePAfreq.Size = New System.Drawing.Size(83, 21)
        Me.cbLivePAfreq.TabIndex = 6
        '
        'lblLivePAvol
        '
        Me.lblLivePAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLivePAvol.AutoSize = True
        Me.lblLivePAvol.Location = New System.Drawing.Point(3, 169)
        Me.lblLivePAvol.Name = "lblLivePAvol"
        Me.lblLivePAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblLivePAvol.TabIndex = 568
        Me.lblLivePAvol.Text = "Pre-Announce Volume "
        '
        'cbLivePAvol
        '
        Me.cbLivePAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbLivePAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLivePAvol.FormattingEnabled = True
        Me.cbLivePAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbLivePAvol.Location = New System.Drawing.Point(233, 165)
        Me.cbLivePAvol.Name = "cbLivePAvol"
        Me.cbLivePAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbLivePAvol.TabIndex = 7
        '
        'lblLiveNumberOfReplays
        '
        Me.lblLiveNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveNumberOfReplays.AutoSize = True
        Me.lblLiveNumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblLiveNumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLiveNumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLiveNumberOfReplays.Location = New System.Drawing.Point(3, 196)
        Me.lblLiveNumberOfReplays.Name = "lblLiveNumberOfReplays"
        Me.lblLiveNumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLiveNumberOfReplays.Size = New System.Drawing.Size(97, 13)
        Me.lblLiveNumberOfReplays.TabIndex = 558
        Me.lblLiveNumberOfReplays.Text = "Number of Replays"
        '
        'cbLiveNumberOfReplays
        '
        Me.cbLiveNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbLiveNumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLiveNumberOfReplays.FormattingEnabled = True
        Me.cbLiveNumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbLiveNumberOfReplays.Location = New System.Drawing.Point(233, 192)
        Me.cbLiveNumberOfReplays.Name = "cbLiveNumberOfReplays"
        Me.cbLiveNumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbLiveNumberOfReplays.TabIndex = 8
        '
        'lblLiveColorCode
        '
        Me.lblLiveColorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveColorCode.AutoSize = True
        Me.lblLiveColorCode.Location = New System.Drawing.Point(3, 61)
        Me.lblLiveColorCode.Name = "lblLiveColorCode"
        Me.lblLiveColorCode.Size = New System.Drawing.Size(62, 13)
        Me.lblLiveColorCode.TabIndex = 552
        Me.lblLiveColorCode.Text = "Color Code "
        '
        'lblLiveReplayDelay
        '
        Me.lblLiveReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveReplayDelay.AutoSize = True
        Me.lblLiveReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblLiveReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLiveReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLiveReplayDelay.Location = New System.Drawing.Point(3, 223)
        Me.lblLiveReplayDelay.Name = "lblLiveReplayDelay"
        Me.lblLiveReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLiveReplayDelay.Size = New System.Drawing.Size(92, 13)
        Me.lblLiveReplayDelay.TabIndex = 556
        Me.lblLiveReplayDelay.Text = "Delay of Message"
        '
        'cbLiveReplayDelay
        '
        Me.cbLiveReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbLiveReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLiveReplayDelay.FormattingEnabled = True
        Me.cbLiveReplayDelay.Location = New System.Drawing.Point(233, 219)
        Me.cbLiveReplayDelay.Name = "cbLiveReplayDelay"
        Me.cbLiveReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbLiveReplayDelay.TabIndex = 9
        '
        'lblLiveSQtype
        '
        Me.lblLiveSQtype.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLiveSQtype.AutoSize = True
        Me.lblLiveSQtype.Location = New System.Drawing.Point(3, 7)
        Me.lblLiveSQtype.Name = "lblLiveSQtype"
        Me.lblLiveSQtype.Size = New System.Drawing.Size(73, 13)
        Me.lblLiveSQtype.TabIndex = 550
        Me.lblLiveSQtype.Text = "Squelch Type"
        '
        'tpSenseClosed
        '
        Me.tpSenseClosed.BackColor = System.Drawing.SystemColors.Control
        Me.tpSenseClosed.Controls.Add(Me.tlpSenseClosed_b)
        Me.tpSenseClosed.Controls.Add(Me.chkSenseClosedEn)
        Me.tpSenseClosed.Controls.Add(Me.btnSensorClosedUpload)
        Me.tpSenseClosed.Controls.Add(Me.tlpSenseClosed)
        Me.tpSenseClosed.Location = New System.Drawing.Point(4, 22)
        Me.tpSenseClosed.Name = "tpSenseClosed"
        Me.tpSenseClosed.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSenseClosed.Size = New System.Drawing.Size(615, 289)
        Me.tpSenseClosed.TabIndex = 1
        Me.tpSenseClosed.Text = "Switch Closed"
        '
        'tlpSenseClosed_b
        '
        Me.tlpSenseClosed_b.ColumnCount = 2
        Me.tlpSenseClosed_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSenseClosed_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSenseClosed_b.Controls.Add(Me.cmdSensorClosedPlay, 0, 0)
        Me.tlpSenseClosed_b.Controls.Add(Me.btnSensorClosedSave, 1, 0)
        Me.tlpSenseClosed_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpSenseClosed_b.Name = "tlpSenseClosed_b"
        Me.tlpSenseClosed_b.RowCount = 1
        Me.tlpSenseClosed_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSenseClosed_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpSenseClosed_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpSenseClosed_b.TabIndex = 527
        '
        'cmdSensorClosedPlay
        '
        Me.cmdSensorClosedPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSensorClosedPlay.Location = New System.Drawing.Point(6, 3)
        Me.cmdSensorClosedPlay.Name = "cmdSensorClosedPlay"
        Me.cmdSensorClosedPlay.Size = New System.Drawing.Size(74, 21)
        Me.cmdSensorClosedPlay.TabIndex = 0
        Me.cmdSensorClosedPlay.Text = "Play"
        Me.cmdSensorClosedPlay.UseVisualStyleBackColor = True
        '
        'btnSensorClosedSave
        '
        Me.btnSensorClosedSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSensorClosedSave.Location = New System.Drawing.Point(92, 3)
        Me.btnSensorClosedSave.Name = "btnSensorClosedSave"
        Me.btnSensorClosedSave.Size = New System.Drawing.Size(74, 21)
        Me.btnSensorClosedSave.TabIndex = 525
        Me.btnSensorClosedSave.Text = "Record"
        Me.btnSensorClosedSave.UseVisualStyleBackColor = True
        '
        'chkSenseClosedEn
        '
        Me.chkSenseClosedEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSenseClosedEn.AutoSize = True
        Me.chkSenseClosedEn.Location = New System.Drawing.Point(5, 10)
        Me.chkSenseClosedEn.Name = "chkSenseClosedEn"
        Me.chkSenseClosedEn.Size = New System.Drawing.Size(175, 17)
        Me.chkSenseClosedEn.TabIndex = 0
        Me.chkSenseClosedEn.Text = "Enable Switch Closed Message"
        Me.chkSenseClosedEn.UseVisualStyleBackColor = True
        '
        'btnSensorClosedUpload
        '
        Me.btnSensorClosedUpload.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSensorClosedUpload.Location = New System.Drawing.Point(553, 96)
        Me.btnSensorClosedUpload.Name = "btnSensorClosedUpload"
        Me.btnSensorClosedUpload.Size = New System.Drawing.Size(53, 20)
        Me.btnSensorClosedUpload.TabIndex = 526
        Me.btnSensorClosedUpload.Text = "Upload"
        Me.btnSensorClosedUpload.UseVisualStyleBackColor = True
        Me.btnSensorClosedUpload.Visible = False
        '
        'tlpSenseClosed
        '
        Me.tlpSenseClosed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpSenseClosed.ColumnCount = 3
        Me.tlpSenseClosed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.30392!))
        Me.tlpSenseClosed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.69608!))
        Me.tlpSenseClosed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPAvolUOM, 2, 2)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPAfreqUOM, 2, 1)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPA_UOM, 2, 0)
        Me.tlpSenseClosed.Controls.Add(Me.chkSenseClosedUseRelay, 0, 5)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPA, 0, 0)
        Me.tlpSenseClosed.Controls.Add(Me.cbSenseClosedPA, 1, 0)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPAfreq, 0, 1)
        Me.tlpSenseClosed.Controls.Add(Me.cbSenseClosedPAfreq, 1, 1)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedPAvol, 0, 2)
        Me.tlpSenseClosed.Controls.Add(Me.cbSenseClosedPAvol, 1, 2)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedNumberOfReplays, 0, 3)
        Me.tlpSenseClosed.Controls.Add(Me.cbSenseClosedNumberOfReplays, 1, 3)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedReplayDelay, 0, 4)
        Me.tlpSenseClosed.Controls.Add(Me.cbSenseClosedReplayDelay, 1, 4)
        Me.tlpSenseClosed.Controls.Add(Me.lblSenseClosedReplayDelayUOM, 2, 4)
        Me.tlpSenseClosed.Location = New System.Drawing.Point(3, 33)
        Me.tlpSenseClosed.Name = "tlpSenseClosed"
        Me.tlpSenseClosed.RowCount = 7
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseClosed.Size = New System.Drawing.Size(394, 202)
        Me.tlpSenseClosed.TabIndex = 526
        '
        'lblSenseClosedPAvolUOM
        '
        Me.lblSenseClosedPAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPAvolUOM.AutoSize = True
        Me.lblSenseClosedPAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseClosedPAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseClosedPAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseClosedPAvolUOM.Location = New System.Drawing.Point(273, 63)
        Me.lblSenseClosedPAvolUOM.Name = "lblSenseClosedPAvolUOM"
        Me.lblSenseClosedPAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseClosedPAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblSenseClosedPAvolUOM.TabIndex = 587
        Me.lblSenseClosedPAvolUOM.Text = "%"
        '
        'lblSenseClosedPAfreqUOM
        '
        Me.lblSenseClosedPAfreqUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPAfreqUOM.AutoSize = True
        Me.lblSenseClosedPAfreqUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseClosedPAfreqUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseClosedPAfreqUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseClosedPAfreqUOM.Location = New System.Drawing.Point(273, 35)
        Me.lblSenseClosedPAfreqUOM.Name = "lblSenseClosedPAfreqUOM"
        Me.lblSenseClosedPAfreqUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseClosedPAfreqUOM.Size = New System.Drawing.Size(20, 13)
        Me.lblSenseClosedPAfreqUOM.TabIndex = 590
        Me.lblSenseClosedPAfreqUOM.Text = "Hz"
        '
        'lblSenseClosedPA_UOM
        '
        Me.lblSenseClosedPA_UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPA_UOM.AutoSize = True
        Me.lblSenseClosedPA_UOM.Location = New System.Drawing.Point(273, 7)
        Me.lblSenseClosedPA_UOM.Name = "lblSenseClosedPA_UOM"
        Me.lblSenseClosedPA_UOM.Size = New System.Drawing.Size(29, 13)
        Me.lblSenseClosedPA_UOM.TabIndex = 588
        Me.lblSenseClosedPA_UOM.Text = "Sec."
        '
        'chkSenseClosedUseRelay
        '
        Me.chkSenseClosedUseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSenseClosedUseRelay.AutoSize = True
        Me.chkSenseClosedUseRelay.Location = New System.Drawing.Point(3, 145)
        Me.chkSenseClosedUseRelay.Name = "chkSenseClosedUseRelay"
        Me.chkSenseClosedUseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkSenseClosedUseRelay.TabIndex = 5
        Me.chkSenseClosedUseRelay.Text = "Relay Enable"
        Me.chkSenseClosedUseRelay.UseVisualStyleBackColor = True
        '
        'lblSenseClosedPA
        '
        Me.lblSenseClosedPA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPA.AutoSize = True
        Me.lblSenseClosedPA.Location = New System.Drawing.Point(3, 7)
        Me.lblSenseClosedPA.Name = "lblSenseClosedPA"
        Me.lblSenseClosedPA.Size = New System.Drawing.Size(104, 13)
        Me.lblSenseClosedPA.TabIndex = 542
        Me.lblSenseClosedPA.Text = "Pre-Announce Time "
        '
        'cbSenseClosedPA
        '
        Me.cbSenseClosedPA.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseClosedPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseClosedPA.FormattingEnabled = True
        Me.cbSenseClosedPA.Location = New System.Drawing.Point(201, 3)
    End Sub

End Class
