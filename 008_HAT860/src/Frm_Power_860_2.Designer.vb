<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Power_860_2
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
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.title6 = New System.Windows.Forms.Label
        Me.V7 = New System.Windows.Forms.Label
        Me.V62 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.V53 = New System.Windows.Forms.Label
        Me.V52 = New System.Windows.Forms.Label
        Me.title0 = New System.Windows.Forms.Label
        Me.title1 = New System.Windows.Forms.Label
        Me.title5 = New System.Windows.Forms.Label
        Me.title4 = New System.Windows.Forms.Label
        Me.V61 = New System.Windows.Forms.Label
        Me.V51 = New System.Windows.Forms.Label
        Me.title2 = New System.Windows.Forms.Label
        Me.title3 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.V33 = New System.Windows.Forms.Label
        Me.V41 = New System.Windows.Forms.Label
        Me.V23 = New System.Windows.Forms.Label
        Me.V32 = New System.Windows.Forms.Label
        Me.V13 = New System.Windows.Forms.Label
        Me.V22 = New System.Windows.Forms.Label
        Me.V43 = New System.Windows.Forms.Label
        Me.V12 = New System.Windows.Forms.Label
        Me.V42 = New System.Windows.Forms.Label
        Me.V31 = New System.Windows.Forms.Label
        Me.V21 = New System.Windows.Forms.Label
        Me.V11 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(40, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(757, 441)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(28, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(705, 393)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "电参量显示"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.title6)
        Me.GroupBox5.Controls.Add(Me.V7)
        Me.GroupBox5.Controls.Add(Me.V62)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.V53)
        Me.GroupBox5.Controls.Add(Me.V52)
        Me.GroupBox5.Controls.Add(Me.title0)
        Me.GroupBox5.Controls.Add(Me.title1)
        Me.GroupBox5.Controls.Add(Me.title5)
        Me.GroupBox5.Controls.Add(Me.title4)
        Me.GroupBox5.Controls.Add(Me.V61)
        Me.GroupBox5.Controls.Add(Me.V51)
        Me.GroupBox5.Controls.Add(Me.title2)
        Me.GroupBox5.Controls.Add(Me.title3)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label84)
        Me.GroupBox5.Controls.Add(Me.Label80)
        Me.GroupBox5.Controls.Add(Me.V33)
        Me.GroupBox5.Controls.Add(Me.V41)
        Me.GroupBox5.Controls.Add(Me.V23)
        Me.GroupBox5.Controls.Add(Me.V32)
        Me.GroupBox5.Controls.Add(Me.V13)
        Me.GroupBox5.Controls.Add(Me.V22)
        Me.GroupBox5.Controls.Add(Me.V43)
        Me.GroupBox5.Controls.Add(Me.V12)
        Me.GroupBox5.Controls.Add(Me.V42)
        Me.GroupBox5.Controls.Add(Me.V31)
        Me.GroupBox5.Controls.Add(Me.V21)
        Me.GroupBox5.Controls.Add(Me.V11)
        Me.GroupBox5.Controls.Add(Me.Label75)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(16, 25)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox5.Size = New System.Drawing.Size(676, 354)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "累计"
        '
        'title6
        '
        Me.title6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title6.Location = New System.Drawing.Point(17, 305)
        Me.title6.Name = "title6"
        Me.title6.Size = New System.Drawing.Size(160, 15)
        Me.title6.TabIndex = 132
        Me.title6.Text = "累计自动转换运行时间"
        Me.title6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V7
        '
        Me.V7.BackColor = System.Drawing.Color.Khaki
        Me.V7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V7.ForeColor = System.Drawing.Color.Black
        Me.V7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V7.Location = New System.Drawing.Point(189, 304)
        Me.V7.Name = "V7"
        Me.V7.Size = New System.Drawing.Size(154, 17)
        Me.V7.TabIndex = 133
        Me.V7.Text = "500"
        Me.V7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V62
        '
        Me.V62.BackColor = System.Drawing.Color.Khaki
        Me.V62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V62.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V62.ForeColor = System.Drawing.Color.Black
        Me.V62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V62.Location = New System.Drawing.Point(350, 269)
        Me.V62.Name = "V62"
        Me.V62.Size = New System.Drawing.Size(148, 17)
        Me.V62.TabIndex = 127
        Me.V62.Text = "500"
        Me.V62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(13, 334)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(654, 1)
        Me.Label20.TabIndex = 121
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(666, 291)
        Me.Label19.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(1, 44)
        Me.Label19.TabIndex = 120
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(183, 291)
        Me.Label18.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1, 44)
        Me.Label18.TabIndex = 119
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(13, 290)
        Me.Label17.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1, 45)
        Me.Label17.TabIndex = 118
        '
        'V53
        '
        Me.V53.BackColor = System.Drawing.Color.Khaki
        Me.V53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V53.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V53.ForeColor = System.Drawing.Color.Black
        Me.V53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V53.Location = New System.Drawing.Point(507, 225)
        Me.V53.Name = "V53"
        Me.V53.Size = New System.Drawing.Size(148, 17)
        Me.V53.TabIndex = 40
        Me.V53.Text = "500"
        Me.V53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V52
        '
        Me.V52.BackColor = System.Drawing.Color.Khaki
        Me.V52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V52.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V52.ForeColor = System.Drawing.Color.Black
        Me.V52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V52.Location = New System.Drawing.Point(350, 225)
        Me.V52.Name = "V52"
        Me.V52.Size = New System.Drawing.Size(148, 17)
        Me.V52.TabIndex = 40
        Me.V52.Text = "500"
        Me.V52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title0
        '
        Me.title0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title0.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title0.Location = New System.Drawing.Point(17, 42)
        Me.title0.Name = "title0"
        Me.title0.Size = New System.Drawing.Size(160, 15)
        Me.title0.TabIndex = 25
        Me.title0.Text = "已连续受电时间"
        Me.title0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title1
        '
        Me.title1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title1.Location = New System.Drawing.Point(17, 85)
        Me.title1.Name = "title1"
        Me.title1.Size = New System.Drawing.Size(160, 15)
        Me.title1.TabIndex = 25
        Me.title1.Text = "上次连续受电时间"
        Me.title1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title5
        '
        Me.title5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title5.Location = New System.Drawing.Point(17, 262)
        Me.title5.Name = "title5"
        Me.title5.Size = New System.Drawing.Size(160, 15)
        Me.title5.TabIndex = 25
        Me.title5.Text = "累计合闸次数"
        Me.title5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title4
        '
        Me.title4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title4.Location = New System.Drawing.Point(17, 218)
        Me.title4.Name = "title4"
        Me.title4.Size = New System.Drawing.Size(160, 15)
        Me.title4.TabIndex = 25
        Me.title4.Text = "累计合闸次数"
        Me.title4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V61
        '
        Me.V61.BackColor = System.Drawing.Color.Khaki
        Me.V61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V61.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V61.ForeColor = System.Drawing.Color.Black
        Me.V61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V61.Location = New System.Drawing.Point(189, 269)
        Me.V61.Name = "V61"
        Me.V61.Size = New System.Drawing.Size(154, 17)
        Me.V61.TabIndex = 40
        Me.V61.Text = "500"
        Me.V61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V51
        '
        Me.V51.BackColor = System.Drawing.Color.Khaki
        Me.V51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V51.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V51.ForeColor = System.Drawing.Color.Black
        Me.V51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V51.Location = New System.Drawing.Point(189, 225)
        Me.V51.Name = "V51"
        Me.V51.Size = New System.Drawing.Size(154, 17)
        Me.V51.TabIndex = 40
        Me.V51.Text = "500"
        Me.V51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title2
        '
        Me.title2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title2.Location = New System.Drawing.Point(20, 130)
        Me.title2.Name = "title2"
        Me.title2.Size = New System.Drawing.Size(160, 15)
        Me.title2.TabIndex = 25
        Me.title2.Text = "累计受电时间"
        Me.title2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'title3
        '
        Me.title3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.title3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.title3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.title3.Location = New System.Drawing.Point(20, 174)
        Me.title3.Name = "title3"
        Me.title3.Size = New System.Drawing.Size(160, 15)
        Me.title3.TabIndex = 25
        Me.title3.Text = "累计供电时间"
        Me.title3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label40.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(399, 250)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 17)
        Me.Label40.TabIndex = 116
        Me.Label40.Text = "QTIE2"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(558, 206)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 17)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "S3"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(399, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "S2"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(226, 250)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 17)
        Me.Label39.TabIndex = 115
        Me.Label39.Text = "QTIE1"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(226, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 17)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "S1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(552, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 17)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "Load3"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label38.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(393, 118)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(67, 17)
        Me.Label38.TabIndex = 111
        Me.Label38.Text = "Load2"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(552, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 17)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "Load3"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(393, 74)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 17)
        Me.Label33.TabIndex = 111
        Me.Label33.Text = "Load2"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(552, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 17)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "Load3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(558, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "S3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(393, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 17)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Load2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(399, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "S2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label84.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(13, 290)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(654, 1)
        Me.Label84.TabIndex = 103
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label80.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(13, 247)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(654, 1)
        Me.Label80.TabIndex = 103
        '
        'V33
        '
        Me.V33.BackColor = System.Drawing.Color.Khaki
        Me.V33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V33.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V33.ForeColor = System.Drawing.Color.Black
        Me.V33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V33.Location = New System.Drawing.Point(507, 137)
        Me.V33.Name = "V33"
        Me.V33.Size = New System.Drawing.Size(148, 17)
        Me.V33.TabIndex = 40
        Me.V33.Text = "500"
        Me.V33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V41
        '
        Me.V41.BackColor = System.Drawing.Color.Khaki
        Me.V41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V41.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V41.ForeColor = System.Drawing.Color.Black
        Me.V41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V41.Location = New System.Drawing.Point(189, 182)
        Me.V41.Name = "V41"
        Me.V41.Size = New System.Drawing.Size(154, 17)
        Me.V41.TabIndex = 40
        Me.V41.Text = "500"
        Me.V41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V23
        '
        Me.V23.BackColor = System.Drawing.Color.Khaki
        Me.V23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V23.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V23.ForeColor = System.Drawing.Color.Black
        Me.V23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V23.Location = New System.Drawing.Point(507, 93)
        Me.V23.Name = "V23"
        Me.V23.Size = New System.Drawing.Size(148, 17)
        Me.V23.TabIndex = 40
        Me.V23.Text = "500"
        Me.V23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V32
        '
        Me.V32.BackColor = System.Drawing.Color.Khaki
        Me.V32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V32.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V32.ForeColor = System.Drawing.Color.Black
        Me.V32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V32.Location = New System.Drawing.Point(350, 137)
        Me.V32.Name = "V32"
        Me.V32.Size = New System.Drawing.Size(148, 17)
        Me.V32.TabIndex = 40
        Me.V32.Text = "500"
        Me.V32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V13
        '
        Me.V13.BackColor = System.Drawing.Color.Khaki
        Me.V13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V13.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V13.ForeColor = System.Drawing.Color.Black
        Me.V13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V13.Location = New System.Drawing.Point(507, 49)
        Me.V13.Name = "V13"
        Me.V13.Size = New System.Drawing.Size(148, 17)
        Me.V13.TabIndex = 40
        Me.V13.Text = "500"
        Me.V13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V22
        '
        Me.V22.BackColor = System.Drawing.Color.Khaki
        Me.V22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V22.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V22.ForeColor = System.Drawing.Color.Black
        Me.V22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V22.Location = New System.Drawing.Point(350, 93)
        Me.V22.Name = "V22"
        Me.V22.Size = New System.Drawing.Size(148, 17)
        Me.V22.TabIndex = 40
        Me.V22.Text = "500"
        Me.V22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V43
        '
        Me.V43.BackColor = System.Drawing.Color.Khaki
        Me.V43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V43.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V43.ForeColor = System.Drawing.Color.Black
        Me.V43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V43.Location = New System.Drawing.Point(507, 182)
        Me.V43.Name = "V43"
        Me.V43.Size = New System.Drawing.Size(148, 17)
        Me.V43.TabIndex = 40
        Me.V43.Text = "500"
        Me.V43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V12
        '
        Me.V12.BackColor = System.Drawing.Color.Khaki
        Me.V12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V12.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V12.ForeColor = System.Drawing.Color.Black
        Me.V12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V12.Location = New System.Drawing.Point(350, 49)
        Me.V12.Name = "V12"
        Me.V12.Size = New System.Drawing.Size(148, 17)
        Me.V12.TabIndex = 40
        Me.V12.Text = "500"
        Me.V12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V42
        '
        Me.V42.BackColor = System.Drawing.Color.Khaki
        Me.V42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V42.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V42.ForeColor = System.Drawing.Color.Black
        Me.V42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V42.Location = New System.Drawing.Point(350, 182)
        Me.V42.Name = "V42"
        Me.V42.Size = New System.Drawing.Size(148, 17)
        Me.V42.TabIndex = 40
        Me.V42.Text = "500"
        Me.V42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V31
        '
        Me.V31.BackColor = System.Drawing.Color.Khaki
        Me.V31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V31.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V31.ForeColor = System.Drawing.Color.Black
        Me.V31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V31.Location = New System.Drawing.Point(189, 137)
        Me.V31.Name = "V31"
        Me.V31.Size = New System.Drawing.Size(154, 17)
        Me.V31.TabIndex = 40
        Me.V31.Text = "500"
        Me.V31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V21
        '
        Me.V21.BackColor = System.Drawing.Color.Khaki
        Me.V21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V21.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V21.ForeColor = System.Drawing.Color.Black
        Me.V21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V21.Location = New System.Drawing.Point(189, 93)
        Me.V21.Name = "V21"
        Me.V21.Size = New System.Drawing.Size(154, 17)
        Me.V21.TabIndex = 40
        Me.V21.Text = "500"
        Me.V21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V11
        '
        Me.V11.BackColor = System.Drawing.Color.Khaki
        Me.V11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V11.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V11.ForeColor = System.Drawing.Color.Black
        Me.V11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V11.Location = New System.Drawing.Point(189, 49)
        Me.V11.Name = "V11"
        Me.V11.Size = New System.Drawing.Size(154, 17)
        Me.V11.TabIndex = 40
        Me.V11.Text = "500"
        Me.V11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(13, 203)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(654, 1)
        Me.Label75.TabIndex = 93
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label35.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(220, 118)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 17)
        Me.Label35.TabIndex = 76
        Me.Label35.Text = "Load1"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(220, 74)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 17)
        Me.Label32.TabIndex = 76
        Me.Label32.Text = "Load1"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(220, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Load1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(226, 162)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 17)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "S1"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(666, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(1, 263)
        Me.Label21.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(183, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(1, 263)
        Me.Label23.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(13, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1, 263)
        Me.Label24.TabIndex = 10
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(13, 158)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(654, 1)
        Me.Label26.TabIndex = 10
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(13, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(654, 1)
        Me.Label28.TabIndex = 10
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(13, 70)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(654, 1)
        Me.Label42.TabIndex = 10
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(13, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(654, 1)
        Me.Label44.TabIndex = 10
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(238, 66)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(32, 23)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = " "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_Power_860_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 466)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Power_860_2"
        Me.Text = "Frm_ModuleInfo"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents V42 As System.Windows.Forms.Label
    Friend WithEvents V41 As System.Windows.Forms.Label
    Friend WithEvents V21 As System.Windows.Forms.Label
    Friend WithEvents V11 As System.Windows.Forms.Label
    Friend WithEvents title3 As System.Windows.Forms.Label
    Friend WithEvents title1 As System.Windows.Forms.Label
    Friend WithEvents V52 As System.Windows.Forms.Label
    Friend WithEvents V51 As System.Windows.Forms.Label
    Friend WithEvents title4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents title0 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents title5 As System.Windows.Forms.Label
    Friend WithEvents V61 As System.Windows.Forms.Label
    Friend WithEvents V62 As System.Windows.Forms.Label
    Friend WithEvents title6 As System.Windows.Forms.Label
    Friend WithEvents V7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents title2 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents V22 As System.Windows.Forms.Label
    Friend WithEvents V12 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents V32 As System.Windows.Forms.Label
    Friend WithEvents V31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents V53 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents V33 As System.Windows.Forms.Label
    Friend WithEvents V23 As System.Windows.Forms.Label
    Friend WithEvents V13 As System.Windows.Forms.Label
    Friend WithEvents V43 As System.Windows.Forms.Label
End Class
