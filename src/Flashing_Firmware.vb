' Parses a firmware image file, prepares it in memory and sends it in blocks over a serial link to
' a radio's bootloader. For S-record files, Process_srec fills Srec_image, Replace_CRC32 writes
' the entry address and four adjusted bytes so the CRC-32 of the image equals u32wantedcrc,
' ProcessFlash writes a hex listing, and Flash_it sends each 1024-byte block as a write or erase
' command ending in a CRC-32. Intel HEX files for the DMR radio type are parsed by UpgradeDsPIC33F
' into DMR_Srec_image and sent in binary blocks by WriteFlashDMR, checked by an additive checksum;
' WriteFlashNXDN sends NXDN_Srec_image the same way. The steps share module-level state such as
' LastRecord, r, buffer, Echo and bootRev, so they must run in that order and one at a time.
' Option Compare Text makes the string comparisons and InStr calls here case-insensitive.
Option Compare Text
Option Strict Off
''' <summary>
''' Fixed file numbers are shared between routines: 1 for the listing, 3 for crc32.bin, Newcrc32.bin
''' and sector_info.txt, and 33 for myDebug.txt. A routine must close a number before another
''' routine opens it.
''' </summary>
Module Flashing_Firmware
    Public sData As String
    ''' <summary>
    ''' Holds a whole file as a string with one character per byte. funcGetfile fills it and
    ''' Replace_CRC32 patches it in place; Flash_it and the erase helpers declare local byte arrays
    ''' of the same name that hide it.
    ''' </summary>
    Public buffer As String
    ''' <summary>
    ''' Untyped, so it holds an Object. It is the sector address of the command being built, and the
    ''' failure messages also read it.
    ''' </summary>
    Public address
    ''' <summary>
    ''' First image byte written to crc32.bin, listed by ProcessFlash and sent by Flash_it, so bytes
    ''' below it are never flashed by this path. Replace_CRC32 also writes this value into the image
    ''' as the entry address.
    ''' </summary>
    Public Start_of_App As Integer = &H8000
    ''' <summary>
    ''' Target CRC-32 as up to eight hex digits. Replace_CRC32 pads it to eight digits and adjusts
    ''' the image so the CRC of the bytes sent equals it.
    ''' </summary>
    Public u32wantedcrc As String = "00000001"
    ''' <summary>
    ''' Lookup table filled by CRC32Initialize; only entries 0 to 255 are used.
    ''' </summary>
    Public crc32Table(256) As Double
    ''' <summary>
    ''' Shift register of the bit-by-bit CRC. clk and clkrev step it, and callers set it to
    ''' &amp;HFFFFFFFF before and invert it after.
    ''' </summary>
    Public r As UInt32
    ''' <summary>
    ''' This is &amp;HEDB88320 shifted left one bit with bit 0 set. That lets one constant serve
    ''' both clk (XOR, then shift right) and clkrev (shift left, then XOR).
    ''' </summary>
    Public gf As UInt32 = &HDB710641UI
    Public OutFilename As String
    Public Filename As String
    ''' <summary>
    ''' Characters still to send by the chunked writers; they set it to 0 when done or when a chunk
    ''' is refused.
    ''' </summary>
    Public SerialPort1_Write_Length
    ''' <summary>
    ''' While True, the chunked writers also log each chunk to file 3. Flash_it keeps it True only
    ''' until the first write block has been sent.
    ''' </summary>
    Public print_debug As Boolean

    ''' <summary>
    ''' Loads an S-record file into Srec_image, then runs Replace_CRC32, ProcessFlash and Flash_it,
    ''' and returns Flash_it's result. The first two lines are skipped as a header. Only S2 lines
    ''' (24-bit address) and S3 lines (32-bit address) supply data; every other record type is
    ''' ignored. A bad line checksum shows a message, closes the file and returns False before
    ''' anything is sent. fwName must contain a dot, because Left throws when given a negative
    ''' length.
    ''' </summary>
    Public Function Process_srec(ByRef fwName As String) As Boolean
        Dim cnt1 As Integer
        Dim B As Byte
        Dim cnt3 As Integer
        Dim liner As Integer
        Dim cnt5 As Integer

        Dim RegOpenSave As New OpenFileDialog

        Dim srec_success As Boolean = False
        Dim datx As String
        Dim txt As String
        Dim ckbyte As Integer
        Dim cnt4 As Integer
        Dim nofbytes As Integer
        Dim srec_address As Integer
        Dim tadd As Integer
        Dim Rdata As Integer

        UpdateStatusBarText("Updating firmware", "Programming firmware...")

        ' Every byte of the first 128 KB starts as &HFF. Gaps between records and the padding
        ' after LastRecord therefore stay &HFF, and Flash_it sends all-&HFF blocks as erase
        ' commands.
        For cnt1 = 0 To 131072 - 1 : Srec_image(cnt1) = 255 : Next

        ' LastRecord ends as the highest address stored. Replace_CRC32, ProcessFlash and Flash_it
        ' all stop there.
        LastRecord = 0
        B = 0
        cnt3 = 0

        ' Keeps the path without its last extension; for example "fw\radio.s19" gives "fw\radio".
        OutFilename = Left(fwName, InStrRev(fwName, ".") - 1)
        ' Open file for input.

        Dim file As System.IO.StreamReader
        file = My.Computer.FileSystem.OpenTextFileReader(fwName)

        datx = file.ReadLine 'this is the filename
        datx = file.ReadLine 'this is the firmware version

        liner = 1
        ' Loop until the end of the file.
        Do While file.EndOfStream <> True

            datx = file.ReadLine 'this is SREC line
            ' Once LastRecord reaches 1048572, the remaining lines are still read but no longer
            ' parsed or counted.
            If LastRecord >= 1048572 Then Continue Do 'don't go past the end of flash
            liner = liner + 1
            ' S2 layout: characters 3-4 hold the byte count, 5-10 a three-byte address, then the
            ' data, then one checksum byte. The count covers the address, data and checksum, hence
            ' minus 4.
            If Mid(datx, 1, 2) = "S2" Then
                nofbytes = hex2num(Mid(datx, 3, 2)) - 4
                srec_address = hex2num(UCase(Mid(datx, 5, 6)))
                ' The checksum starts as the sum of the count byte and the three address bytes;
                ' the loop then adds each data byte.
                ckbyte = hex2num(Mid(datx, 3, 2)) + hex2num(Mid(datx, 5, 2))
                ckbyte = ckbyte + hex2num(Mid(datx, 7, 2))
                ckbyte = ckbyte + hex2num(Mid(datx, 9, 2))
                tadd = srec_address
                cnt4 = 0
                For cnt5 = 0 To nofbytes - 1
                    txt = Mid(datx, 11 + cnt4, 2)
                    Rdata = hex2num(txt)
                    ckbyte = ckbyte + Rdata
                    ' Bytes addressed outside Srec_image are dropped but still added to the
                    ' checksum, so such records pass verification.
                    If srec_address >= 0 AndAlso srec_address <= UBound(Srec_image) Then
                        Srec_image(srec_address) = hex2num(UCase(Mid(datx, 11 + cnt4, 2)))
                        If srec_address > LastRecord Then LastRecord = srec_address
                    End If
                    srec_address = srec_address + 1
                    cnt4 = cnt4 + 2
                Next cnt5
                ' cnt4 now points just past the data, at the record's checksum byte.
                txt = Mid(datx, 11 + cnt4, 2)
                Rdata = hex2num(txt)
                ' An S-record checksum is the ones' complement of the low byte of the sum, so sum
                ' plus checksum ends in &HFF and adding 1 gives 0 after masking. Example: a sum of
                ' &H3A4 with checksum &H5B gives &H400, and &H400 And 255 = 0.
                ckbyte = ckbyte + Rdata + 1
                ckbyte = ckbyte And 255
                If ckbyte <> 0 Then
                    MsgBox("Failed Checksum at line =" & Str(liner) & ". Address =0x" & Hex(tadd))
                    file.Close()
                    Exit Function
                End If
            ElseIf Mid(datx, 1, 2) = "S3" Then
                ' S3 has a four-byte address, so the count includes four address bytes and the
                ' checksum, hence minus 5. Data starts at character 13.
                nofbytes = hex2num(Mid(datx, 3, 2)) - 5
                srec_address = hex2num(UCase(Mid(datx, 5, 8)))
                ' Records above &H1FF00000 are skipped entirely, without a checksum test.
                If srec_address > &H1FF00000 Then Continue Do 'don't go past the end of flash

                ' Same checksum rule as S2, but over five header bytes: the count and four address
                ' bytes.
                ckbyte = hex2num(Mid(datx, 3, 2)) + hex2num(Mid(datx, 5, 2))
                ckbyte = ckbyte + hex2num(Mid(datx, 7, 2))
                ckbyte = ckbyte + hex2num(Mid(datx, 9, 2))
                ckbyte = ckbyte + hex2num(Mid(datx, 11, 2))
                tadd = srec_address
                cnt4 = 0
                For cnt5 = 0 To nofbytes - 1
                    txt = Mid(datx, 13 + cnt4, 2)
                    Rdata = hex2num(txt)
                    ckbyte = ckbyte + Rdata
                    If srec_address >= 0 AndAlso srec_address <= UBound(Srec_image) Then
                        Srec_image(srec_address) = hex2num(UCase(Mid(datx, 13 + cnt4, 2)))
                        If srec_address > LastRecord Then LastRecord = srec_address
                    End If
                    srec_address = srec_address + 1
                    cnt4 = cnt4 + 2
                Next cnt5
                txt = Mid(datx, 13 + cnt4, 2)
                Rdata = hex2num(txt)
                ckbyte = ckbyte + Rdata + 1
                ckbyte = ckbyte And 255

                If ckbyte <> 0 Then
                    MsgBox("Failed Checksum at line =" & Str(liner) & ". Address =0x" & Hex(tadd))
                    file.Close()
                    Exit Function
                End If
            End If

        Loop
        file.Close()

        ' The order matters. The CRC patch must reach Srec_image before the listing is written and
        ' before Flash_it reads blocks from it.
        Replace_CRC32()
        ProcessFlash()
        srec_success = Flash_it()

        Return srec_success
    End Function
    ''' <summary>
    ''' Writes the image from Start_of_App to LastRecord to crc32.bin and reloads it as the string
    ''' buffer. It then writes the entry address and target CRC near the end and alters four bytes
    ''' so the CRC-32 of the whole range becomes u32wantedcrc. Each change is repeated in
    ''' Srec_image, where buffer position p maps to image index Start_of_App + p - 1; for example,
    ''' position wpos - 4 maps to LastRecord - 11. The range must be at least 16 bytes long, or the
    ''' Mid$ assignments get a position below 1.
    ''' </summary>
    Public Sub Replace_CRC32()
        Dim cnt1 As Integer
        Dim B As Byte
        Dim cnt3 As Long
        Dim liner As Long
        Dim retval As Long
        Dim NewOutTile As String
        Dim wantedcrc As String

        Dim crc32a As Long
        Dim crc32b As Long
        Dim crc32c As Long
        Dim crc32d As Long

        Dim wpos As Integer

        NewOutTile = AppPath & "\crc32.bin"

        Call CRC32Initialize()
        Call CalcSrec_imageCrc32()

        ' Kill throws when the file does not exist; the empty Catch lets a first run continue.
        Try
            Kill(NewOutTile)

        Catch ex As Exception
        End Try
        ' Binary mode with Byte values writes one byte per image address, so the file is
        ' LastRecord - Start_of_App + 1 bytes long.
        FileOpen(3, NewOutTile, OpenMode.Binary)

        For cnt3 = Start_of_App To LastRecord
            B = Srec_image(cnt3)
            FilePut(3, B)
        Next
        FileClose(3)

        funcGetfile(NewOutTile)
        cnt1 = Len(buffer)
        'replace CRC32
        wpos = cnt1 - 7
        ' The target is padded to eight digits and stored high byte first; "00000001" gives 00 00
        ' 00 01.
        wantedcrc = Right("00000000" & u32wantedcrc, 8)
        Mid$(buffer, wpos - 4, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 1, 2))))
        Mid$(buffer, wpos - 3, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 3, 2))))
        Mid$(buffer, wpos - 2, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 5, 2))))
        Mid$(buffer, wpos - 1, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 7, 2))))

        ' LastRecord - 4 - 7 is LastRecord - 11, the image index that matches buffer position wpos
        ' - 4.
        Srec_image(LastRecord - 4 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 1, 2))))
        Srec_image(LastRecord - 3 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 3, 2))))
        Srec_image(LastRecord - 2 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 5, 2))))
        Srec_image(LastRecord - 1 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 7, 2))))

        'restore entry point address
        wantedcrc = Right("00000000" & Hex(Start_of_App), 8)
        ' Start_of_App is stored high byte first in the four bytes before the target CRC; &H8000
        ' gives 00 00 80 00.
        Mid$(buffer, wpos - 8, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 1, 2))))
        Mid$(buffer, wpos - 7, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 3, 2))))
        Mid$(buffer, wpos - 6, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 5, 2))))
        Mid$(buffer, wpos - 5, 1) = Chr(hex2decimal(CStr(Mid(wantedcrc, 7, 2))))

        Srec_image(LastRecord - 8 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 1, 2))))
        Srec_image(LastRecord - 7 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 3, 2))))
        Srec_image(LastRecord - 6 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 5, 2))))
        Srec_image(LastRecord - 5 - 7) = CByte(hex2decimal(CStr(Mid(wantedcrc, 7, 2))))

        ' Runs the standard CRC-32 bit by bit over the whole buffer: start &HFFFFFFFF, invert at
        ' the end. This includes the four bytes about to change.
        r = 4294967295
        Call crcupdate(buffer, cnt1)

        r = Not r
        ' r now holds the XOR difference between the wanted CRC and the CRC obtained.
        r = r Xor hex2decimal(CStr(Right("00000000" & u32wantedcrc, 8)))

        ' cnt1 - (wpos - 1) is 8 bytes, so 64 reverse steps carry the difference back from the end
        ' of the buffer to the first adjusted byte. The register changes only by XOR and shifts,
        ' so XORing that result into those four bytes changes the final CRC by exactly the
        ' difference.
        For liner = 1 To (cnt1 - (wpos - 1)) * 8
            clkrev()
        Next
        ' The low byte of the difference goes to wpos and the high byte to wpos+3. This matches
        ' crcupdate, which feeds each byte least significant bit first.
        wantedcrc = Right("00000000" & Hex(r), 8)


        'wantedcrc
        crc32d = CInt("&h" & Mid(wantedcrc, 7, 2)) Xor Asc(Mid(buffer, wpos + 0, 1))
        crc32c = CInt("&h" & Mid(wantedcrc, 5, 2)) Xor Asc(Mid(buffer, wpos + 1, 1))
        crc32b = CInt("&h" & Mid(wantedcrc, 3, 2)) Xor Asc(Mid(buffer, wpos + 2, 1))
        crc32a = CInt("&h" & Mid(wantedcrc, 1, 2)) Xor Asc(Mid(buffer, wpos + 3, 1))

        ' From here on, the four bytes hold their final values. Srec_image gets the same bytes
        ' next, so the flashed image matches the file.
        Mid$(buffer, wpos + 0, 1) = Chr(crc32d)
        Mid$(buffer, wpos + 1, 1) = Chr(crc32c)
        Mid$(buffer, wpos + 2, 1) = Chr(crc32b)
        Mid$(buffer, wpos + 3, 1) = Chr(crc32a)

        wantedcrc = Right("00 " & Hex(crc32a), 2) & Right("00 " & Hex(crc32b), 2) & Right("00 " & Hex(crc32c), 2) & Right("00 " & Hex(crc32d), 2)

        ' LastRecord + 0 - 7 is the image index that matches buffer position wpos.
        Srec_image(LastRecord + 0 - 7) = crc32d
        Srec_image(LastRecord + 1 - 7) = crc32c
        Srec_image(LastRecord + 2 - 7) = crc32b
        Srec_image(LastRecord + 3 - 7) = crc32a

        Dim NewOutFile As String
        NewOutFile = AppPath & "\Newcrc32.bin"
        Try
            Kill(NewOutFile)

        Catch ex As Exception
        End Try
        FileOpen(3, NewOutFile, OpenMode.Binary)
        ' Passing False writes the string without a length prefix, so Newcrc32.bin has the same
        ' layout as crc32.bin.
        FilePut(3, buffer, , False)
        FileClose(3)

        ' Reloads from disk so the check runs over what was written. For a correct patch,
        ' GetBufferCrc32 then leaves u32wantedcrc in crc32Result.
        funcGetfile(NewOutFile)

        Call CRC32Initialize()
        Call GetBufferCrc32()

        retval = crc32Result
    End Sub

    ''' <summary>
    ''' Builds the table for the reflected CRC-32 with polynomial &amp;HEDB88320. Entry n is n after
    ''' eight steps of shifting right, XORing the polynomial whenever the bit shifted out was 1. It
    ''' must run before CalcSrec_imageCrc32 or GetBufferCrc32.
    ''' </summary>
    Public Sub CRC32Initialize()
        Dim crc0 As Long
        Dim x3 As Long
        Dim cnt8 As Integer
        Dim cnt2 As Integer
        x3 = &HEDB88320

        ' ReDim discards the old contents, so each call rebuilds the table from scratch.
        ReDim crc32Table(256)

        For cnt8 = 0 To 255
            crc0 = cnt8
            For cnt2 = 8 To 1 Step -1
                If (crc0 And &H1) Then
                    ' Clearing bit 0 before \ 2 keeps the division exact, and And &H7FFFFFFF
                    ' clears any sign bit. Together they give an unsigned shift right by one on a
                    ' signed Long.
                    crc0 = ((crc0 And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    crc0 = crc0 Xor x3
                Else
                    crc0 = ((crc0 And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                End If
            Next
            crc32Table(cnt8) = crc0
        Next cnt8
    End Sub

    ''' <summary>
    ''' Table-driven CRC-32 over Srec_image from index 0 to LastRecord, one table lookup per byte,
    ''' with the result left in crc32Result. It starts at index 0, not at Start_of_App.
    ''' </summary>
    Public Sub CalcSrec_imageCrc32()
        Dim i As Long
        Dim tableIndex As Long
        crc32Result = &HFFFFFFFF
        For i = 0 To LastRecord
            ' The index is the low byte of the register XOR the next byte. The register is then
            ' shifted right eight bits and XORed with that table entry.
            tableIndex = CLng(crc32Result And &HFF&) Xor Srec_image(i)
            crc32Result = ((crc32Result And &HFFFFFF00) \ 256) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(CInt(tableIndex))
        Next i
        crc32Result = Not (crc32Result)
    End Sub
    ''' <summary>
    ''' Reads a whole file in binary mode into the module-level buffer, one character per byte, and
    ''' returns True. Any exception returns False; if the open fails, buffer keeps its previous
    ''' content. FreeFile picks a number unused at that moment, so it does not clash with the fixed
    ''' numbers used elsewhere.
    ''' </summary>
    Public Function funcGetfile(ByVal sFile As String) As Boolean
        Dim hFile As Short
        hFile = FreeFile()
        Try
            FileOpen(hFile, sFile, OpenMode.Binary)
            ' Sizing the string to LOF first makes FileGet read exactly the file's length.
            buffer = New String(" ", LOF(hFile))
            FileGet(hFile, buffer)
            FileClose(hFile)
            Return True
        Catch ex As Exception
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Converts hex text one digit at a time as ret = ret * 16 + digit; "8A" gives 8 * 16 + 10 =
    ''' 138. Under Option Compare Text the InStr lookup ignores case, so "8a" gives the same. Any
    ''' other character returns -9999, and an empty string returns 0. The accumulator is an Integer,
    ''' so values above &amp;H7FFFFFFF overflow.
    ''' </summary>
    Public Function hex2decimal(ByRef hex As String) As Double
        Dim ret, i As Integer
        Dim temp As Integer
        ret = 0
        For i = 1 To Len(hex)
            temp = InStr("0123456789ABCDEF", Mid(hex, i, 1))
            If temp Then
                ret = ret * 16 + (temp - 1)
            Else
                ret = -9999
                Exit For
            End If
        Next i
        Return ret
    End Function
    ''' <summary>
    ''' Feeds len characters of pbuf, starting at position 1, into r through clk: eight bits per
    ''' character, least significant bit first. len must not exceed Len(pbuf), because Asc of the
    ''' empty string past the end throws. A len of 0 leaves r unchanged.
    ''' </summary>
    Public Sub crcupdate(ByVal pbuf As String, ByVal len As Integer)
        Dim i As Integer
        Dim cnt As Integer
        Dim xlen As Integer
        cnt = 1
        Do Until len = 0
            xlen = Asc(Mid$(pbuf, cnt, 1))
            cnt = cnt + 1
            For i = 0 To 7
                clk(xlen And &H1)
                ' Unsigned shift right by one, done the same way as in CRC32Initialize.
                xlen = ((xlen And &HFFFFFFFEL) \ 2) And &H7FFFFFFF
            Next

            len = len - 1
        Loop
    End Sub

    ''' <summary>
    ''' One bit step of the reflected CRC-32, where i must be 0 or 1. XORing gf clears bit 0, and
    ''' setting bit 31 afterwards restores the top bit of &amp;HEDB88320, so the net effect is (r
    ''' &gt;&gt; 1) XOR &amp;HEDB88320 when bit 0 was 1. Example: r = 1, clk(0) gives
    ''' &amp;HEDB88320.
    ''' </summary>
    Public Sub clk(ByVal i As UInt32)
        r = r Xor i
        If (1 And r) Then
            r = r Xor gf
            r = ((r And &HFFFFFFFE) \ 2) And &H7FFFFFFF
            r = r Or &H80000000L
        Else
            r = ((r And &HFFFFFFFE) \ 2) And &H7FFFFFFF
        End If
    End Sub
    ''' <summary>
    ''' Undoes one clk step taken with input bit 0. After clk, bit 31 is set only when the
    ''' polynomial was XORed in, because a plain shift right leaves it clear. A set bit means: clear
    ''' it, shift left, then XOR gf. Example: &amp;HEDB88320 gives &amp;H6DB88320, then
    ''' &amp;HDB710640, then XOR gf gives 1.
    ''' </summary>
    Public Sub clkrev()
        If (r And &H80000000L) = &H80000000L Then
            r = r And &H7FFFFFFF
            r = CLng(r) * 2
            r = r Xor gf
        Else
            r = CLng(r) * 2
        End If
    End Sub
    ''' <summary>
    ''' Same table-driven CRC-32 as CalcSrec_imageCrc32, but over every character of buffer, using
    ''' Asc of each character as its byte value. The result is left in crc32Result.
    ''' </summary>
    Public Sub GetBufferCrc32()
        Dim i As Long
        Dim tableIndex As Long

        crc32Result = &HFFFFFFFF
        For i = 1 To Len(buffer)
            tableIndex = CLng(crc32Result And &HFF&) Xor Asc(Mid(buffer, i, 1))
            crc32Result = ((crc32Result And &HFFFFFF00) \ 256) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(CInt(tableIndex))
        Next i
        crc32Result = Not (crc32Result)
    End Sub
    ''' <summary>
    ''' Writes a text listing of Srec_image from Start_of_App to LastRecord to Srec_image.txt. Each
    ''' line starts with a five-digit hex address, followed by 16 bytes as two hex digits each, with
    ''' a space after every fourth byte; with &amp;H8000 the first line starts "08000 ". It runs
    ''' after Replace_CRC32, so the listing shows the patched bytes. If the file cannot be opened,
    ''' it shows a message and returns.
    ''' </summary>
    Public Sub ProcessFlash()
        Dim cnt3 As Integer
        Dim NewOutTile As String
        'Write out the file
        NewOutTile = AppPath & "\Srec_image.txt"
        Try
            FileOpen(1, NewOutTile, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not access " & NewOutTile & " " & ex.Message)
            FileClose(1)
            Exit Sub
        End Try

        cnt3 = 0
        For linecounter As Integer = Start_of_App To LastRecord
            ' cnt3 counts the bytes on the current line, 0 to 15. The address is printed only at
            ' the start of a line; Right keeps its low five hex digits.
            If cnt3 = 0 Then
                Print(1, Right("00000" & Hex(linecounter), 5) & " ")
            End If
            Print(1, Right("00" & Hex(Srec_image(linecounter)), 2))
            If (cnt3 + 1) Mod 4 = 0 Then Print(1, " ")
            If (cnt3 = 15) Then
                Print(1, vbCrLf)
                cnt3 = 0
            Else
                cnt3 = cnt3 + 1
            End If
        Next

        FileClose(1)
    End Sub
    ''' <summary>
    ''' Same as crcupdate, but reads from a byte array starting at index 0. len must not exceed the
    ''' array length.
    ''' </summary>
    Public Sub crcupdate_array(ByVal pbuf() As Byte, ByVal len As Integer)
        Dim i As Integer
        Dim cnt As Integer
        Dim xlen As Integer

        cnt = 0
        Do Until len = 0
            xlen = pbuf(cnt)
            cnt = cnt + 1
            For i = 0 To 7
                clk(xlen And &H1)
                xlen = ((xlen And &HFFFFFFFEL) \ 2) And &H7FFFFFFF
            Next

            len = len - 1
        Loop
    End Sub
    ''' <summary>
    ''' Builds and sends one erase command for the fixed sector &amp;H10400 and reports the reply.
    ''' The command text is "3", then the first six of eight hex address digits, then the CRC-32 of
    ''' those seven characters as eight hex digits. For &amp;H10400, "00010400" becomes "000104", so
    ''' the low address byte is not sent. Only a reply of exactly "31" counts as success.
    ''' </summary>
    Public Sub test_erase_command()
        Dim buffer(14) As Byte
        Dim Sbuffer As String
        Dim word1 As String
        Dim tword1 As String
        Dim tword2 As String
        Dim tword3 As String

        address = &H10400
        word1 = Right("00000000" & Hex(address), 8)
        tword1 = Mid(word1, 1, 2)
        tword2 = Mid(word1, 3, 2)
        tword3 = Mid(word1, 5, 2)
        ' Under Option Strict Off, Asc(3) converts 3 to the text "3". Byte 0 is therefore the
        ' character code of "3", and the CRC covers the same characters as Sbuffer.
        buffer(0) = Asc(3)
        buffer(1) = Asc(Mid(word1, 1, 1))
        buffer(2) = Asc(Mid(word1, 2, 1))
        buffer(3) = Asc(Mid(word1, 3, 1))
        buffer(4) = Asc(Mid(word1, 4, 1))
        buffer(5) = Asc(Mid(word1, 5, 1))
        buffer(6) = Asc(Mid(word1, 6, 1))
        Sbuffer = "3" & (Left(word1, 6))

        r = 4294967295
        ' The CRC covers bytes 0 to 6, the same seven characters that start Sbuffer; its hex
        ' digits are appended after them.
        crcupdate_array(buffer, 7)
        r = Not r
        word1 = Right("00000000" & Hex(r), 8)
        Sbuffer = Sbuffer & word1

        SendChar(Sbuffer, 2, 1, Echo)
        If (Echo <> "31") Then
            MsgBox("Failed to erase sector 0x" & Right("00000000" & Hex(address), 8))
        Else
            MsgBox("Success in erasing sector 0x" & Right("00000000" & Hex(address), 8))
        End If
    End Sub
    ''' <summary>
    ''' Sends Srec_image to the bootloader in 1024-byte blocks, from Start_of_App through the block
    ''' containing LastRecord, after first erasing the sector at &amp;H1FC00. A block with any byte
    ''' other than &amp;HFF is sent as a write command; an all-&amp;HFF block is sent as an erase
    ''' command. Each command and reply is logged to myDebug.txt. It returns True only if every
    ''' block is acknowledged and the reply to the final "4" command contains "1". If that final
    ''' reply lacks "1", it erases &amp;H1FC00 again and returns False.
    ''' </summary>
    Public Function Flash_it() As Boolean
        Dim wordx As String
        Dim tword As String
        Dim tword1 As String
        Dim tword2 As String
        Dim tword3 As String

        Dim Status As Integer
        Dim data As Integer
        ' This local array hides the module-level string. Byte 0 is the command character, bytes
        ' 1-6 the address digits, and bytes 7-2054 two hex characters per data byte.
        Dim buffer(2056) As Byte
        Dim Sbuffer As String
        Dim word1 As String
        Dim learexcnt As Integer
        Dim status2 As Boolean
        Dim failureCnt As Integer
        Dim i As Integer

        failureCnt = 0
        status2 = False
        erase_deadbeef_command()


        ' File 3 is opened here and written by SerialPort1_Write1 while print_debug is True.
        Filename = AppPath & "\sector_info.txt"

        Try
            FileOpen(3, Filename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & Filename)
        End Try

        ' This local variable hides the module field that Process_srec sets.
        Dim OutFilename As String
        OutFilename = AppPath & "\myDebug"
        OutFilename = OutFilename & ".txt"

        Try
            FileOpen(33, OutFilename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & OutFilename)
        End Try
        print_debug = True
        ' Each block also sends up to 1023 bytes past LastRecord, which Process_srec preset to
        ' &HFF. Example: with LastRecord at &H8A10, blocks go at &H8000, &H8400 and &H8800, and
        ' the last one covers &H8800 to &H8BFF.
        For sectorAddress As Integer = Start_of_App To LastRecord Step 1024
            address = sectorAddress
            Status = 0
            wordx = ""
            ' Builds wordx (2048 hex characters) and puts the character codes of the same
            ' characters into buffer(7) onward; a data byte of &H0A gives "0A" in both.
            For i = 0 To 1023
                data = Srec_image(address + i)
                word1 = Right("00" & Hex(data), 2)
                wordx = wordx & word1
                buffer(i * 2 + 7) = Asc(Mid(word1, 1, 1))
                buffer(i * 2 + 8) = Asc(Mid(word1, 2, 1))
                ' Status 1 marks that the block is not all &HFF.
                If Srec_image(address + i) <> &HFF Then Status = 1
            Next i
            learexcnt = Len(wordx)
            sData = ""

            ' we know it is not a total erase sector
            If (Status = 1) Then
                ' create the command
                tword = "write"
                ' Only the first six hex digits of the address are sent. Nothing is lost, because
                ' starting at &H8000 in steps of 1024 every block address has a low byte of 0.
                word1 = Right("00000000" & Hex(address), 8)
                tword1 = Mid(word1, 1, 2)
                tword2 = Mid(word1, 3, 2)
                tword3 = Mid(word1, 5, 2)
                buffer(0) = Asc(2)
                buffer(1) = Asc(Mid(word1, 1, 1))
                buffer(2) = Asc(Mid(word1, 2, 1))
                buffer(3) = Asc(Mid(word1, 3, 1))
                buffer(4) = Asc(Mid(word1, 4, 1))
                buffer(5) = Asc(Mid(word1, 5, 1))
                buffer(6) = Asc(Mid(word1, 6, 1))
                ' The command text is "2", six address digits and 2048 data digits. The CRC of
                ' these 2055 characters is appended as eight hex digits, making 2063 characters.
                Sbuffer = "2" & (Left(word1, 6)) & wordx

                r = 4294967295

                ' A length of 2055 covers buffer(0) to buffer(2054), exactly the characters of
                ' Sbuffer before the CRC.
                crcupdate_array(buffer, 2055)
                r = Not r
                word1 = Right("00000000" & Hex(r), 8)
                Sbuffer = Sbuffer & word1

                'print command and response
                Print(33, tword & "  " & Sbuffer & vbCrLf)

                ' The 2063 characters go out as 128 chunks of 16 and one chunk of 15. The last
                ' reply is left in Echo for the check below.
                SerialPort1_Write1(Sbuffer)
                ' Progress is the block address as a percentage of LastRecord. Since address never
                ' exceeds LastRecord, the value stays at or below 100.
                frmMain.ProgressBar1.Value = Int((address / LastRecord) * 100)
                frmMain.ProgressBar1.Refresh()
                ' Closing file 3 and clearing print_debug after the first write block limits
                ' sector_info.txt to that block's chunks.
                If print_debug = True Then
                    FileClose(3)
                End If

                print_debug = False
            Else
                ' create the command
                tword = "erase"
                word1 = Right("00000000" & Hex(address), 8)
                tword1 = Mid(word1, 1, 2)
                tword2 = Mid(word1, 3, 2)
                tword3 = Mid(word1, 5, 2)
                buffer(0) = Asc(3)
                buffer(1) = Asc(Mid(word1, 1, 1))
                buffer(2) = Asc(Mid(word1, 2, 1))
                buffer(3) = Asc(Mid(word1, 3, 1))
                buffer(4) = Asc(Mid(word1, 4, 1))
                buffer(5) = Asc(Mid(word1, 5, 1))
                buffer(6) = Asc(Mid(word1, 6, 1))
                ' An erase command is "3", six address digits and the CRC-32 of those seven
                ' characters, with no data.
                Sbuffer = "3" & (Left(word1, 6))

                r = 4294967295

                crcupdate_array(buffer, 7)
                r = Not r
                word1 = Right("00000000" & Hex(r), 8)
                Sbuffer = Sbuffer & word1

                'print command and response
                Print(33, tword & "  " & Sbuffer & vbCrLf)

                SendChar(Sbuffer, 4, 2, Echo)
            End If
            Print(33, "ECHO  " & Echo & vbCrLf)

            ' Any reply without a "1" stops the whole run: it shows a message, closes both log
            ' files and returns False.
            If InStr(Echo, "1", CompareMethod.Text) = 0 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                address = address - (&H100 * 4)
                failureCnt = failureCnt + 1
                FileClose(3)
                FileClose(33)
                Exit Function
            Else
                failureCnt = 0
            End If

            If failureCnt > 3 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                Exit For
            End If
        Next

        FileClose(33)

        ' After all blocks, command "4" is sent, and whether its reply contains "1" decides the
        ' result.
        TuningComm.SendCommandToRadio("4", 3, Echo, 6)
        If (InStr(Echo, "1", CompareMethod.Text) = 0) Then
            erase_deadbeef_command()
        Else
            status2 = True
        End If

        Return (status2)
    End Function
    ''' <summary>
    ''' Sends an erase command for the sector at &amp;H1FC00, built as in test_erase_command, so the
    ''' address digits are "0001FC". The reply is left in Echo without being checked. It also sets
    ''' the module-level address, which Flash_it then overwrites block by block.
    ''' </summary>
    Public Sub erase_deadbeef_command()
        Dim buffer(14) As Byte
        Dim Sbuffer As String
        Dim word1 As String
        Dim tword1 As String
        Dim tword2 As String
        Dim tword3 As String

        address = &H1FC00
        word1 = Right("00000000" & Hex(address), 8)
        tword1 = Mid(word1, 1, 2)
        tword2 = Mid(word1, 3, 2)
        tword3 = Mid(word1, 5, 2)
        buffer(0) = Asc(3)
        buffer(1) = Asc(Mid(word1, 1, 1))
        buffer(2) = Asc(Mid(word1, 2, 1))
        buffer(3) = Asc(Mid(word1, 3, 1))
        buffer(4) = Asc(Mid(word1, 4, 1))
        buffer(5) = Asc(Mid(word1, 5, 1))
        buffer(6) = Asc(Mid(word1, 6, 1))
        Sbuffer = "3" & (Left(word1, 6))

        r = 4294967295
        crcupdate_array(buffer, 7)
        r = Not r
        word1 = Right("00000000" & Hex(r), 8)
        Sbuffer = Sbuffer & word1

        SendChar(Sbuffer, 2, 1, Echo)
    End Sub
    ''' <summary>
    ''' Sends sbuffer through SendCharFlash in 16-character chunks starting at position var2. Each
    ''' full chunk must get a reply containing "P", or sending stops. A shorter final chunk is sent
    ''' expecting "1". If the length is an exact multiple of 16 there is no short chunk, so the last
    ''' chunk also expects "P".
    ''' </summary>
    Public Sub SerialPort1_Write(sbuffer As String)
        Dim temp As String

        SerialPort1_Write_Length = Len(sbuffer)

        If frmMain.SerialPort1.IsOpen = True Then

        End If
        Dim var2 As Integer = 1
        While SerialPort1_Write_Length <> 0
            If SerialPort1_Write_Length < 16 Then
                'write amount left
                temp = Mid(sbuffer, var2, SerialPort1_Write_Length)

                SendCharFlash(temp, 2, 1, Echo, "1")

                'print to debug file
                If print_debug = True Then
                    Print(3, temp & vbCrLf)
                End If

                SerialPort1_Write_Length = 0
                Comm.Sleep(10)
            Else
                temp = Mid(sbuffer, var2, 16)

                SendCharFlash(temp, 2, 1, Echo, "P")

                'print to debug file
                If print_debug = True Then
                    Print(3, temp & vbCrLf)
                End If

                If InStr(Echo, "P", CompareMethod.Text) = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                End If
                Comm.Sleep(1)
                var2 = var2 + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If
        End While
    End Sub
    ''' <summary>
    ''' Uses the same chunking as SerialPort1_Write but writes straight to frmMain.SerialPort1, one
    ''' byte per character. It polls until 4 reply bytes (full chunk) or 7 (final short chunk)
    ''' arrive, or about 10 seconds pass. Echo gets the bytes read plus one trailing Chr(0) from the
    ''' extra array element, so callers test it with InStr.
    ''' </summary>
    Public Sub SerialPort1_Write1(sbuffer As String)
        Dim bytes As Integer
        Dim txbuffer As Byte()
        Dim rxbuffer As Byte()
        Dim ctr As Integer
        Dim tout As Double
        Dim temp As String
        Dim X As Double

        SerialPort1_Write_Length = Len(sbuffer)

        If frmMain.SerialPort1.IsOpen = True Then

        End If
        Dim var2 As Integer = 1
        While SerialPort1_Write_Length <> 0
            If SerialPort1_Write_Length < 16 Then
                'write amount left
                temp = Mid(sbuffer, var2, SerialPort1_Write_Length)
                ' ReDim gives Len + 1 elements; only the first Len are written.
                ReDim txbuffer(Len(temp))
                For ctr = 1 To Len(temp)
                    txbuffer(ctr - 1) = AscW(Mid(temp, ctr, 1))
                Next ctr
                ' Clearing the receive buffer before each write makes Echo hold only the reply to
                ' this chunk.
                frmMain.SerialPort1.DiscardInBuffer()
                frmMain.SerialPort1.Write(txbuffer, 0, Len(temp))
                bytes = 0
                X = DateAndTime.Timer
                ' The loop ends once enough bytes have arrived or Timer passes X + 10. Only the
                ' bytes present at that moment are read.
                Do Until bytes >= 7 Or tout > X + 10
                    bytes = frmMain.SerialPort1.BytesToRead
                    tout = DateAndTime.Timer
                Loop
                ' ReDim(bytes) gives bytes + 1 elements, so the loop below also appends the
                ' unfilled last element as Chr(0).
                ReDim rxbuffer(bytes)
                frmMain.SerialPort1.Read(rxbuffer, 0, bytes)
                Echo = ""
                For ctr = 0 To bytes
                    Echo = Echo & Chr(rxbuffer(ctr))
                Next ctr

                'print to debug file
                If print_debug = True Then
                    Print(3, temp & vbCrLf)
                End If

                SerialPort1_Write_Length = 0
                Comm.Sleep(10)
            Else
                temp = Mid(sbuffer, var2, 16)
                ReDim txbuffer(Len(temp))
                For ctr = 1 To Len(temp)
                    txbuffer(ctr - 1) = AscW(Mid(temp, ctr, 1))
                Next ctr
                frmMain.SerialPort1.DiscardInBuffer()
                frmMain.SerialPort1.Write(txbuffer, 0, Len(temp))
                bytes = 0
                X = DateAndTime.Timer
                Do Until bytes >= 4 Or tout > X + 10
                    bytes = frmMain.SerialPort1.BytesToRead
                    tout = DateAndTime.Timer
                Loop
                ReDim rxbuffer(bytes)
                frmMain.SerialPort1.Read(rxbuffer, 0, bytes)
                Echo = ""
                For ctr = 0 To bytes
                    Echo = Echo & Chr(rxbuffer(ctr))
                Next ctr

                'print to debug file
                If print_debug = True Then
                    Print(3, temp & vbCrLf)
                End If

                If InStr(Echo, "P", CompareMethod.Text) = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                End If
                var2 = var2 + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If
        End While
    End Sub
    ''' <summary>
    ''' Waits up to about 100 ms, checking every 10 ms, for any input, then reads everything
    ''' available into Echo. If the port is closed, it first calls SetSerialPort. With no data, or
    ''' on any error, it calls SetSerialPort instead of reading. Rsp is ByVal, so the caller gets
    ''' the reply only through Echo.
    ''' </summary>
    Public Sub SerialPort1_GetChar(ByVal Rsp As String)
        Dim Serial_Error As Short = 1
        Dim serialBuffer As Byte()

        On Error GoTo Serial_Error_Handler

        Dim serialPort1_CheckforData_Timeout As Integer = 100

        Dim ctr As Integer
        Dim tout As Double
        Dim bytes As Integer
        If frmMain.SerialPort1.IsOpen = True Then

        Else
            Call SetSerialPort()

        End If

        tout = 0
        Do
            bytes = frmMain.SerialPort1.BytesToRead
            Comm.Sleep(10)
            tout = tout + 10

        Loop Until bytes >= 1 Or tout > serialPort1_CheckforData_Timeout

        bytes = frmMain.SerialPort1.BytesToRead

        ReDim serialBuffer(bytes)
        If bytes = 0 Then
            GoTo Serial_Error_Handler
        End If

        frmMain.SerialPort1.Read(serialBuffer, 0, bytes)
        Echo = ""
        For ctr = 0 To bytes
            Echo = Echo & Chr(serialBuffer(ctr))

        Next ctr

        Rsp = Echo
        Exit Sub


