' Dialog for editing the stored DMR frequency setting in RadioData.DMRPrefs. The frequency is
' either a numbered entry from a VHF, UHF or CAN band table, or a custom frequency typed in MHz;
' the slot and TDMA mode are edited alongside it. On load, EditDMRChnlData runs LoadDMRData, which
' maps the stored FreqId and FreqBand onto the two combos and the text box.
' cmbTableSelection_SelectedIndexChanged rebuilds the band tables, and it shares the globals
' VHFmodel, CAN, GMRS, N_Table_Freqs, the Freq_Table arrays and OldValue with the other handlers
' and with frmMain. When Done is pressed, CheckConvData validates the entries before
' CommitConvData writes them back. Option Compare Text makes string comparisons here, such as the
' control-name cases, ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Friend Class frmDMRConvChnl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index into ChanStruct. CheckConvData, CommitConvData and LoadDMRData each reset it to 0,
    ''' so every write in this file lands in row 0, whatever WhichSystem was passed.
    ''' </summary>
    Dim SP As Short = 0
    ''' <summary>
    ''' True while LoadDMRData sets the controls from code, so rtb_Leave returns at once instead of
    ''' validating half-loaded values.
    ''' </summary>
    Dim loading As Boolean
    ''' <summary>
    ''' MaxLength of the text box, saved before rtb_KeyDown shrinks it on Enter, so EnterFreqCR and
    ''' rtb_Leave can restore it.
    ''' </summary>
    Dim MyLength As Integer
    Dim freqset As Byte
    Dim tempDigitalMode As Boolean
    ''' <summary>
    ''' Scratch record: CheckConvData packs its channel bytes here and the table handler copies
    ''' frequency tables into it, so RadioData itself is only written by CommitConvData.
    ''' </summary>
    Dim Temp_RadioData As t_Radio
    ''' <summary>
    ''' Copies of the stored FreqId and FreqBand used while loading. FreqId 0 means a custom
    ''' frequency, 255 means no frequency, and 1 to 254 is a table ID.
    ''' </summary>
    Dim FreqID, FreqBand As Byte

    ''' <summary>
    ''' Prepares the form. It fills the model and customer labels, converts the VHF and UHF hardware
    ''' limits into the globals that EnterFreqCR checks against, and loads the stored settings with
    ''' the loading flag raised.
    ''' </summary>
    Public Sub EditDMRChnlData(ByRef WhichSystem As Short, ByRef Default_Renamed As Boolean)

        frmMain.pnlStatus.Visible = False
        SP = WhichSystem
        Text = " Radio Frequency "
        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & RadioData.DMRPrefs.EECust
        VHF_Hard_thisMax = freqToStr(RadioData.ReadOnlys.VHF_Hard_RADFRQH, True)
        VHF_Hard_thisMin = freqToStr(RadioData.ReadOnlys.VHF_Hard_RADFRQL, True)
        UHF_Hard_thisMax = freqToStr(RadioData.ReadOnlys.UHF_Hard_RADFRQH, False)
        UHF_Hard_thisMin = freqToStr(RadioData.ReadOnlys.UHF_Hard_RADFRQL, False)
        ' Raised around LoadDMRData because setting SelectedIndex and Text from code fires the
        ' same events a user would.
        loading = True
        LoadDMRData()
        loading = False
    End Sub

    Private Sub cmbRxFrqTable_Enter(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmbRxFrqTable.Enter
        freqset = cmbRxFrqTable.SelectedIndex
    End Sub

    Private Sub cmbRxFrqTable_Leave(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmbRxFrqTable.Leave
        freqset = cmbRxFrqTable.SelectedIndex
    End Sub

    ''' <summary>
    ''' Combo index k shows table entry k-1, because index 0 is the "None" entry that
    ''' SetFrequencyTable puts first.
    ''' </summary>
    Private Sub cmbRxFrqTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRxFrqTable.SelectedIndexChanged
        If cmbRxFrqTable.SelectedIndex <> 0 Then
            rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1))
        Else
            ' Choosing "None" switches the band selection to custom (index 4). The guard stops the
            ' loop that would follow, because the custom branch of the table handler sets this
            ' combo back to 0 and re-enters here.
            If cmbTableSelection.SelectedIndex <> 4 Then
                cmbRxFrqTable.Enabled = False
                cmbTableSelection.SelectedIndex = 4
            End If
        End If
        rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Packs the chosen frequency into row 0 of Temp_RadioData.ChanStruct as a validation pass. It
    ''' returns False if any conversion raises an error, for example unparsable text in rtbRxFreq,
    ''' and True otherwise.
    ''' </summary>
    Public Function CheckConvData() As Boolean
        ' This call runs before On Error is set, so an error raised here is not turned into a
        ' False result.
        Temp_RadioData.Initialize()

        On Error GoTo DataError

        Dim checksum_Renamed As Boolean = False
        SP = 0
        ' Left in the shared msgtext so cmdDone_Click can show it when this returns False.
        msgtext = "Error saving form data..."
        If cmbRxFrqTable.SelectedIndex <> 0 Then
            If VHFmodel Then
                ' The table ID is padded to four digits and split into two two-digit halves, each
                ' passed to BinToBcd. For example, ID 27 gives "0027", which splits into "00" and
                ' "27".
                Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(Strings.Left(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2))
                Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(Strings.Right(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2))
            Else
                Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(Strings.Left(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2))
                Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(Strings.Right(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2))
            End If
            ' For a table entry, bytes 2 and 3 repeat bytes 0 and 1.
            Temp_RadioData.ChanStruct(SP, 2) = Temp_RadioData.ChanStruct(SP, 0)
            Temp_RadioData.ChanStruct(SP, 3) = Temp_RadioData.ChanStruct(SP, 1)
        Else
            ' A custom frequency is split into a high and a low byte of strToFreq's value. For
            ' example, 4660 (hex 1234) gives 18 in byte 0 and 52 in byte 1.
            Temp_RadioData.ChanStruct(SP, 0) = CByte(Fix(strToFreq(rtbRxFreq.Text) / 256) And 255)
            Temp_RadioData.ChanStruct(SP, 1) = CByte(strToFreq(rtbRxFreq.Text) And 255)
        End If
        Temp_RadioData.ChanStruct(SP, 8) = 0  'Just In Case
        checksum_Renamed = True
        CheckConvData = checksum_Renamed
        Exit Function
