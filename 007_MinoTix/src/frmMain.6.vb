Imports NCTAUDIOFILE2Lib
Imports NCTAUDIOVISUALIZATION2Lib
Imports NCTAUDIODISPLAY2Lib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Restores the input, format, output path, display, equalizer, filter and AGC settings saved
    ''' by SaveFormState. Each key falls back to the default given with it.
    ''' </summary>
    Private Sub LoadFormState()
        ' Each failing line is skipped, so a missing or out-of-range registry value affects only
        ' that one setting and the rest still load.
        On Error Resume Next
        ComboBox1.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "SoundSource", 0)
        lstSourceInputDevice.SetItemCheckState(GetRegistrySetting("MinoTix", "Settings", "InputDevice", 0), CheckState.Checked)
        lstSourceInputDevice.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "InputDevice", 0)
        ' The mouse-up handler is called directly with an empty sender and no event args, so it
        ' must work with both. It runs after the stored device is checked and selected.
        lstSourceInputDevice_MouseUp("", Nothing)
        ' A changed SelectedIndex raises SelectedIndexChanged, which loads the codec settings for
        ' the stored format.
        cboOutputFormat.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "OutputFormat", 0)
        Dim sDefPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles"
        txtFileName.Text = GetRegistrySetting("MinoTix", "Settings", "OutputPath", sDefPath)


        Dim iType As VisTypeConstants = GetRegistrySetting("MinoTix", "Settings", "VisualDisplayType", VisTypeConstants.VIS_TYPE_NORMAL)
        AxAudioVisualization21.VisType = iType
        ' These integers are the numeric values of VisTypeConstants. A stored value outside 0–5 is
        ' still assigned to VisType but leaves every radio button unchecked.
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

        ' CheckedChanged only fires when the value actually changes. Calling the handlers here
        ' makes the dependent controls follow the loaded state even when it matches the designer
        ' default. They run after the filter and AGC values are loaded.
        chNotch_CheckedChanged("", Nothing)
        chHighPass_CheckedChanged("", Nothing)
        chLowPass_CheckedChanged("", Nothing)
        chAGCEnabled_CheckedChanged("", Nothing)

        Dim iType4 As TypeDisplay = GetRegistrySetting("MinoTix", "Settings", "AudioDisplayType", TypeDisplay.DISPLAY_TYPE_LINEAR)
        ' A stored 0 maps to amplitude, and any unknown value falls back to linear, which is also
        ' the default when nothing is stored.
        Select Case iType4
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
    ''' <summary>
    ''' Writes the same keys that LoadFormState reads. Any failing write is skipped and the rest
    ''' continue.
    ''' </summary>
    Private Sub SaveFormState()
        On Error Resume Next
        ' devInput is stored under the key that LoadFormState assigns to ComboBox1.SelectedIndex,
        ' so the two must use the same numbering.
        SaveRegistrySetting("MinoTix", "Settings", "SoundSource", AudioRecord.devInput)
        ' If no device is checked, CheckedIndices(0) raises an error that is skipped, so the
        ' previously stored device is kept.
        SaveRegistrySetting("MinoTix", "Settings", "InputDevice", lstSourceInputDevice.CheckedIndices(0))
        SaveRegistrySetting("MinoTix", "Settings", "OutputFormat", cboOutputFormat.SelectedIndex)
        ' An empty output path is replaced by the SoundFiles folder under the application
        ' directory.
        If txtFileName.Text <> "" Then
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", txtFileName.Text)
        Else
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", System.AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\")
        End If

        Dim iType As VisTypeConstants = AxAudioVisualization21.VisType
        ' The visual type is stored as a number so that LoadFormState can map it back to a radio
        ' button.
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
    ''' <summary>
    ''' Lets the user pick an audio file, adds it to the recorded-files list with its size, duration
    ''' and folder, selects it, and remembers the folder and filter for the next time.
    ''' </summary>
    Private Sub PlaySoundFile()
        On Error Resume Next
        Dim FilterIndex As Short
        Dim sStartupPath As String
        Dim lvItem As ListViewItem

        sStartupPath = GetRegistrySetting("MinoTix", "Settings", "PlayFileStartDir", "c:\")

        ' FilterIndex is 1-based, so the default of 2 selects the MPEG entry of the filter list.
        FilterIndex = GetRegistrySetting("MinoTix", "Settings", "PlayFileFilterIndex", 2)
        With OpenFileDialog1
            .InitialDirectory = sStartupPath
            .Filter = "Wav files (*.wav)|*.wav|MPEG files (*.mp3;*.mp2;*.mp1;*.mpeg)|*.mp3;*.mp2;*.mp1;*.mpeg|Dialogic ADPCM files (*.vox)|*.vox|Raw files (*.raw;*.pcm;*.gsm;*adpcm)|*.raw;*.pcm;*.gsm;*adpcm| CCUIT G726 files (*.g726)|*.g726|CCUIT G721 files (*.g721)|*.g721|CCUIT G721 files (*.g723)|*.g723|Ogg Vorbis files (*.ogg)|*.ogg|AVI files (*.avi)|*.avi|MPPlus files (*.mpc;*.mp+)|*.mpc;*.mp+|WMA files (*.wma)|*.wma"
            .FilterIndex = FilterIndex
            .Title = "Play Sound File"

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' An empty name leaves without touching the list or the saved start folder and
                ' filter.
                If .FileName.Length = 0 Then Exit Sub

                Dim fi As New System.IO.FileInfo(.FileName)

                lvItem = New ListViewItem
                lvItem.Text = fi.Name
                lvItem.SubItems.Add(GetFileSize(.FileName))
                lvItem.SubItems.Add(GetAudioFileDuraion(.FileName))
                lvItem.SubItems.Add(fi.Directory.ToString() & "\")
                lvRecordedFiles.Items.Add(lvItem)

                ' Remembers the filter the user ended on so the next dialog opens with it.
                FilterIndex = .FilterIndex

            End If
            ' This runs even after a cancel, so the folder saved below comes from whatever
            ' FileName the dialog holds.
            sStartupPath = System.IO.Path.GetDirectoryName(.FileName)
        End With

        ' After a cancel this selects whichever item is last. With an empty list the index is -1
        ' and the error is skipped.
        TabControl1.SelectedIndex = 0
        lvRecordedFiles.Items(Me.lvRecordedFiles.Items.Count - 1).Selected = True


        SaveRegistrySetting("MinoTix", "Settings", "PlayFileStartDir", sStartupPath)
        SaveRegistrySetting("MinoTix", "Settings", "PlayFileFilterIndex", FilterIndex)

    End Sub
    ''' <summary>
    ''' The settings are saved on every close, so changes made during the session survive to the
    ''' next start.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveFormState()
    End Sub
    Private Sub cmdCodecConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCodecConfig.Click
        On Error Resume Next
        Dim Index As Short
        Dim iSel As Short

        ' The selection is captured before the settings dialog opens so it can be restored
        ' afterwards.
        iSel = cboOutputFormat.SelectedIndex

        Index = iSel

        ' These case numbers are cboOutputFormat indices: 0 MP3, 1 MP2, 2 WMA, 3 Ogg, 4 G721, 5
        ' G723, 6 G726, 7 VOX, 8 RAW, 9 PCM, 10 GSM, 11 A-law, 12 u-law, 13 ADPCM. They must match
        ' the combo order and the cases in LoadSelectedAudioFormat.
        Select Case Index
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
        ' Assigning the same index raises no SelectedIndexChanged. LoadSelectedAudioFormat is
        ' therefore called explicitly so that settings the dialog just stored are applied to
        ' AudioFile.
        cboOutputFormat.SelectedIndex = iSel
        LoadSelectedAudioFormat(iSel)
    End Sub
    Private Sub cboOutputFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOutputFormat.SelectedIndexChanged
        On Error Resume Next
        ' The index is recorded before the format is loaded, even if loading fails.
        CurrentSoundFormatIndex = cboOutputFormat.SelectedIndex
        LoadSelectedAudioFormat(cboOutputFormat.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Reads the stored codec settings for the format at iIndex, applies them to AudioFile and
    ''' shows the resulting format string. An index with no case leaves AudioFile unchanged.
    ''' </summary>
    Private Sub LoadSelectedAudioFormat(ByVal iIndex As Short)
        On Error Resume Next
        Dim nFreq As FrequencyConstants
        Dim nBit As BitsPerSampleConstants
        Dim nChannel As ChannelsConstants
        Dim nType As RawTypeCompressConstants
        Dim mnBitrate As BitrateConstants

        ' Both filters are enabled again before the format-specific setup runs.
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
                Dim i2 As Short
                i2 = GetRegistrySetting("MinoTix", "Settings", "WMAProfileType", 28)
                AudioFile.WmaFormatEnabled = True
                AudioFile.SetFormatWMA(i2)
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

                ' When VBR is on, min/max bitrates are used whether or not quality is enabled.
                ' Quality is used only with VBR off. With both off, the fixed bitrate is used.
                ' Unused bitrates get OGG_IGNORE and an unused quality gets -1. Channels are
                ' always 2.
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
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G721Freq", 0)
                AudioFile.SetFormatG721(nFreq)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 5
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G723Freq", 0)
                nBit = GetRegistrySetting("MinoTix", "Settings", "G723Bits", 0)
                AudioFile.SetFormatG723(nFreq, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 6
                nFreq = GetRegistrySetting("MinoTix", "Settings", "G726Freq", 0)
                nBit = GetRegistrySetting("MinoTix", "Settings", "G726Bits", 0)
                AudioFile.SetFormatG726(nFreq, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 7
                nFreq = GetRegistrySetting("MinoTix", "Settings", "VOXFreq", 8000)
                AudioFile.SetFormatVOX(nFreq)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 8
                nFreq = GetRegistrySetting("MinoTix", "Settings", "RAWFreq", 44100)
                nChannel = GetRegistrySetting("MinoTix", "Settings", "RAWChannels", 2)
                nType = GetRegistrySetting("MinoTix", "Settings", "RAWType", 1)
                nBit = GetRegistrySetting("MinoTix", "Settings", "RAWBits", 2)
                AudioFile.SetFormatRAW(nType, nFreq, nChannel, nBit)
                txtSelOutputFormat.Text = AudioFile.FormatString
            Case 9
                nFreq = GetRegistrySetting("MinoTix", "Settings", "PCMFreq", 0)
                nBit = GetRegistrySetting("MinoTix", "Settings", "PCMBits", 0)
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

    ''' <summary>
    ''' This list must stay in step with EnableControls so every control disabled here is enabled
    ''' again.
    ''' </summary>
    Private Sub DisableControls()
        On Error Resume Next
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
        SliderBusy = True
        ' A paused playback is closed and the play button reset before the user drags to a new
        ' position.
        If flgPlay = True And flgPause = True Then
            flgPause = False
            flgPlay = False
            AudioFile.CloseFile()
            NCTPlayButtonB1.Stop()

        End If

    End Sub
#Region "SliderIceBlue"
    ''' <summary>
    ''' This is ignored unless a mouse-down on the slider set SliderBusy first.
    ''' </summary>
    Private Sub NCTSliderB1_MouseUpEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles NCTSliderB1.MouseUpEvent
        On Error Resume Next

        If SliderBusy = False Then
            Exit Sub
        End If


        ' The device is restarted and the file is repositioned before any buffer is loaded, so
        ' playback resumes from the new position.
        AudioPlayer.RestartDevice()
        ' NCTSliderB1.Value is read as a percentage of the file's length. For example, a value of
        ' 25 in a file of 4,000,000 samples seeks to sample 1,000,000. CInt rounds a fractional
        ' result to the nearest sample.
        StartSamples = AudioFile.SeekFile(CInt(NCTSliderB1.Value / 100 * AudioFile.nSamples), FileSeekConstants.FILE_SEEK_SAMPLES)
        LoadPlayBuffer()
        LoadPlayBuffer()
        ' SliderBusy is cleared last, so a later mouse-up without a matching mouse-down does
        ' nothing.
        SliderBusy = False
    End Sub
#End Region
End Class
