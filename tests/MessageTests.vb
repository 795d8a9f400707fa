Imports System.IO
Imports LM_PCPS

''' <summary>
''' Voice messages against the stand-in radio: Edit > Messages (frmMessages) imports a file into a
''' slot or records it from the received signal (diaRecMsg), plays it and saves it to a file; the
''' buttons of the main form's Message tabs and analog panel.
''' </summary>
Public Class MessageTests
    Implements IDisposable

    Private Shared ReadOnly Property Main As frmMain
        Get
            Return LM_PCPS.My.MyProject.Forms.frmMain
        End Get
    End Property
    Private Shared ReadOnly Air As Byte() = Enumerable.Range(0, 300).Select(Function(i) CByte(i * 7 And 255)).ToArray()
    Private Shared ReadOnly Temp As String = Path.GetTempFileName()

    ''' <summary>
    ''' Plugs a stand-in LM-700 on COM51, its received signal Air when signal is True, and reads it
    ''' once the program has found it, as a user does before Edit > Messages.
    ''' </summary>
    Private Shared Function Plug(Optional signal As Boolean = False) As StandInRadio
        File.WriteAllBytes(Temp & ".air", Air)
        Dim radio As New StandInRadio("LM-700", 51, If(signal, "--air " & Temp & ".air", ""))
        Main.Show()
        Main.DisableMenusNoComm()
        Main.StartThread()
        While Main.lblComStatus.Text <> "Connected" Or CurrComPort <> 51
            Application.DoEvents()
        End While
        Main.mRadio_Click(Main.mradioRead, EventArgs.Empty)
        Return radio
    End Function

    ''' <summary>
    ''' Leaves the program disconnected, as the other tests expect it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.DisableMenusNoComm()
    End Sub

    ''' <summary>
    ''' Runs act on the top form once it is a modal one named or captioned key: a modal form
    ''' blocks its caller, so a timer started before the call drives it.
    ''' </summary>
    Private Shared Function OnTop(key As String, act As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If f.Modal And (f.Name = key Or f.Text = key) Then
                                   t.Stop()
                                   act(f)
                               End If
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Clicks the button captioned text on a dialog, a file dialog's name box filled with file.
    ''' </summary>
    Private Shared Sub Press(f As Form, text As String, Optional file As String = Nothing)
        For Each c As Control In f.Controls
            If file IsNot Nothing AndAlso c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then c.Text = file
        Next
        f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    ''' <summary>
    ''' Edit > Messages; act on frmMessages, then its OK, which gives the main window back.
    ''' </summary>
    Private Shared Sub Messages(act As Action(Of frmMessages))
        OnTop("frmMessages", Sub(m)
                                 act(m)
                                 CType(m, frmMessages).cmdDone.PerformClick()
                             End Sub)
        Main.mEdit_Click(Main.mEditMessages, EventArgs.Empty)
        Assert.True(Main.Enabled)
    End Sub

    ''' <summary>
    ''' A click on a button of the main form, wherever it sits.
    ''' </summary>
    Private Shared Sub Click(b As Button)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Writes data as a new .S19 file of 32-byte S3 records from addr (the program leaves the
    ''' files it reads open).
    ''' </summary>
    Private Shared Function S19(addr As Integer, data As Byte()) As String
        Dim name As String = Path.GetTempFileName() & ".S19"
        Dim lines As New List(Of String) From {"S0030000FC"}
        For off As Integer = 0 To data.Length - 1 Step 32
            Dim rec As Byte() = {CByte(Math.Min(32, data.Length - off) + 5)}.Concat(BitConverter.GetBytes(addr + off).Reverse()).Concat(data.Skip(off).Take(32)).ToArray()
            lines.Add("S3" & BitConverter.ToString(rec).Replace("-", "") & (255 - (rec.Sum(Function(b) CInt(b)) And 255)).ToString("X2"))
        Next
        File.WriteAllLines(name, lines.Concat({"S70500000000FA"}))
        Return name
    End Function

    Private Shared Function Unhex(s As String) As Byte()
        Return Enumerable.Range(0, s.Length \ 2).Select(Function(i) Convert.ToByte(s.Substring(2 * i, 2), 16)).ToArray()
    End Function

    ''' <summary>
    ''' Message slot n as the stand-in's memory file holds it.
    ''' </summary>
    Private Shared Function Slot(radio As StandInRadio, n As Integer) As Byte()
        Return File.ReadAllLines(radio.MemFile).Where(Function(l) l.StartsWith("slot " & n & " ")).SelectMany(Function(l) Unhex(l.Split(" "c)(3))).ToArray()
    End Function

    <Fact>
    Public Sub ImportFromFileRecordsSlot3AndPlaysIt()
        Using radio As StandInRadio = Plug()
            ' Records at &H400: the import moves them to slot 3's base.
            Dim file As String = S19(&H400, Air.Take(128).ToArray())
            OnTop("Open", Sub(d) Press(d, "Open", file))
            OnTop("Play Voice Message?", Sub(d) Press(d, "Yes"))
            Echo = ""
            Messages(Sub(m)
                         m.rbSnd.PerformClick()
                         m.cmdDMRMessage1Rec.PerformClick()
                     End Sub)
            Assert.Equal(Air.Take(128), Slot(radio, 3))
            Assert.Contains("Playback Finished", Echo)
        End Using
    End Sub

    <Fact>
    Public Sub RecordFromSignalRecordsSlot1AndPlaysIt()
        Using radio As StandInRadio = Plug(signal:=True)
            Messages(Sub(m)
                         m.cmdSenseClosedRec.PerformClick()
                         m.cmdSenseClosedPlay.PerformClick()
                     End Sub)
            Assert.Equal(Air, Slot(radio, 1))
            Assert.Contains("Playback Finished", Echo)
        End Using
    End Sub

    ''' <summary>
    ''' In Edit > Messages, and with the analog panel's Record button.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub RecordWithoutSignalShowsTheCallersMessage(analog As Boolean)
        Using radio As StandInRadio = Plug()
            Dim title As String = ""
            OnTop("NO MESSAGE PROGRAMMED!", Sub(d)
                                                title = d.Text
                                                Press(d, "OK")
                                            End Sub)
            If analog Then Click(Main.cmdRecSensorOnMsg) Else Messages(Sub(m) m.cmdSenseClosedRec.PerformClick())
            Assert.Equal("NO MESSAGE PROGRAMMED!", title)
            Assert.Empty(Slot(radio, 1))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledFileDialogLeavesTheRadioUntouched()
        Using radio As StandInRadio = Plug()
            Dim before As String = File.ReadAllText(radio.MemFile)
            OnTop("Open", Sub(d) Press(d, "Cancel"))
            Messages(Sub(m)
                         m.rbSnd.PerformClick()
                         m.cmdDMRMessage1Rec.PerformClick()
                     End Sub)
            Assert.Equal(before, File.ReadAllText(radio.MemFile))
        End Using
    End Sub

    <Fact>
    Public Sub SaveToFileHoldsTheSlotsRecords()
        Using radio As StandInRadio = Plug()
            Process_srec_for_AT25(S19(2 * &H15000, Air.Take(128).ToArray()), "3")
            Dim file As String = Temp & ".saved.S19"
            OnTop("diaDotSndSave", Sub(d)
                                       CType(d, diaDotSndSave).cmdMessage1.PerformClick()
                                       Press(d, "OK")
                                   End Sub)
            OnTop("Save As", Sub(d) Press(d, "Save", file))
            Messages(Sub(m) m.cmdSndSave.PerformClick())
            Dim recs As String() = IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith("S3")).ToArray()
            Assert.Equal("0002A000", recs(0).Substring(4, 8))
            Assert.Equal(Air.Take(128), recs.SelectMany(Function(l) Unhex(l.Substring(12, l.Length - 14))))
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub MessageTabPlayReportsOnlyAFailure(filled As Boolean)
        Using radio As StandInRadio = Plug()
            If filled Then Process_srec_for_AT25(S19(2 * &H15000, Air), "3")
            Dim shown As String = Nothing
            Dim t As Timer = OnTop("LMPCPS", Sub(d)
                                                 shown = CStr(d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
                                                 Press(d, "OK")
                                             End Sub)
            Click(Main.cmdMessage1Play)
            t.Dispose()
            Assert.Equal(If(filled, Nothing, "Message did not Play"), shown)
        End Using
    End Sub

    <Fact>
    Public Sub MessageTabRecordOpensEditMessages()
        Using radio As StandInRadio = Plug()
            Dim opened As Boolean = False
            OnTop("frmMessages", Sub(m)
                                     opened = True
                                     m.Close()
                                 End Sub)
            Click(Main.cmdMessage1Save)
            Assert.True(opened)
        End Using
    End Sub

    <Fact>
    Public Sub AnalogRecordAndPlayButtonsUseTheirSlots()
        Using radio As StandInRadio = Plug(signal:=True)
            Click(Main.cmdRecSensorOnMsg)
            Click(Main.cmdRecSensorOffMsg)
            Assert.Equal(Air, Slot(radio, 1))
            Assert.Equal(Air, Slot(radio, 2))
            Click(Main.cmdPlaySensorOnMsg)
            Assert.Contains("Playing message 1", Echo)
            Click(Main.cmdPlaySensorOffMsg)
            Assert.Contains("Playing message 2", Echo)
        End Using
    End Sub

End Class
