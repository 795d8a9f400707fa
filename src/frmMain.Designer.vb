Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me._menuFile_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mfileOpen = New System.Windows.Forms.ToolStripMenuItem
		Me.mfileSave = New System.Windows.Forms.ToolStripMenuItem
		Me._mFile_3 = New System.Windows.Forms.ToolStripSeparator
		Me.mfilePageSetup = New System.Windows.Forms.ToolStripMenuItem
		Me.mfilePrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mfilePrint = New System.Windows.Forms.ToolStripMenuItem
		Me._mFile_5 = New System.Windows.Forms.ToolStripSeparator
		Me.mfileQuit = New System.Windows.Forms.ToolStripMenuItem
		Me.OpenFileSaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me._menuRadio_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mradioRead = New System.Windows.Forms.ToolStripMenuItem
		Me.mradioProgram = New System.Windows.Forms.ToolStripMenuItem
		Me._mRadio_3 = New System.Windows.Forms.ToolStripSeparator
		Me.AutoRead = New System.Windows.Forms.ToolStripMenuItem
		Me.mradioTerminal = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmradioFirmware = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmNXDN_Firmware = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmDMR_Firmware = New System.Windows.Forms.ToolStripMenuItem
		Me._menuEdit_0 = New System.Windows.Forms.ToolStripMenuItem
		Me.mEdit_Frequency = New System.Windows.Forms.ToolStripMenuItem
		Me.mEditMessages = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.tsmGlobalOpt = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmLive = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmSenseClosed = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmSenseOpened = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmMessage1 = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmMessage2 = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmMessage3 = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmMessage4 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mRadioID = New System.Windows.Forms.ToolStripMenuItem
		Me.mFrequency_Table = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmSelcall_Table = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.mTuneRadio = New System.Windows.Forms.ToolStripMenuItem
		Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.tsmDMR_Series = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmbDMRType = New System.Windows.Forms.ComboBox
		Me.lblDMRType = New System.Windows.Forms.Label
		Me.lblDMRCustID = New System.Windows.Forms.Label
		Me.rtb2toneWBDev = New System.Windows.Forms.RichTextBox
		Me.rtb2toneNBDev = New System.Windows.Forms.RichTextBox
		Me.rtbDTMFOffTime = New System.Windows.Forms.RichTextBox
		Me.rtbDTMFOnTime = New System.Windows.Forms.RichTextBox
		Me.cmbAnalogType = New System.Windows.Forms.ComboBox
		Me.lblAnalogType = New System.Windows.Forms.Label
		Me.lblAnalogCustID = New System.Windows.Forms.Label
		Me.LabelStatus2 = New System.Windows.Forms.Label
		Me.LabelStatus = New System.Windows.Forms.Label
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.rtbTerminal = New System.Windows.Forms.RichTextBox
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
		Me.lblBattSvrDelayTm = New System.Windows.Forms.Label
		Me.lblUOMBattSvrDelayTm = New System.Windows.Forms.Label
		Me.lblBattSvrSleepTm = New System.Windows.Forms.Label
		Me.rtbBattSvrDelayTm = New System.Windows.Forms.RichTextBox
		Me.LblUOMBattSvrSleepTm = New System.Windows.Forms.Label
		Me.rtbBattSvrSleepTm = New System.Windows.Forms.RichTextBox
		Me.chkLowBatAlert = New System.Windows.Forms.CheckBox
		Me.chkBatterySaverEn = New System.Windows.Forms.CheckBox
		Me.chkPTTProg = New System.Windows.Forms.CheckBox
		Me.cmdAnalogFreqTone = New System.Windows.Forms.Button
		Me.rtbDMRCustID = New System.Windows.Forms.RichTextBox
		Me.pnlDMRType = New System.Windows.Forms.Panel
		Me.pnlStatus = New System.Windows.Forms.Panel
		Me.pnlStatus2 = New System.Windows.Forms.Panel
		Me.lblComStatus = New System.Windows.Forms.Label
		Me.flpMain = New System.Windows.Forms.FlowLayoutPanel
		Me.pnlMain_DMR = New System.Windows.Forms.Panel
		Me.cmdDMRFreqTone = New System.Windows.Forms.Button
		Me.tcMain = New System.Windows.Forms.TabControl
		Me.tpGlobalOpt = New System.Windows.Forms.TabPage
		Me.tlpGlobalOpt = New System.Windows.Forms.TableLayoutPanel
		Me.lblSpkrVoUOM = New System.Windows.Forms.Label
		Me.chkBatteryEnable = New System.Windows.Forms.CheckBox
		Me.chkLegacy = New System.Windows.Forms.CheckBox
		Me.chkInterruptModeEn = New System.Windows.Forms.CheckBox
		Me.cbSpkrVol = New System.Windows.Forms.ComboBox
		Me.rtbMinimumRelayTime = New System.Windows.Forms.RichTextBox
		Me.chkAllCallDisable = New System.Windows.Forms.CheckBox
		Me.lblMinimumRelayTime = New System.Windows.Forms.Label
		Me.chkHearAllEnabled = New System.Windows.Forms.CheckBox
		Me.lblSpkrVo = New System.Windows.Forms.Label
		Me.lblMinimumRelayTimeUOM = New System.Windows.Forms.Label
		Me.tpLive = New System.Windows.Forms.TabPage
		Me.tlpLive = New System.Windows.Forms.TableLayoutPanel
		Me.lblLivePAvolUOM = New System.Windows.Forms.Label
		Me.lblLivePAfreqUOM = New System.Windows.Forms.Label
		Me.rtbLiveUnitID = New System.Windows.Forms.RichTextBox
		Me.lblLiveReplayDelayUOM = New System.Windows.Forms.Label
		Me.cmbLiveColorCode = New System.Windows.Forms.ComboBox
		Me.cmbLiveSQtype = New System.Windows.Forms.ComboBox
		Me.lblLivePA_UOM = New System.Windows.Forms.Label
		Me.chkLiveUseRelay = New System.Windows.Forms.CheckBox
		Me.chkLiveGroupID = New System.Windows.Forms.CheckBox
		Me.rtbLiveGroupID = New System.Windows.Forms.RichTextBox
		Me.lblLiveUnitID = New System.Windows.Forms.Label
		Me.lblLivePA = New System.Windows.Forms.Label
		Me.cbLivePATime = New System.Windows.Forms.ComboBox
		Me.lblcbLivePAfreq = New System.Windows.Forms.Label
		Me.cbLivePAfreq = New System.Windows.Forms.ComboBox
		Me.lblLivePAvol = New System.Windows.Forms.Label
		Me.cbLivePAvol = New System.Windows.Forms.ComboBox
		Me.lblLiveNumberOfReplays = New System.Windows.Forms.Label
		Me.cbLiveNumberOfReplays = New System.Windows.Forms.ComboBox
		Me.lblLiveColorCode = New System.Windows.Forms.Label
		Me.lblLiveReplayDelay = New System.Windows.Forms.Label
		Me.cbLiveReplayDelay = New System.Windows.Forms.ComboBox
		Me.lblLiveSQtype = New System.Windows.Forms.Label
		Me.tpSenseClosed = New System.Windows.Forms.TabPage
		Me.tlpSenseClosed_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdSensorClosedPlay = New System.Windows.Forms.Button
		Me.btnSensorClosedSave = New System.Windows.Forms.Button
		Me.chkSenseClosedEn = New System.Windows.Forms.CheckBox
		Me.btnSensorClosedUpload = New System.Windows.Forms.Button
		Me.tlpSenseClosed = New System.Windows.Forms.TableLayoutPanel
		Me.lblSenseClosedPAvolUOM = New System.Windows.Forms.Label
		Me.lblSenseClosedPAfreqUOM = New System.Windows.Forms.Label
		Me.lblSenseClosedPA_UOM = New System.Windows.Forms.Label
		Me.chkSenseClosedUseRelay = New System.Windows.Forms.CheckBox
		Me.lblSenseClosedPA = New System.Windows.Forms.Label
		Me.cbSenseClosedPA = New System.Windows.Forms.ComboBox
		Me.lblSenseClosedPAfreq = New System.Windows.Forms.Label
		Me.cbSenseClosedPAfreq = New System.Windows.Forms.ComboBox
		Me.lblSenseClosedPAvol = New System.Windows.Forms.Label
		Me.cbSenseClosedPAvol = New System.Windows.Forms.ComboBox
		Me.lblSenseClosedNumberOfReplays = New System.Windows.Forms.Label
		Me.cbSenseClosedNumberOfReplays = New System.Windows.Forms.ComboBox
		Me.lblSenseClosedReplayDelay = New System.Windows.Forms.Label
		Me.cbSenseClosedReplayDelay = New System.Windows.Forms.ComboBox
		Me.lblSenseClosedReplayDelayUOM = New System.Windows.Forms.Label
		Me.tpSenseOpened = New System.Windows.Forms.TabPage
		Me.tlpSenseOpened_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdSensorOpenedPlay = New System.Windows.Forms.Button
		Me.cmdSensorOpenedSave = New System.Windows.Forms.Button
		Me.chkSenseOpenedEn = New System.Windows.Forms.CheckBox
		Me.cmdSensorOpenedUpload = New System.Windows.Forms.Button
		Me.tlpSenseOpened = New System.Windows.Forms.TableLayoutPanel
		Me.lblSenseOpenedPAvolUOM = New System.Windows.Forms.Label
		Me.lblSenseOpenedReplayDelayUOM = New System.Windows.Forms.Label
		Me.lblSenseOpenedPAfreqUOM = New System.Windows.Forms.Label
		Me.lblSenseOpenedPA = New System.Windows.Forms.Label
		Me.lblSenseOpenedPA_UOM = New System.Windows.Forms.Label
		Me.cbSenseOpenedPA = New System.Windows.Forms.ComboBox
		Me.lblSenseOpenedPAfreq = New System.Windows.Forms.Label
		Me.chkSenseOpenedUseRelay = New System.Windows.Forms.CheckBox
		Me.cbSenseOpenedPAfreq = New System.Windows.Forms.ComboBox
		Me.lblSenseOpenedPAvol = New System.Windows.Forms.Label
		Me.cbSenseOpenedPAvol = New System.Windows.Forms.ComboBox
		Me.lblSenseOpenedNumberOfReplays = New System.Windows.Forms.Label
		Me.cbSenseOpenedNumberOfReplays = New System.Windows.Forms.ComboBox
		Me.lblSenseOpenedReplayDelay = New System.Windows.Forms.Label
		Me.cbSenseOpenedReplayDelay = New System.Windows.Forms.ComboBox
		Me.tpMessage1 = New System.Windows.Forms.TabPage
		Me.chkMessage_1_En = New System.Windows.Forms.CheckBox
		Me.tlpMessage1_c = New System.Windows.Forms.TableLayoutPanel
		Me.lblMessage1ReplayDelayUOM = New System.Windows.Forms.Label
		Me.lblMessage1PAvolUOM = New System.Windows.Forms.Label
		Me.chkMessage1UseRelay = New System.Windows.Forms.CheckBox
		Me.lblMessage1PA = New System.Windows.Forms.Label
		Me.cbMessage1PATime = New System.Windows.Forms.ComboBox
		Me.lblMessage1PAfreq = New System.Windows.Forms.Label
		Me.cbMessage1PAfreq = New System.Windows.Forms.ComboBox
		Me.lblMessage1PAvol = New System.Windows.Forms.Label
		Me.cbMessage1PAvol = New System.Windows.Forms.ComboBox
		Me.cbMessage1ReplayDelay = New System.Windows.Forms.ComboBox
		Me.lblMessage1ReplayDelay = New System.Windows.Forms.Label
		Me.cbMessage1NumberOfReplays = New System.Windows.Forms.ComboBox
		Me.lblMessage1NumberOfReplays = New System.Windows.Forms.Label
		Me.lblMessage1PA_UOM = New System.Windows.Forms.Label
		Me.tlpMessage1 = New System.Windows.Forms.TableLayoutPanel
		Me.chkMessage1GroupID = New System.Windows.Forms.CheckBox
		Me.lblMessage1UnitID = New System.Windows.Forms.Label
		Me.lblMessage1_ColorCode = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.cbMessage1SqType = New System.Windows.Forms.ComboBox
		Me.rtbMessage1GroupID = New System.Windows.Forms.RichTextBox
		Me.rtbMessage1UnitID = New System.Windows.Forms.RichTextBox
		Me.cmbMessage1_ColorCode = New System.Windows.Forms.ComboBox
		Me.tlpMessage1_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdMessage1Play = New System.Windows.Forms.Button
		Me.cmdMessage1Save = New System.Windows.Forms.Button
		Me.cmdMessage1Upload = New System.Windows.Forms.Button
		Me.tpMessage2 = New System.Windows.Forms.TabPage
		Me.chkMessage_2_En = New System.Windows.Forms.CheckBox
		Me.tlpMessage2_c = New System.Windows.Forms.TableLayoutPanel
		Me.lblMessage2PA_UOM = New System.Windows.Forms.Label
		Me.lblMessage2PAvolUOM = New System.Windows.Forms.Label
		Me.lblMessage2PA = New System.Windows.Forms.Label
		Me.chkMessage2UseRelay = New System.Windows.Forms.CheckBox
		Me.cbMessage2PATime = New System.Windows.Forms.ComboBox
		Me.lblMessage2PAfreq = New System.Windows.Forms.Label
		Me.cbMessage2PAfreq = New System.Windows.Forms.ComboBox
		Me.lblMessage2PAvol = New System.Windows.Forms.Label
		Me.lblMessage2ReplayDelay = New System.Windows.Forms.Label
		Me.lblMessage2NumberOfReplays = New System.Windows.Forms.Label
		Me.cbMessage2ReplayDelay = New System.Windows.Forms.ComboBox
		Me.cbMessage2PAvol = New System.Windows.Forms.ComboBox
		Me.cbMessage2NumberOfReplays = New System.Windows.Forms.ComboBox
		Me.lblMessage2ReplayDelayUOM = New System.Windows.Forms.Label
		Me.tlpMessage2_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdMessage2Play = New System.Windows.Forms.Button
		Me.cmdMessage2Save = New System.Windows.Forms.Button
		Me.cmdMessage2Upload = New System.Windows.Forms.Button
		Me.tlpMessage2 = New System.Windows.Forms.TableLayoutPanel
		Me.chkMessage2GroupID = New System.Windows.Forms.CheckBox
		Me.lblMessage2UnitID = New System.Windows.Forms.Label
		Me.lblMessage2_ColorCode = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.rtbMessage2GroupID = New System.Windows.Forms.RichTextBox
		Me.rtbMessage2UnitID = New System.Windows.Forms.RichTextBox
		Me.cbMessage2SqType = New System.Windows.Forms.ComboBox
		Me.cmbMessage2_ColorCode = New System.Windows.Forms.ComboBox
		Me.tpMessage3 = New System.Windows.Forms.TabPage
		Me.chkMessage_3_En = New System.Windows.Forms.CheckBox
		Me.tlpMessage3_c = New System.Windows.Forms.TableLayoutPanel
		Me.lblMessage3PAvolUOM = New System.Windows.Forms.Label
		Me.lblMessage3PA = New System.Windows.Forms.Label
		Me.cbMessage3PATime = New System.Windows.Forms.ComboBox
		Me.lblMessage3PAfreq = New System.Windows.Forms.Label
		Me.cbMessage3PAfreq = New System.Windows.Forms.ComboBox
		Me.chkMessage3UseRelay = New System.Windows.Forms.CheckBox
		Me.lblMessage3PAvol = New System.Windows.Forms.Label
		Me.lblMessage3ReplayDelay = New System.Windows.Forms.Label
		Me.lblMessage3NumberOfReplays = New System.Windows.Forms.Label
		Me.cbMessage3ReplayDelay = New System.Windows.Forms.ComboBox
		Me.cbMessage3PAvol = New System.Windows.Forms.ComboBox
		Me.cbMessage3NumberOfReplays = New System.Windows.Forms.ComboBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.lblMessage3ReplayDelayUOM = New System.Windows.Forms.Label
		Me.tlpMessage3_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdMessage3Play = New System.Windows.Forms.Button
		Me.cmdMessage3Save = New System.Windows.Forms.Button
		Me.cmdMessage3Upload = New System.Windows.Forms.Button
		Me.tlpMessage3 = New System.Windows.Forms.TableLayoutPanel
		Me.Label51 = New System.Windows.Forms.Label
		Me.chkMessage3GroupID = New System.Windows.Forms.CheckBox
		Me.lblMessage3UnitID = New System.Windows.Forms.Label
		Me.cbMessage3SqType = New System.Windows.Forms.ComboBox
		Me.lblMessage3_ColorCode = New System.Windows.Forms.Label
		Me.rtbMessage3GroupID = New System.Windows.Forms.RichTextBox
		Me.rtbMessage3UnitID = New System.Windows.Forms.RichTextBox
		Me.cmbMessage3_ColorCode = New System.Windows.Forms.ComboBox
		Me.tpMessage4 = New System.Windows.Forms.TabPage
		Me.chkMessage_4_En = New System.Windows.Forms.CheckBox
		Me.tlpMessage4_c = New System.Windows.Forms.TableLayoutPanel
		Me.lblMessage4ReplayDelayUOM = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.lblMessage4PAvolUOM = New System.Windows.Forms.Label
		Me.lblMessage4PA = New System.Windows.Forms.Label
		Me.lblMessage4PAfreq = New System.Windows.Forms.Label
		Me.chkMessage4UseRelay = New System.Windows.Forms.CheckBox
		Me.lblMessage4PAvol = New System.Windows.Forms.Label
		Me.lblMessage4NumberOfReplays = New System.Windows.Forms.Label
		Me.cbMessage4ReplayDelay = New System.Windows.Forms.ComboBox
		Me.cbMessage4NumberOfReplays = New System.Windows.Forms.ComboBox
		Me.cbMessage4PAvol = New System.Windows.Forms.ComboBox
		Me.cbMessage4PAfreq = New System.Windows.Forms.ComboBox
		Me.cbMessage4PATime = New System.Windows.Forms.ComboBox
		Me.lblMessage4ReplayDelay = New System.Windows.Forms.Label
		Me.tlpMessage4_b = New System.Windows.Forms.TableLayoutPanel
		Me.cmdMessage4Play = New System.Windows.Forms.Button
		Me.cmdMessage4Save = New System.Windows.Forms.Button
		Me.tlpMessage4 = New System.Windows.Forms.TableLayoutPanel
		Me.chkMessage4GroupID = New System.Windows.Forms.CheckBox
		Me.lblMessage4UnitID = New System.Windows.Forms.Label
		Me.Label59 = New System.Windows.Forms.Label
		Me.lblMessage4_ColorCode = New System.Windows.Forms.Label
		Me.rtbMessage4GroupID = New System.Windows.Forms.RichTextBox
		Me.cbMessage4SqType = New System.Windows.Forms.ComboBox
		Me.rtbMessage4UnitID = New System.Windows.Forms.RichTextBox
		Me.cmbMessage4_ColorCode = New System.Windows.Forms.ComboBox
		Me.cmdMessage4Upload = New System.Windows.Forms.Button
		Me.tpdebug = New System.Windows.Forms.TabPage
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.rtbBoardSerNumb = New System.Windows.Forms.RichTextBox
		Me.gbFreqData = New System.Windows.Forms.GroupBox
		Me.rtbUHFAlignFreq = New System.Windows.Forms.RichTextBox
		Me.rtbUHFMaxFreq = New System.Windows.Forms.RichTextBox
		Me.rtbUHFMinFreq = New System.Windows.Forms.RichTextBox
		Me.rtbVHFAlignFreq = New System.Windows.Forms.RichTextBox
		Me.rtbVHFMaxFreq = New System.Windows.Forms.RichTextBox
		Me.rtbVHFMinFreq = New System.Windows.Forms.RichTextBox
		Me.lblUHFMinFreq = New System.Windows.Forms.Label
		Me.lblVHFMinFreq = New System.Windows.Forms.Label
		Me.lblUHFMaxFreq = New System.Windows.Forms.Label
		Me.lblVHFAlignFreq = New System.Windows.Forms.Label
		Me.lblUHFAlignFreq = New System.Windows.Forms.Label
		Me.lblVHFMaxFreq = New System.Windows.Forms.Label
		Me.gbDOM = New System.Windows.Forms.GroupBox
		Me.btnProgDateOfMan = New System.Windows.Forms.Button
		Me.rtbWeek = New System.Windows.Forms.RichTextBox
		Me.lblWeek = New System.Windows.Forms.Label
		Me.lblYear = New System.Windows.Forms.Label
		Me.rtbYear = New System.Windows.Forms.RichTextBox
		Me.gbModelID = New System.Windows.Forms.GroupBox
		Me.rb_Model_RIB = New System.Windows.Forms.RadioButton
		Me.rb_Model_LM = New System.Windows.Forms.RadioButton
		Me.GroupBox28 = New System.Windows.Forms.GroupBox
		Me.rtbSerNumb = New System.Windows.Forms.RichTextBox
		Me.btnProgAT25 = New System.Windows.Forms.Button
		Me.pnlAnalogMain = New System.Windows.Forms.Panel
		Me.lblBatteryOpt = New System.Windows.Forms.Label
		Me.Label69 = New System.Windows.Forms.Label
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.tlpAnalogSwitchOpt = New System.Windows.Forms.TableLayoutPanel
		Me.cmdRecSensorOffMsg = New System.Windows.Forms.Button
		Me.chkSensorOffMsgEn = New System.Windows.Forms.CheckBox
		Me.chkSensorOnMsgEn = New System.Windows.Forms.CheckBox
		Me.cmdPlaySensorOnMsg = New System.Windows.Forms.Button
		Me.cmdRecSensorOnMsg = New System.Windows.Forms.Button
		Me.cmdPlaySensorOffMsg = New System.Windows.Forms.Button
		Me.Label71 = New System.Windows.Forms.Label
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.tlpAnalogDelayOpt = New System.Windows.Forms.TableLayoutPanel
		Me.lblUOMMinimumRelayTime = New System.Windows.Forms.Label
		Me.chkRelayOp = New System.Windows.Forms.CheckBox
		Me.Label72 = New System.Windows.Forms.Label
		Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
		Me.pnlWeather = New System.Windows.Forms.Panel
		Me.lblWeather = New System.Windows.Forms.Label
		Me.pnlWeather2 = New System.Windows.Forms.Panel
		Me.chkWeatherAlertRelayEn = New System.Windows.Forms.CheckBox
		Me.rtbWeatherAlertTimeout = New System.Windows.Forms.RichTextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.llblWX = New System.Windows.Forms.LinkLabel
		Me.cmbWxFreq = New System.Windows.Forms.ComboBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.chkWeatherAlertEn = New System.Windows.Forms.CheckBox
		Me.lblOptions = New System.Windows.Forms.Label
		Me.pnlAnalogType = New System.Windows.Forms.Panel
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.pnlBattSaver = New System.Windows.Forms.Panel
		Me.pnlOptions = New System.Windows.Forms.Panel
		Me.tlpAnalogMsgPlaybackOpt = New System.Windows.Forms.TableLayoutPanel
		Me.chkRecord_n_Play = New System.Windows.Forms.CheckBox
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.lblRecordPlayRepeats = New System.Windows.Forms.Label
		Me.Label79 = New System.Windows.Forms.Label
		Me.rtbSpkrVol = New System.Windows.Forms.RichTextBox
		Me.lblUOMRecordPlayRepeats = New System.Windows.Forms.Label
		Me.lblUOMSpkrVol = New System.Windows.Forms.Label
		Me.cmbRecordPlayRepeats = New System.Windows.Forms.ComboBox
		Me.chkPreAnnounceToneEn = New System.Windows.Forms.CheckBox
		Me.rtbPreAnnounceTone = New System.Windows.Forms.RichTextBox
		Me.lblUOMDelayMessagePlayback = New System.Windows.Forms.Label
		Me.rtbDelayMessagePlayback = New System.Windows.Forms.RichTextBox
		Me.lblUOMPreAnnounceTone = New System.Windows.Forms.Label
		Me.lblDelayMessagePlayback = New System.Windows.Forms.Label
		Me.rtbAnalogCustID = New System.Windows.Forms.RichTextBox
		Me.CheckBox6 = New System.Windows.Forms.CheckBox
		Me.pnlTune = New System.Windows.Forms.Panel
		Me.cmdReset = New System.Windows.Forms.Button
		Me.chkSetFreq = New System.Windows.Forms.CheckBox
		Me.lblModel = New System.Windows.Forms.Label
		Me.lblSelect = New System.Windows.Forms.Label
		Me.flpSelect = New System.Windows.Forms.FlowLayoutPanel
		Me.pnlSelect = New System.Windows.Forms.Panel
		Me.cmdDTMF = New System.Windows.Forms.Button
		Me.cmdFreq = New System.Windows.Forms.Button
		Me.cmdTone = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdPower = New System.Windows.Forms.Button
		Me.cmdDev = New System.Windows.Forms.Button
		Me.cmdModBal = New System.Windows.Forms.Button
		Me.cmdUser = New System.Windows.Forms.Button
		Me.rtbFreq = New System.Windows.Forms.RichTextBox
		Me._lblFreq_0 = New System.Windows.Forms.Label
		Me._lbl2_1 = New System.Windows.Forms.Label
		Me.lblCustID = New System.Windows.Forms.Label
		Me.flpAlign = New System.Windows.Forms.FlowLayoutPanel
		Me.pnlFreq = New System.Windows.Forms.Panel
		Me.lblFreq = New System.Windows.Forms.Label
		Me.pnlFreq2 = New System.Windows.Forms.Panel
		Me._cmdTune_1 = New System.Windows.Forms.Button
		Me.rtbDigFreqAdj = New System.Windows.Forms.RichTextBox
		Me.rbDigFreqAdj = New System.Windows.Forms.RadioButton
		Me.rtbFreqAdj = New System.Windows.Forms.RichTextBox
		Me._OptSelect_1 = New System.Windows.Forms.RadioButton
		Me.cmdCancel_1 = New System.Windows.Forms.Button
		Me.rtbFreqHlp = New System.Windows.Forms.RichTextBox
		Me._cmdSave_1 = New System.Windows.Forms.Button
		Me._hsbAdjust_1 = New System.Windows.Forms.HScrollBar
		Me.pnl2Tone = New System.Windows.Forms.Panel
		Me.lbl2Tone = New System.Windows.Forms.Label
		Me.pnl2Tone2 = New System.Windows.Forms.Panel
		Me._OptSelect_30 = New System.Windows.Forms.RadioButton
		Me._OptSelect_36 = New System.Windows.Forms.RadioButton
		Me.rtbDTMFDevHelp = New System.Windows.Forms.RichTextBox
		Me._hsbAdjust_7 = New System.Windows.Forms.HScrollBar
		Me._OptSelect_35 = New System.Windows.Forms.RadioButton
		Me.cmdCancel_7 = New System.Windows.Forms.Button
		Me._cmdSave_7 = New System.Windows.Forms.Button
		Me._OptSelect_34 = New System.Windows.Forms.RadioButton
		Me.rtbDTMFStartDly = New System.Windows.Forms.RichTextBox
		Me._cmdTune_7 = New System.Windows.Forms.Button
		Me.rtb2ToneStartDly = New System.Windows.Forms.RichTextBox
		Me._OptSelect_31 = New System.Windows.Forms.RadioButton
		Me.rtbSidetoneLvl = New System.Windows.Forms.RichTextBox
		Me._OptSelect_33 = New System.Windows.Forms.RadioButton
		Me._OptSelect_32 = New System.Windows.Forms.RadioButton
		Me.pnlPower = New System.Windows.Forms.Panel
		Me.lblPower = New System.Windows.Forms.Label
		Me.pnlPower2 = New System.Windows.Forms.Panel
		Me.tlpTX_Analog_Digital = New System.Windows.Forms.TableLayoutPanel
		Me.rbNXDN_DMR_TX = New System.Windows.Forms.RadioButton
		Me.rbAnalogTX = New System.Windows.Forms.RadioButton
		Me.rtbHighPwrBal = New System.Windows.Forms.RichTextBox
		Me._OptSelect_21 = New System.Windows.Forms.RadioButton
		Me.rtbLowPwrBal = New System.Windows.Forms.RichTextBox
		Me.rtbHighPwr = New System.Windows.Forms.RichTextBox
		Me._OptSelect_22 = New System.Windows.Forms.RadioButton
		Me._OptSelect_23 = New System.Windows.Forms.RadioButton
		Me.rtbPowerHelp = New System.Windows.Forms.RichTextBox
		Me._OptSelect_20 = New System.Windows.Forms.RadioButton
		Me.cmdCancel_5 = New System.Windows.Forms.Button
		Me.rtbLowPwr = New System.Windows.Forms.RichTextBox
		Me._cmdSave_5 = New System.Windows.Forms.Button
		Me._hsbAdjust_5 = New System.Windows.Forms.HScrollBar
		Me._cmdTune_5 = New System.Windows.Forms.Button
		Me.pnlDev = New System.Windows.Forms.Panel
		Me.lblDev = New System.Windows.Forms.Label
		Me.pnlDev2 = New System.Windows.Forms.Panel
		Me._OptSelect_10 = New System.Windows.Forms.RadioButton
		Me.rtbVoiceQCWB = New System.Windows.Forms.RichTextBox
		Me.rtbVoiceWB = New System.Windows.Forms.RichTextBox
		Me.rtbDigitalDev = New System.Windows.Forms.RichTextBox
		Me._OptSelect_11 = New System.Windows.Forms.RadioButton
		Me.rtbDigitalSuperDev = New System.Windows.Forms.RichTextBox
		Me.rtbVoiceQCNB = New System.Windows.Forms.RichTextBox
		Me.rbDigitalSuperDev = New System.Windows.Forms.RadioButton
		Me.rtbVoiceNB = New System.Windows.Forms.RichTextBox
		Me.rbDigitalDev = New System.Windows.Forms.RadioButton
		Me._OptSelect_13 = New System.Windows.Forms.RadioButton
		Me._OptSelect_12 = New System.Windows.Forms.RadioButton
		Me.rtbVoiceDevHelp = New System.Windows.Forms.RichTextBox
		Me.cmdCancel_4 = New System.Windows.Forms.Button
		Me._cmdSave_4 = New System.Windows.Forms.Button
		Me._hsbAdjust_4 = New System.Windows.Forms.HScrollBar
		Me._cmdTune_4 = New System.Windows.Forms.Button
		Me.pnlTone = New System.Windows.Forms.Panel
		Me.lblTone = New System.Windows.Forms.Label
		Me.pnlTone2 = New System.Windows.Forms.Panel
		Me._hsbAdjust_3 = New System.Windows.Forms.HScrollBar
		Me.rtbQCDevWB = New System.Windows.Forms.RichTextBox
		Me._OptSelect_4 = New System.Windows.Forms.RadioButton
		Me.rtbQCDevNB = New System.Windows.Forms.RichTextBox
		Me.rtbQCDevHlp = New System.Windows.Forms.RichTextBox
		Me.cmdCancel_3 = New System.Windows.Forms.Button
		Me._cmdTune_3 = New System.Windows.Forms.Button
		Me._cmdSave_3 = New System.Windows.Forms.Button
		Me._OptSelect_5 = New System.Windows.Forms.RadioButton
		Me.btnReset = New System.Windows.Forms.Button
		Me.btnFlashPIC = New System.Windows.Forms.Button
		Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.btnSearchRegistry = New System.Windows.Forms.Button
		Me.btnForceComPort = New System.Windows.Forms.Button
		Me.cmbBaud = New System.Windows.Forms.ComboBox
		Me.chkMessage2En = New System.Windows.Forms.CheckBox
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.MainMenu1.SuspendLayout()
		Me.pnlDMRType.SuspendLayout()
		Me.pnlStatus.SuspendLayout()
		Me.pnlStatus2.SuspendLayout()
		Me.flpMain.SuspendLayout()
		Me.pnlMain_DMR.SuspendLayout()
		Me.tcMain.SuspendLayout()
		Me.tpGlobalOpt.SuspendLayout()
		Me.tlpGlobalOpt.SuspendLayout()
		Me.tpLive.SuspendLayout()
		Me.tlpLive.SuspendLayout()
		Me.tpSenseClosed.SuspendLayout()
		Me.tlpSenseClosed_b.SuspendLayout()
		Me.tlpSenseClosed.SuspendLayout()
		Me.tpSenseOpened.SuspendLayout()
		Me.tlpSenseOpened_b.SuspendLayout()
		Me.tlpSenseOpened.SuspendLayout()
		Me.tpMessage1.SuspendLayout()
		Me.tlpMessage1_c.SuspendLayout()
		Me.tlpMessage1.SuspendLayout()
		Me.tlpMessage1_b.SuspendLayout()
		Me.tpMessage2.SuspendLayout()
		Me.tlpMessage2_c.SuspendLayout()
		Me.tlpMessage2_b.SuspendLayout()
		Me.tlpMessage2.SuspendLayout()
		Me.tpMessage3.SuspendLayout()
		Me.tlpMessage3_c.SuspendLayout()
		Me.tlpMessage3_b.SuspendLayout()
		Me.tlpMessage3.SuspendLayout()
		Me.tpMessage4.SuspendLayout()
		Me.tlpMessage4_c.SuspendLayout()
		Me.tlpMessage4_b.SuspendLayout()
		Me.tlpMessage4.SuspendLayout()
		Me.tpdebug.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.gbFreqData.SuspendLayout()
		Me.gbDOM.SuspendLayout()
		Me.gbModelID.SuspendLayout()
		Me.GroupBox28.SuspendLayout()
		Me.pnlAnalogMain.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.tlpAnalogSwitchOpt.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.tlpAnalogDelayOpt.SuspendLayout()
		Me.pnlWeather.SuspendLayout()
		Me.pnlWeather2.SuspendLayout()
		Me.pnlAnalogType.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.pnlBattSaver.SuspendLayout()
		Me.pnlOptions.SuspendLayout()
		Me.tlpAnalogMsgPlaybackOpt.SuspendLayout()
		Me.pnlTune.SuspendLayout()
		Me.flpSelect.SuspendLayout()
		Me.pnlSelect.SuspendLayout()
		Me.flpAlign.SuspendLayout()
		Me.pnlFreq.SuspendLayout()
		Me.pnlFreq2.SuspendLayout()
		Me.pnl2Tone.SuspendLayout()
		Me.pnl2Tone2.SuspendLayout()
		Me.pnlPower.SuspendLayout()
		Me.pnlPower2.SuspendLayout()
		Me.tlpTX_Analog_Digital.SuspendLayout()
		Me.pnlDev.SuspendLayout()
		Me.pnlDev2.SuspendLayout()
		Me.pnlTone.SuspendLayout()
		Me.pnlTone2.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuFile_0, Me._menuRadio_0, Me._menuEdit_0, Me.menuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(637, 24)
		Me.MainMenu1.TabIndex = 0
		'
		'_menuFile_0
		'
		Me._menuFile_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mfileOpen, Me.mfileSave, Me._mFile_3, Me.mfilePageSetup, Me.mfilePrintPreview, Me.mfilePrint, Me._mFile_5, Me.mfileQuit, Me.OpenFileSaveAsToolStripMenuItem})
		Me._menuFile_0.Name = "_menuFile_0"
		Me._menuFile_0.Size = New System.Drawing.Size(37, 20)
		Me._menuFile_0.Text = "&File"
		'
		'mfileOpen
		'
		Me.mfileOpen.Name = "mfileOpen"
		Me.mfileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
		Me.mfileOpen.Size = New System.Drawing.Size(167, 22)
		Me.mfileOpen.Text = "&Open File"
		'
		'mfileSave
		'
		Me.mfileSave.Name = "mfileSave"
		Me.mfileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.mfileSave.Size = New System.Drawing.Size(167, 22)
		Me.mfileSave.Text = "&Save File"
		'
		'_mFile_3
		'
		Me._mFile_3.Name = "_mFile_3"
		Me._mFile_3.Size = New System.Drawing.Size(164, 6)
		'
		'mfilePageSetup
		'
		Me.mfilePageSetup.Name = "mfilePageSetup"
		Me.mfilePageSetup.Size = New System.Drawing.Size(167, 22)
		Me.mfilePageSetup.Text = "Page Setup"
		'
		'mfilePrintPreview
		'
		Me.mfilePrintPreview.Name = "mfilePrintPreview"
		Me.mfilePrintPreview.Size = New System.Drawing.Size(167, 22)
		Me.mfilePrintPreview.Text = "Print Preview"
		'
		'mfilePrint
		'
		Me.mfilePrint.Name = "mfilePrint"
		Me.mfilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
		Me.mfilePrint.Size = New System.Drawing.Size(167, 22)
		Me.mfilePrint.Text = "&Print"
		'
		'_mFile_5
		'
		Me._mFile_5.Name = "_mFile_5"
		Me._mFile_5.Size = New System.Drawing.Size(164, 6)
		'
		'mfileQuit
		'
		Me.mfileQuit.Name = "mfileQuit"
		Me.mfileQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.mfileQuit.Size = New System.Drawing.Size(167, 22)
		Me.mfileQuit.Text = "&Quit"
		'
		'OpenFileSaveAsToolStripMenuItem
		'
		Me.OpenFileSaveAsToolStripMenuItem.Name = "OpenFileSaveAsToolStripMenuItem"
		Me.OpenFileSaveAsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
		Me.OpenFileSaveAsToolStripMenuItem.Text = "OpenFileSaveAs"
		Me.OpenFileSaveAsToolStripMenuItem.Visible = False
		'
		'_menuRadio_0
		'
		Me._menuRadio_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mradioRead, Me.mradioProgram, Me._mRadio_3, Me.AutoRead, Me.mradioTerminal, Me.tsmradioFirmware, Me.tsmNXDN_Firmware, Me.tsmDMR_Firmware})
		Me._menuRadio_0.Name = "_menuRadio_0"
		Me._menuRadio_0.Size = New System.Drawing.Size(49, 20)
		Me._menuRadio_0.Text = "&Radio"
		'
		'mradioRead
		'
		Me.mradioRead.Name = "mradioRead"
		Me.mradioRead.Size = New System.Drawing.Size(222, 22)
		Me.mradioRead.Text = "&Read Radio"
		'
		'mradioProgram
		'
		Me.mradioProgram.Name = "mradioProgram"
		Me.mradioProgram.Size = New System.Drawing.Size(222, 22)
		Me.mradioProgram.Text = "&Program Radio"
		'
		'_mRadio_3
		'
		Me._mRadio_3.Name = "_mRadio_3"
		Me._mRadio_3.Size = New System.Drawing.Size(219, 6)
		'
		'AutoRead
		'
		Me.AutoRead.Name = "AutoRead"
		Me.AutoRead.Size = New System.Drawing.Size(222, 22)
		Me.AutoRead.Text = "Auto Read on Program Start"
		Me.AutoRead.ToolTipText = "When selected the programmer will automatically try to read a radio when the prog" & _
			"ram is run. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.AutoRead.Visible = False
		'
		'mradioTerminal
		'
		Me.mradioTerminal.Name = "mradioTerminal"
		Me.mradioTerminal.ShowShortcutKeys = False
		Me.mradioTerminal.Size = New System.Drawing.Size(222, 22)
		Me.mradioTerminal.Text = "Terminal Mode"
		'
		'tsmradioFirmware
		'
		Me.tsmradioFirmware.Name = "tsmradioFirmware"
		Me.tsmradioFirmware.Size = New System.Drawing.Size(222, 22)
		Me.tsmradioFirmware.Text = "&Upgrade RQX Firmware"
		Me.tsmradioFirmware.Visible = False
		'
		'tsmNXDN_Firmware
		'
		Me.tsmNXDN_Firmware.Name = "tsmNXDN_Firmware"
		Me.tsmNXDN_Firmware.Size = New System.Drawing.Size(222, 22)
		Me.tsmNXDN_Firmware.Text = "Upgrade &NXDN Firmware"
		Me.tsmNXDN_Firmware.Visible = False
		'
		'tsmDMR_Firmware
		'
		Me.tsmDMR_Firmware.Name = "tsmDMR_Firmware"
		Me.tsmDMR_Firmware.Size = New System.Drawing.Size(222, 22)
		Me.tsmDMR_Firmware.Text = "Upgrade &DMR Firmware"
		Me.tsmDMR_Firmware.Visible = False
		'
		'_menuEdit_0
		'
		Me._menuEdit_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mEdit_Frequency, Me.mEditMessages, Me.ToolStripSeparator1, Me.tsmGlobalOpt, Me.tsmLive, Me.tsmSenseClosed, Me.tsmSenseOpened, Me.tsmMessage1, Me.tsmMessage2, Me.tsmMessage3, Me.tsmMessage4, Me.ToolStripSeparator2, Me.mRadioID, Me.mFrequency_Table, Me.tsmSelcall_Table, Me.ToolStripSeparator3, Me.mTuneRadio})
		Me._menuEdit_0.Name = "_menuEdit_0"
		Me._menuEdit_0.Size = New System.Drawing.Size(42, 20)
		Me._menuEdit_0.Text = " Edit"
		'
		'mEdit_Frequency
		'
		Me.mEdit_Frequency.Name = "mEdit_Frequency"
		Me.mEdit_Frequency.Size = New System.Drawing.Size(204, 22)
		Me.mEdit_Frequency.Text = "&Radio Frequency"
		'
		'mEditMessages
		'
		Me.mEditMessages.Name = "mEditMessages"
		Me.mEditMessages.Size = New System.Drawing.Size(204, 22)
		Me.mEditMessages.Text = "Voice &Messages"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(201, 6)
		'
		'tsmGlobalOpt
		'
		Me.tsmGlobalOpt.Name = "tsmGlobalOpt"
		Me.tsmGlobalOpt.Size = New System.Drawing.Size(204, 22)
		Me.tsmGlobalOpt.Text = "Global Options"
		'
		'tsmLive
		'
		Me.tsmLive.Name = "tsmLive"
		Me.tsmLive.Size = New System.Drawing.Size(204, 22)
		Me.tsmLive.Text = "Live"
		'
		'tsmSenseClosed
		'
		Me.tsmSenseClosed.Name = "tsmSenseClosed"
		Me.tsmSenseClosed.Size = New System.Drawing.Size(204, 22)
		Me.tsmSenseClosed.Text = "Switch Closed"
		'
		'tsmSenseOpened
		'
		Me.tsmSenseOpened.Name = "tsmSenseOpened"
		Me.tsmSenseOpened.Size = New System.Drawing.Size(204, 22)
		Me.tsmSenseOpened.Text = "Switch Opened"
		'
		'tsmMessage1
		'
		Me.tsmMessage1.Name = "tsmMessage1"
		Me.tsmMessage1.Size = New System.Drawing.Size(204, 22)
		Me.tsmMessage1.Text = "Message 1"
		'
		'tsmMessage2
		'
		Me.tsmMessage2.Name = "tsmMessage2"
		Me.tsmMessage2.Size = New System.Drawing.Size(204, 22)
		Me.tsmMessage2.Text = "Message 2"
		'
		'tsmMessage3
		'
		Me.tsmMessage3.Name = "tsmMessage3"
		Me.tsmMessage3.Size = New System.Drawing.Size(204, 22)
		Me.tsmMessage3.Text = "Message 3"
		'
		'tsmMessage4
		'
		Me.tsmMessage4.Name = "tsmMessage4"
		Me.tsmMessage4.Size = New System.Drawing.Size(204, 22)
		Me.tsmMessage4.Text = "Message 4"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(201, 6)
		'
		'mRadioID
		'
		Me.mRadioID.Name = "mRadioID"
		Me.mRadioID.Size = New System.Drawing.Size(204, 22)
		Me.mRadioID.Text = "Radio &ID"
		'
		'mFrequency_Table
		'
		Me.mFrequency_Table.Name = "mFrequency_Table"
		Me.mFrequency_Table.Size = New System.Drawing.Size(204, 22)
		Me.mFrequency_Table.Text = "&Frequency Table"
		Me.mFrequency_Table.Visible = False
		'
		'tsmSelcall_Table
		'
		Me.tsmSelcall_Table.Name = "tsmSelcall_Table"
		Me.tsmSelcall_Table.Size = New System.Drawing.Size(204, 22)
		Me.tsmSelcall_Table.Text = "I&D Code Frequency Table"
		Me.tsmSelcall_Table.Visible = False
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(201, 6)
		Me.ToolStripSeparator3.Visible = False
		'
		'mTuneRadio
		'
		Me.mTuneRadio.Name = "mTuneRadio"
		Me.mTuneRadio.Size = New System.Drawing.Size(204, 22)
		Me.mTuneRadio.Text = "&Tune Radio"
		Me.mTuneRadio.Visible = False
		'
		'menuHelp
		'
		Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDMR_Series})
		Me.menuHelp.Name = "menuHelp"
		Me.menuHelp.Size = New System.Drawing.Size(44, 20)
		Me.menuHelp.Text = "&Help"
		'
		'tsmDMR_Series
		'
		Me.tsmDMR_Series.Name = "tsmDMR_Series"
		Me.tsmDMR_Series.Size = New System.Drawing.Size(183, 22)
		Me.tsmDMR_Series.Text = "LM\RIB Programmer"
		'
		'ToolTip1
		'
		Me.ToolTip1.AutoPopDelay = 24000
		Me.ToolTip1.InitialDelay = 500
		Me.ToolTip1.ReshowDelay = 100
		'
		'cmbDMRType
		'
		Me.cmbDMRType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbDMRType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbDMRType.DropDownWidth = 300
		Me.cmbDMRType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDMRType.Location = New System.Drawing.Point(3, 0)
		Me.cmbDMRType.Name = "cmbDMRType"
		Me.cmbDMRType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbDMRType.Size = New System.Drawing.Size(299, 21)
		Me.cmbDMRType.TabIndex = 30
		Me.cmbDMRType.TabStop = False
		Me.ToolTip1.SetToolTip(Me.cmbDMRType, "Sets the type of radio data to edit if selected before reading radio")
		Me.cmbDMRType.Visible = False
		'
		'lblDMRType
		'
		Me.lblDMRType.AccessibleDescription = "Model:  "
		Me.lblDMRType.AccessibleName = ""
		Me.lblDMRType.AutoSize = True
		Me.lblDMRType.BackColor = System.Drawing.SystemColors.Control
		Me.lblDMRType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDMRType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDMRType.Location = New System.Drawing.Point(6, 6)
		Me.lblDMRType.Name = "lblDMRType"
		Me.lblDMRType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDMRType.Size = New System.Drawing.Size(39, 13)
		Me.lblDMRType.TabIndex = 33
		Me.lblDMRType.Text = "Model:"
		Me.ToolTip1.SetToolTip(Me.lblDMRType, "sets the type of radio data to edit if selected before reading radio")
		'
		'lblDMRCustID
		'
		Me.lblDMRCustID.AutoSize = True
		Me.lblDMRCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblDMRCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDMRCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDMRCustID.Location = New System.Drawing.Point(6, 36)
		Me.lblDMRCustID.Name = "lblDMRCustID"
		Me.lblDMRCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDMRCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblDMRCustID.TabIndex = 32
		Me.lblDMRCustID.Text = "Customer ID:"
		Me.ToolTip1.SetToolTip(Me.lblDMRCustID, "allows customer specific information to be stored in radio memory")
		'
		'rtb2toneWBDev
		'
		Me.rtb2toneWBDev.Enabled = False
		Me.rtb2toneWBDev.Location = New System.Drawing.Point(192, 13)
		Me.rtb2toneWBDev.MaxLength = 4
		Me.rtb2toneWBDev.Name = "rtb2toneWBDev"
		Me.rtb2toneWBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtb2toneWBDev.Size = New System.Drawing.Size(33, 20)
		Me.rtb2toneWBDev.TabIndex = 10006
		Me.rtb2toneWBDev.Tag = ""
		Me.rtb2toneWBDev.Text = "12"
		Me.ToolTip1.SetToolTip(Me.rtb2toneWBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
		'
		'rtb2toneNBDev
		'
		Me.rtb2toneNBDev.Enabled = False
		Me.rtb2toneNBDev.Location = New System.Drawing.Point(192, 39)
		Me.rtb2toneNBDev.MaxLength = 4
		Me.rtb2toneNBDev.Name = "rtb2toneNBDev"
		Me.rtb2toneNBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtb2toneNBDev.Size = New System.Drawing.Size(33, 20)
		Me.rtb2toneNBDev.TabIndex = 10007
		Me.rtb2toneNBDev.Tag = ""
		Me.rtb2toneNBDev.Text = "34"
		Me.ToolTip1.SetToolTip(Me.rtb2toneNBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
		'
		'rtbDTMFOffTime
		'
		Me.rtbDTMFOffTime.AccessibleName = "DTMF Off Time"
		Me.rtbDTMFOffTime.Enabled = False
		Me.rtbDTMFOffTime.Location = New System.Drawing.Point(192, 117)
		Me.rtbDTMFOffTime.MaxLength = 4
		Me.rtbDTMFOffTime.Name = "rtbDTMFOffTime"
		Me.rtbDTMFOffTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDTMFOffTime.Size = New System.Drawing.Size(33, 20)
		Me.rtbDTMFOffTime.TabIndex = 10005
		Me.rtbDTMFOffTime.Tag = "I|0|8000|"
		Me.rtbDTMFOffTime.Text = "34"
		Me.ToolTip1.SetToolTip(Me.rtbDTMFOffTime, "The DTMF On Time can be set from 0 to 7968 ms.")
		'
		'rtbDTMFOnTime
		'
		Me.rtbDTMFOnTime.AccessibleName = "DTMF On Time"
		Me.rtbDTMFOnTime.Enabled = False
		Me.rtbDTMFOnTime.Location = New System.Drawing.Point(192, 91)
		Me.rtbDTMFOnTime.MaxLength = 4
		Me.rtbDTMFOnTime.Name = "rtbDTMFOnTime"
		Me.rtbDTMFOnTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDTMFOnTime.Size = New System.Drawing.Size(33, 20)
		Me.rtbDTMFOnTime.TabIndex = 10004
		Me.rtbDTMFOnTime.Tag = "I|0|8000|"
		Me.rtbDTMFOnTime.Text = "34"
		Me.ToolTip1.SetToolTip(Me.rtbDTMFOnTime, "The DTMF On Time can be set from 0 to 7968 ms.")
		'
		'cmbAnalogType
		'
		Me.cmbAnalogType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbAnalogType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbAnalogType.DropDownWidth = 300
		Me.cmbAnalogType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAnalogType.Location = New System.Drawing.Point(48, -1)
		Me.cmbAnalogType.Name = "cmbAnalogType"
		Me.cmbAnalogType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbAnalogType.Size = New System.Drawing.Size(299, 21)
		Me.cmbAnalogType.TabIndex = 30
		Me.cmbAnalogType.TabStop = False
		Me.ToolTip1.SetToolTip(Me.cmbAnalogType, "Sets the type of radio data to edit if selected before reading radio")
		'
		'lblAnalogType
		'
		Me.lblAnalogType.AutoSize = True
		Me.lblAnalogType.BackColor = System.Drawing.SystemColors.Control
		Me.lblAnalogType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAnalogType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAnalogType.Location = New System.Drawing.Point(3, 4)
		Me.lblAnalogType.Name = "lblAnalogType"
		Me.lblAnalogType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAnalogType.Size = New System.Drawing.Size(39, 13)
		Me.lblAnalogType.TabIndex = 33
		Me.lblAnalogType.Text = "Model:"
		Me.ToolTip1.SetToolTip(Me.lblAnalogType, "sets the type of radio data to edit if selected before reading radio")
		'
		'lblAnalogCustID
		'
		Me.lblAnalogCustID.AutoSize = True
		Me.lblAnalogCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblAnalogCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAnalogCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAnalogCustID.Location = New System.Drawing.Point(6, 36)
		Me.lblAnalogCustID.Name = "lblAnalogCustID"
		Me.lblAnalogCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAnalogCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblAnalogCustID.TabIndex = 32
		Me.lblAnalogCustID.Text = "Customer ID:"
		Me.ToolTip1.SetToolTip(Me.lblAnalogCustID, "allows customer specific information to be stored in radio memory")
		'
		'LabelStatus2
		'
		Me.LabelStatus2.AutoSize = True
		Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus2.Location = New System.Drawing.Point(226, 22)
		Me.LabelStatus2.Name = "LabelStatus2"
		Me.LabelStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus2.Size = New System.Drawing.Size(119, 15)
		Me.LabelStatus2.TabIndex = 18
		Me.LabelStatus2.Text = "Programming Radio"
		'
		'LabelStatus
		'
		Me.LabelStatus.AutoSize = True
		Me.LabelStatus.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus.Location = New System.Drawing.Point(17, 19)
		Me.LabelStatus.Name = "LabelStatus"
		Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
		Me.LabelStatus.TabIndex = 16
		Me.LabelStatus.Text = "Programming Radio"
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(18, 67)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(592, 41)
		Me.ProgressBar1.TabIndex = 17
		'
		'rtbTerminal
		'
		Me.rtbTerminal.BackColor = System.Drawing.SystemColors.Window
		Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rtbTerminal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.rtbTerminal.Location = New System.Drawing.Point(3, 1119)
		Me.rtbTerminal.Name = "rtbTerminal"
		Me.rtbTerminal.Size = New System.Drawing.Size(626, 369)
		Me.rtbTerminal.TabIndex = 44
		Me.rtbTerminal.Text = ""
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Enabled = True
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = False
		'
		'lblBattSvrDelayTm
		'
		Me.lblBattSvrDelayTm.AccessibleName = ""
		Me.lblBattSvrDelayTm.AutoSize = True
		Me.lblBattSvrDelayTm.BackColor = System.Drawing.SystemColors.Control
		Me.lblBattSvrDelayTm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBattSvrDelayTm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBattSvrDelayTm.Location = New System.Drawing.Point(3, 32)
		Me.lblBattSvrDelayTm.Name = "lblBattSvrDelayTm"
		Me.lblBattSvrDelayTm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBattSvrDelayTm.Size = New System.Drawing.Size(127, 13)
		Me.lblBattSvrDelayTm.TabIndex = 41
		Me.lblBattSvrDelayTm.Text = "Power Saver Delay Time:"
		'
		'lblUOMBattSvrDelayTm
		'
		Me.lblUOMBattSvrDelayTm.AutoSize = True
		Me.lblUOMBattSvrDelayTm.BackColor = System.Drawing.SystemColors.Control
		Me.lblUOMBattSvrDelayTm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUOMBattSvrDelayTm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUOMBattSvrDelayTm.Location = New System.Drawing.Point(258, 33)
		Me.lblUOMBattSvrDelayTm.Name = "lblUOMBattSvrDelayTm"
		Me.lblUOMBattSvrDelayTm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUOMBattSvrDelayTm.Size = New System.Drawing.Size(24, 13)
		Me.lblUOMBattSvrDelayTm.TabIndex = 40
		Me.lblUOMBattSvrDelayTm.Text = "sec"
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
		InitializeComponentPart7()
	End Sub
#End Region
End Class
