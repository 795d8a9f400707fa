Option Strict Off
Option Explicit On

Public Class diaFreqTable
    Inherits System.Windows.Forms.Form

End Class
