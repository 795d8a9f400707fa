Imports LM_PCPS

''' <summary>
''' Upgrade of the DMR board's firmware and the rules it rests on: the file's header,
''' the reading of its Intel HEX records and the check of each block the radio returns.
''' </summary>
Public Class FirmwareTests

    ''' <summary>
    ''' Runs act while a timer answers the HEX file dialog (Open on hexFile, Cancel when Nothing)
    ''' and closes every message box; returns the boxes as "caption|text".
    ''' </summary>
    Private Shared Function Answer(act As Action, hexFile As String) As List(Of String)
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 100}
        f.Show()
        open_HEXFileDialog.FileName = hexFile
        AddHandler t.Tick, Sub()
                               Dim fm As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If fm Is Nothing Then Return
                               Dim txt = fm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               If txt IsNot Nothing Then seen.Add(fm.Text & "|" & txt.GetValue(fm)) : fm.Close() : Return
                               fm.Controls.OfType(Of Button)().First(Function(b) b.Text = If(hexFile Is Nothing, "Cancel", "Open")).PerformClick()
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Writes a firmware file: the two header lines, then each record body (hex without ":" and
    ''' checksum) as an Intel HEX line, then the end record.
    ''' </summary>
    Private Shared Function HexFile(radio As String, version As String, ParamArray records() As String) As String
        Dim path = IO.Path.GetTempFileName()
        Dim lines As New List(Of String) From {"RADIOTYPE=" & radio, version}
        For Each rec In records
            Dim sum = 0
            For i = 1 To Len(rec) Step 2
                sum += CInt("&H" & Mid(rec, i, 2))
            Next
            lines.Add(":" & rec & Right(Conversion.Hex(256 - (sum And 255)), 2))
        Next
        lines.Add(":00000001FF")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>
    ''' No radio on the line: the routine reads the file, then fails to enter the boot loader.
    ''' </summary>
    Private Shared Function UpgradeWithoutRadio(path As String) As List(Of String)
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        If f.SerialPort1.IsOpen Then f.SerialPort1.Close()
        CurrComPort = 0
        Return Answer(Sub() UpgradeDsPIC33F(path), path)
    End Function

    ''' <summary>
    ''' From the program's start: a stand-in LM-700 on port 61 is found by the detection and
    ''' identified as a read does; then Radio > Upgrade DMR Firmware, the dialog answered with
    ''' hexFile (Cancel when Nothing). Returns the message boxes; the radio's memory file is left.
    ''' </summary>
    Private Shared Function UpgradeFromMenu(hexFile As String, ByRef memFile As String) As List(Of String)
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        f.DisableMenusNoComm()
        memFile = IO.Path.GetTempFileName()
        IO.File.Delete(memFile)
        Try
            Using radio As New StandInRadio("LM-700", 61, "", memFile)
                ' What frmMain_Load starts; a detection still running from the start may find the
                ' radio first, so the new one must have reset CurrComPort before the wait.
                CurrComPort = 0
                f.StartThread()
                Dim until As Date = Now.AddSeconds(15)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(100)
                Loop Until f._menuRadio_0.Enabled And CurrComPort = 61 Or Now > until
                Assert.True(ListenForModel(0, ModelName, 0, MemMapId), Echo & "|" & CurrComPort)
                Assert.True(f.ModelProperties())
                Return Answer(Sub() f.tsmDMR_Firmware.PerformClick(), hexFile)
            End Using
        Finally
            f.DisableMenusNoComm()
        End Try
    End Function

    ''' <summary>
    ''' The stand-in's flash as its memory file holds it: 3072-byte blocks by word address.
    ''' </summary>
    Private Shared Function Flash(memFile As String) As Dictionary(Of Integer, Byte())
        Dim blocks As New Dictionary(Of Integer, Byte())
        For Each line In IO.File.ReadAllLines(memFile).Where(Function(l) l.StartsWith("flash "))
            Dim f() As String = line.Split(" "c)
            blocks(CInt("&H" & f(1))) = Enumerable.Range(0, f(2).Length \ 2).Select(Function(i) CByte("&H" & f(2).Substring(2 * i, 2))).ToArray()
        Next
        Return blocks
    End Function

    <Fact>
    Public Sub DmrFirmwareItemFlashesTheFileIntoTheRadio()
        Dim mem As String = Nothing
        Dim boxes = UpgradeFromMenu(HexFile("RLMVHFUHF_DMR", "V7.17", "020000040000", "0880000000010203040506FF", "0400000010111213"), mem)
        Dim blocks = Flash(mem)
        Assert.Equal("Radio Programming Successful!|The firmware was programmed and verified.", boxes.Last())
        Assert.Equal(New Byte() {0, 1, 2, 4, 5, 6, &HFF, &H10, &H11, &H12, &HFF}, blocks(&H4000).Take(7).Concat(blocks(0).Take(4)).ToArray())
        Assert.True(blocks.Where(Function(b) b.Key <> 0 And b.Key <> &H4000).All(Function(b) b.Value.All(Function(x) x = &HFF)))
    End Sub

    <Fact>
    Public Sub FileForAnotherRadioIsRefused()
        Dim mem As String = Nothing
        Dim boxes = UpgradeFromMenu(HexFile("RQX411RDA_DMR", "V7.17", "020000040000"), mem)
        Assert.Equal({"Cannot Upgrade Firmware!|Cannot Upgrade Firmware!, wrong radio type or older hardware version"}, boxes)
        Assert.Empty(Flash(mem))
    End Sub

    <Fact>
    Public Sub CancelOnTheFileDialogDoesNothing()
        Dim mem As String = Nothing
        Assert.Empty(UpgradeFromMenu(Nothing, mem))
        Assert.Empty(Flash(mem))
    End Sub

    <Theory>
    <InlineData(47, "rlmvhfuhf_dmr", "Error Upgrading Firmware!|The firmware did not verify.")>
    <InlineData(46, "RLMVHFUHF_DMR", "Cannot Upgrade Firmware!|Cannot Upgrade Firmware!, wrong radio type or older hardware version")>
    Public Sub HeaderMustNameTheDmrBoardOfADmrRadio(type As Byte, radio As String, last As String)
        RadioType = type
        Assert.Equal(last, UpgradeWithoutRadio(HexFile(radio, "V7.17", "020000040000")).Last())
    End Sub

    <Fact>
    Public Sub HexWordsOfFourBytesKeepThreeAtHalfTheByteAddress()
        RadioType = RLMVHFUHF_DMR
        UpgradeWithoutRadio(HexFile("RLMVHFUHF_DMR", "V7.16",
            "0880000000010203040506FF",           ' byte 8000 -> words 4000 and 4002
            "020000040001", "04000000A0A1A2A3",   ' upper 0001: byte 10000 -> word 8000
            "0200000401F0", "04000000B0B1B2B3",   ' 01F0 and above are not program memory
            "02000004000A", "04600000C0C1C2C3"))  ' word 53000 is past the end of a V.16 image
        Assert.Equal(New Byte() {0, 1, 2, 4, 5, 6, &HA0, &HA1, &HA2, &HFF, &HFF, &HFF, &HFF},
            {DMR_Srec_image(&H4000, 0), DMR_Srec_image(&H4000, 1), DMR_Srec_image(&H4000, 2),
             DMR_Srec_image(&H4002, 0), DMR_Srec_image(&H4002, 1), DMR_Srec_image(&H4002, 2),
             DMR_Srec_image(&H8000, 0), DMR_Srec_image(&H8000, 1), DMR_Srec_image(&H8000, 2),
             DMR_Srec_image(&H4000, 3), DMR_Srec_image(&H4001, 0), DMR_Srec_image(248, 0), DMR_Srec_image(&H53000, 0)})
    End Sub

    <Fact>
    Public Sub BlockWhoseSumDisagreesIsSentTwiceThenTheUpgradeFails()
        ' A boot loader answering 0000 to every block, on the pty that socat joins to COM62.
        Dim socat = Process.Start("socat", "pty,raw,echo=0,link=COM62 pty,raw,echo=0,link=loader62")
        While Not IO.File.Exists("loader62")
            Threading.Thread.Sleep(50)
        End While
        Dim line As New IO.FileStream("loader62", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim reply As New IO.FileStream("loader62", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim blocks = 0
        Dim send = Sub(s As String)
                       reply.Write(Text.Encoding.ASCII.GetBytes(s), 0, Len(s))
                       reply.Flush()
                   End Sub
        Dim loader As New Threading.Thread(
            Sub()
                Try
                    Do
                        Select Case line.ReadByte()
                            Case AscW("?") : send("!!")
                            Case AscW("*") : send(If(ChrW(line.ReadByte()) & ChrW(line.ReadByte()) = "06", "4717", "BOOT") & vbCrLf)
                            Case 3
                                For i = 1 To 3075 : line.ReadByte() : Next
                                blocks += 1
                                send(Chr(0) & Chr(0))
                            Case AscW("9") : send("OK" & vbCrLf)
                        End Select
                    Loop
                Catch ex As IO.IOException
                End Try
            End Sub) With {.IsBackground = True}
        loader.Start()
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        Threading.Thread.Sleep(200) ' the detection the start runs resets CurrComPort first
        If f.SerialPort1.IsOpen Then f.SerialPort1.Close()
        CurrComPort = 62
        RadioType = RLMVHFUHF_DMR
        Dim path = HexFile("RLMVHFUHF_DMR", "V7.17", "020000040000")
        Try
            Assert.Equal({"LMPCPS|Echo returned  0000 , CRC16 my calc:0400", "LMPCPS|Echo returned  0000 , CRC16 my calc:0400",
                          "LMPCPS|The flash failed to verify 2 times for location 1000", "LMPCPS|Please dis-connect and re-connect power to the radio",
                          "Error Upgrading Firmware!|The firmware did not verify."}, Answer(Sub() UpgradeDsPIC33F(path), path))
            Assert.Equal(2, blocks)
        Finally
            f.SerialPort1.Close()
            Process.Start("kill", CStr(socat.Id)).WaitForExit()
            f.DisableMenusNoComm()
        End Try
    End Sub

End Class
