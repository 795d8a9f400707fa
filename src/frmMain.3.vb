' Sets up the main form when it loads and watches for a USB serial connection to the radio. The
' two Load handlers fill and reset the combo boxes, disable menus, build the baud list and call
' StartThread. StartThread runs a DetectUSB search on a background thread, and its FoundUSB event
' turns the communication menus back on through the UI thread. WndProc reacts to device-change
' messages by calling FindPorts, which either reopens the serial port or restarts the search.
' Searching4Com, Connected and the Thread field are the state that these paths share.
#Region "Imports statements"
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Threading.Timer
Imports System.Xml.XPath
Imports System.Management
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing.Text
Imports System.Drawing.Pen
Imports System.Convert
Imports LM_PCPS.Types

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Form Global variables"


    '******************************************************************************************************************
    Public WithEvents lblSpkrVoUOM As System.Windows.Forms.Label
    Public WithEvents lblLivePAfreqUOM As System.Windows.Forms.Label
    Public WithEvents lblLivePAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblSenseClosedPAfreqUOM As System.Windows.Forms.Label
    Public WithEvents lblSenseOpenedPAfreqUOM As System.Windows.Forms.Label
    Public WithEvents lblSenseOpenedPAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblSenseClosedPAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblMessage1PAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblMessage2PAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblMessage3PAvolUOM As System.Windows.Forms.Label
    Public WithEvents lblMessage4PAvolUOM As System.Windows.Forms.Label
#End Region

