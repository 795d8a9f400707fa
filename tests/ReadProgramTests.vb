Imports System.Linq
Imports LM_PCPS

''' <summary>
''' Radio > Read and Program, the password, File > Save and Open (issue 3), and the rules of the
''' configuration image they rest on.
''' </summary>
Public Class ReadProgramTests

    Private Shared Function NewRadio() As t_Radio
        Dim d As New t_Radio
        d.Initialize()
        Return d
    End Function

    <Fact>
    Public Sub DmrImageIsLowByteFirstSignedAndRoundTrips()
        Dim d = NewRadio()
        d.DMRPrefs.FreqOffset = -2
        d.DMRPrefs.RssiCalib = -300
        d.DMRPrefs.EECust = "Gate 7"
        d.Hidden.Password = "abc"
        d.DMRPrefs.UnitID(0) = &H123456
        d.DMRPrefs.GroupID(6) = 16777215
        d.DMRPrefs.PreAnnToneFreq(6) = 9
        d.ReadOnlys.VHFRADFRQH = 174000000
        d.ReadOnlys.EEDOMYR = 19
        d.ReadOnlys.EEDOMWK = 7
        DMR_model = True
        inbuf = Nothing
        Assert.True(RadioDataToOutbuf(d, 47, "LM-700", 1.5, 47))
        Assert.Equal(&H47, CInt(DestRadio.RadioType))
        Assert.Equal(New Byte() {&HFE, &HFF, 0, 0, &HD4, &HFE}, outBuf.Skip(&HA).Take(6))
        Assert.Equal(New Byte() {&H56, &H34, &H12, 0}, outBuf.Skip(&H86).Take(4))
        Assert.Equal(New Byte() {&HFF, &HFF, &HFF, 0}, outBuf.Skip(&H126).Take(4))
        Assert.Equal("1907abc      ", System.Text.Encoding.ASCII.GetString(outBuf, &H59, 13))

        Dim r = NewRadio()
        Dim image = outBuf.ToArray()
        InBuftoDMRData(r, image)
        Assert.Equal(-2S, r.DMRPrefs.FreqOffset)
        Assert.Equal(-300, r.DMRPrefs.RssiCalib)
        Assert.Equal(16777215, r.DMRPrefs.GroupID(6))
        Assert.Equal("Gate 7", r.DMRPrefs.EECust)
        Assert.Equal("abc", r.Hidden.Password)
        Assert.Equal(174000000, r.ReadOnlys.VHFRADFRQH)
        RadioDataToOutbuf(r, 47, "LM-700", 1.5, 47)
        Assert.Equal(image, outBuf)
    End Sub

    <Fact>
    Public Sub AnalogFlagsAreBitsOverTheImageRead()
        Dim d = NewRadio()
        d.UserPrefs.EFlag0 = &H80
        d.UserPrefs.RelayOp = True
        d.UserPrefs.PSEB = True
        d.UserPrefs.BatterySaverEn = True
        d.UserPrefs.WeatherCh = 3
        DMR_model = False
        inbuf = Enumerable.Repeat(CByte(&H5A), 1024).ToArray()
        Assert.True(RadioDataToOutbuf(d, 46, "LM-600", 1, 46))
        Assert.Equal(New Byte() {&HC1, &H20, &H5A, &H5A, &H5A, 3}, outBuf.Take(6))
        Assert.Equal(&H46, CInt(DestRadio.RadioType))
    End Sub

End Class
