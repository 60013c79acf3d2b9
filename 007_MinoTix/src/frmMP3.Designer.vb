Option Strict On
Option Explicit On 
Partial Public Class frmMP3
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chLowPassFilter As System.Windows.Forms.CheckBox
    Friend WithEvents chHighPassFilter As System.Windows.Forms.CheckBox
    Friend WithEvents chStrictlyEnforceMinBitrate As System.Windows.Forms.CheckBox
    Friend WithEvents chWriteVBRHeader As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTypeStereo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVBRCodingMethod As System.Windows.Forms.ComboBox
    Friend WithEvents trbEncoderQuality As System.Windows.Forms.TrackBar
    Friend WithEvents trbBitrate As System.Windows.Forms.TrackBar
    Friend WithEvents trbVBRBitrate As System.Windows.Forms.TrackBar
    Friend WithEvents udnHighPassWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents udnHighPassFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents udnABRBitrate As System.Windows.Forms.NumericUpDown
    Friend WithEvents udnVBRQuality As System.Windows.Forms.NumericUpDown
    Friend WithEvents udnLowPassWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents udnLowPassFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMP3))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmbFrequency = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.trbEncoderQuality = New System.Windows.Forms.TrackBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbTypeStereo = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.trbBitrate = New System.Windows.Forms.TrackBar
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.udnABRBitrate = New System.Windows.Forms.NumericUpDown
        Me.udnVBRQuality = New System.Windows.Forms.NumericUpDown
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chStrictlyEnforceMinBitrate = New System.Windows.Forms.CheckBox
        Me.chWriteVBRHeader = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.trbVBRBitrate = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbVBRCodingMethod = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chLowPassFilter = New System.Windows.Forms.CheckBox
        Me.udnLowPassWidth = New System.Windows.Forms.NumericUpDown
        Me.udnLowPassFrequency = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chHighPassFilter = New System.Windows.Forms.CheckBox
        Me.udnHighPassWidth = New System.Windows.Forms.NumericUpDown
        Me.udnHighPassFrequency = New System.Windows.Forms.NumericUpDown
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.trbEncoderQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.trbBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.udnABRBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udnVBRQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.trbVBRBitrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.udnLowPassWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udnLowPassFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.udnHighPassWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udnHighPassFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(368, 200)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(360, 173)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmbFrequency)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(160, 64)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Frequency"
        '
        'cmbFrequency
        '
        Me.cmbFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrequency.Items.AddRange(New Object() {"  8 000 Hz", "11 025 Hz", "16 000 Hz", "22 050 Hz", "24 000 Hz", "32 000 Hz", "44 100 Hz", "48 000 Hz"})
        Me.cmbFrequency.Location = New System.Drawing.Point(16, 24)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(136, 21)
        Me.cmbFrequency.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.trbEncoderQuality)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(176, 80)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(168, 80)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Encoder Quality"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(120, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "faster"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "better"
        '
        'trbEncoderQuality
        '
        Me.trbEncoderQuality.Location = New System.Drawing.Point(8, 24)
        Me.trbEncoderQuality.Maximum = 9
        Me.trbEncoderQuality.Minimum = 3
        Me.trbEncoderQuality.Name = "trbEncoderQuality"
        Me.trbEncoderQuality.Size = New System.Drawing.Size(152, 42)
        Me.trbEncoderQuality.TabIndex = 0
        Me.trbEncoderQuality.Value = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTypeStereo)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(176, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 64)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Type Stereo"
        '
        'cmbTypeStereo
        '
        Me.cmbTypeStereo.DisplayMember = "0"
        Me.cmbTypeStereo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeStereo.Items.AddRange(New Object() {"Mono", "Stereo", "Join Stereo", "Forced Join Stereo", "Dual Channels"})
        Me.cmbTypeStereo.Location = New System.Drawing.Point(16, 24)
        Me.cmbTypeStereo.Name = "cmbTypeStereo"
        Me.cmbTypeStereo.Size = New System.Drawing.Size(136, 21)
        Me.cmbTypeStereo.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.trbBitrate)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bitrate"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Label9"
        '
        'trbBitrate
        '
        Me.trbBitrate.BackColor = System.Drawing.SystemColors.Control
        Me.trbBitrate.Location = New System.Drawing.Point(8, 32)
        Me.trbBitrate.Maximum = 14
        Me.trbBitrate.Name = "trbBitrate"
        Me.trbBitrate.Size = New System.Drawing.Size(144, 42)
        Me.trbBitrate.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.udnABRBitrate)
        Me.TabPage3.Controls.Add(Me.udnVBRQuality)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.cmbVBRCodingMethod)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(360, 173)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Variable Bit Rate"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(176, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Targed bitrate for ABR:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "VBR Quality:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Coding Methods:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'udnABRBitrate
        '
        Me.udnABRBitrate.Location = New System.Drawing.Point(296, 136)
        Me.udnABRBitrate.Maximum = New Decimal(New Integer() {320, 0, 0, 0})
        Me.udnABRBitrate.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.udnABRBitrate.Name = "udnABRBitrate"
        Me.udnABRBitrate.Size = New System.Drawing.Size(56, 20)
        Me.udnABRBitrate.TabIndex = 4
        Me.udnABRBitrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udnABRBitrate.Value = New Decimal(New Integer() {123, 0, 0, 0})
        '
        'udnVBRQuality
        '
        Me.udnVBRQuality.Location = New System.Drawing.Point(80, 136)
        Me.udnVBRQuality.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udnVBRQuality.Name = "udnVBRQuality"
        Me.udnVBRQuality.Size = New System.Drawing.Size(40, 20)
        Me.udnVBRQuality.TabIndex = 3
        Me.udnVBRQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chStrictlyEnforceMinBitrate)
        Me.GroupBox6.Controls.Add(Me.chWriteVBRHeader)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(176, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(176, 88)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Advanced VBR Settings"
        '
        'chStrictlyEnforceMinBitrate
        '
        Me.chStrictlyEnforceMinBitrate.Location = New System.Drawing.Point(8, 56)
        Me.chStrictlyEnforceMinBitrate.Name = "chStrictlyEnforceMinBitrate"
        Me.chStrictlyEnforceMinBitrate.Size = New System.Drawing.Size(160, 16)
        Me.chStrictlyEnforceMinBitrate.TabIndex = 1
        Me.chStrictlyEnforceMinBitrate.Text = "Strictly enforce min bitrate"
        '
        'chWriteVBRHeader
        '
        Me.chWriteVBRHeader.Location = New System.Drawing.Point(8, 24)
        Me.chWriteVBRHeader.Name = "chWriteVBRHeader"
        Me.chWriteVBRHeader.Size = New System.Drawing.Size(136, 16)
        Me.chWriteVBRHeader.TabIndex = 0
        Me.chWriteVBRHeader.Text = "Write VBRHeader"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.trbVBRBitrate)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 88)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Maximum VBR Bitrate"
        '
        'trbVBRBitrate
        '
        Me.trbVBRBitrate.Location = New System.Drawing.Point(8, 40)
        Me.trbVBRBitrate.Maximum = 14
        Me.trbVBRBitrate.Name = "trbVBRBitrate"
        Me.trbVBRBitrate.Size = New System.Drawing.Size(144, 42)
        Me.trbVBRBitrate.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Label4"
        '
        'cmbVBRCodingMethod
        '
        Me.cmbVBRCodingMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVBRCodingMethod.Items.AddRange(New Object() {"None", "Default", "Old", "ABR"})
        Me.cmbVBRCodingMethod.Location = New System.Drawing.Point(120, 8)
        Me.cmbVBRCodingMethod.Name = "cmbVBRCodingMethod"
        Me.cmbVBRCodingMethod.Size = New System.Drawing.Size(120, 21)
        Me.cmbVBRCodingMethod.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(360, 173)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Filtering"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.chLowPassFilter)
        Me.GroupBox4.Controls.Add(Me.udnLowPassWidth)
        Me.GroupBox4.Controls.Add(Me.udnLowPassFrequency)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(336, 72)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LowPassFilter"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(208, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Width of Lowpass filter (in Hz):"
        '
        'chLowPassFilter
        '
        Me.chLowPassFilter.Location = New System.Drawing.Point(16, 16)
        Me.chLowPassFilter.Name = "chLowPassFilter"
        Me.chLowPassFilter.Size = New System.Drawing.Size(216, 20)
        Me.chLowPassFilter.TabIndex = 2
        Me.chLowPassFilter.Text = "Lowpass filtering frequency (in Hz):"
        '
        'udnLowPassWidth
        '
        Me.udnLowPassWidth.Location = New System.Drawing.Point(248, 40)
        Me.udnLowPassWidth.Maximum = New Decimal(New Integer() {48000, 0, 0, 0})
        Me.udnLowPassWidth.Name = "udnLowPassWidth"
        Me.udnLowPassWidth.Size = New System.Drawing.Size(72, 20)
        Me.udnLowPassWidth.TabIndex = 1
        Me.udnLowPassWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udnLowPassWidth.Value = New Decimal(New Integer() {750, 0, 0, 0})
        '
        'udnLowPassFrequency
        '
        Me.udnLowPassFrequency.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udnLowPassFrequency.Location = New System.Drawing.Point(248, 16)
        Me.udnLowPassFrequency.Maximum = New Decimal(New Integer() {48000, 0, 0, 0})
        Me.udnLowPassFrequency.Name = "udnLowPassFrequency"
        Me.udnLowPassFrequency.Size = New System.Drawing.Size(72, 20)
        Me.udnLowPassFrequency.TabIndex = 0
        Me.udnLowPassFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udnLowPassFrequency.Value = New Decimal(New Integer() {15160, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.chHighPassFilter)
        Me.GroupBox3.Controls.Add(Me.udnHighPassWidth)
        Me.GroupBox3.Controls.Add(Me.udnHighPassFrequency)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 72)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "HighPassFilter"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Width of Highpass filter (in Hz):"
        '
        'chHighPassFilter
        '
        Me.chHighPassFilter.Location = New System.Drawing.Point(16, 16)
        Me.chHighPassFilter.Name = "chHighPassFilter"
        Me.chHighPassFilter.Size = New System.Drawing.Size(216, 20)
        Me.chHighPassFilter.TabIndex = 2
        Me.chHighPassFilter.Text = "Highpass filtering frequency (in Hz):"
        '
        'udnHighPassWidth
        '
        Me.udnHighPassWidth.Location = New System.Drawing.Point(248, 40)
        Me.udnHighPassWidth.Maximum = New Decimal(New Integer() {48000, 0, 0, 0})
        Me.udnHighPassWidth.Name = "udnHighPassWidth"
        Me.udnHighPassWidth.Size = New System.Drawing.Size(72, 20)
        Me.udnHighPassWidth.TabIndex = 1
        Me.udnHighPassWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udnHighPassWidth.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'udnHighPassFrequency
        '
        Me.udnHighPassFrequency.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udnHighPassFrequency.Location = New System.Drawing.Point(248, 16)
        Me.udnHighPassFrequency.Maximum = New Decimal(New Integer() {48000, 0, 0, 0})
        Me.udnHighPassFrequency.Name = "udnHighPassFrequency"
        Me.udnHighPassFrequency.Size = New System.Drawing.Size(72, 20)
        Me.udnHighPassFrequency.TabIndex = 0
        Me.udnHighPassFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.udnHighPassFrequency.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(224, 216)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(304, 216)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(72, 24)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Save"
        '
        'frmMP3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 249)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMP3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MP3 Lame 3.91 Encoder Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.trbEncoderQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.trbBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.udnABRBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udnVBRQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.trbVBRBitrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.udnLowPassWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udnLowPassFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.udnHighPassWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udnHighPassFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
