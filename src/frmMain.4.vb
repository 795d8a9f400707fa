' Handles the main form's port selection, keyboard shortcuts, help, file and edit menus, model
' selection, reading a radio, and entering or leaving tuning mode. Handlers find the clicked item
' through its late-bound Name and branch on it. Most paths end by calling EnableMenus, so menu
' state follows the shared flags Connected, Reading and WaitForModel and the model type flags.
' ReadRadio runs model detection, the password check, the model lookup and the data read, in that
' order. Tuning mode calls ReadRadio again when the attached radio differs from the loaded one,
' and the shared Reading flag stops the model combo handler from reacting while it is set.
Option Compare Text
Option Strict Off
Option Explicit On
Imports LM_PCPS.Types
Imports LM_PCPS.Globals
Imports LM_PCPS.DiskLayer
Imports LM_PCPS.Comm
Imports LM_PCPS.SerialPortManager
Imports LM_PCPS.Radio_Model
Imports LM_PCPS.Startup
Imports LM_PCPS.TuningComm
Imports LM_PCPS.Tune

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens SerialPort1 on a port number the user types in, then probes the radio by sending
    ''' three question marks. The port counts as connected only when the first two bytes that come
    ''' back are "??" or "!!".
    ''' </summary>
    Private Sub btnForceComPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForceComPort.Click

        Dim i As Integer
        Dim value As String
        Dim status As String

        ' Builds the port name from the current number so the prompt can show it, for example
        ' "COM3".
        status = "COM" + CStr(CurrComPort)

        ' InputBox returns an empty string both on Cancel and on an empty entry, so both leave the
        ' port untouched.
        value = InputBox("Com port now " + status + ".Enter a new com port number")

        ' do nothing if cancel
        If value = "" Then
            Exit Sub       ' exit subroutine
        End If

        ' Val turns a non-numeric entry into 0, so the port name becomes "COM0" and the open below
        ' is tried with that name.
        CurrComPort = Val(value)

        status = "COM" + CStr(CurrComPort)

        ' The port is closed before its settings change, because PortName cannot be set while the
        ' port is open.
        SerialPort1.Close()

        ' An exception from setting up, opening or probing the port shows its message and leaves
        ' the program disconnected, as the port was closed above.
        Try

            SerialPort1.PortName = status
            ' With DMR_Programmer set, the baud rate comes from cmbBaud. A non-numeric entry makes
            ' CInt throw, and the Catch below handles it.
            If DMR_Programmer Then
                SerialPort1.BaudRate = CInt(cmbBaud.Text)
            Else
                SerialPort1.BaudRate = 2400
            End If

            SerialPort1.DtrEnable = True
            SerialPort1.Parity = IO.Ports.Parity.None
            SerialPort1.DataBits = 8
            SerialPort1.WriteTimeout = 3000
            SerialPort1.StopBits = IO.Ports.StopBits.One
            SerialPort1.Handshake = IO.Ports.Handshake.None
            ' Code page 1252 is single-byte, so each character written or read maps to exactly one
            ' byte.
            SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252)

            SerialPort1.Open()

            ' Bytes left from an earlier session are discarded so the probe reply is not mixed
            ' with stale data.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            SerialPort1.Write("???")
            ' An elapsed-time counter is used; the loop polls for up to about one second, or
            ' until at least four bytes arrive.
            Dim probeTimer As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
            ' The loop polls every 10 ms. For example, if a reply arrives after 200 ms,
            ' BytesToRead reaches 4 and the loop ends early.
            Do
                Sleep(10)
                i = SerialPort1.BytesToRead
            Loop Until i >= 4 Or probeTimer.Elapsed.TotalSeconds > 1


            'handle model response
            Dim bog(i) As Byte
            ' The array is declared with upper bound i, so it holds i+1 elements. Read copies only
            ' the i bytes that arrived.
            ReDim ByteBuffer2(i)
            SerialPort1.Read(bog, 0, i)

            ' A reply shorter than four bytes, or one with another echo, falls out of the Try
            ' without changing Connected or the menus and without a message.
            If i >= 4 Then
                Echo = Chr(bog(0))
                Echo = Echo + Chr(bog(1))
                If Echo = "??" Or Echo = "!!" Then
                    lblComStatus.Text = "Connected"
                    Connected = True
                    EnableMenus_wComm()
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            DisableMenusNoComm()
            MsgBox("Can not open " & status & " " & ex.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F1 opens help through the help menu item, and Alt+F4 closes the form,
    ''' which goes through the exit confirmation.
    ''' </summary>
    Private Sub FrmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown 'handles F1

        If e.KeyValue() = Keys.F1 Then
            tsmDMR_Series.PerformClick()
        ElseIf e.Alt And e.KeyValue() = Keys.F4 Then
            Me.Close()
        ElseIf e.Control And e.KeyValue() = Keys.Tab And Not mTuneRadio.Checked Then
            mRadio_Click(mradioTerminal, New System.EventArgs())
        ElseIf e.Control And e.KeyValue() = Keys.Tab Then
            mRadio_Click(mradioTerminal, New System.EventArgs())
        ElseIf e.KeyValue() = Keys.Escape AndAlso mradioTerminal.Checked Then
            mRadio_Click(mradioTerminal, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Opens a document with its associated program through ShellExecute with the "Open" verb,
    ''' passing the desktop window as parent and show command 1. It returns ShellExecute's result,
    ''' where a value above 32 means success.
    ''' </summary>
    Public Function StartDoc(ByRef DocName As String) As Integer
        Dim hwnd As Integer
        Dim Scr_hDC As Integer

        ' Retrieve the desktop window handle:
        Scr_hDC = GetDesktopWindow()
        hwnd = ShellExecute(Scr_hDC, "Open", DocName, "", "", 1)
        StartDoc = hwnd

    End Function
    '*************************************************************************************
    '* Purpose:    Read the connected radio and load its data into the main form
    '* Inputs:     none
    '* Returns:    True when the radio was read
    '*
    '*************************************************************************************
    Public Function ReadRadio() As Boolean

        ' ListenForModel fills these locals ByRef, along with the shared MemMapId.
        Dim ModelFound As Boolean
        Dim MyModelName As String
        Dim ModelId As Byte
        Dim radiochannel As Integer
        Dim Version As Single

        MyModelName = ""
        ReadRadio = False
        ' The message text and title are kept in shared fields and used only on the
        ' detection-failure path below.
        msgtext = "Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again."
        msgtitle = "No Radio!"

        ' Menus stay disabled during detection and the read. Each exit path below re-enables them.
        DisableMenus()

        ModelFound = Comm.ListenForModel(ModelId, MyModelName, Version, MemMapId)

        If Not ModelFound Then
            'beep
            Beep()
            MsgBox(msgtext, 16, msgtitle)
            Me.Show()
            ResetStatusBar()
            Me.EnableMenus("")
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If

        If MyModelName = "Unrecognized" Then
            'beep
            Beep()
            MsgBox("Radio Model is not recognized!  Update Programmer!", 16, "New Model!")
            Me.Show()
            ResetStatusBar()
            Me.Cursor = Cursors.Default
            Me.EnableMenus("")
            Exit Function
        End If

        ' The model name and firmware version are stored globally before the password check, so
        ' they are already updated even if the check or the lookup fails.
        ModelName = MyModelName

        firmwareRev = Version

        If Not CheckPassword() Then
            EnableMenus("")
            ResetStatusBar()
            pnlMain_DMR.Visible = True
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Exit Function
        End If

        ' The lines that follow index RadioList with SearchResult, so this check must succeed for
        ' the detected model before the drop-down is positioned.
        If Not ModelProperties() Then 'Verify file library supports model
            Me.Show()
            ResetStatusBar()
            Me.Cursor = Cursors.Default
            Me.EnableMenus("")
            Exit Function
        End If

        'model has a lot to say
        Me.pnlDMRType.Enabled = False
        cmbDMRType.SelectedIndex = CShort(RadioList(SearchResult).DropDownPos)
        ' The label text is its AccessibleDescription used as a prefix, followed by the model text
        ' just selected.
        lblDMRType.Text = lblDMRType.AccessibleDescription & cmbDMRType.Text
        cmbTypeLastIndex = CShort(cmbDMRType.SelectedIndex)

        pnlStatus.Visible = True

        LabelStatus.Text = "Reading Radio"

        ' If the data read fails, the panels are left as they were, the menus are re-enabled
        ' and False is returned.
        If Comm.readCurrRadioData() Then
            ' The DMR flag is tested first. If neither the DMR flag nor the analog flag is set, no
            ' panel is loaded, but the menus are still enabled below.
            If DMR_model Then 'preempting
                pnlMain_DMR.BringToFront()
                CommitRadioData2FormData("")
            ElseIf Analog_Model Then
                pnlAnalogMain.BringToFront()
                LoadAnalogMainFormData("")
            End If
        Else
            ResetStatusBar()
            Me.EnableMenus("")
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If
        EnableMenus("mradioRead")
        mradioProgram.Enabled = True
        cmdAnalogFreqTone.Enabled = True
        tsmradioFirmware.Enabled = True
        ' Only the firmware menu that matches the radio family is enabled, in addition to the
        ' general firmware item.
        If NXDN_model Then
            tsmNXDN_Firmware.Enabled = True
        ElseIf DMR_model Then
            tsmDMR_Firmware.Enabled = True
        End If

        _menuEdit_0.Enabled = True
        _menuRadio_0.Enabled = True

        WaitForModel = False

        Reading = False
        pnlDMRType.Enabled = False
        ReadRadio = True

    End Function

    ''' <summary>
    ''' Asks for confirmation before closing. MsgBox returns 7 for No, and that cancels the close.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If MsgBox("Do you really want to exit the application?", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), Me.Text) = 7 Then
            e.Cancel = True
            Exit Sub
        End If

        ' When disconnected, the port number is set to -1 and pending messages are processed
        ' before the form closes.
        If Connected = False Then
            CurrComPort = -1
            Application.DoEvents()
        Else
            ' In tuning mode, cmdExit is clicked first so tuning is left before the port closes.
            ' Any exception from Close is ignored so the form still closes.
            If mTuneRadio.Checked Then
                cmdExit.PerformClick()
            End If

            Try
                SerialPort1.Close()
            Catch ex As Exception

            Finally

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Derives a short Windows name from the NT version number in Environment.OSVersion and stores
    ''' it in CurrentOsVersion.
    ''' </summary>
    Private Sub CheckOsVersion()

        Dim strVersion As String
        Dim x64 As String
        Dim dblVersion As Double

        strVersion = System.Environment.OSVersion.ToString

        x64 = System.Environment.Is64BitOperatingSystem.ToString

        ' Takes the four characters that start three past "NT". For example, "Microsoft Windows NT
        ' 6.1.7601" yields "6.1.", which Val reads as 6.1 and maps to "7".
        dblVersion = Val(Mid(strVersion, InStr(strVersion, "NT", CompareMethod.Text) + 3, 4))

        ' Versions 6.2 and 6.3 both give "8". A value below 5.1 matches no branch and leaves
        ' CurrentOsVersion unchanged.
        If dblVersion >= 10 Then
            CurrentOsVersion = "10"
        ElseIf (dblVersion >= 6.2) And (dblVersion < 6.4) Then
            If dblVersion = 6.2 Then
                CurrentOsVersion = "8"
            Else
                CurrentOsVersion = "8"
            End If
        ElseIf (dblVersion >= 6.1) And (dblVersion < 6.2) Then
            CurrentOsVersion = "7"
        ElseIf (dblVersion >= 6.0) And (dblVersion < 6.1) Then
            CurrentOsVersion = "Vista"
        ElseIf (dblVersion >= 5.1) And (dblVersion < 6.0) Then
            CurrentOsVersion = "XP"
        End If

    End Sub

    ''' <summary>
    ''' Opens the help file from the application folder. A ShellExecute result above 32 means the
    ''' file opened; any other result is turned into a message.
    ''' </summary>
    Public Sub menuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmDMR_Series.Click

        Dim L_str As String
        Dim hsub As Integer

        hsub = StartDoc(System.Windows.Forms.Application.StartupPath & "\" & HelpFileName)

        If hsub > 32 Then
            Exit Sub
        End If

        Select Case hsub
            Case 11
                L_str = "Invalid EXE file or error in EXE image"
            Case 5
                L_str = "Access denied"
            Case 27
                L_str = "Incomplete or invalid file association"
            Case 30
                L_str = "DDE busy"
            Case 29
                L_str = "DDE transaction failed"
            Case 28
                L_str = "DDE Time out"
            Case 32
                L_str = "DLL not found"
            Case 31
                L_str = "No association for file extension"
            Case 8
                L_str = "Out of memory"
            Case 2
                L_str = HelpFileName & " not found"
            Case 26
                L_str = "A sharing violation occurred"
            Case 3
                L_str = "Path not found"
            ' Error codes not listed above show "Unknown error".
            Case Else
                L_str = "Unknown error"
        End Select

        MsgBox(L_str)

    End Sub

    ''' <summary>
    ''' Loads channel structures for a model picked by hand. On any failed lookup, the combo is
    ''' moved to its last item and cmbTypeLastIndex follows it.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDMRType.SelectedIndexChanged
        'Triggered when the user selects a model in cmbDMRType
        Dim RadioIndex As Short

        ' While Reading is set, index changes come from the form's own code and are ignored.
        If Reading Then
            Exit Sub
        End If

        If cmbDMRType.SelectedItem = "select model or read radio" Then

            Exit Sub

        ElseIf cmbDMRType.SelectedItem = "***************** START OF NXDN RADIOS *****************" Then

            ' Choosing a family header jumps to the last item. That change raises this handler
            ' again for the last item.
            cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1 'select highlighted line
            Exit Sub

        ElseIf cmbDMRType.SelectedItem = "***************** START OF DMR RADIOS ******************" Then

            cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1 'select highlighted line
            Exit Sub

        End If

        ' ModelDescription is recorded before the Enabled check, so index changes made while the
        ' panel is disabled still update it.
        ModelDescription = CStr(cmbDMRType.SelectedItem)

        If cmbDMRType.Enabled = False Then
            Exit Sub
        End If

        RadioIndex = CShort(cmbDMRType.SelectedIndex)

        ' SearchByDD_Index maps the drop-down position to a RadioList entry. Its ModelName comes
        ' from DefNamePref with trailing spaces removed.
        If Globals.SearchByDD_Index(RadioIndex) Then
            ModelName = RTrim(RadioList(SearchResult).DefNamePref)
        Else
            ' This reset does not set Reading, so the handler runs once more for the last item.
            cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1
            cmbTypeLastIndex = CShort(cmbDMRType.SelectedIndex)
            Exit Sub
        End If

        If Not ModelProperties() Then 'Verify library supports model
            ' Reading brackets the reset so that the event it raises returns at the first check.
            Reading = True
            cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1
            cmbTypeLastIndex = CShort(cmbDMRType.SelectedIndex)
            Reading = False
            Exit Sub
        End If    'newstyle arrays

        ' The user-preference channel limit is set to 10 before channels are initialised.
        Types.RadioData.UserPrefs.ChnlLim = 10

        If Not Init_Channels() Then
            Reading = True
            cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1
            cmbTypeLastIndex = CShort(cmbDMRType.SelectedIndex)
            Reading = False
            Exit Sub
        End If

        ' Menus are re-enabled as if the model had been opened from the file menu.
        EnableMenus("mfileOpen")

    End Sub

    Private Sub PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfilePageSetup.Click
        'open Page Setup(Layout) Dialogue Box for Printing Purposes
        NewPrint.Page_Setup(sender, e)
    End Sub

    ''' <summary>
    ''' Form data is committed into RadioData before the preview so the preview shows the current
    ''' edits. If the commit fails, nothing is shown.
    ''' </summary>
    Private Sub PrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfilePrintPreview.Click

        If Not CommitDMRFormData2RadioData() Then
            Exit Sub
        End If

        NewPrint.Print_Preview(sender, e)

    End Sub

    Public Sub mFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mfileOpen.Click, mfileSave.Click, mfilePrint.Click, mfileQuit.Click
        Dim sMenuItem As Object

        ' Option Strict Off allows the late-bound Name lookup that identifies the menu item that
        ' raised the event.
        sMenuItem = eventSender.name

        If sMenuItem = "mfileOpen" Then

            ' RecallRadioData can set MyCancel, so it is cleared first. A cancelled open then
            ' fails quietly instead of reporting a file error.
            MyCancel = False 'not CANCEL yet

            If Not RecallRadioData() Then
                If Not MyCancel Then
                    MsgBox("Error reading data file...", MsgBoxStyle.Critical, "File System Error")
                End If
                Reading = False
                MyCancel = False 'clean reset
                Exit Sub
            End If

            ' Loads the recalled data into the DMR panel or the analog panel, depending on the
            ' model type.
            If Not If(DMR_model, CommitRadioData2FormData(""), LoadAnalogMainFormData("")) Then
                MsgBox("Error loading form data...", MsgBoxStyle.Critical, "Form System Error")
                Reading = False
                Exit Sub
            End If

            WaitForModel = False
            ' get the enable menu changes from type
            EnableMenus(eventSender.name)
            EnableMenus("")
            ResetStatusBar()
            pnlMain_DMR.Visible = True
            ' Only one main panel is brought to the front, chosen by the DMR flag.
            If DMR_model Then pnlMain_DMR.BringToFront() Else pnlAnalogMain.BringToFront()

        ElseIf sMenuItem = "mfileSave" Then

            ' Form data is committed into RadioData first (from the analog panel for an analog
            ' model), then packed into the output buffer, and only then written to disk; a buffer
            ' failure exits without a message.
            If If(DMR_model, CommitDMRFormData2RadioData(), CommitMainFormData()) Then
                If Not RadioDataToOutbuf(RadioData, RadioType, ModelName, firmwareRev, MemMapId) Then
                    Exit Sub
                End If
                If Not saveRadioData() Then
                    MsgBox("Error saving data file...", MsgBoxStyle.Critical, "File System Error")
                End If
            Else
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            End If

        ElseIf sMenuItem = "mfilePrint" Then

            ' Printing commits through the DMR path whatever the model type.
            If CommitDMRFormData2RadioData() Then
                NewPrint.mfile_Print(eventSender, eventArgs)
            Else
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            End If

        ElseIf sMenuItem = "mfileQuit" Then

            ' Closing goes through frmMain_FormClosing, which asks for confirmation.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Routes the edit menu items and the tuning toggle. Each branch except an early exit ends by
    ''' re-enabling the menus.
    ''' </summary>
    Public Sub mEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mEdit_Frequency.Click, mEditMessages.Click, mRadioID.Click, mFrequency_Table.Click, mTuneRadio.Click

        Dim sMenuItem As Object
        Dim MyModelName As String
        Dim ModelId As Byte
        Dim firmwareVers As Single
        Dim ModelFound As Boolean

        MyModelName = ""

        sMenuItem = eventSender.name

        If sMenuItem = "mEdit_Frequency" Then

            ' If neither model flag is set, no editor opens and only the menus are refreshed.
            If Globals.DMR_model Then
                Call cmdDMRFreqTone_Click(eventSender, eventArgs)
            ElseIf Globals.Analog_Model Then
                Call cmdAnalogFreqTone_Click(eventSender, eventArgs)
            End If

            EnableMenus("") 'back to centered... there has to be an event

        ElseIf sMenuItem = "mEditMessages" Then

            ' The message editor opens only while the status label reads "Connected". That text is
            ' set when the port probe succeeds.
            If lblComStatus.Text = "Connected" Then
                If CommitDMRFormData2RadioData() Then
                    ' The shared flag is True only while the modal message dialog is open.
                    _frmMessages = True
                    frmMessages.ShowDialog()
                    _frmMessages = False
                    Me.Activate()
                Else
                    MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                End If
            End If

            EnableMenus("") 'back to centered

        ElseIf sMenuItem = "mRadioID" Then

            ' Calling ShowDialog on a form that is already visible throws, so an open window is
            ' brought forward instead.
            If frmReadOnlyHidden.Visible Then
                Beep()
                frmReadOnlyHidden.Activate()
                Exit Sub
            End If

            frmReadOnlyHidden.ShowDialog()

            EnableMenus("") 'back to centered

        ElseIf sMenuItem = "mFrequency_Table" Then

            diaFreqTable.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is disposed here.
            diaFreqTable.Dispose()
            EnableMenus("")  'back to centered

        ElseIf sMenuItem = "mTuneRadio" Then

            ' A checked item means tuning mode is on. Clicking it restores the main panel and the
            ' menus.
            If mTuneRadio.Checked = True Then

                En_Dis_Menus(True, mTuneRadio)

                mTuneRadio.Checked = False
                pnlMain_DMR.Visible = True
                pnlMain_DMR.Enabled = True
                pnlTune.Visible = False
                pnlTune.Enabled = False

                EnableMenus("")
                Me.Cursor = Cursors.Default

            Else

                DisableMenus()

                ModelFound = Comm.ListenForModel(ModelId, MyModelName, firmwareVers, MemMapId)

                If Not ModelFound Then
                    'beep
                    Beep()
                    MsgBox("Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", 16, "No Radio!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If

                If MyModelName = "Unrecognized" Then
                    'beep
                    Beep()
                    MsgBox("Radio Model is not recognized!  Update Programmer!", 16, "New Model!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If

                ' If the attached radio's name or type differs from what is loaded, the radio is
                ' read in full first. A failed read re-enables the menus itself and ends here.
                If ModelName <> MyModelName Or RadioType <> ModelId Then
                    If Not ReadRadio() Then
                        Exit Sub
                    End If
                End If

                ' Pauses 255 ms after any read and before the password exchange.
                Sleep(255)

                If Not CheckPassword() Then
                    EnableMenus("")
                    ResetStatusBar()
                    pnlMain_DMR.Visible = True
                    pnlMain_DMR.Visible = True
                    pnlMain_DMR.Enabled = True
                    pnlTune.Visible = False
                    pnlTune.Enabled = False
                    Me.Refresh()
                    Exit Sub
                End If
                pnlStatus.Visible = True
                LabelStatus.Text = "Reading Tune Data"

                ' Alignment data must be read before Align_Load fills the tuning controls.
                If Not ReadAlignmentData() Then
                    EnableMenus("")
                    ResetStatusBar()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' OldValue is empty while Align_Load runs. Afterwards it holds the numeric value
                ' shown in rtbFreqAdj.
                OldValue = ""
                Align_Load()
                OldValue = Val(rtbFreqAdj.Text)
                ' EnableMenus runs before En_Dis_Menus so the tuning-mode disabling is applied
                ' last and not undone.
                EnableMenus("")
                En_Dis_Menus(False, mTuneRadio)
                mTuneRadio.Checked = True
                pnlMain_DMR.Enabled = False
                pnlMain_DMR.Visible = False
                pnlTune.Enabled = True
                pnlTune.Visible = True
                pnlTune.BringToFront()
                cmdFreq.Focus()
                Me.Cursor = Cursors.Default

            End If

        End If

    End Sub

    ''' <summary>
    ''' Selects the tab page that matches the clicked menu item by name. Any other name changes
    ''' nothing.
    ''' </summary>
    Private Sub tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGlobalOpt.Click, tsmLive.Click, tsmSenseClosed.Click, tsmSenseOpened.Click, tsmMessage1.Click, tsmMessage2.Click, tsmMessage3.Click, tsmMessage4.Click

        Dim sender_name As Object
        sender_name = sender.name
        If sender_name = "tsmGlobalOpt" Then
            tcMain.SelectedTab = tpGlobalOpt
        ElseIf sender_name = "tsmLive" Then
            tcMain.SelectedTab = tpLive
        ElseIf sender_name = "tsmSenseClosed" Then
            tcMain.SelectedTab = tpSenseClosed
        ElseIf sender_name = "tsmSenseOpened" Then
            tcMain.SelectedTab = tpSenseOpened
        ElseIf sender_name = "tsmMessage1" Then
            tcMain.SelectedTab = tpMessage1
        ElseIf sender_name = "tsmMessage2" Then
            tcMain.SelectedTab = tpMessage2
        ElseIf sender_name = "tsmMessage3" Then
            tcMain.SelectedTab = tpMessage3
        ElseIf sender_name = "tsmMessage4" Then
            tcMain.SelectedTab = tpMessage4
        End If
    End Sub

    ''' <summary>
    ''' Switches groups of menu items on or off for tuning or terminal mode. Communication items are
    ''' enabled only when connected and enabling; otherwise they are all turned off.
    ''' </summary>
    Private Sub En_Dis_Menus(ByVal En_Dis As Boolean, ByVal tsmItem As ToolStripItem)
        'Disable all files except mTune in main form

        Dim item As String = tsmItem.Name

        If item = "mTuneRadio" Then
            mfileOpen.Enabled = En_Dis
            mfileSave.Enabled = En_Dis
            mfilePageSetup.Enabled = En_Dis
            mfilePrintPreview.Enabled = En_Dis
            mfilePrint.Enabled = En_Dis

            _menuRadio_0.Enabled = En_Dis
            mEdit_Frequency.Enabled = En_Dis
            mEditMessages.Enabled = En_Dis

            tsmGlobalOpt.Enabled = En_Dis
            tsmLive.Enabled = En_Dis
            tsmSenseClosed.Enabled = En_Dis
            tsmSenseOpened.Enabled = En_Dis
            tsmMessage1.Enabled = En_Dis
            tsmMessage2.Enabled = En_Dis
            tsmMessage3.Enabled = En_Dis
            tsmMessage4.Enabled = En_Dis
            mEditMessages.Enabled = En_Dis
            mRadioID.Enabled = En_Dis
            mFrequency_Table.Enabled = En_Dis
            tsmSelcall_Table.Enabled = En_Dis

        ElseIf item = "mradioTerminal" Then


            mfileOpen.Enabled = En_Dis
            mfileSave.Enabled = En_Dis
            mfilePageSetup.Enabled = En_Dis
            mfilePrintPreview.Enabled = En_Dis
            mfilePrint.Enabled = En_Dis

            ' The terminal item's check mark is the inverse of the enable state, so disabling the
            ' menus marks terminal mode as active.
            If En_Dis Then
                mradioTerminal.Checked = False
            Else
                mradioTerminal.Checked = True
            End If

        End If

        ' For example, enabling while disconnected still leaves read, program and firmware off. An
        ' item name other than the two above changes only this group.
        If Connected And En_Dis Then
            mradioRead.Enabled = En_Dis
            mradioProgram.Enabled = En_Dis
            tsmradioFirmware.Enabled = En_Dis
            _menuEdit_0.Enabled = En_Dis
            tsmNXDN_Firmware.Enabled = En_Dis
            tsmDMR_Firmware.Enabled = En_Dis
            tlpSenseClosed_b.Enabled = En_Dis
            tlpSenseOpened_b.Enabled = En_Dis
            tlpMessage1_b.Enabled = En_Dis
            tlpMessage2_b.Enabled = En_Dis
            tlpMessage3_b.Enabled = En_Dis
            tlpMessage4_b.Enabled = En_Dis
        Else 'not connected or disabling
            mradioRead.Enabled = False
            mradioProgram.Enabled = False
            tsmradioFirmware.Enabled = False
            _menuEdit_0.Enabled = False
            tsmNXDN_Firmware.Enabled = False
            tsmDMR_Firmware.Enabled = False
            tlpSenseClosed_b.Enabled = False
            tlpSenseOpened_b.Enabled = False
            tlpMessage1_b.Enabled = False
            tlpMessage2_b.Enabled = False
            tlpMessage3_b.Enabled = False
            tlpMessage4_b.Enabled = False
        End If

    End Sub

End Class
