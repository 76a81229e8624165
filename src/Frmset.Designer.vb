<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmset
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
        Me.components = New System.ComponentModel.Container()
        Me.pnlset = New System.Windows.Forms.Panel()
        Me.Btncancle = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.Pnlmusictype = New System.Windows.Forms.Panel()
        Me.Lblmusictype = New System.Windows.Forms.Label()
        Me.Pnlmusic = New System.Windows.Forms.Panel()
        Me.BtnMusic = New System.Windows.Forms.Button()
        Me.CBmusic = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Pnldefine = New System.Windows.Forms.Panel()
        Me.BtnDefineDel = New System.Windows.Forms.Button()
        Me.BtnDefineChange = New System.Windows.Forms.Button()
        Me.BtnDefineAdd = New System.Windows.Forms.Button()
        Me.TxtDefineNote = New System.Windows.Forms.TextBox()
        Me.ChkDefineTips = New System.Windows.Forms.CheckBox()
        Me.DTDefineTime = New System.Windows.Forms.DateTimePicker()
        Me.TxtDefineInterval = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LvwDefine = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Pnlcircle = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCircleMinute = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCircleHour = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCircleDay = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Pnlday = New System.Windows.Forms.Panel()
        Me.chkday31 = New System.Windows.Forms.CheckBox()
        Me.chkday30 = New System.Windows.Forms.CheckBox()
        Me.chkday29 = New System.Windows.Forms.CheckBox()
        Me.chkday28 = New System.Windows.Forms.CheckBox()
        Me.chkday27 = New System.Windows.Forms.CheckBox()
        Me.chkday26 = New System.Windows.Forms.CheckBox()
        Me.chkday25 = New System.Windows.Forms.CheckBox()
        Me.chkday24 = New System.Windows.Forms.CheckBox()
        Me.chkday23 = New System.Windows.Forms.CheckBox()
        Me.chkday22 = New System.Windows.Forms.CheckBox()
        Me.chkday21 = New System.Windows.Forms.CheckBox()
        Me.chkday20 = New System.Windows.Forms.CheckBox()
        Me.chkday19 = New System.Windows.Forms.CheckBox()
        Me.chkday18 = New System.Windows.Forms.CheckBox()
        Me.chkday17 = New System.Windows.Forms.CheckBox()
        Me.chkday16 = New System.Windows.Forms.CheckBox()
        Me.chkday15 = New System.Windows.Forms.CheckBox()
        Me.chkday14 = New System.Windows.Forms.CheckBox()
        Me.chkday13 = New System.Windows.Forms.CheckBox()
        Me.chkday12 = New System.Windows.Forms.CheckBox()
        Me.chkday11 = New System.Windows.Forms.CheckBox()
        Me.chkday10 = New System.Windows.Forms.CheckBox()
        Me.chkday9 = New System.Windows.Forms.CheckBox()
        Me.chkday8 = New System.Windows.Forms.CheckBox()
        Me.chkday7 = New System.Windows.Forms.CheckBox()
        Me.chkday6 = New System.Windows.Forms.CheckBox()
        Me.chkday5 = New System.Windows.Forms.CheckBox()
        Me.chkday4 = New System.Windows.Forms.CheckBox()
        Me.chkday3 = New System.Windows.Forms.CheckBox()
        Me.chkday2 = New System.Windows.Forms.CheckBox()
        Me.Chkday1 = New System.Windows.Forms.CheckBox()
        Me.Pnlweek = New System.Windows.Forms.Panel()
        Me.Chkweek7 = New System.Windows.Forms.CheckBox()
        Me.Chkweek6 = New System.Windows.Forms.CheckBox()
        Me.Chkweek5 = New System.Windows.Forms.CheckBox()
        Me.Chkweek4 = New System.Windows.Forms.CheckBox()
        Me.Chkweek3 = New System.Windows.Forms.CheckBox()
        Me.Chkweek2 = New System.Windows.Forms.CheckBox()
        Me.Chkweek1 = New System.Windows.Forms.CheckBox()
        Me.Pnltype = New System.Windows.Forms.Panel()
        Me.Lbltype7 = New System.Windows.Forms.Label()
        Me.Lbltype6 = New System.Windows.Forms.Label()
        Me.Lbltype5 = New System.Windows.Forms.Label()
        Me.Lbltype4 = New System.Windows.Forms.Label()
        Me.Lbltype3 = New System.Windows.Forms.Label()
        Me.Lbltype2 = New System.Windows.Forms.Label()
        Me.Lbltype1 = New System.Windows.Forms.Label()
        Me.CMSTipsType = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BtmWeekEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtmHoliday = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtmWorkDay = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pnlmain = New System.Windows.Forms.Panel()
        Me.ChkChineseDate = New System.Windows.Forms.CheckBox()
        Me.DTTime = New System.Windows.Forms.DateTimePicker()
        Me.CBChineseDay = New System.Windows.Forms.ComboBox()
        Me.DTDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnTipsType = New System.Windows.Forms.Button()
        Me.Lbltipstype = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txttipstext = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlset.SuspendLayout()
        Me.Pnlmusictype.SuspendLayout()
        Me.Pnlmusic.SuspendLayout()
        Me.Pnldefine.SuspendLayout()
        Me.Pnlcircle.SuspendLayout()
        Me.Pnlday.SuspendLayout()
        Me.Pnlweek.SuspendLayout()
        Me.Pnltype.SuspendLayout()
        Me.CMSTipsType.SuspendLayout()
        Me.Pnlmain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlset
        '
        Me.pnlset.Controls.Add(Me.Pnltype)
        Me.pnlset.Controls.Add(Me.Pnlmusictype)
        Me.pnlset.Controls.Add(Me.Pnlmain)
        Me.pnlset.Controls.Add(Me.Pnlweek)
        Me.pnlset.Controls.Add(Me.Pnlday)
        Me.pnlset.Controls.Add(Me.Pnlcircle)
        Me.pnlset.Controls.Add(Me.Pnldefine)
        Me.pnlset.Controls.Add(Me.Pnlmusic)
        Me.pnlset.Controls.Add(Me.Btnok)
        Me.pnlset.Controls.Add(Me.Btncancle)
        Me.pnlset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlset.Location = New System.Drawing.Point(0, 0)
        Me.pnlset.Size = New System.Drawing.Size(284, 214)
        Me.pnlset.Name = "pnlset"
        '
        'Btncancle
        '
        Me.Btncancle.Location = New System.Drawing.Point(233, 190)
        Me.Btncancle.Size = New System.Drawing.Size(45, 23)
        Me.Btncancle.Text = "取消"
        Me.Btncancle.Name = "Btncancle"
        '
        'Btnok
        '
        Me.Btnok.Location = New System.Drawing.Point(188, 190)
        Me.Btnok.Size = New System.Drawing.Size(45, 23)
        Me.Btnok.Text = "确定"
        Me.Btnok.Name = "Btnok"
        '
        'Pnlmusictype
        '
        Me.Pnlmusictype.Controls.Add(Me.Lblmusictype)
        Me.Pnlmusictype.Location = New System.Drawing.Point(200, 140)
        Me.Pnlmusictype.Size = New System.Drawing.Size(80, 25)
        Me.Pnlmusictype.Name = "Pnlmusictype"
        '
        'Lblmusictype
        '
        Me.Lblmusictype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblmusictype.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lblmusictype.Location = New System.Drawing.Point(0, 4)
        Me.Lblmusictype.Size = New System.Drawing.Size(78, 18)
        Me.Lblmusictype.Text = "连续播放"
        Me.Lblmusictype.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblmusictype.Name = "Lblmusictype"
        '
        'Pnlmusic
        '
        Me.Pnlmusic.Controls.Add(Me.Label10)
        Me.Pnlmusic.Controls.Add(Me.CBmusic)
        Me.Pnlmusic.Controls.Add(Me.BtnMusic)
        Me.Pnlmusic.Location = New System.Drawing.Point(0, 140)
        Me.Pnlmusic.Size = New System.Drawing.Size(284, 50)
        Me.Pnlmusic.Name = "Pnlmusic"
        '
        'BtnMusic
        '
        Me.BtnMusic.Location = New System.Drawing.Point(70, 26)
        Me.BtnMusic.Size = New System.Drawing.Size(75, 23)
        Me.BtnMusic.Text = "浏览铃声"
        Me.BtnMusic.Name = "BtnMusic"
        '
        'CBmusic
        '
        Me.CBmusic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBmusic.Location = New System.Drawing.Point(70, 3)
        Me.CBmusic.Size = New System.Drawing.Size(125, 20)
        Me.CBmusic.Name = "CBmusic"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 6)
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.Text = "提醒铃声"
        Me.Label10.Name = "Label10"
        '
        'Pnldefine
        '
        Me.Pnldefine.Controls.Add(Me.LvwDefine)
        Me.Pnldefine.Controls.Add(Me.Label9)
        Me.Pnldefine.Controls.Add(Me.TxtDefineInterval)
        Me.Pnldefine.Controls.Add(Me.DTDefineTime)
        Me.Pnldefine.Controls.Add(Me.ChkDefineTips)
        Me.Pnldefine.Controls.Add(Me.TxtDefineNote)
        Me.Pnldefine.Controls.Add(Me.BtnDefineAdd)
        Me.Pnldefine.Controls.Add(Me.BtnDefineChange)
        Me.Pnldefine.Controls.Add(Me.BtnDefineDel)
        Me.Pnldefine.Location = New System.Drawing.Point(3, 140)
        Me.Pnldefine.Size = New System.Drawing.Size(318, 166)
        Me.Pnldefine.Visible = False
        Me.Pnldefine.Name = "Pnldefine"
        '
        'BtnDefineDel
        '
        Me.BtnDefineDel.Location = New System.Drawing.Point(104, 140)
        Me.BtnDefineDel.Size = New System.Drawing.Size(50, 23)
        Me.BtnDefineDel.Text = "删除"
        Me.BtnDefineDel.Name = "BtnDefineDel"
        '
        'BtnDefineChange
        '
        Me.BtnDefineChange.Location = New System.Drawing.Point(52, 140)
        Me.BtnDefineChange.Size = New System.Drawing.Size(50, 23)
        Me.BtnDefineChange.Text = "修改"
        Me.BtnDefineChange.Name = "BtnDefineChange"
        '
        'BtnDefineAdd
        '
        Me.BtnDefineAdd.Location = New System.Drawing.Point(0, 140)
        Me.BtnDefineAdd.Size = New System.Drawing.Size(50, 23)
        Me.BtnDefineAdd.Text = "添加"
        Me.BtnDefineAdd.Name = "BtnDefineAdd"
        '
        'TxtDefineNote
        '
        Me.TxtDefineNote.Location = New System.Drawing.Point(210, 114)
        Me.TxtDefineNote.Size = New System.Drawing.Size(105, 21)
        Me.TxtDefineNote.Name = "TxtDefineNote"
        '
        'ChkDefineTips
        '
        Me.ChkDefineTips.Checked = True
        Me.ChkDefineTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDefineTips.Location = New System.Drawing.Point(158, 116)
        Me.ChkDefineTips.Size = New System.Drawing.Size(50, 16)
        Me.ChkDefineTips.Text = "提醒"
        Me.ChkDefineTips.Name = "ChkDefineTips"
        '
        'DTDefineTime
        '
        Me.DTDefineTime.CustomFormat = "HH:mm"
        Me.DTDefineTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTDefineTime.Location = New System.Drawing.Point(94, 114)
        Me.DTDefineTime.ShowUpDown = True
        Me.DTDefineTime.Size = New System.Drawing.Size(60, 21)
        Me.DTDefineTime.Name = "DTDefineTime"
        '
        'TxtDefineInterval
        '
        Me.TxtDefineInterval.Location = New System.Drawing.Point(30, 114)
        Me.TxtDefineInterval.Size = New System.Drawing.Size(60, 21)
        Me.TxtDefineInterval.Text = "1天"
        Me.TxtDefineInterval.Name = "TxtDefineInterval"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 117)
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.Text = "间隔"
        Me.Label9.Name = "Label9"
        '
        'LvwDefine
        '
        Me.LvwDefine.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LvwDefine.FullRowSelect = True
        Me.LvwDefine.HideSelection = False
        Me.LvwDefine.Location = New System.Drawing.Point(0, 0)
        Me.LvwDefine.Size = New System.Drawing.Size(318, 110)
        Me.LvwDefine.View = System.Windows.Forms.View.Details
        Me.LvwDefine.Name = "LvwDefine"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "备注"
        Me.ColumnHeader5.Width = 110
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "提醒"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "时间"
        Me.ColumnHeader3.Width = 52
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "间隔"
        Me.ColumnHeader2.Width = 70
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "序号"
        Me.ColumnHeader1.Width = 40
        '
        'Pnlcircle
        '
        Me.Pnlcircle.Controls.Add(Me.Label5)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleDay)
        Me.Pnlcircle.Controls.Add(Me.Label6)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleHour)
        Me.Pnlcircle.Controls.Add(Me.Label7)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleMinute)
        Me.Pnlcircle.Controls.Add(Me.Label8)
        Me.Pnlcircle.Location = New System.Drawing.Point(3, 140)
        Me.Pnlcircle.Size = New System.Drawing.Size(280, 24)
        Me.Pnlcircle.Visible = False
        Me.Pnlcircle.Name = "Pnlcircle"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(182, 5)
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.Text = "分"
        Me.Label8.Name = "Label8"
        '
        'TxtCircleMinute
        '
        Me.TxtCircleMinute.Location = New System.Drawing.Point(140, 2)
        Me.TxtCircleMinute.Size = New System.Drawing.Size(40, 21)
        Me.TxtCircleMinute.Text = "0"
        Me.TxtCircleMinute.Name = "TxtCircleMinute"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(122, 5)
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.Text = "时"
        Me.Label7.Name = "Label7"
        '
        'TxtCircleHour
        '
        Me.TxtCircleHour.Location = New System.Drawing.Point(80, 2)
        Me.TxtCircleHour.Size = New System.Drawing.Size(40, 21)
        Me.TxtCircleHour.Text = "0"
        Me.TxtCircleHour.Name = "TxtCircleHour"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(62, 5)
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.Text = "天"
        Me.Label6.Name = "Label6"
        '
        'TxtCircleDay
        '
        Me.TxtCircleDay.Location = New System.Drawing.Point(20, 2)
        Me.TxtCircleDay.Size = New System.Drawing.Size(40, 21)
        Me.TxtCircleDay.Text = "0"
        Me.TxtCircleDay.Name = "TxtCircleDay"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 5)
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.Text = "每"
        Me.Label5.Name = "Label5"
        '
        'Pnlday
        '
        Me.Pnlday.Controls.Add(Me.Chkday1)
        Me.Pnlday.Controls.Add(Me.chkday2)
        Me.Pnlday.Controls.Add(Me.chkday3)
        Me.Pnlday.Controls.Add(Me.chkday4)
        Me.Pnlday.Controls.Add(Me.chkday5)
        Me.Pnlday.Controls.Add(Me.chkday6)
        Me.Pnlday.Controls.Add(Me.chkday7)
        Me.Pnlday.Controls.Add(Me.chkday8)
        Me.Pnlday.Controls.Add(Me.chkday9)
        Me.Pnlday.Controls.Add(Me.chkday10)
        Me.Pnlday.Controls.Add(Me.chkday11)
        Me.Pnlday.Controls.Add(Me.chkday12)
        Me.Pnlday.Controls.Add(Me.chkday13)
        Me.Pnlday.Controls.Add(Me.chkday14)
        Me.Pnlday.Controls.Add(Me.chkday15)
        Me.Pnlday.Controls.Add(Me.chkday16)
        Me.Pnlday.Controls.Add(Me.chkday17)
        Me.Pnlday.Controls.Add(Me.chkday18)
        Me.Pnlday.Controls.Add(Me.chkday19)
        Me.Pnlday.Controls.Add(Me.chkday20)
        Me.Pnlday.Controls.Add(Me.chkday21)
        Me.Pnlday.Controls.Add(Me.chkday22)
        Me.Pnlday.Controls.Add(Me.chkday23)
        Me.Pnlday.Controls.Add(Me.chkday24)
        Me.Pnlday.Controls.Add(Me.chkday25)
        Me.Pnlday.Controls.Add(Me.chkday26)
        Me.Pnlday.Controls.Add(Me.chkday27)
        Me.Pnlday.Controls.Add(Me.chkday28)
        Me.Pnlday.Controls.Add(Me.chkday29)
        Me.Pnlday.Controls.Add(Me.chkday30)
        Me.Pnlday.Controls.Add(Me.chkday31)
        Me.Pnlday.Location = New System.Drawing.Point(3, 140)
        Me.Pnlday.Size = New System.Drawing.Size(305, 30)
        Me.Pnlday.Visible = False
        Me.Pnlday.Name = "Pnlday"
        '
        'chkday31
        '
        Me.chkday31.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday31.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday31.Location = New System.Drawing.Point(266, 15)
        Me.chkday31.Size = New System.Drawing.Size(19, 15)
        Me.chkday31.Text = "31"
        Me.chkday31.Name = "chkday31"
        '
        'chkday30
        '
        Me.chkday30.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday30.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday30.Location = New System.Drawing.Point(247, 15)
        Me.chkday30.Size = New System.Drawing.Size(19, 15)
        Me.chkday30.Text = "30"
        Me.chkday30.Name = "chkday30"
        '
        'chkday29
        '
        Me.chkday29.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday29.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday29.Location = New System.Drawing.Point(228, 15)
        Me.chkday29.Size = New System.Drawing.Size(19, 15)
        Me.chkday29.Text = "29"
        Me.chkday29.Name = "chkday29"
        '
        'chkday28
        '
        Me.chkday28.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday28.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday28.Location = New System.Drawing.Point(209, 15)
        Me.chkday28.Size = New System.Drawing.Size(19, 15)
        Me.chkday28.Text = "28"
        Me.chkday28.Name = "chkday28"
        '
        'chkday27
        '
        Me.chkday27.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday27.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday27.Location = New System.Drawing.Point(190, 15)
        Me.chkday27.Size = New System.Drawing.Size(19, 15)
        Me.chkday27.Text = "27"
        Me.chkday27.Name = "chkday27"
        '
        'chkday26
        '
        Me.chkday26.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday26.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday26.Location = New System.Drawing.Point(171, 15)
        Me.chkday26.Size = New System.Drawing.Size(19, 15)
        Me.chkday26.Text = "26"
        Me.chkday26.Name = "chkday26"
        '
        'chkday25
        '
        Me.chkday25.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday25.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday25.Location = New System.Drawing.Point(152, 15)
        Me.chkday25.Size = New System.Drawing.Size(19, 15)
        Me.chkday25.Text = "25"
        Me.chkday25.Name = "chkday25"
        '
        'chkday24
        '
        Me.chkday24.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday24.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday24.Location = New System.Drawing.Point(133, 15)
        Me.chkday24.Size = New System.Drawing.Size(19, 15)
        Me.chkday24.Text = "24"
        Me.chkday24.Name = "chkday24"
        '
        'chkday23
        '
        Me.chkday23.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday23.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday23.Location = New System.Drawing.Point(114, 15)
        Me.chkday23.Size = New System.Drawing.Size(19, 15)
        Me.chkday23.Text = "23"
        Me.chkday23.Name = "chkday23"
        '
        'chkday22
        '
        Me.chkday22.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday22.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday22.Location = New System.Drawing.Point(95, 15)
        Me.chkday22.Size = New System.Drawing.Size(19, 15)
        Me.chkday22.Text = "22"
        Me.chkday22.Name = "chkday22"
        '
        'chkday21
        '
        Me.chkday21.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday21.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday21.Location = New System.Drawing.Point(76, 15)
        Me.chkday21.Size = New System.Drawing.Size(19, 15)
        Me.chkday21.Text = "21"
        Me.chkday21.Name = "chkday21"
        '
        'chkday20
        '
        Me.chkday20.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday20.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday20.Location = New System.Drawing.Point(57, 15)
        Me.chkday20.Size = New System.Drawing.Size(19, 15)
        Me.chkday20.Text = "20"
        Me.chkday20.Name = "chkday20"
        '
        'chkday19
        '
        Me.chkday19.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday19.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday19.Location = New System.Drawing.Point(38, 15)
        Me.chkday19.Size = New System.Drawing.Size(19, 15)
        Me.chkday19.Text = "19"
        Me.chkday19.Name = "chkday19"
        '
        'chkday18
        '
        Me.chkday18.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday18.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday18.Location = New System.Drawing.Point(19, 15)
        Me.chkday18.Size = New System.Drawing.Size(19, 15)
        Me.chkday18.Text = "18"
        Me.chkday18.Name = "chkday18"
        '
        'chkday17
        '
        Me.chkday17.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday17.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday17.Location = New System.Drawing.Point(0, 15)
        Me.chkday17.Size = New System.Drawing.Size(19, 15)
        Me.chkday17.Text = "17"
        Me.chkday17.Name = "chkday17"
        '
        'chkday16
        '
        Me.chkday16.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday16.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday16.Location = New System.Drawing.Point(285, 0)
        Me.chkday16.Size = New System.Drawing.Size(19, 15)
        Me.chkday16.Text = "16"
        Me.chkday16.Name = "chkday16"
        '
        'chkday15
        '
        Me.chkday15.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday15.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday15.Location = New System.Drawing.Point(266, 0)
        Me.chkday15.Size = New System.Drawing.Size(19, 15)
        Me.chkday15.Text = "15"
        Me.chkday15.Name = "chkday15"
        '
        'chkday14
        '
        Me.chkday14.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday14.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday14.Location = New System.Drawing.Point(247, 0)
        Me.chkday14.Size = New System.Drawing.Size(19, 15)
        Me.chkday14.Text = "14"
        Me.chkday14.Name = "chkday14"
        '
        'chkday13
        '
        Me.chkday13.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday13.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday13.Location = New System.Drawing.Point(228, 0)
        Me.chkday13.Size = New System.Drawing.Size(19, 15)
        Me.chkday13.Text = "13"
        Me.chkday13.Name = "chkday13"
        '
        'chkday12
        '
        Me.chkday12.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday12.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday12.Location = New System.Drawing.Point(209, 0)
        Me.chkday12.Size = New System.Drawing.Size(19, 15)
        Me.chkday12.Text = "12"
        Me.chkday12.Name = "chkday12"
        '
        'chkday11
        '
        Me.chkday11.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday11.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday11.Location = New System.Drawing.Point(190, 0)
        Me.chkday11.Size = New System.Drawing.Size(19, 15)
        Me.chkday11.Text = "11"
        Me.chkday11.Name = "chkday11"
        '
        'chkday10
        '
        Me.chkday10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday10.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday10.Location = New System.Drawing.Point(171, 0)
        Me.chkday10.Size = New System.Drawing.Size(19, 15)
        Me.chkday10.Text = "10"
        Me.chkday10.Name = "chkday10"
        '
        'chkday9
        '
        Me.chkday9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday9.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday9.Location = New System.Drawing.Point(152, 0)
        Me.chkday9.Size = New System.Drawing.Size(19, 15)
        Me.chkday9.Text = "9"
        Me.chkday9.Name = "chkday9"
        '
        'chkday8
        '
        Me.chkday8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday8.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday8.Location = New System.Drawing.Point(133, 0)
        Me.chkday8.Size = New System.Drawing.Size(19, 15)
        Me.chkday8.Text = "8"
        Me.chkday8.Name = "chkday8"
        '
        'chkday7
        '
        Me.chkday7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday7.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday7.Location = New System.Drawing.Point(114, 0)
        Me.chkday7.Size = New System.Drawing.Size(19, 15)
        Me.chkday7.Text = "7"
        Me.chkday7.Name = "chkday7"
        '
        'chkday6
        '
        Me.chkday6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday6.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday6.Location = New System.Drawing.Point(95, 0)
        Me.chkday6.Size = New System.Drawing.Size(19, 15)
        Me.chkday6.Text = "6"
        Me.chkday6.Name = "chkday6"
        '
        'chkday5
        '
        Me.chkday5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday5.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday5.Location = New System.Drawing.Point(76, 0)
        Me.chkday5.Size = New System.Drawing.Size(19, 15)
        Me.chkday5.Text = "5"
        Me.chkday5.Name = "chkday5"
        '
        'chkday4
        '
        Me.chkday4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday4.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday4.Location = New System.Drawing.Point(57, 0)
        Me.chkday4.Size = New System.Drawing.Size(19, 15)
        Me.chkday4.Text = "4"
        Me.chkday4.Name = "chkday4"
        '
        'chkday3
        '
        Me.chkday3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday3.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday3.Location = New System.Drawing.Point(38, 0)
        Me.chkday3.Size = New System.Drawing.Size(19, 15)
        Me.chkday3.Text = "3"
        Me.chkday3.Name = "chkday3"
        '
        'chkday2
        '
        Me.chkday2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday2.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.chkday2.Location = New System.Drawing.Point(19, 0)
        Me.chkday2.Size = New System.Drawing.Size(19, 15)
        Me.chkday2.Text = "2"
        Me.chkday2.Name = "chkday2"
        '
        'Chkday1
        '
        Me.Chkday1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Chkday1.Font = New System.Drawing.Font("宋体", 6.75!)
        Me.Chkday1.Location = New System.Drawing.Point(0, 0)
        Me.Chkday1.Size = New System.Drawing.Size(19, 15)
        Me.Chkday1.Text = "1"
        Me.Chkday1.Name = "Chkday1"
        '
        'Pnlweek
        '
        Me.Pnlweek.Controls.Add(Me.Chkweek1)
        Me.Pnlweek.Controls.Add(Me.Chkweek2)
        Me.Pnlweek.Controls.Add(Me.Chkweek3)
        Me.Pnlweek.Controls.Add(Me.Chkweek4)
        Me.Pnlweek.Controls.Add(Me.Chkweek5)
        Me.Pnlweek.Controls.Add(Me.Chkweek6)
        Me.Pnlweek.Controls.Add(Me.Chkweek7)
        Me.Pnlweek.Location = New System.Drawing.Point(3, 140)
        Me.Pnlweek.Size = New System.Drawing.Size(305, 24)
        Me.Pnlweek.Visible = False
        Me.Pnlweek.Name = "Pnlweek"
        '
        'Chkweek7
        '
        Me.Chkweek7.AutoSize = True
        Me.Chkweek7.Location = New System.Drawing.Point(258, 4)
        Me.Chkweek7.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek7.Text = "周日"
        Me.Chkweek7.Name = "Chkweek7"
        '
        'Chkweek6
        '
        Me.Chkweek6.AutoSize = True
        Me.Chkweek6.Location = New System.Drawing.Point(215, 4)
        Me.Chkweek6.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek6.Text = "周六"
        Me.Chkweek6.Name = "Chkweek6"
        '
        'Chkweek5
        '
        Me.Chkweek5.AutoSize = True
        Me.Chkweek5.Location = New System.Drawing.Point(172, 4)
        Me.Chkweek5.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek5.Text = "周五"
        Me.Chkweek5.Name = "Chkweek5"
        '
        'Chkweek4
        '
        Me.Chkweek4.AutoSize = True
        Me.Chkweek4.Location = New System.Drawing.Point(129, 4)
        Me.Chkweek4.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek4.Text = "周四"
        Me.Chkweek4.Name = "Chkweek4"
        '
        'Chkweek3
        '
        Me.Chkweek3.AutoSize = True
        Me.Chkweek3.Location = New System.Drawing.Point(86, 4)
        Me.Chkweek3.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek3.Text = "周三"
        Me.Chkweek3.Name = "Chkweek3"
        '
        'Chkweek2
        '
        Me.Chkweek2.AutoSize = True
        Me.Chkweek2.Location = New System.Drawing.Point(43, 4)
        Me.Chkweek2.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek2.Text = "周二"
        Me.Chkweek2.Name = "Chkweek2"
        '
        'Chkweek1
        '
        Me.Chkweek1.AutoSize = True
        Me.Chkweek1.Location = New System.Drawing.Point(0, 4)
        Me.Chkweek1.Size = New System.Drawing.Size(43, 16)
        Me.Chkweek1.Text = "周一"
        Me.Chkweek1.Name = "Chkweek1"
        '
        'Pnltype
        '
        Me.Pnltype.Controls.Add(Me.Lbltype1)
        Me.Pnltype.Controls.Add(Me.Lbltype2)
        Me.Pnltype.Controls.Add(Me.Lbltype3)
        Me.Pnltype.Controls.Add(Me.Lbltype4)
        Me.Pnltype.Controls.Add(Me.Lbltype5)
        Me.Pnltype.Controls.Add(Me.Lbltype6)
        Me.Pnltype.Controls.Add(Me.Lbltype7)
        Me.Pnltype.BackColor = System.Drawing.Color.White
        Me.Pnltype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnltype.Location = New System.Drawing.Point(70, 104)
        Me.Pnltype.Size = New System.Drawing.Size(100, 107)
        Me.Pnltype.Visible = False
        Me.Pnltype.Name = "Pnltype"
        '
        'Lbltype7
        '
        Me.Lbltype7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype7.Location = New System.Drawing.Point(0, 90)
        Me.Lbltype7.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype7.Text = "自定义"
        Me.Lbltype7.Name = "Lbltype7"
        '
        'Lbltype6
        '
        Me.Lbltype6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype6.Location = New System.Drawing.Point(0, 75)
        Me.Lbltype6.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype6.Text = "循环重复"
        Me.Lbltype6.Name = "Lbltype6"
        '
        'Lbltype5
        '
        Me.Lbltype5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype5.Location = New System.Drawing.Point(0, 60)
        Me.Lbltype5.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype5.Text = "每年重复"
        Me.Lbltype5.Name = "Lbltype5"
        '
        'Lbltype4
        '
        Me.Lbltype4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype4.Location = New System.Drawing.Point(0, 45)
        Me.Lbltype4.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype4.Text = "每月重复"
        Me.Lbltype4.Name = "Lbltype4"
        '
        'Lbltype3
        '
        Me.Lbltype3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype3.Location = New System.Drawing.Point(0, 30)
        Me.Lbltype3.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype3.Text = "每周重复"
        Me.Lbltype3.Name = "Lbltype3"
        '
        'Lbltype2
        '
        Me.Lbltype2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype2.Location = New System.Drawing.Point(0, 15)
        Me.Lbltype2.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype2.Text = "每天重复"
        Me.Lbltype2.Name = "Lbltype2"
        '
        'Lbltype1
        '
        Me.Lbltype1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltype1.Location = New System.Drawing.Point(0, 0)
        Me.Lbltype1.Size = New System.Drawing.Size(98, 15)
        Me.Lbltype1.Text = "指定时间"
        Me.Lbltype1.Name = "Lbltype1"
        '
        'CMSTipsType
        '
        Me.CMSTipsType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtmWorkDay, Me.BtmHoliday, Me.BtmWeekEnd})
        Me.CMSTipsType.Size = New System.Drawing.Size(113, 70)
        Me.CMSTipsType.Name = "CMSTipsType"
        '
        'BtmWeekEnd
        '
        Me.BtmWeekEnd.Size = New System.Drawing.Size(112, 22)
        Me.BtmWeekEnd.Text = "周末"
        Me.BtmWeekEnd.Name = "BtmWeekEnd"
        '
        'BtmHoliday
        '
        Me.BtmHoliday.Size = New System.Drawing.Size(112, 22)
        Me.BtmHoliday.Text = "节假日"
        Me.BtmHoliday.Name = "BtmHoliday"
        '
        'BtmWorkDay
        '
        Me.BtmWorkDay.Size = New System.Drawing.Size(112, 22)
        Me.BtmWorkDay.Text = "工作日"
        Me.BtmWorkDay.Name = "BtmWorkDay"
        '
        'Pnlmain
        '
        Me.Pnlmain.Controls.Add(Me.Label1)
        Me.Pnlmain.Controls.Add(Me.Txtname)
        Me.Pnlmain.Controls.Add(Me.Label2)
        Me.Pnlmain.Controls.Add(Me.Txttipstext)
        Me.Pnlmain.Controls.Add(Me.Label3)
        Me.Pnlmain.Controls.Add(Me.Lbltipstype)
        Me.Pnlmain.Controls.Add(Me.BtnTipsType)
        Me.Pnlmain.Controls.Add(Me.Label4)
        Me.Pnlmain.Controls.Add(Me.DTDate)
        Me.Pnlmain.Controls.Add(Me.CBChineseDay)
        Me.Pnlmain.Controls.Add(Me.DTTime)
        Me.Pnlmain.Controls.Add(Me.ChkChineseDate)
        Me.Pnlmain.Location = New System.Drawing.Point(0, 0)
        Me.Pnlmain.Size = New System.Drawing.Size(284, 140)
        Me.Pnlmain.Name = "Pnlmain"
        '
        'ChkChineseDate
        '
        Me.ChkChineseDate.AutoSize = True
        Me.ChkChineseDate.Location = New System.Drawing.Point(238, 113)
        Me.ChkChineseDate.Size = New System.Drawing.Size(45, 16)
        Me.ChkChineseDate.Text = "农历"
        Me.ChkChineseDate.Name = "ChkChineseDate"
        '
        'DTTime
        '
        Me.DTTime.CustomFormat = "HH:mm"
        Me.DTTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTime.Location = New System.Drawing.Point(174, 111)
        Me.DTTime.ShowUpDown = True
        Me.DTTime.Size = New System.Drawing.Size(60, 21)
        Me.DTTime.Name = "DTTime"
        '
        'CBChineseDay
        '
        Me.CBChineseDay.Location = New System.Drawing.Point(70, 111)
        Me.CBChineseDay.Size = New System.Drawing.Size(100, 20)
        Me.CBChineseDay.Visible = False
        Me.CBChineseDay.Name = "CBChineseDay"
        '
        'DTDate
        '
        Me.DTDate.CustomFormat = "yyyy/MM/dd"
        Me.DTDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTDate.Location = New System.Drawing.Point(70, 111)
        Me.DTDate.Size = New System.Drawing.Size(100, 21)
        Me.DTDate.Name = "DTDate"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 114)
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.Text = "提醒时间"
        Me.Label4.Name = "Label4"
        '
        'BtnTipsType
        '
        Me.BtnTipsType.ContextMenuStrip = Me.CMSTipsType
        Me.BtnTipsType.Location = New System.Drawing.Point(174, 83)
        Me.BtnTipsType.Size = New System.Drawing.Size(60, 22)
        Me.BtnTipsType.Text = "日期类型"
        Me.BtnTipsType.Visible = False
        Me.BtnTipsType.Name = "BtnTipsType"
        '
        'Lbltipstype
        '
        Me.Lbltipstype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbltipstype.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbltipstype.Location = New System.Drawing.Point(70, 84)
        Me.Lbltipstype.Size = New System.Drawing.Size(100, 20)
        Me.Lbltipstype.Text = "指定时间"
        Me.Lbltipstype.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbltipstype.Name = "Lbltipstype"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 87)
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.Text = "提醒类型"
        Me.Label3.Name = "Label3"
        '
        'Txttipstext
        '
        Me.Txttipstext.Location = New System.Drawing.Point(70, 33)
        Me.Txttipstext.Multiline = True
        Me.Txttipstext.Size = New System.Drawing.Size(200, 45)
        Me.Txttipstext.Name = "Txttipstext"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.Text = "备注内容"
        Me.Label2.Name = "Label2"
        '
        'Txtname
        '
        Me.Txtname.Location = New System.Drawing.Point(70, 7)
        Me.Txtname.Size = New System.Drawing.Size(200, 21)
        Me.Txtname.Name = "Txtname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.Text = "任务名称"
        Me.Label1.Name = "Label1"
        '
        'Frmset
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(289, 214)
        Me.Controls.Add(Me.pnlset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frmset"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Frmset"
        Me.pnlset.ResumeLayout(False)
        Me.pnlset.PerformLayout()
        Me.Pnlmusictype.ResumeLayout(False)
        Me.Pnlmusictype.PerformLayout()
        Me.Pnlmusic.ResumeLayout(False)
        Me.Pnlmusic.PerformLayout()
        Me.Pnldefine.ResumeLayout(False)
        Me.Pnldefine.PerformLayout()
        Me.Pnlcircle.ResumeLayout(False)
        Me.Pnlcircle.PerformLayout()
        Me.Pnlday.ResumeLayout(False)
        Me.Pnlday.PerformLayout()
        Me.Pnlweek.ResumeLayout(False)
        Me.Pnlweek.PerformLayout()
        Me.Pnltype.ResumeLayout(False)
        Me.Pnltype.PerformLayout()
        Me.CMSTipsType.ResumeLayout(False)
        Me.Pnlmain.ResumeLayout(False)
        Me.Pnlmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlset As System.Windows.Forms.Panel
    Friend WithEvents Btncancle As System.Windows.Forms.Button
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents Pnlmusictype As System.Windows.Forms.Panel
    Friend WithEvents Lblmusictype As System.Windows.Forms.Label
    Friend WithEvents Pnlmusic As System.Windows.Forms.Panel
    Friend WithEvents BtnMusic As System.Windows.Forms.Button
    Friend WithEvents CBmusic As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Pnldefine As System.Windows.Forms.Panel
    Friend WithEvents BtnDefineDel As System.Windows.Forms.Button
    Friend WithEvents BtnDefineChange As System.Windows.Forms.Button
    Friend WithEvents BtnDefineAdd As System.Windows.Forms.Button
    Friend WithEvents TxtDefineNote As System.Windows.Forms.TextBox
    Friend WithEvents ChkDefineTips As System.Windows.Forms.CheckBox
    Friend WithEvents DTDefineTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDefineInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LvwDefine As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Pnlcircle As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCircleMinute As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCircleHour As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCircleDay As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Pnlday As System.Windows.Forms.Panel
    Friend WithEvents chkday31 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday30 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday29 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday28 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday27 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday26 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday24 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday23 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday22 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday21 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkday2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkday1 As System.Windows.Forms.CheckBox
    Friend WithEvents Pnlweek As System.Windows.Forms.Panel
    Friend WithEvents Chkweek7 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek6 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek5 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek4 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chkweek1 As System.Windows.Forms.CheckBox
    Friend WithEvents Pnltype As System.Windows.Forms.Panel
    Friend WithEvents Lbltype7 As System.Windows.Forms.Label
    Friend WithEvents Lbltype6 As System.Windows.Forms.Label
    Friend WithEvents Lbltype5 As System.Windows.Forms.Label
    Friend WithEvents Lbltype4 As System.Windows.Forms.Label
    Friend WithEvents Lbltype3 As System.Windows.Forms.Label
    Friend WithEvents Lbltype2 As System.Windows.Forms.Label
    Friend WithEvents Lbltype1 As System.Windows.Forms.Label
    Friend WithEvents CMSTipsType As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BtmWeekEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtmHoliday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtmWorkDay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pnlmain As System.Windows.Forms.Panel
    Friend WithEvents ChkChineseDate As System.Windows.Forms.CheckBox
    Friend WithEvents DTTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBChineseDay As System.Windows.Forms.ComboBox
    Friend WithEvents DTDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnTipsType As System.Windows.Forms.Button
    Friend WithEvents Lbltipstype As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txttipstext As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
