Imports NorleNix

''' <summary>
''' 数据校准窗口的控件：每行为 名称、实时值、标准值输入、校准按钮（按 frm_Adjust 的代码所用的控件编排）
''' </summary>
Partial Public Class frm_Adjust
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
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
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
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
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    ''' <summary>上次输入的标准值，窗口再次打开时恢复（SaveXSValue 保存）</summary>
    Private Shared XSValue As New Dictionary(Of String, Decimal)

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Interval = 1000
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label4 = New System.Windows.Forms.Label With {.Name = "Label4", .AutoSize = True, .Text = "---"}
        Me.Label5 = New System.Windows.Forms.Label With {.Name = "Label5", .AutoSize = True, .Text = "---"}
        Me.Label6 = New System.Windows.Forms.Label With {.Name = "Label6", .AutoSize = True, .Text = "---"}
        Me.Label7 = New System.Windows.Forms.Label With {.Name = "Label7", .AutoSize = True, .Text = "---"}
        Me.Label10 = New System.Windows.Forms.Label With {.Name = "Label10", .AutoSize = True, .Text = "---"}
        Me.Label12 = New System.Windows.Forms.Label With {.Name = "Label12", .AutoSize = True, .Text = "---"}
        Me.Label23 = New System.Windows.Forms.Label With {.Name = "Label23", .AutoSize = True, .Text = "---"}
        Me.Label25 = New System.Windows.Forms.Label With {.Name = "Label25", .AutoSize = True, .Text = "---"}
        Me.Label27 = New System.Windows.Forms.Label With {.Name = "Label27", .AutoSize = True, .Text = "---"}
        Me.Label29 = New System.Windows.Forms.Label With {.Name = "Label29", .AutoSize = True, .Text = "---"}
        Me.Label30 = New System.Windows.Forms.Label With {.Name = "Label30", .AutoSize = True, .Text = "---"}
        Me.Label31 = New System.Windows.Forms.Label With {.Name = "Label31", .AutoSize = True, .Text = "---"}
        Me.Label39 = New System.Windows.Forms.Label With {.Name = "Label39", .AutoSize = True, .Text = "---"}
        Me.Label42 = New System.Windows.Forms.Label With {.Name = "Label42", .AutoSize = True, .Text = "---"}
        Me.Label44 = New System.Windows.Forms.Label With {.Name = "Label44", .AutoSize = True, .Text = "---"}
        Me.Label46 = New System.Windows.Forms.Label With {.Name = "Label46", .AutoSize = True, .Text = "---"}
        Me.Label50 = New System.Windows.Forms.Label With {.Name = "Label50", .AutoSize = True, .Text = "---"}
        Me.Label52 = New System.Windows.Forms.Label With {.Name = "Label52", .AutoSize = True, .Text = "---"}
        Me.Label53 = New System.Windows.Forms.Label With {.Name = "Label53", .AutoSize = True, .Text = "---"}
        Me.Label58 = New System.Windows.Forms.Label With {.Name = "Label58", .AutoSize = True, .Text = "---"}
        Me.Label64 = New System.Windows.Forms.Label With {.Name = "Label64", .AutoSize = True, .Text = "---"}
        Me.Label66 = New System.Windows.Forms.Label With {.Name = "Label66", .AutoSize = True, .Text = "---"}
        Me.Label68 = New System.Windows.Forms.Label With {.Name = "Label68", .AutoSize = True, .Text = "---"}
        Me.Label70 = New System.Windows.Forms.Label With {.Name = "Label70", .AutoSize = True, .Text = "---"}
        Me.Label72 = New System.Windows.Forms.Label With {.Name = "Label72", .AutoSize = True, .Text = "---"}
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown1", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown2", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown3", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown4", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown5", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown6", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown7", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown8", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown9", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown10", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown11", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown12", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown13", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown14", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown15", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown16", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown17", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown18", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown19", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown20", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown21", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown22", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown23", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown With {.Name = "NumericUpDown24", .Maximum = 100000, .DecimalPlaces = 1, .Width = 90}
        Me.Button1 = New System.Windows.Forms.Button With {.Name = "Button1", .Text = "校准", .Width = 75}
        Me.Button2 = New System.Windows.Forms.Button With {.Name = "Button2", .Text = "校准", .Width = 75}
        Me.Button3 = New System.Windows.Forms.Button With {.Name = "Button3", .Text = "校准", .Width = 75}
        Me.Button4 = New System.Windows.Forms.Button With {.Name = "Button4", .Text = "校准", .Width = 75}
        Me.Button5 = New System.Windows.Forms.Button With {.Name = "Button5", .Text = "校准", .Width = 75}
        Me.Button6 = New System.Windows.Forms.Button With {.Name = "Button6", .Text = "校准", .Width = 75}
        Me.Button7 = New System.Windows.Forms.Button With {.Name = "Button7", .Text = "校准", .Width = 75}
        Me.Button8 = New System.Windows.Forms.Button With {.Name = "Button8", .Text = "校准", .Width = 75}
        Me.Button9 = New System.Windows.Forms.Button With {.Name = "Button9", .Text = "校准", .Width = 75}
        Me.Button10 = New System.Windows.Forms.Button With {.Name = "Button10", .Text = "校准", .Width = 75}
        Me.Button11 = New System.Windows.Forms.Button With {.Name = "Button11", .Text = "校准", .Width = 75}
        Me.Button12 = New System.Windows.Forms.Button With {.Name = "Button12", .Text = "校准", .Width = 75}
        Me.Button13 = New System.Windows.Forms.Button With {.Name = "Button13", .Text = "校准", .Width = 75}
        Me.Button14 = New System.Windows.Forms.Button With {.Name = "Button14", .Text = "校准", .Width = 75}
        Me.Button15 = New System.Windows.Forms.Button With {.Name = "Button15", .Text = "校准", .Width = 75}
        Me.Button16 = New System.Windows.Forms.Button With {.Name = "Button16", .Text = "校准", .Width = 75}
        Me.Button17 = New System.Windows.Forms.Button With {.Name = "Button17", .Text = "校准", .Width = 75}
        Me.Button18 = New System.Windows.Forms.Button With {.Name = "Button18", .Text = "校准", .Width = 75}
        Me.Button19 = New System.Windows.Forms.Button With {.Name = "Button19", .Text = "校准", .Width = 75}
        Me.Button20 = New System.Windows.Forms.Button With {.Name = "Button20", .Text = "校准", .Width = 75}
        Me.Button21 = New System.Windows.Forms.Button With {.Name = "Button21", .Text = "校准", .Width = 75}
        Me.Button22 = New System.Windows.Forms.Button With {.Name = "Button22", .Text = "校准", .Width = 75}
        Me.Button23 = New System.Windows.Forms.Button With {.Name = "Button23", .Text = "校准", .Width = 75}
        Me.Button24 = New System.Windows.Forms.Button With {.Name = "Button24", .Text = "校准", .Width = 75}
        Me.Button25 = New System.Windows.Forms.Button With {.Name = "Button25", .Text = "校准", .Width = 75}
        Me.Button26 = New System.Windows.Forms.Button With {.Name = "Button26", .Text = "校准", .Width = 75}
        Me.Button27 = New System.Windows.Forms.Button With {.Name = "Button27", .Text = "校准", .Width = 75}
        Me.Button28 = New System.Windows.Forms.Button With {.Name = "Button28", .Text = "校准", .Width = 75}
        Me.Button29 = New System.Windows.Forms.Button With {.Name = "Button29", .Text = "校准", .Width = 75}
        Me.Button30 = New System.Windows.Forms.Button With {.Name = "Button30", .Text = "校准", .Width = 75}
        Me.Button31 = New System.Windows.Forms.Button With {.Name = "Button31", .Text = "校准", .Width = 75}
        Me.Button32 = New System.Windows.Forms.Button With {.Name = "Button32", .Text = "校准", .Width = 75}
        Me.Button33 = New System.Windows.Forms.Button With {.Name = "Button33", .Text = "校准", .Width = 75}
        Me.Button34 = New System.Windows.Forms.Button With {.Name = "Button34", .Text = "校准", .Width = 75}
        Me.Button35 = New System.Windows.Forms.Button With {.Name = "Button35", .Text = "校准", .Width = 75}
        Dim y As Integer = 10
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UAB1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label7.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label7)
        Me.NumericUpDown4.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown4)
        Me.Button4.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button4)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UBC1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label10.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label10)
        Me.NumericUpDown5.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown5)
        Me.Button5.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button5)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UCA1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label12.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label12)
        Me.NumericUpDown6.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown6)
        Me.Button6.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button6)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UA1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label4.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label4)
        Me.NumericUpDown1.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown1)
        Me.Button1.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button1)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UB1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label5.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label5)
        Me.NumericUpDown2.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown2)
        Me.Button2.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button2)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UC1", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label6.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label6)
        Me.NumericUpDown3.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown3)
        Me.Button3.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button3)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UAB2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label31.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label31)
        Me.NumericUpDown10.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown10)
        Me.Button13.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button13)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UBC2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label30.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label30)
        Me.NumericUpDown9.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown9)
        Me.Button12.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button12)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UCA2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label29.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label29)
        Me.NumericUpDown8.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown8)
        Me.Button10.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button10)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UA2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label23.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label23)
        Me.NumericUpDown7.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown7)
        Me.Button16.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button16)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UB2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label25.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label25)
        Me.NumericUpDown12.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown12)
        Me.Button15.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button15)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UC2", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label27.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label27)
        Me.NumericUpDown11.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown11)
        Me.Button14.Location = New Point(340, y - 1) : Me.Controls.Add(Me.Button14)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UAB3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label68.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label68)
        Me.NumericUpDown22.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown22)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UBC3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label70.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label70)
        Me.NumericUpDown23.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown23)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UCA3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label72.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label72)
        Me.NumericUpDown24.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown24)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UA3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label58.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label58)
        Me.NumericUpDown20.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown20)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UB3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label64.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label64)
        Me.NumericUpDown19.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown19)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "UC3", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label66.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label66)
        Me.NumericUpDown21.Location = New Point(230, y) : Me.Controls.Add(Me.NumericUpDown21)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "A相电流", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label42.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label42)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "B相电流", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label44.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label44)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "C相电流", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label46.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label46)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "N线电流", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label50.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label50)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "电池电压", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label53.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label53)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "硬件版本", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label39.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label39)
        y += 28
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "硬件发布日期", .Location = New Point(10, y + 4), .AutoSize = True})
        Me.Label52.Location = New Point(130, y + 4) : Me.Controls.Add(Me.Label52)
        y += 28
        Me.Button33.Text = "S3 校准" : Me.Button33.Location = New Point(340, 12 * 28 + 10 + 70) : Me.Controls.Add(Me.Button33)
        Me.Button11.Text = "S1 全部校准" : Me.Button11.Width = 110 : Me.Button11.Location = New Point(440, 10) : Me.Controls.Add(Me.Button11)
        Me.Button8.Text = "恢复默认" : Me.Button8.Width = 110 : Me.Button8.Location = New Point(440, 40) : Me.Controls.Add(Me.Button8)
        Me.AutoScroll = True
        Me.ClientSize = New Size(600, y + 20)
        Me.Name = "frm_Adjust"
        Me.Text = "数据校准"
    End Sub

    Private Sub frm_Adjust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' 工作循环第 5 步读校准系数（JZCSData），窗口关闭时停止
        Common.ComCmd.ReadJZData = True
        For Each kv In XSValue
            CType(Me.Controls.Find(kv.Key, True)(0), NumericUpDown).Value = kv.Value
        Next
        Timer1.Enabled = True
        Timer1_Tick(sender, e)
    End Sub

    Private Sub SaveXSValue()
        For Each c As Control In Me.Controls
            If TypeOf c Is NumericUpDown Then XSValue(c.Name) = CType(c, NumericUpDown).Value
        Next
    End Sub
End Class
