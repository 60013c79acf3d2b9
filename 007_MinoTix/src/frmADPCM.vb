''' <summary>
''' Dialog for picking the ADPCM sample rate and channel count used by the main form's audio file.
''' On load it reads the saved choices from the registry and checks the matching controls, and their
''' change handlers copy each choice into the freq and channels fields. Apply passes those fields to
''' frm.AudioFile and stops if FormatRefused reports a rejection; otherwise it saves them to the
''' registry and closes. The frm field must be set before the form loads, because both Load and
''' Apply use it.
''' </summary>
Public Class frmADPCM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the current selection until Apply, set by Load and the control change handlers.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    Dim channels As NCTAUDIOFILE2Lib.ChannelsConstants
    Public frm As frmMain

    Private Sub rbFQ8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000

    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025

    End Sub


    Private Sub rbFQ44100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100

    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' The format is applied before the check so FormatRefused can judge this exact format; if
        ' it is refused, nothing is saved and the dialog stays open.
        frm.AudioFile.SetFormatADPCM(freq, channels)
        If FormatRefused(frm) Then Exit Sub
        SaveRegistrySetting("MinoTix", "Settings", "ADPCMFreq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "ADPCMChannels", channels)
        frm.AudioFile.SetFormatADPCM(freq, channels)
        Me.Close()
    End Sub

    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        ' Index 0 means mono, and any other index, including -1 with nothing selected, means
        ' stereo.
        If Me.cboChannels.SelectedIndex = 0 Then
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

    Private Sub frmADPCM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True

        ' Without saved values the defaults are 8000 and 1. A saved rate that matches none of the
        ' four cases below checks no radio button but remains in freq.
        freq = GetRegistrySetting("MinoTix", "Settings", "ADPCMFreq", 8000)
        channels = GetRegistrySetting("MinoTix", "Settings", "ADPCMChannels", 1)

        Select Case freq
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
                Me.rbFQ8000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
                Me.rbFQ11025.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
                Me.rbFQ22050.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
                Me.rbFQ44100.Checked = True
        End Select

        Select Case channels
            Case NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO
                Me.cboChannels.SelectedIndex = 0
            Case NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_STEREO
                Me.cboChannels.SelectedIndex = 1
            ' An unrecognised channel value selects the stereo entry, and when the index actually
            ' changes the SelectedIndexChanged handler then sets channels to stereo.
            Case Else
                Me.cboChannels.SelectedIndex = 1
        End Select
    End Sub

End Class
