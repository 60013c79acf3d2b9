Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Win32

Module modMain
    Public gCompanyName As String
    Public gbRegStatus As Boolean
    Public [Continue] As Boolean
    Public LastFolderLocation As String

    Private mbWaitOver As Boolean
    Private miWaitCount As Integer
    Declare Sub Sleep Lib "Kernel32" (ByVal dwMilliseconds As Long)
    Public Function GetRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal DefualtValue As Object) As Object
        On Error Resume Next
        Dim sKey As RegistryKey
        Dim mSubKey As Microsoft.Win32.RegistryKey
        Dim tmp As String = DefualtValue
        ' This always reads HKLM\Software\MinoTix; with no such key yet, the default comes back.
        ' The value comes back as a String, so callers convert it.
        mSubKey = Registry.LocalMachine.OpenSubKey("Software")
        sKey = mSubKey.OpenSubKey("MinoTix")
        tmp = sKey.GetValue(SettingName, DefualtValue)
        sKey.Close()
        mSubKey.Close()
        Return tmp
    End Function
    Public Sub SaveRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal Value As Object)
        On Error Resume Next
        Dim sKey As RegistryKey
        Dim mSubKey As Microsoft.Win32.RegistryKey
        ' Software is opened writable so the MinoTix key can be created. If this fails, the error
        ' is swallowed and nothing is stored.
        mSubKey = Registry.LocalMachine.OpenSubKey("Software", True)
        sKey = mSubKey.CreateSubKey("MinoTix")
        ' An enum is stored as its number, the form every reader converts back.
        If TypeOf Value Is [Enum] Then Value = CInt(Value)
        sKey.SetValue(SettingName, Value)
        sKey.Close()
        mSubKey.Close()
    End Sub
    ''' <summary>
    ''' An empty format string means the audio file did not take the format just set: the user is
    ''' told, and the codec dialog stores nothing and stays open for another choice.
    ''' </summary>
    Public Function FormatRefused(ByVal frm As frmMain) As Boolean
        If frm.AudioFile.FormatString <> "" Then Return False
        MsgBox("Invalid format!  Please select a different format.", MsgBoxStyle.Exclamation)
        Return True
    End Function
    Public Function GetFileSize(ByVal FileName As String) As String
        On Error Resume Next
        Dim sUnit As String
        Dim fi As FileInfo
        fi = New FileInfo(FileName)
        sUnit = " B"
        Dim FileSize As Double = fi.Length
        ' Strict > keeps exactly 1024 bytes as "1024.0 B", while 1536 bytes becomes "1.5 KB". GB
        ' is the largest unit.
        If FileSize / 1024 > 1 Then
            FileSize = FileSize / 1024
            sUnit = " KB"
            If FileSize / 1024 > 1 Then
                FileSize = FileSize / 1024
                sUnit = " MB"
                If FileSize / 1024 > 1 Then
                    FileSize = FileSize / 1024
                    sUnit = " GB"
                End If
            End If
        End If
        Return Format(FileSize, "###0.0") & sUnit
    End Function
    Public Function GetAudioFileDuraion(ByVal FileName As String) As String
        On Error Resume Next
        Dim Duration As Long
        Dim sExt As String
        Dim NameParts() As String
        Dim AudInfo As NCTAUDIOINFORMATION2Lib.AudioInformation2Class
        Dim WmaInfo As NCTWMAFILE2Lib.WMAFileInformation2Class
        AudInfo = New NCTAUDIOINFORMATION2Lib.AudioInformation2Class
        WmaInfo = New NCTWMAFILE2Lib.WMAFileInformation2Class
        AudInfo.Register("Registered User", "YOUR-LICENSE-KEY")
        ' The extension is the text after the last dot, lowercased. A name with no dot goes to the
        ' general reader.
        NameParts = Split(FileName.ToLower, ".", -1, CompareMethod.Text)
        sExt = NameParts(NameParts.Length - 1)
        Select Case sExt
            Case "wma"
                WmaInfo.GetAudioInformation(FileName)
                Duration = WmaInfo.Duration
            Case Else
                AudInfo.GetAudioInformation(FileName)
                Duration = AudInfo.Duration
        End Select
        Return MilesecondsToTime(Duration)
    End Function
    Public Function MilesecondsToTime(ByVal ms) As String
        On Error Resume Next
        Dim TotalSeconds As Long
        Dim Hours As Long
        Dim Minutes As Long
        Dim Seconds As Long
        ' Fractions of a second are dropped. For example, 3725000 ms is 3725 s and 62 min, giving
        ' "01:02:05".
        TotalSeconds = Int(ms / 1000)
        Minutes = Int(TotalSeconds / 60)
        Hours = Fix(Minutes / 60)
        If Minutes > 59 Then Minutes = Minutes Mod 60
        Seconds = TotalSeconds Mod 60
        Dim shh As String = Hours.ToString
        Dim smm As String = Minutes.ToString
        Dim sSS As String = Seconds.ToString
        ' Hours are not wrapped, so 100 hours or more shows three digits.
        If shh.Length = 1 Then shh = "0" & shh
        If smm.Length = 1 Then smm = "0" & smm
        If sSS.Length = 1 Then sSS = "0" & sSS
        Return shh & ":" & smm & ":" & sSS
    End Function

End Module
