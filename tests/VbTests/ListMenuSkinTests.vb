Imports System.Reflection
Imports Microsoft.Win32

' The main window's list, menus, skins, equalizer and displays, used through its own handlers.
Public Class ListMenuSkinTests
    Private Shared Function Settings() As RegistryKey
        Return RecorderStartTests.Settings()
    End Function

    Private Shared Function Ctl(ByVal parent As Control, ByVal name As String) As Object
        Return parent.Controls.Find(name, True)(0)
    End Function

    ' A part of a form by its designer name (bar items, skin engine, ActiveX controls are no controls of it).
    Private Shared Function Part(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner, Nothing)
    End Function

    ' Runs act; each window that it opens is handed to answer. Gives the titles of those windows.
    Friend Shared Function Answering(ByVal act As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim before As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not before.Contains(f) AndAlso f.Visible AndAlso Not seen.Contains(f.Text) Then seen.Add(f.Text) : answer(f)
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
        Return seen
    End Function

    ' Runs body with frmMain shown; puts back the named settings afterwards.
    Private Shared Sub WithMain(ByVal keep As String(), ByVal body As Action(Of Form))
        Dim saved As Object() = keep.Select(Function(n) Settings.GetValue(n)).ToArray()
        SS_SetTrialDates(Date.Now, Date.Now)
        Try
            Using main As New MinoTix.frmMain
                RecorderStartTests.ShowMainContinuing(main)
                body(main)
            End Using
        Finally
            For i As Integer = 0 To keep.Length - 1
                If saved(i) Is Nothing Then Settings.DeleteValue(keep(i), False) Else Settings.SetValue(keep(i), saved(i))
            Next
        End Try
    End Sub

    Private Shared Function Mp3(ByVal name As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), name)
        Process.Start("ffmpeg", "-v error -y -f lavfi -i sine=d=2 """ & file & """").WaitForExit()
        Return file
    End Function

    Private Shared Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ' In the open dialog: note the chosen filter, pick filter 1 (Wav) and open file.
    Private Shared Sub OpenIn(ByVal dialog As Form, ByVal file As String, ByVal filters As List(Of Integer))
        Dim boxes As ComboBox() = All(dialog).OfType(Of ComboBox).ToArray()
        Dim types As ComboBox = boxes.First(Function(b) b.Items.Count > 5)
        filters.Add(types.SelectedIndex)
        types.SelectedIndex = 0
        boxes.First(Function(b) b IsNot types).Text = file
        All(dialog).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
    End Sub

    <Fact>
    Public Sub OpenAddsTheFileSelectedWithSizeAndDurationAndTheDialogRemembersFolderAndFilter()
        Dim file As String = Mp3("lms open.mp3")
        WithMain({"PlayFileStartDir", "PlayFileFilterIndex"},
            Sub(main)
                Dim list As ListView = Ctl(main, "lvRecordedFiles")
                Dim filters As New List(Of Integer)
                Settings.SetValue("PlayFileFilterIndex", 2)
                For i As Integer = 1 To 2
                    Answering(Sub() Part(main, "BarLargeButtonItem2").PerformClick(), Sub(f) OpenIn(f, file, filters))
                Next
                Assert.Equal({1, 0}, filters.ToArray())
                Assert.Equal(Path.GetTempPath().TrimEnd("/"c), Settings.GetValue("PlayFileStartDir"))
                Dim item As ListViewItem = list.Items(1)
                Assert.True(item.Selected)
                Assert.Equal({"lms open.mp3", "00:00:02", Path.GetTempPath()}, {item.Text, item.SubItems(2).Text, item.SubItems(3).Text.Replace("\", "/")})
                Assert.EndsWith("KB", item.SubItems(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RemoveDeleteAndClearTakeFilesOffTheList()
        WithMain({},
            Sub(main)
                Dim list As ListView = Ctl(main, "lvRecordedFiles")
                For Each n As String In {"a", "b", "c", "d"}
                    list.Items.Add(n)
                Next
                Dim msgs As List(Of String) = Answering(Sub() CType(Ctl(main, "cmdRemove"), Button).PerformClick(), Sub(f) f.Close())
                Assert.Equal(1, msgs.Count)
                Assert.Equal(4, list.Items.Count)
                list.Items(0).Selected = True
                list.Items(2).Selected = True
                CType(Ctl(main, "cmdRemove"), Button).PerformClick()
                Assert.Equal({"b", "d"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                list.Items(0).Selected = True
                main.GetType().GetMethod("lvRecordedFiles_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {list, New KeyEventArgs(Keys.Delete)})
                Assert.Equal("d", list.Items(0).Text)
                Answering(Sub() CType(Ctl(main, "cmdClearList"), Button).PerformClick(), Sub(f) f.DialogResult = DialogResult.No)
                Assert.Equal(1, list.Items.Count)
                Assert.Equal(1, Answering(Sub() CType(Ctl(main, "cmdClearList"), Button).PerformClick(), Sub(f) f.DialogResult = DialogResult.Yes).Count)
                Assert.Equal(0, list.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditTagsSavesTheTagsAndReadsThemBack()
        Dim file As String = Mp3("lms tags.mp3")
        WithMain({},
            Sub(main)
                Dim list As ListView = Ctl(main, "lvRecordedFiles")
                list.Items.Add(New ListViewItem({"lms tags.mp3", "", "", Path.GetTempPath().TrimEnd("/"c) & "\"})).Selected = True
                Dim shown As String = ""
                Dim edit As Button = Ctl(main, "cmdEditTags")
                Answering(Sub() edit.PerformClick(), Sub(f)
                                                         CType(Ctl(f, "txtTitle"), TextBox).Text = "Morning Call"
                                                         CType(Ctl(f, "txtArtist"), TextBox).Text = "The Tones"
                                                         CType(Ctl(f, "cmdSave"), Button).PerformClick()
                                                     End Sub)
                Answering(Sub() edit.PerformClick(), Sub(f)
                                                         shown = CType(Ctl(f, "txtTitle"), TextBox).Text & "/" & CType(Ctl(f, "txtArtist"), TextBox).Text & "/" & CType(Ctl(f, "lblDuration"), Label).Text
                                                         f.Close()
                                                     End Sub)
                Assert.Equal("Morning Call/The Tones/00:00:02", shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub EqualizerResetsVisualizationFollowsItsButtonsAndTheSettingsDisplayTypeIsApplied()
        WithMain({"AudioDisplayType"},
            Sub(main)
                Dim eq As Object = Part(main, "Equalizer")
                eq.Band1 = 6 : eq.Band12 = -4
                CType(Ctl(main, "TabControl1"), TabControl).SelectedIndex = 2
                CType(Ctl(main, "cmdResetEQ"), Button).PerformClick()
                Assert.Equal(0.0F, CSng(Math.Abs(eq.Band1) + Math.Abs(eq.Band12)))
                CType(Ctl(main, "rbVTGlass"), RadioButton).Checked = True
                Assert.Equal(NCTAUDIOVISUALIZATION2Lib.VisTypeConstants.visTypeGlass, Part(main, "AxAudioVisualization21").VisType)
                Answering(Sub() Part(main, "BarLargeButtonItem1").PerformClick(), Sub(f)
                                                                                      CType(Ctl(f, "optGlass"), RadioButton).Checked = True
                                                                                      CType(Ctl(f, "cmdSave"), Button).PerformClick()
                                                                                  End Sub)
                Assert.Equal(NCTAUDIODISPLAY2Lib.TypeDisplay.dtGlass, Part(main, "AudioDisplayStereo").TypeDisplay)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachSkinChecksOnlyItselfAndIsBackAtTheNextStartNoSkinTurnsSkinningOff()
        Dim items As String() = {"BarButtonItem12", "BarButtonItem13", "BarButtonItem16", "BarButtonItem17", "BarButtonItem18", "BarButtonItem19", "BarButtonItem20", "BarButtonItem25", "BarButtonItem21", "BarButtonItem22", "BarButtonItem23", "BarButtonItem24", "BarButtonItem14"}
        WithMain({"CurrentSkin"},
            Sub(main)
                For Each name As String In items
                    Part(main, name).PerformClick()
                    Assert.Equal({name}, items.Where(Function(n) Part(main, n).Down).ToArray())
                    Assert.Equal(Part(main, name).Tag, Settings.GetValue("CurrentSkin"))
                    Assert.Equal(name <> "BarButtonItem14", Part(main, "SkinEngine1").Active)
                Next
                Part(main, "BarButtonItem21").PerformClick()
                Using again As New MinoTix.frmMain
                    RecorderStartTests.ShowMainContinuing(again)
                    Assert.True(Part(again, "BarButtonItem21").Down)
                    Assert.True(Part(again, "SkinEngine1").Active)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutFadesOutRegisterRefusesAKeyAndTheOtherMenuCallsReturn()
        Using about As New MinoTix.frmAboutUs
            about.Show()
            about.Close()
            Assert.True(about.Visible)
            Dim until As Date = Date.Now.AddSeconds(5)
            While about.Visible AndAlso Date.Now < until
                Application.DoEvents()
            End While
            Assert.False(about.Visible)
            Assert.Equal(0.0, about.Opacity)
            ' Faded and closed, and its timer stopped.
            Assert.False(CType(GetType(MinoTix.frmAboutUs).GetField("_Timer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(about), Timers.Timer).Enabled)
        End Using
        WithMain({"CustomerName"},
            Sub(main)
                Dim msgs As New List(Of String)
                Dim customer As Object = Settings.GetValue("CustomerName")
                Answering(Sub() Part(main, "BarButtonItem6").PerformClick(),
                          Sub(f)
                              If TypeOf f IsNot MinoTix.Register Then Return
                              CType(Ctl(f, "txtName"), TextBox).Text = "Jane Doe"
                              CType(Ctl(f, "txtKey"), TextBox).Text = "ABCD-1234-EFGH-5678"
                              msgs = Answering(Sub() CType(Ctl(f, "cmdRegister"), Button).PerformClick(), Sub(m) m.Close())
                              Assert.True(f.Visible)
                              f.Close()
                          End Sub)
                Assert.Equal(1, msgs.Count)
                Assert.Equal(customer, Settings.GetValue("CustomerName"))
                Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EU License.txt")))
                For Each name As String In {"BarButtonItem3", "BarButtonItem7", "BarButtonItem8", "BarButtonItem9", "BarButtonItem27", "BarButtonItem28", "BarLargeButtonItem3", "BarLargeButtonItem4", "BarLargeButtonItem5"}
                    Answering(Sub() Part(main, name).PerformClick(), Sub(f) f.Close())
                Next
                Assert.True(main.Visible)
            End Sub)
    End Sub
End Class
