' Handles serial traffic, voice message play and upload, firmware upgrade requests, loading of
' model capabilities, and the enabling and disabling of message and sensor settings on the main
' form. Play handlers call SendChar, which leaves the radio's reply in the shared Echo field, then
' look for "Playback Finished" in that reply. An upload sends a command, then pumps UI events
' while Timer1 collects serial bytes into S19MessageString and counts idle ticks in
' S19MessageDetection, and Timer2 animates a progress bar. When the reply ends, the text from its
' first "S3" onward is written to a file. The shared Reading flag makes some checkbox handlers
' skip the defaults they would otherwise write while data is being loaded.
Option Compare Text
Option Explicit On

#Region "Imports"
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Management
Imports System.Security.Permissions
#End Region

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Called by other Threads (PPC Comm)"



	''' <summary>
	''' sender is late-bound, so the control that raised the event gets keyboard focus as soon as
	''' the pointer rests on it.
	''' </summary>
	Private Sub rtb_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFreqHlp.MouseHover
		sender.Focus()
	End Sub

#End Region

#Region "Serial Port Receive Routine"

	''' <summary>
	''' Raised on a serial port worker thread, not on the UI thread. It reads only while the
	''' terminal option is checked and passes the received text to the UI thread through
	''' BeginInvoke. Each byte becomes one character through Chr, so no multi-byte decoding takes
	''' place.
	''' </summary>
	Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
		Dim nbytes As Integer
		Dim Chars As Integer = 0
		If mradioTerminal.Checked = True Then

			' nbytes stays 0 when the port is closed, so nothing is read.
			If SerialPort1.IsOpen Then
				nbytes = SerialPort1.BytesToRead

			End If
			If nbytes > 0 Then
				Chars = 0
				Dim i As Integer
				Dim NBX As Integer
				' BytesToRead is read again and may now be larger than nbytes. VB array bounds are
				' inclusive, so the buffer has NBX+1 elements and its last element stays unused.
				NBX = SerialPort1.BytesToRead
				Dim ByteBuffer(0 To NBX) As Byte
				SerialPort1.Read(ByteBuffer, 0, NBX)
				' Overwrites the shared Echo field with this batch only. For example, bytes 72 and
				' 105 give "Hi".
				Echo = Chr(ByteBuffer(0))
				For i = 1 To NBX - 1
					Echo &= Chr(ByteBuffer(i))

				Next

				' A local copy lets the lambda capture this batch's text. Otherwise a later
				' receive or a SendChar call could change Echo before the UI thread runs the
				' delegate.
				Dim Received As String = Echo
				' BeginInvoke queues the append without blocking the serial thread.
				Me.BeginInvoke(New Action(Sub() rtbTerminal.AppendText(Received)))

			End If

		End If

	End Sub

#End Region

