''' <summary>
''' Shown at start-up while the trial runs. Only Continue lets the program go on: it sets
''' [Continue], which CheckRegStatus reads after this dialog closes.
''' </summary>
Public Class frmRegReminder

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        [Continue] = True
        Me.Close()
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Dim f1 As New Register
        f1.ShowDialog()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
