<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRaw
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboChannels As System.Windows.Forms.ComboBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFQ44100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ22050 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ11025 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ8000 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBits32 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits16 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits24 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits8 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboWavFormat As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRaw))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboChannels = New System.Windows.Forms.ComboBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbFQ44100 = New System.Windows.Forms.RadioButton
        Me.rbFQ22050 = New System.Windows.Forms.RadioButton
        Me.rbFQ11025 = New System.Windows.Forms.RadioButton
        Me.rbFQ8000 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbBits32 = New System.Windows.Forms.RadioButton
        Me.rbBits16 = New System.Windows.Forms.RadioButton
        Me.rbBits24 = New System.Windows.Forms.RadioButton
        Me.rbBits8 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboWavFormat = New System.Windows.Forms.ComboBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboChannels)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox2.TabIndex = 31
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
        Me.cboChannels.Size = New System.Drawing.Size(240, 21)
        Me.cboChannels.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(197, 232)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 23)
        Me.btnApply.TabIndex = 30
        Me.btnApply.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(117, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 29
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbFQ44100)
        Me.GroupBox1.Controls.Add(Me.rbFQ22050)
        Me.GroupBox1.Controls.Add(Me.rbFQ11025)
        Me.GroupBox1.Controls.Add(Me.rbFQ8000)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(176, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 144)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frequency (kHz)"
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
        'rbFQ22050
        '
        Me.rbFQ22050.Location = New System.Drawing.Point(16, 72)
        Me.rbFQ22050.Name = "rbFQ22050"
        Me.rbFQ22050.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ22050.TabIndex = 3
        Me.rbFQ22050.Text = "22050"
        '
        'rbFQ11025
        '
        Me.rbFQ11025.Location = New System.Drawing.Point(16, 48)
        Me.rbFQ11025.Name = "rbFQ11025"
        Me.rbFQ11025.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ11025.TabIndex = 1
        Me.rbFQ11025.Text = "11025"
        '
        'rbFQ8000
        '
        Me.rbFQ8000.Location = New System.Drawing.Point(16, 24)
        Me.rbFQ8000.Name = "rbFQ8000"
        Me.rbFQ8000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ8000.TabIndex = 0
        Me.rbFQ8000.Text = "8000"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbBits32)
        Me.GroupBox4.Controls.Add(Me.rbBits16)
        Me.GroupBox4.Controls.Add(Me.rbBits24)
        Me.GroupBox4.Controls.Add(Me.rbBits8)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 72)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bits per sample"
        '
        'rbBits32
        '
        Me.rbBits32.Location = New System.Drawing.Point(88, 40)
        Me.rbBits32.Name = "rbBits32"
        Me.rbBits32.Size = New System.Drawing.Size(64, 24)
        Me.rbBits32.TabIndex = 3
        Me.rbBits32.Text = "32 kbps"
        '
        'rbBits16
        '
        Me.rbBits16.Checked = True
        Me.rbBits16.Location = New System.Drawing.Point(16, 40)
        Me.rbBits16.Name = "rbBits16"
        Me.rbBits16.Size = New System.Drawing.Size(64, 24)
        Me.rbBits16.TabIndex = 2
        Me.rbBits16.TabStop = True
        Me.rbBits16.Text = "16 kbps"
        '
        'rbBits24
        '
        Me.rbBits24.Location = New System.Drawing.Point(88, 16)
        Me.rbBits24.Name = "rbBits24"
        Me.rbBits24.Size = New System.Drawing.Size(64, 24)
        Me.rbBits24.TabIndex = 1
        Me.rbBits24.Text = "24 kbps"
        '
        'rbBits8
        '
        Me.rbBits8.Location = New System.Drawing.Point(16, 16)
        Me.rbBits8.Name = "rbBits8"
        Me.rbBits8.Size = New System.Drawing.Size(64, 24)
        Me.rbBits8.TabIndex = 0
        Me.rbBits8.Text = "8 kbps"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboWavFormat)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 64)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "WAV Format"
        '
        'cboWavFormat
        '
        Me.cboWavFormat.DisplayMember = "0"
        Me.cboWavFormat.Items.AddRange(New Object() {"GSM", "IMA ADPCM", "MS ADPCM"})
        Me.cboWavFormat.Location = New System.Drawing.Point(16, 24)
        Me.cboWavFormat.Name = "cboWavFormat"
        Me.cboWavFormat.Size = New System.Drawing.Size(128, 21)
        Me.cboWavFormat.TabIndex = 0
        '
        'frmRaw
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 262)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRaw"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WAV Format Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
