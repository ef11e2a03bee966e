Imports NorleNix
Imports NorleNix.Common
''' <summary>
''' 日期/时间及累计数据：显示控制器时间与累计数据（实时数据），各“设置”按钮经 WriteJZData 写入
''' </summary>
Partial Public Class Frm_DateTime
    Inherits System.Windows.Forms.Form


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

    Private Sub Frm_DateTime_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes the RMonitorConfig flag that Load set, once the form is closed.
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_DateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True '允许显示数据
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Linguister()
        Timer1.Enabled = True
        ' Runs one tick straight away so the labels show data at once, not only after the first
        ' Timer1 interval.
        Timer1_Tick(sender, e)
    End Sub

    ''' <summary>两字（低位在前）组成的32位数</summary>
    Private Function Word32(ByVal low As Integer) As Long
        ' The high word is widened with CLng before the multiply. For example, 4464 at low and 1
        ' at low + 1 give 1 * 65536 + 4464 = 70000, the same value the Set buttons split into two
        ' words.
        Return CLng(RealTimeData(low + 1)) * 65536 + RealTimeData(low)
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The error branch blanks every label in this array. A label that the code below writes
        ' must also be added here, or it keeps stale text while the link is down.
        Dim values() As Label = {LblV_11, LblV_12, Label14, Label88, Label90, Label92, Label94, Label96, Label98, Label100,
                                 Label109, Label110, Label16, Label24, Label20, Label8, Label12}
        If ComData_Err Or Com_Err Or Not (ContrConfigName = ContrMonitorName) Then
            For Each l In values
                l.Text = "---"
            Next
            Panel1.Enabled = False
            Exit Sub
        End If
        Panel1.Enabled = True
        '控制器时间（与 TimeSet_Command 写入的 Addr_Monitor + 100 起相同）
        LblV_11.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00")
        LblV_12.Text = Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")
        '各项按对应“设置”按钮写入的地址显示
        Label14.Text = RealTimeData(114) & "h " & RealTimeData(115) & "min"
        Label88.Text = RealTimeData(155) & "h " & RealTimeData(156) & "min"
        ' Hours come from two words and minutes from the third, matching Button2's layout at +
        ' 117. Label92 reads Button3's block at + 121 the same way.
        Label90.Text = Word32(117) & "h " & RealTimeData(119) & "min"
        Label92.Text = Word32(121) & "h " & RealTimeData(123) & "min"
        ' Dividing by 10 undoes the scaling in Button4, so a stored 70000 shows as 7000.0. Label96
        ' reads Button5's + 129 and Label98 reads Button6's + 127.
        Label94.Text = Format(Word32(125) / 10, "0.0")
        Label96.Text = Format(Word32(129) / 10, "0.0")
        Label98.Text = Format(Word32(127) / 10, "0.0")
        Label100.Text = Format(Word32(131) / 10, "0.0")
        ' These three counts are stored unscaled, as Button8, Button9 and Button13 write them.
        Label109.Text = Word32(133)
        Label110.Text = Word32(135)
        Label16.Text = Word32(137)
        ' Button15's block at + 158 and Button14's at + 162, in the same hours-then-minutes
        ' layout.
        Label24.Text = Word32(158) & "h " & RealTimeData(160) & "min"
        Label20.Text = Word32(162) & "h " & RealTimeData(164) & "min"
        '市电停电转换次数、累计自动转换运行时间：没有设置按钮，也没有地址
        Label8.Text = "---"
        Label12.Text = "---"
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            Groupbox11.Text = "日期/时间"
            Groupbox13.Text = "当前模块"
            Groupbox12.Text = "设置模块日期/时间"
            LblC_11.Text = "日期"
            LblC_12.Text = "时间"
            LblC_13.Text = "模块日期(yyyy-mm-dd)"
            LblC_14.Text = "模块时间(hh:mm:ss)"
            PCTime_Command.Text = "与电脑时间同步"
            GroupBox5.Text = "累计"
        ElseIf Language = _Language.繁体中文 Then
            Groupbox11.Text = "日期/時間"
            Groupbox13.Text = "當前模塊"
            Groupbox12.Text = "設置模塊日期/時間"
            LblC_11.Text = "日期"
            LblC_12.Text = "時間"
            LblC_13.Text = "模塊日期(yyyy-mm-dd)"
            LblC_14.Text = "模塊時間(hh:mm:ss)"
            PCTime_Command.Text = "與電腦時間同步"
            GroupBox5.Text = "累計"
        Else
            Groupbox11.Text = "Date/Time"
            Groupbox13.Text = "Module"
            Groupbox12.Text = "Set Module Date/Time"
            LblC_11.Text = "Date"
            LblC_12.Text = "Time"
            LblC_13.Text = "Module Date(yyyy-mm-dd)"
            LblC_14.Text = "Module Time(hh:mm:ss)"
            PCTime_Command.Text = "Sync With PC"
            GroupBox5.Text = "Accumulation"
        End If
        ' Any language other than 英文 and 繁体中文 gets the Simplified caption here.
        Dim setText As String = If(Language = _Language.英文, "Set", If(Language = _Language.繁体中文, "設置", "设置"))
        For Each b In New Button() {TimeSet_Command, Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12, Button13, Button14, Button15}
            b.Text = setText
        Next
    End Sub
End Class
