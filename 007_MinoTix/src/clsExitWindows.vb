''' <summary>
''' Ends the Windows session through user32's ExitWindowsEx. On any other system there is no such
''' call and nothing is shut down.
''' </summary>
Public Class clsExitWindows

    Public Enum EnumExitWindows
        WE_LOGOFF = 0
        WE_SHUTDOWN = 1
        WE_REBOOT = 2
    End Enum

    Private Declare Function ExitWindowsEx Lib "user32" (ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer

    Public Function ExitWindows(ByVal aOption As EnumExitWindows) As Boolean
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return False
        Return ExitWindowsEx(aOption, 0) <> 0
    End Function

End Class
