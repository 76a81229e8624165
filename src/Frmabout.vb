' About box of the reminder tool: name and version.
Public Class Frmabout

    Private Sub Frmabout_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblAbout.Text = "Easyintimer(轻松记)" & vbCrLf & "版本 " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub
End Class
