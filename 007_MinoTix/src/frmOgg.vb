''' <summary>
''' Edits Ogg Vorbis encoding options (sample rate, nominal, minimum and maximum bitrate, a VBR
''' switch and a quality value) and hands them to frm.AudioFile. On Load the public fields are read
''' from the registry under MinoTix\Settings and mapped onto a combo box and four track bars. The
''' scroll handlers only refresh labels and keep the minimum slider at or below the maximum, except
''' the quality slider, which writes Quality directly. Apply maps the controls back into the fields,
''' checks the combination with IsFormatOggVorbisAvailable unless quality mode is on, then calls
''' SetFormat and saves to the registry before closing. The caller must assign frm before Apply or
''' SetFormat runs, since both dereference it.
''' </summary>
Public Class frmOGG

    ''' <summary>
    ''' Owning form; only its AudioFile is used here, for the format check and for applying the
    ''' format.
    ''' </summary>
    Public frm As frmMain


    ''' <summary>
    ''' Sample rate in Hz; Load and Apply translate it to and from the eight combo entries, 8000 to
    ''' 48000, by index.
    ''' </summary>
    Public Frequency As Long
    ''' <summary>
    ''' The bitrate fields hold kbit values from the fifteen-step table 8 to 320, while the sliders
    ''' hold the step index; for example 128 kbit is step 9.
    ''' </summary>
    Public Bitrate As Long
    Public MinBitrate As Long
    Public MaxBitrate As Long
    Public VbrEnabled As Boolean
    ''' <summary>
    ''' Copied straight into trbQuality.Value, so it has to lie within that slider's range; it
    ''' reaches SetFormatOggVorbis only in quality mode.
    ''' </summary>
    Public Quality As Long
    Public QualityEnabled As Boolean

    ''' <summary>
    ''' These defaults match the registry fallbacks in LoadSettingsFromRegistry, so SetFormat called
    ''' before the form has loaded takes the non-VBR, non-quality branch at 44100 Hz and 128 kbit.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Bitrate = 128
        MinBitrate = 128
        MaxBitrate = 128
        VbrEnabled = False
        Quality = 300
        QualityEnabled = False
        Frequency = 44100
    End Sub


#Region "Dialogs procs"

    ''' <summary>
    ''' Writes every field as a named value; with On Error Resume Next a failing write is skipped
    ''' and the remaining ones still run. Only ApplySettings calls it, after SetFormat.
    ''' </summary>
    Private Sub SaveToRegistry()
        On Error Resume Next

        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggFreq", Frequency)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggBitrate", Bitrate)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggMinBitrate", MinBitrate)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggMaxBitrate", MaxBitrate)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggVbrEnabled", VbrEnabled)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggQuality", Quality)
        modMain.SaveRegistrySetting("MinoTix", "Settings", "OggQualityEnabled", QualityEnabled)

    End Sub


    ''' <summary>
    ''' Each read falls back to the same default the constructor uses when the value is absent. Only
    ''' Load calls it, so the fields reflect the registry only once the form has loaded.
    ''' </summary>
    Private Sub LoadSettingsFromRegistry()
        On Error Resume Next

        Frequency = GetRegistrySetting("MinoTix", "Settings", "OggFreq", 44100)

        Bitrate = GetRegistrySetting("MinoTix", "Settings", "OggBitrate", 128)

        MinBitrate = GetRegistrySetting("MinoTix", "Settings", "OggMinBitrate", 128)

        MaxBitrate = GetRegistrySetting("MinoTix", "Settings", "OggMaxBitrate", 128)

        VbrEnabled = GetRegistrySetting("MinoTix", "Settings", "OggVbrEnabled", False)

        Quality = GetRegistrySetting("MinoTix", "Settings", "OggQuality", 300)

        QualityEnabled = GetRegistrySetting("MinoTix", "Settings", "OggQualityEnabled", False)

    End Sub

    ''' <summary>
    ''' Order matters: the fields are loaded first, each control is positioned from them, then the
    ''' scroll handlers are invoked by hand to rebuild the labels from the slider positions. A
    ''' stored value that matches no Case leaves its control at the designer's setting.
    ''' </summary>
    Private Sub frmOGG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        LoadSettingsFromRegistry()

        'Frequency
        Select Case Frequency
            Case 8000
                cmbFrequency.SelectedIndex = 0
            Case 11025
                cmbFrequency.SelectedIndex = 1
            Case 16000
                cmbFrequency.SelectedIndex = 2
            Case 22050
                cmbFrequency.SelectedIndex = 3
            Case 24000
                cmbFrequency.SelectedIndex = 4
            Case 32000
                cmbFrequency.SelectedIndex = 5
            Case 44100
                cmbFrequency.SelectedIndex = 6
            Case 48000
                cmbFrequency.SelectedIndex = 7
        End Select


        'Bitrate
        Select Case Bitrate
            Case 8
                trbBitrate.Value = 0
            Case 16
                trbBitrate.Value = 1
            Case 24
                trbBitrate.Value = 2
            Case 32
                trbBitrate.Value = 3
            Case 48
                trbBitrate.Value = 4
            Case 56
                trbBitrate.Value = 5
            Case 64
                trbBitrate.Value = 6
            Case 96
                trbBitrate.Value = 7
            Case 112
                trbBitrate.Value = 8
            Case 128
                trbBitrate.Value = 9
            Case 160
                trbBitrate.Value = 10
            Case 192
                trbBitrate.Value = 11
            Case 224
                trbBitrate.Value = 12
            Case 256
                trbBitrate.Value = 13
            Case 320
                trbBitrate.Value = 14
        End Select

        Label1.Text = "Nominal bitrate: " & CStr(Bitrate) & " kbit"
        ' Rewrites Label1 and the slider text from trbBitrate.Value, replacing the text set just
        ' above.
        trbBitrate_Scroll("", Nothing)

        'Min
        Select Case MinBitrate
            Case 8
                trbMinBitrate.Value = 0
            Case 16
                trbMinBitrate.Value = 1
            Case 24
                trbMinBitrate.Value = 2
            Case 32
                trbMinBitrate.Value = 3
            Case 48
                trbMinBitrate.Value = 4
            Case 56
                trbMinBitrate.Value = 5
            Case 64
                trbMinBitrate.Value = 6
            Case 96
                trbMinBitrate.Value = 7
            Case 112
                trbMinBitrate.Value = 8
            Case 128
                trbMinBitrate.Value = 9
            Case 160
                trbMinBitrate.Value = 10
            Case 192
                trbMinBitrate.Value = 11
            Case 224
                trbMinBitrate.Value = 12
            Case 256
                trbMinBitrate.Value = 13
            Case 320
                trbMinBitrate.Value = 14
        End Select
        Label2.Text = "Min bitrate: " & CStr(MinBitrate) & " kbit"
        trbMinBitrate_Scroll("", Nothing)

        'Max
        Select Case MaxBitrate
            Case 8
                trbMaxBitrate.Value = 0
            Case 16
                trbMaxBitrate.Value = 1
            Case 24
                trbMaxBitrate.Value = 2
            Case 32
                trbMaxBitrate.Value = 3
            Case 48
                trbMaxBitrate.Value = 4
            Case 56
                trbMaxBitrate.Value = 5
            Case 64
                trbMaxBitrate.Value = 6
            Case 96
                trbMaxBitrate.Value = 7
            Case 112
                trbMaxBitrate.Value = 8
            Case 128
                trbMaxBitrate.Value = 9
            Case 160
                trbMaxBitrate.Value = 10
            Case 192
                trbMaxBitrate.Value = 11
            Case 224
                trbMaxBitrate.Value = 12
            Case 256
                trbMaxBitrate.Value = 13
            Case 320
                trbMaxBitrate.Value = 14
        End Select
        Label3.Text = "Max bitrate: " & CStr(MaxBitrate) & " kbit"
        ' ShowMaxBitrate is used rather than trbMaxBitrate_Scroll, so the max label is refreshed
        ' and the minimum slider is lowered if it sits above the maximum.
        ShowMaxBitrate("", Nothing)


        ' Setting Checked raises the CheckedChanged handlers, which clear the opposite box; if
        ' both were stored as True, quality wins because it is assigned second.
        If VbrEnabled Then
            chVBREnabled.Checked = True
        Else
            chVBREnabled.Checked = False
        End If

        If QualityEnabled Then
            chQualityEnabled.Checked = True
        Else
            chQualityEnabled.Checked = False
        End If

        ' If Quality is outside the slider's range the assignment throws and is skipped; the
        ' following call then copies the slider's current value back into Quality.
        trbQuality.Value = Quality
        trbQuality_Scroll("", Nothing)

        ' Called explicitly because the CheckedChanged handlers do not fire when a box already
        ' holds the assigned value.
        SetTrackBarVisible()


    End Sub

    ''' <summary>
    ''' Min and max controls are usable only in VBR mode and the quality slider only in quality
    ''' mode; the nominal bitrate slider and the frequency combo are not touched here.
    ''' </summary>
    Private Sub SetTrackBarVisible()
        On Error Resume Next
        If Not chVBREnabled.Checked Then
            Label2.Enabled = False
            Label3.Enabled = False
            trbMinBitrate.Enabled = False
            trbMaxBitrate.Enabled = False
        Else
            Label2.Enabled = True
            Label3.Enabled = True
            trbMinBitrate.Enabled = True
            trbMaxBitrate.Enabled = True
        End If

        If Not chQualityEnabled.Checked Then
            trbQuality.Enabled = False
        Else
            trbQuality.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns False and keeps the dialog open when the chosen combination is rejected. By then the
    ''' fields have already been overwritten from the controls; only SetFormat and the registry
    ''' write are skipped.
    ''' </summary>
    Private Function ApplySettings() As Boolean
        On Error Resume Next

        ' An index outside 0 to 7, such as -1 with nothing selected, matches no Case and leaves
        ' Frequency as loaded.
        Select Case cmbFrequency.SelectedIndex
            Case 0
                Frequency = 8000
            Case 1
                Frequency = 11025
            Case 2
                Frequency = 16000
            Case 3
                Frequency = 22050
            Case 4
                Frequency = 24000
            Case 5
                Frequency = 32000
            Case 6
                Frequency = 44100
            Case 7
                Frequency = 48000
        End Select

        Select Case trbBitrate.Value
            Case 0
                Bitrate = 8
            Case 1
                Bitrate = 16
            Case 2
                Bitrate = 24
            Case 3
                Bitrate = 32
            Case 4
                Bitrate = 48
            Case 5
                Bitrate = 56
            Case 6
                Bitrate = 64
            Case 7
                Bitrate = 96
            Case 8
                Bitrate = 112
            Case 9
                Bitrate = 128
            Case 10
                Bitrate = 160
            Case 11
                Bitrate = 192
            Case 12
                Bitrate = 224
            Case 13
                Bitrate = 256
            Case 14
                Bitrate = 320
        End Select

        Select Case trbMinBitrate.Value
            Case 0
                MinBitrate = 8
            Case 1
                MinBitrate = 16
            Case 2
                MinBitrate = 24
            Case 3
                MinBitrate = 32
            Case 4
                MinBitrate = 48
            Case 5
                MinBitrate = 56
            Case 6
                MinBitrate = 64
            Case 7
                MinBitrate = 96
            Case 8
                MinBitrate = 112
            Case 9
                MinBitrate = 128
            Case 10
                MinBitrate = 160
            Case 11
                MinBitrate = 192
            Case 12
                MinBitrate = 224
            Case 13
                MinBitrate = 256
            Case 14
                MinBitrate = 320
        End Select

        Select Case trbMaxBitrate.Value
            Case 0
                MaxBitrate = 8
            Case 1
                MaxBitrate = 16
            Case 2
                MaxBitrate = 24
            Case 3
                MaxBitrate = 32
            Case 4
                MaxBitrate = 48
            Case 5
                MaxBitrate = 56
            Case 6
                MaxBitrate = 64
            Case 7
                MaxBitrate = 96
            Case 8
                MaxBitrate = 112
            Case 9
                MaxBitrate = 128
            Case 10
                MaxBitrate = 160
            Case 11
                MaxBitrate = 192
            Case 12
                MaxBitrate = 224
            Case 13
                MaxBitrate = 256
            Case 14
                MaxBitrate = 320
        End Select

        ' The CheckedChanged handlers keep at most one of these boxes checked, so at most one mode
        ' flag is True here.
        VbrEnabled = chVBREnabled.Checked
        QualityEnabled = chQualityEnabled.Checked

        ' Quality mode skips validation entirely. Otherwise the fixed-rate check passes the
        ' nominal bitrate with zero min and max, and the VBR check passes zero nominal with min
        ' and max; two channels are assumed in both.
        If Not QualityEnabled Then
            If (Not VbrEnabled) And Not frm.AudioFile.IsFormatOggVorbisAvailable(Frequency, 2, Bitrate, 0, 0) Then
                MsgBox("Incorrect format", MsgBoxStyle.Critical)
                ApplySettings = False
                Exit Function
            End If

            If VbrEnabled And Not frm.AudioFile.IsFormatOggVorbisAvailable(Frequency, 2, 0, MinBitrate, MaxBitrate) Then
                MsgBox("Incorrect format", MsgBoxStyle.Critical)
                ApplySettings = False
                Exit Function
            End If
        End If

        ' SetFormat reads the fields just assigned, so it must follow the mapping above.
        SetFormat()

        SaveToRegistry()

        ApplySettings = True
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes only when ApplySettings succeeds; Cancel closes without applying the format or
    ''' writing the registry.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If Not ApplySettings() Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' Public, so other code can call it; it uses the fields as they stand, which are the
    ''' constructor defaults unless Load or Apply has run. Quality mode sends nominal 128, zero min
    ''' and max, and Quality; otherwise the last argument is -1 and min and max are passed only with
    ''' VBR on. Example: VBR at 128 with 96 to 192 sends (44100, 2, 128, 96, 192, -1).
    ''' </summary>
    Public Sub SetFormat()
        On Error Resume Next

        If QualityEnabled Then
            frm.AudioFile.SetFormatOggVorbis(Frequency, 2, 128, 0, 0, Quality)
        Else

            If VbrEnabled Then
                frm.AudioFile.SetFormatOggVorbis(Frequency, 2, Bitrate, MinBitrate, MaxBitrate, -1)
            Else
                frm.AudioFile.SetFormatOggVorbis(Frequency, 2, Bitrate, 0, 0, -1)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Updates display text only; the Bitrate field changes in ApplySettings. Example: slider step
    ''' 10 shows 160 kbit.
    ''' </summary>
    Private Sub trbBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbBitrate.Scroll
        On Error Resume Next

        Dim bit As Long

        Select Case trbBitrate.Value
            Case 1
                bit = 16
            Case 2
                bit = 24
            Case 3
                bit = 32
            Case 4
                bit = 48
            Case 5
                bit = 56
            Case 6
                bit = 64
            Case 7
                bit = 96
            Case 8
                bit = 112
            Case 9
                bit = 128
            Case 10
                bit = 160
            Case 11
                bit = 192
            Case 12
                bit = 224
            Case 13
                bit = 256
            Case 14
                bit = 320
        End Select

        Label1.Text = "Nominal bitrate: " & CStr(bit) & " kbit"
        trbBitrate.Text = CStr(bit)
    End Sub

    ''' <summary>
    ''' Unchecking the quality box re-enters its handler, which finds it cleared and leaves this box
    ''' alone, so the pair never loops.
    ''' </summary>
    Private Sub chVBREnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chVBREnabled.CheckedChanged
        On Error Resume Next

        If chVBREnabled.Checked Then chQualityEnabled.Checked = False
        SetTrackBarVisible()

    End Sub

    ''' <summary>
    ''' Mirror of the VBR handler: the two modes exclude each other, and both may be off for a fixed
    ''' bitrate.
    ''' </summary>
    Private Sub chQualityEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chQualityEnabled.CheckedChanged
        On Error Resume Next

        If chQualityEnabled.Checked Then chVBREnabled.Checked = False
        SetTrackBarVisible()
    End Sub

    ''' <summary>
    ''' Unlike the bitrate sliders, this writes its field at once, so Quality already holds the
    ''' slider value when Apply calls SetFormat.
    ''' </summary>
    Private Sub trbQuality_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbQuality.Scroll
        On Error Resume Next
        Quality = trbQuality.Value
    End Sub

    ''' <summary>
    ''' Pushing the minimum above the maximum drags the maximum to the same step; for example min
    ''' step 11 (192) with max step 9 raises max to step 11.
    ''' </summary>
    Private Sub trbMinBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbMinBitrate.Scroll
        On Error Resume Next
        Dim bit As Long
        Select Case trbMinBitrate.Value
            Case 0
                bit = 8
            Case 1
                bit = 16
            Case 2
                bit = 24
            Case 3
                bit = 32
            Case 4
                bit = 48
            Case 5
                bit = 56
            Case 6
                bit = 64
            Case 7
                bit = 96
            Case 8
                bit = 112
            Case 9
                bit = 128
            Case 10
                bit = 160
            Case 11
                bit = 192
            Case 12
                bit = 224
            Case 13
                bit = 256
            Case 14
                bit = 320
        End Select
        Label2.Text = "Min bitrate: " & CStr(bit) & " kbit"
        trbMinBitrate.Text = CStr(bit)
        If trbMinBitrate.Value > trbMaxBitrate.Value Then trbMaxBitrate.Value = trbMinBitrate.Value

    End Sub

    ''' <summary>
    ''' Shares the trbMaxBitrate.Scroll event with ShowMaxBitrate; this handler refreshes the
    ''' minimum label and the other refreshes the maximum label.
    ''' </summary>
    Private Sub trbMaxBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbMaxBitrate.Scroll
        On Error Resume Next
        Dim bit As Long
        ' A maximum moved below the minimum takes the minimum down with it; the minimum label
        ' below then shows the new minimum.
        If trbMaxBitrate.Value < trbMinBitrate.Value Then trbMinBitrate.Value = trbMaxBitrate.Value
        Select Case trbMinBitrate.Value
            Case 0
                bit = 8
            Case 1
                bit = 16
            Case 2
                bit = 24
            Case 3
                bit = 32
            Case 4
                bit = 48
            Case 5
                bit = 56
            Case 6
                bit = 64
            Case 7
                bit = 96
            Case 8
                bit = 112
            Case 9
                bit = 128
            Case 10
                bit = 160
            Case 11
                bit = 192
            Case 12
                bit = 224
            Case 13
                bit = 256
            Case 14
                bit = 320
        End Select
        Label2.Text = "Min bitrate: " & CStr(bit) & " kbit"
        trbMinBitrate.Text = CStr(bit)
    End Sub

    ''' <summary>
    ''' Also called by hand from Load with empty arguments. The final clamp repeats the one in
    ''' trbMaxBitrate_Scroll, so the minimum ends at or below the maximum whichever handler runs
    ''' first.
    ''' </summary>
    Private Sub ShowMaxBitrate(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbMaxBitrate.Scroll
        On Error Resume Next
        Dim bit As Long
        Select Case trbMaxBitrate.Value
            Case 0
                bit = 8
            Case 1
                bit = 16
            Case 2
                bit = 24
            Case 3
                bit = 32
            Case 4
                bit = 48
            Case 5
                bit = 56
            Case 6
                bit = 64
            Case 7
                bit = 96
            Case 8
                bit = 112
            Case 9
                bit = 128
            Case 10
                bit = 160
            Case 11
                bit = 192
            Case 12
                bit = 224
            Case 13
                bit = 256
            Case 14
                bit = 320
        End Select
        Label3.Text = "Max bitrate: " & CStr(bit) & " kbit"
        trbMaxBitrate.Text = CStr(bit)
        If trbMaxBitrate.Value < trbMinBitrate.Value Then trbMinBitrate.Value = trbMaxBitrate.Value
    End Sub

#End Region


End Class
