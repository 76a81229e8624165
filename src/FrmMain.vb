' Runs the main window of the reminder tool: a borderless form that the user drags by its
' background, hides to the tray icon, and switches between the reminder list (Lvw) and a settings
' panel that share one area. A one-second Timer scans the shared tipsclass array and collects the
' indexes of reminders due in the current second into tipnum. It then opens a Frmtips pop-up for
' each and starts sound through Playmusic, while TimerMusic restarts the MCI track for looping
' reminders. Menu and list handlers edit reminders through Frmset and persist them with WriteINI.
' They rely on each list row's Index matching its tipsclass slot and its "tips" INI section
' number. Option Compare Text makes every = and InStr string test here case-insensitive.
Option Compare Text
Imports System.Drawing.Drawing2D
Imports System.Xml
Imports System.IO
Imports Microsoft.Win32
Imports System.Diagnostics
Imports calendar


Public Class Frmmain
    ''' <summary>
    ''' Drag state for the borderless form: set on a mouse press on the form surface, cleared on
    ''' release or when the pointer leaves, while OriginalLocation keeps the press point in client
    ''' coordinates so the same spot stays under the cursor while moving.
    ''' </summary>
    Dim blnDragging As Boolean = False
    Dim OriginalLocation As Point
    Dim MoveToPoint As Point


    ''' <summary>
    ''' Minimizing hides the window entirely, leaving only the tray icon; the icon's double-click
    ''' handler resets WindowState to Normal before showing it again.
    ''' </summary>
    Private Sub Frmmain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then

            Me.Hide()
        End If

    End Sub
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
        Me.Show()
        Me.Focus()

    End Sub
    Private Sub Frmmain_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown


        blnDragging = True


        OriginalLocation = New Point(e.X, e.Y)

    End Sub

    Private Sub Frmmain_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp


        blnDragging = False

    End Sub

    Private Sub Frmmain_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove


        If blnDragging Then
            ' The cursor position converted to screen coordinates, minus the press offset, gives
            ' the new top-left corner: pressing at (30, 10) and moving the cursor to screen (530,
            ' 210) places the form at (500, 200).
            MoveToPoint = Me.PointToScreen(New Point(e.X, e.Y))

            MoveToPoint.Offset(OriginalLocation.X * -1, OriginalLocation.Y * -1)

            Me.Location = MoveToPoint


        End If

    End Sub

    Private Sub Frmmain_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave


        blnDragging = False

    End Sub

    Private Sub Frmmain_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' An exception at any startup step skips the remaining steps; the Catch below shows it
        ' and still enables the Timer.
        Try
            ' Counts running processes with this executable's name; a count above one means
            ' another copy is already open.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                MessageBox.Show("程序已经打开，请勿重复运行！")
                Application.Exit()
                Exit Sub
            End If

            LblSoftName.BackColor = Color.Transparent
            PicLogo.BackColor = Color.Transparent
            PicClose.BackColor = Color.Transparent
            PicMin.BackColor = Color.Transparent
            Picmenu.BackColor = Color.Transparent
            Call readSettingInI()
            Call readini()

            ' The Timer is enabled here once readSettingInI and readini have both run, or by the
            ' Catch after a failure.
            Timer.Enabled = True
            ' Showing and immediately hiding FrmCalendar creates its window and controls up front;
            ' Timer_Tick and the pause handler read FrmCalendar.Cdr for lunar conversions.
            FrmCalendar.Show()
            FrmCalendar.Hide()


        Catch ex As Exception
            MsgBox(ex.Message)
            Timer.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Closing through the picture box exits the whole application, not just this window, after
    ''' delall and delFile(tmpfile) run; the tray exit item does the same.
    ''' </summary>
    Private Sub PicClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicClose.Click
        delall()
        delFile(tmpfile)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Hover feedback: the icon grows from 16 to 17 pixels under the pointer and MouseLeave
    ''' restores it; PicMin and Picmenu use the same pair.
    ''' </summary>
    Private Sub PicClose_MouseMove(sender As Object, e As MouseEventArgs) Handles PicClose.MouseMove
        PicClose.Width = 17
        PicClose.Height = 17
    End Sub

    Private Sub PicClose_MouseLeave(sender As Object, e As EventArgs) Handles PicClose.MouseLeave
        PicClose.Width = 16
        PicClose.Height = 16
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Hides rather than minimizes, so the Resize handler is not involved and the window returns
    ''' through the tray icon or its menu.
    ''' </summary>
    Private Sub PicMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicMin.Click
        Me.Hide()
    End Sub
    Private Sub TSMenuShowMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMenuShowMain.Click
        Me.Show()
        Me.Focus()
    End Sub

    Private Sub 退出ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        delall()
        delFile(tmpfile)
        Application.Exit()

    End Sub
    ''' <summary>
    ''' The designer does not turn on CheckOnClick for this item, so the handler flips Checked
    ''' itself and then acts on the new value.
    ''' </summary>
    Private Sub mnuAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoStart.Click
        'mnuAutoStart为ContextMenuStrip的自启动菜单
        mnuAutoStart.Checked = Not mnuAutoStart.Checked
        If mnuAutoStart.Checked Then
            Dim R1 As Microsoft.Win32.RegistryKey


            R1 = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

            ' The Run value is named after ProductName and points at ProductName.exe in the
            ' startup folder, so the path is correct only when the executable carries that name.
            R1.SetValue(Application.ProductName, Application.StartupPath + "\" + Application.ProductName + ".exe")
            R1.Close()


            WriteINI("Options", "Autostart", "1", Application.StartupPath + "\setting.ini")

        Else

            Dim R1 As Microsoft.Win32.RegistryKey


            R1 = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

            ' On Error Resume Next stays active for the rest of this handler, so deleting a value
            ' that does not exist, or any later error, is ignored.
            On Error Resume Next
            R1.DeleteValue(Application.ProductName)
            R1.Close()


            WriteINI("Options", "Autostart", "0", Application.StartupPath + "\setting.ini")


        End If

        ' Syncing the check box raises ChkAutoload_CheckedChanged when its value differs, which
        ' repeats the registry and INI write; that handler only sets mnuAutoStart.Checked, which
        ' raises no Click, so the two do not loop.
        ChkAutoload.Checked = mnuAutoStart.Checked


    End Sub
    Private Sub Picone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick


        ' tipnum collects the tipsclass indexes due in this second; a single -1 marks it empty,
        ' and each match either replaces that -1 or grows the array by one, e.g. matches at 2 and
        ' 5 give {-1}, then {2}, then {2, 5}.
        ReDim tipnum(0)
        tipnum(0) = -1
        ' From here any runtime error, such as a malformed tipstime, resumes at the next statement
        ' instead of ending the scan.
        On Error Resume Next

        ' A first entry carrying this marker name means there are no reminders, so nothing is
        ' scanned.
        If tipsclass(0).name = "$&NoOneTipsNow&$" Then

            Exit Sub
        End If

        For x As Integer = 0 To (tipsclass.Count - 1)

            ' Types 1 to 5 store times without seconds and append ":00" before comparing, so they
            ' match only in the tick whose clock reads second 00 of the target minute; entries
            ' marked 暂停 never match.
            Select Case tipsclass(x).tipstype
                Case 1

                    ' One-time lunar reminder: the text before the first space goes through
                    ' CtoGDay2 to a Gregorian date, and the text after it is the time. For a
                    ' 16-character value whose space InStr finds at 11, Substring(0, 10) is the
                    ' date and Substring(11, 5) the time.
                    If tipsclass(x).isLunarCalendar = True Then

                        ' The match is worked out first, so a tipstime that makes it throw leaves
                        ' lunarDue False instead of resuming inside the If below.
                        Dim lunarDue As Boolean = False
                        lunarDue = tipsclass(x).isvalid <> "暂停" And FrmCalendar.Cdr.CtoGDay2(tipsclass(x).tipstime.Substring(0, InStr(tipsclass(x).tipstime, " ") - 1)).ToString("yyyy/MM/dd") + " " + tipsclass(x).tipstime.Substring(InStr(tipsclass(x).tipstime, " "), tipsclass(x).tipstime.Length - InStr(tipsclass(x).tipstime, " ")) + ":00" = Now.ToString("yyyy/MM/dd HH:mm:ss")
                        If lunarDue Then

                            If tipnum(0) = -1 Then
                                tipnum(0) = x
                            Else
                                ReDim Preserve tipnum(tipnum.Count)
                                tipnum(tipnum.LongCount - 1) = x
                            End If
                        End If
                    Else


                        ' A Gregorian one-time reminder matches only when tipstime has the shape
                        ' yyyy/MM/dd HH:mm, so one string comparison checks date and time
                        ' together.
                        If tipsclass(x).isvalid <> "暂停" And tipsclass(x).tipstime + ":00" = Now.ToString("yyyy/MM/dd HH:mm:ss") Then


                            If tipnum(0) = -1 Then

                                tipnum(0) = x
                            Else
                                ReDim Preserve tipnum(tipnum.Count)
                                tipnum(tipnum.LongCount - 1) = x
                            End If
                        End If

                    End If
                Case 2
                    ' Daily: Mid(..., 3) drops the first two characters, and the rest must be the
                    ' HH:mm time; two leading characters followed by "08:30" give "08:30:00".
                    If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, 3) + ":00" = Now.ToString("HH:mm:ss") Then
                        If tipnum(0) = -1 Then

                            tipnum(0) = x
                        Else
                            ReDim Preserve tipnum(tipnum.Count)
                            tipnum(tipnum.LongCount - 1) = x
                        End If


                    End If
                Case 3

                    ' Weekly: today's name from weektochinese must appear anywhere in tipstime,
                    ' and the time is whatever follows the first space; without a space InStr
                    ' returns 0 and Mid takes the whole text.
                    If InStr(tipsclass(x).tipstime, weektochinese(Now.DayOfWeek)) Then

                        If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, InStr(tipsclass(x).tipstime, " ") + 1) + ":00" = Now.ToString("HH:mm:ss") Then
                            If tipnum(0) = -1 Then

                                tipnum(0) = x
                            Else
                                ReDim Preserve tipnum(tipnum.Count)
                                tipnum(tipnum.LongCount - 1) = x
                            End If


                        End If

                    End If

                Case 4


                    If tipsclass(x).isLunarCalendar = True Then
                        ' Lunar monthly: the text GetChineseDateTime returns for Now with argument
                        ' 6 must appear between two slashes in tipstime.
                        If InStr(tipsclass(x).tipstime, "/" + FrmCalendar.Cdr.GetChineseDateTime(Now, 6) + "/") Then


                            If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, InStr(tipsclass(x).tipstime, " ") + 1) + ":00" = Now.ToString("HH:mm:ss") Then
                                If tipnum(0) = -1 Then

                                    tipnum(0) = x
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.LongCount - 1) = x
                                End If


                            End If

                        End If
                    Else
                        ' Gregorian monthly: days are matched as unpadded numbers between slashes,
                        ' so on day 5 the pattern "/5/" matches "/5/" but not "/15/".
                        If InStr(tipsclass(x).tipstime, "/" & Now.Day & "/") Then


                            If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, InStr(tipsclass(x).tipstime, " ") + 1) + ":00" = Now.ToString("HH:mm:ss") Then
                                If tipnum(0) = -1 Then

                                    tipnum(0) = x
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.LongCount - 1) = x
                                End If


                            End If

                        End If
                    End If
                Case 5
                    If tipsclass(x).isLunarCalendar = True Then

                        ' Lunar yearly: tipstime must contain the text GetChineseDateTime gives
                        ' for argument 7, and the time is read from character 9 onward.
                        If InStr(tipsclass(x).tipstime, FrmCalendar.Cdr.GetChineseDateTime(Now, 7)) Then
                            ' These traces reach only attached debug listeners and play no part in
                            ' the match.
                            Debug.WriteLine(Mid(tipsclass(x).tipstime, 9) + ":00")
                            Debug.WriteLine(Now.ToString("HH:mm:ss"))
                            If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, 9) + ":00" = Now.ToString("HH:mm:ss") Then

                                If tipnum(0) = -1 Then

                                    tipnum(0) = x
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.LongCount - 1) = x
                                End If

                            End If

                        End If
                    Else


                        ' Gregorian yearly: today's MM/dd must appear, and the part after 年 must
                        ' equal the current "MM/dd HH:mm"; with no 年, InStr gives 0 and Mid
                        ' compares the whole text.
                        If InStr(tipsclass(x).tipstime, Now.ToString("MM/dd")) Then


                            If tipsclass(x).isvalid <> "暂停" And Mid(tipsclass(x).tipstime, InStr(tipsclass(x).tipstime, "年") + 1) + ":00" = Now.ToString("MM/dd HH:mm:ss") Then
                                If tipnum(0) = -1 Then

                                    tipnum(0) = x
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.LongCount - 1) = x
                                End If


                            End If

                        End If
                    End If
                Case 6
                    ' type6time is one shared value: while isGetType6Time is False the tick only
                    ' recomputes it from this reminder and tests no match. Each type-6 reminder
                    ' scanned in that state overwrites it, so the last one scanned wins.
                    If isGetType6Time = False Then
                        type6time = Trim(GetType6Time(tipsclass(x).tipstime))

                    Else

                        If tipsclass(x).isvalid <> "暂停" Then

                            If type6time.ToString("yyyy/MM/dd HH:mm:ss") = Now.ToString("yyyy/MM/dd HH:mm:ss") Then
                                ' After a match the flag returns to False so that a later tick
                                ' recomputes type6time; this comparison runs down to the second.
                                isGetType6Time = False

                                If tipnum(0) = -1 Then

                                    tipnum(0) = x
                                Else
                                    ReDim Preserve tipnum(tipnum.Count)
                                    tipnum(tipnum.Count - 1) = x
                                End If

                            End If

                        End If
                    End If
                ' Same scheme as type 6 using type7time and isGetType7Time, except that the pause
                ' test shares one condition with the time test.
                Case 7
                    If isGetType7Time = False Then
                        type7time = Trim(GetType7Time(tipsclass(x).tipstime))

                    Else

                        If tipsclass(x).isvalid <> "暂停" And type7time.ToString("yyyy/MM/dd HH:mm:ss") = Now.ToString("yyyy/MM/dd HH:mm:ss") Then
                            isGetType7Time = False

                            If tipnum(0) = -1 Then

                                tipnum(0) = x
                            Else
                                ReDim Preserve tipnum(tipnum.Count)
                                tipnum(tipnum.Count - 1) = x
                            End If

                        End If
                    End If
            End Select

        Next


        ' One new Frmtips opens per due reminder; frmtip is resized to the match count and its
        ' slots are reused, while pop-ups from earlier ticks stay on screen as separate forms.
        If tipnum(0) <> -1 Then
            ReDim Preserve frmtip(tipnum.Count - 1)

            For x As Integer = 0 To tipnum.Count - 1
                frmtip(x) = New Frmtips

                frmtip(x).Text = "提醒"
                frmtip(x).LblTiptime.Text = tipsclass(tipnum(x)).tipstime
                frmtip(x).TxtTip.Text = tipsclass(tipnum(x)).name
                frmtip(x).TxtTiptext.Text = tipsclass(tipnum(x)).tipstext
                frmtip(x).Show()

                ' Music type 3 skips sound; 1 also enables TimerMusic, which restarts the
                ' track whenever MCI reports it stopped.
                If tipsclass(tipnum(x)).tipsmusictype <> 3 Then
                    If tipsclass(tipnum(x)).tipsmusictype = 1 Then
                        TimerMusic.Enabled = True
                    End If
                    Playmusic(tipsclass(tipnum(x)).tipstempmusic)

                End If
            Next
        End If

    End Sub
    Private Sub Lvw_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lvw.MouseDoubleClick
        ' A left double-click goes through SetFrmsetSetting, the same call the 修改提醒 menu item
        ' makes.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call SetFrmsetSetting()
        End If
    End Sub
    Private Sub Lvw_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lvw.SelectedIndexChanged

    End Sub
    Private Sub 检查更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 检查更新ToolStripMenuItem.Click
        Dim CurVersion As String
        ' Dir returns an empty string when update.exe is absent; the OK answer only shows a
        ' message, and either answer continues to the network check below.
        If Dir(Application.StartupPath + "\update.exe") = "" Then
            If MsgBox("未找到在线升级程序，是否下载？", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                MsgBox("ok")
            End If
        Else
            CurVersion = Getcurversion(Application.StartupPath + "\update.exe")
            ' A result of Nothing means no version could be read, and the check ends.
            If Not CurVersion = Nothing Then
                MsgBox(CurVersion)
            Else
                MsgBox("未检测到在线升级程序版本！")
                Exit Sub
            End If


        End If
        Dim myHttpRequest As Net.HttpWebRequest
        '-用于请求的地址
        myHttpRequest = Net.HttpWebRequest.Create("http://www.reminder.example/UpdateVer.xml")
        Try
            Dim myStreamReader As IO.StreamReader
            '-获取服务器返回流
            myStreamReader = New IO.StreamReader(myHttpRequest.GetResponse.GetResponseStream)
            Using myStreamReader
            '-读取流的所有字符

            Dim sourceCode As String
            sourceCode = myStreamReader.ReadToEnd
            '-释放流资源
            myStreamReader.Close()
            ' The reply must be a bare number: CDbl throws on anything else, which lands in the
            ' Catch with the same message as a failed request. Values above 1001 report a newer
            ' version.
            If CDbl(sourceCode) > 1001 Then

                MsgBox("有新版本")
            Else
                MsgBox("已是最新！")
            End If
            End Using

        Catch ex As Exception
            MsgBox("无法打开网络，请稍后再试！")

        End Try
    End Sub


    Private Sub Frmmain_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keeps an open Frmset docked to the main window's right edge while it moves: when
        ' OsVersion.VersionString contains "6.1" it sits at the edge, otherwise 7 pixels further
        ' left.
        If Frmset.Visible = True Then
            If InStr(OsVersion.VersionString, "6.1") <> 0 Then
                Frmset.Top = Me.Top + 15
                Frmset.Left = Me.Left + Me.Width
            Else
                Frmset.Top = Me.Top + 15
                Frmset.Left = Me.Left + Me.Width - 7
            End If
        End If
    End Sub
    Private Sub Lvw_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lvw.RegionChanged

    End Sub
    Private Sub CMSLvw_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMSLvw.Opening

    End Sub
    Private Sub Lvw_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lvw.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Lvw.SelectedItems.Count >= 1 Then
                If Lvw.SelectedItems.Count = 1 Then
                    ' SubItems(3) is the 执行 column holding the status text. With exactly one row
                    ' selected the pause item reads 开启提醒 for a paused row, and a multi-selection
                    ' always shows 暂停提醒.
                    Dim state As String = Lvw.SelectedItems(0).SubItems(3).Text
                    If state = "暂停" Then
                        TSMpause.Text = "开启提醒"
                    Else
                        TSMpause.Text = "暂停提醒"
                    End If
                Else

                    TSMpause.Text = "暂停提醒"
                End If


            End If

            CMSLvw.Show()

        End If
    End Sub
    ''' <summary>
    ''' Bound to TSMdel. Rows are removed from the last selected to the first so the remaining
    ''' SelectedItems indexes stay valid during the loop; only after every removal do WriteINI(),
    ''' readSettingInI and readini run, and then Frmset is hidden.
    ''' </summary>
    Private Sub TSMdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMdel.Click
        Dim index As Integer
        If Lvw.SelectedItems.Count > 0 Then
            For index = Lvw.SelectedItems.Count - 1 To 0 Step -1
                Lvw.SelectedItems(index).Remove()
            Next
            WriteINI()
            readSettingInI()
            readini()
            Frmset.Visible = False
        Else
            MsgBox("未选择需要删除的提醒！")

        End If
    End Sub
 
    ''' <summary>
    ''' Bound to TSMnew: closes any open Frmset, prepares it with setLbltype1 and sets isnew before
    ''' showing it again.
    ''' </summary>
    Private Sub TSMnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMnew.Click

        Frmset.Close()
        setLbltype1()

        isnew = True
        Frmset.Show()


    End Sub
    ''' <summary>
    ''' Bound to TSMchange; editing needs at least one selected row.
    ''' </summary>
    Private Sub TSMchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMchange.Click

        If Lvw.SelectedItems.Count > 0 Then
            SetFrmsetSetting()
        Else
            MsgBox("未选择需要修改的提醒！")
        End If
    End Sub
    ''' <summary>
    ''' Bound to TSMpause, and acts on the first selected row only. That row's Index is also its
    ''' tipsclass slot and, plus one, its INI section number, so row 0 is written under "tips1".
    ''' </summary>
    Private Sub TSMpause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMpause.Click
        If Lvw.SelectedItems.Count > 0 Then

            If Not Lvw.SelectedItems(0).SubItems(3).Text = "暂停" Then
                tipsclass(Lvw.SelectedItems(0).Index).isvalid = "暂停"
                Lvw.SelectedItems(0).SubItems(3).Text = tipsclass(Lvw.SelectedItems(0).Index).isvalid
                WriteINI("tips" & (Lvw.SelectedItems(0).Index + 1), "isvalid", tipsclass(Lvw.SelectedItems(0).Index).isvalid, path)
            Else

                ' Resuming first marks the reminder 有效 and then rechecks types 1 and 7. A one-time
                ' reminder whose time is not after Now, or a type-7 one for which Type7isExpired
                ' returns True, is stored as 过期 instead.
                tipsclass(Lvw.SelectedItems(0).Index).isvalid = "有效"
                If tipsclass(Lvw.SelectedItems(0).Index).tipstype = 1 Then
                    If tipsclass(Lvw.SelectedItems(0).Index).isLunarCalendar = True Then
                        If Not tipsclass(Lvw.SelectedItems(0).Index).isvalid = "暂停" Then
                            ' The lunar time is rebuilt as in Timer_Tick: the Gregorian date from
                            ' CtoGDay2, then the text after the first space, then ":00".
                            If FrmCalendar.Cdr.CtoGDay2(tipsclass(Lvw.SelectedItems(0).Index).tipstime.Substring(0, InStr(tipsclass(Lvw.SelectedItems(0).Index).tipstime, " ") - 1)) + " " + tipsclass(Lvw.SelectedItems(0).Index).tipstime.Substring(InStr(tipsclass(Lvw.SelectedItems(0).Index).tipstime, " "), tipsclass(Lvw.SelectedItems(0).Index).tipstime.Length - InStr(tipsclass(Lvw.SelectedItems(0).Index).tipstime, " ")) + ":00" > Now Then

                            Else
                                tipsclass(Lvw.SelectedItems(0).Index).isvalid = "过期"
                            End If

                        Else
                            tipsclass(Lvw.SelectedItems(0).Index).isvalid = "有效"

                        End If

                    Else
                        If Not tipsclass(Lvw.SelectedItems(0).Index).isvalid = "暂停" Then
                            If CDate(tipsclass(Lvw.SelectedItems(0).Index).tipstime) > Now Then

                            Else
                                tipsclass(Lvw.SelectedItems(0).Index).isvalid = "过期"
                            End If

                        Else
                            tipsclass(Lvw.SelectedItems(0).Index).isvalid = "有效"

                        End If
                    End If
                End If

                If tipsclass(Lvw.SelectedItems(0).Index).tipstype = 7 Then


                    If Not tipsclass(Lvw.SelectedItems(0).Index).isvalid = "暂停" Then

                        If Type7isExpired(tipsclass(Lvw.SelectedItems(0).Index).tipstime) Then
                            tipsclass(Lvw.SelectedItems(0).Index).isvalid = "过期"
                        End If
                    Else


                        tipsclass(Lvw.SelectedItems(0).Index).isvalid = "有效"


                    End If
                End If
                ' Column and INI receive the final status, so a one-time reminder whose time
                ' passed while paused comes back as 过期.
                Lvw.SelectedItems(0).SubItems(3).Text = tipsclass(Lvw.SelectedItems(0).Index).isvalid
                WriteINI("tips" & (Lvw.SelectedItems(0).Index + 1), "isvalid", tipsclass(Lvw.SelectedItems(0).Index).isvalid, path)

            End If

        Else
            MsgBox("未选择需要暂停的提醒！")
        End If

    End Sub
    Private Sub Btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnabout.Click
        Frmabout.Show()
    End Sub
    ''' <summary>
    ''' Lvw and PnlSetting occupy the same 408x298 area at (70, 40), so this button and BtnSetting
    ''' each show one and hide the other.
    ''' </summary>
    Private Sub Btntips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntips.Click
        Lvw.Visible = True

        PnlSetting.Visible = False
    End Sub
    Private Sub PicMin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicMin.MouseMove
        PicMin.Width = 17
        PicMin.Height = 17
    End Sub
    Private Sub PicMin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMin.MouseLeave
        PicMin.Width = 16
        PicMin.Height = 16

    End Sub
   
    Private Sub Lvw_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles Lvw.DrawColumnHeader
    End Sub
    Private Sub Lvw_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles Lvw.DrawItem

    End Sub
    Private Sub Lvw_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles Lvw.DrawSubItem

    End Sub
    Private Sub 访问官网ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 访问官网ToolStripMenuItem.Click
        ShellOpen("http://www.reminder.example")
    End Sub
    Private Sub 关于软件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于软件ToolStripMenuItem.Click
        Frmabout.Show()
    End Sub
    ''' <summary>
    ''' Opened from the title bar, the menu hides the show-window item (index 2) because the window
    ''' is already visible, and shows the 新建 item (index 0); a right-click on the tray icon makes
    ''' index 2 visible again.
    ''' </summary>
    Private Sub Picmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picmenu.Click
        CMS.Items(0).Visible = True
        CMS.Items(2).Visible = False
        CMS.Show(Cursor.Position)
    End Sub
    Private Sub Picmenu_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Picmenu.MouseMove
        Picmenu.Width = 17
        Picmenu.Height = 17
    End Sub
    Private Sub Picmenu_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Picmenu.MouseLeave
        Picmenu.Width = 16
        Picmenu.Height = 16

    End Sub

    Private Sub BtnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetting.Click
        PnlSetting.Visible = True

        Lvw.Visible = False

    End Sub
    ''' <summary>
    ''' Reuses the settings button handler, so it only switches to the panel and does not show a
    ''' hidden window.
    ''' </summary>
    Private Sub 设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设置ToolStripMenuItem.Click
        BtnSetting_Click(sender, e)

    End Sub
    Private Sub CbTipStartPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbTipStartPosition.SelectedIndexChanged

        ' Saves the chosen position as a 1-based number, e.g. 右下 at index 4 is stored as "5"; when
        ' setting.ini does not exist yet, "1" is written whatever was chosen.
        Dim path As String = System.Windows.Forms.Application.StartupPath & "\setting.ini"
        Dim fi As New FileInfo(path)

        If fi.Exists Then
            WriteINI("Options", "TipStartPosition", CStr(CbTipStartPosition.SelectedIndex + 1), path)

        Else
            WriteINI("Options", "TipStartPosition", "1", path)

        End If


    End Sub
    Private Sub CbTipStartPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbTipStartPosition.KeyPress
        ' Swallowing every key limits the combo box to list selection, so no text can be typed
        ' into it.
        e.Handled = True

    End Sub
    ''' <summary>
    ''' Tray 新建 &gt; 提醒 path: unlike TSMnew it shows the main window first and does not close Frmset
    ''' beforehand.
    ''' </summary>
    Private Sub 提醒ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 提醒ToolStripMenuItem.Click

        setLbltype1()
        isnew = True
        Me.Show()
        Frmset.Show()
    End Sub
    ''' <summary>
    ''' Mirror of the tray autostart handler, writing the same Run value and Autostart key; its last
    ''' line syncs the menu item without raising Click.
    ''' </summary>
    Private Sub ChkAutoload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoload.CheckedChanged
        If ChkAutoload.Checked = True Then

            Dim R1 As Microsoft.Win32.RegistryKey


            R1 = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

            R1.SetValue(Application.ProductName, Application.StartupPath + "\" + Application.ProductName + ".exe")
            R1.Close()


            WriteINI("Options", "Autostart", "1", Application.StartupPath + "\setting.ini")

        Else

            Dim R1 As Microsoft.Win32.RegistryKey

            R1 = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

            On Error Resume Next
            R1.DeleteValue(Application.ProductName)
            R1.Close()

            WriteINI("Options", "Autostart", "0", Application.StartupPath + "\setting.ini")

        End If
        mnuAutoStart.Checked = ChkAutoload.Checked
    End Sub

    ''' <summary>
    ''' Stored as oldtips 1 or 0 in setting.ini; the designer starts this check box hidden.
    ''' </summary>
    Private Sub Chkoldtips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkoldtips.CheckedChanged

        If Chkoldtips.Checked = True Then

            WriteINI("Options", "oldtips", "1", Application.StartupPath + "\setting.ini")
        Else
            WriteINI("Options", "oldtips", "0", Application.StartupPath + "\setting.ini")

        End If
    End Sub

    Private Sub TimerMusic_Tick(sender As Object, e As EventArgs) Handles TimerMusic.Tick


        ' A 256-character buffer of nulls receives the status reply from mciSendString, with
        ' Len(s) passing its size.
        Dim s As String = StrDup(256, Chr(0))

        Call mciSendString("status mp3 mode", s, Len(s), IntPtr.Zero)

        ' When the device aliased mp3 reports stopped, the track named by CmusicName is closed,
        ' reopened under the same alias and played again, so playback loops while TimerMusic runs.
        If InStr(s, "stopped", vbTextCompare) Then

            Call mciSendString("close mp3", Nothing, 0, IntPtr.Zero)

            Call mciSendString("open " & CmusicName & " alias mp3", Nothing, 0, IntPtr.Zero)

            Call mciSendString("Play mp3", Nothing, 0, IntPtr.Zero)

        End If
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click

    End Sub

    Private Sub 备份提醒ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 备份提醒ToolStripMenuItem.Click

        ' Backup copies remind.eit from the startup folder to the chosen path, overwriting any
        ' existing file; success is reported only if the destination exists afterwards.
        SFD.Filter = "eit|*.eit"
        SFD.FileName = ""
        If Not SFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            File.Copy(path, SFD.FileName, True)
            If File.Exists(SFD.FileName) Then
                MsgBox("备份成功")
            End If
        End If

    End Sub

    Private Sub 导入提醒ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 导入提醒ToolStripMenuItem.Click

        ' FD is the same dialog whose designer filter lists mp3 and wav files; this sets its
        ' filter to eit and leaves it that way for later uses, and the chosen file goes to
        ' Loadtips.
        FD.Filter = "eit|*.eit"

        If Not FD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            If Not FD.FileName = "" Then
                Loadtips(FD.FileName)
            End If

        End If


    End Sub

    Private Sub 免打扰模式ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 免打扰模式ToolStripMenuItem.Click

        ' Do-not-disturb stops the reminder Timer entirely, so nothing opens while it is on, and
        ' times that pass meanwhile are never caught up because Timer_Tick matches only the
        ' current second; TimerNodisturb blinks the label instead.
        免打扰模式ToolStripMenuItem.Checked = Not 免打扰模式ToolStripMenuItem.Checked
        Timer.Enabled = Not 免打扰模式ToolStripMenuItem.Checked
        TimerNodisturb.Enabled = 免打扰模式ToolStripMenuItem.Checked
        If 免打扰模式ToolStripMenuItem.Checked = False Then
            LblSoftName.Text = "Easyintimer(轻松记)"

        Else
            LblSoftName.Text = "Easyintimer(轻松记)(免打扰模式中)"
        End If

    End Sub

    Private Sub TimerNodisturb_Tick(sender As Object, e As EventArgs) Handles TimerNodisturb.Tick
        ' Each 1200 ms tick swaps the label between the two texts below, written with full-width
        ' parentheses; any other text, such as the half-width one set when the mode starts, makes
        ' the next tick show the do-not-disturb text.
        If LblSoftName.Text = "Easyintimer（轻松记）(免打扰模式中）" Then
            LblSoftName.Text = "Easyintimer（轻松记）"

        Else

            LblSoftName.Text = "Easyintimer（轻松记）(免打扰模式中）"
        End If

    End Sub

    Private Sub CMS_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
    End Sub

    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' A right-click on the tray icon restores the show-window item that Picmenu_Click hides.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CMS.Items(2).Visible = True

        End If

    End Sub

    Private Sub Lvw_EnabledChanged(sender As Object, e As EventArgs) Handles Lvw.EnabledChanged

    End Sub

    Private Sub 帮助ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 帮助ToolStripMenuItem.Click
        Try
            ' Opens help.chm from the startup folder through the shell; a missing file or a
            ' missing viewer lands in the Catch.
            ShellOpen(Application.StartupPath + "\help.chm")
        Catch ex As Exception
            MsgBox("找不到帮助文件!")
        End Try

    End Sub

    Private Sub PnlSetting_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlSetting.Paint

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
