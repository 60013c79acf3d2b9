' Lets the user choose a WMA profile for the main form's audio file. Load reads the stored profile
' (default 28), lists profiles 1 to 47 by setting each on the audio file and reading back its
' format text, then selects the stored one; Apply sets the choice and saves it.
Imports DevExpress.XtraEditors


Public Class frmWMA
    ''' <summary>
    ''' Must be set before the form loads, since loading and Apply both work through its AudioFile.
    ''' </summary>
    Public frm As frmMain
    Dim WmaProfile As Short
    Private Sub cboWmaProfiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWmaProfiles.SelectedIndexChanged
        On Error Resume Next
        WmaProfile = cboWmaProfiles.SelectedIndex + 1
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        On Error Resume Next
        frm.AudioFile.WmaFormatEnabled = True
        frm.AudioFile.SetFormatWMA(WmaProfile)
        SaveRegistrySetting("MinoTix", "Settings", "WMAProfileType", WmaProfile)
        Me.Close()
    End Sub

    Private Sub frmWMA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        WmaProfile = GetRegistrySetting("MinoTix", "Settings", "WMAProfileType", 28)
        LoadProfiles()
        ' Profiles count from 1 and list items from 0, so profile 28 selects item 27.
        cboWmaProfiles.SelectedIndex = WmaProfile - 1
    End Sub
    Private Sub LoadProfiles()
        On Error Resume Next
        Dim i As Short
        cboWmaProfiles.Items.Clear()
        For i = 1 To 47
            frm.AudioFile.WmaFormatEnabled = True
            frm.AudioFile.SetFormatWMA(i)
            cboWmaProfiles.Items.Add(frm.AudioFile.FormatString)
        Next
    End Sub
End Class