#Region "Dead Procedures"

	''' <summary>
	''' Chains five steps: load the file into RadioData, push it to the form, pull the DMR form data
	''' back, build the output buffer, and save. A failure in either of the first two steps clears
	''' Reading and stops the chain.
	''' </summary>
	Private Sub OpenFileSaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenFileSaveAsToolStripMenuItem.Click
		' Clearing MyCancel first keeps a leftover True from an earlier operation from hiding the
		' error message.
		MyCancel = False
		If RecallRadioData() = False Then
			If MyCancel = False Then
				MsgBox("Error reading data file...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "File System Error")
			End If
			Reading = False
			Exit Sub
		End If
		If CommitRadioData2FormData("") = False Then
			MsgBox("Error loading form data...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Form System Error")
			Reading = False
			Exit Sub
		End If
		If CommitDMRFormData2RadioData() = True Then


			' If RadioDataToOutbuf returns False, nothing is saved and no message is shown.
			If RadioDataToOutbuf(RadioData, RadioType, ModelName, firmwareRev, MemMapId) = True Then
				If saveRadioData() = False Then
					MsgBox("Error saving data file...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "File System Error")
				End If
			End If

		Else
			MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
		End If
	End Sub

	Private Sub chkDigitalChan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbNXDN_DMR_TX.Click
		' Undoes the selection when DigitalBoard is False, so digital transmit stays unchecked on
		' radios without the board.
		If (rbNXDN_DMR_TX.Checked = True) And (DigitalBoard = False) Then
			MsgBox("The digital board is either not present or" + vbCrLf + "not working! Digital tuning is not possible!", MsgBoxStyle.Critical, "Bad or Missing Digital Board!")
			rbNXDN_DMR_TX.Checked = False
		End If
	End Sub

	''' <summary>
	''' Has no Handles clause and acts on the controls of Hold. An index above 51 enables the decode
	''' polarity box. Any lower index clears and disables it, for example 52 enables it and 10
	''' clears it.
	''' </summary>
	Private Sub cmbRxScc_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs)
		If Hold.cmbRxScc.SelectedIndex > 51 Then
			Hold.chkQCDecodePol.Enabled = True
			Hold.lblUOMRxScc.Enabled = False
		Else
			Hold.chkQCDecodePol.CheckState = CheckState.Unchecked
			Hold.chkQCDecodePol.Enabled = False
			Hold.lblUOMRxScc.Enabled = True
		End If
	End Sub

	Private Sub cmdAnalogFreqTone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnalogFreqTone.Click

		frmAnalogConvChan.ShowDialog()
	End Sub

	Private Sub cmdDMRFreqTone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDMRFreqTone.Click
		frmDMRConvChnl.ShowDialog()
	End Sub

	''' <summary>
	''' Copies the capabilities of RadioList(SearchResult) into shared fields, so SearchResult must
	''' point at a valid entry beforehand. The function always returns True.
	''' </summary>
	Function ModelProperties() As Boolean

		ModelProperties = True
		' A Band value of 1 marks the model as VHF. Any other value is treated as UHF.
		VHFmodel = IIf(RadioList(SearchResult).Band = 1, True, False)


		BaseStation = RadioList(SearchResult).Base
		CallBox = RadioList(SearchResult).CallBox
		RadioType = RadioList(SearchResult).RadioType
		MemMapId = RadioList(SearchResult).MemMapId
		' PotSteps is fixed at 255 whatever the list entry holds.
		PotSteps = 255
		EepromBytes = RadioList(SearchResult).EepromBytes
		ProcType = RadioList(SearchResult).ProcType
		Compand = RadioList(SearchResult).Compand
		PWR_adj = RadioList(SearchResult).PWR_adj
		N_Table_Freqs = RadioList(SearchResult).NFreqTable
		MaxChans = RadioList(SearchResult).MaxChan
		DTMFEncode = RadioList(SearchResult).DTMF_Enc
		SelCallEncode = RadioList(SearchResult).SelCall_Enc
		TwoToneEncode = RadioList(SearchResult).TwoTone_Enc
		TwoToneDecode = RadioList(SearchResult).TwoTone_Dec
		ScanChan = RadioList(SearchResult).ScanChan
		Zfixed = RadioList(SearchResult).Zfixed
		NChanfixed = RadioList(SearchResult).NChanfixed
		FamilyType = RadioList(SearchResult).FamilyType
		ListenInEn = RadioList(SearchResult).ListenInEnab
		MessagesEN = RadioList(SearchResult).Messages
		Analog_Model = RadioList(SearchResult).Analog
		NXDN_model = RadioList(SearchResult).NXDN
		DMR_model = RadioList(SearchResult).DMR
		SevenSerEn = RadioList(SearchResult).SevenSerEn
		WidebandEn = RadioList(SearchResult).WidebandEn

		' Both flags are forced to False, so the CAN and MURS branches below are skipped. VHF
		' models get the long general table and UHF models get indices 9 through 122.
		CAN = False ' canadian models don't need all the extra bands for commercial
		MURS = False  ' for the murs models only the decimal points are programable and 25khz b/w is allowed

		'Set up the frequency table specifics
		If VHFmodel Then
			If CAN Then ' canadian models don't need all the extra bands for commercial
				VHF_Freq_Table = {1, 2}
			ElseIf MURS = True Then ' for the murs models only the decimal points are programable and 25khz b/w is allowed
				VHF_Freq_Table = {1, 2, 19, 20, 21, 22, 23}
			Else
				' These are band indices for Init_Freq_Table_NB2. Only the table for the model's
				' own band is assigned; the other keeps its earlier contents.
				VHF_Freq_Table = {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}
			End If
		Else
			If CAN Then ' canadian models don't need all the extra bands for commercial
				UHF_Freq_Table = {1, 2}
			Else
				UHF_Freq_Table = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 121, 122}
			End If
		End If
		' Call function to blot out the unallowable bands
		Init_Freq_Table_NB2()

		Return ModelProperties

	End Function

