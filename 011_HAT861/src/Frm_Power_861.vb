Imports NorleNix
Imports NorleNix.Common
''' <summary>
''' 电力监控1：S1/S2 电压、电流、功率及同步差值（实时数据 RealTimeData，按 HAT821 系列的监控数据顺序）。
''' S2 的电流、功率及电压不平衡度在监控数据表中没有位置，显示 "---"。
''' </summary>
Partial Public Class Frm_Power_861
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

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

    ''' <summary>
    ''' Undoes the RMonitorConfig = True set in Load.
    ''' </summary>
    Private Sub Frm_Power_861_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_Power_861_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RMonitorConfig = True '允许显示数据
        ComCmd.OnCommunicationSet = False
        ComCmd.times = 0
        Timer1.Enabled = True
        ' Fills the labels at once rather than after the first interval. Translation runs
        ' afterwards, on captions the tick never touches.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

    ''' <summary>电压：超过10000显示一位小数，否则两位（与事件记录相同）</summary>
    Private Function Volt(ByVal v As UInt16) As String
        ' Both branches scale by 1/1000 and truncate instead of rounding. For example, 23456 keeps
        ' one decimal and shows 23.4.
        If v > 10000 Then Return Format(Int(v / 100) / 10, "0.0")
        ' 2345 shows 2.34, and exactly 10000 falls here and shows 10.00.
        Return Format(Int(v / 10) / 100, "0.00")
    End Function

    ''' <summary>高低两字组成的有符号功率，单位0.1</summary>
    Private Function Power(ByVal low As Integer) As String
        ' The high word at low + 1 is scaled by 65536 and added to the low word, so high 1 and low
        ' 5 make 65541. Cint32 is applied to that sum before dividing by 10.
        Return Format(Cint32(RealTimeData(low + 1) * 65536.0 + RealTimeData(low)) / 10, "0.0")
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' values holds every label filled from data, so the error path can blank them all. noWord
        ' labels have no data source and are reset to --- on every tick, whatever the link state.
        Dim values() As Label = {label32, label33, label34, label35, label36, label37, label38, label39, label40, label41,
                                 Label64, Label66, Label67, Label54,
                                 Label27, Label29, Label30, Label48, Label59, Label61, Label63, Label65, Label71, Label73,
                                 Label164, Label167, Label169, Label171, Label173, Label175, Label177, Label179,
                                 Label147, Label149, Label151, Label153, Label155, Label158, Label160, Label162,
                                 Label102, Label103, Label104}
        Dim noWord() As Label = {Label87, Label88, Label47, Label49, Label57, Label55,
                                 Label143, Label137, Label139, Label141, Label122, Label121, Label124, Label123,
                                 Label114, Label113, Label112, Label111, Label94, Label97, Label95, Label96}
        For Each l In noWord
            l.Text = "---"
        Next
        ' Any error flag, or a configured controller other than the monitored one, leaves every
        ' value as --- and skips all reads below.
        If ComData_Err Or Com_Err Or Not (ContrConfigName = ContrMonitorName) Then
            For Each l In values
                l.Text = "---"
            Next
            Exit Sub
        End If
        'S1 相电压、线电压、相位、频率
        label32.Text = Volt(RealTimeData(3))
        label33.Text = Volt(RealTimeData(4))
        label34.Text = Volt(RealTimeData(5))
        ' label32 to label34 take words 3 to 5, and label35 to label37 take words 0 to 2, the
        ' reverse of their order in RealTimeData.
        label35.Text = Volt(RealTimeData(0))
        label36.Text = Volt(RealTimeData(1))
        label37.Text = Volt(RealTimeData(2))
        ' Phase words are shown raw, with no scaling.
        label38.Text = RealTimeData(6)
        label39.Text = RealTimeData(7)
        label40.Text = RealTimeData(8)
        ' Frequency is stored in hundredths, so 5000 shows 50.00.
        label41.Text = Format(RealTimeData(9) / 100, "0.00")
        '电流
        Label64.Text = Format(RealTimeData(40) / 10, "0.0")
        ' The currents at words 40 to 43 are in tenths, so 1234 shows 123.4.
        Label66.Text = Format(RealTimeData(41) / 10, "0.0")
        Label67.Text = Format(RealTimeData(42) / 10, "0.0")
        Label54.Text = Format(RealTimeData(43) / 10, "0.0")
        'S2 相电压、线电压、相位、频率
        Label27.Text = Volt(RealTimeData(23))
        ' S2 uses the S1 layout shifted by 20 words: words 23 to 25 feed the first three voltages
        ' and 20 to 22 the next three.
        Label29.Text = Volt(RealTimeData(24))
        Label30.Text = Volt(RealTimeData(25))
        Label48.Text = Volt(RealTimeData(20))
        Label59.Text = Volt(RealTimeData(21))
        Label61.Text = Volt(RealTimeData(22))
        Label63.Text = RealTimeData(26)
        Label65.Text = RealTimeData(27)
        Label71.Text = RealTimeData(28)
        ' Same hundredths scale as word 9.
        Label73.Text = Format(RealTimeData(29) / 100, "0.00")
        '有功、无功、视在功率（A、B、C、总）
        Label164.Text = Power(48)
        ' Each Power call reads a pair that starts at the given even word. The twelve pairs from
        ' 48 to 71 run active, reactive, then apparent, each in the order A, B, C, total.
        Label167.Text = Power(50)
        Label169.Text = Power(52)
        Label171.Text = Power(54)
        Label173.Text = Power(56)
        Label175.Text = Power(58)
        Label177.Text = Power(60)
        Label179.Text = Power(62)
        Label147.Text = Power(64)
        Label149.Text = Power(66)
        Label151.Text = Power(68)
        Label153.Text = Power(70)
        '功率因数（A、B、C、平均）
        Label155.Text = Format(Cint16(RealTimeData(72)) / 100, "0.00")
        ' Power factor goes through Cint16 before dividing by 100, so a result of 95 shows 0.95.
        Label158.Text = Format(Cint16(RealTimeData(73)) / 100, "0.00")
        Label160.Text = Format(Cint16(RealTimeData(74)) / 100, "0.00")
        Label162.Text = Format(Cint16(RealTimeData(75)) / 100, "0.00")
        '同步：电压差、频率差、相位差
        Label102.Text = RealTimeData(30)
        ' The frequency difference goes through Cint16 and is scaled by 1/100.
        Label103.Text = Format(Cint16(RealTimeData(31)) / 100, "0.00")
        ' The phase difference goes through Cint16 with no scaling.
        Label104.Text = Cint16(RealTimeData(32))
    End Sub

    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            GroupBox2.Text = "电参量显示"
            Label15.Text = "相序" : Label194.Text = "相序"
            Label4.Text = "总有功功率" : Label135.Text = "总有功功率"
            Label50.Text = "总无功功率" : Label120.Text = "总无功功率"
            Label72.Text = "总视在功率" : Label110.Text = "总视在功率"
            Label25.Text = "平均功率因数" : Label93.Text = "平均功率因数"
            GroupBox4.Text = "同步"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox2.Text = "電參量顯示"
            Label15.Text = "相序" : Label194.Text = "相序"
            Label4.Text = "總有功功率" : Label135.Text = "總有功功率"
            Label50.Text = "總無功功率" : Label120.Text = "總無功功率"
            Label72.Text = "總視在功率" : Label110.Text = "總視在功率"
            Label25.Text = "平均功率因數" : Label93.Text = "平均功率因數"
            GroupBox4.Text = "同步"
        Else
            GroupBox2.Text = "Electrical Parameters"
            Label15.Text = "Phase" : Label194.Text = "Phase"
            Label4.Text = "Total kW" : Label135.Text = "Total kW"
            Label50.Text = "Total kvar" : Label120.Text = "Total kvar"
            Label72.Text = "Total kVA" : Label110.Text = "Total kVA"
            Label25.Text = "Average PF" : Label93.Text = "Average PF"
            GroupBox4.Text = "Sync"
        End If
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub
End Class