Serial_Error_Handler:
        Call SetSerialPort()

    End Sub
    ''' <summary>
    ''' Asks the bootloader to identify itself by sending "?" about every 15 ms for up to 8 seconds.
    ''' "!!" sets bootRev to 6 and "&amp;&amp;" sets it to 7, and both return True; "??" clears
    ''' InBoot and returns False. On timeout it shows the counts, asks once for the USB cable to be
    ''' replugged and retries; a second timeout returns False. If the first SendChar returns False,
    ''' it returns False at once.
    ''' </summary>
    Public Function PingBoot() As Boolean

        Dim Ping_Error As Short
        Dim cont1 As Byte
        Dim loopcnt As Integer
        Dim X As Single

        loopcnt = 0

        Ping_Error = 0
tryagain:
        ' Placing this at the label means a retry also starts from a False result.
        PingBoot = False

        If SendChar("?", 2, 1, Echo) = False Then Exit Function


        X = DateAndTime.Timer
        Do

            SendChar("?", 2, 1, Echo)

            Comm.Sleep(15)

            If Echo = "!!" Or Echo = "&&" Then
                If Echo = "!!" Then
                    bootRev = 6
                End If
                If Echo = "&&" Then
                    bootRev = 7
                End If
                PingBoot = True

                Exit Function

            ElseIf Echo = "??" Then
                InBoot = False
                Exit Function
            End If
            loopcnt = 0
            Ping_Error = Ping_Error + 1

        Loop Until loopcnt = 4 Or DateAndTime.Timer >= X + 8
        If loopcnt = 4 Then
            SendChar(" ", 2, 1, Echo)
            Comm.Sleep(15)
            PingBoot = True
            Exit Function
        Else
            MsgBox("NoResponseCount " & CStr(Ping_Error) & " ResponseCount " & CStr(loopcnt) & " vb.timer-STARTTIME " & CStr(DateAndTime.Timer - X))

            ' cont1 is local and starts at 0 on every call, and GoTo keeps its value. Each call
            ' therefore retries at most once.
            cont1 = cont1 + 1
            If (cont1 = 1) Then
                MsgBox("Try unplugging and plugging back in the USB cable")

                ' try again
                GoTo tryagain
            End If

            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Reads the radio type byte from the reply to command "7". The reply is 4 bytes with the
    ''' digits at 1-2 when DMR_Programmer is set, otherwise 7 bytes with the digits at 2-3. Bit 7 is
    ''' cleared, then Val(Hex(...)) reads the hex digits as a decimal number: &amp;H93 becomes
    ''' &amp;H13, then "13", then 13. A letter digit stops Val, so &amp;H1A gives 1.
    ''' </summary>
    Public Sub ReadBootFirmware(ByRef RType As Byte)
        Dim btype As Short
        If DMR_Programmer Then
            SendCommandToRadio("7", 4, Echo, 6)
            btype = str2num(Mid(Echo, 1, 2))

            RType = Val(Hex(btype And &H7F)) 'disable LM2000 protocol bit 7 is protected
        Else
            SendCommandToRadio("7", 7, Echo, 6)
            btype = str2num(Mid(Echo, 2, 2))

            RType = Val(Hex(btype And &H7F)) 'disable LM2000 protocol bit 7 is protected
        End If
    End Sub

    Public Sub EnterUpgradeFirmware()
        Dim Radio As Byte
        Dim bstr As String = ""

        PingBoot()                      ' knock on door... go to uart download state...

        SendCommandToRadio("*06", 6, Echo, 6)        'Read boot firmware version.
        ' Rev joins the first two reply characters and the next two as a decimal number; a reply
        ' starting "0517" gives 5.17.
        Radio = Val(Mid(Echo, 1, 2))
        Rev = Val(CStr(Radio) & "." & Mid(Echo, 3, 2))
        Globals.bootRev = Rev
        Globals.bootRev = (Rev - Globals.bootRev) * 100

        ReadBootFirmware(RadioType)

        If (RadioType = Firmware_FCC_ID.fcc_007_HNU470) Or (RadioType = Firmware_FCC_ID.fcc_008_HNU471) Or (RadioType = Firmware_FCC_ID.fcc_009_HNU501) Then
            'these radios are KL25 boot
            ProcType = NXP_processor.KL25

        Else
            'assume that all other radios are DsePic boot
            ProcType = NXP_processor.DsePic33

        End If

        ' This test comes after the If/Else above, so it overrides the DsePic33 default for this
        ' radio type.
        If RadioType = Firmware_FCC_ID.fcc_010_RLM360_DMR Then
            ProcType = NXP_processor.MK14FX
        End If

        GetFirmwareFile()

    End Sub
    ''' <summary>
    ''' Checks that the file's first line names the connected radio type, puts the radio into boot
    ''' mode unless InBoot is already True, then repeats PingBoot and Process_srec until programming
    ''' succeeds or the user declines a retry. It returns True only after success, once command "9"
    ''' has been sent. Radio types without a matching header return False at once.
    ''' </summary>
    Public Function UpgradeFirmware_KL25(ByRef fwName As String) As Boolean
        Dim nRetVal As Double
        Dim nNow As Double
        Dim infile As Short
        Dim indata As String

        Dim Success As Boolean = False

        infile = FreeFile()
        FileOpen(infile, fwName, OpenMode.Input)

        ' Read in keys
        indata = LineInput(infile)
        FileClose(infile)

        ' For the three KL25 radio types, the first line must equal the matching "RADIOTYPE="
        ' text, ignoring case. Any other radio type, including the three listed together below,
        ' leaves without programming.
        Select Case RadioType

            Case Firmware_FCC_ID.fcc_007_HNU470 '470RQX411RDA"

                If (indata <> "RADIOTYPE=RQX411RDA") Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If

            Case Firmware_FCC_ID.fcc_008_HNU471 '471 RQX411RDA_NX

                If (indata <> "RADIOTYPE=RQX411RDA_NX") Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If


            Case Firmware_FCC_ID.fcc_009_HNU501 '501 RQX411RDA_DMR

                If (indata <> "RADIOTYPE=RQX411RDA_DMR") Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If

            Case Firmware_FCC_ID.fcc_006_RLM360, Firmware_FCC_ID.fcc_012_RLM580, Firmware_FCC_ID.fcc_010_RLM360_DMR
                Exit Function

            Case Else
                Exit Function

        End Select
        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0

        If InBoot = False Then
            ' put the radio into boot mode
            SendCommandToRadio("*04", 1, Echo, 6)
            ' After "*04", the code waits up to 10 seconds for Connected to become False, then up
            ' to 10 more for it to become True again. DoEvents keeps the message loop running
            ' during both waits.
            nRetVal = DateAndTime.Timer
            Do Until Connected = False Or nNow > nRetVal + 10
                'loop until we are connect to bootloader, or we timeout
                Application.DoEvents()
                nNow = DateAndTime.Timer
            Loop

            If (nNow > (nRetVal + 10)) Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            nRetVal = DateAndTime.Timer
            Do Until (Connected = True Or nNow > (nRetVal + 10))
                'loop until we are connect to bootloader, or we timeout
                Application.DoEvents()
                nNow = DateAndTime.Timer
            Loop


            ' A late reconnection still shows the error, but programming continues if Connected is
            ' True by then.
            If (nNow > (nRetVal + 10)) Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                If Connected = False Then
                    Exit Function
                End If
            End If
        End If


        ' Each pass pings the bootloader first. A failed ping ends the function with False; a
        ' failed Process_srec asks whether to retry.
        Do
            If PingBoot() = False Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            Else
                UpdateStatusBarText("Updating firmware", "Programming Radio")
                If Process_srec(fwName) = True Then
                    ResetStatusBar()
                    SendCommandToRadio("9", 0, Echo, 6)
                    MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")
                    Return True
                End If

            End If
        Loop While MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Radio Firmware Update failed") = MsgBoxResult.Yes

    End Function
    ''' <summary>
    ''' Loads an Intel HEX file into DMR_Srec_image and flashes it with WriteFlashDMR; only the DMR
    ''' radio type is accepted. If FileName is empty, a file dialog chooses it. The radio's revision
    ''' (ifirmwareRev) and the file's revision (fileRev) set LastRecord. When the radio is below 17
    ''' and the file is 17 or above, a first pass flashes only up to &amp;H4000 and checks that the
    ''' bootloader answers. It then jumps back to ContinueDsPIC33F to parse and flash the whole
    ''' file.
    ''' </summary>
    Public Sub UpgradeDsPIC33F(ByVal FileName As String) 'rev.00

        Dim datx As String
        Dim Status As Byte
        Dim linebyte As Integer
        Dim srec_address As Integer
        Dim Addr_group As Integer
        Dim nBytes As Integer
        Dim DSP_Failure As Integer
        Dim c3 As Integer
        Dim cnt5 As Integer
        Dim file As System.IO.StreamReader

        DSP_Failure = 16
        'see what the size of the file is and what radio type is being loaded
        Dim rtype As Byte


        open_HEXFileDialog.Filter = "Radio Data Files (*.hex)|*.hex"


        If FileName = "" Then
            '  Locate the file.
            If open_HEXFileDialog.InitialDirectory = "" Then
                open_HEXFileDialog.InitialDirectory = Application.StartupPath
            End If

            ' ShowDialog's result is compared with vbOK, which has the same value as
            ' DialogResult.OK. A cancelled dialog skips parsing and flashing.
            nBytes = open_HEXFileDialog.ShowDialog()
            ' Open the file.
            If nBytes = vbOK Then
                FileName = open_HEXFileDialog.FileName
            End If
        Else
            nBytes = vbOK
        End If
        ' test to see if radio is compatible with the HEX file
        SendCommandToRadio("*06", 6, Echo, 6)        'Read DSP version.
        rtype = Val(Mid(Echo, 1, 2))
        Rev = Val(CStr(rtype) & "." & Mid(Echo, 3, 2))
        ' ifirmwareRev is the two digits after the type; a reported 7 is treated as 17.
        ifirmwareRev = Val(Mid(Echo, 3, 2))
        If ifirmwareRev = 7 Then
            ifirmwareRev = 17
        End If


' A second pass starts here, so every value the parse depends on is reset.
ContinueDsPIC33f:
        EndofSRecord = 0
        Status = 0
        Addr_group = 0

        If nBytes = vbOK Then
            ' Remembers the file's folder for the next dialog.
            open_HEXFileDialog.InitialDirectory = Left(FileName, Len(FileName) - Len(open_HEXFileDialog.SafeFileName))

            file = My.Computer.FileSystem.OpenTextFileReader(FileName)
            datx = file.ReadLine 'this is the filename
            Filefwrev = file.ReadLine 'this is the firmware version
            ' fileRev is the two characters after the first "." of the version line; "6.17" gives
            ' 17.
            fileRev = Val(Mid(Filefwrev, InStr(Filefwrev, ".") + 1, 2))
            ' LastRecord is a word-address limit: data at or above it is dropped.
            If fileRev < 17 Then
                LastRecord = &H53000
            Else
                LastRecord = &H55400 'highest address to program
            End If

            ' Example: radio 16 and file 17 limit the first pass to words below &H4000.
            If ifirmwareRev < 17 And fileRev > 16 Then
                LastRecord = &H4000
            End If

            If RadioType = Firmware_FCC_ID.fcc_010_RLM360_DMR Then
                If (datx <> "RADIOTYPE=RLMVHFUHF_DMR") Then GoTo wrong_FW
                ' Every row of DMR_Srec_image (three data columns plus one that is never written)
                ' starts at &HFF. Words missing from the file are therefore sent as &HFF.
                For c3 = 0 To 352255
                    For cnt5 = 0 To 3
                        DMR_Srec_image(c3, cnt5) = &HFF
                    Next
                Next

                ' At most 32769 lines after the header are read; the end-of-file record does not
                ' stop the loop.
                For c3 = 0 To 32768
                    datx = file.ReadLine
                    ' The record type is at characters 8-9, after ":" and the two count and four
                    ' address digits. Type 01 is skipped, and types other than 00 and 04 match no
                    ' branch.
                    If (Mid(datx, 8, 2) = "01") Then
                        ' skip this line of code
                    ElseIf (Mid(datx, 8, 2) = "04") And (hex2num(Mid(datx, 10, 4)) = 0) Then
                        ' An extended address of 0 maps data offsets directly onto word addresses.
                        Addr_group = 0
                        Status = 0

                    ElseIf (Mid(datx, 8, 2) = "04") And (hex2num(Mid(datx, 10, 4)) < 496) Then
                        'upper address
                        Addr_group = hex2num(Mid(datx, 10, 4)) * (64 * 1024)
                        ' Upper values below 496 become a base of value * 65536 bytes, and the
                        ' following data records are used.
                        Status = 1

                    ElseIf (Mid(datx, 8, 2) = "04") And (hex2num(Mid(datx, 10, 4)) >= 496) Then
                        'lower address 
                        Addr_group = hex2num(Mid(datx, 10, 4))
                        ' With a value of 496 or more, Status 2 makes the following data records
                        ' be ignored until the next type 04 record.
                        Status = 2
                    ElseIf (Mid(datx, 8, 2) = "00") Then
                        If (Status = 0) Or (Status = 1) Then


                            ' The byte address divided by 2 gives the word address; offset &H0100
                            ' with base 0 gives word &H80.
                            srec_address = (Addr_group + hex2num(UCase(Mid(datx, 4, 4)))) / 2  'get address
                            If srec_address < LastRecord Then
                                linebyte = 0
                                'process bytes 
                                For cnt5 = 0 To (hex2num(UCase(Mid(datx, 2, 2))) / 4) - 1
                                    If srec_address < LastRecord Then
                                        DMR_Srec_image(srec_address, 0) = hex2num(UCase(Mid(datx, (10 + (linebyte * 4)), 2)))
                                        DMR_Srec_image(srec_address, 1) = hex2num(UCase(Mid(datx, (12 + (linebyte * 4)), 2)))
                                        DMR_Srec_image(srec_address, 2) = hex2num(UCase(Mid(datx, (14 + (linebyte * 4)), 2)))
                                        ' EndofSRecord tracks the highest word written.
                                        If srec_address > EndofSRecord Then EndofSRecord = srec_address
                                        srec_address = srec_address + 2
                                        linebyte = linebyte + 2
                                    End If
                                Next cnt5


                            End If
                        ElseIf Status = 2 Then
                            ' do not process yet
                        End If
                    End If
                Next

                file.Close()

                'program the flash 
                If WriteFlashDMR() = False Then GoTo ReturnCode
                'this change was added to allow us to program 5.35 to version 6.xx bootloaders to version 7.xx so we can program the BBP processor as well.
                If (ifirmwareRev < 17 And fileRev > 16) Then
                    ' bootRev is cleared so that only a real answer from PingBoot can set it.
                    bootRev = 0
                    PingBoot()
                    If (bootRev = 0) Then
                        file.Close()
                        MsgBox("The firmware did not program Bootloader.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                        frmMain.Cursor = Cursors.Default
                        frmMain.EnableMenus("")
                        Exit Sub
                    Else
                        ifirmwareRev = 17
                        ' On the second pass ifirmwareRev is 17, so LastRecord becomes the full
                        ' limit for fileRev.
                        GoTo ContinueDsPIC33F
                    End If
                End If
                MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                GoTo UpgradeDone
' Reached when WriteFlashDMR returns False.
ReturnCode:     MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                GoTo UpgradeDone
' Reached from the header check, while the file is still open.
wrong_FW:       file.Close()
                MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
            Else
                ' Radio types other than the DMR type end here without reading any data.
                file.Close()
                MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
            End If

        End If 'If nBytes = vbOK

UpgradeDone:
        frmMain.Cursor = Cursors.Default
        frmMain.EnableMenus("")
    End Sub
    ''' <summary>
    ''' Sends NXDN_Srec_image to the bootloader in blocks of 1024 words, starting at words 1024
    ''' through 87040, then block 0 last. Each block is a 4-byte header (3, then a three-byte word
    ''' address) followed by 1536 data bytes: three bytes for every second word. The reply must have
    ''' at least 98 bytes, and its bytes 97 and 98 must equal the low four hex digits of the address
    ''' plus the sum of the data bytes. Each block gets one retry; a second failure returns False.
    ''' "*64" is sent first, and "9" only after success.
    ''' </summary>
    Public Function WriteFlashNXDN() As Boolean
        Dim nRetVal As Double
        Dim nNow As Double
        Dim buffer() As Byte
        Dim value As Single
        Dim cnt As Integer
        Dim MyCounter As Integer 'number of bytes in receive buffer
        Dim cnt2 As Integer 'line counter
        Dim Address As Integer
        Dim SuccessorFailure As Boolean = True
        Dim My_String As String
        Dim read_verify() As Byte
        Dim Verify_loop As Short
        Dim blk_size As Integer
        Dim NumPages As Integer
        Dim StartAddressWrite As Integer

        ' Deleting FWEcho.txt means ReadPage's appends hold only this run's blocks.
        If System.IO.File.Exists(AppPath & "\FWEcho.txt") = True Then
            Kill(AppPath & "\FWEcho.txt")
        End If


        NumPages = 87040
        blk_size = 1024

        frmMain.Cursor = Cursors.WaitCursor
        ' 86016 / 1024 gives 84, while the loop below sends 85 blocks; Value is only set while
        ' cnt7 is below the maximum.
        frmMain.ProgressBar1.Maximum = ((NumPages - 0) / blk_size)
        UpdateStatusBarText("", "Programming Firmware")
        frmMain.ProgressBar1.Step = 1
        SetStatusBar()

        'enable writing to the flash
        SendCommandToRadio("*64", 1, Echo, 6)
        System.Threading.Thread.Sleep(550)
        Verify_loop = 0
        StartAddressWrite = 1024

        'write the flash with the srec
        Dim cnt7 As Integer
        ' The upper bound is (87040 - 1024) / 1024 = 84, giving 85 blocks.
        For cnt7 = 0 To ((NumPages) - (StartAddressWrite)) / blk_size
            Verify_loop = 0
' A retry jumps here with cnt7 unchanged, so the same block is sent again.
reprogram:
            If cnt7 < frmMain.ProgressBar1.Maximum Then
                frmMain.ProgressBar1.Value = cnt7
            End If
            frmMain.pnlStatus.Refresh()
            frmMain.Refresh()
            Address = StartAddressWrite + (blk_size * cnt7)
            ' The checksum starts at the block address, so a reply for a different block does not
            ' match.
            value = Address
            'reset checksum
            buffer = New Byte() {3}
            ReDim Preserve buffer(UBound(buffer) + 3)        'Increase buffer size

            ' The six hex digits from formattedHexint become header bytes 1-3, high byte first.
            My_String = formattedHexint(Address, 6)
            buffer(1) = hex2num(Mid(My_String, 1, 2))
            buffer(2) = hex2num(Mid(My_String, 3, 2))
            buffer(3) = hex2num(Mid(My_String, 5, 2))

            frmMain.SerialPort1.Write(buffer, 0, 4)
            'just a test
            System.Threading.Thread.Sleep(100)
            ReDim buffer(1535)

            Echo3 = ""
            cnt = 0
            ' cnt2 is also stepped inside the loop, so it advances by 2. That gives 512 rows of
            ' three bytes, filling buffer(0) to buffer(1535).
            For cnt2 = Address To Address + blk_size - 1
                buffer(cnt) = NXDN_Srec_image(cnt2, 0)
                ' value is a Single, but the largest sum, 87040 + 1536 * 255 = 478720, is well
                ' below 2^24, so it stays exact.
                value = value + buffer(cnt)
                Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 0))

                buffer(cnt + 1) = NXDN_Srec_image(cnt2, 1)
                value = value + buffer(cnt + 1)
                Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 1))

                buffer(cnt + 2) = NXDN_Srec_image(cnt2, 2)
                value = value + buffer(cnt + 2)
                Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 2))

                cnt = cnt + 3
                cnt2 = cnt2 + 1

            Next cnt2
            frmMain.SerialPort1.Write(buffer, 0, 1536)
            MyCounter = 0

            'give 10 sec timeout
            nRetVal = DateAndTime.Timer
            Do Until (MyCounter >= 98 Or (nNow > nRetVal + 10))

                'MUST COMMENT OUT if not in boot mode2
                MyCounter = frmMain.SerialPort1.BytesToRead
                nNow = DateAndTime.Timer
            Loop

            If MyCounter >= 98 Then
                MyCounter = frmMain.SerialPort1.BytesToRead
                ReDim read_verify(MyCounter)
                frmMain.SerialPort1.Read(read_verify, 0, MyCounter)
                ReadPage(Address)
                ' Two two-digit hex bytes make four digits, compared with the low four digits of
                ' the sum; 478720 is &H74E00 and gives "4E00".
                Echo = formattedHex(read_verify(97), 2)
                Echo = Echo & formattedHex(read_verify(98), 2)

                If Echo = Right(Hex(value), 4) Then
                Else
                    Verify_loop = Verify_loop + 1
                    ' Verify_loop is reset only when a new block starts, so a block's second
                    ' failure ends the run.
                    If Verify_loop = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                        Verify_loop = 0
                        SuccessorFailure = False
                        GoTo Restore_Tuning_File
                    End If
                    System.Threading.Thread.Sleep(20)
                    GoTo reprogram
                End If

            Else
                Verify_loop = Verify_loop + 1
                If Verify_loop = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    Verify_loop = 0
                    SuccessorFailure = False
                    GoTo Restore_Tuning_File

                End If
                System.Threading.Thread.Sleep(20)
                GoTo reprogram

            End If

        Next cnt7

        'write the last block for the vectors

        Verify_loop = 0

' Block 0 is sent last, in the same format and under the same retry rule as the others.
reprogram1:
        StartAddressWrite = 0
        Address = StartAddressWrite
        value = Address
        'reset checksum
        buffer = New Byte() {3}
        ReDim Preserve buffer(UBound(buffer) + 3)        'Increase buffer size

        My_String = formattedHexint(Address, 6)
        buffer(1) = hex2num(Mid(My_String, 1, 2))
        buffer(2) = hex2num(Mid(My_String, 3, 2))
        buffer(3) = hex2num(Mid(My_String, 5, 2))

        frmMain.SerialPort1.Write(buffer, 0, 4)
        'just a test
        System.Threading.Thread.Sleep(100)
        ReDim buffer(1535)

        Echo3 = ""
        cnt = 0
        For cnt2 = Address To Address + blk_size - 1
            buffer(cnt) = NXDN_Srec_image(cnt2, 0)
            value = value + buffer(cnt)
            Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 0))

            buffer(cnt + 1) = NXDN_Srec_image(cnt2, 1)
            value = value + buffer(cnt + 1)
            Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 1))

            buffer(cnt + 2) = NXDN_Srec_image(cnt2, 2)
            value = value + buffer(cnt + 2)
            Echo3 = Echo3 + ";" & CStr(NXDN_Srec_image(cnt2, 2))

            cnt = cnt + 3
            cnt2 = cnt2 + 1

        Next cnt2
        frmMain.SerialPort1.Write(buffer, 0, 1536)

        MyCounter = 0

        'give 10 sec timeout
        nRetVal = DateAndTime.Timer
        Do Until (MyCounter >= 98 Or (nNow > nRetVal + 10))


            MyCounter = frmMain.SerialPort1.BytesToRead
            nNow = DateAndTime.Timer
        Loop


        If MyCounter >= 98 Then
            MyCounter = frmMain.SerialPort1.BytesToRead
            ReDim read_verify(MyCounter)
            frmMain.SerialPort1.Read(read_verify, 0, MyCounter)
            ReadPage(Address)
            Echo = formattedHex(read_verify(97), 2)
            Echo = Echo & formattedHex(read_verify(98), 2)

            If Echo = Right(Hex(value), 4) Then
            Else
                Verify_loop = Verify_loop + 1
                If Verify_loop = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    Verify_loop = 0
                    SuccessorFailure = False
                    GoTo Restore_Tuning_File
                End If
                System.Threading.Thread.Sleep(20)

                GoTo reprogram1
            End If
        Else
            Verify_loop = Verify_loop + 1
            If Verify_loop = 2 Then
                MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                Verify_loop = 0
                SuccessorFailure = False
                GoTo Restore_Tuning_File
            End If
            System.Threading.Thread.Sleep(20)

            GoTo reprogram1

        End If

        'disable writing to the flash
        SendCommandToRadio("9", 0, Echo, 6)

' Failures jump here, skipping the "9" command.
Restore_Tuning_File:

        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False

        WriteFlashNXDN = SuccessorFailure
        frmMain.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Sends DMR_Srec_image to the bootloader in blocks of 2048 words, starting at
    ''' StartAddressWrite and running up to LastRecord. Each block is the 4-byte header used by
    ''' WriteFlashNXDN plus 3072 bytes: three for every second word. The reply must be exactly two
    ''' bytes matching the low four hex digits of address plus data sum, with one retry per block.
    ''' After writes are enabled, PingBoot must answer, which also sets bootRev; with bootRev 6,
    ''' block 0 is written after the others. Returns False on any failure.
    ''' </summary>
    Public Function WriteFlashDMR() As Boolean
        Dim nRetVal As Double
        Dim nNow As Double
        Dim buffer() As Byte
        Dim value As Single
        Dim cnt As Integer
        Dim MyCounter As Integer 'number of bytes in receive buffer
        Dim cnt2 As Integer 'line counter
        Dim Address As Integer
        Dim read_verify() As Byte
        Dim Verify_loop As Short
        Dim SuccessorFailure As Boolean = True
        Dim My_String As String
        Dim blk_size As Integer
        Dim StartAddressWrite As Integer

        If System.IO.File.Exists(AppPath & "\FWEcho.txt") = True Then
            Kill(AppPath & "\FWEcho.txt")
        End If


        blk_size = 1024 'words

        frmMain.Cursor = Cursors.WaitCursor
        UpdateStatusBarText("", "Programming Firmware")
        SetStatusBar()

        'enable writing to the flash
        If (fileRev < 17) Or (ifirmwareRev < 17) Then
            ' "*64" is used when either the file or the radio is below 17; "*65" only when both
            ' are 17 or above.
            SendCommandToRadio("*64", 5, Echo, 6)
        Else
            SendCommandToRadio("*65", 5, Echo, 6)
        End If
        ' bootRev is cleared so that it reflects only PingBoot's answer below.
        bootRev = 0
        System.Threading.Thread.Sleep(100)

        If PingBoot() = False Then
            SuccessorFailure = False
            GoTo Restore_Tuning_File
        End If

        'enable writing to the flash
        System.Threading.Thread.Sleep(550)

        'keep resending the packet until the check sum agrees

        Verify_loop = 0

        'write the flash with the srec

        If fileRev < 17 Then
            ' Start word &H800 for files below 17 and &H4000 otherwise; bootRev 6 with a newer
            ' file overrides this below.
            StartAddressWrite = &H800
        Else
            StartAddressWrite = &H4000
        End If


        ' Example: on the first pass from UpgradeDsPIC33F, LastRecord is &H4000, and (&H4000 -
        ' &H1000) / 2048 = 6 gives 7 blocks from &H1000 to &H4000.
        If (bootRev = 6) And (fileRev > 16) Then
            StartAddressWrite = &H1000
        End If


        frmMain.ProgressBar1.Maximum = ((Globals.LastRecord - StartAddressWrite) / (blk_size * 2)) - 1

        frmMain.ProgressBar1.Step = 1
        Dim cnt7 As Integer
        ' The bound is a Double rounded to Integer with banker's rounding. For LastRecord &H55400
        ' and start &H4000, 332800 / 2048 = 162.5 rounds to 162. That gives 163 blocks, the last
        ' at &H55000 covering words up to &H557FF.
        For cnt7 = 0 To ((Globals.LastRecord - StartAddressWrite) / (blk_size * 2))
            Verify_loop = 0

reprogram:

            If cnt7 < frmMain.ProgressBar1.Maximum Then
                frmMain.ProgressBar1.Value = cnt7
            End If
            frmMain.pnlStatus.Refresh()
            frmMain.Refresh()
            Address = StartAddressWrite + (blk_size * cnt7 * 2)   'flash address
            value = Address
            'reset checksum
            buffer = New Byte() {3}
            ReDim Preserve buffer(UBound(buffer) + 3)        'Increase buffer size

            My_String = formattedHexint(Address, 6)
            buffer(1) = hex2num(Mid(My_String, 1, 2))
            buffer(2) = hex2num(Mid(My_String, 3, 2))
            buffer(3) = hex2num(Mid(My_String, 5, 2))

            frmMain.SerialPort1.Write(buffer, 0, 4)
            'just a test
            System.Threading.Thread.Sleep(100)
            ReDim buffer(3071)

            Echo3 = ""
            cnt = 0
            For cnt2 = Address To Address + (blk_size * 2) - 1
                buffer(cnt) = DMR_Srec_image(cnt2, 0)
                value = value + buffer(cnt)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 0))

                buffer(cnt + 1) = DMR_Srec_image(cnt2, 1)
                value = value + buffer(cnt + 1)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 1))

                buffer(cnt + 2) = DMR_Srec_image(cnt2, 2)
                value = value + buffer(cnt + 2)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 2))

                cnt = cnt + 3
                cnt2 = cnt2 + 1

            Next cnt2
            frmMain.SerialPort1.Write(buffer, 0, 3072)
            MyCounter = 0

            'give 10 sec timeout
            nRetVal = DateAndTime.Timer
            ' The wait ends only when exactly two reply bytes are buffered or 10 seconds pass.
            Do Until (MyCounter = 2 Or (nNow > nRetVal + 10))

                'MUST COMMENT OUT if not in boot mode2
                MyCounter = frmMain.SerialPort1.BytesToRead
                nNow = DateAndTime.Timer
            Loop

            If MyCounter = 2 Then
                MyCounter = frmMain.SerialPort1.BytesToRead
                ReDim read_verify(MyCounter)
                frmMain.SerialPort1.Read(read_verify, 0, MyCounter)
                Echo = formattedHex(read_verify(0), 2)
                Echo = Echo & formattedHex(read_verify(1), 2)

                If Echo = Right(Hex(value), 4) Then
                Else
                    ' On a mismatch, the received and computed values are shown before the retry
                    ' count is checked.
                    MsgBox("Echo returned  " & Echo & " , CRC16 my calc:" & Right(Hex(value), 4))
                    Verify_loop = Verify_loop + 1
                    If Verify_loop = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                        Verify_loop = 0
                        SuccessorFailure = False
                        GoTo Restore_Tuning_File
                    End If
                    System.Threading.Thread.Sleep(20)
                    GoTo reprogram
                End If
            Else
                Verify_loop = Verify_loop + 1
                If Verify_loop = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    Verify_loop = 0
                    SuccessorFailure = False
                    GoTo Restore_Tuning_File
                End If
                System.Threading.Thread.Sleep(20)
                GoTo reprogram
            End If
        Next cnt7

        'bootrev 6 fixup to program the vector table
        If bootRev = 6 Then

            ' The vector block gets its own retry count.
            Verify_loop = 0

reprogram1:
            ' Block 0 is sent after the main loop, in the same format.
            StartAddressWrite = &H0
            Address = StartAddressWrite 'flash address
            value = Address

            'reset checksum
            buffer = New Byte() {3}
            ReDim Preserve buffer(UBound(buffer) + 3)        'Increase buffer size

            My_String = formattedHexint(Address, 6)
            buffer(1) = hex2num(Mid(My_String, 1, 2))
            buffer(2) = hex2num(Mid(My_String, 3, 2))
            buffer(3) = hex2num(Mid(My_String, 5, 2))

            frmMain.SerialPort1.Write(buffer, 0, 4)
            'just a test
            System.Threading.Thread.Sleep(100)
            ReDim buffer(3071)

            Echo3 = ""
            cnt = 0
            For cnt2 = Address To Address + (blk_size * 2) - 1
                buffer(cnt) = DMR_Srec_image(cnt2, 0)
                value = value + buffer(cnt)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 0))

                buffer(cnt + 1) = DMR_Srec_image(cnt2, 1)
                value = value + buffer(cnt + 1)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 1))

                buffer(cnt + 2) = DMR_Srec_image(cnt2, 2)
                value = value + buffer(cnt + 2)
                Echo3 = Echo3 + ";" & CStr(DMR_Srec_image(cnt2, 2))

                cnt = cnt + 3
                cnt2 = cnt2 + 1

            Next cnt2
            frmMain.SerialPort1.Write(buffer, 0, 3072)
            MyCounter = 0

            'give 10 sec timeout
            nRetVal = DateAndTime.Timer
            Do Until (MyCounter = 2 Or (nNow > nRetVal + 10))

                'MUST COMMENT OUT if not in boot mode2
                MyCounter = frmMain.SerialPort1.BytesToRead
                nNow = DateAndTime.Timer
            Loop

            If MyCounter = 2 Then
                MyCounter = frmMain.SerialPort1.BytesToRead
                ReDim read_verify(MyCounter)
                frmMain.SerialPort1.Read(read_verify, 0, MyCounter)
                ' Only this block is logged to FWEcho.txt; the main loop does not call ReadPage.
                ReadPage(Address)
                Echo = formattedHex(read_verify(0), 2)
                Echo = Echo & formattedHex(read_verify(1), 2)

                If Echo = Right(Hex(value), 4) Then
                Else
                    Verify_loop = Verify_loop + 1
                    If Verify_loop = 2 Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                        Verify_loop = 0
                        SuccessorFailure = False
                        GoTo Restore_Tuning_File
                    End If
                    System.Threading.Thread.Sleep(20)
                    GoTo reprogram1
                End If
            Else
                Verify_loop = Verify_loop + 1
                If Verify_loop = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(Address, 2))
                    Verify_loop = 0
                    SuccessorFailure = False
                    GoTo Restore_Tuning_File
                End If
                System.Threading.Thread.Sleep(20)
                GoTo reprogram1
            End If

        End If

        'disable writing to the flash
        SendCommandToRadio("9", 2, Echo, 6)

' Failures jump here, skipping "9"; the bootRev check below runs after both success and failure.
Restore_Tuning_File:
        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False
        frmMain.Cursor = Cursors.Default

        'to add in new boot and firmware 7.00
        If (bootRev = 6) And (fileRev > 16) Then
            ' After a bootRev 6 radio receives a file of revision 17 or above, it is pinged again.
            ' Any answer other than bootRev 7 asks for a power cycle.
            System.Threading.Thread.Sleep(500)
            PingBoot()
            If bootRev <> 7 Then
                MsgBox("Please dis-connect and re-connect power to the radio")
            End If
        End If
        WriteFlashDMR = SuccessorFailure
    End Function
    ''' <summary>
    ''' Appends the block address, a "Data Sent" line and Echo3's ";"-separated decimal list of the
    ''' bytes sent to FWEcho.txt. The vbCrLf inside WriteLine adds a blank line after each of the
    ''' last two. The file is opened and closed on each call, and the flash writers delete it when
    ''' they start.
    ''' </summary>
    Public Sub ReadPage(ByVal StructPtr As Integer)
        Dim file As System.IO.StreamWriter
        file = My.Computer.FileSystem.OpenTextFileWriter(AppPath & "\FWEcho.txt", True)

        file.WriteLine(StructPtr)
        file.WriteLine("Data Sent" & vbCrLf)
        file.WriteLine(Echo3 & vbCrLf)
        file.Close()


    End Sub
    ''' <summary>
    ''' Radio types whose firmware this module upgrades, by the radio's FCC ID.
    ''' </summary>
    Public Enum Firmware_FCC_ID As Byte
        ''' <summary>
        ''' RadioType, read by ReadBootFirmware, is compared with these members in
        ''' EnterUpgradeFirmware, UpgradeFirmware_KL25 and UpgradeDsPIC33F.
        ''' </summary>
        fcc_006_RLM360 = 6
        fcc_007_HNU470 = RQX411RDA
        fcc_008_HNU471 = RQX411RDA_NX
        fcc_009_HNU501 = RQX411RDA_DMR
        fcc_010_RLM360_DMR = RLMVHFUHF_DMR
        fcc_012_RLM580 = 12
    End Enum

    ''' <summary>
    ''' Boot type that EnterUpgradeFirmware stores in ProcType: KL25 for three radio types, MK14FX
    ''' for the DMR type, DsePic33 for all others.
    ''' </summary>
    Public Enum NXP_processor As Byte
        KL25 = 4
        DsePic33 = 5
        MK14FX = 6
    End Enum

End Module
