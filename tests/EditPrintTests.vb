Imports LM_PCPS
Imports System.Text.RegularExpressions

''' <summary>
''' The Edit menu's dialogs and tab items, and File > Print, Print Preview and Page Setup,
''' driven through frmMain's menu handlers, against a stand-in radio where the job reads or
''' programs it.
''' </summary>
Public Class EditPrintTests
    Implements IDisposable

    Private ReadOnly f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
    ''' <summary>What to do with the next modal windows in turn; one without an answer gets OK.</summary>
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private seen, answered As Form
    Private WithEvents answerer As New Timer With {.Interval = 300, .Enabled = True}

    ''' <summary>An exception a form's Load raised (Mono would otherwise quit the program).</summary>
    Private thrown As Exception

    Public Sub New()
        f.Show()
        f.EnableMenus_wComm()
        AddHandler Application.ThreadException, AddressOf Raised
    End Sub

    Private Sub Raised(sender As Object, e As Threading.ThreadExceptionEventArgs)
        thrown = e.Exception
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Raised
        answerer.Dispose()
        f.DisableMenusNoComm()
    End Sub

    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If box Is Nothing OrElse box Is answered Then Return
        ' answered one tick after it shows, once its own Load and Shown have filled it
        If box IsNot seen Then seen = box : Return
        answered = box
        If answers.Count > 0 Then answers.Dequeue()(box) Else CType(box.AcceptButton, IButtonControl).PerformClick()
    End Sub

    Private Shared Function Find(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Click(form As Form, name As String)
        CType(Find(form, name), Button).PerformClick()
    End Sub

    Private Sub Read()
        f.mRadio_Click(f.mradioRead, EventArgs.Empty)
    End Sub

    ''' <summary>Radio > Read of a stand-in LM-700, unplugged again.</summary>
    Private Sub ReadLm700()
        Using radio As New StandInRadio("LM-700", 74)
            Read()
        End Using
    End Sub

    ''' <summary>Radio > Program as the menu item does it, so only with the main form usable
    ''' again after a dialog; OK to its closing message.</summary>
    Private Sub Program()
        f.mradioProgram.PerformClick()
    End Sub

    ''' <summary>Edit > Radio Frequency: answer types text into the dialog's frequency box and
    ''' returns what the box showed when the dialog opened.</summary>
    Private Function EditFrequency(answer As Action(Of Form)) As String
        Dim shown = ""
        answers.Enqueue(Sub(d)
                            shown = Find(d, "rtbRxFreq").Text
                            answer(d)
                            Click(d, "cmdDone")
                        End Sub)
        f.mEdit_Click(f.mEdit_Frequency, EventArgs.Empty)
        Assert.Null(thrown)
        Return shown
    End Function

    Private Shared Function Run(cmd As String, args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(cmd, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    ''' <summary>File > Print, OK in the print dialog; returns the PDF cups-pdf writes to ~/PDF.</summary>
    Private Function PrintPdf() As String
        Dim dir = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim start = Date.Now.AddSeconds(-1)
        answers.Enqueue(Sub(d) CType(d.Controls.Cast(Of Control).First(Function(c) c.Text = "OK"), Button).PerformClick())
        f.mFile_Click(f.mfilePrint, EventArgs.Empty)
        For i = 1 To 100
            Threading.Thread.Sleep(200)
            Dim pdf = If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.pdf").FirstOrDefault(Function(p) IO.File.GetLastWriteTime(p) >= start), Nothing)
            If pdf IsNot Nothing AndAlso Run("pdfinfo", """" & pdf & """").Contains("Pages:") Then Return pdf
        Next
        Throw New Xunit.Sdk.XunitException("no PDF in " & dir)
    End Function

    ''' <summary>File > Page Setup with these margins (Mono's dialog takes millimetres).</summary>
    Private Sub PageSetup(left As Integer, top As Integer, bottom As Integer)
        answers.Enqueue(Sub(d)
                            Find(d, "textbox_left").Text = CStr(left)
                            Find(d, "textbox_top").Text = CStr(top)
                            Find(d, "textbox_bottom").Text = CStr(bottom)
                            Click(d, "button_ok")
                        End Sub)
        f.mfilePageSetup.PerformClick()
    End Sub

    ''' <summary>A custom frequency: the DMR image holds FreqId 0, the band, then the frequency in
    ''' Hz low byte first; the analog channel row the UHF code 451 * 160 - 47616, high byte first,
    ''' for receive and again for transmit.</summary>
    <Theory>
    <InlineData("LM-700", 71, "cmbTableSelection", 4, "151.820000", 0, "0004E0960C09")>
    <InlineData("LM-600", 72, "cmbRxFrqTable", 0, "451.00000", &H20, "5FE05FE0")>
    Public Sub RadioFrequencyIsProgrammedAndAFreshReadShowsIt(model As String, port As Short, custom As String, index As Integer, freq As String, address As Integer, image As String)
        Using radio As New StandInRadio(model, port)
            Read()
            EditFrequency(Sub(d)
                              CType(Find(d, custom), ComboBox).SelectedIndex = index
                              Find(d, "rtbRxFreq").Text = freq
                          End Sub)
            Assert.True(f.Enabled)
            Program()
            Assert.Equal(image, BitConverter.ToString(radio.ReadConfig(address, image.Length \ 2)).Replace("-", ""))
            Read()
            Assert.Equal(freq, EditFrequency(Sub(d) Return))
        End Using
    End Sub

    <Fact>
    Public Sub RadioIdShowsTheRadiosMemoryAndItsPasswordIsProgrammed()
        ' the model box as the program starts: an LM-600 read before leaves it at the LM-700's place
        f.cmbDMRType.SelectedIndex = f.cmbDMRType.Items.Count - 1
        Using radio As New StandInRadio("LM-700", 73)
            Read()
            Dim shown = ""
            answers.Enqueue(Sub(d)
                                shown = String.Join("|", {"lblModel", "lblCaseSernNum", "lblPCBSernNum", "lblEEDOM", "lblUHFMaxFreq", "lblVHFMinFreq"}.Select(Function(n) Find(d, n).Text))
                                Find(d, "rtbPw").Text = "NEWPW"
                                Click(d, "cmdDone")
                            End Sub)
            f.mEdit_Click(f.mRadioID, EventArgs.Empty)
            Assert.True(f.Enabled)
            Program()
            Assert.Equal("Model:  LM-700DMR Loudmouth Wireless PA speaker|Case Serial Number:  LM70000001|Board Serial Number:  DB00000001|Date of Manufacture:  2024 week 15|UHF Maximum Frequency:  470 MHz|VHF Minimum Frequency:  136 MHz", shown)
            Assert.Equal("NEWPW    ", Text.Encoding.ASCII.GetString(radio.ReadConfig(&H5D, 9)))
        End Using
    End Sub

    <Theory>
    <InlineData("tsmGlobalOpt", "tpGlobalOpt")>
    <InlineData("tsmLive", "tpLive")>
    <InlineData("tsmSenseClosed", "tpSenseClosed")>
    <InlineData("tsmSenseOpened", "tpSenseOpened")>
    <InlineData("tsmMessage1", "tpMessage1")>
    <InlineData("tsmMessage4", "tpMessage4")>
    Public Sub EditTabItemsSelectTheirTabs(item As String, tab As String)
        f.EnableMenus("mfileOpen")
        f._menuEdit_0.DropDownItems(item).PerformClick()
        Assert.Equal(tab, f.tcMain.SelectedTab.Name)
    End Sub

    <Fact>
    Public Sub FrequencyTableListsTheModelsTableRows()
        ' as the VHF table choice in Edit > Radio Frequency leaves them
        Globals.VHFmodel = True
        Globals.N_Table_Freqs = 27
        f.Init_Freq_Table_NB2()
        Dim rows As String() = Nothing
        answers.Enqueue(Sub(d)
                            rows = CType(Find(d, "lstFreqTable"), ListBox).Items.Cast(Of String).ToArray()
                            Click(d, "cmdDone")
                        End Sub)
        f.mEdit_Click(f.mFrequency_Table, EventArgs.Empty)
        Assert.Equal(27, rows.Length)
        Assert.Equal(f.dot_star_tag(151.625F, 0), rows(0))
        Assert.Equal(f.dot_star_tag(158.4075F, 255), rows(26))
    End Sub

    ''' <summary>Every word of the report is on the printed pages, in order (under Mono the page
    ''' was drawn 1.39 times too large and clipped, losing the header's date and lower lines).</summary>
    <Fact>
    Public Sub FilePrintMakesAPdfOfTheRadiosSettings()
        ReadLm700()
        Dim text = Run("pdftotext", "-layout """ & PrintPdf() & """ -").Replace(ChrW(&HFB00), "ff").Replace(ChrW(&HFB01), "fi")
        Assert.Contains("STAND-IN RADIO", text)
        Assert.Equal(Regex.Split(NewPrint.PBox.Text.Trim(), "\s+"), Regex.Split(text.Trim(), "\s+"))
    End Sub

    <Fact>
    Public Sub PageSetupMarginsReachThePrintout()
        ReadLm700()
        PageSetup(50, 40, 25)
        Dim first = Regex.Match(Run("pdftotext", "-bbox """ & PrintPdf() & """ -"), "<word xMin=""([\d.]+)"" yMin=""([\d.]+)""")
        ' 50 mm = 141.7 pt from the left edge, 40 mm = 113.4 pt from the top
        Assert.InRange(CDbl(first.Groups(1).Value), 140, 144)
        Assert.InRange(CDbl(first.Groups(2).Value), 112, 116)
    End Sub

    ''' <summary>With margins that split the report over pages, the preview shows as many pages
    ''' as the printout, its text starting at the top margin.</summary>
    <Fact>
    Public Sub PrintPreviewShowsTheSamePages()
        ReadLm700()
        PageSetup(25, 100, 100)
        Dim pages = CInt(Regex.Match(Run("pdfinfo", """" & PrintPdf() & """"), "Pages:\s+(\d+)").Groups(1).Value)
        Dim shown As Drawing.Printing.PreviewPageInfo() = Nothing, ink = 0
        answers.Enqueue(Sub(d)
                            For i = 1 To 50
                                Application.DoEvents()
                                shown = GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(NewPrint.PrintPreviewDialog1.PrintPreviewControl)
                                If shown IsNot Nothing AndAlso shown.Length > 0 Then Exit For
                                Threading.Thread.Sleep(100)
                            Next
                            Dim page As Drawing.Bitmap = shown.FirstOrDefault()?.Image
                            If page IsNot Nothing Then ink = Enumerable.Range(0, page.Height).First(Function(y) Enumerable.Range(0, page.Width).Any(Function(x) page.GetPixel(x, y).R < 128))
                            d.Close()
                        End Sub)
        f.mfilePrintPreview.PerformClick()
        Assert.True(pages > 1)
        Assert.Equal(pages, shown.Length)
        ' 100 mm top margin = 394 hundredths of an inch = 394 preview pixels
        Assert.InRange(ink, 392, 400)
    End Sub

End Class
