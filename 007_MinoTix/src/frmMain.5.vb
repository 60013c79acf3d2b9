Option Strict Off
Option Explicit On

Imports AxCalvoLio
Imports DevExpress.XtraBars
Imports AxNCTAUDIODISPLAY2Lib
Imports NCTAUDIOVISUALIZATION2Lib
Imports Sunisoft.IrisSkin
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub BarButtonItem20_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        On Error Resume Next
        ' The built-in skin index must stay paired with the Tag string that LoadSavedSkin maps to
        ' this button. Here index 5 pairs with BarButtonItem20, and indexes 5 to 10 go to buttons
        ' 20, 25, 21, 22, 23 and 24 in that order.
        SkinEngine1.ApplyAdditionalBuiltInSkins(5)
        ' All buttons are cleared before this one is set Down; reversing these two steps would
        ' clear this button too.
        ResetMenuCheckBoxes()
        BarButtonItem20.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem20.Tag))
    End Sub

    Private Sub BarButtonItem25_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(6)
        ResetMenuCheckBoxes()
        BarButtonItem25.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem25.Tag))
    End Sub

    Private Sub BarButtonItem21_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(7)
        ResetMenuCheckBoxes()
        BarButtonItem21.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem21.Tag))
    End Sub

    Private Sub BarButtonItem22_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(8)
        ResetMenuCheckBoxes()
        BarButtonItem22.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem22.Tag))
    End Sub

    Private Sub BarButtonItem23_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(9)
        ResetMenuCheckBoxes()
        BarButtonItem23.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem23.Tag))
    End Sub

    Private Sub BarButtonItem24_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick
        On Error Resume Next
        SkinEngine1.ApplyAdditionalBuiltInSkins(10)
        ResetMenuCheckBoxes()
        BarButtonItem24.Down = True
        SetControlBackColor()
        SaveCurrentSkin(CStr(BarButtonItem24.Tag))
    End Sub

    Private Sub BarButtonItem14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        On Error Resume Next
        ResetMenuCheckBoxes()
        ' With the skin engine off, no skin colours apply, so the form's BackColor is copied by
        ' hand to the sliders, time display and bars.
        SkinEngine1.Active = False
        NCTSliderB1.CtlBackColor = Me.BackColor
        Equalizer.CtlBackColor = Me.BackColor
        Equalizer.SliderColor = Me.BackColor
        Equalizer.Slider2BackColor = Me.BackColor

        AxNCTTimeDisplay1.DisplayColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        barDockControlBottom.Appearance.BackColor = Me.BackColor
        Bar1.Appearance.BackColor = Me.BackColor
        Bar2.Appearance.BackColor = Me.BackColor
        BarButtonItem14.Down = True
        SaveCurrentSkin(CStr(BarButtonItem14.Tag))
    End Sub

    ''' <summary>
    ''' Every skin button must appear here; a button missing from this list would stay Down next to
    ''' the newly chosen one.
    ''' </summary>
    Private Sub ResetMenuCheckBoxes()
        On Error Resume Next
        BarButtonItem12.Down = False
        BarButtonItem13.Down = False
        BarButtonItem14.Down = False
        BarButtonItem16.Down = False
        BarButtonItem17.Down = False
        BarButtonItem18.Down = False
        BarButtonItem19.Down = False
        BarButtonItem20.Down = False
        BarButtonItem21.Down = False
        BarButtonItem22.Down = False
        BarButtonItem23.Down = False
        BarButtonItem24.Down = False
        BarButtonItem25.Down = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next

        ' Any SelectedIndexChanged raised while SetSrcInput runs below returns here at once,
        ' because flgCombo is True only during that call.
        If flgCombo Then Exit Sub
        ' SelectedIndex is -1 when nothing is selected, and CShort passes that on as -1; any error
        ' from the component is swallowed by On Error Resume Next.
        AudioRecord.devInput = CShort(ComboBox1.SelectedIndex)
        flgCombo = True
        SetSrcInput()
        flgCombo = False
        ' The source list is rebuilt after the device switch so that it follows the Enabled and
        ' Checked states of chSelect1 to chSelect8.
        LoadAudioDeviceSources()
    End Sub
    Private Sub tbVolume6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume6.Scroll
        On Error Resume Next
        ' srcInput picks which source the next srcVolume write applies to, so it must be set
        ' first. tbVolumeN drives source N-1; for example, tbVolume6 drives source 5.
        AudioRecord.srcInput = 5
        AudioRecord.srcVolume = tbVolume6.Value
        ' The slider is set back to the volume the component reports, so it shows the value
        ' actually applied.
        tbVolume6.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume1.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 0
        AudioRecord.srcVolume = tbVolume1.Value
        tbVolume1.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume7.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 6
        AudioRecord.srcVolume = tbVolume7.Value
        tbVolume7.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume3.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 2
        AudioRecord.srcVolume = tbVolume3.Value
        tbVolume3.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume4.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 3
        AudioRecord.srcVolume = tbVolume4.Value
        tbVolume4.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume8.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 7
        AudioRecord.srcVolume = tbVolume8.Value
        tbVolume8.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume5.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 4
        AudioRecord.srcVolume = tbVolume5.Value
        tbVolume5.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbVolume2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume2.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 1
        AudioRecord.srcVolume = tbVolume2.Value
        tbVolume2.Value = CInt(AudioRecord.srcVolume)
    End Sub

    Private Sub tbBalance2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance2.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 1
        ' CShort raises an overflow if the slider value is outside the Short range. On Error
        ' Resume Next skips the write, and the next line resets the slider to the component's
        ' current balance.
        AudioRecord.srcVolumeBalance = CShort(tbBalance2.Value)
        tbBalance2.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance1.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 0
        AudioRecord.srcVolumeBalance = CShort(tbBalance1.Value)
        tbBalance1.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance8.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 7
        AudioRecord.srcVolumeBalance = CShort(tbBalance8.Value)
        tbBalance8.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance6.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 5
        AudioRecord.srcVolumeBalance = CShort(tbBalance6.Value)
        tbBalance6.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance4.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 3
        AudioRecord.srcVolumeBalance = CShort(tbBalance4.Value)
        tbBalance4.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance5.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 4
        AudioRecord.srcVolumeBalance = CShort(tbBalance5.Value)
        tbBalance5.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance3.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 2
        AudioRecord.srcVolumeBalance = CShort(tbBalance3.Value)
        tbBalance3.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub tbBalance7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBalance7.Scroll
        On Error Resume Next
        AudioRecord.srcInput = 6
        AudioRecord.srcVolumeBalance = CShort(tbBalance7.Value)
        tbBalance7.Value = AudioRecord.srcVolumeBalance
    End Sub

    Private Sub chSelect3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect3.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        ' The current source is saved and put back afterwards, so changing one source's selection
        ' does not leave srcInput pointing at it.
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 2
        AudioRecord.srcSelect = chSelect3.Checked
        ' srcInput and srcSelect must both be set before SrcSetSelect runs.
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)
    End Sub

    Private Sub chSelect8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect8.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 7
        AudioRecord.srcSelect = chSelect8.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect7.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 6
        AudioRecord.srcSelect = chSelect7.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect4.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 3
        AudioRecord.srcSelect = chSelect4.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect1.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 0
        AudioRecord.srcSelect = chSelect1.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect6.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 5
        AudioRecord.srcSelect = chSelect6.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect5.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 4
        AudioRecord.srcSelect = chSelect5.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub chSelect2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chSelect2.MouseUp
        On Error Resume Next
        Dim InputUsed As Integer
        InputUsed = AudioRecord.srcInput
        AudioRecord.srcInput = 1
        AudioRecord.srcSelect = chSelect2.Checked
        SrcSetSelect()
        AudioRecord.srcInput = CShort(InputUsed)

    End Sub

    Private Sub btnAdvanced2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced2.Click
        On Error Resume Next
        ' srcInput is set before the modal dialog opens and stays at this source after it closes.
        AudioRecord.srcInput = 1
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced3.Click
        On Error Resume Next
        AudioRecord.srcInput = 2
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced7.Click
        On Error Resume Next
        AudioRecord.srcInput = 6
        formAdvanced.ShowDialog()
    End Sub

    Private Sub btnAdvanced1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced1.Click
        On Error Resume Next
        AudioRecord.srcInput = 0
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced4.Click
        On Error Resume Next
        AudioRecord.srcInput = 3
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced6.Click
        On Error Resume Next
        AudioRecord.srcInput = 5
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced8.Click
        On Error Resume Next
        AudioRecord.srcInput = 7
        formAdvanced.ShowDialog()
    End Sub
    Private Sub btnAdvanced5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced5.Click
        On Error Resume Next
        AudioRecord.srcInput = 4
        formAdvanced.ShowDialog()
    End Sub

    Private Sub NCTPlayButtonB1_MouseClick(ByVal sender As Object, ByVal e As _INCTPlayButtonB2Events_MouseClickEvent) Handles NCTPlayButtonB1.MouseClickEvent
        On Error Resume Next
        ' Button codes: 1 play, 2 pause, 3 stop, 4 record, 7 mute; other codes are ignored.
        Select Case e.button
            Case 1
                StartPlay()
            Case 2
                ' Playback takes priority over recording when both flags are set; with neither
                ' set, pause does nothing.
                If flgPlay Then
                    PausePlay()
                ElseIf flgRecord Then
                    PauseRecord()
                End If
            Case 3
                If flgPlay Then
                    StopPlay()
                ElseIf flgRecord Then
                    StopRecord()
                End If
            Case 4
                StartRecord()
            Case 7
                ' The output must be chosen before srcMute is written, so the mute state applies
                ' to output 1.
                AudioPlayer.srcOutput = 1
                AudioPlayer.srcMute = NCTPlayButtonB1.Mute
        End Select
    End Sub

    Private Sub NCTPlayButtonB1_ChangeVolumeEvent(ByVal sender As Object, ByVal e As _INCTPlayButtonB2Events_ChangeVolumeEvent) Handles NCTPlayButtonB1.ChangeVolumeEvent
        On Error Resume Next
        ' The volume from the button is passed to the device without scaling.
        AudioPlayer.devVolume = e.volume
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        On Error Resume Next
        Dim f1 As New Register
        f1.ShowDialog()
    End Sub

    Private Sub SaveCurrentSkin(ByVal SkinName As String)
        On Error Resume Next
        ' The value saved here is the string that LoadSavedSkin reads back at start-up under the
        ' same key and value name.
        Call SaveRegistrySetting("MinoTix", "Settings", "CurrentSkin", SkinName)
    End Sub

    Private Sub LoadSavedSkin()
        On Error Resume Next
        Dim SkinName As String
        ' With no stored value, "NoSkin" falls to Case Else, which turns skinning off.
        SkinName = CStr(GetRegistrySetting("MinoTix", "Settings", "CurrentSkin", "NoSkin"))
        ' Each skin handler saves its button's Tag, so those Tag values must equal these Case
        ' strings, or the skin falls back to none on the next load. The button numbers do not
        ' follow list order; for example, "MSN" maps to BarButtonItem25 and "OneBlue" to
        ' BarButtonItem21.
        Select Case SkinName
            Case "MacOS"
                ' The skin handlers do not use sender or e, so empty placeholders are enough here.
                BarButtonItem12_ItemClick("", Nothing)
            Case "Longhorn"
                BarButtonItem13_ItemClick("", Nothing)
            Case "Calmness"
                BarButtonItem16_ItemClick("", Nothing)
            Case "DiamondBlue"
                BarButtonItem17_ItemClick("", Nothing)
            Case "OrangeGlass"
                BarButtonItem18_ItemClick("", Nothing)
            Case "MidSummer"
                BarButtonItem19_ItemClick("", Nothing)
            Case "MP10"
                BarButtonItem20_ItemClick("", Nothing)
            Case "MSN"
                BarButtonItem25_ItemClick("", Nothing)
            Case "OneBlue"
                BarButtonItem21_ItemClick("", Nothing)
            Case "Page"
                BarButtonItem22_ItemClick("", Nothing)
            Case "RealOne"
                BarButtonItem23_ItemClick("", Nothing)
            Case "XPOrange"
                BarButtonItem24_ItemClick("", Nothing)
            ' An unrecognised stored name is overwritten, because BarButtonItem14's handler saves
            ' its own Tag.
            Case Else
                BarButtonItem14_ItemClick("", Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this button is checked and when it is cleared, and the
    ''' handler does not test Checked, so VisType may be set more than once in a single switch.
    ''' </summary>
    Private Sub rbVTAnalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTAnalog.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeAnalog
        ' Refresh repaints the form and its child controls at once, so the new style appears
        ' without waiting for the next paint.
        Me.Refresh()
    End Sub

    Private Sub rbVTNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTNormal.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeNormal
        Me.Refresh()
    End Sub

    Private Sub rbVTLinear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTLinear.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeLinear
        Me.Refresh()
    End Sub

    Private Sub rbVTFire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTFire.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeFire
        Me.Refresh()
    End Sub

    Private Sub rbVTGlass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTGlass.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeGlass
        Me.Refresh()
    End Sub

    Private Sub rbVTKrypt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVTKrypt.CheckedChanged
        On Error Resume Next
        AxAudioVisualization21.VisType = VisTypeConstants.visTypeKrypt
        Me.Refresh()
    End Sub

    Private Sub LoadAudioDeviceSources()
        On Error Resume Next
        lstSourceInputDevice.Items.Clear()
        ' Only enabled sources are listed, in order 1 to 8, so a list index matches a source index
        ' only when every earlier source is enabled. For that reason SelectSourceInputDevice
        ' matches by label text and not by index.
        If Me.chSelect1.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb1.Text, Me.chSelect1.Checked)
            ' Each enabled source overwrites SourceVolume, so it ends up holding the volume of the
            ' last enabled source, whether or not that source is checked. If no source is enabled,
            ' the list is empty and SourceVolume keeps its old value.
            SourceVolume.Value = tbVolume1.Value
        End If
        If Me.chSelect2.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb2.Text, Me.chSelect2.Checked)
            SourceVolume.Value = tbVolume2.Value
        End If
        If Me.chSelect3.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb3.Text, Me.chSelect3.Checked)
            SourceVolume.Value = tbVolume3.Value
        End If
        If Me.chSelect4.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb4.Text, Me.chSelect4.Checked)
            SourceVolume.Value = tbVolume4.Value
        End If
        If Me.chSelect5.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb5.Text, Me.chSelect5.Checked)
            SourceVolume.Value = tbVolume5.Value
        End If
        If Me.chSelect6.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb6.Text, Me.chSelect6.Checked)
            SourceVolume.Value = tbVolume6.Value
        End If
        If Me.chSelect7.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb7.Text, Me.chSelect7.Checked)
            SourceVolume.Value = tbVolume7.Value
        End If
        If Me.chSelect8.Enabled Then
            lstSourceInputDevice.Items.Add(Me.lb8.Text, Me.chSelect8.Checked)
            SourceVolume.Value = tbVolume8.Value
        End If
    End Sub

    ''' <summary>
    ''' Makes the checked list act as a single choice: every item is cleared, then only the clicked
    ''' item is checked.
    ''' </summary>
    Private Sub lstSourceInputDevice_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSourceInputDevice.MouseUp
        Try
            Dim idx As Short
            ' An empty list gives 0 To -1, so the loop does not run.
            For idx = 0 To CShort(lstSourceInputDevice.Items.Count - 1)
                lstSourceInputDevice.SetItemChecked(CInt(idx), False)
            Next
            ' SelectedIndex is -1 when no item is selected; SetItemChecked then throws, the Catch
            ' below swallows it, and neither CurrentSoundSourceIndex nor the selection changes.
            lstSourceInputDevice.SetItemChecked(lstSourceInputDevice.SelectedIndex, True)
            CurrentSoundSourceIndex = CShort(lstSourceInputDevice.SelectedIndex)
            SelectSourceInputDevice(CShort(lstSourceInputDevice.SelectedIndex))
        Catch
        End Try
    End Sub

    Private Sub SelectSourceInputDevice(ByVal ListIndex As Short)
        On Error Resume Next
        ' All eight boxes are cleared first so that at most one stays checked. SourceVolume_Scroll
        ' depends on that, since it acts on the first checked box. Only the matched source is
        ' written to AudioRecord; the other seven change only on screen.
        chSelect1.Checked = False
        chSelect2.Checked = False
        chSelect3.Checked = False
        chSelect4.Checked = False
        chSelect5.Checked = False
        chSelect6.Checked = False
        chSelect7.Checked = False
        chSelect8.Checked = False
        Dim SelDev As String
        ' The ListIndex argument is not read; the item comes from the list's current
        ' SelectedIndex.
        SelDev = CStr(lstSourceInputDevice.Items.Item(lstSourceInputDevice.SelectedIndex))
        ' If two labels have the same text, the first enabled one in order 1 to 8 wins.
        If SelDev = lb1.Text And chSelect1.Enabled Then
            chSelect1.Checked = True
            chSelect1_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume1.Value

        ElseIf SelDev = lb2.Text And chSelect2.Enabled Then
            chSelect2.Checked = True
            chSelect2_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume2.Value

        ElseIf SelDev = lb3.Text And chSelect3.Enabled Then
            chSelect3.Checked = True
            chSelect3_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume3.Value

        ElseIf SelDev = lb4.Text And chSelect4.Enabled Then
            chSelect4.Checked = True
            chSelect4_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume4.Value

        ElseIf SelDev = lb5.Text And chSelect5.Enabled Then
            chSelect5.Checked = True
            chSelect5_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume5.Value

        ElseIf SelDev = lb6.Text And chSelect6.Enabled Then
            chSelect6.Checked = True
            chSelect6_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume6.Value

        ElseIf SelDev = lb7.Text And chSelect7.Enabled Then
            chSelect7.Checked = True
            chSelect7_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume7.Value

        ElseIf SelDev = lb8.Text And chSelect8.Enabled Then
            chSelect8.Checked = True
            chSelect8_MouseUp("", Nothing)
            SourceVolume.Value = tbVolume8.Value
        Else
            ' If no label matches, all eight boxes stay unchecked.
            Exit Sub
        End If
    End Sub

    Private Sub BarLargeButtonItem5_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem5.ItemClick
        Dim Foo As System.Diagnostics.Process = New System.Diagnostics.Process()
        Try
            Foo.StartInfo.ErrorDialog = True
            Foo.StartInfo.ErrorDialogParentHandle = Me.Handle
            Foo.StartInfo.UseShellExecute = True
            ' If sndvol32.exe cannot be started, Process.Start throws and sndvol.exe is tried
            ' next. If both fail, nothing is shown.
            System.Diagnostics.Process.Start("sndvol32.exe")
        Catch 'If program fails try sndvol.exe.
            Try
                Foo.StartInfo.ErrorDialog = True
                Foo.StartInfo.ErrorDialogParentHandle = Me.Handle
                Foo.StartInfo.UseShellExecute = True
                System.Diagnostics.Process.Start("sndvol.exe")
            Catch
            End Try
        End Try
    End Sub

    Private Sub SourceVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceVolume.Scroll
        On Error Resume Next
        ' The value goes to the first checked source in order 1 to 8; with none checked, nothing
        ' is sent.
        If chSelect1.Checked Then
            tbVolume1.Value = SourceVolume.Value
            ' The explicit call pushes the new value to AudioRecord and reads back what the
            ' component accepted.
            tbVolume1_Scroll("", Nothing)
        ElseIf chSelect2.Checked Then
            tbVolume2.Value = SourceVolume.Value
            tbVolume2_Scroll("", Nothing)
        ElseIf chSelect3.Checked Then
            tbVolume3.Value = SourceVolume.Value
            tbVolume3_Scroll("", Nothing)
        ElseIf chSelect4.Checked Then
            tbVolume4.Value = SourceVolume.Value
            tbVolume4_Scroll("", Nothing)
        ElseIf chSelect5.Checked Then
            tbVolume5.Value = SourceVolume.Value
            tbVolume5_Scroll("", Nothing)
        ElseIf chSelect6.Checked Then
            tbVolume6.Value = SourceVolume.Value
            tbVolume6_Scroll("", Nothing)
        ElseIf chSelect7.Checked Then
            tbVolume7.Value = SourceVolume.Value
            tbVolume7_Scroll("", Nothing)
        ElseIf chSelect8.Checked Then
            tbVolume8.Value = SourceVolume.Value
            tbVolume8_Scroll("", Nothing)
        Else
            Exit Sub
        End If

    End Sub

    Private Sub BarLargeButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        On Error Resume Next
        System.Diagnostics.Process.Start("http://vendor.example")
    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick
        RunHelp()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        RunHelp()
    End Sub
    Private Sub RunHelp()
        On Error Resume Next
        ' The help file is looked up next to the executable, not in the working directory.
        System.Windows.Forms.Help.ShowHelp(Me, Application.StartupPath & "\Help.chm")
    End Sub

    Private Sub BarButtonItem8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        On Error Resume Next
        ' The shell opens the text file with whatever program is associated with .txt files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\EU License.txt")
    End Sub
End Class
