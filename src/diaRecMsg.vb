Option Strict Off
Option Explicit On

Public Class diaRecMsg
    Inherits System.Windows.Forms.Form

    Public Sub LoadForm(ByVal sender As Object)
        Throw New NotImplementedException()
    End Sub

End Class
