Imports System.Reflection
Imports Microsoft.Win32

' The recorder's tests open its windows and the service looks for a running recorder: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The scheduled recording service (002): its reader of tasks.txt and its 15 second tick, run
' from this folder, where the service looks for tasks.txt and the recorder.
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly _dir As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly _svc As New Scheduled_Recording_Service.Service1
    Private Shared Function _key() As RegistryKey
        Return RecorderStartTests.Settings()
    End Function
    Private ReadOnly _enabled As Object = _key.GetValue("ScheduleEnabled")
    Private ReadOnly _recorder As String = Path.Combine(_dir, "TEC Sound Recorder Prog.exe")

    Public Sub New()
        ' The real recorder built beside the tests stands aside for the stand-in below.
        If File.Exists(_recorder) Then File.Move(_recorder, _recorder & ".real")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _enabled Is Nothing Then _key.DeleteValue("ScheduleEnabled", False) Else _key.SetValue("ScheduleEnabled", _enabled)
        For Each f In {"tasks.txt", "TEC Sound Recorder Prog.exe", "started.log", "service.lock"}
            File.Delete(Path.Combine(_dir, f))
        Next
        If File.Exists(_recorder & ".real") Then File.Move(_recorder & ".real", _recorder)
    End Sub

    Private Function CallService(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Scheduled_Recording_Service.Service1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_svc, args)
    End Function

    ' A line as frmEditTask writes it: name, start day or date, time, end day or date, time,
    ' type (0 weekly, 1 once), shutdown, source type, source.
    Private Sub WriteTasks(ByVal ParamArray lines() As String)
        File.WriteAllLines(Path.Combine(_dir, "tasks.txt"), lines)
    End Sub

    <Fact>
    Public Sub ReaderGivesTheWindowsOfTheEditorsTasks()
        Dim start As Date = Today.AddHours(10), stopAt As Date = Today.AddHours(11.5)
        Dim onceStart As Date = Today.AddDays(3).AddHours(9), onceEnd As Date = Today.AddDays(4).AddHours(8)
        WriteTasks("Week|0|" & start.ToLongTimeString & "|6|" & stopAt.ToLongTimeString & "|0|False|0|",
                   "Once|" & onceStart.ToShortDateString & "|" & onceStart.ToLongTimeString & "|" & onceEnd.ToShortDateString & "|" & onceEnd.ToLongTimeString & "|1|True|2|/bin/true")
        CallService("LoadScheduledTasks")

        Dim tasks As ArrayList = GetType(Scheduled_Recording_Service.Service1).GetField("Tasks", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_svc)
        Dim week As Scheduled_Recording_Service.RecordingSchedule = tasks(0), once As Scheduled_Recording_Service.RecordingSchedule = tasks(1)
        ' Sunday and Saturday of this week; the start is taken a minute early.
        Assert.Equal(start.AddDays(-Today.DayOfWeek).AddMinutes(-1), week.StartRec)
        Assert.Equal(stopAt.AddDays(6 - Today.DayOfWeek), week.EndRec)
        Assert.True(week.RecurringTask And Not week.ShutDownPC)
        Assert.Equal(onceStart.AddMinutes(-1), once.StartRec)
        Assert.Equal(onceEnd, once.EndRec)
        Assert.True(once.ShutDownPC And Not once.RecurringTask)
        Assert.Equal("/bin/true", once.Source)
        ' A short line ends the reading; the file is closed all the same, free to be written.
        WriteTasks("Short|0|10:00:00")
        CallService("LoadScheduledTasks")
        WriteTasks()
    End Sub

    ' A recorder in the recorder's place that notes each start and runs for three seconds.
    Private Sub RecorderStandIn()
        File.WriteAllText(_recorder, "#!/bin/sh" & vbLf & "echo started >> """ & Path.Combine(_dir, "started.log") & """" & vbLf & "sleep 3" & vbLf)
        Process.Start("chmod", "+x """ & _recorder & """").WaitForExit()
    End Sub

    Private Function Started() As Integer
        Return If(File.Exists(Path.Combine(_dir, "started.log")), File.ReadAllLines(Path.Combine(_dir, "started.log")).Length, 0)
    End Function

    Private Shared Function Due() As String
        Return "Due|" & Today.ToShortDateString & "|" & Now.AddMinutes(-5).ToLongTimeString & "|" & Today.ToShortDateString & "|" & Now.AddMinutes(5).ToLongTimeString & "|1|False|0|"
    End Function

    <Fact>
    Public Sub StartsTheRecorderOnlyWhenATaskIsDueSchedulingIsOnAndNoneRuns()
        RecorderStandIn()
        Dim starts = Function()
                         CallService("oTimer_Elapsed", Nothing, Nothing)
                         Threading.Thread.Sleep(1000)
                         Return Started()
                     End Function
        Dim due As String = ServiceTests.Due()

        WriteTasks(due)
        _key.SetValue("ScheduleEnabled", False)
        Assert.Equal(0, starts())
        _key.SetValue("ScheduleEnabled", True)
        WriteTasks("Later|" & Today.AddDays(1).ToShortDateString & "|" & Now.ToLongTimeString & "|" & Today.AddDays(1).ToShortDateString & "|" & Now.AddMinutes(5).ToLongTimeString & "|1|False|0|")
        Assert.Equal(0, starts())
        WriteTasks(due)
        Assert.Equal(1, starts())
        ' The recorder still runs: no second copy.
        Assert.Equal(1, starts())
    End Sub

    ' The service in its own process, as mono-service runs it: the switch turned on by another
    ' process while it runs is acted on at its next tick.
    <Fact>
    Public Sub RunningServiceSeesTheSwitchTurnedOn()
        RecorderStandIn()
        WriteTasks(Due())
        _key.SetValue("ScheduleEnabled", False)
        _key.Flush()
        Using svc As Process = Process.Start("mono-service", "--no-daemon -d:""" & _dir & """ -l:""" & Path.Combine(_dir, "service.lock") & """ ScheduledRecordingService.exe")
            Try
                Threading.Thread.Sleep(17000)
                Assert.Equal(0, Started())
                _key.SetValue("ScheduleEnabled", True)
                _key.Flush()
                Threading.Thread.Sleep(16000)
                Assert.Equal(1, Started())
            Finally
                svc.Kill()
            End Try
        End Using
    End Sub
End Class
