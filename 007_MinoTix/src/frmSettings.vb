' Settings dialog that fills its controls from stored values when it loads and writes them back
' when Save is clicked. Most values go through GetRegistrySetting and SaveRegistrySetting under
' "MinoTix" and "Settings". The schedule flag is read and written directly in
' HKLM\Software\MinoTix. The form also lists scheduled tasks from tasks.txt in the startup folder.
' Adding or editing opens frmEditTask and reloads the list afterwards, and deleting rewrites the
' file without the matching lines. The codec button opens a format dialog chosen by the output
' format index and hands it the frm field.
Imports NCTAUDIODISPLAY2Lib

Public Class frmSettings
    ''' <summary>
    ''' A new frmMain is created with each settings form and passed unchanged to whichever codec
    ''' dialog cmdCodecConfig_Click opens; since the field is public, it can be replaced before
    ''' then.
    ''' </summary>
    Public frm As New frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' LoadSettings sets optUseLimit.Checked, which raises this handler when the value changes, so
    ''' the three limit boxes follow the stored choice.
    ''' </summary>
    Private Sub optUseLimit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseLimit.CheckedChanged
        On Error Resume Next

        If optUseLimit.Checked = True Then
            nudLimitHours.Enabled = True
            nudLimitMin.Enabled = True
            nudLimitSec.Enabled = True
        Else
            nudLimitHours.Enabled = False
            nudLimitMin.Enabled = False
            nudLimitSec.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The split boxes are tied to the check box directly, so they are enabled exactly while it is
    ''' checked.
    ''' </summary>
    Private Sub chkSplitEvery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSplitEvery.CheckedChanged
        On Error Resume Next

        nudSplitMin.Enabled = chkSplitEvery.Checked
        nudSplitSec.Enabled = chkSplitEvery.Checked
    End Sub

    ''' <summary>
    ''' Under On Error Resume Next a failing line is skipped and its control keeps its previous
    ''' value; for example, a stored LimitMin outside nudLimitMin's Minimum to Maximum makes setting
    ''' Value throw, and the box keeps its old number.
    ''' </summary>
    Private Sub LoadSettings()
        On Error Resume Next
        Dim DefaultPath As String

        cboOutputFormat.SelectedIndex = GetRegistrySetting("MinoTix", "Settings", "OutputFormat", 0)
        ' This default ends with a backslash and matches the folder SaveSettings stores when the
        ' path box is empty.
        DefaultPath = AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\"
        txtFileName.Text = GetRegistrySetting("MinoTix", "Settings", "OutputPath", DefaultPath)
        optUseLimit.Checked = GetRegistrySetting("MinoTix", "Settings", "UseLimit", False)
        nudLimitHours.Value = GetRegistrySetting("MinoTix", "Settings", "LimitHours", 0)
        nudLimitMin.Value = GetRegistrySetting("MinoTix", "Settings", "LimitMin", 0)
        nudLimitSec.Value = GetRegistrySetting("MinoTix", "Settings", "LimitSec", 0)
        chkSplitEvery.Checked = GetRegistrySetting("MinoTix", "Settings", "PerformSplit", False)
        nudSplitMin.Value = GetRegistrySetting("MinoTix", "Settings", "SplitMin", 0)
        nudSplitSec.Value = GetRegistrySetting("MinoTix", "Settings", "SplitSec", 0)

        'enable schedule
        Dim hklmsoftwarekey As Microsoft.Win32.RegistryKey
        Dim hklmsoftwaresetting As Microsoft.Win32.RegistryKey
        hklmsoftwarekey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software")
        ' The schedule flag is read straight from HKLM\Software\MinoTix, the same key
        ' SaveSettings writes it to. If the key is missing, OpenSubKey returns Nothing and the
        ' next line fails, so the flag stays False.
        hklmsoftwaresetting = hklmsoftwarekey.OpenSubKey("MinoTix")

        ' SaveSettings writes the flag by passing a Boolean to SetValue, which stores its text,
        ' and assigning it to a Boolean here converts "True" or "False" back.
        Dim ScheduleEnabled As Boolean = hklmsoftwaresetting.GetValue("ScheduleEnabled", False)
        chkEnableSchedule.Checked = ScheduleEnabled
        ' If the MinoTix key was missing, this Close fails and is skipped, and the outer key is
        ' still closed on the next line.
        hklmsoftwaresetting.Close()
        hklmsoftwarekey.Close()

        'display type
        Dim DisplayType As NCTAUDIODISPLAY2Lib.TypeDisplay
        ' The stored number is converted to TypeDisplay; any value outside the five known cases
        ' falls to Case Else, so one display option is always checked.
        DisplayType = GetRegistrySetting("MinoTix", "Settings", "AudioDisplayType", NCTAUDIODISPLAY2Lib.TypeDisplay.dtAnalogBar)
        Select Case DisplayType
            Case TypeDisplay.dtAnalogBar
                optAnalog.Checked = True
            Case TypeDisplay.dtFire
                optFire.Checked = True
            Case TypeDisplay.dtGlass
                optGlass.Checked = True
            Case TypeDisplay.dtKryptonite
                optKryptonite.Checked = True
            Case TypeDisplay.dtOutLine
                optOutline.Checked = True
            Case Else
                optAnalog.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Settings are loaded before the task list; LoadTaskList catches its own errors, so a bad
    ''' tasks.txt does not undo the settings already shown.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()

        LoadTaskList()
    End Sub

    ''' <summary>
    ''' Every write runs under On Error Resume Next, so a failed write is skipped silently and the
    ''' remaining settings are still saved.
    ''' </summary>
    Private Sub SaveSettings()
        On Error Resume Next

        ' Mono takes a number typed into a box into Value only when the box validates it, as
        ' leaving the box does on Windows: take it here, within the box's range.
        For Each nud As NumericUpDown In {nudLimitHours, nudLimitMin, nudLimitSec, nudSplitMin, nudSplitSec}
            ' Clamped to the box's range: with 0 to 59, text "75" gives Min(59, Max(0, 75)) = 59
            ' and "-3" gives 0; non-numeric text makes CDec fail, and Value stays as it was.
            nud.Value = Math.Min(nud.Maximum, Math.Max(nud.Minimum, CDec(nud.Text)))
        Next

        'file output
        If txtFileName.Text <> "" Then
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", txtFileName.Text)
        Else
            SaveRegistrySetting("MinoTix", "Settings", "OutputPath", AppDomain.CurrentDomain.BaseDirectory & "SoundFiles\")
        End If

        ' The index stored here is the one LoadSettings restores and the one cmdCodecConfig_Click
        ' maps to a codec dialog.
        SaveRegistrySetting("MinoTix", "Settings", "OutputFormat", cboOutputFormat.SelectedIndex)
        SaveRegistrySetting("MinoTix", "Settings", "UseLimit", optUseLimit.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "LimitHours", nudLimitHours.Value)
        SaveRegistrySetting("MinoTix", "Settings", "LimitMin", nudLimitMin.Value)
        SaveRegistrySetting("MinoTix", "Settings", "LimitSec", nudLimitSec.Value)
        SaveRegistrySetting("MinoTix", "Settings", "PerformSplit", chkSplitEvery.Checked)
        SaveRegistrySetting("MinoTix", "Settings", "SplitMin", nudSplitMin.Value)
        SaveRegistrySetting("MinoTix", "Settings", "SplitSec", nudSplitSec.Value)

        'schedule
        Dim hklmsoftwarekey As Microsoft.Win32.RegistryKey
        Dim hklmsoftwaresetting As Microsoft.Win32.RegistryKey
        ' The key must be opened writable for CreateSubKey, which opens MinoTix if it exists and
        ' creates it otherwise.
        hklmsoftwarekey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software", True)
        hklmsoftwaresetting = hklmsoftwarekey.CreateSubKey("MinoTix")

        hklmsoftwaresetting.SetValue("ScheduleEnabled", chkEnableSchedule.Checked)
        hklmsoftwaresetting.Close()
        hklmsoftwarekey.Close()

        'display type
        Dim DisplayType As NCTAUDIODISPLAY2Lib.TypeDisplay
        ' Each If is checked on its own, so if several options were checked the last match wins;
        ' if none is, DisplayType keeps the enum's zero value.
        If optAnalog.Checked = True Then DisplayType = TypeDisplay.dtAnalogBar
        If optFire.Checked = True Then DisplayType = TypeDisplay.dtFire
        If optGlass.Checked = True Then DisplayType = TypeDisplay.dtGlass
        If optKryptonite.Checked = True Then DisplayType = TypeDisplay.dtKryptonite
        If optOutline.Checked = True Then DisplayType = TypeDisplay.dtOutLine

        ' Val turns the enum into its number, which LoadSettings converts back into TypeDisplay.
        SaveRegistrySetting("MinoTix", "Settings", "AudioDisplayType", Val(DisplayType))
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' SaveSettings handles its own errors, so the form closes after saving even when some
        ' writes failed.
        SaveSettings()
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        On Error Resume Next
        ' Cleared first so that a folder left from an earlier browse is not taken as a new choice;
        ' if frmBrowse leaves it empty, the path box is not changed.
        LastFolderLocation = ""
        Dim frmB As New frmBrowse
        frmB.ShowDialog()
        If LastFolderLocation <> "" Then
            ' Like "*\" is true only for text ending in a backslash, so "C:\Rec" becomes "C:\Rec\"
            ' while "C:\Rec\" is kept as is.
            If LastFolderLocation Like "*\" = True Then
                txtFileName.Text = LastFolderLocation
            Else
                txtFileName.Text = LastFolderLocation & "\"
            End If
        End If

    End Sub

    Private Sub cmdCodecConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCodecConfig.Click
        On Error Resume Next
        ' The cases depend on the order of the items in cboOutputFormat; an index of -1 or above
        ' 13 opens nothing. The dialog opens modally for the format currently selected, even if it
        ' has not been saved yet.
        Select Case cboOutputFormat.SelectedIndex
            Case 0 'MP3
                Dim frmMP3 As New frmMP3
                frmMP3.frm = frm
                frmMP3.ShowDialog()
            Case 1 'Mp2
                Dim dlgMP2 As New frmMP2
                dlgMP2.frm = frm
                dlgMP2.ShowDialog()
            Case 2 'windows media audio
                Dim frmWMA As New frmWMA
                frmWMA.frm = frm
                frmWMA.ShowDialog()
            Case 3 'OGG
                Dim frmOGG As New frmOGG
                frmOGG.frm = frm
                frmOGG.ShowDialog()
            Case 4 'G721
                Dim frmG721 As New frmG721
                frmG721.frm = frm
                frmG721.ShowDialog()
            Case 5 'G723
                Dim frmG723 As New frmG723
                frmG723.frm = frm
                frmG723.ShowDialog()
            Case 6 'G726
                Dim frmG726 As New frmG726
                frmG726.frm = frm
                frmG726.ShowDialog()
            Case 7 'VOX
                Dim dlgVOX As New frmVOX
                dlgVOX.frm = frm
                dlgVOX.ShowDialog()
            Case 8 'raw
                Dim dlgRaw As New frmRaw
                dlgRaw.frm = frm
                dlgRaw.ShowDialog()
            Case 9 'PCM
                Dim frmPCM As New frmPCM
                frmPCM.frm = frm
                frmPCM.ShowDialog()
            Case 10 'GSM
                Dim frmGSM As New frmGSM
                frmGSM.frm = frm
                frmGSM.ShowDialog()
            Case 11 'alaw
                Dim dlgALaw As New frmALaw
                dlgALaw.frm = frm
                dlgALaw.ShowDialog()
            Case 12 'ulaw
                Dim dlgULaw As New frmULaw
                dlgULaw.frm = frm
                dlgULaw.ShowDialog()
            Case 13 'ADPCM
                Dim frmADPCM As New frmADPCM
                frmADPCM.frm = frm
                frmADPCM.ShowDialog()
        End Select

    End Sub

    ''' <summary>
    ''' Each line of tasks.txt is pipe-separated, and fields 0, 2 and 4 fill the name, start and end
    ''' columns. A line with fewer than five fields raises an error that ends loading and is shown
    ''' in a message box; the file is closed all the same.
    ''' </summary>
    Private Sub LoadTaskList()
        Try
            Dim lvItem As ListViewItem
            Dim Line() As String
            lvSchedule.Items.Clear()
            ' With no file the list stays empty, and Edit and Delete are disabled because they
            ' have nothing to act on.
            If IO.File.Exists(Application.StartupPath & "\tasks.txt") = False Then
                cmdEdit.Enabled = False
                cmdDelete.Enabled = False
                Exit Sub
            End If
            ' The False argument turns off detecting the encoding from a byte order mark; Using
            ' closes the reader even when a short line throws.
            Using fStream As New IO.StreamReader(Application.StartupPath & "\tasks.txt", False)

                While fStream.Peek <> -1
                    lvItem = New ListViewItem
                    ' A limit of -1 keeps every field, so "Morning|a|08:00|b|09:00" fills the
                    ' columns with Morning, 08:00 and 09:00.
                    Line = Split(fStream.ReadLine, "|", -1, CompareMethod.Text)
                    lvItem.Text = Line(0)
                    lvItem.SubItems.Add(Line(2))
                    lvItem.SubItems.Add(Line(4))
                    lvSchedule.Items.Add(lvItem)
                End While
            End Using

            ' Edit and Delete are enabled only when at least one row was loaded.
            If lvSchedule.Items.Count = 0 Then
                cmdEdit.Enabled = False
                cmdDelete.Enabled = False
            Else
                cmdEdit.Enabled = True
                cmdDelete.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        On Error Resume Next

        ' Unlike cmdEdit_Click, no TaskName is set and FormLoad is not called before the editor is
        ' shown; the list is reloaded however the dialog closes.
        Dim frmSched As New frmEditTask
        frmSched.ShowDialog()
        LoadTaskList()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        On Error Resume Next

        If lvSchedule.SelectedItems.Count = 0 Then
            MsgBox("Please select an schedule item that you want to edit!", MsgBoxStyle.Exclamation, "Operator Error")
            Exit Sub
        End If

        ' The row index is kept so the same position can be selected again after the list is
        ' rebuilt; if the rebuilt list is shorter, that line fails and is skipped.
        Dim SelectedIndex As Integer = lvSchedule.SelectedIndices(0)
        Dim frmEditor As New frmEditTask
        ' TaskName comes from the selected row's first column and is set before FormLoad, and both
        ' are done before the dialog is shown.
        frmEditor.TaskName = lvSchedule.Items(lvSchedule.SelectedIndices(0)).Text
        frmEditor.FormLoad()
        frmEditor.ShowDialog()

        LoadTaskList()

        lvSchedule.Items(SelectedIndex).Selected = True
        lvSchedule.Select()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        On Error Resume Next

        If lvSchedule.SelectedItems.Count = 0 Then
            MsgBox("Please select an schedule item that you want to delete!", MsgBoxStyle.Exclamation, "Operator Error")
            Exit Sub
        End If

        Dim RC As MsgBoxResult
        Dim SelectedIndex As Integer = lvSchedule.SelectedIndices(0)
        ' Only Yes deletes; No and Cancel both just return focus to the list.
        RC = MsgBox("Are you sure you want to delete the scheduled task item?", MsgBoxStyle.YesNoCancel)
        If RC = MsgBoxResult.Yes Then
            DeleteTask(lvSchedule.Items(lvSchedule.SelectedIndices(0)).Text)
            LoadTaskList()
            ' After a delete the rows shift up, so the same index selects the row that followed;
            ' with rows 0 to 3, deleting row 3 makes Items(3) fail, the error is skipped, and no
            ' row is selected.
            lvSchedule.Items(SelectedIndex).Selected = True
            lvSchedule.Select()
        End If
        lvSchedule.Select()
    End Sub

    ''' <summary>
    ''' Reads every line of tasks.txt into memory, closes the reader, and then writes the file back
    ''' without the lines whose first field is TaskName.
    ''' </summary>
    Private Sub DeleteTask(ByVal TaskName As String)
        Try
            Dim i As Short
            Dim Line As String
            Dim ArrList As New ArrayList
            Dim linesplit() As String
            Dim RemoveIndex As Integer
            If IO.File.Exists(Application.StartupPath & "\tasks.txt") = False Then
                Exit Sub
            End If
            Dim fSTream As IO.StreamReader = New IO.StreamReader(Application.StartupPath & "\tasks.txt", False)
            While fSTream.Peek <> -1
                Line = fSTream.ReadLine
                ArrList.Add(Line)
                If Line.ToLower Like TaskName.ToLower & "*" Then
                    RemoveIndex = ArrList.Count - 1
                End If
            End While
            fSTream.Close()

            ' With two or more lines the file is rewritten; with one line or none, the whole file
            ' is deleted.
            If ArrList.Count > 1 Then
                Dim fWriter As IO.StreamWriter = New IO.StreamWriter(Application.StartupPath & "\tasks.txt", False)
                For i = 0 To ArrList.Count - 1
                    linesplit = Split(ArrList(i), "|", -1, CompareMethod.Text)
                    ' The whole first field is compared in lowercase, so "Morning" removes
                    ' "morning|..." but not "Morning2|...", and every line with that name is
                    ' dropped.
                    If TaskName.ToLower <> linesplit(0).ToLower Then
                        fWriter.WriteLine(ArrList(i))
                    End If
                Next
                fWriter.Close()
            Else
                IO.File.Delete(Application.StartupPath & "\tasks.txt")
            End If
        Catch ex As Exception
            ' Any failure while reading, writing or deleting is shown in this message box, and the
            ' list is reloaded by the caller either way.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Delete Task Error")
        End Try
    End Sub
End Class
