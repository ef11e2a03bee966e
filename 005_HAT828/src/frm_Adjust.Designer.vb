''' <summary>
''' 校准窗口的控件（原设计器文件缺失，按代码用到的控件在代码中建立）
''' </summary>
Partial Public Class frm_Adjust
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    Friend WithEvents Flow As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components) With {.Interval = 500}
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Dock = DockStyle.Fill, .Text = "数据校准"}
        Me.Flow = New System.Windows.Forms.FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Me.GroupBox1.Controls.Add(Me.Flow)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox2"}
        Dim t_GroupBox2 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U12"})
        Me.Label7 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label7)
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown4)
        Me.Button4 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button4)
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U23"})
        Me.Label10 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label10)
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown5)
        Me.Button5 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button5)
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U31"})
        Me.Label12 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label12)
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown6)
        Me.Button6 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button6)
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U1"})
        Me.Label4 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label4)
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.Button1 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button1)
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U2"})
        Me.Label5 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label5)
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.Button2 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button2)
        t_GroupBox2.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U3"})
        Me.Label6 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox2.Controls.Add(Me.Label6)
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.Button3 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button3)
        Me.Button11 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button11)
        Me.Button8 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(t_GroupBox2)
        Me.Flow.Controls.Add(Me.GroupBox2)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox3"}
        Dim t_GroupBox3 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U12"})
        Me.Label31 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label31)
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown10)
        Me.Button13 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button13)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U23"})
        Me.Label30 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label30)
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown9)
        Me.Button12 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button12)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U31"})
        Me.Label29 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label29)
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown8)
        Me.Button10 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button10)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U1"})
        Me.Label23 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label23)
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown7)
        Me.Button16 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button16)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U2"})
        Me.Label25 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label25)
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown12)
        Me.Button15 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button15)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "U3"})
        Me.Label27 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label27)
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown11)
        Me.Button14 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button14)
        t_GroupBox3.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "S3 U1"})
        Me.Label58 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox3.Controls.Add(Me.Label58)
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 0}
        t_GroupBox3.Controls.Add(Me.NumericUpDown20)
        Me.Button31 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button31)
        Me.Button7 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button7)
        Me.Button9 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button9)
        Me.Button33 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button33)
        Me.Button32 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox3.Controls.Add(Me.Button32)
        Me.GroupBox3.Controls.Add(t_GroupBox3)
        Me.Flow.Controls.Add(Me.GroupBox3)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox4"}
        Dim t_GroupBox4 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        t_GroupBox4.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "IA"})
        Me.Label42 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox4.Controls.Add(Me.Label42)
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox4.Controls.Add(Me.NumericUpDown13)
        Me.Button24 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button24)
        t_GroupBox4.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "IB"})
        Me.Label44 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox4.Controls.Add(Me.Label44)
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox4.Controls.Add(Me.NumericUpDown18)
        Me.Button23 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button23)
        t_GroupBox4.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "IC"})
        Me.Label46 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox4.Controls.Add(Me.Label46)
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox4.Controls.Add(Me.NumericUpDown17)
        Me.Button22 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button22)
        t_GroupBox4.Controls.Add(New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "IN"})
        t_GroupBox4.Controls.Add(New System.Windows.Forms.Label())
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox4.Controls.Add(Me.NumericUpDown16)
        Me.Button21 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button21)
        Me.Button17 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button17)
        Me.Button18 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox4.Controls.Add(Me.Button18)
        Me.GroupBox4.Controls.Add(t_GroupBox4)
        Me.Flow.Controls.Add(Me.GroupBox4)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox5"}
        Dim t_GroupBox5 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        Me.Label38 = New System.Windows.Forms.Label() With {.AutoSize = True}
        t_GroupBox5.Controls.Add(Me.Label38)
        Me.Label53 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox5.Controls.Add(Me.Label53)
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox5.Controls.Add(Me.NumericUpDown14)
        Me.Button30 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox5.Controls.Add(Me.Button30)
        Me.Button19 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox5.Controls.Add(Me.Button19)
        Me.Button20 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox5.Controls.Add(Me.Button20)
        Me.GroupBox5.Controls.Add(t_GroupBox5)
        Me.Flow.Controls.Add(Me.GroupBox5)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox6"}
        Dim t_GroupBox6 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        Me.Label48 = New System.Windows.Forms.Label() With {.AutoSize = True}
        t_GroupBox6.Controls.Add(Me.Label48)
        Me.Label55 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox6.Controls.Add(Me.Label55)
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox6.Controls.Add(Me.NumericUpDown19)
        Me.Button29 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox6.Controls.Add(Me.Button29)
        Me.Button27 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox6.Controls.Add(Me.Button27)
        Me.Button28 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox6.Controls.Add(Me.Button28)
        Me.GroupBox6.Controls.Add(t_GroupBox6)
        Me.Flow.Controls.Add(Me.GroupBox6)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox() With {.AutoSize = True, .Text = "GroupBox7"}
        Dim t_GroupBox7 As New System.Windows.Forms.TableLayoutPanel() With {.AutoSize = True, .ColumnCount = 4, .Dock = DockStyle.Fill}
        Me.Label49 = New System.Windows.Forms.Label() With {.AutoSize = True}
        t_GroupBox7.Controls.Add(Me.Label49)
        Me.Label39 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox7.Controls.Add(Me.Label39)
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown() With {.Maximum = 100000, .DecimalPlaces = 1}
        t_GroupBox7.Controls.Add(Me.NumericUpDown15)
        Me.Button25 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox7.Controls.Add(Me.Button25)
        Me.LblC_11 = New System.Windows.Forms.Label() With {.AutoSize = True}
        t_GroupBox7.Controls.Add(Me.LblC_11)
        Me.Label52 = New System.Windows.Forms.Label() With {.AutoSize = True, .Text = "---"}
        t_GroupBox7.Controls.Add(Me.Label52)
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        t_GroupBox7.Controls.Add(Me.DateTimePicker1)
        Me.Button26 = New System.Windows.Forms.Button() With {.AutoSize = True}
        t_GroupBox7.Controls.Add(Me.Button26)
        Me.GroupBox7.Controls.Add(t_GroupBox7)
        Me.Flow.Controls.Add(Me.GroupBox7)
        Me.Button35 = New System.Windows.Forms.Button() With {.AutoSize = True, .Text = ""}
        Me.Flow.Controls.Add(Me.Button35)
        Me.Button50 = New System.Windows.Forms.Button() With {.AutoSize = True, .Text = ""}
        Me.Flow.Controls.Add(Me.Button50)
        Me.Button34 = New System.Windows.Forms.Button() With {.AutoSize = True, .Text = "20001"}
        Me.Flow.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.GroupBox1)
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Name = "frm_Adjust"
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
