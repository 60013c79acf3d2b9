' A dialog that lets the user choose a sample rate for GSM output, saves the choice in the
' registry and applies it to the main form's audio file. On load it reads the saved rate and
' checks the matching radio button. Each radio button's CheckedChanged handler writes its rate
' constant into the shared freq field. Nothing reaches the audio file until Apply, which hands
' freq to frm.AudioFile, stops if FormatRefused reports a rejection, and only then saves and
' closes.
Imports MinoTix.modMain
Public Class frmGSM


    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The rate currently chosen. Load and every radio handler write it, and Apply reads it; no
    ''' other state links the handlers.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    ''' <summary>
    ''' The owning main form. The caller must set it before the dialog loads, because Load enables
    ''' one of its buttons and Apply sets the format on its AudioFile.
    ''' </summary>
    Public frm As frmMain

    ''' <summary>
    ''' None of the rate handlers test Checked, so each one also runs when its button is being
    ''' cleared. freq holds the constant from whichever handler ran last.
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
    ''' Closing without Apply leaves both the registry value and the audio file format as they were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        ' The format is applied first so that FormatRefused can judge whether the audio component
        ' accepts this rate. On a refusal the sub exits, so nothing is saved and the dialog stays
        ' open for another choice.
        frm.AudioFile.SetFormatGSM(freq)
        If FormatRefused(frm) Then Exit Sub
        ' The rate is saved only after it is accepted, so the next Load preselects a rate that
        ' worked.
        SaveRegistrySetting("MinoTix", "Settings", "GSMFreq", freq)
        frm.AudioFile.SetFormatGSM(freq)
        Me.Close()
    End Sub

    Private Sub rbFQ88200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ88200.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ96000.CheckedChanged
        On Error Resume Next
        freq = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_96000
    End Sub

    Private Sub frmGSM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' This button on the main form is enabled every time this dialog loads, whatever rate is
        ' then chosen.
        frm.btnAdvanced1.Enabled = True
        ' When no value is stored, 8000 is the default.
        freq = GetRegistrySetting("MinoTix", "Settings", "GSMFreq", 8000)
        ' Checking a button raises its CheckedChanged, which writes the same constant back into
        ' freq. If the stored value matches no case, no button is checked and freq keeps the value
        ' read from the registry.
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
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_88200
                rbFQ88200.Checked = True
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_96000
                rbFQ96000.Checked = True
        End Select
    End Sub
End Class
