' Lets the user set the voice message retry count and record, program and play back voice messages
' on a connected radio. On load the status bar is hidden, microphone mode is selected and
' LoadMessageData fills the retry box and labels before showing the form; the Done button writes
' the retry count back to RadioData.UserPrefs and closes. In sound mode a record button rewrites
' an S-record audio file to a per-slot address in voice.txt (SetAddress) before the
' Process_srec_for_AT25 routines send it; in microphone mode recording goes through diaRecMsg. The
' retry box handlers share OldValue and MyLength, so Enter, KeyDown, KeyPress and Leave depend on
' running in that order. With Option Compare Text every string comparison here ignores case, so
' ".srec" and ".hex" extensions also match.
Option Compare Text
#Region "Imports"
Imports System.IO
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class frmMessages

    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        ' The form is disposed even when saving fails, so an unsaved retry count is lost after the
        ' message box. Closing disposes it (FormClosed): under Mono a dialog disposed inside its
        ' own loop leaves the main form disabled.
        If CommitMessageFormData() = False Then
            MsgBox("Error saving form data...", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Form System Error")
        End If
        Me.Close()
    End Sub

    Private Sub frmMessages_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' F1 runs the main form's tsmDMR_Series menu item through PerformClick, so that item's Click
    ''' handler runs as if it were chosen from the menu.
    ''' </summary>
    Private Sub frmMessages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyValue = Keys.F1 Then
            frmMain.tsmDMR_Series.PerformClick()
        ElseIf e.Alt And (e.KeyValue = Keys.F4) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' ModeSelect_Click runs after rbMic is checked, so the all-record button and its label start
    ''' disabled before any data is loaded.
    ''' </summary>
    Private Sub frmMessages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call HideStatusBar()
        rbMic.Checked = True
        Call ModeSelect_Click(New Object(), New System.EventArgs())
        LoadMessageData()
    End Sub

    ''' <summary>
    ''' ModeSelect_Click ignores its sender and reads only rbSnd.Checked. Because it runs after
    ''' LoadMessageFormData, sound mode turns cmdSndSave back on even when Set_Screen has just
    ''' disabled it.
    ''' </summary>
    Public Sub LoadMessageData()
        Dim ttipStr9 As String
        ttipStr9 = "Input the number of times the message will repeat.(0-5 times)"
        ToolTip1.SetToolTip(rtbRetrys, ttipStr9)
        Call LoadMessageFormData()
        Call ModeSelect_Click(rbMic, New System.EventArgs())
        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & RTrim$(RadioData.UserPrefs.EECust)
        Me.Show()
    End Sub
    ''' <summary>
    ''' Any runtime error in the assignment jumps to L0 and returns False, and cmdDone_Click then
    ''' shows its error box. L0 is reached only that way, because Return True comes first.
    ''' </summary>
    Public Function CommitMessageFormData() As Boolean
        On Error GoTo L0

        RadioData.UserPrefs.Retries = rtbRetrys.Text

        Return True
L0:
        Return False
    End Function
    ''' <summary>
    ''' Set_Screen runs before the retry value is loaded. The Boolean result is ignored by
    ''' LoadMessageData.
    ''' </summary>
    Private Function LoadMessageFormData() As Boolean
        On Error GoTo L0

        Set_Screen()

        rtbRetrys.Text = RadioData.UserPrefs.Retries
        rtbRetrys.SelectionAlignment = HorizontalAlignment.Center

        Return True
L0:
        Return False
    End Function
    ''' <summary>
    ''' Each bit of DMRPrefs.Flags disables one panel, and a nonzero And result counts as True. For
    ''' example Flags = 5 (bits 1 and 4) disables pnlSenseClosedEn and pnlDMRMessage1En. Nothing
    ''' here enables a panel again.
    ''' </summary>
    Public Sub LoadMessages()
        If RadioData.DMRPrefs.Flags And 1 Then
            pnlSenseClosedEn.Enabled = False
        End If
        If RadioData.DMRPrefs.Flags And 2 Then
            pnlSenseOpenedEn.Enabled = False
        End If
        If RadioData.DMRPrefs.Flags And 4 Then
            pnlDMRMessage1En.Enabled = False
        End If
        If RadioData.DMRPrefs.Flags And 8 Then
            pnlDMRMessage2En.Enabled = False
        End If
        If RadioData.DMRPrefs.Flags And 16 Then
            pnlDMRMessage3En.Enabled = False
        End If
        If RadioData.DMRPrefs.Flags And 32 Then
            pnlDMRMessage4En.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' cmdSndSave is enabled exactly when Connected is True.
    ''' </summary>
    Public Sub Set_Screen()
        Dim b As Boolean  'Flag
        'True if Connected
        If Connected = False Then
            b = False
        Else
            b = True
        End If
        cmdSndSave.Enabled = b
    End Sub
    ''' <summary>
    ''' The text on entry becomes OldValue, which Escape and a rejected value in rtb_Leave fall back
    ''' to.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRetrys.Enter
        OldValue = sender.Text
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' On Enter the limit is cut to the current length, so the box is full and the Enter character
    ''' is not added to the text. rtb_KeyPress then restores the limit saved in MyLength.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbRetrys.KeyDown
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            sender.MaxLength = sender.textlength
        End If
    End Sub
    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles rtbRetrys.KeyPress
        ' Backspace passes through. Digits are allowed and every other character is swallowed, so
        ' signs and decimal points can't be typed.
        Select Case e.KeyChar
            Case Chr(8)                 'backspace
                'No action required
            Case Chr(27)                'escape
                sender.text = OldValue
            Case Chr(13)                'enter
                e.Handled = True
                ' A box holding only a line break becomes "0" before validation.
                If sender.text = vbCr Or sender.text = vbLf Then sender.text = "0"
                e.KeyChar = ""
                sender.MaxLength = MyLength
                ' Enter validates at once through rtb_Leave, the same way leaving the box does,
                ' and the result becomes the new OldValue.
                Call rtb_Leave(sender, New System.EventArgs())
                OldValue = sender.text
            Case Else
                If Char.IsDigit(e.KeyChar) = False Then
                    e.Handled = True
                End If
        End Select
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' MaxLength is restored only when MyLength does not hold its default value.
    ''' </summary>
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRetrys.Leave
        If MyLength <> Nothing Then
            sender.MaxLength = MyLength
        End If
        ' CompareMinMaxRTB decides whether the text is kept as the new OldValue or replaced by the
        ' previous one.
        If CompareMinMaxRTB(sender) Then
            OldValue = sender.text
        Else
            sender.text = OldValue
        End If
        ' An emptied box gets its last good value back, and focus returns to it.
        If sender.Text = "" And OldValue <> "" Then
            sender.Text = OldValue
            sender.focus()
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' All seven description boxes are hidden, whatever sender is passed.
    ''' </summary>
    Public Sub DisplayDescription(ByVal sender As Object)
        _txtDescription_0.Visible = False
        _txtDescription_1.Visible = False
        _txtDescription_2.Visible = False
        _txtDescription_3.Visible = False
        _txtDescription_4.Visible = False
        _txtDescription_5.Visible = False
        _txtDescription_6.Visible = False
    End Sub
    ''' <summary>
    ''' A button's AccessibleDescription picks the slot: "1" to "6" stand for single messages and
    ''' "0" covers all six, as the playback branch shows. The fixed command is sent to the radio
    ''' before either mode starts.
    ''' </summary>
    Private Sub cmd_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenseClosedRec.Click, cmdSenseOpenedRec.Click, cmdDMRMessage1Rec.Click, cmdDMRMessage2Rec.Click, cmdDMRMessage3Rec.Click, cmdDMRMessage4Rec.Click, cmdRecAll.Click
        Dim response As Integer
        msgtext = "No message was programmed."
        msgtitle = "NO MESSAGE PROGRAMMED!"
        Dim messageCmd As String = "????"
        TuningComm.SendCommandToRadio(messageCmd, 0, Echo, 6)
        If rbSnd.Checked = True Then
            Dim fn As Int16 = FreeFile()
            Dim firstline As String = ""
            Dim AudioFileName As String = GetAudioFileName()
            ' An empty file name from GetAudioFileName cancels the whole record action.
            If AudioFileName = "" Then Exit Sub
            Dim AudioFileReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(AudioFileName)
            If VB.Right(AudioFileName, 4) = "SREC" Or VB.Right(AudioFileName, 3) = "HEX" Or VB.Right(AudioFileName, 3) = "S19" Then
                firstline = AudioFileReader.ReadLine
            End If 'audiofilename
            AudioFileReader.Close()
            Select Case sender.AccessibleDescription
                ' Slot "0" hands VoiceFileName straight to Process_srec_for_AT25 without calling
                ' SetAddress. Single slots are first rewritten into voice.txt at their own
                ' address.
                Case "0"
                    pnlStatus2.Visible = True
                    Call SetStatusBar()
                    UpdateAudioStatusBarText("Programming Voice Message", "")
                    Call Process_srec_for_AT25(VoiceFileName, sender.AccessibleDescription)
                Case Else
                    pnlStatus2.Visible = True
                    Call SetStatusBar()
                    UpdateAudioStatusBarText("Programming Voice Message", "")
                    Call SetAddress(sender, AudioFileName) 'Edits the sound file and creates a file "voice.txt"
                    Call Process_srec_for_AT25_2(VoiceFileName, sender.AccessibleDescription)
            End Select
            Call ResetStatusBar()
            response = MsgBox("Do you want to listen to the voice messages just recorded?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Play Voice Message?")
            ' Each PerformClick runs cmdPlay_Click synchronously, and that handler hides the
            ' status panel, so the text is set again before each message. DoEvents repaints the
            ' text, and the 500 ms pause separates consecutive messages.
            If response = vbYes Then
                Select Case sender.AccessibleDescription
                    Case "0"
                        UpdateAudioStatusBarText("Playing Switch Closed Message", "")
                        cmdSenseClosedPlay.PerformClick()
                        System.Windows.Forms.Application.DoEvents()
                        Sleep(500)
                        UpdateAudioStatusBarText("Playing Switch Open Message", "")
                        cmdSenseOpenedPlay.PerformClick()
                        System.Windows.Forms.Application.DoEvents()
                        Sleep(500)
                        UpdateAudioStatusBarText("Playing Message 1", "")
                        cmdDMRMessage1Play.PerformClick()
                        System.Windows.Forms.Application.DoEvents()
                        Sleep(500)
                        UpdateAudioStatusBarText("Playing Message 2", "")
                        cmdDMRMessage2Play.PerformClick()
                        System.Windows.Forms.Application.DoEvents()
                        Sleep(500)
                        UpdateAudioStatusBarText("Playing Message 3", "")
                        cmdDMRMessage3Play.PerformClick()
                        System.Windows.Forms.Application.DoEvents()
                        Sleep(500)
                        UpdateAudioStatusBarText("Playing Message 4", "")
                        cmdDMRMessage4Play.PerformClick()
                    Case "1"
                        cmdSenseClosedPlay.PerformClick()
                    Case "2"
                        cmdSenseOpenedPlay.PerformClick()
                    Case "3"
                        cmdDMRMessage1Play.PerformClick()
                    Case "4"
                        cmdDMRMessage2Play.PerformClick()
                    Case "5"
                        cmdDMRMessage3Play.PerformClick()
                    Case "6"
                        cmdDMRMessage4Play.PerformClick()
                End Select

            End If
            Me.Cursor = Cursors.Default
            pnlStatus2.Visible = False
        Else
            ' In microphone mode recording goes through the diaRecMsg dialog, which is disposed
            ' once LoadForm returns.
            diaRecMsg.LoadForm(sender)
            diaRecMsg.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Makes two passes over the file. The first counts its lines so that SoundString has room for
    ''' every written record. The second writes the rewritten records both to SoundString and to
    ''' voice.txt.
    ''' </summary>
    Private Sub SetAddress(ByVal sender As Object, ByVal AudioFilename As String)
        Dim line As String = ""
        Dim cs, n, num As Integer
        Dim StringCheck, mystring, checksum As String
        Dim ADDRESS As Integer
        StringCheck = ""
        mystring = ""
        checksum = ""
        If VB.Right(AudioFilename, 4) = "SREC" Or VB.Right(AudioFilename, 3) = "HEX" Or VB.Right(AudioFilename, 3) = "S19" Then
            Dim AudioFileReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(AudioFilename)
            'Find the Length
            Do While Not AudioFileReader.EndOfStream
                line = AudioFileReader.ReadLine()
                n = n + 1
            Loop
            ReDim SoundString(n)
            AudioFileReader.Close()
            ' Slots start 86016 bytes apart: slot k gets (k - 1) × 86016, so slot "3" starts at
            ' 172032. Any other description leaves the address at 0.
            Select Case sender.AccessibleDescription
                Case "1"
                    ADDRESS = 0
                Case "2"
                    ADDRESS = 86016
                Case "3"
                    ADDRESS = 172032
                Case "4"
                    ADDRESS = 258048
                Case "5"
                    ADDRESS = 344064
                Case "6"
                    ADDRESS = 430080
            End Select
            AudioFileReader = My.Computer.FileSystem.OpenTextFileReader(AudioFilename)
            n = 0
            cs = 0
            Dim filename As String
            filename = AppPath & "\voice.txt"
            ' Kill raises an error when voice.txt does not exist yet; that error is ignored so the
            ' file can be created new.
            Try
                Kill(filename)
            Catch ex As Exception
            End Try
            FileOpen(3, filename, OpenMode.Binary)
            Try
            Do While Not AudioFileReader.EndOfStream
                line = AudioFileReader.ReadLine()
                ' Only S3 and S7 records are kept, each with its leading "S" changed to "N"; all
                ' other lines are dropped. Characters 5–12 of an S3 record hold its 32-bit
                ' address, so keeping characters 1–7 and adding the five characters from
                ' formattedHexint replaces the address's low five digits.
                If VB.Left(line, 2) = "S3" Then
                    line = "N" + VB.Right(line, Len(line) - 1)
                    StringCheck = Mid(line, 1, 7) & formattedHexint(ADDRESS, 5) & Mid(line, 13)
                    mystring = VB.Left(StringCheck, Len(StringCheck) - 2)
                    ' Each data record moves the address on by 32, whatever number of bytes the
                    ' record holds.
                    ADDRESS = ADDRESS + 32
                    cs = 0  'Checksum
                    ' Adds up each hex byte after the two-character type (count, address and data)
                    ' but not the old checksum, which was stripped above.
                    For num = 3 To Len(mystring) Step 2
                        cs = cs + hex2num(Mid(mystring, num, 2))
                    Next
                    ' The S-record checksum is 0xFF minus the low byte of that sum. For example, a
                    ' sum of 0x1A3 gives "A3" = 163, and 255 − 163 = 92 = 0x5C; formattedHex pads
                    ' it to two digits.
                    checksum = formattedHex(&HFF - hex2num(CStr(Microsoft.VisualBasic.Right(Hex(cs), 2))), 2) 'Fills a needed 00 padding within checksum
                    StringCheck = mystring & checksum
                    SoundString(n) = StringCheck
                    FilePut(3, StringCheck & vbNewLine)
                    n = n + 1
                ElseIf VB.Left(line, 2) = "S7" Then
                    ' The end record keeps its original address and checksum.
                    line = "N" + VB.Right(line, Len(line) - 1)
                    SoundString(n) = line
                    FilePut(3, line & vbNewLine)  'End of File line
                    n = n + 1
                End If
            Loop
            Finally
                ' Both files are closed even when reading or writing fails.
                FileClose(3)
                AudioFileReader.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sends the fixed command, then "*61" followed by the slot digit, and then drains whatever the
    ''' serial port has already received into ByteBuffer2, replacing what that buffer held before.
    ''' </summary>
    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenseClosedPlay.Click, cmdSenseOpenedPlay.Click, cmdDMRMessage1Play.Click, cmdDMRMessage2Play.Click, cmdDMRMessage3Play.Click, cmdDMRMessage4Play.Click
        Dim ByteBuffer As Integer
        Call HideStatusBar()
        UpdateAudioStatusBarText("Playing Message. Please Wait.", "")
        Dim cmd As String = "????"
        TuningComm.SendCommandToRadio(cmd, 0, Echo, 6)
        Comm.SendChar("*61" & sender.AccessibleDescription, 24, 47, Echo)
        ByteBuffer = frmMain.SerialPort1.BytesToRead
        ' Reads all pending serial bytes into ByteBuffer2. ReDim to the count leaves one spare
        ' element. Under Mono a read of no bytes waits for one, so none pending reads nothing.
        ReDim ByteBuffer2(ByteBuffer)
        If ByteBuffer > 0 Then frmMain.SerialPort1.Read(ByteBuffer2, 0, ByteBuffer)
        Call ResetStatusBar()
    End Sub
    ''' <summary>
    ''' The mode comes only from rbSnd.Checked. Microphone mode does not touch cmdSndSave, so it
    ''' stays as Set_Screen or an earlier sound-mode click left it.
    ''' </summary>
    Private Sub ModeSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMic.Click, rbSnd.Click
        If rbSnd.Checked = True Then
            cmdRecAll.Enabled = True
            cmdSndSave.Enabled = True
            lblAll.Enabled = True
            DisplayDescription(cmdSenseClosedRec)
        Else
            cmdRecAll.Enabled = False
            lblAll.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Refresh repaints at once, so the text shows while long synchronous work follows.
    ''' </summary>
    Public Sub UpdateAudioStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        pnlStatus2.Visible = True
        pnlStatus2.BringToFront()
        LabelStatus2.Text = inTxt2
        LabelStatus.Text = inTxt
        Refresh()
    End Sub
    Public Sub SetStatusBar()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        Refresh()
    End Sub
    ''' <summary>
    ''' Maximum is set back to 100, so a new run starts from the default range.
    ''' </summary>
    Public Sub ResetStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
    End Sub
    Public Sub HideStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        Refresh()
    End Sub
    Private Sub SetRecord(ByVal sender As Object)
        'Not used
    End Sub
    Public Sub ProgRecMsgFlags()
        Dim msgflags As Byte
        msgflags = 0
    End Sub
    ''' <summary>
    ''' Each enabled message sets one bit; for example, voice alert plus low battery gives 1 Or 16 =
    ''' 17. The command carries register &amp;HD1 as four hex digits and the flags as two. In VB
    ''' names ignore case, so the local echo hides the form's Echo, and the value sent is "1".
    ''' </summary>
    Public Sub ProgEnMsgFlags()
        Dim msgflags As Byte
        Dim cmd As String
        Dim rc As Integer
        Dim echo As String
        msgflags = 0
        If RadioData.MessageData.VoiceAlertMessageEnabled Then msgflags = msgflags Or 1    'Voice Alert Message
        If RadioData.MessageData.GreetingMessageEnabled Then msgflags = msgflags Or 2      'Greeting Message
        If RadioData.MessageData.SensorOnMessageEnabled Then msgflags = msgflags Or 4      'Sensor On Message
        If RadioData.MessageData.SensorOffMessageEnabled Then msgflags = msgflags Or 8     'Sensor Off Message
        If RadioData.MessageData.LowBatteryMessageEnabled Then msgflags = msgflags Or 16    'Low Battery Message
        If RadioData.MessageData.PowerFailMessageEnabled Then msgflags = msgflags Or 32     'Power Fail Message
        cmd = "??????" & "*" & "02" & formattedHexint(&HD1, 4) & formattedHex(msgflags, 2) & vbCrLf 'SET VOICE MESSAGE ENABLE
        rc = 2
        echo = 1
        TuningComm.SendCommandToRadio(cmd, rc, echo, 6)
    End Sub
    ''' <summary>
    ''' The save dialog is modal and blocks this form until it closes.
    ''' </summary>
    Private Sub cmdSndSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSndSave.Click
        diaDotSndSave.ShowDialog()
    End Sub
End Class
