Partial Class frmSettings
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCodecConfig As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboOutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optNoLimit As System.Windows.Forms.RadioButton
    Friend WithEvents chkSplitEvery As System.Windows.Forms.CheckBox
    Friend WithEvents optUseLimit As System.Windows.Forms.RadioButton
    Friend WithEvents nudLimitHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLimitMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLimitSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSplitSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSplitMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optOutline As System.Windows.Forms.RadioButton
    Friend WithEvents optAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents optFire As System.Windows.Forms.RadioButton
    Friend WithEvents optGlass As System.Windows.Forms.RadioButton
    Friend WithEvents optKryptonite As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvSchedule As System.Windows.Forms.ListView
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents chkEnableSchedule As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmdCodecConfig = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboOutputFormat = New System.Windows.Forms.ComboBox
        Me.btnOpenFile = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudSplitSec = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudSplitMin = New System.Windows.Forms.NumericUpDown
        Me.chkSplitEvery = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudLimitSec = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudLimitMin = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudLimitHours = New System.Windows.Forms.NumericUpDown
        Me.optUseLimit = New System.Windows.Forms.RadioButton
        Me.optNoLimit = New System.Windows.Forms.RadioButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.lvSchedule = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.chkEnableSchedule = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optKryptonite = New System.Windows.Forms.RadioButton
        Me.optGlass = New System.Windows.Forms.RadioButton
        Me.optFire = New System.Windows.Forms.RadioButton
        Me.optAnalog = New System.Windows.Forms.RadioButton
        Me.optOutline = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudSplitSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSplitMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudLimitSec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLimitMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLimitHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 64)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(432, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 24)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Settings"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(280, 28)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(152, 16)
        Me.CheckBox6.TabIndex = 4
        Me.CheckBox6.Text = "Enable Silence Detection"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Set"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(112, 24)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {44100, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {8000, 0, 0, 0})
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(16, 26)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(136, 16)
        Me.CheckBox5.TabIndex = 0
        Me.CheckBox5.Text = "Enable Timer"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(256, 224)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 25)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save Settings"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(176, 224)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(352, 208)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(344, 181)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Output"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cmdCodecConfig)
        Me.GroupBox11.Controls.Add(Me.Label31)
        Me.GroupBox11.Controls.Add(Me.cboOutputFormat)
        Me.GroupBox11.Controls.Add(Me.btnOpenFile)
        Me.GroupBox11.Controls.Add(Me.Label27)
        Me.GroupBox11.Controls.Add(Me.txtFileName)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox11.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(328, 168)
        Me.GroupBox11.TabIndex = 22
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Output Settings"
        '
        'cmdCodecConfig
        '
        Me.cmdCodecConfig.Location = New System.Drawing.Point(256, 128)
        Me.cmdCodecConfig.Name = "cmdCodecConfig"
        Me.cmdCodecConfig.Size = New System.Drawing.Size(48, 22)
        Me.cmdCodecConfig.TabIndex = 40
        Me.cmdCodecConfig.Text = "Config"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(16, 80)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 16)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "Output Format  "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboOutputFormat
        '
        Me.cboOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOutputFormat.Items.AddRange(New Object() {".mp3 (MPEG Layer-3)  12:1 Compression", ".mp2 (MPEG 1 Layer 2) 1:6 to 1:8 Compression", ".wma (Windows Media Audio 9)", ".ogg (OGG Vorbis 1.1)", ".g721 (CCUIT) Computer Telephony", ".g723 (CCUIT) Computer Telephony", ".g726 (CCUIT) Computer Telephony", ".vox (Dialogic ADPCM)", ".raw ", ".wav (Microsoft PCM)", ".wav (GSM)", ".wav (ALAW)", ".wav (ULAW)", ".wav (ADPCM)"})
        Me.cboOutputFormat.Location = New System.Drawing.Point(16, 96)
        Me.cboOutputFormat.Name = "cboOutputFormat"
        Me.cboOutputFormat.Size = New System.Drawing.Size(288, 21)
        Me.cboOutputFormat.TabIndex = 38
        '
        'btnOpenFile
        '
        Me.btnOpenFile.Location = New System.Drawing.Point(280, 48)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(24, 20)
        Me.btnOpenFile.TabIndex = 37
        Me.btnOpenFile.Text = "..."
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(16, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 16)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Output Location"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileName.Location = New System.Drawing.Point(16, 48)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(256, 20)
        Me.txtFileName.TabIndex = 35
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(344, 181)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Timed Recording"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.nudSplitSec)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.nudSplitMin)
        Me.GroupBox3.Controls.Add(Me.chkSplitEvery)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 56)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auto Split"
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label4.Location = New System.Drawing.Point(232, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Seconds"
        '
        'nudSplitSec
        '
        Me.nudSplitSec.Enabled = False
        Me.nudSplitSec.Location = New System.Drawing.Point(184, 22)
        Me.nudSplitSec.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSplitSec.Name = "nudSplitSec"
        Me.nudSplitSec.Size = New System.Drawing.Size(48, 20)
        Me.nudSplitSec.TabIndex = 10
        Me.nudSplitSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label5.Location = New System.Drawing.Point(152, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Min"
        '
        'nudSplitMin
        '
        Me.nudSplitMin.Enabled = False
        Me.nudSplitMin.Location = New System.Drawing.Point(104, 22)
        Me.nudSplitMin.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSplitMin.Name = "nudSplitMin"
        Me.nudSplitMin.Size = New System.Drawing.Size(48, 20)
        Me.nudSplitMin.TabIndex = 8
        Me.nudSplitMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSplitEvery
        '
        Me.chkSplitEvery.Location = New System.Drawing.Point(16, 20)
        Me.chkSplitEvery.Name = "chkSplitEvery"
        Me.chkSplitEvery.Size = New System.Drawing.Size(80, 24)
        Me.chkSplitEvery.TabIndex = 0
        Me.chkSplitEvery.Text = "Split Every"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.nudLimitSec)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.nudLimitMin)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.nudLimitHours)
        Me.GroupBox2.Controls.Add(Me.optUseLimit)
        Me.GroupBox2.Controls.Add(Me.optNoLimit)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 104)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Time Limit"
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label3.Location = New System.Drawing.Point(232, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Seconds"
        '
        'nudLimitSec
        '
        Me.nudLimitSec.Enabled = False
        Me.nudLimitSec.Location = New System.Drawing.Point(184, 70)
        Me.nudLimitSec.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudLimitSec.Name = "nudLimitSec"
        Me.nudLimitSec.Size = New System.Drawing.Size(48, 20)
        Me.nudLimitSec.TabIndex = 6
        Me.nudLimitSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label2.Location = New System.Drawing.Point(152, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Min"
        '
        'nudLimitMin
        '
        Me.nudLimitMin.Enabled = False
        Me.nudLimitMin.Location = New System.Drawing.Point(104, 70)
        Me.nudLimitMin.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudLimitMin.Name = "nudLimitMin"
        Me.nudLimitMin.Size = New System.Drawing.Size(48, 20)
        Me.nudLimitMin.TabIndex = 4
        Me.nudLimitMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label1.Location = New System.Drawing.Point(64, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Hours"
        '
        'nudLimitHours
        '
        Me.nudLimitHours.Enabled = False
        Me.nudLimitHours.Location = New System.Drawing.Point(16, 70)
        Me.nudLimitHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudLimitHours.Name = "nudLimitHours"
        Me.nudLimitHours.Size = New System.Drawing.Size(48, 20)
        Me.nudLimitHours.TabIndex = 2
        Me.nudLimitHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optUseLimit
        '
        Me.optUseLimit.Location = New System.Drawing.Point(16, 48)
        Me.optUseLimit.Name = "optUseLimit"
        Me.optUseLimit.Size = New System.Drawing.Size(136, 16)
        Me.optUseLimit.TabIndex = 1
        Me.optUseLimit.Text = "Stop Recording After"
        '
        'optNoLimit
        '
        Me.optNoLimit.Checked = True
        Me.optNoLimit.Location = New System.Drawing.Point(16, 24)
        Me.optNoLimit.Name = "optNoLimit"
        Me.optNoLimit.Size = New System.Drawing.Size(104, 16)
        Me.optNoLimit.TabIndex = 0
        Me.optNoLimit.TabStop = True
        Me.optNoLimit.Text = "No Limit"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lvSchedule)
        Me.TabPage4.Controls.Add(Me.cmdDelete)
        Me.TabPage4.Controls.Add(Me.cmdAdd)
        Me.TabPage4.Controls.Add(Me.cmdEdit)
        Me.TabPage4.Controls.Add(Me.chkEnableSchedule)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(344, 181)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Schedule"
        '
        'lvSchedule
        '
        Me.lvSchedule.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvSchedule.FullRowSelect = True
        Me.lvSchedule.GridLines = True
        Me.lvSchedule.Location = New System.Drawing.Point(8, 32)
        Me.lvSchedule.MultiSelect = False
        Me.lvSchedule.Name = "lvSchedule"
        Me.lvSchedule.Size = New System.Drawing.Size(264, 136)
        Me.lvSchedule.TabIndex = 12
        Me.lvSchedule.UseCompatibleStateImageBehavior = False
        Me.lvSchedule.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Task Name"
        Me.ColumnHeader3.Width = 95
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Start Time"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "End Time"
        Me.ColumnHeader2.Width = 80
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(280, 96)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(56, 25)
        Me.cmdDelete.TabIndex = 11
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(280, 32)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(56, 25)
        Me.cmdAdd.TabIndex = 10
        Me.cmdAdd.Text = "Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(280, 64)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(56, 25)
        Me.cmdEdit.TabIndex = 9
        Me.cmdEdit.Text = "Edit"
        '
        'chkEnableSchedule
        '
        Me.chkEnableSchedule.Location = New System.Drawing.Point(8, 8)
        Me.chkEnableSchedule.Name = "chkEnableSchedule"
        Me.chkEnableSchedule.Size = New System.Drawing.Size(184, 16)
        Me.chkEnableSchedule.TabIndex = 8
        Me.chkEnableSchedule.Text = "Enable Schedule"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(344, 181)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Misc."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optKryptonite)
        Me.GroupBox4.Controls.Add(Me.optGlass)
        Me.GroupBox4.Controls.Add(Me.optFire)
        Me.GroupBox4.Controls.Add(Me.optAnalog)
        Me.GroupBox4.Controls.Add(Me.optOutline)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(312, 160)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sound Output Display Style"
        '
        'optKryptonite
        '
        Me.optKryptonite.Location = New System.Drawing.Point(32, 120)
        Me.optKryptonite.Name = "optKryptonite"
        Me.optKryptonite.Size = New System.Drawing.Size(104, 16)
        Me.optKryptonite.TabIndex = 4
        Me.optKryptonite.Text = "Kryptonite"
        '
        'optGlass
        '
        Me.optGlass.Location = New System.Drawing.Point(32, 96)
        Me.optGlass.Name = "optGlass"
        Me.optGlass.Size = New System.Drawing.Size(88, 16)
        Me.optGlass.TabIndex = 3
        Me.optGlass.Text = "Glass"
        '
        'optFire
        '
        Me.optFire.Location = New System.Drawing.Point(32, 72)
        Me.optFire.Name = "optFire"
        Me.optFire.Size = New System.Drawing.Size(88, 16)
        Me.optFire.TabIndex = 2
        Me.optFire.Text = "Fire"
        '
        'optAnalog
        '
        Me.optAnalog.Checked = True
        Me.optAnalog.Location = New System.Drawing.Point(32, 48)
        Me.optAnalog.Name = "optAnalog"
        Me.optAnalog.Size = New System.Drawing.Size(88, 16)
        Me.optAnalog.TabIndex = 1
        Me.optAnalog.TabStop = True
        Me.optAnalog.Text = "Analog"
        '
        'optOutline
        '
        Me.optOutline.Location = New System.Drawing.Point(32, 24)
        Me.optOutline.Name = "optOutline"
        Me.optOutline.Size = New System.Drawing.Size(80, 16)
        Me.optOutline.TabIndex = 0
        Me.optOutline.Text = "Outline"
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(372, 254)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.nudSplitSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSplitMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.nudLimitSec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLimitMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLimitHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
