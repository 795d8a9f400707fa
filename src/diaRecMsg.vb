Option Strict Off
Option Explicit On

''' <summary>
''' Records one voice message slot from the signal the radio receives: cmd_RCD_Msg and the slot
''' digit, answered "Recording n", then "Record Finished" or "No Signal".
''' </summary>
Public Class diaRecMsg

    Private Slot As String

    ''' <summary>
    ''' Records the slot in the sender's AccessibleDescription and returns when the radio is done.
    ''' A failure shows msgtext and msgtitle, which the caller set.
    ''' </summary>
    Public Sub LoadForm(ByVal sender As Object)
        Slot = sender.AccessibleDescription
        Me.Text = "Record " & sender.AccessibleName
        LabelStatus.Text = "Recording " & sender.AccessibleName
        LabelStatus2.Text = "Transmit the message to the radio now."
        ' Timer1 starts the recording once the dialog shows, each time it is loaded.
        Timer1.Enabled = True
        Me.ShowDialog()
        If InStr(Echo, "Record Finished", CompareMethod.Text) = 0 Then
            MsgBox(msgtext, , msgtitle)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Refresh()
        TuningComm.SendCommandToRadio(cmd_RCD_Msg & Slot, 0, Echo, 6)
        Dim mStartTime As Double = DateAndTime.Timer
        ' The radio ends with "Record Finished" when the received signal stops, or "No Signal".
        ' The wait is as long as a Play is given, and ends at once on a closed port.
        Do While frmMain.SerialPort1.IsOpen And InStr(Echo, "Finished") = 0 And InStr(Echo, "No Signal") = 0 _
                And DateAndTime.Timer <= mStartTime + 47
            Echo = Echo & frmMain.SerialPort1.ReadExisting()
            LabelStatus2.Text = Echo
            Application.DoEvents()
            Sleep(10)
        Loop
        Me.Close()
    End Sub

End Class
