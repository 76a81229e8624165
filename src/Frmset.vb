' Edit form of a reminder, docked beside the main window. The setfrmset module lays it out for
' each reminder type, fills it from tipsclass and saves it; this file holds the pickers for the
' type, the lunar date, the sound and the custom rules.
Public Class Frmset

    ''' <summary>
    ''' Offers the sound files in the program folder, and the lunar dates of the coming 400 days.
    ''' A new reminder's form is docked beside the main window, as SetFrmsetSetting docks an edit.
    ''' </summary>
    Private Sub Frmset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If isnew Then Me.Location = New Point(Frmmain.Left + Frmmain.Width, Frmmain.Top + 15)
        For Each music As String In IO.Directory.GetFiles(Application.StartupPath).Where(Function(f) f.EndsWith(".wav") Or f.EndsWith(".mp3"))
            CBmusic.Items.Add(IO.Path.GetFileName(music))
        Next
        If CBmusic.SelectedIndex < 0 And CBmusic.Items.Count > 0 Then CBmusic.SelectedIndex = 0
        For i As Integer = 0 To 399
            CBChineseDay.Items.Add(FrmCalendar.Cdr.GetChineseDateTime(Today.AddDays(i), 1))
        Next
    End Sub

    Private Sub Lbltipstype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltipstype.Click
        Pnltype.Visible = True
        Pnltype.BringToFront()
    End Sub

    Private Sub Lbltype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbltype1.Click, Lbltype2.Click, Lbltype3.Click, Lbltype4.Click, Lbltype5.Click, Lbltype6.Click, Lbltype7.Click
        Select Case sender.Text
            Case Lbltype1.Text : setLbltype1()
            Case Lbltype2.Text : setLbltype2()
            Case Lbltype3.Text : setLbltype3()
            Case Lbltype4.Text : setLbltype4()
            Case Lbltype5.Text : setLbltype5()
            Case Lbltype6.Text : setLbltype6()
            Case Lbltype7.Text : setLbltype7()
        End Select
    End Sub

    ''' <summary>
    ''' Switches the date between the picker and the lunar day list, which starts at the picked day.
    ''' </summary>
    Private Sub ChkChineseDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkChineseDate.CheckedChanged
        Select Case gettipstype(Lbltipstype.Text)
            Case 1 : setLbltype1()
            Case 4 : setLbltype4()
            Case 5 : setLbltype5()
        End Select
        If ChkChineseDate.Checked Then CBChineseDay.Text = FrmCalendar.Cdr.GetChineseDateTime(DTDate.Value, 1)
    End Sub

    ''' <summary>
    ''' Moves the picked date to the lunar day chosen in the list, as SetFrmsetSetting does.
    ''' </summary>
    Private Sub CBChineseDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBChineseDay.SelectedIndexChanged
        If CBChineseDay.SelectedIndex >= 0 Then DTDate.Value = FrmCalendar.Cdr.CtoGDay(CBChineseDay.Text)
    End Sub

    Private Sub Lblmusictype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lblmusictype.Click
        Select Case Lblmusictype.Text
            Case "连续播放" : Lblmusictype.Text = "播放一次"
            Case "播放一次" : Lblmusictype.Text = "静音"
            Case Else : Lblmusictype.Text = "连续播放"
        End Select
    End Sub

    Private Sub BtnMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMusic.Click
        Frmmain.FD.Filter = "mp3|*.mp3|wav|*.wav"
        If Frmmain.FD.ShowDialog() <> DialogResult.Cancel Then
            CBmusic.Items.Add(Frmmain.FD.FileName)
            CBmusic.SelectedIndex = CBmusic.Items.Count - 1
        End If
    End Sub

    Private Function DefineRow() As String()
        Return New String() {TxtDefineInterval.Text, DTDefineTime.Value.ToString("HH:mm"), If(ChkDefineTips.Checked, "是", "否"), TxtDefineNote.Text}
    End Function

    Private Sub BtnDefineAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefineAdd.Click
        LvwDefine.Items.Add(LvwDefine.Items.Count + 1).SubItems.AddRange(DefineRow())
        SyncType7Time()
    End Sub

    Private Sub BtnDefineChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefineChange.Click
        For Each row As ListViewItem In LvwDefine.SelectedItems
            For i As Integer = 0 To 3
                row.SubItems(i + 1).Text = DefineRow()(i)
            Next
        Next
        SyncType7Time()
    End Sub

    Private Sub BtnDefineDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefineDel.Click
        For Each row As ListViewItem In LvwDefine.SelectedItems
            row.Remove()
        Next
        For Each row As ListViewItem In LvwDefine.Items
            row.Text = row.Index + 1
        Next
        SyncType7Time()
    End Sub

    Private Sub LvwDefine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvwDefine.SelectedIndexChanged
        If LvwDefine.SelectedItems.Count = 0 Then Exit Sub
        With LvwDefine.SelectedItems(0)
            TxtDefineInterval.Text = Trim(.SubItems(1).Text)
            DTDefineTime.Value = CDate(Today.ToString("yyyy/MM/dd") & " " & Trim(.SubItems(2).Text))
            ChkDefineTips.Checked = .SubItems(3).Text = "是"
            TxtDefineNote.Text = .SubItems(4).Text
        End With
    End Sub

    ''' <summary>
    ''' A new reminder is added as an empty last section, selected and then saved through ChangeSet
    ''' like an edited one.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        If Not CheckTips() Then Exit Sub
        If isnew Then
            AppendTips(New TipItem With {.isvalid = "有效"})
            readini()
            Frmmain.Lvw.Items(Frmmain.Lvw.Items.Count - 1).Selected = True
            ChangeSet(Frmmain.Lvw.Items.Count - 1)
        Else
            ChangeSet(CInt(Frmmain.Lvw.SelectedItems(0).Text) - 1)
        End If
        Me.Close()
    End Sub

    Private Sub Btncancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncancle.Click
        Me.Close()
    End Sub
End Class
