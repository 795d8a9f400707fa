' Filters keystrokes for the form's rich text boxes, choosing rules by the sending control's name.
' Tone and duration boxes take digits and a point, the unit and call boxes take the DTMF or
' Selcall character set, the receive frequency box hands keys to EnterFreq, and any other box
' takes digits only. Escape restores OldValue, and Enter commits through rtb_Leave and resets
' MaxLength to MyLength. Option Compare Text makes the name match and the "none" test ignore case.
Option Compare Text

Partial Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDecodeAllCallTone.KeyPress, rtbDecodeAllCallDur.KeyPress, rtbDecode2ndTone.KeyPress, rtbDecode2ndDur.KeyPress, rtbDecode1stTone.KeyPress, rtbDecode1stDur.KeyPress, rtbAllCall.KeyPress, rtbPriUnit.KeyPress, rtbGrpCall.KeyPress, rtbResetTime.KeyPress, rtbRxFreq.KeyPress
        Dim i As Short

        ' sender is typed Object, so name, text, MaxLength and SelectionAlignment are resolved by
        ' late binding at run time.
        Select Case sender.name
            Case "rtbDecodeAllCallTone", _
                 "rtbDecodeAllCallDur", _
            "rtbDecode1stTone", _
            "rtbDecode2ndTone", _
            "rtbDecode1stDur", _
            "rtbDecode2ndDur"
                Select Case e.KeyChar
                    ' Backspace matches no action, so it reaches the box and edits normally.
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    ' Enter is swallowed. A box holding only a line break becomes "0", rtb_Leave
                    ' runs the usual commit, and OldValue then takes the committed text so a later
                    ' Escape returns to it.
                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = vbCr) Or (sender.text = vbLf) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength

                        rtb_Leave(sender, New System.EventArgs())
                        OldValue = sender.text
                    Case Else
                        ' InStr returns 0 when the key is absent from the set, so "x" is rejected
                        ' while "5" or "." passes.
                        If InStr("0123456789.", e.KeyChar) = 0 Then
                            e.Handled = True
                        End If

                        e.KeyChar = UCase(e.KeyChar)
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case "rtbPriUnit", _
            "rtbGrpCall", _
            "rtbAllCall"
                Select Case e.KeyChar

                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = vbCr) Or (sender.text = vbLf) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength

                        rtb_Leave(sender, New System.EventArgs())
                        OldValue = sender.text
                    Case Else

                        e.KeyChar = UCase(e.KeyChar)

                        ' Upper-casing first lets a to d count as A to D. DTMF also allows * and
                        ' #, which Selcall rejects, and if neither button is checked any key
                        ' passes.
                        If rbDTMF.Checked = True Then
                            If InStr("0123456789ABCD*#", e.KeyChar) = 0 Then
                                e.Handled = True
                            End If
                        End If

                        If rbSelcall.Checked = True Then
                            If InStr("0123456789ABCD", e.KeyChar) = 0 Then
                                e.Handled = True
                            End If
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbRxFreq"
                i = Asc(e.KeyChar)
                ' While the text is "none", cmbTableSelection needs at least six items.
                If (cmbTableSelection.Text = "none") Then
                    cmbTableSelection.Items.RemoveAt(5)
                End If
                ' Typing a frequency when the first table isn't selected, or when the box is
                ' empty, forces table 0, disables that combo and selects entry 5 of
                ' cmbTableSelection.
                If (Not cmbRxFrqTable.SelectedIndex = 0) Or (sender.text = "") Then
                    cmbRxFrqTable.SelectedIndex = 0
                    cmbRxFrqTable.Enabled = False
                    cmbTableSelection.SelectedIndex = 5
                End If

                EnterFreq(e, sender)
                i = Asc(e.KeyChar)

                ' The key as EnterFreq left it is written back here. Enter becomes Chr(0) and is
                ' marked handled, so no newline reaches the box.
                If i = Keys.Enter Then i = 0
                e.KeyChar = Chr(i)
                If i = 0 Then e.Handled = True

            ' Enter in these boxes doesn't update OldValue, so a later Escape restores the value
            ' from before the commit.
            Case Else
                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = vbCr) Or (sender.text = vbLf) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength

                        rtb_Leave(sender, New System.EventArgs())
                    Case Else
                        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select
    End Sub

End Class
