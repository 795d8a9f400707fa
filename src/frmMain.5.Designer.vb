Partial Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart6()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Panel5.Controls.Add(chkLowBatAlert)
		Panel5.Controls.Add(chkBatterySaverEn)
		Panel5.Location = New System.Drawing.Point(328, 220)
		Panel5.Name = "Panel5"
		Panel5.Size = New System.Drawing.Size(298, 110)
		Panel5.TabIndex = 60
		pnlBattSaver.Controls.Add(lblUOMBattSvrDelayTm)
		pnlBattSaver.Controls.Add(lblBattSvrDelayTm)
		pnlBattSaver.Controls.Add(rtbBattSvrDelayTm)
		pnlBattSaver.Controls.Add(lblBattSvrSleepTm)
		pnlBattSaver.Controls.Add(LblUOMBattSvrSleepTm)
		pnlBattSaver.Controls.Add(rtbBattSvrSleepTm)
		pnlBattSaver.Location = New System.Drawing.Point(3, 53)
		pnlBattSaver.Name = "pnlBattSaver"
		pnlBattSaver.Size = New System.Drawing.Size(285, 53)
		pnlBattSaver.TabIndex = 42
		pnlOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		pnlOptions.Controls.Add(tlpAnalogMsgPlaybackOpt)
		pnlOptions.Location = New System.Drawing.Point(3, 64)
		pnlOptions.Name = "pnlOptions"
		pnlOptions.Size = New System.Drawing.Size(321, 145)
		pnlOptions.TabIndex = 0
		tlpAnalogMsgPlaybackOpt.ColumnCount = 3
		tlpAnalogMsgPlaybackOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.21118!))
		tlpAnalogMsgPlaybackOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0339!))
		tlpAnalogMsgPlaybackOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0339!))
		tlpAnalogMsgPlaybackOpt.Controls.Add(chkRecord_n_Play, 1, 4)
		tlpAnalogMsgPlaybackOpt.Controls.Add(CheckBox5, 0, 4)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblRecordPlayRepeats, 0, 3)
		tlpAnalogMsgPlaybackOpt.Controls.Add(Label79, 0, 0)
		tlpAnalogMsgPlaybackOpt.Controls.Add(rtbSpkrVol, 1, 0)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblUOMRecordPlayRepeats, 2, 3)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblUOMSpkrVol, 2, 0)
		tlpAnalogMsgPlaybackOpt.Controls.Add(cmbRecordPlayRepeats, 1, 3)
		tlpAnalogMsgPlaybackOpt.Controls.Add(chkPreAnnounceToneEn, 0, 1)
		tlpAnalogMsgPlaybackOpt.Controls.Add(rtbPreAnnounceTone, 1, 1)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblUOMDelayMessagePlayback, 2, 2)
		tlpAnalogMsgPlaybackOpt.Controls.Add(rtbDelayMessagePlayback, 1, 2)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblUOMPreAnnounceTone, 2, 1)
		tlpAnalogMsgPlaybackOpt.Controls.Add(lblDelayMessagePlayback, 0, 2)
		tlpAnalogMsgPlaybackOpt.Location = New System.Drawing.Point(5, 6)
		tlpAnalogMsgPlaybackOpt.Name = "tlpAnalogMsgPlaybackOpt"
		tlpAnalogMsgPlaybackOpt.RowCount = 5
		tlpAnalogMsgPlaybackOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpAnalogMsgPlaybackOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpAnalogMsgPlaybackOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpAnalogMsgPlaybackOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpAnalogMsgPlaybackOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
		tlpAnalogMsgPlaybackOpt.Size = New System.Drawing.Size(295, 134)
		tlpAnalogMsgPlaybackOpt.TabIndex = 517
		chkRecord_n_Play.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkRecord_n_Play.AutoSize = True
		tlpAnalogMsgPlaybackOpt.SetColumnSpan(chkRecord_n_Play, 2)
		chkRecord_n_Play.Location = New System.Drawing.Point(168, 110)
		chkRecord_n_Play.Name = "chkRecord_n_Play"
		chkRecord_n_Play.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
		chkRecord_n_Play.Size = New System.Drawing.Size(118, 17)
		chkRecord_n_Play.TabIndex = 516
		chkRecord_n_Play.Text = "Record and Play"
		chkRecord_n_Play.UseVisualStyleBackColor = True
		CheckBox5.Anchor = System.Windows.Forms.AnchorStyles.Left
		CheckBox5.AutoSize = True
		CheckBox5.Location = New System.Drawing.Point(3, 110)
		CheckBox5.Name = "CheckBox5"
		CheckBox5.Size = New System.Drawing.Size(131, 17)
		CheckBox5.TabIndex = 515
		CheckBox5.Text = "Interrupt Mode Enable"
		CheckBox5.UseVisualStyleBackColor = True
		lblRecordPlayRepeats.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblRecordPlayRepeats.AutoSize = True
		lblRecordPlayRepeats.BackColor = System.Drawing.SystemColors.Control
		lblRecordPlayRepeats.Cursor = System.Windows.Forms.Cursors.Default
		lblRecordPlayRepeats.ForeColor = System.Drawing.SystemColors.ControlText
		lblRecordPlayRepeats.Location = New System.Drawing.Point(3, 84)
		lblRecordPlayRepeats.Name = "lblRecordPlayRepeats"
		lblRecordPlayRepeats.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblRecordPlayRepeats.Size = New System.Drawing.Size(135, 13)
		lblRecordPlayRepeats.TabIndex = 514
		lblRecordPlayRepeats.Text = "Repeat Message Playback"
		Label79.Anchor = System.Windows.Forms.AnchorStyles.Left
		Label79.AutoSize = True
		Label79.BackColor = System.Drawing.SystemColors.Control
		Label79.Cursor = System.Windows.Forms.Cursors.Default
		Label79.ForeColor = System.Drawing.SystemColors.ControlText
		Label79.Location = New System.Drawing.Point(3, 6)
		Label79.Name = "Label79"
		Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label79.Size = New System.Drawing.Size(88, 13)
		Label79.TabIndex = 0
		Label79.Text = "Speaker Volume:"
		rtbSpkrVol.AccessibleName = "Speaker Volume"
		rtbSpkrVol.Anchor = System.Windows.Forms.AnchorStyles.Right
		rtbSpkrVol.Location = New System.Drawing.Point(179, 3)
		rtbSpkrVol.MaxLength = 3
		rtbSpkrVol.Name = "rtbSpkrVol"
		rtbSpkrVol.Size = New System.Drawing.Size(47, 20)
		rtbSpkrVol.TabIndex = 0
		rtbSpkrVol.Tag = "I|5|100|"
		rtbSpkrVol.Text = "51"
		lblUOMRecordPlayRepeats.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblUOMRecordPlayRepeats.AutoSize = True
		lblUOMRecordPlayRepeats.BackColor = System.Drawing.SystemColors.Control
		lblUOMRecordPlayRepeats.Cursor = System.Windows.Forms.Cursors.Default
		lblUOMRecordPlayRepeats.ForeColor = System.Drawing.SystemColors.ControlText
		lblUOMRecordPlayRepeats.Location = New System.Drawing.Point(232, 84)
		lblUOMRecordPlayRepeats.Name = "lblUOMRecordPlayRepeats"
		lblUOMRecordPlayRepeats.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblUOMRecordPlayRepeats.Size = New System.Drawing.Size(35, 13)
		lblUOMRecordPlayRepeats.TabIndex = 513
		lblUOMRecordPlayRepeats.Text = "Times"
		lblUOMSpkrVol.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblUOMSpkrVol.AutoSize = True
		lblUOMSpkrVol.BackColor = System.Drawing.SystemColors.Control
		lblUOMSpkrVol.Cursor = System.Windows.Forms.Cursors.Default
		lblUOMSpkrVol.ForeColor = System.Drawing.SystemColors.ControlText
		lblUOMSpkrVol.Location = New System.Drawing.Point(232, 6)
		lblUOMSpkrVol.Name = "lblUOMSpkrVol"
		lblUOMSpkrVol.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblUOMSpkrVol.Size = New System.Drawing.Size(10, 13)
		lblUOMSpkrVol.TabIndex = 43
		lblUOMSpkrVol.Text = " "
		cmbRecordPlayRepeats.Anchor = System.Windows.Forms.AnchorStyles.Right
		cmbRecordPlayRepeats.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		cmbRecordPlayRepeats.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		cmbRecordPlayRepeats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		cmbRecordPlayRepeats.FormattingEnabled = True
		cmbRecordPlayRepeats.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100", "101", "102", "103", "104", "105", "106", "107", "108", "109", "110", "111", "112", "113", "114", "115", "116", "117", "118", "119", "120", "121", "122", "123", "124", "125", "126", "127", "128", "129", "130", "131", "132", "133", "134", "135", "136", "137", _
			"138", "139", "140", "141", "142", "143", "144", "145", "146", "147", "148", "149", "150", "151", "152", "153", "154", "155", "156", "157", "158", "159", "160", "161", "162", "163", "164", "165", "166", "167", "168", "169", "170", "171", "172", "173", "174", "175", "176", "177", "178", "179", "180", "181", "182", "183", "184", "185", "186", "187", "188", "189", "190", "191", "192", "193", "194", "195", "196", "197", "198", "199", "200", "201", "202", "203", "204", "205", "206", "207", "208", "209", "210", "211", "212", "213", "214", "215", "216", "217", "218", "219", "220", "221", "222", "223", "224", "225", "226", "227", "228", "229", "230", "231", "232", "233", "234", "235", "236", "237", "238", "239", "240", "241", "242", "243", "244", "245", "246", "247", "248", "249", "250", "251", "252", "253", "254", "255"})
		cmbRecordPlayRepeats.Location = New System.Drawing.Point(181, 81)
		cmbRecordPlayRepeats.Name = "cmbRecordPlayRepeats"
		cmbRecordPlayRepeats.Size = New System.Drawing.Size(45, 21)
		cmbRecordPlayRepeats.TabIndex = 512
		chkPreAnnounceToneEn.Anchor = System.Windows.Forms.AnchorStyles.Left
		chkPreAnnounceToneEn.AutoSize = True
		chkPreAnnounceToneEn.Location = New System.Drawing.Point(3, 30)
		chkPreAnnounceToneEn.Name = "chkPreAnnounceToneEn"
		chkPreAnnounceToneEn.Size = New System.Drawing.Size(122, 17)
		chkPreAnnounceToneEn.TabIndex = 505
		chkPreAnnounceToneEn.Text = "Pre-Announce Tone"
		chkPreAnnounceToneEn.UseVisualStyleBackColor = True
		rtbPreAnnounceTone.AccessibleName = "Pre-Announce Tone"
		rtbPreAnnounceTone.Anchor = System.Windows.Forms.AnchorStyles.Right
		rtbPreAnnounceTone.Location = New System.Drawing.Point(179, 29)
		rtbPreAnnounceTone.MaxLength = 2
		rtbPreAnnounceTone.Name = "rtbPreAnnounceTone"
		rtbPreAnnounceTone.Size = New System.Drawing.Size(47, 20)
		rtbPreAnnounceTone.TabIndex = 506
		rtbPreAnnounceTone.Tag = "I|3|99|"
		rtbPreAnnounceTone.Text = "10"
		lblUOMDelayMessagePlayback.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblUOMDelayMessagePlayback.AutoSize = True
		lblUOMDelayMessagePlayback.BackColor = System.Drawing.SystemColors.Control
		lblUOMDelayMessagePlayback.Cursor = System.Windows.Forms.Cursors.Default
		lblUOMDelayMessagePlayback.ForeColor = System.Drawing.SystemColors.ControlText
		lblUOMDelayMessagePlayback.Location = New System.Drawing.Point(232, 58)
		lblUOMDelayMessagePlayback.Name = "lblUOMDelayMessagePlayback"
		lblUOMDelayMessagePlayback.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblUOMDelayMessagePlayback.Size = New System.Drawing.Size(47, 13)
		lblUOMDelayMessagePlayback.TabIndex = 510
		lblUOMDelayMessagePlayback.Text = "seconds"
		rtbDelayMessagePlayback.AccessibleName = "Delay Message Playback"
		rtbDelayMessagePlayback.Anchor = System.Windows.Forms.AnchorStyles.Right
		rtbDelayMessagePlayback.Location = New System.Drawing.Point(179, 55)
		rtbDelayMessagePlayback.MaxLength = 3
		rtbDelayMessagePlayback.Name = "rtbDelayMessagePlayback"
		rtbDelayMessagePlayback.Size = New System.Drawing.Size(47, 20)
		rtbDelayMessagePlayback.TabIndex = 509
		rtbDelayMessagePlayback.Tag = "I|0|255|"
		rtbDelayMessagePlayback.Text = "10"
		lblUOMPreAnnounceTone.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblUOMPreAnnounceTone.AutoSize = True
		lblUOMPreAnnounceTone.BackColor = System.Drawing.SystemColors.Control
		lblUOMPreAnnounceTone.Cursor = System.Windows.Forms.Cursors.Default
		lblUOMPreAnnounceTone.ForeColor = System.Drawing.SystemColors.ControlText
		lblUOMPreAnnounceTone.Location = New System.Drawing.Point(232, 32)
		lblUOMPreAnnounceTone.Name = "lblUOMPreAnnounceTone"
		lblUOMPreAnnounceTone.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblUOMPreAnnounceTone.Size = New System.Drawing.Size(53, 13)
		lblUOMPreAnnounceTone.TabIndex = 507
		lblUOMPreAnnounceTone.Text = "% Volume"
		lblDelayMessagePlayback.Anchor = System.Windows.Forms.AnchorStyles.Left
		lblDelayMessagePlayback.AutoSize = True
		lblDelayMessagePlayback.BackColor = System.Drawing.SystemColors.Control
		lblDelayMessagePlayback.Cursor = System.Windows.Forms.Cursors.Default
		lblDelayMessagePlayback.ForeColor = System.Drawing.SystemColors.ControlText
		lblDelayMessagePlayback.Location = New System.Drawing.Point(3, 58)
		lblDelayMessagePlayback.Name = "lblDelayMessagePlayback"
		lblDelayMessagePlayback.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDelayMessagePlayback.Size = New System.Drawing.Size(127, 13)
		lblDelayMessagePlayback.TabIndex = 508
		lblDelayMessagePlayback.Text = "Delay Message Playback"
		rtbAnalogCustID.Location = New System.Drawing.Point(81, 32)
		rtbAnalogCustID.MaxLength = 35
		rtbAnalogCustID.Name = "rtbAnalogCustID"
		rtbAnalogCustID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtbAnalogCustID.ShowSelectionMargin = True
		rtbAnalogCustID.Size = New System.Drawing.Size(272, 21)
		rtbAnalogCustID.TabIndex = 0
		rtbAnalogCustID.Text = ""
		CheckBox6.AutoSize = True
		CheckBox6.BackColor = System.Drawing.SystemColors.Control
		CheckBox6.Checked = True
		CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
		CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
		CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
		CheckBox6.Location = New System.Drawing.Point(424, 37)
		CheckBox6.Name = "CheckBox6"
		CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		CheckBox6.Size = New System.Drawing.Size(148, 17)
		CheckBox6.TabIndex = 5
		CheckBox6.Text = "Field Programming Enable"
		CheckBox6.UseVisualStyleBackColor = False
		pnlTune.Controls.Add(cmdReset)
		pnlTune.Controls.Add(chkSetFreq)
		pnlTune.Controls.Add(lblModel)
		pnlTune.Controls.Add(lblSelect)
		pnlTune.Controls.Add(flpSelect)
		pnlTune.Controls.Add(rtbFreq)
		pnlTune.Controls.Add(_lblFreq_0)
		pnlTune.Controls.Add(_lbl2_1)
		pnlTune.Controls.Add(lblCustID)
		pnlTune.Controls.Add(flpAlign)
		pnlTune.Location = New System.Drawing.Point(3, 1494)
		pnlTune.Name = "pnlTune"
		pnlTune.Size = New System.Drawing.Size(605, 357)
		pnlTune.TabIndex = 10015
		cmdReset.BackColor = System.Drawing.SystemColors.Control
		cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		cmdReset.Location = New System.Drawing.Point(372, 303)
		cmdReset.Name = "cmdReset"
		cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdReset.Size = New System.Drawing.Size(185, 25)
		cmdReset.TabIndex = 9999
		cmdReset.Text = "&Reset Radio to Factory Tuning"
		cmdReset.UseVisualStyleBackColor = False
		chkSetFreq.AutoSize = True
		chkSetFreq.Location = New System.Drawing.Point(387, 3)
		chkSetFreq.Name = "chkSetFreq"
		chkSetFreq.Size = New System.Drawing.Size(95, 17)
		chkSetFreq.TabIndex = 10013
		chkSetFreq.Text = "Set Frequency"
		chkSetFreq.UseVisualStyleBackColor = True
		chkSetFreq.Visible = False
		lblModel.AutoSize = True
		lblModel.BackColor = System.Drawing.SystemColors.Control
		lblModel.Cursor = System.Windows.Forms.Cursors.Default
		lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		lblModel.Location = New System.Drawing.Point(10, 10)
		lblModel.Name = "lblModel"
		lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblModel.Size = New System.Drawing.Size(39, 13)
		lblModel.TabIndex = 10012
		lblModel.Text = "Model:"
		lblSelect.AutoSize = True
		lblSelect.Location = New System.Drawing.Point(13, 47)
		lblSelect.Name = "lblSelect"
		lblSelect.Size = New System.Drawing.Size(37, 13)
		lblSelect.TabIndex = 10003
		lblSelect.Text = "Select"
		flpSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		flpSelect.Controls.Add(pnlSelect)
		flpSelect.Location = New System.Drawing.Point(7, 54)
		flpSelect.Name = "flpSelect"
		flpSelect.Size = New System.Drawing.Size(92, 279)
		flpSelect.TabIndex = 10002
		pnlSelect.Controls.Add(cmdDTMF)
		pnlSelect.Controls.Add(cmdFreq)
		pnlSelect.Controls.Add(cmdTone)
		pnlSelect.Controls.Add(cmdExit)
		pnlSelect.Controls.Add(cmdPower)
		pnlSelect.Controls.Add(cmdDev)
		pnlSelect.Controls.Add(cmdModBal)
		pnlSelect.Controls.Add(cmdUser)
		pnlSelect.Location = New System.Drawing.Point(3, 3)
		pnlSelect.Name = "pnlSelect"
		pnlSelect.Size = New System.Drawing.Size(82, 272)
		pnlSelect.TabIndex = 0
		cmdDTMF.BackColor = System.Drawing.SystemColors.Control
		cmdDTMF.Cursor = System.Windows.Forms.Cursors.Default
		cmdDTMF.ForeColor = System.Drawing.SystemColors.ControlText
		cmdDTMF.Location = New System.Drawing.Point(5, 109)
		cmdDTMF.Name = "cmdDTMF"
		cmdDTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdDTMF.Size = New System.Drawing.Size(70, 25)
		cmdDTMF.TabIndex = 3
		cmdDTMF.Text = "&DTMF"
		cmdDTMF.UseVisualStyleBackColor = False
		cmdFreq.BackColor = System.Drawing.SystemColors.Control
		cmdFreq.Cursor = System.Windows.Forms.Cursors.Default
		cmdFreq.ForeColor = System.Drawing.SystemColors.ControlText
		cmdFreq.Location = New System.Drawing.Point(5, 13)
		cmdFreq.Name = "cmdFreq"
		cmdFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdFreq.Size = New System.Drawing.Size(70, 25)
		cmdFreq.TabIndex = 0
		cmdFreq.Text = "&Frequency"
		cmdFreq.UseVisualStyleBackColor = False
		cmdTone.BackColor = System.Drawing.SystemColors.Control
		cmdTone.Cursor = System.Windows.Forms.Cursors.Default
		cmdTone.ForeColor = System.Drawing.SystemColors.ControlText
		cmdTone.Location = New System.Drawing.Point(5, 45)
		cmdTone.Name = "cmdTone"
		cmdTone.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdTone.Size = New System.Drawing.Size(70, 25)
		cmdTone.TabIndex = 1
		cmdTone.Text = "T&one"
		cmdTone.UseVisualStyleBackColor = False
		cmdExit.BackColor = System.Drawing.SystemColors.Control
		cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		cmdExit.DialogResult = System.Windows.Forms.DialogResult.OK
		cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		cmdExit.Location = New System.Drawing.Point(5, 245)
		cmdExit.Name = "cmdExit"
		cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdExit.Size = New System.Drawing.Size(70, 25)
		cmdExit.TabIndex = 7
		cmdExit.Text = "&Exit"
		cmdExit.UseVisualStyleBackColor = False
		cmdPower.BackColor = System.Drawing.SystemColors.Control
		cmdPower.Cursor = System.Windows.Forms.Cursors.Default
		cmdPower.ForeColor = System.Drawing.SystemColors.ControlText
		cmdPower.Location = New System.Drawing.Point(5, 141)
		cmdPower.Name = "cmdPower"
		cmdPower.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdPower.Size = New System.Drawing.Size(70, 25)
		cmdPower.TabIndex = 4
		cmdPower.Text = "&Power"
		cmdPower.UseVisualStyleBackColor = False
		cmdDev.BackColor = System.Drawing.SystemColors.Control
		cmdDev.Cursor = System.Windows.Forms.Cursors.Default
		cmdDev.ForeColor = System.Drawing.SystemColors.ControlText
		cmdDev.Location = New System.Drawing.Point(5, 77)
		cmdDev.Name = "cmdDev"
		cmdDev.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdDev.Size = New System.Drawing.Size(70, 25)
		cmdDev.TabIndex = 2
		cmdDev.Text = "&Voice"
		cmdDev.UseVisualStyleBackColor = False
		cmdModBal.BackColor = System.Drawing.SystemColors.Control
		cmdModBal.Cursor = System.Windows.Forms.Cursors.Default
		cmdModBal.ForeColor = System.Drawing.SystemColors.ControlText
		cmdModBal.Location = New System.Drawing.Point(5, 174)
		cmdModBal.Name = "cmdModBal"
		cmdModBal.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdModBal.Size = New System.Drawing.Size(70, 25)
		cmdModBal.TabIndex = 5
		cmdModBal.Text = "Mod &Bal"
		cmdModBal.UseVisualStyleBackColor = False
		cmdUser.BackColor = System.Drawing.SystemColors.Control
		cmdUser.Cursor = System.Windows.Forms.Cursors.Default
		cmdUser.ForeColor = System.Drawing.SystemColors.ControlText
		cmdUser.Location = New System.Drawing.Point(5, 205)
		cmdUser.Name = "cmdUser"
		cmdUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdUser.Size = New System.Drawing.Size(70, 25)
		cmdUser.TabIndex = 6
		cmdUser.Text = "&Misc"
		cmdUser.UseVisualStyleBackColor = False
		rtbFreq.BackColor = System.Drawing.Color.White
		rtbFreq.Location = New System.Drawing.Point(474, 27)
		rtbFreq.Multiline = False
		rtbFreq.Name = "rtbFreq"
		rtbFreq.Size = New System.Drawing.Size(81, 20)
		rtbFreq.TabIndex = 10001
		rtbFreq.TabStop = False
		rtbFreq.Text = "450.050"
		_lblFreq_0.AutoSize = True
		_lblFreq_0.BackColor = System.Drawing.SystemColors.Control
		_lblFreq_0.Cursor = System.Windows.Forms.Cursors.Default
		_lblFreq_0.ForeColor = System.Drawing.SystemColors.ControlText
		_lblFreq_0.Location = New System.Drawing.Point(359, 30)
		_lblFreq_0.Name = "_lblFreq_0"
		_lblFreq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblFreq_0.Size = New System.Drawing.Size(109, 13)
		_lblFreq_0.TabIndex = 48
		_lblFreq_0.Text = "Alignment Frequency:"
		_lbl2_1.AutoSize = True
		_lbl2_1.BackColor = System.Drawing.SystemColors.Control
		_lbl2_1.Cursor = System.Windows.Forms.Cursors.Default
		_lbl2_1.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl2_1.Location = New System.Drawing.Point(561, 30)
		_lbl2_1.Name = "_lbl2_1"
		_lbl2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl2_1.Size = New System.Drawing.Size(29, 13)
		_lbl2_1.TabIndex = 47
		_lbl2_1.Text = "MHz"
		lblCustID.AutoSize = True
		lblCustID.BackColor = System.Drawing.SystemColors.Control
		lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		lblCustID.Location = New System.Drawing.Point(9, 30)
		lblCustID.Name = "lblCustID"
		lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblCustID.Size = New System.Drawing.Size(68, 13)
		lblCustID.TabIndex = 44
		lblCustID.Text = "Customer ID:"
		flpAlign.Controls.Add(pnlFreq)
		flpAlign.Controls.Add(pnl2Tone)
		flpAlign.Controls.Add(pnlPower)
		flpAlign.Controls.Add(pnlDev)
		flpAlign.Controls.Add(pnlTone)
		flpAlign.Location = New System.Drawing.Point(102, 46)
		flpAlign.Name = "flpAlign"
		flpAlign.Size = New System.Drawing.Size(501, 293)
		flpAlign.TabIndex = 10012
		pnlFreq.Controls.Add(lblFreq)
		pnlFreq.Controls.Add(pnlFreq2)
		pnlFreq.Location = New System.Drawing.Point(3, 3)
		pnlFreq.Name = "pnlFreq"
		pnlFreq.Size = New System.Drawing.Size(495, 288)
		pnlFreq.TabIndex = 10006
		lblFreq.AutoSize = True
		lblFreq.Location = New System.Drawing.Point(16, -2)
		lblFreq.Name = "lblFreq"
		lblFreq.Size = New System.Drawing.Size(57, 13)
		lblFreq.TabIndex = 10007
		lblFreq.Text = "Frequency"
		pnlFreq2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		pnlFreq2.Controls.Add(_cmdTune_1)
		pnlFreq2.Controls.Add(rtbDigFreqAdj)
		pnlFreq2.Controls.Add(rbDigFreqAdj)
		pnlFreq2.Controls.Add(rtbFreqAdj)
		pnlFreq2.Controls.Add(_OptSelect_1)
		pnlFreq2.Controls.Add(cmdCancel_1)
		pnlFreq2.Controls.Add(rtbFreqHlp)
		pnlFreq2.Controls.Add(_cmdSave_1)
		pnlFreq2.Controls.Add(_hsbAdjust_1)
		pnlFreq2.Location = New System.Drawing.Point(3, 5)
		pnlFreq2.Name = "pnlFreq2"
		pnlFreq2.Size = New System.Drawing.Size(488, 279)
		pnlFreq2.TabIndex = 0
		_cmdTune_1.BackColor = System.Drawing.SystemColors.Control
		_cmdTune_1.Cursor = System.Windows.Forms.Cursors.Default
		_cmdTune_1.ForeColor = System.Drawing.SystemColors.ControlText
		_cmdTune_1.Location = New System.Drawing.Point(19, 246)
		_cmdTune_1.Name = "_cmdTune_1"
		_cmdTune_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmdTune_1.Size = New System.Drawing.Size(63, 25)
		_cmdTune_1.TabIndex = 2
		_cmdTune_1.Text = "&Tune"
		_cmdTune_1.UseVisualStyleBackColor = False
		rtbDigFreqAdj.Enabled = False
		rtbDigFreqAdj.Location = New System.Drawing.Point(192, 39)
		rtbDigFreqAdj.MaxLength = 4
		rtbDigFreqAdj.Name = "rtbDigFreqAdj"
		rtbDigFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtbDigFreqAdj.Size = New System.Drawing.Size(33, 20)
		rtbDigFreqAdj.TabIndex = 10003
		rtbDigFreqAdj.Tag = "I|0|255|"
		rtbDigFreqAdj.Text = "35"
		rbDigFreqAdj.AutoSize = True
		rbDigFreqAdj.BackColor = System.Drawing.SystemColors.Control
		rbDigFreqAdj.Cursor = System.Windows.Forms.Cursors.Default
		rbDigFreqAdj.ForeColor = System.Drawing.SystemColors.ControlText
		rbDigFreqAdj.Location = New System.Drawing.Point(16, 38)
		rbDigFreqAdj.Name = "rbDigFreqAdj"
		rbDigFreqAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbDigFreqAdj.Size = New System.Drawing.Size(162, 17)
		rbDigFreqAdj.TabIndex = 1
		rbDigFreqAdj.TabStop = True
		rbDigFreqAdj.Text = "Digital Frequency Adjustment"
		rbDigFreqAdj.UseVisualStyleBackColor = False
		rtbFreqAdj.Enabled = False
		rtbFreqAdj.Location = New System.Drawing.Point(192, 13)
		rtbFreqAdj.MaxLength = 4
		rtbFreqAdj.Name = "rtbFreqAdj"
		rtbFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtbFreqAdj.Size = New System.Drawing.Size(33, 20)
		rtbFreqAdj.TabIndex = 10001
		rtbFreqAdj.Tag = "I|0|255|"
		rtbFreqAdj.Text = "35"
		_OptSelect_1.AutoSize = True
		_OptSelect_1.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_1.Checked = True
		_OptSelect_1.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_1.Location = New System.Drawing.Point(16, 12)
		_OptSelect_1.Name = "_OptSelect_1"
		_OptSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_1.Size = New System.Drawing.Size(130, 17)
		_OptSelect_1.TabIndex = 0
		_OptSelect_1.TabStop = True
		_OptSelect_1.Text = "Frequency Adjustment"
		_OptSelect_1.UseVisualStyleBackColor = False
		cmdCancel_1.BackColor = System.Drawing.SystemColors.Control
		cmdCancel_1.Cursor = System.Windows.Forms.Cursors.Default
		cmdCancel_1.Enabled = False
		cmdCancel_1.ForeColor = System.Drawing.SystemColors.ControlText
		cmdCancel_1.Location = New System.Drawing.Point(163, 246)
		cmdCancel_1.Name = "cmdCancel_1"
		cmdCancel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdCancel_1.Size = New System.Drawing.Size(65, 25)
		cmdCancel_1.TabIndex = 4
		cmdCancel_1.Text = "&Cancel"
		cmdCancel_1.UseVisualStyleBackColor = False
		rtbFreqHlp.BackColor = System.Drawing.Color.White
		rtbFreqHlp.Location = New System.Drawing.Point(237, 6)
		rtbFreqHlp.Name = "rtbFreqHlp"
		rtbFreqHlp.ReadOnly = True
		rtbFreqHlp.Size = New System.Drawing.Size(249, 235)
		rtbFreqHlp.TabIndex = 10002
		rtbFreqHlp.TabStop = False
		rtbFreqHlp.Text = resources.GetString("rtbFreqHlp.Text")
		_cmdSave_1.BackColor = System.Drawing.SystemColors.Control
		_cmdSave_1.Cursor = System.Windows.Forms.Cursors.Default
		_cmdSave_1.Enabled = False
		_cmdSave_1.ForeColor = System.Drawing.SystemColors.ControlText
		_cmdSave_1.Location = New System.Drawing.Point(91, 246)
		_cmdSave_1.Name = "_cmdSave_1"
		_cmdSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmdSave_1.Size = New System.Drawing.Size(65, 25)
		_cmdSave_1.TabIndex = 3
		_cmdSave_1.Text = "&Save"
		_cmdSave_1.UseVisualStyleBackColor = False
		_hsbAdjust_1.Cursor = System.Windows.Forms.Cursors.Default
		_hsbAdjust_1.Enabled = False
		_hsbAdjust_1.Location = New System.Drawing.Point(19, 222)
		_hsbAdjust_1.Maximum = 9
		_hsbAdjust_1.Minimum = -255
		_hsbAdjust_1.Name = "_hsbAdjust_1"
		_hsbAdjust_1.Size = New System.Drawing.Size(209, 17)
		_hsbAdjust_1.TabIndex = 15
		_hsbAdjust_1.TabStop = True
		pnl2Tone.Controls.Add(lbl2Tone)
		pnl2Tone.Controls.Add(pnl2Tone2)
		pnl2Tone.Location = New System.Drawing.Point(3, 297)
		pnl2Tone.Name = "pnl2Tone"
		pnl2Tone.Size = New System.Drawing.Size(495, 288)
		pnl2Tone.TabIndex = 10010
		lbl2Tone.AutoSize = True
		lbl2Tone.Location = New System.Drawing.Point(16, -1)
		lbl2Tone.Name = "lbl2Tone"
		lbl2Tone.Size = New System.Drawing.Size(37, 13)
		lbl2Tone.TabIndex = 0
		lbl2Tone.Text = "DTMF"
		pnl2Tone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		pnl2Tone2.Controls.Add(_OptSelect_30)
		pnl2Tone2.Controls.Add(rtb2toneWBDev)
		pnl2Tone2.Controls.Add(_OptSelect_36)
		pnl2Tone2.Controls.Add(rtbDTMFDevHelp)
		pnl2Tone2.Controls.Add(_hsbAdjust_7)
		pnl2Tone2.Controls.Add(rtb2toneNBDev)
		pnl2Tone2.Controls.Add(_OptSelect_35)
		pnl2Tone2.Controls.Add(cmdCancel_7)
		pnl2Tone2.Controls.Add(rtbDTMFOffTime)
		pnl2Tone2.Controls.Add(_cmdSave_7)
		pnl2Tone2.Controls.Add(rtbDTMFOnTime)
		pnl2Tone2.Controls.Add(_OptSelect_34)
		pnl2Tone2.Controls.Add(rtbDTMFStartDly)
		pnl2Tone2.Controls.Add(_cmdTune_7)
		pnl2Tone2.Controls.Add(rtb2ToneStartDly)
		pnl2Tone2.Controls.Add(_OptSelect_31)
		pnl2Tone2.Controls.Add(rtbSidetoneLvl)
		pnl2Tone2.Controls.Add(_OptSelect_33)
		pnl2Tone2.Controls.Add(_OptSelect_32)
		pnl2Tone2.Location = New System.Drawing.Point(3, 5)
		pnl2Tone2.Name = "pnl2Tone2"
		pnl2Tone2.Size = New System.Drawing.Size(488, 279)
		pnl2Tone2.TabIndex = 0
		_OptSelect_30.AutoSize = True
		_OptSelect_30.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_30.Checked = True
		_OptSelect_30.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_30.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_30.Location = New System.Drawing.Point(16, 12)
		_OptSelect_30.Name = "_OptSelect_30"
		_OptSelect_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_30.Size = New System.Drawing.Size(126, 17)
		_OptSelect_30.TabIndex = 99
		_OptSelect_30.TabStop = True
		_OptSelect_30.Text = "Wide Band Deviation"
		_OptSelect_30.UseVisualStyleBackColor = False
		_OptSelect_36.AutoSize = True
		_OptSelect_36.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_36.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_36.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_36.Location = New System.Drawing.Point(16, 116)
		_OptSelect_36.Name = "_OptSelect_36"
		_OptSelect_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_36.Size = New System.Drawing.Size(120, 17)
		_OptSelect_36.TabIndex = 105
		_OptSelect_36.TabStop = True
		_OptSelect_36.Text = "DTMF Off Time (ms)"
		_OptSelect_36.UseVisualStyleBackColor = False
		rtbDTMFDevHelp.BackColor = System.Drawing.Color.White
		rtbDTMFDevHelp.Location = New System.Drawing.Point(237, 6)
		rtbDTMFDevHelp.Name = "rtbDTMFDevHelp"
		rtbDTMFDevHelp.ReadOnly = True
		rtbDTMFDevHelp.Size = New System.Drawing.Size(249, 235)
		rtbDTMFDevHelp.TabIndex = 10008
		rtbDTMFDevHelp.TabStop = False
		rtbDTMFDevHelp.Text = resources.GetString("rtbDTMFDevHelp.Text")
		_hsbAdjust_7.Cursor = System.Windows.Forms.Cursors.Default
		_hsbAdjust_7.Enabled = False
		_hsbAdjust_7.Location = New System.Drawing.Point(19, 222)
		_hsbAdjust_7.Maximum = 264
		_hsbAdjust_7.Name = "_hsbAdjust_7"
		_hsbAdjust_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		_hsbAdjust_7.Size = New System.Drawing.Size(209, 17)
		_hsbAdjust_7.TabIndex = 111
		_hsbAdjust_7.TabStop = True
		_OptSelect_35.AutoSize = True
		_OptSelect_35.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_35.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_35.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_35.Location = New System.Drawing.Point(16, 90)
		_OptSelect_35.Name = "_OptSelect_35"
		_OptSelect_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_35.Size = New System.Drawing.Size(120, 17)
		_OptSelect_35.TabIndex = 104
		_OptSelect_35.TabStop = True
		_OptSelect_35.Text = "DTMF On Time (ms)"
		_OptSelect_35.UseVisualStyleBackColor = False
		cmdCancel_7.BackColor = System.Drawing.SystemColors.Control
		cmdCancel_7.Cursor = System.Windows.Forms.Cursors.Default
		cmdCancel_7.Enabled = False
		cmdCancel_7.ForeColor = System.Drawing.SystemColors.ControlText
		cmdCancel_7.Location = New System.Drawing.Point(163, 246)
		cmdCancel_7.Name = "cmdCancel_7"
		cmdCancel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdCancel_7.Size = New System.Drawing.Size(65, 25)
		cmdCancel_7.TabIndex = 108
		cmdCancel_7.Text = "Cancel"
		cmdCancel_7.UseVisualStyleBackColor = False
		_cmdSave_7.BackColor = System.Drawing.SystemColors.Control
		_cmdSave_7.Cursor = System.Windows.Forms.Cursors.Default
		_cmdSave_7.Enabled = False
		_cmdSave_7.ForeColor = System.Drawing.SystemColors.ControlText
		_cmdSave_7.Location = New System.Drawing.Point(91, 246)
		_cmdSave_7.Name = "_cmdSave_7"
		_cmdSave_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmdSave_7.Size = New System.Drawing.Size(65, 25)
		_cmdSave_7.TabIndex = 107
		_cmdSave_7.Text = "Save"
		_cmdSave_7.UseVisualStyleBackColor = False
		_OptSelect_34.AutoSize = True
		_OptSelect_34.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_34.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_34.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_34.Location = New System.Drawing.Point(16, 64)
		_OptSelect_34.Name = "_OptSelect_34"
		_OptSelect_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_34.Size = New System.Drawing.Size(132, 17)
		_OptSelect_34.TabIndex = 103
		_OptSelect_34.TabStop = True
		_OptSelect_34.Text = "DTMF Start Delay (ms)"
		_OptSelect_34.UseVisualStyleBackColor = False
		rtbDTMFStartDly.AccessibleName = "DTMF Start Delay"
		rtbDTMFStartDly.Enabled = False
		rtbDTMFStartDly.Location = New System.Drawing.Point(192, 65)
		rtbDTMFStartDly.MaxLength = 4
		rtbDTMFStartDly.Name = "rtbDTMFStartDly"
		rtbDTMFStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtbDTMFStartDly.Size = New System.Drawing.Size(33, 20)
		rtbDTMFStartDly.TabIndex = 10003
		rtbDTMFStartDly.Tag = "I|0|8000|"
		rtbDTMFStartDly.Text = "34"
		_cmdTune_7.BackColor = System.Drawing.SystemColors.Control
		_cmdTune_7.Cursor = System.Windows.Forms.Cursors.Default
		_cmdTune_7.ForeColor = System.Drawing.SystemColors.ControlText
		_cmdTune_7.Location = New System.Drawing.Point(19, 246)
		_cmdTune_7.Name = "_cmdTune_7"
		_cmdTune_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cmdTune_7.Size = New System.Drawing.Size(65, 25)
		_cmdTune_7.TabIndex = 106
		_cmdTune_7.Text = "Tune"
		_cmdTune_7.UseVisualStyleBackColor = False
		rtb2ToneStartDly.AccessibleName = "2-Tone Encode Start Delay"
		rtb2ToneStartDly.Enabled = False
		rtb2ToneStartDly.Location = New System.Drawing.Point(192, 143)
		rtb2ToneStartDly.MaxLength = 4
		rtb2ToneStartDly.Name = "rtb2ToneStartDly"
		rtb2ToneStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtb2ToneStartDly.Size = New System.Drawing.Size(33, 20)
		rtb2ToneStartDly.TabIndex = 10002
		rtb2ToneStartDly.Tag = "I|0|8000|"
		rtb2ToneStartDly.Text = "34"
		rtb2ToneStartDly.Visible = False
		_OptSelect_31.AutoSize = True
		_OptSelect_31.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_31.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_31.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_31.Location = New System.Drawing.Point(16, 38)
		_OptSelect_31.Name = "_OptSelect_31"
		_OptSelect_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		_OptSelect_31.Size = New System.Drawing.Size(135, 17)
		_OptSelect_31.TabIndex = 100
		_OptSelect_31.TabStop = True
		_OptSelect_31.Text = "Narrow Band Deviation"
		_OptSelect_31.UseVisualStyleBackColor = False
		rtbSidetoneLvl.AccessibleName = "Sidetone Level"
		rtbSidetoneLvl.Enabled = False
		rtbSidetoneLvl.Location = New System.Drawing.Point(192, 166)
		rtbSidetoneLvl.MaxLength = 3
		rtbSidetoneLvl.Name = "rtbSidetoneLvl"
		rtbSidetoneLvl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		rtbSidetoneLvl.Size = New System.Drawing.Size(33, 20)
		rtbSidetoneLvl.TabIndex = 10001
		rtbSidetoneLvl.Tag = "I|0|100|"
		rtbSidetoneLvl.Text = "25"
		rtbSidetoneLvl.Visible = False
		_OptSelect_33.AutoSize = True
		_OptSelect_33.BackColor = System.Drawing.SystemColors.Control
		_OptSelect_33.Cursor = System.Windows.Forms.Cursors.Default
		_OptSelect_33.ForeColor = System.Drawing.SystemColors.ControlText
		_OptSelect_33.Location = New System.Drawing.Point(16, 142)
		_OptSelect_33.Name = "_OptSelect_33"
	End Sub
#End Region
End Class
