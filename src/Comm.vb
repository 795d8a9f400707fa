Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' The serial link to the radio: text commands over frmMain.SerialPort1 (code page 1252), the
''' replies gathered into Echo, and the status bar of the main form.
''' </summary>
Module Comm

    Public Echo As String = ""      'reply buffer of the last exchange
    Public inbuf() As Byte          'configuration image read from the radio or a file
    Public outBuf(1023) As Byte     'configuration image to write to the radio or a file

    ''' <summary>
    ''' Opens frmMain.SerialPort1 on "COM" &amp; CurrComPort, set up as btnForceComPort_Click does.
    ''' </summary>
    Public Sub SetSerialPort()

        With frmMain.SerialPort1
            If .IsOpen Then .Close()
            .PortName = "COM" + CStr(CurrComPort)
            If DMR_Programmer Then
                .BaudRate = CInt(frmMain.cmbBaud.Text)
            Else
                .BaudRate = 2400
            End If
            .DtrEnable = True
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .WriteTimeout = 3000
            .StopBits = IO.Ports.StopBits.One
            .Handshake = IO.Ports.Handshake.None
            .Encoding = System.Text.Encoding.GetEncoding(1252)
            .Open()
            .DiscardInBuffer()
            .DiscardOutBuffer()
        End With

    End Sub

    Public Sub Sleep(ByVal ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub

    ''' <summary>
    ''' Sends Out and waits until count characters have come back or waittime seconds have passed.
    ''' Echo holds exactly the characters received; True when count of them arrived.
    ''' </summary>
    Public Function SendChar(ByVal Out As String, ByVal count As Integer, ByVal waittime As Single, ByRef Echo As String) As Boolean
        Return SendCharFlash(Out, count, waittime, Echo, "")
    End Function

    ''' <summary>
    ''' SendChar that also stops as soon as ack shows in the reply (an empty ack never does).
    ''' </summary>
    Public Function SendCharFlash(ByVal Out As String, ByVal count As Integer, ByVal waittime As Single, ByRef Echo As String, ByVal ack As String) As Boolean
        Dim InByte() As Byte
        Dim j As Integer

        Echo = ""
        Try
            If Not frmMain.SerialPort1.IsOpen Then SetSerialPort()
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.Write(Out)
            Dim mStartTime As Double = DateAndTime.Timer
            Do While Len(Echo) < count And DateAndTime.Timer <= mStartTime + waittime
                j = frmMain.SerialPort1.BytesToRead
                If j > 0 Then
                    ReDim InByte(j - 1)
                    j = frmMain.SerialPort1.Read(InByte, 0, j)
                    For i As Integer = 0 To j - 1
                        Echo = Echo & Chr(InByte(i))
                    Next
                    If ack <> "" AndAlso InStr(Echo, ack) > 0 Then Exit Do
                Else
                    Threading.Thread.Sleep(2)
                End If
            Loop
        Catch ex As Exception
            Return False
        End Try
        Return Len(Echo) >= count Or (ack <> "" AndAlso InStr(Echo, ack) > 0)

    End Function

    ''' <summary>
    ''' Probes with "?"; the application firmware answers "??". Tried three times.
    ''' </summary>
    Public Function PingRadio() As Boolean
        For tries As Integer = 1 To 3
            If SendChar("?", 2, 1, Echo) AndAlso Left(Echo, 2) = "??" Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Identifies the radio with "*07", answered "TTMMVVVV": type (two decimal digits, 46 or 47),
    ''' model info (two hex digits: 00, 01 or 80) and firmware revision times 100 (four digits).
    ''' Leaves SearchResult on the RadioList entry; Name is "Unrecognized" when none matches.
    ''' </summary>
    Public Function ListenForModel(ByRef HWID As Byte, ByRef Name As String, ByRef fwrev As Single, ByRef MapId As Short) As Boolean
        Dim ModelInfo As Integer

        If Not SendChar(cmd_Read_version, 8, 2, Echo) Then Return False
        If Not IsNumeric(Left(Echo, 2)) Then Return False
        HWID = CByte(Left(Echo, 2))
        ModelInfo = CInt("&H" & Mid(Echo, 3, 2))
        fwrev = Val(Mid(Echo, 5, 4)) / 100
        If SearchBy_Radio_Info(fwrev, HWID, ModelInfo) Then
            Name = RTrim(CStr(RadioList(SearchResult).Name))
            MapId = RadioList(SearchResult).MemMapId
        Else
            Name = "Unrecognized"
        End If
        Return True

    End Function

    Public Function readCurrRadioData() As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function ProgramDMRRadio(ByRef Data As t_Radio, ByVal HWID As Byte, ByRef statusMsg As String, ByVal fwrev As Single, ByVal x As Integer) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function ProgramAnalogaRadio(ByRef Data As t_Radio, ByVal HWID As Byte, ByRef statusMsg As String, ByVal fwrev As Single, ByVal x As Integer) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function CheckPassword() As Boolean
        Throw New NotImplementedException()
    End Function

    Public Sub InBuftoDMRData(ByRef Data As t_Radio, ByVal buf() As Byte)
        Throw New NotImplementedException()
    End Sub

    Public Function RadioDataToOutbuf(ByRef Data As t_Radio, ByVal Type As Byte, ByVal Name As String, ByVal fwrev As Single, ByVal MapId As Short) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function RecallRadioData() As Boolean
        Throw New NotImplementedException()
    End Function

    Public Function formattedHex(ByVal value As Long, ByVal width As Integer) As String
        Return Right(New String("0"c, width) & Hex(value), width)
    End Function

    ''' <summary>
    ''' formattedHex that never cuts digits off: the "location" messages of the firmware upgrade
    ''' give a whole block address with a width of 2.
    ''' </summary>
    Public Function formattedHexint(ByVal value As Long, ByVal width As Integer) As String
        Return formattedHex(value, Math.Max(width, Len(Hex(value))))
    End Function

#Region "Status bar of the main form"

    Public Sub UpdateStatusBarText(ByVal inTxt As String, ByVal inTxt2 As String)
        With frmMain
            .pnlStatus.Visible = True
            .pnlStatus2.Visible = True
            .pnlStatus2.BringToFront()
            .LabelStatus.Text = inTxt
            .LabelStatus2.Text = inTxt2
            .Refresh()
        End With
    End Sub

    Public Sub SetStatusBar()
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
    End Sub

    Public Sub ResetStatusBar()
        With frmMain
            .pnlStatus.Visible = False
            .pnlStatus2.Visible = False
            .ProgressBar1.Visible = False
            .ProgressBar1.Value = 0
            .ProgressBar1.Maximum = 100
        End With
    End Sub

    Public Sub HideStatusBar()
        With frmMain
            .pnlStatus2.Visible = False
            .ProgressBar1.Visible = False
            .ProgressBar1.Value = 0
            .Refresh()
        End With
    End Sub

#End Region

End Module
