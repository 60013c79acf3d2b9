Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinCollectionItem1 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinCollectionItem2 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinCollectionItem3 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents SkinCollectionItem4 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SkinCollectionItem5 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MP10 As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents MSN As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents OneBlue As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents Page As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents RealOne As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents XPOrange As Sunisoft.IrisSkin.SkinCollectionItem
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lstSourceInputDevice As System.Windows.Forms.CheckedListBox
    Friend WithEvents BarButtonItem26 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem5 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SourceVolume As System.Windows.Forms.TrackBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lb8 As System.Windows.Forms.Label
    Friend WithEvents tbBalance8 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced8 As System.Windows.Forms.Button
    Friend WithEvents chSelect8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbVolume8 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lb7 As System.Windows.Forms.Label
    Friend WithEvents tbBalance7 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced7 As System.Windows.Forms.Button
    Friend WithEvents chSelect7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbVolume7 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lb6 As System.Windows.Forms.Label
    Friend WithEvents tbBalance6 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced6 As System.Windows.Forms.Button
    Friend WithEvents chSelect6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tbVolume6 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.cmdClearList = New System.Windows.Forms.Button
    Me.lvRecordedFiles = New System.Windows.Forms.ListView
    Me.Filename = New System.Windows.Forms.ColumnHeader
    Me.Size = New System.Windows.Forms.ColumnHeader
    Me.Length = New System.Windows.Forms.ColumnHeader
    Me.SaveDirectory = New System.Windows.Forms.ColumnHeader
    Me.cmdRemove = New System.Windows.Forms.Button
    Me.cmdEditTags = New System.Windows.Forms.Button
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.GroupBox6 = New System.Windows.Forms.GroupBox
    Me.PictureBox11 = New System.Windows.Forms.PictureBox
    Me.PictureBox12 = New System.Windows.Forms.PictureBox
    Me.Label18 = New System.Windows.Forms.Label
    Me.lb8 = New System.Windows.Forms.Label
    Me.tbBalance8 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced8 = New System.Windows.Forms.Button
    Me.chSelect8 = New System.Windows.Forms.CheckBox
    Me.Label20 = New System.Windows.Forms.Label
    Me.tbVolume8 = New System.Windows.Forms.TrackBar
    Me.GroupBox7 = New System.Windows.Forms.GroupBox
    Me.PictureBox13 = New System.Windows.Forms.PictureBox
    Me.PictureBox14 = New System.Windows.Forms.PictureBox
    Me.Label21 = New System.Windows.Forms.Label
    Me.lb7 = New System.Windows.Forms.Label
    Me.tbBalance7 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced7 = New System.Windows.Forms.Button
    Me.chSelect7 = New System.Windows.Forms.CheckBox
    Me.Label23 = New System.Windows.Forms.Label
    Me.tbVolume7 = New System.Windows.Forms.TrackBar
    Me.GroupBox8 = New System.Windows.Forms.GroupBox
    Me.PictureBox15 = New System.Windows.Forms.PictureBox
    Me.PictureBox16 = New System.Windows.Forms.PictureBox
    Me.Label24 = New System.Windows.Forms.Label
    Me.lb6 = New System.Windows.Forms.Label
    Me.tbBalance6 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced6 = New System.Windows.Forms.Button
    Me.chSelect6 = New System.Windows.Forms.CheckBox
    Me.Label26 = New System.Windows.Forms.Label
    Me.tbVolume6 = New System.Windows.Forms.TrackBar
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.PictureBox7 = New System.Windows.Forms.PictureBox
    Me.PictureBox8 = New System.Windows.Forms.PictureBox
    Me.Label10 = New System.Windows.Forms.Label
    Me.lb5 = New System.Windows.Forms.Label
    Me.tbBalance5 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced5 = New System.Windows.Forms.Button
    Me.chSelect5 = New System.Windows.Forms.CheckBox
    Me.Label14 = New System.Windows.Forms.Label
    Me.tbVolume5 = New System.Windows.Forms.TrackBar
    Me.GroupBox5 = New System.Windows.Forms.GroupBox
    Me.PictureBox9 = New System.Windows.Forms.PictureBox
    Me.PictureBox10 = New System.Windows.Forms.PictureBox
    Me.Label15 = New System.Windows.Forms.Label
    Me.lb4 = New System.Windows.Forms.Label
    Me.tbBalance4 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced4 = New System.Windows.Forms.Button
    Me.chSelect4 = New System.Windows.Forms.CheckBox
    Me.Label17 = New System.Windows.Forms.Label
    Me.tbVolume4 = New System.Windows.Forms.TrackBar
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.PictureBox5 = New System.Windows.Forms.PictureBox
    Me.PictureBox6 = New System.Windows.Forms.PictureBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.lb3 = New System.Windows.Forms.Label
    Me.tbBalance3 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced3 = New System.Windows.Forms.Button
    Me.chSelect3 = New System.Windows.Forms.CheckBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.tbVolume3 = New System.Windows.Forms.TrackBar
    Me.GroupBox9 = New System.Windows.Forms.GroupBox
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
    Me.PictureBox4 = New System.Windows.Forms.PictureBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.lb2 = New System.Windows.Forms.Label
    Me.tbBalance2 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced2 = New System.Windows.Forms.Button
    Me.chSelect2 = New System.Windows.Forms.CheckBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.tbVolume2 = New System.Windows.Forms.TrackBar
    Me.GroupBox10 = New System.Windows.Forms.GroupBox
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.lb1 = New System.Windows.Forms.Label
    Me.tbBalance1 = New System.Windows.Forms.TrackBar
    Me.btnAdvanced1 = New System.Windows.Forms.Button
    Me.chSelect1 = New System.Windows.Forms.CheckBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.tbVolume1 = New System.Windows.Forms.TrackBar
    Me.TabPage2 = New System.Windows.Forms.TabPage
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.rbVTKrypt = New System.Windows.Forms.RadioButton
    Me.rbVTGlass = New System.Windows.Forms.RadioButton
    Me.rbVTFire = New System.Windows.Forms.RadioButton
    Me.rbVTNormal = New System.Windows.Forms.RadioButton
    Me.rbVTLinear = New System.Windows.Forms.RadioButton
    Me.rbVTAnalog = New System.Windows.Forms.RadioButton
    Me.AxAudioVisualization21 = New AxNCTAUDIOVISUALIZATION2Lib.AxAudioVisualization2
    Me.TabPage3 = New System.Windows.Forms.TabPage
    Me.cmdResetEQ = New System.Windows.Forms.Button
    Me.chkUseEqualizer = New System.Windows.Forms.CheckBox
    Me.Equalizer = New AxCalvoLio.AxNCTEqualizer2
    Me.TabPage4 = New System.Windows.Forms.TabPage
    Me.frmAGC = New System.Windows.Forms.GroupBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.udAGCAttackTime = New System.Windows.Forms.NumericUpDown
    Me.udAGCHighLevel = New System.Windows.Forms.NumericUpDown
    Me.udAGCLowLevel = New System.Windows.Forms.NumericUpDown
    Me.Label28 = New System.Windows.Forms.Label
    Me.Label29 = New System.Windows.Forms.Label
    Me.Label30 = New System.Windows.Forms.Label
    Me.chAGCEnabled = New System.Windows.Forms.CheckBox
    Me.GroupBox12 = New System.Windows.Forms.GroupBox
    Me.Label25 = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label19 = New System.Windows.Forms.Label
    Me.udFilterLow = New System.Windows.Forms.NumericUpDown
    Me.udFilterHigh = New System.Windows.Forms.NumericUpDown
    Me.udFilterNotch = New System.Windows.Forms.NumericUpDown
    Me.chLowPass = New System.Windows.Forms.CheckBox
    Me.chHighPass = New System.Windows.Forms.CheckBox
    Me.chNotch = New System.Windows.Forms.CheckBox
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.GroupBox11 = New System.Windows.Forms.GroupBox
    Me.txtSelOutputFormat = New System.Windows.Forms.TextBox
    Me.cmdCodecConfig = New System.Windows.Forms.Button
    Me.Label31 = New System.Windows.Forms.Label
    Me.cboOutputFormat = New System.Windows.Forms.ComboBox
    Me.btnOpenFile = New System.Windows.Forms.Button
    Me.Label27 = New System.Windows.Forms.Label
    Me.txtFileName = New System.Windows.Forms.TextBox
    Me.GroupBox21 = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.SourceVolume = New System.Windows.Forms.TrackBar
    Me.lstSourceInputDevice = New System.Windows.Forms.CheckedListBox
    Me.ComboBox1 = New System.Windows.Forms.ComboBox
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.NCTSliderB1 = New AxCalvoLio.AxNCTSliderB2
    Me.AxNCTTimeDisplay1 = New AxCalvoLio.AxNCTTimeDisplay2
    Me.AudioDisplayStereo = New AxNCTAUDIODISPLAY2Lib.AxAudioDisplay2
    Me.NCTPlayButtonB1 = New AxCalvoLio.AxNCTPlayButtonB2
    Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
    Me.SkinCollectionItem1 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.SkinCollectionItem2 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.SkinCollectionItem3 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.SkinCollectionItem4 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.SkinCollectionItem5 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.MP10 = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.MSN = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.OneBlue = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.Page = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.RealOne = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.XPOrange = New Sunisoft.IrisSkin.SkinCollectionItem
    Me.BarManager1 = New DevExpress.XtraBars.BarManager
    Me.Bar1 = New DevExpress.XtraBars.Bar
    Me.mnuFile = New DevExpress.XtraBars.BarSubItem
    Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
    Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem
    Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem
    Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem
    Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem
    Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem
    Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
    Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
    Me.Bar2 = New DevExpress.XtraBars.Bar
    Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem
    Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem
    Me.BarLargeButtonItem5 = New DevExpress.XtraBars.BarLargeButtonItem
    Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem
    Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem
    Me.Bar3 = New DevExpress.XtraBars.Bar
    Me.StatusBarPanel1 = New DevExpress.XtraBars.BarStaticItem
    Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
    Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
    Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
    Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem
    Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem
    Me.BarListItem1 = New DevExpress.XtraBars.BarListItem
    Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
    Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem
    Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem
    Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem
    Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
    Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
    Me.RecordingTimer = New System.Windows.Forms.Timer(Me.components)
    Me.ScheduleTimer = New System.Windows.Forms.Timer(Me.components)
    Me.WebBrowser = New System.Windows.Forms.WebBrowser
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.GroupBox6.SuspendLayout()
    CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume8, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox7.SuspendLayout()
    CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume7, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox8.SuspendLayout()
    CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume6, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox4.SuspendLayout()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox5.SuspendLayout()
    CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume4, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox3.SuspendLayout()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox9.SuspendLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox10.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbBalance1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbVolume1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.AxAudioVisualization21, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage3.SuspendLayout()
    CType(Me.Equalizer, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage4.SuspendLayout()
    Me.frmAGC.SuspendLayout()
    CType(Me.udAGCAttackTime, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.udAGCHighLevel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.udAGCLowLevel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox12.SuspendLayout()
    CType(Me.udFilterLow, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.udFilterHigh, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.udFilterNotch, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox11.SuspendLayout()
    Me.GroupBox21.SuspendLayout()
    CType(Me.SourceVolume, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    CType(Me.NCTSliderB1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.AxNCTTimeDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.AudioDisplayStereo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NCTPlayButtonB1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "")
    Me.ImageList1.Images.SetKeyName(1, "")
    Me.ImageList1.Images.SetKeyName(2, "")
    Me.ImageList1.Images.SetKeyName(3, "")
    Me.ImageList1.Images.SetKeyName(4, "")
    Me.ImageList1.Images.SetKeyName(5, "")
    Me.ImageList1.Images.SetKeyName(6, "")
    Me.ImageList1.Images.SetKeyName(7, "")
    Me.ImageList1.Images.SetKeyName(8, "")
    Me.ImageList1.Images.SetKeyName(9, "")
    Me.ImageList1.Images.SetKeyName(10, "")
    Me.ImageList1.Images.SetKeyName(11, "Icon_24.ico")
    Me.ImageList1.Images.SetKeyName(12, "Icon_169.ico")
    Me.ImageList1.Images.SetKeyName(13, "Icon_170.ico")
    Me.ImageList1.Images.SetKeyName(14, "Icon_179.ico")
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Controls.Add(Me.TabPage3)
    Me.TabControl1.Controls.Add(Me.TabPage4)
    Me.TabControl1.Location = New System.Drawing.Point(8, 329)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(672, 232)
    Me.TabControl1.TabIndex = 19
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.Panel2)
    Me.TabPage1.Controls.Add(Me.lvRecordedFiles)
    Me.TabPage1.Controls.Add(Me.cmdRemove)
    Me.TabPage1.Controls.Add(Me.cmdEditTags)
    Me.TabPage1.Controls.Add(Me.Panel1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 23)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Size = New System.Drawing.Size(664, 205)
    Me.TabPage1.TabIndex = 5
    Me.TabPage1.Text = "Recorded Files"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cmdClearList)
    Me.Panel2.Location = New System.Drawing.Point(10, 174)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(485, 29)
    Me.Panel2.TabIndex = 51
    '
    'cmdClearList
    '
    Me.cmdClearList.Location = New System.Drawing.Point(9, 3)
    Me.cmdClearList.Name = "cmdClearList"
    Me.cmdClearList.Size = New System.Drawing.Size(73, 24)
    Me.cmdClearList.TabIndex = 51
    Me.cmdClearList.Text = "Clear"
    Me.cmdClearList.UseVisualStyleBackColor = True
    '
    'lvRecordedFiles
    '
    Me.lvRecordedFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Filename, Me.Size, Me.Length, Me.SaveDirectory})
    Me.lvRecordedFiles.FullRowSelect = True
    Me.lvRecordedFiles.GridLines = True
    Me.lvRecordedFiles.HideSelection = False
    Me.lvRecordedFiles.Location = New System.Drawing.Point(8, 8)
    Me.lvRecordedFiles.Name = "lvRecordedFiles"
    Me.lvRecordedFiles.Size = New System.Drawing.Size(648, 160)
    Me.lvRecordedFiles.TabIndex = 0
    Me.lvRecordedFiles.UseCompatibleStateImageBehavior = False
    Me.lvRecordedFiles.View = System.Windows.Forms.View.Details
    '
    'Filename
    '
    Me.Filename.Text = "File Name"
    Me.Filename.Width = 300
    '
    'Size
    '
    Me.Size.Text = "Size"
    Me.Size.Width = 75
    '
    'Length
    '
    Me.Length.Text = "Length"
    Me.Length.Width = 65
    '
    'SaveDirectory
    '
    Me.SaveDirectory.Text = "Save Directory"
    Me.SaveDirectory.Width = 200
    '
    'cmdRemove
    '
    Me.cmdRemove.Location = New System.Drawing.Point(495, 176)
    Me.cmdRemove.Name = "cmdRemove"
    Me.cmdRemove.Size = New System.Drawing.Size(65, 24)
    Me.cmdRemove.TabIndex = 47
    Me.cmdRemove.Text = "Remove"
    '
    'cmdEditTags
    '
    Me.cmdEditTags.Location = New System.Drawing.Point(568, 176)
    Me.cmdEditTags.Name = "cmdEditTags"
    Me.cmdEditTags.Size = New System.Drawing.Size(80, 24)
    Me.cmdEditTags.TabIndex = 46
    Me.cmdEditTags.Text = "Edit Tags"
    '
    'Panel1
    '
    Me.Panel1.AutoScroll = True
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel1.Controls.Add(Me.GroupBox6)
    Me.Panel1.Controls.Add(Me.GroupBox7)
    Me.Panel1.Controls.Add(Me.GroupBox8)
    Me.Panel1.Controls.Add(Me.GroupBox4)
    Me.Panel1.Controls.Add(Me.GroupBox5)
    Me.Panel1.Controls.Add(Me.GroupBox3)
    Me.Panel1.Controls.Add(Me.GroupBox9)
    Me.Panel1.Controls.Add(Me.GroupBox10)
    Me.Panel1.Location = New System.Drawing.Point(16, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(624, 200)
    Me.Panel1.TabIndex = 43
    Me.Panel1.Visible = False
    '
    'GroupBox6
    '
    Me.GroupBox6.Controls.Add(Me.PictureBox11)
    Me.GroupBox6.Controls.Add(Me.PictureBox12)
    Me.GroupBox6.Controls.Add(Me.Label18)
    Me.GroupBox6.Controls.Add(Me.lb8)
    Me.GroupBox6.Controls.Add(Me.tbBalance8)
    Me.GroupBox6.Controls.Add(Me.btnAdvanced8)
    Me.GroupBox6.Controls.Add(Me.chSelect8)
    Me.GroupBox6.Controls.Add(Me.Label20)
    Me.GroupBox6.Controls.Add(Me.tbVolume8)
    Me.GroupBox6.Location = New System.Drawing.Point(672, 56)
    Me.GroupBox6.Name = "GroupBox6"
    Me.GroupBox6.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox6.TabIndex = 71
    Me.GroupBox6.TabStop = False
    '
    'PictureBox11
    '
    Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
    Me.PictureBox11.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox11.Name = "PictureBox11"
    Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox11.TabIndex = 51
    Me.PictureBox11.TabStop = False
    '
    'PictureBox12
    '
    Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
    Me.PictureBox12.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox12.Name = "PictureBox12"
    Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox12.TabIndex = 52
    Me.PictureBox12.TabStop = False
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Location = New System.Drawing.Point(24, 40)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(49, 13)
    Me.Label18.TabIndex = 47
    Me.Label18.Text = "Balance:"
    '
    'lb8
    '
    Me.lb8.AutoSize = True
    Me.lb8.Location = New System.Drawing.Point(8, 16)
    Me.lb8.Name = "lb8"
    Me.lb8.Size = New System.Drawing.Size(39, 13)
    Me.lb8.TabIndex = 46
    Me.lb8.Text = "Label3"
    '
    'tbBalance8
    '
    Me.tbBalance8.Enabled = False
    Me.tbBalance8.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance8.Maximum = 100
    Me.tbBalance8.Name = "tbBalance8"
    Me.tbBalance8.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance8.TabIndex = 45
    Me.tbBalance8.TickFrequency = 50
    Me.tbBalance8.Value = 50
    '
    'btnAdvanced8
    '
    Me.btnAdvanced8.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced8.Name = "btnAdvanced8"
    Me.btnAdvanced8.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced8.TabIndex = 44
    Me.btnAdvanced8.Text = "Advanced"
    Me.btnAdvanced8.Visible = False
    '
    'chSelect8
    '
    Me.chSelect8.Enabled = False
    Me.chSelect8.Location = New System.Drawing.Point(24, 224)
    Me.chSelect8.Name = "chSelect8"
    Me.chSelect8.Size = New System.Drawing.Size(64, 24)
    Me.chSelect8.TabIndex = 43
    Me.chSelect8.Text = "Select"
    '
    'Label20
    '
    Me.Label20.AutoSize = True
    Me.Label20.Location = New System.Drawing.Point(32, 112)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(42, 13)
    Me.Label20.TabIndex = 42
    Me.Label20.Text = "Volume"
    '
    'tbVolume8
    '
    Me.tbVolume8.Enabled = False
    Me.tbVolume8.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume8.Maximum = 65535
    Me.tbVolume8.Name = "tbVolume8"
    Me.tbVolume8.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume8.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume8.SmallChange = 5
    Me.tbVolume8.TabIndex = 41
    Me.tbVolume8.TickFrequency = 11000
    Me.tbVolume8.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox7
    '
    Me.GroupBox7.Controls.Add(Me.PictureBox13)
    Me.GroupBox7.Controls.Add(Me.PictureBox14)
    Me.GroupBox7.Controls.Add(Me.Label21)
    Me.GroupBox7.Controls.Add(Me.lb7)
    Me.GroupBox7.Controls.Add(Me.tbBalance7)
    Me.GroupBox7.Controls.Add(Me.btnAdvanced7)
    Me.GroupBox7.Controls.Add(Me.chSelect7)
    Me.GroupBox7.Controls.Add(Me.Label23)
    Me.GroupBox7.Controls.Add(Me.tbVolume7)
    Me.GroupBox7.Location = New System.Drawing.Point(576, 56)
    Me.GroupBox7.Name = "GroupBox7"
    Me.GroupBox7.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox7.TabIndex = 70
    Me.GroupBox7.TabStop = False
    '
    'PictureBox13
    '
    Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
    Me.PictureBox13.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox13.Name = "PictureBox13"
    Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox13.TabIndex = 51
    Me.PictureBox13.TabStop = False
    '
    'PictureBox14
    '
    Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
    Me.PictureBox14.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox14.Name = "PictureBox14"
    Me.PictureBox14.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox14.TabIndex = 52
    Me.PictureBox14.TabStop = False
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Location = New System.Drawing.Point(24, 40)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(49, 13)
    Me.Label21.TabIndex = 47
    Me.Label21.Text = "Balance:"
    '
    'lb7
    '
    Me.lb7.AutoSize = True
    Me.lb7.Location = New System.Drawing.Point(8, 16)
    Me.lb7.Name = "lb7"
    Me.lb7.Size = New System.Drawing.Size(39, 13)
    Me.lb7.TabIndex = 46
    Me.lb7.Text = "Label3"
    '
    'tbBalance7
    '
    Me.tbBalance7.Enabled = False
    Me.tbBalance7.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance7.Maximum = 100
    Me.tbBalance7.Name = "tbBalance7"
    Me.tbBalance7.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance7.TabIndex = 45
    Me.tbBalance7.TickFrequency = 50
    Me.tbBalance7.Value = 50
    '
    'btnAdvanced7
    '
    Me.btnAdvanced7.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced7.Name = "btnAdvanced7"
    Me.btnAdvanced7.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced7.TabIndex = 44
    Me.btnAdvanced7.Text = "Advanced"
    Me.btnAdvanced7.Visible = False
    '
    'chSelect7
    '
    Me.chSelect7.Enabled = False
    Me.chSelect7.Location = New System.Drawing.Point(24, 224)
    Me.chSelect7.Name = "chSelect7"
    Me.chSelect7.Size = New System.Drawing.Size(64, 24)
    Me.chSelect7.TabIndex = 43
    Me.chSelect7.Text = "Select"
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Location = New System.Drawing.Point(32, 112)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(42, 13)
    Me.Label23.TabIndex = 42
    Me.Label23.Text = "Volume"
    '
    'tbVolume7
    '
    Me.tbVolume7.Enabled = False
    Me.tbVolume7.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume7.Maximum = 65535
    Me.tbVolume7.Name = "tbVolume7"
    Me.tbVolume7.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume7.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume7.SmallChange = 5
    Me.tbVolume7.TabIndex = 41
    Me.tbVolume7.TickFrequency = 11000
    Me.tbVolume7.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox8
    '
    Me.GroupBox8.Controls.Add(Me.PictureBox15)
    Me.GroupBox8.Controls.Add(Me.PictureBox16)
    Me.GroupBox8.Controls.Add(Me.Label24)
    Me.GroupBox8.Controls.Add(Me.lb6)
    Me.GroupBox8.Controls.Add(Me.tbBalance6)
    Me.GroupBox8.Controls.Add(Me.btnAdvanced6)
    Me.GroupBox8.Controls.Add(Me.chSelect6)
    Me.GroupBox8.Controls.Add(Me.Label26)
    Me.GroupBox8.Controls.Add(Me.tbVolume6)
    Me.GroupBox8.Location = New System.Drawing.Point(480, 56)
    Me.GroupBox8.Name = "GroupBox8"
    Me.GroupBox8.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox8.TabIndex = 69
    Me.GroupBox8.TabStop = False
    '
    'PictureBox15
    '
    Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
    Me.PictureBox15.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox15.Name = "PictureBox15"
    Me.PictureBox15.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox15.TabIndex = 51
    Me.PictureBox15.TabStop = False
    '
    'PictureBox16
    '
    Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
    Me.PictureBox16.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox16.Name = "PictureBox16"
    Me.PictureBox16.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox16.TabIndex = 52
    Me.PictureBox16.TabStop = False
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Location = New System.Drawing.Point(24, 40)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(49, 13)
    Me.Label24.TabIndex = 47
    Me.Label24.Text = "Balance:"
    '
    'lb6
    '
    Me.lb6.AutoSize = True
    Me.lb6.Location = New System.Drawing.Point(8, 16)
    Me.lb6.Name = "lb6"
    Me.lb6.Size = New System.Drawing.Size(39, 13)
    Me.lb6.TabIndex = 46
    Me.lb6.Text = "Label3"
    '
    'tbBalance6
    '
    Me.tbBalance6.Enabled = False
    Me.tbBalance6.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance6.Maximum = 100
    Me.tbBalance6.Name = "tbBalance6"
    Me.tbBalance6.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance6.TabIndex = 45
    Me.tbBalance6.TickFrequency = 50
    Me.tbBalance6.Value = 50
    '
    'btnAdvanced6
    '
    Me.btnAdvanced6.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced6.Name = "btnAdvanced6"
    Me.btnAdvanced6.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced6.TabIndex = 44
    Me.btnAdvanced6.Text = "Advanced"
    Me.btnAdvanced6.Visible = False
    '
    'chSelect6
    '
    Me.chSelect6.Enabled = False
    Me.chSelect6.Location = New System.Drawing.Point(24, 224)
    Me.chSelect6.Name = "chSelect6"
    Me.chSelect6.Size = New System.Drawing.Size(64, 24)
    Me.chSelect6.TabIndex = 43
    Me.chSelect6.Text = "Select"
    '
    'Label26
    '
    Me.Label26.AutoSize = True
    Me.Label26.Location = New System.Drawing.Point(32, 112)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(42, 13)
    Me.Label26.TabIndex = 42
    Me.Label26.Text = "Volume"
    '
    'tbVolume6
    '
    Me.tbVolume6.Enabled = False
    Me.tbVolume6.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume6.Maximum = 65535
    Me.tbVolume6.Name = "tbVolume6"
    Me.tbVolume6.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume6.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume6.SmallChange = 5
    Me.tbVolume6.TabIndex = 41
    Me.tbVolume6.TickFrequency = 11000
    Me.tbVolume6.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.PictureBox7)
    Me.GroupBox4.Controls.Add(Me.PictureBox8)
    Me.GroupBox4.Controls.Add(Me.Label10)
    Me.GroupBox4.Controls.Add(Me.lb5)
    Me.GroupBox4.Controls.Add(Me.tbBalance5)
    Me.GroupBox4.Controls.Add(Me.btnAdvanced5)
    Me.GroupBox4.Controls.Add(Me.chSelect5)
    Me.GroupBox4.Controls.Add(Me.Label14)
    Me.GroupBox4.Controls.Add(Me.tbVolume5)
    Me.GroupBox4.Location = New System.Drawing.Point(384, 56)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox4.TabIndex = 68
    Me.GroupBox4.TabStop = False
    '
    'PictureBox7
    '
    Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
    Me.PictureBox7.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox7.Name = "PictureBox7"
    Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox7.TabIndex = 51
    Me.PictureBox7.TabStop = False
    '
    'PictureBox8
    '
    Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
    Me.PictureBox8.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox8.Name = "PictureBox8"
    Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox8.TabIndex = 52
    Me.PictureBox8.TabStop = False
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(24, 40)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(49, 13)
    Me.Label10.TabIndex = 47
    Me.Label10.Text = "Balance:"
    '
    'lb5
    '
    Me.lb5.AutoSize = True
    Me.lb5.Location = New System.Drawing.Point(8, 16)
    Me.lb5.Name = "lb5"
    Me.lb5.Size = New System.Drawing.Size(39, 13)
    Me.lb5.TabIndex = 46
    Me.lb5.Text = "Label3"
    '
    'tbBalance5
    '
    Me.tbBalance5.Enabled = False
    Me.tbBalance5.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance5.Maximum = 100
    Me.tbBalance5.Name = "tbBalance5"
    Me.tbBalance5.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance5.TabIndex = 45
    Me.tbBalance5.TickFrequency = 50
    Me.tbBalance5.Value = 50
    '
    'btnAdvanced5
    '
    Me.btnAdvanced5.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced5.Name = "btnAdvanced5"
    Me.btnAdvanced5.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced5.TabIndex = 44
    Me.btnAdvanced5.Text = "Advanced"
    Me.btnAdvanced5.Visible = False
    '
    'chSelect5
    '
    Me.chSelect5.Enabled = False
    Me.chSelect5.Location = New System.Drawing.Point(24, 224)
    Me.chSelect5.Name = "chSelect5"
    Me.chSelect5.Size = New System.Drawing.Size(64, 24)
    Me.chSelect5.TabIndex = 43
    Me.chSelect5.Text = "Select"
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(32, 112)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(42, 13)
    Me.Label14.TabIndex = 42
    Me.Label14.Text = "Volume"
    '
    'tbVolume5
    '
    Me.tbVolume5.Enabled = False
    Me.tbVolume5.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume5.Maximum = 65535
    Me.tbVolume5.Name = "tbVolume5"
    Me.tbVolume5.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume5.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume5.SmallChange = 5
    Me.tbVolume5.TabIndex = 41
    Me.tbVolume5.TickFrequency = 11000
    Me.tbVolume5.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox5
    '
    Me.GroupBox5.Controls.Add(Me.PictureBox9)
    Me.GroupBox5.Controls.Add(Me.PictureBox10)
    Me.GroupBox5.Controls.Add(Me.Label15)
    Me.GroupBox5.Controls.Add(Me.lb4)
    Me.GroupBox5.Controls.Add(Me.tbBalance4)
    Me.GroupBox5.Controls.Add(Me.btnAdvanced4)
    Me.GroupBox5.Controls.Add(Me.chSelect4)
    Me.GroupBox5.Controls.Add(Me.Label17)
    Me.GroupBox5.Controls.Add(Me.tbVolume4)
    Me.GroupBox5.Location = New System.Drawing.Point(288, 56)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox5.TabIndex = 67
    Me.GroupBox5.TabStop = False
    '
    'PictureBox9
    '
    Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
    Me.PictureBox9.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox9.Name = "PictureBox9"
    Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox9.TabIndex = 51
    Me.PictureBox9.TabStop = False
    '
    'PictureBox10
    '
    Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
    Me.PictureBox10.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox10.Name = "PictureBox10"
    Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox10.TabIndex = 52
    Me.PictureBox10.TabStop = False
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Location = New System.Drawing.Point(24, 40)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(49, 13)
    Me.Label15.TabIndex = 47
    Me.Label15.Text = "Balance:"
    '
    'lb4
    '
    Me.lb4.AutoSize = True
    Me.lb4.Location = New System.Drawing.Point(8, 16)
    Me.lb4.Name = "lb4"
    Me.lb4.Size = New System.Drawing.Size(39, 13)
    Me.lb4.TabIndex = 46
    Me.lb4.Text = "Label3"
    '
    'tbBalance4
    '
    Me.tbBalance4.Enabled = False
    Me.tbBalance4.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance4.Maximum = 100
    Me.tbBalance4.Name = "tbBalance4"
    Me.tbBalance4.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance4.TabIndex = 45
    Me.tbBalance4.TickFrequency = 50
    Me.tbBalance4.Value = 50
    '
    'btnAdvanced4
    '
    Me.btnAdvanced4.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced4.Name = "btnAdvanced4"
    Me.btnAdvanced4.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced4.TabIndex = 44
    Me.btnAdvanced4.Text = "Advanced"
    Me.btnAdvanced4.Visible = False
    '
    'chSelect4
    '
    Me.chSelect4.Enabled = False
    Me.chSelect4.Location = New System.Drawing.Point(24, 224)
    Me.chSelect4.Name = "chSelect4"
    Me.chSelect4.Size = New System.Drawing.Size(64, 24)
    Me.chSelect4.TabIndex = 43
    Me.chSelect4.Text = "Select"
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Location = New System.Drawing.Point(32, 112)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(42, 13)
    Me.Label17.TabIndex = 42
    Me.Label17.Text = "Volume"
    '
    'tbVolume4
    '
    Me.tbVolume4.Enabled = False
    Me.tbVolume4.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume4.Maximum = 65535
    Me.tbVolume4.Name = "tbVolume4"
    Me.tbVolume4.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume4.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume4.SmallChange = 5
    Me.tbVolume4.TabIndex = 41
    Me.tbVolume4.TickFrequency = 11000
    Me.tbVolume4.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.PictureBox5)
    Me.GroupBox3.Controls.Add(Me.PictureBox6)
    Me.GroupBox3.Controls.Add(Me.Label7)
    Me.GroupBox3.Controls.Add(Me.lb3)
    Me.GroupBox3.Controls.Add(Me.tbBalance3)
    Me.GroupBox3.Controls.Add(Me.btnAdvanced3)
    Me.GroupBox3.Controls.Add(Me.chSelect3)
    Me.GroupBox3.Controls.Add(Me.Label9)
    Me.GroupBox3.Controls.Add(Me.tbVolume3)
    Me.GroupBox3.Location = New System.Drawing.Point(192, 56)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox3.TabIndex = 66
    Me.GroupBox3.TabStop = False
    '
    'PictureBox5
    '
    Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
    Me.PictureBox5.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox5.Name = "PictureBox5"
    Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox5.TabIndex = 51
    Me.PictureBox5.TabStop = False
    '
    'PictureBox6
    '
    Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
    Me.PictureBox6.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox6.Name = "PictureBox6"
    Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox6.TabIndex = 52
    Me.PictureBox6.TabStop = False
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(24, 40)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(49, 13)
    Me.Label7.TabIndex = 47
    Me.Label7.Text = "Balance:"
    '
    'lb3
    '
    Me.lb3.AutoSize = True
    Me.lb3.Location = New System.Drawing.Point(8, 16)
    Me.lb3.Name = "lb3"
    Me.lb3.Size = New System.Drawing.Size(39, 13)
    Me.lb3.TabIndex = 46
    Me.lb3.Text = "Label3"
    '
    'tbBalance3
    '
    Me.tbBalance3.Enabled = False
    Me.tbBalance3.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance3.Maximum = 100
    Me.tbBalance3.Name = "tbBalance3"
    Me.tbBalance3.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance3.TabIndex = 45
    Me.tbBalance3.TickFrequency = 50
    Me.tbBalance3.Value = 50
    '
    'btnAdvanced3
    '
    Me.btnAdvanced3.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced3.Name = "btnAdvanced3"
    Me.btnAdvanced3.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced3.TabIndex = 44
    Me.btnAdvanced3.Text = "Advanced"
    Me.btnAdvanced3.Visible = False
    '
    'chSelect3
    '
    Me.chSelect3.Enabled = False
    Me.chSelect3.Location = New System.Drawing.Point(24, 224)
    Me.chSelect3.Name = "chSelect3"
    Me.chSelect3.Size = New System.Drawing.Size(64, 24)
    Me.chSelect3.TabIndex = 43
    Me.chSelect3.Text = "Select"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(32, 112)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(42, 13)
    Me.Label9.TabIndex = 42
    Me.Label9.Text = "Volume"
    '
    'tbVolume3
    '
    Me.tbVolume3.Enabled = False
    Me.tbVolume3.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume3.Maximum = 65535
    Me.tbVolume3.Name = "tbVolume3"
    Me.tbVolume3.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume3.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume3.SmallChange = 5
    Me.tbVolume3.TabIndex = 41
    Me.tbVolume3.TickFrequency = 11000
    Me.tbVolume3.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox9
    '
    Me.GroupBox9.Controls.Add(Me.PictureBox3)
    Me.GroupBox9.Controls.Add(Me.PictureBox4)
    Me.GroupBox9.Controls.Add(Me.Label4)
    Me.GroupBox9.Controls.Add(Me.lb2)
    Me.GroupBox9.Controls.Add(Me.tbBalance2)
    Me.GroupBox9.Controls.Add(Me.btnAdvanced2)
    Me.GroupBox9.Controls.Add(Me.chSelect2)
    Me.GroupBox9.Controls.Add(Me.Label6)
    Me.GroupBox9.Controls.Add(Me.tbVolume2)
    Me.GroupBox9.Location = New System.Drawing.Point(104, 56)
    Me.GroupBox9.Name = "GroupBox9"
    Me.GroupBox9.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox9.TabIndex = 65
    Me.GroupBox9.TabStop = False
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox3.TabIndex = 51
    Me.PictureBox3.TabStop = False
    '
    'PictureBox4
    '
    Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
    Me.PictureBox4.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox4.TabIndex = 52
    Me.PictureBox4.TabStop = False
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(24, 40)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(49, 13)
    Me.Label4.TabIndex = 47
    Me.Label4.Text = "Balance:"
    '
    'lb2
    '
    Me.lb2.AutoSize = True
    Me.lb2.Location = New System.Drawing.Point(8, 16)
    Me.lb2.Name = "lb2"
    Me.lb2.Size = New System.Drawing.Size(39, 13)
    Me.lb2.TabIndex = 46
    Me.lb2.Text = "Label3"
    '
    'tbBalance2
    '
    Me.tbBalance2.Enabled = False
    Me.tbBalance2.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance2.Maximum = 100
    Me.tbBalance2.Name = "tbBalance2"
    Me.tbBalance2.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance2.TabIndex = 45
    Me.tbBalance2.TickFrequency = 50
    Me.tbBalance2.Value = 50
    '
    'btnAdvanced2
    '
    Me.btnAdvanced2.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced2.Name = "btnAdvanced2"
    Me.btnAdvanced2.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced2.TabIndex = 44
    Me.btnAdvanced2.Text = "Advanced"
    Me.btnAdvanced2.Visible = False
    '
    'chSelect2
    '
    Me.chSelect2.Enabled = False
    Me.chSelect2.Location = New System.Drawing.Point(24, 224)
    Me.chSelect2.Name = "chSelect2"
    Me.chSelect2.Size = New System.Drawing.Size(64, 24)
    Me.chSelect2.TabIndex = 43
    Me.chSelect2.Text = "Select"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(32, 112)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(42, 13)
    Me.Label6.TabIndex = 42
    Me.Label6.Text = "Volume"
    '
    'tbVolume2
    '
    Me.tbVolume2.Enabled = False
    Me.tbVolume2.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume2.Maximum = 65535
    Me.tbVolume2.Name = "tbVolume2"
    Me.tbVolume2.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume2.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume2.SmallChange = 5
    Me.tbVolume2.TabIndex = 41
    Me.tbVolume2.TickFrequency = 11000
    Me.tbVolume2.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'GroupBox10
    '
    Me.GroupBox10.Controls.Add(Me.PictureBox1)
    Me.GroupBox10.Controls.Add(Me.PictureBox2)
    Me.GroupBox10.Controls.Add(Me.Label12)
    Me.GroupBox10.Controls.Add(Me.lb1)
    Me.GroupBox10.Controls.Add(Me.tbBalance1)
    Me.GroupBox10.Controls.Add(Me.btnAdvanced1)
    Me.GroupBox10.Controls.Add(Me.chSelect1)
    Me.GroupBox10.Controls.Add(Me.Label11)
    Me.GroupBox10.Controls.Add(Me.tbVolume1)
    Me.GroupBox10.Location = New System.Drawing.Point(8, 56)
    Me.GroupBox10.Name = "GroupBox10"
    Me.GroupBox10.Size = New System.Drawing.Size(96, 288)
    Me.GroupBox10.TabIndex = 64
    Me.GroupBox10.TabStop = False
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(72, 67)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox1.TabIndex = 51
    Me.PictureBox1.TabStop = False
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(8, 68)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox2.TabIndex = 52
    Me.PictureBox2.TabStop = False
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(24, 40)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(49, 13)
    Me.Label12.TabIndex = 47
    Me.Label12.Text = "Balance:"
    '
    'lb1
    '
    Me.lb1.AutoSize = True
    Me.lb1.Location = New System.Drawing.Point(8, 16)
    Me.lb1.Name = "lb1"
    Me.lb1.Size = New System.Drawing.Size(39, 13)
    Me.lb1.TabIndex = 46
    Me.lb1.Text = "Label3"
    '
    'tbBalance1
    '
    Me.tbBalance1.Enabled = False
    Me.tbBalance1.Location = New System.Drawing.Point(24, 64)
    Me.tbBalance1.Maximum = 100
    Me.tbBalance1.Name = "tbBalance1"
    Me.tbBalance1.Size = New System.Drawing.Size(48, 42)
    Me.tbBalance1.TabIndex = 45
    Me.tbBalance1.TickFrequency = 50
    Me.tbBalance1.Value = 50
    '
    'btnAdvanced1
    '
    Me.btnAdvanced1.Location = New System.Drawing.Point(16, 256)
    Me.btnAdvanced1.Name = "btnAdvanced1"
    Me.btnAdvanced1.Size = New System.Drawing.Size(64, 24)
    Me.btnAdvanced1.TabIndex = 44
    Me.btnAdvanced1.Text = "Advanced"
    Me.btnAdvanced1.Visible = False
    '
    'chSelect1
    '
    Me.chSelect1.Enabled = False
    Me.chSelect1.Location = New System.Drawing.Point(16, 224)
    Me.chSelect1.Name = "chSelect1"
    Me.chSelect1.Size = New System.Drawing.Size(72, 24)
    Me.chSelect1.TabIndex = 43
    Me.chSelect1.Text = "SelectAll"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(32, 112)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(42, 13)
    Me.Label11.TabIndex = 42
    Me.Label11.Text = "Volume"
    '
    'tbVolume1
    '
    Me.tbVolume1.Enabled = False
    Me.tbVolume1.Location = New System.Drawing.Point(32, 128)
    Me.tbVolume1.Maximum = 65535
    Me.tbVolume1.Name = "tbVolume1"
    Me.tbVolume1.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.tbVolume1.Size = New System.Drawing.Size(42, 96)
    Me.tbVolume1.SmallChange = 5
    Me.tbVolume1.TabIndex = 41
    Me.tbVolume1.TickFrequency = 11000
    Me.tbVolume1.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.GroupBox1)
    Me.TabPage2.Controls.Add(Me.AxAudioVisualization21)
    Me.TabPage2.Location = New System.Drawing.Point(4, 23)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Size = New System.Drawing.Size(664, 205)
    Me.TabPage2.TabIndex = 6
    Me.TabPage2.Text = "Display"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.rbVTKrypt)
    Me.GroupBox1.Controls.Add(Me.rbVTGlass)
    Me.GroupBox1.Controls.Add(Me.rbVTFire)
    Me.GroupBox1.Controls.Add(Me.rbVTNormal)
    Me.GroupBox1.Controls.Add(Me.rbVTLinear)
    Me.GroupBox1.Controls.Add(Me.rbVTAnalog)
    Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(152, 176)
    Me.GroupBox1.TabIndex = 26
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Display Options"
    '
    'rbVTKrypt
    '
    Me.rbVTKrypt.Location = New System.Drawing.Point(24, 136)
    Me.rbVTKrypt.Name = "rbVTKrypt"
    Me.rbVTKrypt.Size = New System.Drawing.Size(104, 24)
    Me.rbVTKrypt.TabIndex = 5
    Me.rbVTKrypt.Text = "Kryptonite"
    '
    'rbVTGlass
    '
    Me.rbVTGlass.Location = New System.Drawing.Point(24, 112)
    Me.rbVTGlass.Name = "rbVTGlass"
    Me.rbVTGlass.Size = New System.Drawing.Size(104, 24)
    Me.rbVTGlass.TabIndex = 4
    Me.rbVTGlass.Text = "Glass"
    '
    'rbVTFire
    '
    Me.rbVTFire.Checked = True
    Me.rbVTFire.Location = New System.Drawing.Point(24, 88)
    Me.rbVTFire.Name = "rbVTFire"
    Me.rbVTFire.Size = New System.Drawing.Size(104, 24)
    Me.rbVTFire.TabIndex = 3
    Me.rbVTFire.TabStop = True
    Me.rbVTFire.Text = "Fire"
    '
    'rbVTNormal
    '
    Me.rbVTNormal.Location = New System.Drawing.Point(24, 64)
    Me.rbVTNormal.Name = "rbVTNormal"
    Me.rbVTNormal.Size = New System.Drawing.Size(104, 24)
    Me.rbVTNormal.TabIndex = 2
    Me.rbVTNormal.Text = "Normal"
    '
    'rbVTLinear
    '
    Me.rbVTLinear.Location = New System.Drawing.Point(24, 40)
    Me.rbVTLinear.Name = "rbVTLinear"
    Me.rbVTLinear.Size = New System.Drawing.Size(104, 24)
    Me.rbVTLinear.TabIndex = 1
    Me.rbVTLinear.Text = "Linear"
    '
    'rbVTAnalog
    '
    Me.rbVTAnalog.Location = New System.Drawing.Point(24, 16)
    Me.rbVTAnalog.Name = "rbVTAnalog"
    Me.rbVTAnalog.Size = New System.Drawing.Size(104, 24)
    Me.rbVTAnalog.TabIndex = 0
    Me.rbVTAnalog.Text = "Analog"
    '
    'AxAudioVisualization21
    '
    Me.AxAudioVisualization21.Enabled = True
    Me.AxAudioVisualization21.Location = New System.Drawing.Point(184, 16)
    Me.AxAudioVisualization21.Name = "AxAudioVisualization21"
    Me.AxAudioVisualization21.OcxState = CType(resources.GetObject("AxAudioVisualization21.OcxState"), AxNCTAUDIOVISUALIZATION2Lib.AxAudioVisualization2.State)
    Me.AxAudioVisualization21.Size = New System.Drawing.Size(464, 176)
    Me.AxAudioVisualization21.TabIndex = 25
    '
    'TabPage3
    '
    Me.TabPage3.Controls.Add(Me.cmdResetEQ)
    Me.TabPage3.Controls.Add(Me.chkUseEqualizer)
    Me.TabPage3.Controls.Add(Me.Equalizer)
    Me.TabPage3.Location = New System.Drawing.Point(4, 23)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Size = New System.Drawing.Size(664, 205)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "Equalizer"
    Me.TabPage3.UseVisualStyleBackColor = True
    '
    'cmdResetEQ
    '
    Me.cmdResetEQ.Location = New System.Drawing.Point(584, 8)
    Me.cmdResetEQ.Name = "cmdResetEQ"
    Me.cmdResetEQ.Size = New System.Drawing.Size(64, 24)
    Me.cmdResetEQ.TabIndex = 48
    Me.cmdResetEQ.Text = "Reset"
    '
    'chkUseEqualizer
    '
    Me.chkUseEqualizer.Location = New System.Drawing.Point(16, 16)
    Me.chkUseEqualizer.Name = "chkUseEqualizer"
    Me.chkUseEqualizer.Size = New System.Drawing.Size(192, 16)
    Me.chkUseEqualizer.TabIndex = 31
    Me.chkUseEqualizer.Text = "Enable Recording Equalizer"
    '
    'Equalizer
    '
    Me.Equalizer.Enabled = True
    Me.Equalizer.Location = New System.Drawing.Point(16, 40)
    Me.Equalizer.Name = "Equalizer"
    Me.Equalizer.OcxState = CType(resources.GetObject("Equalizer.OcxState"), AxCalvoLio.AxNCTEqualizer2.State)
    Me.Equalizer.Size = New System.Drawing.Size(632, 152)
    Me.Equalizer.TabIndex = 30
    '
    'TabPage4
    '
    Me.TabPage4.Controls.Add(Me.frmAGC)
    Me.TabPage4.Controls.Add(Me.GroupBox12)
    Me.TabPage4.Location = New System.Drawing.Point(4, 23)
    Me.TabPage4.Name = "TabPage4"
    Me.TabPage4.Size = New System.Drawing.Size(664, 205)
    Me.TabPage4.TabIndex = 3
    Me.TabPage4.Text = "Filter"
    Me.TabPage4.UseVisualStyleBackColor = True
    '
    'frmAGC
    '
    Me.frmAGC.Controls.Add(Me.Label5)
    Me.frmAGC.Controls.Add(Me.Label3)
    Me.frmAGC.Controls.Add(Me.Label2)
    Me.frmAGC.Controls.Add(Me.udAGCAttackTime)
    Me.frmAGC.Controls.Add(Me.udAGCHighLevel)
    Me.frmAGC.Controls.Add(Me.udAGCLowLevel)
    Me.frmAGC.Controls.Add(Me.Label28)
    Me.frmAGC.Controls.Add(Me.Label29)
    Me.frmAGC.Controls.Add(Me.Label30)
    Me.frmAGC.Controls.Add(Me.chAGCEnabled)
    Me.frmAGC.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.frmAGC.Location = New System.Drawing.Point(339, 32)
    Me.frmAGC.Name = "frmAGC"
    Me.frmAGC.Size = New System.Drawing.Size(299, 128)
    Me.frmAGC.TabIndex = 4
    Me.frmAGC.TabStop = False
    Me.frmAGC.Text = "Auto Gain Control"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(250, 91)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(23, 13)
    Me.Label5.TabIndex = 10
    Me.Label5.Text = "MS"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(250, 59)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(22, 13)
    Me.Label3.TabIndex = 9
    Me.Label3.Text = "DB"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(250, 29)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(22, 13)
    Me.Label2.TabIndex = 8
    Me.Label2.Text = "DB"
    '
    'udAGCAttackTime
    '
    Me.udAGCAttackTime.Enabled = False
    Me.udAGCAttackTime.Location = New System.Drawing.Point(184, 87)
    Me.udAGCAttackTime.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
    Me.udAGCAttackTime.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
    Me.udAGCAttackTime.Name = "udAGCAttackTime"
    Me.udAGCAttackTime.Size = New System.Drawing.Size(60, 20)
    Me.udAGCAttackTime.TabIndex = 7
    Me.udAGCAttackTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.udAGCAttackTime.Value = New Decimal(New Integer() {50, 0, 0, 0})
    '
    'udAGCHighLevel
    '
    Me.udAGCHighLevel.Enabled = False
    Me.udAGCHighLevel.Location = New System.Drawing.Point(184, 55)
    Me.udAGCHighLevel.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.udAGCHighLevel.Minimum = New Decimal(New Integer() {92, 0, 0, -2147483648})
    Me.udAGCHighLevel.Name = "udAGCHighLevel"
    Me.udAGCHighLevel.Size = New System.Drawing.Size(60, 20)
    Me.udAGCHighLevel.TabIndex = 6
    Me.udAGCHighLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'udAGCLowLevel
    '
    Me.udAGCLowLevel.Enabled = False
    Me.udAGCLowLevel.Location = New System.Drawing.Point(184, 25)
    Me.udAGCLowLevel.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.udAGCLowLevel.Minimum = New Decimal(New Integer() {92, 0, 0, -2147483648})
    Me.udAGCLowLevel.Name = "udAGCLowLevel"
    Me.udAGCLowLevel.Size = New System.Drawing.Size(60, 20)
    Me.udAGCLowLevel.TabIndex = 5
    Me.udAGCLowLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label28
    '
    Me.Label28.Location = New System.Drawing.Point(112, 88)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(64, 18)
    Me.Label28.TabIndex = 4
    Me.Label28.Text = "AttackTime:"
    '
    'Label29
    '
    Me.Label29.Location = New System.Drawing.Point(112, 56)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(64, 18)
    Me.Label29.TabIndex = 3
    Me.Label29.Text = "HighLevel:"
    '
    'Label30
    '
    Me.Label30.Location = New System.Drawing.Point(112, 26)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(64, 18)
    Me.Label30.TabIndex = 2
    Me.Label30.Text = "LowLevel:"
    '
    'chAGCEnabled
    '
    Me.chAGCEnabled.Location = New System.Drawing.Point(16, 24)
    Me.chAGCEnabled.Name = "chAGCEnabled"
    Me.chAGCEnabled.Size = New System.Drawing.Size(87, 21)
    Me.chAGCEnabled.TabIndex = 1
    Me.chAGCEnabled.Text = "Enabled"
    '
    'GroupBox12
    '
    Me.GroupBox12.Controls.Add(Me.Label25)
    Me.GroupBox12.Controls.Add(Me.Label22)
    Me.GroupBox12.Controls.Add(Me.Label19)
    Me.GroupBox12.Controls.Add(Me.udFilterLow)
    Me.GroupBox12.Controls.Add(Me.udFilterHigh)
    Me.GroupBox12.Controls.Add(Me.udFilterNotch)
    Me.GroupBox12.Controls.Add(Me.chLowPass)
    Me.GroupBox12.Controls.Add(Me.chHighPass)
    Me.GroupBox12.Controls.Add(Me.chNotch)
    Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox12.Location = New System.Drawing.Point(27, 32)
    Me.GroupBox12.Name = "GroupBox12"
    Me.GroupBox12.Size = New System.Drawing.Size(288, 128)
    Me.GroupBox12.TabIndex = 3
    Me.GroupBox12.TabStop = False
    Me.GroupBox12.Text = "Filters"
    '
    'Label25
    '
    Me.Label25.AutoSize = True
    Me.Label25.Location = New System.Drawing.Point(240, 88)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(20, 13)
    Me.Label25.TabIndex = 8
    Me.Label25.Text = "Hz"
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Location = New System.Drawing.Point(240, 56)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(20, 13)
    Me.Label22.TabIndex = 7
    Me.Label22.Text = "Hz"
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Location = New System.Drawing.Point(240, 24)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(20, 13)
    Me.Label19.TabIndex = 6
    Me.Label19.Text = "Hz"
    '
    'udFilterLow
    '
    Me.udFilterLow.Enabled = False
    Me.udFilterLow.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.udFilterLow.Location = New System.Drawing.Point(168, 88)
    Me.udFilterLow.Maximum = New Decimal(New Integer() {44100, 0, 0, 0})
    Me.udFilterLow.Minimum = New Decimal(New Integer() {70, 0, 0, 0})
    Me.udFilterLow.Name = "udFilterLow"
    Me.udFilterLow.Size = New System.Drawing.Size(64, 20)
    Me.udFilterLow.TabIndex = 5
    Me.udFilterLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.udFilterLow.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'udFilterHigh
    '
    Me.udFilterHigh.Enabled = False
    Me.udFilterHigh.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.udFilterHigh.Location = New System.Drawing.Point(168, 56)
    Me.udFilterHigh.Maximum = New Decimal(New Integer() {44100, 0, 0, 0})
    Me.udFilterHigh.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
    Me.udFilterHigh.Name = "udFilterHigh"
    Me.udFilterHigh.Size = New System.Drawing.Size(64, 20)
    Me.udFilterHigh.TabIndex = 4
    Me.udFilterHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.udFilterHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'udFilterNotch
    '
    Me.udFilterNotch.Enabled = False
    Me.udFilterNotch.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.udFilterNotch.Location = New System.Drawing.Point(168, 24)
    Me.udFilterNotch.Maximum = New Decimal(New Integer() {44100, 0, 0, 0})
    Me.udFilterNotch.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
    Me.udFilterNotch.Name = "udFilterNotch"
    Me.udFilterNotch.Size = New System.Drawing.Size(64, 20)
    Me.udFilterNotch.TabIndex = 3
    Me.udFilterNotch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.udFilterNotch.Value = New Decimal(New Integer() {50, 0, 0, 0})
    '
    'chLowPass
    '
    Me.chLowPass.Location = New System.Drawing.Point(40, 88)
    Me.chLowPass.Name = "chLowPass"
    Me.chLowPass.Size = New System.Drawing.Size(104, 24)
    Me.chLowPass.TabIndex = 2
    Me.chLowPass.Text = "LowPass"
    '
    'chHighPass
    '
    Me.chHighPass.Location = New System.Drawing.Point(40, 56)
    Me.chHighPass.Name = "chHighPass"
    Me.chHighPass.Size = New System.Drawing.Size(104, 24)
    Me.chHighPass.TabIndex = 1
    Me.chHighPass.Text = "HighPass"
    '
    'chNotch
    '
    Me.chNotch.Location = New System.Drawing.Point(40, 24)
    Me.chNotch.Name = "chNotch"
    Me.chNotch.Size = New System.Drawing.Size(104, 24)
    Me.chNotch.TabIndex = 0
    Me.chNotch.Text = "Notch"
    '
    'SaveFileDialog1
    '
    Me.SaveFileDialog1.DefaultExt = "*.wav"
    Me.SaveFileDialog1.FileName = "NewFile"
    Me.SaveFileDialog1.Filter = "Wav files (*.wav)|*.wav|MP3 files (*.mp3)|*.mp3|Dialogic ADPCM files (*.vox)|*.vox" & _
        "|Raw files (*.pcm;*.raw)|*.pcm;*.raw|G726 files (*.g726)|*.g726|Ogg Vorbis files " & _
        "(*.ogg)|*.ogg"
    Me.SaveFileDialog1.InitialDirectory = "c:\"
    Me.SaveFileDialog1.Title = "Select file name"
    '
    'GroupBox11
    '
    Me.GroupBox11.Controls.Add(Me.txtSelOutputFormat)
    Me.GroupBox11.Controls.Add(Me.cmdCodecConfig)
    Me.GroupBox11.Controls.Add(Me.Label31)
    Me.GroupBox11.Controls.Add(Me.cboOutputFormat)
    Me.GroupBox11.Controls.Add(Me.btnOpenFile)
    Me.GroupBox11.Controls.Add(Me.Label27)
    Me.GroupBox11.Controls.Add(Me.txtFileName)
    Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox11.Location = New System.Drawing.Point(351, 77)
    Me.GroupBox11.Name = "GroupBox11"
    Me.GroupBox11.Size = New System.Drawing.Size(328, 144)
    Me.GroupBox11.TabIndex = 21
    Me.GroupBox11.TabStop = False
    Me.GroupBox11.Text = "Output Settings"
    '
    'txtSelOutputFormat
    '
    Me.txtSelOutputFormat.BackColor = System.Drawing.SystemColors.Control
    Me.txtSelOutputFormat.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSelOutputFormat.Location = New System.Drawing.Point(16, 112)
    Me.txtSelOutputFormat.Name = "txtSelOutputFormat"
    Me.txtSelOutputFormat.ReadOnly = True
    Me.txtSelOutputFormat.Size = New System.Drawing.Size(296, 21)
    Me.txtSelOutputFormat.TabIndex = 42
    '
    'cmdCodecConfig
    '
    Me.cmdCodecConfig.Location = New System.Drawing.Point(264, 80)
    Me.cmdCodecConfig.Name = "cmdCodecConfig"
    Me.cmdCodecConfig.Size = New System.Drawing.Size(48, 22)
    Me.cmdCodecConfig.TabIndex = 40
    Me.cmdCodecConfig.Text = "Config"
    '
    'Label31
    '
    Me.Label31.Location = New System.Drawing.Point(16, 64)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(88, 16)
    Me.Label31.TabIndex = 39
    Me.Label31.Text = "Output Format  "
    Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cboOutputFormat
    '
    Me.cboOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboOutputFormat.Items.AddRange(New Object() {".mp3 (MPEG Layer-3)  12:1 Compression", ".mp2 (MPEG 1 Layer 2) 1:6 to 1:8 Comp.", ".wma (Windows Media Audio 9)", ".ogg (OGG Vorbis 1.1)", ".g721 (CCUIT) Computer Telephony", ".g723 (CCUIT) Computer Telephony", ".g726 (CCUIT) Computer Telephony", ".vox (Dialogic ADPCM)", ".raw ", ".wav (Microsoft PCM)", ".wav (GSM)", ".wav (ALAW)", ".wav (ULAW)", ".wav (ADPCM)"})
    Me.cboOutputFormat.Location = New System.Drawing.Point(16, 80)
    Me.cboOutputFormat.Name = "cboOutputFormat"
    Me.cboOutputFormat.Size = New System.Drawing.Size(240, 21)
    Me.cboOutputFormat.TabIndex = 38
    '
    'btnOpenFile
    '
    Me.btnOpenFile.Location = New System.Drawing.Point(280, 32)
    Me.btnOpenFile.Name = "btnOpenFile"
    Me.btnOpenFile.Size = New System.Drawing.Size(24, 20)
    Me.btnOpenFile.TabIndex = 37
    Me.btnOpenFile.Text = "..."
    '
    'Label27
    '
    Me.Label27.Location = New System.Drawing.Point(16, 16)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(88, 16)
    Me.Label27.TabIndex = 36
    Me.Label27.Text = "Output Location"
    Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtFileName
    '
    Me.txtFileName.BackColor = System.Drawing.SystemColors.Window
    Me.txtFileName.Location = New System.Drawing.Point(16, 32)
    Me.txtFileName.Name = "txtFileName"
    Me.txtFileName.ReadOnly = True
    Me.txtFileName.Size = New System.Drawing.Size(256, 20)
    Me.txtFileName.TabIndex = 35
    '
    'GroupBox21
    '
    Me.GroupBox21.Controls.Add(Me.Label1)
    Me.GroupBox21.Controls.Add(Me.SourceVolume)
    Me.GroupBox21.Controls.Add(Me.lstSourceInputDevice)
    Me.GroupBox21.Controls.Add(Me.ComboBox1)
    Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox21.Location = New System.Drawing.Point(8, 77)
    Me.GroupBox21.Name = "GroupBox21"
    Me.GroupBox21.Size = New System.Drawing.Size(328, 144)
    Me.GroupBox21.TabIndex = 22
    Me.GroupBox21.TabStop = False
    Me.GroupBox21.Text = "Source"
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(269, 112)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(48, 24)
    Me.Label1.TabIndex = 43
    Me.Label1.Text = "Volume"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'SourceVolume
    '
    Me.SourceVolume.AutoSize = False
    Me.SourceVolume.Location = New System.Drawing.Point(272, 16)
    Me.SourceVolume.Maximum = 65535
    Me.SourceVolume.Name = "SourceVolume"
    Me.SourceVolume.Orientation = System.Windows.Forms.Orientation.Vertical
    Me.SourceVolume.Size = New System.Drawing.Size(40, 96)
    Me.SourceVolume.SmallChange = 5
    Me.SourceVolume.TabIndex = 42
    Me.SourceVolume.TickFrequency = 11000
    Me.SourceVolume.TickStyle = System.Windows.Forms.TickStyle.Both
    '
    'lstSourceInputDevice
    '
    Me.lstSourceInputDevice.CheckOnClick = True
    Me.lstSourceInputDevice.Location = New System.Drawing.Point(16, 56)
    Me.lstSourceInputDevice.Name = "lstSourceInputDevice"
    Me.lstSourceInputDevice.Size = New System.Drawing.Size(240, 79)
    Me.lstSourceInputDevice.TabIndex = 33
    '
    'ComboBox1
    '
    Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox1.Location = New System.Drawing.Point(16, 24)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.Size = New System.Drawing.Size(240, 21)
    Me.ComboBox1.TabIndex = 32
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
    Me.GroupBox2.Controls.Add(Me.NCTSliderB1)
    Me.GroupBox2.Controls.Add(Me.AxNCTTimeDisplay1)
    Me.GroupBox2.Controls.Add(Me.AudioDisplayStereo)
    Me.GroupBox2.Controls.Add(Me.NCTPlayButtonB1)
    Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox2.Location = New System.Drawing.Point(8, 227)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(672, 96)
    Me.GroupBox2.TabIndex = 42
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Status"
    '
    'NCTSliderB1
    '
    Me.NCTSliderB1.Enabled = True
    Me.NCTSliderB1.Location = New System.Drawing.Point(8, 72)
    Me.NCTSliderB1.Name = "NCTSliderB1"
    Me.NCTSliderB1.OcxState = CType(resources.GetObject("NCTSliderB1.OcxState"), AxCalvoLio.AxNCTSliderB2.State)
    Me.NCTSliderB1.Size = New System.Drawing.Size(408, 15)
    Me.NCTSliderB1.TabIndex = 47
    '
    'AxNCTTimeDisplay1
    '
    Me.AxNCTTimeDisplay1.Enabled = True
    Me.AxNCTTimeDisplay1.Location = New System.Drawing.Point(296, 24)
    Me.AxNCTTimeDisplay1.Name = "AxNCTTimeDisplay1"
    Me.AxNCTTimeDisplay1.OcxState = CType(resources.GetObject("AxNCTTimeDisplay1.OcxState"), AxCalvoLio.AxNCTTimeDisplay2.State)
    Me.AxNCTTimeDisplay1.Size = New System.Drawing.Size(120, 40)
    Me.AxNCTTimeDisplay1.TabIndex = 44
    '
    'AudioDisplayStereo
    '
    Me.AudioDisplayStereo.Enabled = True
    Me.AudioDisplayStereo.Location = New System.Drawing.Point(424, 16)
    Me.AudioDisplayStereo.Name = "AudioDisplayStereo"
    Me.AudioDisplayStereo.OcxState = CType(resources.GetObject("AudioDisplayStereo.OcxState"), AxNCTAUDIODISPLAY2Lib.AxAudioDisplay2.State)
    Me.AudioDisplayStereo.Size = New System.Drawing.Size(240, 72)
    Me.AudioDisplayStereo.TabIndex = 45
    '
    'NCTPlayButtonB1
    '
    Me.NCTPlayButtonB1.Enabled = True
    Me.NCTPlayButtonB1.Location = New System.Drawing.Point(8, 32)
    Me.NCTPlayButtonB1.Name = "NCTPlayButtonB1"
    Me.NCTPlayButtonB1.OcxState = CType(resources.GetObject("NCTPlayButtonB1.OcxState"), AxCalvoLio.AxNCTPlayButtonB2.State)
    Me.NCTPlayButtonB1.Size = New System.Drawing.Size(280, 27)
    Me.NCTPlayButtonB1.TabIndex = 46
    '
    'SkinEngine1
    '
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.SkinCollectionItem1)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.SkinCollectionItem2)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.SkinCollectionItem3)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.SkinCollectionItem4)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.SkinCollectionItem5)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.MP10)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.MSN)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.OneBlue)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.Page)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.RealOne)
    Me.SkinEngine1.AddtionalBuiltInSkins.Add(Me.XPOrange)
    Me.SkinEngine1.SerialNumber = "YOUR_IRISSKIN_SERIAL_NUMBER"
    Me.SkinEngine1.SkinFile = "C:\Program Files\Sunisoft\IrisSkin\Skins\MacOS\MacOS.ssk"
    Me.SkinEngine1.SkinStreamMain = CType(resources.GetObject("SkinEngine1.SkinStreamMain"), System.IO.Stream)
    '
    'SkinCollectionItem1
    '
    Me.SkinCollectionItem1.SkinPassword = Nothing
    Me.SkinCollectionItem1.SkinSteam = CType(resources.GetObject("SkinCollectionItem1.SkinSteam"), System.IO.MemoryStream)
    '
    'SkinCollectionItem2
    '
    Me.SkinCollectionItem2.SkinPassword = Nothing
    Me.SkinCollectionItem2.SkinSteam = CType(resources.GetObject("SkinCollectionItem2.SkinSteam"), System.IO.MemoryStream)
    '
    'SkinCollectionItem3
    '
    Me.SkinCollectionItem3.SkinPassword = Nothing
    Me.SkinCollectionItem3.SkinSteam = CType(resources.GetObject("SkinCollectionItem3.SkinSteam"), System.IO.MemoryStream)
    '
    'SkinCollectionItem4
    '
    Me.SkinCollectionItem4.SkinPassword = Nothing
    Me.SkinCollectionItem4.SkinSteam = CType(resources.GetObject("SkinCollectionItem4.SkinSteam"), System.IO.MemoryStream)
    '
    'SkinCollectionItem5
    '
    Me.SkinCollectionItem5.SkinPassword = Nothing
    Me.SkinCollectionItem5.SkinSteam = CType(resources.GetObject("SkinCollectionItem5.SkinSteam"), System.IO.MemoryStream)
    '
    'MP10
    '
    Me.MP10.SkinPassword = Nothing
    Me.MP10.SkinSteam = CType(resources.GetObject("MP10.SkinSteam"), System.IO.MemoryStream)
    '
    'MSN
    '
    Me.MSN.SkinPassword = Nothing
    Me.MSN.SkinSteam = CType(resources.GetObject("MSN.SkinSteam"), System.IO.MemoryStream)
    '
    'OneBlue
    '
    Me.OneBlue.SkinPassword = Nothing
    Me.OneBlue.SkinSteam = CType(resources.GetObject("OneBlue.SkinSteam"), System.IO.MemoryStream)
    '
    'Page
    '
    Me.Page.SkinPassword = Nothing
    Me.Page.SkinSteam = CType(resources.GetObject("Page.SkinSteam"), System.IO.MemoryStream)
    '
    'RealOne
    '
    Me.RealOne.SkinPassword = Nothing
    Me.RealOne.SkinSteam = CType(resources.GetObject("RealOne.SkinSteam"), System.IO.MemoryStream)
    '
    'XPOrange
    '
    Me.XPOrange.SkinPassword = Nothing
    Me.XPOrange.SkinSteam = CType(resources.GetObject("XPOrange.SkinSteam"), System.IO.MemoryStream)
    '
    'BarManager1
    '
    Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
    Me.BarManager1.Controller = Me.BarAndDockingController1
    Me.BarManager1.DockControls.Add(Me.barDockControlTop)
    Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
    Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
    Me.BarManager1.DockControls.Add(Me.barDockControlRight)
    Me.BarManager1.Form = Me
    Me.BarManager1.Images = Me.ImageList1
    Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarSubItem4, Me.BarSubItem5, Me.BarLargeButtonItem2, Me.BarLargeButtonItem1, Me.BarLargeButtonItem3, Me.BarLargeButtonItem4, Me.BarListItem1, Me.BarToolbarsListItem1, Me.BarSubItem1, Me.BarStaticItem1, Me.mnuFile, Me.BarStaticItem2, Me.BarSubItem2, Me.BarStaticItem4, Me.BarStaticItem5, Me.BarStaticItem3, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarStaticItem8, Me.BarButtonItem3, Me.BarSubItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarSubItem6, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarLargeButtonItem5, Me.BarButtonItem27, Me.BarButtonItem28, Me.BarEditItem1, Me.StatusBarPanel1})
    Me.BarManager1.MainMenu = Me.Bar1
    Me.BarManager1.MaxItemId = 67
    Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
    Me.BarManager1.StatusBar = Me.Bar3
    '
    'Bar1
    '
    Me.Bar1.BarName = "Custom 1"
    Me.Bar1.DockCol = 0
    Me.Bar1.DockRow = 0
    Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1)})
    Me.Bar1.OptionsBar.AllowQuickCustomization = False
    Me.Bar1.OptionsBar.MultiLine = True
    Me.Bar1.OptionsBar.UseWholeRow = True
    Me.Bar1.Text = "Custom 1"
    '
    'mnuFile
    '
    Me.mnuFile.Caption = "&File   "
    Me.mnuFile.Id = 20
    Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11)})
    Me.mnuFile.Name = "mnuFile"
    '
    'BarButtonItem11
    '
    Me.BarButtonItem11.Caption = "E&xit"
    Me.BarButtonItem11.Id = 39
    Me.BarButtonItem11.Name = "BarButtonItem11"
    '
    'BarSubItem3
    '
    Me.BarSubItem3.Caption = "Settings   "
    Me.BarSubItem3.Id = 31
    Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem27)})
    Me.BarSubItem3.Name = "BarSubItem3"
    '
    'BarSubItem2
    '
    Me.BarSubItem2.Caption = "Skin"
    Me.BarSubItem2.Id = 23
    Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem19), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem21), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem23), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14)})
    Me.BarSubItem2.Name = "BarSubItem2"
    '
    'BarButtonItem12
    '
    Me.BarButtonItem12.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem12.Caption = "Mac OS"
    Me.BarButtonItem12.Id = 40
    Me.BarButtonItem12.Name = "BarButtonItem12"
    Me.BarButtonItem12.Tag = "MacOS"
    '
    'BarButtonItem13
    '
    Me.BarButtonItem13.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem13.Caption = "Windows Longhorn"
    Me.BarButtonItem13.Id = 41
    Me.BarButtonItem13.Name = "BarButtonItem13"
    Me.BarButtonItem13.Tag = "Longhorn"
    '
    'BarButtonItem16
    '
    Me.BarButtonItem16.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem16.Caption = "Calmness"
    Me.BarButtonItem16.Id = 46
    Me.BarButtonItem16.Name = "BarButtonItem16"
    Me.BarButtonItem16.Tag = "Calmness"
    '
    'BarButtonItem17
    '
    Me.BarButtonItem17.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem17.Caption = "Diamond Blue"
    Me.BarButtonItem17.Id = 47
    Me.BarButtonItem17.Name = "BarButtonItem17"
    Me.BarButtonItem17.Tag = "DiamondBlue"
    '
    'BarButtonItem18
    '
    Me.BarButtonItem18.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem18.Caption = "Orange Glass"
    Me.BarButtonItem18.Id = 48
    Me.BarButtonItem18.Name = "BarButtonItem18"
    Me.BarButtonItem18.Tag = "OrangeGlass"
    '
    'BarButtonItem19
    '
    Me.BarButtonItem19.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem19.Caption = "Mid Summer"
    Me.BarButtonItem19.Id = 49
    Me.BarButtonItem19.Name = "BarButtonItem19"
    Me.BarButtonItem19.Tag = "MidSummer"
    '
    'BarButtonItem20
    '
    Me.BarButtonItem20.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem20.Caption = "MP 10"
    Me.BarButtonItem20.Id = 50
    Me.BarButtonItem20.Name = "BarButtonItem20"
    Me.BarButtonItem20.Tag = "MP10"
    '
    'BarButtonItem25
    '
    Me.BarButtonItem25.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem25.Caption = "MSN"
    Me.BarButtonItem25.Id = 55
    Me.BarButtonItem25.Name = "BarButtonItem25"
    Me.BarButtonItem25.Tag = "MSN"
    '
    'BarButtonItem21
    '
    Me.BarButtonItem21.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem21.Caption = "One Blue"
    Me.BarButtonItem21.Id = 51
    Me.BarButtonItem21.Name = "BarButtonItem21"
    Me.BarButtonItem21.Tag = "OneBlue"
    '
    'BarButtonItem22
    '
    Me.BarButtonItem22.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem22.Caption = "Page"
    Me.BarButtonItem22.Id = 52
    Me.BarButtonItem22.Name = "BarButtonItem22"
    Me.BarButtonItem22.Tag = "Page"
    '
    'BarButtonItem23
    '
    Me.BarButtonItem23.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem23.Caption = "Real One"
    Me.BarButtonItem23.Id = 53
    Me.BarButtonItem23.Name = "BarButtonItem23"
    Me.BarButtonItem23.Tag = "RealOne"
    '
    'BarButtonItem24
    '
    Me.BarButtonItem24.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem24.Caption = "XP Orange"
    Me.BarButtonItem24.Id = 54
    Me.BarButtonItem24.Name = "BarButtonItem24"
    Me.BarButtonItem24.Tag = "XPOrange"
    '
    'BarButtonItem14
    '
    Me.BarButtonItem14.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.BarButtonItem14.Caption = "No Skin"
    Me.BarButtonItem14.Id = 42
    Me.BarButtonItem14.Name = "BarButtonItem14"
    Me.BarButtonItem14.Tag = "NoSkin"
    '
    'BarButtonItem4
    '
    Me.BarButtonItem4.Caption = "Config"
    Me.BarButtonItem4.Id = 32
    Me.BarButtonItem4.Name = "BarButtonItem4"
    '
    'BarButtonItem27
    '
    Me.BarButtonItem27.Caption = "System Volume"
    Me.BarButtonItem27.Id = 59
    Me.BarButtonItem27.Name = "BarButtonItem27"
    '
    'BarSubItem6
    '
    Me.BarSubItem6.Caption = "Tools   "
    Me.BarSubItem6.Id = 44
    Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem28)})
    Me.BarSubItem6.Name = "BarSubItem6"
    '
    'BarButtonItem15
    '
    Me.BarButtonItem15.Caption = "Tag Editor"
    Me.BarButtonItem15.Id = 45
    Me.BarButtonItem15.Name = "BarButtonItem15"
    '
    'BarButtonItem28
    '
    Me.BarButtonItem28.Caption = "View Output Folder"
    Me.BarButtonItem28.Id = 60
    Me.BarButtonItem28.Name = "BarButtonItem28"
    '
    'BarSubItem1
    '
    Me.BarSubItem1.Caption = "&Help"
    Me.BarSubItem1.Id = 18
    Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10)})
    Me.BarSubItem1.Name = "BarSubItem1"
    '
    'BarButtonItem3
    '
    Me.BarButtonItem3.Caption = "Help Contents and Index"
    Me.BarButtonItem3.Id = 30
    Me.BarButtonItem3.Name = "BarButtonItem3"
    '
    'BarButtonItem6
    '
    Me.BarButtonItem6.Caption = "Registration"
    Me.BarButtonItem6.Id = 34
    Me.BarButtonItem6.Name = "BarButtonItem6"
    '
    'BarButtonItem7
    '
    Me.BarButtonItem7.Caption = "Ordering Information"
    Me.BarButtonItem7.Id = 35
    Me.BarButtonItem7.Name = "BarButtonItem7"
    '
    'BarButtonItem8
    '
    Me.BarButtonItem8.Caption = "License Agreement"
    Me.BarButtonItem8.Id = 36
    Me.BarButtonItem8.Name = "BarButtonItem8"
    '
    'BarButtonItem9
    '
    Me.BarButtonItem9.Caption = "ZALDEFEN Software Home Page"
    Me.BarButtonItem9.Id = 37
    Me.BarButtonItem9.Name = "BarButtonItem9"
    '
    'BarButtonItem10
    '
    Me.BarButtonItem10.Caption = "About ZALDEFEN Sound Recorder..."
    Me.BarButtonItem10.Id = 38
    Me.BarButtonItem10.Name = "BarButtonItem10"
    '
    'Bar2
    '
    Me.Bar2.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.Bar2.Appearance.Options.UseBackColor = True
    Me.Bar2.BarName = "Custom 2"
    Me.Bar2.DockCol = 0
    Me.Bar2.DockRow = 1
    Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem4)})
    Me.Bar2.OptionsBar.AllowQuickCustomization = False
    Me.Bar2.OptionsBar.UseWholeRow = True
    Me.Bar2.Text = "Custom 2"
    '
    'BarLargeButtonItem2
    '
    Me.BarLargeButtonItem2.Caption = "  Open "
    Me.BarLargeButtonItem2.Id = 8
    Me.BarLargeButtonItem2.ImageIndex = 14
    Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
    Me.BarLargeButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarLargeButtonItem1
    '
    Me.BarLargeButtonItem1.Caption = "Settings"
    Me.BarLargeButtonItem1.Id = 9
    Me.BarLargeButtonItem1.ImageIndex = 13
    Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
    Me.BarLargeButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarLargeButtonItem5
    '
    Me.BarLargeButtonItem5.Caption = " Mixer "
    Me.BarLargeButtonItem5.Id = 57
    Me.BarLargeButtonItem5.ImageIndex = 12
    Me.BarLargeButtonItem5.Name = "BarLargeButtonItem5"
    Me.BarLargeButtonItem5.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarLargeButtonItem3
    '
    Me.BarLargeButtonItem3.Caption = "  Help  "
    Me.BarLargeButtonItem3.Id = 10
    Me.BarLargeButtonItem3.ImageIndex = 5
    Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
    Me.BarLargeButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarLargeButtonItem4
    '
    Me.BarLargeButtonItem4.Caption = " Home "
    Me.BarLargeButtonItem4.Id = 11
    Me.BarLargeButtonItem4.ImageIndex = 0
    Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
    Me.BarLargeButtonItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'Bar3
    '
    Me.Bar3.Appearance.BackColor = System.Drawing.SystemColors.Control
    Me.Bar3.Appearance.Options.UseBackColor = True
    Me.Bar3.BarName = "Custom 3"
    Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
    Me.Bar3.DockCol = 0
    Me.Bar3.DockRow = 0
    Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
    Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.StatusBarPanel1)})
    Me.Bar3.OptionsBar.AllowQuickCustomization = False
    Me.Bar3.OptionsBar.DrawDragBorder = False
    Me.Bar3.OptionsBar.UseWholeRow = True
    Me.Bar3.Text = "Custom 3"
    '
    'StatusBarPanel1
    '
    Me.StatusBarPanel1.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
    Me.StatusBarPanel1.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
    Me.StatusBarPanel1.Id = 66
    Me.StatusBarPanel1.Name = "StatusBarPanel1"
    Me.StatusBarPanel1.TextAlignment = System.Drawing.StringAlignment.Near
    Me.StatusBarPanel1.Width = 32
    '
    'BarAndDockingController1
    '
    Me.BarAndDockingController1.AppearancesBar.Bar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.BarAndDockingController1.AppearancesBar.Bar.Options.UseBackColor = True
    Me.BarAndDockingController1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
    Me.BarAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
    Me.BarAndDockingController1.LookAndFeel.UseWindowsXPTheme = False
    Me.BarAndDockingController1.PaintStyleName = "Office2003"
    Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
    Me.BarAndDockingController1.PropertiesBar.MenuAnimationType = DevExpress.XtraBars.AnimationType.SystemDefault
    '
    'barDockControlTop
    '
    Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.barDockControlTop.Appearance.BackColor2 = System.Drawing.Color.Transparent
    Me.barDockControlTop.Appearance.BorderColor = System.Drawing.Color.Gray
    Me.barDockControlTop.Appearance.Options.UseBackColor = True
    Me.barDockControlTop.Appearance.Options.UseBorderColor = True
    '
    'BarButtonItem1
    '
    Me.BarButtonItem1.Caption = "Open"
    Me.BarButtonItem1.Id = 2
    Me.BarButtonItem1.ImageIndex = 0
    Me.BarButtonItem1.Name = "BarButtonItem1"
    Me.BarButtonItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarButtonItem2
    '
    Me.BarButtonItem2.Caption = "Settings"
    Me.BarButtonItem2.Id = 3
    Me.BarButtonItem2.ImageIndex = 3
    Me.BarButtonItem2.Name = "BarButtonItem2"
    '
    'BarSubItem4
    '
    Me.BarSubItem4.Caption = "User Manual"
    Me.BarSubItem4.Id = 5
    Me.BarSubItem4.Name = "BarSubItem4"
    '
    'BarSubItem5
    '
    Me.BarSubItem5.Caption = "About Us"
    Me.BarSubItem5.Id = 6
    Me.BarSubItem5.Name = "BarSubItem5"
    '
    'BarListItem1
    '
    Me.BarListItem1.Caption = "&File"
    Me.BarListItem1.Id = 15
    Me.BarListItem1.Name = "BarListItem1"
    '
    'BarToolbarsListItem1
    '
    Me.BarToolbarsListItem1.Caption = "BarToolbarsListItem1"
    Me.BarToolbarsListItem1.Id = 17
    Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
    '
    'BarStaticItem1
    '
    Me.BarStaticItem1.Caption = "About Us"
    Me.BarStaticItem1.Id = 19
    Me.BarStaticItem1.Name = "BarStaticItem1"
    Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem2
    '
    Me.BarStaticItem2.Caption = "Exit"
    Me.BarStaticItem2.Id = 21
    Me.BarStaticItem2.Name = "BarStaticItem2"
    Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem4
    '
    Me.BarStaticItem4.Caption = "Mac OS"
    Me.BarStaticItem4.Id = 24
    Me.BarStaticItem4.Name = "BarStaticItem4"
    Me.BarStaticItem4.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem5
    '
    Me.BarStaticItem5.Caption = "No Skin"
    Me.BarStaticItem5.Id = 25
    Me.BarStaticItem5.Name = "BarStaticItem5"
    Me.BarStaticItem5.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem3
    '
    Me.BarStaticItem3.Caption = "Registration"
    Me.BarStaticItem3.Id = 26
    Me.BarStaticItem3.Name = "BarStaticItem3"
    Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem6
    '
    Me.BarStaticItem6.Caption = "Help Contents and Index"
    Me.BarStaticItem6.Id = 27
    Me.BarStaticItem6.Name = "BarStaticItem6"
    Me.BarStaticItem6.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem7
    '
    Me.BarStaticItem7.Caption = "Ordering Information"
    Me.BarStaticItem7.Id = 28
    Me.BarStaticItem7.Name = "BarStaticItem7"
    Me.BarStaticItem7.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarStaticItem8
    '
    Me.BarStaticItem8.Caption = "-"
    Me.BarStaticItem8.Id = 29
    Me.BarStaticItem8.Name = "BarStaticItem8"
    Me.BarStaticItem8.TextAlignment = System.Drawing.StringAlignment.Near
    '
    'BarButtonItem5
    '
    Me.BarButtonItem5.Caption = "&Exit"
    Me.BarButtonItem5.Id = 33
    Me.BarButtonItem5.Name = "BarButtonItem5"
    '
    'BarButtonItem26
    '
    Me.BarButtonItem26.Caption = "Mixer"
    Me.BarButtonItem26.Id = 56
    Me.BarButtonItem26.ImageIndex = 2
    Me.BarButtonItem26.Name = "BarButtonItem26"
    Me.BarButtonItem26.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
    '
    'BarEditItem1
    '
    Me.BarEditItem1.Caption = "sdfsssssssssssssssssssssssss"
    Me.BarEditItem1.Edit = Me.RepositoryItemTextEdit2
    Me.BarEditItem1.Id = 65
    Me.BarEditItem1.Name = "BarEditItem1"
    '
    'RepositoryItemTextEdit2
    '
    Me.RepositoryItemTextEdit2.AutoHeight = False
    Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
    '
    'RepositoryItemTextEdit1
    '
    Me.RepositoryItemTextEdit1.AutoHeight = False
    Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
    '
    'RecordingTimer
    '
    Me.RecordingTimer.Interval = 1000
    '
    'ScheduleTimer
    '
    Me.ScheduleTimer.Interval = 5000
    '
    'WebBrowser
    '
    Me.WebBrowser.Location = New System.Drawing.Point(702, 189)
    Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
    Me.WebBrowser.Name = "WebBrowser"
    Me.WebBrowser.Size = New System.Drawing.Size(26, 89)
    Me.WebBrowser.TabIndex = 43
    '
    'frmMain
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(676, 591)
    Me.Controls.Add(Me.WebBrowser)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox21)
    Me.Controls.Add(Me.GroupBox11)
    Me.Controls.Add(Me.barDockControlLeft)
    Me.Controls.Add(Me.barDockControlRight)
    Me.Controls.Add(Me.barDockControlBottom)
    Me.Controls.Add(Me.barDockControlTop)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "frmMain"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "ZALDEFEN ((Sound)) Recorder"
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox6.PerformLayout()
    CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume8, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox7.ResumeLayout(False)
    Me.GroupBox7.PerformLayout()
    CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume7, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox8.ResumeLayout(False)
    Me.GroupBox8.PerformLayout()
    CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume6, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume4, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox10.ResumeLayout(False)
    Me.GroupBox10.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbBalance1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tbVolume1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage2.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    CType(Me.AxAudioVisualization21, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage3.ResumeLayout(False)
    CType(Me.Equalizer, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage4.ResumeLayout(False)
    Me.frmAGC.ResumeLayout(False)
    Me.frmAGC.PerformLayout()
    CType(Me.udAGCAttackTime, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.udAGCHighLevel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.udAGCLowLevel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox12.ResumeLayout(False)
    Me.GroupBox12.PerformLayout()
    CType(Me.udFilterLow, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.udFilterHigh, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.udFilterNotch, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox11.ResumeLayout(False)
    Me.GroupBox11.PerformLayout()
    Me.GroupBox21.ResumeLayout(False)
    CType(Me.SourceVolume, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    CType(Me.NCTSliderB1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.AxNCTTimeDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.AudioDisplayStereo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NCTPlayButtonB1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