#End Region

#Region "Voice Message Member Functions"


	''' <summary>
	''' Lets the user pick a voice message S-record or hex file, then passes it to
	''' Process_srec_for_AT25 with "0".
	''' </summary>
	Private Sub btnProgAT25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgAT25.Click
		Dim fn As String
		Dim msg As String

		' The second assignment below replaces this one, so the folder browser ends up at the
		' process's current directory.
		path = My.Application.Info.DirectoryPath
		FolderBrowserDialog1.SelectedPath = path

		'-- Find out where .exe is being executed
		FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.CurrentDirectory

		openFileDialog1.Filter = "Voice Message Files (*.s19)|*.s19|Voice " & "Message Files (*.srec)|*.srec|Voice Message Files (*.hex)|*.hex"
		openFileDialog1.FilterIndex = 1

		' Seeds the initial directory only on first use. After that, both dialogs share the last
		' folder chosen.
		If openFileDialog1.InitialDirectory = "" Then
			If SaveFileDialog1.InitialDirectory = "" Then
				SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
				openFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
			Else
				openFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
			End If
		End If

		If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

			' Remembers the chosen folder for both the open and save dialogs.
			SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(openFileDialog1.FileName)
			openFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(openFileDialog1.FileName)
			' Runs the group ID checkbox handler directly, with empty event arguments, before the
			' file is processed.
			Call chkMessage2GroupID_CheckedChanged(chkMessage2GroupID, New System.EventArgs())

			VoiceFilename = openFileDialog1.FileName
			Call Process_srec_for_AT25(VoiceFilename, "0")

			Me.Cursor = Cursors.Default
		End If

    End Sub

#End Region

