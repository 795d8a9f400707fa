Option Strict Off
Option Explicit On

' Stands in for the radio itself (LM-700, RIB-700, LM-600 or RIB-600) on the far end of its USB
' serial cable. It speaks the wire protocol of README.md on standard input and output, raw bytes,
' one character a byte (socat EXEC connects it to a pseudo-terminal: see stubs/plug). Every reply
' is computed from the request and its memory, which lives in the memory file (format: README.md,
' "Stand-ins") so it survives unplugging and a test can read it back.
'   mono radio.exe [MODEL] [MEMFILE] [--password TEXT] [--air FILE]

Module Radio

    Const CRLF As String = vbCr & vbLf
    Const SlotSize As Integer = &H15000         'message slot n starts at (n-1)*SlotSize
    Const BlockSize As Integer = 3072           'bytes of one boot loader block
    Const ArgWait As Integer = 10000            'ms to wait for each further byte of a command

    Dim Model As String = "LM-700"
    Dim MemFile As String = "radio.mem"
    Dim AirFile As String = ""
    Dim Dmr As Boolean

    ' The memory: configuration image, message slots 1-6, board flash by word address, state.
    Dim Config(1023) As Byte
    Dim Slots(6) As List(Of Byte)
    Dim Flash As New SortedDictionary(Of Integer, Byte())
    Dim State As New SortedDictionary(Of String, String)

    Dim Input As New Concurrent.BlockingCollection(Of Integer)
    Dim Pending As Integer = -2                 'a byte read ahead and given back
    Dim Output As IO.Stream = Console.OpenStandardOutput()
    Dim LoadFailed As Boolean                   'a bad N-record checksum since the last end record

    Sub Main(ByVal args() As String)
        Dim password As String = Nothing
        Dim plain As New List(Of String)
        For i As Integer = 0 To args.Length - 1
            If args(i) = "--password" Then
                i += 1 : password = args(i)
            ElseIf args(i) = "--air" Then
                i += 1 : AirFile = args(i)
            Else
                plain.Add(args(i))
            End If
        Next
        If plain.Count > 0 Then Model = UCase(plain(0))
        If plain.Count > 1 Then MemFile = plain(1)
        Dmr = Model.EndsWith("700")
        If Array.IndexOf({"LM-700", "RIB-700", "LM-600", "RIB-600"}, Model) < 0 Then
            Console.Error.WriteLine("unknown model " & Model)
            Environment.Exit(2)
        End If
        If IO.File.Exists(MemFile) Then LoadMemory() Else MakeDefaults()
        If password IsNot Nothing Then PutText(If(Dmr, &H5D, &HBB), password, 9)
        SaveMemory()

        Dim reader As New Threading.Thread(AddressOf ReadInput)
        reader.IsBackground = True
        reader.Start()
        Do
            Dim b As Integer = NextByte(-1)
            If b < 0 Then Exit Do
            If State("boot") = "1" Then BootByte(b) Else AppByte(b)
        Loop
        SaveMemory()
    End Sub

#Region "Bytes in and out"

    Sub ReadInput()
        Dim inp As IO.Stream = Console.OpenStandardInput()
        Dim buf(4095) As Byte
        Do
            Dim n As Integer = inp.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For i As Integer = 0 To n - 1
                Input.Add(buf(i))
            Next
        Loop
        Input.Add(-1)
    End Sub

    ''' <summary>
    ''' The next byte within timeout ms (-1 waits for ever); -1 at the end of input, -2 on time-out.
    ''' </summary>
    Function NextByte(ByVal timeout As Integer) As Integer
        Dim b As Integer = Pending
        Pending = -2
        If b <> -2 Then Return b
        If Not Input.TryTake(b, timeout) Then Return -2
        If b = -1 Then Input.Add(-1)
        Return b
    End Function

    Function ReadBytes(ByVal n As Integer) As Byte()
        Dim got As New List(Of Byte)
        While got.Count < n
            Dim b As Integer = NextByte(ArgWait)
            If b < 0 Then Exit While
            got.Add(CByte(b))
        End While
        Return got.ToArray()
    End Function

    Function ReadText(ByVal n As Integer) As String
        Return Latin(ReadBytes(n))
    End Function

    ''' <summary>
    ''' Text up to a line feed (not included; a carriage return before it is dropped).
    ''' </summary>
    Function ReadLine() As String
        Dim s As New Text.StringBuilder
        Do
            Dim b As Integer = NextByte(ArgWait)
            If b < 0 OrElse b = 10 Then Exit Do
            If b <> 13 Then s.Append(ChrW(b))
        Loop
        Return s.ToString()
    End Function

    Function Latin(ByVal b() As Byte) As String
        Return Text.Encoding.GetEncoding(28591).GetString(b)
    End Function

    Sub Send(ByVal s As String)
        Dim b() As Byte = Text.Encoding.GetEncoding(28591).GetBytes(s)
        Output.Write(b, 0, b.Length)
        Output.Flush()
    End Sub

    Function HexOf(ByVal b As IEnumerable(Of Byte)) As String
        Dim s As New Text.StringBuilder
        For Each x As Byte In b
            s.Append(x.ToString("X2"))
        Next
        Return s.ToString()
    End Function

    Function Unhex(ByVal s As String) As Byte()
        Dim b(Len(s) \ 2 - 1) As Byte
        For i As Integer = 0 To b.Length - 1
            b(i) = Convert.ToByte(s.Substring(2 * i, 2), 16)
        Next
        Return b
    End Function

