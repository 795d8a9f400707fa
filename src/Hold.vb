' Enables the call-tone duration panel when any call-tone radio button other than the disable
' option raises its change event, and disables it otherwise.
Option Compare Text
Option Strict Off
Option Explicit On
Public Class Hold
    Private Sub rbSendCallTone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSendCallToneDis.CheckedChanged, rbSendCallToneHigh.CheckedChanged, rbSendCallToneLow.CheckedChanged
        ' Reading name from an untyped sender needs Option Strict Off, and Option Compare Text
        ' makes this match case-insensitive.
        If sender.name = "rbSendCallToneDis" Then
            pnlCallToneDuration.Enabled = False
        Else
            pnlCallToneDuration.Enabled = True
        End If
    End Sub
End Class
