' Runs the main window of an audio recorder and player built on COM audio objects and controls.
' Recording pulls buffers from AudioRecord through its events, optionally passes them through
' GetEqualizerArray, and appends them to AudioFile. Playback reads AudioFile in chunks and feeds
' them to AudioPlayer. The flags flgRecord, flgPlay and flgPause, together with StartSamples, hold
' the session state that the play button, slider, timers and pause logic all read and change.
' Settings live in the registry and are restored by LoadFormState at startup and written by
' SaveFormState on close. RecordingTimer enforces time limits and splitting, and ScheduleTimer
' starts and stops recordings from tasks read out of tasks.txt.
Option Strict Off
Option Explicit On

Imports NCTAUDIOFILE2Lib
Imports System.ComponentModel
Imports NCTAUDIOINFORMATION2Lib
Imports NCTAUDIOPLAYER2Lib
Imports NCTAUDIORECORD2Lib
Imports NCTWMAFILE2Lib
Imports AxCalvoLio
Imports DevExpress.XtraBars
Imports AxNCTAUDIODISPLAY2Lib
Imports NCTAUDIOVISUALIZATION2Lib
Imports Sunisoft.IrisSkin
Imports NCTAUDIODISPLAY2Lib
Imports DirectoryTreeView.DirectoryTreeView
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Drawing.Text
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtFileName holds the output folder, not a file name. btnOpenFile makes sure it ends in a
    ''' backslash, and every path is built by appending a file name straight onto it, as StartRecord
    ''' and StopRecord do.
    ''' </summary>
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Equalizer As AxCalvoLio.AxNCTEqualizer2
    Friend WithEvents cmdCodecConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' StopRecord and PlaySoundFile fill the four list columns in this order: name, size, length,
    ''' and the folder with a trailing backslash. StartPlay and cmdEditTags rebuild the full path
    ''' from SubItems(3) plus the item text, so the folder must stay the fourth column.
    ''' </summary>
    Friend WithEvents Filename As System.Windows.Forms.ColumnHeader
    Friend WithEvents Size As System.Windows.Forms.ColumnHeader
    Friend WithEvents Length As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveDirectory As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AxNCTTimeDisplay1 As AxCalvoLio.AxNCTTimeDisplay2
    Friend WithEvents AudioDisplayStereo As AxNCTAUDIODISPLAY2Lib.AxAudioDisplay2
    Friend WithEvents NCTPlayButtonB1 As AxCalvoLio.AxNCTPlayButtonB2
    ''' <summary>
    ''' NCTSliderB1 shows the playback position on a 0 to 1000 scale of the file length.
    ''' AudioPlayer_Timer writes that position, and NCTSliderB1_MouseUpEvent reads it back to seek.
    ''' </summary>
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
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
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
    ''' RecordingTimer is enabled only while a recording runs. Each Tick adds one to the limit and
    ''' split counters, and RecordingTimer_Tick compares those counts against targets given in
    ''' seconds.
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
    ''' Scheduled tasks of source type 1 navigate this browser to the task's source just before
    ''' recording starts.
    ''' </summary>
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' ScheduleTimer is enabled only when the ScheduleEnabled setting is true, either at load or
    ''' after the settings dialog closes. On each tick it polls Tasks.
    ''' </summary>
    Friend WithEvents ScheduleTimer As System.Windows.Forms.Timer

