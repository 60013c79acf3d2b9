' Lets the user pick MP3 encoding options and hands them, as one AudioFile2LameEncClass settings
' object, to the AudioFile of a frmMain. On load, saved control states are read from the registry.
' LoadParams then creates the encoder object and copies its properties into the controls, and the
' registry values are read again so that saved choices override the encoder's own. Sliders and
' combos hold positions and indexes, and a shared position table turns them into encoder constants
' or kbps labels. Apply checks the VBR range, copies the controls into the encoder through
' ApplySettings, passes it to frm.AudioFile, saves the control states and closes only if the
' format is reported available.
Option Strict On
Option Explicit On 
Partial Public Class frmMP3
    ''' <summary>
    ''' The frmMain whose AudioFile receives the settings in SetFormat and checks the format in
    ''' btnApply_Click. The initializer creates a new frmMain with each frmMP3, and because the
    ''' field is Public a caller may assign another one before Apply.
    ''' </summary>
    Public frm As New frmMain
    ''' <summary>
    ''' Nothing until LoadParams creates it during frmMP3_Load. Every later ApplySettings writes
    ''' into this same instance before it is passed to frm.AudioFile.
    ''' </summary>
    Private MP3Lame As NCTAUDIOFILE2Lib.AudioFile2LameEncClass

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

    ''' <summary>
    ''' This stores control state under MinoTix\Settings: combo indexes and slider positions as
    ''' they are, not Hz or kbps values. Checkboxes are stored as Boolean and up-down values as
    ''' numbers.
    ''' </summary>
    Private Sub SaveToRegistry()
        ' With On Error Resume Next a failed write is skipped and the remaining keys are still
        ' written.
        On Error Resume Next
        ' Key names and value kinds must match LoadSettingsFromRegistry, which reads each key back
        ' into the same control.
        SaveRegistrySetting("MinoTix", "Settings", "MP3Freq", cmbFrequency.SelectedIndex)
        SaveRegistrySetting("MinoTix", "Settings", "MP3Bitrate", trbBitrate.Value)
        SaveRegistrySetting("MinoTix", "Settings", "MP3TypeStereo", cmbTypeStereo.SelectedIndex)
        SaveRegistrySetting("MinoTix", "Settings", "MP3EncoderQuality", trbEncoderQuality.Value)
        SaveRegistrySetting("MinoTix", "Settings", "MP3VBRCodingMethod", cmbVBRCodingMethod.SelectedIndex)
        SaveRegistrySetting("MinoTix", "Settings", "MP3VBRBitrate", trbVBRBitrate.Value)
        SaveRegistrySetting("MinoTix", "Settings", "MP3VBRQuality", udnVBRQuality.Value)
        SaveRegistrySetting("MinoTix", "Settings", "MP3WriteVBRHeader", chWriteVBRHeader.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "MP3StrictlyEnforceMinBitrate", chStrictlyEnforceMinBitrate.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "MP3ABRBitrate", udnABRBitrate.Value)
        SaveRegistrySetting("MinoTix", "Settings", "UseHighPassFilter", chHighPassFilter.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "HighPassFrequency", udnHighPassFrequency.Value)
        SaveRegistrySetting("MinoTix", "Settings", "HighPassWidth", udnHighPassWidth.Value)
        SaveRegistrySetting("MinoTix", "Settings", "UseLowPassFilter", chLowPassFilter.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "LowPassFrequency", udnLowPassFrequency.Value)
        SaveRegistrySetting("MinoTix", "Settings", "LowPassWidth", udnLowPassWidth.Value)
    End Sub

    ''' <summary>
    ''' The last argument of each GetRegistrySetting call is the default for that key. A value a
    ''' control rejects, such as an index or position outside its range, raises an error that On
    ''' Error Resume Next skips, so that control keeps its previous value and loading goes on with
    ''' the next key.
    ''' </summary>
    Private Sub LoadSettingsFromRegistry()
        On Error Resume Next
        ' Default index 6 selects 44100 Hz in the order that LoadParams and ApplySettings use.
        cmbFrequency.SelectedIndex = CType(GetRegistrySetting("MinoTix", "Settings", "MP3Freq", 6), Integer)
        trbBitrate.Value = CInt(GetRegistrySetting("MinoTix", "Settings", "MP3Bitrate", 128))
        cmbTypeStereo.SelectedIndex = CType(GetRegistrySetting("MinoTix", "Settings", "MP3TypeStereo", 1), Integer)
        trbEncoderQuality.Value = CType(GetRegistrySetting("MinoTix", "Settings", "MP3EncoderQuality", 8), Integer)
        ' Default index 0 is the VBR method that LoadParams shows for an encoder value of -1, and
        ' it is the one entry for which btnApply_Click skips the range check.
        cmbVBRCodingMethod.SelectedIndex = CType(GetRegistrySetting("MinoTix", "Settings", "MP3VBRCodingMethod", 0), Integer)
        trbVBRBitrate.Value = CInt(GetRegistrySetting("MinoTix", "Settings", "MP3VBRBitrate", 192))
        udnVBRQuality.Value = CType(GetRegistrySetting("MinoTix", "Settings", "MP3VBRQuality", 7), Decimal)
        chWriteVBRHeader.Checked = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3WriteVBRHeader", True))
        chStrictlyEnforceMinBitrate.Checked = CBool(GetRegistrySetting("MinoTix", "Settings", "MP3StrictlyEnforceMinBitrate", False))
        udnABRBitrate.Value = CType(GetRegistrySetting("MinoTix", "Settings", "MP3ABRBitrate", 128), Decimal)
        ' Assigning Checked a different value raises CheckedChanged, which enables or disables the
        ' matching filter up-downs.
        chHighPassFilter.Checked = CBool(GetRegistrySetting("MinoTix", "Settings", "UseHighPassFilter", False))
        udnHighPassFrequency.Value = CType(GetRegistrySetting("MinoTix", "Settings", "HighPassFrequency", 30), Decimal)
        udnHighPassWidth.Value = CType(GetRegistrySetting("MinoTix", "Settings", "HighPassWidth", 5), Decimal)
        chLowPassFilter.Checked = CBool(GetRegistrySetting("MinoTix", "Settings", "UseLowPassFilter", False))
        udnLowPassFrequency.Value = CType(GetRegistrySetting("MinoTix", "Settings", "LowPassFrequency", 15160), Decimal)
        udnLowPassWidth.Value = CType(GetRegistrySetting("MinoTix", "Settings", "LowPassWidth", 750), Decimal)
        ' Setting a slider's Value in code does not raise Scroll, so the handlers are called
        ' directly to rebuild Label9 and Label4 from the positions just loaded; they ignore both
        ' arguments.
        trbBitrate_Scroll("", Nothing)
        trbVBRBitrate_Scroll("", Nothing)
    End Sub

    Private Sub frmMP3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first read runs before MP3Lame exists. LoadParams then creates the encoder and
        ' overwrites the controls with its current properties, and the second read puts the saved
        ' values back on top, so a saved setting wins wherever it can be applied.
        LoadSettingsFromRegistry()
        LoadParams()
        LoadSettingsFromRegistry()
    End Sub

    ''' <summary>
    ''' This maps a slider position to kbps for the label, for example 9 to 128 and 14 to 320. The
    ''' same position order is used by LoadParams, ApplySettings and trbVBRBitrate_Scroll, so all
    ''' four must change together.
    ''' </summary>
    Private Sub trbBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbBitrate.Scroll
        On Error Resume Next
        Dim Bitrate As Long
        ' A position outside 0 to 14 matches no Case, so Bitrate stays 0 and the label reads 0
        ' kbps.
        Select Case trbBitrate.Value
            Case Is = 0
                Bitrate = 8
            Case Is = 1
                Bitrate = 16
            Case Is = 2
                Bitrate = 24
            Case Is = 3
                Bitrate = 32
            Case Is = 4
                Bitrate = 48
            Case Is = 5
                Bitrate = 56
            Case Is = 6
                Bitrate = 64
            Case Is = 7
                Bitrate = 96
            Case Is = 8
                Bitrate = 112
            Case Is = 9
                Bitrate = 128
            Case Is = 10
                Bitrate = 160
            Case Is = 11
                Bitrate = 192
            Case Is = 12
                Bitrate = 224
            Case Is = 13
                Bitrate = 256
            Case Is = 14
                Bitrate = 320
        End Select
        Label9.Text = "Current bitrate: " & CStr(Bitrate) & " kbps"
    End Sub

    ''' <summary>
    ''' Uses the same position-to-kbps table as trbBitrate_Scroll.
    ''' </summary>
    Private Sub trbVBRBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbVBRBitrate.Scroll
        On Error Resume Next
        Dim Bitrate As Long
        Select Case trbVBRBitrate.Value
            Case Is = 0
                Bitrate = 8
            Case Is = 1
                Bitrate = 16
            Case Is = 2
                Bitrate = 24
            Case Is = 3
                Bitrate = 32
            Case Is = 4
                Bitrate = 48
            Case Is = 5
                Bitrate = 56
            Case Is = 6
                Bitrate = 64
            Case Is = 7
                Bitrate = 96
            Case Is = 8
                Bitrate = 112
            Case Is = 9
                Bitrate = 128
            Case Is = 10
                Bitrate = 160
            Case Is = 11
                Bitrate = 192
            Case Is = 12
                Bitrate = 224
            Case Is = 13
                Bitrate = 256
            Case Is = 14
                Bitrate = 320
        End Select
        ' Only the label changes here; ApplySettings sets the encoder's VbrBitrate from this
        ' position.
        Label4.Text = "Max bitrate: " & CStr(Bitrate) & " kbps"
    End Sub

    Private Sub chHighPassFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chHighPassFilter.CheckedChanged
        On Error Resume Next
        ' Frequency and width can be edited only while the filter is on, and ApplySettings ignores
        ' them when the box is unchecked.
        udnHighPassFrequency.Enabled = chHighPassFilter.Checked
        udnHighPassWidth.Enabled = chHighPassFilter.Checked
    End Sub

    Private Sub chLowPassFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chLowPassFilter.CheckedChanged
        On Error Resume Next
        udnLowPassFrequency.Enabled = chLowPassFilter.Checked
        udnLowPassWidth.Enabled = chLowPassFilter.Checked
    End Sub

    ''' <summary>
    ''' Creates a new encoder object, replacing any earlier one in MP3Lame, and shows its current
    ''' properties by reverse lookup through the same tables that ApplySettings uses. A property
    ''' value with no matching Case leaves its control unchanged, and On Error Resume Next skips any
    ''' assignment a control rejects.
    ''' </summary>
    Private Sub LoadParams()
        On Error Resume Next
        MP3Lame = New NCTAUDIOFILE2Lib.AudioFile2LameEncClass
        ' Frequency constants map to indexes 0 to 7 in ascending order, with 8000 Hz at 0 and
        ' 48000 Hz at 7.
        Select Case MP3Lame.Frequency
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
                cmbFrequency.SelectedIndex = 0
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
                cmbFrequency.SelectedIndex = 1
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000
                cmbFrequency.SelectedIndex = 2
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
                cmbFrequency.SelectedIndex = 3
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
                cmbFrequency.SelectedIndex = 4
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000
                cmbFrequency.SelectedIndex = 5
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
                cmbFrequency.SelectedIndex = 6
            Case NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
                cmbFrequency.SelectedIndex = 7
        End Select

        Select Case MP3Lame.Bitrate
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_8
                trbBitrate.Value = 0
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_16
                trbBitrate.Value = 1
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_24
                trbBitrate.Value = 2
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_32
                trbBitrate.Value = 3
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_48
                trbBitrate.Value = 4
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_56
                trbBitrate.Value = 5
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_64
                trbBitrate.Value = 6
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_96
                trbBitrate.Value = 7
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_112
                trbBitrate.Value = 8
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_128
                trbBitrate.Value = 9
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_160
                trbBitrate.Value = 10
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_192
                trbBitrate.Value = 11
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_224
                trbBitrate.Value = 12
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_256
                trbBitrate.Value = 13
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_320
                trbBitrate.Value = 14
        End Select
        ' This label is built from the numeric value of the encoder property, not from the slider
        ' table. frmMP3_Load later rewrites it through trbBitrate_Scroll.
        Label9.Text = "Current bitrate: " & CStr(CInt(MP3Lame.Bitrate)) & " kbps"

        ' Index 0 of cmbTypeStereo stands for mono. For stereo the index is the numeric TypeStereo
        ' value, the same cast that ApplySettings reverses when it turns an index above 0 back
        ' into a TypeStereo.
        If MP3Lame.Channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO Then
            cmbTypeStereo.SelectedIndex = 0
        Else
            cmbTypeStereo.SelectedIndex = CInt(MP3Lame.TypeStereo)
        End If

        trbEncoderQuality.Value = CInt(MP3Lame.EncoderQuality)

        ' A negative HighPassFrequency means the filter is off, matching the -1 that ApplySettings
        ' writes. The up-downs are then disabled and given 30 and 5, the same defaults
        ' LoadSettingsFromRegistry uses. Enabled is set here directly because assigning Checked
        ' its current value raises no CheckedChanged.
        If MP3Lame.HighPassFrequency < 0 Then
            udnHighPassFrequency.Enabled = False
            udnHighPassWidth.Enabled = False
            udnHighPassFrequency.Value = 30
            udnHighPassWidth.Value = 5
            chHighPassFilter.Checked = False
        Else
            udnHighPassFrequency.Enabled = True
            udnHighPassWidth.Enabled = True
            udnHighPassFrequency.Value = MP3Lame.HighPassFrequency
            udnHighPassWidth.Value = MP3Lame.HighPassWidth
            chHighPassFilter.Checked = True
        End If

        ' The low-pass filter follows the same rule, with 15160 and 750 as its defaults.
        If MP3Lame.LowPassFrequency < 0 Then
            udnLowPassFrequency.Enabled = False
            udnLowPassWidth.Enabled = False
            udnLowPassFrequency.Value = 15160
            udnLowPassWidth.Value = 750
            chLowPassFilter.Checked = False
        Else
            udnLowPassFrequency.Enabled = True
            udnLowPassWidth.Enabled = True
            udnLowPassFrequency.Value = MP3Lame.LowPassFrequency
            udnLowPassWidth.Value = MP3Lame.LowPassWidth
            chLowPassFilter.Checked = True
        End If

        ' Combo indexes are the VbrCodingMethod value plus one, so an encoder value of -1 selects
        ' index 0 and a value of 2 selects index 3; ApplySettings subtracts the one again.
        cmbVBRCodingMethod.SelectedIndex = CInt(MP3Lame.VbrCodingMethod) + 1

        chWriteVBRHeader.Checked = MP3Lame.WritingVBRHeader
        chStrictlyEnforceMinBitrate.Checked = MP3Lame.StrictlyEnforceMinBitrate

        ' The up-downs take the numeric values as they are. A value outside an up-down's range
        ' raises an error that On Error Resume Next skips.
        udnVBRQuality.Value = CInt(MP3Lame.VbrQuality)
        udnABRBitrate.Value = CInt(MP3Lame.AbrBitrate)
        ' The same position table as trbBitrate, applied to the VBR maximum.
        Select Case MP3Lame.VbrBitrate
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_8
                trbVBRBitrate.Value = 0
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_16
                trbVBRBitrate.Value = 1
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_24
                trbVBRBitrate.Value = 2
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_32
                trbVBRBitrate.Value = 3
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_48
                trbVBRBitrate.Value = 4
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_56
                trbVBRBitrate.Value = 5
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_64
                trbVBRBitrate.Value = 6
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_96
                trbVBRBitrate.Value = 7
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_112
                trbVBRBitrate.Value = 8
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_128
                trbVBRBitrate.Value = 9
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_160
                trbVBRBitrate.Value = 10
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_192
                trbVBRBitrate.Value = 11
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_224
                trbVBRBitrate.Value = 12
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_256
                trbVBRBitrate.Value = 13
            Case NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_320
                trbVBRBitrate.Value = 14
        End Select
        Label4.Text = "Max bitrate: " & CStr(CInt(MP3Lame.VbrBitrate)) & " kbps"
    End Sub

    ''' <summary>
    ''' Copies every control into MP3Lame, so it requires LoadParams to have created MP3Lame first.
    ''' Any exception inside the Try shows its description and abandons the rest of the copying.
    ''' </summary>
    Public Sub ApplySettings()
        Try
            ' There is no Case Else. An index of -1 (nothing selected) leaves the encoder property
            ' as it was, and so does a slider position outside 0 to 14 below.
            Select Case cmbFrequency.SelectedIndex
                Case 0
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_8000
                Case 1
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_11025
                Case 2
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_16000
                Case 3
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_22050
                Case 4
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_24000
                Case 5
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_32000
                Case 6
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_44100
                Case 7
                    MP3Lame.Frequency = NCTAUDIOFILE2Lib.FrequencyConstants.FREQUENCY_48000
            End Select

            Select Case trbBitrate.Value
                Case 0
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_8
                Case 1
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_16
                Case 2
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_24
                Case 3
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_32
                Case 4
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_48
                Case 5
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_56
                Case 6
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_64
                Case 7
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_96
                Case 8
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_112
                Case 9
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_128
                Case 10
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_160
                Case 11
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_192
                Case 12
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_224
                Case 13
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_256
                Case 14
                    MP3Lame.Bitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_320
            End Select

            ' TypeStereo is written only for stereo, so a mono choice leaves the last TypeStereo
            ' in the object. Index 2, for example, becomes stereo with TypeStereo value 2.
            If cmbTypeStereo.SelectedIndex = 0 Then
                MP3Lame.Channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_MONO
            Else
                MP3Lame.Channels = NCTAUDIOFILE2Lib.ChannelsConstants.CHANNELS_STEREO
                MP3Lame.TypeStereo = CType(cmbTypeStereo.SelectedIndex, NCTAUDIOFILE2Lib.Mp3LameTypeStereoConstants)
            End If

            MP3Lame.EncoderQuality = CType(trbEncoderQuality.Value, Short)

            ' -1 with width 0 is the off marker that LoadParams reads back as an unchecked filter.
            If chHighPassFilter.Checked = False Then
                MP3Lame.HighPassFrequency = -1
                MP3Lame.HighPassWidth = 0
            Else
                MP3Lame.HighPassFrequency = CInt(udnHighPassFrequency.Value)
                MP3Lame.HighPassWidth = CInt(udnHighPassWidth.Value)
            End If

            If chLowPassFilter.Checked = False Then
                MP3Lame.LowPassFrequency = -1
                MP3Lame.LowPassWidth = 0
            Else
                MP3Lame.LowPassFrequency = CInt(udnLowPassFrequency.Value)
                MP3Lame.LowPassWidth = CInt(udnLowPassWidth.Value)
            End If

            ' Index 3 gives 2 after subtracting one and is set to LAME_VBR_ABR by name. Any other
            ' index is cast, so index 1 becomes method 0 and index 0 becomes -1.
            If cmbVBRCodingMethod.SelectedIndex - 1 = 2 Then
                MP3Lame.VbrCodingMethod = NCTAUDIOFILE2Lib.Mp3LameMethodConstants.LAME_VBR_ABR
            Else
                MP3Lame.VbrCodingMethod = CType(cmbVBRCodingMethod.SelectedIndex - 1, NCTAUDIOFILE2Lib.Mp3LameMethodConstants)
            End If

            MP3Lame.WritingVBRHeader = chWriteVBRHeader.Checked
            MP3Lame.StrictlyEnforceMinBitrate = chStrictlyEnforceMinBitrate.Checked

            ' CType to Short throws an OverflowException for values beyond the range of Short, and
            ' the Catch reports it.
            MP3Lame.VbrQuality = CType(udnVBRQuality.Value, Short)
            MP3Lame.AbrBitrate = CType(udnABRBitrate.Value, Short)

            ' These five options have no controls on this form and are set to False on every
            ' Apply.
            MP3Lame.ErrorProtection = False
            MP3Lame.StrictISOCompliance = False
            MP3Lame.BlockTypeControl = False
            MP3Lame.ShortBlocks = False
            MP3Lame.BitReservoir = False

            Select Case trbVBRBitrate.Value
                Case Is = 0
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_8
                Case Is = 1
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_16
                Case Is = 2
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_24
                Case Is = 3
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_32
                Case Is = 4
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_48
                Case Is = 5
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_56
                Case Is = 6
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_64
                Case Is = 7
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_96
                Case Is = 8
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_112
                Case Is = 9
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_128
                Case Is = 10
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_160
                Case Is = 11
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_192
                Case Is = 12
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_224
                Case Is = 13
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_256
                Case Is = 14
                    MP3Lame.VbrBitrate = NCTAUDIOFILE2Lib.BitrateConstants.BITRATE_320
            End Select
        Catch ex As Exception
            ' Err.Description holds the message of the caught exception.
            MsgBox(Err.Description)
        End Try
        ' This runs even after a caught error, so the encoder is passed to frm.AudioFile and the
        ' controls are saved however far the copying got.
        SetFormat()
        SaveToRegistry()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        ' Closes without ApplySettings, so nothing is copied to the encoder or saved, and the next
        ' load reads the last saved values again.
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Index 0 of the VBR method skips the range check. Positions are compared instead of kbps,
        ' which works because the table rises with position: 9 (128) against 11 (192) passes,
        ' while 11 against 11 is rejected.
        If cmbVBRCodingMethod.SelectedIndex > 0 Then
            If trbBitrate.Value >= trbVBRBitrate.Value Then
                MsgBox("The minimum bitrate must be less than the maximum variable bitrate.", MsgBoxStyle.Exclamation, "Operator Error")
                Exit Sub
            End If
        End If
        ' ApplySettings sets and saves the format before the availability check. A rejected format
        ' has therefore already been passed to frm.AudioFile and saved when the message appears,
        ' and the form stays open for another choice.
        ApplySettings()
        On Error Resume Next
        ' Frequency, Bitrate and Channels are read back from MP3Lame, so they reflect what
        ' ApplySettings actually copied.
        If frm.AudioFile.IsFormatMpegAvailable(MP3Lame.Frequency, MP3Lame.Bitrate, MP3Lame.Channels) = True Then
            Me.Close()
        Else
            MsgBox("Please select a different format", MsgBoxStyle.Exclamation, "Invalid Format")
        End If
    End Sub

    ''' <summary>
    ''' Passes the whole MP3Lame object to frm.AudioFile. Any error is ignored, so a failure here
    ''' gives no message.
    ''' </summary>
    Public Sub SetFormat()
        On Error Resume Next
        frm.AudioFile.SetFormatMP3Ex(MP3Lame)
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
