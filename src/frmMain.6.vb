Option Compare Text

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "LoadData"

    ''' <summary>
    ''' The function returns False until every field is filled. Tune is enabled while the slider
    ''' stays disabled, so the slider can only be used after Tune is pressed.
    ''' </summary>
    Private Function LoadDTMFData() As Boolean

        'Misc alignments
        'So set the flag and begin

        LoadDTMFData = False

        'Disable the active save and cancel buttons
        _cmdSave_7.Enabled = False
        cmdCancel_7.Enabled = False

        'Enable the tune button
        _cmdTune_7.Enabled = True
        ' The slider stays off until Tune enables it, so no value can be sent before tuning
        ' starts.
        _hsbAdjust_7.Enabled = False

        'Read the 2-tone deviation
        rtb2toneWBDev.Text = CStr(currAlignmentData.WDTMFDEV)
        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center

        'Read the narrowband deviation
        rtb2toneNBDev.Text = CStr(currAlignmentData.NDTMFDEV)
        rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center

        'Read the last used settings for 2-Tone Start delay (2-tone onoff)
        If Int(RadioData.UserPrefs.TwoToneDel / 32 * 1000) > 7960 Then
            'if the value is grater than the max value, just load the max range
            rtb2ToneStartDly.Text = "8000"
        Else
            ' The stored count is scaled by 1000/32 = 31.25, so 16 shows as 500. Int drops the
            ' fraction. A count of 255 gives 7968.75, which is over 7960, so the branch above
            ' shows "8000" instead.
            rtb2ToneStartDly.Text = CStr(Int(RadioData.UserPrefs.TwoToneDel / 32 * 1000))
        End If
        rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center

        'Read the last used settings for DTMF Start Delay (Delay first digit)
        If Int(RadioData.UserPrefs.DtmfDel / 32 * 1000) > 7960 Then
            'if the value is grater than the max value, just load the max range
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = CStr(Int(RadioData.UserPrefs.DtmfDel / 32 * 1000))
        End If
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        'Read the last used settings for DTMF On time
        If Int(RadioData.UserPrefs.DtmfOn / 32 * 1000) > 7960 Then
            'if the value is grater than the max value, just load the max range
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = CStr(Int(RadioData.UserPrefs.DtmfOn / 32 * 1000))
        End If
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center


        'Read the last used settings for DTMF Off time
        If Int(RadioData.UserPrefs.DtmfOff / 32 * 1000) > 7960 Then
            'if the value is grater than the max value, just load the max range
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = CStr(Int(RadioData.UserPrefs.DtmfOff / 32 * 1000))
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        'Enable the options
        _OptSelect_30.Enabled = True
        _OptSelect_31.Enabled = True
        _OptSelect_32.Enabled = True
        _OptSelect_33.Enabled = True
        _OptSelect_34.Enabled = True
        _OptSelect_35.Enabled = True
        _OptSelect_36.Enabled = True

        'Then finish
        LoadDTMFData = True
    End Function
    ''' <summary>
    ''' Sets loading to True for the whole load. Checking _OptSelect_20 below raises its
    ''' CheckedChanged event, and this flag marks that event as coming from the load. The function
    ''' returns False until the last step.
    ''' </summary>
    Private Function LoadPowerData() As Boolean

        'Turn off event handling
        loading = True

        'So set the flag and begin

        LoadPowerData = False

        'Disable the active save and cancel buttons
        _cmdSave_5.Enabled = False
        cmdCancel_5.Enabled = False

        'Enable the tune button
        _cmdTune_5.Enabled = True
        _hsbAdjust_5.Enabled = False

        'Read the low power now
        rtbLowPwr.Text = CStr(currAlignmentData.PWRL)
        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
        _OptSelect_20.Visible = True
        ' Low power is always the row selected after a load.
        _OptSelect_20.Checked = True
        _OptSelect_20.Enabled = True
        _OptSelect_21.Enabled = True
        _OptSelect_22.Enabled = True
        _OptSelect_23.Enabled = True
        rtbLowPwr.Visible = True


        'Read the high power now
        If XT_Model Then
            ' XT models show their high power from PWRH_XT rather than PWRH.
            rtbHighPwr.Text = CStr(currAlignmentData.PWRH_XT)
            rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
        Else
            rtbHighPwr.Text = CStr(currAlignmentData.PWRH)
            rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
        End If

        'Then finish
        LoadPowerData = True

        'Enable event handling
        loading = False

    End Function

#End Region

#Region "Tune/Save button routines"

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFreq.Click, cmdTone.Click, cmdDev.Click, cmdDTMF.Click, cmdPower.Click

        'Maybe here is where we figure out if they are slecting a new option or not.
        'Cause we have a radio button set to take care of that.


        'First close all panels
        pnlFreq.Enabled = False
        pnlTone.Enabled = False
        pnlDev.Enabled = False
        pnl2Tone.Enabled = False
        pnlPower.Enabled = False

        'Determine if the calling event is the specific option
        Select Case sender.text
            ' These cases compare against the button caption, including the & access-key marker.
            ' Option Compare Text makes the match case-insensitive. A caption that matches none of
            ' them leaves every panel disabled, because there is no Case Else.
            Case "&Frequency"
                ' AlignActiveFrame keeps the exact caption string. Tune, Save and Cancel all
                ' switch on it, so these strings must stay identical in every routine.
                AlignActiveFrame = "&Frequency"
                pnlFreq.Enabled = True
                pnlFreq.BringToFront()
            Case "T&one"
                AlignActiveFrame = "T&one"
                pnlTone.Enabled = True
                pnlTone.BringToFront()
            Case "&Voice"
                AlignActiveFrame = "&Voice"
                pnlDev.Enabled = True
                pnlDev.BringToFront()

            Case "&DTMF"
                ' The DTMF timing rows appear only when DTMFEncode is set. The 2-tone start delay
                ' row below appears only when TwoToneEncode is set.
                If Not DTMFEncode Then
                    _OptSelect_34.Visible = False
                    rtbDTMFStartDly.Visible = False
                    _OptSelect_35.Visible = False
                    rtbDTMFOnTime.Visible = False
                    _OptSelect_36.Visible = False
                    rtbDTMFOffTime.Visible = False
                Else
                    _OptSelect_34.Visible = True
                    rtbDTMFStartDly.Visible = True
                    _OptSelect_35.Visible = True
                    rtbDTMFOnTime.Visible = True
                    _OptSelect_36.Visible = True
                    rtbDTMFOffTime.Visible = True
                End If

                If Not TwoToneEncode Then
                    _OptSelect_33.Visible = False
                    rtb2ToneStartDly.Visible = False
                Else
                    _OptSelect_33.Visible = True
                    rtb2ToneStartDly.Visible = True
                End If
                AlignActiveFrame = "&DTMF"
                pnl2Tone.Enabled = True
                pnl2Tone.BringToFront()

            Case "&Power"
                AlignActiveFrame = "&Power"
                pnlPower.Enabled = True
                pnlPower.BringToFront()
        End Select

        ' The same sender is passed on, so the alignment frequency follows the caption that was
        ' just chosen.
        SetAlignFreqText(sender)

        'Since the frame is changing, set this button to the top of the stack
        cmdReset.BringToFront()

    End Sub

    Public Sub SetAlignFreqText(ByVal sender As Object)

        Select Case sender.text
            Case "&Power"
                ' Low power and the high power row (_OptSelect_21) use ALGNFREQ. The other power
                ' rows use ALGNFREQHIGH. Every non-power caption falls back to ALGNFREQ.
                If _OptSelect_20.Checked Or _OptSelect_21.Checked Then
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
                Else
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQHIGH)
                End If
            Case "&Frequency"
                rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
            Case Else

                rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        End Select

        rtbFreq.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Cancel runs first. It restores the old value on screen and stops transmitting, and only then
    ''' is the radio sent "*00" to return to standby. When no radio is connected, only the screen is
    ''' restored.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        'Just call the done subroutine
        cmdCancel_Click(sender, e)

        If Connected Then
            TuningComm.DeactivateRadioTx()

            'Put the radio back into standby
            TuningComm.SendCommandToRadio("*00", 0, Echo, 6)
        End If

        ' While the DMR conventional channel form is showing, Exit just beeps and stays on this
        ' screen. Otherwise it leaves through the Tune Radio menu handler.
        If My.Forms.frmDMRConvChnl.Visible Then
            Beep()
        Else
            mEdit_Click(mTuneRadio, New EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Tune turns off the selection list and the reset button, so the active frame cannot change
    ''' while a value is being adjusted. Only Save and Cancel turn them back on.
    ''' </summary>
    Private Sub cmdTune_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cmdTune_1.Click, _cmdTune_3.Click, _cmdTune_4.Click, _cmdTune_5.Click, _cmdTune_7.Click

        'Disable the select option
        flpSelect.Enabled = False
        lblSelect.Enabled = True

        'Disable the set to default button
        cmdReset.Enabled = False

        'Based on the current frame, call their tune as:
        Select Case AlignActiveFrame

            Case "&Frequency"
                TuneFreq()
            Case "T&one"
                TuneTone()
            Case "&Voice"
                TuneVoice()
            Case "&DTMF"
                TuneAudioTone()
            Case "&Power"
                TunePower()

        End Select

        'Since the frame is changing, set this button to the top of the stack
        cmdReset.BringToFront()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cmdSave_1.Click, _cmdSave_3.Click, _cmdSave_4.Click, _cmdSave_5.Click, _cmdSave_7.Click

        'Takes the data in the RBData structure and
        'stores it into the radio.

        '********************************************************************
        'IMPORTANT NOTE:  This routine assumes that you are in the
        'ALIGNMENT MODE FOR YOUR RADIO and clicked the TUNE button
        'prior to clicking SAVE.  When you enter the alignment
        'mode, there is a valid structure in the radio which corresponds
        'to the REPONSES coming back to the programmer.  These responses
        'are stored in the RESPONSE SET.  In other words, the 159th byte
        'you send to the radio is stored in the 159th byte in the RESPONSE
        'SET.  Therefore, when you SAVE the data, you are saving
        'it on top of the old data in the same relative place in the
        'RESPONSE SET.  If you follow this protocol, ok. If not..
        'and you send a 159 to the radio but are not necessarily in
        'the alignment mode, the radio will possibly crap out.
        TuningComm.DeactivateRadioTx()

        ' The radio's transmitter is switched off before anything is committed or written.
        Select Case AlignActiveFrame
            Case "&Frequency"

                ' The value is committed into the alignment structure first. The Program call
                ' after it writes that structure to the radio, so this order must hold.
                CommitFreqData()
                TuningComm.ProgramFrequencyData()

                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False

                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False

                _OptSelect_1.Enabled = True
                rbDigFreqAdj.Enabled = True
            Case "T&one"

                CommitToneData()
                ' Tone and Voice both save through ProgramDeviationData.
                TuningComm.ProgramDeviationData()

                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False

                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False

                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True

            Case "&Voice"

                CommitVoiceData()
                TuningComm.ProgramDeviationData()

                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False

                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False

                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True

                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True

            Case "&DTMF"

                'Commit all Audioe Data
                Sleep(10)
                ' After the 10 ms pause, this command goes out before the misc data is committed
                ' and programmed. Keep the sequence as it is.
                TuningComm.SendCommandToRadio("*828A00", 4, Echo, 6)
                CommitDTMFData()
                TuningComm.ProgramMiscData()

                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False

                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False

                'Don't let the user change settings here
                rtbSidetoneLvl.Enabled = False
                ' After a save or cancel, the DTMF timing boxes stay read-only. They change only
                ' through the slider.
                rtb2ToneStartDly.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False

                _OptSelect_30.Enabled = True
                _OptSelect_31.Enabled = True
                _OptSelect_32.Enabled = True
                _OptSelect_33.Enabled = True
                _OptSelect_34.Enabled = True
                _OptSelect_35.Enabled = True
                _OptSelect_36.Enabled = True

            Case "&Power"

                CommitPowerData()
                TuningComm.ProgramPowerData()

                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True


                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False

                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False

        End Select

        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Cancel only puts OldValue back into the one box chosen by NowTuning and switches off the
    ''' transmitter. Apart from that, it sends nothing to the radio.
    ''' </summary>
    Public Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel_1.Click, cmdCancel_3.Click, cmdCancel_4.Click, cmdCancel_5.Click, cmdCancel_7.Click

        'What to do if they hit exit vs save
        If Connected Then
            TuningComm.DeactivateRadioTx()
        End If

        Select Case AlignActiveFrame

            Case "&Frequency"

                If (NowTuning = &H1) Then
                    ' An OldValue of zero leaves the analog frequency box as it is.
                    If (OldValue <> 0) Then rtbFreqAdj.Text = Str(System.Math.Abs(CByte(OldValue)))
                    rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &H2) Then
                    ' Str adds a leading space to a non-negative number. The DTMF and power
                    ' branches below assign OldValue directly, so their text has no space.
                    rtbDigFreqAdj.Text = Str(OldValue)
                    rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_1.Enabled = True

                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False

                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False

            Case "T&one"

                If (NowTuning = &H4) Then
                    rtbQCDevWB.Text = Str(OldValue)
                    rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H5) Then
                    rtbQCDevNB.Text = Str(OldValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True


                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False

                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False

            Case "&Voice"

                If (NowTuning = &HA) Then
                    rtbVoiceWB.Text = Str(OldValue)
                    rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &HB) Then
                    rtbVoiceQCWB.Text = Str(OldValue)
                    rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &HC) Then
                    rtbVoiceNB.Text = Str(OldValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &HD) Then
                    rtbVoiceQCNB.Text = Str(OldValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &HE) Then
                    rtbDigitalDev.Text = Str(OldValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (NowTuning = &HF) Then
                    rtbDigitalSuperDev.Text = Str(OldValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True


                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True
                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False

                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False

            Case "&DTMF"

                ' Codes &H1E to &H24 match the seven DTMF rows, _OptSelect_30 to _OptSelect_36, in
                ' order.
                If (NowTuning = &H1E) Then
                    rtb2toneWBDev.Text = OldValue
                    rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H1F) Then
                    rtb2toneNBDev.Text = OldValue
                    rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H20) Then
                    rtbSidetoneLvl.Text = OldValue
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H21) Then
                    rtb2ToneStartDly.Text = OldValue
                    rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H22) Then
                    rtbDTMFStartDly.Text = OldValue
                    rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If

                If (NowTuning = &H23) Then
                    rtbDTMFOnTime.Text = OldValue
                    rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
                End If
                If (NowTuning = &H24) Then
                    rtbDTMFOffTime.Text = OldValue
                    rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
                End If


                'Don't let the user change settings here
                rtbSidetoneLvl.Enabled = False
                rtb2ToneStartDly.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False

                _OptSelect_30.Enabled = True
                _OptSelect_31.Enabled = True
                _OptSelect_32.Enabled = True
                _OptSelect_33.Enabled = True
                _OptSelect_34.Enabled = True
                _OptSelect_35.Enabled = True
                _OptSelect_36.Enabled = True

                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False

                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False

            Case "&Power"

                ''''Ok, what we do here is simply display the old values,
                ''''then just go back with the old data
                If (NowTuning = &H14) Then
                    rtbLowPwr.Text = OldValue
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                If (NowTuning = &H15) Then
                    rtbHighPwr.Text = OldValue
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True

                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False

                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False

        End Select

        ' The selection list that Tune turned off is turned back on here and at the end of Save.
        ' Without this, the user cannot choose a new adjustment.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub hsbAdjust_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _hsbAdjust_1.Scroll, _hsbAdjust_3.Scroll, _hsbAdjust_4.Scroll, _hsbAdjust_5.Scroll, _hsbAdjust_7.Scroll
        Static value As Byte
        Dim AdjString As String

        '*********************************************************************************
        '''''
        If InProcess Then
            Exit Sub
        End If

        AdjString = ""
        ' InProcess is set here and cleared at the end. Any Scroll event that arrives in between
        ' leaves at the guard above without showing or sending its value.
        InProcess = True

        Select Case AlignActiveFrame

            Case "&Frequency"

                If (_OptSelect_1.Checked) Then

                    ' The display follows every Scroll event, even when the send below is skipped.
                    rtbFreqAdj.Text = Str(e.NewValue)
                    rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center

                    'change the command to send the hsb value (integer) to radio (hex)
                    AdjString = formattedHex(e.NewValue, 2)


                ElseIf (rbDigFreqAdj.Checked = True) Then

                    rtbDigFreqAdj.Text = Str(e.NewValue)
                    rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center

                    If (e.NewValue >= 0) Then
                        AdjString = formattedHex(e.NewValue, 2)
                    Else
                        ' A negative digital offset is sent as a two's complement byte. For
                        ' example, -3 becomes 255 - 3 + 1 = 253, which is FD. Values of zero and
                        ' above are sent as they are.
                        AdjString = formattedHex(255 + e.NewValue + 1, 2)
                    End If



                End If

            Case "T&one"

                If (_OptSelect_4.Checked) Then
                    rtbQCDevWB.Text = Str(e.NewValue)
                    rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_5.Checked) Then
                    rtbQCDevNB.Text = Str(e.NewValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                ' Wideband and narrowband tone deviation send the same raw slider value. Which one
                ' changes is decided by the selected option.
                AdjString = formattedHex(e.NewValue, 2)

            Case "&Voice"

                If (_OptSelect_10.Checked) Then
                    rtbVoiceWB.Text = Str(e.NewValue)
                    rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_11.Checked) Then
                    rtbVoiceQCWB.Text = Str(e.NewValue)
                    rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_12.Checked) Then
                    rtbVoiceNB.Text = Str(e.NewValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_13.Checked) Then
                    rtbVoiceQCNB.Text = Str(e.NewValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center

                ElseIf (rbDigitalDev.Checked = True) Then

                    rtbDigitalDev.Text = Str(e.NewValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center

                ElseIf (rbDigitalSuperDev.Checked = True) Then

                    rtbDigitalSuperDev.Text = Str(e.NewValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center

                End If

                If (NowTuning = &HE Or NowTuning = &HF) Then
                    ' Digital deviation and digital super deviation (NowTuning &HE/&HF) send the
                    ' distance from 69, not the raw slider value. For example, 75 sends 6.
                    AdjString = formattedHex(System.Math.Abs(e.NewValue - 69), 2)
                Else
                    AdjString = formattedHex(e.NewValue, 2)
                End If


            Case "&DTMF"

                If (_OptSelect_30.Checked) Then
                    rtb2toneWBDev.Text = Str(e.NewValue)
                    rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_31.Checked) Then
                    rtb2toneNBDev.Text = Str(e.NewValue)
                    rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center

                ElseIf (_OptSelect_32.Checked) Then
                    rtbSidetoneLvl.Text = Str(e.NewValue)
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_33.Checked) Then
                    rtb2ToneStartDly.Text = Str(e.NewValue)
                    rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_34.Checked) Then

                ElseIf (_OptSelect_35.Checked) Then

                ElseIf (_OptSelect_36.Checked) Then

                End If
                AdjString = formattedHex(e.NewValue, 2)


            Case "&Power"

                If (_OptSelect_20.Checked) Then
                    rtbLowPwr.Text = Str(e.NewValue)
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                ElseIf (_OptSelect_21.Checked) Then
                    rtbHighPwr.Text = Str(e.NewValue)
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center

                End If
                ' Power levels are sent as the raw slider value.
                AdjString = formattedHex(e.NewValue, 2)


        End Select

        ' Value is Static, so it survives between Scroll events. It flips between 0 and 1, and the
        ' radio is only sent data when it was 0. So every second event updates the text box but
        ' sends nothing, and the last position shown may not be the one the radio holds.
        If (value = 0) Then
            value = value + 1
            TuningComm.SendDatatoRadio(AdjString)
        Else
            value = 0
        End If

        '''''
        InProcess = False
        ' The cursor is reset here, and after Tune, Save and Cancel, in case anything left it
        ' busy.
        Me.Cursor = Cursors.Default
    End Sub

#End Region


End Class
