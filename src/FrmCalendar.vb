' Calendar window of the reminder tool. It is created hidden at start so that Cdr, its lunar
' date converter, is ready for the reminder checks.
Public Class FrmCalendar

    Public Cdr As New calendar.ChineseCalendar
End Class

Namespace Global.calendar
    ''' <summary>
    ''' Converts between Gregorian dates and Chinese lunar dates, written either as numbers
    ''' "yyyy/MM/dd" (a leap month counts as the month it repeats) or as text like "2027年闰五月初八".
    ''' </summary>
    Public Class ChineseCalendar
        Private ReadOnly cal As New Globalization.ChineseLunisolarCalendar
        Private Shared ReadOnly MonthNames() As String = Split("正 二 三 四 五 六 七 八 九 十 冬 腊")
        Private Shared ReadOnly DayNames() As String = Split("初一 初二 初三 初四 初五 初六 初七 初八 初九 初十 十一 十二 十三 十四 十五 十六 十七 十八 十九 二十 廿一 廿二 廿三 廿四 廿五 廿六 廿七 廿八 廿九 三十")

        ''' <summary>
        ''' Mode 0 turns the text into "yyyy/MM/dd" numbers; mode 1 turns numbers into the text.
        ''' </summary>
        Public Function ChineseDayNumberorNormal(ByVal day As String, ByVal mode As Integer) As String
            If mode = 0 Then
                Dim monthText As String = Mid(day, InStr(day, "年") + 1, InStr(day, "月") - InStr(day, "年") - 1).Replace("闰", "")
                Return Split(day, "年")(0) & "/" & (Array.IndexOf(MonthNames, monthText) + 1).ToString("00") & "/" & (Array.IndexOf(DayNames, Mid(day, InStr(day, "月") + 1)) + 1).ToString("00")
            End If
            Dim part() As String = Split(day, "/")
            Return part(0) & "年" & MonthNames(CInt(part(1)) - 1) & "月" & DayNames(CInt(part(2)) - 1)
        End Function

        ''' <summary>
        ''' The Gregorian date of a lunar date in text.
        ''' </summary>
        Public Function CtoGDay(ByVal day As String) As Date
            Return ToGregorian(ChineseDayNumberorNormal(day, 0), InStr(day, "闰") > 0)
        End Function

        ''' <summary>
        ''' The Gregorian date of a lunar date in "yyyy/MM/dd" numbers.
        ''' </summary>
        Public Function CtoGDay2(ByVal day As String) As Date
            Return ToGregorian(day, False)
        End Function

        Private Function ToGregorian(ByVal day As String, ByVal isLeap As Boolean) As Date
            Dim part() As String = Split(day, "/")
            Dim year As Integer = CInt(part(0)), month As Integer = CInt(part(1))
            Dim leap As Integer = cal.GetLeapMonth(year)
            If leap > 0 AndAlso (month >= leap OrElse (isLeap AndAlso month + 1 = leap)) Then month += 1
            Return cal.ToDateTime(year, month, Math.Min(CInt(part(2)), cal.GetDaysInMonth(year, month)), 0, 0, 0, 0)
        End Function

        ''' <summary>
        ''' The lunar date of a day: mode 6 gives the day number unpadded, mode 7 "MM/dd", any other
        ''' mode "yyyy/MM/dd"; mode 1 gives the text with 闰 before a leap month.
        ''' </summary>
        Public Function GetChineseDateTime(ByVal day As Date, ByVal mode As Integer) As String
            Dim year As Integer = cal.GetYear(day), month As Integer = cal.GetMonth(day), leap As Integer = cal.GetLeapMonth(year)
            Dim number As Integer = If(leap > 0 AndAlso month >= leap, month - 1, month)
            Dim dayOfMonth As Integer = cal.GetDayOfMonth(day)
            Select Case mode
                Case 6 : Return CStr(dayOfMonth)
                Case 7 : Return number.ToString("00") & "/" & dayOfMonth.ToString("00")
                Case 1 : Return year & "年" & If(month = leap, "闰", "") & MonthNames(number - 1) & "月" & DayNames(dayOfMonth - 1)
                Case Else : Return year & "/" & number.ToString("00") & "/" & dayOfMonth.ToString("00")
            End Select
        End Function
    End Class
End Namespace
