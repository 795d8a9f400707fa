' Declares the main window's menus, status and terminal display, printing dialogs and a set of
' tuning panels as fields of the designer-generated partial form, along with state flags and
' Windows shell declarations grouped under the USB-handling region. Each tuning panel follows one
' pattern: an outer panel with a caption label and an inner panel of radio buttons, value boxes, a
' horizontal scroll bar and tune, save or cancel buttons. Option Compare Text makes every string
' comparison in this file ignore case, so "ABC" = "abc" is True here.
Option Compare Text

Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports LM_PCPS.ReadWrite
Imports Microsoft.Win32
Imports Console = System.Console

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard designer field for the container of non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events, and Friend
    ''' exposes each control to the rest of the assembly.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mfileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mfileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mFile_3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mfilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mFile_5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mfileQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuRadio_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mradioProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mRadio_3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmradioFirmware As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mRadioID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mTuneRadio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelStatus2 As Label
    Friend WithEvents LabelStatus As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblDMRType As Label
    Friend WithEvents lblDMRCustID As Label
    Friend WithEvents rtbTerminal As RichTextBox
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents mFrequency_Table As ToolStripMenuItem
    Friend WithEvents mEdit_Frequency As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    ''' <summary>
    ''' PrintDialog1, PrintPreviewDialog1 and PageSetupDialog1 act on whatever PrintDocument is
    ''' assigned to their Document property; printed content comes from the document's PrintPage
    ''' event.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents mfilePageSetup As ToolStripMenuItem
    Friend WithEvents mfilePrintPreview As ToolStripMenuItem
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents AutoRead As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents lblBattSvrSleepTm As Label
    Friend WithEvents LblUOMBattSvrSleepTm As Label
    Friend WithEvents cmdAnalogFreqTone As Button
    Friend WithEvents mEditMessages As ToolStripMenuItem
    Friend WithEvents pnlDMRType As Panel
    Friend WithEvents rtbDMRCustID As RichTextBox
    Friend WithEvents rtbBattSvrSleepTm As RichTextBox
    Friend WithEvents pnlStatus As Panel
    Friend WithEvents lblComStatus As Label
    ''' <summary>
    ''' A FlowLayoutPanel places its children one after another and wraps them, so showing or hiding
    ''' a child panel moves the panels that follow it.
    ''' </summary>
    Friend WithEvents flpMain As FlowLayoutPanel
    Friend WithEvents pnlMain_DMR As Panel
    Friend WithEvents pnlStatus2 As Panel
    Friend WithEvents pnlTune As Panel
    Friend WithEvents lblSelect As Label
    Friend WithEvents flpSelect As FlowLayoutPanel
    Friend WithEvents pnlSelect As Panel
    Friend WithEvents cmdDTMF As Button
    Friend WithEvents cmdFreq As Button
    Friend WithEvents cmdTone As Button
    Friend WithEvents cmdExit As Button
    Friend WithEvents cmdPower As Button
    Friend WithEvents cmdDev As Button
    Friend WithEvents cmdModBal As Button
    Friend WithEvents cmdUser As Button
    Friend WithEvents cmdReset As Button
    Friend WithEvents rtbFreq As RichTextBox
    ''' <summary>
    ''' RadioButtons that share a parent container check exclusively in Windows Forms, so which
    ''' option buttons exclude each other depends on how the designer parents them in these inner
    ''' panels.
    ''' </summary>
    Friend WithEvents pnl2Tone As Panel
    Friend WithEvents lbl2Tone As Label
    Friend WithEvents pnl2Tone2 As Panel
    ''' <summary>
    ''' The _OptSelect suffixes group by panel: 30 to 36 in the two-tone panel, 20 to 23 for power,
    ''' 10 to 13 for deviation, 4 and 5 for tone, and 1 for frequency.
    ''' </summary>
    Friend WithEvents _OptSelect_30 As RadioButton
    Friend WithEvents rtb2toneWBDev As RichTextBox
    Friend WithEvents _OptSelect_36 As RadioButton
    Friend WithEvents rtbDTMFDevHelp As RichTextBox
    ''' <summary>
    ''' When the user drags an HScrollBar, Value reaches only Maximum minus LargeChange plus one;
    ''' with Minimum 0, Maximum 100 and LargeChange 10 the top is 91. Code can still set Value
    ''' anywhere from Minimum to Maximum.
    ''' </summary>
    Friend WithEvents _hsbAdjust_7 As HScrollBar
    Friend WithEvents rtb2toneNBDev As RichTextBox
    Friend WithEvents _OptSelect_35 As RadioButton
    Friend WithEvents cmdCancel_7 As Button
    Friend WithEvents rtbDTMFOffTime As RichTextBox
    Friend WithEvents rtbDTMFOnTime As RichTextBox
    Friend WithEvents _OptSelect_34 As RadioButton
    Friend WithEvents rtbDTMFStartDly As RichTextBox
    Friend WithEvents _cmdTune_7 As Button
    Friend WithEvents rtb2ToneStartDly As RichTextBox
    Friend WithEvents _OptSelect_31 As RadioButton
    Friend WithEvents rtbSidetoneLvl As RichTextBox
    Friend WithEvents _OptSelect_33 As RadioButton
    Friend WithEvents _OptSelect_32 As RadioButton
    Friend WithEvents _lblFreq_0 As Label
    Friend WithEvents pnlPower As Panel
    Friend WithEvents lblPower As Label
    Friend WithEvents pnlPower2 As Panel
    Friend WithEvents rtbHighPwrBal As RichTextBox
    Friend WithEvents _OptSelect_21 As RadioButton
    Friend WithEvents rtbLowPwrBal As RichTextBox
    Friend WithEvents rtbHighPwr As RichTextBox
    Friend WithEvents _OptSelect_22 As RadioButton
    Friend WithEvents _OptSelect_23 As RadioButton
    Friend WithEvents rtbPowerHelp As RichTextBox
    Friend WithEvents _OptSelect_20 As RadioButton
    Friend WithEvents cmdCancel_5 As Button
    Friend WithEvents rtbLowPwr As RichTextBox
    Friend WithEvents _cmdSave_5 As Button
    Friend WithEvents _hsbAdjust_5 As HScrollBar
    Friend WithEvents _cmdTune_5 As Button
    Friend WithEvents _lbl2_1 As Label
    Friend WithEvents pnlDev As Panel
    Friend WithEvents lblDev As Label
    Friend WithEvents pnlDev2 As Panel
    Friend WithEvents _OptSelect_10 As RadioButton
    Friend WithEvents rtbVoiceQCWB As RichTextBox
    Friend WithEvents rtbVoiceWB As RichTextBox
    Friend WithEvents rtbDigitalDev As RichTextBox
    Friend WithEvents _OptSelect_11 As RadioButton
    Friend WithEvents rtbVoiceQCNB As RichTextBox
    Friend WithEvents rtbVoiceDevHelp As RichTextBox
    Friend WithEvents rtbVoiceNB As RichTextBox
    Friend WithEvents cmdCancel_4 As Button
    Friend WithEvents _OptSelect_13 As RadioButton
    Friend WithEvents rbDigitalDev As RadioButton
    Friend WithEvents _cmdSave_4 As Button
    Friend WithEvents _hsbAdjust_4 As HScrollBar
    Friend WithEvents _OptSelect_12 As RadioButton
    Friend WithEvents _cmdTune_4 As Button
    Friend WithEvents lblCustID As Label
    Friend WithEvents pnlTone As Panel
    Friend WithEvents lblTone As Label
    Friend WithEvents pnlTone2 As Panel
    Friend WithEvents rtbQCDevWB As RichTextBox
    Friend WithEvents _OptSelect_4 As RadioButton
    Friend WithEvents rtbQCDevNB As RichTextBox
    Friend WithEvents rtbQCDevHlp As RichTextBox
    Friend WithEvents cmdCancel_3 As Button
    Friend WithEvents _cmdTune_3 As Button
    Friend WithEvents _cmdSave_3 As Button
    Friend WithEvents _OptSelect_5 As RadioButton
    Friend WithEvents pnlFreq As Panel
    Friend WithEvents lblFreq As Label
    Friend WithEvents pnlFreq2 As Panel
    Friend WithEvents _cmdTune_1 As Button
    Friend WithEvents rtbDigFreqAdj As RichTextBox
    Friend WithEvents rbDigFreqAdj As RadioButton
    Friend WithEvents rtbFreqAdj As RichTextBox
    Friend WithEvents _OptSelect_1 As RadioButton
    Friend WithEvents cmdCancel_1 As Button
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmGlobalOpt As ToolStripMenuItem
    Friend WithEvents tsmLive As ToolStripMenuItem
    Friend WithEvents tsmSenseClosed As ToolStripMenuItem
    Friend WithEvents tsmSenseOpened As ToolStripMenuItem
    Friend WithEvents tsmMessage1 As ToolStripMenuItem
    Friend WithEvents tsmMessage2 As ToolStripMenuItem
    Friend WithEvents tsmMessage3 As ToolStripMenuItem
    Friend WithEvents tsmMessage4 As ToolStripMenuItem
    Friend WithEvents lblSenseOpenedPA_UOM As Label
    Friend WithEvents lblMinimumRelayTimeUOM As Label
    Friend WithEvents lblLivePA_UOM As Label
    Friend WithEvents lblLiveReplayDelayUOM As Label
    Friend WithEvents lblSenseClosedPA_UOM As Label
    Friend WithEvents lblSenseClosedReplayDelayUOM As Label
    Friend WithEvents lblSenseOpenedReplayDelayUOM As Label
    Friend WithEvents lblMessage1PA_UOM As Label
    Friend WithEvents lblMessage1ReplayDelayUOM As Label
    Friend WithEvents lblMessage2PA_UOM As Label
    Friend WithEvents lblMessage2ReplayDelayUOM As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lblMessage3ReplayDelayUOM As Label
    Friend WithEvents lblMessage4ReplayDelayUOM As Label
    Friend WithEvents Label23 As Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 while nothing is selected, so code that reads these
    ''' boxes must handle that case.
    ''' </summary>
    Friend WithEvents cmbLiveColorCode As ComboBox
    Friend WithEvents lblLiveSQtype As Label
    Friend WithEvents lblLiveUnitID As Label
    Friend WithEvents cmbLiveSQtype As ComboBox
    Friend WithEvents lblLiveColorCode As Label
    Friend WithEvents rtbLiveUnitID As RichTextBox
    Friend WithEvents btnProgAT25 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rtbBoardSerNumb As RichTextBox

#Region "Code to handle USB Disconnect/Reconnect"

    ''' <summary>
    ''' True until a read or an opened file has given the model; while it is, connecting a radio
    ''' leaves Radio > Program off.
    ''' </summary>
    Private WaitForModel As Boolean = True

    'BEGIN CODE FOR HANDLING USB DISCONNECT

    Private loading As Boolean
    ''' <summary>
    ''' Declared Short, so an Integer index greater than 32767 stored here raises an
    ''' OverflowException on conversion; -1 fits.
    ''' </summary>
    Private cmbTypeLastIndex As Short

    Private InProcess As Boolean
    ''' <summary>
    ''' Declared without New, so it stays Nothing until code assigns a thread to it.
    ''' </summary>
    Private Thread As Thread
    ''' <summary>
    ''' A plain variable with no initializer rather than a constant, so it holds 0 until code
    ''' assigns it; Dim at class level makes it Private.
    ''' </summary>
    Dim WM_DEVICECHANGE As Integer

    ''' <summary>
    ''' A Declare statement with no Ansi or Unicode modifier marshals its strings as ANSI, which
    ''' matches the ShellExecuteA entry point. A return value greater than 32 means success, and any
    ''' value of 32 or less is one of the error codes below.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpszOp As String, ByVal lpszFile As String, ByVal lpszParams As String, ByVal lpszDir As String, ByVal FsShowCmd As Integer) As Integer
    ''' <summary>
    ''' Returns the desktop window's handle, which can be passed as the owner hWnd to ShellExecute.
    ''' </summary>
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer
    ''' <summary>
    ''' Passed as FsShowCmd to open the launched window at its normal size and position.
    ''' </summary>
    Private Const SW_SHOWNORMAL As Short = 1
    ''' <summary>
    ''' Error codes that ShellExecute returns in place of a handle; for example, a result of 2 means
    ''' the file was not found and 3 means the path was not found.
    ''' </summary>
    Private Const SE_ERR_FNF As Short = 2
    Private Const SE_ERR_PNF As Short = 3
    Private Const SE_ERR_ACCESSDENIED As Short = 5
    Private Const SE_ERR_OOM As Short = 8
    ''' <summary>
    ''' Its value of 32 still counts as failure, because success requires a result strictly greater
    ''' than 32.
    ''' </summary>
    Private Const SE_ERR_DLLNOTFOUND As Short = 32
    Private Const SE_ERR_SHARE As Short = 26
    Private Const SE_ERR_ASSOCINCOMPLETE As Short = 27
    Private Const SE_ERR_DDETIMEOUT As Short = 28
    Private Const SE_ERR_DDEFAIL As Short = 29
    Private Const SE_ERR_DDEBUSY As Short = 30
    ''' <summary>
    ''' Returned when no application is associated with the file's extension; 27 means the
    ''' association exists but is incomplete.
    ''' </summary>
    Private Const SE_ERR_NOASSOC As Short = 31
    ''' <summary>
    ''' Returned when the file to run is not a valid executable image.
    ''' </summary>
    Private Const ERROR_BAD_FORMAT As Short = 11

#End Region

End Class