#Region "Form Event procedures"

    Private Sub FrmMainScrn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Starts with no COM port chosen; the detection started later is left to find one.
        CurrComPort = 0
        HelpFileName = "LM-DMR-PCPS_Programmer.pdf"
        FCCID = "XYZABC12-3456"
        'set all combo boxes to first item
        '**************************************************************************
        cmbLiveSQtype.SelectedIndex = 0
        ' Index 0 is used as the default for each list-based control, so each list must already
        ' hold at least one item from the designer, or setting SelectedIndex throws.
        cbLivePAfreq.SelectedIndex = 0
        cbLivePAvol.SelectedIndex = 0

        cbSpkrVol.SelectedIndex = 0

        cbSenseClosedPAvol.SelectedIndex = 0
        cbSenseOpenedPAvol.SelectedIndex = 0
        cbMessage1PAvol.SelectedIndex = 0
        cbMessage2PAvol.SelectedIndex = 0
        cbMessage3PAvol.SelectedIndex = 0
        cbMessage4PAvol.SelectedIndex = 0
        '//////////////////////////////////
        'Fill time combo boxes with items
        cbLivePATime.Items.Add("Off")
        cbLiveReplayDelay.Items.Add("Off")

        cbSenseOpenedReplayDelay.Items.Add("Off")
        cbSenseOpenedPA.Items.Add("Off")

        cbSenseClosedReplayDelay.Items.Add("Off")
        cbSenseClosedPA.Items.Add("Off")

        cbMessage1ReplayDelay.Items.Add("Off")
        cbMessage1PATime.Items.Add("Off")

        cbMessage2ReplayDelay.Items.Add("Off")
        cbMessage2PATime.Items.Add("Off")

        cbMessage3ReplayDelay.Items.Add("Off")
        cbMessage3PATime.Items.Add("Off")

        cbMessage4ReplayDelay.Items.Add("Off")
        cbMessage4PATime.Items.Add("Off")

        Dim i As Integer

        ' Fills the values 1 through 255 into each timing list, giving 256 items in all with "Off"
        ' at the front.
        For i = 1 To 255
            cbLivePATime.Items.Add(i)
            cbLiveReplayDelay.Items.Add(i)
            cbSenseOpenedReplayDelay.Items.Add(i)
            cbSenseOpenedPA.Items.Add(i)
            cbSenseClosedReplayDelay.Items.Add(i)
            cbSenseClosedPA.Items.Add(i)
            cbMessage1ReplayDelay.Items.Add(i)
            cbMessage1PATime.Items.Add(i)
            cbMessage2ReplayDelay.Items.Add(i)
            cbMessage2PATime.Items.Add(i)
            cbMessage3ReplayDelay.Items.Add(i)
            cbMessage3PATime.Items.Add(i)
            cbMessage4ReplayDelay.Items.Add(i)
            cbMessage4PATime.Items.Add(i)
        Next

        'Select items for combo boxes
        '**************************************************************************************************
        cbLivePATime.SelectedIndex = 0
        ' The replay-count lists are not filled here, so their items must come from the designer
        ' for index 0 to be valid.
        cbLiveNumberOfReplays.SelectedIndex = 0

        cbLiveReplayDelay.SelectedIndex = 0

        cbSenseOpenedReplayDelay.SelectedIndex = 0

        cbSenseOpenedNumberOfReplays.SelectedIndex = 0

        cbSenseOpenedPA.SelectedIndex = 0

        cbSenseClosedReplayDelay.SelectedIndex = 0

        cbSenseClosedNumberOfReplays.SelectedIndex = 0

        cbSenseClosedPA.SelectedIndex = 0

        cbMessage1ReplayDelay.SelectedIndex = 0
        cbMessage1PATime.SelectedIndex = 0
        cbMessage1NumberOfReplays.SelectedIndex = 0

        cbMessage2ReplayDelay.SelectedIndex = 0
        cbMessage2PATime.SelectedIndex = 0
        cbMessage2NumberOfReplays.SelectedIndex = 0

        cbMessage3ReplayDelay.SelectedIndex = 0
        cbMessage3PATime.SelectedIndex = 0
        cbMessage3NumberOfReplays.SelectedIndex = 0

        cbMessage4ReplayDelay.SelectedIndex = 0
        cbMessage4PATime.SelectedIndex = 0
        cbMessage4NumberOfReplays.SelectedIndex = 0

    End Sub
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim IDensity As Integer
        Dim TextString As String = ""

        CheckOsVersion()

        ' Drops the ninth tab page (index 8) from the main tab control before the user sees it.
        tcMain.Controls.Remove(tcMain.TabPages(8))

        RadioData.Initialize()
        ' Byte(1023) gives 1024 elements and Byte(12) gives 13, because VB array bounds are upper
        ' indices rather than lengths.
        DestRadio.Buf = New Byte(1023) {}
        DestRadio.Future = New Byte(12) {}

        'switch the terminal window on or off
        mradioTerminal.Visible = TerminalWinVis
        'define opeg/save filed and set the path
        open_FW_FileDialog.InitialDirectory = Application.StartupPath

        openFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.InitialDirectory = Application.StartupPath


        '///////////////////////////////////////////////////////////////////////////////////////////////////////////
        'load the config file and read values

        '#### Added 24-Apr-2019 ####
        LoadRadioList()


        '///////////////////////////////////////////////////////////////////////////////////////////////////////////
        Init_Freq_Table_NB2()
        ' The frequency and two-tone tables are built before any panel that might read them is
        ' shown.
        Init_TwoTone_Table()
        '############ Added  ########################################
        CheckForIllegalCrossThreadCalls = False
        '############################################################

        IDensity = 5
        ' Starts the channel limit preference at 4.
        RadioData.UserPrefs.ChnlLim = 4


        'switch the Controls off until they are needed as we switch tabs
        pnlAnalogMain.Visible = False
        ' The panels stay hidden until a tab switch needs them.
        pnlMain_DMR.Visible = False
        pnlStatus.Visible = False
        pnlTune.Visible = False
        rtbTerminal.Visible = False

        If My.Application.Info.Version.MinorRevision > 0 Then
            Text = Application.ProductName & " ver: " & Application.ProductVersion & " Beta"
        Else
            Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If
        Try
            ' Creates the application data folder on first run so that later file work has a place
            ' to write.
            If Not IO.Directory.Exists(AppPath) Then
                Dim DI As DirectoryInfo
                DI = IO.Directory.CreateDirectory(AppPath)
            End If
        Finally

        End Try

        '############ show tool tips  ########################################
        LoadToolTips()
        '############################################################
        PrintDocument1.DefaultPageSettings.Margins.Left = 50
        ' Print margins are in hundredths of an inch, so 50 is half an inch on each side.
        PrintDocument1.DefaultPageSettings.Margins.Right = 50
        PrintDocument1.DefaultPageSettings.Margins.Top = 50
        PrintDocument1.DefaultPageSettings.Margins.Bottom = 50


        ' The prompt item is added last, so selecting Count - 1 shows it. cmbTypeLastIndex records
        ' that starting choice for later comparison.
        cmbDMRType.Items.Add("select model or read radio")

        cmbDMRType.SelectedIndex = cmbDMRType.Items.Count - 1
        cmbTypeLastIndex = cmbDMRType.SelectedIndex

        ' Saving, printing, programming and editing stay off until a radio model is chosen or
        ' read.
        mfileSave.Enabled = False
        mfilePageSetup.Enabled = False
        mfilePrintPreview.Enabled = False
        mfilePrint.Enabled = False

        mradioProgram.Enabled = False
        tsmradioFirmware.Enabled = False
        tsmNXDN_Firmware.Enabled = False
        tsmDMR_Firmware.Enabled = False

        _menuEdit_0.Enabled = False
        mEdit_Frequency.Enabled = False
        mEditMessages.Enabled = False

        tsmGlobalOpt.Enabled = False
        tsmLive.Enabled = False
        tsmSenseClosed.Enabled = False
        tsmSenseOpened.Enabled = False
        tsmMessage1.Enabled = False
        tsmMessage2.Enabled = False
        tsmMessage3.Enabled = False
        tsmMessage4.Enabled = False

        mRadioID.Enabled = False
        mFrequency_Table.Enabled = False
        tsmSelcall_Table.Enabled = False
        ' Also turns off the menus that need a live connection; FoundUSBEventHandler turns them
        ' back on.
        DisableMenusNoComm()


        cmbBaud.Items.Add(2400)
        cmbBaud.Items.Add(9600)
        cmbBaud.Items.Add(19200)
        cmbBaud.Items.Add(38400)
        cmbBaud.Items.Add(57600)
        cmbBaud.Items.Add(115200)
        cmbBaud.Items.Add(256000)
        cmbBaud.Items.Add(384000)
        cmbBaud.Items.Add(460800)
        ' Index 8 is the last entry, so the default baud rate is 460800.
        cmbBaud.SelectedIndex = 8

        ' Starts looking for the radio's USB port as soon as the form is ready.
        StartThread()

        '########################################
        LastPW = ""

        cmbDMRType.Focus()
        Refresh()
        Visible = True

    End Sub
    '##################################################################################
