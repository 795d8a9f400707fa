Partial Class frmMain
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart7()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Me._OptSelect_33.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_33.Size = New System.Drawing.Size(176, 17)
    Me._OptSelect_33.TabIndex = 102
    Me._OptSelect_33.TabStop = True
    Me._OptSelect_33.Text = "2-Tone Encode Start Delay (ms)"
    Me._OptSelect_33.UseVisualStyleBackColor = False
    Me._OptSelect_33.Visible = False
    '
    '_OptSelect_32
    '
    Me._OptSelect_32.AutoSize = True
    Me._OptSelect_32.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_32.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_32.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_32.Location = New System.Drawing.Point(16, 165)
    Me._OptSelect_32.Name = "_OptSelect_32"
    Me._OptSelect_32.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_32.Size = New System.Drawing.Size(113, 17)
    Me._OptSelect_32.TabIndex = 101
    Me._OptSelect_32.TabStop = True
    Me._OptSelect_32.Text = "Sidetone Level (%)"
    Me._OptSelect_32.UseVisualStyleBackColor = False
    Me._OptSelect_32.Visible = False
    '
    'pnlPower
    '
    Me.pnlPower.Controls.Add(Me.lblPower)
    Me.pnlPower.Controls.Add(Me.pnlPower2)
    Me.pnlPower.Location = New System.Drawing.Point(3, 591)
    Me.pnlPower.Name = "pnlPower"
    Me.pnlPower.Size = New System.Drawing.Size(495, 288)
    Me.pnlPower.TabIndex = 10011
    '
    'lblPower
    '
    Me.lblPower.AutoSize = True
    Me.lblPower.Location = New System.Drawing.Point(16, -2)
    Me.lblPower.Name = "lblPower"
    Me.lblPower.Size = New System.Drawing.Size(37, 13)
    Me.lblPower.TabIndex = 0
    Me.lblPower.Text = "Power"
    '
    'pnlPower2
    '
    Me.pnlPower2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlPower2.Controls.Add(Me.tlpTX_Analog_Digital)
    Me.pnlPower2.Controls.Add(Me.rtbHighPwrBal)
    Me.pnlPower2.Controls.Add(Me._OptSelect_21)
    Me.pnlPower2.Controls.Add(Me.rtbLowPwrBal)
    Me.pnlPower2.Controls.Add(Me.rtbHighPwr)
    Me.pnlPower2.Controls.Add(Me._OptSelect_22)
    Me.pnlPower2.Controls.Add(Me._OptSelect_23)
    Me.pnlPower2.Controls.Add(Me.rtbPowerHelp)
    Me.pnlPower2.Controls.Add(Me._OptSelect_20)
    Me.pnlPower2.Controls.Add(Me.cmdCancel_5)
    Me.pnlPower2.Controls.Add(Me.rtbLowPwr)
    Me.pnlPower2.Controls.Add(Me._cmdSave_5)
    Me.pnlPower2.Controls.Add(Me._hsbAdjust_5)
    Me.pnlPower2.Controls.Add(Me._cmdTune_5)
    Me.pnlPower2.Location = New System.Drawing.Point(3, 5)
    Me.pnlPower2.Name = "pnlPower2"
    Me.pnlPower2.Size = New System.Drawing.Size(488, 279)
    Me.pnlPower2.TabIndex = 0
    '
    'tlpTX_Analog_Digital
    '
    Me.tlpTX_Analog_Digital.ColumnCount = 2
    Me.tlpTX_Analog_Digital.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.tlpTX_Analog_Digital.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
    Me.tlpTX_Analog_Digital.Controls.Add(Me.rbNXDN_DMR_TX, 1, 0)
    Me.tlpTX_Analog_Digital.Controls.Add(Me.rbAnalogTX, 0, 0)
    Me.tlpTX_Analog_Digital.Location = New System.Drawing.Point(37, 5)
    Me.tlpTX_Analog_Digital.Name = "tlpTX_Analog_Digital"
    Me.tlpTX_Analog_Digital.RowCount = 1
    Me.tlpTX_Analog_Digital.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.tlpTX_Analog_Digital.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
    Me.tlpTX_Analog_Digital.Size = New System.Drawing.Size(165, 25)
    Me.tlpTX_Analog_Digital.TabIndex = 10006
    '
    'rbNXDN_DMR_TX
    '
    Me.rbNXDN_DMR_TX.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.rbNXDN_DMR_TX.AutoSize = True
    Me.rbNXDN_DMR_TX.Location = New System.Drawing.Point(108, 4)
    Me.rbNXDN_DMR_TX.Name = "rbNXDN_DMR_TX"
    Me.rbNXDN_DMR_TX.Size = New System.Drawing.Size(54, 17)
    Me.rbNXDN_DMR_TX.TabIndex = 2
    Me.rbNXDN_DMR_TX.TabStop = True
    Me.rbNXDN_DMR_TX.Text = "Digital"
    Me.rbNXDN_DMR_TX.UseVisualStyleBackColor = True
    '
    'rbAnalogTX
    '
    Me.rbAnalogTX.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.rbAnalogTX.AutoSize = True
    Me.rbAnalogTX.Location = New System.Drawing.Point(3, 4)
    Me.rbAnalogTX.Name = "rbAnalogTX"
    Me.rbAnalogTX.Size = New System.Drawing.Size(58, 17)
    Me.rbAnalogTX.TabIndex = 1
    Me.rbAnalogTX.TabStop = True
    Me.rbAnalogTX.Text = "Analog"
    Me.rbAnalogTX.UseVisualStyleBackColor = True
    '
    'rtbHighPwrBal
    '
    Me.rtbHighPwrBal.Enabled = False
    Me.rtbHighPwrBal.Location = New System.Drawing.Point(193, 178)
    Me.rtbHighPwrBal.MaxLength = 4
    Me.rtbHighPwrBal.Name = "rtbHighPwrBal"
    Me.rtbHighPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbHighPwrBal.Size = New System.Drawing.Size(33, 20)
    Me.rtbHighPwrBal.TabIndex = 10003
    Me.rtbHighPwrBal.Tag = ""
    Me.rtbHighPwrBal.Text = "34"
    '
    '_OptSelect_21
    '
    Me._OptSelect_21.AutoSize = True
    Me._OptSelect_21.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_21.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_21.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_21.Location = New System.Drawing.Point(16, 61)
    Me._OptSelect_21.Name = "_OptSelect_21"
    Me._OptSelect_21.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_21.Size = New System.Drawing.Size(80, 17)
    Me._OptSelect_21.TabIndex = 183
    Me._OptSelect_21.TabStop = True
    Me._OptSelect_21.Text = "High Power"
    Me._OptSelect_21.UseVisualStyleBackColor = False
    '
    'rtbLowPwrBal
    '
    Me.rtbLowPwrBal.Enabled = False
    Me.rtbLowPwrBal.Location = New System.Drawing.Point(193, 152)
    Me.rtbLowPwrBal.MaxLength = 4
    Me.rtbLowPwrBal.Name = "rtbLowPwrBal"
    Me.rtbLowPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbLowPwrBal.Size = New System.Drawing.Size(33, 20)
    Me.rtbLowPwrBal.TabIndex = 10002
    Me.rtbLowPwrBal.Tag = ""
    Me.rtbLowPwrBal.Text = "34"
    '
    'rtbHighPwr
    '
    Me.rtbHighPwr.Enabled = False
    Me.rtbHighPwr.Location = New System.Drawing.Point(192, 62)
    Me.rtbHighPwr.MaxLength = 4
    Me.rtbHighPwr.Name = "rtbHighPwr"
    Me.rtbHighPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbHighPwr.Size = New System.Drawing.Size(33, 20)
    Me.rtbHighPwr.TabIndex = 10001
    Me.rtbHighPwr.Tag = ""
    Me.rtbHighPwr.Text = "34"
    '
    '_OptSelect_22
    '
    Me._OptSelect_22.AutoSize = True
    Me._OptSelect_22.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_22.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_22.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_22.Location = New System.Drawing.Point(17, 151)
    Me._OptSelect_22.Name = "_OptSelect_22"
    Me._OptSelect_22.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_22.Size = New System.Drawing.Size(120, 17)
    Me._OptSelect_22.TabIndex = 184
    Me._OptSelect_22.Text = "Low Power Balance"
    Me._OptSelect_22.UseVisualStyleBackColor = False
    '
    '_OptSelect_23
    '
    Me._OptSelect_23.AutoSize = True
    Me._OptSelect_23.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_23.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_23.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_23.Location = New System.Drawing.Point(17, 177)
    Me._OptSelect_23.Name = "_OptSelect_23"
    Me._OptSelect_23.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_23.Size = New System.Drawing.Size(122, 17)
    Me._OptSelect_23.TabIndex = 185
    Me._OptSelect_23.Text = "High Power Balance"
    Me._OptSelect_23.UseVisualStyleBackColor = False
    '
    'rtbPowerHelp
    '
    Me.rtbPowerHelp.BackColor = System.Drawing.Color.White
    Me.rtbPowerHelp.Location = New System.Drawing.Point(237, 6)
    Me.rtbPowerHelp.Name = "rtbPowerHelp"
    Me.rtbPowerHelp.ReadOnly = True
    Me.rtbPowerHelp.Size = New System.Drawing.Size(249, 235)
    Me.rtbPowerHelp.TabIndex = 10004
    Me.rtbPowerHelp.TabStop = False
    Me.rtbPowerHelp.Text = resources.GetString("rtbPowerHelp.Text")
    '
    '_OptSelect_20
    '
    Me._OptSelect_20.AutoSize = True
    Me._OptSelect_20.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_20.Checked = True
    Me._OptSelect_20.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_20.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_20.Location = New System.Drawing.Point(16, 38)
    Me._OptSelect_20.Name = "_OptSelect_20"
    Me._OptSelect_20.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_20.Size = New System.Drawing.Size(78, 17)
    Me._OptSelect_20.TabIndex = 182
    Me._OptSelect_20.TabStop = True
    Me._OptSelect_20.Text = "Low Power"
    Me._OptSelect_20.UseVisualStyleBackColor = False
    '
    'cmdCancel_5
    '
    Me.cmdCancel_5.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel_5.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel_5.Enabled = False
    Me.cmdCancel_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel_5.Location = New System.Drawing.Point(163, 246)
    Me.cmdCancel_5.Name = "cmdCancel_5"
    Me.cmdCancel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel_5.Size = New System.Drawing.Size(65, 25)
    Me.cmdCancel_5.TabIndex = 190
    Me.cmdCancel_5.Text = "&Cancel"
    Me.cmdCancel_5.UseVisualStyleBackColor = False
    '
    'rtbLowPwr
    '
    Me.rtbLowPwr.Enabled = False
    Me.rtbLowPwr.Location = New System.Drawing.Point(192, 39)
    Me.rtbLowPwr.MaxLength = 4
    Me.rtbLowPwr.Name = "rtbLowPwr"
    Me.rtbLowPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbLowPwr.Size = New System.Drawing.Size(33, 20)
    Me.rtbLowPwr.TabIndex = 10000
    Me.rtbLowPwr.Tag = ""
    Me.rtbLowPwr.Text = "34"
    '
    '_cmdSave_5
    '
    Me._cmdSave_5.BackColor = System.Drawing.SystemColors.Control
    Me._cmdSave_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdSave_5.Enabled = False
    Me._cmdSave_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdSave_5.Location = New System.Drawing.Point(91, 246)
    Me._cmdSave_5.Name = "_cmdSave_5"
    Me._cmdSave_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdSave_5.Size = New System.Drawing.Size(65, 25)
    Me._cmdSave_5.TabIndex = 189
    Me._cmdSave_5.Text = "&Save"
    Me._cmdSave_5.UseVisualStyleBackColor = False
    '
    '_hsbAdjust_5
    '
    Me._hsbAdjust_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._hsbAdjust_5.Enabled = False
    Me._hsbAdjust_5.Location = New System.Drawing.Point(19, 222)
    Me._hsbAdjust_5.Maximum = 72
    Me._hsbAdjust_5.Name = "_hsbAdjust_5"
    Me._hsbAdjust_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._hsbAdjust_5.Size = New System.Drawing.Size(209, 17)
    Me._hsbAdjust_5.TabIndex = 91
    Me._hsbAdjust_5.TabStop = True
    '
    '_cmdTune_5
    '
    Me._cmdTune_5.BackColor = System.Drawing.SystemColors.Control
    Me._cmdTune_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdTune_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdTune_5.Location = New System.Drawing.Point(19, 246)
    Me._cmdTune_5.Name = "_cmdTune_5"
    Me._cmdTune_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdTune_5.Size = New System.Drawing.Size(65, 25)
    Me._cmdTune_5.TabIndex = 186
    Me._cmdTune_5.Text = "&Tune"
    Me._cmdTune_5.UseVisualStyleBackColor = False
    '
    'pnlDev
    '
    Me.pnlDev.Controls.Add(Me.lblDev)
    Me.pnlDev.Controls.Add(Me.pnlDev2)
    Me.pnlDev.Location = New System.Drawing.Point(3, 885)
    Me.pnlDev.Name = "pnlDev"
    Me.pnlDev.Size = New System.Drawing.Size(495, 288)
    Me.pnlDev.TabIndex = 10009
    '
    'lblDev
    '
    Me.lblDev.AutoSize = True
    Me.lblDev.Location = New System.Drawing.Point(16, -2)
    Me.lblDev.Name = "lblDev"
    Me.lblDev.Size = New System.Drawing.Size(82, 13)
    Me.lblDev.TabIndex = 10010
    Me.lblDev.Text = "Voice Deviation"
    '
    'pnlDev2
    '
    Me.pnlDev2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlDev2.Controls.Add(Me._OptSelect_10)
    Me.pnlDev2.Controls.Add(Me.rtbVoiceQCWB)
    Me.pnlDev2.Controls.Add(Me.rtbVoiceWB)
    Me.pnlDev2.Controls.Add(Me.rtbDigitalDev)
    Me.pnlDev2.Controls.Add(Me._OptSelect_11)
    Me.pnlDev2.Controls.Add(Me.rtbDigitalSuperDev)
    Me.pnlDev2.Controls.Add(Me.rtbVoiceQCNB)
    Me.pnlDev2.Controls.Add(Me.rbDigitalSuperDev)
    Me.pnlDev2.Controls.Add(Me.rtbVoiceNB)
    Me.pnlDev2.Controls.Add(Me.rbDigitalDev)
    Me.pnlDev2.Controls.Add(Me._OptSelect_13)
    Me.pnlDev2.Controls.Add(Me._OptSelect_12)
    Me.pnlDev2.Controls.Add(Me.rtbVoiceDevHelp)
    Me.pnlDev2.Controls.Add(Me.cmdCancel_4)
    Me.pnlDev2.Controls.Add(Me._cmdSave_4)
    Me.pnlDev2.Controls.Add(Me._hsbAdjust_4)
    Me.pnlDev2.Controls.Add(Me._cmdTune_4)
    Me.pnlDev2.Location = New System.Drawing.Point(3, 5)
    Me.pnlDev2.Name = "pnlDev2"
    Me.pnlDev2.Size = New System.Drawing.Size(488, 279)
    Me.pnlDev2.TabIndex = 0
    '
    '_OptSelect_10
    '
    Me._OptSelect_10.AutoSize = True
    Me._OptSelect_10.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_10.Checked = True
    Me._OptSelect_10.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_10.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_10.Location = New System.Drawing.Point(17, 12)
    Me._OptSelect_10.Name = "_OptSelect_10"
    Me._OptSelect_10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_10.Size = New System.Drawing.Size(110, 17)
    Me._OptSelect_10.TabIndex = 1
    Me._OptSelect_10.TabStop = True
    Me._OptSelect_10.Text = "Wideband, Carrier"
    Me._OptSelect_10.UseVisualStyleBackColor = False
    '
    'rtbVoiceQCWB
    '
    Me.rtbVoiceQCWB.Enabled = False
    Me.rtbVoiceQCWB.Location = New System.Drawing.Point(193, 39)
    Me.rtbVoiceQCWB.MaxLength = 4
    Me.rtbVoiceQCWB.Name = "rtbVoiceQCWB"
    Me.rtbVoiceQCWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbVoiceQCWB.Size = New System.Drawing.Size(33, 20)
    Me.rtbVoiceQCWB.TabIndex = 10002
    Me.rtbVoiceQCWB.Tag = ""
    Me.rtbVoiceQCWB.Text = "34"
    '
    'rtbVoiceWB
    '
    Me.rtbVoiceWB.Enabled = False
    Me.rtbVoiceWB.Location = New System.Drawing.Point(193, 13)
    Me.rtbVoiceWB.MaxLength = 4
    Me.rtbVoiceWB.Name = "rtbVoiceWB"
    Me.rtbVoiceWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbVoiceWB.Size = New System.Drawing.Size(33, 20)
    Me.rtbVoiceWB.TabIndex = 10001
    Me.rtbVoiceWB.Tag = ""
    Me.rtbVoiceWB.Text = "34"
    '
    'rtbDigitalDev
    '
    Me.rtbDigitalDev.Enabled = False
    Me.rtbDigitalDev.Location = New System.Drawing.Point(192, 114)
    Me.rtbDigitalDev.MaxLength = 4
    Me.rtbDigitalDev.Name = "rtbDigitalDev"
    Me.rtbDigitalDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbDigitalDev.Size = New System.Drawing.Size(33, 20)
    Me.rtbDigitalDev.TabIndex = 10005
    Me.rtbDigitalDev.Tag = ""
    Me.rtbDigitalDev.Text = "34"
    '
    '_OptSelect_11
    '
    Me._OptSelect_11.AutoSize = True
    Me._OptSelect_11.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_11.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_11.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_11.Location = New System.Drawing.Point(17, 38)
    Me._OptSelect_11.Name = "_OptSelect_11"
    Me._OptSelect_11.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_11.Size = New System.Drawing.Size(117, 17)
    Me._OptSelect_11.TabIndex = 2
    Me._OptSelect_11.TabStop = True
    Me._OptSelect_11.Text = "Wideband, with QC"
    Me._OptSelect_11.UseVisualStyleBackColor = False
    '
    'rtbDigitalSuperDev
    '
    Me.rtbDigitalSuperDev.Enabled = False
    Me.rtbDigitalSuperDev.Location = New System.Drawing.Point(192, 137)
    Me.rtbDigitalSuperDev.MaxLength = 4
    Me.rtbDigitalSuperDev.Name = "rtbDigitalSuperDev"
    Me.rtbDigitalSuperDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbDigitalSuperDev.Size = New System.Drawing.Size(33, 20)
    Me.rtbDigitalSuperDev.TabIndex = 10008
    Me.rtbDigitalSuperDev.Tag = ""
    Me.rtbDigitalSuperDev.Text = "34"
    '
    'rtbVoiceQCNB
    '
    Me.rtbVoiceQCNB.Enabled = False
    Me.rtbVoiceQCNB.Location = New System.Drawing.Point(193, 91)
    Me.rtbVoiceQCNB.MaxLength = 4
    Me.rtbVoiceQCNB.Name = "rtbVoiceQCNB"
    Me.rtbVoiceQCNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbVoiceQCNB.Size = New System.Drawing.Size(33, 20)
    Me.rtbVoiceQCNB.TabIndex = 10004
    Me.rtbVoiceQCNB.Tag = ""
    Me.rtbVoiceQCNB.Text = "34"
    '
    'rbDigitalSuperDev
    '
    Me.rbDigitalSuperDev.AutoSize = True
    Me.rbDigitalSuperDev.BackColor = System.Drawing.SystemColors.Control
    Me.rbDigitalSuperDev.Cursor = System.Windows.Forms.Cursors.Default
    Me.rbDigitalSuperDev.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbDigitalSuperDev.Location = New System.Drawing.Point(16, 136)
    Me.rbDigitalSuperDev.Name = "rbDigitalSuperDev"
    Me.rbDigitalSuperDev.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.rbDigitalSuperDev.Size = New System.Drawing.Size(146, 17)
    Me.rbDigitalSuperDev.TabIndex = 10007
    Me.rbDigitalSuperDev.TabStop = True
    Me.rbDigitalSuperDev.Text = "Digital Super Narrowband"
    Me.rbDigitalSuperDev.UseVisualStyleBackColor = False
    '
    'rtbVoiceNB
    '
    Me.rtbVoiceNB.Enabled = False
    Me.rtbVoiceNB.Location = New System.Drawing.Point(193, 65)
    Me.rtbVoiceNB.MaxLength = 4
    Me.rtbVoiceNB.Name = "rtbVoiceNB"
    Me.rtbVoiceNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbVoiceNB.Size = New System.Drawing.Size(33, 20)
    Me.rtbVoiceNB.TabIndex = 10003
    Me.rtbVoiceNB.Tag = ""
    Me.rtbVoiceNB.Text = "34"
    '
    'rbDigitalDev
    '
    Me.rbDigitalDev.AutoSize = True
    Me.rbDigitalDev.BackColor = System.Drawing.SystemColors.Control
    Me.rbDigitalDev.Cursor = System.Windows.Forms.Cursors.Default
    Me.rbDigitalDev.ForeColor = System.Drawing.SystemColors.ControlText
    Me.rbDigitalDev.Location = New System.Drawing.Point(16, 113)
    Me.rbDigitalDev.Name = "rbDigitalDev"
    Me.rbDigitalDev.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.rbDigitalDev.Size = New System.Drawing.Size(115, 17)
    Me.rbDigitalDev.TabIndex = 190
    Me.rbDigitalDev.TabStop = True
    Me.rbDigitalDev.Text = "Digital Narrowband"
    Me.rbDigitalDev.UseVisualStyleBackColor = False
    '
    '_OptSelect_13
    '
    Me._OptSelect_13.AutoSize = True
    Me._OptSelect_13.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_13.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_13.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_13.Location = New System.Drawing.Point(17, 90)
    Me._OptSelect_13.Name = "_OptSelect_13"
    Me._OptSelect_13.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_13.Size = New System.Drawing.Size(126, 17)
    Me._OptSelect_13.TabIndex = 4
    Me._OptSelect_13.TabStop = True
    Me._OptSelect_13.Text = "Narrowband, with QC"
    Me._OptSelect_13.UseVisualStyleBackColor = False
    '
    '_OptSelect_12
    '
    Me._OptSelect_12.AutoSize = True
    Me._OptSelect_12.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_12.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_12.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_12.Location = New System.Drawing.Point(17, 64)
    Me._OptSelect_12.Name = "_OptSelect_12"
    Me._OptSelect_12.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_12.Size = New System.Drawing.Size(119, 17)
    Me._OptSelect_12.TabIndex = 3
    Me._OptSelect_12.TabStop = True
    Me._OptSelect_12.Text = "Narrowband, Carrier"
    Me._OptSelect_12.UseVisualStyleBackColor = False
    '
    'rtbVoiceDevHelp
    '
    Me.rtbVoiceDevHelp.BackColor = System.Drawing.Color.White
    Me.rtbVoiceDevHelp.Location = New System.Drawing.Point(237, 6)
    Me.rtbVoiceDevHelp.Name = "rtbVoiceDevHelp"
    Me.rtbVoiceDevHelp.ReadOnly = True
    Me.rtbVoiceDevHelp.Size = New System.Drawing.Size(249, 235)
    Me.rtbVoiceDevHelp.TabIndex = 10006
    Me.rtbVoiceDevHelp.TabStop = False
    Me.rtbVoiceDevHelp.Text = resources.GetString("rtbVoiceDevHelp.Text")
    '
    'cmdCancel_4
    '
    Me.cmdCancel_4.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel_4.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel_4.Enabled = False
    Me.cmdCancel_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel_4.Location = New System.Drawing.Point(163, 246)
    Me.cmdCancel_4.Name = "cmdCancel_4"
    Me.cmdCancel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel_4.Size = New System.Drawing.Size(65, 25)
    Me.cmdCancel_4.TabIndex = 7
    Me.cmdCancel_4.Text = "&Cancel"
    Me.cmdCancel_4.UseVisualStyleBackColor = False
    '
    '_cmdSave_4
    '
    Me._cmdSave_4.BackColor = System.Drawing.SystemColors.Control
    Me._cmdSave_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdSave_4.Enabled = False
    Me._cmdSave_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdSave_4.Location = New System.Drawing.Point(91, 246)
    Me._cmdSave_4.Name = "_cmdSave_4"
    Me._cmdSave_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdSave_4.Size = New System.Drawing.Size(65, 25)
    Me._cmdSave_4.TabIndex = 6
    Me._cmdSave_4.Text = "&Save"
    Me._cmdSave_4.UseVisualStyleBackColor = False
    '
    '_hsbAdjust_4
    '
    Me._hsbAdjust_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._hsbAdjust_4.Enabled = False
    Me._hsbAdjust_4.Location = New System.Drawing.Point(19, 222)
    Me._hsbAdjust_4.Maximum = 264
    Me._hsbAdjust_4.Name = "_hsbAdjust_4"
    Me._hsbAdjust_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._hsbAdjust_4.Size = New System.Drawing.Size(209, 17)
    Me._hsbAdjust_4.TabIndex = 189
    Me._hsbAdjust_4.TabStop = True
    '
    '_cmdTune_4
    '
    Me._cmdTune_4.BackColor = System.Drawing.SystemColors.Control
    Me._cmdTune_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdTune_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdTune_4.Location = New System.Drawing.Point(19, 246)
    Me._cmdTune_4.Name = "_cmdTune_4"
    Me._cmdTune_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdTune_4.Size = New System.Drawing.Size(65, 25)
    Me._cmdTune_4.TabIndex = 5
    Me._cmdTune_4.Text = "&Tune"
    Me._cmdTune_4.UseVisualStyleBackColor = False
    '
    'pnlTone
    '
    Me.pnlTone.Controls.Add(Me.lblTone)
    Me.pnlTone.Controls.Add(Me.pnlTone2)
    Me.pnlTone.Location = New System.Drawing.Point(3, 1179)
    Me.pnlTone.Name = "pnlTone"
    Me.pnlTone.Size = New System.Drawing.Size(495, 288)
    Me.pnlTone.TabIndex = 10008
    '
    'lblTone
    '
    Me.lblTone.AutoSize = True
    Me.lblTone.Location = New System.Drawing.Point(16, -2)
    Me.lblTone.Name = "lblTone"
    Me.lblTone.Size = New System.Drawing.Size(80, 13)
    Me.lblTone.TabIndex = 0
    Me.lblTone.Text = "Tone Deviation"
    '
    'pnlTone2
    '
    Me.pnlTone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnlTone2.Controls.Add(Me._hsbAdjust_3)
    Me.pnlTone2.Controls.Add(Me.rtbQCDevWB)
    Me.pnlTone2.Controls.Add(Me._OptSelect_4)
    Me.pnlTone2.Controls.Add(Me.rtbQCDevNB)
    Me.pnlTone2.Controls.Add(Me.rtbQCDevHlp)
    Me.pnlTone2.Controls.Add(Me.cmdCancel_3)
    Me.pnlTone2.Controls.Add(Me._cmdTune_3)
    Me.pnlTone2.Controls.Add(Me._cmdSave_3)
    Me.pnlTone2.Controls.Add(Me._OptSelect_5)
    Me.pnlTone2.Location = New System.Drawing.Point(3, 5)
    Me.pnlTone2.Name = "pnlTone2"
    Me.pnlTone2.Size = New System.Drawing.Size(488, 279)
    Me.pnlTone2.TabIndex = 0
    '
    '_hsbAdjust_3
    '
    Me._hsbAdjust_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._hsbAdjust_3.Enabled = False
    Me._hsbAdjust_3.Location = New System.Drawing.Point(19, 222)
    Me._hsbAdjust_3.Maximum = 72
    Me._hsbAdjust_3.Name = "_hsbAdjust_3"
    Me._hsbAdjust_3.Size = New System.Drawing.Size(209, 17)
    Me._hsbAdjust_3.TabIndex = 10005
    Me._hsbAdjust_3.TabStop = True
    '
    'rtbQCDevWB
    '
    Me.rtbQCDevWB.Enabled = False
    Me.rtbQCDevWB.Location = New System.Drawing.Point(192, 13)
    Me.rtbQCDevWB.MaxLength = 4
    Me.rtbQCDevWB.Name = "rtbQCDevWB"
    Me.rtbQCDevWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbQCDevWB.Size = New System.Drawing.Size(33, 20)
    Me.rtbQCDevWB.TabIndex = 10002
    Me.rtbQCDevWB.Tag = "I|0|255|"
    Me.rtbQCDevWB.Text = "34"
    '
    '_OptSelect_4
    '
    Me._OptSelect_4.AutoSize = True
    Me._OptSelect_4.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_4.Checked = True
    Me._OptSelect_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_4.Location = New System.Drawing.Point(16, 12)
    Me._OptSelect_4.Name = "_OptSelect_4"
    Me._OptSelect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_4.Size = New System.Drawing.Size(95, 17)
    Me._OptSelect_4.TabIndex = 156
    Me._OptSelect_4.TabStop = True
    Me._OptSelect_4.Text = "Wideband, QC"
    Me._OptSelect_4.UseVisualStyleBackColor = False
    '
    'rtbQCDevNB
    '
    Me.rtbQCDevNB.Enabled = False
    Me.rtbQCDevNB.Location = New System.Drawing.Point(192, 39)
    Me.rtbQCDevNB.MaxLength = 4
    Me.rtbQCDevNB.Name = "rtbQCDevNB"
    Me.rtbQCDevNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
    Me.rtbQCDevNB.Size = New System.Drawing.Size(33, 20)
    Me.rtbQCDevNB.TabIndex = 10001
    Me.rtbQCDevNB.Tag = "I|0|255|"
    Me.rtbQCDevNB.Text = "19"
    '
    'rtbQCDevHlp
    '
    Me.rtbQCDevHlp.BackColor = System.Drawing.Color.White
    Me.rtbQCDevHlp.Location = New System.Drawing.Point(237, 6)
    Me.rtbQCDevHlp.Name = "rtbQCDevHlp"
    Me.rtbQCDevHlp.ReadOnly = True
    Me.rtbQCDevHlp.Size = New System.Drawing.Size(249, 235)
    Me.rtbQCDevHlp.TabIndex = 10004
    Me.rtbQCDevHlp.TabStop = False
    Me.rtbQCDevHlp.Text = resources.GetString("rtbQCDevHlp.Text")
    '
    'cmdCancel_3
    '
    Me.cmdCancel_3.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel_3.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel_3.Enabled = False
    Me.cmdCancel_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel_3.Location = New System.Drawing.Point(163, 246)
    Me.cmdCancel_3.Name = "cmdCancel_3"
    Me.cmdCancel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel_3.Size = New System.Drawing.Size(65, 25)
    Me.cmdCancel_3.TabIndex = 179
    Me.cmdCancel_3.Text = "&Cancel"
    Me.cmdCancel_3.UseVisualStyleBackColor = False
    '
    '_cmdTune_3
    '
    Me._cmdTune_3.BackColor = System.Drawing.SystemColors.Control
    Me._cmdTune_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdTune_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdTune_3.Location = New System.Drawing.Point(19, 246)
    Me._cmdTune_3.Name = "_cmdTune_3"
    Me._cmdTune_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdTune_3.Size = New System.Drawing.Size(65, 25)
    Me._cmdTune_3.TabIndex = 177
    Me._cmdTune_3.Text = "&Tune"
    Me._cmdTune_3.UseVisualStyleBackColor = False
    '
    '_cmdSave_3
    '
    Me._cmdSave_3.BackColor = System.Drawing.SystemColors.Control
    Me._cmdSave_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdSave_3.Enabled = False
    Me._cmdSave_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me._cmdSave_3.Location = New System.Drawing.Point(91, 246)
    Me._cmdSave_3.Name = "_cmdSave_3"
    Me._cmdSave_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdSave_3.Size = New System.Drawing.Size(65, 25)
    Me._cmdSave_3.TabIndex = 178
    Me._cmdSave_3.Text = "&Save"
    Me._cmdSave_3.UseVisualStyleBackColor = False
    '
    '_OptSelect_5
    '
    Me._OptSelect_5.AutoSize = True
    Me._OptSelect_5.BackColor = System.Drawing.SystemColors.Control
    Me._OptSelect_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._OptSelect_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me._OptSelect_5.Location = New System.Drawing.Point(16, 38)
    Me._OptSelect_5.Name = "_OptSelect_5"
    Me._OptSelect_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._OptSelect_5.Size = New System.Drawing.Size(104, 17)
    Me._OptSelect_5.TabIndex = 157
    Me._OptSelect_5.TabStop = True
    Me._OptSelect_5.Text = "Narrowband, QC"
    Me._OptSelect_5.UseVisualStyleBackColor = False
    '
    'btnReset
    '
    Me.btnReset.Location = New System.Drawing.Point(800, 86)
    Me.btnReset.Name = "btnReset"
    Me.btnReset.Size = New System.Drawing.Size(75, 23)
    Me.btnReset.TabIndex = 520
    Me.btnReset.Text = "Reset"
    Me.btnReset.UseVisualStyleBackColor = True
    '
    'btnFlashPIC
    '
    Me.btnFlashPIC.Location = New System.Drawing.Point(699, 83)
    Me.btnFlashPIC.Name = "btnFlashPIC"
    Me.btnFlashPIC.Size = New System.Drawing.Size(69, 26)
    Me.btnFlashPIC.TabIndex = 519
    Me.btnFlashPIC.Text = "Flash PIC"
    Me.btnFlashPIC.UseVisualStyleBackColor = True
    Me.btnFlashPIC.Visible = False
    '
    'SerialPort1
    '
    Me.SerialPort1.PortName = "COM194"
    Me.SerialPort1.ReadBufferSize = 15000
    Me.SerialPort1.WriteBufferSize = 3100
    '
    'btnSearchRegistry
    '
    Me.btnSearchRegistry.Location = New System.Drawing.Point(762, 32)
    Me.btnSearchRegistry.Name = "btnSearchRegistry"
    Me.btnSearchRegistry.Size = New System.Drawing.Size(113, 33)
    Me.btnSearchRegistry.TabIndex = 524
    Me.btnSearchRegistry.Text = "Search Registry"
    Me.btnSearchRegistry.UseVisualStyleBackColor = True
    '
    'btnForceComPort
    '
    Me.btnForceComPort.Location = New System.Drawing.Point(988, 41)
    Me.btnForceComPort.Name = "btnForceComPort"
    Me.btnForceComPort.Size = New System.Drawing.Size(77, 20)
    Me.btnForceComPort.TabIndex = 523
    Me.btnForceComPort.Text = "Com Port"
    Me.btnForceComPort.UseVisualStyleBackColor = True
    Me.btnForceComPort.Visible = False
    '
    'cmbBaud
    '
    Me.cmbBaud.FormattingEnabled = True
    Me.cmbBaud.Location = New System.Drawing.Point(911, 40)
    Me.cmbBaud.Name = "cmbBaud"
    Me.cmbBaud.Size = New System.Drawing.Size(60, 21)
    Me.cmbBaud.TabIndex = 525
    Me.cmbBaud.Visible = False
    '
    'chkMessage2En
    '
    Me.chkMessage2En.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.chkMessage2En.AutoSize = True
    Me.chkMessage2En.Location = New System.Drawing.Point(4, 9)
    Me.chkMessage2En.Name = "chkMessage2En"
    Me.chkMessage2En.Size = New System.Drawing.Size(114, 17)
    Me.chkMessage2En.TabIndex = 546
    Me.chkMessage2En.Text = "Enable Message 2"
    Me.chkMessage2En.UseVisualStyleBackColor = True
    '
    'Timer2
    '
    Me.Timer2.Interval = 250
    '
    'frmMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(637, 402)
    Me.Controls.Add(Me.cmbBaud)
    Me.Controls.Add(Me.btnForceComPort)
    Me.Controls.Add(Me.btnFlashPIC)
    Me.Controls.Add(Me.btnReset)
    Me.Controls.Add(Me.btnSearchRegistry)
    Me.Controls.Add(Me.lblComStatus)
    Me.Controls.Add(Me.MainMenu1)
    Me.Controls.Add(Me.flpMain)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmMain"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "v"
    Me.MainMenu1.ResumeLayout(False)
    Me.MainMenu1.PerformLayout()
    Me.pnlDMRType.ResumeLayout(False)
    Me.pnlStatus.ResumeLayout(False)
    Me.pnlStatus2.ResumeLayout(False)
    Me.pnlStatus2.PerformLayout()
    Me.flpMain.ResumeLayout(False)
    Me.pnlMain_DMR.ResumeLayout(False)
    Me.pnlMain_DMR.PerformLayout()
    Me.tcMain.ResumeLayout(False)
    Me.tpGlobalOpt.ResumeLayout(False)
    Me.tlpGlobalOpt.ResumeLayout(False)
    Me.tlpGlobalOpt.PerformLayout()
    Me.tpLive.ResumeLayout(False)
    Me.tlpLive.ResumeLayout(False)
    Me.tlpLive.PerformLayout()
    Me.tpSenseClosed.ResumeLayout(False)
    Me.tpSenseClosed.PerformLayout()
    Me.tlpSenseClosed_b.ResumeLayout(False)
    Me.tlpSenseClosed.ResumeLayout(False)
    Me.tlpSenseClosed.PerformLayout()
    Me.tpSenseOpened.ResumeLayout(False)
    Me.tpSenseOpened.PerformLayout()
    Me.tlpSenseOpened_b.ResumeLayout(False)
    Me.tlpSenseOpened_b.PerformLayout()
    Me.tlpSenseOpened.ResumeLayout(False)
    Me.tlpSenseOpened.PerformLayout()
    Me.tpMessage1.ResumeLayout(False)
    Me.tpMessage1.PerformLayout()
    Me.tlpMessage1_c.ResumeLayout(False)
    Me.tlpMessage1_c.PerformLayout()
    Me.tlpMessage1.ResumeLayout(False)
    Me.tlpMessage1.PerformLayout()
    Me.tlpMessage1_b.ResumeLayout(False)
    Me.tpMessage2.ResumeLayout(False)
    Me.tpMessage2.PerformLayout()
    Me.tlpMessage2_c.ResumeLayout(False)
    Me.tlpMessage2_c.PerformLayout()
    Me.tlpMessage2_b.ResumeLayout(False)
    Me.tlpMessage2_b.PerformLayout()
    Me.tlpMessage2.ResumeLayout(False)
    Me.tlpMessage2.PerformLayout()
    Me.tpMessage3.ResumeLayout(False)
    Me.tpMessage3.PerformLayout()
    Me.tlpMessage3_c.ResumeLayout(False)
    Me.tlpMessage3_c.PerformLayout()
    Me.tlpMessage3_b.ResumeLayout(False)
    Me.tlpMessage3_b.PerformLayout()
    Me.tlpMessage3.ResumeLayout(False)
    Me.tlpMessage3.PerformLayout()
    Me.tpMessage4.ResumeLayout(False)
    Me.tpMessage4.PerformLayout()
    Me.tlpMessage4_c.ResumeLayout(False)
    Me.tlpMessage4_c.PerformLayout()
    Me.tlpMessage4_b.ResumeLayout(False)
    Me.tlpMessage4_b.PerformLayout()
    Me.tlpMessage4.ResumeLayout(False)
    Me.tlpMessage4.PerformLayout()
    Me.tpdebug.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.gbFreqData.ResumeLayout(False)
    Me.gbFreqData.PerformLayout()
    Me.gbDOM.ResumeLayout(False)
    Me.gbDOM.PerformLayout()
    Me.gbModelID.ResumeLayout(False)
    Me.gbModelID.PerformLayout()
    Me.GroupBox28.ResumeLayout(False)
    Me.pnlAnalogMain.ResumeLayout(False)
    Me.pnlAnalogMain.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.tlpAnalogSwitchOpt.ResumeLayout(False)
    Me.tlpAnalogSwitchOpt.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.tlpAnalogDelayOpt.ResumeLayout(False)
    Me.tlpAnalogDelayOpt.PerformLayout()
    Me.pnlWeather.ResumeLayout(False)
    Me.pnlWeather.PerformLayout()
    Me.pnlWeather2.ResumeLayout(False)
    Me.pnlWeather2.PerformLayout()
    Me.pnlAnalogType.ResumeLayout(False)
    Me.pnlAnalogType.PerformLayout()
    Me.Panel5.ResumeLayout(False)
    Me.Panel5.PerformLayout()
    Me.pnlBattSaver.ResumeLayout(False)
    Me.pnlBattSaver.PerformLayout()
    Me.pnlOptions.ResumeLayout(False)
    Me.tlpAnalogMsgPlaybackOpt.ResumeLayout(False)
    Me.tlpAnalogMsgPlaybackOpt.PerformLayout()
    Me.pnlTune.ResumeLayout(False)
    Me.pnlTune.PerformLayout()
    Me.flpSelect.ResumeLayout(False)
    Me.pnlSelect.ResumeLayout(False)
    Me.flpAlign.ResumeLayout(False)
    Me.pnlFreq.ResumeLayout(False)
    Me.pnlFreq.PerformLayout()
    Me.pnlFreq2.ResumeLayout(False)
    Me.pnlFreq2.PerformLayout()
    Me.pnl2Tone.ResumeLayout(False)
    Me.pnl2Tone.PerformLayout()
    Me.pnl2Tone2.ResumeLayout(False)
    Me.pnl2Tone2.PerformLayout()
    Me.pnlPower.ResumeLayout(False)
    Me.pnlPower.PerformLayout()
    Me.pnlPower2.ResumeLayout(False)
    Me.pnlPower2.PerformLayout()
    Me.tlpTX_Analog_Digital.ResumeLayout(False)
    Me.tlpTX_Analog_Digital.PerformLayout()
    Me.pnlDev.ResumeLayout(False)
    Me.pnlDev.PerformLayout()
    Me.pnlDev2.ResumeLayout(False)
    Me.pnlDev2.PerformLayout()
    Me.pnlTone.ResumeLayout(False)
    Me.pnlTone.PerformLayout()
    Me.pnlTone2.ResumeLayout(False)
    Me.pnlTone2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
