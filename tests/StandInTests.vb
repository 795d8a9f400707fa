Imports LM_PCPS

''' <summary>
''' The stand-ins for the hosts, through the program's own radio detection.
''' </summary>
Public Class StandInTests

    <Fact>
    Public Sub PluggingInConnectsAndEnablesTheRadioMenu()
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        f.DisableMenusNoComm()
        Using radio As New StandInRadio("LM-700", 41)
            CurrComPort = 0
            ' What frmMain_Load starts: DetectUSB.FindPorts, then FoundUSB -> EnableMenus_wComm.
            f.StartThread()
            Dim until As Date = Now.AddSeconds(15)
            While Not (f.lblComStatus.Text = "Connected" And f._menuRadio_0.Enabled And CurrComPort = 41) And Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal("Connected", f.lblComStatus.Text)
            Assert.True(f._menuRadio_0.Enabled)
            Assert.Equal(41S, CurrComPort)
            Assert.True(Comm.PingRadio())
        End Using
        ' The program does not notice an unplug under Mono: leave it as one should have.
        f.DisableMenusNoComm()
    End Sub

    ''' <summary>With no radio plugged in, detection asks WMI again only after a pause, not in a
    ''' loop that keeps a processor busy.</summary>
    <Fact>
    Public Sub DetectionWithNoRadioPausesBetweenQueries()
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        f.StartThread()
        Dim used As TimeSpan = Process.GetCurrentProcess().TotalProcessorTime
        Threading.Thread.Sleep(2000)
        used = Process.GetCurrentProcess().TotalProcessorTime - used
        Assert.True(used.TotalSeconds < 1, used.ToString())
    End Sub

End Class
