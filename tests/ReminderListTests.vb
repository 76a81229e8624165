' The reminder list's jobs as the main window's menus and the edit form run them: new, edit,
' delete, pause and resume, backup and import; then the checks and status rules they rest on.
Public Class ReminderListTests
    ''' <summary>
    ''' Read once per test, so every date the tests build from it names the same calendar day.
    ''' </summary>
    Private ReadOnly Tomorrow As Date = Today.AddDays(1)
    ''' <summary>
    ''' Always a past time, one-off reminders written with it load as 过期, while daily (type 2) ones
    ''' do not.
    ''' </summary>
    Private ReadOnly Yesterday As String = Today.AddDays(-1).ToString("yyyy/MM/dd") & " 09:30"

    <TearDown>
    Public Sub CloseEditForm()
        EditForm.Dispose()
    End Sub

    ''' <summary>
    ''' Three reminders are created in turn, and each is read back from the file and the list.
    ''' </summary>
    <Test>
    Public Sub NewReminderIsSavedAndListed()
        Reload()
        MainWindow.TSMnew.PerformClick()
        With EditForm
            .Txtname.Text = "交电费"
            .Txttipstext.Text = "网上银行"
            .DTDate.Value = Tomorrow
            ' Tomorrow plus 9.5 hours gives the picker 09:30, which is the time saved after the
            ' date.
            .DTTime.Value = Tomorrow.AddHours(9.5)
            .Btnok.PerformClick()
        End With
        Dim saved As TipItem = ReadTips(path).Single()
        Dim expected As String = Tomorrow.ToString("yyyy/MM/dd") & " 09:30"
        ' A first reminder keeps the form's defaults: type 1, 有效, ring.wav, and sound mode 1.
        Assert.That({saved.name, saved.tipstext, saved.tipstime, saved.tipstype, saved.isvalid, saved.tipsmusic, saved.tipsmusictype},
                    [Is].EqualTo({"交电费", "网上银行", expected, 1, "有效", "ring.wav", 1}))
        ' Column 2 holds tipstime, as readini fills the rows: number, name, time, state, note.
        Assert.That(Column(2), [Is].EqualTo({expected}))
        MainWindow.TSMnew.PerformClick()
        With EditForm
            .Txtname.Text = "生日"
            .Txttipstext.Text = "农历"
            .ChkChineseDate.Checked = True
            ' The lunar list starts at today, so entry 4 is the lunar date four days ahead;
            ' choosing it also moves DTDate.
            .CBChineseDay.SelectedIndex = 4
            ' Lunar times are stored as numbers (mode 0) rather than as text, so CtoGDay2 can read
            ' them back.
            expected = My.MyProject.Forms.FrmCalendar.Cdr.GetChineseDateTime(Today.AddDays(4), 0) & " " & .DTTime.Value.ToString("HH:mm")
            Assert.That(Answer(Sub() .Btnok.PerformClick()), [Is].Empty)
        End With
        saved = ReadTips(path)(1)
        Assert.That({saved.tipstime, saved.isLunarCalendar}, [Is].EqualTo({expected, True}))
        ' The lunar date lies four days ahead, so readini does not mark it 过期.
        Assert.That(Column(3), [Is].EqualTo({"有效", "有效"}))
        MainWindow.TSMnew.PerformClick()
        With EditForm
            .Txtname.Text = "喝水"
            .Txttipstext.Text = "循环"
            setLbltype6()
            ' An empty day count is stored as 0, giving the cycle part "0/0/15" of the "D/H/M"
            ' form that GetType6Time reads.
            .TxtCircleDay.Text = ""
            .TxtCircleMinute.Text = "15"
            expected = .DTDate.Value.ToString("yyyy/MM/dd") & " " & .DTTime.Value.ToString("HH:mm") & " 0/0/15"
            .Btnok.PerformClick()
        End With
        Assert.That(ReadTips(path)(2).tipstime, [Is].EqualTo(expected))
    End Sub

    <Test>
    Public Sub EditFillsTheFormAndSavesTheChanges()
        ' Weekly times list weekday numerals, each followed by "/", then a space and the time.
        Reload(Tip("晨跑", "每周一/三/ 07:00", 3))
        MainWindow.Lvw.Items(0).Selected = True
        MainWindow.TSMchange.PerformClick()
        With EditForm
            Assert.That({.Chkweek1.Checked, .Chkweek3.Checked, .Chkweek5.Checked}, [Is].EqualTo({True, True, False}))
            Assert.That(.DTTime.Value.ToString("HH:mm"), [Is].EqualTo("07:00"))
            .Chkweek5.Checked = True
            .Txtname.Text = "慢跑"
            .Btnok.PerformClick()
        End With
        Dim saved As TipItem = ReadTips(path).Single()
        ' The added Friday lands after Wednesday, keeping the weekday order.
        Assert.That({saved.name, saved.tipstime}, [Is].EqualTo({"慢跑", "每周一/三/五/ 07:00"}))
        Assert.That(Column(1), [Is].EqualTo({"慢跑"}))
    End Sub

    <Test>
    Public Sub DeleteRenumbersTheRemindersLeft()
        Reload(Tip("一", Yesterday, 2), Tip("二", Yesterday, 2), Tip("三", Yesterday, 2))
        MainWindow.Lvw.Items(0).Selected = True
        ' Rows 0 and 2 are both selected, so one delete removes two of the three reminders.
        MainWindow.Lvw.Items(2).Selected = True
        MainWindow.TSMdel.PerformClick()
        Assert.That(ReadTips(path).Select(Function(t) t.name), [Is].EqualTo({"二"}))
        ' The remaining row is renumbered from 1, and its file section becomes tips1.
        Assert.That(Column(0), [Is].EqualTo({"1"}))
        Assert.That(Answer(Sub() MainWindow.TSMdel.PerformClick()), [Is].EqualTo({"未选择需要删除的提醒！"}))
    End Sub

    <Test>
    Public Sub PauseAndResumeRecheckTheTime()
        Reload(Tip("将来", Tomorrow.ToString("yyyy/MM/dd") & " 09:30", 1), Tip("已过", Yesterday, 1, "暂停"))
        Dim states As New List(Of String)
        ' Row 0 is toggled twice, then row 1 once. Each step records the list state and the file's
        ' isvalid, which must agree.
        For Each row As Integer In {0, 0, 1}
            MainWindow.Lvw.SelectedItems.Clear()
            MainWindow.Lvw.Items(row).Selected = True
            MainWindow.TSMpause.PerformClick()
            states.Add(MainWindow.Lvw.Items(row).SubItems(3).Text & "/" & GetINI("tips" & (row + 1), "isvalid", "", path))
        Next
        ' Resuming runs the time check again, so the past reminder comes back as 过期 instead of 有效.
        Assert.That(states, [Is].EqualTo({"暂停/暂停", "有效/有效", "过期/过期"}))
    End Sub

    <Test>
    Public Sub BackupCopiesTheFileAndImportAppendsIt()
        Dim backup As String = IO.Path.Combine(Application.StartupPath, "backup.eit")
        ' Removing the old copy ensures that the comparison below reads this backup.
        File.Delete(backup)
        Reload(Tip("甲", Yesterday, 2), Tip("乙", Yesterday, 2))
        Assert.That(Answer(Sub() MainWindow.备份提醒ToolStripMenuItem.PerformClick(), MainWindow.SFD, backup), [Is].EqualTo({"备份成功"}))
        Assert.That(File.ReadAllText(backup), [Is].EqualTo(File.ReadAllText(path)))
        Reload(Tip("丙", Yesterday, 2))
        Answer(Sub() MainWindow.导入提醒ToolStripMenuItem.PerformClick(), MainWindow.FD, backup)
        ' The import goes after the present reminders, keeping the file's order.
        Assert.That(ReadTips(path).Select(Function(t) t.name), [Is].EqualTo({"丙", "甲", "乙"}))
        Assert.That(Column(1), [Is].EqualTo({"丙", "甲", "乙"}))
    End Sub

    ''' <summary>
    ''' A one-off reminder past its time, Gregorian or lunar, and a custom one with no time left
    ''' load as 过期; a paused one stays paused and a repeating one stays valid.
    ''' </summary>
    <Test>
    Public Sub LoadingMarksRemindersWithNoTimeLeft()
        ' The lunar reminder stores its date as numbers, as the edit form saves it.
        Dim lunarYesterday As String = My.MyProject.Forms.FrmCalendar.Cdr.GetChineseDateTime(Today.AddDays(-1), 0) & " 09:30"
        ' Custom rules start three days ago. In the first, both flagged times (today−3 and today−2
        ' at 08:00) are past. In the second, the first rule is unflagged and its 5-day interval
        ' puts the flagged time at today+2 08:00.
        Reload(Tip("过", Yesterday, 1), Tip("农历过", lunarYesterday, 1, lunar:=True), Tip("未到", Tomorrow.ToString("yyyy/MM/dd") & " 09:30", 1),
               Tip("停", Yesterday, 1, "暂停"), Tip("自定义过", Today.AddDays(-3).ToString("yyyy/MM/dd") & "|1天 08:00 1 a|1天 08:00 1 b|", 7),
               Tip("自定义未到", Today.AddDays(-3).ToString("yyyy/MM/dd") & "|5天 08:00 0 a|1天 08:00 1 b|", 7), Tip("每天", "每天09:30", 2))
        Assert.That(Column(3), [Is].EqualTo({"过期", "过期", "有效", "暂停", "过期", "有效", "有效"}))
    End Sub

    ''' <summary>
    ''' Saving names every missing part of the reminder in one message, by type, and saves nothing.
    ''' </summary>
    <Test>
    Public Sub SavingReportsWhatIsMissing()
        Dim messages As New List(Of String)
        With EditForm
            .DTDate.Value = Today.AddDays(-1)
            ' This first check has an empty name and note, a past date and no music, so all four
            ' complaints come in one message.
            messages.AddRange(Answer(Sub() Assert.That(CheckTips(), [Is].False)))
            .Txtname.Text = "名"
            .Txttipstext.Text = "注"
            ' Supplying a sound leaves only the type-specific complaint for each layout in the
            ' loop.
            .CBmusic.Items.Add("ring.wav")
            .CBmusic.SelectedIndex = 0
            For Each layout As Action In New Action() {AddressOf setLbltype3, AddressOf setLbltype4, AddressOf setLbltype6, AddressOf setLbltype7}
                layout()
                messages.AddRange(Answer(Sub() Assert.That(CheckTips(), [Is].False)))
            Next
            .TxtCircleMinute.Text = "15"
            ' A 15-minute cycle passes even though DTDate is still yesterday.
            setLbltype6()
            messages.AddRange(Answer(Sub() Assert.That(CheckTips(), [Is].True)))
        End With
        Assert.That(messages, [Is].EqualTo({"任务名称为空、任务备注为空、指定日期所设时间小于等于当前时间、未选择提醒音乐,还请检查！",
            "每周重复未选择具体周几,还请检查！", "每月重复未选择具体几号,还请检查！", "循环重复中天/时/分有为0,还请检查！", "自定义无自定义规则,还请检查！"}))
    End Sub
End Class
