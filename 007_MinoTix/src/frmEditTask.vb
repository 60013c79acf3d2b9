' Edits or creates one scheduled task, stored as a pipe-separated line in tasks.txt in the startup
' folder, with fields for name, start day or date, start time, end day or date, end time, type
' index, shutdown flag, source index and source text. The caller sets TaskName, empty for a new
' task, before calling FormLoad, because LoadData matches lines against it. OK validates the
' controls, and SaveTaskList rereads the file. A new task is then appended by AppendToList. An
' existing task is handled by UpdateTask, which replaces the line at TaskIndex and rewrites the
' whole file.
#Region ".Net Imports"
Imports System.IO
#End Region

Public Class frmEditTask
#Region "Public Declarations"
    ''' <summary>
    ''' Name of the task being edited, compared without regard to case; an empty string makes the
    ''' form create a new task.
    ''' </summary>
    Public TaskName As String
#End Region

#Region "Internal Declarations"
    ''' <summary>
    ''' Raw task lines in file order, one per task, reloaded from disk by both LoadData and
    ''' SaveTaskList.
    ''' </summary>
    Dim Tasks As New ArrayList
    ''' <summary>
    ''' Position in Tasks of the line whose first field matches TaskName; it is set only on a match,
    ''' and a later matching line overwrites an earlier one.
    ''' </summary>
    Dim TaskIndex As Integer
    Dim ListIndex As Int16
