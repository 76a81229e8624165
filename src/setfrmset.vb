' Validates, saves and reloads the reminder edit form Frmset, keeping it in step with the shared
' tipsclass array, with one layout for each reminder type 1 to 7. SetFrmsetSetting opens the form.
' It takes the index from the row selected in Frmmain.Lvw, calls the matching setLbltype layout
' routine and parses that reminder's tipstime text back into the controls. On save, ChangeSet
' turns the controls back into tipstime text, writes changed keys to the reminder file and the
' selected list row, and reloads through readini when anything changed. CheckTips only reports
' problems and returns False. ChangeSet repeats some of those checks and, when they fail, puts the
' stored values back on the form. Each type's tipstime shape is written and read back by routines
' in this module, and Option Compare Text makes string comparisons, Select Case labels and InStr
' searches here case-insensitive.
Option Compare Text
Module setfrmset
    ''' <summary>
    ''' Reminder file in the program folder. Every WriteINI call here writes a key in the section
    ''' "tips" plus the one-based reminder number.
    ''' </summary>
    Public path As String = Application.StartupPath & "\remind.eit"
    ''' <summary>
    ''' Read once when the module loads. SetFrmsetSetting looks for "6.1" in its version string to
    ''' choose the horizontal offset of the edit form.
    ''' </summary>
    Public OsVersion As OperatingSystem = System.Environment.OSVersion
    ''' <summary>
    ''' Collects every problem into one message joined with "、" instead of stopping at the first, so
    ''' the user sees all of them at once. It shows the message and returns False when anything was
    ''' found, otherwise True. It only reads the form and never saves.
    ''' </summary>
    Public Function CheckTips() As Boolean
        Dim error_str As String = ""
        Dim tipstime As String = ""
        ' Shared flag for the selection helpers. Getweekselect and getdayselect only ever set it
        ' to False, so it must start as True before they are called.
        Dim isweekselect As Boolean = True
        With Frmset
            ''任务名称、提醒文本检测
            If .Txtname.Text = "" Or Replace(.Txtname.Text, " ", "") = "" Then error_str = "任务名称为空"
            If .Txttipstext.Text = "" Or Replace(.Txttipstext.Text, " ", "") = "" Then
                If error_str.Length > 0 Then error_str += "、任务备注为空" Else error_str += "任务备注为空"
            End If

            ''提醒时间检测
            Select Case gettipstype(.Lbltipstype.Text)  ''检测时间
                ' Types 2 and 5 have no time check here. An unrecognised label is treated as type
                ' 1 after gettipstype shows its warning.
                Case 1 ''指定时间：指定时间的是否小于现在时刻
                    ' Joins the picked date and time as "yyyy/MM/dd HH:mm" and compares the result
                    ' with Now, so a one-off time already passed is reported.
                    tipstime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm")
                    If CDate(tipstime) < Now Then
                        If error_str.Length > 0 Then error_str += "、指定日期所设时间小于等于当前时间" Else error_str += "指定日期所设时间小于等于当前时间"
                    End If
                Case 3  ''指定每周中的哪几天
                    ' The returned weekday text is not needed here; only the flag matters.
                    tipstime = Getweekselect(isweekselect)
                    If isweekselect = False Then
                        If error_str.Length > 0 Then
                            error_str += "、每周重复未选择具体周几"
                        Else
                            error_str += "每周重复未选择具体周几"
                        End If
                    End If
                Case 4  ''每月重复具体那几天
                    isweekselect = True
                    ' Called only for its flag; the returned day list is discarded.
                    getdayselect(isweekselect)
                    If isweekselect = False Then
                        If error_str.Length > 0 Then
                            error_str += "、每月重复未选择具体几号"
                        Else
                            error_str += "每月重复未选择具体几号"
                        End If
                    End If
                Case 6  ''检测循环周期
                    ' The three text boxes go through Val, so an empty box counts as 0. The entry
                    ' passes when at least one of day, hour or minute is positive, so 0/0/15
                    ' passes and 0/0/0 fails.
                    If Val(.TxtCircleDay.Text) > 0 Or Val(.TxtCircleHour.Text) > 0 Or Val(.TxtCircleMinute.Text) > 0 Then
                    Else
                        If error_str.Length > 0 Then
                            error_str += "、循环重复中天/时/分有为0"
                        Else
                            error_str += "循环重复中天/时/分有为0"
                        End If
                    End If

                Case 7   ''检测自定义规则
                    ' getDefineSet sets the flag itself, False when the custom rule list has no
                    ' rows.
                    Call getDefineSet(isweekselect)
                    If isweekselect = False Then
                        If error_str.Length > 0 Then
                            error_str += "、自定义无自定义规则"
                        Else
                            error_str += "自定义无自定义规则"
                        End If
                    End If
            End Select

            ''检测铃声选择
            If .CBmusic.Text = "" Then
                If error_str.Length > 0 Then
                    error_str += "、未选择提醒音乐"
                Else
                    error_str += "未选择提醒音乐"
                End If
            End If

            If error_str.Length > 0 Then
                ' All collected problems appear in a single box, for example
                ' "任务名称为空、未选择提醒音乐,还请检查！".
                MsgBox(error_str & ",还请检查！") '''错误信息
                Return False            '''如果有检测到错误，就返回， 不执行，
            Else
                Return True
            End If
        End With
    End Function
    ''' <summary>
    ''' Saves the edited form into reminder itm, the zero-based tipsclass index. It must belong to
    ''' the row selected in Frmmain.Lvw, because list cells are updated through SelectedItems(0).
    ''' First it rebuilds the tipstime text for the chosen type. If a weekly, monthly, cyclic or
    ''' custom entry is empty, it restores the stored setting on the form and exits without saving.
    ''' Otherwise each differing field is copied to tipsclass, shown in the list and written to the
    ''' file, validity is recomputed, and readini reloads when something changed.
    ''' </summary>
    Public Sub ChangeSet(itm As Integer)
        ' Becomes True when any field is written; this decides whether readini runs at the end.
        Dim isChanged As Boolean = False
        Dim isweekselect As Boolean = True
        Dim tipstime As String = "",
            cycle As String
        With Frmset
            Select Case gettipstype(.Lbltipstype.Text)
                Case 1
                    If .ChkChineseDate.Checked = True Then
                        Debug.WriteLine(FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0) & " " & .DTTime.Value.ToString("HH:mm"))
                        ' Lunar one-off: the combo text is converted with mode 0, then a space and
                        ' HH:mm follow. SetFrmsetSetting later splits this text at the first
                        ' space.
                        tipstime = FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0) & " " & .DTTime.Value.ToString("HH:mm")
                    Else
                        ' Gregorian one-off, e.g. "yyyy/MM/dd 08:30". The validity step below
                        ' parses this text directly with CDate.
                        tipstime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 2
                    ' Stored with no space after the prefix, as "每天08:30". SetFrmsetSetting reads
                    ' the time back with Mid from the third character.
                    tipstime = "每天" & .DTTime.Value.ToString("HH:mm")
                Case 3   ''指定每周中的哪几天
                    tipstime = Getweekselect(isweekselect)
                    If isweekselect = False Then
                        ' Puts the stored weekdays back on the check boxes so the form again shows
                        ' the saved setting.
                        setweekselect(tipsclass(itm).tipstime)
                        MsgBox("未选择要每周周几要提醒，程序将恢复为原设置")
                        Exit Sub
                    Else
                        ' With the first and third boxes ticked this gives "每周一/三/ 08:30"; the
                        ' text after the first space is the time.
                        tipstime = "每周" & tipstime & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 4 ''每月重复具体那几天
                    isweekselect = True
                    ' This first call only fills the flag; the day list is built again by the
                    ' second call below.
                    getdayselect(isweekselect)
                    If isweekselect = False Then
                        MsgBox("未选择要每月几号要提醒,程序将恢复为原设置")
                        ' Restores the day boxes from the stored text before leaving without
                        ' saving.
                        setdayselect(tipsclass(itm).tipstime)
                        Exit Sub
                    Else
                        ' Days 1 and 15 give "每月/1/15/ 08:30". The slashes on both sides of each
                        ' day let setdayselect match it as "/n/".
                        tipstime = "每月" & getdayselect(isweekselect) & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 5
                    If .ChkChineseDate.Checked = True Then
                        ' Drops the first five characters of the converted lunar date.
                        ' SetFrmsetSetting later reads the five characters after "每年" as month/day
                        ' and the time from the ninth character.
                        tipstime = "每年" & Mid(FrmCalendar.Cdr.ChineseDayNumberorNormal(.CBChineseDay.Text, 0), 6) & " " & .DTTime.Value.ToString("HH:mm")
                    Else
                        ' Gregorian yearly form, e.g. "每年03/08 08:30". The month/day fills
                        ' characters 3 to 7 and the time starts at character 9.
                        tipstime = "每年" & .DTDate.Value.ToString("MM/dd") & " " & .DTTime.Value.ToString("HH:mm")
                    End If
                Case 6
                    If Val(.TxtCircleDay.Text) > 0 Or Val(.TxtCircleHour.Text) > 0 Or Val(.TxtCircleMinute.Text) > 0 Then
                    Else
                        MsgBox("循环周期中天数、小时数或分钟数为0！")
                        ' Rebuilds the three boxes from the stored text. The part after the last
                        ' space, e.g. "1/2/30", splits at its slashes into day 1, hour 2 and
                        ' minute 30.
                        cycle = Mid(tipsclass(itm).tipstime, InStrRev(tipsclass(itm).tipstime, " ") + 1)
                        .TxtCircleDay.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                        cycle = Mid(cycle, InStr(cycle, "/") + 1)
                        .TxtCircleHour.Text = Mid(cycle, 1, InStr(cycle, "/") - 1)
                        .TxtCircleMinute.Text = Mid(cycle, InStr(cycle, "/") + 1)
                        ' Leaves the caret in the day box and exits before anything is saved.
                        .TxtCircleDay.Select()
                        Exit Sub
                    End If

                    ' The result looks like "yyyy/MM/dd HH:mm 1/2/30". Val and Str turn each box
                    ' into a number and back, so "05" is stored as "5" and "" as "0", and Trim
                    ' removes the leading space Str gives positive numbers.
                    tipstime = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm") & " " &
                        Trim(Str(Val(.TxtCircleDay.Text))) & "/" & Trim(Str(Val(.TxtCircleHour.Text))) & "/" & Trim(Str(Val(.TxtCircleMinute.Text)))

                    isGetType6Time = False
                Case 7
                    isweekselect = True
                    ' The start date is followed directly by the rule list, e.g. "yyyy/MM/dd|1天
                    ' 08:00 1 x|". setlvwDefine splits the date off at the first "|".
                    tipstime = .DTDate.Value.ToString("yyyy/MM/dd") & getDefineSet(isweekselect)
                    isGetType7Time = False
                    If isweekselect = False Then
                        MsgBox("无自定义规则，还请检查！")
                        ' Reloads the custom layout and rule list from the stored reminder before
                        ' exiting without saving.
                        setlvwDefine(itm)
                        Exit Sub
                    End If
            End Select

            ''如果时间发生了变化 那么就保存，列表显示
            If tipsclass(itm).tipstime <> tipstime Then
                ' Because of Option Compare Text, a change in letter case alone does not count as
                ' a change. The type number is written only here, so it is saved only when the
                ' time text differs.
                isChanged = True
                tipsclass(itm).tipstime = tipstime
                tipsclass(itm).tipstype = gettipstype(.Lbltipstype.Text)
                ' The list columns are 1 for the name, 2 for the time, 3 for the validity state
                ' and 4 for the note.
                Frmmain.Lvw.SelectedItems(0).SubItems(2).Text = tipsclass(itm).tipstime
                ' The section is "tips" and the one-based number, so index 0 is written under
                ' "tips1".
                WriteINI("tips" & (itm + 1), "tipstime", tipsclass(itm).tipstime, path)
                WriteINI("tips" & (itm + 1), "tipstype", tipsclass(itm).tipstype, path)
            End If

            If tipsclass(itm).isLunarCalendar <> .ChkChineseDate.Checked Then
                isChanged = True
                tipsclass(itm).isLunarCalendar = .ChkChineseDate.Checked
                WriteINI("tips" & (itm + 1), "isLunarCalendar", If(tipsclass(itm).isLunarCalendar, "1", "0"), path)
            End If

            ''如果任务名称发生了变化 那么保存，列表需要更新
            If tipsclass(itm).name <> .Txtname.Text Then
                isChanged = True
                tipsclass(itm).name = .Txtname.Text
                Frmmain.Lvw.SelectedItems(0).SubItems(1).Text = tipsclass(itm).name
                WriteINI("tips" & (itm + 1), "name", tipsclass(itm).name, path)
            End If

            ''如果提醒备注发生了变化 那么保存，列表需要更新
            If tipsclass(itm).tipstext <> .Txttipstext.Text Then
                isChanged = True
                tipsclass(itm).tipstext = .Txttipstext.Text
                Frmmain.Lvw.SelectedItems(0).SubItems(4).Text = tipsclass(itm).tipstext
                WriteINI("tips" & (itm + 1), "tipstext", tipsclass(itm).tipstext, path)
            End If

            ''如果铃声名称发生了变化 那么保存，列表不用更新
            If tipsclass(itm).tipsmusic <> .CBmusic.Text Then
                isChanged = True
                ' The music name has no list column, so only tipsclass and the file are updated.
                tipsclass(itm).tipsmusic = .CBmusic.Text
                WriteINI("tips" & (itm + 1), "tipsmusic", tipsclass(itm).tipsmusic, path)
            End If

            ''如果播放模式发生了变化 那么就保存，
            If tipsclass(itm).tipsmusictype <> getcbmusictype(Trim(.Lblmusictype.Text)) Then
                isChanged = True
                ' Stored as the number from getcbmusictype, not as the label text.
                tipsclass(itm).tipsmusictype = getcbmusictype(Trim(.Lblmusictype.Text))
                WriteINI("tips" & (itm + 1), "tipsmusictype", tipsclass(itm).tipsmusictype, path)
            End If

            ' Recomputed and written on every save, whether or not a field changed. It uses the
            ' stored type, which the block above updates only when the time text changed.
            Select Case tipsclass(itm).tipstype
                Case 1
                    If tipsclass(itm).isLunarCalendar = True Then
                        ' Lunar one-off: the date part before the first space goes through
                        ' CtoGDay2, then the time and ":00" seconds are appended. A result not
                        ' later than Now marks the reminder "过期".
                        If Not (CDate(FrmCalendar.Cdr.CtoGDay2(tipsclass(itm).tipstime.Substring(0, InStr(tipsclass(itm).tipstime, " ") - 1)) & " " & tipsclass(itm).tipstime.Substring(InStr(tipsclass(itm).tipstime, " ")) & ":00") > Now) Then
                            tipsclass(itm).isvalid = "过期"
                        Else
                            ' A future reminder that is paused ("暂停") keeps that state; any other
                            ' future reminder becomes "有效".
                            If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                        End If
                    Else
                        If Not (CDate(tipsclass(itm).tipstime) > Now) Then
                            tipsclass(itm).isvalid = "过期"
                        Else
                            If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                        End If
                    End If
                    Frmmain.Lvw.SelectedItems(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & (itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                Case 7
                    If Type7isExpired(tipsclass(itm).tipstime) Then
                        tipsclass(itm).isvalid = "过期"
                    Else
                        If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                    End If

                    Frmmain.Lvw.SelectedItems(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & (itm + 1), "isvalid", tipsclass(itm).isvalid, path)
                Case Else
                    ' Repeating types 2 to 6 never expire in this step; they become "有效" unless
                    ' paused.
                    If tipsclass(itm).isvalid <> "暂停" Then tipsclass(itm).isvalid = "有效"
                    Frmmain.Lvw.SelectedItems(0).SubItems(3).Text = tipsclass(itm).isvalid
                    WriteINI("tips" & (itm + 1), "isvalid", tipsclass(itm).isvalid, path)
            End Select

            ' The reload runs only after at least one field was written. A save that only rewrote
            ' the validity state does not trigger it.
            If isChanged = True Then Call readini()
        End With
    End Sub
    ''' <summary>
    ''' Selects the stored music name in CBmusic. FindStringExact matches the item with exactly that
    ''' name, ignoring case. A name not found is appended and selected, so the stored value
    ''' still appears.
    ''' </summary>
    Public Sub setcbmusic(itm As Integer)
        With Frmset
            If .CBmusic.FindStringExact(tipsclass(itm).tipsmusic) >= 0 Then
                .CBmusic.Text = .CBmusic.Items(.CBmusic.FindStringExact(tipsclass(itm).tipsmusic))
            Else
                .CBmusic.Items.Add(tipsclass(itm).tipsmusic)
                .CBmusic.Text = .CBmusic.Items(.CBmusic.Items.Count - 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Maps stored play mode 1, 2 or 3 to its label: continuous, play once or mute. Any other value
    ''' leaves the label unchanged.
    ''' </summary>
    Public Sub setcbmusictype(itm As Integer)
        With Frmset
            Select Case tipsclass(itm).tipsmusictype
                Case 1
                    .Lblmusictype.Text = "连续播放"
                Case 2
                    .Lblmusictype.Text = "播放一次"
                Case 3
                    .Lblmusictype.Text = "静音"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Inverse of setcbmusictype. An unknown label shows a warning and returns 1, so ChangeSet then
    ''' stores mode 1.
    ''' </summary>
    Public Function getcbmusictype(musictype As String) As Integer
        With Frmset
            Select Case musictype
                Case "连续播放"
                    Return 1
                Case "播放一次"
                    Return 2
                Case "静音"
                    Return 3
                Case Else
                    MsgBox("无法读取提醒铃声的播放模式，默认‘连续部分’")
                    Return 1
            End Select
        End With
    End Function
    ''' <summary>
    ''' Turns a trimmed type label into the number 1 to 7 stored in tipstype. An unknown label shows
    ''' a warning and counts as type 1, the one-off type.
    ''' </summary>
    Public Function gettipstype(typelabel As String) As Integer
        With Frmset
            Select Case Trim(typelabel)
                Case "指定时间"
                    Return 1
                Case "每天重复"
                    Return 2
                Case "每周重复"
                    Return 3
                Case "每月重复"
                    Return 4
                Case "每年重复"
                    Return 5
                Case "循环重复"
                    Return 6
                Case "自定义"
                    Return 7
                Case Else
                    MsgBox("读取提醒类型出错， 默认按'指定时间'")
                    Return 1
            End Select
        End With
    End Function
    ''' <summary>
    ''' Lays out the form for a one-off reminder. It hides the type picker and the other type
    ''' panels, and shows the date picker or the lunar day combo according to ChkChineseDate. Every
    ''' setLbltype routine ends with the same size rule. The settings panel's height is the music
    ''' panel's top plus its height, plus the button height, plus 1, and the form is 5 pixels wider
    ''' than the panel's right edge. With the music panel at 140 and height h, the panel is 141 + h
    ''' + button height tall.
    ''' </summary>
    Public Sub setLbltype1()
        With Frmset
            .Lbltipstype.Text = .Lbltype1.Text
            .Pnltype.Hide()
            .DTDate.Visible = Not (.ChkChineseDate.Checked)
            .CBChineseDay.Visible = Not (.DTDate.Visible)
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlmusic.Top = 140
            .Pnlmusic.Width = 284
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmain.Width = 284
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            .Btnok.Top = 190
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .CBChineseDay.Visible = .ChkChineseDate.Checked
            .ChkChineseDate.Left = 238
        End With
    End Sub
    ''' <summary>
    ''' Daily layout: there is no date, so the time picker moves into the date picker's place and
    ''' the lunar checkbox is hidden.
    ''' </summary>
    Public Sub setLbltype2()
        With Frmset
            .Lbltipstype.Text = .Lbltype2.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlmusic.Top = 140
            .Pnlmusic.Width = 284
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmain.Width = 284
            .ChkChineseDate.Visible = False
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            .Btnok.Top = 190
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Weekly layout: the weekday panel sits at 140, which pushes the music panel down to 164. The
    ''' main panel widens to 311 and the buttons drop to 214.
    ''' </summary>
    Public Sub setLbltype3()
        With Frmset
            .Lbltipstype.Text = .Lbltype3.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlweek.Top = 140
            .Pnlweek.Visible = True
            .Pnlmusic.Top = 164
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmusic.Width = 311
            .Pnlmain.Width = 311
            .ChkChineseDate.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            .Btnok.Top = 214
            .Btnok.Left = 214
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Ticks the seven weekday boxes by looking for the numerals 一 to 七 anywhere in the text. The
    ''' whole stored tipstime, such as "每周一/三/ 08:30", can be passed, because its prefix and time
    ''' contain none of those characters. Every box is set either way, so ticks left from another
    ''' reminder are cleared.
    ''' </summary>
    Public Sub setweekselect(strweek As String)
        With Frmset
            If InStr(strweek, "一") Then
                .Chkweek1.Checked = True
            Else
                .Chkweek1.Checked = False
            End If
            If InStr(strweek, "二") Then
                .Chkweek2.Checked = True
            Else
                .Chkweek2.Checked = False
            End If
            If InStr(strweek, "三") Then
                .Chkweek3.Checked = True
            Else
                .Chkweek3.Checked = False
            End If
            If InStr(strweek, "四") Then
                .Chkweek4.Checked = True
            Else
                .Chkweek4.Checked = False
            End If
            If InStr(strweek, "五") Then
                .Chkweek5.Checked = True
            Else
                .Chkweek5.Checked = False
            End If
            If InStr(strweek, "六") Then
                .Chkweek6.Checked = True
            Else
                .Chkweek6.Checked = False
            End If
            If InStr(strweek, "七") Then
                .Chkweek7.Checked = True
            Else
                .Chkweek7.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds the weekday list as numerals each followed by "/", in box order. With no box ticked
    ''' it returns an empty string and sets isselect to False; it never sets the flag back to True.
    ''' </summary>
    Public Function Getweekselect(ByRef isselect As Boolean) As String
        Dim tempstr As String = ""
        With Frmset
            If .Chkweek1.Checked = True Then tempstr += "一/"
            If .Chkweek2.Checked = True Then tempstr += "二/"
            If .Chkweek3.Checked = True Then tempstr += "三/"
            If .Chkweek4.Checked = True Then tempstr += "四/"
            If .Chkweek5.Checked = True Then tempstr += "五/"
            If .Chkweek6.Checked = True Then tempstr += "六/"
            If .Chkweek7.Checked = True Then tempstr += "七/"
            If tempstr.Length = 0 Then isselect = False
        End With
        Return tempstr
    End Function
    ''' <summary>
    ''' Monthly layout: the day panel goes at 140 and the music panel at 170. The day-31 box is
    ''' hidden while the lunar checkbox is ticked.
    ''' </summary>
    Public Sub setLbltype4()
        With Frmset
            .Lbltipstype.Text = .Lbltype4.Text
            .Pnltype.Hide()
            .DTDate.Visible = False
            .CBChineseDay.Visible = .DTDate.Visible
            If .ChkChineseDate.Checked = True Then
                .chkday31.Visible = False
            Else
                .chkday31.Visible = True
            End If

            .DTTime.Left = .DTDate.Left
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Top = 140
            .Pnlmusic.Top = 170
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmusic.Width = 311
            .Pnlmain.Width = 311
            .Pnlday.Visible = True
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            .Btnok.Top = 220
            .Btnok.Left = 214
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .ChkChineseDate.Left = 130
        End With
    End Sub
    ''' <summary>
    ''' Ticks day boxes 1 to 31 by searching for "/n/". The slashes on both sides stop "/1/" from
    ''' matching inside "/11/" or "/21/", so "每月/1/15/ 08:30" ticks only days 1 and 15. This relies
    ''' on the day list starting with "/", which getdayselect always writes.
    ''' </summary>
    Public Sub setdayselect(strday As String)
        With Frmset
            If InStr(strday, "/1/") Then
                .Chkday1.Checked = True
            Else
                .Chkday1.Checked = False
            End If
            If InStr(strday, "/2/") Then
                .chkday2.Checked = True
            Else
                .chkday2.Checked = False
            End If
            If InStr(strday, "/3/") Then
                .chkday3.Checked = True
            Else
                .chkday3.Checked = False
            End If
            If InStr(strday, "/4/") Then
                .chkday4.Checked = True
            Else
                .chkday4.Checked = False
            End If
            If InStr(strday, "/5/") Then
                .chkday5.Checked = True
            Else
                .chkday5.Checked = False
            End If
            If InStr(strday, "/6/") Then
                .chkday6.Checked = True
            Else
                .chkday6.Checked = False
            End If
            If InStr(strday, "/7/") Then
                .chkday7.Checked = True
            Else
                .chkday7.Checked = False
            End If
            If InStr(strday, "/8/") Then
                .chkday8.Checked = True
            Else
                .chkday8.Checked = False
            End If
            If InStr(strday, "/9/") Then
                .chkday9.Checked = True
            Else
                .chkday9.Checked = False
            End If
            If InStr(strday, "/10/") Then
                .chkday10.Checked = True
            Else
                .chkday10.Checked = False
            End If
            If InStr(strday, "/11/") Then
                .chkday11.Checked = True
            Else
                .chkday11.Checked = False
            End If
            If InStr(strday, "/12/") Then
                .chkday12.Checked = True
            Else
                .chkday12.Checked = False
            End If
            If InStr(strday, "/13/") Then
                .chkday13.Checked = True
            Else
                .chkday13.Checked = False
            End If
            If InStr(strday, "/14/") Then
                .chkday14.Checked = True
            Else
                .chkday14.Checked = False
            End If
            If InStr(strday, "/15/") Then
                .chkday15.Checked = True
            Else
                .chkday15.Checked = False
            End If
            If InStr(strday, "/16/") Then
                .chkday16.Checked = True
            Else
                .chkday16.Checked = False
            End If
            If InStr(strday, "/17/") Then
                .chkday17.Checked = True
            Else
                .chkday17.Checked = False
            End If
            If InStr(strday, "/18/") Then
                .chkday18.Checked = True
            Else
                .chkday18.Checked = False
            End If
            If InStr(strday, "/19/") Then
                .chkday19.Checked = True
            Else
                .chkday19.Checked = False
            End If
            If InStr(strday, "/20/") Then
                .chkday20.Checked = True
            Else
                .chkday20.Checked = False
            End If
            If InStr(strday, "/21/") Then
                .chkday21.Checked = True
            Else
                .chkday21.Checked = False
            End If
            If InStr(strday, "/22/") Then
                .chkday22.Checked = True
            Else
                .chkday22.Checked = False
            End If
            If InStr(strday, "/23/") Then
                .chkday23.Checked = True
            Else
                .chkday23.Checked = False
            End If
            If InStr(strday, "/24/") Then
                .chkday24.Checked = True
            Else
                .chkday24.Checked = False
            End If
            If InStr(strday, "/25/") Then
                .chkday25.Checked = True
            Else
                .chkday25.Checked = False
            End If
            If InStr(strday, "/26/") Then
                .chkday26.Checked = True
            Else
                .chkday26.Checked = False
            End If
            If InStr(strday, "/27/") Then
                .chkday27.Checked = True
            Else
                .chkday27.Checked = False
            End If
            If InStr(strday, "/28/") Then
                .chkday28.Checked = True
            Else
                .chkday28.Checked = False
            End If
            If InStr(strday, "/29/") Then
                .chkday29.Checked = True
            Else
                .chkday29.Checked = False
            End If
            If InStr(strday, "/30/") Then
                .chkday30.Checked = True
            Else
                .chkday30.Checked = False
            End If
            If InStr(strday, "/31/") Then
                .chkday31.Checked = True
            Else
                .chkday31.Checked = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Starts the day list with "/" and adds "n/" for each ticked box, so days 1 and 15 give
    ''' "/1/15/". With no box ticked the text stays "/", length 1. isselect then becomes False and
    ''' the function returns Nothing, because str is never assigned.
    ''' </summary>
    Public Function getdayselect(ByRef isselect As Boolean) As String
        Dim str As String
        Dim tempstr As String = "/"
        With Frmset
            If .Chkday1.Checked = True Then tempstr += "1/"
            If .chkday2.Checked = True Then tempstr += "2/"
            If .chkday3.Checked = True Then tempstr += "3/"
            If .chkday4.Checked = True Then tempstr += "4/"
            If .chkday5.Checked = True Then tempstr += "5/"
            If .chkday6.Checked = True Then tempstr += "6/"
            If .chkday7.Checked = True Then tempstr += "7/"
            If .chkday8.Checked = True Then tempstr += "8/"
            If .chkday9.Checked = True Then tempstr += "9/"
            If .chkday10.Checked = True Then tempstr += "10/"
            If .chkday11.Checked = True Then tempstr += "11/"
            If .chkday12.Checked = True Then tempstr += "12/"
            If .chkday13.Checked = True Then tempstr += "13/"
            If .chkday14.Checked = True Then tempstr += "14/"
            If .chkday15.Checked = True Then tempstr += "15/"
            If .chkday16.Checked = True Then tempstr += "16/"
            If .chkday17.Checked = True Then tempstr += "17/"
            If .chkday18.Checked = True Then tempstr += "18/"
            If .chkday19.Checked = True Then tempstr += "19/"
            If .chkday20.Checked = True Then tempstr += "20/"
            If .chkday21.Checked = True Then tempstr += "21/"
            If .chkday22.Checked = True Then tempstr += "22/"
            If .chkday23.Checked = True Then tempstr += "23/"
            If .chkday24.Checked = True Then tempstr += "24/"
            If .chkday25.Checked = True Then tempstr += "25/"
            If .chkday26.Checked = True Then tempstr += "26/"
            If .chkday27.Checked = True Then tempstr += "27/"
            If .chkday28.Checked = True Then tempstr += "28/"
            If .chkday29.Checked = True Then tempstr += "29/"
            If .chkday30.Checked = True Then tempstr += "30/"
            If .chkday31.Checked = True Then tempstr += "31/"
            If tempstr.Length = 1 Then
                isselect = False
            Else
                str = tempstr
            End If
        End With
        Return str
    End Function
    ''' <summary>
    ''' Yearly layout, using the same positions as the one-off layout: date picker or lunar combo by
    ''' the checkbox, time picker at 174, music panel at 140.
    ''' </summary>
    Public Sub setLbltype5()
        With Frmset
            .Lbltipstype.Text = .Lbltype5.Text
            .Pnltype.Hide()
            .DTDate.Visible = Not (.ChkChineseDate.Checked)
            .CBChineseDay.Visible = Not (.DTDate.Visible)
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlmusic.Top = 140
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmusic.Width = 284
            .Pnlmain.Width = 284
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnldefine.Visible = False
            .Btnok.Top = 190
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = True
            .ChkChineseDate.Left = 238
        End With
    End Sub
    ''' <summary>
    ''' Cyclic layout: the start date is always Gregorian, so the date picker shows and the lunar
    ''' checkbox is hidden. The cycle panel sits at 140 and the music panel at 164.
    ''' </summary>
    Public Sub setLbltype6()
        With Frmset
            .Lbltipstype.Text = .Lbltype6.Text
            .Pnltype.Hide()
            .DTDate.Visible = True
            .CBChineseDay.Visible = Not (.DTDate.Visible)
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Top = 140
            .Pnlmusic.Top = 164
            .Pnlmusictype.Top = .Pnlmusic.Top
            .Pnlmusic.Width = 284
            .Pnlmain.Width = 284
            .Pnlcircle.Visible = True
            .Pnldefine.Visible = False
            .Btnok.Top = 214
            .Btnok.Left = 188
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Custom layout: the rule panel starts at 140 near the left edge, and the music panel drops to
    ''' 340 with the play-mode panel 30 pixels above it. The fixed heights set in the middle are
    ''' replaced at the end by the computed size: 340 plus music height plus button height plus 1.
    ''' </summary>
    Public Sub setLbltype7()
        With Frmset
            .Lbltipstype.Text = .Lbltype7.Text
            .Pnltype.Hide()
            .DTDate.Visible = True
            .CBChineseDay.Visible = Not (.DTDate.Visible)
            .DTTime.Left = 174
            .DTTime.Visible = True
            .Pnlweek.Visible = False
            .Pnlday.Visible = False
            .Pnlcircle.Visible = False
            .Pnlmusic.Width = 324
            .Pnlmusic.Top = 340
            .Pnlmusictype.Top = .Pnlmusic.Top - 30
            .Pnlmain.Width = 324
            .Pnldefine.Top = 140
            .Pnldefine.Left = 3
            .ChkChineseDate.Visible = False
            .Pnldefine.Visible = True
            .pnlset.Height = 400
            .Height = 431
            .Btnok.Top = 390
            .Btnok.Left = 228
            .Btncancle.Top = .Btnok.Top
            .Btncancle.Left = .Btnok.Left + .Btnok.Width
            .pnlset.Height = .Pnlmusic.Top + .Pnlmusic.Height + .Btnok.Height + 1
            .pnlset.Width = .Pnlmain.Left + .Pnlmain.Width
            .Width = .pnlset.Left + .pnlset.Width + 5
            .Height = .pnlset.Height
            .ChkChineseDate.Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Serializes the custom rule list as "|" followed by one "interval time flag note|" entry per
    ''' row. The flag is 1 when the third column reads "是" and 0 otherwise, so the row "1天",
    ''' "08:00", "是", "x" gives "|1天 08:00 1 x|". ishave is set True on entry and False for an empty
    ''' list, which returns just "|". Each cell is trimmed, which removes the trailing spaces
    ''' setlvwDefine leaves.
    ''' </summary>
    Public Function getDefineSet(ByRef ishave As Boolean) As String
        Dim i As Integer
        Dim tmpret As String = "|"
        ishave = True
        With Frmset
            If .LvwDefine.Items.Count > 0 Then
                For i = 0 To .LvwDefine.Items.Count - 1
                    tmpret += Trim(.LvwDefine.Items(i).SubItems(1).Text) & " " & Trim(.LvwDefine.Items(i).SubItems(2).Text) & If(.LvwDefine.Items(i).SubItems(3).Text = "是", " 1", " 0") &
                        " " & Trim(.LvwDefine.Items(i).SubItems(4).Text) & "|"
                Next
            Else
                ishave = False
                Return tmpret
            End If
        End With
        Return tmpret
    End Function
    ''' <summary>
    ''' Rebuilds the custom rule list from reminder itm's stored text: the start date, then "|",
    ''' then the getDefineSet entries. It applies the custom layout first, sets DTDate from the text
    ''' before the first "|", empties the list and adds one numbered row per entry.
    ''' </summary>
    Public Sub setlvwDefine(itm As Integer)
        Dim timestr As String, i As Integer, row As Integer, itmStr As String, fromTime As String, fromFlag As String, note As String
        Dim lvtm As ListViewItem
        With Frmset
            setLbltype7()
            .DTDate.Value = CDate(Mid(tipsclass(itm).tipstime, 1, InStr(tipsclass(itm).tipstime, "|") - 1))
            timestr = Mid(tipsclass(itm).tipstime, InStr(tipsclass(itm).tipstime, "|") + 1)
            row = 1

            If .LvwDefine.Items.Count > 0 Then
                ' Removes rows from the last one down, so the remaining indexes stay valid while
                ' deleting.
                For i = .LvwDefine.Items.Count - 1 To 0 Step -1
                    lvtm = .LvwDefine.Items(i)
                    .LvwDefine.Items.Remove(lvtm)
                Next
            End If

            ' Each pass takes the text up to the next "|" and then cuts it off. The trailing "|"
            ' written by getDefineSet leaves an empty text after the last entry, which ends the
            ' loop.
            Do While InStr(timestr, "|") > 0
                itmStr = Mid(timestr, 1, InStr(timestr, "|") - 1)
                ' For "1天 08:00 1 x", fromTime becomes "08:00 1 x", fromFlag "1 x" and note "x"; each
                ' is the rest after the next space.
                fromTime = Mid(itmStr, InStr(itmStr, " ") + 1)
                fromFlag = Mid(fromTime, InStr(fromTime, " ") + 1)
                note = Mid(fromFlag, InStr(fromFlag, " ") + 1)
                ' The first column is a running row number starting at 1.
                lvtm = .LvwDefine.Items.Add(row)
                ' The first two cells keep the space they were cut at, e.g. "1天 " and "08:00 ".
                ' The flag becomes "是" for 1 and "否" otherwise, and the note cell is the text
                ' after the note's last space.
                lvtm.SubItems.AddRange(New String() {Mid(itmStr, 1, InStr(itmStr, " ")), Mid(fromTime, 1, InStr(fromTime, " ")), If(Trim(Mid(fromFlag, 1, InStr(fromFlag, " "))) = "1", "是", "否"), Mid(note, InStrRev(note, " ") + 1)})
                If InStr(timestr, "|") > 0 Then
                    timestr = Mid(timestr, InStr(timestr, "|") + 1)
                Else
                    Exit Do
                End If
                row = row + 1
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Opens the edit form beside the main window for the row selected in Frmmain.Lvw, and fills it
    ''' from tipsclass. The row's first column holds the one-based reminder number, so subtracting 1
    ''' gives the index; a selected row must exist. Each type calls its layout routine first, then
    ''' parses tipstime in the shape ChangeSet writes.
    ''' </summary>
    Public Sub SetFrmsetSetting()
        Frmset.Top = Frmmain.Top + 15
        ' The form sits flush with the main window's right edge when the version string contains
        ' "6.1", and 7 pixels further left otherwise.
        If InStr(OsVersion.VersionString, "6.1") Then
            Frmset.Left = Frmmain.Left + Frmmain.Width
        Else
            Frmset.Left = Frmmain.Left + Frmmain.Width - 7
        End If
        isnew = False
        Frmset.Visible = True
        Dim tipsID As Integer, timestr As String
        With Frmset
            tipsID = CInt(Frmmain.Lvw.SelectedItems(0).Text) - 1
            .Txtname.Text = tipsclass(tipsID).name
            .Txttipstext.Text = tipsclass(tipsID).tipstext
            setcbmusic(tipsID)
            setcbmusictype(tipsID)
            Select Case tipsclass(tipsID).tipstype
                Case 1
                    setLbltype1()
                    ' ChkChineseDate is set only after the layout routine has read it, so chkday31
                    ' visibility is set directly here for the new state.
                    If tipsclass(tipsID).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        ' The date part before the first space is converted with mode 1 for the
                        ' combo, and DTDate is then set from that combo text through CtoGDay.
                        .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal(tipsclass(tipsID).tipstime.Substring(0, InStr(tipsclass(tipsID).tipstime, " ") - 1), 1)
                        .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        .chkday31.Visible = False
                    Else
                        .ChkChineseDate.Checked = False
                        .chkday31.Visible = True
                        .DTDate.Value = CDate(tipsclass(tipsID).tipstime)
                    End If

                    ' Only the time of day matters for DTTime, so today's date is joined with the
                    ' stored text after the first space.
                    .DTTime.Value = CDate(Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(tipsID).tipstime, InStr(tipsclass(tipsID).tipstime, " ") + 1))
                Case 2
                    setLbltype2()
                    ' Skips the two-character "每天" prefix to get HH:mm.
                    .DTTime.Value = CDate(Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(tipsID).tipstime, 3))
                Case 3
                    setLbltype3()
                    .DTTime.Value = CDate(Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(tipsID).tipstime, InStr(tipsclass(tipsID).tipstime, " ") + 1))
                    setweekselect(tipsclass(tipsID).tipstime)
                Case 4
                    setLbltype4()
                    .DTTime.Value = CDate(Now.ToString("yyyy/MM/dd") & " " & Mid(tipsclass(tipsID).tipstime, InStr(tipsclass(tipsID).tipstime, " ") + 1))
                    ' The whole stored text is passed; setdayselect matches only the "/n/" pieces
                    ' and ignores the prefix and time.
                    setdayselect(tipsclass(tipsID).tipstime)
                    If tipsclass(tipsID).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        .chkday31.Visible = False
                    Else
                        .ChkChineseDate.Checked = False
                        .chkday31.Visible = True
                    End If
                Case 5
                    setLbltype5()
                    If tipsclass(tipsID).isLunarCalendar Then
                        .ChkChineseDate.Checked = True
                        Debug.WriteLine(Mid(tipsclass(tipsID).tipstime, 3))
                        ' The text is stored as "每年MM/dd HH:mm". Mid from character 3 for 5
                        ' characters is the lunar month/day, and Mid from 9 is the time. This
                        ' year's occurrence is converted with CtoGDay2 and compared with Now; if
                        ' it has passed, next year's lunar date fills the combo.
                        If CDate(FrmCalendar.Cdr.CtoGDay2(Now.ToString("yyyy/") & Mid(tipsclass(tipsID).tipstime, 3, 5)).ToString("yyyy/MM/dd") & " " & Mid(tipsclass(tipsID).tipstime, 9)) < Now Then
                            ' Substring is zero-based, so Substring(2, 5) takes the same five
                            ' characters as Mid(tipstime, 3, 5).
                            .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal((Now.Year + 1).ToString() & "/" & tipsclass(tipsID).tipstime.Substring(2, 5), 1)
                            .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        Else
                            .CBChineseDay.Text = FrmCalendar.Cdr.ChineseDayNumberorNormal(Now.Year.ToString() & "/" & tipsclass(tipsID).tipstime.Substring(2, 5), 1)
                            .DTDate.Value = FrmCalendar.Cdr.CtoGDay(.CBChineseDay.Text)
                        End If
                        .DTTime.Value = CDate(Now.ToString("yyyy/") & Mid(tipsclass(tipsID).tipstime, 3))
                    Else
                        .ChkChineseDate.Checked = False
                        ' Gregorian yearly: this year's month/day and time are compared with Now.
                        ' If they have already passed, DTDate shows the same month/day next year.
                        If CDate(Now.ToString("yyyy/") & Mid(tipsclass(tipsID).tipstime, 3)) < Now Then
                            .DTDate.Value = CDate((Now.Year + 1).ToString() & "/" & Mid(tipsclass(tipsID).tipstime, 3))
                        Else
                            .DTDate.Value = CDate(Now.ToString("yyyy/") & Mid(tipsclass(tipsID).tipstime, 3))
                        End If


                        ' DTTime gets this year's date with the stored month/day and time; only
                        ' its time part is used.
                        .DTTime.Value = CDate(Now.ToString("yyyy/") & Mid(tipsclass(tipsID).tipstime, 3))
                    End If
                Case 6
                    setLbltype6()
                    ' The text is stored as "yyyy/MM/dd HH:mm D/H/M". Everything before the last
                    ' space is the start, given to both pickers. The last part splits at its
                    ' slashes into the day, hour and minute boxes.
                    .DTDate.Value = CDate(Mid(tipsclass(tipsID).tipstime, 1, InStrRev(tipsclass(tipsID).tipstime, " ") - 1))
                    .DTTime.Value = CDate(Mid(tipsclass(tipsID).tipstime, 1, InStrRev(tipsclass(tipsID).tipstime, " ") - 1))
                    timestr = Mid(tipsclass(tipsID).tipstime, InStrRev(tipsclass(tipsID).tipstime, " ") + 1)
                    .TxtCircleDay.Text = Mid(timestr, 1, InStr(timestr, "/") - 1)
                    timestr = Mid(timestr, InStr(timestr, "/") + 1)
                    .TxtCircleHour.Text = Mid(timestr, 1, InStr(timestr, "/") - 1)
                    .TxtCircleMinute.Text = Mid(timestr, InStr(timestr, "/") + 1)
                Case 7
                    setlvwDefine(tipsID)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Recomputes the custom rules' time column as a chain. Row 0 keeps its own time on DTDate's
    ''' date. Each later row gets the previous row's time plus the previous row's interval from
    ''' column 1. With fewer than two rows nothing changes.
    ''' </summary>
    Public Sub SyncType7Time()
        Dim i As Integer, days As Integer, hours As Integer, minutes As Integer
        Dim tmpDateTime As Date, itmStr As String
        With Frmset
            If .LvwDefine.Items.Count > 1 Then
                tmpDateTime = CDate(.DTDate.Value.ToString("yyyy/MM/dd") & " " & .LvwDefine.Items(0).SubItems(2).Text)
                itmStr = .LvwDefine.Items(0).SubItems(1).Text
                ' The interval text is read as an optional number before "天", then before "时",
                ' then before "分"; a missing marker counts as 0. "1天2时30分" gives days 1 (before 天
                ' at position 2), hours 2 (between 天 and 时) and minutes 30 (between 时 and 分),
                ' while "45分" gives 0, 0 and 45.
                days = If(InStr(itmStr, "天") = 0, 0, Int(Mid(itmStr, 1, InStr(itmStr, "天") - 1)))
                hours = If(InStr(itmStr, "时") = 0, 0, If(InStr(itmStr, "天") = 0, Int(Mid(itmStr, 1, InStr(itmStr, "时") - 1)), Int(Mid(itmStr, InStr(itmStr, "天") + 1, InStr(itmStr, "时") - 1 - InStr(itmStr, "天")))))
                minutes = If(InStr(itmStr, "分") = 0, 0, If(InStr(itmStr, "时") = 0, If(InStr(itmStr, "天") = 0, Int(Mid(itmStr, 1, InStr(itmStr, "分") - 1)), Int(Mid(itmStr, InStr(itmStr, "天") + 1, InStr(itmStr, "分") - 1 - InStr(itmStr, "天")))), Int(Mid(itmStr, InStr(itmStr, "时") + 1, InStr(itmStr, "分") - 1 - InStr(itmStr, "时")))))
                ' Adding an interval can pass midnight, but only HH:mm is written, so the day
                ' change does not show. Row 0 at 08:00 with "1天2时30分" gives row 1 the time 10:30.
                tmpDateTime = tmpDateTime.AddDays(days)
                tmpDateTime = tmpDateTime.AddHours(hours)
                tmpDateTime = tmpDateTime.AddMinutes(minutes)

                ' Each later row is first given the running time, then its own interval is added
                ' for the next row. The last row's interval is parsed but no row uses it.
                For i = 1 To .LvwDefine.Items.Count - 1
                    .LvwDefine.Items(i).SubItems(2).Text = tmpDateTime.ToString("HH:mm")
                    itmStr = .LvwDefine.Items(i).SubItems(1).Text

                    days = If(InStr(itmStr, "天") = 0, 0, Int(Mid(itmStr, 1, InStr(itmStr, "天") - 1)))
                    hours = If(InStr(itmStr, "时") = 0, 0, If(InStr(itmStr, "天") = 0, Int(Mid(itmStr, 1, InStr(itmStr, "时") - 1)), Int(Mid(itmStr, InStr(itmStr, "天") + 1, InStr(itmStr, "时") - 1 - InStr(itmStr, "天")))))
                    minutes = If(InStr(itmStr, "分") = 0, 0, If(InStr(itmStr, "时") = 0, If(InStr(itmStr, "天") = 0, Int(Mid(itmStr, 1, InStr(itmStr, "分") - 1)), Int(Mid(itmStr, InStr(itmStr, "天") + 1, InStr(itmStr, "分") - 1 - InStr(itmStr, "天")))), Int(Mid(itmStr, InStr(itmStr, "时") + 1, InStr(itmStr, "分") - 1 - InStr(itmStr, "时")))))
                    tmpDateTime = tmpDateTime.AddDays(days)
                    tmpDateTime = tmpDateTime.AddHours(hours)
                    tmpDateTime = tmpDateTime.AddMinutes(minutes)
                Next
            End If

        End With
    End Sub
    ''' <summary>
    ''' Shows or hides BtnTipsType and sets the checked states of BtmWorkDay, BtmHoliday and
    ''' BtmWeekEnd straight from the arguments, reading nothing back.
    ''' </summary>
    Public Sub SetTipsType(isVisble As Boolean, WeekDayisVisble As Boolean, HolidayisVisble As Boolean, WeekEndisVisble As Boolean)
        With Frmset
            .BtnTipsType.Visible = isVisble
            .BtmWorkDay.Checked = WeekDayisVisble
            .BtmHoliday.Checked = HolidayisVisble
            .BtmWeekEnd.Checked = WeekEndisVisble
        End With
    End Sub
End Module
