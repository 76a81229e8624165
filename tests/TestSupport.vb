' Shared by the tests: the main window started as the program starts it, reminder files written
' through the program's own AppendTips and loaded by readini, and answers to the modal windows
' that would otherwise wait for a person.
<SetUpFixture>
Public Class TestSetUp
    ''' <summary>
    ''' Starts from no reminders and no settings, with one sound file in the program folder. The
    ''' main window's own Timer is stopped; the tests run its Tick handler themselves.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub StartMainWindow()
        File.Delete(path)
        File.Delete(Application.StartupPath & "/setting.ini")
        File.WriteAllBytes(Application.StartupPath & "/ring.wav", New Byte(43) {})
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").Close()
        MainWindow.Show()
        MainWindow.Timer.Enabled = False
    End Sub
End Class

Module TestSupport
    Friend ReadOnly Property MainWindow As Frmmain
        Get
            Return My.MyProject.Forms.Frmmain
        End Get
    End Property

    Friend ReadOnly Property EditForm As Frmset
        Get
            Return My.MyProject.Forms.Frmset
        End Get
    End Property

    ''' <summary>
    ''' A reminder with the sound ring.wav, muted unless musictype says otherwise.
    ''' </summary>
    Friend Function Tip(name As String, time As String, type As Integer, Optional valid As String = "有效", Optional lunar As Boolean = False, Optional musictype As Integer = 3) As TipItem
        Return New TipItem With {.name = name, .tipstext = name & "备注", .tipstime = time, .tipstype = type, .isvalid = valid,
            .tipsmusic = "ring.wav", .tipsmusictype = musictype, .isLunarCalendar = lunar}
    End Function

    ''' <summary>
    ''' Replaces remind.eit with these reminders and loads it into the list.
    ''' </summary>
    Friend Sub Reload(ParamArray tips() As TipItem)
        File.Delete(path)
        For Each t As TipItem In tips
            AppendTips(t)
        Next
        readini()
    End Sub

    ''' <summary>
    ''' The texts of the list's rows in one column.
    ''' </summary>
    Friend Function Column(index As Integer) As String()
        Return MainWindow.Lvw.Items.Cast(Of ListViewItem).Select(Function(row) row.SubItems(index).Text).ToArray()
    End Function

    ''' <summary>
    ''' Raises a private event handler of the main window, such as Timer_Tick.
    ''' </summary>
    Friend Sub Raise(handler As String)
        GetType(Frmmain).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainWindow, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs act and answers each modal window it opens: a message box is closed and its text kept,
    ''' a file dialog is given fileName and accepted. Returns the message texts in order.
    ''' </summary>
    Friend Function Answer(act As Action, Optional dialog As FileDialog = Nothing, Optional fileName As String = Nothing) As List(Of String)
        Dim texts As New List(Of String), answered As New List(Of Form)
        Using ticker As New Timer With {.Interval = 50}
            AddHandler ticker.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal AndAlso Not answered.Contains(o)).ToList()
                        answered.Add(f)
                        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then
                            texts.Add(text.GetValue(f))
                            f.Close()
                        Else
                            CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = fileName
                            GetType(FileDialog).GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, New Object() {Nothing, EventArgs.Empty})
                        End If
                    Next
                End Sub
            ticker.Start()
            act()
        End Using
        Return texts
    End Function
End Module