#Region "USB Detection"
    ''' <summary>
    ''' Each call makes a new DetectUSB and a new thread, and stores that thread in the shared
    ''' Thread field. It is called again from FindPorts and WndProc whenever a search has to
    ''' restart.
    ''' </summary>
    Public Sub StartThread()
        Dim dDetectUSB As New DetectUSB
        AddHandler dDetectUSB.FoundUSB, AddressOf FoundUSBEventHandler
        ' FindPorts here is the detector's own method, not this form's FindPorts function.
        Thread = New Thread(AddressOf dDetectUSB.FindPorts)
        Thread.Start()
    End Sub

    ''' <summary>
    ''' This runs on the detection thread that raised FoundUSB and hands the menu changes to the
    ''' UI thread.
    ''' </summary>
    Public Sub FoundUSBEventHandler()
        ' BeginInvoke queues the menu update and returns at once, so the detection thread does not
        ' wait for the UI.
        If InvokeRequired Then
            BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf EnableMenus_wComm))
        Else
            EnableMenus_wComm()
        End If

    End Sub
    ''' <summary>
    ''' Returns False only if closing or reopening an open port fails. If Close fails, the function
    ''' returns before trying Open. When the port is closed but Connected is True, the function
    ''' clears the menus, restarts detection and returns True. In every other case it does nothing
    ''' and returns True.
    ''' </summary>
    Private Function FindPorts() As Boolean
        FindPorts = True
        '############################

        If SerialPort1.IsOpen = True Then
            Try
                SerialPort1.Close()
            Catch ex As Exception
                FindPorts = False
                Exit Function
            End Try
            Try
                ' Reopening checks that the device behind the port is still present after a device
                ' change.
                SerialPort1.Open()
            Catch ex As Exception
                FindPorts = False
            End Try
        ElseIf Connected = True Then
            DisableMenusNoComm()
            StartThread()
        End If
    End Function
    'Overrides WndProc so that I can trap plug/unplug of USB devices 
    Protected Overrides Sub WndProc(ByRef m As Message)
        Static Done As Boolean = True
        Dim ex As Exception

        ' Only device-change messages with WParam equal to 7 are handled; every other message goes
        ' straight to the base handler.
        If m.Msg = WM_DEVICECHANGE Then
            ' Device has been connected or removed.

            Select Case m.WParam
                Case CType(7, IntPtr)
                    ' While a port search is running, the check is skipped so that it does not
                    ' compete with the detection thread.
                    If Searching4Com <> True Then
                        If FindPorts() = False Then

                            ' When the port cannot be reopened, the connection is treated as lost:
                            ' the menus and status are reset, a new search starts, and any error
                            ' from closing the port is ignored.
                            DisableMenusNoComm()
                            lblComStatus.Text = "Dis-Connected"
                            Connected = False
                            StartThread()
                            Try
                                SerialPort1.Close()
                            Catch ex
                            Finally
                            End Try

                        End If
                    End If
            End Select
        End If
        ' Passes every message on, handled or not, so the form keeps its normal window behaviour.
        MyBase.WndProc(m)
    End Sub

#End Region




#End Region
End Class
