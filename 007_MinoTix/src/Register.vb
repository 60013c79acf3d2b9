''' <summary>
''' Takes the customer's name and key and hands them to the licensing library. The name is kept
''' as CustomerName only when the key unlocks the program; the About box shows it.
''' </summary>
Public Class Register

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        If SS_Unlock(txtName.Text, txtKey.Text) Then
            gbRegStatus = True
            SaveRegistrySetting("MinoTix", "Settings", "CustomerName", txtName.Text)
            MsgBox("Thank you for registering ZALDEFEN Sound Recorder.", MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox("The name or registration key is not valid.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
