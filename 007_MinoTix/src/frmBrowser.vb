''' <summary>
''' Button1 sends the embedded web browser to the address typed into txtUrl.
''' </summary>
Public Class frmBrowser


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        WebBrowser1.Navigate(txtUrl.Text)
    End Sub
End Class
