<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMP2
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMP2))
		Me.btnApply = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.rbFQ96000 = New System.Windows.Forms.RadioButton
		Me.rbFQ88200 = New System.Windows.Forms.RadioButton
		Me.rbFQ48000 = New System.Windows.Forms.RadioButton
		Me.rbFQ44100 = New System.Windows.Forms.RadioButton
		Me.rbFQ32000 = New System.Windows.Forms.RadioButton
		Me.rbFQ24000 = New System.Windows.Forms.RadioButton
		Me.rbFQ22050 = New System.Windows.Forms.RadioButton
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.cboChannels = New System.Windows.Forms.ComboBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.cboBitRate = New System.Windows.Forms.ComboBox
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnApply
		'
		Me.btnApply.Location = New System.Drawing.Point(280, 152)
		Me.btnApply.Name = "btnApply"
		Me.btnApply.Size = New System.Drawing.Size(64, 23)
		Me.btnApply.TabIndex = 25
		Me.btnApply.Text = "Save"
		'
		'btnCancel
		'
		Me.btnCancel.Location = New System.Drawing.Point(200, 152)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(72, 23)
		Me.btnCancel.TabIndex = 23
		Me.btnCancel.Text = "Cancel"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.rbFQ96000)
		Me.GroupBox1.Controls.Add(Me.rbFQ88200)
		Me.GroupBox1.Controls.Add(Me.rbFQ48000)
		Me.GroupBox1.Controls.Add(Me.rbFQ44100)
		Me.GroupBox1.Controls.Add(Me.rbFQ32000)
		Me.GroupBox1.Controls.Add(Me.rbFQ24000)
		Me.GroupBox1.Controls.Add(Me.rbFQ22050)
		Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(168, 136)
		Me.GroupBox1.TabIndex = 21
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Frequency (Hz)"
		'
		'rbFQ96000
		'
		Me.rbFQ96000.Location = New System.Drawing.Point(96, 72)
		Me.rbFQ96000.Name = "rbFQ96000"
		Me.rbFQ96000.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ96000.TabIndex = 11
		Me.rbFQ96000.Text = "96000"
		Me.rbFQ96000.Visible = False
		'
		'rbFQ88200
		'
		Me.rbFQ88200.Location = New System.Drawing.Point(96, 48)
		Me.rbFQ88200.Name = "rbFQ88200"
		Me.rbFQ88200.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ88200.TabIndex = 10
		Me.rbFQ88200.Text = "88200"
		Me.rbFQ88200.Visible = False
		'
		'rbFQ48000
		'
		Me.rbFQ48000.Location = New System.Drawing.Point(96, 24)
		Me.rbFQ48000.Name = "rbFQ48000"
		Me.rbFQ48000.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ48000.TabIndex = 7
		Me.rbFQ48000.Text = "48000"
		'
		'rbFQ44100
		'
		Me.rbFQ44100.Checked = True
		Me.rbFQ44100.Location = New System.Drawing.Point(16, 96)
		Me.rbFQ44100.Name = "rbFQ44100"
		Me.rbFQ44100.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ44100.TabIndex = 6
		Me.rbFQ44100.TabStop = True
		Me.rbFQ44100.Text = "44100"
		'
		'rbFQ32000
		'
		Me.rbFQ32000.Location = New System.Drawing.Point(16, 72)
		Me.rbFQ32000.Name = "rbFQ32000"
		Me.rbFQ32000.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ32000.TabIndex = 5
		Me.rbFQ32000.Text = "32000"
		'
		'rbFQ24000
		'
		Me.rbFQ24000.Location = New System.Drawing.Point(16, 48)
		Me.rbFQ24000.Name = "rbFQ24000"
		Me.rbFQ24000.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ24000.TabIndex = 4
		Me.rbFQ24000.Text = "24000"
		'
		'rbFQ22050
		'
		Me.rbFQ22050.Location = New System.Drawing.Point(16, 24)
		Me.rbFQ22050.Name = "rbFQ22050"
		Me.rbFQ22050.Size = New System.Drawing.Size(64, 24)
		Me.rbFQ22050.TabIndex = 3
		Me.rbFQ22050.Text = "22050"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.cboChannels)
		Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox2.Location = New System.Drawing.Point(184, 8)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(160, 64)
		Me.GroupBox2.TabIndex = 26
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Channels"
		'
		'cboChannels
		'
		Me.cboChannels.DisplayMember = "0"
		Me.cboChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboChannels.Items.AddRange(New Object() {"Mono", "Stereo"})
		Me.cboChannels.Location = New System.Drawing.Point(16, 24)
		Me.cboChannels.Name = "cboChannels"
		Me.cboChannels.Size = New System.Drawing.Size(128, 21)
		Me.cboChannels.TabIndex = 0
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.cboBitRate)
		Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox3.Location = New System.Drawing.Point(184, 80)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(160, 64)
		Me.GroupBox3.TabIndex = 27
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Bitrate"
		'
		'cboBitRate
		'
		Me.cboBitRate.DisplayMember = "0"
		Me.cboBitRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBitRate.Items.AddRange(New Object() {"320  KB Per Second", "256  KB Per Second", "224  KB Per Second", "192  KB Per Second", "160  KB Per Second", "128  KB Per Second", "112  KB Per Second", "96  KB Per Second", "80  KB Per Second", "64  KB Per Second", "56  KB Per Second", "48  KB Per Second", "40  KB Per Second"})
		Me.cboBitRate.Location = New System.Drawing.Point(16, 24)
		Me.cboBitRate.Name = "cboBitRate"
		Me.cboBitRate.Size = New System.Drawing.Size(128, 21)
		Me.cboBitRate.TabIndex = 0
		'
		'frmMP2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(356, 182)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.btnApply)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMP2"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "MP2 Format Settings"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnApply As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents rbFQ48000 As System.Windows.Forms.RadioButton
	Friend WithEvents rbFQ44100 As System.Windows.Forms.RadioButton
	Friend WithEvents rbFQ32000 As System.Windows.Forms.RadioButton
	Friend WithEvents rbFQ24000 As System.Windows.Forms.RadioButton
	Friend WithEvents rbFQ22050 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents cboChannels As System.Windows.Forms.ComboBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBitRate As System.Windows.Forms.ComboBox
    Friend WithEvents rbFQ88200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ96000 As System.Windows.Forms.RadioButton
#End Region
End Class
