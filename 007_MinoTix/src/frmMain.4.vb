Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents AudioPlayer As NCTAUDIOPLAYER2Lib.AudioPlayer2Class ' audio player and file objects
    Public WithEvents AudioRecord As NCTAUDIORECORD2Lib.AudioRecord2Class
    Public WithEvents AudioTransform As PrireTec.AudioTransform2Class

    ''' <summary>
    ''' Creates and registers the file, player, recorder and transform objects that every later
    ''' record and play call uses, so this must run before LoadFormState or any transport action.
    ''' </summary>
    Private Sub SetupControls()
        On Error Resume Next
        StatusBarPanel1.Caption = ""

        AudioFile = New NCTAUDIOFILE2Lib.AudioFile2Class                        'Player and File and Record objects
        AudioPlayer = New NCTAUDIOPLAYER2Lib.AudioPlayer2Class
        AudioRecord = New NCTAUDIORECORD2Lib.AudioRecord2Class
        AudioTransform = New PrireTec.AudioTransform2Class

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
        AxAudioVisualization21.WindowArraySize = 1024 ' you must use the 1024 array size to sync with the timer
        AxAudioVisualization21.WindowFFTType = NCTAUDIOVISUALIZATION2Lib.FFTWindowEnum.NCTRectangular
        AxAudioVisualization21.GridVisible = True
        AxAudioVisualization21.ScaleYVisible = False
        AxAudioVisualization21.ScaleXVisible = False

        formAdvanced.frm = Me

        ' The loop bound is inclusive, so it visits devOutputCount + 1 indices.
        Dim i As Long, DeviceNumToSelect As Long = -1 ' Use To indicate that there is no Audio Controller
        For i = 0 To AudioPlayer.devOutputCount 'Find Audio Controller Number
            AudioPlayer.devOutput = i
            If AudioPlayer.devSrcEnabled = False Then
                If DeviceNumToSelect = i Then DeviceNumToSelect += 1
            End If
        Next
        If DeviceNumToSelect > AudioPlayer.devOutputCount Then DeviceNumToSelect = 0
        AudioPlayer.devOutput = DeviceNumToSelect
        NCTPlayButtonB1.ChangeVolume(AudioPlayer.devVolume)
        AudioPlayer.srcOutput = 1
        NCTPlayButtonB1.Mute = AudioPlayer.srcMute

        DeviceNumToSelect = -1
        ' Every input device name is added in index order, so a ComboBox1 index is also an
        ' AudioRecord.devInput number.
        For i = 0 To AudioRecord.devInputCount
            AudioRecord.devInput = i
            ComboBox1.Items.Add(AudioRecord.devInputName)
            If AudioRecord.devSrcEnabled = True Then
                If DeviceNumToSelect = -1 Then DeviceNumToSelect = i
            End If
        Next
        ' This picks the first device with an enabled source. If none is enabled, the value stays
        ' -1 and the combo box is left with no selection.
        If DeviceNumToSelect > AudioRecord.devInputCount Then DeviceNumToSelect = 0
        AudioRecord.devInput = DeviceNumToSelect
        ComboBox1.SelectedIndex = DeviceNumToSelect

        ' flgCombo makes ComboBox1_SelectedIndexChanged return at once, so this reselect does not
        ' run SetSrcInput.
        flgCombo = True
        ComboBox1.SelectedIndex = AudioRecord.devInput
        flgCombo = False

        AudioRecord.AGCEnabled = False

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SkinEngine1.SerialNumber = "SKIN-SERIAL-NUMBER-PLACEHOLDER"

        LoadSavedSkin() ' load the user's selected skin

        CheckRegStatus() ' check the program's registration status

        SetupControls() ' setup the audio components

        ' LoadFormState runs after SetupControls, so the audio objects and device list already
        ' exist when the saved state is applied.
        LoadFormState() ' load the last state of the form and components

        On Error Resume Next
        Dim fRun As Boolean
        Dim key As Microsoft.Win32.RegistryKey
        Dim soft As Microsoft.Win32.RegistryKey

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

    Private Sub LoadSettings()
        On Error Resume Next ' load the advanced settings of the software

        ' SplittingUpRecording is a one-shot flag. When a split starts the next file, the
        ' time-limit counter carries over and the flag is cleared. Any other start zeroes the
        ' counter.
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

    Private Sub StartRecord()
        On Error Resume Next
        DisableControls() ' disable controls on form during recording session

        LoadEQSettings() ' get equalizer settings
        ' LoadSettings runs before the resume check, so resuming from pause also zeroes
        ' AutoSplitCurSec (and TimeLimitCurSec unless splitting).
        LoadSettings() ' advanced settings

        If flgPause = True Then ' if we want to resume the recording
            flgPause = False
            ' StartSamples holds the samples recorded before each pause, and the timer adds the
            ' running segment's CurrentSamples. For example, pausing at 44100 samples and resuming
            ' makes StartSamples 44100, and the display counts on from there.
            StartSamples = StartSamples + curSamples
            AudioRecord.StartDevice()

            StatusBarPanel1.Caption = " Record " & txtSelOutputFormat.Text ' display what we are doing
            RecordingTimer.Enabled = True ' start the recording timer
            ' The resume path leaves before the file is created, so the file opened at the first
            ' start keeps receiving data.
            Exit Sub
        End If

        If txtFileName.Text.Length > 0 Then ' if there is a location to save the recording to
            RecordedFile = GetNewFileName() ' get filename
            StartSamples = 0

            ' txtFileName holds a folder that btnOpenFile always ends with "\", so plain
            ' concatenation gives a valid path.
            AudioFile.CreateFile(txtFileName.Text & RecordedFile, NCTAUDIOFILE2Lib.FormatTypeConstants.FormatTypeWAV) ' create the file
            If AudioFile.LastErrorNum < 0 Then
                StopRecord()
                Exit Sub
            End If

            ' The recorder takes its array frequency and channel layout from the new file before
            ' the device starts.
            AudioRecord.SetFormatArray(AudioFile.ArrayFrequency, AudioFile.ArrayChannels)
            AudioRecord.BufferSize = AudioRecord.SecToSamples(500)
            AudioRecord.StartDevice() ' start recording
            If AudioRecord.LastErrorNum < 0 Then
                StopRecord()
            End If

            flgRecord = True ' set the flgRecord variable

            RecordingTimer.Enabled = True ' start the recording timer
        Else ' no where to save to display error and disable buttons
            NCTPlayButtonB1.stop()
            NCTPlayButtonB1.EnableButtons = 126
            StatusBarPanel1.Caption = ""
            Exit Sub
        End If

        NCTSliderB1.StripColor = System.Drawing.SystemColors.Control
        NCTSliderB1.CtlEnabled = False

        NCTPlayButtonB1.EnableButtons = 127

        StatusBarPanel1.Caption = " Record " & txtSelOutputFormat.Text ' display what we are doing
    End Sub

    Private Sub StopRecord()
        On Error Resume Next ' stop recording and close file

        ' The device is stopped first and the buffered arrays are then drained until ReceiveArray
        ' returns an empty one. Closing the file before the drain would drop the last recorded
        ' samples.
        AudioRecord.StopDevice() ' stop recording
        Dim Buf As System.Array = AudioRecord.ReceiveArray()

        RecordingTimer.Enabled = False  ' disable recording timer
        Do While Buf.Length >= 1 ' write any samples left in the buffer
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

        ' After the drain loop Buf has length 0, so the displays receive an empty array.
        AxAudioVisualization21.SendArray(Buf) ' send notice to audio display objects
        AudioDisplayStereo.SendArray(Buf)

        EnableControls() ' enable controls or dialog boxes

        Dim timehours, timeminutes, timeseconds, time As String

        ' Each part is padded to two digits. For example, 1 h 5 min 9 s becomes "01:05:09". This
        ' must be read before SetTime(0) below clears the display.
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

        Dim item As System.Windows.Forms.ListViewItem ' add file detail to the file list so it appears in the playlist
        item = New System.Windows.Forms.ListViewItem()

        ' Column order is name, size, duration, folder. StartPlay rebuilds the path from
        ' SubItems(3) & Text, so both places must change together.
        item.Text = RecordedFile

        item.SubItems.Add(GetFileSize(txtFileName.Text & RecordedFile))
        item.SubItems.Add(time)
        item.SubItems.Add(txtFileName.Text)

        lvRecordedFiles.Items.Add(item)
    End Sub

    Private Sub PauseRecord()
        On Error Resume Next
        ' Only an active recording can pause. While flgPause is set, AudioRecord_EndArrayRecord
        ' ignores buffers, and the file stays open for StartRecord's resume path.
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

    Private Sub StartPlay()
        Try
            If lvRecordedFiles.Items.Count = 0 Then
                MsgBox("There are no recorded audio files to play!", MsgBoxStyle.Information)
                NCTPlayButtonB1.stop()
                Exit Sub
            End If

            Dim filename As String

            ' With no list selection, the last recording in the current folder is played.
            ' Otherwise the path comes from the selected row's folder column and name.
            If lvRecordedFiles.SelectedIndices.Count = 0 Then ' find out which file to play
                If RecordedFile = "" Then Exit Sub
                filename = txtFileName.Text & RecordedFile
            Else
                filename = lvRecordedFiles.SelectedItems.Item(0).SubItems.Item(3).Text & lvRecordedFiles.SelectedItems.Item(0).Text
            End If

            DisableControls() ' disable controls

            NCTSliderB1.Value = 0 ' set slider to start

            If txtFileName.Text.Length < 1 Then ' if no file has been set then stop playing
                StopPlay()
                Exit Sub
            End If

            ' A second Play while already playing (and not paused) does nothing.
            If flgPlay And Not (flgPause) Then Exit Sub ' if player is currently playing and we are not pausing

            If flgPause = False Then ' we are not resuming so reset file
                AudioFile.OpenFile(filename, NCTAUDIOFILE2Lib.FormatTypeConstants.FormatTypeWAV, NCTAUDIOFILE2Lib.FlagOpen.FlagReadOpen)
                If AudioFile.LastErrorNum < 0 Then Exit Sub

                StartSamples = 0

                If AudioFile.nSamples = 0 Then
                    StopPlay()
                    Exit Sub
                End If

                AudioPlayer.SetFormatArray(AudioFile.ArrayFrequency(), AudioFile.ArrayChannels())

                ' BufferSize here is the chunk length that LoadPlayBuffer reads on each call.
                BufferSize = AudioPlayer.SecToSamples(1000)

                ' The slider runs 0 to 1000 over the whole file. For example, Value 250 on 88200
                ' samples seeks to 22050. Value was set to 0 above, so this seeks to the start.
                StartSamples = AudioFile.SeekFile(NCTSliderB1.Value / 1000 * AudioFile.nSamples, NCTAUDIOFILE2Lib.FileSeekConstants.FileSeekSet) ' set correct start position
            Else ' continue from where we had left
                ' StartSamples was advanced by PausePlay to the absolute position where playback
                ' stopped.
                AudioFile.SeekFile(StartSamples, NCTAUDIOFILE2Lib.FileSeekConstants.FileSeekSet) ' resume from where theplayer left off
            End If

            AudioPlayer.StartDevice() ' start playing
            If AudioPlayer.LastErrorNum < 0 Then
                AudioFile.CloseFile()
                Exit Sub
            End If

            flgPlay = True ' enable/disable playing, pausing and recording
            flgPause = False

            ' Two chunks are sent up front. Later chunks come from the EndArrayPlay and
            ' RequestOnLoadArray handlers.
            LoadPlayBuffer() ' load the playback buffer
            LoadPlayBuffer()

            StatusBarPanel1.Caption = " Play " & AudioFile.FormatString ' display what we are doing
            NCTPlayButtonB1.Play() ' send message to player button to control timer
        Catch ex As Exception
            ' Err.Description is used here, so the message comes from the VB error object that the
            ' Catch also fills.
            MsgBox(Err.Description)
            NCTPlayButtonB1.stop()
            EnableControls() ' enable controls
        End Try
    End Sub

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
        ' ar is Nothing here, which the displays take as a reset.
        AxAudioVisualization21.SendArray(ar) ' send array like too signify that it has been reset
        AudioDisplayStereo.SendArray(ar)
    End Sub

    Private Sub PausePlay()
        On Error Resume Next
        If flgPlay = False Then Exit Sub
        If flgPause = False Then
            flgPause = True
            ' StartSamples becomes the absolute resume position used by StartPlay's seek.
            StartSamples = StartSamples + AudioPlayer.nSamplesCurrent ' set StartSamples to the current position of the player
            AudioPlayer.StopDevice()
            StatusBarPanel1.Caption = " Pause"
            NCTPlayButtonB1.Pause()

        End If
    End Sub

    Private Sub LoadPlayBuffer()
        On Error Resume Next
        ' After StopPlay clears flgPlay, late player events read nothing more from the file. An
        ' empty read sends nothing to the player.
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
        ' flgCombo is set while the source controls are being filled, so programmatic index
        ' changes do not switch devices again.
        If flgCombo = True Then Exit Sub
        AudioRecord.devInput = ComboBox1.SelectedIndex
        flgCombo = True
        SetSrcInput()
        flgCombo = False
    End Sub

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

        ' All eight control slots are filled from source indexes 0 to 7, whatever srcInputCount
        ' is.
        For i = 0 To 7
            lb = arrLabels.Item(i)
            tbVolume = arrTrackBarsVolume.Item(i)
            tbBalance = arrTrackBarsBalance.Item(i)
            chSelect = arrCheckBoxsSelect.Item(i)
            btnAdvanced = arrButtonsAdvanced.Item(i)
            AudioRecord.srcInput = i
            ' Any source name beginning with "Recording" is shown simply as "Recording".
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

            ' A count of 0 still shows the Advanced button. Only a negative count hides it.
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
            ' Position on the 0 to 1000 scale, clamped at 1000. For example, (22050 + 22050) *
            ' 1000 / 88200 = 500. The slider is left alone while SliderBusy is set.
            newValue = CLng((StartSamples + CurrentSamples) * 1000) / (AudioFile.nSamples) ' update slider
            If newValue > 1000 Then newValue = 1000
            NCTSliderB1.Value = newValue
        End If
        AxNCTTimeDisplay1.SetTime(AudioPlayer.SamplesToSec(StartSamples + CurrentSamples))

        Dim ar As System.Array

        ' With WindowArraySize 1024 this asks for 2048 values. An array with UBound 0 or less is
        ' not sent.
        ar = AudioPlayer.GetCurrentArray(AxAudioVisualization21.WindowArraySize * 2)
        If UBound(ar) > 0 Then
            AxAudioVisualization21.SendArray(ar)
            AudioDisplayStereo.SendArray(ar)
        End If

    End Sub

    Private Sub AudioPlayer_EndPlay() Handles AudioPlayer.EndPlay
        StopPlay()
    End Sub

    Private Sub AudioRecord_EndArrayRecord(ByVal nArray As Integer) Handles AudioRecord.EndArrayRecord
        On Error Resume Next
        ' While paused, buffers are neither received nor written.
        If flgPause = True Then Exit Sub

        Dim ar As System.Array
        ar = AudioRecord.ReceiveArray
        ' The equalizer is applied before writing, so the file holds the equalized signal when the
        ' box is checked.
        If chkUseEqualizer.Checked = True Then ar = GetEqualizerArray(ar)
        AudioFile.WriteFile(ar) ' write data from record to file (current buffer)
    End Sub

    Private Sub AudioRecord_Timer(ByVal CurrentSamples As Integer, ByVal LevelLeft As Integer, ByVal LevelRight As Integer) Handles AudioRecord.Timer
        On Error Resume Next

        ' LevelLeft and LevelRight are ByVal, so this offset only affects this handler. For
        ' example, a level of 35 becomes -5.
        LevelLeft = LevelLeft - 40 ' make the bar display smaller
        LevelRight = LevelRight - 40

        curSamples = CurrentSamples

        Dim sec As Long
        sec = AudioRecord.SamplesToSec(curSamples + StartSamples)
        AxNCTTimeDisplay1.SetTime(sec)

        Dim arr As System.Array
        ' If either offset level is below 0, arr stays Nothing, and the displays are sent Nothing
        ' instead of a spectrum.
        If (LevelRight < 0) Or (LevelLeft < 0) Then
        Else
            arr = AudioRecord.GetCurrentArray(AxAudioVisualization21.WindowArraySize * 2)
        End If

        AudioDisplayStereo.SendArray(arr)
        AxAudioVisualization21.SendArray(arr)

    End Sub

    Private Sub AudioRecord_GainChange(ByVal newVolume As Integer) Handles AudioRecord.GainChange
        NCTPlayButtonB1.ChangeVolume(newVolume)
    End Sub

    Private Sub btnOpenFile_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        On Error Resume Next ' let user browse for the folder to save to
        ' The field is cleared first, so an empty value after the dialog means no folder was
        ' chosen.
        LastFolderLocation = ""
        Dim frmTemp As New frmBrowse
        frmTemp.ShowDialog()

        If LastFolderLocation <> "" Then
            If LastFolderLocation Like "*\" Then
                txtFileName.Text = LastFolderLocation
            Else
                txtFileName.Text = LastFolderLocation & "\"
            End If

            NCTPlayButtonB1.EnableButtons = 127
        End If
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The Static flag copies the colors only on the first activation. The height is readjusted
        ' on every activation.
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
        ' Each skin has its own fixed height. NoSkin or any unlisted name leaves the height
        ' unchanged.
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
        ' End terminates the process at once without raising FormClosing or FormClosed, so the
        ' form state must be saved before it.
        SaveFormState()

        On Error Resume Next
        End ' close the program
    End Sub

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

    Private Sub SetControlBackColor()
        On Error Resume Next
        ' The colors are copied after the skin is applied, so Me.BackColor already reflects the
        ' new skin.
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

End Class