' Any runtime error after On Error ends up here and reports failure without rethrowing.
DataError:
        CheckConvData = False
        Exit Function

    End Function

    ''' <summary>
    ''' Writes the edited settings into RadioData.DMRPrefs. A custom entry stores the frequency in
    ''' hertz with FreqId 0. A table entry stores the band code and the table ID. An error, such as
    ''' non-numeric text, returns False.
    ''' </summary>
    Function CommitConvData() As Boolean
        On Error GoTo Data_Error
        SP = 0
        If cmbRxFrqTable.SelectedIndex = 0 Then
            ' The text is in MHz, so "462.562500" is stored as 462562500.
            RadioData.DMRPrefs.CustomFreq = CDbl(rtbRxFreq.Text) * 1000000
            RadioData.DMRPrefs.FreqId = 0
        ElseIf cmbRxFrqTable.SelectedIndex > 0 And cmbRxFrqTable.SelectedIndex < 255 Then
            ' Band codes 2, 4, 5 and 6 stand for VHF, UHF, UHF CAN and VHF CAN, in the order of
            ' the selection list. LoadDMRData maps them back the other way.
            If cmbTableSelection.SelectedIndex = 0 Then
                RadioData.DMRPrefs.FreqBand = 2
            ElseIf cmbTableSelection.SelectedIndex = 1 Then
                RadioData.DMRPrefs.FreqBand = 4
            ElseIf cmbTableSelection.SelectedIndex = 2 Then
                RadioData.DMRPrefs.FreqBand = 5
            ElseIf cmbTableSelection.SelectedIndex = 3 Then
                RadioData.DMRPrefs.FreqBand = 6
            Else
                RadioData.DMRPrefs.FreqBand = 0
            End If
            If VHFmodel Then
                RadioData.DMRPrefs.FreqId = VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1)
            Else
                RadioData.DMRPrefs.FreqId = UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1)
            End If
        End If

        ' The slot combo index is stored as the slot value as it stands.
        RadioData.DMRPrefs.Slot = cmbSlotSelection.SelectedIndex
        ' The second TDMA choice is stored as 2 and any other as 0. When loading, any nonzero
        ' value maps back to the second choice.
        If cmbTDMAMode.SelectedIndex = 1 Then
            RadioData.DMRPrefs.TDMAMode = &H2
        Else
            RadioData.DMRPrefs.TDMAMode = &H0
        End If


        CommitConvData = True
        Exit Function
Data_Error:
        CommitConvData = False
        Exit Function
    End Function

    ''' <summary>
    ''' Fills the controls from RadioData.DMRPrefs. It first applies the slot, then chooses one of
    ''' three paths by FreqId, and finally applies the TDMA mode. It returns False if a control
    ''' rejects a value, for example an out-of-range SelectedIndex.
    ''' </summary>
    Public Function LoadDMRData() As Boolean
        On Error GoTo LoadDMRDataError

        SP = 0
        rtbRxFreq.Text = ""
        FreqID = RadioData.DMRPrefs.FreqId
        FreqBand = RadioData.DMRPrefs.FreqBand
        cmbSlotSelection.SelectedIndex = RadioData.DMRPrefs.Slot

        ' 255 means no frequency. Selecting "None" makes cmbRxFrqTable_Click switch to custom, and
        ' the text box is then disabled.
        If FreqID = 255 Then
            cmbRxFrqTable.SelectedIndex = 0
            cmbTableSelection.SelectedIndex = 4
            cmbRxFrqTable.SelectedIndex = 0
            rtbRxFreq.Enabled = False
        ElseIf FreqID = 0 Then
            cmbTableSelection.SelectedIndex = 4
            ' Called directly because setting SelectedIndex to a value it already has raises no
            ' event, and the custom setup and tooltip must still run.
            cmbTableSelection_SelectedIndexChanged(cmbTableSelection, New System.EventArgs())
            ' Hertz back to MHz with six decimals. For example, 462562500 is shown as
            ' "462.562500".
            rtbRxFreq.Text = Format(RadioData.DMRPrefs.CustomFreq / 1000000, "###.000000")
            rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
        ElseIf FreqID > 0 And FreqID < 255 Then
            Dim i As Short
            ' Inverse of the band-code mapping in CommitConvData. An unknown code falls back to
            ' custom.
            Select Case RadioData.DMRPrefs.FreqBand
                Case &H2
                    cmbTableSelection.SelectedIndex = 0
                Case &H4
                    cmbTableSelection.SelectedIndex = 1
                Case &H5
                    cmbTableSelection.SelectedIndex = 2
                Case &H6
                    cmbTableSelection.SelectedIndex = 3
                Case Else
                    cmbTableSelection.SelectedIndex = 4
            End Select
            cmbTableSelection_SelectedIndexChanged(cmbTableSelection, New System.EventArgs())
            If VHFmodel Then
                ' Linear search for the stored ID. If it is not found, the For loop leaves i equal
                ' to Count.
                For i = 0 To VHF_Freq_Table.Count - 1
                    If Val(FreqID) = VHF_Freq_Table(i) Then Exit For
                Next
                ' An ID missing from the table is reported and replaced by the first table entry.
                If i > VHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    i = 0
                End If
            Else
                For i = 0 To UHF_Freq_Table.Count - 1
                    If Val(FreqID) = UHF_Freq_Table(i) Then Exit For
                Next
                If i > UHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    i = 0
                End If
            End If
            ' Shifted by one past "None". For example, UHF ID 12 sits at array index 3, so combo
            ' entry 4 is selected.
            cmbRxFrqTable.SelectedIndex = i + 1
            rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(i))
        End If
        freqset = cmbRxFrqTable.SelectedIndex
        rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center

        If RadioData.DMRPrefs.TDMAMode = 0 Then
            cmbTDMAMode.SelectedIndex = 0
        Else
            cmbTDMAMode.SelectedIndex = 1
        End If

        Return True
