''' <summary>
''' Lets the user pick a VOX sample rate with radio buttons and applies it to the audio file object
''' reached through frm. Each rate button's CheckedChanged handler writes its number into freq. Load
''' seeds freq from the registry and checks the matching button. Apply passes freq to SetFormatVOX,
''' stops if FormatRefused reports a refusal, then saves the rate and applies it again. frm has to
''' be assigned before the form loads, because Load and Apply both act on the main form through it.
''' </summary>
Public Class frmVOX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the rate shown by the radio buttons. The handlers assign plain numbers such as 8000 to
    ''' this enum-typed field.
    ''' </summary>
    Private freq As NCTAUDIOFILE2Lib.FrequencyConstants
    Public frm As frmMain
    ''' <summary>
    ''' None of the rate handlers tests Checked, so each one also runs when its button is unchecked.
    ''' freq keeps the value from whichever event was raised last.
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
    ''' Closing here skips SetFormatVOX and the registry write, so the stored VOXFreq and the audio
    ''' format keep their earlier values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' The rate is stored and the form closes only when SetFormatVOX takes it.
        On Error Resume Next
        ' This first call is a trial. FormatRefused(frm) judges the outcome, and a refusal leaves
        ' the registry untouched and the dialog open.
        frm.AudioFile.SetFormatVOX(freq)
        If FormatRefused(frm) Then Exit Sub
        ' Load reads this same key back, so the rate saved here is preselected the next time the
        ' dialog opens.
        SaveRegistrySetting("MinoTix", "Settings", "VOXFreq", freq)
        frm.AudioFile.SetFormatVOX(freq)
        Me.Close()
    End Sub

    Private Sub rbFQ88200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ88200.CheckedChanged
        On Error Resume Next
        freq = 88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ96000.CheckedChanged
        On Error Resume Next
        freq = 96000
    End Sub

    Private Sub frmVOX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' A missing VOXFreq value yields 8000, which checks rbFQ8000 below.
        freq = GetRegistrySetting("MinoTix", "Settings", "VOXFreq", 8000)
        ' Checking a button raises its CheckedChanged, which writes the same rate back into freq.
        ' For example, a stored 22050 checks rbFQ22050, and its handler sets freq to 22050 again.
        ' A stored rate with no matching case changes no button, and freq keeps the stored number
        ' for Apply.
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
    End Sub
End Class
