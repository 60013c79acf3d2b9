' Lets the user pick a PCM sample rate, bit depth and channel count and applies them to the main
' form's audio file. On load the stored choices are read from the registry and shown by checking
' the matching radio buttons and combo entry. The change handlers copy each pick into three
' fields. Apply passes those fields to SetFormatPCM and writes them back to the registry unless
' FormatRefused reports the format was not taken. Every handler runs under On Error Resume Next,
' so a failing line is skipped rather than stopping the handler.
Imports NCTAUDIOFILE2Lib

Partial Public Class frmPCM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are typed as the library's format enums but are assigned plain numbers (Hz,
    ''' bits, channel count), which go to SetFormatPCM unchanged.
    ''' </summary>
    Dim freq As FrequencyConstants
    Dim bits As BitsPerSampleConstants
    Dim channels As ChannelsConstants
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load and Apply both reach the main form
    ''' and its AudioFile through it.
    ''' </summary>
    Public frm As frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each sample-rate button writes its own rate into freq. The handler does not test Checked, so
    ''' it runs both when the button is selected and when it is cleared.
    ''' </summary>
    Private Sub rbFQ8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        On Error Resume Next
        freq = 8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next
        freq = 11025
    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ6000.CheckedChanged
        On Error Resume Next
        freq = 6000
    End Sub

    Private Sub rbFQ48000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ48000.CheckedChanged
        On Error Resume Next
        freq = 48000
    End Sub

    Private Sub rbFQ44100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next
        freq = 44100
    End Sub

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ16000.CheckedChanged
        On Error Resume Next
        freq = 16000
    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ12000.CheckedChanged
        On Error Resume Next
        freq = 12000
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next
        freq = 22050
    End Sub

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ24000.CheckedChanged
        On Error Resume Next
        freq = 24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ32000.CheckedChanged
        On Error Resume Next
        freq = 32000
    End Sub

    ''' <summary>
    ''' The bit-depth buttons follow the same pattern as the rate buttons, writing 8, 16, 24 or 32
    ''' into bits.
    ''' </summary>
    Private Sub rbBits8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits8.CheckedChanged
        On Error Resume Next
        bits = 8
    End Sub

    Private Sub rbBits24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits24.CheckedChanged
        On Error Resume Next
        bits = 24
    End Sub

    Private Sub rbBits16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits16.CheckedChanged
        On Error Resume Next
        bits = 16
    End Sub

    Private Sub rbBits32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits32.CheckedChanged
        On Error Resume Next
        bits = 32
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the current fields first. If FormatRefused returns True, the sub exits before saving
    ''' or closing, so the dialog stays open and the stored settings keep their earlier values.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        frm.AudioFile.SetFormatPCM(freq, channels, bits)
        ' The choice is stored only once it is taken.
        If FormatRefused(frm) Then Exit Sub
        ' Uses the same value names that Load reads, so the next opening starts from this choice.
        SaveRegistrySetting("MinoTix", "Settings", "PCMFreq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "PCMBits", bits)
        SaveRegistrySetting("MinoTix", "Settings", "PCMChannels", channels)
        frm.AudioFile.SetFormatPCM(freq, channels, bits)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enables a button on the main form and then restores the last saved format. Checking a radio
    ''' button or setting SelectedIndex here raises the change handlers, which write the same value
    ''' back into the fields.
    ''' </summary>
    Private Sub frmPCM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' The defaults are the designer's checked buttons, 44100 Hz and 16 bits.
        freq = GetRegistrySetting("MinoTix", "Settings", "PCMFreq", 44100)
        bits = GetRegistrySetting("MinoTix", "Settings", "PCMBits", 16)
        channels = GetRegistrySetting("MinoTix", "Settings", "PCMChannels", 2)

        ' For example, a stored 22050 checks rbFQ22050. There is no Case Else, so an unlisted
        ' stored rate checks no button and freq keeps that stored number.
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
        End Select

        Select Case bits
            Case 8
                rbBits8.Checked = True
            Case 16
                rbBits16.Checked = True
            Case 24
                rbBits24.Checked = True
            Case 32
                rbBits32.Checked = True
        End Select

        ' Index 0 is mono and index 1 is stereo. A stored count other than 1 or 2 selects the
        ' stereo entry.
        Select Case channels
            Case 1
                cboChannels.SelectedIndex = 0
            Case 2
                cboChannels.SelectedIndex = 1
            Case Else
                cboChannels.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Only index 0 gives mono. Every other index, including -1 when nothing is selected, gives 2
    ''' channels.
    ''' </summary>
    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        If cboChannels.SelectedIndex = 0 Then
            channels = 1
        Else
            channels = 2
        End If
    End Sub
End Class
