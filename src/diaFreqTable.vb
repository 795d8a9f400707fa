Option Strict Off
Option Explicit On

''' <summary>
''' Shows the model's frequency table, one row per entry of RadioData.FreqTable and BWTable as
''' dot_star_tag gives it (channel number, frequency and tag), the same rows frmDMRConvChnl lists
''' in its table combo without its "None" line.
''' </summary>
Public Class diaFreqTable

    Private Sub diaFreqTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim row As Integer
        lstFreqTable.Items.Clear()
        For row = 0 To N_Table_Freqs - 1
            lstFreqTable.Items.Add(frmMain.dot_star_tag(RadioData.FreqTable(row), RadioData.BWTable(row)))
        Next row
    End Sub
End Class
