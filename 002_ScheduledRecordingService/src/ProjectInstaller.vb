Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32

<System.ComponentModel.RunInstaller(True)> Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ServiceProcessInstaller1 As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents ScheduledRecording As System.ServiceProcess.ServiceInstaller

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Installer overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceProcessInstaller1 = New System.ServiceProcess.ServiceProcessInstaller
        Me.ScheduledRecording = New System.ServiceProcess.ServiceInstaller
        '
        'ServiceProcessInstaller1
        '
        Me.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstaller1.Password = Nothing
        Me.ServiceProcessInstaller1.Username = Nothing
        '
        'ScheduledRecording
        '
        Me.ScheduledRecording.Description = "Scheduled Recording Service for TEC Sound Recorder"
        Me.ScheduledRecording.DisplayName = "Scheduled Recording Service"
        Me.ScheduledRecording.ServiceName = "ScheduledRecording"
        Me.ScheduledRecording.StartType = System.ServiceProcess.ServiceStartMode.Automatic
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ScheduledRecording, Me.ServiceProcessInstaller1})

    End Sub

    ''' <summary>
    ''' Runs after the service is registered; the registry paths below must match the ServiceName
    ''' "ScheduledRecording".
    ''' </summary>
    Private Sub ServiceProcessInstaller1_AfterInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceProcessInstaller1.AfterInstall
        ' A missing key or value does not stop the install; each failing statement is skipped.
        On Error Resume Next
        Dim ServiceKey As Microsoft.Win32.RegistryKey

        'Configure Service to be able to interact with desktop

        ServiceKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\ScheduledRecording", True)

        ' &H100 is the interactive-process flag of a service's Type value. It is ORed in, so the
        ' existing type bits are kept.
        If ServiceKey.GetValue("Type") <> Nothing Then
            ServiceKey.SetValue("Type", ServiceKey.GetValue("Type") Or &H100)
        End If
        ServiceKey.Close()

        ' The same change is repeated under ControlSet001.
        ServiceKey = Registry.LocalMachine.OpenSubKey("SYSTEM\ControlSet001\Services\ScheduledRecording", True)

        If ServiceKey.GetValue("Type") <> Nothing Then
            ServiceKey.SetValue("Type", ServiceKey.GetValue("Type") Or &H100)
        End If
        ServiceKey.Close()

    End Sub

End Class
