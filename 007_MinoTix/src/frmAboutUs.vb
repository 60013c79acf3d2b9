Public Class frmAboutUs
    Inherits System.Windows.Forms.Form

    ' Raised on the form's own thread, which may change and close the form.
    Private WithEvents Timer As New System.Timers.Timer With {.SynchronizingObject = Me}

    Private blnClose As Boolean = False


    ''' <summary>
    ''' Each 60 ms tick lowers opacity by 0.1, so a fully opaque form takes about ten ticks, roughly
    ''' 0.6 s, to fade. The timer is released once the form is faded out.
    ''' </summary>
    Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        On Error Resume Next
        Me.Opacity = Me.Opacity - 0.1
        If Me.Opacity = 0 Then
            blnClose = True
            Timer.Dispose()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A stored empty name also shows as "Demo User"; an unset name comes back as "Demo" and is
    ''' shown as is.
    ''' </summary>
    Private Sub frmAboutUs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        gCompanyName = CStr(GetRegistrySetting("MinoTix", "Settings", "CustomerName", "Demo"))
        Me.lblProgramInfo.Text = "ZALDEFEN Sound Recorder" & vbCrLf & "Version 1.0" & vbCrLf & "Copyright 2006 ZALDEFEN Software" & vbCrLf & "All rights reserved"

        If gCompanyName = "" Then
            Me.txtLicenseInfo.Text = "Demo User"

        Else
            Me.txtLicenseInfo.Text = gCompanyName

        End If


    End Sub

    ''' <summary>
    ''' The first close request is cancelled and starts the fade. Only the close from the timer,
    ''' after blnClose is set, goes through.
    ''' </summary>
    Private Sub frmAboutUs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next
        If blnClose = False Then
            e.Cancel = True
            Timer.Interval = 60
            Timer.Enabled = True
        End If
    End Sub


    Private Sub frmAboutUs_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        Me.cmdOK.Select()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        Me.Close()

    End Sub
End Class
