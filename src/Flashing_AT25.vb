' Streams a firmware image to a device over the main form's serial port, then checks the device's
' reply for "pass". Process_srec_for_AT25 reads an S-record or hex text file twice: once to count
' lines for the progress bar, and once to send each record line with its leading "S" replaced by
' "N". Process_srec_for_AT25_2 sends the ready-made lines in SoundString instead. Both finish with
' GetResponse, which waits for a byte count or a timeout, and show a message box if "pass" is
' absent. Option Compare Text makes the string comparisons here case-insensitive, including the
' file extension checks.
Option Compare Text
Option Strict Off
Option Explicit On
Module Flashing_AT25
    Public sData As String
    Public buffer As String
    Public checksum As Double

    Public check_nonFF As Double
    '--------------------------------------------------------
    'Global Sending Format

    Public PflashAddress

    Public crc32Table(256) As Double, r_uinteger As UInt32

    Public print_debug As Boolean
    Public Start_of_App As Integer = &H0

    Public u32wantedcrc As String = "00000100"

    Public gf As UInt32 = &HDB710641UI

    Public Srec_image(4096) As Byte

    Public DoFlash As Boolean = True
    Public SerialPort1_Write_Length

    Public OutFilename As String
    Private fileNo As Short
    Private StatusBarUpdates As Boolean

    Public Sub Process_srec_for_AT25(ByVal Filename As String, ByVal AccessibleDes As String)
        Dim i, ii As Integer
        Dim SREC_string As System.IO.StreamReader
        Dim tmpstring As String
        Dim cnt As Integer = 0

        frmMain.Cursor = Cursors.WaitCursor
        ' If the port is closed, it is handed to Comm.SetSerialPort before anything is sent.
        If frmMain.SerialPort1.IsOpen Then
        Else
            Comm.SetSerialPort()
        End If

        If Filename = "" Then Exit Sub
        SREC_string = My.Computer.FileSystem.OpenTextFileReader(Filename)
        ' Files with any other extension leave cnt at 0 and send nothing, but the reply is still
        ' awaited.
        If Microsoft.VisualBasic.Right(Filename, 4) = "SREC" Or
           Microsoft.VisualBasic.Right(Filename, 3) = "HEX" Or
           Microsoft.VisualBasic.Right(Filename, 3) = "S19" Then
            Do Until SREC_string.EndOfStream
                tmpstring = SREC_string.ReadLine
                ' Every line is counted, not only S-records, because the second pass advances the
                ' progress counter once per line.
                cnt = cnt + 1
            Loop
        End If
        SREC_string.Close()

        i = 0
        SREC_string = My.Computer.FileSystem.OpenTextFileReader(Filename)
        If Microsoft.VisualBasic.Right(Filename, 4) = "SREC" Or
           Microsoft.VisualBasic.Right(Filename, 3) = "HEX" Or
           Microsoft.VisualBasic.Right(Filename, 3) = "S19" Then
            Do Until SREC_string.EndOfStream
                tmpstring = SREC_string.ReadLine
                If Microsoft.VisualBasic.Left(tmpstring, 1) = "S" Then
                    ' For example, "S1130000..." goes out as "N1130000...". Lines not starting
                    ' with "S" are skipped but still move the progress bar.
                    tmpstring = "N" & Microsoft.VisualBasic.Right(tmpstring, Len(tmpstring) - 1)
                    AT25SerialPort1_Write(tmpstring)

                End If
                frmMessages.ProgressBar1.Value = Int(i / cnt * 100)
                i = i + 1
            Loop
        End If
        SREC_string.Close()
        ' An AccessibleDes of "0" waits for 42 reply bytes and any other value waits for 18. Both
        ' wait up to one second, and the reply goes into Echo.
        If AccessibleDes = "0" Then
            GetResponse("", 42, 1, Echo)
        Else
            GetResponse("", 18, 1, Echo)
        End If
        If InStr(Echo, "pass", vbTextCompare) = 0 Then
            MsgBox("Failed flashing Message. " & Microsoft.VisualBasic.Len(Echo).ToString & "  " & Echo)
        End If

    End Sub

    Public Sub Process_srec_for_AT25_2(ByVal Filename As String, ByVal AccessibleDes As String)
        Dim i, ii As Integer
        Dim cnt As Integer = 0

        frmMain.Cursor = Cursors.WaitCursor
        If frmMain.SerialPort1.IsOpen Then
        Else
            Comm.SetSerialPort()
        End If

        If Filename = "" Then Exit Sub

        ' Lines are sent in order with a 5 ms pause between them. Nothing entries are skipped but
        ' still count toward progress.
        For ii = 0 To SoundString.Count - 1
            Threading.Thread.Sleep(5)
            If SoundString(ii) <> Nothing Then
                AT25SerialPort1_Write(SoundString(ii))
            End If

            ' The value is clamped to 0–100 for the progress bar. For example, ii = 3 of a Count
            ' of 4 gives 75.
            i = Int(ii / SoundString.Count * 100)
            If i < 0 Then i = 0
            If i > 100 Then i = 100
            frmMessages.ProgressBar1.Value = i

        Next

        If AccessibleDes = "0" Then
            GetResponse("", 42, 1, Echo)
        Else
            GetResponse("", 18, 1, Echo)
        End If
        If InStr(Echo, "pass", vbTextCompare) = 0 Then
            MsgBox("Failed flashing Message. " & Microsoft.VisualBasic.Len(Echo).ToString & "  " & Echo)
        End If

    End Sub
    ''' <summary>
    ''' Both buffers are discarded before each write, so any reply to an earlier line is dropped.
    ''' Only the final GetResponse reply is examined.
    ''' </summary>
    Public Sub AT25SerialPort1_Write(ByVal sbuffer As String)
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.Write(sbuffer)
        Threading.Thread.Sleep(10)
    End Sub

    Public Sub SendFChar(ByVal Out As String, ByRef Rsp As String)
        Dim InByte(2) As Byte
        Dim j, count As Integer

        ' Rsp is only cleared; the bytes read are collected in the module-level Echo.
        Rsp = ""       'initiated the expected output to nothing where Rsp is the reply

        frmMain.SerialPort1.DiscardInBuffer()       ' clear out the incomeing buffer
        frmMain.SerialPort1.DiscardOutBuffer()
        Dim mStartTime As Double = DateAndTime.Timer   ' timing variables
        frmMain.SerialPort1.Write(Out)       'so the sreings are treated like Char's and if a CR is sent must have the ascii code
        Sleep(2)
        Do
            count = (frmMain.SerialPort1.BytesToRead)               'bytes array that gets read
            ReDim InByte(count)
            frmMain.SerialPort1.Read(InByte, 0, count)
            Echo = Chr(InByte(0))
            For j = 1 To count
                Echo = Echo & Chr(InByte(j))
            Next
        Loop Until InStr(Echo, Out, vbTextCompare) <> 0 Or DateAndTime.Timer > mStartTime
    End Sub
    '------------------------------------------------
    'Response
    'Waits for a particular number of character to be resieved or times out
    Public Sub GetResponse(ByVal Out As String, ByVal count As Integer, ByVal waittime As Integer, ByRef Echo As String)
        Dim InByte() As Byte
        Dim j, i As Integer

        ' Any serial error exits with whatever Echo holds at that point.
        On Error GoTo errorhandler
        Echo = ""       'initiated the expected output to nothing where Echo is the reply


        frmMain.SerialPort1.Write(Out)       'so the sreings are treated like Char's and if a CR is sent must have the ascii code
        Dim mStartTime As Double = DateAndTime.Timer   ' timing variables

        ' This busy-waits until at least count bytes are waiting or waittime seconds have passed
        ' on DateAndTime.Timer.
        Do
            j = frmMain.SerialPort1.BytesToRead
        Loop Until j >= count Or DateAndTime.Timer > mStartTime + waittime
        ' ReDim gives j + 1 slots, but only j bytes are read into them.
        ReDim InByte(j)

        ' A timeout with no bytes leaves Echo empty, so the callers' "pass" check fails.
        If j = 0 Then Exit Sub

        frmMain.SerialPort1.Read(InByte, 0, j)
        Echo = Chr(InByte(0))
        ' The reply is built one character per byte. For example, j = 4 joins bytes 0 to 3.
        For i = 1 To j - 1
            Echo = Echo & Chr(InByte(i))
        Next
        On Error GoTo 0
        Exit Sub
errorhandler:
        On Error GoTo 0
        Exit Sub
    End Sub

End Module
