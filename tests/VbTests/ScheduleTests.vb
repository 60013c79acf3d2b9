Imports System.Reflection
Imports Microsoft.Win32

' Scheduled tasks: frmEditTask writes tasks.txt beside the program (Application.StartupPath, the
' test runner's folder here), the recorder's schedule timer records in a task's window, and the
' service reads the same file beside its own exe.
Public Class ScheduleTests
    Implements IDisposable

    Private ReadOnly _tasks As String = Path.Combine(Application.StartupPath, "tasks.txt")
    Private Shared Function _key() As RegistryKey
        Return RecorderStartTests.Settings()
    End Function
    Private ReadOnly _saved As Dictionary(Of String, Object) = _key.GetValueNames().ToDictionary(Function(n) n, Function(n) _key.GetValue(n))

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each n In _key.GetValueNames()
            If _saved.ContainsKey(n) Then _key.SetValue(n, _saved(n)) Else _key.DeleteValue(n)
        Next
        File.Delete(_tasks)
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tasks.txt"))
    End Sub

    Private Shared Function Ctl(ByVal f As Form, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' Fills the editor as a user does and presses OK; gives the text of each message box it shows.
    Private Shared Function EditTask(ByVal name As String, ByVal type As Integer, ByVal start As Date, ByVal stopAt As Date,
                                     Optional ByVal source As Integer = 0, Optional ByVal sourceText As String = "",
                                     Optional ByVal shutDown As Boolean = False) As List(Of String)
        Dim shown As New List(Of String)
        Using ed As New MinoTix.frmEditTask
            ed.Show()
            Application.DoEvents()
            Ctl(ed, "txtTaskName").Text = name
            Ctl(ed, "cboType").SelectedIndex = type
            Ctl(ed, "cboStartDayOfWeek").SelectedIndex = start.DayOfWeek
            Ctl(ed, "cboEndDayOfWeek").SelectedIndex = stopAt.DayOfWeek
            Ctl(ed, "dtpStartDate").Value = start : Ctl(ed, "dtpStartTime").Value = start
            Ctl(ed, "dtpEndDate").Value = stopAt : Ctl(ed, "dtpEndTime").Value = stopAt
            Ctl(ed, "chkShutDown").Checked = shutDown
            Ctl(ed, "cboSource").SelectedIndex = source
            Ctl(ed, "txtSource").Text = sourceText
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Text = "Operator Error" Then
                                           shown.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                           f.Close()
                                       End If
                                   Next
                               End Sub
            t.Start()
            CType(Ctl(ed, "cmdOK"), Button).PerformClick()
            t.Stop()
        End Using
        Return shown
    End Function

    Private Shared Function Windows(ByVal tasks As ArrayList) As List(Of Date)
        Return tasks.Cast(Of Object).SelectMany(Function(t) {CDate(t.StartRec), CDate(t.EndRec)}).ToList()
    End Function

    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    <Fact>
    Public Sub SettingsSavedAreAppliedOnReturn()
        _key.SetValue("ScheduleEnabled", False)
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If TypeOf f Is MinoTix.frmSettings Then
                                           Ctl(f, "chkEnableSchedule").Checked = True
                                           Ctl(f, "cboOutputFormat").SelectedIndex = 3
                                           Ctl(f, "txtFileName").Text = "/tmp/"
                                           Ctl(f, "optFire").Checked = True
                                           Ctl(f, "optUseLimit").Checked = True
                                           Ctl(f, "nudLimitSec").Text = "9"
                                           CType(Ctl(f, "cmdSave"), Button).PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            Member(main, "BarLargeButtonItem1").PerformClick()
            t.Stop()
            Assert.True(Member(main, "ScheduleTimer").Enabled)
            Assert.Equal(3, Ctl(main, "cboOutputFormat").SelectedIndex)
            Assert.Equal("/tmp/", Ctl(main, "txtFileName").Text)
            Assert.Equal(NCTAUDIODISPLAY2Lib.TypeDisplay.dtFire, Member(main, "AudioDisplayStereo").TypeDisplay)
            ' A number typed into a box is what is stored.
            Assert.Equal({"True", "9"}, {_key.GetValue("UseLimit").ToString(), _key.GetValue("LimitSec").ToString()})
        End Using
    End Sub

    <Fact>
    Public Sub RecorderAndServiceReadTheEditorsTasksWithTheSameWindows()
        Dim monday As Date = Today.AddDays(1 - Today.DayOfWeek)
        Dim onceStart As Date = Today.AddDays(2).AddHours(10), onceEnd As Date = Today.AddDays(3).AddHours(8)
        Assert.Empty(EditTask("Week", 0, monday.AddHours(9.5), monday.AddDays(4).AddHours(11)))
        Assert.Empty(EditTask("Once", 1, onceStart, onceEnd, 2, "/bin/true", True))

        Using main As New MinoTix.frmMain
            GetType(MinoTix.frmMain).GetMethod("LoadScheduledTasks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
            Dim rec As List(Of Date) = Windows(main.Tasks)
            Assert.Equal({monday.AddHours(9.5), monday.AddDays(4).AddHours(11), onceStart, onceEnd}, rec)
            Assert.True(main.Tasks(1).ShutDownPC And Not main.Tasks(0).ShutDownPC)
            Assert.Equal("/bin/true", main.Tasks(1).Source)

            File.Copy(_tasks, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tasks.txt"), True)
            Dim svc As New Scheduled_Recording_Service.Service1
            GetType(Scheduled_Recording_Service.Service1).GetMethod("LoadScheduledTasks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(svc, Nothing)
            Dim svcTasks As ArrayList = GetType(Scheduled_Recording_Service.Service1).GetField("Tasks", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(svc)
            ' The service starts the recorder a minute before each start.
            Assert.Equal(rec.Select(Function(d, i) If(i Mod 2 = 0, d.AddMinutes(-1), d)), Windows(svcTasks))
        End Using
    End Sub

    <Fact>
    Public Sub DueTaskRecordsUntilItsEnd()
        _key.SetValue("ScheduleEnabled", True)
        File.WriteAllText(_tasks, "Now|" & Today.ToShortDateString & "|" & Now.AddMinutes(-1).ToLongTimeString & "|" & Today.ToShortDateString & "|" & Now.AddSeconds(20).ToLongTimeString & "|1|True|0|" & vbCrLf)
        Using main As New MinoTix.frmMain
            RecorderStartTests.ShowMainContinuing(main)
            Dim codec As Control = Ctl(main, "cmdCodecConfig"), files As ListView = Ctl(main, "lvRecordedFiles")
            Directory.CreateDirectory(Ctl(main, "txtFileName").Text)
            Dim waitFor = Sub(done As Func(Of Boolean))
                              Dim until As Date = Now.AddSeconds(30)
                              While Not done() AndAlso Now < until
                                  Application.DoEvents() : Threading.Thread.Sleep(50)
                              End While
                          End Sub
            waitFor(Function() Not codec.Enabled)
            Assert.False(codec.Enabled)
            ' The end stops it and the shutdown it asks for does nothing here.
            waitFor(Function() codec.Enabled)
            Assert.True(codec.Enabled)
            Assert.Equal(1, files.Items.Count)
            File.Delete(Path.Combine(files.Items(0).SubItems(3).Text, files.Items(0).Text))
        End Using
    End Sub

    <Fact>
    Public Sub EditorRefusesEmptyOrUsedNameEndBeforeStartAndMissingSource()
        Assert.Empty(EditTask("News", 1, Now, Now.AddHours(1)))
        Dim saved As String = File.ReadAllText(_tasks)
        Assert.Equal({"Please enter a task name!"}, EditTask("", 1, Now, Now.AddHours(1)))
        Assert.Equal({"A scheduled tasks already exists with that name.  Please select a different name!"}, EditTask("NEWS", 1, Now, Now.AddHours(1)))
        Assert.Equal({"Invalid start and stop times.  The end time must be after the start time."}, EditTask("Late", 1, Now, Now.AddHours(-1)))
        Assert.Equal({"Please input an audio source or change the source type to No Audio Source!"}, EditTask("Web", 1, Now, Now.AddHours(1), 1))
        Assert.Equal(saved, File.ReadAllText(_tasks))
    End Sub

    ' A new task's choices stay when the editor is activated again (after a message box); a task
    ' file that cannot be written is reported and the editor stays open; a short line in it is
    ' reported by the settings' list and the recorder's reader, which leave the file free.
    <Fact>
    Public Sub EditorKeepsChoicesAndWhatItCannotWriteAndTheListFreesTheFile()
        Using ed As New MinoTix.frmEditTask
            ed.Show()
            Dim activated = Sub() GetType(MinoTix.frmEditTask).GetMethod("frmEditTask_Activated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, {ed, EventArgs.Empty})
            activated()
            Ctl(ed, "cboType").SelectedIndex = 1
            Ctl(ed, "cboStartDayOfWeek").SelectedIndex = 3
            activated()
            Assert.Equal({1, 3}, {Ctl(ed, "cboType").SelectedIndex, Ctl(ed, "cboStartDayOfWeek").SelectedIndex})
        End Using
        Assert.Empty(EditTask("News", 1, Now, Now.AddHours(1)))
        Using lock As New FileStream(_tasks, FileMode.Open, FileAccess.Read, FileShare.Read)
            For Each name As String In {"", "News"}
                Using ed As New MinoTix.frmEditTask
                    ed.TaskName = name
                    If name <> "" Then ed.FormLoad()
                    ed.Show()
                    Ctl(ed, "txtTaskName").Text = "Talk"
                    Assert.Single(ListMenuSkinTests.Answering(AddressOf CType(Ctl(ed, "cmdOK"), Button).PerformClick, Sub(m) m.Close()))
                    Assert.True(ed.Visible)
                End Using
            Next
        End Using
        File.WriteAllText(_tasks, "Short|0" & vbCrLf)
        Using settings As New MinoTix.frmSettings
            Assert.Contains("TEC Sound Recorder Prog", ListMenuSkinTests.Answering(AddressOf settings.Show, Sub(m) m.Close()))
        End Using
        File.WriteAllText(_tasks, "Short|0" & vbCrLf)
        Using main As New MinoTix.frmMain
            Assert.Single(ListMenuSkinTests.Answering(Sub() GetType(MinoTix.frmMain).GetMethod("LoadScheduledTasks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing), Sub(m) m.Close()))
        End Using
        File.WriteAllText(_tasks, "")
    End Sub
End Class