#End Region

#Region "Application firmware"

    ''' <summary>
    ''' A run of "?" is answered once a "?" (??, or !! from the boot loader) unless a "*" follows
    ''' it straight away: then it only wakes the radio for that command.
    ''' </summary>
    Sub Probe(ByVal answer As String)
        Dim n As Integer = 1
        Dim b As Integer = NextByte(30)
        While b = 63
            n += 1
            b = NextByte(30)
        End While
        If b <> 42 Then Send(New Text.StringBuilder().Insert(0, answer, n).ToString())
        If b >= 0 Then Pending = b
    End Sub

    Sub AppByte(ByVal b As Integer)
        Select Case b
            Case 10, 13
            Case 63 : Probe("??")
            Case 42 : Command(ReadText(2))
            Case 78 : LoadRecord()
            Case Else : Send("?" & ChrW(b) & CRLF)
        End Select
    End Sub

    Sub Command(ByVal c As String)
        Try
            Select Case c
                Case "07"
                    Send(If(Dmr, "47", "46") & If(Model.StartsWith("LM"), "00", If(Dmr, "01", "80")) & State("fwrev") & CRLF)
                Case "08"
                    Send(HexOf(Config) & CRLF)
                Case "03"
                    Dim arg As String = ReadText(6)
                    Dim a As Integer = Convert.ToInt32(arg.Substring(0, 4), 16)
                    Dim s As New Text.StringBuilder
                    For i As Integer = 0 To Convert.ToInt32(arg.Substring(4, 2), 16) - 1
                        s.Append(Config((a + i) And 1023).ToString("X2"))
                    Next
                    Send(s.ToString() & CRLF)
                Case "02"
                    Dim line As String = ReadLine()
                    Dim a As Integer = Convert.ToInt32(line.Substring(0, 4), 16)
                    Dim data() As Byte = Unhex(line.Substring(4))
                    For i As Integer = 0 To data.Length - 1
                        Config((a + i) And 1023) = data(i)
                    Next
                    SaveMemory()
                    Send("OK" & CRLF)
                Case "00", "04"
                    Send("OK" & CRLF)
                Case "06"
                    Send(If(Dmr, "47", "46") & State("bootrev") & CRLF)
                Case "64", "65"
                    SetState("boot", "1")
                    Send("BOOT" & CRLF)
                Case "01"
                    SetState("mode", ReadText(2))
                    Send("OK" & CRLF)
                Case "11", "12"
                    SetState("tx", If(c = "11", "1", "0"))
                    Send("OK" & CRLF)
                Case "13", "14", "16", "17", "53", "66", "68", "82"
                    SetState("select", c)
                    Send("SEL" & c & CRLF)
                Case "15"
                    SetState("live", ReadText(2))
                    Send("OK" & CRLF)
                Case "60", "61", "62"
                    Dim n As String = ReadText(1)
                    If n < "0" OrElse n > "6" OrElse (n = "0" And c <> "62") Then Throw New ArgumentException()
                    If c = "60" Then Record(CInt(n))
                    If c = "61" Then Play(CInt(n))
                    If c = "62" Then Dump(CInt(n))
                Case Else
                    Send("?*" & c & CRLF)
            End Select
        Catch ex As Exception
            Send("?*" & c & CRLF)
        End Try
    End Sub

    Sub SetState(ByVal key As String, ByVal value As String)
        State(key) = value
        SaveMemory()
    End Sub

