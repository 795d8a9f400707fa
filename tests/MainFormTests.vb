Imports LM_PCPS

''' <summary>
''' The main form as the program's start makes it: the default instance, shown.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartsDisconnectedWithRadioMenuDisabled()
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Assert.Equal("Dis-Connected", f.lblComStatus.Text)
        Assert.False(f._menuRadio_0.Enabled)
    End Sub

    ''' <summary>
    ''' Help > LM\RIB Programmer opens the help document beside the program through the shell
    ''' (stubs/winshell.c): no exception and no error box. Under the test host the program's
    ''' folder is the host's, so the document the build put beside LMPCPS.exe is copied there.
    ''' </summary>
    <Fact>
    Public Sub HelpOpensTheHelpDocument()
        Dim f As frmMain = LM_PCPS.My.MyProject.Forms.frmMain
        f.Show()
        Dim doc As String = IO.Path.Combine(Application.StartupPath, HelpFileName)
        Dim copied As Boolean = Not IO.File.Exists(doc)
        If copied Then IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), HelpFileName), doc)
        Dim box As String = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray()
                                   box = m.Text
                                   m.Close()
                               Next
                           End Sub
        t.Start()
        Try
            f.tsmDMR_Series.PerformClick()
        Finally
            t.Dispose()
            If copied Then IO.File.Delete(doc)
        End Try
        Assert.Null(box)
    End Sub

End Class
