Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports LM_PCPS

''' <summary>
''' Radio > Read and Program, the password, File > Save and Open, and the rules of the
''' configuration image they rest on.
''' </summary>
Public Class ReadProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Every test drives the program's one default main form, so state left on it by one test
    ''' carries into the next; the constructor and Dispose set the menus at each end.
    ''' </summary>
    Private ReadOnly f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
    ''' <summary>What to answer the next modal windows: text to type (or "" for none) then OK; Nothing cancels.</summary>
    Private ReadOnly replies As New Queue(Of String)
    ''' <summary>Caption and text of each modal window answered.</summary>
    Private ReadOnly said As New List(Of String)
    ''' <summary>
    ''' Each modal window already seen, mapped to the reply chosen for it. Keeping the entry while
    ''' the window stays visible stops a later tick from logging it twice or taking a second reply
    ''' from the queue.
    ''' </summary>
    Private ReadOnly answers As New Dictionary(Of Form, String)     'answered and not closed yet
    ''' <summary>
    ''' Enabled at construction and ticking on the UI thread, so it still runs while a modal
    ''' window's message loop blocks the menu handler that the test called.
    ''' </summary>
    Private WithEvents answerer As New Timer With {.Interval = 100, .Enabled = True}

    ''' <summary>
    ''' Enabling the menus as if a port were open lets the tests call the Radio and File handlers
    ''' directly.
    ''' </summary>
    Public Sub New()
        f.Show()
        f.EnableMenus_wComm()
    End Sub

    ''' <summary>
    ''' The timer is disposed first so it cannot answer anything while the menus are put back to the
    ''' disconnected state.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
        f.DisableMenusNoComm()
    End Sub

    ''' <summary>
    ''' Answers a modal window (message, input or file dialog) from the queue; one not expected is
    ''' cancelled.
    ''' </summary>
    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        ' The last visible modal form in OpenForms is the one shown most recently, so a message
        ' box raised from inside a dialog is answered before that dialog.
        Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If box Is Nothing Then Return
        If Not answers.ContainsKey(box) Then
            ' Forms without a msgbox_text field, such as file and input dialogs, log only their
            ' caption, because the null-conditional gives Nothing and CStr turns it into "".
            said.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box)))
            ' Once the queue is empty, the Nothing reply cancels the window.
            answers(box) = If(replies.Count > 0, replies.Dequeue(), Nothing)
            AddHandler box.VisibleChanged, Sub() answers.Remove(box)
            ' In VB, Nothing compares equal to "", so neither a cancel nor an empty reply types
            ' anything. Any other reply goes into the first text box or editable combo box, which
            ' is a file dialog's name box.
            If answers(box) <> "" Then box.Controls.OfType(Of Control).First(Function(c) TypeOf c Is TextBox OrElse c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = answers(box)
        End If
        ' Runs on every tick, not just the first, so a window that a click did not close is
        ' clicked again. A window with no CancelButton gets its AcceptButton even when the reply
        ' is Nothing.
        CType(If(answers(box) Is Nothing AndAlso box.CancelButton IsNot Nothing, box.CancelButton, box.AcceptButton), IButtonControl).PerformClick()
    End Sub

    Private Function Read() As frmMain
        f.mRadio_Click(f.mradioRead, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' Trailing padding is trimmed, so a fixed-width field read from the image compares equal to
    ''' the text the form shows.
    ''' </summary>
    Private Shared Function Text(b() As Byte) As String
        Return System.Text.Encoding.ASCII.GetString(b).TrimEnd()
    End Function

    <Fact>
    Public Sub ReadFillsTheDmrPanelFromTheRadio()
        Using radio As New StandInRadio("LM-700", 31)
            Read()
            ' A read without a password shows no window at all.
            Assert.Empty(said)
            Assert.Equal(Text(radio.ReadConfig(&H36, 35)), f.rtbDMRCustID.Text)
            ' The list index is the stored byte minus 5. A stored 8 shows as index 3, which is the
            ' pair the program test below relies on.
            Assert.Equal(radio.ReadConfig(&H9, 1)(0) - 5, f.cbSpkrVol.SelectedIndex)
            Assert.Equal(CInt(radio.ReadConfig(&H80, 1)(0)), f.cmbLiveColorCode.SelectedIndex)
            Assert.Equal(CStr(BitConverter.ToInt32(radio.ReadConfig(&H86, 4), 0)), f.rtbLiveUnitID.Text)
            Assert.Equal("All Call", f.rtbLiveGroupID.Text)
            Assert.Equal(CStr(BitConverter.ToInt32(radio.ReadConfig(&HD8, 4), 0)), f.rtbMessage1GroupID.Text)
            Assert.Equal(CInt(radio.ReadConfig(&HFA, 1)(0)), f.cbMessage2PAfreq.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramWritesChangedTabsAndAFreshReadShowsThem()
        Using radio As New StandInRadio("LM-700", 32)
            Read()
            f.rtbDMRCustID.Text = "PROGRAMMED"
            f.cbSpkrVol.SelectedIndex = 3
            f.rtbLiveUnitID.Text = "4242"
            f.cbMessage2PAfreq.SelectedIndex = 5
            ' The empty reply just confirms the completion box.
            replies.Enqueue("")
            f.mRadio_Click(f.mradioProgram, EventArgs.Empty)
            Assert.Contains("Radio Programming Complete.", said.Single())
            Assert.Equal("PROGRAMMED", Text(radio.ReadConfig(&H36, 35)))
            Assert.Equal(New Byte() {8}, radio.ReadConfig(&H9, 1))
            ' 4242 is &H1092, stored low byte first as 92 10 00 00.
            Assert.Equal(New Byte() {&H92, &H10, 0, 0}, radio.ReadConfig(&H86, 4))
            ' Index 5 lands at &HFA and the byte after it stays 0.
            Assert.Equal(New Byte() {5, 0}, radio.ReadConfig(&HFA, 2))
            f.rtbDMRCustID.Text = ""
            f.rtbLiveUnitID.Text = ""
            Read()
            Assert.Equal("PROGRAMMED", f.rtbDMRCustID.Text)
            Assert.Equal(3, f.cbSpkrVol.SelectedIndex)
            Assert.Equal("4242", f.rtbLiveUnitID.Text)
            Assert.Equal(5, f.cbMessage2PAfreq.SelectedIndex)
        End Using
    End Sub

    <Theory>
    <InlineData("secret", True)>
    <InlineData("wally", True)>
    <InlineData("Wrong", False)>
    <InlineData(Nothing, False)>
    Public Sub ReadAsksForASetPasswordAndRefusesAWrongOne(typed As String, reads As Boolean)
        Using radio As New StandInRadio("LM-700", 33, "--password secret")
            LastPW = ""
            f.rtbDMRCustID.Text = ""
            replies.Enqueue(typed)
            Read()
            Assert.StartsWith("Password", said(0))
            Assert.Equal(If(reads, "STAND-IN RADIO", ""), f.rtbDMRCustID.Text)
            ' A correct password shows only its prompt. A refused or cancelled one adds the
            ' "Incorrect password!" box, making two windows.
            Assert.Equal(If(reads, 1, 2), said.Count)
            If Not reads Then Assert.Contains("Incorrect password!", said(1))
            ' A refused read leaves the Radio menu enabled, so the user can try again.
            Assert.True(f._menuRadio_0.Enabled)
        End Using
    End Sub

    ''' <summary>Fields on three tabs, Message 4's past byte 300 of the image.</summary>
    Private Property Fields As (String, String, Integer, Boolean)
        Get
            Return (f.rtbDMRCustID.Text, f.rtbLiveUnitID.Text, f.cbMessage4PAfreq.SelectedIndex, f.chkMessage4UseRelay.Checked)
        End Get
        Set(v As (String, String, Integer, Boolean))
            f.rtbDMRCustID.Text = v.Item1
            f.rtbLiveUnitID.Text = v.Item2
            f.cbMessage4PAfreq.SelectedIndex = v.Item3
            f.chkMessage4UseRelay.Checked = v.Item4
        End Set
    End Property

    <Fact>
    Public Sub SavedFileReopensUnpluggedAndCancelChangesNothing()
        Dim rdf As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rdf")
        Using radio As New StandInRadio("LM-700", 34)
            Read()
        End Using
        Fields = ("SAVED", "77", 4, True)
        ' The first Save is cancelled at its file dialog; the second writes rdf.
        replies.Enqueue(Nothing)
        f.mFile_Click(f.mfileSave, EventArgs.Empty)
        replies.Enqueue(rdf)
        f.mFile_Click(f.mfileSave, EventArgs.Empty)
        Assert.True(File.Exists(rdf))
        Fields = ("CHANGED", "1", 0, False)
        ' Cancelling Open must leave the changed fields exactly as they are.
        replies.Enqueue(Nothing)
        f.mFile_Click(f.mfileOpen, EventArgs.Empty)
        Assert.Equal(("CHANGED", "1", 0, False), Fields)
        replies.Enqueue(rdf)
        f.mFile_Click(f.mfileOpen, EventArgs.Empty)
        File.Delete(rdf)
        ' Four windows, one per file dialog: no confirmation box appears for either save or open.
        Assert.Equal(4, said.Count)
        Assert.Equal(("SAVED", "77", 4, True), Fields)
    End Sub

    <Fact>
    Public Sub Lm600ReadsIntoTheAnalogPanelAndProgramsBack()
        Using radio As New StandInRadio("LM-600", 31)
            Read()
            Assert.True(f.pnlAnalogMain.Visible)
            Assert.Equal("STAND-IN RADIO", f.rtbAnalogCustID.Text)
            Assert.Equal(CStr(radio.ReadConfig(&H10, 1)(0)), f.rtbDelayMessagePlayback.Text)
            f.rtbAnalogCustID.Text = "ANALOG"
            f.rtbDelayMessagePlayback.Text = "6"
            f.chkRelayOp.Checked = True
            f.chkBatterySaverEn.Checked = True
            replies.Enqueue("")
            f.mRadio_Click(f.mradioProgram, EventArgs.Empty)
            Assert.Contains("Radio Programming Complete.", said.Single())
            Assert.Equal("ANALOG", Text(radio.ReadConfig(&H98, 15)))
            ' Only bits &H01 and &H20 are compared, so the other flags in bytes 0 and 1 are
            ' ignored.
            Assert.Equal(New Byte() {1, &H20}, radio.ReadConfig(0, 2).Select(Function(b) CByte(b And &H21)))
            Assert.Equal(New Byte() {6}, radio.ReadConfig(&H10, 1))
        End Using
        ' File > Save takes the analog panel, and File > Open brings it back there.
        Dim rdf As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rdf")
        f.rtbDelayMessagePlayback.Text = "7"
        replies.Enqueue(rdf)
        f.mFile_Click(f.mfileSave, EventArgs.Empty)
        f.rtbDelayMessagePlayback.Text = "3"
        replies.Enqueue(rdf)
        f.mFile_Click(f.mfileOpen, EventArgs.Empty)
        File.Delete(rdf)
        ' The three windows are Program's completion box and the save and open dialogs.
        Assert.Equal(3, said.Count)
        Assert.Equal("7", f.rtbDelayMessagePlayback.Text)
        Assert.True(f.pnlAnalogMain.Visible)
    End Sub

    <Theory>
    <InlineData("LM-600", "Firmware Version 47 cannot be programmed into a radio with version 46")>
    <InlineData("RIB-700", "LM-700 cannot be programmed into RIB-700")>
    Public Sub LM700DataIsNotProgrammedIntoAnotherModel(model As String, warning As String)
        ' The LM-700 image is read on one port and unplugged, then a different model is plugged on
        ' another port, so the Program below goes to the new radio.
        Using radio As New StandInRadio("LM-700", 35)
            Read()
        End Using
        f.rtbDMRCustID.Text = "LM-700 DATA"
        Using radio As New StandInRadio(model, 36)
            replies.Enqueue("")
            f.mRadio_Click(f.mradioProgram, EventArgs.Empty)
            Assert.Contains(warning, said.Single())
            ' The customer ID bytes of the other radio must not hold the LM-700 text, which shows
            ' the write was refused.
            Assert.NotEqual("LM-700 DATA", Text(radio.ReadConfig(&H36, 11)))
        End Using
    End Sub

    <Fact>
    Public Sub ReadWithNoRadioAnsweringSaysSoAndLeavesTheMenus()
        ' The pty opens as COM31, but the far end is a process that never answers. The loop waits
        ' until socat has created the link before the read is started.
        Dim silent As Process = Process.Start("socat", "pty,raw,echo=0,link=COM31 EXEC:'sleep 10'")
        While Not File.Exists("COM31")
            Threading.Thread.Sleep(50)
        End While
        CurrComPort = 31
        replies.Enqueue("")
        Read()
        ' The port is closed before socat is killed, so the program is not left holding a pty that
        ' has vanished.
        f.SerialPort1.Close()
        silent.Kill()
        Assert.Contains("Radio is not communicating.", said.Single())
        Assert.True(f._menuFile_0.Enabled And f._menuRadio_0.Enabled And f.mradioRead.Enabled)
    End Sub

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
        ' With no earlier image (inbuf is Nothing) the record alone builds outBuf. The 47 passed
        ' in comes out as RadioType &H47, which is 71.
        Assert.True(RadioDataToOutbuf(d, 47, "LM-700", 1.5, 47))
        Assert.Equal(&H47, CInt(DestRadio.RadioType))
        ' Signed values are 16-bit and low byte first: -2 becomes FE FF, and -300, which is
        ' &HFED4, becomes D4 FE. The two zero bytes between them separate the two fields.
        Assert.Equal(New Byte() {&HFE, &HFF, 0, 0, &HD4, &HFE}, outBuf.Skip(&HA).Take(6))
        Assert.Equal(New Byte() {&H56, &H34, &H12, 0}, outBuf.Skip(&H86).Take(4))
        ' 16777215 is &HFFFFFF, the largest value that fits in three bytes, so the fourth byte
        ' stays 0.
        Assert.Equal(New Byte() {&HFF, &HFF, &HFF, 0}, outBuf.Skip(&H126).Take(4))
        ' Year 19 and week 7 are written as two digits each, "19" and "07". The password "abc"
        ' follows, padded with spaces to fill the 13 bytes.
        Assert.Equal("1907abc      ", System.Text.Encoding.ASCII.GetString(outBuf, &H59, 13))

        Dim r = NewRadio()
        Dim image = outBuf.ToArray()
        ' The image is decoded into a fresh record and encoded again. A byte-for-byte match shows
        ' that no field was lost or changed on the way.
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
        ' The image from an earlier read is all &H5A. Bytes 2 to 4 of the output keep that value,
        ' while bytes 0 and 1 are rebuilt entirely from the flags, since C1 and 20 keep none of
        ' 5A's other bits.
        inbuf = Enumerable.Repeat(CByte(&H5A), 1024).ToArray()
        Assert.True(RadioDataToOutbuf(d, 46, "LM-600", 1, 46))
        ' EFlag0's &H80 combined with the two byte-0 flags gives &HC1, so those two flags account
        ' for &H41 between them. WeatherCh 3 is byte 5.
        Assert.Equal(New Byte() {&HC1, &H20, &H5A, &H5A, &H5A, 3}, outBuf.Take(6))
        Assert.Equal(&H46, CInt(DestRadio.RadioType))
    End Sub

End Class
