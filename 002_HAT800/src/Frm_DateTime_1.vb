Imports NorleNix

''' <summary>
''' 日期/时间及累计数据：显示实时数据中的累计值，"设置"按钮经 WriteJZData 写入 Addr_Monitor 起的寄存器
''' </summary>
Partial Public Class Frm_DateTime_1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so it still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub Frm_DateTime_1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both pickers start at the current date and time, so TimeSet_Command sends the present
        ' moment unless the user edits them.
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        ' The flag stays set while the form is open. FormClosed clears it and stops Timer1, so the
        ' two must stay paired.
        ComCmd.RMonitorConfig = True
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_DateTime_1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Function Word32(ByVal m As Monitor) As Long
        ' Joins two adjacent 16-bit registers, with the high word at m + 1. If RealTimeData(m) = 5
        ' and RealTimeData(m + 1) = 2, the result is 2 * 65536 + 5 = 131077. The L suffix keeps
        ' the multiplication in Long.
        Return RealTimeData(m + 1) * 65536L + RealTimeData(m)
    End Function

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' On a communication error, or when the monitored controller is not the configured one,
        ' the labels keep their previous text.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then Exit Sub
        ' Hours are shown unpadded and minutes padded to two digits, so 7 and 5 display as "7:05".
        Label88.Text = RealTimeData(Monitor.上次连续供电时间小时Load1) & ":" & Format(RealTimeData(Monitor.上次连续供电时间分钟Load1), "00")
        Label18.Text = RealTimeData(Monitor.上次连续供电时间小时LOAD2) & ":" & Format(RealTimeData(Monitor.上次连续供电时间分钟LOAD2), "00")
        Label26.Text = Word32(Monitor.LOAD1累计供电时间小时低位) & ":" & Format(RealTimeData(Monitor.LOAD1累计供电时间分钟), "00")
        Label22.Text = Word32(Monitor.LOAD2累计供电时间小时低位) & ":" & Format(RealTimeData(Monitor.LOAD2累计供电时间分钟), "00")
        Label90.Text = Word32(Monitor.S1累计供电时间小时低位) & ":" & Format(RealTimeData(Monitor.S1累计供电时间分钟), "00")
        Label92.Text = Word32(Monitor.S2累计供电时间小时低位) & ":" & Format(RealTimeData(Monitor.S2累计供电时间分钟), "00")
        Label7.Text = Word32(Monitor.S3累计供电时间小时低位) & ":" & Format(RealTimeData(Monitor.S3累计供电时间分钟), "00")
        ' Energy totals are stored in tenths, so 12345 displays as "1234.5". Button4 to Button12
        ' multiply by 10 for the reverse direction.
        Label94.Text = Format(Word32(Monitor.S1累计有功功率kwh低位) / 10, "0.0")
        Label96.Text = Format(Word32(Monitor.S2累计有功功率kwh低位) / 10, "0.0")
        Label11.Text = Format(Word32(Monitor.S3累计有功功率kwh低位) / 10, "0.0")
        Label98.Text = Format(Word32(Monitor.S1累计无功功率kVarh低位) / 10, "0.0")
        Label100.Text = Format(Word32(Monitor.S2累计无功功率kVarh低位) / 10, "0.0")
        Label13.Text = Format(Word32(Monitor.S3累计无功功率kVarh低位) / 10, "0.0")
        Label109.Text = Word32(Monitor.S1累计合闸次数低位)
        Label110.Text = Word32(Monitor.S2累计合闸次数低位)
        Label16.Text = Word32(Monitor.S3累计合闸次数低位)
        Label38.Text = Word32(Monitor.QTIE累计合闸次数低位)
        Label40.Text = Word32(Monitor.S12累计合闸次数低位)
        ' The year register holds only two digits. The text is formed by prefixing "20" to it.
        LblV_11.Text = "20" & Format(RealTimeData(Monitor.控制器时间年), "00") & "-" & Format(RealTimeData(Monitor.控制器时间月), "00") & "-" & Format(RealTimeData(Monitor.控制器时间日), "00")
        LblV_12.Text = Format(RealTimeData(Monitor.控制器时间时), "00") & ":" & Format(RealTimeData(Monitor.控制器时间分), "00") & ":" & Format(RealTimeData(Monitor.控制器时间秒), "00")
    End Sub

    ''' <summary>
    ''' 把 buf 写到 Addr_Monitor + m 起的寄存器（工作循环写校准数据的步骤执行）；有写入未完成时不接受
    ''' </summary>
    Private Sub WriteMonitor(ByVal m As Monitor, ByVal ffffEnable As Boolean, ByVal ParamArray buf() As UShort)
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' The buffer and JZFFFFEnable are filled before WriteJZData becomes nonzero, because a
        ' nonzero WriteJZData is what marks a write as pending.
        JZDataBuf = buf
        JZFFFFEnable = ffffEnable
        ' The target address is Addr_Monitor plus the enum value, so the Monitor members serve as
        ' register offsets.
        ComCmd.WriteJZData = Addr_Monitor + m
    End Sub

    ''' <summary>
    ''' 32 位值：低位、高位
    ''' </summary>
    Private Shared Function Low(ByVal v As Decimal) As UShort
        ' CLng rounds the Decimal to a whole number, and the mask keeps its low 16 bits. For
        ' 131077 this gives 5.
        Return CUShort(CLng(v) And 65535)
    End Function

    Private Shared Function High(ByVal v As Decimal) As UShort
        ' The shift keeps the upper 16 bits, so 131077 gives 2. Values of 2^32 or more, and
        ' negative values, make CUShort throw.
        Return CUShort(CLng(v) >> 16)
    End Function

    Private Sub TimeSet_Command_Click(sender As Object, e As EventArgs) Handles TimeSet_Command.Click
        ' 星期位写 &HFFFF（不写）
        WriteMonitor(Monitor.控制器时间年, True, Val(DateTimePicker1.Value.Year.ToString.Substring(2)), DateTimePicker1.Value.Month, DateTimePicker1.Value.Day,
                     &HFFFF, DateTimePicker2.Value.Hour, DateTimePicker2.Value.Minute, DateTimePicker2.Value.Second)
    End Sub

    Private Sub PCTime_Command_Click(sender As Object, e As EventArgs) Handles PCTime_Command.Click
        ' Now is read once, so every field comes from the same instant. Separate calls could
        ' straddle a second or minute rollover.
        Dim t As Date = Now
        WriteMonitor(Monitor.控制器时间年, True, Val(t.Year.ToString.Substring(2)), t.Month, t.Day, &HFFFF, t.Hour, t.Minute, t.Second)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hours, then minutes, then a trailing 0 follow the order of the registers starting at the
        ' hour register. ffffEnable is False for these writes only.
        WriteMonitor(Monitor.上次连续供电时间小时Load1, False, NumericUpDown2.Value, NumericUpDown1.Value, 0)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        WriteMonitor(Monitor.上次连续供电时间小时LOAD2, False, NumericUpDown19.Value, NumericUpDown18.Value, 0)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Low word, high word, then minutes. This mirrors the layout that Word32 and the minute
        ' read in Timer1_Tick expect.
        WriteMonitor(Monitor.LOAD1累计供电时间小时低位, True, Low(NumericUpDown23.Value), High(NumericUpDown23.Value), NumericUpDown22.Value, 0)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        WriteMonitor(Monitor.LOAD2累计供电时间小时低位, True, Low(NumericUpDown21.Value), High(NumericUpDown21.Value), NumericUpDown20.Value, 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        WriteMonitor(Monitor.S1累计供电时间小时低位, True, Low(NumericUpDown4.Value), High(NumericUpDown4.Value), NumericUpDown3.Value, 0)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        WriteMonitor(Monitor.S2累计供电时间小时低位, True, Low(NumericUpDown8.Value), High(NumericUpDown8.Value), NumericUpDown7.Value, 0)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        WriteMonitor(Monitor.S3累计供电时间小时低位, True, Low(NumericUpDown5.Value), High(NumericUpDown5.Value), NumericUpDown6.Value, 0)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Multiplying by 10 stores tenths. For example, 123.4 becomes 1234, sent as low 1234 and
        ' high 0.
        WriteMonitor(Monitor.S1累计有功功率kwh低位, True, Low(NumericUpDown9.Value * 10), High(NumericUpDown9.Value * 10))
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        WriteMonitor(Monitor.S2累计有功功率kwh低位, True, Low(NumericUpDown10.Value * 10), High(NumericUpDown10.Value * 10))
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        WriteMonitor(Monitor.S3累计有功功率kwh低位, True, Low(NumericUpDown15.Value * 10), High(NumericUpDown15.Value * 10))
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        WriteMonitor(Monitor.S1累计无功功率kVarh低位, True, Low(NumericUpDown11.Value * 10), High(NumericUpDown11.Value * 10))
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        WriteMonitor(Monitor.S2累计无功功率kVarh低位, True, Low(NumericUpDown12.Value * 10), High(NumericUpDown12.Value * 10))
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        WriteMonitor(Monitor.S3累计无功功率kVarh低位, True, Low(NumericUpDown16.Value * 10), High(NumericUpDown16.Value * 10))
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Counts are sent unscaled as two words. For example, 70000 becomes low 4464 and high 1.
        WriteMonitor(Monitor.S1累计合闸次数低位, True, Low(NumericUpDown13.Value), High(NumericUpDown13.Value))
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        WriteMonitor(Monitor.S2累计合闸次数低位, True, Low(NumericUpDown14.Value), High(NumericUpDown14.Value))
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        WriteMonitor(Monitor.S3累计合闸次数低位, True, Low(NumericUpDown17.Value), High(NumericUpDown17.Value))
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        WriteMonitor(Monitor.QTIE累计合闸次数低位, True, Low(NumericUpDown28.Value), High(NumericUpDown28.Value))
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        WriteMonitor(Monitor.S12累计合闸次数低位, True, Low(NumericUpDown29.Value), High(NumericUpDown29.Value))
    End Sub

    Private Sub Panel1_MouseEnter(sender As Object, e As EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub
End Class
