' Keeps the analog channel form's decode and frequency-table controls in step with the user's
' selections. Picking a two-tone table entry fills the decode tone and duration boxes, either from
' the current channel's own stored values or from a shared table row. The group-call and all-call
' checkboxes share some duration controls, so each handler checks the other box before disabling
' them. Choosing a table set resets the VHFmodel, CAN and GMRS flags and installs the matching
' band table and count. It then has frmMain rebuild the frequency table, copies that table into
' Temp_RadioData, and refreshes the receive-frequency list and its range tooltip.
Option Compare Text

Partial Friend Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the decode tone and duration boxes from the selected entry and enables the
    ''' secondary-tone panel only when the channel's own values (entry 0) are chosen.
    ''' </summary>
    Private Sub cmbTwoToneTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTwoToneTable.SelectedIndexChanged
        Dim SIndex As Int16
        Dim strTemp As String

        SIndex = CShort(cmbTwoToneTable.SelectedIndex)
        If SIndex = 0 Then
            ' A zero stored tone is skipped, which avoids dividing by zero and leaves the box's
            ' previous text as it was. Otherwise 3000000 divided by the stored value gives the
            ' shown figure; for example, a stored 3000 shows as 1000.0.
            If Temp_RadioData.PrimaryInfo(SP).Tone1 <> 0 Then
                rtbDecode1stTone.Text = CStr(Math.Round(3000000 / Temp_RadioData.PrimaryInfo(SP).Tone1, 1))
                CompareMinMax2(rtbDecode1stTone)
            End If
            If Temp_RadioData.PrimaryInfo(SP).Tone2 <> 0 Then
                rtbDecode2ndTone.Text = CStr(Math.Round(3000000 / Temp_RadioData.PrimaryInfo(SP).Tone2, 1))
                CompareMinMax2(rtbDecode2ndTone)
            End If

            ' Durations are stored in 32nds. Values above 7.96 are shown as "8" and are not
            ' range-checked: 255/32 = 7.96875 gives "8", while 254/32 = 7.9375 shows as 7.94.
            strTemp = CStr(Temp_RadioData.PrimaryInfo(SP).Duration1 / 32)
            If CDbl(strTemp) > 7.96 Then
                rtbDecode1stDur.Text = "8"
            Else
                rtbDecode1stDur.Text = CStr(Math.Round(Temp_RadioData.PrimaryInfo(SP).Duration1 / 32, 2))
                CompareMinMax2(rtbDecode1stDur)
            End If
            strTemp = CStr(Temp_RadioData.PrimaryInfo(SP).Duration2 / 32)
            If CDbl(strTemp) > 7.96 Then
                rtbDecode2ndDur.Text = "8"
            Else
                rtbDecode2ndDur.Text = CStr(Math.Round(Temp_RadioData.PrimaryInfo(SP).Duration2 / 32, 2))
                CompareMinMax2(rtbDecode2ndDur)
            End If

            ' The channel's own tones can be edited, so the secondary-tone controls are available.
            pnlSecondaryTones.Enabled = True
        Else
            ' Table rows are offset by one because combo entry 0 stands for the channel's own
            ' values. Table tones are shown as stored, without the 3000000 conversion, while
            ' durations are still divided by 32.
            rtbDecode1stTone.Text = CStr(Math.Round(Temp_RadioData.TwoToneTable(SIndex - 1).Tone1, 1))
            rtbDecode2ndTone.Text = CStr(Math.Round(Temp_RadioData.TwoToneTable(SIndex - 1).Tone2, 1))

            rtbDecode1stDur.Text = CStr(Math.Round(Temp_RadioData.TwoToneTable(SIndex - 1).Duration1 / 32, 2))
            rtbDecode2ndDur.Text = CStr(Math.Round(Temp_RadioData.TwoToneTable(SIndex - 1).Duration2 / 32, 2))
            pnlSecondaryTones.Enabled = False

        End If
        ' Setting the text resets the rich-text formatting, so every decode box is centred again.
        rtbDecode1stTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecodeAllCallTone.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode1stDur.SelectionAlignment = HorizontalAlignment.Center
        rtbDecode2ndDur.SelectionAlignment = HorizontalAlignment.Center
        rtbDecodeAllCallDur.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Reads Checked from the sender through late binding.
    ''' </summary>
    Private Sub chkGroupCall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGroupCall.CheckedChanged

        If sender.checked Then
            _Label8_10.Enabled = True
            rtbDecodeAllCallDur.Enabled = True
            _Label8_5.Enabled = True
            pnlDTMF_Group.Enabled = True
        Else
            _Label8_10.Enabled = False
            rtbDecodeAllCallDur.Enabled = False
            pnlDTMF_Group.Enabled = False
            If chkAllCall.Checked = True Then
                _Label8_10.Enabled = True
                rtbDecodeAllCallDur.Enabled = True
                _Label8_5.Enabled = True
                _Label8_2.Enabled = True
            Else
                _Label8_10.Enabled = False
                rtbDecodeAllCallDur.Enabled = False
                _Label8_5.Enabled = False
                _Label8_2.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the group-call handler: the all-call tone controls follow only this box, and the
    ''' shared duration controls stay on while group call is checked.
    ''' </summary>
    Private Sub chkAllCall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllCall.CheckedChanged

        If sender.checked Then
            _Label3_2.Enabled = True
            rtbDecodeAllCallTone.Enabled = True
            _Label8_10.Enabled = True
            rtbDecodeAllCallDur.Enabled = True
            _Label8_5.Enabled = True
            _Label8_2.Enabled = True
            pnlDTMF_All.Enabled = True
        Else
            _Label3_2.Enabled = False
            rtbDecodeAllCallTone.Enabled = False
            _Label8_2.Enabled = False
            pnlDTMF_All.Enabled = False
            If chkGroupCall.Checked = True Then
                _Label8_10.Enabled = True
                rtbDecodeAllCallDur.Enabled = True
                _Label8_5.Enabled = True
            Else
                _Label8_10.Enabled = False
                rtbDecodeAllCallDur.Enabled = False
                _Label8_5.Enabled = False
            End If

        End If
    End Sub


    ''' <summary>
    ''' Reconfigures the radio model and frequency table for the chosen table set, using the combo's
    ''' index.
    ''' </summary>
    Private Sub cmbTableSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTableSelection.SelectedIndexChanged
        Dim s_TipString As String
        Dim i As Integer


        ' The three model flags are cleared first, so each case sets only the flags that apply to
        ' it. Any index not listed leaves all three flags false.
        s_TipString = ""
        VHFmodel = False
        CAN = False
        GMRS = False

        Select Case sender.selectedindex
            Case 0
                VHFmodel = True
                s_TipString = freqToStr(Temp_RadioData.ReadOnlys.VHFRADFRQL, VHFmodel) & " to " & freqToStr(Temp_RadioData.ReadOnlys.VHFRADFRQH, VHFmodel) & " MHz"
                ' Each case sets the table count and the band's byte table before calling
                ' Init_Freq_Table_NB2 and before copying RadioData.FreqTable.
                N_Table_Freqs = 34
                VHF_Freq_Table = New Byte() {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}
                frmMain.Init_Freq_Table_NB2()
                ' The loop bound is inclusive, so it copies N_Table_Freqs + 1 entries; a count of
                ' 2 copies indexes 0, 1 and 2.
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                    ' Only this VHF case also copies the bandwidth table.
                    Temp_RadioData.BWTable(i) = RadioData.BWTable(i)
                Next i

                SetFrequencyTable()

                cmbRxFrqTable.Enabled = True
                cmbRxFrqTable.SelectedIndex = 1


            Case 1
                CAN = True
                GMRS = True
                VHFmodel = False
                s_TipString = freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQL, VHFmodel) & " to " & freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQH, VHFmodel) & " MHz"
                N_Table_Freqs = 22
                ' Array assignment shares the same array object instead of making a copy.
                UHF_Freq_Table = UHF_CA_GMRS_Freq_Table
                frmMain.Init_Freq_Table_NB2()
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i

                ' The frequency table is refreshed before the receive list is re-enabled and a new
                ' selection is made in it.
                SetFrequencyTable()

                cmbRxFrqTable.Enabled = True
                cmbRxFrqTable.SelectedIndex = 1

            Case 2
                VHFmodel = False
                s_TipString = freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQL, VHFmodel) & " to " & freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQH, VHFmodel) & " MHz"
                N_Table_Freqs = 114
                UHF_Freq_Table = New Byte() {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, _
 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, _
 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, _
 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, _
 120, 121, 122}
                frmMain.Init_Freq_Table_NB2()
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i

                SetFrequencyTable()

                cmbRxFrqTable.Enabled = True
                cmbRxFrqTable.SelectedIndex = 1

            Case 3
                VHFmodel = False
                CAN = True
                s_TipString = freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQL, VHFmodel) & " to " & freqToStr(Temp_RadioData.ReadOnlys.UHFRADFRQH, VHFmodel) & " MHz"
                N_Table_Freqs = 2
                UHF_Freq_Table = New Byte() {1, 2}
                frmMain.Init_Freq_Table_NB2()
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i

                SetFrequencyTable()

                cmbRxFrqTable.Enabled = True
                cmbRxFrqTable.SelectedIndex = 1

            Case 4
                VHFmodel = True
                CAN = True
                s_TipString = freqToStr(Temp_RadioData.ReadOnlys.VHFRADFRQL, VHFmodel) & " to " & freqToStr(Temp_RadioData.ReadOnlys.VHFRADFRQH, VHFmodel) & " MHz"
                N_Table_Freqs = 2
                VHF_Freq_Table = New Byte() {1, 2}
                frmMain.Init_Freq_Table_NB2()
                For i = 0 To N_Table_Freqs
                    Temp_RadioData.FreqTable(i) = RadioData.FreqTable(i)
                Next i

                SetFrequencyTable()

                cmbRxFrqTable.Enabled = True
                cmbRxFrqTable.SelectedIndex = 1

            ' With no known table set, the receive-frequency list is disabled and reset to its
            ' first entry.
            Case Else
                cmbRxFrqTable.Enabled = False
                cmbRxFrqTable.SelectedIndex = 0


        End Select
        ' The tooltip shows the band's low-to-high range in MHz for the cases above. The Case Else
        ' path sets no range text.
        ToolTip1.SetToolTip(rtbRxFreq, s_TipString)

    End Sub

End Class
