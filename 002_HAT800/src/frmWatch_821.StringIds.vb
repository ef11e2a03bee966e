' Handles remote control and focus for a watch form, and lists its status and alarm names by
' number. Clicking Label88 sets a remote-control flag from the label's Tag and writes a command
' code and work number into shared NorleNix.Common state. The UseStr enum gives each status name a
' fixed integer from 0 to 96.
Imports System.Windows.Forms
Partial Public Class frmWatch_821
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    Private Sub Label88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label88.Click
        ' A Tag that converts to True gives flag 0, and False or Nothing gives 1, so the flag
        ' written is the inverse of the Tag.
        NorleNix.Common.RemoteContorlFlag = CShort(IIf(CBool(Label88.Tag), 0, 1))
        ' Only shared NorleNix.Common fields change here. This handler sends nothing itself.
        NorleNix.Common.ComCmd.RemoteControl = 7UI
        NorleNix.Common.WorkNum = 8
    End Sub

    Private Sub frmWatch_821_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' This runs when the form is shown and when it is hidden, so focus moves to CheckBox1
        ' either way.
        CheckBox1.Focus()
    End Sub

    ''' <summary>
    ''' Values run without gaps from 0 to 96, one per member, so each name maps to exactly one
    ''' number.
    ''' </summary>
    Private Enum UseStr
        主用 = 0
        备用 = 1
        警告报警 = 2
        一路电压正常 = 3
        一路合闸指示 = 4
        二路电压正常 = 5
        二路合闸指示 = 6
        市电 = 7
        交流油机 = 8
        直流油机 = 9
        油机1运行异常 = 10
        油机2运行异常 = 11
        开关转换失败 = 12
        开关量1严重故障输入 = 13
        开关量2严重故障输入 = 14
        开关量3严重故障输入 = 15
        一路电压不平衡 = 16
        一路电压异常 = 17
        二路电压不平衡 = 18
        二路电压异常 = 19
        油机1故障 = 20
        油机2故障 = 21
        油机1停机失败 = 22
        油机2停机失败 = 23
        开关量1告警输入 = 24
        开关量2告警输入 = 25
        开关量3告警输入 = 26
        可编程输入口1 = 27
        可编程输入口2 = 28
        可编程输入口3 = 29
        可编程输出口1 = 30
        开关脱扣 = 31
        故障报警 = 32
        S1负载过流警告 = 33
        S2负载过流警告 = 34
        强制分断警告报警 = 35
        电池欠压警告 = 36
        电池过压警告 = 37
        同步失败警告 = 38
        S1合闸失败 = 39
        S1分闸失败 = 40
        S2合闸失败 = 41
        S2分闸失败 = 42
        S1负载过流跳闸 = 43
        S2负载过流跳闸 = 44
        强制分断故障 = 45
        S1发电机组故障 = 46
        S2发电机组故障 = 47
        开关脱扣报警 = 48
        同步失败故障 = 49
        可编程输入口4 = 50
        QS1开关合闸状态 = 51
        QS2开关合闸状态 = 52
        可编程输出口2 = 53
        可编程输出口3 = 54
        可编程输出口4 = 55
        可编程输出口5 = 56
        可编程输出口6 = 57
        QS1合闸控制输出 = 58
        QS2合闸控制输出 = 59
        手动 = 60
        自动 = 61
        S1合闸 = 62
        S1分闸 = 63
        S1主用 = 64
        报警复位 = 65
        发电机组开机 = 66
        发电机组停机 = 67
        S2合闸 = 68
        S2分闸 = 69
        S2主用 = 70
        可编程输出口7 = 71
        可编程输出口8 = 72
        可编程输出口9 = 73
        可编程输出口10 = 74
        可编程输出口11 = 75
        可编程输出口12 = 76
        可编程输入口5 = 77
        可编程输入口6 = 78
        可编程输入口7 = 79
        可编程输入口8 = 80
        QTIE开关合闸状态 = 81
        QTIE合闸控制输出 = 82
        L供电输出口 = 83
        N供电输出口 = 84
        QTIE合闸失败 = 85
        QTIE分闸失败 = 86
        自投自复 = 87
        自投不自复 = 88
        QTIE开关脱扣故障 = 89
        QS1开关脱扣故障 = 90
        QS2开关脱扣故障 = 91
        QS1接地过流故障 = 92
        QS2接地过流故障 = 93
        开关并联报警 = 94
        S1弧光保护跳闸 = 95
        S2弧光保护跳闸 = 96
    End Enum
End Class
