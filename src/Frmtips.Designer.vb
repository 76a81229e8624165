<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmtips
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTiptime = New System.Windows.Forms.Label()
        Me.TxtTip = New System.Windows.Forms.TextBox()
        Me.TxtTiptext = New System.Windows.Forms.TextBox()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTiptime
        '
        Me.LblTiptime.AutoSize = True
        Me.LblTiptime.Location = New System.Drawing.Point(12, 12)
        Me.LblTiptime.Name = "LblTiptime"
        Me.LblTiptime.Size = New System.Drawing.Size(0, 12)
        Me.LblTiptime.TabIndex = 0
        '
        'TxtTip
        '
        Me.TxtTip.Location = New System.Drawing.Point(12, 36)
        Me.TxtTip.Name = "TxtTip"
        Me.TxtTip.ReadOnly = True
        Me.TxtTip.Size = New System.Drawing.Size(276, 21)
        Me.TxtTip.TabIndex = 1
        '
        'TxtTiptext
        '
        Me.TxtTiptext.Location = New System.Drawing.Point(12, 64)
        Me.TxtTiptext.Multiline = True
        Me.TxtTiptext.Name = "TxtTiptext"
        Me.TxtTiptext.ReadOnly = True
        Me.TxtTiptext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtTiptext.Size = New System.Drawing.Size(276, 90)
        Me.TxtTiptext.TabIndex = 2
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(213, 162)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 23)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "知道了"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frmtips
        '
        Me.AcceptButton = Me.BtnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 195)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.TxtTiptext)
        Me.Controls.Add(Me.TxtTip)
        Me.Controls.Add(Me.LblTiptime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frmtips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "提醒"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTiptime As System.Windows.Forms.Label
    Friend WithEvents TxtTip As System.Windows.Forms.TextBox
    Friend WithEvents TxtTiptext As System.Windows.Forms.TextBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
