Imports System.Timers

Public Class Service1
    Inherits System.ServiceProcess.ServiceBase

    Public Sub New()
        MyBase.New()

        ' This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'UserService overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' The main entry point for the process
    <MTAThread()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '
        '   ServicesToRun = New System.ServiceProcess.ServiceBase () {New Service1, New MySecondUserService}
        '
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New Service1}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceName = "Service1"
    End Sub


    Dim Tasks As New ArrayList

    Private WithEvents oTimer As New Timer
    Protected Overrides Sub OnStart(ByVal args() As String)
        On Error Resume Next
        oTimer.Interval = 15000
        oTimer.Enabled = True
    End Sub

    Protected Overrides Sub OnStop()
        On Error Resume Next
        oTimer.Enabled = False
        oTimer = Nothing
    End Sub

    ''' <summary>
    ''' Each line holds nine "|" fields: name, start day or date, start time, end day or date, end
    ''' time, "0" if recurring, shutdown flag, source type, source. A line with fewer fields throws,
    ''' and reading stops with only the tasks loaded so far; the file is closed and the error goes
    ''' to the service's event log, since a service shows no message box.
    ''' </summary>
    Private Sub LoadScheduledTasks()
        Try
            Dim DetailsString, DetailsArr() As String, TempTask As RecordingSchedule
            ' With no file, the list from the previous tick is kept, because Clear is skipped.
            If System.IO.File.Exists(AppPath() & "\tasks.txt") = False Then Exit Sub

            Tasks.Clear()

            Using sr As New System.IO.StreamReader(AppPath() & "\tasks.txt", False)
                While sr.Peek <> -1
                    DetailsString = sr.ReadLine
                    DetailsArr = Split(DetailsString, "|", -1, CompareMethod.Text)
                    TempTask = New RecordingSchedule
                    TempTask.TaskName = DetailsArr(0)
                    If DetailsArr(5) = "0" Then
                        'recurring
                        TempTask.RecurringTask = True
                        Dim TempDate As Date

                        ' Day numbers follow DayOfWeek, where 0 is Sunday, and are placed in the
                        ' current Sunday-to-Saturday week. For example, on Wednesday (3), day 1 gives
                        ' two days back and day 5 gives two days ahead.
                        If Val(DetailsArr(1)) = Now.DayOfWeek Then
                            ' The joined text is converted to a Date in the current culture, so the
                            ' time field must parse there.
                            TempTask.StartRec = Now.ToShortDateString & " " & DetailsArr(2)
                        ElseIf Val(DetailsArr(1)) < Now.DayOfWeek Then
                            TempDate = Now
                            TempDate = TempDate.AddDays(-(Now.DayOfWeek - Val(DetailsArr(1))))
                            TempTask.StartRec = TempDate.ToShortDateString & " " & DetailsArr(2)
                        Else
                            TempDate = Now
                            TempDate = TempDate.AddDays(Val(DetailsArr(1)) - Now.DayOfWeek)
                            TempTask.StartRec = TempDate.ToShortDateString & " " & DetailsArr(2)
                        End If
                        ' The end is placed in the week on its own, so an end day before the start day
                        ' gives an end earlier than the start, and that window never matches.
                        If Val(DetailsArr(3)) = Now.DayOfWeek Then
                            TempTask.EndRec = Now.ToShortDateString & " " & DetailsArr(4)
                        ElseIf Val(DetailsArr(3)) < Now.DayOfWeek Then
                            TempDate = Now
                            TempDate = TempDate.AddDays(-(Now.DayOfWeek - Val(DetailsArr(3))))
                            TempTask.EndRec = TempDate.ToShortDateString & " " & DetailsArr(4)
                        Else
                            TempDate = Now
                            TempDate = TempDate.AddDays(Val(DetailsArr(3)) - Now.DayOfWeek)
                            TempTask.EndRec = TempDate.ToShortDateString & " " & DetailsArr(4)
                        End If


                    Else
                        TempTask.RecurringTask = False
                        TempTask.StartRec = DetailsArr(1) & " " & DetailsArr(2)
                        TempTask.EndRec = DetailsArr(3) & " " & DetailsArr(4)
                    End If
                    ' Only the exact text "False" turns shutdown off.
                    If DetailsArr(6) = "False" Then
                        TempTask.ShutDownPC = False
                    Else
                        TempTask.ShutDownPC = True
                    End If
                    TempTask.SourceType = Val(DetailsArr(7))
                    TempTask.Source = DetailsArr(8)

                    ' With the 15 second timer, the recorder is launched up to one minute before the
                    ' scheduled start.
                    TempTask.StartRec = TempTask.StartRec.AddMinutes(-1)

                    Tasks.Add(TempTask)
                End While
            End Using
        Catch ex As Exception
            EventLog.WriteEntry(Err.Description, EventLogEntryType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Settings and tasks are reread on every tick, so changes take effect within 15 seconds.
    ''' </summary>
    Private Sub oTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles oTimer.Elapsed
        Try
            LoadSettings()
            If ScheduleEnabled = True Then
                LoadScheduledTasks()
            Else
                Exit Sub
            End If
            Dim x As Int16
            Dim TempTask As New RecordingSchedule

            For x = 0 To Tasks.Count - 1
                TempTask = Tasks.Item(x)
                ' The first task whose window contains now ends the loop. The recorder starts only
                ' when no process with that name is running, so later ticks do not launch a second
                ' copy. Path.Combine joins its path, since under mono-service the folder has no
                ' trailing separator and the started program would take a "\" as part of its name.
                If TempTask.StartRec < Now And TempTask.EndRec > Now Then

                    Dim procs() As Process = Process.GetProcessesByName("TEC Sound Recorder Prog")
                    If procs.Length = 0 AndAlso RecorderRunsUnderMono() = False Then Shell(IO.Path.Combine(AppPath(), "TEC Sound Recorder Prog.exe"), vbNormalFocus)

                    Exit Sub
                End If

            Next
        Catch ex As Exception
            EventLog.WriteEntry(Err.Description, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Under Mono every managed program's process bears the runtime's name (mono-sgen), so there
    ''' the recorder is found by its exe among the command lines in /proc.
    ''' </summary>
    Private Function RecorderRunsUnderMono() As Boolean
        If IO.Directory.Exists("/proc") = False Then Return False
        For Each proc As Process In Process.GetProcesses()
            Try
                If IO.File.ReadAllText("/proc/" & proc.Id & "/cmdline").Contains("TEC Sound Recorder Prog.exe" & vbNullChar) Then Return True
            Catch
            End Try
        Next
        Return False
    End Function

    Private Function AppPath() As String
        'returns the path to the folder that the EXE is in (with backslash '\')
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function
End Class

Public Class RecordingSchedule
    Public TaskName As String
    Public StartRec, EndRec As Date
    Public RecurringTask As Boolean
    Public ShutDownPC As Boolean
    Public RecInProgress As Boolean
    Public SourceType As Integer
    Public Source As String
End Class