#End Region

    ''' <summary>
    ''' One AudioFile2Class serves both directions. StartRecord creates and writes the output file
    ''' through it, and StartPlay opens the chosen file for reading through it. It also carries the
    ''' output format that LoadSelectedAudioFormat configures, so recording and playback cannot use
    ''' it at the same time.
    ''' </summary>
    Public AudioFile As AudioFile2Class
    ''' <summary>
    ''' flgCombo makes ComboBox1's SelectedIndexChanged handler return at once. Code raises it while
    ''' setting the index itself, so the source rows are not reloaded from inside a reload.
    ''' </summary>
    Private flgCombo As Boolean
    ''' <summary>
    ''' StartSamples is the absolute sample at which the current device run began. Timer events
    ''' report samples since the device started, so the displays add this offset. Pausing adds the
    ''' samples already done, and seeking sets it to the seek result.
    ''' </summary>
    Private StartSamples As Long
    ''' <summary>
    ''' curSamples keeps the last count reported by AudioRecord_Timer, so that resuming a paused
    ''' recording can add it to StartSamples.
    ''' </summary>
    Private curSamples As Long
    ''' <summary>
    ''' BufferSize is the number of samples LoadPlayBuffer reads from the file per call. StartPlay
    ''' sets it once per fresh start from AudioPlayer.SecToSamples(1000).
    ''' </summary>
    Private BufferSize As Long

    ''' <summary>
    ''' flgPlay and flgRecord say which kind of session is active. The play-button handler checks
    ''' flgPlay first, then flgRecord, to decide whether pause and stop act on playback or on
    ''' recording.
    ''' </summary>
    Private flgPlay As Boolean
    Private flgRecord As Boolean
    ''' <summary>
    ''' flgPause marks a paused session of either kind. StartPlay and StartRecord treat it as a
    ''' request to resume rather than to start fresh.
    ''' </summary>
    Private flgPause As Boolean
    ''' <summary>
    ''' SliderBusy is true while the user holds the slider, so AudioPlayer_Timer stops moving it
    ''' until the mouse is released.
    ''' </summary>
    Private SliderBusy As Boolean

    Private CurrentSoundSourceIndex As Short
    Private RecordedFile As String
    Private CurrentSoundFormatIndex As Short

    ''' <summary>
    ''' LoadSettings reloads the limit and split settings at each StartRecord. The limit total is
    ''' LimitHours*3600 + LimitMin*60 + LimitSec, and the split total is SplitMin*60 + SplitSec.
    ''' </summary>
    Private UseLimit As Boolean
    Private LimitHours As Short
    Private LimitMin As Short
    Private LimitSec As Short
    Private SplitEvery As Boolean
    Private SplitMin As Short
    Private SplitSec As Short
    ''' <summary>
    ''' TimeLimitCurSec counts ticks across a whole session, splits included, while AutoSplitCurSec
    ''' restarts for each split file. LoadSettings resets each of them according to this difference.
    ''' </summary>
    Private TimeLimitCurSec As Long
    Private AutoSplitCurSec As Long
    ''' <summary>
    ''' RecordingTimer_Tick sets SplittingUpRecording just before a split restart, so that
    ''' LoadSettings keeps the running time-limit count instead of zeroing it.
    ''' </summary>
    Private SplittingUpRecording As Boolean
    ''' <summary>
    ''' LoadMP3Settings sets these two flags to say whether the MP3 encoder's own high and low pass
    ''' filters are on.
    ''' </summary>
    Private UseHighPassFilter As Boolean
    Private UseLowPassFilter As Boolean

    ''' <summary>
    ''' formAdvanced is created once and reused by every btnAdvanced handler. Each handler sets
    ''' AudioRecord.srcInput first, so the dialog acts on whichever source row was clicked.
    ''' SetupControls hands it a reference to this form.
    ''' </summary>
    Private formAdvanced As New frmAdvanced

    ''' <summary>
    ''' dbGain holds one gain per equalizer band, 12 in all. LoadEQSettings refills it from the
    ''' Equalizer control at each StartRecord. Its index lines up with tmFreq, so dbGain(5) is the
    ''' gain applied at 1000 Hz.
    ''' </summary>
    Dim dbGain(11) As Single
    ''' <summary>
    ''' tmFreq lists the 12 band frequencies in Hz, in the same order as Equalizer.Band1 to Band12.
    ''' GetEqualizerArray copies it on each call.
    ''' </summary>
    Dim tmFreq() As Single = New Single(11) {31, 62, 125, 250, 500, 1000, 2000, 4000, 6000, 9000, 12000, 16000}

    ''' <summary>
    ''' Tasks holds RecordingSchedule objects loaded from tasks.txt by LoadScheduledTasks, which
    ''' clears it before reading. ScheduleTimer_Tick walks all of it on every tick.
    ''' </summary>
    Public Tasks As ArrayList = New ArrayList

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The player, recorder and transform objects are declared WithEvents so the handlers below
    ''' receive their buffer and timer events. SetupControls creates them, so it must run before any
    ''' of those handlers can act.
    ''' </summary>
    Public WithEvents AudioPlayer As NCTAUDIOPLAYER2Lib.AudioPlayer2Class ' audio player and file objects
    Public WithEvents AudioRecord As NCTAUDIORECORD2Lib.AudioRecord2Class
    Public WithEvents AudioTransform As PrireTec.AudioTransform2Class

    ''' <summary>
    ''' Creates the COM audio objects and registers each audio object and control. It then
    ''' configures the visualisation, chooses the output device and fills ComboBox1 with input
    ''' device names. Everything runs under On Error Resume Next, so a failing call is skipped and
    ''' setup carries on.
    ''' </summary>
    Private Sub SetupControls()
        On Error Resume Next
        StatusBarPanel1.Caption = ""

        AudioFile = New NCTAUDIOFILE2Lib.AudioFile2Class                        'Player and File and Record objects
        AudioPlayer = New NCTAUDIOPLAYER2Lib.AudioPlayer2Class
        AudioRecord = New NCTAUDIORECORD2Lib.AudioRecord2Class
        AudioTransform = New PrireTec.AudioTransform2Class

        ' Every audio object and control gets the same name and key pair before it is used.
        AudioFile.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER") 'File name demo insert your name here
        AudioPlayer.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER") 'Player name
        AudioRecord.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER") 'Recorder name
        NCTPlayButtonB1.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER") 'Play button name
        AxNCTTimeDisplay1.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")
        AxAudioVisualization21.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")
        Equalizer.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")
        AudioDisplayStereo.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")
        NCTSliderB1.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")
        AudioTransform.Register("Jane Doe", "LICENSE-KEY-PLACEHOLDER")

        AxAudioVisualization21.VisType = NCTAUDIOVISUALIZATION2Lib.VisTypeConstants.VisTypeBar ' control parameters
        ' The player and recorder timers both request WindowArraySize*2 values for the displays,
        ' so this setting fixes the size of every array the displays receive.
        AxAudioVisualization21.WindowArraySize = 1024 ' you must use the 1024 array size to sync with the timer
        AxAudioVisualization21.WindowFFTType = NCTAUDIOVISUALIZATION2Lib.FFTWindowEnum.NCTRectangular
        AxAudioVisualization21.GridVisible = True
        AxAudioVisualization21.ScaleYVisible = False
        AxAudioVisualization21.ScaleXVisible = False

        ' Gives the advanced-source dialog its reference to this form before any btnAdvanced
        ' handler opens it.
        formAdvanced.frm = Me

        Dim i As Long, DeviceNumToSelect As Long = -1 ' Use To indicate that there is no Audio Controller
        For i = 0 To AudioPlayer.devOutputCount 'Find Audio Controller Number
            AudioPlayer.devOutput = i
            If AudioPlayer.devSrcEnabled = False Then
                If DeviceNumToSelect = i Then DeviceNumToSelect += 1
            End If
        Next
        If DeviceNumToSelect > AudioPlayer.devOutputCount Then DeviceNumToSelect = 0
        AudioPlayer.devOutput = DeviceNumToSelect
        ' Once the output device is chosen, the play button's volume and mute indicators are
        ' loaded from it so the two start out in agreement.
        NCTPlayButtonB1.ChangeVolume(AudioPlayer.devVolume)
        AudioPlayer.srcOutput = 1
        NCTPlayButtonB1.Mute = AudioPlayer.srcMute

        ' Each input device name is added to ComboBox1 in index order, so a combo index equals a
        ' devInput number. DeviceNumToSelect ends at the first device whose source is enabled, or
        ' stays -1 if none is.
        DeviceNumToSelect = -1
        For i = 0 To AudioRecord.devInputCount
            AudioRecord.devInput = i
            ComboBox1.Items.Add(AudioRecord.devInputName)
            If AudioRecord.devSrcEnabled = True Then
                If DeviceNumToSelect = -1 Then DeviceNumToSelect = i
            End If
        Next
        If DeviceNumToSelect > AudioRecord.devInputCount Then DeviceNumToSelect = 0
        AudioRecord.devInput = DeviceNumToSelect
        ' This assignment runs with flgCombo False, so it raises ComboBox1_SelectedIndexChanged_1.
        ' That handler loads the source rows and the source list for the chosen device.
        ComboBox1.SelectedIndex = DeviceNumToSelect

        ' The second assignment repeats the index with flgCombo raised, so the handler returns at
        ' once and the rows are not loaded a second time.
        flgCombo = True
        ComboBox1.SelectedIndex = AudioRecord.devInput
        flgCombo = False

        ' AGC starts off here. LoadFormState later applies the saved AGC state through
        ' chAGCEnabled_CheckedChanged.
        AudioRecord.AGCEnabled = False

    End Sub

    ''' <summary>
    ''' The order matters. The skin is applied first. The registration check can end the program
    ''' before any audio object exists. SetupControls then creates the objects and fills ComboBox1,
    ''' and only after that can LoadFormState select saved indices and push saved filter values into
    ''' AudioRecord.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SkinEngine1.SerialNumber = "SKIN-SERIAL-NUMBER-PLACEHOLDER"

        LoadSavedSkin() ' load the user's selected skin

        CheckRegStatus() ' check the program's registration status

        SetupControls() ' setup the audio components

        LoadFormState() ' load the last state of the form and components

        On Error Resume Next
        Dim fRun As Boolean
        Dim key As Microsoft.Win32.RegistryKey
        Dim soft As Microsoft.Win32.RegistryKey

        ' OpenSubKey with a single argument opens the key read-only, which is enough for reading
        ' the ScheduleEnabled flag.
        soft = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software")
        key = soft.OpenSubKey("MinoTix")

        ' If the MinoTix key is missing, key is Nothing and this line fails under Resume Next.
        ' fRun then keeps its default False, so scheduling stays off.
        fRun = key.GetValue("ScheduleEnabled", False)

        If fRun = True Then
            LoadScheduledTasks() ' load the last settings of the scheduled tasks form
            ScheduleTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the limit and split settings from the registry at the start of every recording. On
    ''' a split restart the flag is consumed and TimeLimitCurSec is kept, so a 10-minute limit with
    ''' 2-minute splits still stops after 10 minutes in total. Otherwise the limit count starts
    ''' over. AutoSplitCurSec always restarts, because each split file gets its own period.
    ''' </summary>
    Private Sub LoadSettings()
        On Error Resume Next ' load the advanced settings of the software

        If SplittingUpRecording = True Then
            SplittingUpRecording = False
        Else
            TimeLimitCurSec = 0
        End If

        AutoSplitCurSec = 0

        UseLimit = GetRegistrySetting("MinoTix", "Settings", "UseLimit", False)
        LimitHours = GetRegistrySetting("MinoTix", "Settings", "LimitHours", 0)
        LimitMin = GetRegistrySetting("MinoTix", "Settings", "LimitMin", 0)
        LimitSec = GetRegistrySetting("MinoTix", "Settings", "LimitSec", 0)
        SplitEvery = GetRegistrySetting("MinoTix", "Settings", "PerformSplit", False)
        SplitMin = GetRegistrySetting("MinoTix", "Settings", "SplitMin", 0)
        SplitSec = GetRegistrySetting("MinoTix", "Settings", "SplitSec", 0)
    End Sub

    ''' <summary>
    ''' Starts or resumes recording. A resume restarts the device and the timer without creating a
    ''' file, since the paused file is still open. A fresh start needs a non-empty output folder. It
    ''' names the file with GetNewFileName, creates it, matches the recorder's format arrays to the
    ''' file's and starts the device. RecordingTimer then handles limits and splits.
    ''' </summary>
    Private Sub StartRecord()
        On Error Resume Next
        ' Controls are disabled before anything else. From here on, cmdCodecConfig.Enabled being
        ' False is the busy signal that ScheduleTimer_Tick and the Delete key handler test.
        DisableControls() ' disable controls on form during recording session

        ' EQ gains and limit settings are reloaded on both resume and fresh start, so band changes
        ' made while paused apply once recording continues.
        LoadEQSettings() ' get equalizer settings
        LoadSettings() ' advanced settings

        If flgPause = True Then ' if we want to resume the recording
            flgPause = False
            ' Resume example: recording began at sample 0 and the last timer event reported 441000
            ' samples, so StartSamples becomes 441000. AudioRecord_Timer adds this to later
            ' counts, and the time display carries on from the pause point.
            StartSamples = StartSamples + curSamples
            AudioRecord.StartDevice()

            StatusBarPanel1.Caption = " Record " & txtSelOutputFormat.Text ' display what we are doing
            RecordingTimer.Enabled = True ' start the recording timer
            Exit Sub
        End If

        If txtFileName.Text.Length > 0 Then ' if there is a location to save the recording to
            RecordedFile = GetNewFileName() ' get filename
            ' A new file resets the sample offset to zero, so the time display counts from the
            ' start of this file, also after a split.
            StartSamples = 0

            ' The file is created from the folder in txtFileName plus the generated name. A
            ' negative LastErrorNum means creation failed, and StopRecord then resets the buttons,
            ' the status text and the controls.
            AudioFile.CreateFile(txtFileName.Text & RecordedFile, NCTAUDIOFILE2Lib.FormatTypeConstants.FormatTypeWAV) ' create the file
            If AudioFile.LastErrorNum < 0 Then
                StopRecord()
                Exit Sub
            End If

            ' The recorder takes the frequency and channel arrays of the file just created, so
            ' captured buffers arrive in the layout that AudioFile.WriteFile expects.
            AudioRecord.SetFormatArray(AudioFile.ArrayFrequency, AudioFile.ArrayChannels)
            AudioRecord.BufferSize = AudioRecord.SecToSamples(500)
            AudioRecord.StartDevice() ' start recording
            If AudioRecord.LastErrorNum < 0 Then
                StopRecord()
            End If

            flgRecord = True ' set the flgRecord variable

            RecordingTimer.Enabled = True ' start the recording timer
        Else ' no where to save to display error and disable buttons
            ' With no output folder nothing is created. The play button is stopped and its buttons
            ' are reset so the user can pick a folder first.
            NCTPlayButtonB1.stop()
            NCTPlayButtonB1.EnableButtons = 126
            StatusBarPanel1.Caption = ""
            Exit Sub
        End If

        ' The slider only seeks during playback, so it is greyed and disabled while recording.
        ' StopRecord restores both its colour and its enabled state.
        NCTSliderB1.StripColor = System.Drawing.SystemColors.Control
        NCTSliderB1.CtlEnabled = False

        NCTPlayButtonB1.EnableButtons = 127

        StatusBarPanel1.Caption = " Record " & txtSelOutputFormat.Text ' display what we are doing
    End Sub

    ''' <summary>
    ''' Ends a recording. It stops the device, writes whatever the recorder still holds, closes the
    ''' file and resets the flags and play button. It then adds a row for the new file to
    ''' lvRecordedFiles with its size, length and folder. It also serves as cleanup when StartRecord
    ''' fails, and the limit, split and schedule timers call it too.
    ''' </summary>
    Private Sub StopRecord()
        On Error Resume Next ' stop recording and close file

        AudioRecord.StopDevice() ' stop recording
        ' ReceiveArray is called repeatedly until it returns an empty array, so buffers filled
        ' before the stop still reach the file. Each pass gets the same equalizer treatment as
        ' AudioRecord_EndArrayRecord.
        Dim Buf As System.Array = AudioRecord.ReceiveArray()

        ' The timer is disabled first so that no tick can start another stop or split while the
        ' file is being finished.
        RecordingTimer.Enabled = False  ' disable recording timer
        Do While Buf.Length >= 1 ' write any samples left in the buffer
            If chkUseEqualizer.Checked = True Then Buf = GetEqualizerArray(Buf)
            AudioFile.WriteFile(Buf)
            Buf = AudioRecord.ReceiveArray()
        Loop

        AudioFile.CloseFile() ' close the file

        flgRecord = False ' set variables
        flgPause = False

        NCTPlayButtonB1.stop() ' reset playbutton
        StatusBarPanel1.Caption = " Stop" ' display what we are doing
        NCTPlayButtonB1.EnableButtons = 127

        NCTSliderB1.CtlEnabled = True ' enable the slider
        NCTSliderB1.StripColor = System.Drawing.SystemColors.Window ' set it's color

        ' Buf is empty once the drain loop ends, and sending it to both displays clears their last
        ' picture.
        AxAudioVisualization21.SendArray(Buf) ' send notice to audio display objects
        AudioDisplayStereo.SendArray(Buf)

        EnableControls() ' enable controls or dialog boxes

        Dim timehours, timeminutes, timeseconds, time As String

        ' The recorded length is read from the time display before it is reset. Each part is
        ' padded to two digits, so 1 h 5 min 9 s becomes "01:05:09". Parts of two or more digits
        ' pass through unchanged.
        If AxNCTTimeDisplay1.Hours.ToString.Length = 1 Then ' add zeros to single digit numbers
            timehours = "0" & AxNCTTimeDisplay1.Hours.ToString
        Else
            timehours = AxNCTTimeDisplay1.Hours.ToString
        End If

        If AxNCTTimeDisplay1.Minutes.ToString.Length = 1 Then
            timeminutes = "0" & AxNCTTimeDisplay1.Minutes.ToString
        Else
            timeminutes = AxNCTTimeDisplay1.Minutes.ToString
        End If

        If AxNCTTimeDisplay1.Seconds.ToString.Length = 1 Then
            timeseconds = "0" & AxNCTTimeDisplay1.Seconds.ToString
        Else
            timeseconds = AxNCTTimeDisplay1.Seconds.ToString
        End If

        time = timehours & ":" & timeminutes & ":" & timeseconds ' assemble time

        AxNCTTimeDisplay1.SetTime(0) ' reset timer

        ' The new row follows the column order name, size, length, folder, which StartPlay and
        ' cmdEditTags rely on to rebuild the path.
        Dim item As System.Windows.Forms.ListViewItem ' add file detail to the file list so it appears in the playlist
        item = New System.Windows.Forms.ListViewItem()

        item.Text = RecordedFile

        item.SubItems.Add(GetFileSize(txtFileName.Text & RecordedFile))
        item.SubItems.Add(time)
        item.SubItems.Add(txtFileName.Text)

        lvRecordedFiles.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Pauses only an active recording that is not already paused. The device stops, but the file
    ''' stays open, and RecordingTimer stops so the limit and split counters freeze.
    ''' AudioRecord_EndArrayRecord returns early while flgPause is set, and StartRecord resumes when
    ''' it sees the flag.
    ''' </summary>
    Private Sub PauseRecord()
        On Error Resume Next
        If flgRecord = False Then Exit Sub ' if we are recording then pause recording
        If flgPause = False Then
            flgPause = True

            AudioRecord.StopDevice() ' stop recording

            StatusBarPanel1.Caption = " Pause" ' display what we are doing
            NCTPlayButtonB1.Pause() ' set the play button correctly

            AudioRecord.StopDevice() ' stop audio device
            RecordingTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Plays the selected list row, or the last file recorded in this session when no row is
    ''' selected. A fresh start opens the file, matches the player's format to it, sets BufferSize
    ''' and seeks. A resume seeks the still-open file back to StartSamples. Any exception is shown,
    ''' and the play button and controls are restored.
    ''' </summary>
    Private Sub StartPlay()
        Try
            If lvRecordedFiles.Items.Count = 0 Then
                MsgBox("There are no recorded audio files to play!", MsgBoxStyle.Information)
                NCTPlayButtonB1.stop()
                Exit Sub
            End If

            Dim filename As String

            If lvRecordedFiles.SelectedIndices.Count = 0 Then ' find out which file to play
                ' With no selection and nothing recorded in this session there is nothing to play,
                ' so the method returns without a message.
                If RecordedFile = "" Then Exit Sub
                filename = txtFileName.Text & RecordedFile
            Else
                ' SubItems(3) is the folder column with its trailing backslash, so the folder plus
                ' the row text gives the full path.
                filename = lvRecordedFiles.SelectedItems.Item(0).SubItems.Item(3).Text & lvRecordedFiles.SelectedItems.Item(0).Text
            End If

            DisableControls() ' disable controls

            NCTSliderB1.Value = 0 ' set slider to start

            ' An empty output folder stops playback, even when the chosen row points to a file in
            ' another folder.
            If txtFileName.Text.Length < 1 Then ' if no file has been set then stop playing
                StopPlay()
                Exit Sub
            End If

            ' Play while already playing is ignored, and Play while paused falls through to the
            ' resume branch.
            If flgPlay And Not (flgPause) Then Exit Sub ' if player is currently playing and we are not pausing

            If flgPause = False Then ' we are not resuming so reset file
                AudioFile.OpenFile(filename, NCTAUDIOFILE2Lib.FormatTypeConstants.FormatTypeWAV, NCTAUDIOFILE2Lib.FlagOpen.FlagReadOpen)
                If AudioFile.LastErrorNum < 0 Then Exit Sub

                StartSamples = 0

                ' A file with zero samples stops at once, since AudioPlayer_Timer divides by
                ' nSamples to place the slider.
                If AudioFile.nSamples = 0 Then
                    StopPlay()
                    Exit Sub
                End If

                ' The player format is copied from the file before the device starts, so the
                ' samples sent are played at the file's frequency and channel count.
                AudioPlayer.SetFormatArray(AudioFile.ArrayFrequency(), AudioFile.ArrayChannels())

                BufferSize = AudioPlayer.SecToSamples(1000)

                ' The slider was set to 0 a few lines above, so a fresh start seeks to sample 0.
                ' SeekFile's result becomes StartSamples, the offset that timer counts are added
                ' to.
                StartSamples = AudioFile.SeekFile(NCTSliderB1.Value / 1000 * AudioFile.nSamples, NCTAUDIOFILE2Lib.FileSeekConstants.FILE_SEEK_SAMPLES) ' set correct start position
            Else ' continue from where we had left
                AudioFile.SeekFile(StartSamples, NCTAUDIOFILE2Lib.FileSeekConstants.FILE_SEEK_SAMPLES) ' resume from where theplayer left off
            End If

            AudioPlayer.StartDevice() ' start playing
            ' On a device error the file is closed and the method returns. flgPlay has not been
            ' set yet, so the play handlers still treat the player as idle.
            If AudioPlayer.LastErrorNum < 0 Then
                AudioFile.CloseFile()
                Exit Sub
            End If

            flgPlay = True ' enable/disable playing, pausing and recording
            flgPause = False

            ' Two chunks are queued so one can play while the next waits. Later chunks come
            ' through LoadPlayBuffer from the player's EndArrayPlay and RequestOnLoadArray events.
            LoadPlayBuffer() ' load the playback buffer
            LoadPlayBuffer()

            StatusBarPanel1.Caption = " Play " & AudioFile.FormatString ' display what we are doing
            NCTPlayButtonB1.Play() ' send message to player button to control timer
        Catch ex As Exception
            MsgBox(Err.Description)
            NCTPlayButtonB1.stop()
            EnableControls() ' enable controls
        End Try
    End Sub

    ''' <summary>
    ''' Stops playback, closes the file and resets the flags, slider, StartSamples and time display
    ''' to zero. It runs from the stop button, and from AudioPlayer_EndPlay when the file has played
    ''' to its end. The unassigned array sent at the end clears both displays.
    ''' </summary>
    Private Sub StopPlay()
        On Error Resume Next ' stop playing, close buffer

        AudioPlayer.StopDevice() ' stop player
        AudioFile.CloseFile() ' close file

        flgPlay = False ' set the flgPlay and flgPause variables
        flgPause = False

        NCTSliderB1.Value = 0 ' reset slider
        NCTPlayButtonB1.Stop() ' reset playbutton

        StatusBarPanel1.Caption = " Stop"

        StartSamples = 0
        AxNCTTimeDisplay1.SetTime(0)

        EnableControls() ' enable controls

        Dim ar As System.Array
        AxAudioVisualization21.SendArray(ar) ' send array like too signify that it has been reset
        AudioDisplayStereo.SendArray(ar)
    End Sub

    ''' <summary>
    ''' Pause example: playback started at sample 0 and the player reports 882000 samples played, so
    ''' StartSamples becomes 882000. StartPlay's resume branch then seeks the still-open file to
    ''' that sample, which is why the file is not closed here.
    ''' </summary>
    Private Sub PausePlay()
        On Error Resume Next
        If flgPlay = False Then Exit Sub
        If flgPause = False Then
            flgPause = True
            StartSamples = StartSamples + AudioPlayer.nSamplesCurrent ' set StartSamples to the current position of the player
            AudioPlayer.StopDevice()
            StatusBarPanel1.Caption = " Pause"
            NCTPlayButtonB1.Pause()

        End If
    End Sub

    ''' <summary>
    ''' Reads up to BufferSize samples from the open file and hands them to the player. An empty
    ''' read sends nothing. Once flgPlay is cleared it does nothing, so buffer events that arrive
    ''' after a stop never touch the closed file.
    ''' </summary>
    Private Sub LoadPlayBuffer()
        On Error Resume Next
        If flgPlay = False Then Exit Sub

        Dim ar As System.Array
        ar = AudioFile.ReadFile(BufferSize) ' read more data from the file and send to the player
        If ar.Length > 0 Then
            AudioPlayer.SendArray(ar)
        End If
    End Sub

    ' These events control what happens when the program is in play/record mode
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If flgCombo = True Then Exit Sub
        ' Sets the recorder's input device from the combo index, then reloads the rows with
        ' flgCombo raised so the reload cannot re-enter this path.
        AudioRecord.devInput = ComboBox1.SelectedIndex
        flgCombo = True
        SetSrcInput()
        flgCombo = False
    End Sub

    ''' <summary>
    ''' Fills the eight source rows from the current input device. For each index 0 to 7 it selects
    ''' that source on AudioRecord and copies its name, volume, balance and select state into the
    ''' row. It also copies whether each of these can be changed. The controls are first gathered
    ''' into lists so that one loop can address row i.
    ''' </summary>
    Private Sub SetSrcInput()
        On Error Resume Next ' load the recording source controls with the recording sources 
        Dim Index As Integer, i As Integer
        Dim lb As System.Windows.Forms.Label

        Dim arrLabels As New System.Collections.ArrayList
        Dim arrButtonsAdvanced As New System.Collections.ArrayList
        Dim arrCheckBoxsSelect As New System.Collections.ArrayList
        Dim arrTrackBarsVolume As New System.Collections.ArrayList
        Dim arrTrackBarsBalance As New System.Collections.ArrayList
        Dim btnAdvanced As System.Windows.Forms.Button

        Dim tbVolume As System.Windows.Forms.TrackBar
        Dim tbBalance As System.Windows.Forms.TrackBar
        Dim chSelect As System.Windows.Forms.CheckBox
        arrLabels.Add(lb1)
        arrLabels.Add(lb2)
        arrLabels.Add(lb3)
        arrLabels.Add(lb4)
        arrLabels.Add(lb5)
        arrLabels.Add(lb6)
        arrLabels.Add(lb7)
        arrLabels.Add(lb8)

        arrTrackBarsVolume.Add(tbVolume1)
        arrTrackBarsVolume.Add(tbVolume2)
        arrTrackBarsVolume.Add(tbVolume3)
        arrTrackBarsVolume.Add(tbVolume4)
        arrTrackBarsVolume.Add(tbVolume5)
        arrTrackBarsVolume.Add(tbVolume6)
        arrTrackBarsVolume.Add(tbVolume7)
        arrTrackBarsVolume.Add(tbVolume8)

        arrTrackBarsBalance.Add(tbBalance1)
        arrTrackBarsBalance.Add(tbBalance2)
        arrTrackBarsBalance.Add(tbBalance3)
        arrTrackBarsBalance.Add(tbBalance4)
        arrTrackBarsBalance.Add(tbBalance5)
        arrTrackBarsBalance.Add(tbBalance6)
        arrTrackBarsBalance.Add(tbBalance7)
        arrTrackBarsBalance.Add(tbBalance8)

        arrCheckBoxsSelect.Add(chSelect1)
        arrCheckBoxsSelect.Add(chSelect2)
        arrCheckBoxsSelect.Add(chSelect3)
        arrCheckBoxsSelect.Add(chSelect4)
        arrCheckBoxsSelect.Add(chSelect5)
        arrCheckBoxsSelect.Add(chSelect6)
        arrCheckBoxsSelect.Add(chSelect7)
        arrCheckBoxsSelect.Add(chSelect8)

        arrButtonsAdvanced.Add(btnAdvanced1)
        arrButtonsAdvanced.Add(btnAdvanced2)
        arrButtonsAdvanced.Add(btnAdvanced3)
        arrButtonsAdvanced.Add(btnAdvanced4)
        arrButtonsAdvanced.Add(btnAdvanced5)
        arrButtonsAdvanced.Add(btnAdvanced6)
        arrButtonsAdvanced.Add(btnAdvanced7)
        arrButtonsAdvanced.Add(btnAdvanced8)

        Index = AudioRecord.srcInputCount
        If Index > 7 Then Index = 7

        For i = 0 To 7
            lb = arrLabels.Item(i)
            tbVolume = arrTrackBarsVolume.Item(i)
            tbBalance = arrTrackBarsBalance.Item(i)
            chSelect = arrCheckBoxsSelect.Item(i)
            btnAdvanced = arrButtonsAdvanced.Item(i)
            AudioRecord.srcInput = i
            ' Any source name starting with "Recording" is shown simply as "Recording".
            ' SelectSourceInputDevice later matches list entries against these label texts.
            If (AudioRecord.srcInputName) Like "Recording*" Then
                lb.Text = "Recording"
            Else
                lb.Text = AudioRecord.srcInputName
            End If
            tbVolume.Enabled = AudioRecord.srcVolumeEnabled
            tbVolume.Value = AudioRecord.srcVolume
            tbBalance.Enabled = AudioRecord.srcVolumeBalanceEnabled
            tbBalance.Value = AudioRecord.srcVolumeBalance
            chSelect.Enabled = AudioRecord.srcSelectEnabled
            chSelect.Checked = AudioRecord.srcSelect

            ' The Advanced button is shown when srcAdvancedCount for this source is zero or more,
            ' and hidden otherwise.
            If AudioRecord.srcAdvancedCount >= 0 Then
                btnAdvanced.Visible = True
            Else
                btnAdvanced.Visible = False
            End If
        Next
        arrLabels.Clear()
        arrTrackBarsVolume.Clear()
        arrTrackBarsBalance.Clear()
        arrCheckBoxsSelect.Clear()
        arrButtonsAdvanced.Clear()
    End Sub

    ''' <summary>
    ''' Re-reads the select state of all eight sources after one checkbox changes, so every checkbox
    ''' shows what the device now reports rather than only the one clicked.
    ''' </summary>
    Private Sub SrcSetSelect()
        Dim arrCheckBoxsSelect As New System.Collections.ArrayList
        Dim chSelect As System.Windows.Forms.CheckBox, Index As Integer, i As Integer
        On Error Resume Next

        arrCheckBoxsSelect.Add(chSelect1)
        arrCheckBoxsSelect.Add(chSelect2)
        arrCheckBoxsSelect.Add(chSelect3)
        arrCheckBoxsSelect.Add(chSelect4)
        arrCheckBoxsSelect.Add(chSelect5)
        arrCheckBoxsSelect.Add(chSelect6)
        arrCheckBoxsSelect.Add(chSelect7)
        arrCheckBoxsSelect.Add(chSelect8)

        Index = AudioRecord.srcInputCount
        If Index > 7 Then Index = 7

        For i = 0 To 7
            chSelect = arrCheckBoxsSelect.Item(i)

            AudioRecord.srcInput = i
            chSelect.Checked = AudioRecord.srcSelect
        Next
        arrCheckBoxsSelect.Clear()
    End Sub

    ''' <summary>
    ''' Both player buffer events refill in the same way, and LoadPlayBuffer ignores them when
    ''' nothing is playing.
    ''' </summary>
    Private Sub AudioPlayer_EndArrayPlay() Handles AudioPlayer.EndArrayPlay
        LoadPlayBuffer() 'load another chunk from the stream
    End Sub

    Private Sub AudioPlayer_RequestOnLoadArray() Handles AudioPlayer.RequestOnLoadArray
        LoadPlayBuffer()
    End Sub

    Private Sub AudioPlayer_Timer(ByVal CurrentSamples As Integer, ByVal LevelLeft As Integer, ByVal LevelRight As Integer) Handles AudioPlayer.Timer
        On Error Resume Next

        Dim newValue As Long 'display what has/is currently being played
        If SliderBusy = False Then
            ' Position example: StartSamples 500000 plus CurrentSamples 100000 in a file of
            ' 2400000 samples gives 600000*1000/2400000 = 250, a quarter of the way along.
            ' Anything past the end is clamped to 1000.
            newValue = (StartSamples + CurrentSamples) * 1000 / (AudioFile.nSamples) ' update slider
            If newValue > 1000 Then newValue = 1000
            NCTSliderB1.Value = newValue
        End If
        ' The time display uses the same absolute sample, so a resumed or seeked playback shows
        ' the time within the whole file.
        AxNCTTimeDisplay1.SetTime(AudioPlayer.SamplesToSec(StartSamples + CurrentSamples))

        Dim ar As System.Array

        ' A window of WindowArraySize*2 values feeds both displays, but only when it holds more
        ' than one element.
        ar = AudioPlayer.GetCurrentArray(AxAudioVisualization21.WindowArraySize * 2)
        If UBound(ar) > 0 Then
            AxAudioVisualization21.SendArray(ar)
            AudioDisplayStereo.SendArray(ar)
        End If

    End Sub

    Private Sub AudioPlayer_EndPlay() Handles AudioPlayer.EndPlay
        ' EndPlay fires when the player has finished, and StopPlay then resets everything as if
        ' the user had pressed stop.
        StopPlay()
    End Sub

    Private Sub AudioRecord_EndArrayRecord(ByVal nArray As Integer) Handles AudioRecord.EndArrayRecord
        On Error Resume Next
        ' Each completed record buffer is received, passed through the equalizer when
        ' chkUseEqualizer is checked, and appended to the file. While paused it returns without
        ' reading, and StopRecord's drain loop collects anything still waiting.
        If flgPause = True Then Exit Sub

        Dim ar As System.Array
        ar = AudioRecord.ReceiveArray
        If chkUseEqualizer.Checked = True Then ar = GetEqualizerArray(ar)
        AudioFile.WriteFile(ar) ' write data from record to file (current buffer)
    End Sub

    Private Sub AudioRecord_Timer(ByVal CurrentSamples As Integer, ByVal LevelLeft As Integer, ByVal LevelRight As Integer) Handles AudioRecord.Timer
        On Error Resume Next

        ' Level example: left 30 and right 70 become -10 and 30. Because one is below zero, no
        ' array is fetched, arr stays unassigned, and both displays are sent that empty value,
        ' which clears them for quiet input. Levels of 40 or more on both sides fetch
        ' WindowArraySize*2 values.
        LevelLeft = LevelLeft - 40 ' make the bar display smaller
        LevelRight = LevelRight - 40

        ' curSamples is kept for StartRecord's resume branch, and the time is shown from
        ' curSamples + StartSamples.
        curSamples = CurrentSamples

        Dim sec As Long
        sec = AudioRecord.SamplesToSec(curSamples + StartSamples)
        AxNCTTimeDisplay1.SetTime(sec)

        Dim arr As System.Array
        If (LevelRight < 0) Or (LevelLeft < 0) Then
        Else
            arr = AudioRecord.GetCurrentArray(AxAudioVisualization21.WindowArraySize * 2)
        End If

        AudioDisplayStereo.SendArray(arr)
        AxAudioVisualization21.SendArray(arr)

    End Sub

    Private Sub AudioRecord_GainChange(ByVal newVolume As Integer) Handles AudioRecord.GainChange
        ' A gain change reported by the recorder is mirrored on the play button's volume
        ' indicator.
        NCTPlayButtonB1.ChangeVolume(newVolume)
    End Sub

    Private Sub btnOpenFile_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        On Error Resume Next ' let user browse for the folder to save to
        ' LastFolderLocation is cleared before the browse dialog, so a value still empty
        ' afterwards means no folder was chosen. A chosen folder gets a trailing backslash if it
        ' lacks one, because every path appends a file name directly.
        LastFolderLocation = ""
        Dim frmTemp As New frmBrowse
        frmTemp.ShowDialog()

        If LastFolderLocation <> "" Then
            If LastFolderLocation Like "*\" Then
                txtFileName.Text = LastFolderLocation
            Else
                txtFileName.Text = LastFolderLocation & "\"
            End If

            ' With a folder set, the play button's buttons are enabled again. StartRecord sets
            ' them to 126 when it finds no folder.
            NCTPlayButtonB1.EnableButtons = 127
        End If
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The Static flag makes the skin colours get copied into the controls only on the first
        ' activation. The height is adjusted on every activation.
        Static gotBkColor As Boolean = False
        On Error Resume Next ' when the form has focus set the back colour of the controls

        If gotBkColor = False Then
            NCTSliderB1.CtlBackColor = Me.BackColor
            Equalizer.CtlBackColor = Me.BackColor
            Equalizer.SliderColor = Me.BackColor
            Equalizer.Slider2BackColor = Me.BackColor
            AxNCTTimeDisplay1.DisplayColor = Me.BackColor
            Bar1.Appearance.BackColor = Me.BackColor
            Bar2.Appearance.BackColor = Me.BackColor
            barDockControlBottom.Appearance.BackColor = Me.BackColor
            Bar1.Appearance.BackColor = Me.BackColor
            Bar2.Appearance.BackColor = Me.BackColor
            Bar3.Appearance.BackColor = Me.BackColor
            gotBkColor = True
        End If

        AdjustFormHeight()
    End Sub

    Private Sub AdjustFormHeight()
        On Error Resume Next
        ' Sets a fixed window height for each named skin read from CurrentSkin. Any other name,
        ' including the "NoSkin" default, leaves the height unchanged.
        Select Case CStr(GetRegistrySetting("MinoTix", "Settings", "CurrentSkin", "NoSkin"))
            'Adjust height so program looks best in the current theme
            Case "MacOS"
                Me.Height = 613
            Case "Longhorn"
                Me.Height = 629
            Case "Calmness"
                Me.Height = 628
            Case "DiamondBlue"
                Me.Height = 622
            Case "OrangeGlass"
                Me.Height = 623
            Case "MidSummer"
                Me.Height = 628
            Case "MP10"
                Me.Height = 630
            Case "MSN"
                Me.Height = 638
            Case "OneBlue"
                Me.Height = 618
            Case "Page"
                Me.Height = 615
            Case "RealOne"
                Me.Height = 620
            Case "XPOrange"
                Me.Height = 619
        End Select
    End Sub

    Private Sub BarButtonItem11_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        ' SaveFormState runs first because End terminates the program at once, without raising the
        ' form's Closing event where the state is otherwise saved.
        SaveFormState()

        On Error Resume Next
        End ' close the program
    End Sub

    ''' <summary>
    ''' Every skin item follows the same steps: apply the skin, uncheck all skin items, check this
    ''' one, copy the new back colour into the non-skinned controls, and save the item's Tag as
    ''' CurrentSkin. Item 12 applies the engine's main built-in skin, and items 13 and 16 to 25
    ''' apply additional built-in skins by index 0 to 10.
    ''' </summary>
    Private Sub BarButtonItem12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        On Error Resume Next
        ResetMenuCheckBoxes()
        BarButtonItem12.Down = True
        SkinEngine1.ApplyMainBuiltInSkin()
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem12.Tag))
    End Sub

    Private Sub BarButtonItem13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(0)
        ResetMenuCheckBoxes()
        BarButtonItem13.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem13.Tag))
    End Sub

    Private Sub BarButtonItem10_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        On Error Resume Next
        Dim frmAbout As New frmAboutUs
        frmAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' The engine is activated before Me.BackColor is read, so the controls pick up the back colour
    ''' of the skin just applied.
    ''' </summary>
    Private Sub SetControlBackColor()
        On Error Resume Next
        SkinEngine1.Active = True 'Set the active property to true, so that the controls will apply the currently selected skin correctly.
        NCTSliderB1.CtlBackColor = Me.BackColor
        Equalizer.CtlBackColor = Me.BackColor
        Equalizer.SliderColor = Me.BackColor
        Equalizer.Slider2BackColor = Me.BackColor
        AxNCTTimeDisplay1.DisplayColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        barDockControlBottom.Appearance.BackColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        Bar3.Appearance.BackColor = Me.BackColor
    End Sub

    Private Sub BarButtonItem16_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem16.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(1)
        ResetMenuCheckBoxes()
        BarButtonItem16.Down = True
        SetControlBackColor()
        SaveCurrentSkin(BarButtonItem16.Tag)
    End Sub

    Private Sub BarButtonItem17_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(2)
        ResetMenuCheckBoxes()
        BarButtonItem17.Down = True
        SetControlBackColor()
        SaveCurrentSkin(BarButtonItem17.Tag)
    End Sub

    Private Sub BarButtonItem18_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem18.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(3)
        ResetMenuCheckBoxes()
        BarButtonItem18.Down = True
        SetControlBackColor()
        SaveCurrentSkin(BarButtonItem18.Tag)
    End Sub

    Private Sub BarButtonItem19_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(4)
        ResetMenuCheckBoxes()
        BarButtonItem19.Down = True
        SetControlBackColor()
        SaveCurrentSkin(BarButtonItem19.Tag)
    End Sub

    Private Sub BarButtonItem20_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(5)
        ResetMenuCheckBoxes()
        BarButtonItem20.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem20.Tag))
    End Sub

    Private Sub BarButtonItem25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(6)
        ResetMenuCheckBoxes()
        BarButtonItem25.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem25.Tag))
    End Sub

    Private Sub BarButtonItem21_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(7)
        ResetMenuCheckBoxes()
        BarButtonItem21.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem21.Tag))
    End Sub

    Private Sub BarButtonItem22_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(8)
        ResetMenuCheckBoxes()
        BarButtonItem22.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem22.Tag))
    End Sub

    Private Sub BarButtonItem23_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(9)
        ResetMenuCheckBoxes()
        BarButtonItem23.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem23.Tag))
    End Sub

    Private Sub BarButtonItem24_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(10)
        ResetMenuCheckBoxes()
        BarButtonItem24.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem24.Tag))
    End Sub

    ''' <summary>
    ''' Turns skinning off and recolours the controls from the form's own back colour. LoadSavedSkin
    ''' falls back to this handler for any name it does not recognise.
    ''' </summary>
    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        On Error Resume Next
        ResetMenuCheckBoxes()
        SkinEngine1.Active = False
        NCTSliderB1.CtlBackColor = Me.BackColor
        Equalizer.CtlBackColor = Me.BackColor
        Equalizer.SliderColor = Me.BackColor
        Equalizer.Slider2BackColor = Me.BackColor

        AxNCTTimeDisplay1.DisplayColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        barDockControlBottom.Appearance.BackColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        BarButtonItem14.Down = True
        SaveCurrentSkin(CStr(BarButtonItem14.Tag))
    End Sub

    ''' <summary>
    ''' Clears the pressed state of all 13 skin menu items, so only the item pressed next appears
    ''' checked.
    ''' </summary>
    Private Sub ResetMenuCheckBoxes()
        On Error Resume Next
        BarButtonItem12.Down = False
        BarButtonItem13.Down = False
        BarButtonItem14.Down = False
        BarButtonItem16.Down = False
        BarButtonItem17.Down = False
        BarButtonItem18.Down = False
        BarButtonItem19.Down = False
        BarButtonItem20.Down = False
        BarButtonItem21.Down = False
        BarButtonItem22.Down = False
        BarButtonItem23.Down = False
        BarButtonItem24.Down = False
        BarButtonItem25.Down = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next

        ' Changing the input device reloads the eight source rows with flgCombo raised. It then
        ' rebuilds the source list from the rows now enabled. SetupControls raises flgCombo to
        ' skip this handler when it sets the index itself.
        If flgCombo Then Exit Sub
        AudioRecord.devInput = CShort(ComboBox1.SelectedIndex)
        flgCombo = True
        SetSrcInput()
        flgCombo = False
        LoadAudioDeviceSources()
    End Sub
    ''' <summary>
    ''' Each volume trackbar addresses its source by zero-based index, so trackbar 6 is source 5. It
    ''' writes its value, then reads it back so the trackbar shows the value the device accepted.
    ''' The balance handlers below follow the same write-then-read pattern.
    ''' </summary>
    Private Sub tbVolume6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume6.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 5
        AudioRecord.srcVolume = tbVolume6.Value
        tbVolume6.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume1.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 0
        AudioRecord.srcVolume = tbVolume1.Value
        tbVolume1.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume7.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 6
        AudioRecord.srcVolume = tbVolume7.Value
        tbVolume7.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume3.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 2
        AudioRecord.srcVolume = tbVolume3.Value
        tbVolume3.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume4.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 3
        AudioRecord.srcVolume = tbVolume4.Value
        tbVolume4.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume8.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 7
        AudioRecord.srcVolume = tbVolume8.Value
        tbVolume8.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume5.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 4
        AudioRecord.srcVolume = tbVolume5.Value
        tbVolume5.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbVolume2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume2.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 1
        AudioRecord.srcVolume = tbVolume2.Value
        tbVolume2.Value = AudioRecord.srcVolume
    End Sub

    Private Sub tbBalance2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance2.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 1
        ' Balance values are narrowed to Short before being written to srcVolumeBalance.
        AudioRecord.srcVolumeBalance = CShort(tbBalance2.Value)
        tbBalance2.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance1.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 0
        AudioRecord.srcVolumeBalance = CShort(tbBalance1.Value)
        tbBalance1.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance8.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 7
        AudioRecord.srcVolumeBalance = CShort(tbBalance8.Value)
        tbBalance8.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance6.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 5
        AudioRecord.srcVolumeBalance = CShort(tbBalance6.Value)
        tbBalance6.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance4.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 3
        AudioRecord.srcVolumeBalance = CShort(tbBalance4.Value)
        tbBalance4.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance5.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 4
        AudioRecord.srcVolumeBalance = CShort(tbBalance5.Value)
        tbBalance5.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance3.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 2
        AudioRecord.srcVolumeBalance = CShort(tbBalance3.Value)
        tbBalance3.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance7.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 6
        AudioRecord.srcVolumeBalance = CShort(tbBalance7.Value)
        tbBalance7.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub chSelect3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect3.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        ' The currently addressed source is saved and restored around the change, so code that
        ' reads AudioRecord's source properties afterwards still sees the source it chose.
        ' SrcSetSelect refreshes every checkbox in between. SelectSourceInputDevice also calls
        ' these handlers directly with Nothing to apply a choice made in the list.
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 2
        AudioRecord.srcSelect = chSelect3.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)
    End Sub

    Private Sub chSelect8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect8.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 7
        AudioRecord.srcSelect = chSelect8.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect7.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 6
        AudioRecord.srcSelect = chSelect7.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect4.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 3
        AudioRecord.srcSelect = chSelect4.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect1.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 0
        AudioRecord.srcSelect = chSelect1.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect6.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 5
        AudioRecord.srcSelect = chSelect6.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect5.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 4
        AudioRecord.srcSelect = chSelect5.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect2.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 1
        AudioRecord.srcSelect = chSelect2.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub btnAdvanced2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced2.Click
        On Error Resume Next
        ' Each Advanced button selects its own source before opening the shared dialog, so the
        ' dialog works on that row's source.
        AudioRecord.srcInput = 1
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced3.Click
        On Error Resume Next
        AudioRecord.srcInput = 2
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced7.Click
        On Error Resume Next
        AudioRecord.srcInput = 6
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced1.Click
        On Error Resume Next
        AudioRecord.srcInput = 0
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced4.Click
        On Error Resume Next
        AudioRecord.srcInput = 3
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced6.Click
        On Error Resume Next
        AudioRecord.srcInput = 5
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced8.Click
        On Error Resume Next
        AudioRecord.srcInput = 7
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced5.Click
        On Error Resume Next
        AudioRecord.srcInput = 4
        formAdvanced.ShowDialog()
    End Sub

    Private Sub NCTPlayButtonB1_MouseClick(ByVal sender As Object, ByVal e As _INCTPlayButtonB2Events_MouseClickEvent) Handles NCTPlayButtonB1.MouseClickEvent
        On Error Resume Next
        ' Play button codes: 1 play, 2 pause, 3 stop, 4 record, 7 mute. Pause and stop go to
        ' playback when flgPlay is set and to recording otherwise, so the same buttons serve both
        ' kinds of session.
        Select Case e.button
            Case 1
                StartPlay()
            Case 2
                If flgPlay Then
                    PausePlay()
                ElseIf flgRecord Then
                    PauseRecord()
                End If
            Case 3
                If flgPlay Then
                    StopPlay()
                ElseIf flgRecord Then
                    StopRecord()
                End If
            Case 4
                StartRecord()
            Case 7
                ' Mute is applied to output source 1, the same source whose mute state
                ' SetupControls loaded into the button.
                AudioPlayer.srcOutput = 1
                AudioPlayer.srcMute = NCTPlayButtonB1.Mute
        End Select
    End Sub

    Private Sub NCTPlayButtonB1_ChangeVolumeEvent(ByVal sender As Object, ByVal e As _INCTPlayButtonB2Events_ChangeVolumeEvent) Handles NCTPlayButtonB1.ChangeVolumeEvent
        On Error Resume Next
        ' The play button's volume knob drives the output device volume directly.
        AudioPlayer.devVolume = e.volume
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        On Error Resume Next
        Dim f1 As New Register
        f1.ShowDialog()
    End Sub

    Private Sub SaveCurrentSkin(ByVal SkinName As String)
        On Error Resume Next
        ' The name is stored as CurrentSkin, which both LoadSavedSkin and AdjustFormHeight read.
        Call SaveRegistrySetting("MinoTix", "Settings", "CurrentSkin", SkinName)
    End Sub

    Private Sub LoadSavedSkin()
        On Error Resume Next
        Dim SkinName As String
        ' Replays the saved skin by calling the matching menu handler directly, so startup goes
        ' through the same steps as a menu click. Any name not listed, including the default
        ' "NoSkin", goes to the no-skin handler.
        SkinName = CStr(GetRegistrySetting("MinoTix", "Settings", "CurrentSkin", "NoSkin"))
        Select Case SkinName
            Case "MacOS"
                BarButtonItem12_ItemClick("", Nothing)
            Case "Longhorn"
                BarButtonItem13_ItemClick("", Nothing)
            Case "Calmness"
                BarButtonItem16_ItemClick("", Nothing)
            Case "DiamondBlue"
                BarButtonItem17_ItemClick("", Nothing)
            Case "OrangeGlass"
                BarButtonItem18_ItemClick("", Nothing)
            Case "MidSummer"
                BarButtonItem19_ItemClick("", Nothing)
            Case "MP10"
                BarButtonItem20_ItemClick("", Nothing)
            Case "MSN"
                BarButtonItem25_ItemClick("", Nothing)
            Case "OneBlue"
                BarButtonItem21_ItemClick("", Nothing)
            Case "Page"
                BarButtonItem22_ItemClick("", Nothing)
            Case "RealOne"
                BarButtonItem23_ItemClick("", Nothing)
            Case "XPOrange"
                BarButtonItem24_ItemClick("", Nothing)
            Case Else
                BarButtonItem14_ItemClick("", Nothing)
        End Select
    End Sub

    Private Sub rbVTAnalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTAnalog.CheckedChanged
        On Error Resume Next
        ' Each visualisation radio button sets its type and refreshes the form. The Checked
        ' assignments in LoadFormState also raise these handlers.
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeAnalog
        Me.Refresh()
    End Sub

    Private Sub rbVTNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTNormal.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeNormal
        Me.Refresh()
    End Sub

    Private Sub rbVTLinear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTLinear.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeLinear
        Me.Refresh()
    End Sub

    Private Sub rbVTFire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTFire.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeFire
        Me.Refresh()
    End Sub

    Private Sub rbVTGlass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTGlass.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeGlass
        Me.Refresh()
    End Sub

    Private Sub rbVTKrypt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTKrypt.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeKrypt
        Me.Refresh()
    End Sub

    Private Sub LoadAudioDeviceSources()
        On Error Resume Next
        ' Rebuilds the source list from the rows whose select checkbox is enabled, keeping each
        ' row's checked state. SourceVolume ends up holding the volume of the last enabled row,
        ' which need not be the checked one.
        lstSourceInputDevice.Items.Clear()
        If Me.chSelect1.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb1.Text, Me.chSelect1.Checked)
            SourceVolume.Value = tbVolume1.Value
        End If
        If Me.chSelect2.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb2.Text, Me.chSelect2.Checked)
            SourceVolume.Value = tbVolume2.Value
        End If
        If Me.chSelect3.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb3.Text, Me.chSelect3.Checked)
            SourceVolume.Value = tbVolume3.Value
        End If
        If Me.chSelect4.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb4.Text, Me.chSelect4.Checked)
            SourceVolume.Value = tbVolume4.Value
        End If
        If Me.chSelect5.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb5.Text, Me.chSelect5.Checked)
            SourceVolume.Value = tbVolume5.Value
        End If
        If Me.chSelect6.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb6.Text, Me.chSelect6.Checked)
            SourceVolume.Value = tbVolume6.Value
        End If
        If Me.chSelect7.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb7.Text, Me.chSelect7.Checked)
            SourceVolume.Value = tbVolume7.Value
        End If
        If Me.chSelect8.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb8.Text, Me.chSelect8.Checked)
            SourceVolume.Value = tbVolume8.Value
        End If
    End Sub

    Private Sub lstSourceInputDevice_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSourceInputDevice.MouseUp
        ' Makes the source list single-choice. Every item is unchecked, then only the selected one
        ' is checked, and that choice is applied to the device. With no selection SelectedIndex is
        ' -1, the calls throw, and the empty Catch leaves things as they were. LoadFormState calls
        ' this directly to apply the saved source.
        Try
            Dim idx As Short
            For idx = 0 To CShort(lstSourceInputDevice.Items.Count - 1)
                lstSourceInputDevice.SetItemChecked(idx, False)
            Next
            lstSourceInputDevice.SetItemChecked(lstSourceInputDevice.SelectedIndex, True)
            CurrentSoundSourceIndex = CShort(lstSourceInputDevice.SelectedIndex)
            SelectSourceInputDevice(CShort(lstSourceInputDevice.SelectedIndex))
        Catch
        End Try
    End Sub

    Private Sub SelectSourceInputDevice(ByVal ListIndex As Short)
        On Error Resume Next
        ' Clears all eight select checkboxes, then takes the first enabled row whose label equals
        ' the selected list text. That row is checked and applied through its MouseUp handler.
        ' With two rows labelled "Recording", the first one wins. With no match, every box stays
        ' unchecked.
        chSelect1.Checked = False
        chSelect2.Checked = False
        chSelect3.Checked = False
        chSelect4.Checked = False
        chSelect5.Checked = False
        chSelect6.Checked = False
        chSelect7.Checked = False
        chSelect8.Checked = False
        Dim SelDev As String
        SelDev = CStr(lstSourceInputDevice.Items.Item(lstSourceInputDevice.SelectedIndex))
        If SelDev = lb1.Text And chSelect1.Enabled Then
            chSelect1.Checked = True
            chSelect1_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume1.Value

        ElseIf SelDev = lb2.Text And chSelect2.Enabled Then
            chSelect2.Checked = True
            chSelect2_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume2.Value

        ElseIf SelDev = lb3.Text And chSelect3.Enabled Then
            chSelect3.Checked = True
            chSelect3_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume3.Value

        ElseIf SelDev = lb4.Text And chSelect4.Enabled Then
            chSelect4.Checked = True
            chSelect4_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume4.Value

        ElseIf SelDev = lb5.Text And chSelect5.Enabled Then
            chSelect5.Checked = True
            chSelect5_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume5.Value

        ElseIf SelDev = lb6.Text And chSelect6.Enabled Then
            chSelect6.Checked = True
            chSelect6_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume6.Value

        ElseIf SelDev = lb7.Text And chSelect7.Enabled Then
            chSelect7.Checked = True
            chSelect7_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume7.Value

        ElseIf SelDev = lb8.Text And chSelect8.Enabled Then
            chSelect8.Checked = True
            chSelect8_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume8.Value
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BarLargeButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem5.ItemClick
        ' Opens the system volume mixer. sndvol32.exe is tried first, and sndvol.exe only if that
        ' start throws. A failure of both is ignored.
        Dim MixerProcess As System.Diagnostics.Process = New System.Diagnostics.Process()
        Try
            MixerProcess.StartInfo.ErrorDialog = True
            MixerProcess.StartInfo.ErrorDialogParentHandle = Me.Handle
            MixerProcess.StartInfo.UseShellExecute = True
            System.Diagnostics.Process.Start("sndvol32.exe")
        Catch 'If program fails try sndvol.exe.
            Try
                MixerProcess.StartInfo.ErrorDialog = True
                MixerProcess.StartInfo.ErrorDialogParentHandle = Me.Handle
                MixerProcess.StartInfo.UseShellExecute = True
                System.Diagnostics.Process.Start("sndvol.exe")
            Catch
            End Try
        End Try
    End Sub

    Private Sub SourceVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceVolume.Scroll
        On Error Resume Next
        ' Copies the single volume slider to the trackbar of the first checked row and runs that
        ' row's scroll handler, so the value reaches the device. With no row checked nothing
        ' changes.
        If chSelect1.Checked Then
            tbVolume1.Value = SourceVolume.Value
            tbVolume1_Scroll("", Nothing)
        ElseIf chSelect2.Checked Then
            tbVolume2.Value = SourceVolume.Value
            tbVolume2_Scroll("", Nothing)
        ElseIf chSelect3.Checked Then
            tbVolume3.Value = SourceVolume.Value
            tbVolume3_Scroll("", Nothing)
        ElseIf chSelect4.Checked Then
            tbVolume4.Value = SourceVolume.Value
            tbVolume4_Scroll("", Nothing)
        ElseIf chSelect5.Checked Then
            tbVolume5.Value = SourceVolume.Value
            tbVolume5_Scroll("", Nothing)
        ElseIf chSelect6.Checked Then
            tbVolume6.Value = SourceVolume.Value
            tbVolume6_Scroll("", Nothing)
        ElseIf chSelect7.Checked Then
            tbVolume7.Value = SourceVolume.Value
            tbVolume7_Scroll("", Nothing)
        ElseIf chSelect8.Checked Then
            tbVolume8.Value = SourceVolume.Value
            tbVolume8_Scroll("", Nothing)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub BarLargeButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        On Error Resume Next
        ' Opens a web address through the shell's default handler. The two handlers below do the
        ' same.
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick
        RunHelp()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        RunHelp()
    End Sub
    Private Sub RunHelp()
        On Error Resume Next
        ' Help.chm is looked for in the folder of the executable.
        System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm")
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        On Error Resume Next
        ' Opens the license text file from the program folder with its associated program.
        System.Diagnostics.Process.Start(Application.StartupPath & "\EU License.txt")
    End Sub

    Private Sub LoadFormState()
        On Error Resume Next
        ' Restores the saved state. SoundSource holds a devInput number, which equals the combo
        ' index because SetupControls added the devices in index order. Setting it raises the
        ' combo handler, which rebuilds the source list that the InputDevice index below refers
        ' to.
        ComboBox1.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "SoundSource", 0)
        lstSourceInputDevice.SetItemCheckState(GetRegistrySetting("MinoTix", "Settings", "InputDevice", 0), CheckState.Checked)
        lstSourceInputDevice.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "InputDevice", 0)
        ' Calling the MouseUp handler directly applies the restored list choice to the device,
        ' just as a click would.
        lstSourceInputDevice_MouseUp("", Nothing)
        cboOutputFormat.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "OutputFormat", 0)
        ' The default output folder is SoundFiles under the application base directory.
        Dim sDefPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\"
        txtFileName.Text = GetRegistrySetting("MinoTix", "Settings", "OutputPath", sDefPath)


        ' Visualisation types map as 0 analog, 1 linear, 2 normal, 3 fire, 4 glass, 5 krypt. The
        ' matching radio button is checked, and SaveFormState later stores the numeric type back.
        Dim iType As VisTypeConstants = GetRegistrySetting("MinoTix", "Settings", "VisualDisplayType", VisTypeConstants.VIS_TYPE_NORMAL)
        AxAudioVisualization21.VisType = iType
        Select Case iType
            Case 0
                rbVTAnalog.Checked = True
            Case 1
                rbVTLinear.Checked = True
            Case 2
                rbVTNormal.Checked = True
            Case 3
                rbVTFire.Checked = True
            Case 4
                rbVTGlass.Checked = True
            Case 5
                rbVTKrypt.Checked = True
        End Select

        chkUseEqualizer.Checked = GetRegistrySetting("MinoTix", "Settings", "UseEQualizer", False)
        Equalizer.Band1 = GetRegistrySetting("MinoTix", "Settings", "EqBand1", 0)
        Equalizer.Band2 = GetRegistrySetting("MinoTix", "Settings", "EqBand2", 0)
        Equalizer.Band3 = GetRegistrySetting("MinoTix", "Settings", "EqBand3", 0)
        Equalizer.Band4 = GetRegistrySetting("MinoTix", "Settings", "EqBand4", 0)
        Equalizer.Band5 = GetRegistrySetting("MinoTix", "Settings", "EqBand5", 0)
        Equalizer.Band6 = GetRegistrySetting("MinoTix", "Settings", "EqBand6", 0)
        Equalizer.Band7 = GetRegistrySetting("MinoTix", "Settings", "EqBand7", 0)
        Equalizer.Band8 = GetRegistrySetting("MinoTix", "Settings", "EqBand8", 0)
        Equalizer.Band9 = GetRegistrySetting("MinoTix", "Settings", "EqBand9", 0)
        Equalizer.Band10 = GetRegistrySetting("MinoTix", "Settings", "EqBand10", 0)
        Equalizer.Band11 = GetRegistrySetting("MinoTix", "Settings", "EqBand11", 0)
        Equalizer.Band12 = GetRegistrySetting("MinoTix", "Settings", "EqBand12", 0)

        chNotch.Checked = GetRegistrySetting("MinoTix", "Settings", "Notch", False)
        udFilterNotch.Value = GetRegistrySetting("MinoTix", "Settings", "FilterNotchValue", 50)
        chHighPass.Checked = GetRegistrySetting("MinoTix", "Settings", "HighPass", False)
        udFilterHigh.Value = GetRegistrySetting("MinoTix", "Settings", "FilterHighValue", 100)
        chLowPass.Checked = GetRegistrySetting("MinoTix", "Settings", "LowPass", False)
        udFilterLow.Value = GetRegistrySetting("MinoTix", "Settings", "FilterLowValue", 100)

        chAGCEnabled.Checked = GetRegistrySetting("MinoTix", "Settings", "AGCEnabled", False)
        udAGCLowLevel.Value = GetRegistrySetting("MinoTix", "Settings", "AGCLowLevelValue", 0)
        udAGCHighLevel.Value = GetRegistrySetting("MinoTix", "Settings", "AGCHighLevelValue", 0)
        udAGCAttackTime.Value = GetRegistrySetting("MinoTix", "Settings", "AGCAttackTimeValue", 50)

        ' Setting Checked or Value to what a control already holds raises no change event. The
        ' four handlers are therefore called directly, so the restored filter and AGC values reach
        ' AudioRecord in every case.
        chNotch_CheckedChanged("", Nothing)
        chHighPass_CheckedChanged("", Nothing)
        chLowPass_CheckedChanged("", Nothing)
        chAGCEnabled_CheckedChanged("", Nothing)

        ' Display types map as 0 amplitude, 1 linear, 2 multi, 3 histogram, 4 mono, and linear for
        ' any other value. LoadSettingsForm uses the same table.
        Dim iDisplayType As TypeDisplay = GetRegistrySetting("MinoTix", "Settings", "AudioDisplayType", TypeDisplay.DISPLAY_TYPE_LINEAR)
        Select Case iDisplayType
            Case 1
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_LINEAR
            Case 2
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_MULTI
            Case 3
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_HISTOGRAM
            Case 4
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_MONO
            Case 0
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_AMPLITUDE
            Case Else
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_LINEAR
        End Select

    End Sub
    Private Sub SaveFormState()
        On Error Resume Next
        ' Writes the state that LoadFormState reads, under the same value names. If no list item
        ' is checked, CheckedIndices(0) fails and Resume Next skips only that value. An empty
        ' output folder is saved as the SoundFiles folder under the base directory.
        SaveRegistrySetting("MinoTix", "Settings", "SoundSource", AudioRecord.devInput)
        SaveRegistrySetting("MinoTix", "Settings", "InputDevice", lstSourceInputDevice.CheckedIndices(0))
        SaveRegistrySetting("MinoTix", "Settings", "OutputFormat", cboOutputFormat.SelectedIndex)
        If txtFileName.Text <> "" Then
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", txtFileName.Text)
        Else
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\")
        End If

        Dim iType As VisTypeConstants = AxAudioVisualization21.VisType
        SaveRegistrySetting("MinoTix", "Settings", "VisualDisplayType", Val(iType))

        SaveRegistrySetting("MinoTix", "Settings", "UseEQualizer", chkUseEqualizer.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand1", Equalizer.Band1)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand2", Equalizer.Band2)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand3", Equalizer.Band3)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand4", Equalizer.Band4)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand5", Equalizer.Band5)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand6", Equalizer.Band6)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand7", Equalizer.Band7)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand8", Equalizer.Band8)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand9", Equalizer.Band9)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand10", Equalizer.Band10)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand11", Equalizer.Band11)
        SaveRegistrySetting("MinoTix", "Settings", "EqBand12", Equalizer.Band12)

        SaveRegistrySetting("MinoTix", "Settings", "Notch", chNotch.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "FilterNotchValue", udFilterNotch.Value)
        SaveRegistrySetting("MinoTix", "Settings", "HighPass", chHighPass.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "FilterHighValue", udFilterHigh.Value)
        SaveRegistrySetting("MinoTix", "Settings", "LowPass", chLowPass.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "FilterLowValue", udFilterLow.Value)

        SaveRegistrySetting("MinoTix", "Settings", "AGCEnabled", chAGCEnabled.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "AGCLowLevelValue", udAGCLowLevel.Value)
        SaveRegistrySetting("MinoTix", "Settings", "AGCHighLevelValue", udAGCHighLevel.Value)
        SaveRegistrySetting("MinoTix", "Settings", "AGCAttackTimeValue", udAGCAttackTime.Value)

    End Sub
    Private Sub BarLargeButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        PlaySoundFile()
    End Sub
    Private Sub PlaySoundFile()
        ' Lets the user pick a supported audio file and adds it to lvRecordedFiles with its size,
        ' duration and folder. It then switches to the first tab and selects the last row, so Play
        ' picks it up. The dialog's start folder and filter index are kept in the registry across
        ' runs.
        On Error Resume Next
        Dim FilterIndex As Short
        Dim sStartupPath As String
        Dim lvItem As ListViewItem

        sStartupPath = GetRegistrySetting("MinoTix", "Settings", "PlayFileStartDir", "c:\")

        ' OpenFileDialog's FilterIndex is one-based, so the default 2 selects the MPEG entry of
        ' the filter list.
        FilterIndex = GetRegistrySetting("MinoTix", "Settings", "PlayFileFilterIndex", 2)
        With OpenFileDialog1
            .InitialDirectory = sStartupPath
            .Filter = "Wav files (*.wav)|*.wav|MPEG files (*.mp3;*.mp2;*.mp1;*.mpeg)|*.mp3;*.mp2;*.mp1;*.mpeg|Dialogic ADPCM files (*.vox)|*.vox|Raw files (*.raw;*.pcm;*.gsm;*adpcm)|*.raw;*.pcm;*.gsm;*adpcm| CCUIT G726 files (*.g726)|*.g726|CCUIT G721 files (*.g721)|*.g721|CCUIT G721 files (*.g723)|*.g723|Ogg Vorbis files (*.ogg)|*.ogg|AVI files (*.avi)|*.avi|MPPlus files (*.mpc;*.mp+)|*.mpc;*.mp+|WMA files (*.wma)|*.wma"
            .FilterIndex = FilterIndex
            .Title = "Play Sound File"

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If .FileName.Length = 0 Then Exit Sub

                Dim fi As New System.IO.FileInfo(.FileName)

                lvItem = New ListViewItem
                lvItem.Text = fi.Name
                lvItem.SubItems.Add(GetFileSize(.FileName))
                lvItem.SubItems.Add(GetAudioFileDuraion(.FileName))
                ' The folder is stored with a trailing backslash, matching the rows StopRecord
                ' adds, so StartPlay can append the name directly.
                lvItem.SubItems.Add(fi.Directory.ToString() & "\")
                lvRecordedFiles.Items.Add(lvItem)

                FilterIndex = .FilterIndex

            End If
            sStartupPath = System.IO.Path.GetDirectoryName(.FileName)
        End With

        TabControl1.SelectedIndex = 0
        lvRecordedFiles.Items(Me.lvRecordedFiles.Items.Count - 1).Selected = True


        SaveRegistrySetting("MinoTix", "Settings", "PlayFileStartDir", sStartupPath)
        SaveRegistrySetting("MinoTix", "Settings", "PlayFileFilterIndex", FilterIndex)

    End Sub
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveFormState()
    End Sub
    Private Sub cmdCodecConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCodecConfig.Click
        On Error Resume Next
        Dim iSel As Short

        ' Opens the settings dialog for the format chosen in cboOutputFormat: 0 MP3, 1 MP2, 2 WMA,
        ' 3 Ogg, 4 G721, 5 G723, 6 G726, 7 VOX, 8 raw, 9 PCM, 10 GSM, 11 A-law, 12 u-law, 13
        ' ADPCM. Each dialog gets a reference to this form. Afterwards the selection is restored
        ' and the format reloaded, so AudioFile uses whatever the dialog stored.
        iSel = cboOutputFormat.SelectedIndex

        Select Case iSel
            Case 0
                Dim frmMP3Settings As New frmMP3
                frmMP3Settings.frm = Me
                frmMP3Settings.ShowDialog()
            Case 1
                Dim frmMP2Settings As New frmMP2
                frmMP2Settings.frm = Me
                frmMP2Settings.ShowDialog()
            Case 6
                Dim frmG726Settings As New frmG726
                frmG726Settings.frm = Me
                frmG726Settings.ShowDialog()
            Case 3
                Dim frmOGGSettings As New frmOGG
                frmOGGSettings.frm = Me
                frmOGGSettings.ShowDialog()
            Case 4
                Dim frmG721Settings As New frmG721
                frmG721Settings.frm = Me
                frmG721Settings.ShowDialog()
            Case 9
                Dim frmPCMSettings As New frmPCM
                frmPCMSettings.frm = Me
                frmPCMSettings.ShowDialog()
            Case 5
                Dim frmG723Settings As New frmG723
                frmG723Settings.frm = Me
                frmG723Settings.ShowDialog()
            Case 12
                Dim frmULAWSettings As New frmULaw
                frmULAWSettings.frm = Me
                frmULAWSettings.ShowDialog()
            Case 11
                Dim frmALAWSettings As New frmALaw
                frmALAWSettings.frm = Me
                frmALAWSettings.ShowDialog()
            Case 8
                Dim frmRAWSettings As New frmRaw
                frmRAWSettings.frm = Me
                frmRAWSettings.ShowDialog()
            Case 2
                Dim frmWMASettings As New frmWMA
                frmWMASettings.frm = Me
                frmWMASettings.ShowDialog()
            Case 7
                Dim frmVOXSettings As New frmVOX
                frmVOXSettings.frm = Me
                frmVOXSettings.ShowDialog()
            Case 13
                Dim frmAPDCMSettings As New frmADPCM
                frmAPDCMSettings.frm = Me
                frmAPDCMSettings.ShowDialog()
            Case 10
                Dim frmGSMSettings As New frmGSM
                frmGSMSettings.frm = Me
                frmGSMSettings.ShowDialog()
        End Select
        cboOutputFormat.SelectedIndex = iSel
        LoadSelectedAudioFormat(iSel)
    End Sub
    Private Sub cboOutputFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOutputFormat.SelectedIndexChanged
        On Error Resume Next
        ' The index is kept for GetNewFileName, which picks the file extension from it, and the
        ' format is loaded into AudioFile at once.
        CurrentSoundFormatIndex = cboOutputFormat.SelectedIndex
        LoadSelectedAudioFormat(cboOutputFormat.SelectedIndex)
    End Sub

    Private Sub LoadSelectedAudioFormat(ByVal iIndex As Short)
        On Error Resume Next
        Dim nFreq As FrequencyConstants
        Dim nBit As BitsPerSampleConstants
        Dim nChannel As ChannelsConstants
        Dim nType As RawTypeCompressConstants
        Dim mnBitrate As BitrateConstants

        ' Reads the chosen format's settings from the registry, configures AudioFile with them and
        ' shows AudioFile.FormatString. Both filter checkboxes are re-enabled first, because only
        ' the MP3 branch may disable them, so switching away from MP3 makes them available again.
        chHighPass.Enabled = True
        chLowPass.Enabled = True

        Select Case iIndex
            Case 0
                LoadMP3Settings()
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 1
                nFreq = GetRegistrySetting("MinoTix", "Settings", "MP2Freq", 44100)
                Dim nBitRate As BitrateConstants
                Dim nMode As ChannelsConstants
                nBitRate = GetRegistrySetting("MinoTix", "Settings", "MP2Bitrate", 128)
                nMode = GetRegistrySetting("MinoTix", "Settings", "MP2Channels", 2)
                AudioFile.SetFormatMP2(nFreq, nBitRate, nMode)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 2
                Dim nProfile As Short
                nProfile = GetRegistrySetting("MinoTix", "Settings", "WMAProfileType", 28)
                AudioFile.WmaFormatEnabled = True
                AudioFile.SetFormatWMA(nProfile)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 3
                Dim nMinBitrate As BitrateConstants
                Dim nMaxBitrate As BitrateConstants
                Dim bVBREnabled As Boolean
                Dim iQuality As Short
                Dim bQualityEnabled As Boolean

                nFreq = GetRegistrySetting("MinoTix", "Settings", "OggFreq", 44100)
                mnBitrate = GetRegistrySetting("MinoTix", "Settings", "OggBitrate", 128)
                nMinBitrate = GetRegistrySetting("MinoTix", "Settings", "OggMinBitrate", 128)
                nMaxBitrate = GetRegistrySetting("MinoTix", "Settings", "OggMaxBitrate", 128)
                bVBREnabled = GetRegistrySetting("MinoTix", "Settings", "OggVbrEnabled", False)
                iQuality = GetRegistrySetting("MinoTix", "Settings", "OggQuality", 300)
                bQualityEnabled = GetRegistrySetting("MinoTix", "Settings", "OggQualityEnabled", False)

                ' Ogg modes: when VBR is on, the min and max bitrates are used whether or not
                ' quality mode is set. With VBR off, quality mode uses iQuality, and with both off
                ' a fixed bitrate is used. Unused bitrates are passed as OGG_IGNORE, the quality
                ' is -1 outside quality mode, and the channel count is always 2.
                If Not bQualityEnabled Then
                    If bVBREnabled Then
                        AudioFile.SetFormatOggVorbis(nFreq, 2, BitrateConstants.OGG_IGNORE, nMinBitrate, nMaxBitrate, -1)
                    Else
                        AudioFile.SetFormatOggVorbis(nFreq, 2, mnBitrate, BitrateConstants.OGG_IGNORE, BitrateConstants.OGG_IGNORE, -1)
                    End If
                Else
                    If bVBREnabled Then
                        AudioFile.SetFormatOggVorbis(nFreq, 2, BitrateConstants.OGG_IGNORE, nMinBitrate, nMaxBitrate, -1)
                    Else
                        AudioFile.SetFormatOggVorbis(nFreq, 2, BitrateConstants.OGG_IGNORE, BitrateConstants.OGG_IGNORE, BitrateConstants.OGG_IGNORE, iQuality)
                    End If
                End If


                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 4
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G721Freq", 44100)
                AudioFile.SetFormatG721(nFreq)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 5
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G723Freq", 8000)
                nBit = GetRegistrySetting("MinoTix", "Settings", "G723Bits", 3)
                AudioFile.SetFormatG723(nFreq, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 6
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G726Freq", 8000)
                nBit = GetRegistrySetting("MinoTix", "Settings", "G726Bits", 3)
                AudioFile.SetFormatG726(nFreq, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 7
                nFreq = GetRegistrySetting("MinoTix", "Settings", "VOXFreq", 8000)
                AudioFile.SetFormatVOX(nFreq)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 8
                nFreq = GetRegistrySetting("MinoTix", "Settings", "RAWFreq", 8000)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "RAWChannels", 2)
                nType = GetRegistrySetting("MinoTix", "Settings", "RAWType", 2)
                nBit = GetRegistrySetting("MinoTix", "Settings", "RAWBits", 16)
                AudioFile.SetFormatRAW(nType, nFreq, nChannel, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 9
                nFreq = GetRegistrySetting("MinoTix", "Settings", "PCMFreq", 44100)
                nBit = GetRegistrySetting("MinoTix", "Settings", "PCMBits", 16)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "PCMChannels", 2)
                AudioFile.SetFormatPCM(nFreq, nChannel, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 10
                nFreq = GetRegistrySetting("MinoTix", "Settings", "GSMFreq", 8000)
                AudioFile.SetFormatGSM(nFreq)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 11
                nFreq = GetRegistrySetting("MinoTix", "Settings", "ALAWFreq", 8000)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "ALAWChannels", 1)

                AudioFile.SetFormatALAW(nFreq, nChannel)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 12
                nFreq = GetRegistrySetting("MinoTix", "Settings", "ULAWFreq", 8000)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "ULAWChannels", 1)
                AudioFile.SetFormatULAW(nFreq, nChannel)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 13
                nFreq = GetRegistrySetting("MinoTix", "Settings", "ADPCMFreq", 44100)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "ADPCMChannels", 2)
                AudioFile.SetFormatADPCM(nFreq, nChannel)
                txtSelOutputFormat.Text = AudioFile.FormatString
        End Select
    End Sub

    Private Sub DisableControls()
        On Error Resume Next
        ' DisableControls and EnableControls are a pair. Controls are disabled when playback or
        ' recording starts, and enabled again by StopPlay, StopRecord and StartPlay's error path.
        cboOutputFormat.Enabled = False
        btnOpenFile.Enabled = False
        cmdCodecConfig.Enabled = False
        cmdEditTags.Enabled = False
        cmdRemove.Enabled = False
        BarLargeButtonItem1.Enabled = False
        BarButtonItem4.Enabled = False
        cmdClearList.Enabled = False
    End Sub
    Private Sub EnableControls()
        On Error Resume Next
        cboOutputFormat.Enabled = True
        btnOpenFile.Enabled = True
        cmdCodecConfig.Enabled = True
        cmdEditTags.Enabled = True
        cmdRemove.Enabled = True
        BarLargeButtonItem1.Enabled = True
        BarButtonItem4.Enabled = True
        cmdClearList.Enabled = True
    End Sub

    Private Sub NCTSliderB1_MouseDownEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles NCTSliderB1.MouseDownEvent
        On Error Resume Next
        ' SliderBusy stops timer updates while the user drags. If playback is paused, the session
        ' is closed and its flags cleared, so the next Play starts a fresh session instead of
        ' resuming.
        SliderBusy = True
        If flgPlay = True And flgPause = True Then
            flgPause = False
            flgPlay = False
            AudioFile.CloseFile()
            NCTPlayButtonB1.Stop()

        End If

    End Sub
#Region "SliderIceBlue"
    Private Sub NCTSliderB1_MouseUpEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles NCTSliderB1.MouseUpEvent
        On Error Resume Next

        ' Acts only when the drag began on this slider. The device is restarted, the file is
        ' seeked to the slider position and two chunks are queued, the same priming StartPlay
        ' does.
        If SliderBusy = False Then
            Exit Sub
        End If


        AudioPlayer.RestartDevice()
        ' NCTSliderB1.Value runs 0 to 1000 over the file's length. For example, a value of 250
        ' in a file of 4,000,000 samples seeks to sample 1,000,000. CInt rounds a fractional
        ' result to the nearest sample.
        StartSamples = AudioFile.SeekFile(CInt(NCTSliderB1.Value / 1000 * AudioFile.nSamples), FileSeekConstants.FILE_SEEK_SAMPLES)
        LoadPlayBuffer()
        LoadPlayBuffer()
        SliderBusy = False
    End Sub
#End Region

    Private Function GetNewFileName() As String
        On Error Resume Next

        ' Builds the name from "Recorded Audio " plus the current culture's long date and long
        ' time. Every ':' is replaced by '-' because a colon cannot appear in a Windows file name,
        ' so a time of 14:05:09 becomes 14-05-09. The extension follows CurrentSoundFormatIndex
        ' for indices 0 to 8 and is .wav for all others.
        Dim strText As String = "Recorded Audio "
        Dim sFormat As String
        Dim sText As String

        sText = strText & Now.ToLongDateString & " " & Now.ToLongTimeString
        sText = Replace(sText, ":", "-", 1, Len(sText), vbTextCompare)

        Select Case CurrentSoundFormatIndex
            Case 0
                sFormat = ".mp3"
            Case 1
                sFormat = ".mp2"
            Case 2
                sFormat = ".wma"
            Case 3
                sFormat = ".ogg"
            Case 4
                sFormat = ".g721"
            Case 5
                sFormat = ".g723"
            Case 6
                sFormat = ".g726"
            Case 7
                sFormat = ".vox"
            Case 8
                sFormat = ".raw"
            Case Else
                sFormat = ".wav"
        End Select

        Return sText & sFormat
    End Function


    Private Sub LoadMP3Settings()
        On Error Resume Next

        ' Builds a fresh LAME encoder setup from the MP3 registry values and hands it to AudioFile
        ' through SetFormatMP3Ex. For frequency and bitrates these values are list indexes, not
        ' raw numbers.
        Dim LameEnc As New NCTAUDIOFILE2Lib.AudioFile2LameEncClass

        Dim FrequencyIndex As Long
        Dim BitrateIndex As Long
        Dim TypeStereo As Short
        Dim encoderQuality As Short
        Dim VbrCodingMethod As Short
        Dim VbrBitrate As Short
        Dim VbrQuality As Short
        Dim WritingVBRHeader As Boolean
        Dim EnforceMinimumBitrate As Boolean
        Dim AbrBitrate As Short
        Dim HighPassFrequency, HighPassWidth As Long
        Dim LowPassFrequency, LowPassWidth As Long

        FrequencyIndex = CLng(GetRegistrySetting("MinoTix", "Settings", "MP3Freq", 6))
        BitrateIndex = CLng(GetRegistrySetting("MinoTix", "Settings", "MP3Bitrate", 128))
        TypeStereo = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3TypeStereo", 1))
        encoderQuality = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3EncoderQuality", 5))
        VbrCodingMethod = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRCodingMethod", 0))
        VbrBitrate = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRBitrate", 192))
        VbrQuality = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRQuality", 8))
        WritingVBRHeader = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3WriteVBRHeader", True))
        EnforceMinimumBitrate = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3StrictlyEnforceMinBitrate", False))
        AbrBitrate = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3ABRBitrate", 128))
        UseHighPassFilter = CBool(GetRegistrySetting("MinoTix", "Settings", "UseHighPassFilter", False))
        HighPassFrequency = CLng(GetRegistrySetting("MinoTix", "Settings", "HighPassFrequency", 30))
        HighPassWidth = CLng(GetRegistrySetting("MinoTix", "Settings", "HighPassWidth", 5))

        UseLowPassFilter = CBool(GetRegistrySetting("MinoTix", "Settings", "UseLowPassFilter", False))
        LowPassFrequency = CLng(GetRegistrySetting("MinoTix", "Settings", "LowPassFrequency", 15160))
        LowPassWidth = CLng(GetRegistrySetting("MinoTix", "Settings", "LowPassWidth", 750))

        '0	8000 Hz Recommended by Lame Project for low end PC's.
        '1	11025 Hz
        '2	16000 Hz
        '3	22050 Hz
        '4	24000 Hz
        '5	32000 Hz
        '6	44100 Hz Recommended by Lame Project for Audio CD.
        '7	48000 Hz Recommended by Lame Project for DVD,Mpeg Audio or Digital Audio.

        Select Case FrequencyIndex

            ' Frequency example: the default index 6 gives 44100 Hz. An index outside 0 to 7
            ' matches no case, and no frequency is set here.
            Case 0
                LameEnc.Frequency = 8000 'Recommended by Lame Project for low end PC's.
            Case 1
                LameEnc.Frequency = 11025
            Case 2
                LameEnc.Frequency = 16000
            Case 3
                LameEnc.Frequency = 22050 'Recommended by Lame Project as a low end Mp3 Sample rate.
            Case 4
                LameEnc.Frequency = 24000
            Case 5
                LameEnc.Frequency = 32000
            Case 6
                LameEnc.Frequency = 44100 'Recommended by Lame project as a mp3 sample rate.
            Case 7
                LameEnc.Frequency = 48000 'Recommended by Lame project as a mp3 sample rate.

        End Select


        ' Bitrate indexes 0 to 14 map to 8 through 320 kbps, so index 9 gives 128. A value outside
        ' that range, such as the default 128, matches no case, and Bitrate is not set here.
        Select Case BitrateIndex

            Case 0
                LameEnc.Bitrate = 8
            Case 1
                LameEnc.Bitrate = 16
            Case 2
                LameEnc.Bitrate = 24
            Case 3
                LameEnc.Bitrate = 32
            Case 4
                LameEnc.Bitrate = 48
            Case 5
                LameEnc.Bitrate = 56
            Case 6
                LameEnc.Bitrate = 64
            Case 7
                LameEnc.Bitrate = 96
            Case 8
                LameEnc.Bitrate = 112
            Case 9
                LameEnc.Bitrate = 128 'Recommended as an mp3 standard by Lame Project "CBR"
            Case 10
                LameEnc.Bitrate = 160
            Case 11
                LameEnc.Bitrate = 192 'Recommended as an mp3 bitrate by Lame Project "VBR"
            Case 12
                LameEnc.Bitrate = 224
            Case 13
                LameEnc.Bitrate = 256
            Case 14
                LameEnc.Bitrate = 320

        End Select

        ' A TypeStereo of 0 means mono. Any other value means two channels and is passed on as the
        ' stereo type.
        If TypeStereo = 0 Then
            LameEnc.Channels = 1
        Else
            LameEnc.Channels = 2
            LameEnc.TypeStereo = TypeStereo
        End If

        LameEnc.EncoderQuality = encoderQuality


        ' The encoder filters and the recorder's filters exclude each other. When an MP3 high or
        ' low pass is on, the matching recorder checkbox is unchecked and disabled. When it is
        ' off, the encoder frequency is -1 and the checkbox is available again.
        If UseHighPassFilter = False Then
            chHighPass.Enabled = True
            LameEnc.HighPassFrequency = -1
            LameEnc.HighPassWidth = 0
        Else
            chHighPass.Enabled = False
            chHighPass.Checked = False
            LameEnc.HighPassFrequency = CInt(HighPassFrequency)
            LameEnc.HighPassWidth = CInt(HighPassWidth)
        End If

        If UseLowPassFilter = False Then
            chLowPass.Enabled = True
            LameEnc.LowPassFrequency = -1
            LameEnc.LowPassWidth = 0
        Else
            chLowPass.Enabled = False
            chLowPass.Checked = False
            LameEnc.LowPassFrequency = CInt(LowPassFrequency)
            LameEnc.LowPassWidth = CInt(LowPassWidth)
        End If

        '0	Constant Bitrates(CBR).
        '1	Average Bitrate(ABR).
        '2	Variable Bitrates(VBR2) Best Quality VBR.
        '3	Variable Bitrates(VBR1) New VBR.
        '4	Variable Bitrates(VBR mtrh) Old VBR.

        If VbrCodingMethod - 1 = 2 Then
            ' Stored method values are lowered by one before reaching the encoder, except that a
            ' stored 3 becomes 4. Stored 1 gives 0, 2 gives 1, 3 gives 4, 4 gives 3, and the
            ' default 0 gives -1.
            LameEnc.VbrCodingMethod = 4
        Else
            LameEnc.VbrCodingMethod = VbrCodingMethod - 1
        End If


        LameEnc.WritingVBRHeader = WritingVBRHeader
        LameEnc.StrictlyEnforceMinBitrate = EnforceMinimumBitrate
        'Minimum Bitrate "CBR"
        'Recommmendation by LameProject.
        LameEnc.VbrQuality = VbrQuality
        LameEnc.AbrBitrate = AbrBitrate 'ZALDEFEN Recommended for average or average bitrate "ABR"
        LameEnc.ErrorProtection = False

        'Doesn't apply to VBR1,VBR2, or old VBR 
        LameEnc.StrictISOCompliance = False
        LameEnc.BlockTypeControl = False


        LameEnc.ShortBlocks = False
        LameEnc.BitReservoir = False

        ' VbrBitrate uses the same index table as Bitrate. Its default of 192 lies outside 0 to 14
        ' and sets nothing.
        Select Case VbrBitrate

            Case 0
                LameEnc.VbrBitrate = 8
            Case 1
                LameEnc.VbrBitrate = 16
            Case 2
                LameEnc.VbrBitrate = 24
            Case 3
                LameEnc.VbrBitrate = 32
            Case 4
                LameEnc.VbrBitrate = 48
            Case 5
                LameEnc.VbrBitrate = 56
            Case 6
                LameEnc.VbrBitrate = 64
            Case 7
                LameEnc.VbrBitrate = 96
            Case 8
                LameEnc.VbrBitrate = 112
            Case 9
                LameEnc.VbrBitrate = 128
            Case 10
                LameEnc.VbrBitrate = 160
            Case 11
                LameEnc.VbrBitrate = 192
            Case 12
                LameEnc.VbrBitrate = 224
            Case 13
                LameEnc.VbrBitrate = 256
            Case 14
                LameEnc.VbrBitrate = 320

        End Select

        ' The encoder settings reach AudioFile only through this call, after every property above
        ' has been set.
        AudioFile.SetFormatMP3Ex(LameEnc)

    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        LoadSettingsForm()
    End Sub
    Private Sub LoadSettingsForm()
        On Error Resume Next

        Dim InfoDisplay As NCTAUDIODISPLAY2Lib.TypeDisplay

        ' Saves the current format index before opening the settings dialog, so the dialog starts
        ' from it. Afterwards it reloads everything the dialog may have changed: the format index,
        ' output folder, AudioFile format, display type and whether scheduling is on.
        Call SaveRegistrySetting("MinoTix", "Settings", "OutputFormat", cboOutputFormat.SelectedIndex)

        Dim ft As New frmSettings
        ft.frm = Me
        ft.ShowDialog()

        cboOutputFormat.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "OutputFormat", 0)

        Dim Pathway As String = System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\"

        txtFileName.Text = GetRegistrySetting("MinoTix", "Settings", "OutputPath", Pathway)

        LoadSelectedAudioFormat(CShort(cboOutputFormat.SelectedIndex))

        InfoDisplay = GetRegistrySetting("MinoTix", "Settings", "AudioDisplayType", TypeDisplay.DISPLAY_TYPE_LINEAR)

        Select Case InfoDisplay

            Case 1
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_LINEAR

            Case 2
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_MULTI

            Case 3
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_HISTOGRAM

            Case 4
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_MONO

            Case 0
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_AMPLITUDE

            Case Else
                AudioDisplayStereo.TypeDisplay = TypeDisplay.DISPLAY_TYPE_LINEAR

        End Select

        ' With scheduling on, tasks are re-read from tasks.txt. Turning it off only stops
        ' ScheduleTimer and leaves the loaded Tasks in place.
        If GetRegistrySetting("MinoTix", "Settings", "ScheduleEnabled", False) = True Then
            LoadScheduledTasks()
            ScheduleTimer.Enabled = True
        Else : ScheduleTimer.Enabled = False
        End If

    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        LoadSettingsForm()
    End Sub

    Private Sub BarButtonItem27_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem27.ItemClick

        Dim objAppForm As New Process

        Try

            With objAppForm

                .StartInfo.ErrorDialog = True
                .StartInfo.ErrorDialogParentHandle = Me.Handle
                .StartInfo.UseShellExecute = True

                Process.Start("sndvol32.exe")

            End With

            ' Returning after a successful first start keeps sndvol.exe from opening as well.
            Exit Sub

        Catch
        End Try

        Try

            With objAppForm

                .StartInfo.ErrorDialog = True
                .StartInfo.ErrorDialogParentHandle = Me.Handle
                .StartInfo.UseShellExecute = True

                Process.Start("sndvol.exe")

            End With

        Catch
        End Try

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        RemoveRecordedFiles()
    End Sub
    Private Sub RemoveRecordedFiles()
        Try

            ' Removes the selected rows, walking from the last index down, so removing a row never
            ' shifts a row still to be visited. Only list rows are removed, and the files on disk
            ' stay.
            If lvRecordedFiles.Items.Count = 0 Then Exit Sub

            If lvRecordedFiles.SelectedIndices.Count = 0 Then
                MsgBox("Please select an item audio file to remove from the list!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            For i As Short = CShort((lvRecordedFiles.Items.Count - 1)) To 0 Step -1

                If lvRecordedFiles.Items(i).Selected = True Then

                    Call lvRecordedFiles.Items.Item(i).Remove()

                End If

            Next

        Catch
        End Try

    End Sub

    Private Sub cmdEditTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditTags.Click

        ' Opens the tag editor on the first selected row's file, rebuilt from the folder column
        ' and the row text. An empty list does nothing, and a list without a selection shows a
        ' message.
        If lvRecordedFiles.Items.Count = 0 Then Exit Sub

        If lvRecordedFiles.SelectedIndices.Count = 0 Then
            MsgBox("Please select an item audio file to edit from the list!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim ft As New frmEditAudioFileInfo
        ' The editor's information object is registered before the file is loaded into it.
        ft.AudioInformation.Register("Jane Example", "YOUR-LICENSE-KEY")
        ft.LoadAudioFile(Me.lvRecordedFiles.SelectedItems.Item(0).SubItems(3).Text & Me.lvRecordedFiles.SelectedItems.Item(0).Text)
        ft.ShowDialog()

    End Sub

    Private Sub BarButtonItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        Dim ft As New frmEditAudioFileInfo
        ft.ShowDialog()
    End Sub

    Private Sub LoadEQSettings()

        On Error Resume Next

        ' Copies the 12 band values into dbGain in order, Band1 to index 0 through Band12 to index
        ' 11, matching tmFreq. This runs at every StartRecord, so band moves during a running
        ' recording apply only from the next start or resume.
        dbGain.SetValue(Equalizer.Band1, 0)
        dbGain.SetValue(Equalizer.Band2, 1)
        dbGain.SetValue(Equalizer.Band3, 2)
        dbGain.SetValue(Equalizer.Band4, 3)
        dbGain.SetValue(Equalizer.Band5, 4)
        dbGain.SetValue(Equalizer.Band6, 5)
        dbGain.SetValue(Equalizer.Band7, 6)
        dbGain.SetValue(Equalizer.Band8, 7)
        dbGain.SetValue(Equalizer.Band9, 8)
        dbGain.SetValue(Equalizer.Band10, 9)
        dbGain.SetValue(Equalizer.Band11, 10)
        dbGain.SetValue(Equalizer.Band12, 11)


    End Sub
    Private Function GetEqualizerArray(ByVal WAV As Array) As Array
        Try


            ' Splits a buffer into left and right channels, equalizes each with dbGain at the
            ' tmFreq frequencies, and joins them again. A mono buffer returns only the left
            ' channel, giving the caller a mono buffer back. Any exception yields Nothing, which
            ' the callers pass on to AudioFile.WriteFile.
            Dim sgLeft As Array
            Dim sgRight As Array

            ' A local copy of tmFreq is passed to the transform on each call, leaving the field
            ' itself untouched.
            Dim tmFreq As Array = Array.CreateInstance(GetType(Single), 12)

            Call Array.Copy(Me.tmFreq, tmFreq, 12)

            ' The transform takes its frequency from the output file, so the equalizer works at
            ' the rate being recorded.
            AudioTransform.ArrayFrequency = AudioFile.ArrayFrequency

            ' Mono input is doubled to stereo so that both channels go through the same split and
            ' equalize path; a mono file takes back one channel.
            If AudioFile.nChannels = 1 Then
                AudioTransform.ArrayChannels = 1
                WAV = AudioTransform.MakeStereoFromMono(WAV)
            Else
                AudioTransform.ArrayChannels = 2
            End If

            sgLeft = AudioTransform.GetLeftStereoChannel(WAV)
            sgRight = AudioTransform.GetRightStereoChannel(WAV)

            Call AudioTransform.Equalizer(sgLeft, dbGain, tmFreq)
            Call AudioTransform.Equalizer(sgRight, dbGain, tmFreq)
            If AudioFile.nChannels = 1 Then Return sgLeft

            Return AudioTransform.MakeStereoFromArrays(sgLeft, sgRight)

        Catch ex As Exception
        End Try

        Return Nothing

    End Function

    Private Sub chNotch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chNotch.CheckedChanged, udFilterNotch.ValueChanged
        On Error Resume Next
        ' Each filter handler is bound to both its checkbox and its value box, so a change to
        ' either re-applies the enabled state and the frequency. The value box can be edited only
        ' while the filter is on.
        AudioRecord.NotchFilterEnabled = chNotch.Checked
        udFilterNotch.Enabled = chNotch.Checked
        AudioRecord.NotchFilterFrequency = Val(udFilterNotch.Value)
    End Sub

    Private Sub chHighPass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chHighPass.CheckedChanged, udFilterHigh.ValueChanged
        On Error Resume Next
        AudioRecord.HighPassFilterEnabled = chHighPass.Checked
        udFilterHigh.Enabled = chHighPass.Checked
        AudioRecord.HighPassFilterFrequency = Val(udFilterHigh.Value)
    End Sub

    Private Sub chLowPass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chLowPass.CheckedChanged, udFilterLow.ValueChanged
        On Error Resume Next

        AudioRecord.LowPassFilterEnabled = chLowPass.Checked
        udFilterLow.Enabled = chLowPass.Checked
        AudioRecord.LowPassFilterFrequency = Val(udFilterLow.Value)

    End Sub

    Private Sub chAGCEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAGCEnabled.CheckedChanged, udAGCHighLevel.ValueChanged, udAGCLowLevel.ValueChanged, udAGCAttackTime.ValueChanged
        On Error Resume Next
        ' Same pattern for AGC: the checkbox and all three value boxes share this handler, and
        ' every change re-applies all four settings.
        AudioRecord.AGCEnabled = chAGCEnabled.Checked
        udAGCHighLevel.Enabled = chAGCEnabled.Checked
        udAGCLowLevel.Enabled = chAGCEnabled.Checked
        udAGCAttackTime.Enabled = chAGCEnabled.Checked
        AudioRecord.AGCHighLevel = Val(udAGCHighLevel.Value)
        AudioRecord.AGCLowLevel = Val(udAGCLowLevel.Value)
        AudioRecord.AGCAttackTime = Val(udAGCAttackTime.Value)
    End Sub

    Private Sub cmdResetEQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetEQ.Click
        On Error Resume Next

        ' All 12 bands go back to 0. Recordings pick up the change at the next StartRecord through
        ' LoadEQSettings.
        Equalizer.Band1 = 0
        Equalizer.Band2 = 0
        Equalizer.Band3 = 0
        Equalizer.Band4 = 0
        Equalizer.Band5 = 0
        Equalizer.Band6 = 0
        Equalizer.Band7 = 0
        Equalizer.Band8 = 0
        Equalizer.Band9 = 0
        Equalizer.Band10 = 0
        Equalizer.Band11 = 0
        Equalizer.Band12 = 0

    End Sub

    Private Sub Equalizer_ValueChange(ByVal sender As System.Object, ByVal e As AxCalvoLio._INCTEqualizer2Events_ValueChangeEvent) Handles Equalizer.ValueChange

    End Sub

    Private Sub Equalizer_MouseDownEvent(ByVal sender As System.Object, ByVal e As AxCalvoLio._INCTEqualizer2Events_MouseDownEvent) Handles Equalizer.MouseDownEvent
        On Error Resume Next

        Dim ft As AxCalvoLio._INCTEqualizer2Events_ValueChangeEvent

        Equalizer_ValueChange(sender, ft)

    End Sub

    Private Sub BarButtonItem28_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        On Error Resume Next
        ' Opens the output folder through the shell.
        System.Diagnostics.Process.Start(txtFileName.Text)
    End Sub

    Private Sub lvRecordedFiles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvRecordedFiles.DoubleClick

        On Error Resume Next

        ' Double-clicking a row plays it, the same as the Play button, because StartPlay uses the
        ' selected row.
        If lvRecordedFiles.SelectedItems.Count = 0 Then Exit Sub

        If lvRecordedFiles.Items.Count = 0 Then Exit Sub

        StartPlay()

    End Sub

    Private Sub lvRecordedFiles_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvRecordedFiles.KeyDown
        On Error Resume Next
        ' Delete removes the selected rows only while cmdCodecConfig is enabled. That button is
        ' disabled during playback or recording, so the list cannot change under an active
        ' session.
        If e.KeyCode = Keys.Delete Then
            If cmdCodecConfig.Enabled = True Then
                Call RemoveRecordedFiles()
            End If
        End If

    End Sub

    Private Sub CheckRegStatus()
        On Error Resume Next

        ' Sets up the licensing calls with the application name and codes, then decides whether
        ' the program may continue. A trial mode of 99 ends the program with a clock message. A
        ' locked copy in trial mode 1 shows a reminder and ends unless [Continue] is set. A locked
        ' copy whose trial has expired shows the registration dialog and then ends. An unlocked
        ' copy returns with nothing shown.
        Api_Declares.Antidebugging()

        Dim appName As String
        Dim code As String


        appName = "MinoTix"

        code = "YOUR-APP-CODE"


        Dim regstring, validationkey, username As String


        regstring = "YOUR-REG-STRING"
        validationkey = "YOUR-VALIDATION-KEY"

        SS_R(regstring, validationkey)
        SetApplicationInfo(appName, code)

        username = "Demo"
        regstring = "YOUR-DEFAULT-KEY"

        SS_DefaultKey(username, regstring, "")

        SS_Initialize()

        If SS_TrialMode() = 99 Then
            MsgBox("Your system clock has been moved back ! please restore to correct date to use software.", vbExclamation, "Error")
            End
        End If


        If SS_IsUnlocked() = False Then

            If SS_TrialExpired() = False Then

                If SS_TrialMode() = 1 Then

                    Dim ft As New frmRegReminder
                    ft.ShowDialog()

                    If [Continue] = False Then
                        End

                        Exit Sub

                    End If

                End If

            End If

            If SS_TrialExpired() = True Then

                Dim ft As New Register
                ft.ShowDialog()

                End

            End If

            Exit Sub

        End If


    End Sub

    Private Sub RecordingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecordingTimer.Tick

        On Error Resume Next

        Dim TotalLimitSec As Long


        ' Each tick counts one second against the time limit and against the split period, for
        ' whichever of the two is switched on.
        If UseLimit = True Then

            TimeLimitCurSec += 1

            TotalLimitSec = (LimitHours * 3600) + (LimitMin * 60) + LimitSec

            ' A limit of 0 h 1 min 30 s (90) stops on the 90th tick. The limit check runs before
            ' the split check and exits, so it wins when both are due on the same tick.
            If TotalLimitSec <= TimeLimitCurSec Then
                RecordingTimer.Enabled = False
                StopRecord()
                Exit Sub
            End If

        End If

        If SplitEvery = True Then

            AutoSplitCurSec += 1

            TotalLimitSec = (SplitMin * 60) + SplitSec

            ' A split of 2 min 0 s (120) starts the new file on the 120th tick.
            If TotalLimitSec <= AutoSplitCurSec Then
                'Record new file!
                SplittingUpRecording = True
                ' A split closes the current file through StopRecord, which also adds it to the
                ' list. It then sets the play button to record and starts a new file under a new
                ' time-based name. SplittingUpRecording makes the restart keep the session's limit
                ' count.
                RecordingTimer.Enabled = False
                StopRecord()

                NCTPlayButtonB1.Record()
                StartRecord()
            End If

        End If

    End Sub

    Private Sub LoadScheduledTasks()
        Dim sTask As String

        Dim sTasks As String()

        Dim task As RecordingSchedule

        Dim WeekStart As Date
        Dim WeekEnd As Date

        Dim r As StreamReader

        Try

            ' Reads tasks.txt from the program folder into Tasks, one task per line, replacing the
            ' tasks loaded before. A missing file leaves Tasks as it was.
            If File.Exists(Application.StartupPath & "\tasks.txt") = False Then Exit Sub

            Tasks.Clear()

            r = New StreamReader((Application.StartupPath & "\tasks.txt"), False)

            ' Each line holds '|' separated fields: 0 name, 1 start day or date, 2 start time, 3
            ' end day or date, 4 end time, 5 "0" for recurring, 6 shutdown flag, 7 source type, 8
            ' source. A line with fewer than nine fields throws, which shows the message and stops
            ' reading the remaining lines; the file is closed all the same.
            While r.Peek <> -1

                sTask = r.ReadLine

                sTasks = Split(sTask, "|", , vbTextCompare)

                task = New RecordingSchedule

                task.TaskName = sTasks(0)

                ' A "0" in field 5 marks a weekly task, whose fields 1 and 3 are day numbers
                ' compared with Now.DayOfWeek, where Sunday is 0. On a Wednesday (3), a start day
                ' of 1 gives AddDays(-(3-1)) = -2, this week's Monday, and a start day of 5 gives
                ' AddDays(2), this week's Friday. The date is joined with the time field and
                ' stored as a Date.
                If sTasks(5) = "0" Then

                    task.RecurringTask = True

                    If Val(sTasks(1)) = Now.DayOfWeek Then

                        task.StartRec = Now.ToShortDateString & " " & sTasks(2)

                    ElseIf Val(sTasks(1)) < Now.DayOfWeek Then

                        WeekStart = Now

                        WeekStart = WeekStart.AddDays(-(Now.DayOfWeek - Val(sTasks(1))))

                        task.StartRec = WeekStart.ToShortDateString & " " & sTasks(2)

                    Else

                        WeekStart = Now

                        WeekStart = WeekStart.AddDays(Val(sTasks(1)) - Now.DayOfWeek)

                        task.StartRec = WeekStart.ToShortDateString & " " & sTasks(2)

                    End If

                    If Val(sTasks(3)) = Now.DayOfWeek Then

                        task.EndRec = Now.ToShortDateString & " " & sTasks(4)

                    ElseIf Val(sTasks(3)) < Now.DayOfWeek Then

                        WeekEnd = Now

                        WeekEnd = WeekEnd.AddDays(-(Now.DayOfWeek - Val(sTasks(3))))

                        task.EndRec = WeekEnd.ToShortDateString & " " & sTasks(4)

                    Else

                        WeekEnd = Now

                        WeekEnd = WeekEnd.AddDays(Val(sTasks(3)) - Now.DayOfWeek)

                        task.EndRec = WeekEnd.ToShortDateString() & " " & sTasks(4)

                    End If

                Else
                    ' A one-off task takes fields 1 and 3 as date text and joins each with its
                    ' time field.
                    task.RecurringTask = False

                    task.StartRec = sTasks(1) & " " & sTasks(2)

                    task.EndRec = (sTasks(3) & " " & sTasks(4))

                End If

                ' Only the exact text "False" turns shutdown off. Any other text turns it on.
                If sTasks(6) = "False" Then
                    task.ShutDownPC = False
                Else
                    task.ShutDownPC = True
                End If

                ' SourceType 1 opens the source in WebBrowser, and 2 or 3 start it as a process.
                ' Any other value records without opening anything.
                task.SourceType = Val(sTasks(7))

                task.Source = sTasks(8)

                Tasks.Add(task)

            End While

            r.Close()

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally
            If r IsNot Nothing Then r.Close()
        End Try

    End Sub

    Private Sub ScheduleTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScheduleTimer.Tick
        Dim i As Short
        Dim Task As New RecordingSchedule()


        ' Checks every task on each tick. An in-progress task whose end has passed is stopped and
        ' may shut the computer down. A task whose window contains now starts recording only while
        ' cmdCodecConfig is enabled, meaning nothing is playing or recording. StartRecord disables
        ' that button, so at most one task starts per tick. Any exception turns scheduling off and
        ' shows the error.
        Try
            For i = 0 To Tasks.Count - 1
                Task = Tasks.Item(i)

                If Tasks.Item(i).RecInProgress = True And Task.EndRec < Now Then
                    NCTPlayButtonB1.Stop()
                    StopRecord()
                    Tasks.Item(i).RecInProgress = False
                    If Task.ShutDownPC = True Then
                        Dim ShutDownObj As New clsExitWindows
                        ShutDownObj.ExitWindows(clsExitWindows.EnumExitWindows.WE_SHUTDOWN)
                    End If
                ElseIf Task.StartRec < Now And Task.EndRec > Now AndAlso cmdCodecConfig.Enabled Then
                    Tasks.Item(i).RecInProgress = True
                    Select Case Task.SourceType
                        Case 1
                            Me.WebBrowser.Navigate(Task.Source)
                        Case 2
                            Process.Start(Task.Source)
                        Case 3
                            Process.Start(Task.Source)
                    End Select
                    NCTPlayButtonB1.Record()
                    StartRecord()
                End If
            Next
        Catch
            ScheduleTimer.Enabled = False
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BarButtonItem29_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        On Error Resume Next

        Dim newform As New frmBrowser
        newform.ShowDialog()
    End Sub


    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next

        ' Every resize puts the width back to 687 and the group boxes and tabs back to their left
        ' positions, so in effect only the height can change.
        Me.Width = 687
        GroupBox2.Left = 4
        GroupBox21.Left = 4
        TabControl1.Left = 4
        GroupBox11.Left = 348

    End Sub

    Private Sub cmdClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearList.Click
        On Error Resume Next

        ' Clearing asks for confirmation and only empties the list. The files themselves stay on
        ' disk.
        If Me.lvRecordedFiles.Items.Count = 0 Then Exit Sub
        If MsgBox("Are you sure you want to clear the list?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            lvRecordedFiles.Items.Clear()
        End If
    End Sub

    Private Sub lvRecordedFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRecordedFiles.SelectedIndexChanged

    End Sub

End Class

''' <summary>
''' One scheduled recording as read by LoadScheduledTasks. It holds its window in StartRec and
''' EndRec, whether it repeats weekly, whether to shut down afterwards, and what to open before
''' recording. RecInProgress is set by ScheduleTimer_Tick when the recording starts and cleared when
''' it stops.
''' </summary>
Public Class RecordingSchedule
    Public TaskName As String
    ''' <summary>
    ''' Both times default to midnight of the default Date, which lies before any current time, so a
    ''' task that keeps these values never falls inside a recording window.
    ''' </summary>
    Public StartRec As Date = #12:00:00 AM#
    Public EndRec As Date = #12:00:00 AM#
    Public RecurringTask As Boolean
    Public ShutDownPC As Boolean
    Public RecInProgress As Boolean
    Public SourceType As Integer
    Public Source As String
End Class
