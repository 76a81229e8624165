' The settings panel and the options menu: start with the computer, the pop-up's position, the
' website and the help file.
Public Class SettingsTests
    Private ReadOnly Settings As String = Application.StartupPath & "/setting.ini"

    <Test>
    Public Sub AutostartWritesAndRemovesTheRunValue()
        Dim run As String = "HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        MainWindow.mnuAutoStart.Checked = False
        MainWindow.mnuAutoStart.PerformClick()
        Assert.That(Registry.GetValue(run, Application.ProductName, Nothing), [Is].EqualTo(Application.StartupPath & "\" & Application.ProductName & ".exe"))
        Assert.That({GetINI("Options", "Autostart", "", Settings), MainWindow.ChkAutoload.Checked}, [Is].EqualTo({"1", True}))
        MainWindow.ChkAutoload.Checked = False
        Assert.That(Registry.GetValue(run, Application.ProductName, Nothing), [Is].Null)
        Assert.That({GetINI("Options", "Autostart", "", Settings), MainWindow.mnuAutoStart.Checked}, [Is].EqualTo({"0", False}))
    End Sub

    ''' <summary>
    ''' The position is stored one above the list index once setting.ini exists, read back at the
    ''' start, and places each pop-up; one the list lacks is reported and the Timer still starts.
    ''' </summary>
    <Test>
    Public Sub PopUpPositionIsStoredAndUsed()
        File.Delete(Settings)
        MainWindow.CbTipStartPosition.SelectedIndex = 3
        Assert.That(GetINI("Options", "TipStartPosition", "", Settings), [Is].EqualTo("1"))
        MainWindow.CbTipStartPosition.SelectedIndex = 4
        Assert.That(GetINI("Options", "TipStartPosition", "", Settings), [Is].EqualTo("5"))
        MainWindow.CbTipStartPosition.SelectedIndex = 0
        WriteINI("Options", "TipStartPosition", "5", Settings)
        readSettingInI()
        Using tip As New Frmtips
            tip.Show()
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Assert.That(tip.Location, [Is].EqualTo(New Point(area.Right - tip.Width, area.Bottom - tip.Height)))
        End Using
        WriteINI("Options", "TipStartPosition", "9", Settings)
        Assert.That(Answer(Sub() Raise("Frmmain_Load")), Has.Count.EqualTo(1))
        Assert.That(MainWindow.Timer.Enabled, [Is].True)
        MainWindow.Timer.Enabled = False
    End Sub

    ''' <summary>
    ''' The website and the help file go to the desktop's opener; a missing help file is reported.
    ''' </summary>
    <Test>
    Public Sub WebsiteAndHelpOpenThroughTheDesktop()
        Dim log As String = IO.Path.Combine(Environment.CurrentDirectory, "xdg-open.log")
        Dim help As String = Application.StartupPath & "/help.chm"
        File.Delete(log)
        File.Delete(help)
        MainWindow.访问官网ToolStripMenuItem.PerformClick()
        Assert.That(Answer(Sub() MainWindow.帮助ToolStripMenuItem.PerformClick()), [Is].EqualTo({"找不到帮助文件!"}))
        File.WriteAllText(help, "")
        Assert.That(Answer(Sub() MainWindow.帮助ToolStripMenuItem.PerformClick()), [Is].Empty)
        Assert.That(File.ReadAllLines(log), [Is].EqualTo({"http://www.reminder.example", help, help}))
    End Sub
End Class
