' Lets the user pick a sample frequency and a G726 bit-rate constant for the main form's audio
' component, and keeps the choice between runs. Load reads the two stored settings into the freq
' and bits fields and checks the matching radio buttons. Each radio button's handler writes its
' own constant into one of those fields. Apply sends the pair to frm.AudioFile.SetFormatG726 and
' checks FormatRefused before it saves both settings and closes. Cancel closes without sending or
' saving anything.
Imports NCTAUDIOFILE2Lib

Public Class frmG726
    ''' <summary>
    ''' Load seeds this from the stored setting, the frequency handlers overwrite it, and Apply
    ''' sends and saves whatever it holds at that moment.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    ''' <summary>
    ''' Load, the four bit-rate handlers and Apply share this in the same way that they share freq.
    ''' </summary>
    Dim bits As NCTAUDIOFILE2Lib.BitsPerSampleConstants
    ''' <summary>
    ''' The caller must set this before the form loads, because Load and btnApply_Click both read
    ''' it.
    ''' </summary>
    Public frm As frmMain

    Private Sub rbFQ8000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        ' Under On Error Resume Next, any statement that raises an error is skipped and execution
        ' continues with the next statement. Every handler in this form uses it.
        On Error Resume Next
        ' The handler does not read Checked, so it runs and assigns its constant both when its
        ' button is checked and when it is cleared.
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ11025.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ6000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_6000
    End Sub


    Private Sub rbFQ48000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ48000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
    End Sub

    Private Sub rbFQ44100_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ44100.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
    End Sub

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ16000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000
    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ12000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_12000
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
    End Sub

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ24000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ32000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000
    End Sub

    Private Sub rbBits2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBits2.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_2
    End Sub

    Private Sub rbBits4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBits4.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_4
    End Sub

    ''' <summary>
    ''' The designer checks this button, labelled 3 kbps, so BITRATE_3 is the default.
    ''' </summary>
    Private Sub rbBits3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBits3.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_3
    End Sub

    Private Sub rbBits5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBits5.CheckedChanged
        On Error Resume Next
        bits = NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_5
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        ' Closing here skips SetFormatG726 and both saves, so the stored settings stay as they
        ' were.
        Me.Close()
    End Sub

    Private Sub frmG726_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' The defaults of 8000 Hz and BITRATE_3 apply when no value has been stored yet.
        freq = GetRegistrySetting("MinoTix", "Settings", "G726Freq", NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000)
        bits = GetRegistrySetting("MinoTix", "Settings", "G726Bits", NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_3)

        ' Checking a button fires its handler, which assigns the same constant back to the field.
        ' For example, if G726Freq holds FREQUENCY_16000, rbFQ16000 is checked and freq is set to
        ' FREQUENCY_16000 again.
        Select Case freq
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_6000
                rbFQ6000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
                rbFQ8000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
                rbFQ11025.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_12000
                rbFQ12000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000
                rbFQ16000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
                rbFQ22050.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
                rbFQ24000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000
                rbFQ32000.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
                rbFQ44100.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
                rbFQ48000.Checked = True
        End Select
        ' If the stored value matches none of these cases, no button is changed and bits keeps the
        ' stored value, whichever button is currently checked.
        Select Case bits
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_2
                rbBits2.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_3
                rbBits3.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_4
                rbBits4.Checked = True
            Case NCTAUDIOFILE2Lib.BitsPerSampleConstants.BITSPERSAMPLE_G726_BITRATE_5
                rbBits5.Checked = True
        End Select
    End Sub


    ''' <summary>
    ''' The values are saved and the dialog closes only when the component takes the format.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' Because errors are suppressed, a failure raised by this call does not stop the method.
        ' FormatRefused on the next line is what decides whether the method goes on.
        frm.AudioFile.SetFormatG726(freq, bits)
        If FormatRefused(frm) Then Exit Sub
        ' These use the same key names that Load reads, so the next time the form opens it starts
        ' from this pair.
        SaveRegistrySetting("MinoTix", "Settings", "G726Freq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "G726Bits", bits)
        frm.AudioFile.SetFormatG726(freq, bits)
        Me.Close()
    End Sub

End Class
