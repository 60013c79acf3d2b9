' Stand-in for the licensing SDK's module Api_Declares. It never unlocks and refuses every key;
' it keeps a trial of 30 days from the first start in its own registry key
' (HKEY_CURRENT_USER\Software\Api_Declares\Trial). A start with the clock earlier than the last
' start puts the trial in mode 99.
Public Module Api_Declares

    Private Const TrialKey As String = "Software\Api_Declares\Trial"
    Private Const TrialDays As Integer = 30

    Private FirstStart As Date
    Private ClockMovedBack As Boolean

    ''' <summary>Ends the program when a debugger is attached to it.</summary>
    Public Sub Antidebugging()
        If Debugger.IsAttached Then Environment.Exit(1)
    End Sub

    ' The SDK checks keys against the next three; since every key is refused here, they change nothing.
    Public Sub SS_R(ByVal RegStr As String, ByVal ValidKey As String)
    End Sub

    Public Sub SetApplicationInfo(ByVal Name As String, ByVal Code As String)
    End Sub

    Public Sub SS_DefaultKey(ByVal UserName As String, ByVal Key As String, ByVal Extra As String)
    End Sub

    ''' <summary>Reads the trial dates, writing them on the first start, and records this start
    ''' unless the clock is earlier than the last one.</summary>
    Public Sub SS_Initialize()
        Dim k As RegistryKey = Registry.CurrentUser.CreateSubKey(TrialKey)
        Dim started As Date = Date.Now
        If k.GetValue("FirstStart") Is Nothing Then
            k.SetValue("FirstStart", started.Ticks.ToString())
            k.SetValue("LastStart", started.Ticks.ToString())
        End If
        FirstStart = New Date(CLng(k.GetValue("FirstStart")))
        Dim lastStart As New Date(CLng(k.GetValue("LastStart")))
        ClockMovedBack = started < lastStart
        If Not ClockMovedBack Then k.SetValue("LastStart", started.Ticks.ToString())
        k.Close()
    End Sub

    ''' <summary>1 while in trial, 99 when the clock was found moved back.</summary>
    Public Function SS_TrialMode() As Integer
        Return If(ClockMovedBack, 99, 1)
    End Function

    Public Function SS_IsUnlocked() As Boolean
        Return False
    End Function

    Public Function SS_TrialExpired() As Boolean
        Return Date.Now >= FirstStart.AddDays(TrialDays)
    End Function

    ''' <summary>Every key is refused.</summary>
    Public Function SS_Unlock(ByVal UserName As String, ByVal Key As String) As Boolean
        Return False
    End Function

    ''' <summary>For tests only: sets the first and last start of the trial.</summary>
    Public Sub SS_SetTrialDates(ByVal FirstStartDate As Date, ByVal LastStartDate As Date)
        Dim k As RegistryKey = Registry.CurrentUser.CreateSubKey(TrialKey)
        k.SetValue("FirstStart", FirstStartDate.Ticks.ToString())
        k.SetValue("LastStart", LastStartDate.Ticks.ToString())
        k.Close()
    End Sub

End Module
