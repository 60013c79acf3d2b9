''' <summary>
''' A dialog for choosing the u-law sample rate and channel mode of the main form's audio file,
''' restoring the last choice from the registry and storing the new one when applied. On Load it
''' reads the saved rate and channels into freq and channels, then checks the matching radio button
''' and combo entry. Each radio handler and the combo handler overwrite those two fields as the user
''' changes the controls. Apply hands both fields to frm.AudioFile and saves them only if the main
''' form does not refuse the format. Every handler uses On Error Resume Next, so a failing statement
''' is skipped and the rest of that handler still runs.
''' </summary>
Public Class frmULaw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chosen rate, shared between the control handlers, Load and Apply; it holds whatever
    ''' value was last written, from the registry or from a radio button.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    Dim bits As NCTAUDIOFILE2Lib.BitsPerSampleConstants
    Dim channels As NCTAUDIOFILE2Lib.ChannelsConstants

    ''' <summary>
    ''' The owning main form; it must be assigned before the dialog loads, because Load and Apply
    ''' reach through it and any failure there is silently skipped.
    ''' </summary>
    Public frm As frmMain

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each rate handler has the same shape: it records one fixed rate constant in freq whenever
    ''' that button's Checked state changes.
    ''' </summary>
    Private Sub rbFQ8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ6000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_6000
    End Sub

    Private Sub rbFQ48000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ48000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
    End Sub

    Private Sub rbFQ44100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
    End Sub

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ16000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000
    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ12000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_12000
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
    End Sub

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ24000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ32000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000
    End Sub

    ''' <summary>
    ''' Closes the dialog and leaves the audio file and the registry as they were, so any changed
    ''' selection is discarded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' The format is set first so that FormatRefused can judge it against the main form's
        ' state.
        frm.AudioFile.SetFormatULAW(freq, channels)
        ' If refused, the handler returns before saving and keeps the dialog open, so the stored
        ' setting stays unchanged.
        If FormatRefused(frm) Then Exit Sub
        Call SaveRegistrySetting("MinoTix", "Settings", "ULAWFreq", freq)
        Call SaveRegistrySetting("MinoTix", "Settings", "ULAWChannels", channels)
        frm.AudioFile.SetFormatULAW(freq, channels)
        Me.Close()
    End Sub

    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        ' Index 0 means mono; any other index, including -1 for no selection, gives stereo.
        If cboChannels.SelectedIndex = 0 Then
            channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO
        Else
            channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_STEREO
        End If
    End Sub

    Private Sub frmULaw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' The last argument is passed to GetRegistrySetting with the value name, 8000 for the rate
        ' and 1 for the channels.
        freq = GetRegistrySetting("MinoTix", "Settings", "ULAWFreq", 8000)
        channels = GetRegistrySetting("MinoTix", "Settings", "ULAWChannels", 1)
        ' Checking a button raises its CheckedChanged handler, which writes the same rate back
        ' into freq. A stored rate matching none of the cases checks no button, and freq keeps the
        ' value read from the registry.
        Select Case freq
            Case 6000
                rbFQ6000.Checked = True
            Case 8000
                rbFQ8000.Checked = True
            Case 11025
                rbFQ11025.Checked = True
            Case 12000
                rbFQ12000.Checked = True
            Case 16000
                rbFQ16000.Checked = True
            Case 22050
                rbFQ22050.Checked = True
            Case 24000
                rbFQ24000.Checked = True
            Case 32000
                rbFQ32000.Checked = True
            Case 44100
                rbFQ44100.Checked = True
            Case 48000
                rbFQ48000.Checked = True
            Case 88200
                rbFQ88200.Checked = True
            Case 96000
                rbFQ96000.Checked = True
        End Select
        ' Setting SelectedIndex raises the combo handler, so channels is rewritten from the index
        ' chosen here.
        Select Case channels
            Case NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO
                cboChannels.SelectedIndex = 0
            Case NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_STEREO
                cboChannels.SelectedIndex = 1
            ' Any unrecognized stored channel value selects index 1, and the combo handler then
            ' sets channels to stereo.
            Case Else
                cboChannels.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' The 88200 and 96000 handlers follow the same pattern as the lower rates and match the last
    ''' two cases in Load.
    ''' </summary>
    Private Sub rbFQ88200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ88200.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ96000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_96000
    End Sub

End Class
