Partial Class Frm_DateTime
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel_1 = New System.Windows.Forms.Panel
        Me.Label_1 = New System.Windows.Forms.Label
        Me.V_1 = New System.Windows.Forms.Label
        Me.Label_H1 = New System.Windows.Forms.Label
        Me.NumericUpDown_2 = New System.Windows.Forms.NumericUpDown
        Me.Button_1 = New System.Windows.Forms.Button
        Me.NumericUpDown_1 = New System.Windows.Forms.NumericUpDown
        Me.Label_M1 = New System.Windows.Forms.Label
        Me.Panel_2 = New System.Windows.Forms.Panel
        Me.Label_2 = New System.Windows.Forms.Label
        Me.V_2 = New System.Windows.Forms.Label
        Me.Label_H2 = New System.Windows.Forms.Label
        Me.NumericUpDown_4 = New System.Windows.Forms.NumericUpDown
        Me.Button_2 = New System.Windows.Forms.Button
        Me.NumericUpDown_3 = New System.Windows.Forms.NumericUpDown
        Me.Label_M2 = New System.Windows.Forms.Label
        Me.Panel_3 = New System.Windows.Forms.Panel
        Me.Label_3 = New System.Windows.Forms.Label
        Me.V_3 = New System.Windows.Forms.Label
        Me.Label_H3 = New System.Windows.Forms.Label
        Me.NumericUpDown_6 = New System.Windows.Forms.NumericUpDown
        Me.Button_3 = New System.Windows.Forms.Button
        Me.NumericUpDown_5 = New System.Windows.Forms.NumericUpDown
        Me.Label_M3 = New System.Windows.Forms.Label
        Me.Panel_4 = New System.Windows.Forms.Panel
        Me.Label_4 = New System.Windows.Forms.Label
        Me.Label_H4 = New System.Windows.Forms.Label
        Me.V_4 = New System.Windows.Forms.Label
        Me.NumericUpDown_8 = New System.Windows.Forms.NumericUpDown
        Me.Label_M4 = New System.Windows.Forms.Label
        Me.Button_4 = New System.Windows.Forms.Button
        Me.NumericUpDown_7 = New System.Windows.Forms.NumericUpDown
        Me.Panel_5 = New System.Windows.Forms.Panel
        Me.Label_5 = New System.Windows.Forms.Label
        Me.Label_H5 = New System.Windows.Forms.Label
        Me.V_5 = New System.Windows.Forms.Label
        Me.NumericUpDown_10 = New System.Windows.Forms.NumericUpDown
        Me.Label_M5 = New System.Windows.Forms.Label
        Me.Button_5 = New System.Windows.Forms.Button
        Me.NumericUpDown_9 = New System.Windows.Forms.NumericUpDown
        Me.Panel_6 = New System.Windows.Forms.Panel
        Me.Label_6 = New System.Windows.Forms.Label
        Me.Label_H6 = New System.Windows.Forms.Label
        Me.V_6 = New System.Windows.Forms.Label
        Me.NumericUpDown_12 = New System.Windows.Forms.NumericUpDown
        Me.Label_M6 = New System.Windows.Forms.Label
        Me.Button_6 = New System.Windows.Forms.Button
        Me.NumericUpDown_11 = New System.Windows.Forms.NumericUpDown
        Me.Panel_7 = New System.Windows.Forms.Panel
        Me.Label_7 = New System.Windows.Forms.Label
        Me.Label_H7 = New System.Windows.Forms.Label
        Me.V_7 = New System.Windows.Forms.Label
        Me.NumericUpDown_14 = New System.Windows.Forms.NumericUpDown
        Me.Label_M7 = New System.Windows.Forms.Label
        Me.Button_7 = New System.Windows.Forms.Button
        Me.NumericUpDown_13 = New System.Windows.Forms.NumericUpDown
        Me.Panel_8 = New System.Windows.Forms.Panel
        Me.Label_H8 = New System.Windows.Forms.Label
        Me.Label_8 = New System.Windows.Forms.Label
        Me.Label_M8 = New System.Windows.Forms.Label
        Me.V_8 = New System.Windows.Forms.Label
        Me.NumericUpDown_16 = New System.Windows.Forms.NumericUpDown
        Me.Button_8 = New System.Windows.Forms.Button
        Me.NumericUpDown_15 = New System.Windows.Forms.NumericUpDown
        Me.Panel_9 = New System.Windows.Forms.Panel
        Me.Label_H9 = New System.Windows.Forms.Label
        Me.Label_9 = New System.Windows.Forms.Label
        Me.Label_M9 = New System.Windows.Forms.Label
        Me.V_9 = New System.Windows.Forms.Label
        Me.NumericUpDown_18 = New System.Windows.Forms.NumericUpDown
        Me.Button_9 = New System.Windows.Forms.Button
        Me.NumericUpDown_17 = New System.Windows.Forms.NumericUpDown
        Me.Panel_10 = New System.Windows.Forms.Panel
        Me.Label_10 = New System.Windows.Forms.Label
        Me.NumericUpDown_19 = New System.Windows.Forms.NumericUpDown
        Me.V_10 = New System.Windows.Forms.Label
        Me.Button_10 = New System.Windows.Forms.Button
        Me.Panel_11 = New System.Windows.Forms.Panel
        Me.NumericUpDown_20 = New System.Windows.Forms.NumericUpDown
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Button_11 = New System.Windows.Forms.Button
        Me.Label_11 = New System.Windows.Forms.Label
        Me.V_11 = New System.Windows.Forms.Label
        Me.Panel_12 = New System.Windows.Forms.Panel
        Me.NumericUpDown_21 = New System.Windows.Forms.NumericUpDown
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Button_12 = New System.Windows.Forms.Button
        Me.Label_12 = New System.Windows.Forms.Label
        Me.V_12 = New System.Windows.Forms.Label
        Me.Panel_13 = New System.Windows.Forms.Panel
        Me.NumericUpDown_22 = New System.Windows.Forms.NumericUpDown
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Button_13 = New System.Windows.Forms.Button
        Me.Label_13 = New System.Windows.Forms.Label
        Me.V_13 = New System.Windows.Forms.Label
        Me.Panel_14 = New System.Windows.Forms.Panel
        Me.NumericUpDown_23 = New System.Windows.Forms.NumericUpDown
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Button_14 = New System.Windows.Forms.Button
        Me.Label_14 = New System.Windows.Forms.Label
        Me.V_14 = New System.Windows.Forms.Label
        Me.Panel_15 = New System.Windows.Forms.Panel
        Me.Label_H10 = New System.Windows.Forms.Label
        Me.Label_15 = New System.Windows.Forms.Label
        Me.Label_M10 = New System.Windows.Forms.Label
        Me.V_15 = New System.Windows.Forms.Label
        Me.NumericUpDown_25 = New System.Windows.Forms.NumericUpDown
        Me.Button_15 = New System.Windows.Forms.Button
        Me.NumericUpDown_24 = New System.Windows.Forms.NumericUpDown
        Me.Groupbox11 = New System.Windows.Forms.GroupBox
        Me.Groupbox12 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.TimeSet_Command = New System.Windows.Forms.Button
        Me.LblC_11 = New System.Windows.Forms.Label
        Me.LblC_12 = New System.Windows.Forms.Label
        Me._Frame2_89 = New System.Windows.Forms.GroupBox
        Me.PCTime_Command = New System.Windows.Forms.Button
        Me.Groupbox13 = New System.Windows.Forms.GroupBox
        Me.LblC_13 = New System.Windows.Forms.Label
        Me.LblV_11 = New System.Windows.Forms.Label
        Me.LblC_14 = New System.Windows.Forms.Label
        Me.LblV_12 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.Button3 = New System.Windows.Forms.Button
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Button2 = New System.Windows.Forms.Button
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel_1.SuspendLayout()
        CType(Me.NumericUpDown_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_2.SuspendLayout()
        CType(Me.NumericUpDown_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_3.SuspendLayout()
        CType(Me.NumericUpDown_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_4.SuspendLayout()
        CType(Me.NumericUpDown_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_5.SuspendLayout()
        CType(Me.NumericUpDown_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_6.SuspendLayout()
        CType(Me.NumericUpDown_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_7.SuspendLayout()
        CType(Me.NumericUpDown_14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_8.SuspendLayout()
        CType(Me.NumericUpDown_16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_9.SuspendLayout()
        CType(Me.NumericUpDown_18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_10.SuspendLayout()
        CType(Me.NumericUpDown_19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_11.SuspendLayout()
        CType(Me.NumericUpDown_20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_12.SuspendLayout()
        CType(Me.NumericUpDown_21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_13.SuspendLayout()
        CType(Me.NumericUpDown_22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_14.SuspendLayout()
        CType(Me.NumericUpDown_23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_15.SuspendLayout()
        CType(Me.NumericUpDown_25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Groupbox11.SuspendLayout()
        Me.Groupbox12.SuspendLayout()
        Me._Frame2_89.SuspendLayout()
        Me.Groupbox13.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Groupbox11)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(10, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 783)
        Me.Panel1.TabIndex = 20
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox5.Controls.Add(Me.Panel_1)
        Me.GroupBox5.Controls.Add(Me.Panel_2)
        Me.GroupBox5.Controls.Add(Me.Panel_3)
        Me.GroupBox5.Controls.Add(Me.Panel_4)
        Me.GroupBox5.Controls.Add(Me.Panel_5)
        Me.GroupBox5.Controls.Add(Me.Panel_6)
        Me.GroupBox5.Controls.Add(Me.Panel_7)
        Me.GroupBox5.Controls.Add(Me.Panel_8)
        Me.GroupBox5.Controls.Add(Me.Panel_9)
        Me.GroupBox5.Controls.Add(Me.Panel_10)
        Me.GroupBox5.Controls.Add(Me.Panel_11)
        Me.GroupBox5.Controls.Add(Me.Panel_12)
        Me.GroupBox5.Controls.Add(Me.Panel_13)
        Me.GroupBox5.Controls.Add(Me.Panel_14)
        Me.GroupBox5.Controls.Add(Me.Panel_15)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(7, 192)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(651, 581)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "累计"
        '
        'Panel_1
        '
        Me.Panel_1.Controls.Add(Me.Label_1)
        Me.Panel_1.Controls.Add(Me.V_1)
        Me.Panel_1.Controls.Add(Me.Label_H1)
        Me.Panel_1.Controls.Add(Me.NumericUpDown_2)
        Me.Panel_1.Controls.Add(Me.Button_1)
        Me.Panel_1.Controls.Add(Me.NumericUpDown_1)
        Me.Panel_1.Controls.Add(Me.Label_M1)
        Me.Panel_1.Location = New System.Drawing.Point(7, 25)
        Me.Panel_1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_1.Name = "Panel_1"
        Me.Panel_1.Size = New System.Drawing.Size(635, 33)
        Me.Panel_1.TabIndex = 21
        '
        'Label_1
        '
        Me.Label_1.AutoSize = True
        Me.Label_1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_1.ForeColor = System.Drawing.Color.Black
        Me.Label_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_1.Location = New System.Drawing.Point(3, 9)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(154, 14)
        Me.Label_1.TabIndex = 25
        Me.Label_1.Text = "Load1上次连续受电时间"
        '
        'V_1
        '
        Me.V_1.BackColor = System.Drawing.Color.Khaki
        Me.V_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_1.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_1.ForeColor = System.Drawing.Color.Black
        Me.V_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_1.Location = New System.Drawing.Point(198, 5)
        Me.V_1.Name = "V_1"
        Me.V_1.Size = New System.Drawing.Size(129, 24)
        Me.V_1.TabIndex = 40
        Me.V_1.Text = "---"
        Me.V_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_H1
        '
        Me.Label_H1.AutoSize = True
        Me.Label_H1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H1.ForeColor = System.Drawing.Color.Black
        Me.Label_H1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H1.Location = New System.Drawing.Point(429, 10)
        Me.Label_H1.Name = "Label_H1"
        Me.Label_H1.Size = New System.Drawing.Size(35, 14)
        Me.Label_H1.TabIndex = 719
        Me.Label_H1.Text = "小时"
        '
        'NumericUpDown_2
        '
        Me.NumericUpDown_2.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_2.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_2.Name = "NumericUpDown_2"
        Me.NumericUpDown_2.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_2.TabIndex = 720
        '
        'Button_1
        '
        Me.Button_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_1.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_1.Location = New System.Drawing.Point(554, 5)
        Me.Button_1.Name = "Button_1"
        Me.Button_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_1.Size = New System.Drawing.Size(74, 25)
        Me.Button_1.TabIndex = 717
        Me.Button_1.Text = "设置"
        Me.Button_1.UseVisualStyleBackColor = True
        '
        'NumericUpDown_1
        '
        Me.NumericUpDown_1.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_1.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_1.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown_1.Name = "NumericUpDown_1"
        Me.NumericUpDown_1.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_1.TabIndex = 718
        '
        'Label_M1
        '
        Me.Label_M1.AutoSize = True
        Me.Label_M1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M1.ForeColor = System.Drawing.Color.Black
        Me.Label_M1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M1.Location = New System.Drawing.Point(515, 10)
        Me.Label_M1.Name = "Label_M1"
        Me.Label_M1.Size = New System.Drawing.Size(35, 14)
        Me.Label_M1.TabIndex = 721
        Me.Label_M1.Text = "分钟"
        '
        'Panel_2
        '
        Me.Panel_2.Controls.Add(Me.Label_2)
        Me.Panel_2.Controls.Add(Me.V_2)
        Me.Panel_2.Controls.Add(Me.Label_H2)
        Me.Panel_2.Controls.Add(Me.NumericUpDown_4)
        Me.Panel_2.Controls.Add(Me.Button_2)
        Me.Panel_2.Controls.Add(Me.NumericUpDown_3)
        Me.Panel_2.Controls.Add(Me.Label_M2)
        Me.Panel_2.Location = New System.Drawing.Point(7, 60)
        Me.Panel_2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_2.Name = "Panel_2"
        Me.Panel_2.Size = New System.Drawing.Size(635, 33)
        Me.Panel_2.TabIndex = 20
        '
        'Label_2
        '
        Me.Label_2.AutoSize = True
        Me.Label_2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2.ForeColor = System.Drawing.Color.Black
        Me.Label_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_2.Location = New System.Drawing.Point(3, 9)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(154, 14)
        Me.Label_2.TabIndex = 25
        Me.Label_2.Text = "Load2上次连续受电时间"
        '
        'V_2
        '
        Me.V_2.BackColor = System.Drawing.Color.Khaki
        Me.V_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_2.ForeColor = System.Drawing.Color.Black
        Me.V_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_2.Location = New System.Drawing.Point(198, 5)
        Me.V_2.Name = "V_2"
        Me.V_2.Size = New System.Drawing.Size(129, 24)
        Me.V_2.TabIndex = 40
        Me.V_2.Text = "---"
        Me.V_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_H2
        '
        Me.Label_H2.AutoSize = True
        Me.Label_H2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H2.ForeColor = System.Drawing.Color.Black
        Me.Label_H2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H2.Location = New System.Drawing.Point(429, 10)
        Me.Label_H2.Name = "Label_H2"
        Me.Label_H2.Size = New System.Drawing.Size(35, 14)
        Me.Label_H2.TabIndex = 719
        Me.Label_H2.Text = "小时"
        '
        'NumericUpDown_4
        '
        Me.NumericUpDown_4.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_4.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_4.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_4.Name = "NumericUpDown_4"
        Me.NumericUpDown_4.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_4.TabIndex = 720
        '
        'Button_2
        '
        Me.Button_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_2.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_2.Location = New System.Drawing.Point(554, 5)
        Me.Button_2.Name = "Button_2"
        Me.Button_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_2.Size = New System.Drawing.Size(74, 25)
        Me.Button_2.TabIndex = 717
        Me.Button_2.Text = "设置"
        Me.Button_2.UseVisualStyleBackColor = True
        '
        'NumericUpDown_3
        '
        Me.NumericUpDown_3.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_3.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_3.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown_3.Name = "NumericUpDown_3"
        Me.NumericUpDown_3.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_3.TabIndex = 718
        '
        'Label_M2
        '
        Me.Label_M2.AutoSize = True
        Me.Label_M2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M2.ForeColor = System.Drawing.Color.Black
        Me.Label_M2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M2.Location = New System.Drawing.Point(515, 10)
        Me.Label_M2.Name = "Label_M2"
        Me.Label_M2.Size = New System.Drawing.Size(35, 14)
        Me.Label_M2.TabIndex = 721
        Me.Label_M2.Text = "分钟"
        '
        'Panel_3
        '
        Me.Panel_3.Controls.Add(Me.Label_3)
        Me.Panel_3.Controls.Add(Me.V_3)
        Me.Panel_3.Controls.Add(Me.Label_H3)
        Me.Panel_3.Controls.Add(Me.NumericUpDown_6)
        Me.Panel_3.Controls.Add(Me.Button_3)
        Me.Panel_3.Controls.Add(Me.NumericUpDown_5)
        Me.Panel_3.Controls.Add(Me.Label_M3)
        Me.Panel_3.Location = New System.Drawing.Point(7, 95)
        Me.Panel_3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_3.Name = "Panel_3"
        Me.Panel_3.Size = New System.Drawing.Size(635, 33)
        Me.Panel_3.TabIndex = 19
        '
        'Label_3
        '
        Me.Label_3.AutoSize = True
        Me.Label_3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_3.ForeColor = System.Drawing.Color.Black
        Me.Label_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_3.Location = New System.Drawing.Point(3, 9)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(154, 14)
        Me.Label_3.TabIndex = 25
        Me.Label_3.Text = "Load3上次连续受电时间"
        '
        'V_3
        '
        Me.V_3.BackColor = System.Drawing.Color.Khaki
        Me.V_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_3.ForeColor = System.Drawing.Color.Black
        Me.V_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_3.Location = New System.Drawing.Point(198, 5)
        Me.V_3.Name = "V_3"
        Me.V_3.Size = New System.Drawing.Size(129, 24)
        Me.V_3.TabIndex = 40
        Me.V_3.Text = "---"
        Me.V_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_H3
        '
        Me.Label_H3.AutoSize = True
        Me.Label_H3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H3.ForeColor = System.Drawing.Color.Black
        Me.Label_H3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H3.Location = New System.Drawing.Point(429, 10)
        Me.Label_H3.Name = "Label_H3"
        Me.Label_H3.Size = New System.Drawing.Size(35, 14)
        Me.Label_H3.TabIndex = 719
        Me.Label_H3.Text = "小时"
        '
        'NumericUpDown_6
        '
        Me.NumericUpDown_6.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_6.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_6.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_6.Name = "NumericUpDown_6"
        Me.NumericUpDown_6.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_6.TabIndex = 720
        '
        'Button_3
        '
        Me.Button_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_3.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_3.Location = New System.Drawing.Point(554, 5)
        Me.Button_3.Name = "Button_3"
        Me.Button_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_3.Size = New System.Drawing.Size(74, 25)
        Me.Button_3.TabIndex = 717
        Me.Button_3.Text = "设置"
        Me.Button_3.UseVisualStyleBackColor = True
        '
        'NumericUpDown_5
        '
        Me.NumericUpDown_5.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_5.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_5.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown_5.Name = "NumericUpDown_5"
        Me.NumericUpDown_5.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_5.TabIndex = 718
        '
        'Label_M3
        '
        Me.Label_M3.AutoSize = True
        Me.Label_M3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M3.ForeColor = System.Drawing.Color.Black
        Me.Label_M3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M3.Location = New System.Drawing.Point(515, 10)
        Me.Label_M3.Name = "Label_M3"
        Me.Label_M3.Size = New System.Drawing.Size(35, 14)
        Me.Label_M3.TabIndex = 721
        Me.Label_M3.Text = "分钟"
        '
        'Panel_4
        '
        Me.Panel_4.Controls.Add(Me.Label_4)
        Me.Panel_4.Controls.Add(Me.Label_H4)
        Me.Panel_4.Controls.Add(Me.V_4)
        Me.Panel_4.Controls.Add(Me.NumericUpDown_8)
        Me.Panel_4.Controls.Add(Me.Label_M4)
        Me.Panel_4.Controls.Add(Me.Button_4)
        Me.Panel_4.Controls.Add(Me.NumericUpDown_7)
        Me.Panel_4.Location = New System.Drawing.Point(7, 130)
        Me.Panel_4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_4.Name = "Panel_4"
        Me.Panel_4.Size = New System.Drawing.Size(635, 33)
        Me.Panel_4.TabIndex = 22
        '
        'Label_4
        '
        Me.Label_4.AutoSize = True
        Me.Label_4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_4.ForeColor = System.Drawing.Color.Black
        Me.Label_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_4.Location = New System.Drawing.Point(3, 9)
        Me.Label_4.Name = "Label_4"
        Me.Label_4.Size = New System.Drawing.Size(126, 14)
        Me.Label_4.TabIndex = 25
        Me.Label_4.Text = "Load1累计受电时间"
        '
        'Label_H4
        '
        Me.Label_H4.AutoSize = True
        Me.Label_H4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H4.ForeColor = System.Drawing.Color.Black
        Me.Label_H4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H4.Location = New System.Drawing.Point(429, 10)
        Me.Label_H4.Name = "Label_H4"
        Me.Label_H4.Size = New System.Drawing.Size(35, 14)
        Me.Label_H4.TabIndex = 719
        Me.Label_H4.Text = "小时"
        '
        'V_4
        '
        Me.V_4.BackColor = System.Drawing.Color.Khaki
        Me.V_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_4.ForeColor = System.Drawing.Color.Black
        Me.V_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_4.Location = New System.Drawing.Point(198, 5)
        Me.V_4.Name = "V_4"
        Me.V_4.Size = New System.Drawing.Size(129, 24)
        Me.V_4.TabIndex = 40
        Me.V_4.Text = "---"
        Me.V_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_8
        '
        Me.NumericUpDown_8.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_8.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_8.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_8.Name = "NumericUpDown_8"
        Me.NumericUpDown_8.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_8.TabIndex = 720
        '
        'Label_M4
        '
        Me.Label_M4.AutoSize = True
        Me.Label_M4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M4.ForeColor = System.Drawing.Color.Black
        Me.Label_M4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M4.Location = New System.Drawing.Point(515, 10)
        Me.Label_M4.Name = "Label_M4"
        Me.Label_M4.Size = New System.Drawing.Size(35, 14)
        Me.Label_M4.TabIndex = 721
        Me.Label_M4.Text = "分钟"
        '
        'Button_4
        '
        Me.Button_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_4.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_4.Location = New System.Drawing.Point(554, 5)
        Me.Button_4.Name = "Button_4"
        Me.Button_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_4.Size = New System.Drawing.Size(74, 25)
        Me.Button_4.TabIndex = 717
        Me.Button_4.Text = "设置"
        Me.Button_4.UseVisualStyleBackColor = True
        '
        'NumericUpDown_7
        '
        Me.NumericUpDown_7.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_7.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_7.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_7.Name = "NumericUpDown_7"
        Me.NumericUpDown_7.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_7.TabIndex = 718
        '
        'Panel_5
        '
        Me.Panel_5.Controls.Add(Me.Label_5)
        Me.Panel_5.Controls.Add(Me.Label_H5)
        Me.Panel_5.Controls.Add(Me.V_5)
        Me.Panel_5.Controls.Add(Me.NumericUpDown_10)
        Me.Panel_5.Controls.Add(Me.Label_M5)
        Me.Panel_5.Controls.Add(Me.Button_5)
        Me.Panel_5.Controls.Add(Me.NumericUpDown_9)
        Me.Panel_5.Location = New System.Drawing.Point(7, 165)
        Me.Panel_5.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_5.Name = "Panel_5"
        Me.Panel_5.Size = New System.Drawing.Size(635, 33)
        Me.Panel_5.TabIndex = 25
        '
        'Label_5
        '
        Me.Label_5.AutoSize = True
        Me.Label_5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_5.ForeColor = System.Drawing.Color.Black
        Me.Label_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_5.Location = New System.Drawing.Point(3, 9)
        Me.Label_5.Name = "Label_5"
        Me.Label_5.Size = New System.Drawing.Size(126, 14)
        Me.Label_5.TabIndex = 25
        Me.Label_5.Text = "Load2累计受电时间"
        '
        'Label_H5
        '
        Me.Label_H5.AutoSize = True
        Me.Label_H5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H5.ForeColor = System.Drawing.Color.Black
        Me.Label_H5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H5.Location = New System.Drawing.Point(429, 10)
        Me.Label_H5.Name = "Label_H5"
        Me.Label_H5.Size = New System.Drawing.Size(35, 14)
        Me.Label_H5.TabIndex = 719
        Me.Label_H5.Text = "小时"
        '
        'V_5
        '
        Me.V_5.BackColor = System.Drawing.Color.Khaki
        Me.V_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_5.ForeColor = System.Drawing.Color.Black
        Me.V_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_5.Location = New System.Drawing.Point(198, 5)
        Me.V_5.Name = "V_5"
        Me.V_5.Size = New System.Drawing.Size(129, 24)
        Me.V_5.TabIndex = 40
        Me.V_5.Text = "---"
        Me.V_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_10
        '
        Me.NumericUpDown_10.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_10.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_10.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_10.Name = "NumericUpDown_10"
        Me.NumericUpDown_10.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_10.TabIndex = 720
        '
        'Label_M5
        '
        Me.Label_M5.AutoSize = True
        Me.Label_M5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M5.ForeColor = System.Drawing.Color.Black
        Me.Label_M5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M5.Location = New System.Drawing.Point(515, 10)
        Me.Label_M5.Name = "Label_M5"
        Me.Label_M5.Size = New System.Drawing.Size(35, 14)
        Me.Label_M5.TabIndex = 721
        Me.Label_M5.Text = "分钟"
        '
        'Button_5
        '
        Me.Button_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_5.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_5.Location = New System.Drawing.Point(554, 5)
        Me.Button_5.Name = "Button_5"
        Me.Button_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_5.Size = New System.Drawing.Size(74, 25)
        Me.Button_5.TabIndex = 717
        Me.Button_5.Text = "设置"
        Me.Button_5.UseVisualStyleBackColor = True
        '
        'NumericUpDown_9
        '
        Me.NumericUpDown_9.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_9.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_9.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_9.Name = "NumericUpDown_9"
        Me.NumericUpDown_9.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_9.TabIndex = 718
        '
        'Panel_6
        '
        Me.Panel_6.Controls.Add(Me.Label_6)
        Me.Panel_6.Controls.Add(Me.Label_H6)
        Me.Panel_6.Controls.Add(Me.V_6)
        Me.Panel_6.Controls.Add(Me.NumericUpDown_12)
        Me.Panel_6.Controls.Add(Me.Label_M6)
        Me.Panel_6.Controls.Add(Me.Button_6)
        Me.Panel_6.Controls.Add(Me.NumericUpDown_11)
        Me.Panel_6.Location = New System.Drawing.Point(7, 200)
        Me.Panel_6.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_6.Name = "Panel_6"
        Me.Panel_6.Size = New System.Drawing.Size(635, 33)
        Me.Panel_6.TabIndex = 24
        '
        'Label_6
        '
        Me.Label_6.AutoSize = True
        Me.Label_6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_6.ForeColor = System.Drawing.Color.Black
        Me.Label_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_6.Location = New System.Drawing.Point(3, 9)
        Me.Label_6.Name = "Label_6"
        Me.Label_6.Size = New System.Drawing.Size(126, 14)
        Me.Label_6.TabIndex = 25
        Me.Label_6.Text = "Load3累计受电时间"
        '
        'Label_H6
        '
        Me.Label_H6.AutoSize = True
        Me.Label_H6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H6.ForeColor = System.Drawing.Color.Black
        Me.Label_H6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H6.Location = New System.Drawing.Point(429, 10)
        Me.Label_H6.Name = "Label_H6"
        Me.Label_H6.Size = New System.Drawing.Size(35, 14)
        Me.Label_H6.TabIndex = 719
        Me.Label_H6.Text = "小时"
        '
        'V_6
        '
        Me.V_6.BackColor = System.Drawing.Color.Khaki
        Me.V_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_6.ForeColor = System.Drawing.Color.Black
        Me.V_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_6.Location = New System.Drawing.Point(198, 5)
        Me.V_6.Name = "V_6"
        Me.V_6.Size = New System.Drawing.Size(129, 24)
        Me.V_6.TabIndex = 40
        Me.V_6.Text = "---"
        Me.V_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_12
        '
        Me.NumericUpDown_12.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_12.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_12.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_12.Name = "NumericUpDown_12"
        Me.NumericUpDown_12.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_12.TabIndex = 720
        '
        'Label_M6
        '
        Me.Label_M6.AutoSize = True
        Me.Label_M6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M6.ForeColor = System.Drawing.Color.Black
        Me.Label_M6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M6.Location = New System.Drawing.Point(515, 10)
        Me.Label_M6.Name = "Label_M6"
        Me.Label_M6.Size = New System.Drawing.Size(35, 14)
        Me.Label_M6.TabIndex = 721
        Me.Label_M6.Text = "分钟"
        '
        'Button_6
        '
        Me.Button_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_6.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_6.Location = New System.Drawing.Point(554, 5)
        Me.Button_6.Name = "Button_6"
        Me.Button_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_6.Size = New System.Drawing.Size(74, 25)
        Me.Button_6.TabIndex = 717
        Me.Button_6.Text = "设置"
        Me.Button_6.UseVisualStyleBackColor = True
        '
        'NumericUpDown_11
        '
        Me.NumericUpDown_11.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_11.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_11.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_11.Name = "NumericUpDown_11"
        Me.NumericUpDown_11.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_11.TabIndex = 718
        '
        'Panel_7
        '
        Me.Panel_7.Controls.Add(Me.Label_7)
        Me.Panel_7.Controls.Add(Me.Label_H7)
        Me.Panel_7.Controls.Add(Me.V_7)
        Me.Panel_7.Controls.Add(Me.NumericUpDown_14)
        Me.Panel_7.Controls.Add(Me.Label_M7)
        Me.Panel_7.Controls.Add(Me.Button_7)
        Me.Panel_7.Controls.Add(Me.NumericUpDown_13)
        Me.Panel_7.Location = New System.Drawing.Point(7, 235)
        Me.Panel_7.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_7.Name = "Panel_7"
        Me.Panel_7.Size = New System.Drawing.Size(635, 33)
        Me.Panel_7.TabIndex = 23
        '
        'Label_7
        '
        Me.Label_7.AutoSize = True
        Me.Label_7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_7.ForeColor = System.Drawing.Color.Black
        Me.Label_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_7.Location = New System.Drawing.Point(3, 9)
        Me.Label_7.Name = "Label_7"
        Me.Label_7.Size = New System.Drawing.Size(105, 14)
        Me.Label_7.TabIndex = 25
        Me.Label_7.Text = "S1累计供电时间"
        '
        'Label_H7
        '
        Me.Label_H7.AutoSize = True
        Me.Label_H7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H7.ForeColor = System.Drawing.Color.Black
        Me.Label_H7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H7.Location = New System.Drawing.Point(429, 10)
        Me.Label_H7.Name = "Label_H7"
        Me.Label_H7.Size = New System.Drawing.Size(35, 14)
        Me.Label_H7.TabIndex = 719
        Me.Label_H7.Text = "小时"
        '
        'V_7
        '
        Me.V_7.BackColor = System.Drawing.Color.Khaki
        Me.V_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_7.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_7.ForeColor = System.Drawing.Color.Black
        Me.V_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_7.Location = New System.Drawing.Point(198, 5)
        Me.V_7.Name = "V_7"
        Me.V_7.Size = New System.Drawing.Size(129, 24)
        Me.V_7.TabIndex = 40
        Me.V_7.Text = "---"
        Me.V_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_14
        '
        Me.NumericUpDown_14.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_14.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_14.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_14.Name = "NumericUpDown_14"
        Me.NumericUpDown_14.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_14.TabIndex = 720
        '
        'Label_M7
        '
        Me.Label_M7.AutoSize = True
        Me.Label_M7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M7.ForeColor = System.Drawing.Color.Black
        Me.Label_M7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M7.Location = New System.Drawing.Point(515, 10)
        Me.Label_M7.Name = "Label_M7"
        Me.Label_M7.Size = New System.Drawing.Size(35, 14)
        Me.Label_M7.TabIndex = 721
        Me.Label_M7.Text = "分钟"
        '
        'Button_7
        '
        Me.Button_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_7.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_7.Location = New System.Drawing.Point(554, 5)
        Me.Button_7.Name = "Button_7"
        Me.Button_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_7.Size = New System.Drawing.Size(74, 25)
        Me.Button_7.TabIndex = 717
        Me.Button_7.Text = "设置"
        Me.Button_7.UseVisualStyleBackColor = True
        '
        'NumericUpDown_13
        '
        Me.NumericUpDown_13.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_13.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_13.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_13.Name = "NumericUpDown_13"
        Me.NumericUpDown_13.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_13.TabIndex = 718
        '
        'Panel_8
        '
        Me.Panel_8.Controls.Add(Me.Label_H8)
        Me.Panel_8.Controls.Add(Me.Label_8)
        Me.Panel_8.Controls.Add(Me.Label_M8)
        Me.Panel_8.Controls.Add(Me.V_8)
        Me.Panel_8.Controls.Add(Me.NumericUpDown_16)
        Me.Panel_8.Controls.Add(Me.Button_8)
        Me.Panel_8.Controls.Add(Me.NumericUpDown_15)
        Me.Panel_8.Location = New System.Drawing.Point(7, 270)
        Me.Panel_8.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_8.Name = "Panel_8"
        Me.Panel_8.Size = New System.Drawing.Size(635, 33)
        Me.Panel_8.TabIndex = 18
        '
        'Label_H8
        '
        Me.Label_H8.AutoSize = True
        Me.Label_H8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H8.ForeColor = System.Drawing.Color.Black
        Me.Label_H8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H8.Location = New System.Drawing.Point(429, 10)
        Me.Label_H8.Name = "Label_H8"
        Me.Label_H8.Size = New System.Drawing.Size(35, 14)
        Me.Label_H8.TabIndex = 719
        Me.Label_H8.Text = "小时"
        '
        'Label_8
        '
        Me.Label_8.AutoSize = True
        Me.Label_8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_8.ForeColor = System.Drawing.Color.Black
        Me.Label_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_8.Location = New System.Drawing.Point(3, 9)
        Me.Label_8.Name = "Label_8"
        Me.Label_8.Size = New System.Drawing.Size(105, 14)
        Me.Label_8.TabIndex = 25
        Me.Label_8.Text = "S2累计供电时间"
        '
        'Label_M8
        '
        Me.Label_M8.AutoSize = True
        Me.Label_M8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M8.ForeColor = System.Drawing.Color.Black
        Me.Label_M8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M8.Location = New System.Drawing.Point(515, 10)
        Me.Label_M8.Name = "Label_M8"
        Me.Label_M8.Size = New System.Drawing.Size(35, 14)
        Me.Label_M8.TabIndex = 721
        Me.Label_M8.Text = "分钟"
        '
        'V_8
        '
        Me.V_8.BackColor = System.Drawing.Color.Khaki
        Me.V_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_8.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_8.ForeColor = System.Drawing.Color.Black
        Me.V_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_8.Location = New System.Drawing.Point(198, 5)
        Me.V_8.Name = "V_8"
        Me.V_8.Size = New System.Drawing.Size(129, 24)
        Me.V_8.TabIndex = 40
        Me.V_8.Text = "---"
        Me.V_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_16
        '
        Me.NumericUpDown_16.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_16.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_16.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_16.Name = "NumericUpDown_16"
        Me.NumericUpDown_16.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_16.TabIndex = 720
        '
        'Button_8
        '
        Me.Button_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_8.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_8.Location = New System.Drawing.Point(554, 5)
        Me.Button_8.Name = "Button_8"
        Me.Button_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_8.Size = New System.Drawing.Size(74, 25)
        Me.Button_8.TabIndex = 717
        Me.Button_8.Text = "设置"
        Me.Button_8.UseVisualStyleBackColor = True
        '
        'NumericUpDown_15
        '
        Me.NumericUpDown_15.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_15.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_15.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_15.Name = "NumericUpDown_15"
        Me.NumericUpDown_15.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_15.TabIndex = 718
        '
        'Panel_9
        '
        Me.Panel_9.Controls.Add(Me.Label_H9)
        Me.Panel_9.Controls.Add(Me.Label_9)
        Me.Panel_9.Controls.Add(Me.Label_M9)
        Me.Panel_9.Controls.Add(Me.V_9)
        Me.Panel_9.Controls.Add(Me.NumericUpDown_18)
        Me.Panel_9.Controls.Add(Me.Button_9)
        Me.Panel_9.Controls.Add(Me.NumericUpDown_17)
        Me.Panel_9.Location = New System.Drawing.Point(7, 305)
        Me.Panel_9.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_9.Name = "Panel_9"
        Me.Panel_9.Size = New System.Drawing.Size(635, 33)
        Me.Panel_9.TabIndex = 13
        '
        'Label_H9
        '
        Me.Label_H9.AutoSize = True
        Me.Label_H9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H9.ForeColor = System.Drawing.Color.Black
        Me.Label_H9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H9.Location = New System.Drawing.Point(429, 10)
        Me.Label_H9.Name = "Label_H9"
        Me.Label_H9.Size = New System.Drawing.Size(35, 14)
        Me.Label_H9.TabIndex = 719
        Me.Label_H9.Text = "小时"
        '
        'Label_9
        '
        Me.Label_9.AutoSize = True
        Me.Label_9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_9.ForeColor = System.Drawing.Color.Black
        Me.Label_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_9.Location = New System.Drawing.Point(3, 9)
        Me.Label_9.Name = "Label_9"
        Me.Label_9.Size = New System.Drawing.Size(105, 14)
        Me.Label_9.TabIndex = 25
        Me.Label_9.Text = "S3累计供电时间"
        '
        'Label_M9
        '
        Me.Label_M9.AutoSize = True
        Me.Label_M9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M9.ForeColor = System.Drawing.Color.Black
        Me.Label_M9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M9.Location = New System.Drawing.Point(515, 10)
        Me.Label_M9.Name = "Label_M9"
        Me.Label_M9.Size = New System.Drawing.Size(35, 14)
        Me.Label_M9.TabIndex = 721
        Me.Label_M9.Text = "分钟"
        '
        'V_9
        '
        Me.V_9.BackColor = System.Drawing.Color.Khaki
        Me.V_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_9.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_9.ForeColor = System.Drawing.Color.Black
        Me.V_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_9.Location = New System.Drawing.Point(198, 5)
        Me.V_9.Name = "V_9"
        Me.V_9.Size = New System.Drawing.Size(129, 24)
        Me.V_9.TabIndex = 40
        Me.V_9.Text = "---"
        Me.V_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_18
        '
        Me.NumericUpDown_18.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_18.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_18.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_18.Name = "NumericUpDown_18"
        Me.NumericUpDown_18.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_18.TabIndex = 720
        '
        'Button_9
        '
        Me.Button_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_9.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_9.Location = New System.Drawing.Point(554, 5)
        Me.Button_9.Name = "Button_9"
        Me.Button_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_9.Size = New System.Drawing.Size(74, 25)
        Me.Button_9.TabIndex = 717
        Me.Button_9.Text = "设置"
        Me.Button_9.UseVisualStyleBackColor = True
        '
        'NumericUpDown_17
        '
        Me.NumericUpDown_17.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_17.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_17.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_17.Name = "NumericUpDown_17"
        Me.NumericUpDown_17.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_17.TabIndex = 718
        '
        'Panel_10
        '
        Me.Panel_10.Controls.Add(Me.Label_10)
        Me.Panel_10.Controls.Add(Me.NumericUpDown_19)
        Me.Panel_10.Controls.Add(Me.V_10)
        Me.Panel_10.Controls.Add(Me.Button_10)
        Me.Panel_10.Location = New System.Drawing.Point(7, 340)
        Me.Panel_10.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_10.Name = "Panel_10"
        Me.Panel_10.Size = New System.Drawing.Size(635, 33)
        Me.Panel_10.TabIndex = 12
        '
        'Label_10
        '
        Me.Label_10.AutoSize = True
        Me.Label_10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_10.ForeColor = System.Drawing.Color.Black
        Me.Label_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_10.Location = New System.Drawing.Point(3, 9)
        Me.Label_10.Name = "Label_10"
        Me.Label_10.Size = New System.Drawing.Size(105, 14)
        Me.Label_10.TabIndex = 25
        Me.Label_10.Text = "S1累计合闸次数"
        '
        'NumericUpDown_19
        '
        Me.NumericUpDown_19.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_19.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_19.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_19.Name = "NumericUpDown_19"
        Me.NumericUpDown_19.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_19.TabIndex = 718
        '
        'V_10
        '
        Me.V_10.BackColor = System.Drawing.Color.Khaki
        Me.V_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_10.ForeColor = System.Drawing.Color.Black
        Me.V_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_10.Location = New System.Drawing.Point(198, 5)
        Me.V_10.Name = "V_10"
        Me.V_10.Size = New System.Drawing.Size(129, 24)
        Me.V_10.TabIndex = 40
        Me.V_10.Text = "---"
        Me.V_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_10
        '
        Me.Button_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_10.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_10.Location = New System.Drawing.Point(440, 5)
        Me.Button_10.Name = "Button_10"
        Me.Button_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_10.Size = New System.Drawing.Size(74, 25)
        Me.Button_10.TabIndex = 717
        Me.Button_10.Text = "设置"
        Me.Button_10.UseVisualStyleBackColor = True
        '
        'Panel_11
        '
        Me.Panel_11.Controls.Add(Me.NumericUpDown_20)
        Me.Panel_11.Controls.Add(Me.Panel14)
        Me.Panel_11.Controls.Add(Me.Button_11)
        Me.Panel_11.Controls.Add(Me.Label_11)
        Me.Panel_11.Controls.Add(Me.V_11)
        Me.Panel_11.Location = New System.Drawing.Point(7, 375)
        Me.Panel_11.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_11.Name = "Panel_11"
        Me.Panel_11.Size = New System.Drawing.Size(635, 33)
        Me.Panel_11.TabIndex = 11
        '
        'NumericUpDown_20
        '
        Me.NumericUpDown_20.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_20.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_20.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_20.Name = "NumericUpDown_20"
        Me.NumericUpDown_20.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_20.TabIndex = 718
        '
        'Panel14
        '
        Me.Panel14.Location = New System.Drawing.Point(6, 33)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(616, 33)
        Me.Panel14.TabIndex = 10
        '
        'Button_11
        '
        Me.Button_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_11.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_11.Location = New System.Drawing.Point(440, 5)
        Me.Button_11.Name = "Button_11"
        Me.Button_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_11.Size = New System.Drawing.Size(74, 25)
        Me.Button_11.TabIndex = 717
        Me.Button_11.Text = "设置"
        Me.Button_11.UseVisualStyleBackColor = True
        '
        'Label_11
        '
        Me.Label_11.AutoSize = True
        Me.Label_11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_11.ForeColor = System.Drawing.Color.Black
        Me.Label_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_11.Location = New System.Drawing.Point(3, 9)
        Me.Label_11.Name = "Label_11"
        Me.Label_11.Size = New System.Drawing.Size(105, 14)
        Me.Label_11.TabIndex = 25
        Me.Label_11.Text = "S2累计合闸次数"
        '
        'V_11
        '
        Me.V_11.BackColor = System.Drawing.Color.Khaki
        Me.V_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_11.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_11.ForeColor = System.Drawing.Color.Black
        Me.V_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_11.Location = New System.Drawing.Point(198, 5)
        Me.V_11.Name = "V_11"
        Me.V_11.Size = New System.Drawing.Size(129, 24)
        Me.V_11.TabIndex = 40
        Me.V_11.Text = "---"
        Me.V_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_12
        '
        Me.Panel_12.Controls.Add(Me.NumericUpDown_21)
        Me.Panel_12.Controls.Add(Me.Panel20)
        Me.Panel_12.Controls.Add(Me.Button_12)
        Me.Panel_12.Controls.Add(Me.Label_12)
        Me.Panel_12.Controls.Add(Me.V_12)
        Me.Panel_12.Location = New System.Drawing.Point(7, 410)
        Me.Panel_12.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_12.Name = "Panel_12"
        Me.Panel_12.Size = New System.Drawing.Size(635, 33)
        Me.Panel_12.TabIndex = 14
        '
        'NumericUpDown_21
        '
        Me.NumericUpDown_21.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_21.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_21.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_21.Name = "NumericUpDown_21"
        Me.NumericUpDown_21.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_21.TabIndex = 718
        '
        'Panel20
        '
        Me.Panel20.Location = New System.Drawing.Point(6, 33)
        Me.Panel20.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(616, 33)
        Me.Panel20.TabIndex = 10
        '
        'Button_12
        '
        Me.Button_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_12.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_12.Location = New System.Drawing.Point(439, 5)
        Me.Button_12.Name = "Button_12"
        Me.Button_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_12.Size = New System.Drawing.Size(74, 25)
        Me.Button_12.TabIndex = 717
        Me.Button_12.Text = "设置"
        Me.Button_12.UseVisualStyleBackColor = True
        '
        'Label_12
        '
        Me.Label_12.AutoSize = True
        Me.Label_12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_12.ForeColor = System.Drawing.Color.Black
        Me.Label_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_12.Location = New System.Drawing.Point(3, 9)
        Me.Label_12.Name = "Label_12"
        Me.Label_12.Size = New System.Drawing.Size(105, 14)
        Me.Label_12.TabIndex = 25
        Me.Label_12.Text = "S3累计合闸次数"
        '
        'V_12
        '
        Me.V_12.BackColor = System.Drawing.Color.Khaki
        Me.V_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_12.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_12.ForeColor = System.Drawing.Color.Black
        Me.V_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_12.Location = New System.Drawing.Point(198, 5)
        Me.V_12.Name = "V_12"
        Me.V_12.Size = New System.Drawing.Size(129, 24)
        Me.V_12.TabIndex = 40
        Me.V_12.Text = "---"
        Me.V_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_13
        '
        Me.Panel_13.Controls.Add(Me.NumericUpDown_22)
        Me.Panel_13.Controls.Add(Me.Panel16)
        Me.Panel_13.Controls.Add(Me.Button_13)
        Me.Panel_13.Controls.Add(Me.Label_13)
        Me.Panel_13.Controls.Add(Me.V_13)
        Me.Panel_13.Location = New System.Drawing.Point(7, 445)
        Me.Panel_13.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_13.Name = "Panel_13"
        Me.Panel_13.Size = New System.Drawing.Size(636, 33)
        Me.Panel_13.TabIndex = 17
        '
        'NumericUpDown_22
        '
        Me.NumericUpDown_22.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_22.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_22.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_22.Name = "NumericUpDown_22"
        Me.NumericUpDown_22.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_22.TabIndex = 718
        '
        'Panel16
        '
        Me.Panel16.Location = New System.Drawing.Point(6, 33)
        Me.Panel16.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(616, 33)
        Me.Panel16.TabIndex = 10
        '
        'Button_13
        '
        Me.Button_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_13.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_13.Location = New System.Drawing.Point(440, 5)
        Me.Button_13.Name = "Button_13"
        Me.Button_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_13.Size = New System.Drawing.Size(74, 25)
        Me.Button_13.TabIndex = 717
        Me.Button_13.Text = "设置"
        Me.Button_13.UseVisualStyleBackColor = True
        '
        'Label_13
        '
        Me.Label_13.AutoSize = True
        Me.Label_13.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_13.ForeColor = System.Drawing.Color.Black
        Me.Label_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_13.Location = New System.Drawing.Point(3, 9)
        Me.Label_13.Name = "Label_13"
        Me.Label_13.Size = New System.Drawing.Size(126, 14)
        Me.Label_13.TabIndex = 25
        Me.Label_13.Text = "QTIE1累计合闸次数"
        '
        'V_13
        '
        Me.V_13.BackColor = System.Drawing.Color.Khaki
        Me.V_13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_13.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_13.ForeColor = System.Drawing.Color.Black
        Me.V_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_13.Location = New System.Drawing.Point(198, 5)
        Me.V_13.Name = "V_13"
        Me.V_13.Size = New System.Drawing.Size(129, 24)
        Me.V_13.TabIndex = 40
        Me.V_13.Text = "---"
        Me.V_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_14
        '
        Me.Panel_14.Controls.Add(Me.NumericUpDown_23)
        Me.Panel_14.Controls.Add(Me.Panel8)
        Me.Panel_14.Controls.Add(Me.Button_14)
        Me.Panel_14.Controls.Add(Me.Label_14)
        Me.Panel_14.Controls.Add(Me.V_14)
        Me.Panel_14.Location = New System.Drawing.Point(7, 480)
        Me.Panel_14.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_14.Name = "Panel_14"
        Me.Panel_14.Size = New System.Drawing.Size(636, 33)
        Me.Panel_14.TabIndex = 16
        '
        'NumericUpDown_23
        '
        Me.NumericUpDown_23.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_23.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_23.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NumericUpDown_23.Name = "NumericUpDown_23"
        Me.NumericUpDown_23.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_23.TabIndex = 718
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(6, 33)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(616, 33)
        Me.Panel8.TabIndex = 10
        '
        'Button_14
        '
        Me.Button_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_14.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_14.Location = New System.Drawing.Point(440, 5)
        Me.Button_14.Name = "Button_14"
        Me.Button_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_14.Size = New System.Drawing.Size(74, 25)
        Me.Button_14.TabIndex = 717
        Me.Button_14.Text = "设置"
        Me.Button_14.UseVisualStyleBackColor = True
        '
        'Label_14
        '
        Me.Label_14.AutoSize = True
        Me.Label_14.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_14.ForeColor = System.Drawing.Color.Black
        Me.Label_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_14.Location = New System.Drawing.Point(3, 9)
        Me.Label_14.Name = "Label_14"
        Me.Label_14.Size = New System.Drawing.Size(126, 14)
        Me.Label_14.TabIndex = 25
        Me.Label_14.Text = "QTIE2累计合闸次数"
        '
        'V_14
        '
        Me.V_14.BackColor = System.Drawing.Color.Khaki
        Me.V_14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_14.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_14.ForeColor = System.Drawing.Color.Black
        Me.V_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_14.Location = New System.Drawing.Point(198, 5)
        Me.V_14.Name = "V_14"
        Me.V_14.Size = New System.Drawing.Size(129, 24)
        Me.V_14.TabIndex = 40
        Me.V_14.Text = "---"
        Me.V_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_15
        '
        Me.Panel_15.Controls.Add(Me.Label_H10)
        Me.Panel_15.Controls.Add(Me.Label_15)
        Me.Panel_15.Controls.Add(Me.Label_M10)
        Me.Panel_15.Controls.Add(Me.V_15)
        Me.Panel_15.Controls.Add(Me.NumericUpDown_25)
        Me.Panel_15.Controls.Add(Me.Button_15)
        Me.Panel_15.Controls.Add(Me.NumericUpDown_24)
        Me.Panel_15.Location = New System.Drawing.Point(7, 515)
        Me.Panel_15.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel_15.Name = "Panel_15"
        Me.Panel_15.Size = New System.Drawing.Size(635, 33)
        Me.Panel_15.TabIndex = 15
        '
        'Label_H10
        '
        Me.Label_H10.AutoSize = True
        Me.Label_H10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_H10.ForeColor = System.Drawing.Color.Black
        Me.Label_H10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_H10.Location = New System.Drawing.Point(429, 10)
        Me.Label_H10.Name = "Label_H10"
        Me.Label_H10.Size = New System.Drawing.Size(35, 14)
        Me.Label_H10.TabIndex = 719
        Me.Label_H10.Text = "小时"
        '
        'Label_15
        '
        Me.Label_15.AutoSize = True
        Me.Label_15.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_15.ForeColor = System.Drawing.Color.Black
        Me.Label_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_15.Location = New System.Drawing.Point(3, 9)
        Me.Label_15.Name = "Label_15"
        Me.Label_15.Size = New System.Drawing.Size(147, 14)
        Me.Label_15.TabIndex = 25
        Me.Label_15.Text = "累计自动转换运行时间"
        '
        'Label_M10
        '
        Me.Label_M10.AutoSize = True
        Me.Label_M10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_M10.ForeColor = System.Drawing.Color.Black
        Me.Label_M10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_M10.Location = New System.Drawing.Point(515, 10)
        Me.Label_M10.Name = "Label_M10"
        Me.Label_M10.Size = New System.Drawing.Size(35, 14)
        Me.Label_M10.TabIndex = 721
        Me.Label_M10.Text = "分钟"
        '
        'V_15
        '
        Me.V_15.BackColor = System.Drawing.Color.Khaki
        Me.V_15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.V_15.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.V_15.ForeColor = System.Drawing.Color.Black
        Me.V_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.V_15.Location = New System.Drawing.Point(198, 5)
        Me.V_15.Name = "V_15"
        Me.V_15.Size = New System.Drawing.Size(129, 24)
        Me.V_15.TabIndex = 40
        Me.V_15.Text = "---"
        Me.V_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown_25
        '
        Me.NumericUpDown_25.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_25.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown_25.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown_25.Name = "NumericUpDown_25"
        Me.NumericUpDown_25.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown_25.TabIndex = 720
        '
        'Button_15
        '
        Me.Button_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_15.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_15.Location = New System.Drawing.Point(554, 5)
        Me.Button_15.Name = "Button_15"
        Me.Button_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_15.Size = New System.Drawing.Size(74, 25)
        Me.Button_15.TabIndex = 717
        Me.Button_15.Text = "设置"
        Me.Button_15.UseVisualStyleBackColor = True
        '
        'NumericUpDown_24
        '
        Me.NumericUpDown_24.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown_24.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown_24.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDown_24.Name = "NumericUpDown_24"
        Me.NumericUpDown_24.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown_24.TabIndex = 718
        '
        'Groupbox11
        '
        Me.Groupbox11.Controls.Add(Me.Groupbox12)
        Me.Groupbox11.Controls.Add(Me._Frame2_89)
        Me.Groupbox11.Controls.Add(Me.Groupbox13)
        Me.Groupbox11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Groupbox11.ForeColor = System.Drawing.Color.Blue
        Me.Groupbox11.Location = New System.Drawing.Point(7, 9)
        Me.Groupbox11.Name = "Groupbox11"
        Me.Groupbox11.Padding = New System.Windows.Forms.Padding(0)
        Me.Groupbox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Groupbox11.Size = New System.Drawing.Size(651, 176)
        Me.Groupbox11.TabIndex = 160
        Me.Groupbox11.TabStop = False
        Me.Groupbox11.Text = "日期/时间"
        '
        'Groupbox12
        '
        Me.Groupbox12.Controls.Add(Me.DateTimePicker2)
        Me.Groupbox12.Controls.Add(Me.DateTimePicker1)
        Me.Groupbox12.Controls.Add(Me.TimeSet_Command)
        Me.Groupbox12.Controls.Add(Me.LblC_11)
        Me.Groupbox12.Controls.Add(Me.LblC_12)
        Me.Groupbox12.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Groupbox12.ForeColor = System.Drawing.Color.Blue
        Me.Groupbox12.Location = New System.Drawing.Point(12, 24)
        Me.Groupbox12.Name = "Groupbox12"
        Me.Groupbox12.Padding = New System.Windows.Forms.Padding(0)
        Me.Groupbox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Groupbox12.Size = New System.Drawing.Size(369, 87)
        Me.Groupbox12.TabIndex = 165
        Me.Groupbox12.TabStop = False
        Me.Groupbox12.Text = "设置模块日期/时间"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker2.Location = New System.Drawing.Point(65, 57)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(119, 24)
        Me.DateTimePicker2.TabIndex = 170
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Checked = False
        Me.DateTimePicker1.CustomFormat = ""
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(65, 22)
        Me.DateTimePicker1.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.DateTimePicker1.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(119, 24)
        Me.DateTimePicker1.TabIndex = 169
        Me.DateTimePicker1.Value = New Date(2010, 7, 12, 0, 0, 0, 0)
        '
        'TimeSet_Command
        '
        Me.TimeSet_Command.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeSet_Command.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.TimeSet_Command.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TimeSet_Command.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TimeSet_Command.Location = New System.Drawing.Point(241, 37)
        Me.TimeSet_Command.Name = "TimeSet_Command"
        Me.TimeSet_Command.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeSet_Command.Size = New System.Drawing.Size(107, 27)
        Me.TimeSet_Command.TabIndex = 166
        Me.TimeSet_Command.Text = "设置"
        Me.TimeSet_Command.UseVisualStyleBackColor = True
        '
        'LblC_11
        '
        Me.LblC_11.AutoSize = True
        Me.LblC_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblC_11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblC_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_11.Location = New System.Drawing.Point(8, 27)
        Me.LblC_11.Name = "LblC_11"
        Me.LblC_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblC_11.Size = New System.Drawing.Size(35, 14)
        Me.LblC_11.TabIndex = 168
        Me.LblC_11.Text = "日期"
        '
        'LblC_12
        '
        Me.LblC_12.AutoSize = True
        Me.LblC_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblC_12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblC_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblC_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_12.Location = New System.Drawing.Point(8, 62)
        Me.LblC_12.Name = "LblC_12"
        Me.LblC_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblC_12.Size = New System.Drawing.Size(35, 14)
        Me.LblC_12.TabIndex = 167
        Me.LblC_12.Text = "时间"
        '
        '_Frame2_89
        '
        Me._Frame2_89.Controls.Add(Me.PCTime_Command)
        Me._Frame2_89.Font = New System.Drawing.Font("Arial", 9.0!)
        Me._Frame2_89.ForeColor = System.Drawing.Color.Blue
        Me._Frame2_89.Location = New System.Drawing.Point(201, 119)
        Me._Frame2_89.Name = "_Frame2_89"
        Me._Frame2_89.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame2_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_89.Size = New System.Drawing.Size(180, 46)
        Me._Frame2_89.TabIndex = 164
        Me._Frame2_89.TabStop = False
        '
        'PCTime_Command
        '
        Me.PCTime_Command.Cursor = System.Windows.Forms.Cursors.Default
        Me.PCTime_Command.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.PCTime_Command.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PCTime_Command.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PCTime_Command.Location = New System.Drawing.Point(9, 14)
        Me.PCTime_Command.Name = "PCTime_Command"
        Me.PCTime_Command.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PCTime_Command.Size = New System.Drawing.Size(151, 27)
        Me.PCTime_Command.TabIndex = 169
        Me.PCTime_Command.Text = "与电脑时间同步"
        Me.PCTime_Command.UseVisualStyleBackColor = True
        '
        'Groupbox13
        '
        Me.Groupbox13.Controls.Add(Me.LblC_13)
        Me.Groupbox13.Controls.Add(Me.LblV_11)
        Me.Groupbox13.Controls.Add(Me.LblC_14)
        Me.Groupbox13.Controls.Add(Me.LblV_12)
        Me.Groupbox13.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Groupbox13.ForeColor = System.Drawing.Color.Blue
        Me.Groupbox13.Location = New System.Drawing.Point(423, 20)
        Me.Groupbox13.Name = "Groupbox13"
        Me.Groupbox13.Padding = New System.Windows.Forms.Padding(0)
        Me.Groupbox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Groupbox13.Size = New System.Drawing.Size(196, 147)
        Me.Groupbox13.TabIndex = 159
        Me.Groupbox13.TabStop = False
        Me.Groupbox13.Text = "当前模块"
        '
        'LblC_13
        '
        Me.LblC_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblC_13.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.LblC_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblC_13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_13.Location = New System.Drawing.Point(10, 24)
        Me.LblC_13.Name = "LblC_13"
        Me.LblC_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblC_13.Size = New System.Drawing.Size(183, 17)
        Me.LblC_13.TabIndex = 163
        Me.LblC_13.Text = "模块日期(yyyy-mm-dd)"
        Me.LblC_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV_11
        '
        Me.LblV_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblV_11.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblV_11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_11.Location = New System.Drawing.Point(6, 52)
        Me.LblV_11.Name = "LblV_11"
        Me.LblV_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblV_11.Size = New System.Drawing.Size(187, 28)
        Me.LblV_11.TabIndex = 162
        Me.LblV_11.Text = "XXXX-XX-XX"
        Me.LblV_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblC_14
        '
        Me.LblC_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblC_14.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.LblC_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblC_14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_14.Location = New System.Drawing.Point(6, 89)
        Me.LblC_14.Name = "LblC_14"
        Me.LblC_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblC_14.Size = New System.Drawing.Size(187, 17)
        Me.LblC_14.TabIndex = 161
        Me.LblC_14.Text = "模块时间(hh:mm:ss)"
        Me.LblC_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblV_12
        '
        Me.LblV_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblV_12.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblV_12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_12.Location = New System.Drawing.Point(6, 112)
        Me.LblV_12.Name = "LblV_12"
        Me.LblV_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblV_12.Size = New System.Drawing.Size(187, 30)
        Me.LblV_12.TabIndex = 160
        Me.LblV_12.Text = "XX:XX:XX"
        Me.LblV_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(385, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.NumericUpDown5)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.NumericUpDown6)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Location = New System.Drawing.Point(24, 871)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(635, 33)
        Me.Panel4.TabIndex = 28
        Me.Panel4.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(3, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 14)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Load3上次连续受电时间"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Khaki
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(198, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 24)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "---"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(429, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 14)
        Me.Label11.TabIndex = 719
        Me.Label11.Text = "小时"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown5.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown5.TabIndex = 720
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(554, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(74, 25)
        Me.Button3.TabIndex = 717
        Me.Button3.Text = "设置"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown6.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown6.TabIndex = 718
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(515, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 14)
        Me.Label12.TabIndex = 721
        Me.Label12.Text = "分钟"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.NumericUpDown3)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.NumericUpDown4)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Location = New System.Drawing.Point(24, 833)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(635, 33)
        Me.Panel3.TabIndex = 27
        Me.Panel3.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 14)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Load2上次连续受电时间"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Khaki
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(198, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 24)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "---"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(429, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 14)
        Me.Label7.TabIndex = 719
        Me.Label7.Text = "小时"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown3.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown3.TabIndex = 720
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(554, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(74, 25)
        Me.Button2.TabIndex = 717
        Me.Button2.Text = "设置"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown4.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown4.TabIndex = 718
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(515, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 14)
        Me.Label8.TabIndex = 721
        Me.Label8.Text = "分钟"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.NumericUpDown1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.NumericUpDown2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(24, 798)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(635, 33)
        Me.Panel2.TabIndex = 26
        Me.Panel2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 14)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Load1上次连续受电时间"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Khaki
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(198, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 24)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "---"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(429, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 14)
        Me.Label3.TabIndex = 719
        Me.Label3.Text = "小时"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown1.Location = New System.Drawing.Point(468, 5)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(42, 24)
        Me.NumericUpDown1.TabIndex = 720
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(554, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(74, 25)
        Me.Button1.TabIndex = 717
        Me.Button1.Text = "设置"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 10.5!)
        Me.NumericUpDown2.Location = New System.Drawing.Point(332, 5)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(92, 24)
        Me.NumericUpDown2.TabIndex = 718
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(515, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 14)
        Me.Label4.TabIndex = 721
        Me.Label4.Text = "分钟"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_DateTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 824)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "Frm_DateTime"
        Me.Text = "Frm_DateTime"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel_1.ResumeLayout(False)
        Me.Panel_1.PerformLayout()
        CType(Me.NumericUpDown_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_2.ResumeLayout(False)
        Me.Panel_2.PerformLayout()
        CType(Me.NumericUpDown_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_3.ResumeLayout(False)
        Me.Panel_3.PerformLayout()
        CType(Me.NumericUpDown_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_4.ResumeLayout(False)
        Me.Panel_4.PerformLayout()
        CType(Me.NumericUpDown_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_5.ResumeLayout(False)
        Me.Panel_5.PerformLayout()
        CType(Me.NumericUpDown_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_6.ResumeLayout(False)
        Me.Panel_6.PerformLayout()
        CType(Me.NumericUpDown_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_7.ResumeLayout(False)
        Me.Panel_7.PerformLayout()
        CType(Me.NumericUpDown_14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_8.ResumeLayout(False)
        Me.Panel_8.PerformLayout()
        CType(Me.NumericUpDown_16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_9.ResumeLayout(False)
        Me.Panel_9.PerformLayout()
        CType(Me.NumericUpDown_18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_10.ResumeLayout(False)
        Me.Panel_10.PerformLayout()
        CType(Me.NumericUpDown_19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_11.ResumeLayout(False)
        Me.Panel_11.PerformLayout()
        CType(Me.NumericUpDown_20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_12.ResumeLayout(False)
        Me.Panel_12.PerformLayout()
        CType(Me.NumericUpDown_21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_13.ResumeLayout(False)
        Me.Panel_13.PerformLayout()
        CType(Me.NumericUpDown_22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_14.ResumeLayout(False)
        Me.Panel_14.PerformLayout()
        CType(Me.NumericUpDown_23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_15.ResumeLayout(False)
        Me.Panel_15.PerformLayout()
        CType(Me.NumericUpDown_25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Groupbox11.ResumeLayout(False)
        Me.Groupbox12.ResumeLayout(False)
        Me.Groupbox12.PerformLayout()
        Me._Frame2_89.ResumeLayout(False)
        Me.Groupbox13.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
