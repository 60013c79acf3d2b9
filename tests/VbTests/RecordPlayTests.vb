Imports System.Reflection
Imports Microsoft.Win32

' Record, play, seek, time limit and split as a user runs them: the play button's and the slider's
' own mouse events on frmMain, the input device fed a WAV made here, what is played caught in a WAV.
Public Class RecordPlayTests
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private Shared Function _key() As RegistryKey
        Return RecorderStartTests.Settings()
    End Function
    Private ReadOnly _saved As Dictionary(Of String, Object) = _key.GetValueNames().ToDictionary(Function(n) n, Function(n) _key.GetValue(n))
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "RecordPlayTests" & Process.GetCurrentProcess().Id) & "/"

    Public Sub New()
        Directory.CreateDirectory(_dir)
        SS_SetTrialDates(Date.Now, Date.Now)
        Use("OutputPath", _dir, "OutputFormat", 9, "PCMFreq", 44100, "PCMBits", 16, "PCMChannels", 2, "UseEQualizer", False,
            "Notch", False, "HighPass", False, "LowPass", False, "AGCEnabled", False, "UseLimit", False, "PerformSplit", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each n In _key.GetValueNames()
            If _saved.ContainsKey(n) Then _key.SetValue(n, _saved(n)) Else _key.DeleteValue(n)
        Next
        _key.Flush()
        Directory.Delete(_dir, True)
        Environment.SetEnvironmentVariable("STANDIN_INPUT_WAV", Nothing)
        Environment.SetEnvironmentVariable("STANDIN_OUTPUT_WAV", Nothing)
    End Sub

    Private Sub Use(ByVal ParamArray pairs As Object())
        For i As Integer = 0 To pairs.Length - 1 Step 2
            _key.SetValue(pairs(i), pairs(i + 1))
        Next
    End Sub

    ' Runs sox with these arguments; gives what it reports (stat writes to stderr, --i to stdout).
    Private Shared Function Sox(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("sox", args) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            Dim s As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    ' A value of sox's stat of this file's first channel, e.g. "Rough   frequency".
    Private Shared Function Stat(ByVal file As String, ByVal name As String, Optional ByVal effects As String = "") As Double
        Dim line As String = Sox("""" & file & """ -n remix 1 " & effects & " stat").Split(ChrW(10)).First(Function(l) l.StartsWith(name))
        Return Double.Parse(line.Split(":"c)(1), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Input(ByVal synth As String, Optional ByVal channels As Integer = 2) As String
        Dim wav As String = _dir & "in.wav"
        Sox("-n -r 44100 -c " & channels & " """ & wav & """ " & synth)
        Environment.SetEnvironmentVariable("STANDIN_INPUT_WAV", wav)
        Return wav
    End Function

    Private Function Recorded() As FileInfo()
        Return New DirectoryInfo(_dir).GetFiles("Recorded Audio *").OrderBy(Function(f) f.Name).ToArray()
    End Function

    Private Shared Function Ctl(ByVal parent As Control, ByVal name As String) As Object
        Return parent.Controls.Find(name, True)(0)
    End Function

    ' Presses and releases the mouse at x on the ActiveX stand-in that a host shows.
    Private Shared Sub Mouse(ByVal host As Control, ByVal x As Integer)
        Dim c As Control = host.Controls(0), e As New MouseEventArgs(MouseButtons.Left, 1, x, c.Height \ 2, 0)
        GetType(Control).GetMethod("OnMouseDown", Flags).Invoke(c, {e})
        GetType(Control).GetMethod("OnMouseUp", Flags).Invoke(c, {e})
    End Sub

    ' Clicks the play button's button with this code: 1 play, 2 pause, 3 stop, 4 record, 7 mute.
    Private Shared Sub Press(ByVal main As Form, ByVal code As Integer)
        Dim host As Control = Ctl(main, "NCTPlayButtonB1"), w As Integer = (host.Width - 2 - host.Width \ 4) \ 5
        Mouse(host, 2 + (If(code = 7, 5, code) - 1) * w + w \ 2)
    End Sub

    Private Shared Sub Wait(ByVal seconds As Double)
        Dim t As Date = Date.Now.AddSeconds(seconds)
        Do While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Field(ByVal main As Form, ByVal name As String) As Object
        Return GetType(MinoTix.frmMain).GetField(name, Flags).GetValue(main)
    End Function

    <Fact>
    Public Sub RecordPauseResumeStopWritesTheInputAndListsTheFile()
        Input("synth 10 sine 440 vol 0.5")
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Press(main, 4) : Wait(2)
            Press(main, 2) : Wait(1)
            Press(main, 4) : Wait(1)
            Press(main, 3)
            Dim f As FileInfo = Recorded().Single()
            Assert.Matches("^Recorded Audio .+\.wav$", f.Name)
            Dim item As ListViewItem = CType(Ctl(main, "lvRecordedFiles"), ListView).Items(0)
            Assert.Equal({f.Name, _dir}, {item.Text, item.SubItems(3).Text})
            Assert.InRange((f.Length - 44) / 176400.0, 2.7, 3.5)
            Assert.InRange(Stat(f.FullName, "Rough   frequency"), 430, 450)
        End Using
    End Sub

    ' The equalizer's bands reach what is written, and a mono format's file stays mono.
    <Fact>
    Public Sub EqualizerBandsShapeTheRecordedMonoFile()
        Input("synth 10 sine 4000 vol 0.5", 1)
        Use("PCMChannels", 1, "UseEQualizer", True, "EqBand8", -12)
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Press(main, 4) : Wait(1.5)
            Press(main, 3)
            Dim f As String = Recorded().Single().FullName
            Assert.Equal("1", Sox("--i -c """ & f & """").Trim())
            Assert.InRange(Stat(f, "Length (seconds)"), 1.2, 1.8)
            Assert.InRange(Stat(f, "RMS     amplitude", "trim 0.2"), 0.0888 * 0.8, 0.0888 * 1.2)
        End Using
    End Sub

    <Fact>
    Public Sub PlayPauseResumeSeekStopPlaysTheSelectedFile()
        Dim wav As String = Input("synth 2 sine 300 : synth 2 sine 2000")
        Environment.SetEnvironmentVariable("STANDIN_OUTPUT_WAV", _dir & "out.wav")
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim list As ListView = Ctl(main, "lvRecordedFiles")
            list.Items.Add(New ListViewItem({"in.wav", "", "", _dir})).Selected = True
            Press(main, 1) : Wait(1)
            Press(main, 2)
            Assert.InRange(CInt(Field(main, "StartSamples")), 30000, 58000)
            Press(main, 1) : Wait(0.5)
            Dim slider As Control = Ctl(main, "NCTSliderB1")
            Mouse(slider, 4 + (slider.Width - 8) * 3 \ 4)
            Assert.Equal(CInt(CType(slider, AxCalvoLio.AxNCTSliderB2).Value / 1000 * 176400), CInt(Field(main, "StartSamples")))
            Wait(0.5)
            Press(main, 3)
            Press(main, 7)
            Assert.True(main.AudioPlayer.srcMute)
        End Using
        Dim out As String = _dir & "out.wav"
        Assert.InRange(Stat(out, "Length (seconds)"), 1.7, 2.4)
        Assert.InRange(Stat(out, "Rough   frequency", "trim 0 1"), 290, 310)
        Assert.InRange(Stat(out, "Rough   frequency", "trim -0.3"), 1900, 2100)
    End Sub

    ' A limit of 2 s with a split every second: the first tick starts a new file, the second
    ' stops; each file is a second long and the second follows on where the first ended.
    <Fact>
    Public Sub TimeLimitStopsAndSplitStartsNewFiles()
        Input("synth 1 sine 300 vol 0.5 : synth 2 sine 2000 vol 0.5")
        Use("UseLimit", True, "LimitHours", 0, "LimitMin", 0, "LimitSec", 2, "PerformSplit", True, "SplitMin", 0, "SplitSec", 1)
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Press(main, 4) : Wait(3.5)
            Assert.False(CBool(Field(main, "flgRecord")))
            Assert.Equal(2, CType(Ctl(main, "lvRecordedFiles"), ListView).Items.Count)
        End Using
        Dim files As FileInfo() = Recorded()
        Assert.Equal(2, files.Length)
        For Each f In files
            Assert.InRange((f.Length - 44) / 176400.0, 0.85, 1.3)
        Next
        Assert.InRange(Stat(files(0).FullName, "Rough   frequency", "trim 0.1 0.7"), 290, 310)
        Assert.InRange(Stat(files(1).FullName, "Rough   frequency", "trim 0.3"), 1900, 2100)
    End Sub

    ' A filter's or the AGC's value typed after its box is checked reaches the recorder.
    <Fact>
    Public Sub FilterAndAgcValuesReachTheRecorder()
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Ctl(main, "chHighPass").Checked = True
            Ctl(main, "udFilterHigh").Value = 1000
            Ctl(main, "udAGCLowLevel").Value = -30
            Assert.Equal({1000, -30}, {main.AudioRecord.HighPassFilterFrequency, main.AudioRecord.AGCLowLevel})
        End Using
    End Sub

    <Fact>
    Public Sub NewFileNameTakesTheFormatsExtension()
        Dim ext As String() = {".mp3", ".mp2", ".wma", ".ogg", ".g721", ".g723", ".g726", ".vox", ".raw", ".wav", ".wav", ".wav", ".wav", ".wav"}
        Using main As New MinoTix.frmMain
            For i As Integer = 0 To 13
                GetType(MinoTix.frmMain).GetField("CurrentSoundFormatIndex", Flags).SetValue(main, CShort(i))
                Dim name As String = GetType(MinoTix.frmMain).GetMethod("GetNewFileName", Flags).Invoke(main, Nothing)
                Assert.Matches("^Recorded Audio [^:]+ [0-9-]+\" & ext(i) & "$", name)
            Next
        End Using
    End Sub
End Class
