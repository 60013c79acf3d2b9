Imports Microsoft.Win32
Module Settings
    Public ScheduleEnabled As Boolean

    ''' <summary>
    ''' If the key is missing, ScheduleEnabled keeps its previous value.
    ''' </summary>
    Public Sub LoadSettings()
        On Error Resume Next
        Dim SettingsReg As RegistryKey = Registry.LocalMachine.OpenSubKey("Software")
        Dim AppSettings As RegistryKey = SettingsReg.OpenSubKey("MinoTix")

        ScheduleEnabled = AppSettings.GetValue("ScheduleEnabled", False)
        ' Closed, so the next tick reads what the recorder has written since.
        AppSettings.Close()
        SettingsReg.Close()
    End Sub
End Module
