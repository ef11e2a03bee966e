Imports NorleNix
Imports NorleNix.Common
Imports NorleNix.SharedFun

''' <summary>
''' 电力监控1：S1/S2/S3 电压、相位、频率，负载电流、功率、功率因数，S1_S2 同步差（实时数据 Monitor 0-75）
''' </summary>
Partial Public Class Frm_Power_835
    ''' <summary>
    ''' Container for designer-created components. Dispose releases it only when disposing is True
    ''' and the container exists.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each tick of this timer runs Timer1_Tick. Load also calls that handler once directly, and no
    ''' other path on this form updates the displayed values.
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
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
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
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label

    ''' <summary>
    ''' Builds the designer controls. Linguister later overwrites some of their captions during
    ''' Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Try/Finally makes sure the base form still releases its own resources even if disposing
    ''' the component container throws.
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

    ''' <summary>
    ''' Reverses the RMonitorConfig setting made in Load.
    ''' </summary>
    Private Sub Frm_Power_835_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Frm_Power_835_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared ComCmd flags are set before the first tick runs. The direct Timer1_Tick call
        ' fills the labels at once instead of waiting one timer interval, and Linguister runs last
        ' to apply captions for the current Language.
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        Timer1_Tick(sender, e)
        Linguister()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' show is False when either error flag is set or ContrMonitorName differs from
        ' ContrConfigName. In that case each value label is hidden and its text is left untouched,
        ' so no figure from a failed or mismatched link stays on screen.
        Dim show As Boolean = Not (ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName)
        ' The 53 labels hidden here are exactly the 53 written below. A new value label must be
        ' added to both lists, or it stays visible with its last text during a communication
        ' error.
        label32.Visible = show
        label33.Visible = show
        label34.Visible = show
        label35.Visible = show
        label36.Visible = show
        label37.Visible = show
        label38.Visible = show
        label39.Visible = show
        label40.Visible = show
        label41.Visible = show
        Label27.Visible = show
        Label29.Visible = show
        Label30.Visible = show
        Label48.Visible = show
        Label59.Visible = show
        Label61.Visible = show
        Label63.Visible = show
        Label65.Visible = show
        Label71.Visible = show
        Label73.Visible = show
        Label60.Visible = show
        Label85.Visible = show
        Label49.Visible = show
        Label46.Visible = show
        Label55.Visible = show
        Label57.Visible = show
        Label43.Visible = show
        Label31.Visible = show
        Label45.Visible = show
        Label47.Visible = show
        Label64.Visible = show
        Label66.Visible = show
        Label67.Visible = show
        Label54.Visible = show
        Label164.Visible = show
        Label167.Visible = show
        Label169.Visible = show
        Label171.Visible = show
        Label173.Visible = show
        Label175.Visible = show
        Label177.Visible = show
        Label179.Visible = show
        Label147.Visible = show
        Label149.Visible = show
        Label151.Visible = show
        Label153.Visible = show
        Label155.Visible = show
        Label158.Visible = show
        Label160.Visible = show
        Label162.Visible = show
        Label102.Visible = show
        Label103.Visible = show
        Label104.Visible = show
        If show Then
            'S1
            label32.Text = RealTimeData(3)
            label33.Text = RealTimeData(4)
            label34.Text = RealTimeData(5)
            label35.Text = RealTimeData(0)
            label36.Text = RealTimeData(1)
            label37.Text = RealTimeData(2)
            label38.Text = GetValuePh(RealTimeData(6))
            label39.Text = GetValuePh(RealTimeData(7))
            label40.Text = GetValuePh(RealTimeData(8))
            label41.Text = Format(RealTimeData(9) / 100, "0.00")
            'S2
            Label27.Text = RealTimeData(23)
            Label29.Text = RealTimeData(24)
            Label30.Text = RealTimeData(25)
            Label48.Text = RealTimeData(20)
            Label59.Text = RealTimeData(21)
            Label61.Text = RealTimeData(22)
            Label63.Text = GetValuePh(RealTimeData(26))
            Label65.Text = GetValuePh(RealTimeData(27))
            Label71.Text = GetValuePh(RealTimeData(28))
            Label73.Text = Format(RealTimeData(29) / 100, "0.00")
            'S3
            Label60.Text = RealTimeData(13)
            Label85.Text = RealTimeData(14)
            Label49.Text = RealTimeData(15)
            Label46.Text = RealTimeData(10)
            Label55.Text = RealTimeData(11)
            Label57.Text = RealTimeData(12)
            Label43.Text = GetValuePh(RealTimeData(16))
            Label31.Text = GetValuePh(RealTimeData(17))
            Label45.Text = GetValuePh(RealTimeData(18))
            Label47.Text = Format(RealTimeData(19) / 100, "0.00")
            '负载：电流 0.1A，功率 0.1kW/kvar/kVA（低字在前），功率因数 0.01
            Label64.Text = Format(RealTimeData(40) / 10, "0.0")
            Label66.Text = Format(RealTimeData(41) / 10, "0.0")
            Label67.Text = Format(RealTimeData(42) / 10, "0.0")
            Label54.Text = Format(RealTimeData(43) / 10, "0.0")
            ' Each value combines two words, with the higher index as the high word. For example,
            ' RealTimeData(49)=1 and (48)=500 give 1*65536+500=66036, the number handed to Cint32
            ' before the division by 10. Multiplying by 65536.0 makes the sum a Double, so the
            ' high word cannot overflow an integer type before Cint32 receives it.
            Label164.Text = Format(Cint32(RealTimeData(49) * 65536.0 + RealTimeData(48)) / 10, "0.0")
            Label167.Text = Format(Cint32(RealTimeData(51) * 65536.0 + RealTimeData(50)) / 10, "0.0")
            Label169.Text = Format(Cint32(RealTimeData(53) * 65536.0 + RealTimeData(52)) / 10, "0.0")
            Label171.Text = Format(Cint32(RealTimeData(55) * 65536.0 + RealTimeData(54)) / 10, "0.0")
            Label173.Text = Format(Cint32(RealTimeData(57) * 65536.0 + RealTimeData(56)) / 10, "0.0")
            Label175.Text = Format(Cint32(RealTimeData(59) * 65536.0 + RealTimeData(58)) / 10, "0.0")
            Label177.Text = Format(Cint32(RealTimeData(61) * 65536.0 + RealTimeData(60)) / 10, "0.0")
            Label179.Text = Format(Cint32(RealTimeData(63) * 65536.0 + RealTimeData(62)) / 10, "0.0")
            ' The pairs run contiguously from (49, 48) up to (71, 70), each label taking the next
            ' pair. Inserting a label means shifting every later index by two.
            Label147.Text = Format(Cint32(RealTimeData(65) * 65536.0 + RealTimeData(64)) / 10, "0.0")
            Label149.Text = Format(Cint32(RealTimeData(67) * 65536.0 + RealTimeData(66)) / 10, "0.0")
            Label151.Text = Format(Cint32(RealTimeData(69) * 65536.0 + RealTimeData(68)) / 10, "0.0")
            Label153.Text = Format(Cint32(RealTimeData(71) * 65536.0 + RealTimeData(70)) / 10, "0.0")
            ' Indexes 72-75 go through Cint16 and are then divided by 100. A result of 95 shows as
            ' "0.95" and 100 as "1.00".
            Label155.Text = Format(Cint16(RealTimeData(72)) / 100, "0.00")
            Label158.Text = Format(Cint16(RealTimeData(73)) / 100, "0.00")
            Label160.Text = Format(Cint16(RealTimeData(74)) / 100, "0.00")
            Label162.Text = Format(Cint16(RealTimeData(75)) / 100, "0.00")
            '同步：S1_S2 电压差、频率差（0.01Hz）、相位差（0.1°）
            Label102.Text = Cint16(RealTimeData(30))
            Label103.Text = Format(Cint16(RealTimeData(31)) / 100, "0.00")
            Label104.Text = GetValuePh(RealTimeData(32))
        End If
    End Sub

    '将相位数值转换成字符串
    Private Function GetValuePh(ByVal value As UInt16) As String
        ' The reserved codes are compared against the raw unsigned value before any scaling. They
        ' produce fixed marker strings instead of an angle.
        If value = &H7FFF Then
            Return "++++°"
        ElseIf value = &H7FFE Then
            Return "####°"
        Else
            ' Any other value passes through Cint16 and is divided by 10 with format "0.#". So
            ' 1234 gives "123.4°", and 1200 gives "120°" because a zero tenth is dropped.
            Return Format(Cint16(value) / 10, "0.#") & "°"
        End If
    End Function

    ''' <summary>
    ''' Sets captions for only two group boxes and seven labels. Every other caption keeps its
    ''' designer text in every language. The same phase-order caption is written to Label15,
    ''' Label194 and Label96.
    ''' </summary>
    Private Sub Linguister()
        Select Case Language
            Case _Language.简体中文
                GroupBox2.Text = "电参量显示"
                GroupBox6.Text = "负载"
                Label15.Text = "相序" : Label194.Text = "相序" : Label96.Text = "相序"
                Label4.Text = "总有功功率" : Label50.Text = "总无功功率" : Label72.Text = "总视在功率" : Label25.Text = "平均功率因数"
            Case _Language.繁体中文
                GroupBox2.Text = "電參量顯示"
                GroupBox6.Text = "負載"
                Label15.Text = "相序" : Label194.Text = "相序" : Label96.Text = "相序"
                Label4.Text = "總有功功率" : Label50.Text = "總無功功率" : Label72.Text = "總視在功率" : Label25.Text = "平均功率因數"
            ' Any Language value other than the two Chinese ones takes the English branch.
            Case Else
                GroupBox2.Text = "Electricity quantity"
                GroupBox6.Text = "Load"
                Label15.Text = "Phase" : Label194.Text = "Phase" : Label96.Text = "Phase"
                Label4.Text = "Total kW" : Label50.Text = "Total kvar" : Label72.Text = "Total kVA" : Label25.Text = "Average PF"
        End Select
    End Sub
End Class
