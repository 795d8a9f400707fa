' Shows a radio's read-only details, such as firmware, VHF and UHF frequency limits, serial
' numbers and manufacture date, and lets the user edit a password and an initials field. The Load
' handler sets tooltips and calls ViewROHData, which calls LoadROHData to fill the labels and then
' sets the title, model and customer ID. Both text boxes share key handlers that keep MyLength and
' OldValue up to date. Escape restores the saved text and Enter accepts the edit. Done writes the
' trimmed fields back through CommitROHData and closes the form.
Option Compare Text
Option Strict Off
Option Explicit On
Imports LM_PCPS.Types
Partial Friend Class frmReadOnlyHidden
    ''' <summary>
    ''' If LoadROHData fails partway, the labels after the failing step keep their earlier text, but
    ''' the title, model and customer ID are still set.
    ''' </summary>
    Public Sub ViewROHData()
        Show()
        LoadROHData()
        Me.Text = " Radio Information"
        Me.lblModel.Text = "Model:  " & ModelDescription
        Me.lblCustID.Text = "Customer ID:  " & RadioData.DMRPrefs.EECust
    End Sub
    Private Function CommitROHData() As Boolean
        ' Any error jumps to err and returns False, and assignments already made stay made, so the
        ' password can be stored while the initials are not.
        On Error GoTo err
        RadioData.Hidden.Password = Trim(Me.rtbPw.Text)
        RadioData.Hidden.FINGER = Trim(Me.rtbFinger.Text)
        CurrFingerCode = RadioData.Hidden.FINGER
        Return True
err:
        Return False
    End Function
    Private Function LoadROHData() As Boolean
        On Error GoTo err
        Me.lblFWRev.Text = "Firmware Version:  " & FormatNumber(firmwareRev, 2)
        ' Dividing by 1000000 turns each stored value into the MHz figure on the label, so
        ' 174000000 shows as "174 MHz".
        lblVHFMaxFreq.Text = "VHF Maximum Frequency:  " & (RadioData.ReadOnlys.VHFRADFRQH / 1000000).ToString & " MHz"
        lblVHFMinFreq.Text = "VHF Minimum Frequency:  " & (RadioData.ReadOnlys.VHFRADFRQL / 1000000).ToString & " MHz"
        lblVHFAlignFreq.Text = "VHF Alignment Frequency:  " & (RadioData.ReadOnlys.VHFALGNFREQ / 1000000).ToString & " MHz"
        lblUHFMaxFreq.Text = "UHF Maximum Frequency:  " & (RadioData.ReadOnlys.UHFRADFRQH / 1000000).ToString & " MHz"
        lblUHFMinFreq.Text = "UHF Minimum Frequency:  " & (RadioData.ReadOnlys.UHFRADFRQL / 1000000).ToString & " MHz"
        lblUHFAlignFreq.Text = "UHF Alignment Frequency:  " & (RadioData.ReadOnlys.UHFALGNFREQ / 1000000).ToString & " MHz"
        Me.lblCaseSernNum.Text = "Case Serial Number:  " & RadioData.DMRPrefs.SERIALN
        Me.lblPCBSernNum.Text = "Board Serial Number:  " & RadioData.DMRPrefs.Board_SERIALN
        ' The first two characters are read as the year after "20" and the last two as the week,
        ' so a value shorter than four characters shares characters between both parts.
        Me.lblEEDOM.Text = "Date of Manufacture:  " & "20" & Strings.Left(RadioData.DMRPrefs.DOMYRWK, 2) & " week " & Strings.Right(RadioData.DMRPrefs.DOMYRWK, 2)
        Me.lblDLFW.Text = RadioData.DMRPrefs.dop
        ' The stored password is shown only when it equals LastPW; otherwise the box starts empty,
        ' and Done then commits an empty password.
        If RadioData.Hidden.Password = LastPW Then
            Me.rtbPw.Text = RadioData.Hidden.Password
        Else
            Me.rtbPw.Text = ""
        End If
        Return True
err:
        Return False
    End Function
    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        If CommitROHData() = False Then
            MsgBox("Error saving form data...", vbCritical, "Form System Error")
        End If
        ' Closed, not disposed, here: Mono enables the main form again only as a dialog closes;
        ' the FormClosed handler disposes it.
        ' The form closes whether or not the save worked, so unsaved edits are dropped.
        Me.Close()
    End Sub
    Private Sub frmReadOnlyHidden_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmReadOnlyHidden_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ToolTipString As String
        ToolTipString = "The initials of the person that programmed the radio can be entered in this field."
        ToolTip1.SetToolTip(rtbFinger, ToolTipString)
        ToolTipString = "Sets the password for future reading of the radio. (9 character maximum)."
        ToolTip1.SetToolTip(rtbPw, ToolTipString)
        ViewROHData()
    End Sub
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPw.Enter, rtbFinger.Enter
        ' Saves the length limit and the text so that Escape can restore the text and Enter can
        ' restore the limit.
        MyLength = sender.MaxLength
        OldValue = sender.Text
    End Sub
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles rtbPw.KeyDown, rtbFinger.KeyDown
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            ' Cutting MaxLength to the current length stops the Enter keystroke from adding a
            ' character; MyLength was captured just above, so KeyPress can put the original limit
            ' back.
            sender.MaxLength = sender.TextLength
        End If
    End Sub
    Private Sub rtb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPw.KeyPress, rtbFinger.KeyPress
        Select Case e.KeyChar
            Case ControlChars.Back
                'Normal back space
            Case Chr(27)
                sender.text = OldValue
            Case ControlChars.Cr
                e.Handled = True
                ' A box holding only a carriage return or line feed is cleared.
                If sender.text = ControlChars.Cr Or sender.text = vbLf Then
                    sender.text = ""
                End If
                e.KeyChar = ""
                sender.MaxLength = MyLength
                ' Reusing the Leave handler restores MaxLength and records the accepted text as
                ' OldValue, as if focus had moved away.
                rtb_Leave(sender, New System.EventArgs)
                OldValue = sender.text
        End Select
    End Sub
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPw.Leave, rtbFinger.Leave
        ' MyLength is tested as a number, so a zero or unset value leaves MaxLength unchanged.
        If MyLength Then
            sender.MaxLength = MyLength
        End If
        OldValue = sender.text
    End Sub
    Private Sub frmReadOnlyHidden_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key value 112 is F1, and 115 with Alt is Alt+F4, which closes the form.
        If e.KeyValue = 112 Then
            'Press F1
            frmMain.tsmDMR_Series.PerformClick()
        ElseIf e.Alt And e.KeyValue = 115 Then
            Me.Close()
        End If
    End Sub
End Class
