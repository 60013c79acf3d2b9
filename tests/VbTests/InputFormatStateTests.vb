Imports Microsoft.Win32

' Input sources, output folder, output formats and the window state of frmMain, used as a user does.
Public Class InputFormatStateTests
    Implements IDisposable

    Private Shared Function _settings() As RegistryKey
        Return RecorderStartTests.Settings()
    End Function
    Private ReadOnly _saved As Dictionary(Of String, Object) = _settings.GetValueNames().ToDictionary(Function(n) n, Function(n) _settings.GetValue(n))

    Public Sub New()
        SS_SetTrialDates(Date.Now, Date.Now)
    End Sub

    ' Puts the recorder's settings back as they were.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each n As String In _settings.GetValueNames()
            If Not _saved.ContainsKey(n) Then _settings.DeleteValue(n)
        Next
        For Each kv In _saved
            _settings.SetValue(kv.Key, kv.Value)
        Next
    End Sub

    Private Shared Function Ctl(ByVal parent As Control, ByVal name As String) As Object
        Return parent.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Raise(ByVal main As Form, ByVal handler As String)
        main.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {Nothing, Nothing})
    End Sub

    ' Runs click and, once a dialog of type T shows, does act on it; gives whether it showed.
    Private Shared Function WithDialog(Of T As Form)(ByVal click As Action, ByVal act As Action(Of T)) As Boolean
        Dim seen As Boolean
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso Not TypeOf f Is MinoTix.frmMain AndAlso f.Visible AndAlso Not seen Then
                                        seen = True
                                        act(CType(f, T))
                                    End If
                                Next
                            End Sub
        tm.Start()
        click()
        tm.Stop()
        Return seen
    End Function

    <Fact>
    Public Sub SourceListVolumeBalanceAndAdvancedReachTheDevice()
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim sources As CheckedListBox = Ctl(main, "lstSourceInputDevice")
            Assert.Equal({"Microphone", "Line In", "CD Audio", "Stereo Mix"}, sources.Items.Cast(Of String)())
            sources.SelectedIndex = 1
            Raise(main, "lstSourceInputDevice_MouseUp")
            CType(Ctl(main, "SourceVolume"), TrackBar).Value = 1000
            Raise(main, "SourceVolume_Scroll")
            CType(Ctl(main, "tbBalance2"), TrackBar).Value = 20
            Raise(main, "tbBalance2_Scroll")
            Dim rec = main.AudioRecord
            rec.srcInput = 1
            Assert.True(rec.srcSelect)
            Assert.Equal(1000, rec.srcVolume)
            Assert.Equal(20, rec.srcVolumeBalance)
            Assert.True(WithDialog(Of MinoTix.frmAdvanced)(Sub() Raise(main, "btnAdvanced1_Click"), Sub(f)
                                                                                       CType(Ctl(f, "pnlSwitches"), Panel).Controls.Cast(Of CheckBox)().First().Checked = True
                                                                                       f.Close()
                                                                                   End Sub))
            rec.srcInput = 0
            Assert.False(rec.srcSelect)
            Assert.True(rec.srcAdvancedValue(0))
        End Using
    End Sub

    <Fact>
    Public Sub BrowsePutsTheChosenFolderWithASeparator()
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Assert.True(WithDialog(Of MinoTix.frmBrowse)(AddressOf CType(Ctl(main, "btnOpenFile"), Button).PerformClick, Sub(f)
                                                                                  Dim tv As DirectoryTreeView.DirectoryTreeView = Ctl(f, "DirectoryTreeView1")
                                                                                  Dim root As TreeNode = tv.Nodes(0).Nodes(0).Nodes(0)
                                                                                  root.Expand()
                                                                                  tv.SelectedNode = root.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "tmp")
                                                                                  CType(Ctl(f, "cmdOK"), Button).PerformClick()
                                                                              End Sub))
            Assert.Equal("/tmp\", CType(Ctl(main, "txtFileName"), TextBox).Text)
        End Using
    End Sub

    ' Each format's dialog opens with its saved settings; Apply stores them, sets the format and the format text shows it.
    <Fact>
    Public Sub EachFormatsDialogAppliesItsSavedSettings()
        For Each kv In New Dictionary(Of String, Object) From {{"MP2Freq", 32000}, {"G721Freq", 8000}, {"G723Freq", 8000}, {"G723Bits", 3}, {"G726Freq", 8000}, {"G726Bits", 2}, {"VOXFreq", 6000},
                                                                {"RAWType", 3}, {"RAWFreq", 8000}, {"RAWChannelIndex", 0}, {"PCMFreq", 22050}, {"PCMBits", 8}, {"GSMFreq", 8000}}
            _settings.SetValue(kv.Key, kv.Value)
        Next
        Dim dialogs As Type() = {GetType(MinoTix.frmMP3), GetType(MinoTix.frmMP2), GetType(MinoTix.frmWMA), GetType(MinoTix.frmOGG), GetType(MinoTix.frmG721), GetType(MinoTix.frmG723), GetType(MinoTix.frmG726),
                                 GetType(MinoTix.frmVOX), GetType(MinoTix.frmRaw), GetType(MinoTix.frmPCM), GetType(MinoTix.frmGSM), GetType(MinoTix.frmALaw), GetType(MinoTix.frmULaw), GetType(MinoTix.frmADPCM)}
        Dim expected As String() = {"MPEG Layer-3 44100 Hz", "MPEG Layer-2 32000 Hz", "Windows Media Audio", "Ogg Vorbis", "G.721 8000 Hz", "G.723 8000 Hz Mono 24", "G.726 8000 Hz Mono 16",
                                    "Dialogic VOX ADPCM 6000 Hz", "RAW IMA ADPCM 8000 Hz Mono", "PCM 22050 Hz Stereo 8 bit", "GSM 6.10 8000 Hz", "A-Law", "u-Law", "IMA ADPCM"}
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim formats As ComboBox = Ctl(main, "cboOutputFormat")
            For i As Integer = 0 To 13
                formats.SelectedIndex = (i + 1) Mod 14
                formats.SelectedIndex = i
                main.AudioFile.SetFormatPCM(0, 0, 0)
                Dim shown As String = ""
                Assert.True(WithDialog(Of Form)(AddressOf CType(Ctl(main, "cmdCodecConfig"), Button).PerformClick, Sub(f)
                                                                              shown = f.GetType().Name
                                                                              CType(Ctl(f, "btnApply"), Button).PerformClick()
                                                                          End Sub))
                Assert.Equal(dialogs(i).Name, shown)
                Assert.StartsWith(expected(i), CType(Ctl(main, "txtSelOutputFormat"), TextBox).Text)
                Assert.Equal(main.AudioFile.FormatString, CType(Ctl(main, "txtSelOutputFormat"), TextBox).Text)
            Next
        End Using
        Assert.Equal("32000", _settings.GetValue("MP2Freq").ToString()) ' stored as the number it is read as
    End Sub

    ' With nothing stored, G.723, G.726 and RAW show a format the file can take, and their dialogs open on it.
    <Fact>
    Public Sub FirstUseFormatsAreSetAndTheirDialogsOpenOnThem()
        For Each n In {"G723Freq", "G723Bits", "G726Freq", "G726Bits", "RAWType", "RAWFreq", "RAWChannels", "RAWBits", "RAWChannelIndex"}
            _settings.DeleteValue(n, False)
        Next
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim formats As ComboBox = Ctl(main, "cboOutputFormat"), line As TextBox = Ctl(main, "txtSelOutputFormat")
            For Each i In {5, 6, 8}
                formats.SelectedIndex = i - 1
                formats.SelectedIndex = i
                Dim first As String = line.Text
                Assert.NotEqual("", first)
                Assert.True(WithDialog(Of Form)(AddressOf CType(Ctl(main, "cmdCodecConfig"), Button).PerformClick, Sub(f) CType(Ctl(f, "btnApply"), Button).PerformClick()))
                Assert.Equal(first, line.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub WindowStateIsThereAgainAfterARestart()
        Dim names As String() = {"cboOutputFormat", "txtFileName", "rbVTFire", "chkUseEqualizer", "chNotch", "udFilterNotch", "chHighPass", "udFilterHigh", "chLowPass", "udFilterLow", "chAGCEnabled", "udAGCLowLevel", "udAGCHighLevel", "udAGCAttackTime"}
        Dim values As Object() = {11, "/tmp\", True, True, True, 60D, True, 200D, True, 5000D, True, -30D, -3D, 100D}
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            CType(Ctl(main, "lstSourceInputDevice"), CheckedListBox).SelectedIndex = 2
            Raise(main, "lstSourceInputDevice_MouseUp")
            For i As Integer = 0 To names.Length - 1
                CallByName(Ctl(main, names(i)), If(TypeOf values(i) Is Boolean, "Checked", If(TypeOf values(i) Is String, "Text", If(i = 0, "SelectedIndex", "Value"))), CallType.Let, values(i))
            Next
            CType(Ctl(main, "Equalizer"), Object).Band3 = 6
            main.Close()
        End Using
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            For i As Integer = 0 To names.Length - 1
                Assert.Equal(values(i), CallByName(Ctl(main, names(i)), If(TypeOf values(i) Is Boolean, "Checked", If(TypeOf values(i) Is String, "Text", If(i = 0, "SelectedIndex", "Value"))), CallType.Get))
            Next
            Assert.Equal(6.0F, CType(Ctl(main, "Equalizer"), Object).Band3)
            Assert.Equal({2}, CType(Ctl(main, "lstSourceInputDevice"), CheckedListBox).CheckedIndices.Cast(Of Integer)())
            main.AudioRecord.srcInput = 2
            Assert.True(main.AudioRecord.srcSelect)
            Assert.Equal(-30, main.AudioRecord.AGCLowLevel)
            Assert.StartsWith("A-Law", main.AudioFile.FormatString)
        End Using
    End Sub

    ' A dialog neither stores nor closes on a format the file refuses (G.726 at 11025 Hz with 3 bits
    ' is no whole number of bytes a second); the Ogg maximum dragged below the minimum takes it down.
    <Fact>
    Public Sub CodecDialogsKeepARefusedFormatAndOggLimitsFollowTheMaximum()
        _settings.SetValue("G726Freq", 8000)
        _settings.SetValue("G726Bits", 3)
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim formats As ComboBox = Ctl(main, "cboOutputFormat")
            formats.SelectedIndex = 5
            formats.SelectedIndex = 6
            Assert.True(WithDialog(Of MinoTix.frmG726)(AddressOf CType(Ctl(main, "cmdCodecConfig"), Button).PerformClick,
                Sub(f)
                    CType(Ctl(f, "rbFQ11025"), RadioButton).Checked = True
                    Assert.Single(ListMenuSkinTests.Answering(AddressOf CType(Ctl(f, "btnApply"), Button).PerformClick, Sub(m) m.Close()))
                    Assert.True(f.Visible)
                    f.Close()
                End Sub))
            Assert.Equal("8000", _settings.GetValue("G726Freq").ToString())
            Assert.StartsWith("G.726 8000 Hz", CType(Ctl(main, "txtSelOutputFormat"), TextBox).Text)
        End Using
        Using ogg As New MinoTix.frmOGG
            ogg.Show()
            Dim min As TrackBar = Ctl(ogg, "trbMinBitrate"), max As TrackBar = Ctl(ogg, "trbMaxBitrate")
            min.Value = 9
            max.Value = 5
            GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(max, {EventArgs.Empty})
            Assert.Equal({5, 5}, {min.Value, max.Value})
            Assert.Equal({"Min bitrate: 56 kbit", "Max bitrate: 56 kbit"}, {Ctl(ogg, "Label2").Text, Ctl(ogg, "Label3").Text})
        End Using
    End Sub
End Class
