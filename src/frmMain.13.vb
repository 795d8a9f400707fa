' Filters keystrokes for a group of rich text boxes on the main form, choosing rules by the
' sender's Name. In every branch, Enter commits the entry and Escape puts back OldValue, a
' form-level field shared by all the boxes. Other keys are either passed or suppressed by digit
' rules. Committing restores MaxLength from MyLength and records the accepted text in OldValue.
' Most boxes commit through rtb_Leave, while the DTMF timing boxes check CompareMinMaxRTB and then
' click _cmdSave_7. Option Compare Text makes the Name comparisons ignore case.
Option Compare Text

Imports System.Runtime.CompilerServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button whose click the DTMF branch raises in code after a value passes validation.
    ''' </summary>
    Public WithEvents _cmdSave_7 As System.Windows.Forms.Button

    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbBattSvrDelayTm.KeyPress, rtbMinimumRelayTime.KeyPress, rtbLiveGroupID.KeyPress, _
                                                                                                                rtbMessage1GroupID.KeyPress, rtbMessage1UnitID.KeyPress, rtbMessage2GroupID.KeyPress, rtbMessage2UnitID.KeyPress, _
                                                                                                                rtbMessage3GroupID.KeyPress, rtbMessage3UnitID.KeyPress, rtbMessage4GroupID.KeyPress, rtbMessage4UnitID.KeyPress, _
                                                                                                                rtbUHFAlignFreq.KeyPress, rtbUHFMaxFreq.KeyPress, rtbUHFMinFreq.KeyPress, rtbVHFAlignFreq.KeyPress, _
                                                                                                                rtbVHFMaxFreq.KeyPress, rtbVHFMinFreq.KeyPress, rtbLiveUnitID.KeyPress

        ' sender is typed Object, so Name, Text, MaxLength and SelectionAlignment are resolved by
        ' late binding at run time.
        Select Case sender.name
            ' Only Enter is handled here, and all other keys pass through unfiltered.
            Case "rtbDMRCustID"
                Select Case e.KeyChar
                    Case Chr(13)
                        e.Handled = True
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                End Select


            Case "rtbBattSvrSleepTm", "rtbRepDlyTime", "rtbCALLTONEDuration"
                Select Case e.KeyChar
                    ' Backspace has an empty case so it reaches the box instead of falling into
                    ' the filter below.
                    Case Chr(8)

                    Case Chr(13)
                        e.Handled = True
                        ' A box left holding only a carriage return or line feed becomes "0", so
                        ' the commit step works on a number.
                        If (sender.text = Chr(13) Or sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                        ' Runs the same commit path as leaving the control, and OldValue is set
                        ' afterwards so it keeps any text rtb_Leave changed.
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text


                    Case Chr(27)
                        ' Escape reverts to the last committed text.
                        sender.text = OldValue

                    Case Else
                        ' InStr returns 0 when the key is not in the list, so "7" is kept and "a"
                        ' is swallowed. A period is allowed here but not in the other branches.
                        If InStr("0123456789.", e.KeyChar) = 0 Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case "rtbGenUnitID"
                Select Case e.KeyChar
                    Case Chr(8)

                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = Chr(13) Or sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text


                    Case Chr(27)
                        sender.text = OldValue
                    Case Else
                        ' Char.IsDigit accepts any Unicode decimal digit, not only 0 to 9.
                        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case "rtbDTMFStartDly", "rtbDTMFOnTime", "rtbDTMFOffTime"
                Select Case e.KeyChar
                    Case Chr(8)

                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = Chr(13) Or sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                        ' On success the value becomes the new OldValue and the save button is
                        ' clicked. On failure the box reverts and nothing is saved.
                        If CompareMinMaxRTB(sender) = True Then
                            OldValue = sender.text
                            _cmdSave_7.PerformClick()
                        Else
                            sender.text = OldValue
                        End If

                    Case Chr(27)
                        sender.text = OldValue
                    Case Else
                        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' The frequency boxes take digits only, so the period is rejected, and they commit
            ' through rtb_Leave.
            Case "rtbVHFMinFreq", "rtbVHFMaxFreq", "rtbVHFAlignFreq", "rtbUHFMinFreq", "rtbUHFMaxFreq", "rtbUHFAlignFreq"
                Select Case e.KeyChar
                    Case Chr(8)

                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = Chr(13) Or sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text
                    Case Chr(27)
                        sender.text = OldValue
                    Case Else
                        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' Any other name gets the same digits-only filter and Enter commit as the frequency
            ' boxes.
            Case Else

                Select Case e.KeyChar
                    Case Chr(8)

                    Case Chr(13)
                        e.Handled = True
                        If (sender.text = Chr(13) Or sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = vbNullChar
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text
                    Case Chr(27)
                        sender.text = OldValue
                    Case Else
                        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
                End Select
                ' The text is centred after every keystroke, including the ones that were
                ' suppressed.
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select

    End Sub

End Class
