' Builds a plain-text report of the radio's settings and sends it to the printer or to print
' preview through one shared PrintDocument. Load_PBox rebuilds the report from scratch in the
' hidden PBox text buffer each time preview or print starts. It reads RadioData and the current
' text of frmMain controls, and lays out label/value pairs so that values start at column 31.
' pdoc_PrintPage then measures and draws as much of that text as fits on each page, carrying its
' place in nChar from one page to the next. Page_Setup stores the chosen paper settings on the
' document's defaults, and both Load_PBox (for the line width CHtextwidth) and pdoc_PrintPage read
' them there. PrintChnl decodes channel bytes into Print_data and sets DigitalFreq, which
' PrintChannel reads, so PrintChnl must run for a channel before PrintChannel does.
Option Compare Text 'Statements will compare strings using text sort order, which is case-insensitive

Imports System.Drawing.Printing
Module NewPrint
    ''' <summary>
    ''' The one document shared by the setup, preview and print dialogs. WithEvents lets
    ''' pdoc_PrintPage receive its PrintPage event, which fires once per page until HasMorePages is
    ''' left False.
    ''' </summary>
    Private WithEvents PrintDocument1 As New PrintDocument
    ''' <summary>
    ''' Suffix appended to durations in AnalogDecodeOpt, so a stored duration of 64 prints as "2
    ''' SEC." after the divide by 32.
    ''' </summary>
    Private Const SEC As String = " SEC."
    Private Const MILSEC As String = " mSEC."
    Private Const HRS As String = " HRS."
    Public PageSetupDialog1 As New PageSetupDialog
    Public PrintPreviewDialog1 As New PrintPreviewDialog
    Public PrintDialog1 As New PrintDialog
    ''' <summary>
    ''' Zero-based offset into PBox.Text of the first character not yet printed. It survives between
    ''' PrintPage calls so each page continues where the last one stopped, and it is reset to 0
    ''' after the final page.
    ''' </summary>
    Private nChar As Integer
    ''' <summary>
    ''' Never shown on a form. It only serves as the string buffer that Load_PBox fills and
    ''' pdoc_PrintPage reads page by page.
    ''' </summary>
    Public PBox As New RichTextBox
    Public DTMFANI As String
    ''' <summary>
    ''' Set by PrintChnl from the channel's bandwidth bits and read by PrintChannel to choose
    ''' between the digital and analog layouts for an NXDN channel, so it always reflects the last
    ''' channel decoded.
    ''' </summary>
    Public DigitalFreq As Boolean = False 'FALSE=ANALOG; TRUE=DIGITAL
    ''' <summary>
    ''' Printable page width divided by 7, set in Load_PBox. It is the character width used to
    ''' right-align the report header and to size the underline rule in AnalogDecodeOpt.
    ''' </summary>
    Public CHtextwidth As Integer 'how many columns to print the data 
    ''' <summary>
    ''' Module-level record that PrintChnl fills and returns. Fields not assigned on a given path
    ''' keep whatever the previous call left in them.
    ''' </summary>
    Public Print_data As t_ConvChnl

    ''' <summary>
    ''' Hands the dialog the document and its current default settings, so it opens showing the
    ''' paper, margins and orientation already in use.
    ''' </summary>
    Public Sub Page_Setup(ByVal sender As Object, ByVal e As EventArgs) 'handles page setup option from File menu. Bring up preferences.
        With PageSetupDialog1
            .Document = PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        ' Only an OK result copies the edited settings back. Cancel leaves the defaults that
        ' Load_PBox and pdoc_PrintPage read untouched.
        If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the report text and shows it in the preview dialog. The preview renders pages by
    ''' raising PrintPage, just as a real print does.
    ''' </summary>
    Public Sub Print_Preview(ByVal sender As Object, ByVal e As EventArgs)
        ' Must run before the document is attached so the preview renders current data and
        ' CHtextwidth matches the current page settings.
        Load_PBox()
        Try
            ' Mono's preview puts its own controller on the document only when the document holds
            ' no status-dialog controller (a print leaves one), and keeps it there afterwards.
            PrintDocument1.PrintController = Nothing
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.Height = 900
            PrintPreviewDialog1.Width = 1100
            ' A zoom of 1 shows the page at 100 percent inside the fixed 1100 by 900 dialog.
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            ' Any exception raised while attaching or showing the preview ends up here as a
            ' message box titled with the main form's caption. No preview appears.
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", _
                    MsgBoxStyle.OkOnly, frmMain.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the report text and, if the user confirms the print dialog, prints it.
    ''' </summary>
    Public Sub mfile_Print(ByVal sender As Object, ByVal e As EventArgs)
        Load_PBox()
        ' Mono's print dialog wraps the document's controller, which a preview may have left as
        ' its own, so printing starts from the standard one.
        PrintDocument1.PrintController = New StandardPrintController
        PrintDialog1.Document = PrintDocument1
        ' Print raises PrintPage repeatedly; pdoc_PrintPage decides through HasMorePages how many
        ' pages are produced.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then PrintDocument1.Print()
    End Sub


    ''' <summary>
    ''' Clears PBox and appends the report section by section: the header, the frequency and time
    ''' slot, the global options, the Live and the two Sense sections, and four Message sections.
    ''' Most values come from RadioData.DMRPrefs, while labels, units and several values come
    ''' straight from the text of frmMain controls, so the report mirrors what the form currently
    ''' shows. Each labelled line pads the label to 30 characters with Space; a label of 30
    ''' characters or more gives Space a zero or negative count, and a negative count raises an
    ''' exception.
    ''' </summary>
    Private Sub Load_PBox()
        Dim pageTopMargin As Short
        Dim Chan As Byte, i As Byte
        Dim j As Short
        Dim DurationStr, FreqStr As String
        Dim PageSettings As System.Drawing.Printing.PageSettings = PrintDocument1.DefaultPageSettings
        Dim PrintableHeight As Integer, PrintableWidth As Integer, AreaTopMargin As Integer, AreaLeftMargin As Integer
        ' System.Drawing page sizes and margins are in hundredths of an inch. For example, 850
        ' wide paper with 100 margins on each side gives a printable width of 650.
        PrintableHeight = PageSettings.PaperSize.Height - PageSettings.Margins.Top - PageSettings.Margins.Bottom
        PrintableWidth = PageSettings.PaperSize.Width - PageSettings.Margins.Left - PageSettings.Margins.Right
        AreaLeftMargin = PageSettings.Margins.Left
        AreaTopMargin = PageSettings.Margins.Top

        ' With a printable width of 650, 650 / 7 is about 92.86, which CInt rounds to 93 columns.
        CHtextwidth = CInt(PrintableWidth / 7)
        ' Clearing first matters because PBox is module-level; without it each preview or print
        ' would append a second copy of the report.
        PBox.Text = ""
        ' Pads between the model text and the date/time so the whole line is exactly CHtextwidth
        ' characters long and the time ends at the right edge. For example, if the model text,
        ' date, three spaces and time total 60 characters with CHtextwidth at 93, 33 spaces are
        ' inserted. The unpadded text must not exceed CHtextwidth, or Space gets a negative count.
        PBox.AppendText("RALREDOR RADIO MODEL: " & ModelName & Space(CHtextwidth - Len("RALREDOR RADIO MODEL: " & ModelName & Today & "   " & TimeOfDay)) & Today & "   " & TimeOfDay)
        PBox.AppendText(vbNewLine + vbNewLine)
        ' Label/value layout used throughout: the label is padded to 30 characters, so the value
        ' starts at column 31. "CUSTOMER ID:" is 12 characters, so 18 spaces follow it.
        PBox.AppendText("CUSTOMER ID:" & Space(30 - Len("CUSTOMER ID:")) & RadioData.DMRPrefs.EECust & vbCrLf)
        PBox.AppendText("CASE SERIAL NUMBER:" & Space(30 - Len("CASE SERIAL NUMBER:")) & RadioData.DMRPrefs.SERIALN & vbCrLf)
        ' FormatNumber with 2 digits always shows two decimals, so a firmware revision of 1.5
        ' prints as "1.50".
        PBox.AppendText("FIRMWARE VERSION:" & Space(30 - Len("FIRMWARE VERSION:")) & FormatNumber(firmwareRev, 2) & vbCrLf)

        PBox.AppendText(vbNewLine)
        PBox.AppendText(UCase(frmMain.cmdDMRFreqTone.Text) + vbCrLf)

        '*************FREQUENCY****************************************
        Chan = 0
        ' FreqId selects how the frequency is described: 255 means not set, 0 means a custom
        ' frequency, and 1 to 254 means a table entry. FreqBand (kept in pageTopMargin) names the
        ' band for table entries.
        i = RadioData.DMRPrefs.FreqId
        pageTopMargin = RadioData.DMRPrefs.FreqBand
        'so what did they TABLE select and did they program TABLE?
        If i = 255 Then 'they never set frequency look for EE version error
            PBox.AppendText("Frequency not set yet." & vbNewLine)
        ElseIf i = 0 Then 'will have a hex number from 0 to fe(HEX) Then get the custom frequency in Hex and convert to MHz
            FreqStr = "Table Selection" & Space(30 - Len("Table Selection")) & "Custom" & vbCrLf
            PBox.AppendText(FreqStr)
            ' CustomFreq is in hertz and is divided by one million for MHz with six decimals. For
            ' example, 462550000 prints as "462.550000 MHz".
            DurationStr = Microsoft.VisualBasic.Format(RadioData.DMRPrefs.CustomFreq / 1000000, "###.000000")
            FreqStr = "Radio Frequency" & Space(30 - Len("Radio Frequency")) & DurationStr & " MHz" & vbCrLf
            PBox.AppendText(FreqStr)
        ElseIf i > 0 And i < 255 Then 'must be a table frequency
            pageTopMargin = RadioData.DMRPrefs.FreqBand
            ' Only band codes 2 to 6 have names; any other FreqBand prints "none", but the table
            ' lookup below still runs.
            Select Case pageTopMargin
                Case 2 : DurationStr = "2 VHF Business Band and MURS"
                Case 3 : DurationStr = "3 CANADA GMRS"
                Case 4 : DurationStr = "4 UHF Business Band"
                Case 5 : DurationStr = "5 UHF Canada"
                Case 6 : DurationStr = "6 VHF Canada"
                Case Else : DurationStr = "none"
            End Select
            FreqStr = "Table Selection" & Space(30 - Len("Table Selection")) & DurationStr & vbCrLf
            PBox.AppendText(FreqStr)

            'put the Table Number and Frequencies Here
            If VHFmodel Then
                ' Linear search of the model's frequency table for an entry equal to FreqId. Exit
                ' For leaves j at the matching index.
                For j = 0 To VHF_Freq_Table.Count() - 1
                    If Val(i) = VHF_Freq_Table(j) Then Exit For
                Next
                ' When no entry matches, the For loop finishes with j one past the last index.
                ' That is the only way j can exceed Count - 1, so this detects a missing entry,
                ' warns the user and falls back to index 0.
                If j > VHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", , "Table Number Error!")
                    j = 0
                End If
            Else
                For j = 0 To UHF_Freq_Table.Count - 1
                    If Val(i) = UHF_Freq_Table(j) Then Exit For
                Next
                If j > UHF_Freq_Table.Count - 1 Then
                    MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", , "Table Number Error!")
                    j = 0
                End If
            End If
            ' The frequency comes from FreqTable at the index found by the search, while the
            ' bandwidth passed to dot_star_tag comes from BWTable at FreqId - 1. So FreqId 3 found
            ' at index 2 uses FreqTable(2) and BWTable(2).
            FreqStr = "Table Frequency" & Space(30 - Len("Table Frequency")) & frmMain.dot_star_tag(CSng(FormatFreq(RadioData.FreqTable(j))), CByte(RadioData.BWTable(i - 1)), "", "") & vbCrLf
            PBox.AppendText(FreqStr)
        End If
        '*********end FREQUENCY***************

        '************************SLOT*******************************
        DurationStr = CStr(RadioData.DMRPrefs.Slot + 1)
        FreqStr = "Time Slot" & Space(30 - Len("Time Slot")) & DurationStr & vbCrLf
        PBox.AppendText(FreqStr)
        '*******************END SLOT***************************************
        ' '****************************frm Global Prefs**********************
        PBox.AppendText(vbNewLine)
        ' Section headings are the uppercased text of the matching tab page, so renaming a tab on
        ' the form changes the printed heading.
        PBox.AppendText(UCase(frmMain.tpGlobalOpt.Text) + vbCrLf)

        '**************************SPEAKER VOLUME************************************
        PBox.AppendText(frmMain.lblSpkrVo.Text & Space(30 - Len(frmMain.lblSpkrVo.Text)) & (RadioData.DMRPrefs.SpeakerVolume).ToString & frmMain.lblSpkrVoUOM.Text & vbCrLf)
        '**************end speaker volume*******************************************

        '***************************MIN REPLAY TIME***********************************
        FreqStr = frmMain.lblMinimumRelayTime.Text & Space(30 - Len(frmMain.lblMinimumRelayTime.Text)) & (RadioData.DMRPrefs.MinRelayTime).ToString & " " & frmMain.lblMinimumRelayTimeUOM.Text & vbCrLf
        PBox.AppendText(FreqStr)

        '***************************end MIN REPLAY TIME********************************
        FreqStr = (frmMain.chkHearAllEnabled.Text & Space(30 - Len(frmMain.chkHearAllEnabled.Text))) & IIf((RadioData.DMRPrefs.Flags And 256) = 256, "NO", "YES")
        PBox.AppendText(FreqStr & vbCrLf)
        ' Bit 2048 (&H800) is printed directly: set prints YES, clear prints NO.
        FreqStr = (frmMain.chkAllCallDisable.Text & Space(30 - Len(frmMain.chkAllCallDisable.Text))) & IIf((RadioData.DMRPrefs.Flags And 2048) = 2048, "YES", "NO")
        PBox.AppendText(FreqStr & vbCrLf)

        ' Bit &H40 is inverted like bit 256: set prints NO. Flags = &H140 therefore prints NO for
        ' both this line and the hear-all line.
        FreqStr = (frmMain.chkInterruptModeEn.Text & Space(30 - Len(frmMain.chkInterruptModeEn.Text))) & IIf((RadioData.DMRPrefs.Flags And &H40) = &H40, "NO", "YES")
        PBox.AppendText(FreqStr & vbCrLf)

        ' Bit &H200 is printed directly: set prints YES.
        FreqStr = (frmMain.chkLegacy.Text & Space(30 - Len(frmMain.chkLegacy.Text))) & IIf((RadioData.DMRPrefs.Flags And &H200) = &H200, "YES", "NO")
        PBox.AppendText(FreqStr & vbCrLf)

        ' Bit &H80 is inverted: set prints NO, clear prints YES.
        FreqStr = (frmMain.chkPTTProg.Text & Space(30 - Len(frmMain.chkPTTProg.Text))) & IIf((RadioData.DMRPrefs.Flags And &H80) = &H80, "NO", "YES")
        PBox.AppendText(FreqStr & vbCrLf)

        '****************end frmGlobalPrefs*****************************************
        ' '****************************frm Live**********************
        PBox.AppendText(vbNewLine)
        PBox.AppendText(UCase(frmMain.tpLive.Text) + vbCrLf)

        ' The Live section uses entry 0 of the per-function DMRPrefs arrays. Sense Closed uses 1,
        ' Sense Opened 2, and Messages 1 to 4 use 3 to 6.
        FreqStr = frmMain.lblLiveSQtype.Text & Space(30 - Len(frmMain.lblLiveSQtype.Text)) & frmMain.cmbLiveSQtype.Text
        PBox.AppendText(FreqStr & vbCrLf)
        Chan = 0
        FreqStr = frmMain.lblLiveUnitID.Text & Space(30 - Len(frmMain.lblLiveUnitID.Text)) & RadioData.DMRPrefs.UnitID(Chan).ToString
        PBox.AppendText(FreqStr & vbCrLf)
        FreqStr = frmMain.lblLiveColorCode.Text & Space(30 - Len(frmMain.lblLiveColorCode.Text)) & frmMain.cmbLiveColorCode.Text
        PBox.AppendText(FreqStr & vbCrLf)
        ' A group ID of 0 means no group call. 16777215 (&HFFFFFF, the largest 24-bit value)
        ' prints as "All Call", and any other value prints as its number.
        If RadioData.DMRPrefs.GroupID(Chan) = 0 Then
            FreqStr = frmMain.chkLiveGroupID.Text & Space(30 - Len(frmMain.chkLiveGroupID.Text)) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        Else
            FreqStr = frmMain.chkLiveGroupID.Text & Space(30 - Len(frmMain.chkLiveGroupID.Text))
            If RadioData.DMRPrefs.GroupID(Chan) = 16777215 Then
                DurationStr = "All Call"
            Else
                DurationStr = RadioData.DMRPrefs.GroupID(Chan).ToString
            End If
            PBox.AppendText(FreqStr & DurationStr & vbCrLf)
        End If
        ' A numeric entry gets a space and its unit label appended. Non-numeric text, such as a
        ' word chosen from the list, prints on its own without a unit.
        If IsNumeric(frmMain.cbLivePATime.Text) Then
            FreqStr = frmMain.lblLivePA.Text & Space(30 - Len(frmMain.lblLivePA.Text)) & frmMain.cbLivePATime.Text & " " & frmMain.lblLivePA_UOM.Text
        Else
            FreqStr = frmMain.lblLivePA.Text & Space(30 - Len(frmMain.lblLivePA.Text)) & frmMain.cbLivePATime.Text
        End If
        PBox.AppendText(FreqStr & vbCrLf)
        FreqStr = frmMain.lblcbLivePAfreq.Text & Space(30 - Len(frmMain.lblcbLivePAfreq.Text)) & frmMain.cbLivePAfreq.Text
        PBox.AppendText(FreqStr & vbCrLf)
        FreqStr = frmMain.lblLivePAvol.Text & Space(30 - Len(frmMain.lblLivePAvol.Text)) & frmMain.cbLivePAvol.Text & frmMain.lblLivePAvolUOM.Text
        PBox.AppendText(FreqStr & vbCrLf)
        FreqStr = frmMain.lblLiveNumberOfReplays.Text & Space(30 - Len(frmMain.lblLiveNumberOfReplays.Text)) & frmMain.cbLiveNumberOfReplays.Text
        PBox.AppendText(FreqStr & vbCrLf)
        If IsNumeric(frmMain.cbLiveReplayDelay.Text) Then
            FreqStr = frmMain.lblLiveReplayDelay.Text & Space(30 - Len(frmMain.lblLiveReplayDelay.Text)) & frmMain.cbLiveReplayDelay.Text & " " & frmMain.lblLiveReplayDelayUOM.Text
        Else
            FreqStr = frmMain.lblLiveReplayDelay.Text & Space(30 - Len(frmMain.lblLiveReplayDelay.Text)) & frmMain.cbLiveReplayDelay.Text
        End If
        PBox.AppendText(FreqStr & vbCrLf)
        ' Any non-zero RelayEnable value counts as YES.
        If RadioData.DMRPrefs.RelayEnable(Chan) = 0 Then
            FreqStr = (frmMain.chkLiveUseRelay.Text & Space(30 - Len(frmMain.chkLiveUseRelay.Text))) & "NO"
        Else
            FreqStr = (frmMain.chkLiveUseRelay.Text & Space(30 - Len(frmMain.chkLiveUseRelay.Text))) & "YES"
        End If
        PBox.AppendText(FreqStr & vbCrLf)
        '****************end frmLive*****************************************
        ' '****************************frm Sense Closed**********************
        PBox.AppendText(vbNewLine)
        ' The heading is padded to 30 characters even though no value follows on this line.
        FreqStr = frmMain.tpSenseClosed.Text & Space(30 - Len(frmMain.tpSenseClosed.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' Flags bit &H1 clear means the Sense Closed function is enabled. When the bit is set,
        ' only the "NO" line prints and its detail lines are skipped.
        If (RadioData.DMRPrefs.Flags And &H1) = 0 Then
            FreqStr = (frmMain.chkSenseClosedEn.Text & Space(30 - Len(frmMain.chkSenseClosedEn.Text))) & "YES"
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbSenseClosedPA.Text) Then
                FreqStr = frmMain.lblSenseClosedPA.Text & Space(30 - Len(frmMain.lblSenseClosedPA.Text)) & frmMain.cbSenseClosedPA.Text & " " & frmMain.lblSenseClosedPA_UOM.Text
            Else
                FreqStr = frmMain.lblSenseClosedPA.Text & Space(30 - Len(frmMain.lblSenseClosedPA.Text)) & frmMain.cbSenseClosedPA.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseClosedPAfreq.Text & Space(30 - Len(frmMain.lblSenseClosedPAfreq.Text)) & frmMain.cbSenseClosedPAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseClosedPAvol.Text & Space(30 - Len(frmMain.lblSenseClosedPAvol.Text)) & frmMain.cbSenseClosedPAvol.Text & frmMain.lblSenseClosedPAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseClosedNumberOfReplays.Text & Space(30 - Len(frmMain.lblSenseClosedNumberOfReplays.Text)) & frmMain.cbSenseClosedNumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbSenseClosedReplayDelay.Text) Then
                FreqStr = frmMain.lblSenseClosedReplayDelay.Text & Space(30 - Len(frmMain.lblSenseClosedReplayDelay.Text)) & frmMain.cbSenseClosedReplayDelay.Text & " " & frmMain.lblSenseClosedReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblSenseClosedReplayDelay.Text & Space(30 - Len(frmMain.lblSenseClosedReplayDelay.Text)) & frmMain.cbSenseClosedReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            ' Relay state for Sense Closed is read from RelayEnable entry 1.
            If RadioData.DMRPrefs.RelayEnable(1) = 0 Then
                FreqStr = (frmMain.chkSenseClosedUseRelay.Text & Space(30 - Len(frmMain.chkSenseClosedUseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkSenseClosedUseRelay.Text & Space(30 - Len(frmMain.chkSenseClosedUseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        Else
            FreqStr = (frmMain.chkSenseClosedEn.Text & Space(30 - Len(frmMain.chkSenseClosedEn.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Sense Closed*****************************************
        ' '****************************frm Sense Opened**********************
        PBox.AppendText(vbNewLine)
        FreqStr = frmMain.tpSenseOpened.Text & Space(30 - Len(frmMain.tpSenseOpened.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' Same layout as Sense Closed, but governed by bit &H2 and using RelayEnable entry 2. Bit
        ' clear means enabled.
        If (RadioData.DMRPrefs.Flags And &H2) = 0 Then
            FreqStr = (frmMain.chkSenseOpenedEn.Text & Space(30 - Len(frmMain.chkSenseOpenedEn.Text))) & "YES"
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbSenseOpenedPA.Text) Then
                FreqStr = frmMain.lblSenseOpenedPA.Text & Space(30 - Len(frmMain.lblSenseOpenedPA.Text)) & frmMain.cbSenseOpenedPA.Text & " " & frmMain.lblSenseOpenedPA_UOM.Text
            Else
                FreqStr = frmMain.lblSenseOpenedPA.Text & Space(30 - Len(frmMain.lblSenseOpenedPA.Text)) & frmMain.cbSenseOpenedPA.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseOpenedPAfreq.Text & Space(30 - Len(frmMain.lblSenseOpenedPAfreq.Text)) & frmMain.cbSenseOpenedPAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseOpenedPAvol.Text & Space(30 - Len(frmMain.lblSenseOpenedPAvol.Text)) & frmMain.cbSenseOpenedPAvol.Text & frmMain.lblSenseOpenedPAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblSenseOpenedNumberOfReplays.Text & Space(30 - Len(frmMain.lblSenseOpenedNumberOfReplays.Text)) & frmMain.cbSenseOpenedNumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbSenseOpenedReplayDelay.Text) Then
                FreqStr = frmMain.lblSenseOpenedReplayDelay.Text & Space(30 - Len(frmMain.lblSenseOpenedReplayDelay.Text)) & frmMain.cbSenseOpenedReplayDelay.Text & " " & frmMain.lblSenseOpenedReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblSenseOpenedReplayDelay.Text & Space(30 - Len(frmMain.lblSenseOpenedReplayDelay.Text)) & frmMain.cbSenseOpenedReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            ' Relay state for Sense Opened is read from RelayEnable entry 2.
            If RadioData.DMRPrefs.RelayEnable(2) = 0 Then
                FreqStr = (frmMain.chkSenseOpenedUseRelay.Text & Space(30 - Len(frmMain.chkSenseOpenedUseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkSenseOpenedUseRelay.Text & Space(30 - Len(frmMain.chkSenseOpenedUseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        Else
            FreqStr = (frmMain.chkSenseOpenedEn.Text & Space(30 - Len(frmMain.chkSenseOpenedEn.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Sense Opened*****************************************
        ' '****************************frm Message 1**********************
        PBox.AppendText(vbNewLine)
        FreqStr = frmMain.tpMessage1.Text & Space(30 - Len(frmMain.tpMessage1.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' RxSqMode entry 3 selects what Message 1 prints. Mode 1 shows the squelch type and color
        ' code, 2 the unit and group IDs, 3 all of them, and 4 just "NO". Any other value prints
        ' no enable line at all but still prints the detail block below.
        If RadioData.DMRPrefs.RxSqMode(3) = 1 Then 'analog
            FreqStr = (frmMain.chkMessage_1_En.Text & Space(30 - Len(frmMain.chkMessage_1_En.Text))) & frmMain.cbMessage1SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1_ColorCode.Text & Space(30 - Len(frmMain.lblMessage1_ColorCode.Text)) & frmMain.cmbMessage1_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(3) = 2 Then 'dmr tx rx
            FreqStr = (frmMain.chkMessage_1_En.Text & Space(30 - Len(frmMain.chkMessage_1_En.Text))) & frmMain.cbMessage1SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1UnitID.Text & Space(30 - Len(frmMain.lblMessage1UnitID.Text)) & RadioData.DMRPrefs.UnitID(3).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(3) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(3) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(3).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage1GroupID.Text & Space(30 - Len(frmMain.chkMessage1GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(3) = 3 Then ' dmr txrx
            FreqStr = (frmMain.chkMessage_1_En.Text & Space(30 - Len(frmMain.chkMessage_1_En.Text))) & frmMain.cbMessage1SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1_ColorCode.Text & Space(30 - Len(frmMain.lblMessage1_ColorCode.Text)) & frmMain.cmbMessage1_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1UnitID.Text & Space(30 - Len(frmMain.lblMessage1UnitID.Text)) & RadioData.DMRPrefs.UnitID(3).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(3) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(3) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(3).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage1GroupID.Text & Space(30 - Len(frmMain.chkMessage1GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(3) = 4 Then
            FreqStr = (frmMain.chkMessage_1_En.Text & Space(30 - Len(frmMain.chkMessage_1_En.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        ' The detail block is skipped only for mode 4, so modes 1 to 3 and any unexpected value
        ' all print the timing, volume, replay and relay lines.
        If RadioData.DMRPrefs.RxSqMode(3) <> 4 Then
            If IsNumeric(frmMain.cbMessage1PATime.Text) Then
                FreqStr = frmMain.lblMessage1PA.Text & Space(30 - Len(frmMain.lblMessage1PA.Text)) & frmMain.cbMessage1PATime.Text & " " & frmMain.lblMessage1PA_UOM.Text
            Else
                FreqStr = frmMain.lblMessage1PA.Text & Space(30 - Len(frmMain.lblMessage1PA.Text)) & frmMain.cbMessage1PATime.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1PAfreq.Text & Space(30 - Len(frmMain.lblMessage1PAfreq.Text)) & frmMain.cbMessage1PAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1PAvol.Text & Space(30 - Len(frmMain.lblMessage1PAvol.Text)) & frmMain.cbMessage1PAvol.Text & frmMain.lblMessage1PAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage1NumberOfReplays.Text & Space(30 - Len(frmMain.lblMessage1NumberOfReplays.Text)) & frmMain.cbMessage1NumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbMessage1ReplayDelay.Text) Then
                FreqStr = frmMain.lblMessage1ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage1ReplayDelay.Text)) & frmMain.cbMessage1ReplayDelay.Text & " " & frmMain.lblMessage1ReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblMessage1ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage1ReplayDelay.Text)) & frmMain.cbMessage1ReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.RelayEnable(3) = 0 Then
                FreqStr = (frmMain.chkMessage1UseRelay.Text & Space(30 - Len(frmMain.chkMessage1UseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkMessage1UseRelay.Text & Space(30 - Len(frmMain.chkMessage1UseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Message 1*****************************************
        ' '****************************frm Message 2**********************
        PBox.AppendText(vbNewLine)
        FreqStr = frmMain.tpMessage2.Text & Space(30 - Len(frmMain.tpMessage2.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' Message 2 repeats the Message 1 logic using entry 4 of RxSqMode, UnitID, GroupID and
        ' RelayEnable.
        If RadioData.DMRPrefs.RxSqMode(4) = 1 Then 'analog
            FreqStr = (frmMain.chkMessage_2_En.Text & Space(30 - Len(frmMain.chkMessage_2_En.Text))) & frmMain.cbMessage2SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2_ColorCode.Text & Space(30 - Len(frmMain.lblMessage2_ColorCode.Text)) & frmMain.cmbMessage2_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(4) = 2 Then
            FreqStr = (frmMain.chkMessage_2_En.Text & Space(30 - Len(frmMain.chkMessage_2_En.Text))) & frmMain.cbMessage2SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2UnitID.Text & Space(30 - Len(frmMain.lblMessage2UnitID.Text)) & RadioData.DMRPrefs.UnitID(4).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(4) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(4) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(4).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage2GroupID.Text & Space(30 - Len(frmMain.chkMessage2GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(4) = 3 Then
            FreqStr = (frmMain.chkMessage_2_En.Text & Space(30 - Len(frmMain.chkMessage_2_En.Text))) & frmMain.cbMessage2SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2_ColorCode.Text & Space(30 - Len(frmMain.lblMessage2_ColorCode.Text)) & frmMain.cmbMessage2_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2UnitID.Text & Space(30 - Len(frmMain.lblMessage2UnitID.Text)) & RadioData.DMRPrefs.UnitID(4).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(4) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(4) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(4).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage2GroupID.Text & Space(30 - Len(frmMain.chkMessage2GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(4) = 4 Then
            FreqStr = (frmMain.chkMessage_2_En.Text & Space(30 - Len(frmMain.chkMessage_2_En.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        If RadioData.DMRPrefs.RxSqMode(4) <> 4 Then
            If IsNumeric(frmMain.cbMessage2PATime.Text) Then
                FreqStr = frmMain.lblMessage2PA.Text & Space(30 - Len(frmMain.lblMessage2PA.Text)) & frmMain.cbMessage2PATime.Text & " " & frmMain.lblMessage2PA_UOM.Text
            Else
                FreqStr = frmMain.lblMessage2PA.Text & Space(30 - Len(frmMain.lblMessage2PA.Text)) & frmMain.cbMessage2PATime.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2PAfreq.Text & Space(30 - Len(frmMain.lblMessage2PAfreq.Text)) & frmMain.cbMessage2PAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2PAvol.Text & Space(30 - Len(frmMain.lblMessage2PAvol.Text)) & frmMain.cbMessage2PAvol.Text & frmMain.lblMessage2PAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage2NumberOfReplays.Text & Space(30 - Len(frmMain.lblMessage2NumberOfReplays.Text)) & frmMain.cbMessage2NumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbMessage2ReplayDelay.Text) Then
                FreqStr = frmMain.lblMessage2ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage2ReplayDelay.Text)) & frmMain.cbMessage2ReplayDelay.Text & " " & frmMain.lblMessage2ReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblMessage2ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage2ReplayDelay.Text)) & frmMain.cbMessage2ReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.RelayEnable(4) = 0 Then
                FreqStr = (frmMain.chkMessage2UseRelay.Text & Space(30 - Len(frmMain.chkMessage2UseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkMessage2UseRelay.Text & Space(30 - Len(frmMain.chkMessage2UseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Message 2*****************************************
        ' '****************************frm Message 3**********************
        PBox.AppendText(vbNewLine)
        FreqStr = frmMain.tpMessage3.Text & Space(30 - Len(frmMain.tpMessage3.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' Message 3 repeats the same logic using entry 5 of the DMRPrefs arrays.
        If RadioData.DMRPrefs.RxSqMode(5) = 1 Then 'analog
            FreqStr = (frmMain.chkMessage_3_En.Text & Space(30 - Len(frmMain.chkMessage_3_En.Text))) & frmMain.cbMessage3SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3_ColorCode.Text & Space(30 - Len(frmMain.lblMessage3_ColorCode.Text)) & frmMain.cmbMessage3_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(5) = 2 Then
            FreqStr = (frmMain.chkMessage_3_En.Text & Space(30 - Len(frmMain.chkMessage_3_En.Text))) & frmMain.cbMessage3SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3UnitID.Text & Space(30 - Len(frmMain.lblMessage3UnitID.Text)) & RadioData.DMRPrefs.UnitID(5).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(5) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(5) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(5).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage3GroupID.Text & Space(30 - Len(frmMain.chkMessage3GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(5) = 3 Then
            FreqStr = (frmMain.chkMessage_3_En.Text & Space(30 - Len(frmMain.chkMessage_3_En.Text))) & frmMain.cbMessage3SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3_ColorCode.Text & Space(30 - Len(frmMain.lblMessage3_ColorCode.Text)) & frmMain.cmbMessage3_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3UnitID.Text & Space(30 - Len(frmMain.lblMessage3UnitID.Text)) & RadioData.DMRPrefs.UnitID(5).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(5) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(5) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(5).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage3GroupID.Text & Space(30 - Len(frmMain.chkMessage3GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(5) = 4 Then
            FreqStr = (frmMain.chkMessage_3_En.Text & Space(30 - Len(frmMain.chkMessage_3_En.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        If RadioData.DMRPrefs.RxSqMode(5) <> 4 Then
            If IsNumeric(frmMain.cbMessage3PATime.Text) Then
                ' The unit label appended here is taken from lblSenseOpenedPA_UOM.
                FreqStr = frmMain.lblMessage3PA.Text & Space(30 - Len(frmMain.lblMessage3PA.Text)) & frmMain.cbMessage3PATime.Text & " " & frmMain.lblSenseOpenedPA_UOM.Text
            Else
                FreqStr = frmMain.lblMessage3PA.Text & Space(30 - Len(frmMain.lblMessage3PA.Text)) & frmMain.cbMessage3PATime.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3PAfreq.Text & Space(30 - Len(frmMain.lblMessage3PAfreq.Text)) & frmMain.cbMessage3PAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3PAvol.Text & Space(30 - Len(frmMain.lblMessage3PAvol.Text)) & frmMain.cbMessage3PAvol.Text & frmMain.lblMessage3PAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage3NumberOfReplays.Text & Space(30 - Len(frmMain.lblMessage3NumberOfReplays.Text)) & frmMain.cbMessage3NumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbMessage3ReplayDelay.Text) Then
                FreqStr = frmMain.lblMessage3ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage3ReplayDelay.Text)) & frmMain.cbMessage3ReplayDelay.Text & " " & frmMain.lblMessage3ReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblMessage3ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage3ReplayDelay.Text)) & frmMain.cbMessage3ReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.RelayEnable(5) = 0 Then
                FreqStr = (frmMain.chkMessage3UseRelay.Text & Space(30 - Len(frmMain.chkMessage3UseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkMessage3UseRelay.Text & Space(30 - Len(frmMain.chkMessage3UseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Message 3*****************************************
        ' '****************************frm Message 4**********************
        PBox.AppendText(vbNewLine)
        FreqStr = frmMain.tpMessage4.Text & Space(30 - Len(frmMain.tpMessage4.Text))
        PBox.AppendText(FreqStr & vbCrLf)
        ' Message 4 repeats the same logic using entry 6 of the DMRPrefs arrays.
        If RadioData.DMRPrefs.RxSqMode(6) = 1 Then 'analog
            FreqStr = (frmMain.chkMessage_4_En.Text & Space(30 - Len(frmMain.chkMessage_4_En.Text))) & frmMain.cbMessage4SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4_ColorCode.Text & Space(30 - Len(frmMain.lblMessage4_ColorCode.Text)) & frmMain.cmbMessage4_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(6) = 2 Then
            FreqStr = (frmMain.chkMessage_4_En.Text & Space(30 - Len(frmMain.chkMessage_4_En.Text))) & frmMain.cbMessage4SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4UnitID.Text & Space(30 - Len(frmMain.lblMessage4UnitID.Text)) & RadioData.DMRPrefs.UnitID(6).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(6) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(6) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(6).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage4GroupID.Text & Space(30 - Len(frmMain.chkMessage4GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(6) = 3 Then
            FreqStr = (frmMain.chkMessage_4_En.Text & Space(30 - Len(frmMain.chkMessage_4_En.Text))) & frmMain.cbMessage4SqType.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4_ColorCode.Text & Space(30 - Len(frmMain.lblMessage4_ColorCode.Text)) & frmMain.cmbMessage4_ColorCode.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4UnitID.Text & Space(30 - Len(frmMain.lblMessage4UnitID.Text)) & RadioData.DMRPrefs.UnitID(6).ToString
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.GroupID(6) = 0 Then
                DurationStr = "NO"
            Else
                If RadioData.DMRPrefs.GroupID(6) = 16777215 Then
                    DurationStr = "All Call"
                Else
                    DurationStr = RadioData.DMRPrefs.GroupID(6).ToString
                End If
            End If
            FreqStr = (frmMain.chkMessage4GroupID.Text & Space(30 - Len(frmMain.chkMessage4GroupID.Text))) & DurationStr
            PBox.AppendText(FreqStr & vbCrLf)
        ElseIf RadioData.DMRPrefs.RxSqMode(6) = 4 Then
            FreqStr = (frmMain.chkMessage_4_En.Text & Space(30 - Len(frmMain.chkMessage_4_En.Text))) & "NO"
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        If RadioData.DMRPrefs.RxSqMode(6) <> 4 Then
            If IsNumeric(frmMain.cbMessage4PATime.Text) Then
                ' As in Message 3, the unit label appended here is lblSenseOpenedPA_UOM.
                FreqStr = frmMain.lblMessage4PA.Text & Space(30 - Len(frmMain.lblMessage4PA.Text)) & frmMain.cbMessage4PATime.Text & " " & frmMain.lblSenseOpenedPA_UOM.Text
            Else
                FreqStr = frmMain.lblMessage4PA.Text & Space(30 - Len(frmMain.lblMessage4PA.Text)) & frmMain.cbMessage4PATime.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4PAfreq.Text & Space(30 - Len(frmMain.lblMessage4PAfreq.Text)) & frmMain.cbMessage4PAfreq.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4PAvol.Text & Space(30 - Len(frmMain.lblMessage4PAvol.Text)) & frmMain.cbMessage4PAvol.Text & frmMain.lblMessage4PAvolUOM.Text
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = frmMain.lblMessage4NumberOfReplays.Text & Space(30 - Len(frmMain.lblMessage4NumberOfReplays.Text)) & frmMain.cbMessage4NumberOfReplays.Text
            PBox.AppendText(FreqStr & vbCrLf)
            If IsNumeric(frmMain.cbMessage4ReplayDelay.Text) Then
                FreqStr = frmMain.lblMessage4ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage4ReplayDelay.Text)) & frmMain.cbMessage4ReplayDelay.Text & " " & frmMain.lblMessage4ReplayDelayUOM.Text
            Else
                FreqStr = frmMain.lblMessage4ReplayDelay.Text & Space(30 - Len(frmMain.lblMessage4ReplayDelay.Text)) & frmMain.cbMessage4ReplayDelay.Text
            End If
            PBox.AppendText(FreqStr & vbCrLf)
            If RadioData.DMRPrefs.RelayEnable(6) = 0 Then
                FreqStr = (frmMain.chkMessage4UseRelay.Text & Space(30 - Len(frmMain.chkMessage4UseRelay.Text))) & "NO"
            Else
                FreqStr = (frmMain.chkMessage4UseRelay.Text & Space(30 - Len(frmMain.chkMessage4UseRelay.Text))) & "YES"
            End If
            PBox.AppendText(FreqStr & vbCrLf)
        End If
        '****************end frm Message 4*****************************************
    End Sub

    ''' <summary>
    ''' Appends the analog decode settings to PBox. It prints either the two-tone code (manual or
    ''' from the two-tone table) or the DTMF unit, group and all-call digit strings, depending on
    ''' the inband signal setting. It then adds the ID code frequency table when selective calling
    ''' is in use. All values come from entry 0 of PQCinfo and ANIList. It depends on CHtextwidth,
    ''' which Load_PBox sets, for the width of the underline rule.
    ''' </summary>
    Private Sub AnalogDecodeOpt()
        Dim FreqStr, SCount, DurationStr, TimeToDelayStr As String, j As Int16
        FreqStr = ""
        ' &H10 selects the two-tone layout. Every other InbandSignal value takes the digit-string
        ' branch.
        If RadioData.UserPrefs.InbandSignal = &H10 Then 'TWO TONE is selected
            ' A decode table number of 0 means the tones are stored directly. Any other number is
            ' a one-based index into TwoToneTable.
            If RadioData.PQCinfo(0).DecodeTableNumber = 0 Then ' means manual code
                PBox.AppendText((Space(4)) & "2-TONE CODE:" + vbCrLf)
                ' Space(2 - 9 + 12) gives 5 spaces, so "FREQUENCY" starts at column 19 and
                ' "DURATION" at column 33.
                FreqStr = Space(18) & "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) & "DURATION"
                PBox.AppendText(FreqStr & vbCrLf)
                'MANUAL  MANUAL
                FreqStr = Space(6) & "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round(3000000 / RadioData.PQCinfo(0).Tone1, 1))
                ' Durations are stored in 32nds, so a stored 48 prints "1.5 SEC." The padding to
                ' 35 characters places the duration at column 36.
                DurationStr = FreqStr & Space(35 - Len(FreqStr)) & CStr((RadioData.PQCinfo(0).Duration1) / 32) & SEC
                PBox.AppendText(DurationStr & vbCrLf)
                FreqStr = Space(6) & "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round(3000000 / RadioData.PQCinfo(0).Tone2, 1))
                DurationStr = FreqStr & Space(35 - Len(FreqStr)) & CStr((RadioData.PQCinfo(0).Duration2) / 32) & SEC
                PBox.AppendText(DurationStr & vbCrLf)
            Else 'then they programmed a table number and if any don't match then have to change it to manual code  TWO TONE TABLE
                ' The code is shown as "9" followed by the table number, so table number 3 prints
                ' as "93".
                FreqStr = Space(4) + "2-TONE TABLE CODE:" + Space(30 - Len("2-TONE TABLE CODE:") - 4) & "9" & RadioData.PQCinfo(0).DecodeTableNumber
                PBox.AppendText(FreqStr & vbCrLf) 'this shows the selection is the table, but does not show the CODES table # or the ANI table #
                FreqStr = Space(18) & "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) & "DURATION"
                PBox.AppendText(FreqStr & vbCrLf)
                'table code is print in 4 postiions
                FreqStr = Space(6) & "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round(RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Tone1, 1))
                DurationStr = FreqStr & Space(35 - Len(FreqStr)) & CStr((RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Duration1) / 32) & SEC
                PBox.AppendText(DurationStr & vbCrLf)
                FreqStr = Space(6) & "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round(RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Tone2, 1))
                DurationStr = FreqStr & Space(35 - Len(FreqStr)) & CStr((RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Duration2) / 32) & SEC
                PBox.AppendText(DurationStr & vbCrLf)
            End If
            ' When all-call is on, its tone uses the same 3000000-over-stored-value rule and
            ' divide-by-32 duration as the manual tones. The value column starts at 34 because the
            ' label is padded to 27 characters after 6 leading spaces.
            If RadioData.PQCinfo(0).AllCall = True Then
                FreqStr = Space(6) & "ALL CALL:" & Space(30 - Len("ALL CALL:") - 3) & CStr(Math.Round(3000000 / RadioData.PQCinfo(0).ToneAll, 1))
                DurationStr = FreqStr & Space(35 - Len(FreqStr)) & CStr((RadioData.PQCinfo(0).DurationAll) / 32) & SEC
                ' The blank line comes after the all-call line in this branch but before it in the
                ' "NO" branch, so the spacing differs between the two.
                PBox.AppendText(DurationStr & vbNewLine & vbCrLf)
            Else
                FreqStr = Space(6) & "ALL CALL:" & Space(30 - Len("ALL CALL:") - 3) & "NO"
                PBox.AppendText(vbNewLine & FreqStr & vbCrLf)
            End If
            ' Uses the same 6 + 27 padding as the all-call line, so all these answers line up at
            ' column 34.
            FreqStr = Space(6) & "2-TONE DECODE w/SUBTONE:" & Space(30 - Len("2-TONE DECODE w/SUBTONE:") - 3) & IIf(RadioData.PQCinfo(0).Decod_w_Subtone = True, "YES", "NO")
            PBox.AppendText(FreqStr & vbCrLf)
            ' When group call is on, the duration printed is taken from DurationAll and converted
            ' with the same divide-by-32 rule.
            If RadioData.PQCinfo(0).GroupCall = True Then
                FreqStr = Space(6) & "GROUP CALL DURATION:" & Space(30 - Len("GROUP CALL DURATION:") - 3) & _
                    CStr((RadioData.PQCinfo(0).DurationAll) / 32) & SEC
                PBox.AppendText(FreqStr & vbCrLf)
            Else
                FreqStr = Space(6) & "GROUP CALL:" & Space(30 - Len("GROUP CALL:") - 3) & "NO"
                PBox.AppendText(FreqStr & vbCrLf)
            End If
            ' BoolYesNo gives "YES" or "NO" for the monitor trip flag.
            FreqStr = Space(6) & "MONITOR TRIP:" & Space(30 - Len("MONITOR TRIP:") - 3) & BoolYesNo(RadioData.PQCinfo(0).MonTrip)
            PBox.AppendText(FreqStr & vbCrLf)
        Else 'IT IS AN ANI 
            'ANI VALUES
            FreqStr = ""
            ' Each stored digit code indexes the string "0123456789ABCD*#" one-based through Mid,
            ' so code 0 gives "0", 10 gives "A", 14 gives "*" and 15 gives "#". A digit count of 0
            ' prints "NO" instead of an empty value.
            If RadioData.ANIList(0).DTMF_NumDigits > 0 Then
                For j = 0 To RadioData.ANIList(0).DTMF_NumDigits - 1
                    ' The loop runs from 0 to the digit count minus 1, so DTMFData must hold at
                    ' least DTMF_NumDigits entries.
                    FreqStr = FreqStr & Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMFData(j) + 1, 1)
                Next j
            Else : FreqStr = "NO"
            End If
            DurationStr = Space(6) & "UNIT CALL:" & Space(30 - Len("UNIT CALL:") - 3)
            PBox.AppendText(DurationStr & FreqStr & vbCrLf)
            FreqStr = ""
            ' Group call digits use the same 16-character lookup string and the same "NO" rule for
            ' a count of 0.
            If RadioData.ANIList(0).DTMF_Group_NumDigits > 0 Then
                For j = 0 To RadioData.ANIList(0).DTMF_Group_NumDigits - 1
                    FreqStr = FreqStr & Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMF_Group_Data(j) + 1, 1)
                Next j
            Else : FreqStr = "NO"
            End If
            DurationStr = Space(6) & "GROUP CALL:" & Space(30 - Len("GROUP CALL:") - 3)
            PBox.AppendText(DurationStr & FreqStr & vbCrLf)
            FreqStr = ""
            ' All-call digits use the same lookup and the same "NO" rule.
            If RadioData.ANIList(0).DTMF_All_NumDigits > 0 Then
                For j = 0 To RadioData.ANIList(0).DTMF_All_NumDigits - 1
                    FreqStr = FreqStr & Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMF_All_Data(j) + 1, 1)
                Next j
            Else : FreqStr = "NO"
            End If
            DurationStr = Space(6) & "ALL CALL:" & Space(30 - Len("ALL CALL:") - 3)
            PBox.AppendText(DurationStr & FreqStr & vbCrLf)

            ' In the digit branch the decode-with-subtone and monitor trip lines follow the three
            ' call lines, at the same column 34.
            FreqStr = Space(6) & "DECODE W/SUBTONE:" & Space(30 - Len("DECODE W/SUBTONE:") - 3) & BoolYesNo(RadioData.PQCinfo(0).Decod_w_Subtone)
            PBox.AppendText(FreqStr & vbCrLf)
            FreqStr = Space(6) & "MONITOR TRIP:" & Space(30 - Len("MONITOR TRIP:") - 3) & BoolYesNo(RadioData.PQCinfo(0).MonTrip)
            PBox.AppendText(FreqStr & vbCrLf)
        End If 'INBAND SIGNAL

        'ID CODE TABLE SELECTION 0 = no table, 1 = on table1, 2 = on table 2, 3 = on table 3, 4= on table 4
        'the DTMF Encode table, ANI Decode Table, PMC...which table is selected
        If (RadioData.ChanStruct(0, 6) And &H30) = &H30 Or _
        RadioData.UserPrefs.InbandSignal = &H30 Then '48 are they using the SELCALL for the ANI?  0x010000 in the binary format #4
            ' normally, the SELCALL is using LEADER\DIGIT TIME....it uses the global ID as the ANI
            FreqStr = vbNewLine + "ID CODE FREQUENCY TABLE "
            ' The table prints when both &H30 bits are set in byte 6 of channel 0, or when
            ' InbandSignal is exactly &H30. The heading is followed by underscores that fill the
            ' line up to CHtextwidth characters, so CHtextwidth must exceed the heading's length.
            PBox.AppendText(FreqStr & StrDup(CHtextwidth - Len(FreqStr), "_") & vbCrLf)

            ' Three rows, four columns at character offsets 0, 20, 40 and 60. Row r shows
            ' IDCODE(r), IDCODE(r + 4), IDCODE(r + 8) and IDCODE(r + 12), labelled 0-2, 4-6, 8-A
            ' and C-D. The last slot of the third row shows IDCODE(14) under "REPEAT".
            FreqStr = Space(2) & "0       " & CStr(RadioData.IDCodeTable.IDCODE(0))
            DurationStr = FreqStr & Space(20 - Len(FreqStr)) & "4       " & CStr(RadioData.IDCodeTable.IDCODE(4))
            TimeToDelayStr = DurationStr & Space(40 - Len(DurationStr)) & "8       " & CStr(RadioData.IDCodeTable.IDCODE(8))
            SCount = TimeToDelayStr & Space(60 - Len(TimeToDelayStr)) & "C       " & CStr(RadioData.IDCodeTable.IDCODE(12))
            PBox.AppendText(SCount & vbCrLf)
            FreqStr = Space(2) & "1       " & CStr(RadioData.IDCodeTable.IDCODE(1))
            DurationStr = FreqStr & Space(20 - Len(FreqStr)) & "5       " & CStr(RadioData.IDCodeTable.IDCODE(5))
            TimeToDelayStr = DurationStr & Space(40 - Len(DurationStr)) & "9       " & CStr(RadioData.IDCodeTable.IDCODE(9))
            SCount = TimeToDelayStr & Space(60 - Len(TimeToDelayStr)) & "D       " & CStr(RadioData.IDCodeTable.IDCODE(13))
            PBox.AppendText(SCount & vbCrLf)
            FreqStr = Space(2) & "2       " & CStr(RadioData.IDCodeTable.IDCODE(2))
            DurationStr = FreqStr & Space(20 - Len(FreqStr)) & "6       " & CStr(RadioData.IDCodeTable.IDCODE(6))
            TimeToDelayStr = DurationStr & Space(40 - Len(DurationStr)) & "A       " & CStr(RadioData.IDCodeTable.IDCODE(10))
            SCount = TimeToDelayStr & Space(60 - Len(TimeToDelayStr)) & "REPEAT  " & CStr(RadioData.IDCodeTable.IDCODE(14))
            PBox.AppendText(SCount & vbCrLf)
            ' A lead-in delay that compares greater than 7960 is printed as 8000; otherwise the
            ' stored delay is printed as is, followed by " mSEC."
            If RadioData.IDCodeTable.IDDelay > "7960" Then
                FreqStr = Space(2) & "LEAD IN DELAY:" & Space(30 - Len("LEAD IN DELAY:")) & "8000"
            Else
                FreqStr = Space(2) & "LEAD IN DELAY:" & Space(30 - Len("LEAD IN DELAY:")) & CStr(RadioData.IDCodeTable.IDDelay)
            End If
            PBox.AppendText(FreqStr & " mSEC." & vbCrLf)
            ' The tone duration is printed unconverted, followed by the same millisecond suffix.
            FreqStr = Space(2) & "TONE DURATION:" & Space(30 - Len("TONE DURATION:")) & CStr(RadioData.IDCodeTable.IDDuration)
            PBox.AppendText(FreqStr & " mSEC." & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of PBox.Text starting at nChar, then advances nChar by the characters that
    ''' fit. It sets HasMorePages until the end of the text is reached. For example, with a
    ''' 7000-character report and 3000 characters per page, the pages start at offsets 0, 3000 and
    ''' 6000. The third page ends the job and resets nChar to 0, so the next preview or print starts
    ''' from the top.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As Object, _
                      ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                      Handles PrintDocument1.PrintPage

        ' A fixed-pitch font keeps the 30-column label padding aligned on paper. It is created per
        ' page and disposed below.
        Dim font As New Font("Courier New", 8)
        Dim color As System.Drawing.Brush = System.Drawing.Brushes.Black
        Dim chars, lines, EndPosition As Integer
        Dim PageSettings As System.Drawing.Printing.PageSettings = PrintDocument1.DefaultPageSettings
        Dim PrintableHeight As Integer, PrintableWidth As Integer, AreaTopMargin As Integer, AreaLeftMargin As Integer
        PrintableHeight = PageSettings.PaperSize.Height - PageSettings.Margins.Top - PageSettings.Margins.Bottom
        PrintableWidth = PageSettings.PaperSize.Width - PageSettings.Margins.Left - PageSettings.Margins.Right
        AreaLeftMargin = PageSettings.Margins.Left
        AreaTopMargin = PageSettings.Margins.Top
        ' In landscape the printable height and width are exchanged, using EndPosition as a
        ' temporary, so the text area follows the rotated page.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            EndPosition = PrintableHeight
            PrintableHeight = PrintableWidth
            PrintableWidth = EndPosition
        End If
        ' This estimate is replaced, because MeasureString below writes the lines actually filled
        ' into the same variable.
        lines = PrintableHeight / font.Height
        Dim printingRectangle As New RectangleF( _
          AreaLeftMargin, _
          AreaTopMargin, _
          PrintableWidth, _
          PrintableHeight)
        ' Mono draws printed text in points however the page unit (hundredths of an inch) is set,
        ' so on paper the page is scaled by 72/100 to the preview's layout. Mono clips the
        ' rectangle in the page unit and then scales it again, hence NoClip.
        If Not PrintDocument1.PrintController.IsPreview Then e.Graphics.ScaleTransform(0.72F, 0.72F)
        ' LineLimit makes measuring and drawing count only whole lines, so a line is never cut in
        ' half at the bottom of one page and repeated on the next.
        Dim textFormat As New StringFormat(StringFormatFlags.LineLimit Or StringFormatFlags.NoClip)
        ' Measures the unprinted remainder (Mid is one-based, hence nChar + 1) against the
        ' printable size. The number of characters that fit is returned in chars, which decides
        ' where the next page begins.
        e.Graphics.MeasureString(Mid(PBox.Text, nChar + 1), font, New SizeF(PrintableWidth, PrintableHeight), textFormat, chars, lines)

        ' Draws the same remainder into the margin-offset rectangle with the same format, so what
        ' is drawn matches what was measured.
        e.Graphics.DrawString(Mid(PBox.Text, nChar + 1), font, color, printingRectangle, textFormat)
        textFormat.Dispose()
        font.Dispose()
        ' Advancing by the measured count is the only thing that moves printing forward. If chars
        ' came back 0, nChar would not change.
        nChar = nChar + chars
        ' HasMorePages True makes the document raise PrintPage again for the next page.
        If nChar < PBox.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Resetting here ends the job at offset 0, ready for the next preview or print.
            nChar = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends one channel in the analog layout. It prints either the table frequency or the RX and
    ''' TX frequencies with their quiet call codes, then the prebuilt EncodeANI line, bandwidth,
    ''' companding, squelch tightener and power. The fields come from a record filled by PrintChnl.
    ''' </summary>
    Private Sub PrintAnalogFreq(ByRef data As t_ConvChnl, ByRef PQC As t_PQCinfo) 'print a channel
        'this prints either the swap channel or output as R1 R2...Rx TX T1 T2...TX
        Dim FreqStr, SCount As String
        ' A non-zero TableFreq means the channel uses a table entry. The entry number and its
        ' formatted frequency print on one line, with the RX quiet call code padded out to column
        ' 51.
        If data.TableFreq <> 0 Then 'print table stuff
            FreqStr = Space(2) & "TABLE FREQUENCY:" & Space(30 - Len(Space(2) & "TABLE FREQUENCY:")) & data.TableFreq.ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
            SCount = FreqStr & Space(50 - Len(FreqStr)) & "QUIET CALL:     " & QC_DQC_Table(CInt(data.RxSCC))
            PBox.AppendText(SCount + vbCrLf)
        Else 'print frequency stuff
            'if neither Tx or Rx has table select then print both frequencies. otherwise skip printing the the non-table frequency,
            FreqStr = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) & "RX: " & freqToStr(data.RxFreq)))
            SCount = FreqStr & QC_DQC_Table(CInt(data.RxSCC))
            PBox.AppendText(SCount + vbCrLf)
            ' Polarity is printed only when the code value is above 51. For example, RxSCC "52"
            ' prints a polarity line and "51" does not.
            If CDbl(data.RxSCC) > 51 Then
                FreqStr = IIf(data.QCDecodePol = True, "INVERT", "NORMAL")
                PBox.AppendText(Space(30) & "DQC DECODE POLARITY: " & Space(22 - Len("DQC DECODE POLARITY: ")) & FreqStr & vbCrLf)
            End If
            ' A TX frequency of 0 suppresses the whole TX line and its polarity line.
            If data.TxFreq <> 0 Then
                FreqStr = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) & "TX: " & freqToStr(data.TxFreq)))
                SCount = FreqStr & QC_DQC_Table(CInt(data.TxSCC))
                PBox.AppendText(SCount + vbCrLf)
                If CDbl(data.TxSCC) > 51 Then
                    FreqStr = IIf(data.QCEncodePol = True, "INVERT", "NORMAL")
                    PBox.AppendText(Space(30) & "DQC ENCODE POLARITY: " & Space(22 - Len("DQC ENCODE POLARITY: ")) & FreqStr & vbCrLf)
                End If
            End If
        End If
        ' EncodeANI already holds a complete padded line built by PrintChnl, so it is appended as
        ' is.
        PBox.AppendText(data.EncodeANI & vbCrLf)
        FreqStr = Space(2) & "BANDWIDTH:" & Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
        PBox.AppendText(FreqStr + vbCrLf)
        FreqStr = (Space(2) & "COMPANDING:") & Space(30 - Len(Space(2) & "COMPANDING:")) & IIf(data.TXCompanding <> 0, "YES", "NO")
        PBox.AppendText(FreqStr & vbCrLf)
        ' The stored tightener is printed less 2. PrintChnl keeps only 3 bits, so stored 0 to 7
        ' prints as -2 to 5.
        FreqStr = Space(2) & "SQUELCH TIGHTENER:" & Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & CStr(data.SqTight - 2)
        PBox.AppendText(FreqStr + vbCrLf)
        ' TXPwr True prints HIGH; anything else prints LOW.
        FreqStr = (Space(2) & "POWER SETTING: ") & Space(30 - Len(Space(2) & "POWER SETTING: ")) & IIf(data.TXPwr = True, "HIGH", "LOW")
        PBox.AppendText(FreqStr + vbCrLf)
    End Sub

    ''' <summary>
    ''' Chooses a channel layout by model. Models that are neither NXDN nor DMR use the analog
    ''' layout. NXDN uses the digital layout only when DigitalFreq is set and otherwise the analog
    ''' one. DMR always uses its digital layout.
    ''' </summary>
    Private Sub PrintChannel(ByRef data As t_ConvChnl, ByRef PQC As t_PQCinfo) 'print a channel
        'this prints either the swap channel or output as R1 R2...Rx TX T1 T2...TX
        Dim FreqStr As String

        If Not (NXDN_model Or DMR_model) Then
            PrintAnalogFreq(data, PQC)
        Else
            If NXDN_model Then
                ' DigitalFreq comes from the bandwidth bits PrintChnl decoded, so it must describe
                ' this channel. Calling PrintChannel without PrintChnl first would reuse the
                ' previous channel's value.
                If DigitalFreq = True Then 'this is digital preference only
                    If data.TableFreq <> 0 Then 'print table stuff
                        ' In digital layouts the table number is printed plus 200, so TableFreq 5
                        ' prints as "205". The frequency still looks up the entry from the
                        ' unmodified TableFreq.
                        FreqStr = Space(2) & "TABLE FREQUENCY:" & Space(30 - Len(Space(2) & "TABLE FREQUENCY:")) & (data.TableFreq + 200).ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                        PBox.AppendText(FreqStr + vbCrLf)
                    Else 'print frequency stuff
                        FreqStr = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) & "RX: " & freqToStr(data.RxFreq)))
                        PBox.AppendText(FreqStr + vbCrLf)
                        FreqStr = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) & "TX: " & freqToStr(data.TxFreq)))
                        PBox.AppendText(FreqStr + vbCrLf)
                    End If
                    FreqStr = Space(2) & "BANDWIDTH:" & Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = "RX"
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = Space(2) & "RX RAN:" & Space(30 - Len(Space(2) & "RX RAN:")) & data.RXRAN
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = Space(2) & "RX GROUP VOICE:" & Space(30 - Len(Space(2) & "RX GROUP VOICE:")) & data.RXGroupVoice
                    PBox.AppendText(FreqStr + vbCrLf)
                    ' The group and all-call answers come from PQCinfo entry 0, not from the
                    ' channel passed in, so every channel prints the same two answers.
                    FreqStr = (Space(2) & "GROUP CALL:") & Space(30 - Len(Space(2) & "GROUP CALL:")) & IIf(RadioData.PQCinfo(0).GroupCall, "YES", "NO")
                    PBox.AppendText(FreqStr & vbCrLf)
                    FreqStr = (Space(2) & "ALL CALL:") & Space(30 - Len(Space(2) & "ALL CALL:")) & IIf(RadioData.PQCinfo(0).AllCall, "YES", "NO")
                    PBox.AppendText(FreqStr & vbCrLf)
                    FreqStr = Space(2) & "SQUELCH TYPE:" & Space(30 - Len(Space(2) & "SQUELCH TYPE:")) & data.SQType
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = Space(2) & "SQUELCH TIGHTENER:" & Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & CStr(data.SqTight - 2)
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = "TX"
                    PBox.AppendText(FreqStr + vbCrLf)
                    ' A TX RAN of "NONE" (case-insensitive under Option Compare Text) prints as
                    ' "NO RAN".
                    If data.TXRAN = "NONE" Then
                        FreqStr = Space(2) & "TX RAN:" & Space(30 - Len(Space(2) & "TX RAN:")) & "NO RAN"
                    Else
                        FreqStr = Space(2) & "TX RAN:" & Space(30 - Len(Space(2) & "TX RAN:")) & data.TXRAN
                    End If
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = Space(2) & "CALL TYPE:" & Space(30 - Len(Space(2) & "CALL TYPE:")) & data.CallType
                    PBox.AppendText(FreqStr + vbCrLf)
                    ' A call type of "OFF" hides the destination ID line. PrintChnl sets "OFF"
                    ' when the call type is 1 and the destination is 0.
                    If data.CallType <> "OFF" Then
                        FreqStr = Space(2) & "DESTINATION ID:" & Space(30 - Len(Space(2) & "DESTINATION ID:")) & data.DestID
                        PBox.AppendText(FreqStr + vbCrLf)
                    End If
                Else
                    PrintAnalogFreq(data, PQC)
                End If
            ElseIf DMR_model Then
                ' The DMR layout uses the same table/frequency rule as NXDN, with the +200 on the
                ' table number, then adds slot and repeater lines.
                If data.TableFreq <> 0 Then 'print table stuff
                    FreqStr = Space(2) & "TABLE FREQUENCY:" & Space(30 - Len(Space(2) & "TABLE FREQUENCY:")) & (data.TableFreq + 200).ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                    PBox.AppendText(FreqStr + vbCrLf)
                Else 'print frequency stuff
                    FreqStr = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) & "RX: " & freqToStr(data.RxFreq)))
                    PBox.AppendText(FreqStr + vbCrLf)
                    FreqStr = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) & "TX: " & freqToStr(data.TxFreq)))
                    PBox.AppendText(FreqStr + vbCrLf)
                End If
                FreqStr = Space(2) & "BANDWIDTH:" & Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "Repeater/Time Slot:" & Space(30 - Len(Space(2) & "Repeater/Time Slot:")) & data.SlotSelection
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "Repeater Mode:" & Space(30 - Len(Space(2) & "Repeater Mode:")) & data.RepeaterMode
                PBox.AppendText(FreqStr + vbCrLf)
                ' The base station address is printed only when RepeaterMode equals "Yes", a
                ' comparison that Option Compare Text makes case-insensitive.
                If data.RepeaterMode = "Yes" Then
                    FreqStr = Space(2) & "Base Station Address:" & Space(30 - Len(Space(2) & "Base Station Address:")) & data.RepeaterAddress
                    PBox.AppendText(FreqStr + vbCrLf)
                End If
                FreqStr = "RX"
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "RX COLOR CODE:" & Space(30 - Len(Space(2) & "RX COLOR CODE:")) & CStr(data.RXColorCode)
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "RX GROUP VOICE:" & Space(30 - Len(Space(2) & "RX GROUP VOICE:")) & data.RXGroupVoice
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = (Space(2) & "GROUP CALL:") & Space(30 - Len(Space(2) & "GROUP CALL:")) & IIf(RadioData.PQCinfo(0).GroupCall, "YES", "NO")
                PBox.AppendText(FreqStr & vbCrLf)
                FreqStr = (Space(2) & "ALL CALL:") & Space(30 - Len(Space(2) & "ALL CALL:")) & IIf(RadioData.PQCinfo(0).AllCall, "YES", "NO")
                PBox.AppendText(FreqStr & vbCrLf)
                FreqStr = Space(2) & "SQUELCH TYPE:" & Space(30 - Len(Space(2) & "SQUELCH TYPE:")) & data.SQType
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "SQUELCH TIGHTENER:" & Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & CStr(data.SqTight - 2)
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = "TX"
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "TX COLOR CODE:" & Space(30 - Len(Space(2) & "TX COLOR CODE:")) & CStr(data.TXColorCode)
                PBox.AppendText(FreqStr + vbCrLf)
                FreqStr = Space(2) & "CALL TYPE:" & Space(30 - Len(Space(2) & "CALL TYPE:")) & data.CallType
                PBox.AppendText(FreqStr + vbCrLf)
                If data.CallType <> "OFF" Then
                    FreqStr = Space(2) & "DESTINATION ID:" & Space(30 - Len(Space(2) & "DESTINATION ID:")) & data.DestID
                    PBox.AppendText(FreqStr + vbCrLf)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decodes the raw bytes of one channel into the shared Print_data record and returns it. Bytes
    ''' 0 and 1 decide between a table entry and raw frequencies. Byte 8 gives the bandwidth and
    ''' sets DigitalFreq. Bytes 4, 6, 8 and 9 give flag fields, and byte 6 also picks the encode ANI
    ''' format. NXDN models also copy their per-channel RAN, ID and squelch settings.
    ''' </summary>
    Private Function PrintChnl(ByRef Chan As Short, ByRef ChanStruct As Object) As t_ConvChnl
        Dim i As String
        Dim j As Integer
        Dim SelDigit, DtmfDigit As Integer
        Dim code As Integer
        Dim decode1 As String
        ' Bytes 0 and 1 each pass through BcdToBin, are formatted as two digits and joined into
        ' one four-digit number. For example, results 1 and 23 give "0123", which is 123.
        code = CInt(Format(BcdToBin(RadioData.ChanStruct(Chan, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(Chan, 1)), "00"))
        ' A code of 0 sets TableFreq to 9999 and skips all other decoding. Every other field keeps
        ' the value left by an earlier call.
        If code = 0 Then
            decode1 = "9999"
            Print_data.TableFreq = CInt(decode1)
        Else
            decode1 = Format(code, "0000")
            ' A leading digit of 0 (a code below 1000) is taken as a table entry number. For
            ' example, "0123" sets TableFreq to 123. A leading digit from 1 to 9 means bytes 0 to
            ' 3 hold raw frequencies instead.
            If CDbl(Mid(decode1, 1, 1)) = 0 Then
                Print_data.TableFreq = CInt(decode1)
            Else
                Print_data.TableFreq = 0
                ' Each frequency is a big-endian 16-bit word from two bytes. RX is byte 0 times
                ' 256 plus byte 1, and TX is byte 2 times 256 plus byte 3.
                Print_data.RxFreq = (ChanStruct(Chan, 0) * 256) + ChanStruct(Chan, 1)
                Print_data.TxFreq = (ChanStruct(Chan, 2) * 256) + ChanStruct(Chan, 3)
            End If
            ' The order of tests matters: both &HC0 bits set is checked before either single bit.
            ' &HC0 gives digital narrowband, &H80 alone wideband, &H40 alone digital super
            ' narrowband, and neither bit narrowband. DigitalFreq is True only for the two digital
            ' cases.
            If (RadioData.ChanStruct(Chan, 8) And (&HC0)) = &HC0 Then
                'DIGITAL, SUPERNB
                Print_data.NarrowMode = "DIGITAL NARROWBAND"
                DigitalFreq = True
            ElseIf (RadioData.ChanStruct(Chan, 8) And (&H80)) = &H80 Then
                Print_data.NarrowMode = "WIDEBAND"
                DigitalFreq = False 'FALSE=ANALOG; TRUE=DIGITAL
            ElseIf (RadioData.ChanStruct(Chan, 8) And (&H40)) = &H40 Then
                Print_data.NarrowMode = "DIGITAL SUPER NARROWBAND"
                DigitalFreq = True 'FALSE=ANALOG; TRUE=DIGITAL
            Else
                Print_data.NarrowMode = "NARROWBAND"
                DigitalFreq = False 'FALSE=ANALOG; TRUE=DIGITAL
            End If
            If NXDN_model Then
                ' A RAN of 0 prints as "NONE", and any other value as its number.
                Print_data.RXRAN = CStr(IIf(RadioData.NXDNPrefs.RXRAN(Chan) = 0, "NONE", CStr(RadioData.NXDNPrefs.RXRAN(Chan))))
                Print_data.TXRAN = CStr(IIf(RadioData.NXDNPrefs.TXRAN(Chan) = 0, "NONE", CStr(RadioData.NXDNPrefs.TXRAN(Chan))))
                ' The stored IDs are offset by 32768 before printing. For example, a stored -32768
                ' becomes 0 and a stored 5 becomes 32773.
                Print_data.DestID = CStr(RadioData.NXDNPrefs.DestID(Chan) + 32768)
                Print_data.RXGroupVoice = CStr(RadioData.NXDNPrefs.RXGroupVoice(Chan) + 32768)
                ' Only a stored group voice value of -32768, which becomes "0" after the offset,
                ' is shown as "NONE".
                If Print_data.RXGroupVoice = "0" Then
                    Print_data.RXGroupVoice = "NONE"
                End If
                ' Squelch type codes: 0 is OFF, 1 RAN, 2 ID, and every other value RAN +ID.
                Select Case RadioData.NXDNPrefs.SQType(Chan)
                    Case 0
                        Print_data.SQType = "OFF"
                    Case 1
                        Print_data.SQType = "RAN"	'carrier detect squelch, squelch opens on receipt of a match packet with the appropriate RAN, correct ID does not open squelch
                    Case 2
                        Print_data.SQType = "ID"
                    Case Else
                        Print_data.SQType = "RAN +ID"
                End Select
                ' A call type of 1 is GROUP unless the offset destination ID is 0, which makes it
                ' OFF. Any other call type value is INDIVIDUAL.
                If RadioData.NXDNPrefs.CallType(Chan) = 1 And ((RadioData.NXDNPrefs.DestID(Chan)) + 32768) = 0 Then
                    Print_data.CallType = "OFF"
                ElseIf RadioData.NXDNPrefs.CallType(Chan) = 1 Then
                    Print_data.CallType = "GROUP"
                Else
                    Print_data.CallType = "INDIVIDUAL"
                End If
                Print_data.DigitalPrimary = CStr(RadioData.NXDNPrefs.DigitalPrimary(Chan) + 32768)
                Print_data.DigitalSecondary = CStr(RadioData.NXDNPrefs.DigitalSecondary(Chan) + 32768)
            ElseIf DMR_model Then
                Print_data.RXColorCode = RadioData.DMRPrefs.RxColorCode(Chan)
            End If 'if NXDN model

            ' Only the low 3 bits of byte 9 are kept, giving a tightener of 0 to 7 that
            ' PrintAnalogFreq and PrintChannel print less 2.
            Print_data.SqTight = ChanStruct(Chan, 9) And &H7
            ' Single-bit flags become 1 or 0: byte 8 bit &H2 is companding, byte 6 bit &H40 encode
            ' polarity, and byte 4 bits &H40, &H20 and &H10 are decode polarity, two-tone and
            ' two-tone encode.
            Print_data.TXCompanding = IIf(ChanStruct(Chan, 8) And &H2, 1, 0)
            Print_data.QCEncodePol = IIf(ChanStruct(Chan, 6) And &H40, 1, 0)
            Print_data.QCDecodePol = IIf(ChanStruct(Chan, 4) And &H40, 1, 0)
            Print_data.TwoTone = IIf(ChanStruct(Chan, 4) And &H20, 1, 0)
            Print_data.TwoToneEnc = IIf(ChanStruct(Chan, 4) And &H10, 1, 0)
            Print_data.TxSCC = CStr(j)
            ' Both &H30 bits are tested before &H20 alone, because a value with both bits set
            ' would also pass the &H20 test. &H30 prints SELCALL digits in hex (10 gives "A"),
            ' &H20 alone prints DTMF digits, and otherwise "NONE".
            If (RadioData.ChanStruct(Chan, 6) And (&H30)) = &H30 Then
                i = ""
                For SelDigit = 0 To (RadioData.ANIList(Chan).NumDigits) - 1
                    ' Each SELCALL digit is printed with Hex, so stored values 0 to 15 appear as 0
                    ' to 9 and A to F.
                    i = i & Hex(RadioData.ANIList(Chan).ANIData(SelDigit))
                Next SelDigit
                Print_data.EncodeANI = Space(2) & "SELCALL ENCODE ANI:" & Space(30 - Len(Space(2) & "SELCALL ENCODE ANI:")) & i
            ElseIf (RadioData.ChanStruct(Chan, 6) And (&H20)) = &H20 Then
                i = ""
                For DtmfDigit = 0 To (RadioData.ANIList(Chan).NumDigits) - 1
                    ' DTMF encode digits use the lookup "0123456789*#ABCD", so 10 gives "*", 11
                    ' gives "#" and 12 gives "A". This order differs from the lookup in
                    ' AnalogDecodeOpt.
                    i = i & Mid("0123456789*#ABCD", RadioData.ANIList(Chan).ANIData(DtmfDigit) + 1, 1)
                Next DtmfDigit
                Print_data.EncodeANI = Space(2) & "DTMF ENCODE ANI:" & Space(30 - Len(Space(2) & "DTMF ENCODE ANI:")) & i
            Else
                Print_data.EncodeANI = Space(2) & "ENCODE ANI:" & Space(30 - Len(Space(2) & "ENCODE ANI:")) & "NONE"
            End If
        End If
        ' Returns the module-level record itself, so the caller's copy and Print_data hold the
        ' same values until the next call changes them.
        PrintChnl = Print_data
    End Function

    ''' <summary>
    ''' Maps True to "YES" and False to "NO".
    ''' </summary>
    Public Function BoolYesNo(ByRef var As Boolean) As String
        BoolYesNo = IIf(var = True, "YES", "NO")
    End Function
End Module
