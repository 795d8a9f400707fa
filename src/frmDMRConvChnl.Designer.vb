<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMRConvChnl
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
	Public WithEvents cmbRxFrqTable As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Public WithEvents lblRxFrqTable As System.Windows.Forms.Label
	Public WithEvents lblCustID As System.Windows.Forms.Label
	Public WithEvents lblModel As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDMRConvChnl))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbRxFrqTable = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rtbRxFreq = New System.Windows.Forms.RichTextBox
        Me.cmdDone = New System.Windows.Forms.Button
        Me.lblRxFrqTable = New System.Windows.Forms.Label
        Me.lblCustID = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblTDMAMode = New System.Windows.Forms.Label
        Me.cmbTableSelection = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSlotSelection = New System.Windows.Forms.ComboBox
        Me.lblSlotSelection = New System.Windows.Forms.Label
        Me.cmbTDMAMode = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 24000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'cmbRxFrqTable
        '
        Me.cmbRxFrqTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbRxFrqTable.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbRxFrqTable, 4)
        Me.cmbRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRxFrqTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRxFrqTable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRxFrqTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
        Me.cmbRxFrqTable.Location = New System.Drawing.Point(134, 94)
        Me.cmbRxFrqTable.Name = "cmbRxFrqTable"
        Me.cmbRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRxFrqTable.Size = New System.Drawing.Size(227, 21)
        Me.cmbRxFrqTable.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Radio Frequency:"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(221, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "MHz"
        '
        'rtbRxFreq
        '
        Me.rtbRxFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rtbRxFreq.Location = New System.Drawing.Point(134, 125)
        Me.rtbRxFreq.MaxLength = 10
        Me.rtbRxFreq.Name = "rtbRxFreq"
        Me.rtbRxFreq.Size = New System.Drawing.Size(81, 19)
        Me.rtbRxFreq.TabIndex = 0
        Me.rtbRxFreq.Text = ""
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(485, 336)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(81, 32)
        Me.cmdDone.TabIndex = 6
        Me.cmdDone.Text = "&OK"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'lblRxFrqTable
        '
        Me.lblRxFrqTable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRxFrqTable.AutoSize = True
        Me.lblRxFrqTable.BackColor = System.Drawing.SystemColors.Control
        Me.lblRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRxFrqTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRxFrqTable.Location = New System.Drawing.Point(3, 98)
        Me.lblRxFrqTable.Name = "lblRxFrqTable"
        Me.lblRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRxFrqTable.Size = New System.Drawing.Size(97, 13)
        Me.lblRxFrqTable.TabIndex = 24
        Me.lblRxFrqTable.Text = "Frequency Table #"
        '
        'lblCustID
        '
        Me.lblCustID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblCustID, 6)
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(3, 38)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 14
        Me.lblCustID.Text = "Customer ID:"
        '
        'lblModel
        '
        Me.lblModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblModel, 6)
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(3, 8)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 13
        Me.lblModel.Text = "Model:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.38709!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.47993!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.117209!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.05284!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.58842!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.37452!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblTDMAMode, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbTableSelection, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblModel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCustID, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRxFrqTable, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbRxFrqTable, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbSlotSelection, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSlotSelection, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbRxFreq, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbTDMAMode, 1, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(563, 217)
        Me.TableLayoutPanel1.TabIndex = 61
        '
        'lblTDMAMode
        '
        Me.lblTDMAMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTDMAMode.AutoSize = True
        Me.lblTDMAMode.Location = New System.Drawing.Point(3, 192)
        Me.lblTDMAMode.Name = "lblTDMAMode"
        Me.lblTDMAMode.Size = New System.Drawing.Size(99, 13)
        Me.lblTDMAMode.TabIndex = 580
        Me.lblTDMAMode.Text = "TDMA Direct Mode"
        Me.lblTDMAMode.Visible = False
        '
        'cmbTableSelection
        '
        Me.cmbTableSelection.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmbTableSelection.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbTableSelection, 4)
        Me.cmbTableSelection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTableSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTableSelection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTableSelection.Items.AddRange(New Object() {"2 VHF Business Band", "4 UHF Business Band", "5 UHF Canada", "6 VHF Canada", "Custom"})
        Me.cmbTableSelection.Location = New System.Drawing.Point(134, 64)
        Me.cmbTableSelection.Name = "cmbTableSelection"
        Me.cmbTableSelection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTableSelection.Size = New System.Drawing.Size(227, 21)
        Me.cmbTableSelection.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Table Selection"
        '
        'cmbSlotSelection
        '
        Me.cmbSlotSelection.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbSlotSelection.FormattingEnabled = True
        Me.cmbSlotSelection.Items.AddRange(New Object() {"1", "2"})
        Me.cmbSlotSelection.Location = New System.Drawing.Point(156, 154)
        Me.cmbSlotSelection.Name = "cmbSlotSelection"
        Me.cmbSlotSelection.Size = New System.Drawing.Size(59, 21)
        Me.cmbSlotSelection.TabIndex = 578
        '
        'lblSlotSelection
        '
        Me.lblSlotSelection.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSlotSelection.AutoSize = True
        Me.lblSlotSelection.BackColor = System.Drawing.SystemColors.Control
        Me.lblSlotSelection.Location = New System.Drawing.Point(3, 158)
        Me.lblSlotSelection.Name = "lblSlotSelection"
        Me.lblSlotSelection.Size = New System.Drawing.Size(51, 13)
        Me.lblSlotSelection.TabIndex = 579
        Me.lblSlotSelection.Text = "Time Slot"
        '
        'cmbTDMAMode
        '
        Me.cmbTDMAMode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cmbTDMAMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTDMAMode.FormattingEnabled = True
        Me.cmbTDMAMode.Items.AddRange(New Object() {"TDMA Off", "TDMA On"})
        Me.cmbTDMAMode.Location = New System.Drawing.Point(134, 188)
        Me.cmbTDMAMode.Name = "cmbTDMAMode"
        Me.cmbTDMAMode.Size = New System.Drawing.Size(81, 21)
        Me.cmbTDMAMode.TabIndex = 62
        Me.cmbTDMAMode.Visible = False
        '
        'frmDMRConvChnl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(573, 376)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cmdDone)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(210, 200)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDMRConvChnl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "            "
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbRxFreq As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents cmbTableSelection As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSlotSelection As System.Windows.Forms.Label
    Friend WithEvents cmbSlotSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblTDMAMode As System.Windows.Forms.Label
    Friend WithEvents cmbTDMAMode As System.Windows.Forms.ComboBox
#End Region
End Class
