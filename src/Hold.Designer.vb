<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hold
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._lblMain_2 = New System.Windows.Forms.Label()
        Me._LblUOM_0 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.chkWideband = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rtbRepDlyTime = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSquelch = New System.Windows.Forms.ComboBox()
        Me.chkExtPwr = New System.Windows.Forms.CheckBox()
        Me.rtbResetTime = New System.Windows.Forms.RichTextBox()
        Me._LblUOM_1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblVolume = New System.Windows.Forms.Label()
        Me._lblMain_1 = New System.Windows.Forms.Label()
        Me.pnlVolume = New System.Windows.Forms.Panel()
        Me.chkRxRogerBeep = New System.Windows.Forms.CheckBox()
        Me.chkTXBeepEnable = New System.Windows.Forms.CheckBox()
        Me.gbCallTone = New System.Windows.Forms.GroupBox()
        Me.pnlCallToneDuration = New System.Windows.Forms.Panel()
        Me.rtbCALLTONEDuration = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tlpCallTone = New System.Windows.Forms.TableLayoutPanel()
        Me.rbSendCallToneOn = New System.Windows.Forms.RadioButton()
        Me.rbSendCallToneLow = New System.Windows.Forms.RadioButton()
        Me.rbSendCallToneDis = New System.Windows.Forms.RadioButton()
        Me.rbSendCallToneHigh = New System.Windows.Forms.RadioButton()
        Me.chkAutoTurnOff = New System.Windows.Forms.CheckBox()
        Me.lblRxScc = New System.Windows.Forms.Label()
        Me.lblRxFrqTable = New System.Windows.Forms.Label()
        Me.cmbRxFrqTable = New System.Windows.Forms.ComboBox()
        Me.lblUOMRxScc = New System.Windows.Forms.Label()
        Me.chkQCDecodePol = New System.Windows.Forms.CheckBox()
        Me.cmbRxScc = New System.Windows.Forms.ComboBox()
        Me.pnlVolume.SuspendLayout()
        Me.gbCallTone.SuspendLayout()
        Me.pnlCallToneDuration.SuspendLayout()
        Me.tlpCallTone.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lblMain_2
        '
        Me._lblMain_2.AutoSize = True
        Me._lblMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMain_2.Location = New System.Drawing.Point(176, 287)
        Me._lblMain_2.Name = "_lblMain_2"
        Me._lblMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_2.Size = New System.Drawing.Size(64, 13)
        Me._lblMain_2.TabIndex = 533
        Me._lblMain_2.Text = "Reset Time:"
        '
        '_LblUOM_0
        '
        Me._LblUOM_0.AutoSize = True
        Me._LblUOM_0.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_0.Location = New System.Drawing.Point(334, 287)
        Me._LblUOM_0.Name = "_LblUOM_0"
        Me._LblUOM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_0.Size = New System.Drawing.Size(24, 13)
        Me._LblUOM_0.TabIndex = 523
        Me._LblUOM_0.Text = "sec"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(17, 294)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox3.TabIndex = 537
        Me.CheckBox3.Text = "Two Speakers"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'chkWideband
        '
        Me.chkWideband.AutoSize = True
        Me.chkWideband.Location = New System.Drawing.Point(377, 309)
        Me.chkWideband.Name = "chkWideband"
        Me.chkWideband.Size = New System.Drawing.Size(75, 17)
        Me.chkWideband.TabIndex = 532
        Me.chkWideband.Text = "Wideband"
        Me.chkWideband.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(334, 309)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 535
        Me.Label9.Text = "%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(374, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 531
        Me.Label6.Text = "Squelch Tightener:"
        '
        'rtbRepDlyTime
        '
        Me.rtbRepDlyTime.AccessibleName = "Repeater Delay Time"
        Me.rtbRepDlyTime.Location = New System.Drawing.Point(128, 6)
        Me.rtbRepDlyTime.MaxLength = 4
        Me.rtbRepDlyTime.Name = "rtbRepDlyTime"
        Me.rtbRepDlyTime.Size = New System.Drawing.Size(47, 20)
        Me.rtbRepDlyTime.TabIndex = 522
        Me.rtbRepDlyTime.Tag = "D|0|8|"
        Me.rtbRepDlyTime.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(177, 309)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 536
        Me.Label4.Text = "Audio Out Level"
        '
        'cmbSquelch
        '
        Me.cmbSquelch.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSquelch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSquelch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSquelch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSquelch.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbSquelch.Location = New System.Drawing.Point(477, 280)
        Me.cmbSquelch.Name = "cmbSquelch"
        Me.cmbSquelch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSquelch.Size = New System.Drawing.Size(41, 21)
        Me.cmbSquelch.TabIndex = 530
        '
        'chkExtPwr
        '
        Me.chkExtPwr.AutoSize = True
        Me.chkExtPwr.BackColor = System.Drawing.SystemColors.Control
        Me.chkExtPwr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExtPwr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExtPwr.Location = New System.Drawing.Point(17, 253)
        Me.chkExtPwr.Name = "chkExtPwr"
        Me.chkExtPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExtPwr.Size = New System.Drawing.Size(186, 17)
        Me.chkExtPwr.TabIndex = 518
        Me.chkExtPwr.Text = "External +12 VDC Power Fail Alert"
        Me.chkExtPwr.UseVisualStyleBackColor = False
        '
        'rtbResetTime
        '
        Me.rtbResetTime.AccessibleName = "Reset Time"
        Me.rtbResetTime.Location = New System.Drawing.Point(275, 283)
        Me.rtbResetTime.MaxLength = 3
        Me.rtbResetTime.Name = "rtbResetTime"
        Me.rtbResetTime.Size = New System.Drawing.Size(47, 20)
        Me.rtbResetTime.TabIndex = 520
        Me.rtbResetTime.Tag = "I|5|255|"
        Me.rtbResetTime.Text = "10"
        '
        '_LblUOM_1
        '
        Me._LblUOM_1.AutoSize = True
        Me._LblUOM_1.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_1.Location = New System.Drawing.Point(182, 9)
        Me._LblUOM_1.Name = "_LblUOM_1"
        Me._LblUOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_1.Size = New System.Drawing.Size(24, 13)
        Me._LblUOM_1.TabIndex = 524
        Me._LblUOM_1.Text = "sec"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.AccessibleName = "Reset Time"
        Me.RichTextBox1.Location = New System.Drawing.Point(275, 305)
        Me.RichTextBox1.MaxLength = 3
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(47, 20)
        Me.RichTextBox1.TabIndex = 534
        Me.RichTextBox1.Tag = "I|5|100|"
        Me.RichTextBox1.Text = "10"
        '
        'lblVolume
        '
        Me.lblVolume.AutoSize = True
        Me.lblVolume.Location = New System.Drawing.Point(11, 29)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(163, 13)
        Me.lblVolume.TabIndex = 525
        Me.lblVolume.Text = "Speaker Volume and Alert Tones"
        '
        '_lblMain_1
        '
        Me._lblMain_1.AutoSize = True
        Me._lblMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMain_1.Location = New System.Drawing.Point(12, 9)
        Me._lblMain_1.Name = "_lblMain_1"
        Me._lblMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_1.Size = New System.Drawing.Size(110, 13)
        Me._lblMain_1.TabIndex = 521
        Me._lblMain_1.Text = "Repeater Delay Time:"
        '
        'pnlVolume
        '
        Me.pnlVolume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVolume.Controls.Add(Me.chkRxRogerBeep)
        Me.pnlVolume.Controls.Add(Me.chkTXBeepEnable)
        Me.pnlVolume.Controls.Add(Me.gbCallTone)
        Me.pnlVolume.Location = New System.Drawing.Point(12, 44)
        Me.pnlVolume.Name = "pnlVolume"
        Me.pnlVolume.Size = New System.Drawing.Size(450, 151)
        Me.pnlVolume.TabIndex = 517
        '
        'chkRxRogerBeep
        '
        Me.chkRxRogerBeep.AutoSize = True
        Me.chkRxRogerBeep.BackColor = System.Drawing.SystemColors.Control
        Me.chkRxRogerBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRxRogerBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRxRogerBeep.Location = New System.Drawing.Point(164, 117)
        Me.chkRxRogerBeep.Name = "chkRxRogerBeep"
        Me.chkRxRogerBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRxRogerBeep.Size = New System.Drawing.Size(111, 17)
        Me.chkRxRogerBeep.TabIndex = 3
        Me.chkRxRogerBeep.Text = "Rx Courtesy Beep"
        Me.chkRxRogerBeep.UseVisualStyleBackColor = False
        '
        'chkTXBeepEnable
        '
        Me.chkTXBeepEnable.AutoSize = True
        Me.chkTXBeepEnable.BackColor = System.Drawing.SystemColors.Control
        Me.chkTXBeepEnable.Checked = True
        Me.chkTXBeepEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTXBeepEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTXBeepEnable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTXBeepEnable.Location = New System.Drawing.Point(9, 117)
        Me.chkTXBeepEnable.Name = "chkTXBeepEnable"
        Me.chkTXBeepEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTXBeepEnable.Size = New System.Drawing.Size(130, 17)
        Me.chkTXBeepEnable.TabIndex = 2
        Me.chkTXBeepEnable.Text = "Transmit Beep Enable"
        Me.chkTXBeepEnable.UseVisualStyleBackColor = False
        '
        'gbCallTone
        '
        Me.gbCallTone.Controls.Add(Me.pnlCallToneDuration)
        Me.gbCallTone.Controls.Add(Me.tlpCallTone)
        Me.gbCallTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbCallTone.Location = New System.Drawing.Point(1, 54)
        Me.gbCallTone.Name = "gbCallTone"
        Me.gbCallTone.Size = New System.Drawing.Size(425, 61)
        Me.gbCallTone.TabIndex = 1
        Me.gbCallTone.TabStop = False
        Me.gbCallTone.Text = "Call Tone"
        '
        'pnlCallToneDuration
        '
        Me.pnlCallToneDuration.Controls.Add(Me.rtbCALLTONEDuration)
        Me.pnlCallToneDuration.Controls.Add(Me.Label2)
        Me.pnlCallToneDuration.Controls.Add(Me.Label1)
        Me.pnlCallToneDuration.Location = New System.Drawing.Point(5, 37)
        Me.pnlCallToneDuration.Name = "pnlCallToneDuration"
        Me.pnlCallToneDuration.Size = New System.Drawing.Size(266, 23)
        Me.pnlCallToneDuration.TabIndex = 3
        '
        'rtbCALLTONEDuration
        '
        Me.rtbCALLTONEDuration.AccessibleName = ""
        Me.rtbCALLTONEDuration.Location = New System.Drawing.Point(190, 0)
        Me.rtbCALLTONEDuration.MaxLength = 3
        Me.rtbCALLTONEDuration.Name = "rtbCALLTONEDuration"
        Me.rtbCALLTONEDuration.Size = New System.Drawing.Size(47, 20)
        Me.rtbCALLTONEDuration.TabIndex = 0
        Me.rtbCALLTONEDuration.Tag = "D|0.5|8|"
        Me.rtbCALLTONEDuration.Text = ".5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Call Tone Duration"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(243, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "sec"
        '
        'tlpCallTone
        '
        Me.tlpCallTone.ColumnCount = 4
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneLow, 2, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneDis, 0, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneHigh, 1, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneOn, 3, 0)
        Me.tlpCallTone.Location = New System.Drawing.Point(5, 11)
        Me.tlpCallTone.Name = "tlpCallTone"
        Me.tlpCallTone.RowCount = 1
        Me.tlpCallTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCallTone.Size = New System.Drawing.Size(319, 27)
        Me.tlpCallTone.TabIndex = 502
        '
        'rbSendCallToneOn
        '
        Me.rbSendCallToneOn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbSendCallToneOn.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneOn.Location = New System.Drawing.Point(269, 16)
        Me.rbSendCallToneOn.Name = "rbSendCallToneOn"
        Me.rbSendCallToneOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneOn.Size = New System.Drawing.Size(39, 22)
        Me.rbSendCallToneOn.TabIndex = 3
        Me.rbSendCallToneOn.Text = "On"
        Me.rbSendCallToneOn.UseVisualStyleBackColor = False
        '
        'rbSendCallToneLow
        '
        Me.rbSendCallToneLow.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rbSendCallToneLow.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneLow.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneLow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneLow.Location = New System.Drawing.Point(175, 5)
        Me.rbSendCallToneLow.Name = "rbSendCallToneLow"
        Me.rbSendCallToneLow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneLow.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneLow.TabIndex = 2
        Me.rbSendCallToneLow.Text = "Low Level"
        Me.rbSendCallToneLow.UseVisualStyleBackColor = False
        '
        'rbSendCallToneDis
        '
        Me.rbSendCallToneDis.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbSendCallToneDis.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneDis.Checked = True
        Me.rbSendCallToneDis.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneDis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneDis.Location = New System.Drawing.Point(3, 5)
        Me.rbSendCallToneDis.Name = "rbSendCallToneDis"
        Me.rbSendCallToneDis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneDis.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneDis.TabIndex = 0
        Me.rbSendCallToneDis.TabStop = True
        Me.rbSendCallToneDis.Text = "None"
        Me.rbSendCallToneDis.UseVisualStyleBackColor = False
        '
        'rbSendCallToneHigh
        '
        Me.rbSendCallToneHigh.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbSendCallToneHigh.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneHigh.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneHigh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneHigh.Location = New System.Drawing.Point(89, 5)
        Me.rbSendCallToneHigh.Name = "rbSendCallToneHigh"
        Me.rbSendCallToneHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneHigh.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneHigh.TabIndex = 1
        Me.rbSendCallToneHigh.Text = "High Level"
        Me.rbSendCallToneHigh.UseVisualStyleBackColor = False
        '
        'chkAutoTurnOff
        '
        Me.chkAutoTurnOff.AutoSize = True
        Me.chkAutoTurnOff.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoTurnOff.Checked = True
        Me.chkAutoTurnOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoTurnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoTurnOff.Location = New System.Drawing.Point(17, 271)
        Me.chkAutoTurnOff.Name = "chkAutoTurnOff"
        Me.chkAutoTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoTurnOff.Size = New System.Drawing.Size(115, 17)
        Me.chkAutoTurnOff.TabIndex = 519
        Me.chkAutoTurnOff.Text = "Automatic Turn-Off"
        Me.chkAutoTurnOff.UseVisualStyleBackColor = False
        '
        'lblRxScc
        '
        Me.lblRxScc.AutoSize = True
        Me.lblRxScc.BackColor = System.Drawing.SystemColors.Control
        Me.lblRxScc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRxScc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRxScc.Location = New System.Drawing.Point(14, 235)
        Me.lblRxScc.Name = "lblRxScc"
        Me.lblRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRxScc.Size = New System.Drawing.Size(212, 13)
        Me.lblRxScc.TabIndex = 528
        Me.lblRxScc.Text = "Quiet Call (QC) and Digital Quiet Call (DQC):"
        '
        'lblRxFrqTable
        '
        Me.lblRxFrqTable.AutoSize = True
        Me.lblRxFrqTable.BackColor = System.Drawing.SystemColors.Control
        Me.lblRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRxFrqTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRxFrqTable.Location = New System.Drawing.Point(14, 205)
        Me.lblRxFrqTable.Name = "lblRxFrqTable"
        Me.lblRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRxFrqTable.Size = New System.Drawing.Size(97, 13)
        Me.lblRxFrqTable.TabIndex = 527
        Me.lblRxFrqTable.Text = "Frequency Table #"
        '
        'cmbRxFrqTable
        '
        Me.cmbRxFrqTable.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRxFrqTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxFrqTable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRxFrqTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cmbRxFrqTable.Location = New System.Drawing.Point(117, 201)
        Me.cmbRxFrqTable.Name = "cmbRxFrqTable"
        Me.cmbRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRxFrqTable.Size = New System.Drawing.Size(185, 21)
        Me.cmbRxFrqTable.TabIndex = 526
        '
        'lblUOMRxScc
        '
        Me.lblUOMRxScc.AutoSize = True
        Me.lblUOMRxScc.BackColor = System.Drawing.SystemColors.Control
        Me.lblUOMRxScc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUOMRxScc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOMRxScc.Location = New System.Drawing.Point(318, 235)
        Me.lblUOMRxScc.Name = "lblUOMRxScc"
        Me.lblUOMRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOMRxScc.Size = New System.Drawing.Size(20, 13)
        Me.lblUOMRxScc.TabIndex = 529
        Me.lblUOMRxScc.Text = "Hz"
        '
        'chkQCDecodePol
        '
        Me.chkQCDecodePol.AutoSize = True
        Me.chkQCDecodePol.BackColor = System.Drawing.SystemColors.Control
        Me.chkQCDecodePol.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkQCDecodePol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQCDecodePol.Location = New System.Drawing.Point(17, 340)
        Me.chkQCDecodePol.Name = "chkQCDecodePol"
        Me.chkQCDecodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkQCDecodePol.Size = New System.Drawing.Size(157, 17)
        Me.chkQCDecodePol.TabIndex = 539
        Me.chkQCDecodePol.Text = "DQC Decode Polarity Invert"
        Me.chkQCDecodePol.UseVisualStyleBackColor = False
        '
        'cmbRxScc
        '
        Me.cmbRxScc.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRxScc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxScc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRxScc.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbRxScc.Location = New System.Drawing.Point(185, 336)
        Me.cmbRxScc.Name = "cmbRxScc"
        Me.cmbRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRxScc.Size = New System.Drawing.Size(85, 21)
        Me.cmbRxScc.TabIndex = 538
        '
        'Hold
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 393)
        Me.Controls.Add(Me.chkQCDecodePol)
        Me.Controls.Add(Me.cmbRxScc)
        Me.Controls.Add(Me._lblMain_2)
        Me.Controls.Add(Me._LblUOM_0)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.chkWideband)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rtbRepDlyTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbSquelch)
        Me.Controls.Add(Me.chkExtPwr)
        Me.Controls.Add(Me.rtbResetTime)
        Me.Controls.Add(Me._LblUOM_1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.lblVolume)
        Me.Controls.Add(Me._lblMain_1)
        Me.Controls.Add(Me.pnlVolume)
        Me.Controls.Add(Me.chkAutoTurnOff)
        Me.Controls.Add(Me.lblRxScc)
        Me.Controls.Add(Me.lblRxFrqTable)
        Me.Controls.Add(Me.cmbRxFrqTable)
        Me.Controls.Add(Me.lblUOMRxScc)
        Me.Name = "Hold"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Hold"
        Me.pnlVolume.ResumeLayout(False)
        Me.pnlVolume.PerformLayout()
        Me.gbCallTone.ResumeLayout(False)
        Me.pnlCallToneDuration.ResumeLayout(False)
        Me.pnlCallToneDuration.PerformLayout()
        Me.tlpCallTone.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents _lblMain_2 As System.Windows.Forms.Label
    Public WithEvents _LblUOM_0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkWideband As System.Windows.Forms.CheckBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rtbRepDlyTime As System.Windows.Forms.RichTextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cmbSquelch As System.Windows.Forms.ComboBox
    Public WithEvents chkExtPwr As System.Windows.Forms.CheckBox
    Friend WithEvents rtbResetTime As System.Windows.Forms.RichTextBox
    Public WithEvents _LblUOM_1 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblVolume As System.Windows.Forms.Label
    Public WithEvents _lblMain_1 As System.Windows.Forms.Label
    Friend WithEvents pnlVolume As System.Windows.Forms.Panel
    Public WithEvents chkRxRogerBeep As System.Windows.Forms.CheckBox
    Public WithEvents chkTXBeepEnable As System.Windows.Forms.CheckBox
    Friend WithEvents gbCallTone As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCallToneDuration As System.Windows.Forms.Panel
    Friend WithEvents rtbCALLTONEDuration As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tlpCallTone As System.Windows.Forms.TableLayoutPanel
    Public WithEvents rbSendCallToneOn As System.Windows.Forms.RadioButton
    Public WithEvents rbSendCallToneLow As System.Windows.Forms.RadioButton
    Public WithEvents rbSendCallToneDis As System.Windows.Forms.RadioButton
    Public WithEvents rbSendCallToneHigh As System.Windows.Forms.RadioButton
    Public WithEvents chkAutoTurnOff As System.Windows.Forms.CheckBox
    Public WithEvents lblRxScc As System.Windows.Forms.Label
    Public WithEvents lblRxFrqTable As System.Windows.Forms.Label
    Public WithEvents cmbRxFrqTable As System.Windows.Forms.ComboBox
    Public WithEvents lblUOMRxScc As System.Windows.Forms.Label
    Public WithEvents chkQCDecodePol As System.Windows.Forms.CheckBox
    Public WithEvents cmbRxScc As System.Windows.Forms.ComboBox
End Class
