Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Me.tlpMessage2_c.ColumnCount = 3
        Me.tlpMessage2_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.51318!))
        Me.tlpMessage2_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.48682!))
        Me.tlpMessage2_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2PA_UOM, 2, 0)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2PAvolUOM, 2, 2)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2PA, 0, 0)
        Me.tlpMessage2_c.Controls.Add(Me.chkMessage2UseRelay, 0, 5)
        Me.tlpMessage2_c.Controls.Add(Me.cbMessage2PATime, 1, 0)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2PAfreq, 0, 1)
        Me.tlpMessage2_c.Controls.Add(Me.cbMessage2PAfreq, 1, 1)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2PAvol, 0, 2)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2ReplayDelay, 0, 4)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2NumberOfReplays, 0, 3)
        Me.tlpMessage2_c.Controls.Add(Me.cbMessage2ReplayDelay, 1, 4)
        Me.tlpMessage2_c.Controls.Add(Me.cbMessage2PAvol, 1, 2)
        Me.tlpMessage2_c.Controls.Add(Me.cbMessage2NumberOfReplays, 1, 3)
        Me.tlpMessage2_c.Controls.Add(Me.lblMessage2ReplayDelayUOM, 2, 4)
        Me.tlpMessage2_c.Location = New System.Drawing.Point(0, 131)
        Me.tlpMessage2_c.Name = "tlpMessage2_c"
        Me.tlpMessage2_c.RowCount = 6
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage2_c.Size = New System.Drawing.Size(394, 152)
        Me.tlpMessage2_c.TabIndex = 553
        '
        'lblMessage2PA_UOM
        '
        Me.lblMessage2PA_UOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2PA_UOM.AutoSize = True
        Me.lblMessage2PA_UOM.Location = New System.Drawing.Point(273, 6)
        Me.lblMessage2PA_UOM.Name = "lblMessage2PA_UOM"
        Me.lblMessage2PA_UOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage2PA_UOM.TabIndex = 591
        Me.lblMessage2PA_UOM.Text = "Sec."
        '
        'lblMessage2PAvolUOM
        '
        Me.lblMessage2PAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2PAvolUOM.AutoSize = True
        Me.lblMessage2PAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage2PAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage2PAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage2PAvolUOM.Location = New System.Drawing.Point(273, 56)
        Me.lblMessage2PAvolUOM.Name = "lblMessage2PAvolUOM"
        Me.lblMessage2PAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage2PAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblMessage2PAvolUOM.TabIndex = 587
        Me.lblMessage2PAvolUOM.Text = "%"
        '
        'lblMessage2PA
        '
        Me.lblMessage2PA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2PA.AutoSize = True
        Me.lblMessage2PA.Location = New System.Drawing.Point(3, 6)
        Me.lblMessage2PA.Name = "lblMessage2PA"
        Me.lblMessage2PA.Size = New System.Drawing.Size(104, 13)
        Me.lblMessage2PA.TabIndex = 565
        Me.lblMessage2PA.Text = "Pre-Announce Time "
        '
        'chkMessage2UseRelay
        '
        Me.chkMessage2UseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage2UseRelay.AutoSize = True
        Me.chkMessage2UseRelay.Location = New System.Drawing.Point(3, 130)
        Me.chkMessage2UseRelay.Name = "chkMessage2UseRelay"
        Me.chkMessage2UseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkMessage2UseRelay.TabIndex = 564
        Me.chkMessage2UseRelay.Text = "Relay Enable"
        Me.chkMessage2UseRelay.UseVisualStyleBackColor = True
        '
        'cbMessage2PATime
        '
        Me.cbMessage2PATime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2PATime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2PATime.FormattingEnabled = True
        Me.cbMessage2PATime.Location = New System.Drawing.Point(201, 3)
        Me.cbMessage2PATime.Name = "cbMessage2PATime"
        Me.cbMessage2PATime.Size = New System.Drawing.Size(66, 21)
        Me.cbMessage2PATime.TabIndex = 571
        '
        'lblMessage2PAfreq
        '
        Me.lblMessage2PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2PAfreq.AutoSize = True
        Me.lblMessage2PAfreq.Location = New System.Drawing.Point(3, 25)
        Me.lblMessage2PAfreq.Name = "lblMessage2PAfreq"
        Me.lblMessage2PAfreq.Size = New System.Drawing.Size(106, 25)
        Me.lblMessage2PAfreq.TabIndex = 574
        Me.lblMessage2PAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'cbMessage2PAfreq
        '
        Me.cbMessage2PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2PAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2PAfreq.FormattingEnabled = True
        Me.cbMessage2PAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbMessage2PAfreq.Location = New System.Drawing.Point(184, 28)
        Me.cbMessage2PAfreq.Name = "cbMessage2PAfreq"
        Me.cbMessage2PAfreq.Size = New System.Drawing.Size(83, 21)
        Me.cbMessage2PAfreq.TabIndex = 567
        '
        'lblMessage2PAvol
        '
        Me.lblMessage2PAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2PAvol.AutoSize = True
        Me.lblMessage2PAvol.Location = New System.Drawing.Point(3, 56)
        Me.lblMessage2PAvol.Name = "lblMessage2PAvol"
        Me.lblMessage2PAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblMessage2PAvol.TabIndex = 572
        Me.lblMessage2PAvol.Text = "Pre-Announce Volume "
        '
        'lblMessage2ReplayDelay
        '
        Me.lblMessage2ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2ReplayDelay.AutoSize = True
        Me.lblMessage2ReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage2ReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage2ReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage2ReplayDelay.Location = New System.Drawing.Point(3, 106)
        Me.lblMessage2ReplayDelay.Name = "lblMessage2ReplayDelay"
        Me.lblMessage2ReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage2ReplayDelay.Size = New System.Drawing.Size(95, 13)
        Me.lblMessage2ReplayDelay.TabIndex = 556
        Me.lblMessage2ReplayDelay.Text = "Delay of Message "
        '
        'lblMessage2NumberOfReplays
        '
        Me.lblMessage2NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2NumberOfReplays.AutoSize = True
        Me.lblMessage2NumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage2NumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage2NumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage2NumberOfReplays.Location = New System.Drawing.Point(3, 81)
        Me.lblMessage2NumberOfReplays.Name = "lblMessage2NumberOfReplays"
        Me.lblMessage2NumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage2NumberOfReplays.Size = New System.Drawing.Size(100, 13)
        Me.lblMessage2NumberOfReplays.TabIndex = 558
        Me.lblMessage2NumberOfReplays.Text = "Number of Replays "
        '
        'cbMessage2ReplayDelay
        '
        Me.cbMessage2ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2ReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2ReplayDelay.FormattingEnabled = True
        Me.cbMessage2ReplayDelay.Location = New System.Drawing.Point(226, 103)
        Me.cbMessage2ReplayDelay.Name = "cbMessage2ReplayDelay"
        Me.cbMessage2ReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage2ReplayDelay.TabIndex = 576
        '
        'cbMessage2PAvol
        '
        Me.cbMessage2PAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2PAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2PAvol.FormattingEnabled = True
        Me.cbMessage2PAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbMessage2PAvol.Location = New System.Drawing.Point(226, 53)
        Me.cbMessage2PAvol.Name = "cbMessage2PAvol"
        Me.cbMessage2PAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage2PAvol.TabIndex = 579
        '
        'cbMessage2NumberOfReplays
        '
        Me.cbMessage2NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2NumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2NumberOfReplays.FormattingEnabled = True
        Me.cbMessage2NumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbMessage2NumberOfReplays.Location = New System.Drawing.Point(226, 78)
        Me.cbMessage2NumberOfReplays.Name = "cbMessage2NumberOfReplays"
        Me.cbMessage2NumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage2NumberOfReplays.TabIndex = 577
        '
        'lblMessage2ReplayDelayUOM
        '
        Me.lblMessage2ReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2ReplayDelayUOM.AutoSize = True
        Me.lblMessage2ReplayDelayUOM.Location = New System.Drawing.Point(273, 106)
        Me.lblMessage2ReplayDelayUOM.Name = "lblMessage2ReplayDelayUOM"
        Me.lblMessage2ReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage2ReplayDelayUOM.TabIndex = 592
        Me.lblMessage2ReplayDelayUOM.Text = "Sec."
        '
        'tlpMessage2_b
        '
        Me.tlpMessage2_b.ColumnCount = 2
        Me.tlpMessage2_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.99999!))
        Me.tlpMessage2_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage2_b.Controls.Add(Me.cmdMessage2Play, 0, 0)
        Me.tlpMessage2_b.Controls.Add(Me.cmdMessage2Save, 1, 0)
        Me.tlpMessage2_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpMessage2_b.Name = "tlpMessage2_b"
        Me.tlpMessage2_b.RowCount = 1
        Me.tlpMessage2_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMessage2_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpMessage2_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpMessage2_b.TabIndex = 530
        '
        'cmdMessage2Play
        '
        Me.cmdMessage2Play.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage2Play.AutoSize = True
        Me.cmdMessage2Play.Location = New System.Drawing.Point(6, 3)
        Me.cmdMessage2Play.Name = "cmdMessage2Play"
        Me.cmdMessage2Play.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage2Play.TabIndex = 547
        Me.cmdMessage2Play.Text = "Play"
        Me.cmdMessage2Play.UseVisualStyleBackColor = True
        '
        'cmdMessage2Save
        '
        Me.cmdMessage2Save.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage2Save.AutoSize = True
        Me.cmdMessage2Save.Location = New System.Drawing.Point(92, 3)
        Me.cmdMessage2Save.Name = "cmdMessage2Save"
        Me.cmdMessage2Save.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage2Save.TabIndex = 548
        Me.cmdMessage2Save.Text = "Record"
        Me.cmdMessage2Save.UseVisualStyleBackColor = True
        '
        'cmdMessage2Upload
        '
        Me.cmdMessage2Upload.AutoSize = True
        Me.cmdMessage2Upload.Location = New System.Drawing.Point(543, 112)
        Me.cmdMessage2Upload.Name = "cmdMessage2Upload"
        Me.cmdMessage2Upload.Size = New System.Drawing.Size(60, 23)
        Me.cmdMessage2Upload.TabIndex = 549
        Me.cmdMessage2Upload.Text = "Upload"
        Me.cmdMessage2Upload.UseVisualStyleBackColor = True
        Me.cmdMessage2Upload.Visible = False
        '
        'tlpMessage2
        '
        Me.tlpMessage2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpMessage2.ColumnCount = 3
        Me.tlpMessage2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.72358!))
        Me.tlpMessage2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.27642!))
        Me.tlpMessage2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage2.Controls.Add(Me.chkMessage2GroupID, 0, 3)
        Me.tlpMessage2.Controls.Add(Me.lblMessage2UnitID, 0, 2)
        Me.tlpMessage2.Controls.Add(Me.lblMessage2_ColorCode, 0, 1)
        Me.tlpMessage2.Controls.Add(Me.Label43, 0, 0)
        Me.tlpMessage2.Controls.Add(Me.rtbMessage2GroupID, 1, 3)
        Me.tlpMessage2.Controls.Add(Me.rtbMessage2UnitID, 1, 2)
        Me.tlpMessage2.Controls.Add(Me.cbMessage2SqType, 1, 0)
        Me.tlpMessage2.Controls.Add(Me.cmbMessage2_ColorCode, 1, 1)
        Me.tlpMessage2.Location = New System.Drawing.Point(0, 31)
        Me.tlpMessage2.Name = "tlpMessage2"
        Me.tlpMessage2.RowCount = 4
        Me.tlpMessage2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage2.Size = New System.Drawing.Size(394, 98)
        Me.tlpMessage2.TabIndex = 529
        '
        'chkMessage2GroupID
        '
        Me.chkMessage2GroupID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage2GroupID.AutoSize = True
        Me.chkMessage2GroupID.Location = New System.Drawing.Point(3, 76)
        Me.chkMessage2GroupID.Name = "chkMessage2GroupID"
        Me.chkMessage2GroupID.Size = New System.Drawing.Size(69, 17)
        Me.chkMessage2GroupID.TabIndex = 579
        Me.chkMessage2GroupID.Text = "Group ID"
        Me.chkMessage2GroupID.UseVisualStyleBackColor = True
        '
        'lblMessage2UnitID
        '
        Me.lblMessage2UnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2UnitID.AutoSize = True
        Me.lblMessage2UnitID.Location = New System.Drawing.Point(3, 53)
        Me.lblMessage2UnitID.Name = "lblMessage2UnitID"
        Me.lblMessage2UnitID.Size = New System.Drawing.Size(67, 13)
        Me.lblMessage2UnitID.TabIndex = 560
        Me.lblMessage2UnitID.Text = "Identification"
        '
        'lblMessage2_ColorCode
        '
        Me.lblMessage2_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage2_ColorCode.AutoSize = True
        Me.lblMessage2_ColorCode.Location = New System.Drawing.Point(3, 29)
        Me.lblMessage2_ColorCode.Name = "lblMessage2_ColorCode"
        Me.lblMessage2_ColorCode.Size = New System.Drawing.Size(59, 13)
        Me.lblMessage2_ColorCode.TabIndex = 552
        Me.lblMessage2_ColorCode.Text = "Color Code"
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(3, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(73, 13)
        Me.Label43.TabIndex = 550
        Me.Label43.Text = "Squelch Type"
        '
        'rtbMessage2GroupID
        '
        Me.rtbMessage2GroupID.AccessibleName = "Message 2 Group ID"
        Me.rtbMessage2GroupID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage2GroupID.Location = New System.Drawing.Point(191, 75)
        Me.rtbMessage2GroupID.Name = "rtbMessage2GroupID"
        Me.rtbMessage2GroupID.Size = New System.Drawing.Size(76, 20)
        Me.rtbMessage2GroupID.TabIndex = 563
        Me.rtbMessage2GroupID.Tag = "I|1|16776415|"
        Me.rtbMessage2GroupID.Text = ""
        '
        'rtbMessage2UnitID
        '
        Me.rtbMessage2UnitID.AccessibleName = "Message 2 Identification"
        Me.rtbMessage2UnitID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage2UnitID.Location = New System.Drawing.Point(191, 51)
        Me.rtbMessage2UnitID.Name = "rtbMessage2UnitID"
        Me.rtbMessage2UnitID.Size = New System.Drawing.Size(76, 18)
        Me.rtbMessage2UnitID.TabIndex = 561
        Me.rtbMessage2UnitID.Tag = "I|1|16776415|"
        Me.rtbMessage2UnitID.Text = ""
        '
        'cbMessage2SqType
        '
        Me.cbMessage2SqType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage2SqType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage2SqType.FormattingEnabled = True
        Me.cbMessage2SqType.Items.AddRange(New Object() {"Color Code Only", "ID only", "Color Code and ID"})
        Me.cbMessage2SqType.Location = New System.Drawing.Point(159, 3)
        Me.cbMessage2SqType.Name = "cbMessage2SqType"
        Me.cbMessage2SqType.Size = New System.Drawing.Size(108, 21)
        Me.cbMessage2SqType.TabIndex = 551
        '
        'cmbMessage2_ColorCode
        '
        Me.cmbMessage2_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbMessage2_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMessage2_ColorCode.FormattingEnabled = True
        Me.cmbMessage2_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbMessage2_ColorCode.Location = New System.Drawing.Point(192, 27)
        Me.cmbMessage2_ColorCode.Name = "cmbMessage2_ColorCode"
        Me.cmbMessage2_ColorCode.Size = New System.Drawing.Size(75, 21)
        Me.cmbMessage2_ColorCode.TabIndex = 581
        '
        'tpMessage3
        '
        Me.tpMessage3.BackColor = System.Drawing.SystemColors.Control
        Me.tpMessage3.Controls.Add(Me.chkMessage_3_En)
        Me.tpMessage3.Controls.Add(Me.tlpMessage3_c)
        Me.tpMessage3.Controls.Add(Me.tlpMessage3_b)
        Me.tpMessage3.Controls.Add(Me.cmdMessage3Upload)
        Me.tpMessage3.Controls.Add(Me.tlpMessage3)
        Me.tpMessage3.Location = New System.Drawing.Point(4, 22)
        Me.tpMessage3.Name = "tpMessage3"
        Me.tpMessage3.Size = New System.Drawing.Size(615, 289)
        Me.tpMessage3.TabIndex = 5
        Me.tpMessage3.Text = "Message 3"
        '
        'chkMessage_3_En
        '
        Me.chkMessage_3_En.AutoSize = True
        Me.chkMessage_3_En.Location = New System.Drawing.Point(6, 8)
        Me.chkMessage_3_En.Name = "chkMessage_3_En"
        Me.chkMessage_3_En.Size = New System.Drawing.Size(114, 17)
        Me.chkMessage_3_En.TabIndex = 557
        Me.chkMessage_3_En.Text = "Message 3 Enable"
        Me.chkMessage_3_En.UseVisualStyleBackColor = True
        '
        'tlpMessage3_c
        '
        Me.tlpMessage3_c.ColumnCount = 3
        Me.tlpMessage3_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.51318!))
        Me.tlpMessage3_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.48682!))
        Me.tlpMessage3_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3PAvolUOM, 2, 2)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3PA, 0, 0)
        Me.tlpMessage3_c.Controls.Add(Me.cbMessage3PATime, 1, 0)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3PAfreq, 0, 1)
        Me.tlpMessage3_c.Controls.Add(Me.cbMessage3PAfreq, 1, 1)
        Me.tlpMessage3_c.Controls.Add(Me.chkMessage3UseRelay, 0, 5)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3PAvol, 0, 2)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3ReplayDelay, 0, 4)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3NumberOfReplays, 0, 3)
        Me.tlpMessage3_c.Controls.Add(Me.cbMessage3ReplayDelay, 1, 4)
        Me.tlpMessage3_c.Controls.Add(Me.cbMessage3PAvol, 1, 2)
        Me.tlpMessage3_c.Controls.Add(Me.cbMessage3NumberOfReplays, 1, 3)
        Me.tlpMessage3_c.Controls.Add(Me.Label17, 2, 0)
        Me.tlpMessage3_c.Controls.Add(Me.lblMessage3ReplayDelayUOM, 2, 4)
        Me.tlpMessage3_c.Location = New System.Drawing.Point(0, 131)
        Me.tlpMessage3_c.Name = "tlpMessage3_c"
        Me.tlpMessage3_c.RowCount = 6
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage3_c.Size = New System.Drawing.Size(394, 152)
        Me.tlpMessage3_c.TabIndex = 553
        '
        'lblMessage3PAvolUOM
        '
        Me.lblMessage3PAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3PAvolUOM.AutoSize = True
        Me.lblMessage3PAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage3PAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage3PAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage3PAvolUOM.Location = New System.Drawing.Point(273, 56)
        Me.lblMessage3PAvolUOM.Name = "lblMessage3PAvolUOM"
        Me.lblMessage3PAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage3PAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblMessage3PAvolUOM.TabIndex = 587
        Me.lblMessage3PAvolUOM.Text = "%"
        '
        'lblMessage3PA
        '
        Me.lblMessage3PA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3PA.AutoSize = True
        Me.lblMessage3PA.Location = New System.Drawing.Point(3, 6)
        Me.lblMessage3PA.Name = "lblMessage3PA"
        Me.lblMessage3PA.Size = New System.Drawing.Size(99, 13)
        Me.lblMessage3PA.TabIndex = 565
        Me.lblMessage3PA.Text = "Pre-Announce Tme"
        '
        'cbMessage3PATime
        '
        Me.cbMessage3PATime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3PATime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3PATime.FormattingEnabled = True
        Me.cbMessage3PATime.Location = New System.Drawing.Point(201, 3)
        Me.cbMessage3PATime.Name = "cbMessage3PATime"
        Me.cbMessage3PATime.Size = New System.Drawing.Size(66, 21)
        Me.cbMessage3PATime.TabIndex = 571
        '
        'lblMessage3PAfreq
        '
        Me.lblMessage3PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3PAfreq.AutoSize = True
        Me.lblMessage3PAfreq.Location = New System.Drawing.Point(3, 25)
        Me.lblMessage3PAfreq.Name = "lblMessage3PAfreq"
        Me.lblMessage3PAfreq.Size = New System.Drawing.Size(106, 25)
        Me.lblMessage3PAfreq.TabIndex = 574
        Me.lblMessage3PAfreq.Text = "Pre-Announce Tone Frequency"
        '
        'cbMessage3PAfreq
        '
        Me.cbMessage3PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3PAfreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3PAfreq.FormattingEnabled = True
        Me.cbMessage3PAfreq.Items.AddRange(New Object() {"500Hz", "750 Hz", "833 Hz", "1500 Hz", "1667 Hz", "2000 Hz"})
        Me.cbMessage3PAfreq.Location = New System.Drawing.Point(184, 28)
        Me.cbMessage3PAfreq.Name = "cbMessage3PAfreq"
        Me.cbMessage3PAfreq.Size = New System.Drawing.Size(83, 21)
        Me.cbMessage3PAfreq.TabIndex = 567
        '
        'chkMessage3UseRelay
        '
        Me.chkMessage3UseRelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage3UseRelay.AutoSize = True
        Me.chkMessage3UseRelay.Location = New System.Drawing.Point(3, 130)
        Me.chkMessage3UseRelay.Name = "chkMessage3UseRelay"
        Me.chkMessage3UseRelay.Size = New System.Drawing.Size(89, 17)
        Me.chkMessage3UseRelay.TabIndex = 564
        Me.chkMessage3UseRelay.Text = "Relay Enable"
        Me.chkMessage3UseRelay.UseVisualStyleBackColor = True
        '
        'lblMessage3PAvol
        '
        Me.lblMessage3PAvol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3PAvol.AutoSize = True
        Me.lblMessage3PAvol.Location = New System.Drawing.Point(3, 56)
        Me.lblMessage3PAvol.Name = "lblMessage3PAvol"
        Me.lblMessage3PAvol.Size = New System.Drawing.Size(116, 13)
        Me.lblMessage3PAvol.TabIndex = 572
        Me.lblMessage3PAvol.Text = "Pre-Announce Volume "
        '
        'lblMessage3ReplayDelay
        '
        Me.lblMessage3ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3ReplayDelay.AutoSize = True
        Me.lblMessage3ReplayDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage3ReplayDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage3ReplayDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage3ReplayDelay.Location = New System.Drawing.Point(3, 106)
        Me.lblMessage3ReplayDelay.Name = "lblMessage3ReplayDelay"
        Me.lblMessage3ReplayDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage3ReplayDelay.Size = New System.Drawing.Size(92, 13)
        Me.lblMessage3ReplayDelay.TabIndex = 556
        Me.lblMessage3ReplayDelay.Text = "Delay of Message"
        '
        'lblMessage3NumberOfReplays
        '
        Me.lblMessage3NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3NumberOfReplays.AutoSize = True
        Me.lblMessage3NumberOfReplays.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage3NumberOfReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage3NumberOfReplays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage3NumberOfReplays.Location = New System.Drawing.Point(3, 81)
        Me.lblMessage3NumberOfReplays.Name = "lblMessage3NumberOfReplays"
        Me.lblMessage3NumberOfReplays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage3NumberOfReplays.Size = New System.Drawing.Size(100, 13)
        Me.lblMessage3NumberOfReplays.TabIndex = 558
        Me.lblMessage3NumberOfReplays.Text = "Number of Replays "
        '
        'cbMessage3ReplayDelay
        '
        Me.cbMessage3ReplayDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3ReplayDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3ReplayDelay.FormattingEnabled = True
        Me.cbMessage3ReplayDelay.Location = New System.Drawing.Point(226, 103)
        Me.cbMessage3ReplayDelay.Name = "cbMessage3ReplayDelay"
        Me.cbMessage3ReplayDelay.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage3ReplayDelay.TabIndex = 576
        '
        'cbMessage3PAvol
        '
        Me.cbMessage3PAvol.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3PAvol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3PAvol.FormattingEnabled = True
        Me.cbMessage3PAvol.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99", "100"})
        Me.cbMessage3PAvol.Location = New System.Drawing.Point(226, 53)
        Me.cbMessage3PAvol.Name = "cbMessage3PAvol"
        Me.cbMessage3PAvol.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage3PAvol.TabIndex = 579
        '
        'cbMessage3NumberOfReplays
        '
        Me.cbMessage3NumberOfReplays.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3NumberOfReplays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3NumberOfReplays.FormattingEnabled = True
        Me.cbMessage3NumberOfReplays.Items.AddRange(New Object() {"Off", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbMessage3NumberOfReplays.Location = New System.Drawing.Point(226, 78)
        Me.cbMessage3NumberOfReplays.Name = "cbMessage3NumberOfReplays"
        Me.cbMessage3NumberOfReplays.Size = New System.Drawing.Size(41, 21)
        Me.cbMessage3NumberOfReplays.TabIndex = 577
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(273, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 591
        Me.Label17.Text = "Sec."
        '
        'lblMessage3ReplayDelayUOM
        '
        Me.lblMessage3ReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3ReplayDelayUOM.AutoSize = True
        Me.lblMessage3ReplayDelayUOM.Location = New System.Drawing.Point(273, 106)
        Me.lblMessage3ReplayDelayUOM.Name = "lblMessage3ReplayDelayUOM"
        Me.lblMessage3ReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage3ReplayDelayUOM.TabIndex = 592
        Me.lblMessage3ReplayDelayUOM.Text = "Sec."
        '
        'tlpMessage3_b
        '
        Me.tlpMessage3_b.ColumnCount = 2
        Me.tlpMessage3_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage3_b.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMessage3_b.Controls.Add(Me.cmdMessage3Play, 0, 0)
        Me.tlpMessage3_b.Controls.Add(Me.cmdMessage3Save, 1, 0)
        Me.tlpMessage3_b.Location = New System.Drawing.Point(431, 31)
        Me.tlpMessage3_b.Name = "tlpMessage3_b"
        Me.tlpMessage3_b.RowCount = 1
        Me.tlpMessage3_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMessage3_b.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpMessage3_b.Size = New System.Drawing.Size(173, 28)
        Me.tlpMessage3_b.TabIndex = 530
        '
        'cmdMessage3Play
        '
        Me.cmdMessage3Play.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage3Play.AutoSize = True
        Me.cmdMessage3Play.Location = New System.Drawing.Point(6, 3)
        Me.cmdMessage3Play.Name = "cmdMessage3Play"
        Me.cmdMessage3Play.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage3Play.TabIndex = 547
        Me.cmdMessage3Play.Text = "Play"
        Me.cmdMessage3Play.UseVisualStyleBackColor = True
        '
        'cmdMessage3Save
        '
        Me.cmdMessage3Save.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdMessage3Save.AutoSize = True
        Me.cmdMessage3Save.Location = New System.Drawing.Point(92, 3)
        Me.cmdMessage3Save.Name = "cmdMessage3Save"
        Me.cmdMessage3Save.Size = New System.Drawing.Size(74, 22)
        Me.cmdMessage3Save.TabIndex = 548
        Me.cmdMessage3Save.Text = "Record"
        Me.cmdMessage3Save.UseVisualStyleBackColor = True
        '
        'cmdMessage3Upload
        '
        Me.cmdMessage3Upload.AutoSize = True
        Me.cmdMessage3Upload.Location = New System.Drawing.Point(538, 87)
        Me.cmdMessage3Upload.Name = "cmdMessage3Upload"
        Me.cmdMessage3Upload.Size = New System.Drawing.Size(60, 23)
        Me.cmdMessage3Upload.TabIndex = 549
        Me.cmdMessage3Upload.Text = "Upload"
        Me.cmdMessage3Upload.UseVisualStyleBackColor = True
        Me.cmdMessage3Upload.Visible = False
        '
        'tlpMessage3
        '
        Me.tlpMessage3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.tlpMessage3.ColumnCount = 3
        Me.tlpMessage3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.72358!))
        Me.tlpMessage3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.27642!))
        Me.tlpMessage3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage3.Controls.Add(Me.Label51, 0, 0)
        Me.tlpMessage3.Controls.Add(Me.chkMessage3GroupID, 0, 3)
        Me.tlpMessage3.Controls.Add(Me.lblMessage3UnitID, 0, 2)
        Me.tlpMessage3.Controls.Add(Me.cbMessage3SqType, 1, 0)
        Me.tlpMessage3.Controls.Add(Me.lblMessage3_ColorCode, 0, 1)
        Me.tlpMessage3.Controls.Add(Me.rtbMessage3GroupID, 1, 3)
        Me.tlpMessage3.Controls.Add(Me.rtbMessage3UnitID, 1, 2)
        Me.tlpMessage3.Controls.Add(Me.cmbMessage3_ColorCode, 1, 1)
        Me.tlpMessage3.Location = New System.Drawing.Point(0, 31)
        Me.tlpMessage3.Name = "tlpMessage3"
        Me.tlpMessage3.RowCount = 4
        Me.tlpMessage3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpMessage3.Size = New System.Drawing.Size(394, 98)
        Me.tlpMessage3.TabIndex = 529
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(73, 13)
        Me.Label51.TabIndex = 550
        Me.Label51.Text = "Squelch Type"
        '
        'chkMessage3GroupID
        '
        Me.chkMessage3GroupID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkMessage3GroupID.AutoSize = True
        Me.chkMessage3GroupID.Location = New System.Drawing.Point(3, 76)
        Me.chkMessage3GroupID.Name = "chkMessage3GroupID"
        Me.chkMessage3GroupID.Size = New System.Drawing.Size(69, 17)
        Me.chkMessage3GroupID.TabIndex = 579
        Me.chkMessage3GroupID.Text = "Group ID"
        Me.chkMessage3GroupID.UseVisualStyleBackColor = True
        '
        'lblMessage3UnitID
        '
        Me.lblMessage3UnitID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3UnitID.AutoSize = True
        Me.lblMessage3UnitID.Location = New System.Drawing.Point(3, 53)
        Me.lblMessage3UnitID.Name = "lblMessage3UnitID"
        Me.lblMessage3UnitID.Size = New System.Drawing.Size(67, 13)
        Me.lblMessage3UnitID.TabIndex = 560
        Me.lblMessage3UnitID.Text = "Identification"
        '
        'cbMessage3SqType
        '
        Me.cbMessage3SqType.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMessage3SqType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessage3SqType.FormattingEnabled = True
        Me.cbMessage3SqType.Items.AddRange(New Object() {"Color Code Only", "ID only", "Color Code and ID"})
        Me.cbMessage3SqType.Location = New System.Drawing.Point(159, 3)
        Me.cbMessage3SqType.Name = "cbMessage3SqType"
        Me.cbMessage3SqType.Size = New System.Drawing.Size(108, 21)
        Me.cbMessage3SqType.TabIndex = 551
        '
        'lblMessage3_ColorCode
        '
        Me.lblMessage3_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage3_ColorCode.AutoSize = True
        Me.lblMessage3_ColorCode.Location = New System.Drawing.Point(3, 29)
        Me.lblMessage3_ColorCode.Name = "lblMessage3_ColorCode"
        Me.lblMessage3_ColorCode.Size = New System.Drawing.Size(59, 13)
        Me.lblMessage3_ColorCode.TabIndex = 552
        Me.lblMessage3_ColorCode.Text = "Color Code"
        '
        'rtbMessage3GroupID
        '
        Me.rtbMessage3GroupID.AccessibleName = "Message 3 Group ID"
        Me.rtbMessage3GroupID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage3GroupID.Location = New System.Drawing.Point(191, 75)
        Me.rtbMessage3GroupID.Name = "rtbMessage3GroupID"
        Me.rtbMessage3GroupID.Size = New System.Drawing.Size(76, 20)
        Me.rtbMessage3GroupID.TabIndex = 563
        Me.rtbMessage3GroupID.Tag = "I|1|16776415|"
        Me.rtbMessage3GroupID.Text = ""
        '
        'rtbMessage3UnitID
        '
        Me.rtbMessage3UnitID.AccessibleName = "Message 3 Identification"
        Me.rtbMessage3UnitID.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbMessage3UnitID.Location = New System.Drawing.Point(191, 51)
        Me.rtbMessage3UnitID.Name = "rtbMessage3UnitID"
        Me.rtbMessage3UnitID.Size = New System.Drawing.Size(76, 18)
        Me.rtbMessage3UnitID.TabIndex = 561
        Me.rtbMessage3UnitID.Tag = "I|1|16776415|"
        Me.rtbMessage3UnitID.Text = ""
        '
        'cmbMessage3_ColorCode
        '
        Me.cmbMessage3_ColorCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbMessage3_ColorCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMessage3_ColorCode.FormattingEnabled = True
        Me.cmbMessage3_ColorCode.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbMessage3_ColorCode.Location = New System.Drawing.Point(192, 27)
        Me.cmbMessage3_ColorCode.Name = "cmbMessage3_ColorCode"
        Me.cmbMessage3_ColorCode.Size = New System.Drawing.Size(75, 21)
        Me.cmbMessage3_ColorCode.TabIndex = 582
        '
        'tpMessage4
        '
        Me.tpMessage4.BackColor = System.Drawing.SystemColors.Control
        Me.tpMessage4.Controls.Add(Me.chkMessage_4_En)
        Me.tpMessage4.Controls.Add(Me.tlpMessage4_c)
        Me.tpMessage4.Controls.Add(Me.tlpMessage4_b)
        Me.tpMessage4.Controls.Add(Me.tlpMessage4)
        Me.tpMessage4.Controls.Add(Me.cmdMessage4Upload)
        Me.tpMessage4.Location = New System.Drawing.Point(4, 22)
        Me.tpMessage4.Name = "tpMessage4"
        Me.tpMessage4.Size = New System.Drawing.Size(615, 289)
        Me.tpMessage4.TabIndex = 6
        Me.tpMessage4.Text = "Message 4"
        '
        'chkMessage_4_En
        '
        Me.chkMessage_4_En.AutoSize = True
        Me.chkMessage_4_En.Location = New System.Drawing.Point(6, 8)
        Me.chkMessage_4_En.Name = "chkMessage_4_En"
        Me.chkMessage_4_En.Size = New System.Drawing.Size(114, 17)
        Me.chkMessage_4_En.TabIndex = 557
        Me.chkMessage_4_En.Text = "Message 4 Enable"
        Me.chkMessage_4_En.UseVisualStyleBackColor = True
        '
        'tlpMessage4_c
        '
        Me.tlpMessage4_c.ColumnCount = 3
        Me.tlpMessage4_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.51318!))
        Me.tlpMessage4_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.48682!))
        Me.tlpMessage4_c.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 123.0!))
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4ReplayDelayUOM, 2, 4)
        Me.tlpMessage4_c.Controls.Add(Me.Label23, 2, 0)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4PAvolUOM, 2, 2)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4PA, 0, 0)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4PAfreq, 0, 1)
        Me.tlpMessage4_c.Controls.Add(Me.chkMessage4UseRelay, 0, 5)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4PAvol, 0, 2)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4NumberOfReplays, 0, 3)
        Me.tlpMessage4_c.Controls.Add(Me.cbMessage4ReplayDelay, 1, 4)
        Me.tlpMessage4_c.Controls.Add(Me.cbMessage4NumberOfReplays, 1, 3)
        Me.tlpMessage4_c.Controls.Add(Me.cbMessage4PAvol, 1, 2)
        Me.tlpMessage4_c.Controls.Add(Me.cbMessage4PAfreq, 1, 1)
        Me.tlpMessage4_c.Controls.Add(Me.cbMessage4PATime, 1, 0)
        Me.tlpMessage4_c.Controls.Add(Me.lblMessage4ReplayDelay, 0, 4)
        Me.tlpMessage4_c.Location = New System.Drawing.Point(0, 131)
        Me.tlpMessage4_c.Name = "tlpMessage4_c"
        Me.tlpMessage4_c.RowCount = 6
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpMessage4_c.Size = New System.Drawing.Size(394, 152)
        Me.tlpMessage4_c.TabIndex = 552
        '
        'lblMessage4ReplayDelayUOM
        '
        Me.lblMessage4ReplayDelayUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4ReplayDelayUOM.AutoSize = True
        Me.lblMessage4ReplayDelayUOM.Location = New System.Drawing.Point(273, 106)
        Me.lblMessage4ReplayDelayUOM.Name = "lblMessage4ReplayDelayUOM"
        Me.lblMessage4ReplayDelayUOM.Size = New System.Drawing.Size(29, 13)
        Me.lblMessage4ReplayDelayUOM.TabIndex = 591
        Me.lblMessage4ReplayDelayUOM.Text = "Sec."
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(273, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 592
        Me.Label23.Text = "Sec."
        '
        'lblMessage4PAvolUOM
        '
        Me.lblMessage4PAvolUOM.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4PAvolUOM.AutoSize = True
        Me.lblMessage4PAvolUOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage4PAvolUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage4PAvolUOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage4PAvolUOM.Location = New System.Drawing.Point(273, 56)
        Me.lblMessage4PAvolUOM.Name = "lblMessage4PAvolUOM"
        Me.lblMessage4PAvolUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage4PAvolUOM.Size = New System.Drawing.Size(15, 13)
        Me.lblMessage4PAvolUOM.TabIndex = 587
        Me.lblMessage4PAvolUOM.Text = "%"
        '
        'lblMessage4PA
        '
        Me.lblMessage4PA.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4PA.AutoSize = True
        Me.lblMessage4PA.Location = New System.Drawing.Point(3, 6)
        Me.lblMessage4PA.Name = "lblMessage4PA"
        Me.lblMessage4PA.Size = New System.Drawing.Size(101, 13)
        Me.lblMessage4PA.TabIndex = 565
        Me.lblMessage4PA.Text = "Pre-Announce Time"
        '
        'lblMessage4PAfreq
        '
        Me.lblMessage4PAfreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMessage4PAfreq.AutoSize = True
    End Sub
End Class
