Partial Class frm_Adjust
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ButtonU1All = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonU1Default = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LabelUA1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LabelUB1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LabelUC1 = New System.Windows.Forms.Label()
        Me.ButtonUCA1 = New System.Windows.Forms.Button()
        Me.ButtonUBC1 = New System.Windows.Forms.Button()
        Me.ButtonUAB1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonUC1 = New System.Windows.Forms.Button()
        Me.LabelCA1 = New System.Windows.Forms.Label()
        Me.LabelBC1 = New System.Windows.Forms.Label()
        Me.LabelAB1 = New System.Windows.Forms.Label()
        Me.ButtonUB1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonUA1 = New System.Windows.Forms.Button()
        Me.NumericUpDownUA1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownUCA1 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownUBC1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownUAB1 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownUC1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownUB1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonU2All = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ButtonU2Default = New System.Windows.Forms.Button()
        Me.NumericUpDownUA2 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ButtonUA2 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelA2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LabelB2 = New System.Windows.Forms.Label()
        Me.LabelC2 = New System.Windows.Forms.Label()
        Me.ButtonUCA2 = New System.Windows.Forms.Button()
        Me.ButtonUBC2 = New System.Windows.Forms.Button()
        Me.ButtonUAB2 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ButtonUC2 = New System.Windows.Forms.Button()
        Me.LabelCA2 = New System.Windows.Forms.Label()
        Me.LabelBC2 = New System.Windows.Forms.Label()
        Me.LabelAB2 = New System.Windows.Forms.Label()
        Me.ButtonUB2 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NumericUpDownUCA2 = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.NumericUpDownUBC2 = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NumericUpDownUAB2 = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.NumericUpDownUC2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownUB2 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ButtonI1ALL = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ButtonI1Default = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.LabelI1A = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LabelI1B = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LabelI1C = New System.Windows.Forms.Label()
        Me.ButtonI1N = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ButtonI1C = New System.Windows.Forms.Button()
        Me.LabelI1N = New System.Windows.Forms.Label()
        Me.ButtonI1B = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ButtonI1A = New System.Windows.Forms.Button()
        Me.NumericUpDownI1A = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownI1N = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.NumericUpDownI1C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownI1B = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ButtonI2All = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ButtonI2Default = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LabelI2A = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LabelI2B = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LabelI2C = New System.Windows.Forms.Label()
        Me.ButtonI2N = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ButtonI2C = New System.Windows.Forms.Button()
        Me.LabelI2N = New System.Windows.Forms.Label()
        Me.ButtonI2B = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ButtonI2A = New System.Windows.Forms.Button()
        Me.NumericUpDownI2A = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownI2N = New System.Windows.Forms.NumericUpDown()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.NumericUpDownI2C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownI2B = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.LblC_11 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownUA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUCA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUBC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUAB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownUA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUCA2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUBC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUAB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownUB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDownI1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI1N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI1C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI1B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.NumericUpDownI2A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI2N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI2C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownI2B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Err, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(689, 503)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "数据校准"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox2)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox3)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox4)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox8)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox7)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button50)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 22)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(677, 470)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonU1All)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ButtonU1Default)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.LabelUA1)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.LabelUB1)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.LabelUC1)
        Me.GroupBox2.Controls.Add(Me.ButtonUCA1)
        Me.GroupBox2.Controls.Add(Me.ButtonUBC1)
        Me.GroupBox2.Controls.Add(Me.ButtonUAB1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ButtonUC1)
        Me.GroupBox2.Controls.Add(Me.LabelCA1)
        Me.GroupBox2.Controls.Add(Me.LabelBC1)
        Me.GroupBox2.Controls.Add(Me.LabelAB1)
        Me.GroupBox2.Controls.Add(Me.ButtonUB1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ButtonUA1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUA1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUCA1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUBC1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUAB1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUC1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownUB1)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(322, 223)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "S1"
        '
        'ButtonU1All
        '
        Me.ButtonU1All.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonU1All.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonU1All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonU1All.Location = New System.Drawing.Point(208, 190)
        Me.ButtonU1All.Name = "ButtonU1All"
        Me.ButtonU1All.Size = New System.Drawing.Size(92, 28)
        Me.ButtonU1All.TabIndex = 4
        Me.ButtonU1All.Text = "一键设置"
        Me.ButtonU1All.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(15, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UA"
        '
        'ButtonU1Default
        '
        Me.ButtonU1Default.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonU1Default.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonU1Default.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonU1Default.Location = New System.Drawing.Point(97, 190)
        Me.ButtonU1Default.Name = "ButtonU1Default"
        Me.ButtonU1Default.Size = New System.Drawing.Size(92, 28)
        Me.ButtonU1Default.TabIndex = 3
        Me.ButtonU1Default.Text = "恢复默认"
        Me.ButtonU1Default.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(140, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 15)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "V"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(140, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 15)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "V"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(140, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(14, 15)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "V"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(140, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 15)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "V"
        '
        'LabelUA1
        '
        Me.LabelUA1.AutoSize = True
        Me.LabelUA1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelUA1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelUA1.Location = New System.Drawing.Point(172, 21)
        Me.LabelUA1.Name = "LabelUA1"
        Me.LabelUA1.Size = New System.Drawing.Size(31, 14)
        Me.LabelUA1.TabIndex = 0
        Me.LabelUA1.Text = "---"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(140, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 15)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "V"
        '
        'LabelUB1
        '
        Me.LabelUB1.AutoSize = True
        Me.LabelUB1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelUB1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelUB1.Location = New System.Drawing.Point(172, 49)
        Me.LabelUB1.Name = "LabelUB1"
        Me.LabelUB1.Size = New System.Drawing.Size(31, 14)
        Me.LabelUB1.TabIndex = 0
        Me.LabelUB1.Text = "---"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(140, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(14, 15)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "V"
        '
        'LabelUC1
        '
        Me.LabelUC1.AutoSize = True
        Me.LabelUC1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelUC1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelUC1.Location = New System.Drawing.Point(172, 77)
        Me.LabelUC1.Name = "LabelUC1"
        Me.LabelUC1.Size = New System.Drawing.Size(31, 14)
        Me.LabelUC1.TabIndex = 0
        Me.LabelUC1.Text = "---"
        '
        'ButtonUCA1
        '
        Me.ButtonUCA1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUCA1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUCA1.Location = New System.Drawing.Point(232, 155)
        Me.ButtonUCA1.Name = "ButtonUCA1"
        Me.ButtonUCA1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUCA1.TabIndex = 2
        Me.ButtonUCA1.Text = "设置"
        Me.ButtonUCA1.UseVisualStyleBackColor = True
        '
        'ButtonUBC1
        '
        Me.ButtonUBC1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUBC1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUBC1.Location = New System.Drawing.Point(232, 127)
        Me.ButtonUBC1.Name = "ButtonUBC1"
        Me.ButtonUBC1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUBC1.TabIndex = 2
        Me.ButtonUBC1.Text = "设置"
        Me.ButtonUBC1.UseVisualStyleBackColor = True
        '
        'ButtonUAB1
        '
        Me.ButtonUAB1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUAB1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUAB1.Location = New System.Drawing.Point(232, 99)
        Me.ButtonUAB1.Name = "ButtonUAB1"
        Me.ButtonUAB1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUAB1.TabIndex = 2
        Me.ButtonUAB1.Text = "设置"
        Me.ButtonUAB1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "UB"
        '
        'ButtonUC1
        '
        Me.ButtonUC1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUC1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUC1.Location = New System.Drawing.Point(232, 71)
        Me.ButtonUC1.Name = "ButtonUC1"
        Me.ButtonUC1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUC1.TabIndex = 2
        Me.ButtonUC1.Text = "设置"
        Me.ButtonUC1.UseVisualStyleBackColor = True
        '
        'LabelCA1
        '
        Me.LabelCA1.AutoSize = True
        Me.LabelCA1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelCA1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelCA1.Location = New System.Drawing.Point(172, 161)
        Me.LabelCA1.Name = "LabelCA1"
        Me.LabelCA1.Size = New System.Drawing.Size(31, 14)
        Me.LabelCA1.TabIndex = 0
        Me.LabelCA1.Text = "---"
        '
        'LabelBC1
        '
        Me.LabelBC1.AutoSize = True
        Me.LabelBC1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelBC1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelBC1.Location = New System.Drawing.Point(172, 133)
        Me.LabelBC1.Name = "LabelBC1"
        Me.LabelBC1.Size = New System.Drawing.Size(31, 14)
        Me.LabelBC1.TabIndex = 0
        Me.LabelBC1.Text = "---"
        '
        'LabelAB1
        '
        Me.LabelAB1.AutoSize = True
        Me.LabelAB1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelAB1.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelAB1.Location = New System.Drawing.Point(172, 105)
        Me.LabelAB1.Name = "LabelAB1"
        Me.LabelAB1.Size = New System.Drawing.Size(31, 14)
        Me.LabelAB1.TabIndex = 0
        Me.LabelAB1.Text = "---"
        '
        'ButtonUB1
        '
        Me.ButtonUB1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUB1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUB1.Location = New System.Drawing.Point(232, 43)
        Me.ButtonUB1.Name = "ButtonUB1"
        Me.ButtonUB1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUB1.TabIndex = 2
        Me.ButtonUB1.Text = "设置"
        Me.ButtonUB1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "UC"
        '
        'ButtonUA1
        '
        Me.ButtonUA1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUA1.ForeColor = System.Drawing.Color.Black
        Me.ButtonUA1.Location = New System.Drawing.Point(232, 15)
        Me.ButtonUA1.Name = "ButtonUA1"
        Me.ButtonUA1.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUA1.TabIndex = 2
        Me.ButtonUA1.Text = "设置"
        Me.ButtonUA1.UseVisualStyleBackColor = True
        '
        'NumericUpDownUA1
        '
        Me.NumericUpDownUA1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUA1.Location = New System.Drawing.Point(60, 17)
        Me.NumericUpDownUA1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUA1.Name = "NumericUpDownUA1"
        Me.NumericUpDownUA1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUA1.TabIndex = 0
        Me.NumericUpDownUA1.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'NumericUpDownUCA1
        '
        Me.NumericUpDownUCA1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUCA1.Location = New System.Drawing.Point(60, 157)
        Me.NumericUpDownUCA1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUCA1.Name = "NumericUpDownUCA1"
        Me.NumericUpDownUCA1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUCA1.TabIndex = 1
        Me.NumericUpDownUCA1.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(15, 162)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "UCA"
        '
        'NumericUpDownUBC1
        '
        Me.NumericUpDownUBC1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUBC1.Location = New System.Drawing.Point(60, 129)
        Me.NumericUpDownUBC1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUBC1.Name = "NumericUpDownUBC1"
        Me.NumericUpDownUBC1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUBC1.TabIndex = 1
        Me.NumericUpDownUBC1.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(15, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 14)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "UBC"
        '
        'NumericUpDownUAB1
        '
        Me.NumericUpDownUAB1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUAB1.Location = New System.Drawing.Point(60, 101)
        Me.NumericUpDownUAB1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUAB1.Name = "NumericUpDownUAB1"
        Me.NumericUpDownUAB1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUAB1.TabIndex = 1
        Me.NumericUpDownUAB1.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "UAB"
        '
        'NumericUpDownUC1
        '
        Me.NumericUpDownUC1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUC1.Location = New System.Drawing.Point(60, 73)
        Me.NumericUpDownUC1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUC1.Name = "NumericUpDownUC1"
        Me.NumericUpDownUC1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUC1.TabIndex = 1
        Me.NumericUpDownUC1.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'NumericUpDownUB1
        '
        Me.NumericUpDownUB1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUB1.Location = New System.Drawing.Point(60, 45)
        Me.NumericUpDownUB1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUB1.Name = "NumericUpDownUB1"
        Me.NumericUpDownUB1.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUB1.TabIndex = 1
        Me.NumericUpDownUB1.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.ButtonU2All)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.ButtonU2Default)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUA2)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.ButtonUA2)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.LabelA2)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.LabelB2)
        Me.GroupBox3.Controls.Add(Me.LabelC2)
        Me.GroupBox3.Controls.Add(Me.ButtonUCA2)
        Me.GroupBox3.Controls.Add(Me.ButtonUBC2)
        Me.GroupBox3.Controls.Add(Me.ButtonUAB2)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.ButtonUC2)
        Me.GroupBox3.Controls.Add(Me.LabelCA2)
        Me.GroupBox3.Controls.Add(Me.LabelBC2)
        Me.GroupBox3.Controls.Add(Me.LabelAB2)
        Me.GroupBox3.Controls.Add(Me.ButtonUB2)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUCA2)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUBC2)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUAB2)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUC2)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownUB2)
        Me.GroupBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(322, 223)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "S2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(141, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 15)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "V"
        '
        'ButtonU2All
        '
        Me.ButtonU2All.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonU2All.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonU2All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonU2All.Location = New System.Drawing.Point(210, 189)
        Me.ButtonU2All.Name = "ButtonU2All"
        Me.ButtonU2All.Size = New System.Drawing.Size(92, 28)
        Me.ButtonU2All.TabIndex = 4
        Me.ButtonU2All.Text = "一键设置"
        Me.ButtonU2All.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(14, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 14)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "UA"
        '
        'ButtonU2Default
        '
        Me.ButtonU2Default.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonU2Default.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonU2Default.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonU2Default.Location = New System.Drawing.Point(99, 189)
        Me.ButtonU2Default.Name = "ButtonU2Default"
        Me.ButtonU2Default.Size = New System.Drawing.Size(92, 28)
        Me.ButtonU2Default.TabIndex = 3
        Me.ButtonU2Default.Text = "恢复默认"
        Me.ButtonU2Default.UseVisualStyleBackColor = False
        '
        'NumericUpDownUA2
        '
        Me.NumericUpDownUA2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUA2.Location = New System.Drawing.Point(61, 17)
        Me.NumericUpDownUA2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUA2.Name = "NumericUpDownUA2"
        Me.NumericUpDownUA2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUA2.TabIndex = 1
        Me.NumericUpDownUA2.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(141, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "V"
        '
        'ButtonUA2
        '
        Me.ButtonUA2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUA2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUA2.Location = New System.Drawing.Point(233, 15)
        Me.ButtonUA2.Name = "ButtonUA2"
        Me.ButtonUA2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUA2.TabIndex = 2
        Me.ButtonUA2.Text = "设置"
        Me.ButtonUA2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(141, 130)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 15)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "V"
        '
        'LabelA2
        '
        Me.LabelA2.AutoSize = True
        Me.LabelA2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelA2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelA2.Location = New System.Drawing.Point(173, 21)
        Me.LabelA2.Name = "LabelA2"
        Me.LabelA2.Size = New System.Drawing.Size(31, 14)
        Me.LabelA2.TabIndex = 0
        Me.LabelA2.Text = "---"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(141, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 15)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "V"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(141, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(14, 15)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(141, 48)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 15)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "V"
        '
        'LabelB2
        '
        Me.LabelB2.AutoSize = True
        Me.LabelB2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelB2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelB2.Location = New System.Drawing.Point(173, 49)
        Me.LabelB2.Name = "LabelB2"
        Me.LabelB2.Size = New System.Drawing.Size(31, 14)
        Me.LabelB2.TabIndex = 0
        Me.LabelB2.Text = "---"
        '
        'LabelC2
        '
        Me.LabelC2.AutoSize = True
        Me.LabelC2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelC2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelC2.Location = New System.Drawing.Point(173, 77)
        Me.LabelC2.Name = "LabelC2"
        Me.LabelC2.Size = New System.Drawing.Size(31, 14)
        Me.LabelC2.TabIndex = 0
        Me.LabelC2.Text = "---"
        '
        'ButtonUCA2
        '
        Me.ButtonUCA2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUCA2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUCA2.Location = New System.Drawing.Point(233, 155)
        Me.ButtonUCA2.Name = "ButtonUCA2"
        Me.ButtonUCA2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUCA2.TabIndex = 2
        Me.ButtonUCA2.Text = "设置"
        Me.ButtonUCA2.UseVisualStyleBackColor = True
        '
        'ButtonUBC2
        '
        Me.ButtonUBC2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUBC2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUBC2.Location = New System.Drawing.Point(233, 127)
        Me.ButtonUBC2.Name = "ButtonUBC2"
        Me.ButtonUBC2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUBC2.TabIndex = 2
        Me.ButtonUBC2.Text = "设置"
        Me.ButtonUBC2.UseVisualStyleBackColor = True
        '
        'ButtonUAB2
        '
        Me.ButtonUAB2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUAB2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUAB2.Location = New System.Drawing.Point(233, 99)
        Me.ButtonUAB2.Name = "ButtonUAB2"
        Me.ButtonUAB2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUAB2.TabIndex = 2
        Me.ButtonUAB2.Text = "设置"
        Me.ButtonUAB2.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(15, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 14)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "UB"
        '
        'ButtonUC2
        '
        Me.ButtonUC2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUC2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUC2.Location = New System.Drawing.Point(233, 71)
        Me.ButtonUC2.Name = "ButtonUC2"
        Me.ButtonUC2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUC2.TabIndex = 2
        Me.ButtonUC2.Text = "设置"
        Me.ButtonUC2.UseVisualStyleBackColor = True
        '
        'LabelCA2
        '
        Me.LabelCA2.AutoSize = True
        Me.LabelCA2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelCA2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelCA2.Location = New System.Drawing.Point(173, 161)
        Me.LabelCA2.Name = "LabelCA2"
        Me.LabelCA2.Size = New System.Drawing.Size(31, 14)
        Me.LabelCA2.TabIndex = 0
        Me.LabelCA2.Text = "---"
        '
        'LabelBC2
        '
        Me.LabelBC2.AutoSize = True
        Me.LabelBC2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelBC2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelBC2.Location = New System.Drawing.Point(173, 133)
        Me.LabelBC2.Name = "LabelBC2"
        Me.LabelBC2.Size = New System.Drawing.Size(31, 14)
        Me.LabelBC2.TabIndex = 0
        Me.LabelBC2.Text = "---"
        '
        'LabelAB2
        '
        Me.LabelAB2.AutoSize = True
        Me.LabelAB2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelAB2.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelAB2.Location = New System.Drawing.Point(173, 105)
        Me.LabelAB2.Name = "LabelAB2"
        Me.LabelAB2.Size = New System.Drawing.Size(31, 14)
        Me.LabelAB2.TabIndex = 0
        Me.LabelAB2.Text = "---"
        '
        'ButtonUB2
        '
        Me.ButtonUB2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonUB2.ForeColor = System.Drawing.Color.Black
        Me.ButtonUB2.Location = New System.Drawing.Point(233, 43)
        Me.ButtonUB2.Name = "ButtonUB2"
        Me.ButtonUB2.Size = New System.Drawing.Size(69, 27)
        Me.ButtonUB2.TabIndex = 2
        Me.ButtonUB2.Text = "设置"
        Me.ButtonUB2.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(15, 78)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(21, 14)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "UC"
        '
        'NumericUpDownUCA2
        '
        Me.NumericUpDownUCA2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUCA2.Location = New System.Drawing.Point(61, 157)
        Me.NumericUpDownUCA2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUCA2.Name = "NumericUpDownUCA2"
        Me.NumericUpDownUCA2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUCA2.TabIndex = 1
        Me.NumericUpDownUCA2.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(15, 162)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(28, 14)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "UCA"
        '
        'NumericUpDownUBC2
        '
        Me.NumericUpDownUBC2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUBC2.Location = New System.Drawing.Point(61, 129)
        Me.NumericUpDownUBC2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUBC2.Name = "NumericUpDownUBC2"
        Me.NumericUpDownUBC2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUBC2.TabIndex = 1
        Me.NumericUpDownUBC2.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(15, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(28, 14)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "UBC"
        '
        'NumericUpDownUAB2
        '
        Me.NumericUpDownUAB2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUAB2.Location = New System.Drawing.Point(61, 101)
        Me.NumericUpDownUAB2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUAB2.Name = "NumericUpDownUAB2"
        Me.NumericUpDownUAB2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUAB2.TabIndex = 1
        Me.NumericUpDownUAB2.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(15, 106)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 14)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "UAB"
        '
        'NumericUpDownUC2
        '
        Me.NumericUpDownUC2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUC2.Location = New System.Drawing.Point(61, 73)
        Me.NumericUpDownUC2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUC2.Name = "NumericUpDownUC2"
        Me.NumericUpDownUC2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUC2.TabIndex = 1
        Me.NumericUpDownUC2.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'NumericUpDownUB2
        '
        Me.NumericUpDownUB2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownUB2.Location = New System.Drawing.Point(61, 45)
        Me.NumericUpDownUB2.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownUB2.Name = "NumericUpDownUB2"
        Me.NumericUpDownUB2.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownUB2.TabIndex = 1
        Me.NumericUpDownUB2.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonI1ALL)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.ButtonI1Default)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.LabelI1A)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.LabelI1B)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.LabelI1C)
        Me.GroupBox4.Controls.Add(Me.ButtonI1N)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.ButtonI1C)
        Me.GroupBox4.Controls.Add(Me.LabelI1N)
        Me.GroupBox4.Controls.Add(Me.ButtonI1B)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.ButtonI1A)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownI1A)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownI1N)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownI1C)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownI1B)
        Me.GroupBox4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(346, 3)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(322, 154)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "I1"
        '
        'ButtonI1ALL
        '
        Me.ButtonI1ALL.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonI1ALL.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1ALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonI1ALL.Location = New System.Drawing.Point(206, 117)
        Me.ButtonI1ALL.Name = "ButtonI1ALL"
        Me.ButtonI1ALL.Size = New System.Drawing.Size(92, 28)
        Me.ButtonI1ALL.TabIndex = 4
        Me.ButtonI1ALL.Text = "一键设置"
        Me.ButtonI1ALL.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(15, 29)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 14)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "IA"
        '
        'ButtonI1Default
        '
        Me.ButtonI1Default.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonI1Default.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1Default.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonI1Default.Location = New System.Drawing.Point(95, 117)
        Me.ButtonI1Default.Name = "ButtonI1Default"
        Me.ButtonI1Default.Size = New System.Drawing.Size(92, 28)
        Me.ButtonI1Default.TabIndex = 3
        Me.ButtonI1Default.Text = "恢复默认"
        Me.ButtonI1Default.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(173, -3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(14, 15)
        Me.Label40.TabIndex = 9
        Me.Label40.Text = "A"
        Me.Label40.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(140, 83)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(14, 15)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "A"
        '
        'LabelI1A
        '
        Me.LabelI1A.AutoSize = True
        Me.LabelI1A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI1A.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI1A.Location = New System.Drawing.Point(172, 28)
        Me.LabelI1A.Name = "LabelI1A"
        Me.LabelI1A.Size = New System.Drawing.Size(31, 14)
        Me.LabelI1A.TabIndex = 0
        Me.LabelI1A.Text = "---"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(140, 55)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(14, 15)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "A"
        '
        'LabelI1B
        '
        Me.LabelI1B.AutoSize = True
        Me.LabelI1B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI1B.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI1B.Location = New System.Drawing.Point(172, 56)
        Me.LabelI1B.Name = "LabelI1B"
        Me.LabelI1B.Size = New System.Drawing.Size(31, 14)
        Me.LabelI1B.TabIndex = 0
        Me.LabelI1B.Text = "---"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(140, 27)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(14, 15)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "A"
        '
        'LabelI1C
        '
        Me.LabelI1C.AutoSize = True
        Me.LabelI1C.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI1C.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI1C.Location = New System.Drawing.Point(172, 84)
        Me.LabelI1C.Name = "LabelI1C"
        Me.LabelI1C.Size = New System.Drawing.Size(31, 14)
        Me.LabelI1C.TabIndex = 0
        Me.LabelI1C.Text = "---"
        '
        'ButtonI1N
        '
        Me.ButtonI1N.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1N.ForeColor = System.Drawing.Color.Black
        Me.ButtonI1N.Location = New System.Drawing.Point(265, -7)
        Me.ButtonI1N.Name = "ButtonI1N"
        Me.ButtonI1N.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI1N.TabIndex = 2
        Me.ButtonI1N.Text = "设置"
        Me.ButtonI1N.UseVisualStyleBackColor = True
        Me.ButtonI1N.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(15, 57)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(21, 14)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "IB"
        '
        'ButtonI1C
        '
        Me.ButtonI1C.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1C.ForeColor = System.Drawing.Color.Black
        Me.ButtonI1C.Location = New System.Drawing.Point(232, 78)
        Me.ButtonI1C.Name = "ButtonI1C"
        Me.ButtonI1C.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI1C.TabIndex = 2
        Me.ButtonI1C.Text = "设置"
        Me.ButtonI1C.UseVisualStyleBackColor = True
        '
        'LabelI1N
        '
        Me.LabelI1N.AutoSize = True
        Me.LabelI1N.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI1N.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI1N.Location = New System.Drawing.Point(205, -1)
        Me.LabelI1N.Name = "LabelI1N"
        Me.LabelI1N.Size = New System.Drawing.Size(31, 14)
        Me.LabelI1N.TabIndex = 0
        Me.LabelI1N.Text = "---"
        Me.LabelI1N.Visible = False
        '
        'ButtonI1B
        '
        Me.ButtonI1B.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1B.ForeColor = System.Drawing.Color.Black
        Me.ButtonI1B.Location = New System.Drawing.Point(232, 50)
        Me.ButtonI1B.Name = "ButtonI1B"
        Me.ButtonI1B.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI1B.TabIndex = 2
        Me.ButtonI1B.Text = "设置"
        Me.ButtonI1B.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(15, 85)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(21, 14)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "IC"
        '
        'ButtonI1A
        '
        Me.ButtonI1A.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI1A.ForeColor = System.Drawing.Color.Black
        Me.ButtonI1A.Location = New System.Drawing.Point(232, 22)
        Me.ButtonI1A.Name = "ButtonI1A"
        Me.ButtonI1A.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI1A.TabIndex = 2
        Me.ButtonI1A.Text = "设置"
        Me.ButtonI1A.UseVisualStyleBackColor = True
        '
        'NumericUpDownI1A
        '
        Me.NumericUpDownI1A.DecimalPlaces = 1
        Me.NumericUpDownI1A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI1A.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI1A.Location = New System.Drawing.Point(60, 24)
        Me.NumericUpDownI1A.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI1A.Name = "NumericUpDownI1A"
        Me.NumericUpDownI1A.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI1A.TabIndex = 1
        Me.NumericUpDownI1A.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'NumericUpDownI1N
        '
        Me.NumericUpDownI1N.DecimalPlaces = 1
        Me.NumericUpDownI1N.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI1N.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI1N.Location = New System.Drawing.Point(93, -5)
        Me.NumericUpDownI1N.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI1N.Name = "NumericUpDownI1N"
        Me.NumericUpDownI1N.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI1N.TabIndex = 1
        Me.NumericUpDownI1N.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        Me.NumericUpDownI1N.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(48, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(21, 14)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "IN"
        Me.Label54.Visible = False
        '
        'NumericUpDownI1C
        '
        Me.NumericUpDownI1C.DecimalPlaces = 1
        Me.NumericUpDownI1C.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI1C.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI1C.Location = New System.Drawing.Point(60, 80)
        Me.NumericUpDownI1C.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI1C.Name = "NumericUpDownI1C"
        Me.NumericUpDownI1C.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI1C.TabIndex = 1
        Me.NumericUpDownI1C.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'NumericUpDownI1B
        '
        Me.NumericUpDownI1B.DecimalPlaces = 1
        Me.NumericUpDownI1B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI1B.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI1B.Location = New System.Drawing.Point(60, 52)
        Me.NumericUpDownI1B.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI1B.Name = "NumericUpDownI1B"
        Me.NumericUpDownI1B.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI1B.TabIndex = 1
        Me.NumericUpDownI1B.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ButtonI2All)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.ButtonI2Default)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.LabelI2A)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.LabelI2B)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me.LabelI2C)
        Me.GroupBox8.Controls.Add(Me.ButtonI2N)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.ButtonI2C)
        Me.GroupBox8.Controls.Add(Me.LabelI2N)
        Me.GroupBox8.Controls.Add(Me.ButtonI2B)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.ButtonI2A)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownI2A)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownI2N)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownI2C)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownI2B)
        Me.GroupBox8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(346, 163)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(322, 154)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "I2"
        '
        'ButtonI2All
        '
        Me.ButtonI2All.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonI2All.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2All.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonI2All.Location = New System.Drawing.Point(206, 117)
        Me.ButtonI2All.Name = "ButtonI2All"
        Me.ButtonI2All.Size = New System.Drawing.Size(92, 28)
        Me.ButtonI2All.TabIndex = 4
        Me.ButtonI2All.Text = "一键设置"
        Me.ButtonI2All.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(15, 29)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(21, 14)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "IA"
        '
        'ButtonI2Default
        '
        Me.ButtonI2Default.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ButtonI2Default.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2Default.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonI2Default.Location = New System.Drawing.Point(95, 117)
        Me.ButtonI2Default.Name = "ButtonI2Default"
        Me.ButtonI2Default.Size = New System.Drawing.Size(92, 28)
        Me.ButtonI2Default.TabIndex = 3
        Me.ButtonI2Default.Text = "恢复默认"
        Me.ButtonI2Default.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(173, -3)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(14, 15)
        Me.Label59.TabIndex = 9
        Me.Label59.Text = "A"
        Me.Label59.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(140, 83)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(14, 15)
        Me.Label60.TabIndex = 9
        Me.Label60.Text = "A"
        '
        'LabelI2A
        '
        Me.LabelI2A.AutoSize = True
        Me.LabelI2A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI2A.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI2A.Location = New System.Drawing.Point(172, 28)
        Me.LabelI2A.Name = "LabelI2A"
        Me.LabelI2A.Size = New System.Drawing.Size(31, 14)
        Me.LabelI2A.TabIndex = 0
        Me.LabelI2A.Text = "---"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(140, 55)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(14, 15)
        Me.Label62.TabIndex = 9
        Me.Label62.Text = "A"
        '
        'LabelI2B
        '
        Me.LabelI2B.AutoSize = True
        Me.LabelI2B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI2B.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI2B.Location = New System.Drawing.Point(172, 56)
        Me.LabelI2B.Name = "LabelI2B"
        Me.LabelI2B.Size = New System.Drawing.Size(31, 14)
        Me.LabelI2B.TabIndex = 0
        Me.LabelI2B.Text = "---"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(140, 27)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(14, 15)
        Me.Label64.TabIndex = 9
        Me.Label64.Text = "A"
        '
        'LabelI2C
        '
        Me.LabelI2C.AutoSize = True
        Me.LabelI2C.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI2C.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI2C.Location = New System.Drawing.Point(172, 84)
        Me.LabelI2C.Name = "LabelI2C"
        Me.LabelI2C.Size = New System.Drawing.Size(31, 14)
        Me.LabelI2C.TabIndex = 0
        Me.LabelI2C.Text = "---"
        '
        'ButtonI2N
        '
        Me.ButtonI2N.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2N.ForeColor = System.Drawing.Color.Black
        Me.ButtonI2N.Location = New System.Drawing.Point(265, -7)
        Me.ButtonI2N.Name = "ButtonI2N"
        Me.ButtonI2N.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI2N.TabIndex = 2
        Me.ButtonI2N.Text = "设置"
        Me.ButtonI2N.UseVisualStyleBackColor = True
        Me.ButtonI2N.Visible = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(15, 57)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(21, 14)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "IB"
        '
        'ButtonI2C
        '
        Me.ButtonI2C.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2C.ForeColor = System.Drawing.Color.Black
        Me.ButtonI2C.Location = New System.Drawing.Point(232, 78)
        Me.ButtonI2C.Name = "ButtonI2C"
        Me.ButtonI2C.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI2C.TabIndex = 2
        Me.ButtonI2C.Text = "设置"
        Me.ButtonI2C.UseVisualStyleBackColor = True
        '
        'LabelI2N
        '
        Me.LabelI2N.AutoSize = True
        Me.LabelI2N.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabelI2N.ForeColor = System.Drawing.Color.OrangeRed
        Me.LabelI2N.Location = New System.Drawing.Point(205, -1)
        Me.LabelI2N.Name = "LabelI2N"
        Me.LabelI2N.Size = New System.Drawing.Size(31, 14)
        Me.LabelI2N.TabIndex = 0
        Me.LabelI2N.Text = "---"
        Me.LabelI2N.Visible = False
        '
        'ButtonI2B
        '
        Me.ButtonI2B.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2B.ForeColor = System.Drawing.Color.Black
        Me.ButtonI2B.Location = New System.Drawing.Point(232, 50)
        Me.ButtonI2B.Name = "ButtonI2B"
        Me.ButtonI2B.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI2B.TabIndex = 2
        Me.ButtonI2B.Text = "设置"
        Me.ButtonI2B.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(15, 85)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(21, 14)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "IC"
        '
        'ButtonI2A
        '
        Me.ButtonI2A.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonI2A.ForeColor = System.Drawing.Color.Black
        Me.ButtonI2A.Location = New System.Drawing.Point(232, 22)
        Me.ButtonI2A.Name = "ButtonI2A"
        Me.ButtonI2A.Size = New System.Drawing.Size(69, 27)
        Me.ButtonI2A.TabIndex = 2
        Me.ButtonI2A.Text = "设置"
        Me.ButtonI2A.UseVisualStyleBackColor = True
        '
        'NumericUpDownI2A
        '
        Me.NumericUpDownI2A.DecimalPlaces = 1
        Me.NumericUpDownI2A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI2A.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI2A.Location = New System.Drawing.Point(60, 24)
        Me.NumericUpDownI2A.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI2A.Name = "NumericUpDownI2A"
        Me.NumericUpDownI2A.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI2A.TabIndex = 1
        Me.NumericUpDownI2A.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'NumericUpDownI2N
        '
        Me.NumericUpDownI2N.DecimalPlaces = 1
        Me.NumericUpDownI2N.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI2N.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI2N.Location = New System.Drawing.Point(93, -5)
        Me.NumericUpDownI2N.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI2N.Name = "NumericUpDownI2N"
        Me.NumericUpDownI2N.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI2N.TabIndex = 1
        Me.NumericUpDownI2N.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        Me.NumericUpDownI2N.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(48, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(21, 14)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "IN"
        Me.Label69.Visible = False
        '
        'NumericUpDownI2C
        '
        Me.NumericUpDownI2C.DecimalPlaces = 1
        Me.NumericUpDownI2C.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI2C.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI2C.Location = New System.Drawing.Point(60, 80)
        Me.NumericUpDownI2C.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI2C.Name = "NumericUpDownI2C"
        Me.NumericUpDownI2C.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI2C.TabIndex = 1
        Me.NumericUpDownI2C.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'NumericUpDownI2B
        '
        Me.NumericUpDownI2B.DecimalPlaces = 1
        Me.NumericUpDownI2B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDownI2B.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownI2B.Location = New System.Drawing.Point(60, 52)
        Me.NumericUpDownI2B.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownI2B.Name = "NumericUpDownI2B"
        Me.NumericUpDownI2B.Size = New System.Drawing.Size(73, 23)
        Me.NumericUpDownI2B.TabIndex = 1
        Me.NumericUpDownI2B.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox7.Controls.Add(Me.LblC_11)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Button26)
        Me.GroupBox7.Controls.Add(Me.Button25)
        Me.GroupBox7.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(346, 323)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(322, 56)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "硬件版本信息"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = ""
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(82, 60)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(89, 23)
        Me.DateTimePicker1.TabIndex = 172
        Me.DateTimePicker1.Value = New Date(2010, 7, 12, 0, 0, 0, 0)
        Me.DateTimePicker1.Visible = False
        '
        'LblC_11
        '
        Me.LblC_11.AutoSize = True
        Me.LblC_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblC_11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblC_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_11.Location = New System.Drawing.Point(6, 64)
        Me.LblC_11.Name = "LblC_11"
        Me.LblC_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblC_11.Size = New System.Drawing.Size(63, 14)
        Me.LblC_11.TabIndex = 171
        Me.LblC_11.Text = "发布日期"
        Me.LblC_11.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label52.Location = New System.Drawing.Point(172, 64)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(31, 14)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "---"
        Me.Label52.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label39.Location = New System.Drawing.Point(172, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 14)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "---"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(6, 26)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(63, 14)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "硬件版本"
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.Black
        Me.Button26.Location = New System.Drawing.Point(259, 58)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(59, 27)
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "设置"
        Me.Button26.UseVisualStyleBackColor = True
        Me.Button26.Visible = False
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.Black
        Me.Button25.Location = New System.Drawing.Point(259, 21)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(59, 27)
        Me.Button25.TabIndex = 2
        Me.Button25.Text = "设置"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        Me.NumericUpDown15.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown15.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown15.Location = New System.Drawing.Point(82, 22)
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(51, 23)
        Me.NumericUpDown15.TabIndex = 5
        Me.NumericUpDown15.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button50
        '
        Me.Button50.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button50.Location = New System.Drawing.Point(388, 392)
        Me.Button50.Margin = New System.Windows.Forms.Padding(30, 10, 30, 10)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(237, 29)
        Me.Button50.TabIndex = 11
        Me.Button50.Text = "Restore default calibration"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Err
        '
        Me.Err.ContainerControl = Me
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(86, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(698, 516)
        Me.Panel1.TabIndex = 1
        '
        'frm_Adjust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 558)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frm_Adjust"
        Me.Text = "frmAdjust"
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownUA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUCA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUBC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUAB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownUA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUCA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUBC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUAB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownUB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumericUpDownI1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI1N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI1C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI1B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.NumericUpDownI2A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI2N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI2C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownI2B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Err, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
