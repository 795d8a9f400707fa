Option Compare Text
Imports LM_PCPS.Globals
Imports LM_PCPS.Types
Imports LM_PCPS.Functions
Partial Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

#Region "Refactored Members"

    ''' <summary>
    ''' Writes the form's channel settings into Temp_RadioData at slot 0. It returns False when the
    ''' user leaves through a blank-code prompt, and True when the end is reached.
    ''' </summary>
    Public Function CommitConvData() As Boolean

        ' Starts as False, so every Exit Function before the end returns False.
        CommitConvData = False
        On Error GoTo ErrorHandler
        ' Every write below goes to slot 0, whatever SP held before.
        SP = 0
        ' Any non-zero CheckState counts as True, so Indeterminate is stored as True too. The DTMF
        ' branch below can overwrite GroupCall and AllCall.
        Temp_RadioData.PrimaryInfo(SP).GroupCall = IIf(chkGroupCall.CheckState, True, False)
        Temp_RadioData.PrimaryInfo(SP).AllCall = IIf(chkAllCall.CheckState, True, False)
        Temp_RadioData.PrimaryInfo(SP).Decod_w_Subtone = IIf(ChkDecod_w_SubtoneTurnOff.CheckState, True, False)

        Dim i As Int16
        Dim tmp_int16 As Int16
        Dim tmp_int As Integer

        If rb2Tone.Checked = True Then
            ' The in-band mode value is 16 for two-tone, 32 for DTMF, 48 for Selcall and 0 for
            ' none.
            Temp_RadioData.UserPrefs.InbandSignal = 16
            Temp_RadioData.PrimaryInfo(SP).TwoToneEn = True

            '----------------------------------------------
            ' Check AllCall Tone value
            '----------------------------------------------
            If rtbDecodeAllCallTone.Focused Then
                ' The Leave handler has not yet run for a box that still has focus, so it is
                ' called here before the text is read.
                Call rtb_Leave(rtbDecodeAllCallTone, New System.EventArgs())
            End If
            If Val(rtbDecodeAllCallTone.Text) <> 0 And rtbDecodeAllCallTone.Text <> "" Then
                ' Stores 3000000 divided by the tone, rounded by CInt. For example, 1500 gives
                ' 2000 and 1024 gives 2929.6875, which rounds to 2930. A blank box leaves ToneAll
                ' unchanged.
                Temp_RadioData.PrimaryInfo(SP).ToneAll = CInt(3000000 / rtbDecodeAllCallTone.Text)
            End If

            '------------------------------------------
            'Check AllCall Duration value
            '------------------------------------------
            If rtbDecodeAllCallDur.Focused Then
                Call rtb_Leave(rtbDecodeAllCallDur, New System.EventArgs)
            End If

            If rtbDecodeAllCallDur.Text <> "" Then
                ' Durations are stored in 1/32 steps. Anything above 7.96 is clamped: 7.96 * 32 =
                ' 254.72, which CByte rounds to 255, so the result stays within a byte. For
                ' example, 1.5 gives 48.
                If Val(rtbDecodeAllCallDur.Text) > 7.96 Then
                    Temp_RadioData.PrimaryInfo(SP).DurationAll = CByte(Val("7.96") * 32)
                Else
                    Temp_RadioData.PrimaryInfo(SP).DurationAll = CByte(rtbDecodeAllCallDur.Text * 32)
                End If
            End If

            '------------------------------
            ' Check First Tone Tone value
            '------------------------------
            If rtbDecode1stTone.Focused Then
                Call rtb_Leave(rtbDecode1stTone, New System.EventArgs)
            End If
            If Val(rtbDecode1stTone.Text) <> 0 And rtbDecode1stTone.Text <> "" Then
                ' Uses the same 3000000 / tone scaling as All Call. For example, 750 gives 4000.
                Temp_RadioData.PrimaryInfo(SP).Tone1 = 3000000 / rtbDecode1stTone.Text
            End If

            '---------------------------------------------
            ' Check First Tone Duration value
            '---------------------------------------------
            If rtbDecode1stDur.Focused Then
                Call rtb_Leave(rtbDecode1stDur, New System.EventArgs)
            End If

            If rtbDecode1stDur.Text <> "" Then
                If Val(rtbDecode1stDur.Text) > 7.96 Then
                    Temp_RadioData.PrimaryInfo(SP).Duration1 = CByte(Val("7.96") * 32)
                Else
                    ' The same 1/32 scaling and 7.96 clamp as the All Call duration.
                    Temp_RadioData.PrimaryInfo(SP).Duration1 = CByte(rtbDecode1stDur.Text * 32)
                End If
            End If

            '-----------------------------
            ' Check Second Tone Tone value
            '-----------------------------
            If rtbDecode2ndTone.Focused Then
                Call rtb_Leave(rtbDecode2ndTone, New System.EventArgs)
            End If
            If Val(rtbDecode2ndTone.Text) <> 0 And rtbDecode2ndTone.Text <> "" Then
                Temp_RadioData.PrimaryInfo(SP).Tone2 = 3000000 / rtbDecode2ndTone.Text
            End If

            '-------------------------------------------
            ' Check Second Tone Duration Value
            '-------------------------------------------
            If rtbDecode2ndDur.Focused Then
                Call rtb_Leave(rtbDecode2ndDur, New System.EventArgs)
            End If
            If rtbDecode2ndDur.Text <> "" Then
                If Val(rtbDecode2ndDur.Text) > 7.96 Then
                    Temp_RadioData.PrimaryInfo(SP).Duration2 = CByte(Val("7.96") * 32)
                Else
                    Temp_RadioData.PrimaryInfo(SP).Duration2 = CByte(rtbDecode2ndDur.Text * 32)
                End If
            End If
            ' SelectedIndex is -1 when no table is selected.
            Temp_RadioData.PrimaryInfo(SP).DecodeTableNumber = cmbTwoToneTable.SelectedIndex
        ElseIf rbDTMF.Checked = True Then
            Temp_RadioData.UserPrefs.InbandSignal = 32 'This bit indicates DTMF if low, TwoTone if high
            Temp_RadioData.PrimaryInfo(SP).TwoToneEn = False     'This flag indicates the channel is not 2tone enabled

            '-------------------------------------------------
            'enter in the entered digits into the correct boxes
            '------------------------------------------------------

            'if the user leaves the Decode Unit ID string blank then give them
            'a warning and allow them to cancel out of message processing
            If rtbPriUnit.Text = "" Then
                msgtext = "DTMF Unit code was left blank. "
                msgtitle = "DTMF Form Error"
                ' The DialogResult values are Abort = 3, Retry = 4 and Ignore = 5. Retry is the
                ' default button.
                tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                           "return to editing, or ""Ignore"" to continue and save the changes.", _
                                           msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                ' Retry leaves with False so the user can keep editing. Abort also leaves with
                ' False through the Else below.
                If tmp_int16 = 4 Then Exit Function
                If tmp_int16 = 5 Then
                    ' Ignore stores a digit count of 0, because the text is blank. The digit array
                    ' is left as it was.
                    Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
                Else
                    Exit Function
                End If
            Else
                Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
                For i = 0 To Len(rtbPriUnit.Text) - 1         'done once for each digit in the ID string
                    ' Each character maps to its position in "0123456789ABCD*#". For example, "7"
                    ' gives 7, "*" gives 14 and "#" gives 15. vbTextCompare accepts lowercase a to
                    ' d. A character that is not in the list gives -1.
                    Temp_RadioData.ANIList(SP).DTMFData(i) = InStr("0123456789ABCD*#", Mid$(rtbPriUnit.Text, i + 1, 1), vbTextCompare) - 1
                Next i
            End If

            If chkGroupCall.Checked = True Then


                '----------------------------------------
                'if the user leaves the Group Call ID string blank then give them
                'a warning and allow them to cancel out of message processing
                '----------------------------------------------------------------
                If rtbGrpCall.Text = "" Then
                    msgtext = "DTMF Group Call code must be entered when Group Call is checked. "
                    msgtitle = "DTMF Form Error"
                    tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                               "return to editing, or ""Ignore"" to continue and save the changes.", _
                                               msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If tmp_int16 = 4 Then Exit Function
                    If tmp_int16 = 5 Then
                        Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
                    Else
                        Exit Function
                    End If
                Else
                    Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
                    For i = 0 To Len(rtbGrpCall.Text) - 1         'done once for each digit in the ID string
                        Temp_RadioData.ANIList(SP).DTMF_Group_Data(i) = InStr("0123456789ABCD*#", Mid$(rtbGrpCall.Text, i + 1, 1), vbTextCompare) - 1
                    Next i
                    ' Set only after the codes are stored. The Ignore path keeps the value taken
                    ' from the checkbox at the top.
                    Temp_RadioData.PrimaryInfo(SP).GroupCall = True             'if only comitting data for GroupCall
                End If

            Else
                ' Only the count is cleared. DTMF_Group_Data keeps its old digits.
                Temp_RadioData.PrimaryInfo(SP).GroupCall = False
                Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = 0
            End If                              'if chkGroupCall.checked=true

            If rtbAllCall.Focused Then
                ' This runs even when All Call is unchecked, so the box's leave handling always
                ' happens before the check.
                Call rtb_Leave(rtbAllCall, New System.EventArgs)
            End If
            If chkAllCall.Checked = True Then
                '----------------------------------------
                'if the user leaves the All Call ID string blank then give them
                'a warning and allow them to cancel out of message processing
                '----------------------------------------------------------------
                If rtbAllCall.Text = "" Then
                    msgtext = "DTMF All Call code must be entered when All Call is checked. "
                    msgtitle = "DTMF Form Error"
                    tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                               "return to editing, or ""Ignore"" to continue and save the changes.", _
                                               msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If tmp_int16 = 4 Then Exit Function
                    If tmp_int16 = 5 Then
                        Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
                    Else
                        Exit Function
                    End If
                Else
                    Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
                    For i = 0 To Len(rtbAllCall.Text) - 1         'done once for each digit in the ID string
                        Temp_RadioData.ANIList(SP).DTMF_All_Data(i) = InStr("0123456789ABCD*#", Mid$(rtbAllCall.Text, i + 1, 1), vbTextCompare) - 1
                    Next i
                    Temp_RadioData.PrimaryInfo(SP).AllCall = True               'if onlye comitting for AllCall
                End If
            Else
                Temp_RadioData.PrimaryInfo(SP).AllCall = False
                Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = 0
            End If                              'if chkAllCall.checked=true

        ElseIf rbSelcall.Checked = True Then
            Temp_RadioData.UserPrefs.InbandSignal = 48 'This bit indicates Selcall if high, TwoTone if high
            Temp_RadioData.PrimaryInfo(SP).TwoToneEn = False     'This flag indicates the channel is not 2tone enabled

            '----------------------------------------
            'if the user leaves the Unit ID string blank then give them
            'a warning and allow them to cancel out of message processing
            '----------------------------------------------------------------
            If rtbPriUnit.Text = "" Then
                msgtext = "Selcall Unit code must be entered. "
                msgtitle = "Selcall Form Error"
                tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                           "return to editing, or ""Ignore"" to continue and save the changes.", _
                                           msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If tmp_int16 = 4 Then Exit Function
                If tmp_int16 = 5 Then
                    Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
                Else
                    Exit Function
                End If
            Else
                Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
                ' Selcall digits go through hex2num rather than the DTMF character table. The loop
                ' is 1-based, so the array index is i - 1.
                For i = 1 To Len(rtbPriUnit.Text)         'done once for each digit in the ID string
                    Temp_RadioData.ANIList(SP).DTMFData(i - 1) = hex2num(Mid$(rtbPriUnit.Text, i, 1))
                Next i
            End If

            If chkGroupCall.Checked = True Then


                '-----------------------------------------------
                ' Check GroupCall String Padding with return
                '-----------------------------------------------
                If rtbGrpCall.Focused Then
                    Call rtb_Leave(rtbGrpCall, New System.EventArgs())
                End If

                '----------------------------------------
                'if the user leaves the Group Call ID string blank then give them
                'a warning and allow them to cancel out of message processing
                '----------------------------------------------------------------
                If rtbGrpCall.Text = "" Then
                    msgtext = "Selcall Group Call code must be entered when Group Call is checked. "
                    msgtitle = "Selcall Form Error"
                    tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                               "return to editing, or ""Ignore"" to continue and save the changes.", _
                                               msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If tmp_int16 = 4 Then Exit Function
                    If tmp_int16 = 5 Then
                        Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
                    Else
                        Exit Function
                    End If
                Else
                    Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
                    For i = 1 To Len(rtbGrpCall.Text)         'done once for each digit in the ID string
                        Temp_RadioData.ANIList(SP).DTMF_Group_Data(i - 1) = hex2num(Mid$(rtbGrpCall.Text, i, 1))
                    Next i
                    Temp_RadioData.PrimaryInfo(SP).GroupCall = True             'if only comitting data for GroupCall
                End If
            End If                              'if chkGroupCall.checked=true

            If chkAllCall.Checked = True Then
                '-----------------------------------------------
                ' Check AllCall String Padding with return
                '-----------------------------------------------
                If rtbAllCall.Focused Then
                    Call rtb_Leave(rtbAllCall, New System.EventArgs())
                End If

                '----------------------------------------
                'if the user leaves the All Call ID string blank then give them
                'a warning and allow them to cancel out of message processing
                '----------------------------------------------------------------
                If rtbAllCall.Text = "" Then
                    msgtext = "DTMF All Call code must be entered when All Call is checked. "
                    msgtitle = "DTMF Form Error"
                    tmp_int16 = MessageBox.Show(msgtext & "Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
                                               "return to editing, or ""Ignore"" to continue and save the changes.", _
                                               msgtitle, MessageBoxButtons.AbortRetryIgnore, _
                                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If tmp_int16 = 4 Then Exit Function
                    If tmp_int16 = 5 Then
                        Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
                    Else
                        Exit Function
                    End If
                Else
                    Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
                    For i = 0 To Len(rtbAllCall.Text) - 1         'done once for each digit in the ID string
                        Temp_RadioData.ANIList(SP).DTMF_All_Data(i) = hex2num(Mid$(rtbAllCall.Text, i + 1, 1))
                    Next i
                    Temp_RadioData.PrimaryInfo(SP).AllCall = True               'if only committing data for AllCall
                End If
            Else
                Temp_RadioData.PrimaryInfo(SP).AllCall = False
                Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = 0
            End If                              'if chkAllCall.checked=true

        Else
            ' With no in-band signalling, only the mode is cleared. The stored codes and counts
            ' are not touched.
            Temp_RadioData.UserPrefs.InbandSignal = 0
        End If

        '==========================================================
        'Open Squelch Table Select tables manually
        'Selecting none sets the ChanStruct table bits to 0
        '==========================================================
        Temp_RadioData.ChanStruct(SP, 8) = 0
        ' Byte 8 is zeroed just above, so the table bits, the 0x80 wideband bit and the 0x40
        ' direct-entry bit all start clear. Table index 1 gives 0x70, 2 gives 0x40, 3 gives 0x60
        ' and 4 gives 0x20. Index 0 or any other index leaves the table bits at 0. These values
        ' share bits with the 0x40 that is ORed below for direct entry.
        If cmbTableSelection.SelectedIndex <> 0 Then
            If cmbTableSelection.SelectedIndex = 1 Then
                Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H70S
            ElseIf cmbTableSelection.SelectedIndex = 2 Then
                Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H40S
            ElseIf cmbTableSelection.SelectedIndex = 3 Then
                Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H60S
            ElseIf cmbTableSelection.SelectedIndex = 4 Then
                Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H20S
            End If
        End If

        If chkWideband.Checked = True Then
            ' This must come after the table bits, because they are ORed into the same byte.
            Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H80S
        End If

        Temp_RadioData.UserPrefs.InbandDecodeResetTime = rtbResetTime.Text

        '  Return Code Freq --------------------------------------------------------------------

        If cmbRxFrqTable.SelectedIndex Then  'if the Freq in CMB == 0 then direct entry, else from table (Selected Index start from 0 )
            ' Index 0 is direct entry, so table entries start at SelectedIndex - 1. The table
            ' value is formatted to four digits and split into its first two and last two digits,
            ' and each pair is passed through BinToBcd. For example, 1234 gives 12 and 34. A value
            ' above 9999 formats to more digits, and the middle digits are then dropped.
            If VHFmodel = True Then
                Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(Val(Strings.Left(Format$(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(Val(Strings.Right(Format$(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))


            Else
                Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(Val(Strings.Left(Format$(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(Val(Strings.Right(Format$(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            End If
        Else
            ' Splits the strToFreq result into a high byte and a low byte. For example, 4660
            ' (&H1234) gives &H12 in byte 0 and &H34 in byte 1.
            Temp_RadioData.ChanStruct(SP, 0) = (Fix(strToFreq(rtbRxFreq.Text) / 256)) And &HFFS 'shift right 8 bits
            Temp_RadioData.ChanStruct(SP, 1) = strToFreq(rtbRxFreq.Text) And &HFFS '100 Hz frequency step
            'NOTE: Some freqeuncies end with hex B (ie 125.6684 = 00BCB) so even
            'if not exactly eqivalent after rounding(125.6000) it is close
            'Enable the user selectable 1.0000 frequency offset bit when frequencies do not end with an "0" or an "5"
            If VHFmodel = False Then Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H40S
        End If

        '  Rx DCS ----------------------------------------------------------------------
        tmp_int = cmbRxScc.SelectedIndex
        ' Indices 0 to 51 are stored as the BCD of the index itself, with byte 4 set to 0. For
        ' example, index 23 stores BinToBcd(23) in byte 5. Higher indices store the
        ' DQCCodeFromIndex result split into a high byte and a low byte.
        If tmp_int <= 51 Then   'if number less or equal to 51 th eselection is CDCSS (Not BCDCCS)
            Temp_RadioData.ChanStruct(SP, 4) = 0
            Temp_RadioData.ChanStruct(SP, 5) = BinToBcd(tmp_int)
        Else                    'if is BCDCS
            tmp_int = DQCCodeFromIndex(tmp_int) 'Hz into DPL code
            Temp_RadioData.ChanStruct(SP, 4) = Fix(tmp_int / 256) And &HFFS 'shift right 8 bits
            Temp_RadioData.ChanStruct(SP, 5) = tmp_int And &HFFS
        End If

        ' This must follow the code bytes, because it ORs 0x40 into byte 4. Only CheckState 1
        ' (Checked) sets the bit. Indeterminate (2) does not.
        If chkQCDecodePol.CheckState = 1 Then
            Temp_RadioData.ChanStruct(SP, 4) = Temp_RadioData.ChanStruct(SP, 4) Or &H40S
        End If

        '  Squelch Setting ---------------------------------------------------------
        Temp_RadioData.ChanStruct(SP, 9) = cmbSquelch.SelectedIndex
        ' Reached after all fields are written.
        CommitConvData = True
        Exit Function
ErrorHandler:
        CommitConvData = False
        ' Resume Next continues at the statement after the one that raised the error, so one
        ' failed field does not stop the remaining fields from being stored.
        Resume Next

    End Function

#End Region

#Region "Old Designer Variables"



#End Region

End Class
