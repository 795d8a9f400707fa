Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.lblMessage4PAfreq.Location = New System.Drawing.Point(3, 25)
        Me.lblMessage4PAfreq.Name = "lblMessage4PAfreq"
        Me.lblMessage4PAfreq.Size = New System.Drawing.Size(106, 25)
        Me.lblMessage4PAfreq.TabIndex = 574
        Me.lblMessage4PAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'chkMessage4UseRelay
        '
        Me.chkMessage4UseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage4UseRelay.AutoSize = True
        Me.chkMessage4UseRelay.Location = New System.Drawing.Point(3, 130)
        Me.chkMessage4UseRelay.Name = "chkMessage4UseRelay"
        Me.chkMessage4UseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkMessage4UseRelay.TabIndex = 564
        Me.chkMessage4UseRelay.Text = "Relay Enable"
        Me.chkMessage4UseRelay.UseVisualStyleBackColor = True
        '
        'lblMessage4PAvol
        '
        Me.lblMessage4PAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4PAvol.AutoSize = True
        Me.lblMessage4PAvol.Location = New System.Drawing.Point(3, 56)
        Me.lblMessage4PAvol.Name = "lblMessage4PAvol"
        Me.lblMessage4PAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblMessage4PAvol.TabIndex = 572
        Me.lblMessage4PAvol.Text = "Pre-Announce Volume "
        '
        'lblMessage4NumberOfReplays
        '
        Me.lblMessage4NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4NumberOfReplays.AutoSize = True
        Me.lblMessage4NumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage4NumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage4NumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage4NumberOfReplays.Location = New System.Drawing.Point(3, 81)
        Me.lblMessage4NumberOfReplays.Name = "lblMessage4NumberOfReplays"
        Me.lblMessage4NumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage4NumberOfReplays.Size = New System.Drawing.Size(97, 13)
        Me.lblMessage4NumberOfReplays.TabIndex = 558
        Me.lblMessage4NumberOfReplays.Text = "Number of Replays"
        '
        'cbMessage4ReplayDelay
        '
        Me.cbMessage4ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4ReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4ReplayDelay.FormattingEnabled = True
        Me.cbMessage4ReplayDelay.Location = New System.Drawing.Point(226, 103)
        Me.cbMessage4ReplayDelay.Name = "cbMessage4ReplayDelay"
        Me.cbMessage4ReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage4ReplayDelay.TabIndex = 576
        '
        'cbMessage4NumberOfReplays
        '
        Me.cbMessage4NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4NumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4NumberOfReplays.FormattingEnabled = True
        Me.cbMessage4NumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbMessage4NumberOfReplays.Location = New System.Drawing.Point(226, 78)
        Me.cbMessage4NumberOfReplays.Name = "cbMessage4NumberOfReplays"
        Me.cbMessage4NumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage4NumberOfReplays.TabIndex = 577
        '
        'cbMessage4PAvol
        '
        Me.cbMessage4PAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4PAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4PAvol.FormattingEnabled = True
        Me.cbMessage4PAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbMessage4PAvol.Location = New System.Drawing.Point(226, 53)
        Me.cbMessage4PAvol.Name = "cbMessage4PAvol"
        Me.cbMessage4PAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage4PAvol.TabIndex = 579
        '
        'cbMessage4PAfreq
        '
        Me.cbMessage4PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4PAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4PAfreq.FormattingEnabled = True
        Me.cbMessage4PAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbMessage4PAfreq.Location = New System.Drawing.Point(184, 28)
        Me.cbMessage4PAfreq.Name = "cbMessage4PAfreq"
        Me.cbMessage4PAfreq.Size = New System.Drawing.Size(83, 21)
        Me.cbMessage4PAfreq.TabIndex = 567
        '
        'cbMessage4PATime
        '
        Me.cbMessage4PATime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4PATime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4PATime.FormattingEnabled = True
        Me.cbMessage4PATime.Location = New System.Drawing.Point(201, 3)
        Me.cbMessage4PATime.Name = "cbMessage4PATime"
        Me.cbMessage4PATime.Size = New System.Drawing.Size(66, 21)
        Me.cbMessage4PATime.TabIndex = 571
        '
        'lblMessage4ReplayDelay
        '
        Me.lblMessage4ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4ReplayDelay.AutoSize = True
        Me.lblMessage4ReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage4ReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage4ReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage4ReplayDelay.Location = New System.Drawing.Point(3, 106)
        Me.lblMessage4ReplayDelay.Name = "lblMessage4ReplayDelay"
        Me.lblMessage4ReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage4ReplayDelay.Size = New System.Drawing.Size(92, 13)
        Me.lblMessage4ReplayDelay.TabIndex = 556
        Me.lblMessage4ReplayDelay.Text = "Delay of Message"
        '
        'tlpMessage4_b
        '
        Me.tlpMessage4_b.ColumnCount = 2
        Me.tlpMessage4_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage4_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage4_b.Controls.Add(Me.cmdMessage4Play, 0, 0)
        Me.tlpMessage4_b.Controls.Add(Me.cmdMessage4Save, 1, 0)
        Me.tlpMessage4_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpMessage4_b.Name = "tlpMessage4_b"
        Me.tlpMessage4_b.RowCount = 1
        Me.tlpMessage4_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMessage4_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpMessage4_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpMessage4_b.TabIndex = 529
        '
        'cmdMessage4Play
        '
        Me.cmdMessage4Play.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage4Play.AutoSize = True
        Me.cmdMessage4Play.Location = New System.Drawing.Point(6, 3)
        Me.cmdMessage4Play.Name = "cmdMessage4Play"
        Me.cmdMessage4Play.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage4Play.TabIndex = 547
        Me.cmdMessage4Play.Text = "Play"
        Me.cmdMessage4Play.UseVisualStyleBackColor = True
        '
        'cmdMessage4Save
        '
        Me.cmdMessage4Save.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage4Save.AutoSize = True
        Me.cmdMessage4Save.Location = New System.Drawing.Point(92, 3)
        Me.cmdMessage4Save.Name = "cmdMessage4Save"
        Me.cmdMessage4Save.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage4Save.TabIndex = 548
        Me.cmdMessage4Save.Text = "Record"
        Me.cmdMessage4Save.UseVisualStyleBackColor = True
        '
        'tlpMessage4
        '
        Me.tlpMessage4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpMessage4.ColumnCount = 3
        Me.tlpMessage4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.72358!))
        Me.tlpMessage4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.27642!))
        Me.tlpMessage4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage4.Controls.Add(Me.chkMessage4GroupID, 0, 3)
        Me.tlpMessage4.Controls.Add(Me.lblMessage4UnitID, 0, 2)
        Me.tlpMessage4.Controls.Add(Me.Label59, 0, 0)
        Me.tlpMessage4.Controls.Add(Me.lblMessage4_ColorCode, 0, 1)
        Me.tlpMessage4.Controls.Add(Me.rtbMessage4GroupID, 1, 3)
        Me.tlpMessage4.Controls.Add(Me.cbMessage4SqType, 1, 0)
        Me.tlpMessage4.Controls.Add(Me.rtbMessage4UnitID, 1, 2)
        Me.tlpMessage4.Controls.Add(Me.cmbMessage4_ColorCode, 1, 1)
        Me.tlpMessage4.Location = New System.Drawing.Point(0, 31)
        Me.tlpMessage4.Name = "tlpMessage4"
        Me.tlpMessage4.RowCount = 4
        Me.tlpMessage4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage4.Size = New System.Drawing.Size(394, 98)
        Me.tlpMessage4.TabIndex = 528
        '
        'chkMessage4GroupID
        '
        Me.chkMessage4GroupID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage4GroupID.AutoSize = True
        Me.chkMessage4GroupID.Location = New System.Drawing.Point(3, 76)
        Me.chkMessage4GroupID.Name = "chkMessage4GroupID"
        Me.chkMessage4GroupID.Size = New System.Drawing.Size(69, 17)
        Me.chkMessage4GroupID.TabIndex = 579
        Me.chkMessage4GroupID.Text = "Group ID"
        Me.chkMessage4GroupID.UseVisualStyleBackColor = True
        '
        'lblMessage4UnitID
        '
        Me.lblMessage4UnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4UnitID.AutoSize = True
        Me.lblMessage4UnitID.Location = New System.Drawing.Point(3, 53)
        Me.lblMessage4UnitID.Name = "lblMessage4UnitID"
        Me.lblMessage4UnitID.Size = New System.Drawing.Size(67, 13)
        Me.lblMessage4UnitID.TabIndex = 560
        Me.lblMessage4UnitID.Text = "Identification"
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(3, 5)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(73, 13)
        Me.Label59.TabIndex = 550
        Me.Label59.Text = "Squelch Type"
        '
        'lblMessage4_ColorCode
        '
        Me.lblMessage4_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4_ColorCode.AutoSize = True
        Me.lblMessage4_ColorCode.Location = New System.Drawing.Point(3, 29)
        Me.lblMessage4_ColorCode.Name = "lblMessage4_ColorCode"
        Me.lblMessage4_ColorCode.Size = New System.Drawing.Size(59, 13)
        Me.lblMessage4_ColorCode.TabIndex = 552
        Me.lblMessage4_ColorCode.Text = "Color Code"
        '
        'rtbMessage4GroupID
        '
        Me.rtbMessage4GroupID.AccessibleName = "Message 4 Group ID"
        Me.rtbMessage4GroupID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage4GroupID.Location = New System.Drawing.Point(191, 75)
        Me.rtbMessage4GroupID.Name = "rtbMessage4GroupID"
        Me.rtbMessage4GroupID.Size = New System.Drawing.Size(76, 20)
        Me.rtbMessage4GroupID.TabIndex = 563
        Me.rtbMessage4GroupID.Tag = "I|1|16776415|"
        Me.rtbMessage4GroupID.Text = ""
        '
        'cbMessage4SqType
        '
        Me.cbMessage4SqType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage4SqType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage4SqType.FormattingEnabled = True
        Me.cbMessage4SqType.Items.AddRange(New Object() {"Color Code Only", "ID only", "Color Code and ID"})
        Me.cbMessage4SqType.Location = New System.Drawing.Point(159, 3)
        Me.cbMessage4SqType.Name = "cbMessage4SqType"
        Me.cbMessage4SqType.Size = New System.Drawing.Size(108, 21)
        Me.cbMessage4SqType.TabIndex = 551
        '
        'rtbMessage4UnitID
        '
        Me.rtbMessage4UnitID.AccessibleName = "Message 4 Identification"
        Me.rtbMessage4UnitID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage4UnitID.Location = New System.Drawing.Point(191, 51)
        Me.rtbMessage4UnitID.Name = "rtbMessage4UnitID"
        Me.rtbMessage4UnitID.Size = New System.Drawing.Size(76, 18)
        Me.rtbMessage4UnitID.TabIndex = 561
        Me.rtbMessage4UnitID.Tag = "I|1|16776415|"
        Me.rtbMessage4UnitID.Text = ""
        '
        'cmbMessage4_ColorCode
        '
        Me.cmbMessage4_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbMessage4_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMessage4_ColorCode.FormattingEnabled = True
        Me.cmbMessage4_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbMessage4_ColorCode.Location = New System.Drawing.Point(192, 27)
        Me.cmbMessage4_ColorCode.Name = "cmbMessage4_ColorCode"
        Me.cmbMessage4_ColorCode.Size = New System.Drawing.Size(75, 21)
        Me.cmbMessage4_ColorCode.TabIndex = 583
        '
        'cmdMessage4Upload
        '
        Me.cmdMessage4Upload.AutoSize = True
        Me.cmdMessage4Upload.Location = New System.Drawing.Point(536, 112)
        Me.cmdMessage4Upload.Name = "cmdMessage4Upload"
        Me.cmdMessage4Upload.Size = New System.Drawing.Size(60, 23)
        Me.cmdMessage4Upload.TabIndex = 549
        Me.cmdMessage4Upload.Text = "Upload"
        Me.cmdMessage4Upload.UseVisualStyleBackColor = True
        Me.cmdMessage4Upload.Visible = False
        '
        'tpdebug
        '
        Me.tpdebug.Controls.Add(Me.GroupBox1)
        Me.tpdebug.Controls.Add(Me.gbFreqData)
        Me.tpdebug.Controls.Add(Me.gbDOM)
        Me.tpdebug.Controls.Add(Me.gbModelID)
        Me.tpdebug.Controls.Add(Me.GroupBox28)
        Me.tpdebug.Location = New System.Drawing.Point(4, 22)
        Me.tpdebug.Name = "tpdebug"
        Me.tpdebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpdebug.Size = New System.Drawing.Size(615, 289)
        Me.tpdebug.TabIndex = 8
        Me.tpdebug.Text = "debug"
        Me.tpdebug.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbBoardSerNumb)
        Me.GroupBox1.Location = New System.Drawing.Point(306, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 51)
        Me.GroupBox1.TabIndex = 155
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Board Serial Number"
        '
        'rtbBoardSerNumb
        '
        Me.rtbBoardSerNumb.Location = New System.Drawing.Point(6, 20)
        Me.rtbBoardSerNumb.Name = "rtbBoardSerNumb"
        Me.rtbBoardSerNumb.Size = New System.Drawing.Size(141, 21)
        Me.rtbBoardSerNumb.TabIndex = 9
        Me.rtbBoardSerNumb.Text = ""
        '
        'gbFreqData
        '
        Me.gbFreqData.Controls.Add(Me.rtbUHFAlignFreq)
        Me.gbFreqData.Controls.Add(Me.rtbUHFMaxFreq)
        Me.gbFreqData.Controls.Add(Me.rtbUHFMinFreq)
        Me.gbFreqData.Controls.Add(Me.rtbVHFAlignFreq)
        Me.gbFreqData.Controls.Add(Me.rtbVHFMaxFreq)
        Me.gbFreqData.Controls.Add(Me.rtbVHFMinFreq)
        Me.gbFreqData.Controls.Add(Me.lblUHFMinFreq)
        Me.gbFreqData.Controls.Add(Me.lblVHFMinFreq)
        Me.gbFreqData.Controls.Add(Me.lblUHFMaxFreq)
        Me.gbFreqData.Controls.Add(Me.lblVHFAlignFreq)
        Me.gbFreqData.Controls.Add(Me.lblUHFAlignFreq)
        Me.gbFreqData.Controls.Add(Me.lblVHFMaxFreq)
        Me.gbFreqData.Location = New System.Drawing.Point(29, 87)
        Me.gbFreqData.Name = "gbFreqData"
        Me.gbFreqData.Size = New System.Drawing.Size(274, 183)
        Me.gbFreqData.TabIndex = 154
        Me.gbFreqData.TabStop = False
        Me.gbFreqData.Text = "Radio Frequency Data"
        '
        'rtbUHFAlignFreq
        '
        Me.rtbUHFAlignFreq.Location = New System.Drawing.Point(187, 143)
        Me.rtbUHFAlignFreq.Name = "rtbUHFAlignFreq"
        Me.rtbUHFAlignFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbUHFAlignFreq.TabIndex = 38
        Me.rtbUHFAlignFreq.Text = "150000000"
        '
        'rtbUHFMaxFreq
        '
        Me.rtbUHFMaxFreq.Location = New System.Drawing.Point(187, 119)
        Me.rtbUHFMaxFreq.Name = "rtbUHFMaxFreq"
        Me.rtbUHFMaxFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbUHFMaxFreq.TabIndex = 37
        Me.rtbUHFMaxFreq.Text = "150000000"
        '
        'rtbUHFMinFreq
        '
        Me.rtbUHFMinFreq.Location = New System.Drawing.Point(187, 95)
        Me.rtbUHFMinFreq.Name = "rtbUHFMinFreq"
        Me.rtbUHFMinFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbUHFMinFreq.TabIndex = 36
        Me.rtbUHFMinFreq.Text = "150000000"
        '
        'rtbVHFAlignFreq
        '
        Me.rtbVHFAlignFreq.Location = New System.Drawing.Point(187, 71)
        Me.rtbVHFAlignFreq.Name = "rtbVHFAlignFreq"
        Me.rtbVHFAlignFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbVHFAlignFreq.TabIndex = 35
        Me.rtbVHFAlignFreq.Text = "150000000"
        '
        'rtbVHFMaxFreq
        '
        Me.rtbVHFMaxFreq.Location = New System.Drawing.Point(187, 47)
        Me.rtbVHFMaxFreq.Name = "rtbVHFMaxFreq"
        Me.rtbVHFMaxFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbVHFMaxFreq.TabIndex = 34
        Me.rtbVHFMaxFreq.Text = "150000000"
        '
        'rtbVHFMinFreq
        '
        Me.rtbVHFMinFreq.Location = New System.Drawing.Point(187, 23)
        Me.rtbVHFMinFreq.Name = "rtbVHFMinFreq"
        Me.rtbVHFMinFreq.Size = New System.Drawing.Size(78, 20)
        Me.rtbVHFMinFreq.TabIndex = 33
        Me.rtbVHFMinFreq.Text = "150000000"
        '
        'lblUHFMinFreq
        '
        Me.lblUHFMinFreq.AutoSize = True
        Me.lblUHFMinFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFMinFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFMinFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFMinFreq.Location = New System.Drawing.Point(12, 98)
        Me.lblUHFMinFreq.Name = "lblUHFMinFreq"
        Me.lblUHFMinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFMinFreq.Size = New System.Drawing.Size(129, 13)
        Me.lblUHFMinFreq.TabIndex = 32
        Me.lblUHFMinFreq.Text = "UHF Minimum Frequency:"
        '
        'lblVHFMinFreq
        '
        Me.lblVHFMinFreq.AutoSize = True
        Me.lblVHFMinFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFMinFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFMinFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFMinFreq.Location = New System.Drawing.Point(12, 26)
        Me.lblVHFMinFreq.Name = "lblVHFMinFreq"
        Me.lblVHFMinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFMinFreq.Size = New System.Drawing.Size(128, 13)
        Me.lblVHFMinFreq.TabIndex = 29
        Me.lblVHFMinFreq.Text = "VHF Minimum Frequency:"
        '
        'lblUHFMaxFreq
        '
        Me.lblUHFMaxFreq.AutoSize = True
        Me.lblUHFMaxFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFMaxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFMaxFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFMaxFreq.Location = New System.Drawing.Point(12, 122)
        Me.lblUHFMaxFreq.Name = "lblUHFMaxFreq"
        Me.lblUHFMaxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFMaxFreq.Size = New System.Drawing.Size(132, 13)
        Me.lblUHFMaxFreq.TabIndex = 31
        Me.lblUHFMaxFreq.Text = "UHF Maximum Frequency:"
        '
        'lblVHFAlignFreq
        '
        Me.lblVHFAlignFreq.AutoSize = True
        Me.lblVHFAlignFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFAlignFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFAlignFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFAlignFreq.Location = New System.Drawing.Point(12, 74)
        Me.lblVHFAlignFreq.Name = "lblVHFAlignFreq"
        Me.lblVHFAlignFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFAlignFreq.Size = New System.Drawing.Size(133, 13)
        Me.lblVHFAlignFreq.TabIndex = 27
        Me.lblVHFAlignFreq.Text = "VHF Alignment Frequency:"
        '
        'lblUHFAlignFreq
        '
        Me.lblUHFAlignFreq.AutoSize = True
        Me.lblUHFAlignFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFAlignFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFAlignFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFAlignFreq.Location = New System.Drawing.Point(12, 146)
        Me.lblUHFAlignFreq.Name = "lblUHFAlignFreq"
        Me.lblUHFAlignFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFAlignFreq.Size = New System.Drawing.Size(134, 13)
        Me.lblUHFAlignFreq.TabIndex = 30
        Me.lblUHFAlignFreq.Text = "UHF Alignment Frequency:"
        '
        'lblVHFMaxFreq
        '
        Me.lblVHFMaxFreq.AutoSize = True
        Me.lblVHFMaxFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFMaxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFMaxFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFMaxFreq.Location = New System.Drawing.Point(12, 50)
        Me.lblVHFMaxFreq.Name = "lblVHFMaxFreq"
        Me.lblVHFMaxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFMaxFreq.Size = New System.Drawing.Size(131, 13)
        Me.lblVHFMaxFreq.TabIndex = 28
        Me.lblVHFMaxFreq.Text = "VHF Maximum Frequency:"
        '
        'gbDOM
        '
        Me.gbDOM.Controls.Add(Me.btnProgDateOfMan)
        Me.gbDOM.Controls.Add(Me.rtbWeek)
        Me.gbDOM.Controls.Add(Me.lblWeek)
        Me.gbDOM.Controls.Add(Me.lblYear)
        Me.gbDOM.Controls.Add(Me.rtbYear)
        Me.gbDOM.Location = New System.Drawing.Point(306, 17)
        Me.gbDOM.Name = "gbDOM"
        Me.gbDOM.Size = New System.Drawing.Size(169, 89)
        Me.gbDOM.TabIndex = 153
        Me.gbDOM.TabStop = False
        Me.gbDOM.Text = "Date of Manufacture"
        '
        'btnProgDateOfMan
        '
        Me.btnProgDateOfMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgDateOfMan.Location = New System.Drawing.Point(12, 55)
        Me.btnProgDateOfMan.Name = "btnProgDateOfMan"
        Me.btnProgDateOfMan.Size = New System.Drawing.Size(149, 27)
        Me.btnProgDateOfMan.TabIndex = 4
        Me.btnProgDateOfMan.Text = "Set Date of Manu."
        Me.btnProgDateOfMan.UseVisualStyleBackColor = True
        '
        'rtbWeek
        '
        Me.rtbWeek.Location = New System.Drawing.Point(125, 30)
        Me.rtbWeek.Name = "rtbWeek"
        Me.rtbWeek.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbWeek.Size = New System.Drawing.Size(34, 20)
        Me.rtbWeek.TabIndex = 3
        Me.rtbWeek.Text = ""
        '
        'lblWeek
        '
        Me.lblWeek.AutoSize = True
        Me.lblWeek.Location = New System.Drawing.Point(83, 32)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(36, 13)
        Me.lblWeek.TabIndex = 2
        Me.lblWeek.Text = "Week"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(4, 32)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(20, 13)
        Me.lblYear.TabIndex = 1
        Me.lblYear.Text = "Yr."
        '
        'rtbYear
        '
        Me.rtbYear.Location = New System.Drawing.Point(29, 30)
        Me.rtbYear.Name = "rtbYear"
        Me.rtbYear.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbYear.Size = New System.Drawing.Size(48, 20)
        Me.rtbYear.TabIndex = 0
        Me.rtbYear.Text = ""
        '
        'gbModelID
        '
        Me.gbModelID.Controls.Add(Me.rb_Model_RIB)
        Me.gbModelID.Controls.Add(Me.rb_Model_LM)
        Me.gbModelID.Location = New System.Drawing.Point(9, 6)
        Me.gbModelID.Name = "gbModelID"
        Me.gbModelID.Size = New System.Drawing.Size(93, 62)
        Me.gbModelID.TabIndex = 6
        Me.gbModelID.TabStop = False
        Me.gbModelID.Text = "Model ID"
        '
        'rb_Model_RIB
        '
        Me.rb_Model_RIB.AutoSize = True
        Me.rb_Model_RIB.Location = New System.Drawing.Point(16, 39)
        Me.rb_Model_RIB.Name = "rb_Model_RIB"
        Me.rb_Model_RIB.Size = New System.Drawing.Size(43, 17)
        Me.rb_Model_RIB.TabIndex = 15
        Me.rb_Model_RIB.TabStop = True
        Me.rb_Model_RIB.Text = "RIB"
        Me.rb_Model_RIB.UseVisualStyleBackColor = True
        '
        'rb_Model_LM
        '
        Me.rb_Model_LM.AutoSize = True
        Me.rb_Model_LM.Location = New System.Drawing.Point(16, 16)
        Me.rb_Model_LM.Name = "rb_Model_LM"
        Me.rb_Model_LM.Size = New System.Drawing.Size(40, 17)
        Me.rb_Model_LM.TabIndex = 14
        Me.rb_Model_LM.TabStop = True
        Me.rb_Model_LM.Text = "LM"
        Me.rb_Model_LM.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.rtbSerNumb)
        Me.GroupBox28.Location = New System.Drawing.Point(131, 17)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(156, 51)
        Me.GroupBox28.TabIndex = 4
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Case Serial Number"
        '
        'rtbSerNumb
        '
        Me.rtbSerNumb.Location = New System.Drawing.Point(6, 20)
        Me.rtbSerNumb.Name = "rtbSerNumb"
        Me.rtbSerNumb.Size = New System.Drawing.Size(141, 21)
        Me.rtbSerNumb.TabIndex = 9
        Me.rtbSerNumb.Text = ""
        '
        'btnProgAT25
        '
        Me.btnProgAT25.Location = New System.Drawing.Point(478, 4)
        Me.btnProgAT25.Name = "btnProgAT25"
        Me.btnProgAT25.Size = New System.Drawing.Size(132, 29)
        Me.btnProgAT25.TabIndex = 3
        Me.btnProgAT25.Text = "Download Message"
        Me.btnProgAT25.UseVisualStyleBackColor = True
        Me.btnProgAT25.Visible = False
        '
        'pnlAnalogMain
        '
        Me.pnlAnalogMain.Controls.Add(Me.lblBatteryOpt)
        Me.pnlAnalogMain.Controls.Add(Me.Label69)
        Me.pnlAnalogMain.Controls.Add(Me.Panel2)
        Me.pnlAnalogMain.Controls.Add(Me.Label71)
        Me.pnlAnalogMain.Controls.Add(Me.Panel3)
        Me.pnlAnalogMain.Controls.Add(Me.pnlWeather)
        Me.pnlAnalogMain.Controls.Add(Me.lblOptions)
        Me.pnlAnalogMain.Controls.Add(Me.cmdAnalogFreqTone)
        Me.pnlAnalogMain.Controls.Add(Me.pnlAnalogType)
        Me.pnlAnalogMain.Controls.Add(Me.Panel5)
        Me.pnlAnalogMain.Controls.Add(Me.pnlOptions)
        Me.pnlAnalogMain.Controls.Add(Me.lblAnalogCustID)
        Me.pnlAnalogMain.Controls.Add(Me.rtbAnalogCustID)
        Me.pnlAnalogMain.Controls.Add(Me.CheckBox6)
        Me.pnlAnalogMain.Location = New System.Drawing.Point(3, 378)
        Me.pnlAnalogMain.Name = "pnlAnalogMain"
        Me.pnlAnalogMain.Size = New System.Drawing.Size(630, 360)
        Me.pnlAnalogMain.TabIndex = 526
        '
        'lblBatteryOpt
        '
        Me.lblBatteryOpt.AutoSize = True
        Me.lblBatteryOpt.Location = New System.Drawing.Point(348, 214)
        Me.lblBatteryOpt.Name = "lblBatteryOpt"
        Me.lblBatteryOpt.Size = New System.Drawing.Size(124, 13)
        Me.lblBatteryOpt.TabIndex = 62
        Me.lblBatteryOpt.Text = "Battery Powered Options"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(18, 281)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(78, 13)
        Me.Label69.TabIndex = 75
        Me.Label69.Text = "Switch Options"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.tlpAnalogSwitchOpt)
        Me.Panel2.Location = New System.Drawing.Point(3, 288)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(321, 72)
        Me.Panel2.TabIndex = 74
        '
        'tlpAnalogSwitchOpt
        '
        Me.tlpAnalogSwitchOpt.ColumnCount = 3
        Me.tlpAnalogSwitchOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.tlpAnalogSwitchOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.tlpAnalogSwitchOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.cmdRecSensorOffMsg, 0, 1)
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.chkSensorOffMsgEn, 0, 1)
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.chkSensorOnMsgEn, 0, 0)
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.cmdPlaySensorOnMsg, 2, 0)
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.cmdRecSensorOnMsg, 1, 0)
        Me.tlpAnalogSwitchOpt.Controls.Add(Me.cmdPlaySensorOffMsg, 2, 1)
        Me.tlpAnalogSwitchOpt.Location = New System.Drawing.Point(2, 2)
        Me.tlpAnalogSwitchOpt.Name = "tlpAnalogSwitchOpt"
        Me.tlpAnalogSwitchOpt.RowCount = 2
        Me.tlpAnalogSwitchOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAnalogSwitchOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAnalogSwitchOpt.Size = New System.Drawing.Size(316, 65)
        Me.tlpAnalogSwitchOpt.TabIndex = 74
        '
        'cmdRecSensorOffMsg
        '
        Me.cmdRecSensorOffMsg.AccessibleDescription = "2"
        Me.cmdRecSensorOffMsg.AccessibleName = "Sensor Off (open) Message"
        Me.cmdRecSensorOffMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecSensorOffMsg.Location = New System.Drawing.Point(208, 37)
        Me.cmdRecSensorOffMsg.Name = "cmdRecSensorOffMsg"
        Me.cmdRecSensorOffMsg.Size = New System.Drawing.Size(51, 22)
        Me.cmdRecSensorOffMsg.TabIndex = 521
        Me.cmdRecSensorOffMsg.Text = "Record"
        Me.cmdRecSensorOffMsg.UseVisualStyleBackColor = True
        '
        'chkSensorOffMsgEn
        '
        Me.chkSensorOffMsgEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSensorOffMsgEn.AutoSize = True
        Me.chkSensorOffMsgEn.Location = New System.Drawing.Point(3, 40)
        Me.chkSensorOffMsgEn.Name = "chkSensorOffMsgEn"
        Me.chkSensorOffMsgEn.Size = New System.Drawing.Size(190, 17)
        Me.chkSensorOffMsgEn.TabIndex = 518
        Me.chkSensorOffMsgEn.Text = "Enable Switch Off (open) Message"
        Me.chkSensorOffMsgEn.UseVisualStyleBackColor = True
        '
        'chkSensorOnMsgEn
        '
        Me.chkSensorOnMsgEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSensorOnMsgEn.AutoSize = True
        Me.chkSensorOnMsgEn.Location = New System.Drawing.Point(3, 7)
        Me.chkSensorOnMsgEn.Name = "chkSensorOnMsgEn"
        Me.chkSensorOnMsgEn.Size = New System.Drawing.Size(197, 17)
        Me.chkSensorOnMsgEn.TabIndex = 517
        Me.chkSensorOnMsgEn.Text = "Enable Switch On (closed) Message"
        Me.chkSensorOnMsgEn.UseVisualStyleBackColor = True
        '
        'cmdPlaySensorOnMsg
        '
        Me.cmdPlaySensorOnMsg.AccessibleDescription = "1"
        Me.cmdPlaySensorOnMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlaySensorOnMsg.Location = New System.Drawing.Point(265, 5)
        Me.cmdPlaySensorOnMsg.Name = "cmdPlaySensorOnMsg"
        Me.cmdPlaySensorOnMsg.Size = New System.Drawing.Size(48, 22)
        Me.cmdPlaySensorOnMsg.TabIndex = 517
        Me.cmdPlaySensorOnMsg.Text = "Play"
        Me.cmdPlaySensorOnMsg.UseVisualStyleBackColor = True
        '
        'cmdRecSensorOnMsg
        '
        Me.cmdRecSensorOnMsg.AccessibleDescription = "1"
        Me.cmdRecSensorOnMsg.AccessibleName = "Sensor On (closed) Message"
        Me.cmdRecSensorOnMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecSensorOnMsg.Location = New System.Drawing.Point(208, 5)
        Me.cmdRecSensorOnMsg.Name = "cmdRecSensorOnMsg"
        Me.cmdRecSensorOnMsg.Size = New System.Drawing.Size(51, 22)
        Me.cmdRecSensorOnMsg.TabIndex = 520
        Me.cmdRecSensorOnMsg.Text = "Record"
        Me.cmdRecSensorOnMsg.UseVisualStyleBackColor = True
        '
        'cmdPlaySensorOffMsg
        '
        Me.cmdPlaySensorOffMsg.AccessibleDescription = "2"
        Me.cmdPlaySensorOffMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlaySensorOffMsg.Location = New System.Drawing.Point(265, 37)
        Me.cmdPlaySensorOffMsg.Name = "cmdPlaySensorOffMsg"
        Me.cmdPlaySensorOffMsg.Size = New System.Drawing.Size(48, 22)
        Me.cmdPlaySensorOffMsg.TabIndex = 519
        Me.cmdPlaySensorOffMsg.Text = "Play"
        Me.cmdPlaySensorOffMsg.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(18, 212)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(73, 13)
        Me.Label71.TabIndex = 73
        Me.Label71.Text = "Relay Options"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.tlpAnalogDelayOpt)
        Me.Panel3.Location = New System.Drawing.Point(3, 219)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(321, 60)
        Me.Panel3.TabIndex = 72
        '
        'tlpAnalogDelayOpt
        '
        Me.tlpAnalogDelayOpt.ColumnCount = 3
        Me.tlpAnalogDelayOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.18237!))
        Me.tlpAnalogDelayOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.2766!))
        Me.tlpAnalogDelayOpt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.84498!))
        Me.tlpAnalogDelayOpt.Controls.Add(Me.lblUOMMinimumRelayTime, 2, 1)
        Me.tlpAnalogDelayOpt.Controls.Add(Me.chkRelayOp, 0, 0)
        Me.tlpAnalogDelayOpt.Controls.Add(Me.Label72, 0, 1)
        Me.tlpAnalogDelayOpt.Controls.Add(Me.RichTextBox2, 1, 1)
        Me.tlpAnalogDelayOpt.Location = New System.Drawing.Point(2, 3)
        Me.tlpAnalogDelayOpt.Name = "tlpAnalogDelayOpt"
        Me.tlpAnalogDelayOpt.RowCount = 2
        Me.tlpAnalogDelayOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAnalogDelayOpt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpAnalogDelayOpt.Size = New System.Drawing.Size(295, 52)
        Me.tlpAnalogDelayOpt.TabIndex = 74
        '
        'lblUOMMinimumRelayTime
        '
        Me.lblUOMMinimumRelayTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUOMMinimumRelayTime.AutoSize = True
        Me.lblUOMMinimumRelayTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblUOMMinimumRelayTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUOMMinimumRelayTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOMMinimumRelayTime.Location = New System.Drawing.Point(242, 32)
        Me.lblUOMMinimumRelayTime.Name = "lblUOMMinimumRelayTime"
        Me.lblUOMMinimumRelayTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOMMinimumRelayTime.Size = New System.Drawing.Size(47, 13)
        Me.lblUOMMinimumRelayTime.TabIndex = 520
        Me.lblUOMMinimumRelayTime.Text = "seconds"
        '
        'chkRelayOp
        '
        Me.chkRelayOp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkRelayOp.AutoSize = True
        Me.chkRelayOp.Location = New System.Drawing.Point(3, 4)
        Me.chkRelayOp.Name = "chkRelayOp"
        Me.chkRelayOp.Size = New System.Drawing.Size(89, 17)
        Me.chkRelayOp.TabIndex = 517
        Me.chkRelayOp.Text = "Relay Enable"
        Me.chkRelayOp.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(3, 32)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(137, 13)
        Me.Label72.TabIndex = 518
        Me.Label72.Text = "Minimum Relay Active Time"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.AccessibleName = "Minimum Relay Active Time"
        Me.RichTextBox2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.RichTextBox2.Location = New System.Drawing.Point(189, 29)
        Me.RichTextBox2.MaxLength = 3
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(47, 20)
        Me.RichTextBox2.TabIndex = 519
        Me.RichTextBox2.Tag = "I|0|255|"
        Me.RichTextBox2.Text = "10"
        '
        'pnlWeather
        '
        Me.pnlWeather.Controls.Add(Me.lblWeather)
        Me.pnlWeather.Controls.Add(Me.pnlWeather2)
        Me.pnlWeather.Location = New System.Drawing.Point(332, 53)
        Me.pnlWeather.Name = "pnlWeather"
        Me.pnlWeather.Size = New System.Drawing.Size(282, 160)
        Me.pnlWeather.TabIndex = 517
        '
        'lblWeather
        '
        Me.lblWeather.AutoSize = True
        Me.lblWeather.Location = New System.Drawing.Point(22, 3)
        Me.lblWeather.Name = "lblWeather"
        Me.lblWeather.Size = New System.Drawing.Size(92, 13)
        Me.lblWeather.TabIndex = 51
        Me.lblWeather.Text = "Weather Features"
        '
        'pnlWeather2
        '
        Me.pnlWeather2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWeather2.Controls.Add(Me.chkWeatherAlertRelayEn)
        Me.pnlWeather2.Controls.Add(Me.rtbWeatherAlertTimeout)
        Me.pnlWeather2.Controls.Add(Me.Label15)
        Me.pnlWeather2.Controls.Add(Me.Label16)
        Me.pnlWeather2.Controls.Add(Me.llblWX)
        Me.pnlWeather2.Controls.Add(Me.cmbWxFreq)
        Me.pnlWeather2.Controls.Add(Me.Label7)
        Me.pnlWeather2.Controls.Add(Me.Label8)
        Me.pnlWeather2.Controls.Add(Me.chkWeatherAlertEn)
        Me.pnlWeather2.Location = New System.Drawing.Point(3, 9)
        Me.pnlWeather2.Name = "pnlWeather2"
        Me.pnlWeather2.Size = New System.Drawing.Size(276, 147)
        Me.pnlWeather2.TabIndex = 0
        '
        'chkWeatherAlertRelayEn
        '
        Me.chkWeatherAlertRelayEn.AutoSize = True
        Me.chkWeatherAlertRelayEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkWeatherAlertRelayEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeatherAlertRelayEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeatherAlertRelayEn.Location = New System.Drawing.Point(3, 30)
        Me.chkWeatherAlertRelayEn.Name = "chkWeatherAlertRelayEn"
        Me.chkWeatherAlertRelayEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWeatherAlertRelayEn.Size = New System.Drawing.Size(157, 17)
        Me.chkWeatherAlertRelayEn.TabIndex = 505
        Me.chkWeatherAlertRelayEn.Text = "Weather Alert Relay Enable"
        Me.chkWeatherAlertRelayEn.UseVisualStyleBackColor = False
        '
        'rtbWeatherAlertTimeout
        '
        Me.rtbWeatherAlertTimeout.AccessibleName = "Reset Time"
        Me.rtbWeatherAlertTimeout.Location = New System.Drawing.Point(189, 79)
        Me.rtbWeatherAlertTimeout.MaxLength = 3
        Me.rtbWeatherAlertTimeout.Name = "rtbWeatherAlertTimeout"
        Me.rtbWeatherAlertTimeout.Size = New System.Drawing.Size(47, 20)
        Me.rtbWeatherAlertTimeout.TabIndex = 502
        Me.rtbWeatherAlertTimeout.Tag = "I|0|255|"
        Me.rtbWeatherAlertTimeout.Text = "10"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(19, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(110, 13)
        Me.Label15.TabIndex = 504
        Me.Label15.Text = "Weather AlertTimeout"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(245, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 503
        Me.Label16.Text = "sec"
        '
        'llblWX
        '
        Me.llblWX.Location = New System.Drawing.Point(1, 112)
        Me.llblWX.Name = "llblWX"
        Me.llblWX.Size = New System.Drawing.Size(271, 28)
        Me.llblWX.TabIndex = 5
        Me.llblWX.TabStop = True
        Me.llblWX.Text = "http://www.nws.noaa.gov/nwr/coverage/station_listing.html"
        '
        'cmbWxFreq
        '
        Me.cmbWxFreq.BackColor = System.Drawing.SystemColors.Window
        Me.cmbWxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbWxFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWxFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbWxFreq.Items.AddRange(New Object() {"#1 162.400", "#2 162.425", "#3 162.450", "#4 162.475", "#5 162.500", "#6 162.525", "#7 162.550", "none"})
        Me.cmbWxFreq.Location = New System.Drawing.Point(181, 49)
        Me.cmbWxFreq.Name = "cmbWxFreq"
        Me.cmbWxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbWxFreq.Size = New System.Drawing.Size(82, 21)
        Me.cmbWxFreq.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(134, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "NOAA Weather Frequency"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(0, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(203, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "To find the frequency for your area, go to:"
        '
        'chkWeatherAlertEn
        '
        Me.chkWeatherAlertEn.AutoSize = True
        Me.chkWeatherAlertEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkWeatherAlertEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWeatherAlertEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWeatherAlertEn.Location = New System.Drawing.Point(3, 9)
        Me.chkWeatherAlertEn.Name = "chkWeatherAlertEn"
        Me.chkWeatherAlertEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWeatherAlertEn.Size = New System.Drawing.Size(127, 17)
        Me.chkWeatherAlertEn.TabIndex = 2
        Me.chkWeatherAlertEn.Text = "Weather Alert Enable"
        Me.chkWeatherAlertEn.UseVisualStyleBackColor = False
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.Location = New System.Drawing.Point(18, 58)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(136, 13)
        Me.lblOptions.TabIndex = 3
        Me.lblOptions.Text = "Message Playback Options"
        '
        'pnlAnalogType
        '
        Me.pnlAnalogType.Controls.Add(Me.cmbAnalogType)
        Me.pnlAnalogType.Controls.Add(Me.lblAnalogType)
        Me.pnlAnalogType.Location = New System.Drawing.Point(3, 3)
        Me.pnlAnalogType.Name = "pnlAnalogType"
        Me.pnlAnalogType.Size = New System.Drawing.Size(349, 21)
        Me.pnlAnalogType.TabIndex = 56
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.pnlBattSaver)
    End Sub

End Class
