<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmReadOnlyHidden
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Public WithEvents txtFinger As System.Windows.Forms.TextBox
	Public WithEvents lblDLFW As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblModel As System.Windows.Forms.Label
	Public WithEvents lblCustID As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReadOnlyHidden))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDone = New System.Windows.Forms.Button
        Me.rtbPw = New System.Windows.Forms.RichTextBox
        Me.rtbFinger = New System.Windows.Forms.RichTextBox
        Me.lblDLFW = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblCustID = New System.Windows.Forms.Label
        Me.flpRadioID = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlRadioID = New System.Windows.Forms.Panel
        Me.lblFCCCID = New System.Windows.Forms.Label
        Me.lblPCBSernNum = New System.Windows.Forms.Label
        Me.lblFWRev = New System.Windows.Forms.Label
        Me.lblEEDOM = New System.Windows.Forms.Label
        Me.lblCaseSernNum = New System.Windows.Forms.Label
        Me.flpHidden = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlHidden = New System.Windows.Forms.Panel
        Me.flpRF = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlRF = New System.Windows.Forms.Panel
        Me.lblUHFMinFreq = New System.Windows.Forms.Label
        Me.lblVHFMinFreq = New System.Windows.Forms.Label
        Me.lblUHFMaxFreq = New System.Windows.Forms.Label
        Me.lblVHFAlignFreq = New System.Windows.Forms.Label
        Me.lblUHFAlignFreq = New System.Windows.Forms.Label
        Me.lblVHFMaxFreq = New System.Windows.Forms.Label
        Me.lblRadioID = New System.Windows.Forms.Label
        Me.lblRF = New System.Windows.Forms.Label
        Me.lblHidden = New System.Windows.Forms.Label
        Me.flpRadioID.SuspendLayout()
        Me.pnlRadioID.SuspendLayout()
        Me.flpHidden.SuspendLayout()
        Me.pnlHidden.SuspendLayout()
        Me.flpRF.SuspendLayout()
        Me.pnlRF.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(264, 336)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(81, 32)
        Me.cmdDone.TabIndex = 0
        Me.cmdDone.Text = "&OK"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'rtbPw
        '
        Me.rtbPw.Location = New System.Drawing.Point(413, 38)
        Me.rtbPw.MaxLength = 9
        Me.rtbPw.Name = "rtbPw"
        Me.rtbPw.ShowSelectionMargin = True
        Me.rtbPw.Size = New System.Drawing.Size(137, 22)
        Me.rtbPw.TabIndex = 15
        Me.rtbPw.Text = ""
        '
        'rtbFinger
        '
        Me.rtbFinger.Location = New System.Drawing.Point(151, 14)
        Me.rtbFinger.MaxLength = 3
        Me.rtbFinger.Name = "rtbFinger"
        Me.rtbFinger.ShowSelectionMargin = True
        Me.rtbFinger.Size = New System.Drawing.Size(73, 22)
        Me.rtbFinger.TabIndex = 19
        Me.rtbFinger.Text = ""
        Me.rtbFinger.Visible = False
        '
        'lblDLFW
        '
        Me.lblDLFW.AutoSize = True
        Me.lblDLFW.BackColor = System.Drawing.SystemColors.Control
        Me.lblDLFW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDLFW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDLFW.Location = New System.Drawing.Point(148, 41)
        Me.lblDLFW.Name = "lblDLFW"
        Me.lblDLFW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDLFW.Size = New System.Drawing.Size(48, 13)
        Me.lblDLFW.TabIndex = 18
        Me.lblDLFW.Text = "lblDLFW"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(276, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Programming Password:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Finger Code:"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Date Last Re-Programmed:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(16, 16)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 13
        Me.lblModel.Text = "Model:"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(16, 40)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 12
        Me.lblCustID.Text = "Customer ID:"
        '
        'flpRadioID
        '
        Me.flpRadioID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpRadioID.Controls.Add(Me.pnlRadioID)
        Me.flpRadioID.Location = New System.Drawing.Point(8, 72)
        Me.flpRadioID.Name = "flpRadioID"
        Me.flpRadioID.Size = New System.Drawing.Size(259, 162)
        Me.flpRadioID.TabIndex = 15
        '
        'pnlRadioID
        '
        Me.pnlRadioID.Controls.Add(Me.lblFCCCID)
        Me.pnlRadioID.Controls.Add(Me.lblPCBSernNum)
        Me.pnlRadioID.Controls.Add(Me.lblFWRev)
        Me.pnlRadioID.Controls.Add(Me.lblEEDOM)
        Me.pnlRadioID.Controls.Add(Me.lblCaseSernNum)
        Me.pnlRadioID.Location = New System.Drawing.Point(3, 3)
        Me.pnlRadioID.Name = "pnlRadioID"
        Me.pnlRadioID.Size = New System.Drawing.Size(256, 154)
        Me.pnlRadioID.TabIndex = 0
        '
        'lblFCCCID
        '
        Me.lblFCCCID.AutoSize = True
        Me.lblFCCCID.BackColor = System.Drawing.SystemColors.Control
        Me.lblFCCCID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFCCCID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFCCCID.Location = New System.Drawing.Point(12, 104)
        Me.lblFCCCID.Name = "lblFCCCID"
        Me.lblFCCCID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFCCCID.Size = New System.Drawing.Size(131, 26)
        Me.lblFCCCID.TabIndex = 18
        Me.lblFCCCID.Text = "FCC Part 15 SDoC"  & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CAN RSS-GEN/CNR-Gen"
        '
        'lblPCBSernNum
        '
        Me.lblPCBSernNum.AutoSize = True
        Me.lblPCBSernNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblPCBSernNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPCBSernNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPCBSernNum.Location = New System.Drawing.Point(12, 60)
        Me.lblPCBSernNum.Name = "lblPCBSernNum"
        Me.lblPCBSernNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPCBSernNum.Size = New System.Drawing.Size(100, 13)
        Me.lblPCBSernNum.TabIndex = 17
        Me.lblPCBSernNum.Text = "PCB Serial Number:"
        '
        'lblFWRev
        '
        Me.lblFWRev.AutoSize = True
        Me.lblFWRev.BackColor = System.Drawing.SystemColors.Control
        Me.lblFWRev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFWRev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFWRev.Location = New System.Drawing.Point(12, 12)
        Me.lblFWRev.Name = "lblFWRev"
        Me.lblFWRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFWRev.Size = New System.Drawing.Size(90, 13)
        Me.lblFWRev.TabIndex = 14
        Me.lblFWRev.Text = "Firmware Version:"
        '
        'lblEEDOM
        '
        Me.lblEEDOM.AccessibleDescription = "Date of Manufacture:"
        Me.lblEEDOM.AutoSize = True
        Me.lblEEDOM.BackColor = System.Drawing.SystemColors.Control
        Me.lblEEDOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEEDOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEEDOM.Location = New System.Drawing.Point(12, 80)
        Me.lblEEDOM.Name = "lblEEDOM"
        Me.lblEEDOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEEDOM.Size = New System.Drawing.Size(108, 13)
        Me.lblEEDOM.TabIndex = 15
        Me.lblEEDOM.Text = "Date of Manufacture:"
        '
        'lblCaseSernNum
        '
        Me.lblCaseSernNum.AutoSize = True
        Me.lblCaseSernNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblCaseSernNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCaseSernNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCaseSernNum.Location = New System.Drawing.Point(12, 36)
        Me.lblCaseSernNum.Name = "lblCaseSernNum"
        Me.lblCaseSernNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCaseSernNum.Size = New System.Drawing.Size(103, 13)
        Me.lblCaseSernNum.TabIndex = 13
        Me.lblCaseSernNum.Text = "Case Serial Number:"
        '
        'flpHidden
        '
        Me.flpHidden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpHidden.Controls.Add(Me.pnlHidden)
        Me.flpHidden.Location = New System.Drawing.Point(8, 240)
        Me.flpHidden.Name = "flpHidden"
        Me.flpHidden.Size = New System.Drawing.Size(585, 78)
        Me.flpHidden.TabIndex = 16
        '
        'pnlHidden
        '
        Me.pnlHidden.Controls.Add(Me.rtbPw)
        Me.pnlHidden.Controls.Add(Me.Label4)
        Me.pnlHidden.Controls.Add(Me.rtbFinger)
        Me.pnlHidden.Controls.Add(Me.Label3)
        Me.pnlHidden.Controls.Add(Me.lblDLFW)
        Me.pnlHidden.Controls.Add(Me.Label12)
        Me.pnlHidden.Location = New System.Drawing.Point(3, 3)
        Me.pnlHidden.Name = "pnlHidden"
        Me.pnlHidden.Size = New System.Drawing.Size(578, 74)
        Me.pnlHidden.TabIndex = 0
        '
        'flpRF
        '
        Me.flpRF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpRF.Controls.Add(Me.pnlRF)
        Me.flpRF.Location = New System.Drawing.Point(320, 72)
        Me.flpRF.Name = "flpRF"
        Me.flpRF.Size = New System.Drawing.Size(273, 162)
        Me.flpRF.TabIndex = 17
        '
        'pnlRF
        '
        Me.pnlRF.Controls.Add(Me.lblUHFMinFreq)
        Me.pnlRF.Controls.Add(Me.lblVHFMinFreq)
        Me.pnlRF.Controls.Add(Me.lblUHFMaxFreq)
        Me.pnlRF.Controls.Add(Me.lblVHFAlignFreq)
        Me.pnlRF.Controls.Add(Me.lblUHFAlignFreq)
        Me.pnlRF.Controls.Add(Me.lblVHFMaxFreq)
        Me.pnlRF.Location = New System.Drawing.Point(3, 3)
        Me.pnlRF.Name = "pnlRF"
        Me.pnlRF.Size = New System.Drawing.Size(267, 158)
        Me.pnlRF.TabIndex = 0
        '
        'lblUHFMinFreq
        '
        Me.lblUHFMinFreq.AutoSize = True
        Me.lblUHFMinFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFMinFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFMinFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFMinFreq.Location = New System.Drawing.Point(12, 84)
        Me.lblUHFMinFreq.Name = "lblUHFMinFreq"
        Me.lblUHFMinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFMinFreq.Size = New System.Drawing.Size(129, 13)
        Me.lblUHFMinFreq.TabIndex = 26
        Me.lblUHFMinFreq.Text = "UHF Minimum Frequency:"
        '
        'lblVHFMinFreq
        '
        Me.lblVHFMinFreq.AutoSize = True
        Me.lblVHFMinFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFMinFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFMinFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFMinFreq.Location = New System.Drawing.Point(12, 12)
        Me.lblVHFMinFreq.Name = "lblVHFMinFreq"
        Me.lblVHFMinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFMinFreq.Size = New System.Drawing.Size(128, 13)
        Me.lblVHFMinFreq.TabIndex = 23
        Me.lblVHFMinFreq.Text = "VHF Minimum Frequency:"
        '
        'lblUHFMaxFreq
        '
        Me.lblUHFMaxFreq.AutoSize = True
        Me.lblUHFMaxFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFMaxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFMaxFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFMaxFreq.Location = New System.Drawing.Point(12, 108)
        Me.lblUHFMaxFreq.Name = "lblUHFMaxFreq"
        Me.lblUHFMaxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFMaxFreq.Size = New System.Drawing.Size(132, 13)
        Me.lblUHFMaxFreq.TabIndex = 25
        Me.lblUHFMaxFreq.Text = "UHF Maximum Frequency:"
        '
        'lblVHFAlignFreq
        '
        Me.lblVHFAlignFreq.AutoSize = True
        Me.lblVHFAlignFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFAlignFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFAlignFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFAlignFreq.Location = New System.Drawing.Point(12, 60)
        Me.lblVHFAlignFreq.Name = "lblVHFAlignFreq"
        Me.lblVHFAlignFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFAlignFreq.Size = New System.Drawing.Size(133, 13)
        Me.lblVHFAlignFreq.TabIndex = 21
        Me.lblVHFAlignFreq.Text = "VHF Alignment Frequency:"
        Me.lblVHFAlignFreq.Visible = False
        '
        'lblUHFAlignFreq
        '
        Me.lblUHFAlignFreq.AutoSize = True
        Me.lblUHFAlignFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblUHFAlignFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUHFAlignFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUHFAlignFreq.Location = New System.Drawing.Point(12, 132)
        Me.lblUHFAlignFreq.Name = "lblUHFAlignFreq"
        Me.lblUHFAlignFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUHFAlignFreq.Size = New System.Drawing.Size(134, 13)
        Me.lblUHFAlignFreq.TabIndex = 24
        Me.lblUHFAlignFreq.Text = "UHF Alignment Frequency:"
        Me.lblUHFAlignFreq.Visible = False
        '
        'lblVHFMaxFreq
        '
        Me.lblVHFMaxFreq.AutoSize = True
        Me.lblVHFMaxFreq.BackColor = System.Drawing.SystemColors.Control
        Me.lblVHFMaxFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVHFMaxFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVHFMaxFreq.Location = New System.Drawing.Point(12, 36)
        Me.lblVHFMaxFreq.Name = "lblVHFMaxFreq"
        Me.lblVHFMaxFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVHFMaxFreq.Size = New System.Drawing.Size(131, 13)
        Me.lblVHFMaxFreq.TabIndex = 22
        Me.lblVHFMaxFreq.Text = "VHF Maximum Frequency:"
        '
        'lblRadioID
        '
        Me.lblRadioID.AutoSize = True
        Me.lblRadioID.Location = New System.Drawing.Point(24, 65)
        Me.lblRadioID.Name = "lblRadioID"
        Me.lblRadioID.Size = New System.Drawing.Size(98, 13)
        Me.lblRadioID.TabIndex = 0
        Me.lblRadioID.Text = "Radio Identification"
        '
        'lblRF
        '
        Me.lblRF.AutoSize = True
        Me.lblRF.Location = New System.Drawing.Point(336, 65)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(114, 13)
        Me.lblRF.TabIndex = 18
        Me.lblRF.Text = "Radio Frequency Data"
        '
        'lblHidden
        '
        Me.lblHidden.AutoSize = True
        Me.lblHidden.Location = New System.Drawing.Point(24, 233)
        Me.lblHidden.Name = "lblHidden"
        Me.lblHidden.Size = New System.Drawing.Size(94, 13)
        Me.lblHidden.TabIndex = 19
        Me.lblHidden.Text = "Programming Data"
        '
        'frmReadOnlyHidden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(603, 374)
        Me.Controls.Add(Me.lblHidden)
        Me.Controls.Add(Me.lblRF)
        Me.Controls.Add(Me.flpRF)
        Me.Controls.Add(Me.lblRadioID)
        Me.Controls.Add(Me.flpRadioID)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblCustID)
        Me.Controls.Add(Me.flpHidden)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(146, 84)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadOnlyHidden"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radio ID"
        Me.flpRadioID.ResumeLayout(False)
        Me.pnlRadioID.ResumeLayout(False)
        Me.pnlRadioID.PerformLayout()
        Me.flpHidden.ResumeLayout(False)
        Me.pnlHidden.ResumeLayout(False)
        Me.pnlHidden.PerformLayout()
        Me.flpRF.ResumeLayout(False)
        Me.pnlRF.ResumeLayout(False)
        Me.pnlRF.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rtbFinger As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbPw As System.Windows.Forms.RichTextBox
    Friend WithEvents flpRadioID As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlRadioID As System.Windows.Forms.Panel
    Friend WithEvents flpHidden As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlHidden As System.Windows.Forms.Panel
    Friend WithEvents flpRF As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlRF As System.Windows.Forms.Panel
    Friend WithEvents lblRadioID As System.Windows.Forms.Label
    Friend WithEvents lblRF As System.Windows.Forms.Label
    Friend WithEvents lblHidden As System.Windows.Forms.Label
    Public WithEvents lblPCBSernNum As System.Windows.Forms.Label
    Public WithEvents lblFWRev As System.Windows.Forms.Label
    Public WithEvents lblEEDOM As System.Windows.Forms.Label
    Public WithEvents lblCaseSernNum As System.Windows.Forms.Label
    Public WithEvents lblUHFMinFreq As System.Windows.Forms.Label
    Public WithEvents lblVHFMinFreq As System.Windows.Forms.Label
    Public WithEvents lblUHFMaxFreq As System.Windows.Forms.Label
    Public WithEvents lblVHFAlignFreq As System.Windows.Forms.Label
    Public WithEvents lblUHFAlignFreq As System.Windows.Forms.Label
    Public WithEvents lblVHFMaxFreq As System.Windows.Forms.Label
    Public WithEvents lblFCCCID As System.Windows.Forms.Label
#End Region 
End Class
