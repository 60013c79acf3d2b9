' Lets the user pick MP2 output settings for frm's AudioFile: radio buttons set freq, the bitrate
' combo's index is mapped to bitrate and the channels combo sets channels. On load, values read
' through GetRegistrySetting under MinoTix/Settings (defaults 44100, 128 and 2) are pushed into
' the controls, and their change handlers write the fields back. Apply checks the frequency and
' bitrate pair and hands the three fields to SetFormatMP2. It saves them only when FormatRefused
' does not report a refusal. frm must be assigned before the form loads, since Load and Apply both
' go through it.
Imports NCTAUDIOFILE2Lib
Public Class frmMP2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the sample rate as the radio handlers assign it, e.g. 44100, and is passed unchanged
    ''' to SetFormatMP2.
    ''' </summary>
    Dim freq As FrequencyConstants
    ''' <summary>
    ''' Holds a value from the combo table, 320 at index 0 down to 40 at index 12; e.g. index 5
    ''' gives 128.
    ''' </summary>
    Dim bitrate As BitrateConstants
    ''' <summary>
    ''' Is 1 when the first channels entry is chosen and 2 otherwise.
    ''' </summary>
    Dim channels As ChannelsConstants
    ''' <summary>
    ''' The calling form; Load enables its btnAdvanced1 and Apply calls its AudioFile, so it must be
    ''' set before Show.
    ''' </summary>
    Public frm As frmMain
    Private Sub rbFQ8000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = 8000
    End Sub

    Private Sub rbFQ11025_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = 11025
    End Sub

    Private Sub rbFQ6000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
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

    Private Sub rbFQ16000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        freq = 16000
    End Sub

    Private Sub rbFQ12000_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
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

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False after showing a message when the bitrate index falls outside the range allowed
    ''' for freq. Because index 0 is 320 and 12 is 40, 22050 and 24000 accept indices 4 to 12 (160
    ''' down to 40). 32000, 44100 and 48000 accept 0 to 7 (320 down to 96). Other frequencies,
    ''' including 88200 and 96000, pass with any index.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        On Error Resume Next
        Select Case freq
            Case 22050
                ' Example: 22050 with 192 selected is index 3, which is below 4, so the pair is
                ' rejected.
                If cboBitRate.SelectedIndex < 4 Or cboBitRate.SelectedIndex > 12 Then
                    MsgBox("The 22,050 Frequency can only be configured with bitrates between 40 - 160 KB per second.", _
                    MsgBoxStyle.Information, "Operator Error")
                    ValidateForm = False
                    Exit Function
                End If
            Case 24000
                If cboBitRate.SelectedIndex < 4 Or cboBitRate.SelectedIndex > 12 Then
                    MsgBox("The 24,000 Frequency can only be configured with bitrates between 40 - 160 KB per second.", _
                    MsgBoxStyle.Information, "Operator Error")
                    ValidateForm = False
                    Exit Function
                End If
            Case 32000
                ' Example: 32000 with 80 selected is index 8, which is above 7, so the pair is
                ' rejected.
                If cboBitRate.SelectedIndex > 7 Then
                    MsgBox("The 32,000 Frequency can only be configured with bitrates between 96 - 320 KB per second.", _
                    MsgBoxStyle.Information, "Operator Error")
                    ValidateForm = False
                    Exit Function
                End If
            Case 44100
                If cboBitRate.SelectedIndex > 7 Then
                    MsgBox("The 44,100 Frequency can only be configured with bitrates between 96 - 320 KB per second.", _
                    MsgBoxStyle.Information, "Operator Error")
                    ValidateForm = False
                    Exit Function
                End If
            Case 48000
                If cboBitRate.SelectedIndex > 7 Then
                    MsgBox("The 48,000 Frequency can only be configured with bitrates between 96 - 320 KB per second.", _
                    MsgBoxStyle.Information, "Operator Error")
                    ValidateForm = False
                    Exit Function
                End If
        End Select
        ValidateForm = True
    End Function

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' The settings are stored and the dialog closes only when the format call is taken.
        On Error Resume Next
        ' Validation runs first so that no rejected pair reaches SetFormatMP2.
        If ValidateForm() = False Then Exit Sub
        frm.AudioFile.SetFormatMP2(freq, bitrate, channels)
        ' FormatRefused is given frm to judge the call above. On a refusal the dialog stays open
        ' with nothing saved, so the user can choose again.
        If FormatRefused(frm) Then Exit Sub
        SaveRegistrySetting("MinoTix", "Settings", "MP2Freq", freq)
        SaveRegistrySetting("MinoTix", "Settings", "MP2Bitrate", bitrate)
        SaveRegistrySetting("MinoTix", "Settings", "MP2Channels", channels)
        frm.AudioFile.SetFormatMP2(freq, bitrate, channels)
        Me.Close()
    End Sub

    Private Sub cboChannels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannels.SelectedIndexChanged
        On Error Resume Next
        ' Index 0 gives mono. Every other index, including -1 when nothing is selected, gives 2.
        If cboChannels.SelectedIndex = 0 Then
            channels = 1
        Else
            channels = 2
        End If
    End Sub

    Private Sub frmMP2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        frm.btnAdvanced1.Enabled = True
        ' All three values are read before any control is set, because setting a control runs its
        ' change handler, which overwrites the matching field.
        freq = GetRegistrySetting("MinoTix", "Settings", "MP2Freq", 44100)
        bitrate = GetRegistrySetting("MinoTix", "Settings", "MP2Bitrate", 128)
        channels = GetRegistrySetting("MinoTix", "Settings", "MP2Channels", 2)
        'Frequency
        Select Case freq
            ' A stored frequency with no matching button leaves the buttons untouched, and freq
            ' keeps the stored value.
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
        'Bitrate
        Select Case bitrate
            Case 320
                ' Setting SelectedIndex raises cboBitRate_SelectedIndexChanged when the index
                ' changes. That handler maps the index back to bitrate with the same table.
                cboBitRate.SelectedIndex = 0
            Case 256
                cboBitRate.SelectedIndex = 1
            Case 224
                cboBitRate.SelectedIndex = 2
            Case 192
                cboBitRate.SelectedIndex = 3
            Case 160
                cboBitRate.SelectedIndex = 4
            Case 128
                cboBitRate.SelectedIndex = 5
            Case 112
                cboBitRate.SelectedIndex = 6
            Case 96
                cboBitRate.SelectedIndex = 7
            Case 80
                cboBitRate.SelectedIndex = 8
            Case 64
                cboBitRate.SelectedIndex = 9
            Case 56
                cboBitRate.SelectedIndex = 10
            Case 48
                cboBitRate.SelectedIndex = 11
            Case 40
                cboBitRate.SelectedIndex = 12
            Case Else
                ' An unlisted stored bitrate, e.g. 100, selects index 5, so the handler turns
                ' bitrate into 128.
                cboBitRate.SelectedIndex = 5
        End Select
        'Channels
        Select Case channels
            Case 1
                cboChannels.SelectedIndex = 0
            Case 2
                cboChannels.SelectedIndex = 1
            Case Else
                ' Any other stored channel count selects index 1, which the channels handler turns
                ' into 2.
                cboChannels.SelectedIndex = 1
        End Select
    End Sub

    Private Sub cboBitRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBitRate.SelectedIndexChanged
        On Error Resume Next
        ' This is the inverse of the table in frmMP2_Load, and ValidateForm's index limits rely on
        ' the same order, so all three must change together if the combo's items change. An index
        ' of -1 falls to Case Else and gives 128.
        Select Case cboBitRate.SelectedIndex
            Case 0
                bitrate = 320
            Case 1
                bitrate = 256
            Case 2
                bitrate = 224
            Case 3
                bitrate = 192
            Case 4
                bitrate = 160
            Case 5
                bitrate = 128
            Case 6
                bitrate = 112
            Case 7
                bitrate = 96
            Case 8
                bitrate = 80
            Case 9
                bitrate = 64
            Case 10
                bitrate = 56
            Case 11
                bitrate = 48
            Case 12
                bitrate = 40
            Case Else
                bitrate = 128
        End Select
    End Sub

    ''' <summary>
    ''' Unlike 32000 to 48000, this rate and 96000 get no bitrate limit in ValidateForm.
    ''' </summary>
    Private Sub rbFQ88200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ88200.CheckedChanged
        On Error Resume Next
        freq = 88200
    End Sub

    Private Sub rbFQ96000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFQ96000.CheckedChanged
        On Error Resume Next
        freq = 96000
    End Sub

End Class
