' Lets the user pick a sample rate for the G.721 format of the main form's AudioFile, and
' remembers that choice in the registry. Each radio button handler writes its rate into freq. Load
' reads the saved rate and checks the matching button. Apply sends freq to the audio file, saves
' it only if FormatRefused does not report a refusal, then closes the dialog. The caller must set
' frm before the form loads, because Load and Apply both reach through it.
Option Strict Off
Option Explicit On
Imports NCTAUDIOFILE2Lib
Public Class frmG721
Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Holds the rate the next Apply sends. It is set by Load and by whichever radio button handler
  ''' ran last.
  ''' </summary>
  Dim freq As FrequencyConstants
  Dim bits As BitsPerSampleConstants
  Public frm As frmMain

  ''' <summary>
  ''' None of these handlers reads Checked. The rate is assigned on every CheckedChanged event the
  ''' button raises.
  ''' </summary>
  Private Sub rbFQ8000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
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

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    On Error Resume Next
    Me.Close()
  End Sub

  ''' <summary>
  ''' With On Error Resume Next in effect, a failing call is skipped and the next statement runs.
  ''' </summary>
  Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
    On Error Resume Next
    frm.AudioFile.SetFormatG721(freq)
    ' On refusal the handler returns before saving or closing, so the dialog stays open and the
    ' registry keeps the old rate.
    If FormatRefused(frm) Then Exit Sub
    ' The saved value is what Load reads back next time the dialog opens.
    SaveRegistrySetting("MinoTix", "Settings", "G721Freq", freq)
    frm.AudioFile.SetFormatG721(freq)
    Me.Close()
  End Sub

  Private Sub frmG721_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next
    ' If frm is Nothing, this line's error is skipped under On Error Resume Next.
    frm.btnAdvanced1.Enabled = True
    ' The default is the designer's checked 44100 button. Checking a button here raises its
    ' handler, which writes the same value back to freq.
    freq = GetRegistrySetting("MinoTix", "Settings", "G721Freq", 44100)
    ' A stored rate outside these ten checks no button. In that case freq keeps that value, and
    ' Apply sends it unchanged.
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
  End Sub
End Class
