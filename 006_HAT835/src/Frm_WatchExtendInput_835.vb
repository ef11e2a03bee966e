Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 扩展输入口监控：三个扩展输入模块各 16 个输入口的状态（实时数据 RealTimeByteData 第 15-17 字，JianKong15-17）
''' </summary>
Public Class Frm_WatchExtendInput_835
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-second timer. It is enabled in Load and disabled in FormClosed.
    ''' </summary>
    Friend WithEvents Timer1 As New System.Windows.Forms.Timer With {.Interval = 1000}
    Friend Groups(2) As GroupBox
    Friend Leds(2, 15) As PictureBox
    Friend Names(2, 15) As Label

    Public Sub New()
        For m = 0 To 2
            ' Module boxes sit 250 px apart starting at x=10 (10, 260 and 510). Each is
            ' 16*26+30=446 px tall to hold 16 rows spaced 26 px, and the 770 px client width fits
            ' the third box, which ends at 750.
            Groups(m) = New GroupBox With {.Location = New Point(10 + m * 250, 10), .Size = New Size(240, 16 * 26 + 30)}
            For i = 0 To 15
                Leds(m, i) = New PictureBox With {.Location = New Point(10, 22 + i * 26), .Size = New Size(20, 20), .SizeMode = PictureBoxSizeMode.StretchImage}
                Names(m, i) = New Label With {.Location = New Point(36, 25 + i * 26), .AutoSize = True}
                Groups(m).Controls.Add(Leds(m, i))
                Groups(m).Controls.Add(Names(m, i))
            Next
            Me.Controls.Add(Groups(m))
        Next
        Me.ClientSize = New Size(770, 16 * 26 + 50)
    End Sub

    Private Sub Frm_WatchExtendInput_835_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

    Private Sub Frm_WatchExtendInput_835_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For m = 0 To 2
            For i = 0 To 15
                ' Any error flag or controller-name mismatch greys every LED instead of leaving
                ' old states lit.
                If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
                    Leds(m, i).Image = My.Resources.LED_Gray
                Else
                    ' Module m reads data word 15+m, so modules 0-2 use words 15, 16 and 17, with
                    ' i as the input position.
                    SetLed(15 + m, i, Leds(m, i), True)
                End If
            Next
        Next
    End Sub

    Private Sub Linguister()
        For m = 0 To 2
            Select Case Language
                Case _Language.简体中文
                    Groups(m).Text = "扩展输入模块" & (m + 1)
                Case _Language.繁体中文
                    Groups(m).Text = "擴展輸入模塊" & (m + 1)
                Case Else
                    Groups(m).Text = "EXP Input Module " & (m + 1)
            End Select
            For i = 0 To 15
                ' Input captions are plain numbers 1-16 in every language.
                Names(m, i).Text = CStr(i + 1)
            Next
        Next
    End Sub
End Class
