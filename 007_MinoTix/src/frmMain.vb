Imports NCTAUDIOFILE2Lib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in this class bind to these controls' events.
    ''' Renaming a field here means renaming it in every Handles clause that uses it.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Ax-prefixed fields are AxHost wrappers around ActiveX controls. The form cannot create
    ''' them unless the matching COM control is registered on the machine.
    ''' </summary>
    Friend WithEvents Equalizer As AxCalvoLio.AxNCTEqualizer2
    Friend WithEvents cmdCodecConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Filename As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This field is named Size, so inside the class an unqualified Size means this column header,
    ''' not the form's size. The form's own size is reached as MyBase.Size or Me.ClientSize.
    ''' </summary>
    Friend WithEvents Size As System.Windows.Forms.ColumnHeader
    Friend WithEvents Length As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveDirectory As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AxNCTTimeDisplay1 As AxCalvoLio.AxNCTTimeDisplay2
    Friend WithEvents AudioDisplayStereo As AxNCTAUDIODISPLAY2Lib.AxAudioDisplay2
    Friend WithEvents NCTPlayButtonB1 As AxCalvoLio.AxNCTPlayButtonB2
    Friend WithEvents NCTSliderB1 As AxCalvoLio.AxNCTSliderB2
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbVTKrypt As System.Windows.Forms.RadioButton
    Friend WithEvents rbVTGlass As System.Windows.Forms.RadioButton
    Friend WithEvents rbVTFire As System.Windows.Forms.RadioButton
    Friend WithEvents rbVTNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rbVTLinear As System.Windows.Forms.RadioButton
    Friend WithEvents rbVTAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents AxAudioVisualization21 As AxNCTAUDIOVISUALIZATION2Lib.AxAudioVisualization2
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem4 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents xi As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lb5 As System.Windows.Forms.Label
    Friend WithEvents tbBalance5 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced5 As System.Windows.Forms.Button
    Friend WithEvents chSelect5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbVolume5 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents tbBalance4 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced4 As System.Windows.Forms.Button
    Friend WithEvents chSelect4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbVolume4 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents tbBalance3 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced3 As System.Windows.Forms.Button
    Friend WithEvents chSelect3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbVolume3 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents tbBalance2 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced2 As System.Windows.Forms.Button
    Friend WithEvents chSelect2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbVolume2 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents tbBalance1 As System.Windows.Forms.TrackBar
    Friend WithEvents btnAdvanced1 As System.Windows.Forms.Button
    Friend WithEvents chSelect1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbVolume1 As System.Windows.Forms.TrackBar
    Friend WithEvents cboOutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelOutputFormat As System.Windows.Forms.TextBox
    Friend WithEvents lvRecordedFiles As System.Windows.Forms.ListView
    Friend WithEvents BarButtonItem27 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdEditTags As System.Windows.Forms.Button
    Friend WithEvents chkUseEqualizer As System.Windows.Forms.CheckBox
    Friend WithEvents frmAGC As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal. Convert it explicitly before passing it where a Single,
    ''' Short or Integer is expected.
    ''' </summary>
    Friend WithEvents udAGCAttackTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents udAGCHighLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents udAGCLowLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chAGCEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents udFilterLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents udFilterHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents udFilterNotch As System.Windows.Forms.NumericUpDown
    Friend WithEvents chLowPass As System.Windows.Forms.CheckBox
    Friend WithEvents chHighPass As System.Windows.Forms.CheckBox
    Friend WithEvents chNotch As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdResetEQ As System.Windows.Forms.Button
    Friend WithEvents BarButtonItem28 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handler therefore never runs at the
    ''' same time as another event handler of this form, and a slow Tick delays the UI.
    ''' </summary>
    Friend WithEvents RecordingTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdClearList As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents StatusBarPanel1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    ''' <summary>
    ''' A bare WebBrowser in this class means this field, not the type. Write
    ''' System.Windows.Forms.WebBrowser in full when the type itself is needed.
    ''' </summary>
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' This timer also ticks on the UI thread, so its handler and RecordingTimer's handler run one
    ''' after the other, never in parallel.
    ''' </summary>
    Friend WithEvents ScheduleTimer As System.Windows.Forms.Timer

#End Region

    ''' <summary>
    ''' Unlike the three fields below, this one is not WithEvents. No Handles clause can bind to its
    ''' events; use AddHandler if they are needed.
    ''' </summary>
    Public AudioFile As AudioFile2Class
    Private flgCombo As Boolean
    ''' <summary>
    ''' In VB.NET, Long is 64 bits. At 44,100 per second a 32-bit Integer would pass 2,147,483,647
    ''' after about 13.5 hours, so keep these values in Long.
    ''' </summary>
    Private StartSamples As Long
    Private curSamples As Long
    Private BufferSize As Long

    ''' <summary>
    ''' Private Boolean fields start out False, so every flag below reads False until it is set.
    ''' </summary>
    Private flgPlay As Boolean
    Private flgRecord As Boolean
    Private flgPause As Boolean
    Private SliderBusy As Boolean

    Private CurrentSoundSourceIndex As Short
    Private RecordedFile As String
    Private CurrentSoundFormatIndex As Short

    Private UseLimit As Boolean
    ''' <summary>
    ''' Short holds at most 32,767. Ten hours is already 36,000 seconds, so turning these parts into
    ''' seconds must be done in Integer or Long arithmetic. A Short times an Integer literal such as
    ''' 3600 widens to Integer.
    ''' </summary>
    Private LimitHours As Short
    Private LimitMin As Short
    Private LimitSec As Short
    Private SplitEvery As Boolean
    Private SplitMin As Short
    Private SplitSec As Short
    ''' <summary>
    ''' These counters are Long, so seconds built from the Short parts above fit without overflow.
    ''' For example, 2 h 30 min 15 s gives 2*3600 + 30*60 + 15 = 9,015.
    ''' </summary>
    Private TimeLimitCurSec As Long
    Private AutoSplitCurSec As Long
    Private SplittingUpRecording As Boolean
    Private UseHighPassFilter As Boolean
    Private UseLowPassFilter As Boolean

End Class
