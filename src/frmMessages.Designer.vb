<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessages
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
	Public WithEvents _txtDescription_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_1 As System.Windows.Forms.TextBox
	Public WithEvents lblRetrys As System.Windows.Forms.Label
	Public WithEvents lblDescription As System.Windows.Forms.Label
	Public WithEvents lblCustID As System.Windows.Forms.Label
	Public WithEvents lblModel As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessages))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.rbMic = New System.Windows.Forms.RadioButton
		Me.rbSnd = New System.Windows.Forms.RadioButton
		Me.cmdDone = New System.Windows.Forms.Button
		Me._txtDescription_0 = New System.Windows.Forms.TextBox
		Me._txtDescription_4 = New System.Windows.Forms.TextBox
		Me._txtDescription_3 = New System.Windows.Forms.TextBox
		Me._txtDescription_2 = New System.Windows.Forms.TextBox
		Me._txtDescription_1 = New System.Windows.Forms.TextBox
		Me.lblRetrys = New System.Windows.Forms.Label
		Me.lblDescription = New System.Windows.Forms.Label
		Me.lblCustID = New System.Windows.Forms.Label
		Me.lblModel = New System.Windows.Forms.Label
		Me.rtbRetrys = New System.Windows.Forms.RichTextBox
		Me._txtDescription_5 = New System.Windows.Forms.TextBox
		Me.cmdDMRMessage2Play = New System.Windows.Forms.Button
		Me.cmdDMRMessage1Play = New System.Windows.Forms.Button
		Me.cmdSenseOpenedPlay = New System.Windows.Forms.Button
		Me.cmdDMRMessage1Rec = New System.Windows.Forms.Button
		Me.cmdSenseOpenedRec = New System.Windows.Forms.Button
		Me.cmdSenseClosedPlay = New System.Windows.Forms.Button
		Me.cmdSenseClosedRec = New System.Windows.Forms.Button
		Me.cmdDMRMessage2Rec = New System.Windows.Forms.Button
		Me.cmdDMRMessage3Rec = New System.Windows.Forms.Button
		Me.cmdDMRMessage4Rec = New System.Windows.Forms.Button
		Me.cmdDMRMessage3Play = New System.Windows.Forms.Button
		Me.cmdDMRMessage4Play = New System.Windows.Forms.Button
		Me.cmdRecAll = New System.Windows.Forms.Button
		Me.cmdSndSave = New System.Windows.Forms.Button
		Me.lblAll = New System.Windows.Forms.Label
		Me.lblRecMode = New System.Windows.Forms.Label
		Me.pnlStatus2 = New System.Windows.Forms.Panel
		Me.LabelStatus2 = New System.Windows.Forms.Label
		Me.LabelStatus = New System.Windows.Forms.Label
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.rtbAudTerm = New System.Windows.Forms.RichTextBox
		Me._txtDescription_6 = New System.Windows.Forms.TextBox
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.pnlSenseClosedEn = New System.Windows.Forms.Panel
		Me.lblSenseClosedEn = New System.Windows.Forms.Label
		Me.pnlSenseOpenedEn = New System.Windows.Forms.Panel
		Me.lblSenseOpenedEn = New System.Windows.Forms.Label
		Me.pnlDMRMessage1En = New System.Windows.Forms.Panel
		Me.lblDMRMessage1En = New System.Windows.Forms.Label
		Me.pnlDMRMessage2En = New System.Windows.Forms.Panel
		Me.lblDMRMessage2En = New System.Windows.Forms.Label
		Me.pnlDMRMessage3En = New System.Windows.Forms.Panel
		Me.lblDMRMessage3En = New System.Windows.Forms.Label
		Me.pnlDMRMessage4En = New System.Windows.Forms.Panel
		Me.lblDMRMessage4En = New System.Windows.Forms.Label
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.pnlStatus2.SuspendLayout()
		Me.pnlSenseClosedEn.SuspendLayout()
		Me.pnlSenseOpenedEn.SuspendLayout()
		Me.pnlDMRMessage1En.SuspendLayout()
		Me.pnlDMRMessage2En.SuspendLayout()
		Me.pnlDMRMessage3En.SuspendLayout()
		Me.pnlDMRMessage4En.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'rbMic
		'
		Me.rbMic.AutoSize = True
		Me.rbMic.Checked = True
		Me.rbMic.Location = New System.Drawing.Point(7, 9)
		Me.rbMic.Name = "rbMic"
		Me.rbMic.Size = New System.Drawing.Size(195, 17)
		Me.rbMic.TabIndex = 33
		Me.rbMic.TabStop = True
		Me.rbMic.Text = "Record from Recieved Radio Signal"
		Me.ToolTip1.SetToolTip(Me.rbMic, "Record the selected message through the microphone.")
		Me.rbMic.UseVisualStyleBackColor = True
		'
		'rbSnd
		'
		Me.rbSnd.AutoSize = True
		Me.rbSnd.Location = New System.Drawing.Point(7, 30)
		Me.rbSnd.Name = "rbSnd"
		Me.rbSnd.Size = New System.Drawing.Size(113, 17)
		Me.rbSnd.TabIndex = 34
		Me.rbSnd.Text = "Import from PC File"
		Me.ToolTip1.SetToolTip(Me.rbSnd, "Saves or Records the selected message through the USB port on " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a computer. Programming requires the message be read from an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RQX first. ")
		Me.rbSnd.UseVisualStyleBackColor = True
		'
		'cmdDone
		'
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(261, 346)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(81, 32)
		Me.cmdDone.TabIndex = 0
		Me.cmdDone.Text = "&OK"
		Me.cmdDone.UseVisualStyleBackColor = False
		'
		'_txtDescription_0
		'
		Me._txtDescription_0.AcceptsReturn = True
		Me._txtDescription_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_0.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_0.MaxLength = 0
		Me._txtDescription_0.Multiline = True
		Me._txtDescription_0.Name = "_txtDescription_0"
		Me._txtDescription_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_0.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_0.TabIndex = 20
		Me._txtDescription_0.TabStop = False
		Me._txtDescription_0.Text = "When selected, the Voice Alert Message is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "transmitted to identify which unit is in operat" & _
		"ion." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me._txtDescription_0.Visible = False
		'
		'_txtDescription_4
		'
		Me._txtDescription_4.AcceptsReturn = True
		Me._txtDescription_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_4.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_4.MaxLength = 0
		Me._txtDescription_4.Multiline = True
		Me._txtDescription_4.Name = "_txtDescription_4"
		Me._txtDescription_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_4.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_4.TabIndex = 27
		Me._txtDescription_4.TabStop = False
		Me._txtDescription_4.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"When selected, the unit Transmits the Low Battery message when the battery voltage is low."
		Me._txtDescription_4.Visible = False
		'
		'_txtDescription_3
		'
		Me._txtDescription_3.AcceptsReturn = True
		Me._txtDescription_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_3.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_3.MaxLength = 0
		Me._txtDescription_3.Multiline = True
		Me._txtDescription_3.Name = "_txtDescription_3"
		Me._txtDescription_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_3.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_3.TabIndex = 26
		Me._txtDescription_3.TabStop = False
		Me._txtDescription_3.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"When selected, the unit Transmits the Sensor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"Detect Off message when the unit detects an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"open condition on the sensor terminals." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me._txtDescription_3.Visible = False
		'
		'_txtDescription_2
		'
		Me._txtDescription_2.AcceptsReturn = True
		Me._txtDescription_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_2.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_2.MaxLength = 0
		Me._txtDescription_2.Multiline = True
		Me._txtDescription_2.Name = "_txtDescription_2"
		Me._txtDescription_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_2.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_2.TabIndex = 25
		Me._txtDescription_2.TabStop = False
		Me._txtDescription_2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"When selected, the unit transmits the Sensor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"Detect On message when it detects a closed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"condition on the sensor terminals." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me._txtDescription_2.Visible = False
		'
		'_txtDescription_1
		'
		Me._txtDescription_1.AcceptsReturn = True
		Me._txtDescription_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_1.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_1.MaxLength = 0
		Me._txtDescription_1.Multiline = True
		Me._txtDescription_1.Name = "_txtDescription_1"
		Me._txtDescription_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_1.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_1.TabIndex = 24
		Me._txtDescription_1.TabStop = False
		Me._txtDescription_1.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When selected, a Greeting Message is played" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "through the units speaker." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me._txtDescription_1.Visible = False
		'
		'lblRetrys
		'
		Me.lblRetrys.AutoSize = True
		Me.lblRetrys.BackColor = System.Drawing.SystemColors.Control
		Me.lblRetrys.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRetrys.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRetrys.Location = New System.Drawing.Point(10, 329)
		Me.lblRetrys.Name = "lblRetrys"
		Me.lblRetrys.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRetrys.Size = New System.Drawing.Size(95, 13)
		Me.lblRetrys.TabIndex = 22
		Me.lblRetrys.Text = "Number of Retries:"
		Me.lblRetrys.Visible = False
		'
		'lblDescription
		'
		Me.lblDescription.AutoSize = True
		Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
		Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDescription.Location = New System.Drawing.Point(510, 38)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDescription.Size = New System.Drawing.Size(63, 13)
		Me.lblDescription.TabIndex = 21
		Me.lblDescription.Text = "Description:"
		Me.lblDescription.Visible = False
		'
		'lblCustID
		'
		Me.lblCustID.AutoSize = True
		Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustID.Location = New System.Drawing.Point(6, 26)
		Me.lblCustID.Name = "lblCustID"
		Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblCustID.TabIndex = 19
		Me.lblCustID.Text = "Customer ID:"
		'
		'lblModel
		'
		Me.lblModel.AutoSize = True
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(6, 7)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(39, 13)
		Me.lblModel.TabIndex = 18
		Me.lblModel.Text = "Model:"
		'
		'rtbRetrys
		'
		Me.rtbRetrys.AccessibleName = "Number of Retries"
		Me.rtbRetrys.Location = New System.Drawing.Point(151, 326)
		Me.rtbRetrys.MaxLength = 1
		Me.rtbRetrys.Name = "rtbRetrys"
		Me.rtbRetrys.Size = New System.Drawing.Size(71, 20)
		Me.rtbRetrys.TabIndex = 2
		Me.rtbRetrys.Tag = "I|0|5|"
		Me.rtbRetrys.Text = "0"
		Me.rtbRetrys.Visible = False
		'
		'_txtDescription_5
		'
		Me._txtDescription_5.AcceptsReturn = True
		Me._txtDescription_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_5.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_5.MaxLength = 0
		Me._txtDescription_5.Multiline = True
		Me._txtDescription_5.Name = "_txtDescription_5"
		Me._txtDescription_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_5.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_5.TabIndex = 32
		Me._txtDescription_5.TabStop = False
		Me._txtDescription_5.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"When selected, the unit Transmits the Power Fail message when the external power is low."
		Me._txtDescription_5.Visible = False
		'
		'cmdDMRMessage2Play
		'
		Me.cmdDMRMessage2Play.AccessibleDescription = "4"
		Me.cmdDMRMessage2Play.AccessibleName = "DMRMessage2"
		Me.cmdDMRMessage2Play.Location = New System.Drawing.Point(198, 2)
		Me.cmdDMRMessage2Play.Name = "cmdDMRMessage2Play"
		Me.cmdDMRMessage2Play.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage2Play.TabIndex = 84
		Me.cmdDMRMessage2Play.Text = "Play"
		'
		'cmdDMRMessage1Play
		'
		Me.cmdDMRMessage1Play.AccessibleDescription = "3"
		Me.cmdDMRMessage1Play.AccessibleName = "DMRMessage1"
		Me.cmdDMRMessage1Play.Location = New System.Drawing.Point(198, 3)
		Me.cmdDMRMessage1Play.Name = "cmdDMRMessage1Play"
		Me.cmdDMRMessage1Play.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage1Play.TabIndex = 83
		Me.cmdDMRMessage1Play.Text = "Play"
		'
		'cmdSenseOpenedPlay
		'
		Me.cmdSenseOpenedPlay.AccessibleDescription = "2"
		Me.cmdSenseOpenedPlay.AccessibleName = "Switch Opened"
		Me.cmdSenseOpenedPlay.Location = New System.Drawing.Point(198, 3)
		Me.cmdSenseOpenedPlay.Name = "cmdSenseOpenedPlay"
		Me.cmdSenseOpenedPlay.Size = New System.Drawing.Size(67, 20)
		Me.cmdSenseOpenedPlay.TabIndex = 82
		Me.cmdSenseOpenedPlay.Text = "Play"
		'
		'cmdDMRMessage1Rec
		'
		Me.cmdDMRMessage1Rec.AccessibleDescription = "3"
		Me.cmdDMRMessage1Rec.AccessibleName = "DMRMessage1"
		Me.cmdDMRMessage1Rec.Location = New System.Drawing.Point(119, 3)
		Me.cmdDMRMessage1Rec.Name = "cmdDMRMessage1Rec"
		Me.cmdDMRMessage1Rec.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage1Rec.TabIndex = 79
		Me.cmdDMRMessage1Rec.Text = "Record"
		'
		'cmdSenseOpenedRec
		'
		Me.cmdSenseOpenedRec.AccessibleDescription = "2"
		Me.cmdSenseOpenedRec.AccessibleName = "Switch Opened"
		Me.cmdSenseOpenedRec.Location = New System.Drawing.Point(119, 3)
		Me.cmdSenseOpenedRec.Name = "cmdSenseOpenedRec"
		Me.cmdSenseOpenedRec.Size = New System.Drawing.Size(67, 20)
		Me.cmdSenseOpenedRec.TabIndex = 77
		Me.cmdSenseOpenedRec.Text = "Record"
		'
		'cmdSenseClosedPlay
		'
		Me.cmdSenseClosedPlay.AccessibleDescription = "1"
		Me.cmdSenseClosedPlay.AccessibleName = "Switch Closed"
		Me.cmdSenseClosedPlay.Location = New System.Drawing.Point(198, 2)
		Me.cmdSenseClosedPlay.Name = "cmdSenseClosedPlay"
		Me.cmdSenseClosedPlay.Size = New System.Drawing.Size(67, 20)
		Me.cmdSenseClosedPlay.TabIndex = 74
		Me.cmdSenseClosedPlay.Text = "Play"
		'
		'cmdSenseClosedRec
		'
		Me.cmdSenseClosedRec.AccessibleDescription = "1"
		Me.cmdSenseClosedRec.AccessibleName = "Switch Closed"
		Me.cmdSenseClosedRec.Location = New System.Drawing.Point(119, 2)
		Me.cmdSenseClosedRec.Name = "cmdSenseClosedRec"
		Me.cmdSenseClosedRec.Size = New System.Drawing.Size(67, 20)
		Me.cmdSenseClosedRec.TabIndex = 73
		Me.cmdSenseClosedRec.Text = "Record"
		'
		'cmdDMRMessage2Rec
		'
		Me.cmdDMRMessage2Rec.AccessibleDescription = "4"
		Me.cmdDMRMessage2Rec.AccessibleName = "DMRMessage2"
		Me.cmdDMRMessage2Rec.Location = New System.Drawing.Point(119, 2)
		Me.cmdDMRMessage2Rec.Name = "cmdDMRMessage2Rec"
		Me.cmdDMRMessage2Rec.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage2Rec.TabIndex = 78
		Me.cmdDMRMessage2Rec.Text = "Record"
		'
		'cmdDMRMessage3Rec
		'
		Me.cmdDMRMessage3Rec.AccessibleDescription = "5"
		Me.cmdDMRMessage3Rec.AccessibleName = "DMRMessage3"
		Me.cmdDMRMessage3Rec.Location = New System.Drawing.Point(119, 4)
		Me.cmdDMRMessage3Rec.Name = "cmdDMRMessage3Rec"
		Me.cmdDMRMessage3Rec.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage3Rec.TabIndex = 76
		Me.cmdDMRMessage3Rec.Text = "Record"
		'
		'cmdDMRMessage4Rec
		'
		Me.cmdDMRMessage4Rec.AccessibleDescription = "6"
		Me.cmdDMRMessage4Rec.AccessibleName = "DMRMessage4"
		Me.cmdDMRMessage4Rec.Location = New System.Drawing.Point(119, 2)
		Me.cmdDMRMessage4Rec.Name = "cmdDMRMessage4Rec"
		Me.cmdDMRMessage4Rec.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage4Rec.TabIndex = 75
		Me.cmdDMRMessage4Rec.Text = "Record"
		'
		'cmdDMRMessage3Play
		'
		Me.cmdDMRMessage3Play.AccessibleDescription = "5"
		Me.cmdDMRMessage3Play.AccessibleName = "DMRMessage3"
		Me.cmdDMRMessage3Play.Location = New System.Drawing.Point(198, 4)
		Me.cmdDMRMessage3Play.Name = "cmdDMRMessage3Play"
		Me.cmdDMRMessage3Play.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage3Play.TabIndex = 81
		Me.cmdDMRMessage3Play.Text = "Play"
		'
		'cmdDMRMessage4Play
		'
		Me.cmdDMRMessage4Play.AccessibleDescription = "6"
		Me.cmdDMRMessage4Play.AccessibleName = "DMRMessage4"
		Me.cmdDMRMessage4Play.Location = New System.Drawing.Point(198, 2)
		Me.cmdDMRMessage4Play.Name = "cmdDMRMessage4Play"
		Me.cmdDMRMessage4Play.Size = New System.Drawing.Size(67, 20)
		Me.cmdDMRMessage4Play.TabIndex = 80
		Me.cmdDMRMessage4Play.Text = "Play"
		'
		'cmdRecAll
		'
		Me.cmdRecAll.AccessibleDescription = "0"
		Me.cmdRecAll.AccessibleName = "All"
		Me.cmdRecAll.Location = New System.Drawing.Point(128, 283)
		Me.cmdRecAll.Name = "cmdRecAll"
		Me.cmdRecAll.Size = New System.Drawing.Size(67, 20)
		Me.cmdRecAll.TabIndex = 85
		Me.cmdRecAll.Text = "Record"
		'
		'cmdSndSave
		'
		Me.cmdSndSave.AccessibleDescription = "0"
		Me.cmdSndSave.AccessibleName = "All"
		Me.cmdSndSave.Location = New System.Drawing.Point(251, 14)
		Me.cmdSndSave.Name = "cmdSndSave"
		Me.cmdSndSave.Size = New System.Drawing.Size(124, 23)
		Me.cmdSndSave.TabIndex = 86
		Me.cmdSndSave.Text = "Export to PC File"
		'
		'lblAll
		'
		Me.lblAll.AccessibleName = "All"
		Me.lblAll.AutoSize = True
		Me.lblAll.Location = New System.Drawing.Point(30, 287)
		Me.lblAll.Name = "lblAll"
		Me.lblAll.Size = New System.Drawing.Size(18, 13)
		Me.lblAll.TabIndex = 505
		Me.lblAll.Text = "All"
		'
		'lblRecMode
		'
		Me.lblRecMode.AutoSize = True
		Me.lblRecMode.Location = New System.Drawing.Point(26, 51)
		Me.lblRecMode.Name = "lblRecMode"
		Me.lblRecMode.Size = New System.Drawing.Size(34, 13)
		Me.lblRecMode.TabIndex = 87
		Me.lblRecMode.Text = "Mode"
		'
		'pnlStatus2
		'
		Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
		Me.pnlStatus2.Controls.Add(Me.LabelStatus)
		Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
		Me.pnlStatus2.Controls.Add(Me.lblDescription)
		Me.pnlStatus2.Location = New System.Drawing.Point(4, 44)
		Me.pnlStatus2.Name = "pnlStatus2"
		Me.pnlStatus2.Size = New System.Drawing.Size(603, 336)
		Me.pnlStatus2.TabIndex = 88
		'
		'LabelStatus2
		'
		Me.LabelStatus2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.LabelStatus2.AutoSize = True
		Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus2.Location = New System.Drawing.Point(226, 226)
		Me.LabelStatus2.Name = "LabelStatus2"
		Me.LabelStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus2.Size = New System.Drawing.Size(119, 15)
		Me.LabelStatus2.TabIndex = 18
		Me.LabelStatus2.Text = "Programming Radio"
		'
		'LabelStatus
		'
		Me.LabelStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.LabelStatus.AutoSize = True
		Me.LabelStatus.BackColor = System.Drawing.SystemColors.Control
		Me.LabelStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelStatus.Location = New System.Drawing.Point(17, 223)
		Me.LabelStatus.Name = "LabelStatus"
		Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
		Me.LabelStatus.TabIndex = 16
		Me.LabelStatus.Text = "Programming Radio"
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.ProgressBar1.Location = New System.Drawing.Point(18, 271)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(555, 41)
		Me.ProgressBar1.TabIndex = 17
		'
		'rtbAudTerm
		'
		Me.rtbAudTerm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rtbAudTerm.Location = New System.Drawing.Point(1323, 23)
		Me.rtbAudTerm.Name = "rtbAudTerm"
		Me.rtbAudTerm.Size = New System.Drawing.Size(523, 338)
		Me.rtbAudTerm.TabIndex = 504
		Me.rtbAudTerm.Text = ""
		'
		'_txtDescription_6
		'
		Me._txtDescription_6.AcceptsReturn = True
		Me._txtDescription_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtDescription_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtDescription_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtDescription_6.Location = New System.Drawing.Point(435, 96)
		Me._txtDescription_6.MaxLength = 0
		Me._txtDescription_6.Multiline = True
		Me._txtDescription_6.Name = "_txtDescription_6"
		Me._txtDescription_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtDescription_6.Size = New System.Drawing.Size(158, 230)
		Me._txtDescription_6.TabIndex = 505
		Me._txtDescription_6.TabStop = False
		Me._txtDescription_6.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"Programs the all the messages into the radio." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me._txtDescription_6.Visible = False
		'
		'TextBox1
		'
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox1.Location = New System.Drawing.Point(435, 96)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Multiline = True
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(158, 230)
		Me.TextBox1.TabIndex = 506
		Me.TextBox1.TabStop = False
		Me.TextBox1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
		"Saves all the messages from the radio in the .snd format." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.TextBox1.Visible = False
		'
		'pnlSenseClosedEn
		'
		Me.pnlSenseClosedEn.Controls.Add(Me.lblSenseClosedEn)
		Me.pnlSenseClosedEn.Controls.Add(Me.cmdSenseClosedPlay)
		Me.pnlSenseClosedEn.Controls.Add(Me.cmdSenseClosedRec)
		Me.pnlSenseClosedEn.Location = New System.Drawing.Point(9, 113)
		Me.pnlSenseClosedEn.Name = "pnlSenseClosedEn"
		Me.pnlSenseClosedEn.Size = New System.Drawing.Size(275, 24)
		Me.pnlSenseClosedEn.TabIndex = 507
		'
		'lblSenseClosedEn
		'
		Me.lblSenseClosedEn.AutoSize = True
		Me.lblSenseClosedEn.Location = New System.Drawing.Point(4, 6)
		Me.lblSenseClosedEn.Name = "lblSenseClosedEn"
		Me.lblSenseClosedEn.Size = New System.Drawing.Size(77, 13)
		Me.lblSenseClosedEn.TabIndex = 513
		Me.lblSenseClosedEn.Text = "Switch Closed "
		'
		'pnlSenseOpenedEn
		'
		Me.pnlSenseOpenedEn.Controls.Add(Me.lblSenseOpenedEn)
		Me.pnlSenseOpenedEn.Controls.Add(Me.cmdSenseOpenedPlay)
		Me.pnlSenseOpenedEn.Controls.Add(Me.cmdSenseOpenedRec)
		Me.pnlSenseOpenedEn.Location = New System.Drawing.Point(9, 140)
		Me.pnlSenseOpenedEn.Name = "pnlSenseOpenedEn"
		Me.pnlSenseOpenedEn.Size = New System.Drawing.Size(275, 24)
		Me.pnlSenseOpenedEn.TabIndex = 508
		'
		'lblSenseOpenedEn
		'
		Me.lblSenseOpenedEn.AutoSize = True
		Me.lblSenseOpenedEn.Location = New System.Drawing.Point(4, 7)
		Me.lblSenseOpenedEn.Name = "lblSenseOpenedEn"
		Me.lblSenseOpenedEn.Size = New System.Drawing.Size(80, 13)
		Me.lblSenseOpenedEn.TabIndex = 514
		Me.lblSenseOpenedEn.Text = "Switch Opened"
		'
		'pnlDMRMessage1En
		'
		Me.pnlDMRMessage1En.Controls.Add(Me.lblDMRMessage1En)
		Me.pnlDMRMessage1En.Controls.Add(Me.cmdDMRMessage1Play)
		Me.pnlDMRMessage1En.Controls.Add(Me.cmdDMRMessage1Rec)
		Me.pnlDMRMessage1En.Location = New System.Drawing.Point(9, 167)
		Me.pnlDMRMessage1En.Name = "pnlDMRMessage1En"
		Me.pnlDMRMessage1En.Size = New System.Drawing.Size(275, 24)
		Me.pnlDMRMessage1En.TabIndex = 509
		'
		'lblDMRMessage1En
		'
		Me.lblDMRMessage1En.AutoSize = True
		Me.lblDMRMessage1En.Location = New System.Drawing.Point(4, 7)
		Me.lblDMRMessage1En.Name = "lblDMRMessage1En"
		Me.lblDMRMessage1En.Size = New System.Drawing.Size(59, 13)
		Me.lblDMRMessage1En.TabIndex = 515
		Me.lblDMRMessage1En.Text = "Message 1"
		'
		'pnlDMRMessage2En
		'
		Me.pnlDMRMessage2En.Controls.Add(Me.lblDMRMessage2En)
		Me.pnlDMRMessage2En.Controls.Add(Me.cmdDMRMessage2Rec)
		Me.pnlDMRMessage2En.Controls.Add(Me.cmdDMRMessage2Play)
		Me.pnlDMRMessage2En.Location = New System.Drawing.Point(9, 194)
		Me.pnlDMRMessage2En.Name = "pnlDMRMessage2En"
		Me.pnlDMRMessage2En.Size = New System.Drawing.Size(275, 24)
		Me.pnlDMRMessage2En.TabIndex = 510
		'
		'lblDMRMessage2En
		'
		Me.lblDMRMessage2En.AutoSize = True
		Me.lblDMRMessage2En.Location = New System.Drawing.Point(4, 6)
		Me.lblDMRMessage2En.Name = "lblDMRMessage2En"
		Me.lblDMRMessage2En.Size = New System.Drawing.Size(59, 13)
		Me.lblDMRMessage2En.TabIndex = 516
		Me.lblDMRMessage2En.Text = "Message 2"
		'
		'pnlDMRMessage3En
		'
		Me.pnlDMRMessage3En.Controls.Add(Me.lblDMRMessage3En)
		Me.pnlDMRMessage3En.Controls.Add(Me.cmdDMRMessage3Rec)
		Me.pnlDMRMessage3En.Controls.Add(Me.cmdDMRMessage3Play)
		Me.pnlDMRMessage3En.Location = New System.Drawing.Point(9, 221)
		Me.pnlDMRMessage3En.Name = "pnlDMRMessage3En"
		Me.pnlDMRMessage3En.Size = New System.Drawing.Size(275, 24)
		Me.pnlDMRMessage3En.TabIndex = 511
		'
		'lblDMRMessage3En
		'
		Me.lblDMRMessage3En.AutoSize = True
		Me.lblDMRMessage3En.Location = New System.Drawing.Point(4, 8)
		Me.lblDMRMessage3En.Name = "lblDMRMessage3En"
		Me.lblDMRMessage3En.Size = New System.Drawing.Size(59, 13)
		Me.lblDMRMessage3En.TabIndex = 516
		Me.lblDMRMessage3En.Text = "Message 3"
		'
		'pnlDMRMessage4En
		'
		Me.pnlDMRMessage4En.Controls.Add(Me.lblDMRMessage4En)
		Me.pnlDMRMessage4En.Controls.Add(Me.cmdDMRMessage4Play)
		Me.pnlDMRMessage4En.Controls.Add(Me.cmdDMRMessage4Rec)
		Me.pnlDMRMessage4En.Location = New System.Drawing.Point(9, 248)
		Me.pnlDMRMessage4En.Name = "pnlDMRMessage4En"
		Me.pnlDMRMessage4En.Size = New System.Drawing.Size(275, 26)
		Me.pnlDMRMessage4En.TabIndex = 512
		'
		'lblDMRMessage4En
		'
		Me.lblDMRMessage4En.AutoSize = True
		Me.lblDMRMessage4En.Location = New System.Drawing.Point(4, 6)
		Me.lblDMRMessage4En.Name = "lblDMRMessage4En"
		Me.lblDMRMessage4En.Size = New System.Drawing.Size(59, 13)
		Me.lblDMRMessage4En.TabIndex = 516
		Me.lblDMRMessage4En.Text = "Message 4"
		'
		'Panel1
		'
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.cmdSndSave)
		Me.Panel1.Controls.Add(Me.rbSnd)
		Me.Panel1.Controls.Add(Me.rbMic)
		Me.Panel1.Location = New System.Drawing.Point(9, 57)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(382, 50)
		Me.Panel1.TabIndex = 88
		'
		'frmMessages
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(608, 384)
		Me.Controls.Add(Me.pnlDMRMessage4En)
		Me.Controls.Add(Me.lblRecMode)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.rtbAudTerm)
		Me.Controls.Add(Me.pnlDMRMessage3En)
		Me.Controls.Add(Me.cmdDone)
		Me.Controls.Add(Me.lblRetrys)
		Me.Controls.Add(Me.pnlDMRMessage1En)
		Me.Controls.Add(Me.lblCustID)
		Me.Controls.Add(Me.pnlSenseClosedEn)
		Me.Controls.Add(Me.pnlSenseOpenedEn)
		Me.Controls.Add(Me.lblModel)
		Me.Controls.Add(Me.pnlDMRMessage2En)
		Me.Controls.Add(Me.rtbRetrys)
		Me.Controls.Add(Me.cmdRecAll)
		Me.Controls.Add(Me._txtDescription_5)
		Me.Controls.Add(Me.lblAll)
		Me.Controls.Add(Me._txtDescription_4)
		Me.Controls.Add(Me._txtDescription_3)
		Me.Controls.Add(Me._txtDescription_2)
		Me.Controls.Add(Me._txtDescription_1)
		Me.Controls.Add(Me._txtDescription_0)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me._txtDescription_6)
		Me.Controls.Add(Me.pnlStatus2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(11, 59)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMessages"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = " "
		Me.pnlStatus2.ResumeLayout(False)
		Me.pnlStatus2.PerformLayout()
		Me.pnlSenseClosedEn.ResumeLayout(False)
		Me.pnlSenseClosedEn.PerformLayout()
		Me.pnlSenseOpenedEn.ResumeLayout(False)
		Me.pnlSenseOpenedEn.PerformLayout()
		Me.pnlDMRMessage1En.ResumeLayout(False)
		Me.pnlDMRMessage1En.PerformLayout()
		Me.pnlDMRMessage2En.ResumeLayout(False)
		Me.pnlDMRMessage2En.PerformLayout()
		Me.pnlDMRMessage3En.ResumeLayout(False)
		Me.pnlDMRMessage3En.PerformLayout()
		Me.pnlDMRMessage4En.ResumeLayout(False)
		Me.pnlDMRMessage4En.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents rtbRetrys As System.Windows.Forms.RichTextBox
	Public WithEvents _txtDescription_5 As System.Windows.Forms.TextBox
	Friend WithEvents cmdSenseClosedPlay As System.Windows.Forms.Button
	Friend WithEvents cmdSenseClosedRec As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage2Play As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage1Play As System.Windows.Forms.Button
	Friend WithEvents cmdSenseOpenedPlay As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage1Rec As System.Windows.Forms.Button
	Friend WithEvents cmdSenseOpenedRec As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage2Rec As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage3Rec As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage4Rec As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage3Play As System.Windows.Forms.Button
	Friend WithEvents cmdDMRMessage4Play As System.Windows.Forms.Button
	Friend WithEvents rbMic As System.Windows.Forms.RadioButton
	Friend WithEvents rbSnd As System.Windows.Forms.RadioButton
	Friend WithEvents lblRecMode As System.Windows.Forms.Label
	Friend WithEvents cmdSndSave As System.Windows.Forms.Button
	Friend WithEvents cmdRecAll As System.Windows.Forms.Button
	Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
	Public WithEvents LabelStatus2 As System.Windows.Forms.Label
	Public WithEvents LabelStatus As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents rtbAudTerm As System.Windows.Forms.RichTextBox
	Friend WithEvents lblAll As System.Windows.Forms.Label
	Public WithEvents _txtDescription_6 As System.Windows.Forms.TextBox
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents pnlSenseClosedEn As System.Windows.Forms.Panel
	Friend WithEvents pnlSenseOpenedEn As System.Windows.Forms.Panel
	Friend WithEvents pnlDMRMessage1En As System.Windows.Forms.Panel
	Friend WithEvents pnlDMRMessage2En As System.Windows.Forms.Panel
	Friend WithEvents pnlDMRMessage3En As System.Windows.Forms.Panel
	Friend WithEvents pnlDMRMessage4En As System.Windows.Forms.Panel
	Friend WithEvents lblSenseClosedEn As System.Windows.Forms.Label
	Friend WithEvents lblSenseOpenedEn As System.Windows.Forms.Label
	Friend WithEvents lblDMRMessage1En As System.Windows.Forms.Label
	Friend WithEvents lblDMRMessage2En As System.Windows.Forms.Label
	Friend WithEvents lblDMRMessage3En As System.Windows.Forms.Label
	Friend WithEvents lblDMRMessage4En As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
