' Validates and normalizes the fields of an analog conventional channel form and keeps its
' selection controls in step with one another. One shared Leave handler checks or reformats each
' field, chosen by control name, and restores the previously accepted text held in OldValue when a
' check fails. It does nothing while loading is True. A helper turns a receive-code combo item
' into an integer code, and another rebuilds the frequency table combo from Temp_RadioData. The
' call-type radio buttons switch panels and set the labels, accessible names and tooltips that the
' Leave handler later uses in its messages. Option Compare Text makes the Select Case comparisons
' on control names and texts case-insensitive.
Option Compare Text

Partial Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender is late-bound as Object, so properties such as name, tag and SelectionAlignment
    ''' are resolved at run time on whatever control fired Leave.
    ''' </summary>
    Private Sub rtb_Leave(sender As Object, e As EventArgs) Handles rtbResetTime.Leave, rtbAllCall.Leave, rtbGrpCall.Leave, rtbPriUnit.Leave, rtbDecode2ndDur.Leave, rtbDecode1stDur.Leave, rtbDecode1stTone.Leave, rtbDecode2ndTone.Leave, rtbDecodeAllCallDur.Leave, rtbDecodeAllCallTone.Leave, rtbRxFreq.Leave
        Dim x As Integer = 0
        If loading = True Then Exit Sub
        ' MaxLength is reapplied from MyLength only when MyLength is nonzero; a zero MyLength
        ' leaves the control's limit unchanged.
        If MyLength <> 0 Then sender.MaxLength = MyLength
        Select Case sender.name
            ' An empty call code is accepted, but one or two characters raise a message naming the
            ' field by its AccessibleName. The text is kept, and Exit Sub skips the centering
            ' applied by the other cases.
            Case Is = "rtbPriUnit", "rtbGrpCall", "rtbAllCall"
                If sender.TextLength <> 0 Then
                    If Len(sender.text) < 3 Then
                        MsgBox("The number of characters for " & sender.accessiblename & " is less than the 3 required.", MsgBoxStyle.OkOnly, "DTMF Code Length Error")
                        Exit Sub
                    End If
                End If
            Case Is = "rtbIDCode"
                ' An ID code of one or two characters is rejected: the text reverts to OldValue
                ' and focus returns to the box. Empty or three or more characters pass.
                If Len(sender.Text) < 3 And Not Len(sender.Text) = 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...ID Code must have 3 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                    sender.forecolor = Color.Black
                    sender.backcolor = Color.White
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
                Exit Select
            Case Is = "rtbDecode1stDur", "rtbDecode2ndDur", "rtbDecode1stDur", "rtbDecode2ndDur", "rtbDecodeAllCallDur"
                Try
                    ' Durations snap to steps of 1/32 because x is an Integer. For example, 0.1
                    ' gives 3.2, which is stored as 3, and 3/32 = 0.09375 is shown as 0.09. A
                    ' value of 0.5 gives 16 and stays 0.5.
                    x = CDbl(sender.Text) * 32
                    sender.Text = CStr(Math.Round(x / 32, 2))
                Catch ex As InvalidCastException
                    sender.Text = OldValue
                End Try
                ' A range check runs only when the control's Tag is set. On success the new text
                ' becomes OldValue; on failure the old text returns.
                If sender.tag <> "" Then
                    If CompareMinMaxRTB(sender) = True Then
                        OldValue = sender.text
                    Else
                        sender.text = OldValue
                    End If
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
                Exit Select
            Case Is = "rtbDecode1stTone", "rtbDecode2ndTone", "rtbDecodeAllCallTone", "rtbEncode1stTone", "rtbEncode1stTone", "rtbEncode2ndTone"
                If sender.text <> "" Then
                    Try
                        If Val(sender.Text = 0) <> 0 Then sender.Text = ""
                    Catch ex As InvalidCastException
                        sender.Text = OldValue
                    End Try
                End If
                Select Case sender.text
                    ' A zero, an empty field or a lone line feed clears the tone.
                    Case Is = "0", Is = "", Is = vbLf
                        sender.text = ""
                    Case Else
                        Try
                            ' The tone is turned into a divisor of 3,000,000 and rounded into the
                            ' Integer x. For example, 1000 gives 3000. frmMain.Conv2ToneFreq then
                            ' builds the displayed text from that value. Zero never reaches this
                            ' division because the case above clears it first.
                            x = 3000000 / CDbl(sender.Text)
                            sender.Text = frmMain.Conv2ToneFreq(x)
                        Catch ex As InvalidCastException
                            sender.Text = OldValue
                        End Try
                        If sender.tag <> "" Then
                            If CompareMinMaxRTB(sender) = True Then
                                OldValue = sender.text
                            Else
                                sender.text = OldValue
                            End If
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
                Exit Select
            Case Is = "rtbRxFreq"
                ' Typing a receive frequency by hand while a table entry is selected resets the
                ' table combo to its "none" item at index 0, disables it, and sets
                ' cmbTableSelection to index 5. Only when no table entry is selected is the typed
                ' text handled by EnterFreqCR.
                If cmbRxFrqTable.SelectedIndex <> 0 Then
                    cmbRxFrqTable.SelectedIndex = 0
                    cmbRxFrqTable.Enabled = False
                    cmbTableSelection.SelectedIndex = 5
                Else
                    EnterFreqCR(sender)
                End If
                If WidebandEn = True Then
                End If
            Case "rtbRepeaterAddress"
                ' Val returns 0 for zero and for text that does not start with a number, so either
                ' case clears the address and records the empty text as OldValue.
                If Val(sender.text) = 0 Then
                    sender.text = ""
                    OldValue = sender.text
                Else
                    If CompareMinMaxRTB(sender) = True Then
                        sender.text = sender.Text
                        OldValue = sender.text
                    Else
                        sender.text = OldValue
                    End If
                    ' If the range check left the box empty while an earlier value exists, that
                    ' value is put back and focus returns to the box.
                    If sender.Text = "" And OldValue <> "" Then
                        sender.Text = OldValue
                        sender.focus()
                    End If
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case Is = "rtbDTMF"
                If Len(sender.Text) < 3 And Not Len(sender.Text) = 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...DTMF ANI Code must have 3 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                    sender.forecolor = Color.Black
                    sender.backcolor = Color.White
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case Else
                ' Any other field, such as rtbResetTime, is only range-checked, with the same
                ' revert-and-refocus rule applied to an emptied box.
                If CompareMinMaxRTB(sender) = True Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If

                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select

    End Sub

    Private Function DQCCodeFromIndex(ByRef Index As Short) As Integer
        ' The last three characters of the combo item are read as an octal number and added to
        ' &H8000. For example, an item ending in "023" gives &O23 = 19, so the result is 32768 +
        ' 19 = 32787.
        Dim StringAsOctal As String = "&O" & Trim(Microsoft.VisualBasic.Right(cmbRxScc.Items(Index), 3))
        Dim Code As Integer = &H8000 + CInt(StringAsOctal)
        Return Code
    End Function

    Private Sub frmConvChnl_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub SetFrequencyTable()
        'sets the table of frequencies
        Dim j As Integer
        Dim i As Integer = cmbRxFrqTable.SelectedIndex
        ' The combo always starts with "none", so item k (k ≥ 1) matches entry k-1 of FreqTable
        ' and BWTable, each formatted through frmMain.dot_star_tag.
        cmbRxFrqTable.Items.Clear()
        cmbRxFrqTable.Items.Add("none")
        For j = 1 To N_Table_Freqs
            cmbRxFrqTable.Items.Add(frmMain.dot_star_tag(Temp_RadioData.FreqTable(j - 1), Temp_RadioData.BWTable(j - 1), "", ""))
        Next j
        ' Removes items from the end until at most N_Table_Freqs entries remain after "none".
        j = cmbRxFrqTable.Items.Count - 1
        If j > N_Table_Freqs Then
            Do
                cmbRxFrqTable.Items.RemoveAt(j)
                j = j - 1
            Loop Until j <= N_Table_Freqs
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so the
    ''' result depends only on which button is checked afterwards.
    ''' </summary>
    Private Sub rbSelcall_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbNone.CheckedChanged, rbSelcall.CheckedChanged, rbDTMF.CheckedChanged, rb2Tone.CheckedChanged
        Dim str As String
        ' Choosing none shows the two-tone panel, disables the primary panel and unchecks group
        ' and all call, so no call option stays active.
        If rbNone.Checked = True Then
            pnl2Tone.BringToFront()
            pnlPrimary.Enabled = False
            chkGroupCall.Checked = False
            chkAllCall.Checked = False
        ElseIf rb2Tone.Checked = True Then
            pnl2Tone.BringToFront()
            pnlPrimary.Enabled = True
        ElseIf rbDTMF.Checked = True Then
            pnlDTMF_SELCALL.BringToFront()
            pnlPrimary.Enabled = True
            ' Each label text and field AccessibleName is the radio button's AccessibleDescription
            ' followed by the label's own AccessibleDescription. rtb_Leave uses that name in its
            ' code-length message.
            lblUnitCall.Text = rbDTMF.AccessibleDescription & Me.lblUnitCall.AccessibleDescription
            rtbPriUnit.AccessibleName = rbDTMF.AccessibleDescription & Me.lblUnitCall.AccessibleDescription
            lblGrpCall.Text = rbDTMF.AccessibleDescription & Me.lblGrpCall.AccessibleDescription
            rtbGrpCall.AccessibleName = rbDTMF.AccessibleDescription & Me.lblGrpCall.AccessibleDescription
            lblAllCall.Text = rbDTMF.AccessibleDescription & Me.lblAllCall.AccessibleDescription
            rtbAllCall.AccessibleName = rbDTMF.AccessibleDescription & Me.lblAllCall.AccessibleDescription
            str = "When this field is filled in with DTMF codes (0-9,# ,* ,A ,B ,C ,D) the sequence of 3 to 7 codes" & vbCrLf & "will be decoded at the beginning of each transmission."
            ToolTip1.SetToolTip(rtbPriUnit, str)
            ToolTip1.SetToolTip(rtbGrpCall, str)
            ToolTip1.SetToolTip(rtbAllCall, str)
        ElseIf rbSelcall.Checked = True Then
            pnlDTMF_SELCALL.BringToFront()
            pnlPrimary.Enabled = True
            lblUnitCall.Text = rbSelcall.AccessibleDescription & Me.lblUnitCall.AccessibleDescription
            rtbPriUnit.AccessibleName = rbSelcall.AccessibleDescription & Me.lblUnitCall.AccessibleDescription
            lblGrpCall.Text = rbSelcall.AccessibleDescription & Me.lblGrpCall.AccessibleDescription
            rtbGrpCall.AccessibleName = rbSelcall.AccessibleDescription & Me.lblGrpCall.AccessibleDescription
            lblAllCall.Text = rbSelcall.AccessibleDescription & Me.lblAllCall.AccessibleDescription
            rtbAllCall.AccessibleName = rbSelcall.AccessibleDescription & Me.lblAllCall.AccessibleDescription
            str = "When this field is filled in with ID codes (0-9, A, B, C, D) the sequence of 3 to 7 codes will " & vbCrLf & "decoded at the beginning of each transmission."
            ToolTip1.SetToolTip(rtbPriUnit, str)
            ToolTip1.SetToolTip(rtbGrpCall, str)
            ToolTip1.SetToolTip(rtbAllCall, str)
        End If
    End Sub
End Class
