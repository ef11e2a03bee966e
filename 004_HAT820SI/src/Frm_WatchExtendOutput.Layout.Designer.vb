Partial Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_WatchExtendOutput))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel0 = New System.Windows.Forms.Panel
        Me.GroupBox0 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBoxOutD1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutD4 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelOutD16 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelOutD12 = New System.Windows.Forms.Label
        Me.LabelOutD1 = New System.Windows.Forms.Label
        Me.LabelOutD15 = New System.Windows.Forms.Label
        Me.LabelOutD2 = New System.Windows.Forms.Label
        Me.LabelOutD11 = New System.Windows.Forms.Label
        Me.LabelOutD3 = New System.Windows.Forms.Label
        Me.LabelOutD14 = New System.Windows.Forms.Label
        Me.LabelOutD7 = New System.Windows.Forms.Label
        Me.LabelOutD10 = New System.Windows.Forms.Label
        Me.LabelOutD4 = New System.Windows.Forms.Label
        Me.LabelOutD6 = New System.Windows.Forms.Label
        Me.LabelOutD8 = New System.Windows.Forms.Label
        Me.LabelOutD13 = New System.Windows.Forms.Label
        Me.LabelOutD5 = New System.Windows.Forms.Label
        Me.LabelOutD9 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBoxOutC1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutC4 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelOutC16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelOutC12 = New System.Windows.Forms.Label
        Me.LabelOutC1 = New System.Windows.Forms.Label
        Me.LabelOutC15 = New System.Windows.Forms.Label
        Me.LabelOutC2 = New System.Windows.Forms.Label
        Me.LabelOutC11 = New System.Windows.Forms.Label
        Me.LabelOutC3 = New System.Windows.Forms.Label
        Me.LabelOutC14 = New System.Windows.Forms.Label
        Me.LabelOutC7 = New System.Windows.Forms.Label
        Me.LabelOutC10 = New System.Windows.Forms.Label
        Me.LabelOutC4 = New System.Windows.Forms.Label
        Me.LabelOutC6 = New System.Windows.Forms.Label
        Me.LabelOutC8 = New System.Windows.Forms.Label
        Me.LabelOutC13 = New System.Windows.Forms.Label
        Me.LabelOutC5 = New System.Windows.Forms.Label
        Me.LabelOutC9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBoxOutB1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutB4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelOutB16 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelOutB12 = New System.Windows.Forms.Label
        Me.LabelOutB1 = New System.Windows.Forms.Label
        Me.LabelOutB15 = New System.Windows.Forms.Label
        Me.LabelOutB2 = New System.Windows.Forms.Label
        Me.LabelOutB11 = New System.Windows.Forms.Label
        Me.LabelOutB3 = New System.Windows.Forms.Label
        Me.LabelOutB14 = New System.Windows.Forms.Label
        Me.LabelOutB7 = New System.Windows.Forms.Label
        Me.LabelOutB10 = New System.Windows.Forms.Label
        Me.LabelOutB4 = New System.Windows.Forms.Label
        Me.LabelOutB6 = New System.Windows.Forms.Label
        Me.LabelOutB8 = New System.Windows.Forms.Label
        Me.LabelOutB13 = New System.Windows.Forms.Label
        Me.LabelOutB5 = New System.Windows.Forms.Label
        Me.LabelOutB9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBoxOutA1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA16 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA15 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA12 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA14 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA11 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA10 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA13 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA9 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA5 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA8 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA7 = New System.Windows.Forms.PictureBox
        Me.PictureBoxOutA4 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelOutA16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LabelOutA12 = New System.Windows.Forms.Label
        Me.LabelOutA1 = New System.Windows.Forms.Label
        Me.LabelOutA15 = New System.Windows.Forms.Label
        Me.LabelOutA2 = New System.Windows.Forms.Label
        Me.LabelOutA11 = New System.Windows.Forms.Label
        Me.LabelOutA3 = New System.Windows.Forms.Label
        Me.LabelOutA14 = New System.Windows.Forms.Label
        Me.LabelOutA7 = New System.Windows.Forms.Label
        Me.LabelOutA10 = New System.Windows.Forms.Label
        Me.LabelOutA4 = New System.Windows.Forms.Label
        Me.LabelOutA6 = New System.Windows.Forms.Label
        Me.LabelOutA8 = New System.Windows.Forms.Label
        Me.LabelOutA13 = New System.Windows.Forms.Label
        Me.LabelOutA5 = New System.Windows.Forms.Label
        Me.LabelOutA9 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel0.SuspendLayout()
        Me.GroupBox0.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBoxOutD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutD4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBoxOutC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutC4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBoxOutB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutB4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxOutA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOutA4, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel0.Location = New System.Drawing.Point(38, 0)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(643, 959)
        Me.Panel0.TabIndex = 1
        '
        'GroupBox0
        '
        Me.GroupBox0.Controls.Add(Me.GroupBox4)
        Me.GroupBox0.Controls.Add(Me.GroupBox3)
        Me.GroupBox0.Controls.Add(Me.GroupBox2)
        Me.GroupBox0.Controls.Add(Me.GroupBox1)
        Me.GroupBox0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox0.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox0.Location = New System.Drawing.Point(18, 7)
        Me.GroupBox0.Name = "GroupBox0"
        Me.GroupBox0.Size = New System.Drawing.Size(605, 949)
        Me.GroupBox0.TabIndex = 55
        Me.GroupBox0.TabStop = False
        Me.GroupBox0.Text = "扩展输出模块"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel4)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.LabelOutD16)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.LabelOutD12)
        Me.GroupBox4.Controls.Add(Me.LabelOutD1)
        Me.GroupBox4.Controls.Add(Me.LabelOutD15)
        Me.GroupBox4.Controls.Add(Me.LabelOutD2)
        Me.GroupBox4.Controls.Add(Me.LabelOutD11)
        Me.GroupBox4.Controls.Add(Me.LabelOutD3)
        Me.GroupBox4.Controls.Add(Me.LabelOutD14)
        Me.GroupBox4.Controls.Add(Me.LabelOutD7)
        Me.GroupBox4.Controls.Add(Me.LabelOutD10)
        Me.GroupBox4.Controls.Add(Me.LabelOutD4)
        Me.GroupBox4.Controls.Add(Me.LabelOutD6)
        Me.GroupBox4.Controls.Add(Me.LabelOutD8)
        Me.GroupBox4.Controls.Add(Me.LabelOutD13)
        Me.GroupBox4.Controls.Add(Me.LabelOutD5)
        Me.GroupBox4.Controls.Add(Me.LabelOutD9)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(300, 483)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox4.Size = New System.Drawing.Size(232, 451)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "4"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBoxOutD1)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD16)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD15)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD12)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD14)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD11)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD10)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD6)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD13)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD2)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD9)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD5)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD3)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD8)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD7)
        Me.Panel4.Controls.Add(Me.PictureBoxOutD4)
        Me.Panel4.Location = New System.Drawing.Point(198, 27)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(24, 414)
        Me.Panel4.TabIndex = 2
        '
        'PictureBoxOutD1
        '
        Me.PictureBoxOutD1.Image = CType(resources.GetObject("PictureBoxOutD1.Image"), System.Drawing.Image)
        Me.PictureBoxOutD1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxOutD1.Name = "PictureBoxOutD1"
        Me.PictureBoxOutD1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD1.TabIndex = 1
        Me.PictureBoxOutD1.TabStop = False
        '
        'PictureBoxOutD16
        '
        Me.PictureBoxOutD16.Image = CType(resources.GetObject("PictureBoxOutD16.Image"), System.Drawing.Image)
        Me.PictureBoxOutD16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxOutD16.Name = "PictureBoxOutD16"
        Me.PictureBoxOutD16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD16.TabIndex = 1
        Me.PictureBoxOutD16.TabStop = False
        '
        'PictureBoxOutD15
        '
        Me.PictureBoxOutD15.Image = CType(resources.GetObject("PictureBoxOutD15.Image"), System.Drawing.Image)
        Me.PictureBoxOutD15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxOutD15.Name = "PictureBoxOutD15"
        Me.PictureBoxOutD15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD15.TabIndex = 1
        Me.PictureBoxOutD15.TabStop = False
        '
        'PictureBoxOutD12
        '
        Me.PictureBoxOutD12.Image = CType(resources.GetObject("PictureBoxOutD12.Image"), System.Drawing.Image)
        Me.PictureBoxOutD12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxOutD12.Name = "PictureBoxOutD12"
        Me.PictureBoxOutD12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD12.TabIndex = 1
        Me.PictureBoxOutD12.TabStop = False
        '
        'PictureBoxOutD14
        '
        Me.PictureBoxOutD14.Image = CType(resources.GetObject("PictureBoxOutD14.Image"), System.Drawing.Image)
        Me.PictureBoxOutD14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxOutD14.Name = "PictureBoxOutD14"
        Me.PictureBoxOutD14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD14.TabIndex = 1
        Me.PictureBoxOutD14.TabStop = False
        '
        'PictureBoxOutD11
        '
        Me.PictureBoxOutD11.Image = CType(resources.GetObject("PictureBoxOutD11.Image"), System.Drawing.Image)
        Me.PictureBoxOutD11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxOutD11.Name = "PictureBoxOutD11"
        Me.PictureBoxOutD11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD11.TabIndex = 1
        Me.PictureBoxOutD11.TabStop = False
        '
        'PictureBoxOutD10
        '
        Me.PictureBoxOutD10.Image = CType(resources.GetObject("PictureBoxOutD10.Image"), System.Drawing.Image)
        Me.PictureBoxOutD10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxOutD10.Name = "PictureBoxOutD10"
        Me.PictureBoxOutD10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD10.TabIndex = 1
        Me.PictureBoxOutD10.TabStop = False
        '
        'PictureBoxOutD6
        '
        Me.PictureBoxOutD6.Image = CType(resources.GetObject("PictureBoxOutD6.Image"), System.Drawing.Image)
        Me.PictureBoxOutD6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxOutD6.Name = "PictureBoxOutD6"
        Me.PictureBoxOutD6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD6.TabIndex = 1
        Me.PictureBoxOutD6.TabStop = False
        '
        'PictureBoxOutD13
        '
        Me.PictureBoxOutD13.Image = CType(resources.GetObject("PictureBoxOutD13.Image"), System.Drawing.Image)
        Me.PictureBoxOutD13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxOutD13.Name = "PictureBoxOutD13"
        Me.PictureBoxOutD13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD13.TabIndex = 1
        Me.PictureBoxOutD13.TabStop = False
        '
        'PictureBoxOutD2
        '
        Me.PictureBoxOutD2.Image = CType(resources.GetObject("PictureBoxOutD2.Image"), System.Drawing.Image)
        Me.PictureBoxOutD2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxOutD2.Name = "PictureBoxOutD2"
        Me.PictureBoxOutD2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD2.TabIndex = 1
        Me.PictureBoxOutD2.TabStop = False
        '
        'PictureBoxOutD9
        '
        Me.PictureBoxOutD9.Image = CType(resources.GetObject("PictureBoxOutD9.Image"), System.Drawing.Image)
        Me.PictureBoxOutD9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxOutD9.Name = "PictureBoxOutD9"
        Me.PictureBoxOutD9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD9.TabIndex = 1
        Me.PictureBoxOutD9.TabStop = False
        '
        'PictureBoxOutD5
        '
        Me.PictureBoxOutD5.Image = CType(resources.GetObject("PictureBoxOutD5.Image"), System.Drawing.Image)
        Me.PictureBoxOutD5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxOutD5.Name = "PictureBoxOutD5"
        Me.PictureBoxOutD5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD5.TabIndex = 1
        Me.PictureBoxOutD5.TabStop = False
        '
        'PictureBoxOutD3
        '
        Me.PictureBoxOutD3.Image = CType(resources.GetObject("PictureBoxOutD3.Image"), System.Drawing.Image)
        Me.PictureBoxOutD3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxOutD3.Name = "PictureBoxOutD3"
        Me.PictureBoxOutD3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD3.TabIndex = 1
        Me.PictureBoxOutD3.TabStop = False
        '
        'PictureBoxOutD8
        '
        Me.PictureBoxOutD8.Image = CType(resources.GetObject("PictureBoxOutD8.Image"), System.Drawing.Image)
        Me.PictureBoxOutD8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxOutD8.Name = "PictureBoxOutD8"
        Me.PictureBoxOutD8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD8.TabIndex = 1
        Me.PictureBoxOutD8.TabStop = False
        '
        'PictureBoxOutD7
        '
        Me.PictureBoxOutD7.Image = CType(resources.GetObject("PictureBoxOutD7.Image"), System.Drawing.Image)
        Me.PictureBoxOutD7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxOutD7.Name = "PictureBoxOutD7"
        Me.PictureBoxOutD7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD7.TabIndex = 1
        Me.PictureBoxOutD7.TabStop = False
        '
        'PictureBoxOutD4
        '
        Me.PictureBoxOutD4.Image = CType(resources.GetObject("PictureBoxOutD4.Image"), System.Drawing.Image)
        Me.PictureBoxOutD4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxOutD4.Name = "PictureBoxOutD4"
        Me.PictureBoxOutD4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutD4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutD4.TabIndex = 1
        Me.PictureBoxOutD4.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(592, 379)
        Me.Label5.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1, 44)
        Me.Label5.TabIndex = 130
        '
        'LabelOutD16
        '
        Me.LabelOutD16.AutoSize = True
        Me.LabelOutD16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD16.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD16.Location = New System.Drawing.Point(14, 417)
        Me.LabelOutD16.Name = "LabelOutD16"
        Me.LabelOutD16.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD16.TabIndex = 0
        Me.LabelOutD16.Text = "可编程输出口16"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(592, 335)
        Me.Label7.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1, 44)
        Me.Label7.TabIndex = 125
        '
        'LabelOutD12
        '
        Me.LabelOutD12.AutoSize = True
        Me.LabelOutD12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD12.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD12.Location = New System.Drawing.Point(14, 315)
        Me.LabelOutD12.Name = "LabelOutD12"
        Me.LabelOutD12.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD12.TabIndex = 0
        Me.LabelOutD12.Text = "可编程输出口12"
        '
        'LabelOutD1
        '
        Me.LabelOutD1.AutoSize = True
        Me.LabelOutD1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD1.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD1.Location = New System.Drawing.Point(13, 30)
        Me.LabelOutD1.Name = "LabelOutD1"
        Me.LabelOutD1.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD1.TabIndex = 0
        Me.LabelOutD1.Text = "可编程输出口1"
        '
        'LabelOutD15
        '
        Me.LabelOutD15.AutoSize = True
        Me.LabelOutD15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD15.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD15.Location = New System.Drawing.Point(14, 392)
        Me.LabelOutD15.Name = "LabelOutD15"
        Me.LabelOutD15.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD15.TabIndex = 0
        Me.LabelOutD15.Text = "可编程输出口15"
        '
        'LabelOutD2
        '
        Me.LabelOutD2.AutoSize = True
        Me.LabelOutD2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD2.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD2.Location = New System.Drawing.Point(14, 56)
        Me.LabelOutD2.Name = "LabelOutD2"
        Me.LabelOutD2.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD2.TabIndex = 0
        Me.LabelOutD2.Text = "可编程输出口2"
        '
        'LabelOutD11
        '
        Me.LabelOutD11.AutoSize = True
        Me.LabelOutD11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD11.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD11.Location = New System.Drawing.Point(14, 290)
        Me.LabelOutD11.Name = "LabelOutD11"
        Me.LabelOutD11.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD11.TabIndex = 0
        Me.LabelOutD11.Text = "可编程输出口11"
        '
        'LabelOutD3
        '
        Me.LabelOutD3.AutoSize = True
        Me.LabelOutD3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD3.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD3.Location = New System.Drawing.Point(14, 82)
        Me.LabelOutD3.Name = "LabelOutD3"
        Me.LabelOutD3.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD3.TabIndex = 0
        Me.LabelOutD3.Text = "可编程输出口3"
        '
        'LabelOutD14
        '
        Me.LabelOutD14.AutoSize = True
        Me.LabelOutD14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD14.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD14.Location = New System.Drawing.Point(14, 366)
        Me.LabelOutD14.Name = "LabelOutD14"
        Me.LabelOutD14.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD14.TabIndex = 0
        Me.LabelOutD14.Text = "可编程输出口14"
        '
        'LabelOutD7
        '
        Me.LabelOutD7.AutoSize = True
        Me.LabelOutD7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD7.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD7.Location = New System.Drawing.Point(14, 186)
        Me.LabelOutD7.Name = "LabelOutD7"
        Me.LabelOutD7.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD7.TabIndex = 0
        Me.LabelOutD7.Text = "可编程输出口7"
        '
        'LabelOutD10
        '
        Me.LabelOutD10.AutoSize = True
        Me.LabelOutD10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD10.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD10.Location = New System.Drawing.Point(14, 264)
        Me.LabelOutD10.Name = "LabelOutD10"
        Me.LabelOutD10.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD10.TabIndex = 0
        Me.LabelOutD10.Text = "可编程输出口10"
        '
        'LabelOutD4
        '
        Me.LabelOutD4.AutoSize = True
        Me.LabelOutD4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD4.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD4.Location = New System.Drawing.Point(14, 108)
        Me.LabelOutD4.Name = "LabelOutD4"
        Me.LabelOutD4.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD4.TabIndex = 0
        Me.LabelOutD4.Text = "可编程输出口4"
        '
        'LabelOutD6
        '
        Me.LabelOutD6.AutoSize = True
        Me.LabelOutD6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD6.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD6.Location = New System.Drawing.Point(14, 160)
        Me.LabelOutD6.Name = "LabelOutD6"
        Me.LabelOutD6.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD6.TabIndex = 0
        Me.LabelOutD6.Text = "可编程输出口6"
        '
        'LabelOutD8
        '
        Me.LabelOutD8.AutoSize = True
        Me.LabelOutD8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD8.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD8.Location = New System.Drawing.Point(14, 212)
        Me.LabelOutD8.Name = "LabelOutD8"
        Me.LabelOutD8.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD8.TabIndex = 0
        Me.LabelOutD8.Text = "可编程输出口8"
        '
        'LabelOutD13
        '
        Me.LabelOutD13.AutoSize = True
        Me.LabelOutD13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD13.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD13.Location = New System.Drawing.Point(14, 340)
        Me.LabelOutD13.Name = "LabelOutD13"
        Me.LabelOutD13.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutD13.TabIndex = 0
        Me.LabelOutD13.Text = "可编程输出口13"
        '
        'LabelOutD5
        '
        Me.LabelOutD5.AutoSize = True
        Me.LabelOutD5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD5.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD5.Location = New System.Drawing.Point(14, 134)
        Me.LabelOutD5.Name = "LabelOutD5"
        Me.LabelOutD5.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD5.TabIndex = 0
        Me.LabelOutD5.Text = "可编程输出口5"
        '
        'LabelOutD9
        '
        Me.LabelOutD9.AutoSize = True
        Me.LabelOutD9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutD9.ForeColor = System.Drawing.Color.Black
        Me.LabelOutD9.Location = New System.Drawing.Point(14, 238)
        Me.LabelOutD9.Name = "LabelOutD9"
        Me.LabelOutD9.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutD9.TabIndex = 0
        Me.LabelOutD9.Text = "可编程输出口9"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.LabelOutC16)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.LabelOutC12)
        Me.GroupBox3.Controls.Add(Me.LabelOutC1)
        Me.GroupBox3.Controls.Add(Me.LabelOutC15)
        Me.GroupBox3.Controls.Add(Me.LabelOutC2)
        Me.GroupBox3.Controls.Add(Me.LabelOutC11)
        Me.GroupBox3.Controls.Add(Me.LabelOutC3)
        Me.GroupBox3.Controls.Add(Me.LabelOutC14)
        Me.GroupBox3.Controls.Add(Me.LabelOutC7)
        Me.GroupBox3.Controls.Add(Me.LabelOutC10)
        Me.GroupBox3.Controls.Add(Me.LabelOutC4)
        Me.GroupBox3.Controls.Add(Me.LabelOutC6)
        Me.GroupBox3.Controls.Add(Me.LabelOutC8)
        Me.GroupBox3.Controls.Add(Me.LabelOutC13)
        Me.GroupBox3.Controls.Add(Me.LabelOutC5)
        Me.GroupBox3.Controls.Add(Me.LabelOutC9)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(65, 483)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox3.Size = New System.Drawing.Size(221, 451)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "3"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBoxOutC1)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC16)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC15)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC12)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC14)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC11)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC10)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC6)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC13)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC2)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC9)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC5)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC3)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC8)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC7)
        Me.Panel3.Controls.Add(Me.PictureBoxOutC4)
        Me.Panel3.Location = New System.Drawing.Point(185, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(24, 414)
        Me.Panel3.TabIndex = 2
        '
        'PictureBoxOutC1
        '
        Me.PictureBoxOutC1.Image = CType(resources.GetObject("PictureBoxOutC1.Image"), System.Drawing.Image)
        Me.PictureBoxOutC1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxOutC1.Name = "PictureBoxOutC1"
        Me.PictureBoxOutC1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC1.TabIndex = 1
        Me.PictureBoxOutC1.TabStop = False
        '
        'PictureBoxOutC16
        '
        Me.PictureBoxOutC16.Image = CType(resources.GetObject("PictureBoxOutC16.Image"), System.Drawing.Image)
        Me.PictureBoxOutC16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxOutC16.Name = "PictureBoxOutC16"
        Me.PictureBoxOutC16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC16.TabIndex = 1
        Me.PictureBoxOutC16.TabStop = False
        '
        'PictureBoxOutC15
        '
        Me.PictureBoxOutC15.Image = CType(resources.GetObject("PictureBoxOutC15.Image"), System.Drawing.Image)
        Me.PictureBoxOutC15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxOutC15.Name = "PictureBoxOutC15"
        Me.PictureBoxOutC15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC15.TabIndex = 1
        Me.PictureBoxOutC15.TabStop = False
        '
        'PictureBoxOutC12
        '
        Me.PictureBoxOutC12.Image = CType(resources.GetObject("PictureBoxOutC12.Image"), System.Drawing.Image)
        Me.PictureBoxOutC12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxOutC12.Name = "PictureBoxOutC12"
        Me.PictureBoxOutC12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC12.TabIndex = 1
        Me.PictureBoxOutC12.TabStop = False
        '
        'PictureBoxOutC14
        '
        Me.PictureBoxOutC14.Image = CType(resources.GetObject("PictureBoxOutC14.Image"), System.Drawing.Image)
        Me.PictureBoxOutC14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxOutC14.Name = "PictureBoxOutC14"
        Me.PictureBoxOutC14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC14.TabIndex = 1
        Me.PictureBoxOutC14.TabStop = False
        '
        'PictureBoxOutC11
        '
        Me.PictureBoxOutC11.Image = CType(resources.GetObject("PictureBoxOutC11.Image"), System.Drawing.Image)
        Me.PictureBoxOutC11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxOutC11.Name = "PictureBoxOutC11"
        Me.PictureBoxOutC11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC11.TabIndex = 1
        Me.PictureBoxOutC11.TabStop = False
        '
        'PictureBoxOutC10
        '
        Me.PictureBoxOutC10.Image = CType(resources.GetObject("PictureBoxOutC10.Image"), System.Drawing.Image)
        Me.PictureBoxOutC10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxOutC10.Name = "PictureBoxOutC10"
        Me.PictureBoxOutC10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC10.TabIndex = 1
        Me.PictureBoxOutC10.TabStop = False
        '
        'PictureBoxOutC6
        '
        Me.PictureBoxOutC6.Image = CType(resources.GetObject("PictureBoxOutC6.Image"), System.Drawing.Image)
        Me.PictureBoxOutC6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxOutC6.Name = "PictureBoxOutC6"
        Me.PictureBoxOutC6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC6.TabIndex = 1
        Me.PictureBoxOutC6.TabStop = False
        '
        'PictureBoxOutC13
        '
        Me.PictureBoxOutC13.Image = CType(resources.GetObject("PictureBoxOutC13.Image"), System.Drawing.Image)
        Me.PictureBoxOutC13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxOutC13.Name = "PictureBoxOutC13"
        Me.PictureBoxOutC13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC13.TabIndex = 1
        Me.PictureBoxOutC13.TabStop = False
        '
        'PictureBoxOutC2
        '
        Me.PictureBoxOutC2.Image = CType(resources.GetObject("PictureBoxOutC2.Image"), System.Drawing.Image)
        Me.PictureBoxOutC2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxOutC2.Name = "PictureBoxOutC2"
        Me.PictureBoxOutC2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC2.TabIndex = 1
        Me.PictureBoxOutC2.TabStop = False
        '
        'PictureBoxOutC9
        '
        Me.PictureBoxOutC9.Image = CType(resources.GetObject("PictureBoxOutC9.Image"), System.Drawing.Image)
        Me.PictureBoxOutC9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxOutC9.Name = "PictureBoxOutC9"
        Me.PictureBoxOutC9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC9.TabIndex = 1
        Me.PictureBoxOutC9.TabStop = False
        '
        'PictureBoxOutC5
        '
        Me.PictureBoxOutC5.Image = CType(resources.GetObject("PictureBoxOutC5.Image"), System.Drawing.Image)
        Me.PictureBoxOutC5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxOutC5.Name = "PictureBoxOutC5"
        Me.PictureBoxOutC5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC5.TabIndex = 1
        Me.PictureBoxOutC5.TabStop = False
        '
        'PictureBoxOutC3
        '
        Me.PictureBoxOutC3.Image = CType(resources.GetObject("PictureBoxOutC3.Image"), System.Drawing.Image)
        Me.PictureBoxOutC3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxOutC3.Name = "PictureBoxOutC3"
        Me.PictureBoxOutC3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC3.TabIndex = 1
        Me.PictureBoxOutC3.TabStop = False
        '
        'PictureBoxOutC8
        '
        Me.PictureBoxOutC8.Image = CType(resources.GetObject("PictureBoxOutC8.Image"), System.Drawing.Image)
        Me.PictureBoxOutC8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxOutC8.Name = "PictureBoxOutC8"
        Me.PictureBoxOutC8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC8.TabIndex = 1
        Me.PictureBoxOutC8.TabStop = False
        '
        'PictureBoxOutC7
        '
        Me.PictureBoxOutC7.Image = CType(resources.GetObject("PictureBoxOutC7.Image"), System.Drawing.Image)
        Me.PictureBoxOutC7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxOutC7.Name = "PictureBoxOutC7"
        Me.PictureBoxOutC7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC7.TabIndex = 1
        Me.PictureBoxOutC7.TabStop = False
        '
        'PictureBoxOutC4
        '
        Me.PictureBoxOutC4.Image = CType(resources.GetObject("PictureBoxOutC4.Image"), System.Drawing.Image)
        Me.PictureBoxOutC4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxOutC4.Name = "PictureBoxOutC4"
        Me.PictureBoxOutC4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutC4.TabIndex = 1
        Me.PictureBoxOutC4.TabStop = False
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
        'LabelOutC16
        '
        Me.LabelOutC16.AutoSize = True
        Me.LabelOutC16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC16.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC16.Location = New System.Drawing.Point(14, 417)
        Me.LabelOutC16.Name = "LabelOutC16"
        Me.LabelOutC16.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC16.TabIndex = 0
        Me.LabelOutC16.Text = "可编程输出口16"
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
        'LabelOutC12
        '
        Me.LabelOutC12.AutoSize = True
        Me.LabelOutC12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC12.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC12.Location = New System.Drawing.Point(14, 315)
        Me.LabelOutC12.Name = "LabelOutC12"
        Me.LabelOutC12.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC12.TabIndex = 0
        Me.LabelOutC12.Text = "可编程输出口12"
        '
        'LabelOutC1
        '
        Me.LabelOutC1.AutoSize = True
        Me.LabelOutC1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC1.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC1.Location = New System.Drawing.Point(13, 30)
        Me.LabelOutC1.Name = "LabelOutC1"
        Me.LabelOutC1.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC1.TabIndex = 0
        Me.LabelOutC1.Text = "可编程输出口1"
        '
        'LabelOutC15
        '
        Me.LabelOutC15.AutoSize = True
        Me.LabelOutC15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC15.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC15.Location = New System.Drawing.Point(14, 392)
        Me.LabelOutC15.Name = "LabelOutC15"
        Me.LabelOutC15.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC15.TabIndex = 0
        Me.LabelOutC15.Text = "可编程输出口15"
        '
        'LabelOutC2
        '
        Me.LabelOutC2.AutoSize = True
        Me.LabelOutC2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC2.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC2.Location = New System.Drawing.Point(14, 56)
        Me.LabelOutC2.Name = "LabelOutC2"
        Me.LabelOutC2.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC2.TabIndex = 0
        Me.LabelOutC2.Text = "可编程输出口2"
        '
        'LabelOutC11
        '
        Me.LabelOutC11.AutoSize = True
        Me.LabelOutC11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC11.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC11.Location = New System.Drawing.Point(14, 290)
        Me.LabelOutC11.Name = "LabelOutC11"
        Me.LabelOutC11.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC11.TabIndex = 0
        Me.LabelOutC11.Text = "可编程输出口11"
        '
        'LabelOutC3
        '
        Me.LabelOutC3.AutoSize = True
        Me.LabelOutC3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC3.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC3.Location = New System.Drawing.Point(14, 82)
        Me.LabelOutC3.Name = "LabelOutC3"
        Me.LabelOutC3.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC3.TabIndex = 0
        Me.LabelOutC3.Text = "可编程输出口3"
        '
        'LabelOutC14
        '
        Me.LabelOutC14.AutoSize = True
        Me.LabelOutC14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC14.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC14.Location = New System.Drawing.Point(14, 366)
        Me.LabelOutC14.Name = "LabelOutC14"
        Me.LabelOutC14.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC14.TabIndex = 0
        Me.LabelOutC14.Text = "可编程输出口14"
        '
        'LabelOutC7
        '
        Me.LabelOutC7.AutoSize = True
        Me.LabelOutC7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC7.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC7.Location = New System.Drawing.Point(14, 186)
        Me.LabelOutC7.Name = "LabelOutC7"
        Me.LabelOutC7.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC7.TabIndex = 0
        Me.LabelOutC7.Text = "可编程输出口7"
        '
        'LabelOutC10
        '
        Me.LabelOutC10.AutoSize = True
        Me.LabelOutC10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC10.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC10.Location = New System.Drawing.Point(14, 264)
        Me.LabelOutC10.Name = "LabelOutC10"
        Me.LabelOutC10.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC10.TabIndex = 0
        Me.LabelOutC10.Text = "可编程输出口10"
        '
        'LabelOutC4
        '
        Me.LabelOutC4.AutoSize = True
        Me.LabelOutC4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC4.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC4.Location = New System.Drawing.Point(14, 108)
        Me.LabelOutC4.Name = "LabelOutC4"
        Me.LabelOutC4.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC4.TabIndex = 0
        Me.LabelOutC4.Text = "可编程输出口4"
        '
        'LabelOutC6
        '
        Me.LabelOutC6.AutoSize = True
        Me.LabelOutC6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC6.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC6.Location = New System.Drawing.Point(14, 160)
        Me.LabelOutC6.Name = "LabelOutC6"
        Me.LabelOutC6.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC6.TabIndex = 0
        Me.LabelOutC6.Text = "可编程输出口6"
        '
        'LabelOutC8
        '
        Me.LabelOutC8.AutoSize = True
        Me.LabelOutC8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC8.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC8.Location = New System.Drawing.Point(14, 212)
        Me.LabelOutC8.Name = "LabelOutC8"
        Me.LabelOutC8.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC8.TabIndex = 0
        Me.LabelOutC8.Text = "可编程输出口8"
        '
        'LabelOutC13
        '
        Me.LabelOutC13.AutoSize = True
        Me.LabelOutC13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC13.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC13.Location = New System.Drawing.Point(14, 340)
        Me.LabelOutC13.Name = "LabelOutC13"
        Me.LabelOutC13.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutC13.TabIndex = 0
        Me.LabelOutC13.Text = "可编程输出口13"
        '
        'LabelOutC5
        '
        Me.LabelOutC5.AutoSize = True
        Me.LabelOutC5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC5.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC5.Location = New System.Drawing.Point(14, 134)
        Me.LabelOutC5.Name = "LabelOutC5"
        Me.LabelOutC5.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC5.TabIndex = 0
        Me.LabelOutC5.Text = "可编程输出口5"
        '
        'LabelOutC9
        '
        Me.LabelOutC9.AutoSize = True
        Me.LabelOutC9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutC9.ForeColor = System.Drawing.Color.Black
        Me.LabelOutC9.Location = New System.Drawing.Point(14, 238)
        Me.LabelOutC9.Name = "LabelOutC9"
        Me.LabelOutC9.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutC9.TabIndex = 0
        Me.LabelOutC9.Text = "可编程输出口9"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.LabelOutB16)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LabelOutB12)
        Me.GroupBox2.Controls.Add(Me.LabelOutB1)
        Me.GroupBox2.Controls.Add(Me.LabelOutB15)
        Me.GroupBox2.Controls.Add(Me.LabelOutB2)
        Me.GroupBox2.Controls.Add(Me.LabelOutB11)
        Me.GroupBox2.Controls.Add(Me.LabelOutB3)
        Me.GroupBox2.Controls.Add(Me.LabelOutB14)
        Me.GroupBox2.Controls.Add(Me.LabelOutB7)
        Me.GroupBox2.Controls.Add(Me.LabelOutB10)
        Me.GroupBox2.Controls.Add(Me.LabelOutB4)
        Me.GroupBox2.Controls.Add(Me.LabelOutB6)
        Me.GroupBox2.Controls.Add(Me.LabelOutB8)
        Me.GroupBox2.Controls.Add(Me.LabelOutB13)
        Me.GroupBox2.Controls.Add(Me.LabelOutB5)
        Me.GroupBox2.Controls.Add(Me.LabelOutB9)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(300, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox2.Size = New System.Drawing.Size(232, 451)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBoxOutB1)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB16)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB15)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB12)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB14)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB11)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB10)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB6)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB13)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB2)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB9)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB5)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB3)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB8)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB7)
        Me.Panel2.Controls.Add(Me.PictureBoxOutB4)
        Me.Panel2.Location = New System.Drawing.Point(196, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(24, 414)
        Me.Panel2.TabIndex = 2
        '
        'PictureBoxOutB1
        '
        Me.PictureBoxOutB1.Image = CType(resources.GetObject("PictureBoxOutB1.Image"), System.Drawing.Image)
        Me.PictureBoxOutB1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxOutB1.Name = "PictureBoxOutB1"
        Me.PictureBoxOutB1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB1.TabIndex = 1
        Me.PictureBoxOutB1.TabStop = False
        '
        'PictureBoxOutB16
        '
        Me.PictureBoxOutB16.Image = CType(resources.GetObject("PictureBoxOutB16.Image"), System.Drawing.Image)
        Me.PictureBoxOutB16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxOutB16.Name = "PictureBoxOutB16"
        Me.PictureBoxOutB16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB16.TabIndex = 1
        Me.PictureBoxOutB16.TabStop = False
        '
        'PictureBoxOutB15
        '
        Me.PictureBoxOutB15.Image = CType(resources.GetObject("PictureBoxOutB15.Image"), System.Drawing.Image)
        Me.PictureBoxOutB15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxOutB15.Name = "PictureBoxOutB15"
        Me.PictureBoxOutB15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB15.TabIndex = 1
        Me.PictureBoxOutB15.TabStop = False
        '
        'PictureBoxOutB12
        '
        Me.PictureBoxOutB12.Image = CType(resources.GetObject("PictureBoxOutB12.Image"), System.Drawing.Image)
        Me.PictureBoxOutB12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxOutB12.Name = "PictureBoxOutB12"
        Me.PictureBoxOutB12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB12.TabIndex = 1
        Me.PictureBoxOutB12.TabStop = False
        '
        'PictureBoxOutB14
        '
        Me.PictureBoxOutB14.Image = CType(resources.GetObject("PictureBoxOutB14.Image"), System.Drawing.Image)
        Me.PictureBoxOutB14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxOutB14.Name = "PictureBoxOutB14"
        Me.PictureBoxOutB14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB14.TabIndex = 1
        Me.PictureBoxOutB14.TabStop = False
        '
        'PictureBoxOutB11
        '
        Me.PictureBoxOutB11.Image = CType(resources.GetObject("PictureBoxOutB11.Image"), System.Drawing.Image)
        Me.PictureBoxOutB11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxOutB11.Name = "PictureBoxOutB11"
        Me.PictureBoxOutB11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB11.TabIndex = 1
        Me.PictureBoxOutB11.TabStop = False
        '
        'PictureBoxOutB10
        '
        Me.PictureBoxOutB10.Image = CType(resources.GetObject("PictureBoxOutB10.Image"), System.Drawing.Image)
        Me.PictureBoxOutB10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxOutB10.Name = "PictureBoxOutB10"
        Me.PictureBoxOutB10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB10.TabIndex = 1
        Me.PictureBoxOutB10.TabStop = False
        '
        'PictureBoxOutB6
        '
        Me.PictureBoxOutB6.Image = CType(resources.GetObject("PictureBoxOutB6.Image"), System.Drawing.Image)
        Me.PictureBoxOutB6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxOutB6.Name = "PictureBoxOutB6"
        Me.PictureBoxOutB6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB6.TabIndex = 1
        Me.PictureBoxOutB6.TabStop = False
        '
        'PictureBoxOutB13
        '
        Me.PictureBoxOutB13.Image = CType(resources.GetObject("PictureBoxOutB13.Image"), System.Drawing.Image)
        Me.PictureBoxOutB13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxOutB13.Name = "PictureBoxOutB13"
        Me.PictureBoxOutB13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB13.TabIndex = 1
        Me.PictureBoxOutB13.TabStop = False
        '
        'PictureBoxOutB2
        '
        Me.PictureBoxOutB2.Image = CType(resources.GetObject("PictureBoxOutB2.Image"), System.Drawing.Image)
        Me.PictureBoxOutB2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxOutB2.Name = "PictureBoxOutB2"
        Me.PictureBoxOutB2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB2.TabIndex = 1
        Me.PictureBoxOutB2.TabStop = False
        '
        'PictureBoxOutB9
        '
        Me.PictureBoxOutB9.Image = CType(resources.GetObject("PictureBoxOutB9.Image"), System.Drawing.Image)
        Me.PictureBoxOutB9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxOutB9.Name = "PictureBoxOutB9"
        Me.PictureBoxOutB9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB9.TabIndex = 1
        Me.PictureBoxOutB9.TabStop = False
        '
        'PictureBoxOutB5
        '
        Me.PictureBoxOutB5.Image = CType(resources.GetObject("PictureBoxOutB5.Image"), System.Drawing.Image)
        Me.PictureBoxOutB5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxOutB5.Name = "PictureBoxOutB5"
        Me.PictureBoxOutB5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB5.TabIndex = 1
        Me.PictureBoxOutB5.TabStop = False
        '
        'PictureBoxOutB3
        '
        Me.PictureBoxOutB3.Image = CType(resources.GetObject("PictureBoxOutB3.Image"), System.Drawing.Image)
        Me.PictureBoxOutB3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxOutB3.Name = "PictureBoxOutB3"
        Me.PictureBoxOutB3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB3.TabIndex = 1
        Me.PictureBoxOutB3.TabStop = False
        '
        'PictureBoxOutB8
        '
        Me.PictureBoxOutB8.Image = CType(resources.GetObject("PictureBoxOutB8.Image"), System.Drawing.Image)
        Me.PictureBoxOutB8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxOutB8.Name = "PictureBoxOutB8"
        Me.PictureBoxOutB8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB8.TabIndex = 1
        Me.PictureBoxOutB8.TabStop = False
        '
        'PictureBoxOutB7
        '
        Me.PictureBoxOutB7.Image = CType(resources.GetObject("PictureBoxOutB7.Image"), System.Drawing.Image)
        Me.PictureBoxOutB7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxOutB7.Name = "PictureBoxOutB7"
        Me.PictureBoxOutB7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB7.TabIndex = 1
        Me.PictureBoxOutB7.TabStop = False
        '
        'PictureBoxOutB4
        '
        Me.PictureBoxOutB4.Image = CType(resources.GetObject("PictureBoxOutB4.Image"), System.Drawing.Image)
        Me.PictureBoxOutB4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxOutB4.Name = "PictureBoxOutB4"
        Me.PictureBoxOutB4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutB4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutB4.TabIndex = 1
        Me.PictureBoxOutB4.TabStop = False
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
        'LabelOutB16
        '
        Me.LabelOutB16.AutoSize = True
        Me.LabelOutB16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB16.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB16.Location = New System.Drawing.Point(14, 417)
        Me.LabelOutB16.Name = "LabelOutB16"
        Me.LabelOutB16.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB16.TabIndex = 0
        Me.LabelOutB16.Text = "可编程输出口16"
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
        'LabelOutB12
        '
        Me.LabelOutB12.AutoSize = True
        Me.LabelOutB12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB12.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB12.Location = New System.Drawing.Point(14, 315)
        Me.LabelOutB12.Name = "LabelOutB12"
        Me.LabelOutB12.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB12.TabIndex = 0
        Me.LabelOutB12.Text = "可编程输出口12"
        '
        'LabelOutB1
        '
        Me.LabelOutB1.AutoSize = True
        Me.LabelOutB1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB1.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB1.Location = New System.Drawing.Point(13, 30)
        Me.LabelOutB1.Name = "LabelOutB1"
        Me.LabelOutB1.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB1.TabIndex = 0
        Me.LabelOutB1.Text = "可编程输出口1"
        '
        'LabelOutB15
        '
        Me.LabelOutB15.AutoSize = True
        Me.LabelOutB15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB15.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB15.Location = New System.Drawing.Point(14, 392)
        Me.LabelOutB15.Name = "LabelOutB15"
        Me.LabelOutB15.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB15.TabIndex = 0
        Me.LabelOutB15.Text = "可编程输出口15"
        '
        'LabelOutB2
        '
        Me.LabelOutB2.AutoSize = True
        Me.LabelOutB2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB2.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB2.Location = New System.Drawing.Point(14, 56)
        Me.LabelOutB2.Name = "LabelOutB2"
        Me.LabelOutB2.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB2.TabIndex = 0
        Me.LabelOutB2.Text = "可编程输出口2"
        '
        'LabelOutB11
        '
        Me.LabelOutB11.AutoSize = True
        Me.LabelOutB11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB11.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB11.Location = New System.Drawing.Point(14, 290)
        Me.LabelOutB11.Name = "LabelOutB11"
        Me.LabelOutB11.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB11.TabIndex = 0
        Me.LabelOutB11.Text = "可编程输出口11"
        '
        'LabelOutB3
        '
        Me.LabelOutB3.AutoSize = True
        Me.LabelOutB3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB3.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB3.Location = New System.Drawing.Point(14, 82)
        Me.LabelOutB3.Name = "LabelOutB3"
        Me.LabelOutB3.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB3.TabIndex = 0
        Me.LabelOutB3.Text = "可编程输出口3"
        '
        'LabelOutB14
        '
        Me.LabelOutB14.AutoSize = True
        Me.LabelOutB14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB14.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB14.Location = New System.Drawing.Point(14, 366)
        Me.LabelOutB14.Name = "LabelOutB14"
        Me.LabelOutB14.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB14.TabIndex = 0
        Me.LabelOutB14.Text = "可编程输出口14"
        '
        'LabelOutB7
        '
        Me.LabelOutB7.AutoSize = True
        Me.LabelOutB7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB7.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB7.Location = New System.Drawing.Point(14, 186)
        Me.LabelOutB7.Name = "LabelOutB7"
        Me.LabelOutB7.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB7.TabIndex = 0
        Me.LabelOutB7.Text = "可编程输出口7"
        '
        'LabelOutB10
        '
        Me.LabelOutB10.AutoSize = True
        Me.LabelOutB10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB10.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB10.Location = New System.Drawing.Point(14, 264)
        Me.LabelOutB10.Name = "LabelOutB10"
        Me.LabelOutB10.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB10.TabIndex = 0
        Me.LabelOutB10.Text = "可编程输出口10"
        '
        'LabelOutB4
        '
        Me.LabelOutB4.AutoSize = True
        Me.LabelOutB4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB4.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB4.Location = New System.Drawing.Point(14, 108)
        Me.LabelOutB4.Name = "LabelOutB4"
        Me.LabelOutB4.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB4.TabIndex = 0
        Me.LabelOutB4.Text = "可编程输出口4"
        '
        'LabelOutB6
        '
        Me.LabelOutB6.AutoSize = True
        Me.LabelOutB6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB6.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB6.Location = New System.Drawing.Point(14, 160)
        Me.LabelOutB6.Name = "LabelOutB6"
        Me.LabelOutB6.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB6.TabIndex = 0
        Me.LabelOutB6.Text = "可编程输出口6"
        '
        'LabelOutB8
        '
        Me.LabelOutB8.AutoSize = True
        Me.LabelOutB8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB8.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB8.Location = New System.Drawing.Point(14, 212)
        Me.LabelOutB8.Name = "LabelOutB8"
        Me.LabelOutB8.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB8.TabIndex = 0
        Me.LabelOutB8.Text = "可编程输出口8"
        '
        'LabelOutB13
        '
        Me.LabelOutB13.AutoSize = True
        Me.LabelOutB13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB13.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB13.Location = New System.Drawing.Point(14, 340)
        Me.LabelOutB13.Name = "LabelOutB13"
        Me.LabelOutB13.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutB13.TabIndex = 0
        Me.LabelOutB13.Text = "可编程输出口13"
        '
        'LabelOutB5
        '
        Me.LabelOutB5.AutoSize = True
        Me.LabelOutB5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB5.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB5.Location = New System.Drawing.Point(14, 134)
        Me.LabelOutB5.Name = "LabelOutB5"
        Me.LabelOutB5.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB5.TabIndex = 0
        Me.LabelOutB5.Text = "可编程输出口5"
        '
        'LabelOutB9
        '
        Me.LabelOutB9.AutoSize = True
        Me.LabelOutB9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutB9.ForeColor = System.Drawing.Color.Black
        Me.LabelOutB9.Location = New System.Drawing.Point(14, 238)
        Me.LabelOutB9.Name = "LabelOutB9"
        Me.LabelOutB9.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutB9.TabIndex = 0
        Me.LabelOutB9.Text = "可编程输出口9"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LabelOutA16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.LabelOutA12)
        Me.GroupBox1.Controls.Add(Me.LabelOutA1)
        Me.GroupBox1.Controls.Add(Me.LabelOutA15)
        Me.GroupBox1.Controls.Add(Me.LabelOutA2)
        Me.GroupBox1.Controls.Add(Me.LabelOutA11)
        Me.GroupBox1.Controls.Add(Me.LabelOutA3)
        Me.GroupBox1.Controls.Add(Me.LabelOutA14)
        Me.GroupBox1.Controls.Add(Me.LabelOutA7)
        Me.GroupBox1.Controls.Add(Me.LabelOutA10)
        Me.GroupBox1.Controls.Add(Me.LabelOutA4)
        Me.GroupBox1.Controls.Add(Me.LabelOutA6)
        Me.GroupBox1.Controls.Add(Me.LabelOutA8)
        Me.GroupBox1.Controls.Add(Me.LabelOutA13)
        Me.GroupBox1.Controls.Add(Me.LabelOutA5)
        Me.GroupBox1.Controls.Add(Me.LabelOutA9)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(65, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10, 40, 10, 10)
        Me.GroupBox1.Size = New System.Drawing.Size(221, 451)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBoxOutA1)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA16)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA15)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA12)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA14)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA11)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA10)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA6)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA13)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA2)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA9)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA5)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA3)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA8)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA7)
        Me.Panel1.Controls.Add(Me.PictureBoxOutA4)
        Me.Panel1.Location = New System.Drawing.Point(185, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(24, 414)
        Me.Panel1.TabIndex = 2
        '
        'PictureBoxOutA1
        '
        Me.PictureBoxOutA1.Image = CType(resources.GetObject("PictureBoxOutA1.Image"), System.Drawing.Image)
        Me.PictureBoxOutA1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBoxOutA1.Name = "PictureBoxOutA1"
        Me.PictureBoxOutA1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA1.TabIndex = 1
        Me.PictureBoxOutA1.TabStop = False
        '
        'PictureBoxOutA16
        '
        Me.PictureBoxOutA16.Image = CType(resources.GetObject("PictureBoxOutA16.Image"), System.Drawing.Image)
        Me.PictureBoxOutA16.Location = New System.Drawing.Point(4, 389)
        Me.PictureBoxOutA16.Name = "PictureBoxOutA16"
        Me.PictureBoxOutA16.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA16.TabIndex = 1
        Me.PictureBoxOutA16.TabStop = False
        '
        'PictureBoxOutA15
        '
        Me.PictureBoxOutA15.Image = CType(resources.GetObject("PictureBoxOutA15.Image"), System.Drawing.Image)
        Me.PictureBoxOutA15.Location = New System.Drawing.Point(4, 364)
        Me.PictureBoxOutA15.Name = "PictureBoxOutA15"
        Me.PictureBoxOutA15.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA15.TabIndex = 1
        Me.PictureBoxOutA15.TabStop = False
        '
        'PictureBoxOutA12
        '
        Me.PictureBoxOutA12.Image = CType(resources.GetObject("PictureBoxOutA12.Image"), System.Drawing.Image)
        Me.PictureBoxOutA12.Location = New System.Drawing.Point(4, 287)
        Me.PictureBoxOutA12.Name = "PictureBoxOutA12"
        Me.PictureBoxOutA12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA12.TabIndex = 1
        Me.PictureBoxOutA12.TabStop = False
        '
        'PictureBoxOutA14
        '
        Me.PictureBoxOutA14.Image = CType(resources.GetObject("PictureBoxOutA14.Image"), System.Drawing.Image)
        Me.PictureBoxOutA14.Location = New System.Drawing.Point(4, 339)
        Me.PictureBoxOutA14.Name = "PictureBoxOutA14"
        Me.PictureBoxOutA14.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA14.TabIndex = 1
        Me.PictureBoxOutA14.TabStop = False
        '
        'PictureBoxOutA11
        '
        Me.PictureBoxOutA11.Image = CType(resources.GetObject("PictureBoxOutA11.Image"), System.Drawing.Image)
        Me.PictureBoxOutA11.Location = New System.Drawing.Point(4, 262)
        Me.PictureBoxOutA11.Name = "PictureBoxOutA11"
        Me.PictureBoxOutA11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA11.TabIndex = 1
        Me.PictureBoxOutA11.TabStop = False
        '
        'PictureBoxOutA10
        '
        Me.PictureBoxOutA10.Image = CType(resources.GetObject("PictureBoxOutA10.Image"), System.Drawing.Image)
        Me.PictureBoxOutA10.Location = New System.Drawing.Point(4, 237)
        Me.PictureBoxOutA10.Name = "PictureBoxOutA10"
        Me.PictureBoxOutA10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA10.TabIndex = 1
        Me.PictureBoxOutA10.TabStop = False
        '
        'PictureBoxOutA6
        '
        Me.PictureBoxOutA6.Image = CType(resources.GetObject("PictureBoxOutA6.Image"), System.Drawing.Image)
        Me.PictureBoxOutA6.Location = New System.Drawing.Point(4, 133)
        Me.PictureBoxOutA6.Name = "PictureBoxOutA6"
        Me.PictureBoxOutA6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA6.TabIndex = 1
        Me.PictureBoxOutA6.TabStop = False
        '
        'PictureBoxOutA13
        '
        Me.PictureBoxOutA13.Image = CType(resources.GetObject("PictureBoxOutA13.Image"), System.Drawing.Image)
        Me.PictureBoxOutA13.Location = New System.Drawing.Point(4, 313)
        Me.PictureBoxOutA13.Name = "PictureBoxOutA13"
        Me.PictureBoxOutA13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA13.TabIndex = 1
        Me.PictureBoxOutA13.TabStop = False
        '
        'PictureBoxOutA2
        '
        Me.PictureBoxOutA2.Image = CType(resources.GetObject("PictureBoxOutA2.Image"), System.Drawing.Image)
        Me.PictureBoxOutA2.Location = New System.Drawing.Point(4, 29)
        Me.PictureBoxOutA2.Name = "PictureBoxOutA2"
        Me.PictureBoxOutA2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA2.TabIndex = 1
        Me.PictureBoxOutA2.TabStop = False
        '
        'PictureBoxOutA9
        '
        Me.PictureBoxOutA9.Image = CType(resources.GetObject("PictureBoxOutA9.Image"), System.Drawing.Image)
        Me.PictureBoxOutA9.Location = New System.Drawing.Point(4, 211)
        Me.PictureBoxOutA9.Name = "PictureBoxOutA9"
        Me.PictureBoxOutA9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA9.TabIndex = 1
        Me.PictureBoxOutA9.TabStop = False
        '
        'PictureBoxOutA5
        '
        Me.PictureBoxOutA5.Image = CType(resources.GetObject("PictureBoxOutA5.Image"), System.Drawing.Image)
        Me.PictureBoxOutA5.Location = New System.Drawing.Point(4, 107)
        Me.PictureBoxOutA5.Name = "PictureBoxOutA5"
        Me.PictureBoxOutA5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA5.TabIndex = 1
        Me.PictureBoxOutA5.TabStop = False
        '
        'PictureBoxOutA3
        '
        Me.PictureBoxOutA3.Image = CType(resources.GetObject("PictureBoxOutA3.Image"), System.Drawing.Image)
        Me.PictureBoxOutA3.Location = New System.Drawing.Point(4, 55)
        Me.PictureBoxOutA3.Name = "PictureBoxOutA3"
        Me.PictureBoxOutA3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA3.TabIndex = 1
        Me.PictureBoxOutA3.TabStop = False
        '
        'PictureBoxOutA8
        '
        Me.PictureBoxOutA8.Image = CType(resources.GetObject("PictureBoxOutA8.Image"), System.Drawing.Image)
        Me.PictureBoxOutA8.Location = New System.Drawing.Point(4, 185)
        Me.PictureBoxOutA8.Name = "PictureBoxOutA8"
        Me.PictureBoxOutA8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA8.TabIndex = 1
        Me.PictureBoxOutA8.TabStop = False
        '
        'PictureBoxOutA7
        '
        Me.PictureBoxOutA7.Image = CType(resources.GetObject("PictureBoxOutA7.Image"), System.Drawing.Image)
        Me.PictureBoxOutA7.Location = New System.Drawing.Point(4, 159)
        Me.PictureBoxOutA7.Name = "PictureBoxOutA7"
        Me.PictureBoxOutA7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA7.TabIndex = 1
        Me.PictureBoxOutA7.TabStop = False
        '
        'PictureBoxOutA4
        '
        Me.PictureBoxOutA4.Image = CType(resources.GetObject("PictureBoxOutA4.Image"), System.Drawing.Image)
        Me.PictureBoxOutA4.Location = New System.Drawing.Point(4, 81)
        Me.PictureBoxOutA4.Name = "PictureBoxOutA4"
        Me.PictureBoxOutA4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxOutA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOutA4.TabIndex = 1
        Me.PictureBoxOutA4.TabStop = False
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
        'LabelOutA16
        '
        Me.LabelOutA16.AutoSize = True
        Me.LabelOutA16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA16.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA16.Location = New System.Drawing.Point(14, 417)
        Me.LabelOutA16.Name = "LabelOutA16"
        Me.LabelOutA16.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA16.TabIndex = 0
        Me.LabelOutA16.Text = "可编程输出口16"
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
        'LabelOutA12
        '
        Me.LabelOutA12.AutoSize = True
        Me.LabelOutA12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA12.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA12.Location = New System.Drawing.Point(14, 315)
        Me.LabelOutA12.Name = "LabelOutA12"
        Me.LabelOutA12.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA12.TabIndex = 0
        Me.LabelOutA12.Text = "可编程输出口12"
        '
        'LabelOutA1
        '
        Me.LabelOutA1.AutoSize = True
        Me.LabelOutA1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA1.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA1.Location = New System.Drawing.Point(13, 30)
        Me.LabelOutA1.Name = "LabelOutA1"
        Me.LabelOutA1.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA1.TabIndex = 0
        Me.LabelOutA1.Text = "可编程输出口1"
        '
        'LabelOutA15
        '
        Me.LabelOutA15.AutoSize = True
        Me.LabelOutA15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA15.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA15.Location = New System.Drawing.Point(14, 392)
        Me.LabelOutA15.Name = "LabelOutA15"
        Me.LabelOutA15.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA15.TabIndex = 0
        Me.LabelOutA15.Text = "可编程输出口15"
        '
        'LabelOutA2
        '
        Me.LabelOutA2.AutoSize = True
        Me.LabelOutA2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA2.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA2.Location = New System.Drawing.Point(14, 56)
        Me.LabelOutA2.Name = "LabelOutA2"
        Me.LabelOutA2.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA2.TabIndex = 0
        Me.LabelOutA2.Text = "可编程输出口2"
        '
        'LabelOutA11
        '
        Me.LabelOutA11.AutoSize = True
        Me.LabelOutA11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA11.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA11.Location = New System.Drawing.Point(14, 290)
        Me.LabelOutA11.Name = "LabelOutA11"
        Me.LabelOutA11.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA11.TabIndex = 0
        Me.LabelOutA11.Text = "可编程输出口11"
        '
        'LabelOutA3
        '
        Me.LabelOutA3.AutoSize = True
        Me.LabelOutA3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA3.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA3.Location = New System.Drawing.Point(14, 82)
        Me.LabelOutA3.Name = "LabelOutA3"
        Me.LabelOutA3.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA3.TabIndex = 0
        Me.LabelOutA3.Text = "可编程输出口3"
        '
        'LabelOutA14
        '
        Me.LabelOutA14.AutoSize = True
        Me.LabelOutA14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA14.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA14.Location = New System.Drawing.Point(14, 366)
        Me.LabelOutA14.Name = "LabelOutA14"
        Me.LabelOutA14.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA14.TabIndex = 0
        Me.LabelOutA14.Text = "可编程输出口14"
        '
        'LabelOutA7
        '
        Me.LabelOutA7.AutoSize = True
        Me.LabelOutA7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA7.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA7.Location = New System.Drawing.Point(14, 186)
        Me.LabelOutA7.Name = "LabelOutA7"
        Me.LabelOutA7.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA7.TabIndex = 0
        Me.LabelOutA7.Text = "可编程输出口7"
        '
        'LabelOutA10
        '
        Me.LabelOutA10.AutoSize = True
        Me.LabelOutA10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA10.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA10.Location = New System.Drawing.Point(14, 264)
        Me.LabelOutA10.Name = "LabelOutA10"
        Me.LabelOutA10.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA10.TabIndex = 0
        Me.LabelOutA10.Text = "可编程输出口10"
        '
        'LabelOutA4
        '
        Me.LabelOutA4.AutoSize = True
        Me.LabelOutA4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA4.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA4.Location = New System.Drawing.Point(14, 108)
        Me.LabelOutA4.Name = "LabelOutA4"
        Me.LabelOutA4.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA4.TabIndex = 0
        Me.LabelOutA4.Text = "可编程输出口4"
        '
        'LabelOutA6
        '
        Me.LabelOutA6.AutoSize = True
        Me.LabelOutA6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA6.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA6.Location = New System.Drawing.Point(14, 160)
        Me.LabelOutA6.Name = "LabelOutA6"
        Me.LabelOutA6.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA6.TabIndex = 0
        Me.LabelOutA6.Text = "可编程输出口6"
        '
        'LabelOutA8
        '
        Me.LabelOutA8.AutoSize = True
        Me.LabelOutA8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA8.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA8.Location = New System.Drawing.Point(14, 212)
        Me.LabelOutA8.Name = "LabelOutA8"
        Me.LabelOutA8.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA8.TabIndex = 0
        Me.LabelOutA8.Text = "可编程输出口8"
        '
        'LabelOutA13
        '
        Me.LabelOutA13.AutoSize = True
        Me.LabelOutA13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA13.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA13.Location = New System.Drawing.Point(14, 340)
        Me.LabelOutA13.Name = "LabelOutA13"
        Me.LabelOutA13.Size = New System.Drawing.Size(89, 12)
        Me.LabelOutA13.TabIndex = 0
        Me.LabelOutA13.Text = "可编程输出口13"
        '
        'LabelOutA5
        '
        Me.LabelOutA5.AutoSize = True
        Me.LabelOutA5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA5.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA5.Location = New System.Drawing.Point(14, 134)
        Me.LabelOutA5.Name = "LabelOutA5"
        Me.LabelOutA5.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA5.TabIndex = 0
        Me.LabelOutA5.Text = "可编程输出口5"
        '
        'LabelOutA9
        '
        Me.LabelOutA9.AutoSize = True
        Me.LabelOutA9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelOutA9.ForeColor = System.Drawing.Color.Black
        Me.LabelOutA9.Location = New System.Drawing.Point(14, 238)
        Me.LabelOutA9.Name = "LabelOutA9"
        Me.LabelOutA9.Size = New System.Drawing.Size(83, 12)
        Me.LabelOutA9.TabIndex = 0
        Me.LabelOutA9.Text = "可编程输出口9"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(380, 429)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(30, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = " "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Frm_WatchExtendOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(746, 984)
        Me.Controls.Add(Me.Panel0)
        Me.Name = "Frm_WatchExtendOutput"
        Me.Text = "Frm_ExtendOutput"
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        Me.GroupBox0.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBoxOutD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutD4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBoxOutC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutC4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBoxOutB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutB4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxOutA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOutA4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
