' Shared state and routines of the reminder list: the tipsclass array loaded from remind.eit, the
' INI reading and writing behind it, the settings in setting.ini, the next due times of cyclic
' (type 6) and custom (type 7) reminders, and the MCI sound calls.
Module Mdlmain
    Public tipsclass() As TipItem
    Public tipnum() As Integer
    Public frmtip() As Frmtips
    Public isnew As Boolean = False
    Public tmpfile As String = ""
    Public CmusicName As String = ""
    Public type6time As Date, type7time As Date
    Public isGetType6Time As Boolean = False, isGetType7Time As Boolean = False

    Private Declare Ansi Function mciSendStringA Lib "winmm.dll" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' Sends an MCI command. Mono cannot copy the reply back into Nothing, so an empty string takes its place.
    ''' </summary>
    Public Function mciSendString(ByVal lpstrCommand As String, ByRef lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer
        If lpstrReturnString Is Nothing Then lpstrReturnString = ""
        Return mciSendStringA(lpstrCommand, lpstrReturnString, uReturnLength, hwndCallback)
    End Function

    Private Function ReadLines(ByVal file As String) As List(Of String)
        If IO.File.Exists(file) Then Return New List(Of String)(IO.File.ReadAllLines(file, Text.Encoding.UTF8))
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Reads key in [section] of an INI file; a missing file, section or key gives defaultValue.
    ''' </summary>
    Public Function GetINI(ByVal section As String, ByVal key As String, ByVal defaultValue As String, ByVal file As String) As String
        Dim insection As Boolean = False
        For Each line As String In ReadLines(file)
            If line.StartsWith("[") Then
                insection = (line.Trim() = "[" & section & "]")
            ElseIf insection AndAlso line.StartsWith(key & "=") Then
                Return line.Substring(key.Length + 1)
            End If
        Next
        Return defaultValue
    End Function

    ''' <summary>
    ''' Sets key in [section] of an INI file, adding the section or key when missing.
    ''' </summary>
    Public Sub WriteINI(ByVal section As String, ByVal key As String, ByVal value As String, ByVal file As String)
        Dim lines As List(Of String) = ReadLines(file)
        Dim i As Integer = lines.IndexOf("[" & section & "]")
        If i < 0 Then
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            i += 1
            Do While i < lines.Count AndAlso Not lines(i).StartsWith("[")
                If lines(i).StartsWith(key & "=") Then Exit Do
                i += 1
            Loop
            If i < lines.Count AndAlso lines(i).StartsWith(key & "=") Then lines(i) = key & "=" & value Else lines.Insert(i, key & "=" & value)
        End If
        IO.File.WriteAllLines(file, lines, Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Rewrites remind.eit from the rows left in Frmmain.Lvw, numbering the sections tips1, tips2...
    ''' in row order; each row's first column names its tipsclass slot.
    ''' </summary>
    Public Sub WriteINI()
        Dim lines As New List(Of String)
        For Each row As ListViewItem In Frmmain.Lvw.Items
            lines.AddRange(TipsLines(lines.Count \ 9 + 1, tipsclass(CInt(row.Text) - 1)))
        Next
        IO.File.WriteAllLines(path, lines, Text.Encoding.UTF8)
    End Sub

    Private Function TipsLines(ByVal number As Integer, ByVal tip As TipItem) As String()
        With tip
            Return New String() {"[tips" & number & "]", "name=" & .name, "tipstext=" & .tipstext, "tipstime=" & .tipstime,
                "tipstype=" & .tipstype, "isvalid=" & .isvalid, "tipsmusic=" & .tipsmusic, "tipsmusictype=" & .tipsmusictype,
                "isLunarCalendar=" & If(.isLunarCalendar, "1", "0")}
        End With
    End Function

    ''' <summary>
    ''' Reads the sections tips1, tips2... of a reminder file until the first one missing.
    ''' </summary>
    Public Function ReadTips(ByVal file As String) As List(Of TipItem)
        Dim tips As New List(Of TipItem)
        Do While GetINI("tips" & (tips.Count + 1), "tipstime", Nothing, file) IsNot Nothing
            Dim s As String = "tips" & (tips.Count + 1)
            Dim tip As New TipItem
            tip.tipssort = tips.Count
            tip.name = GetINI(s, "name", "", file)
            tip.tipstext = GetINI(s, "tipstext", "", file)
            tip.tipstime = GetINI(s, "tipstime", "", file)
            tip.tipstype = Val(GetINI(s, "tipstype", "1", file))
            tip.isvalid = GetINI(s, "isvalid", "有效", file)
            tip.tipsmusic = GetINI(s, "tipsmusic", "", file)
            tip.tipsmusictype = Val(GetINI(s, "tipsmusictype", "1", file))
            tip.isLunarCalendar = GetINI(s, "isLunarCalendar", "0", file) = "1"
            tip.tipstempmusic = If(IO.Path.IsPathRooted(tip.tipsmusic), tip.tipsmusic, Application.StartupPath & "\" & tip.tipsmusic)
            tips.Add(tip)
        Loop
        Return tips
    End Function

    ''' <summary>
    ''' Adds a reminder to the end of the file as the next tips section.
    ''' </summary>
    Public Sub AppendTips(ByVal tip As TipItem)
        Dim lines As List(Of String) = ReadLines(path)
        lines.AddRange(TipsLines(ReadTips(path).Count + 1, tip))
        IO.File.WriteAllLines(path, lines, Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Loads remind.eit into tipsclass and the list. Without reminders tipsclass holds one entry
    ''' named "$&amp;NoOneTipsNow&amp;$". A one-off or custom reminder with no time left shows 过期.
    ''' </summary>
    Public Sub readini()
        Dim tips As List(Of TipItem) = ReadTips(path)
        Frmmain.Lvw.Items.Clear()
        isGetType6Time = False
        isGetType7Time = False
        If tips.Count = 0 Then
            tipsclass = New TipItem() {New TipItem With {.name = "$&NoOneTipsNow&$"}}
            Exit Sub
        End If
        tipsclass = tips.ToArray()
        For i As Integer = 0 To tipsclass.Length - 1
            With tipsclass(i)
                Try
                    If .isvalid <> "暂停" Then
                        If .tipstype = 1 AndAlso If(.isLunarCalendar, CDate(FrmCalendar.Cdr.CtoGDay2(Split(.tipstime, " ")(0)).ToString("yyyy/MM/dd") & " " & Split(.tipstime, " ")(1)), CDate(.tipstime)) <= Now Then .isvalid = "过期"
                        If .tipstype = 7 AndAlso Type7isExpired(.tipstime) Then .isvalid = "过期"
                    End If
                Catch ex As Exception
                End Try
                Frmmain.Lvw.Items.Add(CStr(i + 1)).SubItems.AddRange(New String() { .name, .tipstime, .isvalid, .tipstext})
            End With
        Next
    End Sub

    ''' <summary>
    ''' Shows the Options of setting.ini on the main window.
    ''' </summary>
    Public Sub readSettingInI()
        Dim file As String = Application.StartupPath & "\setting.ini"
        With Frmmain
            .mnuAutoStart.Checked = GetINI("Options", "Autostart", "0", file) = "1"
            .ChkAutoload.Checked = .mnuAutoStart.Checked
            .CbTipStartPosition.SelectedIndex = Val(GetINI("Options", "TipStartPosition", "1", file)) - 1
            .Chkoldtips.Checked = GetINI("Options", "oldtips", "0", file) = "1"
        End With
    End Sub

    ''' <summary>
    ''' Imports the reminders of another .eit file after the present ones.
    ''' </summary>
    Public Sub Loadtips(ByVal file As String)
        For Each tip As TipItem In ReadTips(file)
            AppendTips(tip)
        Next
        readini()
    End Sub

    ''' <summary>
    ''' The weekday numeral that the weekly reminders store, with Sunday as 七.
    ''' </summary>
    Public Function weektochinese(ByVal day As DayOfWeek) As String
        Return "七一二三四五六".Substring(day, 1)
    End Function

    Private Function NowSecond() As Date
        Dim current As Date = Now
        Return current.AddTicks(-(current.Ticks Mod TimeSpan.TicksPerSecond))
    End Function

    ''' <summary>
    ''' Next due time, at or after now, of a cyclic reminder stored as "yyyy/MM/dd HH:mm D/H/M".
    ''' </summary>
    Public Function GetType6Time(ByVal tipstime As String) As String
        Dim due As Date = CDate(Mid(tipstime, 1, InStrRev(tipstime, " ") - 1))
        Dim part() As String = Split(Mid(tipstime, InStrRev(tipstime, " ") + 1), "/")
        Dim cycle As New TimeSpan(Val(part(0)), Val(part(1)), Val(part(2)), 0)
        Dim current As Date = NowSecond()
        If due < current Then due = due.AddTicks(Math.Ceiling((current - due).Ticks / cycle.Ticks) * cycle.Ticks)
        isGetType6Time = True
        Return due.ToString("yyyy/MM/dd HH:mm:ss")
    End Function

    ''' <summary>
    ''' Due times of a custom reminder stored as "yyyy/MM/dd|interval HH:mm flag note|...": the first
    ''' rule's time on the start date, then each time plus the interval of the rule before it. Only
    ''' rules flagged 1 remind.
    ''' </summary>
    Private Function Type7Times(ByVal tipstime As String) As List(Of Date)
        Dim times As New List(Of Date)
        Dim rules() As String = Split(tipstime, "|")
        Dim due As Date, interval As TimeSpan
        For i As Integer = 1 To rules.Length - 1
            Dim part() As String = Split(rules(i), " ")
            If part.Length < 3 Then Continue For
            due = If(i = 1, CDate(rules(0) & " " & part(1)), due + interval)
            If part(2) = "1" Then times.Add(due)
            interval = IntervalOf(part(0))
        Next
        Return times
    End Function

    ''' <summary>
    ''' An interval such as "1天2时30分"; each part may be left out.
    ''' </summary>
    Private Function IntervalOf(ByVal text As String) As TimeSpan
        Dim d As Integer, h As Integer, m As Integer, num As String = ""
        For Each c As Char In text
            Select Case c
                Case "天"c : d = Val(num) : num = ""
                Case "时"c : h = Val(num) : num = ""
                Case "分"c : m = Val(num) : num = ""
                Case Else : num &= c
            End Select
        Next
        Return New TimeSpan(d, h, m, 0)
    End Function

    ''' <summary>
    ''' Next due time, at or after now, of a custom reminder; far in the future when none is left.
    ''' </summary>
    Public Function GetType7Time(ByVal tipstime As String) As String
        Dim current As Date = NowSecond()
        Dim due As Date = Type7Times(tipstime).Where(Function(t) t >= current).DefaultIfEmpty(Date.MaxValue).Min()
        isGetType7Time = True
        Return due.ToString("yyyy/MM/dd HH:mm:ss")
    End Function

    ''' <summary>
    ''' True when a custom reminder has no due time left.
    ''' </summary>
    Public Function Type7isExpired(ByVal tipstime As String) As Boolean
        Return Not Type7Times(tipstime).Any(Function(t) t >= NowSecond())
    End Function

    ''' <summary>
    ''' Plays a sound file under the MCI alias mp3 from a copy at tmpfile, whose path has no spaces.
    ''' </summary>
    Public Sub Playmusic(ByVal musicfile As String)
        delall()
        delFile(tmpfile)
        tmpfile = IO.Path.Combine(IO.Path.GetTempPath(), "Easyintimer" & IO.Path.GetExtension(musicfile))
        IO.File.Copy(musicfile, tmpfile, True)
        CmusicName = tmpfile
        mciSendString("open " & CmusicName & " alias mp3", Nothing, 0, IntPtr.Zero)
        mciSendString("play mp3", Nothing, 0, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Opens a document or URL through the shell. Mono 6.8 gives up before it hands either to
    ''' xdg-open, so off Windows xdg-open is started here and, as Mono means to, waited for; a
    ''' failure throws as Process.Start does.
    ''' </summary>
    Public Sub ShellOpen(ByVal target As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Process.Start(target)
            Return
        End If
        Dim opener As Process = Process.Start("xdg-open", """" & target.Replace("\", "/") & """")
        opener.WaitForExit()
        If opener.ExitCode <> 0 Then Throw New ComponentModel.Win32Exception(2)
    End Sub

    ''' <summary>
    ''' Stops and closes every MCI device.
    ''' </summary>
    Public Sub delall()
        mciSendString("close all", Nothing, 0, IntPtr.Zero)
    End Sub

    Public Sub delFile(ByVal file As String)
        If file <> "" AndAlso IO.File.Exists(file) Then IO.File.Delete(file)
    End Sub

    ''' <summary>
    ''' The file version of a program, or Nothing when it has none.
    ''' </summary>
    Public Function Getcurversion(ByVal file As String) As String
        Try
            Return FileVersionInfo.GetVersionInfo(file).FileVersion
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Module
