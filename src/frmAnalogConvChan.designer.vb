Partial Class frmAnalogConvChan
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.lblAnalogDecode = New System.Windows.Forms.Label
		Me.pnlAnalogDecode = New System.Windows.Forms.Panel
		Me.pnlSigOptions = New System.Windows.Forms.Panel
		Me.rbNone = New System.Windows.Forms.RadioButton
		Me.rbSelcall = New System.Windows.Forms.RadioButton
		Me.rbDTMF = New System.Windows.Forms.RadioButton
		Me.rb2Tone = New System.Windows.Forms.RadioButton
		Me.pnlPrimary = New System.Windows.Forms.Panel
		Me.lblUOMResetTime = New System.Windows.Forms.Label
		Me.rtbResetTime = New System.Windows.Forms.RichTextBox
		Me.lblResetTime = New System.Windows.Forms.Label
		Me.chkGroupCall = New System.Windows.Forms.CheckBox
		Me.chkAllCall = New System.Windows.Forms.CheckBox
		Me.ChkDecod_w_SubtoneTurnOff = New System.Windows.Forms.CheckBox
		Me.flpPrimary = New System.Windows.Forms.FlowLayoutPanel
		Me.pnlDTMF_SELCALL = New System.Windows.Forms.Panel
		Me.pnlDTMF_All = New System.Windows.Forms.Panel
		Me.lblAllCall = New System.Windows.Forms.Label
		Me.rtbAllCall = New System.Windows.Forms.RichTextBox
		Me.pnlDTMF_Group = New System.Windows.Forms.Panel
		Me.lblGrpCall = New System.Windows.Forms.Label
		Me.rtbGrpCall = New System.Windows.Forms.RichTextBox
		Me.lblUnitCall = New System.Windows.Forms.Label
		Me.rtbPriUnit = New System.Windows.Forms.RichTextBox
		Me.pnl2Tone = New System.Windows.Forms.Panel
		Me.pnlSecondaryTones = New System.Windows.Forms.Panel
		Me.rtbDecode2ndDur = New System.Windows.Forms.RichTextBox
		Me.rtbDecode1stDur = New System.Windows.Forms.RichTextBox
		Me._Label3_6 = New System.Windows.Forms.Label
		Me._Label3_7 = New System.Windows.Forms.Label
		Me._Label8_6 = New System.Windows.Forms.Label
		Me._Label8_7 = New System.Windows.Forms.Label
		Me._Label8_8 = New System.Windows.Forms.Label
		Me._Label8_9 = New System.Windows.Forms.Label
		Me.rtbDecode1stTone = New System.Windows.Forms.RichTextBox
		Me.rtbDecode2ndTone = New System.Windows.Forms.RichTextBox
		Me.rtbDecodeAllCallDur = New System.Windows.Forms.RichTextBox
		Me.rtbDecodeAllCallTone = New System.Windows.Forms.RichTextBox
		Me.cmbTwoToneTable = New System.Windows.Forms.ComboBox
		Me._Label8_10 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._Label8_2 = New System.Windows.Forms.Label
		Me._Label3_2 = New System.Windows.Forms.Label
		Me._Label8_5 = New System.Windows.Forms.Label
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
		Me.chkWideband = New System.Windows.Forms.CheckBox
		Me.cmbTableSelection = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmbRxScc = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbSquelch = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblModel = New System.Windows.Forms.Label
		Me.lblCustID = New System.Windows.Forms.Label
		Me.lblRxFrqTable = New System.Windows.Forms.Label
		Me.cmbRxFrqTable = New System.Windows.Forms.ComboBox
		Me.rtbRxFreq = New System.Windows.Forms.RichTextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.chkQCDecodePol = New System.Windows.Forms.CheckBox
		Me.cmdDone = New System.Windows.Forms.Button
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.pnlAnalogDecode.SuspendLayout()
		Me.pnlSigOptions.SuspendLayout()
		Me.pnlPrimary.SuspendLayout()
		Me.flpPrimary.SuspendLayout()
		Me.pnlDTMF_SELCALL.SuspendLayout()
		Me.pnlDTMF_All.SuspendLayout()
		Me.pnlDTMF_Group.SuspendLayout()
		Me.pnl2Tone.SuspendLayout()
		Me.pnlSecondaryTones.SuspendLayout()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblAnalogDecode
		'
		Me.lblAnalogDecode.AutoSize = True
		Me.lblAnalogDecode.Location = New System.Drawing.Point(24, 183)
		Me.lblAnalogDecode.Name = "lblAnalogDecode"
		Me.lblAnalogDecode.Size = New System.Drawing.Size(109, 13)
		Me.lblAnalogDecode.TabIndex = 68
		Me.lblAnalogDecode.Text = "Decode Programming"
		'
		'pnlAnalogDecode
		'
		Me.pnlAnalogDecode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlAnalogDecode.Controls.Add(Me.pnlSigOptions)
		Me.pnlAnalogDecode.Controls.Add(Me.pnlPrimary)
		Me.pnlAnalogDecode.Location = New System.Drawing.Point(6, 189)
		Me.pnlAnalogDecode.Name = "pnlAnalogDecode"
		Me.pnlAnalogDecode.Size = New System.Drawing.Size(473, 175)
		Me.pnlAnalogDecode.TabIndex = 67
		'
		'pnlSigOptions
		'
		Me.pnlSigOptions.Controls.Add(Me.rbNone)
		Me.pnlSigOptions.Controls.Add(Me.rbSelcall)
		Me.pnlSigOptions.Controls.Add(Me.rbDTMF)
		Me.pnlSigOptions.Controls.Add(Me.rb2Tone)
		Me.pnlSigOptions.Location = New System.Drawing.Point(10, 16)
		Me.pnlSigOptions.Name = "pnlSigOptions"
		Me.pnlSigOptions.Size = New System.Drawing.Size(301, 26)
		Me.pnlSigOptions.TabIndex = 0
		'
		'rbNone
		'
		Me.rbNone.AutoSize = True
		Me.rbNone.Checked = True
		Me.rbNone.Location = New System.Drawing.Point(9, 3)
		Me.rbNone.Name = "rbNone"
		Me.rbNone.Size = New System.Drawing.Size(51, 17)
		Me.rbNone.TabIndex = 3
		Me.rbNone.TabStop = True
		Me.rbNone.Text = "None"
		Me.rbNone.UseVisualStyleBackColor = True
		'
		'rbSelcall
		'
		Me.rbSelcall.AccessibleDescription = "Selcall"
		Me.rbSelcall.AutoSize = True
		Me.rbSelcall.Location = New System.Drawing.Point(234, 3)
		Me.rbSelcall.Name = "rbSelcall"
		Me.rbSelcall.Size = New System.Drawing.Size(56, 17)
		Me.rbSelcall.TabIndex = 2
		Me.rbSelcall.Text = "Selcall"
		Me.rbSelcall.UseVisualStyleBackColor = True
		'
		'rbDTMF
		'
		Me.rbDTMF.AccessibleDescription = "DTMF"
		Me.rbDTMF.AutoSize = True
		Me.rbDTMF.Location = New System.Drawing.Point(159, 3)
		Me.rbDTMF.Name = "rbDTMF"
		Me.rbDTMF.Size = New System.Drawing.Size(55, 17)
		Me.rbDTMF.TabIndex = 1
		Me.rbDTMF.Text = "DTMF"
		Me.rbDTMF.UseVisualStyleBackColor = True
		'
		'rb2Tone
		'
		Me.rb2Tone.AutoSize = True
		Me.rb2Tone.Location = New System.Drawing.Point(80, 3)
		Me.rb2Tone.Name = "rb2Tone"
		Me.rb2Tone.Size = New System.Drawing.Size(59, 17)
		Me.rb2Tone.TabIndex = 0
		Me.rb2Tone.Text = "2-Tone"
		Me.rb2Tone.UseVisualStyleBackColor = True
		'
		'pnlPrimary
		'
		Me.pnlPrimary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlPrimary.Controls.Add(Me.lblUOMResetTime)
		Me.pnlPrimary.Controls.Add(Me.rtbResetTime)
		Me.pnlPrimary.Controls.Add(Me.lblResetTime)
		Me.pnlPrimary.Controls.Add(Me.chkGroupCall)
		Me.pnlPrimary.Controls.Add(Me.chkAllCall)
		Me.pnlPrimary.Controls.Add(Me.ChkDecod_w_SubtoneTurnOff)
		Me.pnlPrimary.Controls.Add(Me.flpPrimary)
		Me.pnlPrimary.Location = New System.Drawing.Point(0, 57)
		Me.pnlPrimary.Name = "pnlPrimary"
		Me.pnlPrimary.Size = New System.Drawing.Size(470, 113)
		Me.pnlPrimary.TabIndex = 2
		'
		'lblUOMResetTime
		'
		Me.lblUOMResetTime.AutoSize = True
		Me.lblUOMResetTime.BackColor = System.Drawing.SystemColors.Control
		Me.lblUOMResetTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUOMResetTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUOMResetTime.Location = New System.Drawing.Point(437, 91)
		Me.lblUOMResetTime.Name = "lblUOMResetTime"
		Me.lblUOMResetTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUOMResetTime.Size = New System.Drawing.Size(24, 13)
		Me.lblUOMResetTime.TabIndex = 54
		Me.lblUOMResetTime.Text = "sec"
		'
		'rtbResetTime
		'
		Me.rtbResetTime.AccessibleName = ""
		Me.rtbResetTime.Location = New System.Drawing.Point(374, 87)
		Me.rtbResetTime.MaxLength = 3
		Me.rtbResetTime.Name = "rtbResetTime"
		Me.rtbResetTime.Size = New System.Drawing.Size(57, 20)
		Me.rtbResetTime.TabIndex = 53
		Me.rtbResetTime.Tag = "D|0|255|"
		Me.rtbResetTime.Text = ""
		'
		'lblResetTime
		'
		Me.lblResetTime.AutoSize = True
		Me.lblResetTime.Location = New System.Drawing.Point(304, 91)
		Me.lblResetTime.Name = "lblResetTime"
		Me.lblResetTime.Size = New System.Drawing.Size(64, 13)
		Me.lblResetTime.TabIndex = 45
		Me.lblResetTime.Text = "Reset Time:"
		'
		'chkGroupCall
		'
		Me.chkGroupCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkGroupCall.AutoSize = True
		Me.chkGroupCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkGroupCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGroupCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGroupCall.Location = New System.Drawing.Point(307, 37)
		Me.chkGroupCall.Name = "chkGroupCall"
		Me.chkGroupCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGroupCall.Size = New System.Drawing.Size(75, 17)
		Me.chkGroupCall.TabIndex = 8
		Me.chkGroupCall.Text = "Group Call"
		Me.chkGroupCall.UseVisualStyleBackColor = False
		'
		'chkAllCall
		'
		Me.chkAllCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkAllCall.AutoSize = True
		Me.chkAllCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllCall.Location = New System.Drawing.Point(307, 61)
		Me.chkAllCall.Name = "chkAllCall"
		Me.chkAllCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAllCall.Size = New System.Drawing.Size(57, 17)
		Me.chkAllCall.TabIndex = 7
		Me.chkAllCall.Text = "All Call"
		Me.chkAllCall.UseVisualStyleBackColor = False
		'
		'ChkDecod_w_SubtoneTurnOff
		'
		Me.ChkDecod_w_SubtoneTurnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChkDecod_w_SubtoneTurnOff.AutoSize = True
		Me.ChkDecod_w_SubtoneTurnOff.BackColor = System.Drawing.SystemColors.Control
		Me.ChkDecod_w_SubtoneTurnOff.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkDecod_w_SubtoneTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkDecod_w_SubtoneTurnOff.Location = New System.Drawing.Point(307, 13)
		Me.ChkDecod_w_SubtoneTurnOff.Name = "ChkDecod_w_SubtoneTurnOff"
		Me.ChkDecod_w_SubtoneTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkDecod_w_SubtoneTurnOff.Size = New System.Drawing.Size(118, 17)
		Me.ChkDecod_w_SubtoneTurnOff.TabIndex = 44
		Me.ChkDecod_w_SubtoneTurnOff.Text = "Decode w/subtone"
		Me.ChkDecod_w_SubtoneTurnOff.UseVisualStyleBackColor = False
		'
		'flpPrimary
		'
		Me.flpPrimary.Controls.Add(Me.pnlDTMF_SELCALL)
		Me.flpPrimary.Controls.Add(Me.pnl2Tone)
		Me.flpPrimary.Location = New System.Drawing.Point(2, 1)
		Me.flpPrimary.Name = "flpPrimary"
		Me.flpPrimary.Size = New System.Drawing.Size(296, 107)
		Me.flpPrimary.TabIndex = 0
		'
		'pnlDTMF_SELCALL
		'
		Me.pnlDTMF_SELCALL.Controls.Add(Me.pnlDTMF_All)
		Me.pnlDTMF_SELCALL.Controls.Add(Me.pnlDTMF_Group)
		Me.pnlDTMF_SELCALL.Controls.Add(Me.lblUnitCall)
		Me.pnlDTMF_SELCALL.Controls.Add(Me.rtbPriUnit)
		Me.pnlDTMF_SELCALL.Location = New System.Drawing.Point(3, 3)
		Me.pnlDTMF_SELCALL.Name = "pnlDTMF_SELCALL"
		Me.pnlDTMF_SELCALL.Size = New System.Drawing.Size(290, 103)
		Me.pnlDTMF_SELCALL.TabIndex = 0
		'
		'pnlDTMF_All
		'
		Me.pnlDTMF_All.Controls.Add(Me.lblAllCall)
		Me.pnlDTMF_All.Controls.Add(Me.rtbAllCall)
		Me.pnlDTMF_All.Location = New System.Drawing.Point(0, 64)
		Me.pnlDTMF_All.Name = "pnlDTMF_All"
		Me.pnlDTMF_All.Size = New System.Drawing.Size(270, 30)
		Me.pnlDTMF_All.TabIndex = 64
		'
		'lblAllCall
		'
		Me.lblAllCall.AccessibleDescription = " All Call"
		Me.lblAllCall.AutoSize = True
		Me.lblAllCall.Location = New System.Drawing.Point(3, 8)
		Me.lblAllCall.Name = "lblAllCall"
		Me.lblAllCall.Size = New System.Drawing.Size(38, 13)
		Me.lblAllCall.TabIndex = 62
		Me.lblAllCall.Text = "All Call"
		'
		'rtbAllCall
		'
		Me.rtbAllCall.AccessibleName = ""
		Me.rtbAllCall.Location = New System.Drawing.Point(94, 6)
		Me.rtbAllCall.MaxLength = 7
		Me.rtbAllCall.Name = "rtbAllCall"
		Me.rtbAllCall.Size = New System.Drawing.Size(70, 20)
		Me.rtbAllCall.TabIndex = 53
		Me.rtbAllCall.Tag = "I|0|65519|"
		Me.rtbAllCall.Text = ""
		'
		'pnlDTMF_Group
		'
		Me.pnlDTMF_Group.Controls.Add(Me.lblGrpCall)
		Me.pnlDTMF_Group.Controls.Add(Me.rtbGrpCall)
		Me.pnlDTMF_Group.Location = New System.Drawing.Point(1, 33)
		Me.pnlDTMF_Group.Name = "pnlDTMF_Group"
		Me.pnlDTMF_Group.Size = New System.Drawing.Size(270, 30)
		Me.pnlDTMF_Group.TabIndex = 63
		'
		'lblGrpCall
		'
		Me.lblGrpCall.AccessibleDescription = " Group Call"
		Me.lblGrpCall.AutoSize = True
		Me.lblGrpCall.Location = New System.Drawing.Point(3, 9)
		Me.lblGrpCall.Name = "lblGrpCall"
		Me.lblGrpCall.Size = New System.Drawing.Size(56, 13)
		Me.lblGrpCall.TabIndex = 61
		Me.lblGrpCall.Text = "Group Call"
		'
		'rtbGrpCall
		'
		Me.rtbGrpCall.AccessibleName = ""
		Me.rtbGrpCall.Location = New System.Drawing.Point(94, 7)
		Me.rtbGrpCall.MaxLength = 7
		Me.rtbGrpCall.Name = "rtbGrpCall"
		Me.rtbGrpCall.Size = New System.Drawing.Size(70, 20)
		Me.rtbGrpCall.TabIndex = 52
		Me.rtbGrpCall.Tag = "I|0|65519|"
		Me.rtbGrpCall.Text = ""
		'
		'lblUnitCall
		'
		Me.lblUnitCall.AccessibleDescription = " Unit Call"
		Me.lblUnitCall.AutoSize = True
		Me.lblUnitCall.Location = New System.Drawing.Point(5, 14)
		Me.lblUnitCall.Name = "lblUnitCall"
		Me.lblUnitCall.Size = New System.Drawing.Size(46, 13)
		Me.lblUnitCall.TabIndex = 60
		Me.lblUnitCall.Text = "Unit Call"
		'
		'rtbPriUnit
		'
		Me.rtbPriUnit.AccessibleName = "Unit DTMF"
		Me.rtbPriUnit.Location = New System.Drawing.Point(96, 12)
		Me.rtbPriUnit.MaxLength = 7
		Me.rtbPriUnit.Name = "rtbPriUnit"
		Me.rtbPriUnit.Size = New System.Drawing.Size(70, 20)
		Me.rtbPriUnit.TabIndex = 54
		Me.rtbPriUnit.Tag = "I|0|65519|"
		Me.rtbPriUnit.Text = ""
		'
		'pnl2Tone
		'
		Me.pnl2Tone.Controls.Add(Me.pnlSecondaryTones)
		Me.pnl2Tone.Controls.Add(Me.rtbDecodeAllCallDur)
		Me.pnl2Tone.Controls.Add(Me.rtbDecodeAllCallTone)
		Me.pnl2Tone.Controls.Add(Me.cmbTwoToneTable)
		Me.pnl2Tone.Controls.Add(Me._Label8_10)
		Me.pnl2Tone.Controls.Add(Me.Label7)
		Me.pnl2Tone.Controls.Add(Me._Label8_2)
		Me.pnl2Tone.Controls.Add(Me._Label3_2)
		Me.pnl2Tone.Controls.Add(Me._Label8_5)
		Me.pnl2Tone.Location = New System.Drawing.Point(3, 112)
		Me.pnl2Tone.Name = "pnl2Tone"
		Me.pnl2Tone.Size = New System.Drawing.Size(290, 103)
		Me.pnl2Tone.TabIndex = 54
		'
		'pnlSecondaryTones
		'
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode2ndDur)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode1stDur)
		Me.pnlSecondaryTones.Controls.Add(Me._Label3_6)
		Me.pnlSecondaryTones.Controls.Add(Me._Label3_7)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_6)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_7)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_8)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_9)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode1stTone)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode2ndTone)
		Me.pnlSecondaryTones.Location = New System.Drawing.Point(4, 29)
		Me.pnlSecondaryTones.Name = "pnlSecondaryTones"
		Me.pnlSecondaryTones.Size = New System.Drawing.Size(283, 45)
		Me.pnlSecondaryTones.TabIndex = 54
		'
		'rtbDecode2ndDur
		'
		Me.rtbDecode2ndDur.AccessibleName = "2nd Tone Duration"
		Me.rtbDecode2ndDur.Location = New System.Drawing.Point(199, 23)
		Me.rtbDecode2ndDur.MaxLength = 4
		Me.rtbDecode2ndDur.Name = "rtbDecode2ndDur"
		Me.rtbDecode2ndDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode2ndDur.TabIndex = 52
		Me.rtbDecode2ndDur.Tag = "D|0.25|8|"
		Me.rtbDecode2ndDur.Text = ""
		'
		'rtbDecode1stDur
		'
		Me.rtbDecode1stDur.AccessibleName = "1st Tone Duration"
		Me.rtbDecode1stDur.Location = New System.Drawing.Point(199, 2)
		Me.rtbDecode1stDur.MaxLength = 4
		Me.rtbDecode1stDur.Name = "rtbDecode1stDur"
		Me.rtbDecode1stDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode1stDur.TabIndex = 51
		Me.rtbDecode1stDur.Tag = "D|0.25|8|"
		Me.rtbDecode1stDur.Text = ""
		'
		'_Label3_6
		'
		Me._Label3_6.AutoSize = True
		Me._Label3_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_6.Location = New System.Drawing.Point(1, 6)
		Me._Label3_6.Name = "_Label3_6"
		Me._Label3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_6.Size = New System.Drawing.Size(52, 13)
		Me._Label3_6.TabIndex = 27
		Me._Label3_6.Text = "1st Tone:"
		'
		'_Label3_7
		'
		Me._Label3_7.AutoSize = True
		Me._Label3_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_7.Location = New System.Drawing.Point(1, 27)
		Me._Label3_7.Name = "_Label3_7"
		Me._Label3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_7.Size = New System.Drawing.Size(56, 13)
		Me._Label3_7.TabIndex = 26
		Me._Label3_7.Text = "2nd Tone:"
		'
		'_Label8_6
		'
		Me._Label8_6.AutoSize = True
		Me._Label8_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_6.Location = New System.Drawing.Point(117, 6)
		Me._Label8_6.Name = "_Label8_6"
		Me._Label8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_6.Size = New System.Drawing.Size(82, 13)
		Me._Label8_6.TabIndex = 25
		Me._Label8_6.Text = "Hz   for duration"
		'
		'_Label8_7
		'
		Me._Label8_7.AutoSize = True
		Me._Label8_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_7.Location = New System.Drawing.Point(117, 27)
		Me._Label8_7.Name = "_Label8_7"
		Me._Label8_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_7.Size = New System.Drawing.Size(82, 13)
		Me._Label8_7.TabIndex = 24
		Me._Label8_7.Text = "Hz   for duration"
		'
		'_Label8_8
		'
		Me._Label8_8.AutoSize = True
		Me._Label8_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_8.Location = New System.Drawing.Point(258, 6)
		Me._Label8_8.Name = "_Label8_8"
		Me._Label8_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_8.Size = New System.Drawing.Size(24, 13)
		Me._Label8_8.TabIndex = 23
		Me._Label8_8.Text = "sec"
		'
		'_Label8_9
		'
		Me._Label8_9.AutoSize = True
		Me._Label8_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_9.Location = New System.Drawing.Point(258, 27)
		Me._Label8_9.Name = "_Label8_9"
		Me._Label8_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_9.Size = New System.Drawing.Size(24, 13)
		Me._Label8_9.TabIndex = 22
		Me._Label8_9.Text = "sec"
		'
		'rtbDecode1stTone
		'
		Me.rtbDecode1stTone.AccessibleName = "1st Tone"
		Me.rtbDecode1stTone.Location = New System.Drawing.Point(61, 2)
		Me.rtbDecode1stTone.MaxLength = 6
		Me.rtbDecode1stTone.Name = "rtbDecode1stTone"
		Me.rtbDecode1stTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode1stTone.TabIndex = 48
		Me.rtbDecode1stTone.Tag = "D|300|1500|"
		Me.rtbDecode1stTone.Text = ""
		'
		'rtbDecode2ndTone
		'
		Me.rtbDecode2ndTone.AccessibleName = "2nd Tone"
		Me.rtbDecode2ndTone.Location = New System.Drawing.Point(61, 23)
		Me.rtbDecode2ndTone.MaxLength = 6
		Me.rtbDecode2ndTone.Name = "rtbDecode2ndTone"
		Me.rtbDecode2ndTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode2ndTone.TabIndex = 49
		Me.rtbDecode2ndTone.Tag = "D|300|1500|"
		Me.rtbDecode2ndTone.Text = ""
		'
		'rtbDecodeAllCallDur
		'
		Me.rtbDecodeAllCallDur.AccessibleName = "All Call Duration"
		Me.rtbDecodeAllCallDur.Location = New System.Drawing.Point(203, 80)
		Me.rtbDecodeAllCallDur.MaxLength = 4
		Me.rtbDecodeAllCallDur.Name = "rtbDecodeAllCallDur"
		Me.rtbDecodeAllCallDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecodeAllCallDur.TabIndex = 52
		Me.rtbDecodeAllCallDur.Tag = "D|0.25|8|"
		Me.rtbDecodeAllCallDur.Text = ""
		'
		'rtbDecodeAllCallTone
		'
		Me.rtbDecodeAllCallTone.AccessibleName = "All Call tone"
		Me.rtbDecodeAllCallTone.Location = New System.Drawing.Point(65, 80)
		Me.rtbDecodeAllCallTone.MaxLength = 6
		Me.rtbDecodeAllCallTone.Name = "rtbDecodeAllCallTone"
		Me.rtbDecodeAllCallTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecodeAllCallTone.TabIndex = 47
		Me.rtbDecodeAllCallTone.Tag = "D|300|1500|"
		Me.rtbDecodeAllCallTone.Text = ""
		'
		'cmbTwoToneTable
		'
		Me.cmbTwoToneTable.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTwoToneTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTwoToneTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTwoToneTable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTwoToneTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
		Me.cmbTwoToneTable.Location = New System.Drawing.Point(78, 5)
		Me.cmbTwoToneTable.Name = "cmbTwoToneTable"
		Me.cmbTwoToneTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTwoToneTable.Size = New System.Drawing.Size(212, 21)
		Me.cmbTwoToneTable.TabIndex = 0
		'
		'_Label8_10
		'
		Me._Label8_10.AutoSize = True
		Me._Label8_10.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_10.Location = New System.Drawing.Point(142, 84)
		Me._Label8_10.Name = "_Label8_10"
		Me._Label8_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_10.Size = New System.Drawing.Size(60, 13)
		Me._Label8_10.TabIndex = 3
		Me._Label8_10.Text = "for duration"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(6, 9)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(71, 13)
		Me.Label7.TabIndex = 38
		Me.Label7.Text = "2-Tone Table"
		'
		'_Label8_2
		'
		Me._Label8_2.AutoSize = True
		Me._Label8_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_2.Location = New System.Drawing.Point(120, 84)
		Me._Label8_2.Name = "_Label8_2"
		Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_2.Size = New System.Drawing.Size(20, 13)
		Me._Label8_2.TabIndex = 31
		Me._Label8_2.Text = "Hz"
		'
		'_Label3_2
		'
		Me._Label3_2.AutoSize = True
		Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_2.Location = New System.Drawing.Point(7, 84)
		Me._Label3_2.Name = "_Label3_2"
		Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_2.Size = New System.Drawing.Size(41, 13)
		Me._Label3_2.TabIndex = 1
		Me._Label3_2.Text = "All Call:"
		'
		'_Label8_5
		'
		Me._Label8_5.AutoSize = True
		Me._Label8_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_5.Location = New System.Drawing.Point(262, 84)
		Me._Label8_5.Name = "_Label8_5"
		Me._Label8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_5.Size = New System.Drawing.Size(24, 13)
		Me._Label8_5.TabIndex = 29
		Me._Label8_5.Text = "sec"
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.ColumnCount = 6
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.22913!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.60575!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.37372!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.68583!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.02464!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.65251!))
		Me.TableLayoutPanel1.Controls.Add(Me.chkWideband, 3, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.cmbTableSelection, 1, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.cmbRxScc, 3, 5)
		Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.cmbSquelch, 5, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.Label2, 4, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.lblModel, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.lblCustID, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.lblRxFrqTable, 0, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.cmbRxFrqTable, 1, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.rtbRxFreq, 1, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 4)
		Me.TableLayoutPanel1.Controls.Add(Me.chkQCDecodePol, 4, 5)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 2)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 6
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(487, 175)
		Me.TableLayoutPanel1.TabIndex = 66
		'
		'chkWideband
		'
		Me.chkWideband.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.chkWideband.AutoSize = True
		Me.chkWideband.Location = New System.Drawing.Point(233, 122)
		Me.chkWideband.Name = "chkWideband"
		Me.chkWideband.Size = New System.Drawing.Size(75, 17)
		Me.chkWideband.TabIndex = 3
		Me.chkWideband.Text = "Wideband"
		Me.chkWideband.UseVisualStyleBackColor = True
		'
		'cmbTableSelection
		'
		Me.cmbTableSelection.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.cmbTableSelection.BackColor = System.Drawing.SystemColors.Window
		Me.TableLayoutPanel1.SetColumnSpan(Me.cmbTableSelection, 4)
		Me.cmbTableSelection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTableSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTableSelection.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTableSelection.Items.AddRange(New Object() {"2 VHF Business Band and MURS", "3 CANADA GMRS", "4 UHF Business Band", "5 UHF Canada", "6 VHF Canada", "none", "Custom"})
		Me.cmbTableSelection.Location = New System.Drawing.Point(87, 62)
		Me.cmbTableSelection.Name = "cmbTableSelection"
		Me.cmbTableSelection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTableSelection.Size = New System.Drawing.Size(227, 21)
		Me.cmbTableSelection.TabIndex = 26
		'
		'Label5
		'
		Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.TableLayoutPanel1.SetColumnSpan(Me.Label5, 3)
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(3, 153)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(212, 13)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Quiet Call (QC) and Digital Quiet Call (DQC):"
		'
		'cmbRxScc
		'
		Me.cmbRxScc.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.cmbRxScc.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRxScc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRxScc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRxScc.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
		Me.cmbRxScc.Location = New System.Drawing.Point(233, 149)
		Me.cmbRxScc.Name = "cmbRxScc"
		Me.cmbRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRxScc.Size = New System.Drawing.Size(85, 21)
		Me.cmbRxScc.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(3, 59)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(51, 26)
		Me.Label1.TabIndex = 25
		Me.Label1.Text = "Table Selection"
		'
		'Label3
		'
		Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(3, 117)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(60, 26)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Radio Frequency:"
		'
		'cmbSquelch
		'
		Me.cmbSquelch.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.cmbSquelch.BackColor = System.Drawing.SystemColors.Window
		Me.cmbSquelch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSquelch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSquelch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSquelch.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
		Me.cmbSquelch.Location = New System.Drawing.Point(443, 120)
		Me.cmbSquelch.Name = "cmbSquelch"
		Me.cmbSquelch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSquelch.Size = New System.Drawing.Size(41, 21)
		Me.cmbSquelch.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(338, 124)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 13)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "Squelch Tightener:"
		'
		'lblModel
		'
		Me.lblModel.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.lblModel.AutoSize = True
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.TableLayoutPanel1.SetColumnSpan(Me.lblModel, 6)
		Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(3, 8)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(39, 13)
		Me.lblModel.TabIndex = 13
		Me.lblModel.Text = "Model:"
		'
		'lblCustID
		'
		Me.lblCustID.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.lblCustID.AutoSize = True
		Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
		Me.TableLayoutPanel1.SetColumnSpan(Me.lblCustID, 6)
		Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustID.Location = New System.Drawing.Point(3, 37)
		Me.lblCustID.Name = "lblCustID"
		Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblCustID.TabIndex = 14
		Me.lblCustID.Text = "Customer ID:"
		'
		'lblRxFrqTable
		'
		Me.lblRxFrqTable.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.lblRxFrqTable.AutoSize = True
		Me.lblRxFrqTable.BackColor = System.Drawing.SystemColors.Control
		Me.lblRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRxFrqTable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRxFrqTable.Location = New System.Drawing.Point(3, 88)
		Me.lblRxFrqTable.Name = "lblRxFrqTable"
		Me.lblRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRxFrqTable.Size = New System.Drawing.Size(60, 26)
		Me.lblRxFrqTable.TabIndex = 24
		Me.lblRxFrqTable.Text = "Table Frequency;"
		'
		'cmbRxFrqTable
		'
		Me.cmbRxFrqTable.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.cmbRxFrqTable.BackColor = System.Drawing.SystemColors.Window
		Me.TableLayoutPanel1.SetColumnSpan(Me.cmbRxFrqTable, 4)
		Me.cmbRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRxFrqTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRxFrqTable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRxFrqTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
		Me.cmbRxFrqTable.Location = New System.Drawing.Point(87, 91)
		Me.cmbRxFrqTable.Name = "cmbRxFrqTable"
		Me.cmbRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRxFrqTable.Size = New System.Drawing.Size(227, 21)
		Me.cmbRxFrqTable.TabIndex = 0
		'
		'rtbRxFreq
		'
		Me.rtbRxFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.rtbRxFreq.Location = New System.Drawing.Point(87, 120)
		Me.rtbRxFreq.MaxLength = 10
		Me.rtbRxFreq.Name = "rtbRxFreq"
		Me.rtbRxFreq.Size = New System.Drawing.Size(68, 20)
		Me.rtbRxFreq.TabIndex = 0
		Me.rtbRxFreq.Text = ""
		'
		'Label8
		'
		Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(163, 124)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(29, 13)
		Me.Label8.TabIndex = 16
		Me.Label8.Text = "MHz"
		'
		'chkQCDecodePol
		'
		Me.chkQCDecodePol.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.chkQCDecodePol.AutoSize = True
		Me.chkQCDecodePol.BackColor = System.Drawing.SystemColors.Control
		Me.TableLayoutPanel1.SetColumnSpan(Me.chkQCDecodePol, 2)
		Me.chkQCDecodePol.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkQCDecodePol.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQCDecodePol.Location = New System.Drawing.Point(327, 151)
		Me.chkQCDecodePol.Name = "chkQCDecodePol"
		Me.chkQCDecodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkQCDecodePol.Size = New System.Drawing.Size(157, 17)
		Me.chkQCDecodePol.TabIndex = 1
		Me.chkQCDecodePol.Text = "DQC Decode Polarity Invert"
		Me.chkQCDecodePol.UseVisualStyleBackColor = False
		'
		'cmdDone
		'
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(485, 335)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(81, 32)
		Me.cmdDone.TabIndex = 65
		Me.cmdDone.Text = "&OK"
		Me.cmdDone.UseVisualStyleBackColor = False
		'
		'ToolTip1
		'
		Me.ToolTip1.AutoPopDelay = 24000
		Me.ToolTip1.InitialDelay = 500
		Me.ToolTip1.ReshowDelay = 100
		'
		'frmAnalogConvChan
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(573, 370)
		Me.Controls.Add(Me.lblAnalogDecode)
		Me.Controls.Add(Me.pnlAnalogDecode)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.cmdDone)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frmAnalogConvChan"
		Me.Text = "frmAnalogConvChan"
		Me.pnlAnalogDecode.ResumeLayout(False)
		Me.pnlSigOptions.ResumeLayout(False)
		Me.pnlSigOptions.PerformLayout()
		Me.pnlPrimary.ResumeLayout(False)
		Me.pnlPrimary.PerformLayout()
		Me.flpPrimary.ResumeLayout(False)
		Me.pnlDTMF_SELCALL.ResumeLayout(False)
		Me.pnlDTMF_SELCALL.PerformLayout()
		Me.pnlDTMF_All.ResumeLayout(False)
		Me.pnlDTMF_All.PerformLayout()
		Me.pnlDTMF_Group.ResumeLayout(False)
		Me.pnlDTMF_Group.PerformLayout()
		Me.pnl2Tone.ResumeLayout(False)
		Me.pnl2Tone.PerformLayout()
		Me.pnlSecondaryTones.ResumeLayout(False)
		Me.pnlSecondaryTones.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
