Imports Microsoft.Win32

' The recorder's start as a user runs it: the licence gate in frmMain's Load, then the main window.
Public Class RecorderStartTests

    ' Shows frmMain, pressing Continue on the trial reminder when it appears; gives whether it did.
    Friend Shared Function ShowMainContinuing(ByVal main As Form) As Boolean
        Dim reminderSeen As Boolean
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is MinoTix.frmRegReminder Then
                                       reminderSeen = True
                                       CType(f.Controls.Find("cmdContinue", True)(0), Button).PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        main.Show()
        t.Stop()
        Return reminderSeen
    End Function

    ' Runs the recorder in a child process, waits for the window titled windowName, presses key in
    ' it and gives whether the program then ended.
    Private Shared Function RunUntilWindowThenKey(ByVal windowName As String, ByVal key As String) As Boolean
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TEC Sound Recorder Prog.exe")
        Using p As Process = Process.Start("mono", """" & exe & """")
            Dim id As String = ""
            For i As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                id = Xdotool("search --name """ & windowName & """").Split(ChrW(10))(0)
                If id <> "" OrElse p.HasExited Then Exit For
            Next
            Assert.NotEqual("", id)
            Xdotool("key --window " & id & " " & key)
            Dim ended As Boolean = p.WaitForExit(20000)
            If Not ended Then p.Kill()
            Return ended
        End Using
    End Function

    Private Shared Function Xdotool(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim s As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s.Trim()
        End Using
    End Function

    <Fact>
    Public Sub FirstStartShowsTheReminderAndContinueOpensTheMainWindow()
        SS_SetTrialDates(Date.Now, Date.Now)
        Using main As New MinoTix.frmMain
            Assert.True(ShowMainContinuing(main))
            Assert.True(main.Visible)
            Assert.NotNull(main.AudioRecord)
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredTrialShowsRegisterAndEnds()
        SS_SetTrialDates(Date.Now.AddDays(-31), Date.Now.AddDays(-31))
        Try
            Assert.True(RunUntilWindowThenKey("^Register ZALDEFEN Sound Recorder$", "Escape"))
        Finally
            SS_SetTrialDates(Date.Now, Date.Now)
        End Try
    End Sub

    <Fact>
    Public Sub ClockMovedBackEnds()
        SS_SetTrialDates(Date.Now, Date.Now.AddDays(1))
        Try
            Assert.True(RunUntilWindowThenKey("^Error$", "Return"))
        Finally
            SS_SetTrialDates(Date.Now, Date.Now)
        End Try
    End Sub

    ' Opened at each use: the recorder closes the key after each read and write, which under Mono ends
    ' every other handle to it.
    Friend Shared Function Settings() As RegistryKey
        Return Registry.LocalMachine.CreateSubKey("Software\MinoTix")
    End Function

    <Fact>
    Public Sub MainWindowLoadsDevicesSavedFormatAndMenu()
        SS_SetTrialDates(Date.Now, Date.Now)
        Dim saved As Object() = {settings.GetValue("OutputFormat", 0), settings.GetValue("CurrentSkin", "NoSkin")}
        settings.SetValue("OutputFormat", 3)
        Using main As New MinoTix.frmMain
            ShowMainContinuing(main)
            Dim devices As ComboBox = main.Controls.Find("ComboBox1", True)(0)
            Assert.Equal(main.AudioRecord.devInputCount + 1, devices.Items.Count)
            main.AudioRecord.devInput = 0
            Assert.Equal(main.AudioRecord.devInputName, devices.Items(0))
            Assert.Equal(3, CType(main.Controls.Find("cboOutputFormat", True)(0), ComboBox).SelectedIndex)
            Dim item As ToolStripMenuItem = MenuItem(main, "MP 10")
            item.PerformClick()
            Assert.True(item.Checked)
            Assert.Equal("MP10", settings.GetValue("CurrentSkin"))
        End Using
        settings.SetValue("OutputFormat", saved(0))
        settings.SetValue("CurrentSkin", saved(1))
    End Sub

    ' The menu item with this text in the menus that the bar manager built on the form.
    Private Shared Function MenuItem(ByVal parent As Control, ByVal text As String) As ToolStripMenuItem
        For Each c As Control In parent.Controls
            Dim found As ToolStripMenuItem = If(TypeOf c Is ToolStrip, Find(CType(c, ToolStrip).Items, text), MenuItem(c, text))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function Find(ByVal items As ToolStripItemCollection, ByVal text As String) As ToolStripMenuItem
        For Each i As ToolStripItem In items
            If TypeOf i Is ToolStripMenuItem AndAlso i.Text = text Then Return i
            Dim found As ToolStripMenuItem = If(TypeOf i Is ToolStripDropDownItem, Find(CType(i, ToolStripDropDownItem).DropDownItems, text), Nothing)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Class
