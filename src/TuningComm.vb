Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Commands of the tuning screen and the raw command path used by the terminal, the messages and
''' the firmware upgrade.
''' </summary>
Module TuningComm

    ''' <summary>
    ''' Sends cmd and gathers up to ReplyLen characters of the reply into Echo within waittime
    ''' seconds; a ReplyLen of 0 only sends.
    ''' </summary>
    Public Sub SendCommandToRadio(ByVal cmd As String, ByVal ReplyLen As Integer, ByRef Echo As String, ByVal waittime As Single)
        SendChar(cmd, ReplyLen, waittime, Echo)
    End Sub

    'The alignment block EE_RefFreq1 (&H340) to EE_DtmfOff (&H35F) and its factory copies
    'EE_Saved_* (&H360 to &H37F) as last read or set; index = address - EE_RefFreq1
    Private AlignImage(&H3F) As Byte

    ''' <summary>
    ''' Reads the alignment block and its factory copies from the radio ("*03": two hex digits a
    ''' byte, CR LF) and sets currAlignmentData (and the DTMF timings of RadioData.UserPrefs) from
    ''' them. False when the reply is short.
    ''' </summary>
    Public Function ReadAlignmentData() As Boolean
        Dim n As Integer = AlignImage.Length

        If Not SendChar(cmd_Read & formattedHex(EE_RefFreq1, 4) & formattedHex(n, 2), 2 * n + 2, 3, Echo) Then Return False
        AlignImage = HexToBytes(Echo, n)
        MapAlignments(False)
        Return True
    End Function

    ''' <summary>
    ''' Copies between the alignment values and AlignImage: into the image when ToImage, else out.
    ''' </summary>
    Private Sub MapAlignments(ByVal ToImage As Boolean)
        With currAlignmentData
            MapByte(EE_RefFreq1, .FREF1, ToImage)
            MapByte(EE_RefFreq2, .FREF2, ToImage)
            MapByte(EE_TX_XT_High_Pwr, .PWRH_XT, ToImage)
            MapByte(EE_TX_High_Pwr, .PWRH, ToImage)
            MapByte(EE_TX_Low_Pwr, .PWRL, ToImage)
            MapByte(EE_NB_DTMF_Dev, .NDTMFDEV, ToImage)
            MapByte(EE_NB_QC_Dev, .NQCDEV, ToImage)
            MapByte(EE_DigSN_DEV, .DigSN_DEV, ToImage)
            MapByte(EE_NB_Voice_dev, .NVDEV, ToImage)
            MapByte(EE_NB_Voice_QC_dev, .NVQCDEV, ToImage)
            MapByte(EE_DigN_DEV, .DigN_DEV, ToImage)
            MapByte(EE_WB_Sq_Open, .WSQSET, ToImage)
            MapByte(EE_WB_Sq_Hyst, .SQHYST, ToImage)
            MapByte(EE_WB_DTMF_Dev, .WDTMFDEV, ToImage)
            MapByte(EE_WB_QC_Dev, .WQCDEV, ToImage)
            MapByte(EE_WB_Voice_dev, .WVDEV, ToImage)
            MapByte(EE_WB_Voice_QC_dev, .WVQCDEV, ToImage)
            'the slopes have only their factory copies named
            MapByte(EE_Saved_WB_QC_Dev_Slp - &H20, .WQCDEVSLP, ToImage)
            MapByte(EE_Saved_WB_Voice_Dev_Slp - &H20, .WVDEVSLP, ToImage)
        End With
        With RadioData.UserPrefs
            MapByte(EE_DtmfDel, .DtmfDel, ToImage)
            MapByte(EE_DtmfOn, .DtmfOn, ToImage)
            MapByte(EE_DtmfOff, .DtmfOff, ToImage)
        End With
    End Sub

    Private Sub MapByte(ByVal Address As Integer, ByRef Value As Byte, ByVal ToImage As Boolean)
        If ToImage Then
            AlignImage(Address - EE_RefFreq1) = Value
        Else
            Value = AlignImage(Address - EE_RefFreq1)
        End If
    End Sub

    ''' <summary>
    ''' Writes the alignment bytes from address First to Last to the radio with one "*02".
    ''' </summary>
    Private Sub WriteAlignments(ByVal First As Integer, ByVal Last As Integer)
        Dim Data As String = ""

        MapAlignments(True)
        For Address As Integer = First To Last
            Data = Data & formattedHex(AlignImage(Address - EE_RefFreq1), 2)
        Next
        SendCommandToRadio(cmd_Write & formattedHex(First, 4) & Data & vbCrLf, 4, Echo, 2)
    End Sub

    ''' <summary>
    ''' Puts the radio into the given mode ("*01" and the mode as two hex digits).
    ''' </summary>
    Public Sub SendInitRadio(ByVal Mode As Integer)
        SendCommandToRadio("*01" & formattedHex(Mode, 2), 4, Echo, 2)
    End Sub

    'Keys the transmitter
    Public Sub ActivateRadioTx()
        SendCommandToRadio("*11", 4, Echo, 2)
    End Sub

    'Unkeys the transmitter
    Public Sub DeactivateRadioTx()
        SendCommandToRadio("*12", 4, Echo, 2)
    End Sub

    ''' <summary>
    ''' Sends the hex value for the adjustment the last selection command chose; the radio uses it
    ''' at once.
    ''' </summary>
    Public Sub SendDatatoRadio(ByVal Data As String)
        SendCommandToRadio("*15" & Data, 4, Echo, 2)
    End Sub

    Public Sub ProgramFrequencyData()
        WriteAlignments(EE_RefFreq1, EE_RefFreq2)
    End Sub

    'Tone and voice deviations with their slopes
    Public Sub ProgramDeviationData()
        WriteAlignments(EE_NB_QC_Dev, EE_DigN_DEV)
        WriteAlignments(EE_WB_QC_Dev, EE_Saved_WB_Voice_Dev_Slp - &H20)
    End Sub

    'DTMF deviations, squelch and the DTMF timings
    Public Sub ProgramMiscData()
        WriteAlignments(EE_NB_DTMF_Dev, EE_NB_DTMF_Dev)
        WriteAlignments(EE_WB_Sq_Open, EE_WB_DTMF_Dev)
        WriteAlignments(EE_DtmfDel, EE_DtmfOff)
    End Sub

    Public Sub ProgramPowerData()
        WriteAlignments(EE_TX_XT_High_Pwr, EE_TX_Low_Pwr)
    End Sub

    ''' <summary>
    ''' Takes the factory copies read with the alignment block as the alignment values; the
    ''' Program* routines then write them to the radio.
    ''' </summary>
    Public Sub RestoreAlignmentsToDefaults()
        Array.Copy(AlignImage, EE_Saved_RefFreq1 - EE_RefFreq1, AlignImage, 0, EE_Saved_RefFreq1 - EE_RefFreq1)
        MapAlignments(False)
    End Sub

End Module
