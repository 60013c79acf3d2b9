''' <summary>
''' Shows the format, duration and tags of one audio file and writes the edited tags back. WMA
''' files are read and written through the WMA reader, all others through AudioInformation, as in
''' GetAudioFileDuraion. Opened without a file, it asks for one first.
''' </summary>
Public Class frmEditAudioFileInfo
    Public AudioInformation As New NCTAUDIOINFORMATION2Lib.AudioInformation2Class
    Private WmaInformation As New NCTWMAFILE2Lib.WMAFileInformation2Class
    Private AudioFileName As String = ""

    Private Function FileInformation() As Object
        If AudioFileName.ToLower.EndsWith(".wma") Then Return WmaInformation
        Return AudioInformation
    End Function

    Public Sub LoadAudioFile(ByVal FileName As String)
        Dim Info As Object
        AudioFileName = FileName
        txtFileName.Text = FileName
        Info = FileInformation()
        If Info.GetAudioInformation(FileName) = False Then
            MsgBox("Could not read the audio information of " & FileName, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        lblFormat.Text = Info.FormatString
        lblDuration.Text = MilesecondsToTime(Info.Duration)
        txtTitle.Text = Info.Title
        txtArtist.Text = Info.Artist
        txtAlbum.Text = Info.Album
        txtYear.Text = Info.Year
        txtGenre.Text = Info.Genre
        txtComment.Text = Info.Comment
    End Sub

    Private Sub frmEditAudioFileInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AudioFileName <> "" Then Exit Sub
        OpenFileDialog1.Filter = "Audio files (*.wav;*.mp3;*.mp2;*.ogg;*.wma)|*.wav;*.mp3;*.mp2;*.ogg;*.wma|All files (*.*)|*.*"
        OpenFileDialog1.Title = "Edit Audio File Information"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LoadAudioFile(OpenFileDialog1.FileName)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Info As Object = FileInformation()
        If AudioFileName = "" Then Exit Sub
        Info.Title = txtTitle.Text
        Info.Artist = txtArtist.Text
        Info.Album = txtAlbum.Text
        Info.Year = txtYear.Text
        Info.Genre = txtGenre.Text
        Info.Comment = txtComment.Text
        If Info.SetAudioInformation(AudioFileName) = False Then
            MsgBox("Could not save the audio information (error " & Info.LastErrorNum & ").", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
