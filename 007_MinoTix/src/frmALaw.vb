' Lets the user pick a sample rate and a mono or stereo channel layout for A-law output, then
' hands them to the main form's audio file object. The radio buttons and the channel list write
' into the two shared fields freq and channels. Load fills those fields from the registry and then
' selects the matching controls, which runs the same handlers. Apply passes the pair to
' SetFormatALAW and, unless FormatRefused objects, stores it back to the registry and closes.
' Every handler runs under On Error Resume Next, so a failing line is skipped and the next one
' runs.
Imports NCTAUDIOFILE2Lib
Imports NCTAUDIOFILE2Lib.FrequencyConstants
Imports NCTAUDIOFILE2Lib.ChannelsConstants

Public Class frmALaw
    ''' <summary>
    ''' Holds the pending choice between events; the radio handlers store plain integer rates
    ''' straight into this enum-typed field.
    ''' </summary>
    Dim freq As FrequencyConstants
    Dim channels As ChannelsConstants
    ''' <summary>
    ''' Must be assigned by the caller before the form loads, because Load, Apply and the format
    ''' check all reach through it to the main form.
    ''' </summary>
    Public frm As frmMain
    Private Sub rbFQ8000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        ' Each rate handler only records its rate; it fires whenever the button's checked state
        ' changes, including when Load checks it.
        On Error Resume Next
        freq = 8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next
        freq = 11025
    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ6000.CheckedChanged
        On Error Resume Next
        freq = 6000
    End Sub

    Private Sub rbFQ48000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ48000.CheckedChanged
        On Error Resume Next
        freq = 48000
    End Sub

    Private Sub rbFQ44100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next
        freq = 44100
    End Sub

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ16000.CheckedChanged
        On Error Resume Next
        freq = 16000
    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ12000.CheckedChanged
        On Error Resume Next
        freq = 12000
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next
        freq = 22050
    End Sub

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ24000.CheckedChanged
        On Error Resume Next
        freq = 24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ32000.CheckedChanged
        On Error Resume Next
        freq = 32000
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' The dialog closes only when the format is taken.
        frm.AudioFile.SetFormatALAW(freq, channels)
        ' A refused format leaves the dialog open and the registry untouched, so the stored values
        ' stay the last accepted pair.
        If FormatRefused(frm) Then Exit Sub
        ' Saved under the same keys Load reads, so the next opening shows this choice.
        SaveRegistrySetting("MinoTix", "Settings", "ALAWFreq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "ALAWChannels", channels)
        frm.AudioFile.SetFormatALAW(freq, channels)
        Me.Close()
    End Sub

    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        ' Index 0 means mono; any other index, including -1 when nothing is selected, falls
        ' through to stereo.
        If cboChannels.SelectedIndex = 0 Then
            channels = CHANNELS_MONO
            Exit Sub
        End If
        channels = CHANNELS_STEREO
    End Sub

    Private Sub rbFQ88200_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ88200.CheckedChanged
        On Error Resume Next
        freq = 88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ96000.CheckedChanged
        On Error Resume Next
        freq = 96000
    End Sub

    Private Sub frmALaw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' If frm is Nothing this line fails and is skipped, and loading still goes on.
        frm.btnAdvanced1.Enabled = True
        ' The defaults 8000 and 1 apply when no setting has been stored yet.
        freq = GetRegistrySetting("MinoTix", "Settings", "ALAWFreq", 8000)
        channels = GetRegistrySetting("MinoTix", "Settings", "ALAWChannels", 1)

        ' A stored rate that matches none of the cases checks no button, and freq keeps the value
        ' just read.
        Select Case freq
            Case FREQUENCY_6000
                rbFQ6000.Checked = True
            Case FREQUENCY_8000
                rbFQ8000.Checked = True
            Case FREQUENCY_11025
                rbFQ11025.Checked = True
            Case FREQUENCY_12000
                rbFQ12000.Checked = True
            Case FREQUENCY_16000
                rbFQ16000.Checked = True
            Case FREQUENCY_22050
                rbFQ22050.Checked = True
            Case FREQUENCY_24000
                rbFQ24000.Checked = True
            Case FREQUENCY_32000
                rbFQ32000.Checked = True
            Case FREQUENCY_44100
                rbFQ44100.Checked = True
            Case FREQUENCY_48000
                rbFQ48000.Checked = True
            Case FREQUENCY_88200
                rbFQ88200.Checked = True
            Case FREQUENCY_96000
                rbFQ96000.Checked = True
        End Select

        Select Case channels
            Case CHANNELS_MONO
                cboChannels.SelectedIndex = 0
            Case CHANNELS_STEREO
                cboChannels.SelectedIndex = 1
            ' Any unrecognised stored channel value shows stereo, and setting the index runs the
            ' list handler, which sets channels to stereo so the field matches the display.
            Case Else
                cboChannels.SelectedIndex = 1
        End Select
    End Sub
End Class
