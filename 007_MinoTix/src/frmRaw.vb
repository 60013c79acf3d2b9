''' <summary>
''' Lets the user pick a raw audio format (compression type, sample rate, channel count and bit
''' depth) and applies it to the owning main form's AudioFile. On load it restores the last values
''' from the registry into four fields, then reflects them in the radio buttons and combo boxes.
''' Changing those controls writes back into the same fields through their event handlers. Apply
''' rejects one combination, passes the fields to SetFormatRAW and, if the format is accepted, saves
''' them to the registry. Every handler uses On Error Resume Next, so a failing statement is skipped
''' and the handler carries on.
''' </summary>
Public Class frmRaw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields hold the current format choices. They are set from the registry on load, then
    ''' by the control handlers, and Apply reads them.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    Dim channels As NCTAUDIOFILE2Lib.ChannelsConstants
    Dim bits As NCTAUDIOFILE2Lib.BitsPerSampleConstants
    Dim compressiontype As NCTAUDIOFILE2Lib.RawTypeCompressConstants
    ''' <summary>
    ''' This is the owning main form, and it must be assigned before this form loads, because Load
    ''' and Apply reach its button and AudioFile through it.
    ''' </summary>
    Public frm As frmMain

    Private Sub rbFQ8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next

        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025

    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_6000
    End Sub

    Private Sub rbFQ48000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
    End Sub

    Private Sub rbFQ44100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next

        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
    End Sub

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000

    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_12000
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next

        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
    End Sub

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        ' Closing without Apply leaves AudioFile and the registry unchanged, and the chosen values
        ' are dropped with the form.
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' This rejects 11025 Hz with the first channel entry (mono) and the third format entry,
        ' which the format handler maps to MS ADPCM. For example, 11025 Hz with channel index 0
        ' and format index 2 shows the warning and leaves the form open, with nothing applied or
        ' saved.
        If rbFQ11025.Checked = True And cboChannels.SelectedIndex = 0 And cboWavFormat.SelectedIndex = 2 Then
            MsgBox("Please select a different frequency!", MsgBoxStyle.Exclamation, "Invalid format")
            Exit Sub
        End If

        ' The settings below are saved only when SetFormatRAW takes the format.
        frm.AudioFile.SetFormatRAW(compressiontype, freq, channels, bits)
        ' Because of Resume Next, an error raised inside SetFormatRAW still reaches this check, so
        ' the check alone decides whether to stop before saving.
        If FormatRefused(frm) Then Exit Sub
        SaveRegistrySetting("MinoTix", "Settings", "RAWType", compressiontype)
        SaveRegistrySetting("MinoTix", "Settings", "RAWBits", bits)
        SaveRegistrySetting("MinoTix", "Settings", "RAWFreq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "RAWChannels", channels)
        ' The combo index is stored alongside the channel constant because Load restores the
        ' channel combo by index, not from the channel value.
        SaveRegistrySetting("MinoTix", "Settings", "RAWChannelIndex", cboChannels.SelectedIndex)

        frm.AudioFile.SetFormatRAW(compressiontype, freq, channels, bits)
        Me.Close()
    End Sub

    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        ' Index 0 means mono, and every other index maps to stereo, including index 2, which the
        ' format handler picks for PCM.
        If cboChannels.SelectedIndex = 0 Then
            channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO
        Else
            channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_STEREO
        End If

    End Sub

    Private Sub rbFQ88200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_96000
    End Sub

    Private Sub frmRaw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' On first run the defaults apply: 8000 for the rate, 2 for channels and type, 16 bits,
        ' and channel index 2. The returned numbers are converted to the enum types as they are
        ' assigned.
        freq = GetRegistrySetting( _
        "MinoTix", "Settings", "RAWFreq", 8000)
        channels = GetRegistrySetting( _
    "MinoTix", "Settings", "RAWChannels", 2)
        compressiontype = GetRegistrySetting( _
        "MinoTix", "Settings", "RAWType", 2)
        bits = GetRegistrySetting( _
        "MinoTix", "Settings", "RAWBits", 16)

        Dim index As Integer
        index = GetRegistrySetting( _
     "MinoTix", "Settings", "RAWChannelIndex", 2)

        ' When the selected index changes, cboWavFormat_SelectedIndexChanged runs and resets
        ' compressiontype and the channel combo. A stored type other than GSM or IMA ADPCM ends up
        ' as MS ADPCM at index 2.
        Select Case compressiontype
            Case NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_GSM
                cboWavFormat.SelectedIndex = 0
            Case NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_IMA_ADPCM
                cboWavFormat.SelectedIndex = 1
            Case NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_MS_ADPCM
                cboWavFormat.SelectedIndex = 2
            Case Else
                cboWavFormat.SelectedIndex = 2
        End Select

        ' When a button's checked state changes, its CheckedChanged handler writes freq back. A
        ' stored rate not listed here falls back to the 8000 button, whose handler then sets freq
        ' to 8000.
        Select Case freq
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
                rbFQ8000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
                rbFQ11025.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
                rbFQ22050.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
                rbFQ44100.Checked = True
            Case Else
                rbFQ8000.Checked = True
        End Select
        ' This runs after the format selection so that the saved channel index overrides the one
        ' the format handler just picked. cboChannels' own handler then sets channels from it.
        cboChannels.SelectedIndex = index
        ' A stored bit depth that matches none of the four constants checks no button and leaves
        ' bits at the stored value.
        Select Case bits
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_8
                rbBits8.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_16
                rbBits16.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_24
                rbBits24.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_32
                rbBits32.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Each format forces a channel choice. GSM locks the combo to index 0 (mono), IMA and MS ADPCM
    ''' preselect index 1 but leave it editable, and any other index picks PCM with channel index 2.
    ''' </summary>
    Private Sub cboWavFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWavFormat.SelectedIndexChanged
        On Error Resume Next
        Select Case cboWavFormat.SelectedIndex
            Case 0
                ' The index is set before the combo is disabled, so that channels becomes mono
                ' through cboChannels_SelectedIndexChanged.
                cboChannels.SelectedIndex = 0
                cboChannels.Enabled = False
                compressiontype = NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_GSM
            Case 1
                cboChannels.Enabled = True
                cboChannels.SelectedIndex = 1
                compressiontype = NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_IMA_ADPCM
            Case 2
                cboChannels.Enabled = True
                cboChannels.SelectedIndex = 1
                compressiontype = NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_MS_ADPCM
            Case Else
                cboChannels.Enabled = True
                cboChannels.SelectedIndex = 2
                compressiontype = NCTAUDIOFILE2Lib.RawTypeCompressConstants.NCT_RAW_TYPE_PCM
        End Select
    End Sub

    Private Sub rbBits8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits8.CheckedChanged

        On Error Resume Next
        ' The bit-depth buttons only record their constant in bits. The value takes effect when
        ' Apply passes it to SetFormatRAW and is saved only if that format is accepted.
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_8

    End Sub

    Private Sub rbBits16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits16.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_16

    End Sub

    Private Sub rbBits24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits24.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_24

    End Sub

    Private Sub rbBits32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits32.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.NCT_BS_32
    End Sub


End Class
