Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO


Module DiskLayer

    '================================================================================================================
    '=
    '= Function: saveRadioData
    '=
    '= Description: Displays the Save File dialog box and collects the path and file name of which to save Radio Data.
    '=              Passes on the path/file name along with the data to be saved to the Write function
    '= Saves Radio Data as a file on the users PC.
    '= Arguments: None
    '=
    ' Revision:  0.1
    '=================================================================================================================
    Public Function saveRadioData() As Boolean

        Dim path As String

        saveRadioData = False
        frmMain.Refresh()
        SaveFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        SaveFileDialog1.FilterIndex = 2
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK _
            Then

            path = SaveFileDialog1.FileName
            saveRadioData = writeData(RadioData, path)
        Else
            ' A cancelled dialog also returns True, so only a failed write reports False.
            saveRadioData = True
        End If

    End Function


    '================================================================================================================
    '=
    '= Function: writeData
    '=
    '= Description: Creates a file and writes radio data
    '=              Passes on the path/file name along with the data to be saved to the binary file
    '= Saves Radio Data as a file on the users PC.
    '= Arguments: dataIn (Type t_Radio)
    '=            path (string)
    '=
    ' Revision:  0.1
    '=================================================================================================================


    Public Function writeData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean

        Dim fileNum As Short
        Dim index As Short

        On Error GoTo Error_writeData


        ' copy the data over to DestRadio
        fileNum = FreeFile()

        ' This must match the tag that readData compares against the start of the file, or saved
        ' files are refused when loaded.
        DestRadio.FileID = "RRCP5"

        For index = 0 To 12
            ' Future slots 0 to 12 are filled with 50 to 62.
            DestRadio.Future(index) = index + 50
        Next index

        For index = 0 To 1023
            DestRadio.Buf(index) = outBuf(index)
        Next index

        FileOpen(fileNum, path, OpenMode.Binary)

        FilePut(fileNum, DestRadio)

        FileClose(fileNum)

        Return True

Error_writeData:
        FileClose(fileNum)
        writeData = False
        Exit Function

    End Function

    '================================================================================================================
    '=
    '= Function: readRadioData
    '=
    '= Description: Displays the Open File dialog box and collects the path and file name of which to open Radio Data.
    '=              Passes on the path/file name to the readData Function, retrieving the data inside the file.
    '= Opens File containing Radio Data.
    '= Arguments: None
    '=
    ' Revision:  0.1
    '=================================================================================================================
    Public Function readRadioData() As Boolean
        Dim fileStr As String

        readRadioData = False

        frmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        openFileDialog1.FilterIndex = 2

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The folder of the chosen file becomes the next start folder: "C:\R\a.rdf" (10
            ' characters) minus "a.rdf" (5) minus the backslash (1) leaves "C:\R".
            openFileDialog1.InitialDirectory = VB.Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)

            fileStr = openFileDialog1.FileName
            If fileStr <> "" Then
                readRadioData = readData(RadioData, fileStr)
            End If
        Else
            ' On cancel the function returns False with MyCancel set.
            MyCancel = True
        End If
    End Function

    ''' <summary>
    ''' Opens an .rdf file as readRadioData does (False with MyCancel set on Cancel), takes the
    ''' properties of the file's model and decodes its image into RadioData for that model.
    ''' </summary>
    Public Function RecallRadioData() As Boolean
        If Not readRadioData() Then Return False
        frmMain.ModelProperties()
        If DMR_model Then InBuftoDMRData(RadioData, inbuf) Else InBufToAnalogData(RadioData, inbuf)
        Return True
    End Function

    '================================================================================================================
    '=
    '= Function: readData
    '=
    '= Description: Reads the object (SourceRadio2) stored in the selected file.
    '= Opens binary file containing Radio Data Bytes assigns it to the structure of type t_Radio.
    '= Arguments: dataIn (Type t_Radio)
    '=            path (String)
    '=
    ' Revision:  0.1
    '=================================================================================================================
    Public Function readData(ByRef dataIn As t_Radio, ByRef path As String) As Boolean
        Dim fileNum As Short
        Dim index As Integer
        Dim fileID As String

        ' length of the data bytes from the VB structure is 1024
        Dim in_buffer(65536) As Byte
        Dim dataRead As Boolean

        dataRead = False

        On Error GoTo Error_readData

        fileNum = FreeFile()

        FileOpen(fileNum, path, OpenMode.Binary, OpenAccess.Read)

        fileID = New String(" ", 5)


        FileGet(fileNum, fileID, , False)


        If fileID = "RRCP5" Then
            FileClose(fileNum)

            ' The file is reopened so the structure read starts at the first byte again, tag
            ' included.
            FileOpen(fileNum, path, OpenMode.Binary, OpenAccess.Read)

            FileGet(fileNum, SourceRadio2)

            ' Only the first 1024 bytes of Buf are copied; the rest of in_buffer stays zero.
            For index = 0 To 1023
                in_buffer(index) = SourceRadio2.Buf(index)
            Next index

            RadioType = SourceRadio2.RadioType
            ModelName = SourceRadio2.ModelName 'String with the model number of the radio we just re-read into memory.
            ModelName = RTrim(ModelName)
            firmwareRev = SourceRadio2.fwrev    'firmware rev of the firmware on the radio


            ' close the current open file
            FileClose(fileNum)
        Else
            MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", vbCritical, "Invalid Data File")
            readData = False
            FileClose(fileNum)  ' close the current open file

            Exit Function
        End If

        ' The low 7 bits are written in hex and then read back as decimal: &H92 And &H7F = &H12,
        ' Hex gives "12", and Val gives 12.
        RadioType = Val(Hex((RadioType And &H7F)))

        ' If the model lookup fails, the function returns False and inbuf keeps its old contents.
        If SearchBy_File_Info(firmwareRev, RadioType, ModelName) = False Then
            Exit Function
        End If

        'This restores the data read in from a file by assigning it to the inbuf array.
        inbuf = in_buffer
        DMR_model = True    'If not already, set Digital Mod
        DMR_Programmer = True
        MURS_Programmer = False
        dataRead = False
        NXDN_model = False

        ' return True if we read the file in sucessfully...
        readData = True

        Exit Function


