<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjust
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.LblC_11 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        Me.NumericUpDown1.Maximum = 100000
        Me.NumericUpDown2.Maximum = 100000
        Me.NumericUpDown3.Maximum = 100000
        Me.NumericUpDown4.Maximum = 100000
        Me.NumericUpDown5.Maximum = 100000
        Me.NumericUpDown6.Maximum = 100000
        Me.NumericUpDown7.Maximum = 100000
        Me.NumericUpDown8.Maximum = 100000
        Me.NumericUpDown9.Maximum = 100000
        Me.NumericUpDown10.Maximum = 100000
        Me.NumericUpDown11.Maximum = 100000
        Me.NumericUpDown12.Maximum = 100000
        Me.NumericUpDown13.Maximum = 100000
        Me.NumericUpDown14.Maximum = 100000
        Me.NumericUpDown15.Maximum = 100000
        Me.NumericUpDown16.Maximum = 100000
        Me.NumericUpDown17.Maximum = 100000
        Me.NumericUpDown18.Maximum = 100000
        Me.NumericUpDown19.Maximum = 100000
        Me.NumericUpDown20.Maximum = 100000
        Me.NumericUpDown21.Maximum = 100000
        Me.NumericUpDown22.Maximum = 100000
        Me.NumericUpDown23.Maximum = 100000
        Me.NumericUpDown24.Maximum = 100000
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.LeftToRight
        Me.FlowLayoutPanel1.SetBounds(10, 20, 760, 560)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.GroupBox1.SetBounds(5, 5, 780, 590)
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox2.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox2)
        Me.NumericUpDown1.SetBounds(10, 20, 90, 20)
        Me.NumericUpDown1.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.Label4.SetBounds(110, 23, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.Button1.SetBounds(200, 20, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.NumericUpDown2.SetBounds(10, 48, 90, 20)
        Me.NumericUpDown2.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.Label5.SetBounds(110, 51, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.Button2.SetBounds(200, 48, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.NumericUpDown3.SetBounds(10, 76, 90, 20)
        Me.NumericUpDown3.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.Label6.SetBounds(110, 79, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.Button3.SetBounds(200, 76, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.NumericUpDown4.SetBounds(10, 104, 90, 20)
        Me.NumericUpDown4.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown4)
        Me.Label7.SetBounds(110, 107, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.Button4.SetBounds(200, 104, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.NumericUpDown5.SetBounds(10, 132, 90, 20)
        Me.NumericUpDown5.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown5)
        Me.Label10.SetBounds(110, 135, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.Button5.SetBounds(200, 132, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.NumericUpDown6.SetBounds(10, 160, 90, 20)
        Me.NumericUpDown6.Maximum = 100000
        Me.GroupBox2.Controls.Add(Me.NumericUpDown6)
        Me.Label12.SetBounds(110, 163, 80, 20)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.Button6.SetBounds(200, 160, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.Button11.SetBounds(200, 188, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.Button8.SetBounds(200, 216, 90, 24)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Height = 254
        Me.GroupBox3.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox3)
        Me.NumericUpDown7.SetBounds(10, 20, 90, 20)
        Me.NumericUpDown7.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown7)
        Me.Label23.SetBounds(110, 23, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.Button16.SetBounds(200, 20, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.NumericUpDown12.SetBounds(10, 48, 90, 20)
        Me.NumericUpDown12.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown12)
        Me.Label25.SetBounds(110, 51, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.Button15.SetBounds(200, 48, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.NumericUpDown11.SetBounds(10, 76, 90, 20)
        Me.NumericUpDown11.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown11)
        Me.Label27.SetBounds(110, 79, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.Button14.SetBounds(200, 76, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.NumericUpDown10.SetBounds(10, 104, 90, 20)
        Me.NumericUpDown10.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown10)
        Me.Label31.SetBounds(110, 107, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.Button13.SetBounds(200, 104, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.NumericUpDown9.SetBounds(10, 132, 90, 20)
        Me.NumericUpDown9.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown9)
        Me.Label30.SetBounds(110, 135, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.Button12.SetBounds(200, 132, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.NumericUpDown8.SetBounds(10, 160, 90, 20)
        Me.NumericUpDown8.Maximum = 100000
        Me.GroupBox3.Controls.Add(Me.NumericUpDown8)
        Me.Label29.SetBounds(110, 163, 80, 20)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.Button10.SetBounds(200, 160, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.Button7.SetBounds(200, 188, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.Button9.SetBounds(200, 216, 90, 24)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Height = 254
        Me.GroupBox8.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox8)
        Me.NumericUpDown19.SetBounds(10, 20, 90, 20)
        Me.NumericUpDown19.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown19)
        Me.Label61.SetBounds(110, 23, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.Button36.SetBounds(200, 20, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button36)
        Me.NumericUpDown24.SetBounds(10, 48, 90, 20)
        Me.NumericUpDown24.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown24)
        Me.Label63.SetBounds(110, 51, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.Button35.SetBounds(200, 48, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button35)
        Me.NumericUpDown23.SetBounds(10, 76, 90, 20)
        Me.NumericUpDown23.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown23)
        Me.Label65.SetBounds(110, 79, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.Button34.SetBounds(200, 76, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button34)
        Me.NumericUpDown22.SetBounds(10, 104, 90, 20)
        Me.NumericUpDown22.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown22)
        Me.Label69.SetBounds(110, 107, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.Button33.SetBounds(200, 104, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button33)
        Me.NumericUpDown21.SetBounds(10, 132, 90, 20)
        Me.NumericUpDown21.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown21)
        Me.Label68.SetBounds(110, 135, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.Button32.SetBounds(200, 132, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button32)
        Me.NumericUpDown20.SetBounds(10, 160, 90, 20)
        Me.NumericUpDown20.Maximum = 100000
        Me.GroupBox8.Controls.Add(Me.NumericUpDown20)
        Me.Label67.SetBounds(110, 163, 80, 20)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.Button31.SetBounds(200, 160, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button31)
        Me.Button28.SetBounds(200, 188, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button28)
        Me.Button29.SetBounds(200, 216, 90, 24)
        Me.GroupBox8.Controls.Add(Me.Button29)
        Me.GroupBox8.Height = 254
        Me.GroupBox4.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox4)
        Me.NumericUpDown13.SetBounds(10, 20, 90, 20)
        Me.NumericUpDown13.Maximum = 100000
        Me.GroupBox4.Controls.Add(Me.NumericUpDown13)
        Me.Label42.SetBounds(110, 23, 80, 20)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.Button24.SetBounds(200, 20, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button24)
        Me.NumericUpDown18.SetBounds(10, 48, 90, 20)
        Me.NumericUpDown18.Maximum = 100000
        Me.GroupBox4.Controls.Add(Me.NumericUpDown18)
        Me.Label44.SetBounds(110, 51, 80, 20)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.Button23.SetBounds(200, 48, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button23)
        Me.NumericUpDown17.SetBounds(10, 76, 90, 20)
        Me.NumericUpDown17.Maximum = 100000
        Me.GroupBox4.Controls.Add(Me.NumericUpDown17)
        Me.Label46.SetBounds(110, 79, 80, 20)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.Button22.SetBounds(200, 76, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button22)
        Me.NumericUpDown16.SetBounds(10, 104, 90, 20)
        Me.NumericUpDown16.Maximum = 100000
        Me.GroupBox4.Controls.Add(Me.NumericUpDown16)
        Me.Label50.SetBounds(110, 107, 80, 20)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.Button21.SetBounds(200, 104, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button21)
        Me.Button18.SetBounds(200, 132, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button18)
        Me.Button17.SetBounds(200, 160, 90, 24)
        Me.GroupBox4.Controls.Add(Me.Button17)
        Me.GroupBox4.Height = 198
        Me.GroupBox5.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox5)
        Me.Label38.SetBounds(10, 20, 90, 20)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.NumericUpDown14.SetBounds(10, 46, 90, 20)
        Me.NumericUpDown14.Maximum = 100000
        Me.GroupBox5.Controls.Add(Me.NumericUpDown14)
        Me.Label53.SetBounds(110, 49, 80, 20)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.Button30.SetBounds(200, 46, 90, 24)
        Me.GroupBox5.Controls.Add(Me.Button30)
        Me.Button20.SetBounds(200, 74, 90, 24)
        Me.GroupBox5.Controls.Add(Me.Button20)
        Me.Button19.SetBounds(200, 102, 90, 24)
        Me.GroupBox5.Controls.Add(Me.Button19)
        Me.GroupBox5.Height = 140
        Me.GroupBox7.Size = New System.Drawing.Size(360, 30)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox7)
        Me.Label49.SetBounds(10, 20, 90, 20)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.LblC_11.SetBounds(10, 46, 90, 20)
        Me.GroupBox7.Controls.Add(Me.LblC_11)
        Me.NumericUpDown15.SetBounds(10, 72, 90, 20)
        Me.NumericUpDown15.Maximum = 100000
        Me.GroupBox7.Controls.Add(Me.NumericUpDown15)
        Me.Button25.SetBounds(200, 72, 90, 24)
        Me.GroupBox7.Controls.Add(Me.Button25)
        Me.Button26.SetBounds(200, 100, 90, 24)
        Me.GroupBox7.Controls.Add(Me.Button26)
        Me.Button50.SetBounds(200, 128, 90, 24)
        Me.GroupBox7.Controls.Add(Me.Button50)
        Me.GroupBox7.Height = 166
        Me.Label39.SetBounds(300, 20, 90, 20)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.Label52.SetBounds(300, 44, 90, 20)
        Me.GroupBox7.Controls.Add(Me.Label52)
        If Me.GroupBox7.Height < 78 Then Me.GroupBox7.Height = 78
        Me.DateTimePicker1.SetBounds(10, 20, 200, 20)
        Me.Button50.SetBounds(5, 600, 160, 26)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.ClientSize = New System.Drawing.Size(800, 640)
        Me.Name = "frmAdjust"
        Me.Text = "数据校准"
    End Sub
End Class
