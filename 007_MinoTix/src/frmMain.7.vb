Option Explicit On

Imports DevExpress.XtraBars
Imports DirectoryTreeView.DirectoryTreeView
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Drawing.Text
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function GetNewFileName() As String
        On Error Resume Next

        Dim strText As String = "Recorded Audio "
        Dim Append As String
        Dim sFormat As String
        Dim sText As String

        sText = strText & Now.ToLongDateString & " " & Now.ToLongTimeString
        ' Colons from the time are replaced because Windows file names cannot contain ':'. For
        ' example, 14:05:09 becomes 14-05-09.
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
            ' Index 9 and any other value not listed here produce ".wav".
            Case Else
                sFormat = ".wav"
        End Select

        Append = sText & sFormat
        Return Append
    End Function


    Private Sub LoadMP3Settings()
        On Error Resume Next

        Dim abr As New NCTAUDIOFILE2Lib.AudioFile2LameEncClass

        Dim ZFrequency As Long
        Dim ZBitrate As Long
        Dim ZTypeStereo As Short
        Dim encoderQuality As Short
        Dim VbrCodingMethod As Short
        Dim VbrBitrate As Short
        Dim VbrQuality As Short
        Dim WritingVBRHeader As Boolean
        Dim EnforceMinimumBitrate As Boolean
        Dim AbrBitrate As Short
        Dim bWordHighPass, bWordHighPassWidth As Long
        Dim bWordLowPass, bWordLowPassWidth As Long

        ' Frequency, bitrate and VBR bitrate are stored as list indexes, not values. The frequency
        ' default of 6 selects 44100 Hz.
        ZFrequency = CLng(GetRegistrySetting("MinoTix", "Settings", "MP3Freq", 6))
        ZBitrate = CLng(GetRegistrySetting("MinoTix", "Settings", "MP3Bitrate", 128))
        ZTypeStereo = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3TypeStereo", 1))
        encoderQuality = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3EncoderQuality", 5))
        VbrCodingMethod = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRCodingMethod", 0))
        VbrBitrate = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRBitrate", 192))
        VbrQuality = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3VBRQuality", 8))
        WritingVBRHeader = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3WriteVBRHeader", True))
        EnforceMinimumBitrate = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3StrictlyEnforceMinBitrate", False))
        AbrBitrate = CShort(GetRegistrySetting("MinoTix", "Settings", "MP3ABRBitrate", 128))
        UseHighPassFilter = CBool(GetRegistrySetting("MinoTix", "Settings", "UseHighPassFilter", False))
        bWordHighPass = CLng(GetRegistrySetting("MinoTix", "Settings", "HighPassFrequency", 30))
        bWordHighPassWidth = CLng(GetRegistrySetting("MinoTix", "Settings", "HighPassWidth", 5))

        UseLowPassFilter = CBool(GetRegistrySetting("MinoTix", "Settings", "UseLowPassFilter", False))
        bWordLowPass = CLng(GetRegistrySetting("MinoTix", "Settings", "LowPassFrequency", 15160))
        bWordLowPassWidth = CLng(GetRegistrySetting("MinoTix", "Settings", "LowPassWidth", 750))

        '0	8000 Hz Recommended by Lame Project for low end PC's.
        '1	11025 Hz
        '2	16000 Hz
        '3	22050 Hz
        '4	24000 Hz
        '5	32000 Hz
        '6	44100 Hz Recommended by Lame Project for Audio CD.
        '7	48000 Hz Recommended by Lame Project for DVD,Mpeg Audio or Digital Audio.

        Select Case ZFrequency

            Case 0
                abr.Frequency = 8000 'Recommended by Lame Project for low end PC's.
            Case 1
                abr.Frequency = 11025
            Case 2
                abr.Frequency = 16000
            Case 3
                abr.Frequency = 22050 'Recommended by Lame Project as a low end Mp3 Sample rate.
            Case 4
                abr.Frequency = 24000
            Case 5
                abr.Frequency = 32000
            Case 6
                abr.Frequency = 44100 'Recommended by Lame project as a mp3 sample rate.
            Case 7
                abr.Frequency = 48000 'Recommended by Lame project as a mp3 sample rate.

        End Select


        Select Case ZBitrate

            Case 0
                abr.Bitrate = 8
            Case 1
                abr.Bitrate = 16
            Case 2
                abr.Bitrate = 24
            Case 3
                abr.Bitrate = 32
            Case 4
                abr.Bitrate = 48
            Case 5
                abr.Bitrate = 56
            Case 6
                abr.Bitrate = 64
            Case 7
                abr.Bitrate = 96
            Case 8
                abr.Bitrate = 112
            Case 9
                abr.Bitrate = 128 'Recommended as an mp3 standard by Lame Project "CBR"
            Case 10
                abr.Bitrate = 160
            Case 11
                abr.Bitrate = 192 'Recommended as an mp3 bitrate by Lame Project "VBR"
            Case 12
                abr.Bitrate = 224
            Case 13
                abr.Bitrate = 256
            Case 14
                abr.Bitrate = 320

        End Select

        ' A stored stereo type of 0 means mono, and no stereo type is set in that case.
        If ZTypeStereo = 0 Then
            abr.Channels = 1
        Else
            abr.Channels = 2
            abr.TypeStereo = ZTypeStereo
        End If

        abr.EncoderQuality = encoderQuality


        ' Only one of the two high-pass filters can be on at a time. When the encoder filter is
        ' used, the live checkbox is unchecked and disabled, and its CheckedChanged handler then
        ' turns the recorder's filter off.
        If UseHighPassFilter = False Then
            chHighPass.Enabled = True
            abr.HighPassFrequency = -1
            abr.HighPassWidth = 0
        Else
            chHighPass.Enabled = False
            chHighPass.Checked = False
            abr.HighPassFrequency = CInt(bWordHighPass)
            abr.HighPassWidth = CInt(bWordHighPassWidth)
        End If

        ' The low-pass settings follow the same rule as the high-pass ones above.
        If UseLowPassFilter = False Then
            chLowPass.Enabled = True
            abr.LowPassFrequency = -1
            abr.LowPassWidth = 0
        Else
            chLowPass.Enabled = False
            chLowPass.Checked = False
            abr.LowPassFrequency = CInt(bWordLowPass)
            abr.LowPassWidth = CInt(bWordLowPassWidth)
        End If

        '0	Constant Bitrates(CBR).
        '1	Average Bitrate(ABR).
        '2	Variable Bitrates(VBR2) Best Quality VBR.
        '3	Variable Bitrates(VBR1) New VBR.
        '4	Variable Bitrates(VBR mtrh) Old VBR.

        If VbrCodingMethod - 1 = 2 Then
            abr.VbrCodingMethod = 4
        Else
            abr.VbrCodingMethod = VbrCodingMethod - 1
        End If


        abr.WritingVBRHeader = WritingVBRHeader
        abr.StrictlyEnforceMinBitrate = EnforceMinimumBitrate
        'Minimum Bitrate "CBR"
        'Recommmendation by LameProject.
        abr.VbrQuality = VbrQuality
        abr.AbrBitrate = AbrBitrate 'ZALDEFEN Recommended for average or average bitrate "ABR"
        abr.ErrorProtection = False

        'Doesn't apply to VBR1,VBR2, or old VBR 
        abr.StrictISOCompliance = False
        abr.BlockTypeControl = False


        abr.ShortBlocks = False
        abr.BitReservoir = False

        Select Case VbrBitrate

            Case 0
                abr.VbrBitrate = 8
            Case 1
                abr.VbrBitrate = 16
            Case 2
                abr.VbrBitrate = 24
            Case 3
                abr.VbrBitrate = 32
            Case 4
                abr.VbrBitrate = 48
            Case 5
                abr.VbrBitrate = 56
            Case 6
                abr.VbrBitrate = 64
            Case 7
                abr.VbrBitrate = 96
            Case 8
                abr.VbrBitrate = 112
            Case 9
                abr.VbrBitrate = 128
            Case 10
                abr.VbrBitrate = 160
            Case 11
                abr.VbrBitrate = 192
            Case 12
                abr.VbrBitrate = 224
            Case 13
                abr.VbrBitrate = 256
            Case 14
                abr.VbrBitrate = 320

        End Select

        AudioFile.SetFormatMP3Ex(CType(abr, NCTAUDIOFILE2Lib.AudioFile2LameEnc))

    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        LoadSettingsForm()
    End Sub
    Private Sub LoadSettingsForm()
        On Error Resume Next

        Dim InfoDisplay As NCTAUDIODISPLAY2Lib.TypeDisplay

        ' The current format is saved before the dialog so the settings form sees it, then read
        ' back afterwards because the dialog may change it.
        Call SaveRegistrySetting("MinoTix", "Settings", "OutputFormat", cboOutputFormat.SelectedIndex)

        Dim ft As New frmSettings
        ft.frm = Me
        ft.ShowDialog()

        cboOutputFormat.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "OutputFormat", 0)

        Dim Pathway As String = System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\"

        txtFileName.Text = GetRegistrySetting("MinoTix", "Settings", "OutputPath", Pathway)

        LoadSelectedAudioFormat(CShort(cboOutputFormat.SelectedIndex))

        InfoDisplay = GetRegistrySetting("MinoTix", "Settings", "AudioDisplayType", CType(1, NCTAUDIODISPLAY2Lib.TypeDisplay))

        ' Values 0 to 4 are passed through unchanged. Anything else falls back to 1.
        Select Case InfoDisplay

            Case 1
                AudioDisplayStereo.TypeDisplay = 1

            Case 2
                AudioDisplayStereo.TypeDisplay = 2

            Case 3
                AudioDisplayStereo.TypeDisplay = 3

            Case 4
                AudioDisplayStereo.TypeDisplay = 4

            Case 0
                AudioDisplayStereo.TypeDisplay = 0

            Case Else
                AudioDisplayStereo.TypeDisplay = 1

        End Select

        ' Tasks are only reloaded and the timer only runs while scheduling is enabled.
        If GetRegistrySetting("MinoTix", "Settings", "EnableSchedule", False) = True Then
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

                ' sndvol32.exe is tried first. sndvol.exe is only tried if that launch throws.
                Process.Start("sndvol32.exe")

            End With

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

            If lvRecordedFiles.Items.Count = 0 Then Exit Sub

            If lvRecordedFiles.SelectedIndices.Count = 0 Then
                MsgBox("Please select an item audio file to remove from the list!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The loop walks backwards, so removing an item does not shift the indices still to be
            ' visited.
            For i As Short = CShort((lvRecordedFiles.Items.Count - 1)) To 0 Step -1

                If lvRecordedFiles.Items(i).Selected = True Then

                    Call lvRecordedFiles.Items.Item(i).Remove()

                End If

            Next

        Catch
        End Try

    End Sub

    Private Sub cmdEditTags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditTags.Click

        If lvRecordedFiles.Items.Count = 0 Then Exit Sub

        If lvRecordedFiles.SelectedIndices.Count = 0 Then
            MsgBox("Please select an item audio file to edit from the list!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim ft As New frmEditAudioFileInfo
        ft.AudioInformation.Register("Jane Example", "YOUR-LICENSE-KEY")
        ' Only the first selected item is opened. Subitem 3 is joined directly to the file name,
        ' so it must already end with a path separator.
        ft.LoadAudioFile(Me.lvRecordedFiles.SelectedItems.Item(0).SubItems(3).Text & Me.lvRecordedFiles.SelectedItems.Item(0).Text)
        ft.ShowDialog()

    End Sub

    Private Sub BarButtonItem15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        Dim ft As New frmEditAudioFileInfo
        ft.ShowDialog()
    End Sub

    Private Sub LoadEQSettings()

        On Error Resume Next

        ' Each equalizer band goes into the dbGain slot of the same order, 0 to 11, which
        ' GetEqualizerArray pairs with the 12 band frequencies.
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


            Dim sgLeft As Array
            Dim sgRight As Array
            Dim WavDynamic As Array

            ' The equalizer runs on a local copy of the 12 band frequencies. Me.tmFreq must hold
            ' at least 12 values, otherwise the copy throws and the function returns Nothing.
            Dim tmFreq As Array = Array.CreateInstance(GetType(Single), 12)

            Call Array.Copy(Me.tmFreq, tmFreq, 12)

            AudioTransform.ArrayFrequency = AudioFile.ArrayFrequency

            ' Mono input is doubled to stereo so that both channels go through the same split and
            ' equalize path. The result is therefore always stereo, even for mono input.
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

            WavDynamic = AudioTransform.MakeStereoFromArrays(sgLeft, sgRight)

            Return WavDynamic

        Catch ex As Exception
            Dim sText As String = Err.Description
        End Try

        Return Nothing

    End Function

    Private Sub chNotch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chNotch.CheckedChanged
        On Error Resume Next
        AudioRecord.NotchFilterEnabled = chNotch.Checked
        ' Each filter checkbox also enables its value box, and the current value is sent to the
        ' recorder whether the box is on or off.
        udFilterNotch.Enabled = chNotch.Checked
        AudioRecord.NotchFilterFrequency = Val(udFilterNotch.Value)
    End Sub

    Private Sub chHighPass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chHighPass.CheckedChanged
        On Error Resume Next
        AudioRecord.HighPassFilterEnabled = chHighPass.Checked
        udFilterHigh.Enabled = chHighPass.Checked
        AudioRecord.HighPassFilterFrequency = Val(udFilterHigh.Value)
    End Sub

    Private Sub chLowPass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chLowPass.CheckedChanged
        On Error Resume Next

        AudioRecord.LowPassFilterEnabled = chLowPass.Checked
        udFilterLow.Enabled = chLowPass.Checked
        AudioRecord.LowPassFilterFrequency = Val(udFilterLow.Value)

    End Sub

    Private Sub chAGCEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAGCEnabled.CheckedChanged
        On Error Resume Next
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
        System.Diagnostics.Process.Start(txtFileName.Text)
    End Sub

    Private Sub lvRecordedFiles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvRecordedFiles.DoubleClick

        On Error Resume Next

        If lvRecordedFiles.SelectedItems.Count = 0 Then Exit Sub

        If lvRecordedFiles.Items.Count = 0 Then Exit Sub

        StartPlay()

    End Sub

    Private Sub lvRecordedFiles_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvRecordedFiles.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Delete Then
            ' Delete only removes items while cmdCodecConfig is enabled.
            If cmdCodecConfig.Enabled = True Then
                Call RemoveRecordedFiles()
            End If
        End If

    End Sub

    Private Sub CheckRegStatus()
        On Error Resume Next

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

        ' End closes the whole program at once, so nothing after it runs.
        If SS_TrialMode() = 99 Then
            MsgBox("Your system clock has been moved back ! please restore to correct date to use software.", vbExclamation, "Error")
            End
        End If


        If SS_IsUnlocked() = False Then

            If SS_TrialExpired() = False Then

                ' The reminder only appears in trial mode 1 on an unexpired trial. If it leaves
                ' Continue False, the program ends.
                If SS_TrialMode() = 1 Then

                    Dim ft As New frmRegReminder
                    ft.ShowDialog()

                    If [Continue] = False Then
                        End

                        Exit Sub

                    End If

                End If

            End If

            ' With an expired trial, the Register form is shown and then the program ends,
            ' whatever the result. An unlocked copy returns without any prompt.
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


        If UseLimit = True Then

            ' This counts ticks, and the limit is compared as seconds, so the limit only means
            ' seconds while the timer fires once a second.
            TimeLimitCurSec += 1

            TotalLimitSec = (LimitHours * 3600) + (LimitMin * 60) + LimitSec

            ' The comparison is strictly greater, so a limit of 0 h 1 min 30 s (90) stops on the
            ' 91st tick. The limit check runs before the split check and exits, so it wins when
            ' both are due on the same tick.
            If TotalLimitSec < TimeLimitCurSec Then
                RecordingTimer.Enabled = False
                StopRecord()
                Exit Sub
            End If

        End If

        If SplitEvery = True Then

            AutoSplitCurSec += 1

            TotalLimitSec = (SplitMin * 60) + SplitSec

            ' A split of 2 min 0 s (120) starts the new file on the 121st tick.
            If TotalLimitSec < AutoSplitCurSec Then
                'Record new file!
                SplittingUpRecording = True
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


        Try

            ' A missing file leaves the current Tasks list as it is, because the list is only
            ' cleared once the file is found.
            If File.Exists(Application.StartupPath & "\tasks.txt") = False Then Exit Sub

            Tasks.Clear()

            Dim r As StreamReader

            r = New StreamReader((Application.StartupPath & "\tasks.txt"), False)

            ' Each line holds '|' separated fields: 0 name, 1 start day or date, 2 start time, 3
            ' end day or date, 4 end time, 5 "0" for recurring, 6 shutdown flag, 7 source type, 8
            ' source. A line with fewer than nine fields throws, which shows the message and stops
            ' reading the remaining lines.
            While r.Peek <> -1

                sTask = r.ReadLine

                sTasks = Split(sTask, "|", , vbTextCompare)

                task = New RecordingSchedule

                task.TaskName = sTasks(0)

                If sTasks(5) = "0" Then

                    task.RecurringTask = True

                    ' Day numbers are compared with DayOfWeek, where Sunday is 0, and Val of
                    ' non-numeric text is 0. For example, on a Wednesday (3) a stored 1 gives
                    ' AddDays(-2), which is the Monday of the same week.
                    If Val(sTasks(1)) = Now.DayOfWeek Then

                        task.StartRec = Now.ToShortDateString & " " & sTasks(2)

                    ElseIf Val(sTasks(1)) < Now.DayOfWeek Then

                        WeekStart = Now

                        WeekStart = WeekStart.AddDays(-(Now.DayOfWeek - Val(sTasks(1))))

                        task.StartRec = WeekStart.ToShortDateString & " " & sTasks(2)

                    Else

                        WeekStart = Now

                        ' A later day moves forward within the week. On a Wednesday, a stored 5
                        ' gives AddDays(2), which is Friday.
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
                    task.RecurringTask = False

                    ' One-off tasks keep the stored date text as it is, joined to the time with a
                    ' space.
                    task.StartRec = sTasks(1) & " " & sTasks(2)

                    task.EndRec = (sTasks(3) & " " & sTasks(4))

                End If

                ' Any value other than exactly "False" turns shutdown on.
                If sTasks(6) = "False" Then
                    task.ShutDownPC = False
                Else
                    task.ShutDownPC = True
                End If

                task.SourceType = Val(sTasks(7))

                task.Source = sTasks(8)

                Tasks.Add(task)

            End While

            r.Close()

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

End Class
