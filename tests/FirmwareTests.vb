Imports LM_PCPS

''' <summary>
''' Upgrade of the DMR board's firmware (issue 6) and the rules it rests on: the file's header,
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
                               For Each fm As Form In Application.OpenForms
                                   If fm Is f Then Continue For
                                   Dim txt = fm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   If txt IsNot Nothing Then seen.Add(fm.Text & "|" & txt.GetValue(fm)) : fm.Close() : Exit For
                                   For Each c As Control In fm.Controls
                                       If c.Text = If(hexFile Is Nothing, "Cancel", "Open") Then CType(c, Button).PerformClick() : Exit For
                                   Next
                               Next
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

    <Theory>
    <InlineData(47, "rlmvhfuhf_dmr", "Error Upgrading Firmware!|The firmware did not verify.")>
    <InlineData(46, "RLMVHFUHF_DMR", "Cannot Upgrade Firmware!|Cannot Upgrade Firmware!, wrong radio type or older hardware version")>
    Public Sub HeaderMustNameTheDmrBoardOfADmrRadio(type As Byte, radio As String, last As String)
        RadioType = type
        Assert.Equal(last, UpgradeWithoutRadio(HexFile(radio, "V7.17", "020000040000FA")).Last())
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

End Class