#End Region

    ''' <summary>
    ''' Writes the form's values over the entry at TaskIndex, saves every entry back to the file and
    ''' closes the form, after refusing a new name that another line already uses.
    ''' </summary>
    Private Sub UpdateTask()

        Dim i As Int16

        On Error Resume Next

        Dim taskText As String

        If Tasks.Count > 0 Then
            For i = 0 To Tasks.Count - 1
                Dim TaskParts() As String = Split(Tasks(i), "|")
                ' The clash check runs only when the name text differs from TaskName ignoring
                ' case, so keeping the name, even with a new capitalisation, does not clash with
                ' the task's own line.
                If TaskName.ToLower <> txtTaskName.Text.ToLower Then
                    If txtTaskName.Text.ToLower = TaskParts(0).ToLower Then
                        MsgBox("A scheduled tasks already exists with that name.  Please select a different name!", MsgBoxStyle.Exclamation, "Operator Error")
                        txtTaskName.Select()
                        Exit Sub
                    End If
                End If
            Next
        End If
        Dim taskStartDate As Date = dtpStartDate.Value
        Dim taskStartTime As Date = dtpStartTime.Value
        Dim taskEndDate As Date = dtpEndDate.Value
        Dim taskEndTime As Date = dtpEndTime.Value

        ' The pipe is the field separator, so it is stripped from the name; "A|B" becomes "AB"
        ' instead of shifting every later field by one.
        taskText = Replace(txtTaskName.Text, "|", "")

        ' Type 1 stores short dates in fields 1 and 3; any other type stores the day-of-week combo
        ' indexes there, such as "0" for the first entry.
        If cboType.SelectedIndex = 1 Then
            Tasks.Item(TaskIndex) = taskText & "|" & taskStartDate.ToShortDateString & "|" & taskStartTime.ToLongTimeString & "|" & taskEndDate.ToShortDateString & "|" & taskEndTime.ToLongTimeString & "|" & cboType.SelectedIndex.ToString & "|" & chkShutDown.Checked.ToString & "|" & cboSource.SelectedIndex.ToString & "|" & txtSource.Text
        Else
            Tasks.Item(TaskIndex) = taskText & "|" & cboStartDayOfWeek.SelectedIndex.ToString & "|" & taskStartTime.ToLongTimeString & "|" & cboEndDayOfWeek.SelectedIndex.ToString & "|" & taskEndTime.ToLongTimeString & "|" & cboType.SelectedIndex.ToString & "|" & chkShutDown.Checked.ToString & "|" & cboSource.SelectedIndex.ToString & "|" & txtSource.Text
        End If

        Dim w As StreamWriter ' creates stream writer

        ' False overwrites the file, so all of Tasks, including the replaced entry, is written
        ' back in its original order.
        w = New StreamWriter(Application.StartupPath & "\tasks.txt", False)
        ' A file that cannot be opened for writing is reported, and the form stays open.
        If w Is Nothing Then MsgBox(Err.Description) : Exit Sub

        For i = 0 To Tasks.Count - 1
            w.WriteLine(Tasks(i))
        Next
        w.Close()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next
        Me.Close()

    End Sub

    ''' <summary>
    ''' Public entry point used by the caller once TaskName is set.
    ''' </summary>
    Public Sub FormLoad()
        Call LoadData()

    End Sub

    ''' <summary>
    ''' Reads every line into Tasks, then splits the line at TaskIndex into its fields and fills the
    ''' controls; with no file the controls keep their defaults, and any exception is shown as its
    ''' full text.
    ''' </summary>
    Private Sub LoadData()
        Try
            If IO.File.Exists(Application.StartupPath & "\tasks.txt") = False Then Exit Sub
            Dim r As StreamReader ' creates stream reader
            Dim TaskString As String

            r = New StreamReader(Application.StartupPath & "\tasks.txt", False)
            Tasks.Clear()
            While r.Peek <> -1
                TaskString = r.ReadLine
                Tasks.Add(TaskString)
                If Split(TaskString, "|")(0).ToLower = TaskName.ToLower Then
                    TaskIndex = Tasks.Count - 1
                End If
            End While
            r.Close()
            Dim Datas() As String = Split(Tasks(TaskIndex), "|")

            txtTaskName.Text = Datas(0)

            ' The time pickers need a full Date, so the stored time is joined to today's date;
            ' "14:30:00" becomes today at 14:30 through the implicit String to Date conversion.
            dtpStartTime.Value = Now.ToShortDateString & " " & Datas(2)
            dtpEndTime.Value = Now.ToShortDateString & " " & Datas(4)

            ' Type 0 keeps day-of-week indexes in fields 1 and 3; other types keep dates, which
            ' are joined to the current time to fill the date pickers.
            If Val(Datas(5)) = 0 Then
                cboStartDayOfWeek.SelectedIndex = Datas(1)
                cboEndDayOfWeek.SelectedIndex = Datas(3)
            Else
                dtpStartDate.Value = Datas(1) & " " & Now.ToLongTimeString
                dtpEndDate.Value = Datas(3) & " " & Now.ToLongTimeString
            End If

            ' Setting the type also raises cboType_SelectedIndexChanged, which shows either the
            ' day combos or the date pickers to match.
            cboType.SelectedIndex = Val(Datas(5))
            ListIndex = Val(Datas(5))

            ' Only the text "true", in any case, checks the box; any other value leaves it as it
            ' was.
            If Datas(6).ToLower = "true" Then chkShutDown.Checked = True
            cboSource.SelectedIndex = Val(Datas(7))
            txtSource.Text = Datas(8)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds full start and end moments from each date picker's date plus its time picker's time,
    ''' checks the source and time order, then hands off to SaveTaskList.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        Dim taskStartDate As Date
        Dim taskStartTime As Date
        Dim taksEndDate As Date
        Dim taskEndTime As Date
        taskStartDate = dtpStartDate.Value
        taskStartTime = dtpStartTime.Value
        taksEndDate = dtpEndDate.Value
        taskEndTime = dtpEndTime.Value

        ' The date and time are joined as text and converted back to a Date; start 5 Jan 23:00 and
        ' end 5 Jan 22:00 give an end before the start.
        Dim FullStartDate As Date = taskStartDate.ToShortDateString & " " & taskStartTime.ToLongTimeString
        Dim FullEndDate As Date = taksEndDate.ToShortDateString & " " & taskEndTime.ToLongTimeString

        ' Any source index above 0 needs source text; index 0 means no source.
        If cboSource.SelectedIndex > 0 Then
            If txtSource.Text = "" Then
                MsgBox("Please input an audio source or change the source type to No Audio Source!", MsgBoxStyle.Exclamation, "Operator Error")
                txtSource.Select()
                Exit Sub
            End If
        End If

        ' Order is checked only for type 1, because the other type saves day indexes and ignores
        ' the date pickers.
        If cboType.SelectedIndex = 1 Then
            If FullEndDate < FullStartDate Then
                MsgBox("Invalid start and stop times.  The end time must be after the start time.", MsgBoxStyle.Information, "Operator Error")
                Exit Sub
            End If
        End If

        Call SaveTaskList()

    End Sub
    ''' <summary>
    ''' Rereads the file so Tasks and TaskIndex match what is on disk just before the write, then
    ''' checks the name and either appends or updates.
    ''' </summary>
    Private Sub SaveTaskList()
        On Error Resume Next

        Dim i As Int16

        If IO.File.Exists(Application.StartupPath & "\tasks.txt") Then
            Dim r As StreamReader ' creates stream reader
            Dim TaskString As String

            r = New StreamReader(Application.StartupPath & "\tasks.txt", False)
            Tasks.Clear()
            While r.Peek <> -1
                TaskString = r.ReadLine
                Tasks.Add(TaskString)
                If Split(TaskString, "|")(0).ToLower = TaskName.ToLower Then
                    TaskIndex = Tasks.Count - 1
                End If
            End While

            r.Close()
        End If

        If txtTaskName.Text = "" Then
            MsgBox("Please enter a task name!", MsgBoxStyle.Exclamation, "Operator Error")
            txtTaskName.Select()
            Exit Sub
        End If

        ' For a new task every existing name is a clash, compared ignoring case; an edit does its
        ' own rename check in UpdateTask.
        If TaskName = "" Then
            If Tasks.Count > 0 Then
                For i = 0 To Tasks.Count - 1
                    Dim TaskParts() As String = Split(Tasks(i), "|")
                    If txtTaskName.Text.ToLower = TaskParts(0).ToLower Then
                        MsgBox("A scheduled tasks already exists with that name.  Please select a different name!", MsgBoxStyle.Exclamation, "Operator Error")
                        txtTaskName.Select()
                        Exit Sub
                    End If
                Next
            End If

            Call AppendToList()
        Else
            Call UpdateTask()
        End If
    End Sub

    ''' <summary>
    ''' Builds one line in the same field layout as UpdateTask and appends it, so existing lines
    ''' stay untouched and a missing file is created.
    ''' </summary>
    Private Sub AppendToList()
        Dim taskStartDate As Date
        Dim taskStartTime As Date
        Dim taskEndDate As Date
        Dim taskEndTime As Date

        Try
            taskStartDate = dtpStartDate.Value
            taskStartTime = dtpStartTime.Value
            taskEndDate = dtpEndDate.Value
            taskEndTime = dtpEndTime.Value

            Dim taskText As String
            Dim TaskString As String

            taskText = Replace(txtTaskName.Text, "|", "")

            If cboType.SelectedIndex = 1 Then
                TaskString = taskText & "|" & taskStartDate.ToShortDateString & "|" & taskStartTime.ToLongTimeString & "|" & taskEndDate.ToShortDateString & "|" & taskEndTime.ToLongTimeString & "|" & cboType.SelectedIndex.ToString & "|" & chkShutDown.Checked.ToString & "|" & cboSource.SelectedIndex.ToString & "|" & txtSource.Text
            Else
                TaskString = taskText & "|" & cboStartDayOfWeek.SelectedIndex.ToString & "|" & taskStartTime.ToLongTimeString & "|" & cboEndDayOfWeek.SelectedIndex.ToString & "|" & taskEndTime.ToLongTimeString & "|" & cboType.SelectedIndex.ToString & "|" & chkShutDown.Checked.ToString & "|" & cboSource.SelectedIndex.ToString & "|" & txtSource.Text
            End If

            Dim w As StreamWriter ' creates stream writer
            w = New StreamWriter(Application.StartupPath & "\tasks.txt", True)

            w.WriteLine(TaskString)
            w.Close()
            ' Closed only once the task is written; after an error the form stays open.
            Me.Close()
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub frmEditTask_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next

        ' Defaults are set only for a new task, and only at its first activation, so that values
        ' loaded for an edit or chosen by the user are not overwritten when the form is activated
        ' again after a message box or the browse dialog.
        If TaskName <> "" Or cboType.SelectedIndex <> -1 Then Exit Sub
        cboType.SelectedIndex = 0
        cboSource.SelectedIndex = 0
        cboStartDayOfWeek.SelectedIndex = 0
        cboEndDayOfWeek.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Type 0 shows the day-of-week combos and any other type shows the date pickers; hidden
    ''' controls keep their values, and the save chooses fields by type.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        On Error Resume Next
        If cboType.SelectedIndex = 0 Then
            cboStartDayOfWeek.Visible = True
            cboEndDayOfWeek.Visible = True
            dtpStartDate.Visible = False
            dtpEndDate.Visible = False
        Else
            cboStartDayOfWeek.Visible = False
            cboEndDayOfWeek.Visible = False
            dtpStartDate.Visible = True
            dtpEndDate.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Source 0 disables input, 1 takes typed text only, and 2 and 3 take a path that can be filled
    ''' by the browse button.
    ''' </summary>
    Private Sub cboSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSource.SelectedIndexChanged
        On Error Resume Next

        Select Case cboSource.SelectedIndex
            Case 0
                txtSource.Enabled = False
                cmdBrowse.Enabled = False
                lblSource.Visible = False
            Case 1
                txtSource.Enabled = True
                cmdBrowse.Enabled = False
                lblSource.Visible = True
                lblSource.Text = "Url:"
            Case 2
                txtSource.Enabled = True
                cmdBrowse.Enabled = True
                lblSource.Visible = True
                lblSource.Text = "Path:"
            Case 3
                txtSource.Enabled = True
                cmdBrowse.Enabled = True
                lblSource.Visible = True
                lblSource.Text = "Path:"
        End Select
    End Sub

    ''' <summary>
    ''' Opens a file dialog starting in the last used folder and filter, both read with
    ''' GetRegistrySetting. Source 3 offers playlist filters and other sources offer programs. The
    ''' chosen path goes into txtSource, and the folder and filter are saved for the next browse.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        On Error Resume Next

        Dim tempFileName As String
        Dim fileType As Int16
        Dim OpeningLastType As Integer

        OpeningLastType = cboSource.SelectedIndex

        tempFileName = GetRegistrySetting("MinoTix", "Settings", "PlayListStartDir", "c:\")
        fileType = GetRegistrySetting("MinoTix", "Settings", "PlayListFilterIndex", 1)

        With OpenFileDialog1
            .InitialDirectory = tempFileName
            If OpeningLastType = 3 Then
                .Filter = "Windows Media Audio Playlist (*.asx)|*.asx|RealPlayer Presentation (*.ram)|*.ram|All files (*.*)|*.*"
                .Title = "Open Playlist File"
            Else
                .Filter = "All Programs (*.exe)|*.exe*"
                .Title = "Open File"
            End If

            .FilterIndex = fileType
            ' The filter index is taken from the dialog only when the user confirms it.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If .FileName.Length = 0 Then
                    Exit Sub
                Else
                    fileType = .FilterIndex
                End If
            End If

            tempFileName = Path.GetDirectoryName(.FileName)
            If .FileName <> "" Then txtSource.Text = .FileName

        End With

        ' Storing the folder and filter makes the next browse open in the same place with the same
        ' file type.
        SaveRegistrySetting("MinoTix", "Settings", "PlayListStartDir", tempFileName)
        SaveRegistrySetting("MinoTix", "Settings", "PlayListFilterIndex", fileType)
        ' Puts back the type that was read before the dialog opened.
        cboSource.SelectedIndex = OpeningLastType
    End Sub

End Class
