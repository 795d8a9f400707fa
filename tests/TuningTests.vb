Imports LM_PCPS

''' <summary>
''' The tuning screen (the hidden Tune item) against a stand-in LM-600, entered as the menu does.
''' The stand-in's alignment bytes &amp;H340-&amp;H35F start at &amp;H78 + (address And 15), its
''' factory copies (+&amp;H20) the same.
''' </summary>
Public Class TuningTests

    ''' <summary>
    ''' Every test drives the program's one default frmMain instance, so each leaves the form with
    ''' tuning off and the menus disabled for the next.
    ''' </summary>
    Private ReadOnly f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain

    ''' <summary>
    ''' Plugs a stand-in in, clicks the Tune item, runs the job, then leaves tuning and the radio.
    ''' </summary>
    Private Sub Tuning(ByVal job As Action(Of StandInRadio))
        f.Show()
        Using radio As New StandInRadio("LM-600", 81)
            f.EnableMenus_wComm()
            ' Enters tuning through the menu's own click handler, with mTuneRadio as sender.
            f.mEdit_Click(f.mTuneRadio, EventArgs.Empty)
            Try
                job(radio)
            Finally
                ' Clicking again only while still checked, since a job such as cmdExit may already
                ' have left tuning and a second click would re-enter it.
                If f.mTuneRadio.Checked Then f.mEdit_Click(f.mTuneRadio, EventArgs.Empty)
                f.DisableMenusNoComm()
            End Try
        End Using
    End Sub

    Private Function State(ByVal radio As StandInRadio, ByVal key As String) As String
        Return IO.File.ReadAllLines(radio.MemFile).Last(Function(l) l.StartsWith("state " & key & " ")).Split(" "c)(2)
    End Function

    ''' <summary>
    ''' The user moves the slider one step to the right.
    ''' </summary>
    Private Sub StepSlider(ByVal hsb As HScrollBar)
        ' OnScroll is protected, so it is reached through reflection; it raises Scroll with
        ' NewValue = Value + 1, as one click on the right arrow would.
        GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(hsb, {New ScrollEventArgs(ScrollEventType.SmallIncrement, hsb.Value, hsb.Value + 1)})
    End Sub

    <Fact>
    Public Sub TuneItemShowsTheRadiosAlignment()
        Tuning(Sub(radio)
                   Assert.True(f.pnlTune.Visible)
                   ' Each shown value is &H78 + (address And 15): &H340 gives 120 + 0 = 120, and
                   ' &H34B gives 120 + 11 = 131.
                   Assert.Equal("120", f.rtbFreqAdj.Text)          '&H340
                   Assert.Equal("131", f.rtbQCDevNB.Text)          '&H34B
                   Assert.Equal("129", f.rtbVoiceWB.Text)          '&H359
                   Assert.Equal("127", f.rtb2toneWBDev.Text)       '&H357
                   Assert.Equal("125", f.rtbLowPwr.Text)           '&H345
                   ' &H35D gives 120 + 13 = 133, and 133 / 32 = 4.15625 s, shown as 4156.
                   Assert.Equal("4156", f.rtbDTMFStartDly.Text)    '&H35D = 133 / 32 s
               End Sub)
    End Sub

    ''' <summary>
    ''' Each panel's Save writes its own alignment byte: the one its Tune and slider changed.
    ''' </summary>
    <Theory>
    <InlineData("cmdFreq", "_cmdTune_1", "_hsbAdjust_1", "_cmdSave_1", &H340)>
    <InlineData("cmdTone", "_cmdTune_3", "_hsbAdjust_3", "_cmdSave_3", &H358)>
    <InlineData("cmdDev", "_cmdTune_4", "_hsbAdjust_4", "_cmdSave_4", &H359)>
    <InlineData("cmdDTMF", "_cmdTune_7", "_hsbAdjust_7", "_cmdSave_7", &H357)>
    <InlineData("cmdPower", "_cmdTune_5", "_hsbAdjust_5", "_cmdSave_5", &H345)>
    Public Sub TuneSliderStepAndSaveWriteTheAlignmentByte(panel As String, tune As String, slider As String, save As String, address As Integer)
        Tuning(Sub(radio)
                   ' Controls.Find searches nested panels too; (0) throws if the name is missing.
                   Dim hsb As HScrollBar = f.Controls.Find(slider, True)(0)
                   ' The panel button comes first so that the Tune click after it keys up for that
                   ' panel; the test then expects tx 1 and mode 0B.
                   CType(f.Controls.Find(panel, True)(0), Button).PerformClick()
                   CType(f.Controls.Find(tune, True)(0), Button).PerformClick()
                   Assert.Equal("1", State(radio, "tx"))
                   Assert.Equal("0B", State(radio, "mode"))
                   StepSlider(hsb)
                   CType(f.Controls.Find(save, True)(0), Button).PerformClick()
                   Assert.Equal("0", State(radio, "tx"))
                   ' The saved byte must equal the NewValue that StepSlider reported.
                   Assert.Equal(hsb.Value + 1, CInt(radio.ReadConfig(address, 1)(0)))
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelRestoresTheShownValue()
        Tuning(Sub(radio)
                   f._cmdTune_1.PerformClick()
                   ' The live value is written in hex: 78 is &H78 = 120, the value shown in
                   ' rtbFreqAdj.
                   Assert.Equal("78", State(radio, "live"))
                   StepSlider(f._hsbAdjust_1)
                   Assert.Equal("121", Trim(f.rtbFreqAdj.Text))
                   f.cmdCancel_1.PerformClick()
                   Assert.Equal("120", Trim(f.rtbFreqAdj.Text))
                   Assert.Equal("0", State(radio, "tx"))
                   ' Cancel never wrote memory, so &H340 still holds 120.
                   Assert.Equal(120, CInt(radio.ReadConfig(&H340, 1)(0)))
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetWritesTheFactoryCopies()
        Tuning(Sub(radio)
                   f._cmdTune_1.PerformClick()
                   StepSlider(f._hsbAdjust_1)
                   f._cmdSave_1.PerformClick()
                   ' One step from 120 has been saved as 121.
                   Assert.Equal(121, CInt(radio.ReadConfig(&H340, 1)(0)))
                   ' OK on the confirmation box, once it shows
                   Dim t As New Timer With {.Interval = 300}
                   AddHandler t.Tick, Sub()
                                          Dim box As Form = Application.OpenForms.Cast(Of Form).Last()
                                          If box IsNot f Then
                                              t.Stop()
                                              box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                          End If
                                      End Sub
                   t.Start()
                   f.cmdReset.PerformClick()
                   ' After the reset, &H340-&H35F equal their factory copies at &H360-&H37F.
                   Assert.Equal(radio.ReadConfig(&H360, 32), radio.ReadConfig(&H340, 32))
                   ' The shown value drops back from the saved 121 to the factory 120.
                   Assert.Equal("120", f.rtbFreqAdj.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitLeavesTheTuningScreen()
        Tuning(Sub(radio)
                   ' Exit leaves tuning itself, so Tuning's Finally does not click mTuneRadio
                   ' again.
                   f.cmdExit.PerformClick()
                   Assert.False(f.mTuneRadio.Checked)
                   Assert.False(f.pnlTune.Visible)
                   Assert.True(f.pnlMain_DMR.Visible)
               End Sub)
    End Sub

End Class
