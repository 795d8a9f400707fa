' Keeps the main form's controls consistent with their checkboxes and combo boxes, and writes
' serial numbers, the model and the date of manufacture to the radio. For message slots 2 to 4,
' the form's Reading flag controls what the handlers do: when True they only enable or disable
' panels, and when False they also reset combo selections and group-ID text. The live-settings
' handlers have no such guard. Each write builds a command of "*02", a four-character address and
' the data as hex ASCII codes, passes it to SendCommandToRadio, then restores the default cursor.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Management
Imports Microsoft.Win32
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names and values follow the Windows DBT_* device-broadcast codes that accompany a
    ''' WM_DEVICECHANGE notification.
    ''' </summary>
    Enum WM_DEVICECHANGE_WPPARAMS As Int32
        DBT_CONFIGCHANGECANCELED = &H19
        DBT_CONFIGCHANGED = &H18
        DBT_CUSTOMEVENT = &H8006
        DBT_DEVICEARRIVAL = &H8000
        DBT_DEVICEQUERYREMOVE = &H8001
        DBT_DEVICEQUERYREMOVEFAILED = &H8002
        DBT_DEVICEREMOVECOMPLETE = &H8004
        DBT_DEVICEREMOVEPENDING = &H8003
        DBT_DEVICETYPESPECIFIC = &H8005
        DBT_DEVNODES_CHANGED = &H7
        DBT_QUERYCHANGECONFIG = &H17
        DBT_USERDEFINED = &HFFFF
    End Enum

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Outside of Reading, turning slot 2 on resets its squelch type to index 0 and turning it off
    ''' blanks the combo. While Reading, only the two panels are toggled, so the loaded selection
    ''' stays as it is.
    ''' </summary>
    Private Sub chkMessage_2_En_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage_2_En.CheckedChanged
        If Reading = False Then
            If chkMessage_2_En.Checked = True Then
                tlpMessage2.Enabled = True
                tlpMessage2_c.Enabled = True
                cbMessage2SqType.SelectedIndex = 1
                ' Going through index 1 first makes sure SelectedIndexChanged fires for index 0
                ' even if 0 was already selected, so cbMessage2SqType_SelectedIndexChanged always
                ' applies the index-0 enable pattern.
                cbMessage2SqType.SelectedIndex = 0
            Else
                tlpMessage2.Enabled = False
                tlpMessage2_c.Enabled = False
                cbMessage2SqType.SelectedIndex = 0
                cbMessage2SqType.Text = ""
            End If
        Else
            ' While settings are being loaded, the combo is left alone so the value read from the
            ' radio is not overwritten.
            If chkMessage_2_En.Checked = True Then
                tlpMessage2.Enabled = True
                tlpMessage2_c.Enabled = True

            Else
                tlpMessage2.Enabled = False
                tlpMessage2_c.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps the squelch type to the fields it uses: 0 uses color code only, 1 uses unit ID plus
    ''' optional group ID, and 2 uses all of them. Any other index, such as -1, changes nothing. For
    ''' indices 1 and 2 the group-ID box's state is left to chkMessage2GroupID_CheckedChanged.
    ''' </summary>
    Private Sub cbMessage2SqType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbMessage2SqType.SelectedIndexChanged
        ' index is untyped and sender is read late-bound, so this only works when sender is the
        ' combo box itself.
        Dim index
        index = sender.SelectedIndex

        If index = 0 Then
            rtbMessage2UnitID.Enabled = False
            lblMessage2UnitID.Enabled = False
            cmbMessage2_ColorCode.Enabled = True
            lblMessage2_ColorCode.Enabled = True
            rtbMessage2GroupID.Enabled = False
            chkMessage2GroupID.Enabled = False
            ' Unchecking raises chkMessage2GroupID_CheckedChanged, which resets the group-ID text
            ' to "0" unless Reading is set.
            chkMessage2GroupID.Checked = False
        ElseIf index = 1 Then
            lblMessage2UnitID.Enabled = True
            rtbMessage2UnitID.Enabled = True
            lblMessage2_ColorCode.Enabled = False
            cmbMessage2_ColorCode.Enabled = False
            chkMessage2GroupID.Enabled = True
        ElseIf index = 2 Then
            lblMessage2UnitID.Enabled = True
            rtbMessage2UnitID.Enabled = True
            cmbMessage2_ColorCode.Enabled = True
            lblMessage2_ColorCode.Enabled = True
            chkMessage2GroupID.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Skipped while Reading so loaded group IDs keep their text. Otherwise checked gives an
    ''' editable "All Call" and unchecked gives a disabled "0".
    ''' </summary>
    Private Sub chkMessage2GroupID_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage2GroupID.CheckedChanged
        If Reading = True Then Exit Sub
        If chkMessage2GroupID.Checked = True Then
            rtbMessage2GroupID.Enabled = True
            rtbMessage2GroupID.Text = "All Call"
        Else
            rtbMessage2GroupID.Enabled = False
            rtbMessage2GroupID.Text = "0"
        End If
        ' Applied after the Text assignment so the replacement text is centred.
        rtbMessage2GroupID.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Same pattern as chkMessage_2_En_CheckedChanged, applied to slot 3's controls.
    ''' </summary>
    Private Sub chkMessage_3_En_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage_3_En.CheckedChanged
        If Reading = False Then
            If chkMessage_3_En.Checked = True Then
                tlpMessage3.Enabled = True
                tlpMessage3_c.Enabled = True
                ' Passing through index 1 forces the index-0 event even when 0 was already
                ' selected.
                cbMessage3SqType.SelectedIndex = 1
                cbMessage3SqType.SelectedIndex = 0
            Else
                tlpMessage3.Enabled = False
                tlpMessage3_c.Enabled = False
                cbMessage3SqType.SelectedIndex = 0
                cbMessage3SqType.Text = ""
            End If
        Else
            If chkMessage_3_En.Checked = True Then
                tlpMessage3.Enabled = True
                tlpMessage3_c.Enabled = True
            Else
                tlpMessage3.Enabled = False
                tlpMessage3_c.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Slot 3 copy of the slot 2 mapping: 0 is color code only, 1 is unit ID plus group option, and
    ''' 2 is everything.
    ''' </summary>
    Private Sub cbMessage3SqType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbMessage3SqType.SelectedIndexChanged
        Dim index
        index = sender.SelectedIndex
        If index = 0 Then
            rtbMessage3UnitID.Enabled = False
            lblMessage3UnitID.Enabled = False
            cmbMessage3_ColorCode.Enabled = True
            lblMessage3_ColorCode.Enabled = True
            rtbMessage3GroupID.Enabled = False
            chkMessage3GroupID.Enabled = False
            chkMessage3GroupID.Checked = False
        ElseIf index = 1 Then
            lblMessage3UnitID.Enabled = True
            rtbMessage3UnitID.Enabled = True
            lblMessage3_ColorCode.Enabled = False
            cmbMessage3_ColorCode.Enabled = False
            chkMessage3GroupID.Enabled = True
        ElseIf index = 2 Then
            lblMessage3UnitID.Enabled = True
            rtbMessage3UnitID.Enabled = True
            cmbMessage3_ColorCode.Enabled = True
            lblMessage3_ColorCode.Enabled = True
            chkMessage3GroupID.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 3 group-ID toggle; it does nothing during Reading.
    ''' </summary>
    Private Sub chkMessage3GroupID_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage3GroupID.CheckedChanged
        If Reading = True Then Exit Sub
        If chkMessage3GroupID.Checked = True Then
            rtbMessage3GroupID.Enabled = True
            rtbMessage3GroupID.Text = "All Call"
        Else
            rtbMessage3GroupID.Enabled = False
            rtbMessage3GroupID.Text = "0"
        End If
        rtbMessage3GroupID.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Same pattern as slots 2 and 3, for slot 4.
    ''' </summary>
    Private Sub chkMessage_4_En_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage_4_En.CheckedChanged
        If Reading = False Then
            If chkMessage_4_En.Checked = True Then
                tlpMessage4.Enabled = True
                tlpMessage4_c.Enabled = True
                ' Passing through index 1 forces the index-0 event even when 0 was already
                ' selected.
                cbMessage4SqType.SelectedIndex = 1
                cbMessage4SqType.SelectedIndex = 0
            Else
                tlpMessage4.Enabled = False
                tlpMessage4_c.Enabled = False
                cbMessage4SqType.SelectedIndex = 0
                cbMessage4SqType.Text = ""
            End If
        Else
            If chkMessage_4_En.Checked = True Then
                tlpMessage4.Enabled = True
                tlpMessage4_c.Enabled = True

            Else
                tlpMessage4.Enabled = False
                tlpMessage4_c.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Slot 4 copy of the squelch-type mapping.
    ''' </summary>
    Private Sub cbMessage4SqType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbMessage4SqType.SelectedIndexChanged
        Dim index
        index = sender.SelectedIndex

        If index = 0 Then
            rtbMessage4UnitID.Enabled = False
            lblMessage4UnitID.Enabled = False
            cmbMessage4_ColorCode.Enabled = True
            lblMessage4_ColorCode.Enabled = True
            rtbMessage4GroupID.Enabled = False
            chkMessage4GroupID.Enabled = False
            chkMessage4GroupID.Checked = False
        ElseIf index = 1 Then
            lblMessage4UnitID.Enabled = True
            rtbMessage4UnitID.Enabled = True
            lblMessage4_ColorCode.Enabled = False
            cmbMessage4_ColorCode.Enabled = False
            chkMessage4GroupID.Enabled = True
        ElseIf index = 2 Then
            lblMessage4UnitID.Enabled = True
            rtbMessage4UnitID.Enabled = True
            cmbMessage4_ColorCode.Enabled = True
            lblMessage4_ColorCode.Enabled = True
            chkMessage4GroupID.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 4 group-ID toggle; it does nothing during Reading.
    ''' </summary>
    Private Sub chkMessage4GroupID_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMessage4GroupID.CheckedChanged
        If Reading = True Then Exit Sub
        If chkMessage4GroupID.Checked = True Then
            rtbMessage4GroupID.Enabled = True
            rtbMessage4GroupID.Text = "All Call"
        Else
            rtbMessage4GroupID.Enabled = False
            rtbMessage4GroupID.Text = "0"
        End If
        rtbMessage4GroupID.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' The panel's enabled state simply follows the checkbox; there is no Reading guard.
    ''' </summary>
    Private Sub chkSenseClosedEn_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSenseClosedEn.CheckedChanged
        If chkSenseClosedEn.Checked = True Then
            tlpSenseClosed.Enabled = True
        Else
            tlpSenseClosed.Enabled = False
        End If
    End Sub
    Private Sub chkSenseOpenedEn_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSenseOpenedEn.CheckedChanged
        If chkSenseOpenedEn.Checked = True Then
            tlpSenseOpened.Enabled = True
        Else
            tlpSenseOpened.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The live squelch type has four cases, unlike the three-way message combos: 0 disables
    ''' everything, 1 uses color code only, 2 uses unit ID only, and 3 uses unit ID and color code.
    ''' Cases 2 and 3 leave the group-ID box to chkLiveGroupID_CheckedChanged.
    ''' </summary>
    Private Sub cbLiveSQtype_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbLiveSQtype.SelectedIndexChanged
        Select Case cmbLiveSQtype.SelectedIndex
            Case 0
                rtbLiveUnitID.Enabled = False
                cmbLiveColorCode.Enabled = False
                rtbLiveGroupID.Enabled = False
                chkLiveGroupID.Enabled = False
                chkLiveGroupID.Checked = False
            Case 1
                rtbLiveUnitID.Enabled = False
                cmbLiveColorCode.Enabled = True
                rtbLiveGroupID.Enabled = False
                chkLiveGroupID.Enabled = False
                chkLiveGroupID.Checked = False
            Case 2
                rtbLiveUnitID.Enabled = True
                cmbLiveColorCode.Enabled = False
                chkLiveGroupID.Enabled = True
            Case 3
                rtbLiveUnitID.Enabled = True
                cmbLiveColorCode.Enabled = True
                chkLiveGroupID.Enabled = True


        End Select
    End Sub
    ''' <summary>
    ''' This has no Reading guard, so any change to the check state, including one made by code,
    ''' rewrites the group-ID text.
    ''' </summary>
    Private Sub chkLiveGroupID_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLiveGroupID.CheckedChanged
        If chkLiveGroupID.Checked = True Then
            rtbLiveGroupID.Enabled = True
            rtbLiveGroupID.Text = "All Call"
        Else
            rtbLiveGroupID.Enabled = False
            rtbLiveGroupID.Text = "0"
        End If
        rtbLiveGroupID.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' The write happens only on Enter. Clearing KeyChar stops the carriage return from being
    ''' inserted into the box.
    ''' </summary>
    Private Sub rtbSerNumb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSerNumb.KeyPress
        Dim i As Integer
        Dim text As String
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.KeyChar = Nothing
            ' MaxLength is set late-bound through sender, so sender must be the text box.
            sender.MaxLength = MyLength
            text = ""


            Types.RadioData.DMRPrefs.SERIALN = rtbSerNumb.Text
            ' Each character becomes the hex of its ASCII code. For example, "A1" gives 65 and 49,
            ' which become "41" and "31", so the text sent is "4131". Hex adds no leading zero, so
            ' only characters with codes of 16 or more give two digits.
            For i = 1 To Len(Types.RadioData.DMRPrefs.SERIALN)

                text = text & Hex(Asc(Mid(Types.RadioData.DMRPrefs.SERIALN, i, 1)))

            Next i
            ' The address is the literal "002C", with vbCrLf as the terminator.
            SendCommandToRadio("*02" & "002C" & text & vbCrLf, 2, Echo, 6)

            Me.Cursor = Cursors.Default
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Follows the same Enter-to-write flow as rtbSerNumb_KeyPress, but for the board serial
    ''' number.
    ''' </summary>
    Private Sub rtbBoardSerNumb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbBoardSerNumb.KeyPress
        Dim i As Integer
        Dim text As String
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            e.KeyChar = Nothing
            sender.MaxLength = MyLength
            text = ""


            Types.RadioData.DMRPrefs.Board_SERIALN = rtbBoardSerNumb.Text
            For i = 1 To Len(Types.RadioData.DMRPrefs.Board_SERIALN)

                text = text & Hex(Asc(Mid(Types.RadioData.DMRPrefs.Board_SERIALN, i, 1)))

            Next i
            ' The address is built by formattedHexint(308, 4) instead of a literal.
            SendCommandToRadio("*02" & formattedHexint(308, 4) & text & vbCrLf, 2, Echo, 6)

            Me.Cursor = Cursors.Default
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' It is hooked to Click rather than CheckedChanged, so a change to Checked made by code sends
    ''' nothing. LM writes "00" and RIB writes "01" to the same address. If neither button is
    ''' checked, nothing is sent but the cursor is still reset.
    ''' </summary>
    Private Sub rb_Model_Click(sender As Object, e As System.EventArgs) Handles rb_Model_RIB.Click, rb_Model_LM.Click
        If rb_Model_LM.Checked = True Then
            SendCommandToRadio("*02" & formattedHexint(119, 4) & "00" & vbCrLf, 2, Echo, 6)
        ElseIf rb_Model_RIB.Checked = True Then
            SendCommandToRadio("*02" & formattedHexint(119, 4) & "01" & vbCrLf, 2, Echo, 6)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The year and the week are sent as two separate writes, each carrying two ASCII digits.
    ''' </summary>
    Private Sub btnProgDateOfMan_Click(sender As Object, e As System.EventArgs) Handles btnProgDateOfMan.Click
        Dim j As Integer
        Dim message As String
        Dim New_Year As String
        Dim New_Weeknum As String

        ' Only the last two characters of the year are used: "2024" becomes "24", which is sent as
        ' "3234".
        New_Year = Microsoft.VisualBasic.Right(rtbYear.Text, 2)
        ' CByte runs before anything is sent, so non-numeric text throws here and no command goes
        ' out.
        Types.RadioData.ReadOnlys.EEDOMYR = CByte(New_Year)
        message = "*02" + formattedHexint(89, 4)
        For j = 1 To 2
            ' Each character code is padded to two hex digits. The year text must have at least
            ' two characters, because Asc of an empty Mid result throws.
            message = message + Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Trim(Hex(Asc(Mid(New_Year, j, 1)))), 2)
        Next
        ' Unlike the other writes, this one ends in vbCr only and passes 58 as the second
        ' argument.
        SendCommandToRadio(message & vbCr, 58, Echo, 6)

        New_Weeknum = Microsoft.VisualBasic.Right(rtbWeek.Text, 2)
        Types.RadioData.ReadOnlys.EEDOMWK = CByte(New_Weeknum)
        ' Left-padding lets a one-digit week work: "7" becomes "07", which is sent as "3037".
        New_Weeknum = Microsoft.VisualBasic.Right("0" & New_Weeknum, 2)
        message = "*02" + formattedHexint(91, 4)
        For j = 1 To 2
            message = message + Microsoft.VisualBasic.Right("00" + Microsoft.VisualBasic.Trim(Hex(Asc(Mid(New_Weeknum, j, 1)))), 2)
        Next
        SendCommandToRadio(message & vbCr, 2, Echo, 6)

        j = Len(Echo)
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub MainMenu1_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub
End Class
