''' <summary>
''' Lets the user pick a sample rate and a bits setting for G.723 output, applies them to the owner
''' form's AudioFile, and saves them in the registry. Both values live in the shared freq and bits
''' fields: Load fills them from the registry and checks the matching radio buttons, each
''' CheckedChanged handler writes its own fixed value into a field, and Apply reads the fields. The
''' caller must set frm before the form loads, since Load and Apply both reach the owner form
''' through it.
''' </summary>
Public Class frmG723
    ''' <summary>
    ''' Sample rate in hertz, held in the library's enum type; integer literals are assigned to it
    ''' throughout this form.
    ''' </summary>
    Dim freq As NCTAUDIOFILE2Lib.FrequencyConstants
    ''' <summary>
    ''' Bits setting; the buttons give only 3 or 5.
    ''' </summary>
    Dim bits As NCTAUDIOFILE2Lib.BitsPerSampleConstants
    Public frm As frmMain

    Private Sub rbFQ8000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ8000.CheckedChanged
        On Error Resume Next

        ' Each rate handler stores the rate named on its button, and Load's Select Case uses the
        ' same values to pick the button back out.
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

    Private Sub rbFQ24000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ24000.CheckedChanged
        On Error Resume Next

        freq = 24000
    End Sub

    Private Sub rbFQ32000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ32000.CheckedChanged
        On Error Resume Next

        freq = 32000
    End Sub

    Private Sub rbBits3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits3.CheckedChanged
        On Error Resume Next

        bits = 3
    End Sub

    Private Sub rbBits5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBits5.CheckedChanged
        On Error Resume Next

        bits = 5
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next

        ' Closes without touching the registry, so the next load shows the last applied settings.
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next

        ' The registry is written only when this call takes the format.
        Me.frm.AudioFile.SetFormatG723(freq, bits)
        ' When FormatRefused reports True, the sub returns before either registry write, so the
        ' stored settings stay as they were.
        If FormatRefused(frm) Then Exit Sub
        ' These keys are the ones Load reads on the next open, so applied values come back as the
        ' default selection.
        SaveRegistrySetting("MinoTix", "Settings", "G723Freq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "G723Bits", bits)

        frm.AudioFile.SetFormatG723(freq, bits)
        Me.Close()
    End Sub

    Private Sub frmG723_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Me.frm.btnAdvanced1.Enabled = True
        ' A missing key reads as 8000 Hz and 3 kbps, which G.723 can store.
        freq = GetRegistrySetting("MinoTix", "Settings", "G723Freq", 8000)
        bits = GetRegistrySetting("MinoTix", "Settings", "G723Bits", 3)

        ' A stored rate with no case here, such as 9000, leaves every rate button unchecked and
        ' freq keeps 9000.
        Select Case freq
            Case 6000 : rbFQ6000.Checked = True : Exit Select
            Case 8000 : rbFQ8000.Checked = True : Exit Select
            Case 11025 : rbFQ11025.Checked = True : Exit Select
            Case 12000 : rbFQ12000.Checked = True : Exit Select
            Case 16000 : rbFQ16000.Checked = True : Exit Select
            Case 22050 : rbFQ22050.Checked = True : Exit Select
            Case 24000 : rbFQ24000.Checked = True : Exit Select
            Case 32000 : rbFQ32000.Checked = True : Exit Select
            Case 44100 : rbFQ44100.Checked = True : Exit Select
            Case 48000 : rbFQ48000.Checked = True : Exit Select
        End Select

        ' An unknown value such as 4 falls to Case Else; checking rbBits3 fires its handler, which
        ' resets bits to 3.
        Select Case bits
            Case 3 : rbBits3.Checked = True
            Case 5 : rbBits5.Checked = True
            Case Else : rbBits3.Checked = True
        End Select
    End Sub

    Private Sub rbFQ22050_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ22050.CheckedChanged
        On Error Resume Next

        ' Completes the rate set; Load's case 22050 checks this button.
        freq = 22050
    End Sub
End Class