Error_readData:
        FileClose(fileNum)  ' close the current open file

        readData = False
        Exit Function

End Function


Public Sub GetFirmwareFile()
    Dim fwFilePath As String

    fwFilePath = ""

    open_FW_FileDialog.Filter = "Radio Data Files (*.hex)|*.hex|Radio Data Files (*.s19)|*.s19|Radio Data Files (*.srec)|*.srec"
    open_FW_FileDialog.FilterIndex = 1

    If open_FW_FileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then

        open_FW_FileDialog.InitialDirectory = VB.Mid(open_FW_FileDialog.FileName, 1, Len(open_FW_FileDialog.FileName) - Len(open_FW_FileDialog.SafeFileName) - 1)


        fwFilePath = open_FW_FileDialog.FileName

        ' ProcType picks the upgrade routine; any other value refuses the upgrade.
        If ProcType = 4 Then
            If fwFilePath <> "" Then
                frmMain.DisableMenus()
                frmMain.pnlStatus.Visible = True
                UpgradeFirmware_KL25(fwFilePath)
            End If
        ElseIf (ProcType = 5) Then
            UpgradeDsPIC33F(fwFilePath)
        Else
            MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", vbCritical, "Cannot Upgrade Firmware!")
        End If
    End If
End Sub

Public Function GetAudioFileName() As String
    Dim OpenFile As New OpenFileDialog()

    GetAudioFileName = ""
    ' The first search starts in the application folder, and later ones start in the folder of the
    ' last chosen file.
    If SNDFileLocation = "" Then
        OpenFile.InitialDirectory = Application.StartupPath
    Else
        OpenFile.InitialDirectory = SNDFileLocation
    End If

    OpenFile.Filter = "Digital Audio Files (*.s19)|*.s19"
    OpenFile.FilterIndex = 2
    If OpenFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        GetAudioFileName = OpenFile.FileName
        SNDFileLocation = VB.Mid(OpenFile.FileName, 1, Len(OpenFile.FileName) - Len(OpenFile.SafeFileName) - 1)
        ' VoiceFilename is the file that GetAudioFile later converts.
        VoiceFilename = OpenFile.FileName
    End If

End Function


Public Function SaveAudioFileName() As String
    Dim SaveFile As New SaveFileDialog()

    SaveAudioFileName = ""

    SaveFile.Filter = "Digital Audio Files (*.s19)|*.s19"
    SaveFile.FilterIndex = 2

    If SNDFileLocation = "" Then
        SaveFile.InitialDirectory = Application.StartupPath
    Else
        SaveFile.InitialDirectory = SNDFileLocation
    End If

    If SaveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        SaveAudioFileName = SaveFile.FileName
        SNDFileLocation = VB.Mid(SaveFile.FileName, 1, Len(SaveFile.FileName) - Len(System.IO.Path.GetFileName(SaveFile.FileName)) - 1)

    End If

End Function

