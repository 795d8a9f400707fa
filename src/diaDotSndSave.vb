''' <summary>
''' Dialog that has the radio send audio data when one of seven buttons is clicked. All seven
''' buttons share one handler, which shows a status panel and progress bar, passes "*62" plus the
''' clicked button's AccessibleDescription to frmMain.uploadMessage, and then hides the status UI
''' again.
''' </summary>
Public Class diaDotSndSave

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The command suffix and status detail come from the sender's AccessibleDescription and
    ''' AccessibleName. A new button needs both properties set and must be added to this Handles
    ''' list.
    ''' </summary>
    Private Sub cmdSaveAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchClosed.Click, cmdSwitchOpened.Click, cmdMessage1.Click, _
    cmdMessage2.Click, cmdMessage3.Click, cmdMessage4.Click, cmdAll.Click
        Me.Cursor = Cursors.WaitCursor
        UpdateAudioStatusBarText("Reading Radio", "Reading Audio Data from Radio...")
        Call SetStatusBar()
        ' Repaint before the blocking upload call so the status panel is visible while it runs.
        Me.Refresh()
        Comm.UpdateStatusBarText("Download Audio from radio", sender.Accessiblename)
        frmMain.uploadMessage("*62" & sender.AccessibleDescription)
        ' Also resets the progress bar's Maximum to 100 for the next run, but does not repaint.
        Call ResetStatusBar()
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub UpdateAudioStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        pnlStatus2.Visible = True
        pnlStatus2.BringToFront()
        LabelStatus2.Text = inTxt2
        LabelStatus.Text = inTxt
        Me.Refresh()
    End Sub

    Public Sub SetStatusBar()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
    Public Sub ResetStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
    End Sub

    ''' <summary>
    ''' Unlike ResetStatusBar, this repaints and leaves Maximum unchanged.
    ''' </summary>
    Public Sub HideStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub

    Private Sub diaDotSndSave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 clicks the main form's tsmDMR_Series menu item.
        If e.KeyValue = Keys.F1 Then
            frmMain.tsmDMR_Series.PerformClick()
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Me.Close()
        End If

    End Sub

    Private Sub diaDotSndSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        HideStatusBar()
    End Sub
End Class
