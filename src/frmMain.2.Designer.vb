Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        '
        'cbSenseClosedPA
        '
        Me.cbSenseClosedPA.Name = "cbSenseClosedPA"
        Me.cbSenseClosedPA.Size = New System.Drawing.Size(66, 21)
        Me.cbSenseClosedPA.TabIndex = 0
        '
        'lblSenseClosedPAfreq
        '
        Me.lblSenseClosedPAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPAfreq.AutoSize = True
        Me.lblSenseClosedPAfreq.Location = New System.Drawing.Point(3, 35)
        Me.lblSenseClosedPAfreq.Name = "lblSenseClosedPAfreq"
        Me.lblSenseClosedPAfreq.Size = New System.Drawing.Size(156, 13)
        Me.lblSenseClosedPAfreq.TabIndex = 574
        Me.lblSenseClosedPAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'cbSenseClosedPAfreq
        '
        Me.cbSenseClosedPAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseClosedPAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseClosedPAfreq.FormattingEnabled = True
        Me.cbSenseClosedPAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbSenseClosedPAfreq.Location = New System.Drawing.Point(190, 31)
        Me.cbSenseClosedPAfreq.Name = "cbSenseClosedPAfreq"
        Me.cbSenseClosedPAfreq.Size = New System.Drawing.Size(77, 21)
        Me.cbSenseClosedPAfreq.TabIndex = 1
        '
        'lblSenseClosedPAvol
        '
        Me.lblSenseClosedPAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedPAvol.AutoSize = True
        Me.lblSenseClosedPAvol.Location = New System.Drawing.Point(3, 63)
        Me.lblSenseClosedPAvol.Name = "lblSenseClosedPAvol"
        Me.lblSenseClosedPAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblSenseClosedPAvol.TabIndex = 569
        Me.lblSenseClosedPAvol.Text = "Pre-Announce Volume "
        '
        'cbSenseClosedPAvol
        '
        Me.cbSenseClosedPAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseClosedPAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseClosedPAvol.FormattingEnabled = True
        Me.cbSenseClosedPAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbSenseClosedPAvol.Location = New System.Drawing.Point(226, 59)
        Me.cbSenseClosedPAvol.Name = "cbSenseClosedPAvol"
        Me.cbSenseClosedPAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseClosedPAvol.TabIndex = 2
        '
        'lblSenseClosedNumberOfReplays
        '
        Me.lblSenseClosedNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedNumberOfReplays.AutoSize = True
        Me.lblSenseClosedNumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseClosedNumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseClosedNumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseClosedNumberOfReplays.Location = New System.Drawing.Point(3, 91)
        Me.lblSenseClosedNumberOfReplays.Name = "lblSenseClosedNumberOfReplays"
        Me.lblSenseClosedNumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseClosedNumberOfReplays.Size = New System.Drawing.Size(97, 13)
        Me.lblSenseClosedNumberOfReplays.TabIndex = 535
        Me.lblSenseClosedNumberOfReplays.Text = "Number of Replays"
        '
        'cbSenseClosedNumberOfReplays
        '
        Me.cbSenseClosedNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseClosedNumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseClosedNumberOfReplays.FormattingEnabled = True
        Me.cbSenseClosedNumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbSenseClosedNumberOfReplays.Location = New System.Drawing.Point(226, 87)
        Me.cbSenseClosedNumberOfReplays.Name = "cbSenseClosedNumberOfReplays"
        Me.cbSenseClosedNumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseClosedNumberOfReplays.TabIndex = 3
        '
        'lblSenseClosedReplayDelay
        '
        Me.lblSenseClosedReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedReplayDelay.AutoSize = True
        Me.lblSenseClosedReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseClosedReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseClosedReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseClosedReplayDelay.Location = New System.Drawing.Point(3, 119)
        Me.lblSenseClosedReplayDelay.Name = "lblSenseClosedReplayDelay"
        Me.lblSenseClosedReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseClosedReplayDelay.Size = New System.Drawing.Size(95, 13)
        Me.lblSenseClosedReplayDelay.TabIndex = 533
        Me.lblSenseClosedReplayDelay.Text = "Delay of Message "
        '
        'cbSenseClosedReplayDelay
        '
        Me.cbSenseClosedReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseClosedReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseClosedReplayDelay.FormattingEnabled = True
        Me.cbSenseClosedReplayDelay.Location = New System.Drawing.Point(226, 115)
        Me.cbSenseClosedReplayDelay.Name = "cbSenseClosedReplayDelay"
        Me.cbSenseClosedReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseClosedReplayDelay.TabIndex = 4
        '
        'lblSenseClosedReplayDelayUOM
        '
        Me.lblSenseClosedReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseClosedReplayDelayUOM.AutoSize = True
        Me.lblSenseClosedReplayDelayUOM.Location = New System.Drawing.Point(273, 119)
        Me.lblSenseClosedReplayDelayUOM.Name = "lblSenseClosedReplayDelayUOM"
        Me.lblSenseClosedReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblSenseClosedReplayDelayUOM.TabIndex = 589
        Me.lblSenseClosedReplayDelayUOM.Text = "Sec."
        '
        'tpSenseOpened
        '
        Me.tpSenseOpened.BackColor = System.Drawing.SystemColors.Control
        Me.tpSenseOpened.Controls.Add(Me.tlpSenseOpened_b)
        Me.tpSenseOpened.Controls.Add(Me.chkSenseOpenedEn)
        Me.tpSenseOpened.Controls.Add(Me.cmdSensorOpenedUpload)
        Me.tpSenseOpened.Controls.Add(Me.tlpSenseOpened)
        Me.tpSenseOpened.Location = New System.Drawing.Point(4, 22)
        Me.tpSenseOpened.Name = "tpSenseOpened"
        Me.tpSenseOpened.Size = New System.Drawing.Size(615, 289)
        Me.tpSenseOpened.TabIndex = 2
        Me.tpSenseOpened.Text = "Switch Opened"
        '
        'tlpSenseOpened_b
        '
        Me.tlpSenseOpened_b.ColumnCount = 2
        Me.tlpSenseOpened_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSenseOpened_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSenseOpened_b.Controls.Add(Me.cmdSensorOpenedPlay, 0, 0)
        Me.tlpSenseOpened_b.Controls.Add(Me.cmdSensorOpenedSave, 1, 0)
        Me.tlpSenseOpened_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpSenseOpened_b.Name = "tlpSenseOpened_b"
        Me.tlpSenseOpened_b.RowCount = 1
        Me.tlpSenseOpened_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSenseOpened_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpSenseOpened_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpSenseOpened_b.TabIndex = 527
        '
        'cmdSensorOpenedPlay
        '
        Me.cmdSensorOpenedPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSensorOpenedPlay.AutoSize = True
        Me.cmdSensorOpenedPlay.Location = New System.Drawing.Point(6, 3)
        Me.cmdSensorOpenedPlay.Name = "cmdSensorOpenedPlay"
        Me.cmdSensorOpenedPlay.Size = New System.Drawing.Size(74, 22)
        Me.cmdSensorOpenedPlay.TabIndex = 0
        Me.cmdSensorOpenedPlay.Text = "Play"
        Me.cmdSensorOpenedPlay.UseVisualStyleBackColor = True
        '
        'cmdSensorOpenedSave
        '
        Me.cmdSensorOpenedSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSensorOpenedSave.AutoSize = True
        Me.cmdSensorOpenedSave.Location = New System.Drawing.Point(92, 3)
        Me.cmdSensorOpenedSave.Name = "cmdSensorOpenedSave"
        Me.cmdSensorOpenedSave.Size = New System.Drawing.Size(74, 22)
        Me.cmdSensorOpenedSave.TabIndex = 548
        Me.cmdSensorOpenedSave.Text = "Record"
        Me.cmdSensorOpenedSave.UseVisualStyleBackColor = True
        '
        'chkSenseOpenedEn
        '
        Me.chkSenseOpenedEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSenseOpenedEn.AutoSize = True
        Me.chkSenseOpenedEn.Location = New System.Drawing.Point(5, 10)
        Me.chkSenseOpenedEn.Name = "chkSenseOpenedEn"
        Me.chkSenseOpenedEn.Size = New System.Drawing.Size(181, 17)
        Me.chkSenseOpenedEn.TabIndex = 0
        Me.chkSenseOpenedEn.Text = "Enable Switch Opened Message"
        Me.chkSenseOpenedEn.UseVisualStyleBackColor = True
        '
        'cmdSensorOpenedUpload
        '
        Me.cmdSensorOpenedUpload.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmdSensorOpenedUpload.Location = New System.Drawing.Point(543, 93)
        Me.cmdSensorOpenedUpload.Name = "cmdSensorOpenedUpload"
        Me.cmdSensorOpenedUpload.Size = New System.Drawing.Size(60, 21)
        Me.cmdSensorOpenedUpload.TabIndex = 549
        Me.cmdSensorOpenedUpload.Text = "Upload"
        Me.cmdSensorOpenedUpload.UseVisualStyleBackColor = True
        Me.cmdSensorOpenedUpload.Visible = False
        '
        'tlpSenseOpened
        '
        Me.tlpSenseOpened.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpSenseOpened.ColumnCount = 3
        Me.tlpSenseOpened.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.28934!))
        Me.tlpSenseOpened.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.71066!))
        Me.tlpSenseOpened.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPAvolUOM, 2, 2)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedReplayDelayUOM, 2, 4)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPAfreqUOM, 2, 1)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPA, 0, 0)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPA_UOM, 2, 0)
        Me.tlpSenseOpened.Controls.Add(Me.cbSenseOpenedPA, 1, 0)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPAfreq, 0, 1)
        Me.tlpSenseOpened.Controls.Add(Me.chkSenseOpenedUseRelay, 0, 5)
        Me.tlpSenseOpened.Controls.Add(Me.cbSenseOpenedPAfreq, 1, 1)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedPAvol, 0, 2)
        Me.tlpSenseOpened.Controls.Add(Me.cbSenseOpenedPAvol, 1, 2)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedNumberOfReplays, 0, 3)
        Me.tlpSenseOpened.Controls.Add(Me.cbSenseOpenedNumberOfReplays, 1, 3)
        Me.tlpSenseOpened.Controls.Add(Me.lblSenseOpenedReplayDelay, 0, 4)
        Me.tlpSenseOpened.Controls.Add(Me.cbSenseOpenedReplayDelay, 1, 4)
        Me.tlpSenseOpened.Location = New System.Drawing.Point(3, 33)
        Me.tlpSenseOpened.Name = "tlpSenseOpened"
        Me.tlpSenseOpened.RowCount = 7
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.tlpSenseOpened.Size = New System.Drawing.Size(394, 202)
        Me.tlpSenseOpened.TabIndex = 527
        '
        'lblSenseOpenedPAvolUOM
        '
        Me.lblSenseOpenedPAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPAvolUOM.AutoSize = True
        Me.lblSenseOpenedPAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseOpenedPAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseOpenedPAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseOpenedPAvolUOM.Location = New System.Drawing.Point(273, 63)
        Me.lblSenseOpenedPAvolUOM.Name = "lblSenseOpenedPAvolUOM"
        Me.lblSenseOpenedPAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseOpenedPAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblSenseOpenedPAvolUOM.TabIndex = 591
        Me.lblSenseOpenedPAvolUOM.Text = "%"
        '
        'lblSenseOpenedReplayDelayUOM
        '
        Me.lblSenseOpenedReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedReplayDelayUOM.AutoSize = True
        Me.lblSenseOpenedReplayDelayUOM.Location = New System.Drawing.Point(273, 119)
        Me.lblSenseOpenedReplayDelayUOM.Name = "lblSenseOpenedReplayDelayUOM"
        Me.lblSenseOpenedReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblSenseOpenedReplayDelayUOM.TabIndex = 588
        Me.lblSenseOpenedReplayDelayUOM.Text = "Sec."
        '
        'lblSenseOpenedPAfreqUOM
        '
        Me.lblSenseOpenedPAfreqUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPAfreqUOM.AutoSize = True
        Me.lblSenseOpenedPAfreqUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseOpenedPAfreqUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseOpenedPAfreqUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseOpenedPAfreqUOM.Location = New System.Drawing.Point(273, 35)
        Me.lblSenseOpenedPAfreqUOM.Name = "lblSenseOpenedPAfreqUOM"
        Me.lblSenseOpenedPAfreqUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseOpenedPAfreqUOM.Size = New System.Drawing.Size(20, 13)
        Me.lblSenseOpenedPAfreqUOM.TabIndex = 590
        Me.lblSenseOpenedPAfreqUOM.Text = "Hz"
        '
        'lblSenseOpenedPA
        '
        Me.lblSenseOpenedPA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPA.AutoSize = True
        Me.lblSenseOpenedPA.Location = New System.Drawing.Point(3, 7)
        Me.lblSenseOpenedPA.Name = "lblSenseOpenedPA"
        Me.lblSenseOpenedPA.Size = New System.Drawing.Size(104, 13)
        Me.lblSenseOpenedPA.TabIndex = 565
        Me.lblSenseOpenedPA.Text = "Pre-Announce Time "
        '
        'lblSenseOpenedPA_UOM
        '
        Me.lblSenseOpenedPA_UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPA_UOM.AutoSize = True
        Me.lblSenseOpenedPA_UOM.Location = New System.Drawing.Point(273, 7)
        Me.lblSenseOpenedPA_UOM.Name = "lblSenseOpenedPA_UOM"
        Me.lblSenseOpenedPA_UOM.Size = New System.Drawing.Size(29, 13)
        Me.lblSenseOpenedPA_UOM.TabIndex = 587
        Me.lblSenseOpenedPA_UOM.Text = "Sec."
        '
        'cbSenseOpenedPA
        '
        Me.cbSenseOpenedPA.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseOpenedPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseOpenedPA.FormattingEnabled = True
        Me.cbSenseOpenedPA.Location = New System.Drawing.Point(201, 3)
        Me.cbSenseOpenedPA.Name = "cbSenseOpenedPA"
        Me.cbSenseOpenedPA.Size = New System.Drawing.Size(66, 21)
        Me.cbSenseOpenedPA.TabIndex = 0
        '
        'lblSenseOpenedPAfreq
        '
        Me.lblSenseOpenedPAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPAfreq.AutoSize = True
        Me.lblSenseOpenedPAfreq.Location = New System.Drawing.Point(3, 35)
        Me.lblSenseOpenedPAfreq.Name = "lblSenseOpenedPAfreq"
        Me.lblSenseOpenedPAfreq.Size = New System.Drawing.Size(156, 13)
        Me.lblSenseOpenedPAfreq.TabIndex = 574
        Me.lblSenseOpenedPAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'chkSenseOpenedUseRelay
        '
        Me.chkSenseOpenedUseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSenseOpenedUseRelay.AutoSize = True
        Me.chkSenseOpenedUseRelay.Location = New System.Drawing.Point(3, 145)
        Me.chkSenseOpenedUseRelay.Name = "chkSenseOpenedUseRelay"
        Me.chkSenseOpenedUseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkSenseOpenedUseRelay.TabIndex = 5
        Me.chkSenseOpenedUseRelay.Text = "Relay Enable"
        Me.chkSenseOpenedUseRelay.UseVisualStyleBackColor = True
        '
        'cbSenseOpenedPAfreq
        '
        Me.cbSenseOpenedPAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseOpenedPAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseOpenedPAfreq.FormattingEnabled = True
        Me.cbSenseOpenedPAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbSenseOpenedPAfreq.Location = New System.Drawing.Point(190, 31)
        Me.cbSenseOpenedPAfreq.Name = "cbSenseOpenedPAfreq"
        Me.cbSenseOpenedPAfreq.Size = New System.Drawing.Size(77, 21)
        Me.cbSenseOpenedPAfreq.TabIndex = 1
        '
        'lblSenseOpenedPAvol
        '
        Me.lblSenseOpenedPAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedPAvol.AutoSize = True
        Me.lblSenseOpenedPAvol.Location = New System.Drawing.Point(3, 63)
        Me.lblSenseOpenedPAvol.Name = "lblSenseOpenedPAvol"
        Me.lblSenseOpenedPAvol.Size = New System.Drawing.Size(113, 13)
        Me.lblSenseOpenedPAvol.TabIndex = 570
        Me.lblSenseOpenedPAvol.Text = "Pre-Announce Volume"
        '
        'cbSenseOpenedPAvol
        '
        Me.cbSenseOpenedPAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseOpenedPAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseOpenedPAvol.FormattingEnabled = True
        Me.cbSenseOpenedPAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbSenseOpenedPAvol.Location = New System.Drawing.Point(226, 59)
        Me.cbSenseOpenedPAvol.Name = "cbSenseOpenedPAvol"
        Me.cbSenseOpenedPAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseOpenedPAvol.TabIndex = 2
        '
        'lblSenseOpenedNumberOfReplays
        '
        Me.lblSenseOpenedNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedNumberOfReplays.AutoSize = True
        Me.lblSenseOpenedNumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseOpenedNumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseOpenedNumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseOpenedNumberOfReplays.Location = New System.Drawing.Point(3, 91)
        Me.lblSenseOpenedNumberOfReplays.Name = "lblSenseOpenedNumberOfReplays"
        Me.lblSenseOpenedNumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseOpenedNumberOfReplays.Size = New System.Drawing.Size(100, 13)
        Me.lblSenseOpenedNumberOfReplays.TabIndex = 558
        Me.lblSenseOpenedNumberOfReplays.Text = "Number of Replays "
        '
        'cbSenseOpenedNumberOfReplays
        '
        Me.cbSenseOpenedNumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseOpenedNumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseOpenedNumberOfReplays.FormattingEnabled = True
        Me.cbSenseOpenedNumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbSenseOpenedNumberOfReplays.Location = New System.Drawing.Point(226, 87)
        Me.cbSenseOpenedNumberOfReplays.Name = "cbSenseOpenedNumberOfReplays"
        Me.cbSenseOpenedNumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseOpenedNumberOfReplays.TabIndex = 3
        '
        'lblSenseOpenedReplayDelay
        '
        Me.lblSenseOpenedReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSenseOpenedReplayDelay.AutoSize = True
        Me.lblSenseOpenedReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblSenseOpenedReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSenseOpenedReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSenseOpenedReplayDelay.Location = New System.Drawing.Point(3, 119)
        Me.lblSenseOpenedReplayDelay.Name = "lblSenseOpenedReplayDelay"
        Me.lblSenseOpenedReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSenseOpenedReplayDelay.Size = New System.Drawing.Size(95, 13)
        Me.lblSenseOpenedReplayDelay.TabIndex = 556
        Me.lblSenseOpenedReplayDelay.Text = "Delay of Message "
        '
        'cbSenseOpenedReplayDelay
        '
        Me.cbSenseOpenedReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbSenseOpenedReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSenseOpenedReplayDelay.FormattingEnabled = True
        Me.cbSenseOpenedReplayDelay.Location = New System.Drawing.Point(226, 115)
        Me.cbSenseOpenedReplayDelay.Name = "cbSenseOpenedReplayDelay"
        Me.cbSenseOpenedReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbSenseOpenedReplayDelay.TabIndex = 4
        '
        'tpMessage1
        '
        Me.tpMessage1.BackColor = System.Drawing.SystemColors.Control
        Me.tpMessage1.Controls.Add(Me.chkMessage_1_En)
        Me.tpMessage1.Controls.Add(Me.tlpMessage1_c)
        Me.tpMessage1.Controls.Add(Me.tlpMessage1)
        Me.tpMessage1.Controls.Add(Me.tlpMessage1_b)
        Me.tpMessage1.Controls.Add(Me.cmdMessage1Upload)
        Me.tpMessage1.Location = New System.Drawing.Point(4, 22)
        Me.tpMessage1.Name = "tpMessage1"
        Me.tpMessage1.Size = New System.Drawing.Size(615, 289)
        Me.tpMessage1.TabIndex = 3
        Me.tpMessage1.Text = "Message 1"
        '
        'chkMessage_1_En
        '
        Me.chkMessage_1_En.AutoSize = True
        Me.chkMessage_1_En.Location = New System.Drawing.Point(6, 8)
        Me.chkMessage_1_En.Name = "chkMessage_1_En"
        Me.chkMessage_1_En.Size = New System.Drawing.Size(114, 17)
        Me.chkMessage_1_En.TabIndex = 555
        Me.chkMessage_1_En.Text = "Message 1 Enable"
        Me.chkMessage_1_En.UseVisualStyleBackColor = True
        '
        'tlpMessage1_c
        '
        Me.tlpMessage1_c.ColumnCount = 3
        Me.tlpMessage1_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.51318!))
        Me.tlpMessage1_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.48682!))
        Me.tlpMessage1_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1ReplayDelayUOM, 2, 4)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1PAvolUOM, 2, 2)
        Me.tlpMessage1_c.Controls.Add(Me.chkMessage1UseRelay, 0, 5)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1PA, 0, 0)
        Me.tlpMessage1_c.Controls.Add(Me.cbMessage1PATime, 1, 0)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1PAfreq, 0, 1)
        Me.tlpMessage1_c.Controls.Add(Me.cbMessage1PAfreq, 1, 1)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1PAvol, 0, 2)
        Me.tlpMessage1_c.Controls.Add(Me.cbMessage1PAvol, 1, 2)
        Me.tlpMessage1_c.Controls.Add(Me.cbMessage1ReplayDelay, 1, 4)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1ReplayDelay, 0, 4)
        Me.tlpMessage1_c.Controls.Add(Me.cbMessage1NumberOfReplays, 1, 3)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1NumberOfReplays, 0, 3)
        Me.tlpMessage1_c.Controls.Add(Me.lblMessage1PA_UOM, 2, 0)
        Me.tlpMessage1_c.Location = New System.Drawing.Point(0, 131)
        Me.tlpMessage1_c.Name = "tlpMessage1_c"
        Me.tlpMessage1_c.RowCount = 6
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage1_c.Size = New System.Drawing.Size(394, 152)
        Me.tlpMessage1_c.TabIndex = 554
        '
        'lblMessage1ReplayDelayUOM
        '
        Me.lblMessage1ReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1ReplayDelayUOM.AutoSize = True
        Me.lblMessage1ReplayDelayUOM.Location = New System.Drawing.Point(273, 106)
        Me.lblMessage1ReplayDelayUOM.Name = "lblMessage1ReplayDelayUOM"
        Me.lblMessage1ReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage1ReplayDelayUOM.TabIndex = 591
        Me.lblMessage1ReplayDelayUOM.Text = "Sec."
        '
        'lblMessage1PAvolUOM
        '
        Me.lblMessage1PAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1PAvolUOM.AutoSize = True
        Me.lblMessage1PAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage1PAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage1PAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage1PAvolUOM.Location = New System.Drawing.Point(273, 56)
        Me.lblMessage1PAvolUOM.Name = "lblMessage1PAvolUOM"
        Me.lblMessage1PAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage1PAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblMessage1PAvolUOM.TabIndex = 592
        Me.lblMessage1PAvolUOM.Text = "%"
        '
        'chkMessage1UseRelay
        '
        Me.chkMessage1UseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage1UseRelay.AutoSize = True
        Me.chkMessage1UseRelay.Location = New System.Drawing.Point(3, 130)
        Me.chkMessage1UseRelay.Name = "chkMessage1UseRelay"
        Me.chkMessage1UseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkMessage1UseRelay.TabIndex = 564
        Me.chkMessage1UseRelay.Text = "Relay Enable"
        Me.chkMessage1UseRelay.UseVisualStyleBackColor = True
        '
        'lblMessage1PA
        '
        Me.lblMessage1PA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1PA.AutoSize = True
        Me.lblMessage1PA.Location = New System.Drawing.Point(3, 6)
        Me.lblMessage1PA.Name = "lblMessage1PA"
        Me.lblMessage1PA.Size = New System.Drawing.Size(104, 13)
        Me.lblMessage1PA.TabIndex = 565
        Me.lblMessage1PA.Text = "Pre-Announce Time "
        '
        'cbMessage1PATime
        '
        Me.cbMessage1PATime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1PATime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1PATime.FormattingEnabled = True
        Me.cbMessage1PATime.Location = New System.Drawing.Point(201, 3)
        Me.cbMessage1PATime.Name = "cbMessage1PATime"
        Me.cbMessage1PATime.Size = New System.Drawing.Size(66, 21)
        Me.cbMessage1PATime.TabIndex = 570
        '
        'lblMessage1PAfreq
        '
        Me.lblMessage1PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1PAfreq.AutoSize = True
        Me.lblMessage1PAfreq.Location = New System.Drawing.Point(3, 25)
        Me.lblMessage1PAfreq.Name = "lblMessage1PAfreq"
        Me.lblMessage1PAfreq.Size = New System.Drawing.Size(106, 25)
        Me.lblMessage1PAfreq.TabIndex = 574
        Me.lblMessage1PAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'cbMessage1PAfreq
        '
        Me.cbMessage1PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1PAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1PAfreq.FormattingEnabled = True
        Me.cbMessage1PAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbMessage1PAfreq.Location = New System.Drawing.Point(184, 28)
        Me.cbMessage1PAfreq.Name = "cbMessage1PAfreq"
        Me.cbMessage1PAfreq.Size = New System.Drawing.Size(83, 21)
        Me.cbMessage1PAfreq.TabIndex = 567
        '
        'lblMessage1PAvol
        '
        Me.lblMessage1PAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1PAvol.AutoSize = True
        Me.lblMessage1PAvol.Location = New System.Drawing.Point(3, 56)
        Me.lblMessage1PAvol.Name = "lblMessage1PAvol"
        Me.lblMessage1PAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblMessage1PAvol.TabIndex = 571
        Me.lblMessage1PAvol.Text = "Pre-Announce Volume "
        '
        'cbMessage1PAvol
        '
        Me.cbMessage1PAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1PAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1PAvol.FormattingEnabled = True
        Me.cbMessage1PAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbMessage1PAvol.Location = New System.Drawing.Point(226, 53)
        Me.cbMessage1PAvol.Name = "cbMessage1PAvol"
        Me.cbMessage1PAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage1PAvol.TabIndex = 579
        '
        'cbMessage1ReplayDelay
        '
        Me.cbMessage1ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1ReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1ReplayDelay.FormattingEnabled = True
        Me.cbMessage1ReplayDelay.Location = New System.Drawing.Point(226, 103)
        Me.cbMessage1ReplayDelay.Name = "cbMessage1ReplayDelay"
        Me.cbMessage1ReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage1ReplayDelay.TabIndex = 576
        '
        'lblMessage1ReplayDelay
        '
        Me.lblMessage1ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1ReplayDelay.AutoSize = True
        Me.lblMessage1ReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage1ReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage1ReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage1ReplayDelay.Location = New System.Drawing.Point(3, 106)
        Me.lblMessage1ReplayDelay.Name = "lblMessage1ReplayDelay"
        Me.lblMessage1ReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage1ReplayDelay.Size = New System.Drawing.Size(95, 13)
        Me.lblMessage1ReplayDelay.TabIndex = 556
        Me.lblMessage1ReplayDelay.Text = "Delay of Message "
        '
        'cbMessage1NumberOfReplays
        '
        Me.cbMessage1NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1NumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1NumberOfReplays.FormattingEnabled = True
        Me.cbMessage1NumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbMessage1NumberOfReplays.Location = New System.Drawing.Point(226, 78)
        Me.cbMessage1NumberOfReplays.Name = "cbMessage1NumberOfReplays"
        Me.cbMessage1NumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage1NumberOfReplays.TabIndex = 577
        '
        'lblMessage1NumberOfReplays
        '
        Me.lblMessage1NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1NumberOfReplays.AutoSize = True
        Me.lblMessage1NumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage1NumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage1NumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage1NumberOfReplays.Location = New System.Drawing.Point(3, 81)
        Me.lblMessage1NumberOfReplays.Name = "lblMessage1NumberOfReplays"
        Me.lblMessage1NumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage1NumberOfReplays.Size = New System.Drawing.Size(100, 13)
        Me.lblMessage1NumberOfReplays.TabIndex = 558
        Me.lblMessage1NumberOfReplays.Text = "Number of Replays "
        '
        'lblMessage1PA_UOM
        '
        Me.lblMessage1PA_UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1PA_UOM.AutoSize = True
        Me.lblMessage1PA_UOM.Location = New System.Drawing.Point(273, 6)
        Me.lblMessage1PA_UOM.Name = "lblMessage1PA_UOM"
        Me.lblMessage1PA_UOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage1PA_UOM.TabIndex = 591
        Me.lblMessage1PA_UOM.Text = "Sec."
        '
        'tlpMessage1
        '
        Me.tlpMessage1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpMessage1.ColumnCount = 3
        Me.tlpMessage1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.72358!))
        Me.tlpMessage1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.27642!))
        Me.tlpMessage1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage1.Controls.Add(Me.chkMessage1GroupID, 0, 3)
        Me.tlpMessage1.Controls.Add(Me.lblMessage1UnitID, 0, 2)
        Me.tlpMessage1.Controls.Add(Me.lblMessage1_ColorCode, 0, 1)
        Me.tlpMessage1.Controls.Add(Me.Label35, 0, 0)
        Me.tlpMessage1.Controls.Add(Me.cbMessage1SqType, 1, 0)
        Me.tlpMessage1.Controls.Add(Me.rtbMessage1GroupID, 1, 3)
        Me.tlpMessage1.Controls.Add(Me.rtbMessage1UnitID, 1, 2)
        Me.tlpMessage1.Controls.Add(Me.cmbMessage1_ColorCode, 1, 1)
        Me.tlpMessage1.Location = New System.Drawing.Point(0, 31)
        Me.tlpMessage1.Name = "tlpMessage1"
        Me.tlpMessage1.RowCount = 4
        Me.tlpMessage1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage1.Size = New System.Drawing.Size(394, 98)
        Me.tlpMessage1.TabIndex = 529
        '
        'chkMessage1GroupID
        '
        Me.chkMessage1GroupID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage1GroupID.AutoSize = True
        Me.chkMessage1GroupID.Location = New System.Drawing.Point(3, 76)
        Me.chkMessage1GroupID.Name = "chkMessage1GroupID"
        Me.chkMessage1GroupID.Size = New System.Drawing.Size(69, 17)
        Me.chkMessage1GroupID.TabIndex = 579
        Me.chkMessage1GroupID.Text = "Group ID"
        Me.chkMessage1GroupID.UseVisualStyleBackColor = True
        '
        'lblMessage1UnitID
        '
        Me.lblMessage1UnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1UnitID.AutoSize = True
        Me.lblMessage1UnitID.Location = New System.Drawing.Point(3, 53)
        Me.lblMessage1UnitID.Name = "lblMessage1UnitID"
        Me.lblMessage1UnitID.Size = New System.Drawing.Size(67, 13)
        Me.lblMessage1UnitID.TabIndex = 560
        Me.lblMessage1UnitID.Text = "Identification"
        '
        'lblMessage1_ColorCode
        '
        Me.lblMessage1_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage1_ColorCode.AutoSize = True
        Me.lblMessage1_ColorCode.Location = New System.Drawing.Point(3, 29)
        Me.lblMessage1_ColorCode.Name = "lblMessage1_ColorCode"
        Me.lblMessage1_ColorCode.Size = New System.Drawing.Size(62, 13)
        Me.lblMessage1_ColorCode.TabIndex = 552
        Me.lblMessage1_ColorCode.Text = "Color Code "
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(3, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(73, 13)
        Me.Label35.TabIndex = 550
        Me.Label35.Text = "Squelch Type"
        '
        'cbMessage1SqType
        '
        Me.cbMessage1SqType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage1SqType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage1SqType.FormattingEnabled = True
        Me.cbMessage1SqType.Items.AddRange(New Object() {"Color Code Only", "ID only", "Color Code and ID"})
        Me.cbMessage1SqType.Location = New System.Drawing.Point(159, 3)
        Me.cbMessage1SqType.Name = "cbMessage1SqType"
        Me.cbMessage1SqType.Size = New System.Drawing.Size(108, 21)
        Me.cbMessage1SqType.TabIndex = 551
        '
        'rtbMessage1GroupID
        '
        Me.rtbMessage1GroupID.AccessibleName = "Message 1 Group ID"
        Me.rtbMessage1GroupID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage1GroupID.Location = New System.Drawing.Point(191, 75)
        Me.rtbMessage1GroupID.MaxLength = 8
        Me.rtbMessage1GroupID.Name = "rtbMessage1GroupID"
        Me.rtbMessage1GroupID.Size = New System.Drawing.Size(76, 20)
        Me.rtbMessage1GroupID.TabIndex = 563
        Me.rtbMessage1GroupID.Tag = "I|1|16776415|"
        Me.rtbMessage1GroupID.Text = ""
        '
        'rtbMessage1UnitID
        '
        Me.rtbMessage1UnitID.AccessibleName = "Message 1 Identification"
        Me.rtbMessage1UnitID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage1UnitID.Location = New System.Drawing.Point(191, 51)
        Me.rtbMessage1UnitID.Name = "rtbMessage1UnitID"
        Me.rtbMessage1UnitID.Size = New System.Drawing.Size(76, 18)
        Me.rtbMessage1UnitID.TabIndex = 561
        Me.rtbMessage1UnitID.Tag = "I|1|16776415|"
        Me.rtbMessage1UnitID.Text = ""
        '
        'cmbMessage1_ColorCode
        '
        Me.cmbMessage1_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbMessage1_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMessage1_ColorCode.FormattingEnabled = True
        Me.cmbMessage1_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbMessage1_ColorCode.Location = New System.Drawing.Point(192, 27)
        Me.cmbMessage1_ColorCode.Name = "cmbMessage1_ColorCode"
        Me.cmbMessage1_ColorCode.Size = New System.Drawing.Size(75, 21)
        Me.cmbMessage1_ColorCode.TabIndex = 580
        '
        'tlpMessage1_b
        '
        Me.tlpMessage1_b.ColumnCount = 2
        Me.tlpMessage1_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage1_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage1_b.Controls.Add(Me.cmdMessage1Play, 0, 0)
        Me.tlpMessage1_b.Controls.Add(Me.cmdMessage1Save, 1, 0)
        Me.tlpMessage1_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpMessage1_b.Name = "tlpMessage1_b"
        Me.tlpMessage1_b.RowCount = 1
        Me.tlpMessage1_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMessage1_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpMessage1_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpMessage1_b.TabIndex = 528
        '
        'cmdMessage1Play
        '
        Me.cmdMessage1Play.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage1Play.Location = New System.Drawing.Point(6, 3)
        Me.cmdMessage1Play.Name = "cmdMessage1Play"
        Me.cmdMessage1Play.Size = New System.Drawing.Size(74, 21)
        Me.cmdMessage1Play.TabIndex = 547
        Me.cmdMessage1Play.Text = "Play"
        Me.cmdMessage1Play.UseVisualStyleBackColor = True
        '
        'cmdMessage1Save
        '
        Me.cmdMessage1Save.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage1Save.Location = New System.Drawing.Point(92, 3)
        Me.cmdMessage1Save.Name = "cmdMessage1Save"
        Me.cmdMessage1Save.Size = New System.Drawing.Size(74, 21)
        Me.cmdMessage1Save.TabIndex = 548
        Me.cmdMessage1Save.Text = "Record"
        Me.cmdMessage1Save.UseVisualStyleBackColor = True
        '
        'cmdMessage1Upload
        '
        Me.cmdMessage1Upload.Location = New System.Drawing.Point(536, 92)
        Me.cmdMessage1Upload.Name = "cmdMessage1Upload"
        Me.cmdMessage1Upload.Size = New System.Drawing.Size(60, 21)
        Me.cmdMessage1Upload.TabIndex = 549
        Me.cmdMessage1Upload.Text = "Upload"
        Me.cmdMessage1Upload.UseVisualStyleBackColor = True
        Me.cmdMessage1Upload.Visible = False
        '
        'tpMessage2
        '
        Me.tpMessage2.BackColor = System.Drawing.SystemColors.Control
        Me.tpMessage2.Controls.Add(Me.chkMessage_2_En)
        Me.tpMessage2.Controls.Add(Me.tlpMessage2_c)
        Me.tpMessage2.Controls.Add(Me.tlpMessage2_b)
        Me.tpMessage2.Controls.Add(Me.cmdMessage2Upload)
        Me.tpMessage2.Controls.Add(Me.tlpMessage2)
        Me.tpMessage2.Location = New System.Drawing.Point(4, 22)
        Me.tpMessage2.Name = "tpMessage2"
        Me.tpMessage2.Size = New System.Drawing.Size(615, 289)
        Me.tpMessage2.TabIndex = 4
        Me.tpMessage2.Text = "Message 2"
        '
        'chkMessage_2_En
        '
        Me.chkMessage_2_En.AutoSize = True
        Me.chkMessage_2_En.Location = New System.Drawing.Point(6, 8)
        Me.chkMessage_2_En.Name = "chkMessage_2_En"
        Me.chkMessage_2_En.Size = New System.Drawing.Size(114, 17)
        Me.chkMessage_2_En.TabIndex = 556
        Me.chkMessage_2_En.Text = "Message 2 Enable"
        Me.chkMessage_2_En.UseVisualStyleBackColor = True
    End Sub

End Class
