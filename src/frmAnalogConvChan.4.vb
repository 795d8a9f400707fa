' Edits one conventional channel's receive settings and in-band signaling (two-tone, DTMF,
' Selcall) on a working copy of the radio data. The Load handler copies RadioData into
' Temp_RadioData, sets tooltips, builds the two-tone list and then calls EditConvChnlData.
' LoadConvData decodes channel 0's packed bytes into the controls. The text boxes share Enter and
' KeyDown handlers that save OldValue and MaxLength in shared fields, and EnterFreq and
' EnterFreqCR read those fields to filter keys, snap frequencies and undo bad input. Done
' validates, commits, and copies the working copy back only when the commit succeeds.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes channel 0 of Temp_RadioData into the form's controls and returns True. Any runtime
    ''' error jumps to ldErr and returns False, which can leave the controls only partly filled.
    ''' </summary>
    Function LoadConvData() As Boolean
        On Error GoTo ldErr

        ' SP is a shared channel index that is fixed at 0 here, so every ChanStruct, PrimaryInfo
        ' and ANIList read below uses entry 0.
        SP = 0

        rtbRxFreq.Text = ""


        'init MURS
        If MURS Then
            rtbRxFreq.Enabled = False
            chkQCDecodePol.Visible = False
        Else
            rtbRxFreq.Enabled = True
            chkQCDecodePol.Visible = True
        End If

        If WidebandEn Then
        End If

        ' Bit 6 (mask 64) of byte 4 drives the polarity box. IIf yields 1 or 0, which map to
        ' Checked and Unchecked.
        chkQCDecodePol.CheckState = VB.IIf((Temp_RadioData.ChanStruct(SP, 4) And 64) <> 0, 1, 0)

        ' Only the low three bits of byte 9 are used, so the squelch index is always 0 to 7.
        cmbSquelch.SelectedIndex = (Temp_RadioData.ChanStruct(SP, 9) And 7)

        Dim Freq_Table_select As Byte

        Dim mystr As String
        Dim I As Short
        ' Builds four decimal digits from two BCD bytes. For example, bytes &H12 and &H34 give
        ' "12" and "34", so mystr is "1234".
        mystr = VB.Format(BcdToBin(Temp_RadioData.ChanStruct(SP, 0)), "00") & VB.Format(BcdToBin(Temp_RadioData.ChanStruct(SP, 1)), "00")

        If Val(mystr) = 0 Then
            cmbTableSelection.SelectedIndex = 5
            cmbRxFrqTable.SelectedIndex = 1
        ElseIf VB.Left(mystr, 1) <> 0 Then

            ' The entry at position 5 is removed before index 5 is selected, so the selection
            ' falls on whichever entry followed it.
            cmbTableSelection.Items.RemoveAt(5)
            cmbTableSelection.SelectedIndex = 5

            cmbRxFrqTable.SelectedIndex = 0
            ' Masks bits 4 to 6 and then integer-divides by 15. Here 0 gives 0, 32 gives 2, and 64
            ' gives 4, so only 0 and 2 set VHFmodel. The frequency text is built from the two raw
            ' bytes as one 16-bit word, byte 0 times 256 plus byte 1.
            Freq_Table_select = (Temp_RadioData.ChanStruct(SP, 8) And 112) \ 15
            If Freq_Table_select = 0 Or Freq_Table_select = 2 Then
                VHFmodel = True
            Else
                VHFmodel = False
            End If
            rtbRxFreq.Text = freqToStr(((Temp_RadioData.ChanStruct(SP, 0) * 256) + Temp_RadioData.ChanStruct(SP, 1)), VHFmodel)

        Else
            ' Uses the same arithmetic as above: 0 gives 0, 32 gives 2, 64 gives 4, 96 gives 6 and
            ' 112 gives 7. The masked values 16, 48 and 80 give 1, 3 and 5 and fall to index 5.
            Freq_Table_select = (Temp_RadioData.ChanStruct(SP, 8) And 112) \ 15
            Select Case Freq_Table_select
                Case 0
                    cmbTableSelection.SelectedIndex = 0
                Case 7
                    cmbTableSelection.SelectedIndex = 1
                Case 4
                    cmbTableSelection.SelectedIndex = 2
                Case 6
                    cmbTableSelection.SelectedIndex = 3
                Case 2
                    cmbTableSelection.SelectedIndex = 4
                Case Else
                    cmbTableSelection.SelectedIndex = 5
            End Select

            If cmbTableSelection.SelectedIndex <> 5 Then
                cmbTableSelection.Items.RemoveAt(5)
            End If

            ' This branch does not set VHFmodel, so the table searched depends on the value left
            ' in the shared flag by earlier code.
            If VHFmodel Then
                For I = 0 To VHF_Freq_Table.Count - 1
                    If Val(mystr) = VHF_Freq_Table(I) Then Exit For
                Next I
                If I > (VHF_Freq_Table.Count - 1) Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    I = 0
                End If
            Else
                For I = 0 To UHF_Freq_Table.Count - 1
                    If Val(mystr) = UHF_Freq_Table(I) Then Exit For
                Next I
                If I > (UHF_Freq_Table.Count - 1) Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    I = 0
                End If
            End If

            cmbRxFrqTable.SelectedIndex = I + 1
            rtbRxFreq.Text = FormatFreq(Temp_RadioData.FreqTable(I))

        End If

        ' Bit 7 (mask 128) of byte 8 holds the wideband flag.
        If (Temp_RadioData.ChanStruct(SP, 8) And 128) = 128 Then
            chkWideband.Checked = True
        Else
            chkWideband.Checked = False
        End If



        freqset = cmbRxFrqTable.SelectedIndex

        rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
        ChkDecod_w_SubtoneTurnOff.Checked = Temp_RadioData.PrimaryInfo(SP).Decod_w_Subtone
        chkAllCall.Checked = Temp_RadioData.PrimaryInfo(SP).AllCall
        chkGroupCall.Checked = Temp_RadioData.PrimaryInfo(SP).GroupCall
        ' The CheckedChanged handlers are called directly because setting Checked to the value it
        ' already has raises no event, and the dependent controls still need updating.
        chkAllCall_CheckedChanged(chkAllCall, New System.EventArgs())
        chkGroupCall_CheckedChanged(chkGroupCall, New System.EventArgs())

        Dim fw_table1 As String

        ' The signaling mode comes from the global UserPrefs rather than from the channel. Only 0,
        ' 16, 32 and 48 are recognised, and any other value shows None without touching the
        ' two-tone combo.
        Select Case (Temp_RadioData.UserPrefs.InbandSignal)
            Case 0 'none
                rbNone.Checked = True
                cmbTwoToneTable.SelectedIndex = 1
                cmbTwoToneTable_Click(cmbTwoToneTable, New System.EventArgs())
            Case 16 ' 2 tone
                rb2Tone.Checked = True
                cmbTwoToneTable.SelectedIndex = Temp_RadioData.PrimaryInfo(SP).DecodeTableNumber
                fw_table1 = ""

                If (chkAllCall.Checked) Then
                    ' Shows 3000000 divided by ToneAll, rounded to one decimal. For example, 3000
                    ' shows 1000.0.
                    rtbDecodeAllCallTone.Text = Math.Round(3000000 / Temp_RadioData.PrimaryInfo(SP).ToneAll, 1)
                    rtbDecodeAllCallTone.SelectionAlignment = HorizontalAlignment.Center
                    ' Durations are stored in units of 1/32, matching the " Sec" labels built in
                    ' Load. For example, 8 shows 0.25, and 255 (7.97) is above 7.96 and so shows
                    ' "8".
                    fw_table1 = Temp_RadioData.PrimaryInfo(SP).DurationAll / 32
                    If CDbl(fw_table1) > 7.96 Then
                        rtbDecodeAllCallDur.Text = "8"
                    Else
                        rtbDecodeAllCallDur.Text = Math.Round(Temp_RadioData.PrimaryInfo(SP).DurationAll / 32, 2).ToString
                    End If
                    rtbDecodeAllCallDur.SelectionAlignment = HorizontalAlignment.Center
                End If
                fw_table1 = ""

                ' When Group Call is checked, the same All Call duration box is filled again from
                ' DurationAll with the same clamp.
                If (chkGroupCall.Checked) Then
                    fw_table1 = Temp_RadioData.PrimaryInfo(SP).DurationAll / 32
                    If CDbl(fw_table1) > 7.96 Then
                        rtbDecodeAllCallDur.Text = "8"
                    Else
                        rtbDecodeAllCallDur.Text = Math.Round(Temp_RadioData.PrimaryInfo(SP).DurationAll / 32, 2).ToString
                    End If
                    rtbDecodeAllCallDur.SelectionAlignment = HorizontalAlignment.Center
                End If

            Case 32 ' DTMF
                rbDTMF.Checked = True

                fw_table1 = ""
                For I = 0 To Temp_RadioData.ANIList(SP).DTMF_NumDigits - 1


                    ' Each digit value picks one character from the 16-character set, one-based
                    ' through Mid. For example, 10 gives "A", 14 gives "*" and 15 gives "#".
                    fw_table1 = fw_table1 & Mid("0123456789ABCD*#", Temp_RadioData.ANIList(SP).DTMFData(I) + 1, 1)
                Next I
                rtbPriUnit.Text = fw_table1
                rtbPriUnit.SelectionAlignment = HorizontalAlignment.Center

                fw_table1 = ""
                If (chkAllCall.Checked) Then
                    For I = 0 To (Temp_RadioData.ANIList(SP).DTMF_All_NumDigits - 1)

                        fw_table1 = fw_table1 & Mid("0123456789ABCD*#", Temp_RadioData.ANIList(SP).DTMF_All_Data(I) + 1, 1)
                    Next I
                    rtbAllCall.Text = fw_table1
                    rtbAllCall.SelectionAlignment = HorizontalAlignment.Center

                End If
                fw_table1 = ""
                If (chkGroupCall.Checked) Then
                    For I = 0 To (Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits - 1)
                        fw_table1 = fw_table1 & Mid("0123456789ABCD*#", Temp_RadioData.ANIList(SP).DTMF_Group_Data(I) + 1, 1)
                    Next I
                    rtbGrpCall.Text = fw_table1
                    rtbGrpCall.SelectionAlignment = HorizontalAlignment.Center
                End If
                ' DTMF mode still resets the two-tone combo to its first preset and runs its Click
                ' handler so the tone fields stay consistent.
                cmbTwoToneTable.SelectedIndex = 1
                cmbTwoToneTable_Click(cmbTwoToneTable, New System.EventArgs())

            Case 48 ' SELECALL
                rbSelcall.Checked = True

                fw_table1 = ""
                For I = 0 To Temp_RadioData.ANIList(SP).DTMF_NumDigits - 1

                    ' Selcall digits are shown as hexadecimal rather than through the DTMF
                    ' character set, so 10 shows "A" and 15 shows "F".
                    fw_table1 = fw_table1 & Hex(Temp_RadioData.ANIList(SP).DTMFData(I))
                Next I


                rtbPriUnit.Text = fw_table1
                rtbPriUnit.SelectionAlignment = HorizontalAlignment.Center

                fw_table1 = ""
                If (chkAllCall.Checked) Then
                    For I = 0 To Temp_RadioData.ANIList(SP).DTMF_All_NumDigits - 1
                        fw_table1 = fw_table1 & Hex(Temp_RadioData.ANIList(SP).DTMF_All_Data(I))
                    Next I
                    rtbAllCall.Text = fw_table1
                    rtbAllCall.SelectionAlignment = HorizontalAlignment.Center
                End If
                fw_table1 = ""

                If (chkGroupCall.Checked) Then

                    For I = 0 To (Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits - 1)
                        fw_table1 = fw_table1 & Hex(Temp_RadioData.ANIList(SP).DTMF_Group_Data(I))
                    Next I
                    rtbGrpCall.Text = fw_table1
                    rtbGrpCall.SelectionAlignment = HorizontalAlignment.Center
                End If
                cmbTwoToneTable.SelectedIndex = 1
                cmbTwoToneTable_Click(cmbTwoToneTable, New System.EventArgs())

            Case Else
                rbNone.Checked = True
        End Select


        ' The reset time is also global in UserPrefs rather than per channel.
        rtbResetTime.Text = Temp_RadioData.UserPrefs.InbandDecodeResetTime
        rtbResetTime.SelectionAlignment = HorizontalAlignment.Center
        Return True
ldErr:
        Return False
    End Function

    ''' <summary>
    ''' A failed check prompts the user. OK keeps the form open for editing, and Cancel closes it
    ''' without copying Temp_RadioData back.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        ' Closed, not disposed, here: Mono enables the main form again only as a dialog closes;
        ' the FormClosed handler disposes it.
        msgtitle = "Form System Error"
        Select Case CheckConvData()
            Case False
                Dim ans As Short
                ' The prompt uses whatever msgtext holds after CheckConvData has run.
                ans = MsgBox(msgtext & " Press ""OK"" to return to editing, or ""Cancel"" to exit discarding any changes.", MsgBoxStyle.OkCancel, msgtitle)
                If ans = MsgBoxResult.Cancel Then
                    Close()
                End If
            Case True
                ' RadioData is replaced only when the commit succeeds, but the form is closed
                ' either way.
                If CommitConvData() Then
                    RadioData = Temp_RadioData
                End If
                Close()
        End Select
    End Sub

    Private Sub frmConvChnl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Every close path reaches this handler, including Cancel and a failed commit.
        Dispose()
    End Sub

    Private Sub frmConvChnl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' All editing works on Temp_RadioData. RadioData is assigned only in cmdDone_Click.
        Temp_RadioData = RadioData

        Dim ctr As Integer
        Dim tpt1 As String
        Dim tdur1 As String
        Dim tpt2 As String
        Dim tdur2 As String
        Dim ResetTimeTip As String = "Paging Decode will be reset after the programmed Decode Reset Time. Decode Reset Time can be programmed for 0-255 seconds, "
        ToolTip1.SetToolTip(rtbResetTime, ResetTimeTip)
        Dim SquelchTip As String = "Select a number between -2 and 5 to adjust the receiver carrier squelch setting. A number" & ControlChars.CrLf & "-2 will set the squelch sensitivity to allow a weak, distant signal to be  received. A number" & ControlChars.CrLf & "5 will set the squelch sensitivity to block out all but strong, near range signals."
        ToolTip1.SetToolTip(cmbSquelch, SquelchTip)
        Dim RxFrqTbTip As String = "Selects frequency and bandwidth from a list."
        ToolTip1.SetToolTip(cmbRxFrqTable, RxFrqTbTip)
        Dim cmbRxTblSelTip As String = "Selects the frequency code from the list."
        ToolTip1.SetToolTip(cmbTableSelection, cmbRxTblSelTip)
        Dim Rx_sccTip As String = "Selects subaudible tone/code from list. If a tone/code is selected the received" & ControlChars.CrLf & "signal must have the proper subaudible tone/code to be heard. None means no" & ControlChars.CrLf & "subaudible tone/code is required for the signal to be heard."
        ToolTip1.SetToolTip(cmbRxScc, Rx_sccTip)
        Dim QCDecodePolTip As String = "Inverts polarity of digital signaling for use with other radios which require it."
        ToolTip1.SetToolTip(chkQCDecodePol, QCDecodePolTip)
        Dim BandwidthTip As String = "Optimizes the unit for wideband (25 kHz Bandwidth, +/-5 kHz deviation operation.)"
        ToolTip1.SetToolTip(chkWideband, BandwidthTip)
        Dim PriUnitTip As String = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of 3 to 7 codes" & ControlChars.CrLf & "will be sent at the beginning of each transmission i.e. when the PTT button is pressed."
        ToolTip1.SetToolTip(rtbPriUnit, PriUnitTip)
        Dim Decode1stToneTip As String = "The 1st tone of the 2-tone sequence can be programmed to any audio frequency between" & ControlChars.CrLf & "300 and 1500 Hz with 1 Hz resolution. In addition, its minimum on time for decoding" & ControlChars.CrLf & "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(rtbDecode1stTone, Decode1stToneTip)
        ToolTip1.SetToolTip(rtbDecode1stDur, Decode1stToneTip)
        Dim Decode2ndToneTip As String = "The 2nd tone of the 2-tone sequence can be programmed to any audio frequency between" & ControlChars.CrLf & "300 and 1500 Hz with 1 Hz resolution. In addition, its minimum on time for decoding" & ControlChars.CrLf & "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(rtbDecode2ndTone, Decode2ndToneTip)
        ToolTip1.SetToolTip(rtbDecode2ndDur, Decode2ndToneTip)


        Dim AllCallToneTip As String = "The All Call tone (all units respond) can be programmed to any frequency between 300" & ControlChars.CrLf & "and 1500 Hz. In addition, its minimum on time for decoding can be programmed from" & ControlChars.CrLf & ".25 to 8 seconds."
        ToolTip1.SetToolTip(rtbDecodeAllCallTone, AllCallToneTip)
        ToolTip1.SetToolTip(rtbDecodeAllCallDur, AllCallToneTip)
        Dim CmbtwoTnTblTip As String = "Nine predetermined 2-tone codes are preprogrammed into the unit and numbered." & ControlChars.CrLf & "These nine codes are supported by other Ralredor radio products which have 2-tone" & ControlChars.CrLf & "signaling as an option."
        ToolTip1.SetToolTip(cmbTwoToneTable, CmbtwoTnTblTip)
        Dim ChkDecodTip As String = "Checking this box will enable Inband Decode w/Subtone."
        ToolTip1.SetToolTip(ChkDecod_w_SubtoneTurnOff, ChkDecodTip)

        Dim GrpCallTip As String = "Successful decode is recognized when the first tone of the two tone pair is received" & ControlChars.CrLf & "for the All Call duration. If this option is selected, the All Call time must be" & ControlChars.CrLf & "longer than the 1st Tone time."
        ToolTip1.SetToolTip(chkGroupCall, GrpCallTip)
        Dim AllCallTip As String = "Checking this box will enable All Call tone decode."
        ToolTip1.SetToolTip(chkAllCall, AllCallTip)
        ' The list is rebuilt on each load. Index 0 is "custom", and presets 0 to 8 fill indexes 1
        ' to 9 labelled 91 to 99, which matches the index range LoadConvData assigns.
        cmbTwoToneTable.Items.Clear()
        cmbTwoToneTable.Items.Insert(0, "custom")

        For ctr = 0 To 8
            tpt1 = "    " & VB.FormatNumber(Math.Round(Temp_RadioData.TwoToneTable(ctr).Tone1, 1), 1) & " Hz"
            ' Durations are divided by 32 to get seconds. For example, 16 shows "0.5 Sec".
            tdur1 = "  " & Math.Round(Temp_RadioData.TwoToneTable(ctr).Duration1 / 32, 2) & " Sec"
            tpt2 = "    " & VB.FormatNumber(Math.Round(Temp_RadioData.TwoToneTable(ctr).Tone2, 1), 1) & " Hz"
            tdur2 = "  " & Math.Round(Temp_RadioData.TwoToneTable(ctr).Duration2 / 32, 2) & " Sec"
            cmbTwoToneTable.Items.Insert(ctr + 1, CStr(ctr + 91) + tpt1 + tdur1 + tpt2 + tdur2)

        Next
        ' Runs only after Temp_RadioData and the two-tone list are ready.
        EditConvChnlData(0, False)

    End Sub

    ''' <summary>
    ''' Validates and normalises a typed frequency when the entry is committed. It first restores
    ''' the MaxLength saved in MyLength, because rtb_KeyDown shrinks it on Enter.
    ''' </summary>
    Sub EnterFreqCR(ByRef sender As System.Windows.Forms.RichTextBox)
        Dim ctr As Integer
        Dim tempstr As String
        Dim TFreq As String

        tempstr = ""

        sender.MaxLength = MyLength
        For ctr = 1 To Len(sender.Text)
            TFreq = Mid(sender.Text, ctr, 1)
            ' Dashes count as zeros, so a partly filled mask still parses as a number.
            If TFreq = "-" Then
                tempstr = tempstr & "0"
            Else
                tempstr = tempstr & TFreq
            End If
        Next ctr


        If IsNumeric(tempstr) Then
            ' The hard limits decide the band, and that choice overwrites the shared VHFmodel flag
            ' used by LoadConvData. A value outside both bands reverts to OldValue and exits
            ' before the alignment step.
            If CDbl(tempstr) >= VHF_Hard_thisMin And CDbl(tempstr) <= VHF_Hard_thisMax Then
                VHFmodel = True
            ElseIf CDbl(tempstr) >= UHF_Hard_thisMin And CDbl(tempstr) <= UHF_Hard_thisMax Then
                VHFmodel = False
            Else
                MsgBox("Value must be between " & VHF_Hard_thisMin.ToString & "MHz and " & VHF_Hard_thisMax.ToString & "MHz or " & UHF_Hard_thisMin.ToString & "MHz and " & UHF_Hard_thisMax.ToString & "MHz", MsgBoxStyle.Exclamation, "Out of Range!")
                sender.Text = OldValue
                Exit Sub
            End If
            If VHFmodel Then
                ' Snaps to 0.0025 steps. For example, 146.5213 / 0.0025 = 58608.52, which rounds
                ' to 58609 and gives "146.52250".
                sender.Text = VB.Format(Math.Round(0.0025 * Math.Round(CDbl(tempstr) / 0.0025, 0), 4), "###.00000")
            Else
                ' Snaps to 0.00625 steps. For example, 450.0031 / 0.00625 = 72000.496, which
                ' rounds to 72000 and gives "450.00000".
                sender.Text = VB.Format(Math.Round(0.00625 * Math.Round(CDbl(tempstr) / 0.00625, 0), 5), "###.00000")
            End If
            ' OldValue moves to the new text only when FreqRangeCheck accepts it, so the next bad
            ' entry reverts to the last accepted value.
            If FreqRangeCheck(sender) Then
                OldValue = sender.Text
            End If
        Else
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' A KeyPress filter for frequency boxes. Backspace passes, Enter is swallowed and commits
    ''' through rtb_Leave, and a second "." is dropped.
    ''' </summary>
    Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As System.Windows.Forms.RichTextBox)
        ' This static local hides the shared SP channel index, so tracking the caret never changes
        ' which channel LoadConvData reads.
        Static SP As Short
        Select Case e.KeyChar
            Case ChrW(8)  'back space
            Case ChrW(13) 'return
                e.KeyChar = ChrW(0)
                rtb_Leave(sender, New System.EventArgs())
            Case "."c
                If InStr(1, sender.Text, ".", CompareMethod.Text) <> 0 Then e.KeyChar = ChrW(0)
            Case Else
                SP = sender.SelectionStart
                ' Typing at caret position 3 with no dot yet inserts one and moves the caret to 4.
                ' For example, "146" followed by 5 becomes "146.5". This happens before the digit
                ' test, so a rejected key can still insert the dot.
                If ((SP = 3) And (InStr(1, sender.Text, ".", CompareMethod.Text) = 0)) Then
                    sender.Text = VB.Left(sender.Text, SP) & "." & VB.Right(sender.Text, Len(sender.Text) - SP)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    SP = 4
                    sender.SelectionStart = SP
                    If sender.SelectionLength > 0 Then sender.SelectionLength = sender.SelectionLength - 1
                End If
                If Char.IsDigit(e.KeyChar) = False Then
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves MaxLength and the current text so EnterFreqCR and other handlers can restore them
    ''' after Enter or bad input.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbResetTime.Enter, rtbAllCall.Enter, rtbGrpCall.Enter, rtbPriUnit.Enter, rtbDecode2ndDur.Enter, rtbDecode1stDur.Enter, rtbDecode1stTone.Enter, rtbDecode2ndTone.Enter, rtbDecodeAllCallDur.Enter, rtbDecodeAllCallTone.Enter, rtbRxFreq.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbResetTime.KeyDown, rtbAllCall.KeyDown, rtbGrpCall.KeyDown, rtbPriUnit.KeyDown, rtbDecode2ndDur.KeyDown, rtbDecode1stDur.KeyDown, rtbDecode1stTone.KeyDown, rtbDecode2ndTone.KeyDown, rtbDecodeAllCallDur.KeyDown, rtbDecodeAllCallTone.KeyDown, rtbRxFreq.KeyDown
        MyLength = sender.MaxLength
        ' On Enter the box is capped at its current length. MyLength keeps the previous limit so
        ' EnterFreqCR can put it back.
        If e.KeyCode = Keys.Enter Then sender.MaxLength = sender.TextLength
    End Sub

End Class
