<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaDotSndSave
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button
        Me.cmdMessage2 = New System.Windows.Forms.Button
        Me.cmdMessage1 = New System.Windows.Forms.Button
        Me.cmdSwitchOpened = New System.Windows.Forms.Button
        Me.cmdSwitchClosed = New System.Windows.Forms.Button
        Me.cmdMessage4 = New System.Windows.Forms.Button
        Me.cmdMessage3 = New System.Windows.Forms.Button
        Me.pnlStatus2 = New System.Windows.Forms.Panel
        Me.LabelStatus2 = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdAll = New System.Windows.Forms.Button
        Me.pnlStatus2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OK_Button.Location = New System.Drawing.Point(82, 220)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "&OK"
        '
        'cmdMessage2
        '
        Me.cmdMessage2.AccessibleDescription = "4"
        Me.cmdMessage2.AccessibleName = "Message 2"
        Me.cmdMessage2.Location = New System.Drawing.Point(12, 97)
        Me.cmdMessage2.Name = "cmdMessage2"
        Me.cmdMessage2.Size = New System.Drawing.Size(173, 22)
        Me.cmdMessage2.TabIndex = 94
        Me.cmdMessage2.Text = "Save Message 2"
        '
        'cmdMessage1
        '
        Me.cmdMessage1.AccessibleDescription = "3"
        Me.cmdMessage1.AccessibleName = "Message 1"
        Me.cmdMessage1.Location = New System.Drawing.Point(12, 68)
        Me.cmdMessage1.Name = "cmdMessage1"
        Me.cmdMessage1.Size = New System.Drawing.Size(173, 22)
        Me.cmdMessage1.TabIndex = 93
        Me.cmdMessage1.Text = "Save Message 1"
        '
        'cmdSwitchOpened
        '
        Me.cmdSwitchOpened.AccessibleDescription = "2"
        Me.cmdSwitchOpened.AccessibleName = "Switch Opened"
        Me.cmdSwitchOpened.Location = New System.Drawing.Point(12, 39)
        Me.cmdSwitchOpened.Name = "cmdSwitchOpened"
        Me.cmdSwitchOpened.Size = New System.Drawing.Size(173, 22)
        Me.cmdSwitchOpened.TabIndex = 92
        Me.cmdSwitchOpened.Text = "Save Switch Opened"
        '
        'cmdSwitchClosed
        '
        Me.cmdSwitchClosed.AccessibleDescription = "1"
        Me.cmdSwitchClosed.AccessibleName = "Switch Closed "
        Me.cmdSwitchClosed.Location = New System.Drawing.Point(12, 10)
        Me.cmdSwitchClosed.Name = "cmdSwitchClosed"
        Me.cmdSwitchClosed.Size = New System.Drawing.Size(173, 22)
        Me.cmdSwitchClosed.TabIndex = 89
        Me.cmdSwitchClosed.Text = "Save Switch Closed "
        '
        'cmdMessage4
        '
        Me.cmdMessage4.AccessibleDescription = "6"
        Me.cmdMessage4.AccessibleName = "Message 4"
        Me.cmdMessage4.Location = New System.Drawing.Point(12, 155)
        Me.cmdMessage4.Name = "cmdMessage4"
        Me.cmdMessage4.Size = New System.Drawing.Size(173, 22)
        Me.cmdMessage4.TabIndex = 90
        Me.cmdMessage4.Text = "Save Message 4l"
        '
        'cmdMessage3
        '
        Me.cmdMessage3.AccessibleDescription = "5"
        Me.cmdMessage3.AccessibleName = "Message 3"
        Me.cmdMessage3.Location = New System.Drawing.Point(12, 126)
        Me.cmdMessage3.Name = "cmdMessage3"
        Me.cmdMessage3.Size = New System.Drawing.Size(173, 22)
        Me.cmdMessage3.TabIndex = 91
        Me.cmdMessage3.Text = "SaveMessage 3"
        '
        'pnlStatus2
        '
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(0, 114)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(230, 134)
        Me.pnlStatus2.TabIndex = 95
        '
        'LabelStatus2
        '
        Me.LabelStatus2.AutoSize = True
        Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStatus2.Location = New System.Drawing.Point(29, 48)
        Me.LabelStatus2.Name = "LabelStatus2"
        Me.LabelStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStatus2.Size = New System.Drawing.Size(119, 15)
        Me.LabelStatus2.TabIndex = 18
        Me.LabelStatus2.Text = "Programming Radio"
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStatus.Location = New System.Drawing.Point(4, 19)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
        Me.LabelStatus.TabIndex = 16
        Me.LabelStatus.Text = "Programming Radio"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 67)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(222, 41)
        Me.ProgressBar1.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAll)
        Me.Panel1.Controls.Add(Me.cmdMessage2)
        Me.Panel1.Controls.Add(Me.cmdMessage1)
        Me.Panel1.Controls.Add(Me.cmdSwitchOpened)
        Me.Panel1.Controls.Add(Me.cmdSwitchClosed)
        Me.Panel1.Controls.Add(Me.cmdMessage4)
        Me.Panel1.Controls.Add(Me.cmdMessage3)
        Me.Panel1.Location = New System.Drawing.Point(18, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(188, 215)
        Me.Panel1.TabIndex = 96
        '
        'cmdAll
        '
        Me.cmdAll.AccessibleDescription = "0"
        Me.cmdAll.AccessibleName = "Voice Alert"
        Me.cmdAll.Location = New System.Drawing.Point(12, 184)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(173, 22)
        Me.cmdAll.TabIndex = 95
        Me.cmdAll.Text = "Save All"
        '
        'diaDotSndSave
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 251)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlStatus2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaDotSndSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save .snd files"
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents cmdMessage2 As System.Windows.Forms.Button
    Friend WithEvents cmdMessage1 As System.Windows.Forms.Button
    Friend WithEvents cmdSwitchOpened As System.Windows.Forms.Button
    Friend WithEvents cmdSwitchClosed As System.Windows.Forms.Button
    Friend WithEvents cmdMessage4 As System.Windows.Forms.Button
    Friend WithEvents cmdMessage3 As System.Windows.Forms.Button
    Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
    Public WithEvents LabelStatus2 As System.Windows.Forms.Label
    Public WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAll As System.Windows.Forms.Button

End Class