LoadDMRDataError:
        Return False
    End Function

    ''' <summary>
    ''' Validates first. On failure the user can stay and edit (OK), or close without running
    ''' CommitConvData (Cancel). On success the settings are committed and the form closes.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        Dim Answer As Short

        ' Closed, not disposed, here: Mono enables the main form again only as a dialog closes;
        ' the FormClosed handler disposes it.
        msgtitle = "Form System Error"
        If Not CheckConvData() Then
            Answer = MsgBox(msgtext & " Press ""OK"" to return to editing, or ""Cancel"" to exit discarding any changes.", MsgBoxStyle.OkCancel, msgtitle)
            If Answer = MsgBoxResult.Cancel Then Close()
        Else
            CommitConvData()
            Close()
        End If
    End Sub

    Private Sub frmConvChnl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Sets the frequency combo tooltip and then loads the data for row 0.
    ''' </summary>
    Private Sub frmConvChnl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim myToolTipText As String

        myToolTipText = "Selects frequency and bandwidth from a list."
        ToolTip1.SetToolTip(cmbRxFrqTable, myToolTipText)
        EditDMRChnlData(0, False)
    End Sub

    ''' <summary>
    ''' Validates the frequency text once editing ends. It picks VHF or UHF from the hardware
    ''' limits, checks that the value falls on a channel step, reformats it, and updates OldValue.
    ''' Any rejection puts OldValue back.
    ''' </summary>
    Public Sub EnterFreqCR(ByRef sender As RichTextBox)
        Dim x As String = ""

        ' Undoes the shrink that rtb_KeyDown applied when Enter was pressed.
        sender.MaxLength = MyLength
        For inx As Integer = 1 To Len(sender.Text)
            Dim strtest As String = Mid(sender.Text, inx, 1)
            If strtest = "-" Then ' replace hyphens with zero
                x = x & "0"
            Else
                x = x & strtest ' otherwise, keep the character
            End If

        Next

        If (IsNumeric(x)) Then
            ' VHF limits are tested first, and the result sets the global VHFmodel, which later
            ' decides which ID table CheckConvData and CommitConvData read.
            If ((CDbl(x) >= VHF_Hard_thisMin) And (CDbl(x) <= VHF_Hard_thisMax)) Then
                VHFmodel = True
            ElseIf (CDbl(x) >= UHF_Hard_thisMin And (CDbl(x) <= UHF_Hard_thisMax)) Then
                VHFmodel = False
            Else
                MsgBox("Value must be between " + VHF_Hard_thisMin.ToString + "MHz and " + VHF_Hard_thisMax.ToString + "MHz or " + UHF_Hard_thisMin.ToString + "MHz and " + UHF_Hard_thisMax.ToString + "MHz", MsgBoxStyle.Exclamation, "Out of Range!")
                ' Exit Sub here skips the alignment reset at the end of the method.
                sender.Text = OldValue
                Exit Sub
            End If
            If (VHFmodel = True) Then
                ' Valid VHF frequencies are whole multiples of 3125 Hz or 2500 Hz. Adding half a
                ' step before the integer division picks a nearby multiple, and a zero difference
                ' means an exact fit. For example, 150.0025 MHz gives 60001 × 2500 and is
                ' accepted, while 150.0031 MHz is off both grids and is rejected.
                Dim VHFRoundEEFreq_Up As Double = Val(x) * 1000000
                Dim VHFCandidate_up As Long = (VHFRoundEEFreq_Up + 1562.5) \ 3125
                Dim VHFCandidate_down As Long = (VHFRoundEEFreq_Up + 1250) \ 2500
                ' Storing the difference in a Long rounds it to whole hertz, so tiny
                ' floating-point error in Val(x) * 1000000 does not reject a valid entry.
                Dim VHFdUp As Long = Math.Abs(VHFRoundEEFreq_Up - VHFCandidate_up * 3125)
                Dim VHFdDown As Long = Math.Abs(VHFRoundEEFreq_Up - VHFCandidate_down * 2500)
                If VHFdDown = 0 Then
                    ' Reformats to six decimals, so "150.0025" becomes "150.002500".
                    sender.Text = Format(Val(sender.Text), "###.000000")
                ElseIf VHFdUp = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
                    sender.Text = OldValue
                End If
            Else
                ' Same test for UHF, using 3125 Hz and 6250 Hz steps.
                Dim UHFRoundEEFreq_Up As Double = Val(x) * 1000000
                Dim UHFCandidate_up As Long = (UHFRoundEEFreq_Up + 1562.5) \ 3125
                Dim UHFCandidate_down As Long = (UHFRoundEEFreq_Up + 3125) \ 6250
                Dim UHFdUp As Long = Math.Abs(UHFRoundEEFreq_Up - UHFCandidate_up * 3125)
                Dim UHFdDown As Long = Math.Abs(UHFRoundEEFreq_Up - UHFCandidate_down * 6250)

                If UHFdDown = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                ElseIf UHFdUp = 0 Then
                    sender.Text = Format(Val(sender.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")

                    sender.Text = OldValue
                End If

            End If

            ' OldValue only advances when FreqRangeCheck accepts the reformatted value, so a later
            ' revert goes to the last accepted frequency.
            If FreqRangeCheck(sender) Then
                OldValue = sender.Text
            End If

        Else
            ' Non-numeric text, after hyphens have been swapped for zeros, is discarded.
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Filters each key typed into the frequency box. It lets Backspace through, turns Enter into
    ''' validation, allows at most one period, inserts the period automatically after three digits,
    ''' and drops any other non-digit.
    ''' </summary>
    Public Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As RichTextBox)
        Static SelPos As Short
        Dim KeyChar As Char = e.KeyChar

        If KeyChar = ControlChars.Back Then   ' Allow backspace through

        ElseIf KeyChar = ControlChars.Cr Then
            ' Clearing the key stops the box from inserting a line break before validation runs.
            e.KeyChar = Chr(0)
            EnterFreqCR(sender)
        ElseIf KeyChar = "."c Then 'Only one period is allowed
            If InStr(1, sender.Text, ".", CompareMethod.Text) <> 0 Then e.KeyChar = Chr(0)
        Else ' automatic period
            ' With the caret at position 3 and no period yet, "." is inserted at the caret and the
            ' caret moves past it. For example, after "150" the next digit lands after "150.".
            SelPos = sender.SelectionStart
            If SelPos = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then 'Put a period automatically
                sender.Text = Strings.Left(sender.Text, SelPos) & Chr(46) & Strings.Right(sender.Text, Len(sender.Text) - SelPos)
                sender.SelectionAlignment = HorizontalAlignment.Center
                SelPos = SelPos + 1
                sender.SelectionStart = SelPos
                ' Shortens an active selection by one, to make up for the extra period character.
                If sender.SelectionLength > 0 Then sender.SelectionLength = sender.SelectionLength - 1
            End If
            'See if bad character
            If Not Char.IsDigit(e.KeyChar) Then
                ' Handled suppresses the character, so only digits reach the box on this path.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves MaxLength and the current text, which later edits restore on rejection or Escape.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRxFreq.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text  'save old value
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' On Enter, MaxLength is capped at the current length, so no further character, such as a line
    ''' break, fits. EnterFreqCR and rtb_Leave put MyLength back.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbRxFreq.KeyDown
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            sender.MaxLength = sender.TextLength
        End If
    End Sub

    ''' <summary>
    ''' Any key in rtbRxFreq switches the form to custom entry before the key is filtered by
    ''' EnterFreq.
    ''' </summary>
    Private Sub rtb_KeyPress(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRxFreq.KeyPress
        Dim KeyAscii As Short
        If Sender.name = "rtbRxFreq" Then
            KeyAscii = Asc(e.KeyChar)

            ' Switching the band list to custom makes the table handler display a table frequency
            ' in this box, so the box is cleared and the typed key starts a fresh entry.
            If cmbTableSelection.SelectedIndex <> 4 Then
                cmbTableSelection.SelectedIndex = 4
                Sender.text = ""
            End If
            If cmbRxFrqTable.SelectedIndex <> 0 Then
                cmbRxFrqTable.SelectedIndex = 0
                cmbRxFrqTable.Enabled = False
            End If
            ' EnterFreq may replace e.KeyChar with Chr(0) or set Handled, and the lines below act
            ' on that result.
            EnterFreq(e, rtbRxFreq)
            KeyAscii = Asc(e.KeyChar)
            ' A carriage return, or a key cleared to 0, is marked handled, so nothing is inserted.
            If KeyAscii = 13 Then KeyAscii = 0
            e.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then e.Handled = True
        Else


            ' Generic numeric handling for other text boxes: Escape restores OldValue, Enter
            ' validates through rtb_Leave, and other non-digits are dropped.
            If e.KeyChar = ControlChars.Back Then
                'Allow backspace keys through
            ElseIf e.KeyChar = Chr(27) Then
                'Put the old value in
                Sender.text = OldValue
            ElseIf e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                ' A box holding only a line break becomes "0" before validation.
                If Sender.text = vbCr Or Sender.text = vbLf Then Sender.Text = "0"
                e.KeyChar = Chr(0)
                Sender.MaxLength = MyLength
                rtb_Leave(Sender, New System.EventArgs)
            Else
                'See if bad character
                If Not Char.IsDigit(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
            Sender.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub

    ''' <summary>
    ''' Validates a text box when it loses focus, choosing the rule by control name. The frequency
    ''' box goes through EnterFreqCR; the other names use Range.CompareMinMaxRTB or a
    ''' three-character rule, and they restore OldValue on failure.
    ''' </summary>
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRxFreq.Leave
        Dim sel As Integer
        ' Skipped during LoadDMRData, where focus changes come from code.
        If loading = True Then
            Exit Sub
        End If
        'Put the length back in so the RTF box will respond correctly
        If MyLength <> 0 Then sender.MaxLength = MyLength
        Select Case sender.name
            Case "rtbIDCode"
                ' A length of 1 or 2 is rejected and an empty box is allowed. Either button of the
                ' message box leads to OldValue being restored and focus returned.
                If Len(sender.Text) < 3 And Len(sender.Text) <> 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...ID Code must have 3 characters.", _
                          MsgBoxStyle.OkCancel, "Form System Error")
                    sender.ForeColor = Color.Black
                    sender.BackColor = Color.White
                    sender.Text = OldValue  'Put the value back
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbRXGroupVoice"
                If sender.text <> "" Then
                    If Val(sender.Text = 0) <> 0 Then sender.Text = ""
                End If
                Select Case sender.text
                    Case vbLf
                        sender.text = ""
                    Case Else
                        If Range.CompareMinMaxRTB(sender) Then  'Compare the min/max for valid input
                            'Control value is ok so save the old value
                            sel = CInt(sender.Text - 32768)
                            ' sel holds the value minus 32768, rounded by CInt. Adding 32768 back
                            ' writes a plain whole number, so "00100" becomes "100" and "100.6"
                            ' becomes "101".
                            sender.Text = sel + 32768
                            OldValue = sender.text
                        Else
                            sender.text = OldValue   'The value is out of range so put the old value back
                        End If
                        If sender.Text = "" And OldValue <> "" Then
                            sender.Text = OldValue   'The value is out of field so put the old value back
                            sender.focus()
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
                'Conventional channel frequency
            Case "rtbRxFreq"
                ' Leaving the frequency box always means custom entry, so the table combo goes
                ' back to "None".
                If cmbRxFrqTable.SelectedIndex <> 0 Then cmbRxFrqTable.SelectedIndex = 0
                EnterFreqCR(sender)
            Case "rtbRepeaterAddress"
                ' A zero or non-numeric address (Val gives 0) empties the box instead of being
                ' range-checked.
                If Val(sender.text) = 0 Then
                    sender.text = ""
                    OldValue = sender.text
                Else
                    If Range.CompareMinMaxRTB(sender) = True Then  'Compare the min/max for valid input
                        sender.text = sender.Text
                        OldValue = sender.text

                    Else
                        sender.text = OldValue   'The value is out of range so put the old value back
                    End If
                    If sender.Text = "" And OldValue <> "" Then
                        sender.Text = OldValue   'The value is out of field so put the old value back
                        sender.focus()
                    End If
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbDTMF"
                If Len(sender.Text) < 3 And Len(sender.Text) <> 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...DTMF ANI Code must have 3 characters.", _
                           MsgBoxStyle.OkCancel, "Form System Error")

                    sender.ForeColor = Color.Black
                    sender.BackColor = Color.White
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case Else
                ' After the range check, the text is written back through CByte, so a value such
                ' as "007" is stored as "7".
                If Range.CompareMinMaxRTB(sender) Then  'Compare the min/max for valid input
                    'Control value is ok so save the old value
                    sender.text = CByte(sender.Text)
                    OldValue = sender.text
                Else
                    sender.text = OldValue   'The value is out of range so put the old value back
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue   'The value is out of field so put the old value back
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select
    End Sub

    ''' <summary>
    ''' F1 triggers the main form's DMR menu item, and Alt+F4 closes this dialog.
    ''' </summary>
    Private Sub frmConvChnl_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then
            frmMain.tsmDMR_Series.PerformClick()
        ElseIf e.Alt = True And e.KeyValue = Keys.F4 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only the rbNarrow and chkWideband senders do anything here. Both clear tempDigitalMode and
    ''' reset the main form's battery saver box from RadioData.UserPrefs.PSEB.
    ''' </summary>
    Private Sub SetDigAnalogVisible(ByVal sender As Object)
        Dim WhichSender As Object = sender.name
        If WhichSender = "rbNarrow" OrElse WhichSender = "chkWideband" Then
            tempDigitalMode = False
            frmMain.chkBatterySaverEn.CheckState = CInt(IIf(RadioData.UserPrefs.PSEB, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))   'Restore Battery Saver Checked State
            ' While Hold's auto turn-off box is checked, the battery saver box is unchecked and
            ' locked. Otherwise it is re-enabled with the PSEB state.
            If Hold.chkAutoTurnOff.CheckState = System.Windows.Forms.CheckState.Checked Then
                frmMain.chkBatterySaverEn.Enabled = False
                frmMain.chkBatterySaverEn.CheckState = False 'Auto Turn Off controls Battery Saver Enable
            Else
                frmMain.chkBatterySaverEn.Enabled = True
                frmMain.chkBatterySaverEn.CheckState = CInt(IIf(RadioData.UserPrefs.PSEB, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))   'Restore Battery Saver Checked State
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the frequency combo with "None" followed by N_Table_Freqs labels made from
    ''' RadioData.FreqTable and BWTable, so entry k again matches table index k-1.
    ''' </summary>
    Private Sub SetFrequencyTable()
        Dim ItemSave As Integer = cmbRxFrqTable.SelectedIndex   'Save the rxfrq selected index
        Dim i As Integer

        cmbRxFrqTable.Items.Clear()

        cmbRxFrqTable.Items.Add("None")
        For i = 1 To N_Table_Freqs
            cmbRxFrqTable.Items.Add(frmMain.dot_star_tag(RadioData.FreqTable(i - 1), RadioData.BWTable(i - 1), "", ""))
        Next i
        'If the list holds more entries than the table remove the extra ones
        If cmbRxFrqTable.Items.Count - 1 > N_Table_Freqs Then
            ' Removes items from the end down to index N_Table_Freqs, which leaves "None" plus N
            ' entries.
            i = cmbRxFrqTable.Items.Count - 1
            Do Until i <= N_Table_Freqs
                cmbRxFrqTable.Items.RemoveAt(i)
                i = i - 1
            Loop
        End If
        ' The table handler selects entry 1 just before this call, so that entry is the one
        ' reselected. Setting it raises cmbRxFrqTable_Click, which shows that frequency.
        cmbRxFrqTable.SelectedIndex = ItemSave  'Restore the rxfrq selected index
    End Sub

    ''' <summary>
    ''' Switches between the VHF, UHF, UHF CAN, VHF CAN and custom bands. It resets the band flags,
    ''' loads the ID table and entry count for the chosen band, copies the frequency tables into
    ''' Temp_RadioData, rebuilds the frequency combo, and sets a tooltip showing the allowed range.
    ''' </summary>
    Private Sub cmbTableSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTableSelection.SelectedIndexChanged
        'Clear VHFMODEL, CAN, and GMRS so when switching between can it will set the correct frequency table
        'Also make sure that the controls are enabled for custom.
        Dim TempString As String = ""
        ' Reset first, so each case only has to set the flags it needs.
        VHFmodel = False
        CAN = False
        GMRS = False
        cmbRxFrqTable.Enabled = True
        ' Entry 1 is preselected so that a table band opens on its first frequency. The custom
        ' case then moves it to 0.
        cmbRxFrqTable.SelectedIndex = 1

        Dim i As Integer

        Select Case (sender.selectedindex)
            Case 0  ' VHF - VHF Hard max min
                VHFmodel = True
                TempString = Format(RadioData.ReadOnlys.VHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.VHFRADFRQH / 1000000, "###.000000") & " MHz"
                ' The entry count matches the 27 IDs below. The arrays are sized 0 to 27, so the
                ' copy loop's inclusive upper bound stays in range.
                N_Table_Freqs = 27
                ReDim Temp_RadioData.FreqTable(N_Table_Freqs)
                ReDim Temp_RadioData.BWTable(N_Table_Freqs)
                VHF_Freq_Table = New Byte() { _
                  3, 4, 5, 6, 7, _
                  8, 9, 10, 11, 12, _
                  13, 14, 15, 16, 17, _
                  18, 24, 25, 26, 27, _
                  28, 29, 30, 31, 32, _
                  33, 34}

                'Store the table into a temp record
                Call frmMain.Init_Freq_Table_NB2()
                ' Copies entries 0 to N of RadioData's tables into the scratch record after
                ' Init_Freq_Table_NB2 has run.
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                    Temp_RadioData.BWTable(i) = RadioData.BWTable(i)
                Next i
                SetFrequencyTable()
                ' Trims the selection list's own items: index 5 when it holds seven items here,
                ' and index 4 when it holds six in the other table cases.
                If cmbTableSelection.Items.Count = 7 Then sender.Items.RemoveAt(5)
            Case 1  ' UHF
                VHFmodel = False
                TempString = Format(RadioData.ReadOnlys.UHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.UHFRADFRQH / 1000000, "###.000000") & " MHz"
                ' 114 IDs, from 9 to 122. The UHF copy below takes FreqTable only, not BWTable.
                N_Table_Freqs = 114
                ReDim Temp_RadioData.FreqTable(N_Table_Freqs)
                ReDim Temp_RadioData.BWTable(N_Table_Freqs)
                UHF_Freq_Table = New Byte() { _
                        9, 10, 11, 12, 13, _
                        14, 15, 16, 17, 18, _
                        19, 20, 21, 22, 23, _
                        24, 25, 26, 27, 28, _
                        29, 30, 31, 32, 33, _
                        34, 35, 36, 37, 38, _
                        39, 40, 41, 42, 43, _
                        44, 45, 46, 47, 48, _
                        49, 50, 51, 52, 53, _
                        54, 55, 56, 57, 58, _
                        59, 60, 61, 62, 63, _
                        64, 65, 66, 67, 68, _
                        69, 70, 71, 72, 73, _
                        74, 75, 76, 77, 78, _
                        79, 80, 81, 82, 83, _
                        84, 85, 86, 87, 88, _
                        89, 90, 91, 92, 93, _
                        94, 95, 96, 97, 98, _
                        99, 100, 101, 102, 103, _
                        104, 105, 106, 107, 108, _
                        109, 110, 111, 112, 113, _
                        114, 115, 116, 117, 118, _
                        119, 120, 121, 122}
                Call frmMain.Init_Freq_Table_NB2()
                'Store the table into a temp record
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i
                SetFrequencyTable()
                If cmbTableSelection.Items.Count = 6 Then sender.Items.RemoveAt(4)
            Case 2  ' UHF CAN
                VHFmodel = False
                CAN = True
                TempString = Format(RadioData.ReadOnlys.UHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.UHFRADFRQH / 1000000, "###.000000") & " MHz"
                ' The CAN cases use a two-entry table with IDs 1 and 2.
                N_Table_Freqs = 2
                ReDim Temp_RadioData.FreqTable(N_Table_Freqs)
                ReDim Temp_RadioData.BWTable(N_Table_Freqs)
                UHF_Freq_Table = New Byte() { _
                        1, 2}
                Call frmMain.Init_Freq_Table_NB2()
                'Store the table into a temp record
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i
                SetFrequencyTable()
                If cmbTableSelection.Items.Count = 6 Then sender.Items.RemoveAt(4)
            Case 3  ' VHF CAN
                VHFmodel = True
                CAN = True
                TempString = Format(RadioData.ReadOnlys.VHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.VHFRADFRQH / 1000000, "###.000000") & " MHz"
                N_Table_Freqs = 2
                ReDim Temp_RadioData.FreqTable(N_Table_Freqs)
                ReDim Temp_RadioData.BWTable(N_Table_Freqs)
                VHF_Freq_Table = New Byte() { _
                        1, 2}
                Call frmMain.Init_Freq_Table_NB2()
                'Store the table into a temp record
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i
                SetFrequencyTable()
                If cmbTableSelection.Items.Count = 6 Then sender.Items.RemoveAt(4)
            Case Else 'custom
                ' Custom entry accepts either band, so the tooltip lists both ranges, and the
                ' table combo is locked on "None".
                TempString = Format(RadioData.ReadOnlys.VHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.VHFRADFRQH / 1000000, "###.000000") & " MHz or" & vbNewLine & Format(RadioData.ReadOnlys.UHFRADFRQL / 1000000, "###.000000") & " to " & Format(RadioData.ReadOnlys.UHFRADFRQH / 1000000, "###.000000") & " MHz"
                cmbRxFrqTable.Enabled = False
                cmbRxFrqTable.SelectedIndex = 0
        End Select
        ' The tooltip on the frequency box always shows the range text built by the chosen case.
        ToolTip1.SetToolTip(rtbRxFreq, TempString)

    End Sub

End Class
