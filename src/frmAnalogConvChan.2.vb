' Edits the receive settings of one conventional channel: a frequency picked from a table or typed
' in, a squelch code with optional decode polarity, and a squelch level. EditConvChnlData fills
' the squelch list, checks whether the channel is blank, shows the form, and then either loads the
' stored values while the loading flag is raised or selects defaults. The event handlers keep the
' table combo, frequency box and polarity checkbox consistent with each other. CheckConvData
' writes the controls back into bytes 0–5 and 9 of row 0 of Temp_RadioData.ChanStruct.
Partial Friend Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdDone As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip


    Public Sub EditConvChnlData(ByRef WhichSystem As Short, ByRef Default_Renamed As Boolean)
        frmMain.pnlStatus.Visible = False
        SP = WhichSystem

        Text = " Radio Frequency "

        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & Temp_RadioData.UserPrefs.EECust

        Dim n, MaxOffset As Short

        ' DMR gives 16 entries from -10 to 5, NXDN gives 16 entries from -2 to 13, and other
        ' models give 8 entries from -2 to 5.
        If NXDN_model = True Or DMR_model = True Then
            MaxOffset = 16
        Else
            MaxOffset = 8
        End If

        cmbSquelch.Items.Clear()

        For n = 0 To MaxOffset - 1
            If DMR_model Then
                cmbSquelch.Items.Add(CStr(n - 10))
            Else
                cmbSquelch.Items.Add(CStr(n - 2))
            End If
        Next n

        ' Two zero frequency bytes mark a blank channel, and the ByRef Default_Renamed reports
        ' this back to the caller.
        If Temp_RadioData.ChanStruct(SP, 0) = 0 And Temp_RadioData.ChanStruct(SP, 1) = 0 Then
            Default_Renamed = True
        Else
            Call SetFrequencyTable()
        End If

        ' The True or False argument picks VHF or UHF formatting for the hard band limits.
        VHF_Hard_thisMax = freqToStr(Temp_RadioData.ReadOnlys.VHF_Hard_RADFRQH, True)
        VHF_Hard_thisMin = freqToStr(Temp_RadioData.ReadOnlys.VHF_Hard_RADFRQL, True)
        UHF_Hard_thisMax = freqToStr(Temp_RadioData.ReadOnlys.UHF_Hard_RADFRQH, False)
        UHF_Hard_thisMin = freqToStr(Temp_RadioData.ReadOnlys.UHF_Hard_RADFRQL, False)

        Me.Show()


        If Default_Renamed = False Then
            loading = True
            LoadConvData()
            loading = False
        Else
            ' Squelch index 2 shows "0" on non-DMR models and "-8" on DMR models.
            cmbTableSelection.SelectedIndex = 5
            cmbRxFrqTable.SelectedIndex = 0
            cmbRxScc.SelectedIndex = 44
            cmbSquelch.SelectedIndex = 2
        End If

        loading = True
        cmdDone.Focus()
        loading = False
    End Sub
    Private Sub cmbRxFrqTable_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles cmbRxFrqTable.Enter
        ' freqset holds the table index both when focus enters the combo and when it leaves.
        freqset = cmbRxFrqTable.SelectedIndex
    End Sub
    Private Sub cmbRxFrqTable_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cmbRxFrqTable.Leave
        freqset = cmbRxFrqTable.SelectedIndex
    End Sub
    Private Sub cmbRxFrqTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRxFrqTable.SelectedIndexChanged
        ' Index 0 means manual entry, so table entries are offset by one: index 3 reads
        ' FreqTable(2). A BWTable value of 0 checks Wideband.
        If cmbRxFrqTable.SelectedIndex <> 0 Then
            chkQCDecodePol.CheckState = System.Windows.Forms.CheckState.Unchecked
            rtbRxFreq.Text = FormatFreq(Temp_RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1))
            chkWideband.Checked = IIf(Temp_RadioData.BWTable(cmbRxFrqTable.SelectedIndex - 1) = 0, True, False)
        Else
            ' Choosing manual entry forces cmbTableSelection to index 5 and disables this combo,
            ' but only if index 5 isn't already selected.
            If cmbTableSelection.SelectedIndex <> 5 Then
                cmbRxFrqTable.Enabled = False
                cmbTableSelection.SelectedIndex = 5
            End If
        End If
        rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub cmbRxScc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRxScc.SelectedIndexChanged
        ' Only indexes above 51, which CheckConvData converts through DQCCodeFromIndex, allow the
        ' polarity checkbox. Lower indexes clear it and disable it.
        If cmbRxScc.SelectedIndex > 51 Then
            chkQCDecodePol.Enabled = True
        Else
            chkQCDecodePol.CheckState = System.Windows.Forms.CheckState.Unchecked
            chkQCDecodePol.Enabled = False
        End If
    End Sub
    Public Function CheckConvData() As Boolean
        ' On an error the handler sets the result to False and resumes at the statement after the
        ' one that failed.
        On Error GoTo errhand

        Dim temp_scc As Integer
        CheckConvData = False
        SP = 0

        msgtext = "Error saving form data..."


        If cmbRxFrqTable.SelectedIndex <> 0 Then
            If VHFmodel = True Then
                ' The table value is formatted as four digits and split into two-digit halves,
                ' each BCD-encoded: 1234 gives bytes 0x12 and 0x34.
                Temp_RadioData.ChanStruct(SP, 0) = Types.BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Temp_RadioData.ChanStruct(SP, 1) = Types.BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            Else
                Temp_RadioData.ChanStruct(SP, 0) = Types.BinToBcd(CByte(Microsoft.VisualBasic.Left(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Temp_RadioData.ChanStruct(SP, 1) = Types.BinToBcd(CByte(Microsoft.VisualBasic.Right(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            End If
            Temp_RadioData.ChanStruct(SP, 2) = Temp_RadioData.ChanStruct(SP, 0) 'same for tx/rx
            Temp_RadioData.ChanStruct(SP, 3) = Temp_RadioData.ChanStruct(SP, 1)
        Else
            ' A manual frequency goes into bytes 0 and 1, high byte first; 0x1A2B gives 0x1A then
            ' 0x2B. Bytes 2 and 3 get the same values.
            Temp_RadioData.ChanStruct(SP, 0) = CByte(Fix(strToFreq(rtbRxFreq.Text) / 256) And 255)
            Temp_RadioData.ChanStruct(SP, 1) = CByte(strToFreq(rtbRxFreq.Text) And 255)
            Temp_RadioData.ChanStruct(SP, 2) = Temp_RadioData.ChanStruct(SP, 0) 'same for tx/rx
            Temp_RadioData.ChanStruct(SP, 3) = Temp_RadioData.ChanStruct(SP, 1)


        End If

        ' An index of 51 or less is stored as BCD in byte 5 with byte 4 set to zero, so 44 gives
        ' 0x44. A higher index is stored as its 16-bit code, with the high byte in byte 4 and the
        ' low byte in byte 5.
        temp_scc = cmbRxScc.SelectedIndex
        If temp_scc > 51 Then
            temp_scc = DQCCodeFromIndex(CShort(temp_scc))
            Temp_RadioData.ChanStruct(SP, 4) = CByte(Fix(temp_scc / 256) And 255)
            Temp_RadioData.ChanStruct(SP, 5) = CByte(temp_scc And 255)
        Else
            Temp_RadioData.ChanStruct(SP, 4) = 0
            Temp_RadioData.ChanStruct(SP, 5) = Types.BinToBcd(CByte(temp_scc))
        End If

        ' The polarity flag is ORed in as bit 0x40 of byte 4 after the code's high byte has been
        ' written there.
        If chkQCDecodePol.CheckState = System.Windows.Forms.CheckState.Checked Then
            Temp_RadioData.ChanStruct(SP, 4) = Temp_RadioData.ChanStruct(SP, 4) Or &H40
        End If

        ' Byte 9 stores the list index rather than the displayed value, so index 2 is stored as 2.
        Temp_RadioData.ChanStruct(SP, 9) = cmbSquelch.SelectedIndex


        CheckConvData = True
        Exit Function
errhand:
        CheckConvData = False
        Resume Next
    End Function
End Class
