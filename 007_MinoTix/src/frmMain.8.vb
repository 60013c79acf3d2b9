Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ScheduleTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScheduleTimer.Tick
        Dim i As Short
        Dim Task As New RecordingSchedule()


        Try
            For i = 0 To Tasks.Count - 1
                Task = Tasks.Item(i)

                ' A running job past its end is checked before any start, so the stop happens on
                ' the tick its window closes. Task and Tasks.Item(i) refer to the same object.
                If Tasks.Item(i).RecInProgress = True And Task.EndRec < Now Then
                    NCTPlayButtonB1.Stop()
                    StopRecord()
                    Tasks.Item(i).RecInProgress = False
                    ' The PC is shut down only after the recording has been stopped.
                    If Task.ShutDownPC = True Then
                        Dim RestartOSObj As New clsExitWindows
                        RestartOSObj.ExitWindows(clsExitWindows.EnumExitWindows.WE_SHUTDOWN)
                    End If
                ElseIf Task.StartRec < Now And Task.EndRec > Now AndAlso cmdCodecConfig.Enabled Then
                    Tasks.Item(i).RecInProgress = True
                    ' Type 1 opens the source in the embedded browser, and types 2 and 3 launch it
                    ' as a program. Any other value records without opening a source.
                    Select Case Task.SourceType
                        Case 1
                            Me.WebBrowser.Navigate(Task.Source)
                        Case 2
                            Process.Start(Task.Source)
                        Case 3
                            Process.Start(Task.Source)
                    End Select
                    NCTPlayButtonB1.Record()
                    StartRecord()
                End If
            Next
        Catch
            ' Any error stops all scheduling until the timer is enabled again.
            ScheduleTimer.Enabled = False
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub BarButtonItem29_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        On Error Resume Next

        Dim newform As New frmBrowser
        newform.ShowDialog()
    End Sub


    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next

        ' The width is pinned, so only the height can change.
        Me.Width = 687
        GroupBox2.Left = 4
        GroupBox21.Left = 4
        TabControl1.Left = 4
        GroupBox11.Left = 348

    End Sub

    Private Sub cmdClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearList.Click
        On Error Resume Next

        ' An empty list returns without asking.
        If Me.lvRecordedFiles.Items.Count = 0 Then Exit Sub
        If MsgBox("Are you sure you want to clear the list?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            lvRecordedFiles.Items.Clear()
        End If
    End Sub

    Private Sub lvRecordedFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRecordedFiles.SelectedIndexChanged

    End Sub
End Class

Public Class RecordingSchedule
    Public TaskName As String
    ''' <summary>
    ''' The default is midnight of 1 January 0001, so a job left unset has an empty window and never
    ''' starts.
    ''' </summary>
    Public StartRec As Date = #12:00:00 AM#
    Public EndRec As Date = #12:00:00 AM#
    Public RecurringTask As Boolean
    Public ShutDownPC As Boolean
    Public RecInProgress As Boolean
    Public SourceType As Integer
    Public Source As String
End Class
