' The main window's Timer: which reminders fall due in the current second, the pop-up and sound
' that follow, and the next due times of cyclic and custom reminders.
Public Class TimerTests
    Private ReadOnly Cdr As calendar.ChineseCalendar = My.MyProject.Forms.FrmCalendar.Cdr

    <TearDown>
    Public Sub ClosePopUps()
        For Each tip As Frmtips In If(frmtip, {})
            If tip IsNot Nothing Then tip.Close()
        Next
    End Sub

    ''' <summary>
    ''' Every type, lunar ones too, due at the coming minute matches in its first second and opens
    ''' a pop-up; a paused one, one for another weekday and a lunar one-off with no time do not.
    ''' </summary>
    <Test>
    Public Sub RemindersOfEveryTypeFallDueOnTheirMinute()
        Dim due As Date = Today.AddMinutes(Math.Ceiling((Now - Today).Add(TimeSpan.FromSeconds(3)).TotalMinutes))
        Dim hm As String = due.ToString("HH:mm")
        Reload(Tip("一次", due.ToString("yyyy/MM/dd HH:mm"), 1), Tip("农历一次", Cdr.GetChineseDateTime(due, 0) & " " & hm, 1, lunar:=True),
               Tip("每天", "每天" & hm, 2), Tip("每周", "每周" & weektochinese(due.DayOfWeek) & "/ " & hm, 3),
               Tip("每月", "每月/" & due.Day & "/ " & hm, 4), Tip("农历每月", "每月/" & Cdr.GetChineseDateTime(due, 6) & "/ " & hm, 4, lunar:=True),
               Tip("每年", "每年" & due.ToString("MM/dd") & " " & hm, 5), Tip("农历每年", "每年" & Cdr.GetChineseDateTime(due, 7) & " " & hm, 5, lunar:=True),
               Tip("循环", due.AddDays(-2).ToString("yyyy/MM/dd HH:mm") & " 1/0/0", 6), Tip("自定义", due.ToString("yyyy/MM/dd") & "|1天 " & hm & " 1 x|", 7),
               Tip("暂停", "每天" & hm, 2, "暂停"), Tip("别的周几", "每周" & weektochinese(due.AddDays(1).DayOfWeek) & "/ " & hm, 3),
               Tip("农历无时间", Cdr.GetChineseDateTime(due, 0), 1, lunar:=True))
        Raise("Timer_Tick")
        Assert.That(tipnum, [Is].EqualTo({-1}))
        Do While Now < due
            Threading.Thread.Sleep(10)
        Loop
        Raise("Timer_Tick")
        Assert.That(tipnum, [Is].EqualTo({0, 1, 2, 3, 4, 5, 6, 7, 8, 9}))
        Assert.That(frmtip.Select(Function(f) f.TxtTip.Text), [Is].EqualTo({"一次", "农历一次", "每天", "每周", "每月", "农历每月", "每年", "农历每年", "循环", "自定义"}))
    End Sub

    ''' <summary>
    ''' A due reminder that plays continuously opens its sound through MCI, starts it again when it
    ''' stops, and closing the pop-up closes every MCI device.
    ''' </summary>
    <Test>
    Public Sub DueSoundLoopsUntilThePopUpCloses()
        Dim log As String = IO.Path.Combine(Environment.CurrentDirectory, "winmm.log")
        Reload(Tip("循环", Today.ToString("yyyy/MM/dd HH:mm") & " 0/0/1", 6, musictype:=1))
        type6time = Today.AddSeconds(Math.Floor((Now - Today).TotalSeconds) + 1)
        isGetType6Time = True
        File.Delete(log)
        Do While Now < type6time
            Threading.Thread.Sleep(10)
        Loop
        Raise("Timer_Tick")
        Assert.That(tipnum, [Is].EqualTo({0}))
        Assert.That(MainWindow.TimerMusic.Enabled, [Is].True)
        Environment.SetEnvironmentVariable("MCI_PLAY_SECONDS", "0")
        Raise("TimerMusic_Tick")
        Environment.SetEnvironmentVariable("MCI_PLAY_SECONDS", Nothing)
        frmtip(0).Close()
        Dim tmp As String = IO.Path.Combine(IO.Path.GetTempPath(), "Easyintimer.wav")
        Assert.That(File.ReadAllLines(log), [Is].EqualTo({"close all", "open " & tmp & " alias mp3", "play mp3", "status mp3 mode", "close mp3",
                                                        "open " & tmp & " alias mp3", "Play mp3", "close all"}))
        Assert.That(MainWindow.TimerMusic.Enabled, [Is].False)
    End Sub

    ''' <summary>
    ''' A cyclic reminder's next time is its start plus whole cycles, the first at or after now.
    ''' </summary>
    <Test>
    Public Sub CyclicRemindersComeBackEveryCycle()
        Dim nextTime As Date = Today.AddMinutes(Math.Floor((Now - Today).TotalMinutes) + 20)
        Dim start As Date = nextTime - TimeSpan.FromTicks(3 * New TimeSpan(1, 2, 30, 0).Ticks)
        Assert.That(GetType6Time(start.ToString("yyyy/MM/dd HH:mm") & " 1/2/30"), [Is].EqualTo(nextTime.ToString("yyyy/MM/dd HH:mm:ss")))
        Dim later As Date = Today.AddDays(2).AddHours(8)
        Assert.That(GetType6Time(later.ToString("yyyy/MM/dd HH:mm") & " 0/0/5"), [Is].EqualTo(later.ToString("yyyy/MM/dd HH:mm:ss")))
    End Sub

    ''' <summary>
    ''' A custom reminder's times run from its start date through each rule's interval; only rules
    ''' flagged 1 remind, and with none left it is past.
    ''' </summary>
    <Test>
    Public Sub CustomRemindersFollowTheirRules()
        Dim start As String = Today.AddDays(-1).ToString("yyyy/MM/dd")
        Dim rules As String = start & "|2天2时 08:00 1 a|30分 00:00 0 b|1天 00:00 1 c|"
        Assert.That(GetType7Time(rules), [Is].EqualTo(Today.AddDays(1).AddHours(10.5).ToString("yyyy/MM/dd HH:mm:ss")))
        Assert.That(Type7isExpired(rules), [Is].False)
        Assert.That(GetType7Time(start & "|1天 08:00 1 a|"), [Is].EqualTo(Date.MaxValue.ToString("yyyy/MM/dd HH:mm:ss")))
        Assert.That(Type7isExpired(start & "|1天 08:00 1 a|"), [Is].True)
    End Sub
End Class
