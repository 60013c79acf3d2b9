Partial Class frmOGG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOGG))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.trbQuality = New System.Windows.Forms.TrackBar
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmbFrequency = New System.Windows.Forms.ComboBox
        Me.chQualityEnabled = New System.Windows.Forms.CheckBox
        Me.chVBREnabled = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.trbBitrate = New System.Windows.Forms.TrackBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.trbMinBitrate = New System.Windows.Forms.TrackBar
        Me.trbMaxBitrate = New System.Windows.Forms.TrackBar
        Me.GroupBox3.SuspendLayout()
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.trbBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.trbMinBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbMaxBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.trbQuality)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(192, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 72)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Quality (Compression)"
        '
        'trbQuality
        '
        Me.trbQuality.AutoSize = False
        Me.trbQuality.Location = New System.Drawing.Point(16, 24)
        Me.trbQuality.Maximum = 1000
        Me.trbQuality.Name = "trbQuality"
        Me.trbQuality.Size = New System.Drawing.Size(176, 42)
        Me.trbQuality.SmallChange = 10
        Me.trbQuality.TabIndex = 0
        Me.trbQuality.TickFrequency = 100
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(240, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(320, 224)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(72, 24)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Save"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.chQualityEnabled)
        Me.GroupBox1.Controls.Add(Me.chVBREnabled)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.trbBitrate)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 208)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Option"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmbFrequency)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 18)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 57)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Frequency"
        '
        'cmbFrequency
        '
        Me.cmbFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrequency.Items.AddRange(New Object() {"  8 000 Hz", "11 025 Hz", "16 000 Hz", "22 050 Hz", "24 000 Hz", "32 000 Hz", "44 100 Hz", "48 000 Hz"})
        Me.cmbFrequency.Location = New System.Drawing.Point(15, 24)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(135, 21)
        Me.cmbFrequency.TabIndex = 0
        '
        'chQualityEnabled
        '
        Me.chQualityEnabled.Location = New System.Drawing.Point(15, 183)
        Me.chQualityEnabled.Name = "chQualityEnabled"
        Me.chQualityEnabled.Size = New System.Drawing.Size(112, 16)
        Me.chQualityEnabled.TabIndex = 3
        Me.chQualityEnabled.Text = "Quality Enabled"
        '
        'chVBREnabled
        '
        Me.chVBREnabled.Location = New System.Drawing.Point(15, 159)
        Me.chVBREnabled.Name = "chVBREnabled"
        Me.chVBREnabled.Size = New System.Drawing.Size(120, 16)
        Me.chVBREnabled.TabIndex = 2
        Me.chVBREnabled.Text = "VBR Enabled"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'trbBitrate
        '
        Me.trbBitrate.AutoSize = False
        Me.trbBitrate.Location = New System.Drawing.Point(6, 108)
        Me.trbBitrate.Maximum = 14
        Me.trbBitrate.Minimum = 1
        Me.trbBitrate.Name = "trbBitrate"
        Me.trbBitrate.Size = New System.Drawing.Size(160, 42)
        Me.trbBitrate.TabIndex = 0
        Me.trbBitrate.Value = 9
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.trbMinBitrate)
        Me.GroupBox2.Controls.Add(Me.trbMaxBitrate)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(192, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 128)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Variable Bit Rate"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Label2"
        '
        'trbMinBitrate
        '
        Me.trbMinBitrate.AutoSize = False
        Me.trbMinBitrate.Location = New System.Drawing.Point(8, 32)
        Me.trbMinBitrate.Maximum = 14
        Me.trbMinBitrate.Name = "trbMinBitrate"
        Me.trbMinBitrate.Size = New System.Drawing.Size(184, 42)
        Me.trbMinBitrate.TabIndex = 0
        Me.trbMinBitrate.Value = 9
        '
        'trbMaxBitrate
        '
        Me.trbMaxBitrate.AutoSize = False
        Me.trbMaxBitrate.Location = New System.Drawing.Point(8, 80)
        Me.trbMaxBitrate.Maximum = 14
        Me.trbMaxBitrate.Name = "trbMaxBitrate"
        Me.trbMaxBitrate.Size = New System.Drawing.Size(184, 42)
        Me.trbMaxBitrate.TabIndex = 1
        Me.trbMaxBitrate.Value = 9
        '
        'frmOGG
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(402, 257)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOGG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OGGVorbis Format Settings"
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.trbBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.trbMinBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbMaxBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents trbQuality As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents chQualityEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chVBREnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents trbBitrate As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents trbMinBitrate As System.Windows.Forms.TrackBar
    Friend WithEvents trbMaxBitrate As System.Windows.Forms.TrackBar
End Class
