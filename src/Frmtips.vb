' Pop-up that Frmmain's Timer opens for a due reminder, showing its time, name and note. It is
' placed by the TipStartPosition setting; closing it stops the reminder sound.
Public Class Frmtips

    ''' <summary>
    ''' Index 0 of the position list is the screen centre, then top left, bottom left, top right and
    ''' bottom right of the working area.
    ''' </summary>
    Private Sub Frmtips_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Select Case Frmmain.CbTipStartPosition.SelectedIndex
            Case 1 : Me.Location = area.Location
            Case 2 : Me.Location = New Point(area.Left, area.Bottom - Me.Height)
            Case 3 : Me.Location = New Point(area.Right - Me.Width, area.Top)
            Case 4 : Me.Location = New Point(area.Right - Me.Width, area.Bottom - Me.Height)
            Case Else : Me.Location = New Point(area.Left + (area.Width - Me.Width) \ 2, area.Top + (area.Height - Me.Height) \ 2)
        End Select
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub Frmtips_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Frmmain.TimerMusic.Enabled = False
        delall()
    End Sub
End Class
