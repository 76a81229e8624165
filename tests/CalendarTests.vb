' The lunar conversions of Cdr that the lunar reminders, the edit form and the Timer rest on.
Public Class CalendarTests
    Private ReadOnly Cdr As calendar.ChineseCalendar = My.MyProject.Forms.FrmCalendar.Cdr

    <Test>
    Public Sub LunarDatesConvertBothWays()
        Assert.That({Cdr.GetChineseDateTime(#2/6/2027#, 1), Cdr.GetChineseDateTime(#2/6/2027#, 0), Cdr.GetChineseDateTime(#2/6/2027#, 7), Cdr.GetChineseDateTime(#2/6/2027#, 6)},
                    [Is].EqualTo({"2027年正月初一", "2027/01/01", "01/01", "1"}))
        Assert.That(Cdr.ChineseDayNumberorNormal("2027年正月初一", 0), [Is].EqualTo("2027/01/01"))
        Assert.That(Cdr.ChineseDayNumberorNormal("2027/12/30", 1), [Is].EqualTo("2027年腊月三十"))
        Assert.That(Cdr.CtoGDay2("2027/01/01"), [Is].EqualTo(#2/6/2027#))
    End Sub

    ''' <summary>
    ''' In a year with a leap month, the months after it keep their numbers, and 闰 picks the
    ''' repeated month.
    ''' </summary>
    <Test>
    Public Sub LeapMonthsCountAsTheMonthTheyRepeat()
        Assert.That(Cdr.GetChineseDateTime(#7/25/2025#, 1), [Is].EqualTo("2025年闰六月初一"))
        Assert.That(Cdr.GetChineseDateTime(#8/23/2025#, 0), [Is].EqualTo("2025/07/01"))
        Assert.That(Cdr.CtoGDay("2025年闰六月初一"), [Is].EqualTo(#7/25/2025#))
        Assert.That(Cdr.CtoGDay("2025年六月初一"), [Is].EqualTo(#6/25/2025#))
        Assert.That(Cdr.CtoGDay2("2025/07/01"), [Is].EqualTo(#8/23/2025#))
    End Sub
End Class