#End Region

#Region "Messages"

    ''' <summary>
    ''' Records slot n from the received radio signal: the bytes of the air file.
    ''' </summary>
    Sub Record(ByVal n As Integer)
        If AirFile = "" OrElse Not IO.File.Exists(AirFile) OrElse New IO.FileInfo(AirFile).Length = 0 Then
            Send("No Signal" & CRLF)
            Return
        End If
        Send("Recording " & n & CRLF)
        Dim air() As Byte = IO.File.ReadAllBytes(AirFile)
        Slots(n) = New List(Of Byte)(air.Take(SlotSize))
        SaveMemory()
        Send("Record Finished" & CRLF)
    End Sub

    Sub Play(ByVal n As Integer)
        If Slots(n).Count = 0 Then
            Send("Message " & n & " is empty, Playback Failed" & CRLF)
        Else
            Send("Playing message " & n & CRLF & "Playback Finished" & CRLF)
        End If
    End Sub

    ''' <summary>
    ''' Slot n (0: every slot that holds data) as S3 records of 16 bytes, then an S7 record.
    ''' </summary>
    Sub Dump(ByVal n As Integer)
        Dim s As New Text.StringBuilder
        For slot As Integer = If(n = 0, 1, n) To If(n = 0, 6, n)
            For off As Integer = 0 To Slots(slot).Count - 1 Step 16
                Dim addr As Integer = (slot - 1) * SlotSize + off
                Dim rec As New List(Of Byte)
                rec.AddRange({CByte(Math.Min(16, Slots(slot).Count - off) + 5), CByte(addr >> 24), CByte((addr >> 16) And 255), CByte((addr >> 8) And 255), CByte(addr And 255)})
                rec.AddRange(Slots(slot).Skip(off).Take(16))
                s.Append("S3" & HexOf(rec) & Checksum(rec).ToString("X2") & CRLF)
            Next
        Next
        Send(s.ToString() & "S70500000000FA" & CRLF)
    End Sub

    Function Checksum(ByVal rec As IEnumerable(Of Byte)) As Byte
        Return CByte(255 - (rec.Sum(Function(x) CInt(x)) And 255))
    End Function

    ''' <summary>
    ''' An S-record sent with its "S" changed to "N" and no line end: type, count, then count
    ''' bytes (address, data, checksum). Data records with a right checksum store into the slot
    ''' whose range holds the address; the end record is answered.
    ''' </summary>
    Sub LoadRecord()
        Dim t As String = ReadText(1)
        Dim rec As New List(Of Byte)
        Try
            rec.AddRange(Unhex(ReadText(2)))
            rec.AddRange(Unhex(ReadText(rec(0) * 2)))
        Catch ex As Exception
            ' not hex: a bad record
        End Try
        Dim good As Boolean = rec.Count > 1 AndAlso Checksum(rec.Take(rec.Count - 1)) = rec(rec.Count - 1)
        If Not good Then LoadFailed = True
        Dim alen As Integer = "0123456789".IndexOf(t)
        alen = If(alen < 0, 0, {2, 2, 3, 4, 0, 2, 3, 4, 3, 2}(alen))
        If (t = "1" Or t = "2" Or t = "3") AndAlso good AndAlso rec.Count > alen + 2 Then
            Dim addr As Integer = 0
            For i As Integer = 1 To alen
                addr = addr * 256 + rec(i)
            Next
            Dim slot As Integer = addr \ SlotSize + 1
            If slot >= 1 And slot <= 6 Then
                Dim off As Integer = addr Mod SlotSize
                Dim data As List(Of Byte) = rec.GetRange(alen + 1, rec.Count - alen - 2)
                While Slots(slot).Count < off + data.Count
                    Slots(slot).Add(255)
                End While
                For i As Integer = 0 To data.Count - 1
                    Slots(slot)(off + i) = data(i)
                Next
            End If
        ElseIf t = "7" Or t = "8" Or t = "9" Then
            SaveMemory()
            Send(If(LoadFailed, "Message load fail", "Message load pass") & CRLF)
            LoadFailed = False
        End If
    End Sub

#End Region

#Region "Boot loader of the DMR board"

    Sub BootByte(ByVal b As Integer)
        Select Case b
            Case 63
                Probe("!!")
            Case 42
                Dim c As String = ReadText(2)
                If c = "06" Then Send(If(Dmr, "47", "46") & State("bootrev") & CRLF)
                If c = "64" Or c = "65" Then Send("BOOT" & CRLF)
            Case 3
                ' Three address bytes (word address, high byte first), then the block; the
                ' answer is the low 16 bits of address + byte sum, high byte first.
                Dim a() As Byte = ReadBytes(3)
                Dim data() As Byte = ReadBytes(BlockSize)
                If data.Length < BlockSize Then Return
                Dim addr As Integer = a(0) * 65536 + a(1) * 256 + a(2)
                Flash(addr) = data
                Dim v As Integer = (addr + data.Sum(Function(x) CInt(x))) And &HFFFF
                Output.Write({CByte(v >> 8), CByte(v And 255)}, 0, 2)
                Output.Flush()
            Case 57
                SetState("boot", "0")
                Send("OK" & CRLF)
        End Select
    End Sub

#End Region

#Region "Memory file"

    ' Lines: "model NAME"; "config AAAA HEX" (32 bytes a line); "slot N OOOOOO HEX" (32 bytes a
    ' line from offset O); "flash AAAAAA HEX" (one boot loader block at word address A);
    ' "state KEY VALUE".

    Sub LoadMemory()
        For Each line As String In IO.File.ReadAllLines(MemFile)
            Dim f() As String = line.Split(" "c)
            Select Case f(0)
                Case "config"
                    Unhex(f(2)).CopyTo(Config, Convert.ToInt32(f(1), 16))
                Case "slot"
                    Dim s As List(Of Byte) = Slots(CInt(f(1)))
                    If s Is Nothing Then s = New List(Of Byte) : Slots(CInt(f(1))) = s
                    s.AddRange(Unhex(f(3)))
                Case "flash"
                    Flash(Convert.ToInt32(f(1), 16)) = Unhex(f(2))
                Case "state"
                    State(f(1)) = f(2)
            End Select
        Next
        For i As Integer = 1 To 6
            If Slots(i) Is Nothing Then Slots(i) = New List(Of Byte)
        Next
    End Sub

    Sub SaveMemory()
        Dim s As New Text.StringBuilder
        s.Append("model " & Model & vbLf)
        For a As Integer = 0 To 1023 Step 32
            s.Append("config " & a.ToString("X4") & " " & HexOf(Config.Skip(a).Take(32)) & vbLf)
        Next
        For i As Integer = 1 To 6
            For off As Integer = 0 To Slots(i).Count - 1 Step 32
                s.Append("slot " & i & " " & off.ToString("X6") & " " & HexOf(Slots(i).Skip(off).Take(32)) & vbLf)
            Next
        Next
        For Each blk As KeyValuePair(Of Integer, Byte()) In Flash
            s.Append("flash " & blk.Key.ToString("X6") & " " & HexOf(blk.Value) & vbLf)
        Next
        For Each kv As KeyValuePair(Of String, String) In State
            s.Append("state " & kv.Key & " " & kv.Value & vbLf)
        Next
        IO.File.WriteAllText(MemFile, s.ToString())
    End Sub

    Sub PutText(ByVal addr As Integer, ByVal value As String, ByVal size As Integer)
        Dim b() As Byte = Text.Encoding.GetEncoding(28591).GetBytes(Left(value, size).PadRight(size))
        b.CopyTo(Config, addr)
    End Sub

    Sub PutValue(ByVal addr As Integer, ByVal value As Long, ByVal size As Integer)
        For i As Integer = 0 To size - 1
            Config(addr + i) = CByte((value >> (8 * i)) And 255)
        Next
    End Sub

    ''' <summary>
    ''' A new radio: a valid configuration image for the model, empty message slots, no flash
    ''' written, application running.
    ''' </summary>
    Sub MakeDefaults()
        Dim rib As Boolean = Model.StartsWith("RIB")
        For i As Integer = 1 To 6
            Slots(i) = New List(Of Byte)
        Next
        State("boot") = "0"
        State("bootrev") = "17"
        State("fwrev") = If(Dmr, "4717", "4605")
        State("mode") = "00" : State("tx") = "0" : State("select") = "00" : State("live") = "00"
        ' Alignment bytes (&H340-&H35F) mid-range, their factory copies (+&H20) the same.
        For a As Integer = &H340 To &H35F
            Config(a) = CByte(&H78 + (a And 15))
            Config(a + &H20) = Config(a)
        Next
        If Dmr Then
            PutValue(&H0, 9, 1)                 'frequency id: first entry of the UHF table
            PutValue(&H1, 4, 1)                 'band: UHF table
            PutValue(&H8, 5, 1)                 'minimum relay time
            PutValue(&H9, 50, 1)                'speaker volume
            PutValue(&HC, -100, 2)              'carrier sense threshold
            PutValue(&H10, 1000, 2)
            PutValue(&H12, 1150, 2)
            PutValue(&H14, 450000000, 4)        'UHF low, high; VHF low, high; UHF, VHF align
            PutValue(&H18, 470000000, 4)
            PutValue(&H1C, 136000000, 4)
            PutValue(&H20, 174000000, 4)
            PutValue(&H24, 460000000, 4)
            PutValue(&H28, 155000000, 4)
            PutText(&H2C, If(rib, "RB70000001", "LM70000001"), 10)
            PutText(&H36, "STAND-IN RADIO", 35)
            PutText(&H59, "24", 2)
            PutText(&H5B, "15", 2)
            PutText(&H5D, "", 9)
            PutText(&H66, "dsPIC33FJ256GP710", 17)
            PutValue(&H77, If(rib, 1, 0), 1)
            ' Channels: 0 live, 1 sense closed, 2 sense opened, 3-6 messages 1-4.
            For n As Integer = 0 To 6
                Dim c As Integer = &H7E + 26 * n
                PutValue(c, {1, 0, 0, 1, 3, 2, 4}(n), 2)        'squelch mode
                PutValue(c + 2, 1 + n, 2)                       'colour code
                PutValue(c + 4, 1, 2)                           'replays
                PutValue(c + 6, 2, 2)                           'replay delay
                PutValue(c + 8, 101 + n, 4)                     'unit id
                PutValue(c + 12, {&HFFFFFF, 0, 0, 201, 202, 0, 0}(n), 4)   'group id
                PutValue(c + 16, 1, 2)                          'pre-announce tone time
                PutValue(c + 18, 50, 2)                         'level
                PutValue(c + 20, 2, 2)                          'frequency
                PutValue(c + 22, n And 1, 1)                    'relay
            Next
            PutText(&H134, "DB00000001", 10)
        Else
            PutValue(&H5, 0, 1)                 'weather channel
            PutValue(&H7, 32, 1)                'power strobe active delay, off time
            PutValue(&H8, 64, 1)
            PutValue(&H9, 10, 1)                'inband decode reset time
            PutValue(&HC, 64, 1)                'weather alert time-out
            PutValue(&HD, 5, 1)                 'minimum relay time
            PutValue(&HE, 128, 1)               'volume, beep volume
            PutValue(&HF, 128, 1)
            PutValue(&H10, 2, 1)                'record/play delay, repeats
            PutValue(&H11, 1, 1)
            PutValue(&H21, 9, 1)                'channel: table frequency 0009 (BCD), UHF
            PutValue(&H28, &H10, 1)
            PutText(&H98, "STAND-IN RADIO", 15)
            PutText(&HBB, "", 9)
            PutValue(&HD2, 3, 1)
            PutText(&HE0, "C000001", 7)
            PutText(&HEA, "P000001", 7)
            PutText(&H384, If(rib, "RIB600A", "LM600AA"), 7)
            PutText(&H38B, If(rib, "RB60000001", "LM60000001"), 10)
            PutValue(&H38F, 45000, 2)           'limits in 10 kHz: UHF low, high, align
            PutValue(&H391, 47000, 2)
            PutValue(&H393, 46000, 2)
            PutValue(&H395, 13600, 2)           'VHF low, high, align
            PutValue(&H397, 17400, 2)
            PutValue(&H399, 15500, 2)
            PutText(&H39B, "2415", 4)
        End If
    End Sub

#End Region

End Module
