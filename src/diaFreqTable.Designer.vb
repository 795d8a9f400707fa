<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaFreqTable
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstFreqTable = New System.Windows.Forms.ListBox
        Me.cmdDone = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstFreqTable
        '
        Me.lstFreqTable.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.lstFreqTable.IntegralHeight = False
        Me.lstFreqTable.Location = New System.Drawing.Point(12, 12)
        Me.lstFreqTable.Name = "lstFreqTable"
        Me.lstFreqTable.Size = New System.Drawing.Size(260, 300)
        Me.lstFreqTable.TabIndex = 0
        '
        'cmdDone
        '
        Me.cmdDone.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdDone.Location = New System.Drawing.Point(108, 322)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(67, 23)
        Me.cmdDone.TabIndex = 1
        Me.cmdDone.Text = "&OK"
        '
        'diaFreqTable
        '
        Me.AcceptButton = Me.cmdDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdDone
        Me.ClientSize = New System.Drawing.Size(284, 353)
        Me.Controls.Add(Me.lstFreqTable)
        Me.Controls.Add(Me.cmdDone)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaFreqTable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frequency Table"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstFreqTable As System.Windows.Forms.ListBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button

End Class
