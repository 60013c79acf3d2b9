''' <summary>
''' Shows the advanced switches of the recording source that frm.AudioRecord.srcInput names, one
''' check box each. The caller sets srcInput before ShowDialog; a change is applied at once.
''' </summary>
Public Class frmAdvanced
    Public frm As frmMain

    Private Sub frmAdvanced_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        On Error Resume Next
        If Not Me.Visible Then Exit Sub
        Dim i As Integer
        Dim ch As System.Windows.Forms.CheckBox
        Me.Text = "Advanced - " & frm.AudioRecord.srcInputName
        pnlSwitches.Controls.Clear()
        For i = 0 To frm.AudioRecord.srcAdvancedCount - 1
            ch = New System.Windows.Forms.CheckBox
            ch.AutoSize = True
            ch.Text = frm.AudioRecord.srcAdvancedName(i)
            ch.Checked = frm.AudioRecord.srcAdvancedValue(i)
            ch.Tag = i
            AddHandler ch.CheckedChanged, AddressOf Switch_CheckedChanged
            pnlSwitches.Controls.Add(ch)
        Next
        lblNone.Visible = (pnlSwitches.Controls.Count = 0)
    End Sub

    Private Sub Switch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim ch As System.Windows.Forms.CheckBox = sender
        frm.AudioRecord.srcAdvancedSetValue(ch.Tag, ch.Checked)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
