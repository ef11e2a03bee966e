Partial Class Frm_WatchExtendInput4_6
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel0 = New System.Windows.Forms.Panel
        Me.GroupBox0 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBoxInC1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInC4 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelInC16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelInC12 = New System.Windows.Forms.Label
        Me.LabelInC1 = New System.Windows.Forms.Label
        Me.LabelInC15 = New System.Windows.Forms.Label
        Me.LabelInC2 = New System.Windows.Forms.Label
        Me.LabelInC11 = New System.Windows.Forms.Label
        Me.LabelInC3 = New System.Windows.Forms.Label
        Me.LabelInC14 = New System.Windows.Forms.Label
        Me.LabelInC7 = New System.Windows.Forms.Label
        Me.LabelInC10 = New System.Windows.Forms.Label
        Me.LabelInC4 = New System.Windows.Forms.Label
        Me.LabelInC6 = New System.Windows.Forms.Label
        Me.LabelInC8 = New System.Windows.Forms.Label
        Me.LabelInC13 = New System.Windows.Forms.Label
        Me.LabelInC5 = New System.Windows.Forms.Label
        Me.LabelInC9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBoxInB1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInB4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelInB16 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelInB12 = New System.Windows.Forms.Label
        Me.LabelInB1 = New System.Windows.Forms.Label
        Me.LabelInB15 = New System.Windows.Forms.Label
        Me.LabelInB2 = New System.Windows.Forms.Label
        Me.LabelInB11 = New System.Windows.Forms.Label
        Me.LabelInB3 = New System.Windows.Forms.Label
        Me.LabelInB14 = New System.Windows.Forms.Label
        Me.LabelInB7 = New System.Windows.Forms.Label
        Me.LabelInB10 = New System.Windows.Forms.Label
        Me.LabelInB4 = New System.Windows.Forms.Label
        Me.LabelInB6 = New System.Windows.Forms.Label
        Me.LabelInB8 = New System.Windows.Forms.Label
        Me.LabelInB13 = New System.Windows.Forms.Label
        Me.LabelInB5 = New System.Windows.Forms.Label
        Me.LabelInB9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBoxInA1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxInA4 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelInA16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LabelInA12 = New System.Windows.Forms.Label
        Me.LabelInA1 = New System.Windows.Forms.Label
        Me.LabelInA15 = New System.Windows.Forms.Label
        Me.LabelInA2 = New System.Windows.Forms.Label
        Me.LabelInA11 = New System.Windows.Forms.Label
        Me.LabelInA3 = New System.Windows.Forms.Label
        Me.LabelInA14 = New System.Windows.Forms.Label
        Me.LabelInA7 = New System.Windows.Forms.Label
        Me.LabelInA10 = New System.Windows.Forms.Label
        Me.LabelInA4 = New System.Windows.Forms.Label
        Me.LabelInA6 = New System.Windows.Forms.Label
        Me.LabelInA8 = New System.Windows.Forms.Label
        Me.LabelInA13 = New System.Windows.Forms.Label
        Me.LabelInA5 = New System.Windows.Forms.Label
        Me.LabelInA9 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel0.SuspendLayout()
        Me.GroupBox0.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBoxInC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBoxInB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInB4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxInA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxInA4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel0
        '
        Me.Panel0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel0.Controls.Add(Me.GroupBox0)
        Me.Panel0.Controls.Add(Me.CheckBox1)
        Me.Panel0.Location = New System.Drawing.Point(53, 3)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(757, 534)
        Me.Panel0.TabIndex = 1
        '
        'GroupBox0
        '
        Me.GroupBox0.Controls.Add(Me.GroupBox3)
        Me.GroupBox0.Controls.Add(Me.GroupBox2)
        Me.GroupBox0.Controls.Add(Me.GroupBox1)
        Me.GroupBox0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox0.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox0.Location = New System.Drawing.Point(19, 7)
        Me.GroupBox0.Name = "GroupBox0"
        Me.GroupBox0.Size = New System.Drawing.Size(719, 497)
        Me.GroupBox0.TabIndex = 55
        Me.GroupBox0.TabStop = False
        Me.GroupBox0.Text = "扩展输入模块"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.LabelInC16)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.LabelInC12)
        Me.GroupBox3.Controls.Add(Me.LabelInC1)
        Me.GroupBox3.Controls.Add(Me.LabelInC15)
        Me.GroupBox3.Controls.Add(Me.LabelInC2)
        Me.GroupBox3.Controls.Add(Me.LabelInC11)
        Me.GroupBox3.Controls.Add(Me.LabelInC3)
        Me.GroupBox3.Controls.Add(Me.LabelInC14)
        Me.GroupBox3.Controls.Add(Me.LabelInC7)
        Me.GroupBox3.Controls.Add(Me.LabelInC10)
        Me.GroupBox3.Controls.Add(Me.LabelInC4)
        Me.GroupBox3.Controls.Add(Me.LabelInC6)
        Me.GroupBox3.Controls.Add(Me.LabelInC8)
        Me.GroupBox3.Controls.Add(Me.LabelInC13)
        Me.GroupBox3.Controls.Add(Me.LabelInC5)
        Me.GroupBox3.Controls.Add(Me.LabelInC9)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(484, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox3.Size = New System.Drawing.Size(221, 451)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "6"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBoxInC1)
        Me.Panel3.Controls.Add(Me.PictureBoxInC16)
        Me.Panel3.Controls.Add(Me.PictureBoxInC15)
        Me.Panel3.Controls.Add(Me.PictureBoxInC12)
        Me.Panel3.Controls.Add(Me.PictureBoxInC14)
        Me.Panel3.Controls.Add(Me.PictureBoxInC11)
        Me.Panel3.Controls.Add(Me.PictureBoxInC10)
        Me.Panel3.Controls.Add(Me.PictureBoxInC6)
        Me.Panel3.Controls.Add(Me.PictureBoxInC13)
        Me.Panel3.Controls.Add(Me.PictureBoxInC2)
        Me.Panel3.Controls.Add(Me.PictureBoxInC9)
        Me.Panel3.Controls.Add(Me.PictureBoxInC5)
        Me.Panel3.Controls.Add(Me.PictureBoxInC3)
        Me.Panel3.Controls.Add(Me.PictureBoxInC8)
        Me.Panel3.Controls.Add(Me.PictureBoxInC7)
        Me.Panel3.Controls.Add(Me.PictureBoxInC4)
        Me.Panel3.Location = New System.Drawing.Point(177, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(38, 414)
        Me.Panel3.TabIndex = 2
        '
        'PictureBoxInC1
        '
        Me.PictureBoxInC1.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxInC1.Name = "PictureBoxInC1"
        Me.PictureBoxInC1.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC1.TabIndex = 1
        Me.PictureBoxInC1.TabStop = False
        '
        'PictureBoxInC16
        '
        Me.PictureBoxInC16.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxInC16.Name = "PictureBoxInC16"
        Me.PictureBoxInC16.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC16.TabIndex = 1
        Me.PictureBoxInC16.TabStop = False
        '
        'PictureBoxInC15
        '
        Me.PictureBoxInC15.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxInC15.Name = "PictureBoxInC15"
        Me.PictureBoxInC15.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC15.TabIndex = 1
        Me.PictureBoxInC15.TabStop = False
        '
        'PictureBoxInC12
        '
        Me.PictureBoxInC12.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxInC12.Name = "PictureBoxInC12"
        Me.PictureBoxInC12.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC12.TabIndex = 1
        Me.PictureBoxInC12.TabStop = False
        '
        'PictureBoxInC14
        '
        Me.PictureBoxInC14.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxInC14.Name = "PictureBoxInC14"
        Me.PictureBoxInC14.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC14.TabIndex = 1
        Me.PictureBoxInC14.TabStop = False
        '
        'PictureBoxInC11
        '
        Me.PictureBoxInC11.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxInC11.Name = "PictureBoxInC11"
        Me.PictureBoxInC11.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC11.TabIndex = 1
        Me.PictureBoxInC11.TabStop = False
        '
        'PictureBoxInC10
        '
        Me.PictureBoxInC10.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxInC10.Name = "PictureBoxInC10"
        Me.PictureBoxInC10.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC10.TabIndex = 1
        Me.PictureBoxInC10.TabStop = False
        '
        'PictureBoxInC6
        '
        Me.PictureBoxInC6.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxInC6.Name = "PictureBoxInC6"
        Me.PictureBoxInC6.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC6.TabIndex = 1
        Me.PictureBoxInC6.TabStop = False
        '
        'PictureBoxInC13
        '
        Me.PictureBoxInC13.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxInC13.Name = "PictureBoxInC13"
        Me.PictureBoxInC13.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC13.TabIndex = 1
        Me.PictureBoxInC13.TabStop = False
        '
        'PictureBoxInC2
        '
        Me.PictureBoxInC2.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxInC2.Name = "PictureBoxInC2"
        Me.PictureBoxInC2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC2.TabIndex = 1
        Me.PictureBoxInC2.TabStop = False
        '
        'PictureBoxInC9
        '
        Me.PictureBoxInC9.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxInC9.Name = "PictureBoxInC9"
        Me.PictureBoxInC9.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC9.TabIndex = 1
        Me.PictureBoxInC9.TabStop = False
        '
        'PictureBoxInC5
        '
        Me.PictureBoxInC5.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxInC5.Name = "PictureBoxInC5"
        Me.PictureBoxInC5.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC5.TabIndex = 1
        Me.PictureBoxInC5.TabStop = False
        '
        'PictureBoxInC3
        '
        Me.PictureBoxInC3.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxInC3.Name = "PictureBoxInC3"
        Me.PictureBoxInC3.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC3.TabIndex = 1
        Me.PictureBoxInC3.TabStop = False
        '
        'PictureBoxInC8
        '
        Me.PictureBoxInC8.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxInC8.Name = "PictureBoxInC8"
        Me.PictureBoxInC8.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC8.TabIndex = 1
        Me.PictureBoxInC8.TabStop = False
        '
        'PictureBoxInC7
        '
        Me.PictureBoxInC7.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxInC7.Name = "PictureBoxInC7"
        Me.PictureBoxInC7.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC7.TabIndex = 1
        Me.PictureBoxInC7.TabStop = False
        '
        'PictureBoxInC4
        '
        Me.PictureBoxInC4.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInC4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxInC4.Name = "PictureBoxInC4"
        Me.PictureBoxInC4.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInC4.TabIndex = 1
        Me.PictureBoxInC4.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(592, 379)
        Me.Label3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 44)
        Me.Label3.TabIndex = 130
        '
        'LabelInC16
        '
        Me.LabelInC16.AutoSize = True
        Me.LabelInC16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC16.ForeColor = System.Drawing.Color.Black
        Me.LabelInC16.Location = New System.Drawing.Point(14, 417)
        Me.LabelInC16.Name = "LabelInC16"
        Me.LabelInC16.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC16.TabIndex = 0
        Me.LabelInC16.Text = "可编程输入口16"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(592, 335)
        Me.Label4.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 44)
        Me.Label4.TabIndex = 125
        '
        'LabelInC12
        '
        Me.LabelInC12.AutoSize = True
        Me.LabelInC12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC12.ForeColor = System.Drawing.Color.Black
        Me.LabelInC12.Location = New System.Drawing.Point(14, 315)
        Me.LabelInC12.Name = "LabelInC12"
        Me.LabelInC12.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC12.TabIndex = 0
        Me.LabelInC12.Text = "可编程输入口12"
        '
        'LabelInC1
        '
        Me.LabelInC1.AutoSize = True
        Me.LabelInC1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC1.ForeColor = System.Drawing.Color.Black
        Me.LabelInC1.Location = New System.Drawing.Point(13, 30)
        Me.LabelInC1.Name = "LabelInC1"
        Me.LabelInC1.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC1.TabIndex = 0
        Me.LabelInC1.Text = "可编程输入口1"
        '
        'LabelInC15
        '
        Me.LabelInC15.AutoSize = True
        Me.LabelInC15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC15.ForeColor = System.Drawing.Color.Black
        Me.LabelInC15.Location = New System.Drawing.Point(14, 392)
        Me.LabelInC15.Name = "LabelInC15"
        Me.LabelInC15.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC15.TabIndex = 0
        Me.LabelInC15.Text = "可编程输入口15"
        '
        'LabelInC2
        '
        Me.LabelInC2.AutoSize = True
        Me.LabelInC2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC2.ForeColor = System.Drawing.Color.Black
        Me.LabelInC2.Location = New System.Drawing.Point(14, 56)
        Me.LabelInC2.Name = "LabelInC2"
        Me.LabelInC2.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC2.TabIndex = 0
        Me.LabelInC2.Text = "可编程输入口2"
        '
        'LabelInC11
        '
        Me.LabelInC11.AutoSize = True
        Me.LabelInC11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC11.ForeColor = System.Drawing.Color.Black
        Me.LabelInC11.Location = New System.Drawing.Point(14, 290)
        Me.LabelInC11.Name = "LabelInC11"
        Me.LabelInC11.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC11.TabIndex = 0
        Me.LabelInC11.Text = "可编程输入口11"
        '
        'LabelInC3
        '
        Me.LabelInC3.AutoSize = True
        Me.LabelInC3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC3.ForeColor = System.Drawing.Color.Black
        Me.LabelInC3.Location = New System.Drawing.Point(14, 82)
        Me.LabelInC3.Name = "LabelInC3"
        Me.LabelInC3.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC3.TabIndex = 0
        Me.LabelInC3.Text = "可编程输入口3"
        '
        'LabelInC14
        '
        Me.LabelInC14.AutoSize = True
        Me.LabelInC14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC14.ForeColor = System.Drawing.Color.Black
        Me.LabelInC14.Location = New System.Drawing.Point(14, 366)
        Me.LabelInC14.Name = "LabelInC14"
        Me.LabelInC14.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC14.TabIndex = 0
        Me.LabelInC14.Text = "可编程输入口14"
        '
        'LabelInC7
        '
        Me.LabelInC7.AutoSize = True
        Me.LabelInC7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC7.ForeColor = System.Drawing.Color.Black
        Me.LabelInC7.Location = New System.Drawing.Point(14, 186)
        Me.LabelInC7.Name = "LabelInC7"
        Me.LabelInC7.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC7.TabIndex = 0
        Me.LabelInC7.Text = "可编程输入口7"
        '
        'LabelInC10
        '
        Me.LabelInC10.AutoSize = True
        Me.LabelInC10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC10.ForeColor = System.Drawing.Color.Black
        Me.LabelInC10.Location = New System.Drawing.Point(14, 264)
        Me.LabelInC10.Name = "LabelInC10"
        Me.LabelInC10.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC10.TabIndex = 0
        Me.LabelInC10.Text = "可编程输入口10"
        '
        'LabelInC4
        '
        Me.LabelInC4.AutoSize = True
        Me.LabelInC4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC4.ForeColor = System.Drawing.Color.Black
        Me.LabelInC4.Location = New System.Drawing.Point(14, 108)
        Me.LabelInC4.Name = "LabelInC4"
        Me.LabelInC4.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC4.TabIndex = 0
        Me.LabelInC4.Text = "可编程输入口4"
        '
        'LabelInC6
        '
        Me.LabelInC6.AutoSize = True
        Me.LabelInC6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC6.ForeColor = System.Drawing.Color.Black
        Me.LabelInC6.Location = New System.Drawing.Point(14, 160)
        Me.LabelInC6.Name = "LabelInC6"
        Me.LabelInC6.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC6.TabIndex = 0
        Me.LabelInC6.Text = "可编程输入口6"
        '
        'LabelInC8
        '
        Me.LabelInC8.AutoSize = True
        Me.LabelInC8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC8.ForeColor = System.Drawing.Color.Black
        Me.LabelInC8.Location = New System.Drawing.Point(14, 212)
        Me.LabelInC8.Name = "LabelInC8"
        Me.LabelInC8.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC8.TabIndex = 0
        Me.LabelInC8.Text = "可编程输入口8"
        '
        'LabelInC13
        '
        Me.LabelInC13.AutoSize = True
        Me.LabelInC13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC13.ForeColor = System.Drawing.Color.Black
        Me.LabelInC13.Location = New System.Drawing.Point(14, 340)
        Me.LabelInC13.Name = "LabelInC13"
        Me.LabelInC13.Size = New System.Drawing.Size(89, 12)
        Me.LabelInC13.TabIndex = 0
        Me.LabelInC13.Text = "可编程输入口13"
        '
        'LabelInC5
        '
        Me.LabelInC5.AutoSize = True
        Me.LabelInC5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC5.ForeColor = System.Drawing.Color.Black
        Me.LabelInC5.Location = New System.Drawing.Point(14, 134)
        Me.LabelInC5.Name = "LabelInC5"
        Me.LabelInC5.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC5.TabIndex = 0
        Me.LabelInC5.Text = "可编程输入口5"
        '
        'LabelInC9
        '
        Me.LabelInC9.AutoSize = True
        Me.LabelInC9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInC9.ForeColor = System.Drawing.Color.Black
        Me.LabelInC9.Location = New System.Drawing.Point(14, 238)
        Me.LabelInC9.Name = "LabelInC9"
        Me.LabelInC9.Size = New System.Drawing.Size(83, 12)
        Me.LabelInC9.TabIndex = 0
        Me.LabelInC9.Text = "可编程输入口9"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.LabelInB16)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LabelInB12)
        Me.GroupBox2.Controls.Add(Me.LabelInB1)
        Me.GroupBox2.Controls.Add(Me.LabelInB15)
        Me.GroupBox2.Controls.Add(Me.LabelInB2)
        Me.GroupBox2.Controls.Add(Me.LabelInB11)
        Me.GroupBox2.Controls.Add(Me.LabelInB3)
        Me.GroupBox2.Controls.Add(Me.LabelInB14)
        Me.GroupBox2.Controls.Add(Me.LabelInB7)
        Me.GroupBox2.Controls.Add(Me.LabelInB10)
        Me.GroupBox2.Controls.Add(Me.LabelInB4)
        Me.GroupBox2.Controls.Add(Me.LabelInB6)
        Me.GroupBox2.Controls.Add(Me.LabelInB8)
        Me.GroupBox2.Controls.Add(Me.LabelInB13)
        Me.GroupBox2.Controls.Add(Me.LabelInB5)
        Me.GroupBox2.Controls.Add(Me.LabelInB9)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(248, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox2.Size = New System.Drawing.Size(221, 451)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "5"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBoxInB1)
        Me.Panel2.Controls.Add(Me.PictureBoxInB16)
        Me.Panel2.Controls.Add(Me.PictureBoxInB15)
        Me.Panel2.Controls.Add(Me.PictureBoxInB12)
        Me.Panel2.Controls.Add(Me.PictureBoxInB14)
        Me.Panel2.Controls.Add(Me.PictureBoxInB11)
        Me.Panel2.Controls.Add(Me.PictureBoxInB10)
        Me.Panel2.Controls.Add(Me.PictureBoxInB6)
        Me.Panel2.Controls.Add(Me.PictureBoxInB13)
        Me.Panel2.Controls.Add(Me.PictureBoxInB2)
        Me.Panel2.Controls.Add(Me.PictureBoxInB9)
        Me.Panel2.Controls.Add(Me.PictureBoxInB5)
        Me.Panel2.Controls.Add(Me.PictureBoxInB3)
        Me.Panel2.Controls.Add(Me.PictureBoxInB8)
        Me.Panel2.Controls.Add(Me.PictureBoxInB7)
        Me.Panel2.Controls.Add(Me.PictureBoxInB4)
        Me.Panel2.Location = New System.Drawing.Point(177, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(38, 414)
        Me.Panel2.TabIndex = 2
        '
        'PictureBoxInB1
        '
        Me.PictureBoxInB1.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxInB1.Name = "PictureBoxInB1"
        Me.PictureBoxInB1.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB1.TabIndex = 1
        Me.PictureBoxInB1.TabStop = False
        '
        'PictureBoxInB16
        '
        Me.PictureBoxInB16.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxInB16.Name = "PictureBoxInB16"
        Me.PictureBoxInB16.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB16.TabIndex = 1
        Me.PictureBoxInB16.TabStop = False
        '
        'PictureBoxInB15
        '
        Me.PictureBoxInB15.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxInB15.Name = "PictureBoxInB15"
        Me.PictureBoxInB15.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB15.TabIndex = 1
        Me.PictureBoxInB15.TabStop = False
        '
        'PictureBoxInB12
        '
        Me.PictureBoxInB12.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxInB12.Name = "PictureBoxInB12"
        Me.PictureBoxInB12.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB12.TabIndex = 1
        Me.PictureBoxInB12.TabStop = False
        '
        'PictureBoxInB14
        '
        Me.PictureBoxInB14.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxInB14.Name = "PictureBoxInB14"
        Me.PictureBoxInB14.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB14.TabIndex = 1
        Me.PictureBoxInB14.TabStop = False
        '
        'PictureBoxInB11
        '
        Me.PictureBoxInB11.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxInB11.Name = "PictureBoxInB11"
        Me.PictureBoxInB11.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB11.TabIndex = 1
        Me.PictureBoxInB11.TabStop = False
        '
        'PictureBoxInB10
        '
        Me.PictureBoxInB10.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxInB10.Name = "PictureBoxInB10"
        Me.PictureBoxInB10.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB10.TabIndex = 1
        Me.PictureBoxInB10.TabStop = False
        '
        'PictureBoxInB6
        '
        Me.PictureBoxInB6.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxInB6.Name = "PictureBoxInB6"
        Me.PictureBoxInB6.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB6.TabIndex = 1
        Me.PictureBoxInB6.TabStop = False
        '
        'PictureBoxInB13
        '
        Me.PictureBoxInB13.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxInB13.Name = "PictureBoxInB13"
        Me.PictureBoxInB13.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB13.TabIndex = 1
        Me.PictureBoxInB13.TabStop = False
        '
        'PictureBoxInB2
        '
        Me.PictureBoxInB2.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxInB2.Name = "PictureBoxInB2"
        Me.PictureBoxInB2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB2.TabIndex = 1
        Me.PictureBoxInB2.TabStop = False
        '
        'PictureBoxInB9
        '
        Me.PictureBoxInB9.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxInB9.Name = "PictureBoxInB9"
        Me.PictureBoxInB9.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB9.TabIndex = 1
        Me.PictureBoxInB9.TabStop = False
        '
        'PictureBoxInB5
        '
        Me.PictureBoxInB5.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxInB5.Name = "PictureBoxInB5"
        Me.PictureBoxInB5.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB5.TabIndex = 1
        Me.PictureBoxInB5.TabStop = False
        '
        'PictureBoxInB3
        '
        Me.PictureBoxInB3.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxInB3.Name = "PictureBoxInB3"
        Me.PictureBoxInB3.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB3.TabIndex = 1
        Me.PictureBoxInB3.TabStop = False
        '
        'PictureBoxInB8
        '
        Me.PictureBoxInB8.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxInB8.Name = "PictureBoxInB8"
        Me.PictureBoxInB8.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB8.TabIndex = 1
        Me.PictureBoxInB8.TabStop = False
        '
        'PictureBoxInB7
        '
        Me.PictureBoxInB7.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxInB7.Name = "PictureBoxInB7"
        Me.PictureBoxInB7.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB7.TabIndex = 1
        Me.PictureBoxInB7.TabStop = False
        '
        'PictureBoxInB4
        '
        Me.PictureBoxInB4.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInB4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxInB4.Name = "PictureBoxInB4"
        Me.PictureBoxInB4.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInB4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInB4.TabIndex = 1
        Me.PictureBoxInB4.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(592, 379)
        Me.Label1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 44)
        Me.Label1.TabIndex = 130
        '
        'LabelInB16
        '
        Me.LabelInB16.AutoSize = True
        Me.LabelInB16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB16.ForeColor = System.Drawing.Color.Black
        Me.LabelInB16.Location = New System.Drawing.Point(14, 417)
        Me.LabelInB16.Name = "LabelInB16"
        Me.LabelInB16.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB16.TabIndex = 0
        Me.LabelInB16.Text = "可编程输入口16"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(592, 335)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 44)
        Me.Label2.TabIndex = 125
        '
        'LabelInB12
        '
        Me.LabelInB12.AutoSize = True
        Me.LabelInB12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB12.ForeColor = System.Drawing.Color.Black
        Me.LabelInB12.Location = New System.Drawing.Point(14, 315)
        Me.LabelInB12.Name = "LabelInB12"
        Me.LabelInB12.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB12.TabIndex = 0
        Me.LabelInB12.Text = "可编程输入口12"
        '
        'LabelInB1
        '
        Me.LabelInB1.AutoSize = True
        Me.LabelInB1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB1.ForeColor = System.Drawing.Color.Black
        Me.LabelInB1.Location = New System.Drawing.Point(13, 30)
        Me.LabelInB1.Name = "LabelInB1"
        Me.LabelInB1.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB1.TabIndex = 0
        Me.LabelInB1.Text = "可编程输入口1"
        '
        'LabelInB15
        '
        Me.LabelInB15.AutoSize = True
        Me.LabelInB15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB15.ForeColor = System.Drawing.Color.Black
        Me.LabelInB15.Location = New System.Drawing.Point(14, 392)
        Me.LabelInB15.Name = "LabelInB15"
        Me.LabelInB15.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB15.TabIndex = 0
        Me.LabelInB15.Text = "可编程输入口15"
        '
        'LabelInB2
        '
        Me.LabelInB2.AutoSize = True
        Me.LabelInB2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB2.ForeColor = System.Drawing.Color.Black
        Me.LabelInB2.Location = New System.Drawing.Point(14, 56)
        Me.LabelInB2.Name = "LabelInB2"
        Me.LabelInB2.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB2.TabIndex = 0
        Me.LabelInB2.Text = "可编程输入口2"
        '
        'LabelInB11
        '
        Me.LabelInB11.AutoSize = True
        Me.LabelInB11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB11.ForeColor = System.Drawing.Color.Black
        Me.LabelInB11.Location = New System.Drawing.Point(14, 290)
        Me.LabelInB11.Name = "LabelInB11"
        Me.LabelInB11.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB11.TabIndex = 0
        Me.LabelInB11.Text = "可编程输入口11"
        '
        'LabelInB3
        '
        Me.LabelInB3.AutoSize = True
        Me.LabelInB3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB3.ForeColor = System.Drawing.Color.Black
        Me.LabelInB3.Location = New System.Drawing.Point(14, 82)
        Me.LabelInB3.Name = "LabelInB3"
        Me.LabelInB3.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB3.TabIndex = 0
        Me.LabelInB3.Text = "可编程输入口3"
        '
        'LabelInB14
        '
        Me.LabelInB14.AutoSize = True
        Me.LabelInB14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB14.ForeColor = System.Drawing.Color.Black
        Me.LabelInB14.Location = New System.Drawing.Point(14, 366)
        Me.LabelInB14.Name = "LabelInB14"
        Me.LabelInB14.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB14.TabIndex = 0
        Me.LabelInB14.Text = "可编程输入口14"
        '
        'LabelInB7
        '
        Me.LabelInB7.AutoSize = True
        Me.LabelInB7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB7.ForeColor = System.Drawing.Color.Black
        Me.LabelInB7.Location = New System.Drawing.Point(14, 186)
        Me.LabelInB7.Name = "LabelInB7"
        Me.LabelInB7.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB7.TabIndex = 0
        Me.LabelInB7.Text = "可编程输入口7"
        '
        'LabelInB10
        '
        Me.LabelInB10.AutoSize = True
        Me.LabelInB10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB10.ForeColor = System.Drawing.Color.Black
        Me.LabelInB10.Location = New System.Drawing.Point(14, 264)
        Me.LabelInB10.Name = "LabelInB10"
        Me.LabelInB10.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB10.TabIndex = 0
        Me.LabelInB10.Text = "可编程输入口10"
        '
        'LabelInB4
        '
        Me.LabelInB4.AutoSize = True
        Me.LabelInB4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB4.ForeColor = System.Drawing.Color.Black
        Me.LabelInB4.Location = New System.Drawing.Point(14, 108)
        Me.LabelInB4.Name = "LabelInB4"
        Me.LabelInB4.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB4.TabIndex = 0
        Me.LabelInB4.Text = "可编程输入口4"
        '
        'LabelInB6
        '
        Me.LabelInB6.AutoSize = True
        Me.LabelInB6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB6.ForeColor = System.Drawing.Color.Black
        Me.LabelInB6.Location = New System.Drawing.Point(14, 160)
        Me.LabelInB6.Name = "LabelInB6"
        Me.LabelInB6.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB6.TabIndex = 0
        Me.LabelInB6.Text = "可编程输入口6"
        '
        'LabelInB8
        '
        Me.LabelInB8.AutoSize = True
        Me.LabelInB8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB8.ForeColor = System.Drawing.Color.Black
        Me.LabelInB8.Location = New System.Drawing.Point(14, 212)
        Me.LabelInB8.Name = "LabelInB8"
        Me.LabelInB8.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB8.TabIndex = 0
        Me.LabelInB8.Text = "可编程输入口8"
        '
        'LabelInB13
        '
        Me.LabelInB13.AutoSize = True
        Me.LabelInB13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB13.ForeColor = System.Drawing.Color.Black
        Me.LabelInB13.Location = New System.Drawing.Point(14, 340)
        Me.LabelInB13.Name = "LabelInB13"
        Me.LabelInB13.Size = New System.Drawing.Size(89, 12)
        Me.LabelInB13.TabIndex = 0
        Me.LabelInB13.Text = "可编程输入口13"
        '
        'LabelInB5
        '
        Me.LabelInB5.AutoSize = True
        Me.LabelInB5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB5.ForeColor = System.Drawing.Color.Black
        Me.LabelInB5.Location = New System.Drawing.Point(14, 134)
        Me.LabelInB5.Name = "LabelInB5"
        Me.LabelInB5.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB5.TabIndex = 0
        Me.LabelInB5.Text = "可编程输入口5"
        '
        'LabelInB9
        '
        Me.LabelInB9.AutoSize = True
        Me.LabelInB9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInB9.ForeColor = System.Drawing.Color.Black
        Me.LabelInB9.Location = New System.Drawing.Point(14, 238)
        Me.LabelInB9.Name = "LabelInB9"
        Me.LabelInB9.Size = New System.Drawing.Size(83, 12)
        Me.LabelInB9.TabIndex = 0
        Me.LabelInB9.Text = "可编程输入口9"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LabelInA16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.LabelInA12)
        Me.GroupBox1.Controls.Add(Me.LabelInA1)
        Me.GroupBox1.Controls.Add(Me.LabelInA15)
        Me.GroupBox1.Controls.Add(Me.LabelInA2)
        Me.GroupBox1.Controls.Add(Me.LabelInA11)
        Me.GroupBox1.Controls.Add(Me.LabelInA3)
        Me.GroupBox1.Controls.Add(Me.LabelInA14)
        Me.GroupBox1.Controls.Add(Me.LabelInA7)
        Me.GroupBox1.Controls.Add(Me.LabelInA10)
        Me.GroupBox1.Controls.Add(Me.LabelInA4)
        Me.GroupBox1.Controls.Add(Me.LabelInA6)
        Me.GroupBox1.Controls.Add(Me.LabelInA8)
        Me.GroupBox1.Controls.Add(Me.LabelInA13)
        Me.GroupBox1.Controls.Add(Me.LabelInA5)
        Me.GroupBox1.Controls.Add(Me.LabelInA9)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(13, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox1.Size = New System.Drawing.Size(221, 451)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBoxInA1)
        Me.Panel1.Controls.Add(Me.PictureBoxInA16)
        Me.Panel1.Controls.Add(Me.PictureBoxInA15)
        Me.Panel1.Controls.Add(Me.PictureBoxInA12)
        Me.Panel1.Controls.Add(Me.PictureBoxInA14)
        Me.Panel1.Controls.Add(Me.PictureBoxInA11)
        Me.Panel1.Controls.Add(Me.PictureBoxInA10)
        Me.Panel1.Controls.Add(Me.PictureBoxInA6)
        Me.Panel1.Controls.Add(Me.PictureBoxInA13)
        Me.Panel1.Controls.Add(Me.PictureBoxInA2)
        Me.Panel1.Controls.Add(Me.PictureBoxInA9)
        Me.Panel1.Controls.Add(Me.PictureBoxInA5)
        Me.Panel1.Controls.Add(Me.PictureBoxInA3)
        Me.Panel1.Controls.Add(Me.PictureBoxInA8)
        Me.Panel1.Controls.Add(Me.PictureBoxInA7)
        Me.Panel1.Controls.Add(Me.PictureBoxInA4)
        Me.Panel1.Location = New System.Drawing.Point(177, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(38, 414)
        Me.Panel1.TabIndex = 2
        '
        'PictureBoxInA1
        '
        Me.PictureBoxInA1.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxInA1.Name = "PictureBoxInA1"
        Me.PictureBoxInA1.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA1.TabIndex = 1
        Me.PictureBoxInA1.TabStop = False
        '
        'PictureBoxInA16
        '
        Me.PictureBoxInA16.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxInA16.Name = "PictureBoxInA16"
        Me.PictureBoxInA16.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA16.TabIndex = 1
        Me.PictureBoxInA16.TabStop = False
        '
        'PictureBoxInA15
        '
        Me.PictureBoxInA15.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxInA15.Name = "PictureBoxInA15"
        Me.PictureBoxInA15.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA15.TabIndex = 1
        Me.PictureBoxInA15.TabStop = False
        '
        'PictureBoxInA12
        '
        Me.PictureBoxInA12.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxInA12.Name = "PictureBoxInA12"
        Me.PictureBoxInA12.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA12.TabIndex = 1
        Me.PictureBoxInA12.TabStop = False
        '
        'PictureBoxInA14
        '
        Me.PictureBoxInA14.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxInA14.Name = "PictureBoxInA14"
        Me.PictureBoxInA14.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA14.TabIndex = 1
        Me.PictureBoxInA14.TabStop = False
        '
        'PictureBoxInA11
        '
        Me.PictureBoxInA11.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxInA11.Name = "PictureBoxInA11"
        Me.PictureBoxInA11.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA11.TabIndex = 1
        Me.PictureBoxInA11.TabStop = False
        '
        'PictureBoxInA10
        '
        Me.PictureBoxInA10.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxInA10.Name = "PictureBoxInA10"
        Me.PictureBoxInA10.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA10.TabIndex = 1
        Me.PictureBoxInA10.TabStop = False
        '
        'PictureBoxInA6
        '
        Me.PictureBoxInA6.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxInA6.Name = "PictureBoxInA6"
        Me.PictureBoxInA6.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA6.TabIndex = 1
        Me.PictureBoxInA6.TabStop = False
        '
        'PictureBoxInA13
        '
        Me.PictureBoxInA13.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxInA13.Name = "PictureBoxInA13"
        Me.PictureBoxInA13.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA13.TabIndex = 1
        Me.PictureBoxInA13.TabStop = False
        '
        'PictureBoxInA2
        '
        Me.PictureBoxInA2.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxInA2.Name = "PictureBoxInA2"
        Me.PictureBoxInA2.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA2.TabIndex = 1
        Me.PictureBoxInA2.TabStop = False
        '
        'PictureBoxInA9
        '
        Me.PictureBoxInA9.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxInA9.Name = "PictureBoxInA9"
        Me.PictureBoxInA9.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA9.TabIndex = 1
        Me.PictureBoxInA9.TabStop = False
        '
        'PictureBoxInA5
        '
        Me.PictureBoxInA5.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxInA5.Name = "PictureBoxInA5"
        Me.PictureBoxInA5.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA5.TabIndex = 1
        Me.PictureBoxInA5.TabStop = False
        '
        'PictureBoxInA3
        '
        Me.PictureBoxInA3.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxInA3.Name = "PictureBoxInA3"
        Me.PictureBoxInA3.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA3.TabIndex = 1
        Me.PictureBoxInA3.TabStop = False
        '
        'PictureBoxInA8
        '
        Me.PictureBoxInA8.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxInA8.Name = "PictureBoxInA8"
        Me.PictureBoxInA8.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA8.TabIndex = 1
        Me.PictureBoxInA8.TabStop = False
        '
        'PictureBoxInA7
        '
        Me.PictureBoxInA7.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxInA7.Name = "PictureBoxInA7"
        Me.PictureBoxInA7.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA7.TabIndex = 1
        Me.PictureBoxInA7.TabStop = False
        '
        'PictureBoxInA4
        '
        Me.PictureBoxInA4.Image = My.Resources.Resources.开关_断
        Me.PictureBoxInA4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxInA4.Name = "PictureBoxInA4"
        Me.PictureBoxInA4.Size = New System.Drawing.Size(32, 16)
        Me.PictureBoxInA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxInA4.TabIndex = 1
        Me.PictureBoxInA4.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(592, 379)
        Me.Label8.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1, 44)
        Me.Label8.TabIndex = 130
        '
        'LabelInA16
        '
        Me.LabelInA16.AutoSize = True
        Me.LabelInA16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA16.ForeColor = System.Drawing.Color.Black
        Me.LabelInA16.Location = New System.Drawing.Point(14, 417)
        Me.LabelInA16.Name = "LabelInA16"
        Me.LabelInA16.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA16.TabIndex = 0
        Me.LabelInA16.Text = "可编程输入口16"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(592, 335)
        Me.Label15.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1, 44)
        Me.Label15.TabIndex = 125
        '
        'LabelInA12
        '
        Me.LabelInA12.AutoSize = True
        Me.LabelInA12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA12.ForeColor = System.Drawing.Color.Black
        Me.LabelInA12.Location = New System.Drawing.Point(14, 315)
        Me.LabelInA12.Name = "LabelInA12"
        Me.LabelInA12.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA12.TabIndex = 0
        Me.LabelInA12.Text = "可编程输入口12"
        '
        'LabelInA1
        '
        Me.LabelInA1.AutoSize = True
        Me.LabelInA1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA1.ForeColor = System.Drawing.Color.Black
        Me.LabelInA1.Location = New System.Drawing.Point(13, 30)
        Me.LabelInA1.Name = "LabelInA1"
        Me.LabelInA1.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA1.TabIndex = 0
        Me.LabelInA1.Text = "可编程输入口1"
        '
        'LabelInA15
        '
        Me.LabelInA15.AutoSize = True
        Me.LabelInA15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA15.ForeColor = System.Drawing.Color.Black
        Me.LabelInA15.Location = New System.Drawing.Point(14, 392)
        Me.LabelInA15.Name = "LabelInA15"
        Me.LabelInA15.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA15.TabIndex = 0
        Me.LabelInA15.Text = "可编程输入口15"
        '
        'LabelInA2
        '
        Me.LabelInA2.AutoSize = True
        Me.LabelInA2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA2.ForeColor = System.Drawing.Color.Black
        Me.LabelInA2.Location = New System.Drawing.Point(14, 56)
        Me.LabelInA2.Name = "LabelInA2"
        Me.LabelInA2.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA2.TabIndex = 0
        Me.LabelInA2.Text = "可编程输入口2"
        '
        'LabelInA11
        '
        Me.LabelInA11.AutoSize = True
        Me.LabelInA11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA11.ForeColor = System.Drawing.Color.Black
        Me.LabelInA11.Location = New System.Drawing.Point(14, 290)
        Me.LabelInA11.Name = "LabelInA11"
        Me.LabelInA11.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA11.TabIndex = 0
        Me.LabelInA11.Text = "可编程输入口11"
        '
        'LabelInA3
        '
        Me.LabelInA3.AutoSize = True
        Me.LabelInA3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA3.ForeColor = System.Drawing.Color.Black
        Me.LabelInA3.Location = New System.Drawing.Point(14, 82)
        Me.LabelInA3.Name = "LabelInA3"
        Me.LabelInA3.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA3.TabIndex = 0
        Me.LabelInA3.Text = "可编程输入口3"
        '
        'LabelInA14
        '
        Me.LabelInA14.AutoSize = True
        Me.LabelInA14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA14.ForeColor = System.Drawing.Color.Black
        Me.LabelInA14.Location = New System.Drawing.Point(14, 366)
        Me.LabelInA14.Name = "LabelInA14"
        Me.LabelInA14.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA14.TabIndex = 0
        Me.LabelInA14.Text = "可编程输入口14"
        '
        'LabelInA7
        '
        Me.LabelInA7.AutoSize = True
        Me.LabelInA7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA7.ForeColor = System.Drawing.Color.Black
        Me.LabelInA7.Location = New System.Drawing.Point(14, 186)
        Me.LabelInA7.Name = "LabelInA7"
        Me.LabelInA7.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA7.TabIndex = 0
        Me.LabelInA7.Text = "可编程输入口7"
        '
        'LabelInA10
        '
        Me.LabelInA10.AutoSize = True
        Me.LabelInA10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA10.ForeColor = System.Drawing.Color.Black
        Me.LabelInA10.Location = New System.Drawing.Point(14, 264)
        Me.LabelInA10.Name = "LabelInA10"
        Me.LabelInA10.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA10.TabIndex = 0
        Me.LabelInA10.Text = "可编程输入口10"
        '
        'LabelInA4
        '
        Me.LabelInA4.AutoSize = True
        Me.LabelInA4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA4.ForeColor = System.Drawing.Color.Black
        Me.LabelInA4.Location = New System.Drawing.Point(14, 108)
        Me.LabelInA4.Name = "LabelInA4"
        Me.LabelInA4.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA4.TabIndex = 0
        Me.LabelInA4.Text = "可编程输入口4"
        '
        'LabelInA6
        '
        Me.LabelInA6.AutoSize = True
        Me.LabelInA6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA6.ForeColor = System.Drawing.Color.Black
        Me.LabelInA6.Location = New System.Drawing.Point(14, 160)
        Me.LabelInA6.Name = "LabelInA6"
        Me.LabelInA6.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA6.TabIndex = 0
        Me.LabelInA6.Text = "可编程输入口6"
        '
        'LabelInA8
        '
        Me.LabelInA8.AutoSize = True
        Me.LabelInA8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA8.ForeColor = System.Drawing.Color.Black
        Me.LabelInA8.Location = New System.Drawing.Point(14, 212)
        Me.LabelInA8.Name = "LabelInA8"
        Me.LabelInA8.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA8.TabIndex = 0
        Me.LabelInA8.Text = "可编程输入口8"
        '
        'LabelInA13
        '
        Me.LabelInA13.AutoSize = True
        Me.LabelInA13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA13.ForeColor = System.Drawing.Color.Black
        Me.LabelInA13.Location = New System.Drawing.Point(14, 340)
        Me.LabelInA13.Name = "LabelInA13"
        Me.LabelInA13.Size = New System.Drawing.Size(89, 12)
        Me.LabelInA13.TabIndex = 0
        Me.LabelInA13.Text = "可编程输入口13"
        '
        'LabelInA5
        '
        Me.LabelInA5.AutoSize = True
        Me.LabelInA5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA5.ForeColor = System.Drawing.Color.Black
        Me.LabelInA5.Location = New System.Drawing.Point(14, 134)
        Me.LabelInA5.Name = "LabelInA5"
        Me.LabelInA5.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA5.TabIndex = 0
        Me.LabelInA5.Text = "可编程输入口5"
        '
        'LabelInA9
        '
        Me.LabelInA9.AutoSize = True
        Me.LabelInA9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelInA9.ForeColor = System.Drawing.Color.Black
        Me.LabelInA9.Location = New System.Drawing.Point(14, 238)
        Me.LabelInA9.Name = "LabelInA9"
        Me.LabelInA9.Size = New System.Drawing.Size(83, 12)
        Me.LabelInA9.TabIndex = 0
        Me.LabelInA9.Text = "可编程输入口9"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(596, 245)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(30, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = " "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_WatchExtendInput4_6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(863, 508)
        Me.Controls.Add(Me.Panel0)
        Me.Name = "Frm_WatchExtendInput4_6"
        Me.Text = "Frm_ExtendOutput"
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.GroupBox0.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBoxInC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBoxInB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInB4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxInA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxInA4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