Public Function SaveAudioFile() As Boolean
    Dim AudioFilenum As Short


    AudioFilenum = FreeFile()
    SaveAudioFile = False

    ' kill the current audio file if any...

    Try   ' try killing the Audio File if it already exists...
        ' The old file is deleted first, because Binary mode does not shorten an existing file and
        ' a smaller record would leave old bytes at its end; a file that is not there simply
        ' raises an error that is ignored.
        Kill(Audio_File_Name)
    Catch ex As System.Exception
    End Try


    Try   'open this designated Audio File here 
        FileOpen(AudioFilenum, Audio_File_Name, OpenMode.Binary)
    Catch oExcept As System.Exception
        MsgBox("Can not access " & Audio_File_Name & " " & oExcept.Message)
        FileClose(AudioFilenum)
        GoTo ExitSave
    End Try

    ' assign our global AudioData Structure with current Audio Bufer settings 
    ' then save those settings to this opened audiofile 
    AudioData.FileID = "RRAD1"
    AudioData.MessagesEnabled = RadioData.MessageData.MessagesEnabled
    ' BufLen records the length of ByteBuffer2 at the moment of saving.
    AudioData.BufLen = ByteBuffer2.Length
    AudioData.Buf = ByteBuffer2

    FilePut(AudioFilenum, AudioData)    'save Audio Data to the file we just open to save it to.

    FileClose(AudioFilenum)
    SaveAudioFile = True

ExitSave:
End Function

''' <summary>
''' Checks that the chosen voice file is meant for the slot named by the sender's
''' AccessibleDescription, "0" to "6", and then converts it.
''' </summary>
Public Function GetAudioFile(sender As Object, AudioFilename As String) As Boolean
    Dim AudioFilenum As Short
    Dim theline As System.IO.StreamReader
    Dim FileNameTag As String
    Dim FileNameLen As Long

    AudioFilenum = FreeFile()
    GetAudioFile = False

    FileNameTag = ""

    theline = My.Computer.FileSystem.OpenTextFileReader(AudioFilename)

    ' With Option Compare Text these extension tests ignore case; for any other extension
    ' FileNameTag stays empty and every slot check below fails.
    If (VB.Right(AudioFilename, 4) = "SREC" Or VB.Right(AudioFilename, 3) = "HEX" Or VB.Right(AudioFilename, 3) = "S19") Then
        FileNameTag = theline.ReadLine()
    End If

    ' Check for File Names within the File Names...
    Select Case sender.AccessibleDescription
        Case "0"  ' All Messages
            FileNameLen = FileLen(AudioFilename)
            If FileNameLen < 90 Then
                MsgBox("File selected is not for All Messages")
                GoTo GetAudioFileError
            Else
                ' Characters 5 to 12 of the first S-record line hold its 8-digit address, e.g.
                ' "S3150002A000" gives "0002A000" for Message 1; the slots start &H15000 apart.
                If (Mid(FileNameTag, 5, 8) <> "00000000") Then
                    MsgBox("File selected is not for All Messages")
                    GoTo GetAudioFileError
                End If
            End If
        Case "1" 'message in "Switch Closed"
            If (Mid(FileNameTag, 5, 8) <> "00000000") Then
                MsgBox("File selected is not for Switch Closed Message")
                GoTo GetAudioFileError
            End If
        Case "2" 'message in "Switch Opened"
            If (Mid(FileNameTag, 5, 8) <> "00015000") Then
                MsgBox("File selected is not for Switch Opened Message")
                GoTo GetAudioFileError
            End If
        Case "3"  'message 1
            If (Mid(FileNameTag, 5, 8) <> "0002A000") Then
                MsgBox("File selected is not for Message 1")
                GoTo GetAudioFileError
            End If
        Case "4"  'message 2
            If (Mid(FileNameTag, 5, 8) <> "0003F000") Then
                MsgBox("File selected is not for Message 2")
                GoTo GetAudioFileError
            End If
        Case "5"  'message 3
            If (Mid(FileNameTag, 5, 8) <> "00054000") Then
                MsgBox("File selected is not for Message 3")
                GoTo GetAudioFileError
            End If
        Case "6"  'message 4
            If (Mid(FileNameTag, 5, 8) <> "00069000") Then
                MsgBox("File selected is not for Message 4")
                GoTo GetAudioFileError
            End If
    End Select


    path = My.Application.Info.DirectoryPath

    frmMain.FolderBrowserDialog1.SelectedPath = path
    frmMain.FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.CurrentDirectory

    openFileDialog1.Filter = "Voice Message Files (*.s19)|*.s19|Voice Message Files (*.srec)|*.srec|Voice Message Files (*.hex)|*.hex"
    openFileDialog1.FilterIndex = 1

    If openFileDialog1.InitialDirectory = "" Then
        If SaveFileDialog1.InitialDirectory = "" Then
            SaveFileDialog1.InitialDirectory = Application.StartupPath
            openFileDialog1.InitialDirectory = Application.StartupPath

        Else
            openFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
        End If
    End If

    ' Call upon the process to convert the S19 file into hexadecimal bytes
    ' one voice per program cycle
    Process_srec_for_AT25(VoiceFilename, "0")

    FileClose(AudioFilenum)
    GetAudioFile = True

' Every failed check jumps here, leaving the result False.
GetAudioFileError:
    theline.Close()
End Function

End Module
