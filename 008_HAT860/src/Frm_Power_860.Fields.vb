Imports NorleNix
Imports NorleNix.Common
''' <summary>
''' 电力监控1：S1/S2 电压、电流、功率及同步差值（实时数据 RealTimeData，按 HAT86x 的监控数据顺序）。
''' S2 电流在监控数据表中没有位置，显示 "---"。
''' </summary>
Partial Public Class Frm_Power_860
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-created components. Dispose releases it only when disposing is true and the
    ''' container exists.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each tick of this timer rebuilds every value label from RealTimeData, so the display is only
    ''' as fresh as the timer interval.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents label39 As System.Windows.Forms.Label
    Friend WithEvents label38 As System.Windows.Forms.Label
    Friend WithEvents label40 As System.Windows.Forms.Label
    Friend WithEvents label41 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Val5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents label37 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents label36 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents label35 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Txt3 As System.Windows.Forms.Label
    Friend WithEvents label32 As System.Windows.Forms.Label
    Friend WithEvents label33 As System.Windows.Forms.Label
    Friend WithEvents label34 As System.Windows.Forms.Label

    ''' <summary>
    ''' Builds the form's controls through InitializeComponent, so the label fields above are
    ''' assigned before any handler writes to them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Finally block makes the base Dispose run even if disposing the component container
    ''' throws.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>电压：超过10000显示一位小数，否则两位（与事件记录相同）</summary>
    Private Function Volt(ByVal v As UInt16) As String
        ' Both branches show v / 1000 and cut extra digits rather than rounding. 23456 gives
        ' Int(234.56) / 10 = "23.4", and 2345 gives Int(234.5) / 100 = "2.34". Exactly 10000 still
        ' takes the two-decimal path and shows "10.00", while 10001 shows "10.0".
        If v > 10000 Then Return Format(Int(v / 100) / 10, "0.0")
        Return Format(Int(v / 10) / 100, "0.00")
    End Function

    ''' <summary>高低两字组成的有符号功率，单位0.1</summary>
    Private Function Power(ByVal low As Integer) As String
        ' low is the index of the low word and low + 1 is the index of the high word, so each
        ' value uses two RealTimeData entries. A high word of 0 and a low word of 1234 give 1234 /
        ' 10 = "123.4". The combined value goes through Cint32 before it is scaled.
        Return Format(Cint32(RealTimeData(low + 1) * 65536.0 + RealTimeData(low)) / 10, "0.0")
    End Function

    ''' <summary>
    ''' Nothing is cached between ticks: each label is rebuilt from whatever RealTimeData holds at
    ''' that moment.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Every label written below must also appear in this array. Otherwise a communication
        ' fault leaves that label's last reading on screen instead of "---".
        Dim values() As Label = {label32, label33, label34, label35, label36, label37, label38, label39, label40, label41,
                                 Label64, Label66, Label67, Label54,
                                 Label27, Label29, Label30, Label48, Label59, Label61, Label63, Label65, Label71, Label73,
                                 Label164, Label167, Label169, Label171, Label173, Label175, Label177, Label179,
                                 Label147, Label149, Label151, Label153, Label155, Label158, Label160, Label162,
                                 Label102, Label103, Label104}
        ' These four labels are outside values and nothing below writes them. They show "---" on
        ' every tick, whether or not the link is up.
        For Each l In New Label() {Label57, Label55, Label49, Label47}
            l.Text = "---"
        Next
        ' All readings are blanked if either fault flag is set or if the configured controller
        ' name differs from the monitored one. Or evaluates all three operands.
        If ComData_Err Or Com_Err Or Not (ContrConfigName = ContrMonitorName) Then
            For Each l In values
                l.Text = "---"
            Next
            Exit Sub
        End If
        'S1 相电压、线电压、相位、频率
        label32.Text = Volt(RealTimeData(3))
        ' Indices 3-5 feed label32-34 and indices 0-2 feed label35-37, so the on-screen order
        ' differs from the order in RealTimeData.
        label33.Text = Volt(RealTimeData(4))
        label34.Text = Volt(RealTimeData(5))
        label35.Text = Volt(RealTimeData(0))
        label36.Text = Volt(RealTimeData(1))
        label37.Text = Volt(RealTimeData(2))
        ' Indices 6-8 are assigned to Text unscaled and are converted to text implicitly.
        label38.Text = RealTimeData(6)
        label39.Text = RealTimeData(7)
        label40.Text = RealTimeData(8)
        ' Frequency is held in hundredths, so 5000 shows as "50.00".
        label41.Text = Format(RealTimeData(9) / 100, "0.00")
        '电流
        Label64.Text = Format(RealTimeData(40) / 10, "0.0")
        ' Currents at indices 40-43 are in tenths, so 1234 shows as "123.4".
        Label66.Text = Format(RealTimeData(41) / 10, "0.0")
        Label67.Text = Format(RealTimeData(42) / 10, "0.0")
        Label54.Text = Format(RealTimeData(43) / 10, "0.0")
        'S2 相电压、线电压、相位、频率
        Label27.Text = Volt(RealTimeData(23))
        ' S2 uses the S1 layout shifted by 20: indices 20-29 mirror 0-9, including the swapped
        ' order of the two voltage triples.
        Label29.Text = Volt(RealTimeData(24))
        Label30.Text = Volt(RealTimeData(25))
        Label48.Text = Volt(RealTimeData(20))
        Label59.Text = Volt(RealTimeData(21))
        Label61.Text = Volt(RealTimeData(22))
        Label63.Text = RealTimeData(26)
        Label65.Text = RealTimeData(27)
        Label71.Text = RealTimeData(28)
        ' S2 frequency at index 29 is scaled the same way as the S1 frequency at index 9.
        Label73.Text = Format(RealTimeData(29) / 100, "0.00")
        '有功、无功、视在功率（A、B、C、总）
        Label164.Text = Power(48)
        ' Twelve two-word values occupy indices 48-71 and each call advances by two, so Power(70)
        ' reads entries 70 and 71. The labels take them in groups of four, in the A, B, C, total
        ' order.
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
        ' Each factor passes through Cint16 before it is divided by 100, so a Cint16 result of -85
        ' prints as "-0.85" and 98 prints as "0.98".
        Label158.Text = Format(Cint16(RealTimeData(73)) / 100, "0.00")
        Label160.Text = Format(Cint16(RealTimeData(74)) / 100, "0.00")
        Label162.Text = Format(Cint16(RealTimeData(75)) / 100, "0.00")
        '同步：电压差、频率差、相位差
        Label102.Text = RealTimeData(30)
        Label103.Text = Format(Cint16(RealTimeData(31)) / 100, "0.00")
        Label104.Text = Cint16(RealTimeData(32))
    End Sub

    ''' <summary>
    ''' Sets the static captions from Language. Any value other than the two Chinese variants falls
    ''' through to the English texts.
    ''' </summary>
    Private Sub Linguister()
        If Language = _Language.简体中文 Then
            GroupBox2.Text = "电参量显示"
            GroupBox6.Text = "负载"
            Label15.Text = "相序" : Label194.Text = "相序"
            Label4.Text = "总有功功率"
            Label50.Text = "总无功功率"
            Label72.Text = "总视在功率"
            Label25.Text = "平均功率因数"
            GroupBox4.Text = "同步"
        ElseIf Language = _Language.繁体中文 Then
            GroupBox2.Text = "電參量顯示"
            GroupBox6.Text = "負載"
            Label15.Text = "相序" : Label194.Text = "相序"
            Label4.Text = "總有功功率"
            Label50.Text = "總無功功率"
            Label72.Text = "總視在功率"
            Label25.Text = "平均功率因數"
            GroupBox4.Text = "同步"
        Else
            GroupBox2.Text = "Electrical Parameters"
            GroupBox6.Text = "Load"
            Label15.Text = "Phase" : Label194.Text = "Phase"
            Label4.Text = "Total kW"
            Label50.Text = "Total kvar"
            Label72.Text = "Total kVA"
            Label25.Text = "Average PF"
            GroupBox4.Text = "Sync"
        End If
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        CheckBox1.Focus()
    End Sub
End Class
