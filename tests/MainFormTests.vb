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

End Class
