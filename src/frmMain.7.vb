' Tuning routines and commit functions for a radio alignment screen. Most Tune routines record the
' chosen parameter in NowTuning and its current text value in OldValue, and check that the radio
' answers (PingRadio, or DigitalBoard for frequency). They then send SendInitRadio(&HB) and
' ActivateRadioTx, issue a "*xx" selection command, place a scroll bar, and send its value as a
' two-digit hex byte through SendDatatoRadio. While a parameter is being tuned, Tune is disabled
' and Save and Cancel are enabled. The Commit functions later turn the text boxes into bytes in
' currAlignmentData, using the same signed and offset encodings the Tune routines send.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tunes either the analogue reference-frequency adjustment (range 0 to 264) or the digital one
    ''' (range -128 to 136) on _hsbAdjust_1, then sends the matching selection command and a
    ''' starting byte. "*16" is the command used unless the digital option is checked.
    ''' </summary>
    Private Sub TuneFreq()
        Dim cmd As String = "*16" 'default to wideband
        Dim digfreqadj As Byte

        If _OptSelect_1.Checked = True Then
            _hsbAdjust_1.Maximum = 264
            _hsbAdjust_1.Minimum = 0
            ' NowTuning 1 means analogue and 2 means digital; the branches further down choose the
            ' byte encoding from it.
            NowTuning = 1
            OldValue = VB.Val(rtbFreqAdj.Text)
        ElseIf rbDigFreqAdj.Checked = True Then
            ' Without a digital board, the selection controls and Reset are re-enabled and the
            ' cursor is restored so the user can choose again; nothing has been sent to the radio
            ' yet.
            If DigitalBoard = False Then
                MsgBox("The digital board is either not present or" & vbNewLine & "not working! Digital tuning is not possible!", MsgBoxStyle.Critical, "Bad or Missing Digital Board!")
                flpSelect.Enabled = True
                lblSelect.Enabled = True
                cmdReset.Enabled = True
                cmdReset.BringToFront()
                Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' The digital range crosses zero so a signed offset can be shown; negative positions
            ' are sent as a two's-complement byte below.
            _hsbAdjust_1.Maximum = 136
            _hsbAdjust_1.Minimum = -128
            NowTuning = 2
            OldValue = CType(VB.Val(rtbDigFreqAdj.Text), Double)
            cmd = "*66"
        End If

        ' The radio is initialised and keyed for transmit before the selection command, and the
        ' data byte is only sent after the command that selects the parameter.
        SendInitRadio(&HB)
        ActivateRadioTx()

        SendCommandToRadio(cmd, 6, Echo, 2)

        _cmdSave_1.Enabled = True
        cmdCancel_1.Enabled = True
        _cmdTune_1.Enabled = False

        ' The stored value is reused only if it lies inside the bar's range; otherwise the bar is
        ' centred. The analogue centre is (264 - 0) / 2 + 0 = 132, and the digital centre is (136
        ' + 128) / 2 - 128 = 4.
        If _hsbAdjust_1.Minimum <= OldValue And _hsbAdjust_1.Maximum >= OldValue Then
            If NowTuning = 1 Then
                _hsbAdjust_1.Value = OldValue
                cmd = formattedHex(CByte(_hsbAdjust_1.Value), 2)
            ElseIf NowTuning = 2 Then
                If OldValue >= 0 Then
                    _hsbAdjust_1.Value = OldValue
                    cmd = formattedHex(CByte(_hsbAdjust_1.Value), 2)
                Else
                    _hsbAdjust_1.Value = OldValue
                    ' Converts a negative offset to a two's-complement byte. For example, -5 gives
                    ' 255 - 5 + 1 = 251, sent as "FB", and -128 gives 128, sent as "80".
                    digfreqadj = CByte(255 + _hsbAdjust_1.Value + 1)
                    cmd = formattedHex(digfreqadj, 2)
                End If
            End If
        Else
            ' When the bar is centred, only the analogue text box is rewritten; in digital mode
            ' rtbDigFreqAdj keeps its previous text.
            _hsbAdjust_1.Value = CInt((_hsbAdjust_1.Maximum - _hsbAdjust_1.Minimum) / 2 + _hsbAdjust_1.Minimum)
            If NowTuning = 1 Then
                rtbFreqAdj.Text = Str(_hsbAdjust_1.Value)
                rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                cmd = formattedHex(_hsbAdjust_1.Value, 2)
            ElseIf NowTuning = 2 Then
                If _hsbAdjust_1.Value >= 0 Then
                    digfreqadj = CByte(_hsbAdjust_1.Value)
                Else
                    digfreqadj = CByte(255 + _hsbAdjust_1.Value + 1)
                End If
                cmd = formattedHex(digfreqadj, 2)
            End If
        End If

        SendDatatoRadio(cmd)

        ' The scroll bar is enabled only after the selection command and the starting byte have
        ' gone out.
        _hsbAdjust_1.Enabled = True
    End Sub

    ''' <summary>
    ''' Tunes one of two tone deviation settings (options 4 and 5) on _hsbAdjust_3 after confirming
    ''' that the radio answers and sending "*14".
    ''' </summary>
    Private Sub TuneTone()
        ' Both options are disabled and only the checked one is turned back on, so the other
        ' cannot be picked while tuning is in progress.
        _OptSelect_4.Enabled = False
        _OptSelect_5.Enabled = False

        If _OptSelect_4.Checked = True Then
            _OptSelect_4.Enabled = True
            NowTuning = 4
            OldValue = VB.Val(rtbQCDevWB.Text)
        ElseIf _OptSelect_5.Checked = True Then
            _OptSelect_5.Enabled = True
            NowTuning = 5
            OldValue = VB.Val(rtbQCDevNB.Text)
        End If

        ' If the radio does not answer, the form returns to its selection state before anything is
        ' sent.
        If PingRadio() = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Cursor = System.Windows.Forms.Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()

            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        SendInitRadio(&HB)
        ActivateRadioTx()

        'calls tone deviation
        Dim outputStr As String
        outputStr = "*14"
        SendCommandToRadio(outputStr, 6, Echo, 1)

        _cmdSave_3.Enabled = True
        cmdCancel_3.Enabled = True
        _cmdTune_3.Enabled = False

        ' This routine sets only the scroll bar and, when the value is out of range, the text box;
        ' it sends no data byte through SendDatatoRadio.
        If _hsbAdjust_3.Minimum <= OldValue And _hsbAdjust_3.Maximum >= OldValue Then
            _hsbAdjust_3.Value = OldValue
            _hsbAdjust_3.Value = OldValue
        Else
            _hsbAdjust_3.Value = CInt((_hsbAdjust_3.Maximum - _hsbAdjust_3.Minimum) / 2 + _hsbAdjust_3.Minimum)
            If NowTuning = 4 Then
                rtbQCDevWB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf NowTuning = 5 Then
                rtbQCDevNB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If
        _hsbAdjust_3.Enabled = True
    End Sub

    ''' <summary>
    ''' Tunes one of six voice deviation settings on _hsbAdjust_4. The four analogue ones (NowTuning
    ''' 10 to 13) use a range of 0 to 264, and the two digital ones (14 and 15) use 0 to 78.
    ''' </summary>
    Private Sub TuneVoice()
        _OptSelect_10.Enabled = False
        _OptSelect_11.Enabled = False
        _OptSelect_12.Enabled = False
        _OptSelect_13.Enabled = False
        rbDigitalDev.Enabled = False
        rbDigitalSuperDev.Enabled = False
        ' The analogue range is set first as the default; only the two digital branches override
        ' it.
        _hsbAdjust_4.Maximum = 264
        _hsbAdjust_4.Minimum = 0

        If _OptSelect_10.Checked = True Then
            _OptSelect_10.Enabled = True
            NowTuning = 10
            OldValue = Val(rtbVoiceWB.Text)
        ElseIf _OptSelect_11.Checked = True Then
            _OptSelect_11.Enabled = True
            NowTuning = 11
            OldValue = Val(rtbVoiceQCWB.Text)
        ElseIf _OptSelect_12.Checked = True Then
            _OptSelect_12.Enabled = True
            NowTuning = 12
            OldValue = Val(rtbVoiceNB.Text)
        ElseIf _OptSelect_13.Checked = True Then
            _OptSelect_13.Enabled = True
            NowTuning = 13
            OldValue = Val(rtbVoiceQCNB.Text)
            ' *** this is a delta change ***
        ElseIf rbDigitalDev.Checked = True Then
            _hsbAdjust_4.Maximum = 78
            _hsbAdjust_4.Minimum = 0
            rbDigitalDev.Enabled = True
            NowTuning = 14
            OldValue = CDbl(VB.Val(rtbDigitalDev.Text))
            ' *** this is a delta change ***
        ElseIf rbDigitalSuperDev.Checked = True Then
            _hsbAdjust_4.Maximum = 78
            _hsbAdjust_4.Minimum = 0
            rbDigitalSuperDev.Enabled = True
            NowTuning = 15
            OldValue = CDbl(VB.Val(rtbDigitalSuperDev.Text))
        End If

        Dim outputStr As String
        outputStr = "*13"

        If PingRadio() = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Cursor = System.Windows.Forms.Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Exit Sub
        End If

        SendInitRadio(&HB)
        ActivateRadioTx()

        'calls Digital Voice Deviations
        If NowTuning = 14 Or NowTuning = 15 Then
            ' Digital settings need "*53" sent before "*13"; analogue settings get "*13" alone.
            Dim diginitstr As String = "*53"
            SendCommandToRadio(diginitstr, 6, Echo, 1)
        End If

        SendCommandToRadio(outputStr, 6, Echo, 2)

        _cmdSave_4.Enabled = True
        cmdCancel_4.Enabled = True
        _cmdTune_4.Enabled = False

        If _hsbAdjust_4.Minimum <= OldValue And _hsbAdjust_4.Maximum >= OldValue Then
            _hsbAdjust_4.Value = OldValue
        Else
            ' The fallback centre is 132 for analogue settings and 78 / 2 = 39 for digital ones.
            ' The text box of the checked option is then updated to match.
            _hsbAdjust_4.Value = CInt((_hsbAdjust_4.Maximum - _hsbAdjust_4.Minimum) / 2 + _hsbAdjust_4.Minimum)

            If _OptSelect_10.Checked = True Then
                rtbVoiceWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_11.Checked = True Then
                rtbVoiceQCWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_12.Checked = True Then
                rtbVoiceNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_13.Checked = True Then
                rtbVoiceQCNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDigitalDev.Checked = True Then
                rtbDigitalDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDigitalSuperDev.Checked = True Then
                rtbDigitalSuperDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If

        If NowTuning = 14 Or NowTuning = 15 Then
            ' A digital bar position is sent as its distance from 69. Position 39 sends 30 ("1E")
            ' and position 75 sends 6; positions 63 and 75 both send 6, because Math.Abs folds the
            ' two sides of 69 together. CommitVoiceData stores the value with the same mapping.
            outputStr = formattedHex(CByte(Math.Abs(_hsbAdjust_4.Value - 69)), 2)
            SendDatatoRadio(outputStr)
        Else
            outputStr = formattedHex(_hsbAdjust_4.Value, 2)
            SendDatatoRadio(outputStr)
        End If
        _hsbAdjust_4.Enabled = True
    End Sub

    ''' <summary>
    ''' Options 30 and 31 (two-tone deviations) are tuned live on _hsbAdjust_7 after "*820A00" and
    ''' "*13" are sent. Options 32 to 36 make no radio calls here; their text box is opened for
    ''' typing instead.
    ''' </summary>
    Private Sub TuneAudioTone()
        _OptSelect_30.Enabled = False
        _OptSelect_31.Enabled = False
        _OptSelect_32.Enabled = False
        _OptSelect_33.Enabled = False
        _OptSelect_34.Enabled = False
        _OptSelect_35.Enabled = False
        _OptSelect_36.Enabled = False

        If _OptSelect_30.Checked = True Then
            _OptSelect_30.Enabled = True
            NowTuning = 30
            OldValue = Val(rtb2toneWBDev.Text)
        ElseIf _OptSelect_31.Checked = True Then
            _OptSelect_31.Enabled = True
            NowTuning = 31
            OldValue = Val(rtb2toneNBDev.Text)
        ElseIf _OptSelect_32.Checked = True Then
            _OptSelect_32.Enabled = True
            NowTuning = 32
            OldValue = Val(rtbSidetoneLvl.Text)
        ElseIf _OptSelect_33.Checked = True Then
            _OptSelect_33.Enabled = True
            NowTuning = 33
            OldValue = Val(rtb2ToneStartDly.Text)
        ElseIf _OptSelect_34.Checked = True Then
            _OptSelect_34.Enabled = True
            NowTuning = 34
            OldValue = Val(rtbDTMFStartDly.Text)
        ElseIf _OptSelect_35.Checked = True Then
            _OptSelect_35.Enabled = True
            NowTuning = 35
            OldValue = Val(rtbDTMFOnTime.Text)
        ElseIf _OptSelect_36.Checked = True Then
            _OptSelect_36.Enabled = True
            NowTuning = 36
            OldValue = Val(rtbDTMFOffTime.Text)
        End If

        Select Case NowTuning
            Case 30, 31
                ' routine for 2 Tone Wide & Narr Deviation

                If PingRadio() = False Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                    Me.BringToFront()
                    Cursor = System.Windows.Forms.Cursors.Default
                    flpSelect.Enabled = True
                    lblSelect.Enabled = True
                    cmdReset.Enabled = True
                    cmdReset.BringToFront()
                    Exit Sub
                End If

                SendInitRadio(&HB)
                ActivateRadioTx()
                Dim cmd As String = "*820A00"
                SendCommandToRadio(cmd, 4, Echo, 2)

                cmd = "*13"
                SendCommandToRadio(cmd, 6, Echo, 2)

                _cmdTune_7.Enabled = False
                _cmdSave_7.Enabled = True
                cmdCancel_7.Enabled = True

                ' The upper bound is Maximum - LargeChange + 1, the highest value a WinForms
                ' scroll bar reaches through user scrolling. For example, with Minimum 0, Maximum
                ' 264 and LargeChange 10, the reachable top is 255, and the centre CInt(127.5)
                ' rounds to the even value 128.
                If _hsbAdjust_7.Minimum <= OldValue And _hsbAdjust_7.Maximum - _hsbAdjust_7.LargeChange + 1 >= OldValue Then
                    _hsbAdjust_7.Value = OldValue
                Else
                    _hsbAdjust_7.Value = CInt((_hsbAdjust_7.Maximum - _hsbAdjust_7.LargeChange + 1 - _hsbAdjust_7.Minimum) / 2 + _hsbAdjust_7.Minimum)

                    If _OptSelect_30.Checked = True Then
                        rtb2toneWBDev.Text = Str(_hsbAdjust_7.Value)
                        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_31.Checked = True Then
                        rtb2toneNBDev.Text = Str(_hsbAdjust_7.Value)
                        rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center
                    End If

                End If

                ' The bar value goes out unsigned as two hex digits; this setting has no offset or
                ' sign encoding.
                cmd = formattedHex(_hsbAdjust_7.Value, 2)

                SendDatatoRadio(cmd)

                _hsbAdjust_7.Enabled = True
            Case 32, 33, 34, 35, 36
                ' Each of these branches makes its text box writable, focuses it and selects all
                ' of its text, so typing replaces the old value. Tune is disabled and Save and
                ' Cancel are enabled, as in the scroll-bar cases.
                If _OptSelect_32.Checked = True Then
                    ' routine for Sidetone Level
                    ' note, to ensure radio sounds sidetone, you need to disable and then re-enable your measuring instrument!!!!

                    rtbSidetoneLvl.Enabled = True
                    rtbSidetoneLvl.ReadOnly = False
                    rtbSidetoneLvl.Focus()
                    rtbSidetoneLvl.SelectionStart = 0
                    rtbSidetoneLvl.SelectionLength = Len(rtbSidetoneLvl.Text)
                    _cmdTune_7.Enabled = False
                    _cmdSave_7.Enabled = True
                    cmdCancel_7.Enabled = True
                ElseIf _OptSelect_33.Checked = True Then
                    ' routine for 2-Tone Start Delay

                    rtb2ToneStartDly.Enabled = True
                    rtb2ToneStartDly.ReadOnly = False
                    _cmdTune_7.Enabled = False
                    _cmdSave_7.Enabled = True
                    cmdCancel_7.Enabled = True

                    rtb2ToneStartDly.Focus()
                    rtb2ToneStartDly.SelectionStart = 0
                    rtb2ToneStartDly.SelectionLength = Len(rtb2ToneStartDly.Text)
                ElseIf _OptSelect_34.Checked = True Then
                    ' routine for DTMF Start Delay

                    rtbDTMFStartDly.Enabled = True
                    rtbDTMFStartDly.ReadOnly = False
                    _cmdTune_7.Enabled = False
                    _cmdSave_7.Enabled = True
                    cmdCancel_7.Enabled = True

                    rtbDTMFStartDly.Focus()
                    rtbDTMFStartDly.SelectionStart = 0
                    rtbDTMFStartDly.SelectionLength = Len(rtbDTMFStartDly.Text)
                ElseIf _OptSelect_35.Checked = True Then
                    ' routine for DTMF Start On Time

                    rtbDTMFOnTime.Enabled = True
                    rtbDTMFOnTime.ReadOnly = False
                    _cmdTune_7.Enabled = False
                    _cmdSave_7.Enabled = True
                    cmdCancel_7.Enabled = True

                    rtbDTMFOnTime.Focus()
                    rtbDTMFOnTime.SelectionStart = 0
                    rtbDTMFOnTime.SelectionLength = Len(rtbDTMFOnTime.Text)
                ElseIf _OptSelect_36.Checked = True Then
                    ' routine for DTMF Start Off Time

                    rtbDTMFOffTime.Enabled = True
                    rtbDTMFOffTime.ReadOnly = False
                    _cmdTune_7.Enabled = False
                    _cmdSave_7.Enabled = True
                    cmdCancel_7.Enabled = True

                    rtbDTMFOffTime.Focus()
                    rtbDTMFOffTime.SelectionStart = 0
                    rtbDTMFOffTime.SelectionLength = Len(rtbDTMFOffTime.Text)
                End If
            ' This is reached when none of options 30 to 36 is checked, because NowTuning then
            ' keeps whatever value an earlier session left in it.
            Case Else
                MsgBox("Error:  Improper case index for Audible Tone Deviation change.", MsgBoxStyle.OkOnly, "Internal Error")
                Me.BringToFront()
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Tunes low or high RF power on _hsbAdjust_5. Options 20 to 23 are all disabled first, but
    ''' only options 20 and 21 set NowTuning and OldValue here.
    ''' </summary>
    Private Sub TunePower()
        'rfpower  
        _OptSelect_20.Enabled = False
        _OptSelect_21.Enabled = False
        _OptSelect_22.Enabled = False
        _OptSelect_23.Enabled = False

        If _OptSelect_20.Checked = True Then
            _OptSelect_20.Enabled = True
            NowTuning = 20
            OldValue = VB.Val(rtbLowPwr.Text)
        ElseIf _OptSelect_21.Checked = True Then
            _OptSelect_21.Enabled = True
            NowTuning = 21
            OldValue = VB.Val(rtbHighPwr.Text)
        End If

        If PingRadio() = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Cursor = System.Windows.Forms.Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Exit Sub
        End If

        SendInitRadio(&HB)
        ActivateRadioTx()

        Dim outputStr As String
        ' DMR models select the power parameter with "*68" instead of "*17"; the data byte that
        ' follows is encoded the same way in both cases.
        If DMR_model = True Then
            outputStr = "*68"
        Else
            outputStr = "*17"
        End If
        SendCommandToRadio(outputStr, 6, Echo, 2)

        _cmdTune_5.Enabled = False
        _cmdSave_5.Enabled = True
        cmdCancel_5.Enabled = True

        ' Uses the same reachable-maximum bound as TuneAudioTone, and the centre is calculated
        ' from that bound rather than from Maximum.
        If _hsbAdjust_5.Minimum <= OldValue And _hsbAdjust_5.Maximum - _hsbAdjust_5.LargeChange + 1 >= OldValue Then
            _hsbAdjust_5.Value = OldValue
        Else
            _hsbAdjust_5.Value = CInt((_hsbAdjust_5.Maximum - _hsbAdjust_5.LargeChange + 1 - _hsbAdjust_5.Minimum) / 2 + _hsbAdjust_5.Minimum)

            Select Case NowTuning
                Case 20
                    rtbLowPwr.Text = Str(_hsbAdjust_5.Value)
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                Case 21
                    rtbHighPwr.Text = Str(_hsbAdjust_5.Value)
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
            End Select
        End If

        outputStr = formattedHex(_hsbAdjust_5.Value, 2)
        SendDatatoRadio(outputStr)


        _hsbAdjust_5.Enabled = True

    End Sub

    ''' <summary>
    ''' Stores the analogue adjustment in FREF1 and the signed digital adjustment in FREF2 as a
    ''' two's-complement byte, matching what TuneFreq sent; for example, -5 is stored as 251. CByte
    ''' of a Double outside 0 to 255, such as a negative FREF1 value, throws OverflowException. As a
    ''' result, the function returns True whenever it returns at all.
    ''' </summary>
    Private Function CommitFreqData() As Boolean
        CommitFreqData = False
        '----------------------------------
        currAlignmentData.FREF1 = CByte(Val(rtbFreqAdj.Text))

        ' Val reads only the leading numeric part of the text, so trailing characters do not stop
        ' the conversion.
        If Val(rtbDigFreqAdj.Text) >= 0 Then
            currAlignmentData.FREF2 = CByte(Val(rtbDigFreqAdj.Text))
        Else
            currAlignmentData.FREF2 = CByte(255 + Val(rtbDigFreqAdj.Text) + 1)
        End If

        CommitFreqData = True

    End Function

    ''' <summary>
    ''' Copies the six voice deviation text boxes into currAlignmentData. Because Option Strict is
    ''' off, CByte parses each string directly and throws on non-numeric or out-of-range text
    ''' instead of returning False.
    ''' </summary>
    Private Function CommitVoiceData() As Boolean
        CommitVoiceData = False
        '------------------------------------
        currAlignmentData.WVDEV = CByte(rtbVoiceWB.Text)
        currAlignmentData.WVQCDEV = CByte(rtbVoiceQCWB.Text)
        currAlignmentData.NVDEV = CByte(rtbVoiceNB.Text)
        currAlignmentData.NVQCDEV = CByte(rtbVoiceQCNB.Text)
        ' The digital values are stored as the absolute difference from 69, the same encoding
        ' TuneVoice sends. For example, text 39 is stored as 30.
        currAlignmentData.DigN_DEV = CByte(Math.Abs(CType(rtbDigitalDev.Text, Double) - 69))
        currAlignmentData.DigSN_DEV = CByte(Math.Abs(CType(rtbDigitalSuperDev.Text, Double) - 69))

        CommitVoiceData = True
    End Function

    ''' <summary>
    ''' Copies the two tone deviation text boxes into WQCDEV and NQCDEV. Invalid text raises an
    ''' exception rather than producing a False result.
    ''' </summary>
    Private Function CommitToneData() As Boolean
        CommitToneData = False
        '----------------------------------
        currAlignmentData.WQCDEV = CByte(rtbQCDevWB.Text)
        currAlignmentData.NQCDEV = CByte(rtbQCDevNB.Text)

        CommitToneData = True

    End Function

    ''' <summary>
    ''' XT_Model decides whether the high power value goes into PWRH_XT or PWRH; the low power value
    ''' goes into PWRL in both cases. Each CByte throws if its text is not a number from 0 to 255.
    ''' </summary>
    Private Function CommitPowerData() As Boolean
        CommitPowerData = False

        If XT_Model = True Then
            'porting differences between XT and previous models
            currAlignmentData.PWRH_XT = CByte(rtbHighPwr.Text)
        Else
            currAlignmentData.PWRH = CByte(rtbHighPwr.Text)
        End If

        currAlignmentData.PWRL = CByte(rtbLowPwr.Text)
        CommitPowerData = True
    End Function

End Class