#Region "Firmware Update"

	Private Sub tsmSubBoard_Firmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNXDN_Firmware.Click, tsmDMR_Firmware.Click
		UpgradePICFirmware()

	End Sub

	Private Sub btnFlashPIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlashPIC.Click
		UpgradePICFirmware()
	End Sub

	''' <summary>
	''' Shared by both firmware menu items and the flash button. ListenForModel must detect the
	''' radio before UpgradeDsPIC33F is called. If it doesn't, the form, cursor and menus are
	''' restored and the method stops.
	''' </summary>
	Private Sub UpgradePICFirmware()

		Dim Model As Byte
		Dim Version As Single
		Dim Family As Integer
		If ListenForModel(Model, ModelName, Version, Family) = False Then
			Beep()
			MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
			Me.Show()
			Me.Cursor = Cursors.Default
			EnableMenus("")
			Exit Sub
		End If

		' The status bar, menus and cursor are reset after the upgrade call returns.
		Call UpgradeDsPIC33F("")

		ResetStatusBar()
		EnableMenus("")
		Me.Cursor = Cursors.Default
	End Sub

#End Region

	Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
		' Sends "*00" followed by CR LF; the reply goes into Echo.
		Call SendChar("*00" & vbCr & vbLf, 4, 1, Echo)
		Me.Cursor = Cursors.Default

	End Sub

    ''' <summary>
    ''' Every message Save button leads to the same mEdit_Click with mEditMessages.
    ''' </summary>
    Private Sub btnSensorClosedSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSensorClosedSave.Click
        Call mEdit_Click(mEditMessages, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' The play handlers differ only in their command: *611 and *612 for the two sensor messages,
    ''' *613 to *616 for messages 1 to 4. Each passes 24 and 47 to SendChar.
    ''' </summary>
    Private Sub cmdSensorClosedPlay_Click(sender As System.Object, e As System.EventArgs) Handles cmdSensorClosedPlay.Click, cmdPlaySensorOnMsg.Click
        HideStatusBar()
        UpdateStatusBarText("Playing Message. Please Wait.", "")


        Call SendChar("*611", 24, 47, Echo)
		ResetStatusBar()
		Me.Cursor = Cursors.Default
		' InStr returns 0 when the text is missing, and 0 equals False here. So the warning
		' appears only when "Playback Finished" is absent from Echo; any found position counts as
		' success.
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If

	End Sub

	''' <summary>
	''' Upload commands *621 to *626 match play commands *611 to *616 slot for slot.
	''' </summary>
	Private Sub btnSensorClosedUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSensorClosedUpload.Click
		uploadMessage("*621")
	End Sub

	Private Sub cmdSensorOpenedSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSensorOpenedSave.Click
		Call mEdit_Click(mEditMessages, New System.EventArgs())

	End Sub

	Private Sub cmdSensorOpenedPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSensorOpenedPlay.Click, cmdPlaySensorOffMsg.Click
		HideStatusBar()
		UpdateStatusBarText("Playing Message. Please Wait.", "")


		Call SendChar("*612", 24, 47, Echo)
		ResetStatusBar()
		Me.Cursor = Cursors.Default
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If
	End Sub

	Private Sub cmdSensorOpenedUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSensorOpenedUpload.Click
		uploadMessage("*622")
	End Sub

	Private Sub cmdMessage1Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage1Save.Click
		Call mEdit_Click(mEditMessages, New System.EventArgs())

	End Sub

	Private Sub cmdMessage1Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage1Play.Click
		HideStatusBar()
		UpdateStatusBarText("Playing Message. Please Wait.", "")


		Call SendChar("*613", 24, 47, Echo)
		ResetStatusBar()
		Me.Cursor = Cursors.Default
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If
	End Sub

	Private Sub cmdMessage1Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage1Upload.Click
		uploadMessage("*623")
	End Sub

	Private Sub cmdMessage2Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage2Save.Click
		Call mEdit_Click(mEditMessages, New System.EventArgs())

	End Sub

	Private Sub cmdMessage2Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage2Play.Click
		HideStatusBar()
		UpdateStatusBarText("Playing Message. Please Wait.", "")


		Call SendChar("*614", 24, 47, Echo)
		ResetStatusBar()
		Me.Cursor = Cursors.Default
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If
	End Sub

	Private Sub cmdMessage2Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage2Upload.Click
		uploadMessage("*624")
	End Sub

	Private Sub cmdMessage3Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage3Save.Click
		Call mEdit_Click(mEditMessages, New System.EventArgs())

	End Sub

	Private Sub cmdMessage3Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage3Play.Click
        HideStatusBar()

        UpdateStatusBarText("Playing Message. Please Wait.", "")

		Call SendChar("*615", 24, 47, Echo)
		ResetStatusBar()
		Me.Cursor = Cursors.Default
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If
	End Sub

	Private Sub cmdMessage3Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage3Upload.Click
		uploadMessage("*625")
	End Sub

	Private Sub cmdMessage4Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage4Save.Click
		Call mEdit_Click(mEditMessages, New System.EventArgs())

	End Sub

	Private Sub cmdMessage4Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage4Play.Click
        HideStatusBar()
        UpdateStatusBarText("Playing Message. Please Wait.", "")


        Call SendChar("*616", 24, 47, Echo)
        ResetStatusBar()
		Me.Cursor = Cursors.Default
		If InStr(Echo, "Playback Finished", CompareMethod.Text) = False Then
			MsgBox("Message did not Play")
		End If
	End Sub

	Private Sub cmdMessage4Upload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMessage4Upload.Click
		uploadMessage("*626")
	End Sub


	''' <summary>
	''' Sends Out and saves the radio's S-record reply to the file the user chose. With the port
	''' closed, the detection count is set to 100, the wait ends at once, and the file is written
	''' with whatever S19MessageString holds.
	''' </summary>
	Sub uploadMessage(ByVal Out As String)
		Me.Refresh()

		SaveFileDialog1.Filter = "Radio Message Files (*.S19)|*.S19"
		SaveFileDialog1.FilterIndex = 2

		If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

			S19MessageString = ""
			' S19MessageDetection counts Timer1 ticks that found no bytes, and the loop below
			' waits for it to reach 2.
			S19MessageDetection = 0
			If SerialPort1.IsOpen Then
				' Polls every 100 ms. Arriving data does not reset the count, so the wait ends
				' after any two empty polls, whether or not they are consecutive.
				Timer1.Interval = 100
				Timer1.Enabled = True
			End If
			Timer2.Enabled = True
			If SerialPort1.IsOpen Then
				' Discards stale buffered bytes, so the captured text starts with the reply to
				' Out.
				SerialPort1.DiscardInBuffer()
				SerialPort1.DiscardOutBuffer()
				SerialPort1.Write(Out)
			Else
				S19MessageDetection = 100
			End If
			' Disables the main tabs while events are pumped, so the user can't start another
			' command during the wait.
			tcMain.Enabled = False

			' DoEvents keeps the message loop running, so the Timer1 and Timer2 Tick events can
			' fire on this same UI thread.
			While S19MessageDetection < 2
				Application.DoEvents()
			End While
			tcMain.Enabled = True
			' Keeps the text from the first "S3" onward. For "OK" CR LF "S3…", InStr gives 5, so
			' Right keeps Len-5+1 characters, starting at the S3. With no S3, InStr gives 0, Right
			' asks for Len+1 characters, and the whole string is kept.
			S19MessageString = Strings.Right(S19MessageString, Len(S19MessageString) - InStr(S19MessageString, "S3", CompareMethod.Text) + 1)
			Timer1.Enabled = False
			Timer2.Enabled = False
			Dim FileNum As Short
			Dim FileName As String
			FileName = SaveFileDialog1.FileName
			' FreeFile returns an unused file number, and Print writes the collected text
			' unchanged.
			FileNum = FreeFile()
			FileOpen(FileNum, FileName, OpenMode.Output)
			Print(FileNum, S19MessageString)
			FileClose(FileNum)
		End If
		Me.Cursor = Cursors.Default
	End Sub


	''' <summary>
	''' A Forms timer, so it runs on the UI thread during the DoEvents loop. It appends whatever
	''' bytes are waiting to S19MessageString. A closed port sets the count to 100 to end the wait.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


		Dim NBX As Integer
		Dim Chars As Integer
		Dim Test As String
		If SerialPort1.IsOpen = False Then
			S19MessageDetection = 100
			Exit Sub
		End If

		NBX = SerialPort1.BytesToRead

		If NBX = 0 Then
			S19MessageDetection = S19MessageDetection + 1

			Exit Sub
		End If

		Test = ""

		' ByteBuffer2 is a shared field resized on every tick with one spare element.
		ReDim ByteBuffer2(0 To NBX)
		SerialPort1.Read(ByteBuffer2, 0, NBX)
		' Maps each byte to one character, as the receive handler does.
		For i As Integer = 0 To NBX - 1
			Test = Test & Chr(ByteBuffer2(i))
		Next
		S19MessageString = S19MessageString & Test


	End Sub

	''' <summary>
	''' While enabled, advances the save dialog's progress bar one step per tick and wraps it to 1
	''' on reaching 99, for example 98, 99, 1.
	''' </summary>
	Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		With diaDotSndSave
			.ProgressBar1.Value = .ProgressBar1.Value + 1
			If .ProgressBar1.Value >= 99 Then
				.ProgressBar1.Value = 1
			End If
			.Refresh()
		End With

	End Sub


	Private Sub chkRelayOp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRelayOp.CheckedChanged
		' sender is late-bound, so .checked is resolved at run time against whichever checkbox
		' raised the event.
		If sender.checked = True Then
			lblMinimumRelayTime.Enabled = True
			rtbMinimumRelayTime.Enabled = True
			lblUOMMinimumRelayTime.Enabled = True
		Else
			lblMinimumRelayTime.Enabled = False
			rtbMinimumRelayTime.Enabled = False
			lblUOMMinimumRelayTime.Enabled = False
		End If
	End Sub


	Private Sub chkSensorOnMsgEn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSensorOnMsgEn.CheckedChanged
		' Stores the new state in RadioData.UserPrefs before enabling or disabling the record and
		' play buttons.
		RadioData.UserPrefs.SensorOnMsgEn = IIf(chkSensorOnMsgEn.CheckState = CheckState.Checked, True, False)

		If sender.checked = True Then
			cmdRecSensorOnMsg.Enabled = True
			cmdPlaySensorOnMsg.Enabled = True
		Else
			cmdRecSensorOnMsg.Enabled = False
			cmdPlaySensorOnMsg.Enabled = False
		End If
	End Sub

	Private Sub chkSensorOffMsgEn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSensorOffMsgEn.CheckedChanged
		RadioData.UserPrefs.SensorOffMsgEn = IIf(chkSensorOffMsgEn.CheckState = CheckState.Checked, True, False)

		If sender.checked = True Then
			cmdRecSensorOffMsg.Enabled = True
			cmdPlaySensorOffMsg.Enabled = True
		Else
			cmdRecSensorOffMsg.Enabled = False
			cmdPlaySensorOffMsg.Enabled = False
		End If
	End Sub


	''' <summary>
	''' Shared by both sensor record buttons. The clicked button is passed to diaRecMsg.LoadForm
	''' after the message text and title fields are set.
	''' </summary>
	Private Sub cmdRecSensorMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecSensorOffMsg.Click, cmdRecSensorOnMsg.Click
		msgtext = "No message was programmed."
		msgtitle = "NO MESSAGE PROGRAMMED!"
		diaRecMsg.LoadForm(sender)
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub chkBatterySaverEn_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBatterySaverEn.Click
        If (chkBatterySaverEn.CheckState = CheckState.Checked) Then
            pnlBattSaver.Enabled = True
        Else
            pnlBattSaver.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Divides 3,000,000 by Tone and truncates to one decimal. For example, 2000 gives "1500" and 7
    ''' gives "428571.4". The decimal separator follows the current culture.
    ''' </summary>
    Public Function Conv2ToneFreq(ByVal Tone As Single) As String

        Conv2ToneFreq = (Math.Truncate((3000000 / Tone * 10)) / 10).ToString
    End Function


	Private Sub chkMessage_1_En_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMessage_1_En.CheckedChanged

		' While data is loading, only the panels follow the checkbox and the stored squelch type
		' is left alone.
		If Reading = True Then
			If chkMessage_1_En.Checked Then
				tlpMessage1.Enabled = True
				tlpMessage1_c.Enabled = True
			Else
				tlpMessage1.Enabled = False
				tlpMessage1_c.Enabled = False
			End If
		Else
			If chkMessage_1_En.Checked Then
				tlpMessage1.Enabled = True
				tlpMessage1_c.Enabled = True
				' Setting index 1 and then 0 makes SelectedIndexChanged fire for index 0 even when
				' 0 was already selected, so the unit ID and color code controls refresh.
				cbMessage1SqType.SelectedIndex = 1
				cbMessage1SqType.SelectedIndex = 0
			Else
				tlpMessage1.Enabled = False
				tlpMessage1_c.Enabled = False
				' Unchecking selects index 0, then blanks the displayed text.
				cbMessage1SqType.SelectedIndex = 0
				cbMessage1SqType.Text = ""
			End If
		End If

	End Sub

	''' <summary>
	''' Index 0 enables only the color code and clears the group ID option. Index 1 enables unit ID
	''' and group ID but not the color code. Index 2 enables all three. Any other index, such as -1,
	''' changes nothing. The Object comparisons are resolved late.
	''' </summary>
	Private Sub cbMessage1SqType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMessage1SqType.SelectedIndexChanged

		Dim HexString As Object = sender.selectedindex
		If HexString = 0 Then
			rtbMessage1UnitID.Enabled = False
			lblMessage1UnitID.Enabled = False
			cmbMessage1_ColorCode.Enabled = True
			lblMessage1_ColorCode.Enabled = True
			rtbMessage1GroupID.Enabled = False
			chkMessage1GroupID.Enabled = False
			chkMessage1GroupID.Checked = False

		ElseIf HexString = 1 Then
			lblMessage1UnitID.Enabled = True
			rtbMessage1UnitID.Enabled = True
			lblMessage1_ColorCode.Enabled = False
			cmbMessage1_ColorCode.Enabled = False
			chkMessage1GroupID.Enabled = True

		ElseIf HexString = 2 Then
			rtbMessage1UnitID.Enabled = True
			lblMessage1UnitID.Enabled = True
			cmbMessage1_ColorCode.Enabled = True
			lblMessage1_ColorCode.Enabled = True
			chkMessage1GroupID.Enabled = True
		End If
	End Sub


	Private Sub chkMessage1GroupID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMessage1GroupID.CheckedChanged

		' Skipped during loading, so loaded group IDs are not replaced by the default text.
		If Reading Then Exit Sub

		' Checking sets the text to "All Call" and unchecking sets it to "0".
		If chkMessage1GroupID.Checked Then
			rtbMessage1GroupID.Enabled = True
			rtbMessage1GroupID.Text = "All Call"
		Else
			rtbMessage1GroupID.Enabled = False
			rtbMessage1GroupID.Text = "0"
		End If
		' Alignment is set again after the text has been replaced.
		rtbMessage1GroupID.SelectionAlignment = HorizontalAlignment.Center
	End Sub


End Class
