' Handles the radio menu commands on the main form and prepares the alignment screen. The menu
' handler can read a radio. It can program a radio after a chain of gate checks: form data
' committed, ping answered, model detected, firmware level high enough and model name matching. It
' also writes the auto-read choice into rcps.ini and shows or hides the terminal pane. The
' firmware handler detects the model, refreshes model properties and fetches a firmware file.
' Align_Load sets tooltips, the adjust range and the panels that fit an NXDN, DMR or analog radio,
' fills the help boxes, then loads current alignment values with the loading flag raised.
Option Compare Text
Imports Ini
Imports System.Management
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "frmMain Tool Strip Menu items Click Events"
    ''' <summary>
    ''' One handler serves four menu items, and the branch is picked by the sender's Name, read
    ''' late-bound from an Object. A sender whose name matches no Case does nothing beyond the
    ''' serial port setup above.
    ''' </summary>
    Public Sub mRadio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mradioRead.Click, mradioProgram.Click, AutoRead.Click, mradioTerminal.Click
        Dim statusMsg As String
        ' HWID starts at 0, which is Nothing for a Byte, and statusMsg starts empty. Both are
        ' compared only after ListenForModel has run in the program branch.
        Dim HWID As Byte = Nothing
        Dim RadFrequency As Single
        Dim SleepTime As Integer
        statusMsg = ""

        ' Comm.SetSerialPort runs before any branch whenever the port is not open, so the AutoRead
        ' and terminal toggles also trigger it.
        If Not SerialPort1.IsOpen Then
            Comm.SetSerialPort()
        End If

        Select Case eventSender.name
            Case "mradioRead"
                flpMain.Visible = True
                pnlMain_DMR.Visible = True

                ' If the radio does not answer, the read stops here. When InBoot is set, the flag
                ' is cleared quietly; otherwise the user is told to cycle power and check the
                ' radio is not transmitting.
                If Not Comm.PingRadio() Then
                    If InBoot = True Then
                        InBoot = False
                        Comm.ResetStatusBar()
                        Me.Cursor = Cursors.Default
                    Else
                        Comm.ResetStatusBar()
                        Me.Cursor = Cursors.Default
                        MsgBox("Radio is not communicating. Please cycle the power on the" & vbCrLf & _
                               "radio and verify the radio is not transmitting before reading.")
                    End If
                    Return
                End If
                ' ReadRadio runs only after a successful ping, and EnableMenus is called with an
                ' empty argument afterwards, as on every exit of the program branch.
                ReadRadio()
                EnableMenus("")
                Return


            Case "mradioProgram"
                Dim FirmwareStr As Single
                FirmwareStr = firmwareRev

                ' Menus stay disabled for the whole programming run. Each early return in the DMR
                ' and analog paths, and both final outcomes, calls EnableMenus again before
                ' leaving.
                DisableMenus()

                If DMR_model Then
                    ' Form edits are committed into RadioData before any contact with the radio,
                    ' so a failed commit aborts before anything is sent.
                    If Not CommitDMRFormData2RadioData() Then
                        Beep()
                        MsgBox("Error saving form data...", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkCancel, "Form System Error")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    ' Unlike the read branch, a failed ping here only beeps and resets the status
                    ' bar, with no message box.
                    If Not Comm.PingRadio() Then
                        Comm.ResetStatusBar()
                        Me.Cursor = Cursors.Default
                        Beep()
                        EnableMenus("")
                        Return
                    End If

                    ' The HWID, model string, RadFrequency and SleepTime seen after ListenForModel
                    ' are the same four values handed on to ProgramDMRRadio below.
                    If Not Comm.ListenForModel(HWID, statusMsg, RadFrequency, SleepTime) Then
                        Beep()
                        MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    'check to see if radio type can be programmed with correct software version
                    Dim canProgramRadio As Boolean
                    canProgramRadio = True

                    ' Option Compare Text makes this equality case-insensitive, so a reported
                    ' model differing from ModelName only in letter case still passes. The empty
                    ' Then branch means only a mismatch changes canProgramRadio.
                    If statusMsg = ModelName Then
                    Else
                        canProgramRadio = False
                    End If

                    ' The firmware check runs before the model check, so when both fail only the
                    ' firmware message appears. Example: HWID 3 with RadioType 5 is rejected,
                    ' while HWID 5 or higher passes on to the model check.
                    If HWID < RadioType Then
                        Dim DataStr As String

                        DataStr = "Warning! Firmware Version " & RadioType & " cannot " _
                            & "be programmed into a radio with version " & HWID & " Firmware."
                        MsgBox(DataStr, MsgBoxStyle.Critical, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    If canProgramRadio = False Then
                        Dim DataStr As String

                        DataStr = "Warning! " & ModelName & " cannot " _
                            & "be programmed into " & CStr(statusMsg)

                        MsgBox(DataStr, MsgBoxStyle.Critical, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    ' Menus are re-enabled before the result box is shown on both success and
                    ' failure.
                    If Comm.ProgramDMRRadio(RadioData, HWID, statusMsg, RadFrequency, SleepTime) Then
                        EnableMenus("")
                        MsgBox("Radio Programming Complete.", MsgBoxStyle.OkOnly, "Radio Programming")
                    Else
                        EnableMenus("")
                        MsgBox("Radio Programming Error.", MsgBoxStyle.OkOnly, "Radio Programming Error")
                    End If


                ElseIf Analog_Model Then
                    ' The analog path repeats the same gates in the same order. It differs only in
                    ' committing through CommitMainFormData and programming through
                    ' ProgramAnalogaRadio. A radio flagged as neither DMR nor analog gets no
                    ' action in this branch.
                    If Not CommitMainFormData() Then
                        Beep()
                        MsgBox("Error saving form data...", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkCancel, "Form System Error")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    If Not Comm.PingRadio() Then
                        Comm.ResetStatusBar()
                        Me.Cursor = Cursors.Default
                        Beep()
                        EnableMenus("")
                        Return
                    End If


                    If Not Comm.ListenForModel(HWID, statusMsg, RadFrequency, SleepTime) Then
                        Beep()
                        MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    'check to see if radio type can be programmed with correct software version
                    Dim canProgramRadio As Boolean
                    canProgramRadio = True

                    If statusMsg = ModelName Then
                    Else
                        canProgramRadio = False
                    End If

                    If HWID < RadioType Then
                        Dim DataStr As String

                        DataStr = "Warning! Firmware Version " & RadioType & " cannot " _
                            & "be programmed into a radio with version " & HWID & " Firmware."

                        MsgBox(DataStr, MsgBoxStyle.Critical, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If

                    If canProgramRadio = False Then
                        Dim DataStr As String

                        DataStr = "Warning! " & ModelName & " cannot " _
                            & "be programmed into " & CStr(statusMsg)

                        MsgBox(DataStr, MsgBoxStyle.Critical, "Radio Programming Error!")
                        Me.Show()
                        EnableMenus("")
                        Return
                    End If


                    If Comm.ProgramAnalogaRadio(RadioData, HWID, statusMsg, RadFrequency, SleepTime) Then
                        EnableMenus("")
                        MsgBox("Radio Programming Complete.", MsgBoxStyle.OkOnly, "Radio Programming")
                    Else
                        EnableMenus("")
                        MsgBox("Radio Programming Error.", MsgBoxStyle.OkOnly, "Radio Programming Error")
                    End If

                End If

            Case "AutoRead"
                ' The checked state and progCfg move in opposite directions: unchecking AutoRead
                ' stores 1, and checking it stores 0.
                If AutoRead.Checked Then
                    AutoRead.Checked = False
                    progCfg = 1
                Else
                    AutoRead.Checked = True
                    progCfg = 0
                End If

                Dim FNum As Integer
                ' FreeFile returns an unused file number. The ini is opened in binary mode, and
                ' FilePut without a position writes IniData from the start of the file,
                ' overwriting the earlier record instead of appending.
                FNum = FreeFile()
                FileOpen(FNum, AppPath & "\" & "rcps.ini", OpenMode.Binary)

                IniData.CurrComPort = CurrComPort
                ' progCfg is appended to CurrFingerCode as a trailing character, so the auto-read
                ' choice travels inside that field. For example, with AutoRead checked the field
                ' holds the finger code followed by 0.
                IniData.CurrFingerCode = CStr(CurrFingerCode & progCfg).ToCharArray
                IniData.ModelName = CStr(ModelName).ToCharArray

                FilePut(FNum, IniData)
                FileClose(FNum)

            Case "mradioTerminal"
                ' A checked item means the terminal is showing, so this branch closes it. It calls
                ' En_Dis_Menus with True, hides the pane and, only while Connected, sends the
                ' fixed command through TuningComm with Comm.Echo and 6, then unchecks the item.
                If mradioTerminal.Checked Then
                    En_Dis_Menus(True, mradioTerminal)
                    rtbTerminal.Visible = False

                    If Connected = True Then
                        Dim boot_cmd As String
                        Dim pboot_cmd As Integer

                        boot_cmd = "????*00"

                        TuningComm.SendCommandToRadio(boot_cmd, pboot_cmd, Comm.Echo, 6)
                    End If

                    mradioTerminal.Checked = False
                    Me.Cursor = Cursors.Default
                Else
                    ' Opening the terminal checks the item and brings the text box in front of the
                    ' other panels. It calls En_Dis_Menus with False, the counterpart of the close
                    ' call, then focuses the box so typing goes straight into it.
                    mradioTerminal.Checked = True


                    rtbTerminal.BringToFront()
                    rtbTerminal.Visible = True
                    En_Dis_Menus(False, mradioTerminal)
                    Me.Cursor = Cursors.Default
                    rtbTerminal.Focus()
                End If
                ' Refresh repaints the form after either toggle so the pane change appears at
                ' once.
                Me.Refresh()
        End Select
    End Sub
    ''' <summary>
    ''' Unlike the program branch, this passes ModelName itself in the slot where statusMsg goes
    ''' there, so detection can change the model the form works with. ModelProperties and then
    ''' GetFirmwareFile run only when a radio was detected.
    ''' </summary>
    Private Sub tsmradioFirmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmradioFirmware.Click
        Dim HardwareID As Byte
        Dim RadFrequency As Single
        Dim SleepTime As Integer

        If Not Comm.ListenForModel(HardwareID, ModelName, RadFrequency, SleepTime) Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Radio!")
            Me.Cursor = Cursors.Default
            Me.Show()
            Return
        End If

        ModelProperties()
        GetFirmwareFile()
        Comm.ResetStatusBar()
        EnableMenus("")
        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "Form Alignment functions for Alignment Form,rtbHelp Fonts, and loading tuning data to the form"

    ''' <summary>
    ''' Builds the alignment page in a fixed order: tooltips, adjust range, model-specific panels,
    ''' help text, then current values. Only the final Load calls read currAlignmentData and
    ''' RadioData.
    ''' </summary>
    Private Sub Align_Load()
        'Set what each panel does on the Alignment Form
        ToolTip1.SetToolTip(cmdFreq, "Trims the unit on frequency. Special equipment and expertise is required to" & vbCrLf & _
                                         "set this correctly. Incorrect setting could cause violation of FCC rules.")
        ToolTip1.SetToolTip(cmdModBal, "Set the PLL Frequency Synthesizer for nominal transmit audio frequency response." & vbCrLf & _
                                         "Special equipment and expertise is required to set this correctly.")
        ToolTip1.SetToolTip(cmdTone, "Used to set the QC tone deviation.")
        ToolTip1.SetToolTip(cmdDev, "Sets the maximum modulation levels for the voice audio components. Special equipment" & vbCrLf & _
                                         "and expertise is required to set this correctly. Setting this value too high will" & vbCrLf & _
                                         "cause violation of FCC rules.")
        ToolTip1.SetToolTip(cmdDTMF, "Used to set the Two Tone/DTMF Deviation and DTMF timing.")
        ToolTip1.SetToolTip(cmdPower, "Used to set the high and low power. Special equipment and expertise is required to" & vbCrLf & _
                                         "set this correctly. Setting power too high will cause violation of FCC.")
        ToolTip1.SetToolTip(cmdUser, "Used to set the Low Battery levels and Power Saver Off Time.")
        ToolTip1.SetToolTip(rtbSidetoneLvl, "Used to set the Sidetone Level (0 to 100%).")
        ToolTip1.SetToolTip(rtb2ToneStartDly, "Used to set the 2-Tone Encode Start Delay (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFStartDly, "Used to set the DTMF Start Delay (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFOnTime, "Used to set the DTMF On Time (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFOffTime, "Used to set the DTMF Off Time (0 to 8000ms).")

        Load_rtb_Helps()

        ' A WinForms scroll bar can only reach Maximum - LargeChange + 1, so LargeChange - 1 is
        ' added to make the intended top value reachable. Example: with LargeChange 10, RadioType
        ' 41 or 43 gets Maximum 264 and a reachable top of 255; other types get 72 and 63.
        If RadioType = 41 Or RadioType = 43 Then
            _hsbAdjust_5.Maximum = 255 + _
                                  (_hsbAdjust_5.LargeChange - 1)
        Else
            _hsbAdjust_5.Maximum = 63 + _
                                  (_hsbAdjust_5.LargeChange - 1)
        End If

        ' These six controls are hidden for every model, and none of the branches below turns them
        ' back on.
        cmdModBal.Visible = False
        cmdUser.Visible = False
        _OptSelect_22.Visible = False
        rtbLowPwrBal.Visible = False
        _OptSelect_23.Visible = False
        rtbHighPwrBal.Visible = False

        ' NXDN shows both the analog and the digital frequency and deviation panels, with the TX
        ' mode chooser visible and starting on analog.
        If NXDN_model Then
            rtbDigFreqAdj.Visible = True
            rbDigFreqAdj.Visible = True

            cmdTone.Visible = True
            cmdDTMF.Visible = True

            rtbFreqAdj.Visible = True
            _OptSelect_1.Visible = True

            _OptSelect_10.Visible = True
            rtbVoiceWB.Visible = True
            _OptSelect_11.Visible = True
            rtbVoiceQCWB.Visible = True
            _OptSelect_12.Visible = True
            rtbVoiceNB.Visible = True
            _OptSelect_13.Visible = True
            rtbVoiceQCNB.Visible = True

            tlpTX_Analog_Digital.Visible = True

            'rename the frequency pnl for digital applications
            _OptSelect_1.Text = "Analog Frequency Adjustment"
            rbAnalogTX.Checked = True

            ' The displayed digital deviation is the distance of the stored value from 69, so
            ' stored values 60 and 78 both display as 9.
            rtbDigitalDev.Text = Math.Abs(currAlignmentData.DigN_DEV - 69)
            rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            rtbDigitalSuperDev.Text = Math.Abs(currAlignmentData.DigSN_DEV - 69)
            rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center

            rbDigitalDev.Visible = True
            rtbDigitalDev.Visible = True
            rbDigitalSuperDev.Visible = True
            rtbDigitalSuperDev.Visible = True

        ElseIf DMR_model Then
            ' DMR keeps only the digital frequency and a single digital deviation. Analog
            ' frequency, tone, DTMF and voice controls are hidden, and the TX chooser is hidden,
            ' disabled and fixed on the digital option.
            rtbDigFreqAdj.Visible = True
            rbDigFreqAdj.Visible = True

            cmdTone.Visible = False
            cmdDTMF.Visible = False

            rtbFreqAdj.Visible = False
            _OptSelect_1.Visible = False

            _OptSelect_10.Visible = False
            rtbVoiceWB.Visible = False
            _OptSelect_11.Visible = False
            rtbVoiceQCWB.Visible = False
            _OptSelect_12.Visible = False
            rtbVoiceNB.Visible = False
            _OptSelect_13.Visible = False
            rtbVoiceQCNB.Visible = False

            tlpTX_Analog_Digital.Visible = False
            tlpTX_Analog_Digital.Enabled = False
            rbNXDN_DMR_TX.Checked = True

            rtbDigitalDev.Text = Math.Abs(currAlignmentData.DigN_DEV - 69)
            rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            rbDigitalDev.Visible = True
            rtbDigitalDev.Visible = True
            rbDigitalSuperDev.Visible = False
            rtbDigitalSuperDev.Visible = False

        Else
            ' Analog radios hide every digital control and leave both TX choices unchecked.
            rtbDigFreqAdj.Visible = False
            rbDigFreqAdj.Visible = False

            cmdTone.Visible = True
            cmdDTMF.Visible = True

            rtbFreqAdj.Visible = True
            _OptSelect_1.Visible = True
            _OptSelect_10.Visible = True
            rtbVoiceWB.Visible = True
            _OptSelect_11.Visible = True
            rtbVoiceQCWB.Visible = True
            _OptSelect_12.Visible = True
            rtbVoiceNB.Visible = True
            _OptSelect_13.Visible = True
            rtbVoiceQCNB.Visible = True

            'rename the frequency pnl for Analog applications
            _OptSelect_1.Text = "Frequency Adjustment"

            tlpTX_Analog_Digital.Visible = False
            rbAnalogTX.Checked = False
            rbNXDN_DMR_TX.Checked = False
            rbDigitalDev.Visible = False
            rtbDigitalDev.Visible = False
            rbDigitalSuperDev.Visible = False
            rtbDigitalSuperDev.Visible = False

        End If
        ' loading is held True only while the six Load routines fill the controls, and it is
        ' cleared before the frequency panel is selected.
        loading = True
        LoadCommonData()
        LoadFreqData()
        LoadToneData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()
        loading = False

        ' Calling the selection handler directly with cmdFreq opens the frequency panel first, and
        ' NowTuning is set to 1 after that.
        cmdSelect_Click(cmdFreq, New System.EventArgs())
        NowTuning = 1
    End Sub
    ''' <summary>
    ''' Each help box is rebuilt by clearing it and assigning SelectedText repeatedly. Each
    ''' assignment inserts at the caret and takes the indent and font set just before it, so the
    ''' order of format changes and text lines defines the layout.
    ''' </summary>
    Private Sub Load_rtb_Helps()
        Dim Font1 As Font
        Dim Font2 As Font
        Dim Font3 As Font
        Dim Font4 As Font
        Dim Font5 As Font

        With rtbFreqHlp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            Font1 = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for frequency and should require no adjustment. " & _
                                "If adjustment is made make sure your equipment is calibrated." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectedText = "Radio frequency will vary slightly with changes in temperature. For best results, set the radio frequency at a normal room temperature of approximately 25C." & vbCr & vbCr
            .SelectedText = "To adjust frequency of this radio:" & vbCr
            ' Numbered steps use indent 14 with hanging indent 16, so wrapped lines sit under the
            ' text after the step number. The indents go back to 0 before the next plain
            ' paragraph.
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to the Alignment Frequency at the top of the page." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Set Frequency adjustment for best center frequency." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr

            ' Moving the caret back to 0 leaves the box showing its beginning rather than the end
            ' of the inserted text.
            .SelectionStart = 0
        End With

        With rtbQCDevHlp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            Font2 = .SelectionFont

            .SelectedText = vbCr & "This radio was factory aligned for Tone Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Adjustments to Tone Deviation should be performed in advance of Voice Deviation." & vbCr & vbCr
            .SelectedText = "A unique value is stored for both narrow band and wide band operations. Note: Wide band is not available for all models." & vbCr & vbCr

            .SelectedText = "To adjust Tone Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Tone Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Tone Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectionStart = 0

        End With

        With rtbVoiceDevHelp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            Font3 = .SelectionFont

            .SelectedText = vbCr & "This radio was factory aligned for Voice Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique Voice Deviation value is stored for each of the Tone Signaling formats in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "Voice Deviation adjustments are made with the associated Tone signals applied, therefore, adjustments to Tone Deviation should always be performed in advance of Voice Deviation." & vbCr & vbCr

            .SelectedText = "To adjust Voice Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Voice Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Voice Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' Only the note is bold: SelectionFont is switched before inserting it and set back to
            ' Regular right after, using the family and size captured from the box's starting
            ' font.
            .SelectionFont = New Font(Font3.FontFamily, Font3.Size, FontStyle.Bold)
            .SelectedText = "NOTE: The resulting deviation measured by your test receiver " & _
                            "will be the combined Voice and Tone. Be sure the test receiver does not filter " & _
                            "low frequency tones when adjusting Voice Deviation." & vbCr
            .SelectionFont = New Font(Font3.FontFamily, Font3.Size, FontStyle.Regular)
            .SelectionStart = 0

        End With

        With rtbDTMFDevHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            Font4 = .SelectionFont
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = vbCr & "This radio was factory aligned for DTMF Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique value is stored for DTMF Deviation in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr

            .SelectedText = "To adjust DTMF Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Deviation." & vbCr
            .SelectedText = "6.  Press the Save Button." & vbCr & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0

            .SelectedText = "To adjust Sidetone Level of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select the Sidetone Level." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Type in a value from 0 to 100." & vbCr
            .SelectedText = "4.  Press the Save Button." & vbCr & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "To adjust the DTMF Start Delay, the DTMF On Time, or the DTMF Off Time of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select the value to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Type in a value from 0 to 8000." & vbCr
            .SelectedText = "4.  Press the Save Button." & vbCr & vbCr

            .SelectionStart = 0
        End With

        With rtbPowerHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            Font5 = rtbPowerHelp.SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Transmitter power and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Factory adjustment allows for:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "*  Low Battery" & vbCr
            .SelectedText = "*  Variation across the frequency band" & vbCr
            .SelectedText = "*  Maximum Transmitter efficiency" & vbCr & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "Any change from the factory values could result in no power at low battery voltage, radical differences in power across the frequency band, or excessively high transmitter current drain on your battery." & vbCr & vbCr
            .SelectionFont = New Font(Font5.FontFamily, Font5.Size, FontStyle.Bold)
            .SelectedText = "IT IS STRONGLY RECOMMENDED THAT YOU DO NOT ADJUST TX POWER ON THIS RADIO!" & vbCr & vbCr
            .SelectionFont = New Font(Font5.FontFamily, Font5.Size, FontStyle.Regular)

            ' The external-supply requirement line is added only for NXDN and DMR radios.
            If NXDN_model Or DMR_model Then
                .SelectedText = "To tune High Power a supply of 8 to 12 VDC is required on the external input." & vbCr & vbCr
            End If

            .SelectedText = "To adjust power output of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16
            .SelectedText = "1.  Select Power setting to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Adjust setting for desired Power output." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr

            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectionStart = 0
        End With


    End Sub

    ''' <summary>
    ''' Fills the header shared by all panels: customer ID, the alignment frequency formatted by
    ''' freqToStr, and the model description.
    ''' </summary>
    Private Sub LoadCommonData()
        lblCustID.Text = "Customer ID:  " + RadioData.UserPrefs.EECust
        rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtbFreq.SelectionAlignment = HorizontalAlignment.Center
        lblModel.Text = "Model:  " & ModelDescription
    End Sub

    ''' <summary>
    ''' Always returns True, since it only fills controls. Save, Cancel and the adjust slider start
    ''' disabled with Tune enabled, a pattern the tone and voice loaders repeat.
    ''' </summary>
    Private Function LoadFreqData() As Boolean
        Dim rtn As Boolean = False

        flpSelect.Enabled = True
        lblSelect.Enabled = True
        _cmdSave_1.Enabled = False
        cmdCancel_1.Enabled = False
        _cmdTune_1.Enabled = True
        _hsbAdjust_1.Enabled = False

        rtbFreqAdj.Text = currAlignmentData.FREF1
        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center

        ' FREF2 is shown as a signed byte: values up to 127 appear as they are, and larger ones
        ' have 256 subtracted, so 200 shows as -56 and 255 as -1.
        If currAlignmentData.FREF2 <= 127 Then
            rtbDigFreqAdj.Text = currAlignmentData.FREF2
        Else
            rtbDigFreqAdj.Text = currAlignmentData.FREF2 - 255 - 1
        End If
        rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center

        ' DMR selects the digital frequency option because Align_Load hides the analog one for
        ' DMR; other models start on the analog option.
        If DMR_model Then
            rbDigFreqAdj.Enabled = True
            rbDigFreqAdj.Checked = True
        Else
            _OptSelect_1.Enabled = True
            _OptSelect_1.Checked = True
        End If

        rtn = True
        Return rtn
    End Function

    Private Function LoadToneData() As Boolean
        Dim rtn As Boolean = False

        _cmdSave_3.Enabled = False
        cmdCancel_3.Enabled = False
        _cmdTune_3.Enabled = True
        _hsbAdjust_3.Enabled = False

        rtbQCDevWB.Text = currAlignmentData.WQCDEV
        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
        rtbQCDevNB.Text = currAlignmentData.NQCDEV
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center

        ' _OptSelect_4 is the default selection, while _OptSelect_5 is enabled but left unchecked.
        _OptSelect_4.Enabled = True
        _OptSelect_4.Checked = True
        _OptSelect_5.Enabled = True

        rtn = True
        Return rtn
    End Function

    Private Function LoadVoiceData() As Boolean
        Dim rtn As Boolean = False

        _cmdSave_4.Enabled = False
        cmdCancel_4.Enabled = False
        _cmdTune_4.Enabled = True
        _hsbAdjust_4.Enabled = False

        ' All four analog voice values are loaded for every model, including DMR, where Align_Load
        ' hides their boxes.
        rtbVoiceWB.Text = currAlignmentData.WVDEV
        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCWB.Text = currAlignmentData.WVQCDEV
        rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceNB.Text = currAlignmentData.NVDEV
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCNB.Text = currAlignmentData.NVQCDEV
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center

        _OptSelect_10.Enabled = True
        _OptSelect_11.Enabled = True
        _OptSelect_12.Enabled = True
        _OptSelect_13.Enabled = True

        ' Both digital deviation options are enabled regardless of model; the visibility set in
        ' Align_Load decides which ones the user sees.
        rbDigitalDev.Enabled = True
        rbDigitalSuperDev.Enabled = True


        ' DMR defaults to the digital deviation option because the four analog voice options are
        ' hidden for it; other models start on _OptSelect_10.
        If DMR_model Then
            rbDigitalDev.Checked = True
        Else
            _OptSelect_10.Checked = True
        End If

        rtn = True
        Return rtn

    End Function

#End Region

End Class
