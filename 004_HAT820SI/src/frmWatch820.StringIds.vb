' Turns operator clicks into remote-control requests for the HAT820 watch form, and names a list
' of status items in UseStr. Six picture-box buttons each give the same pointer feedback and set
' one remote-control code, and two text buttons share code 25. None of the handlers sends anything
' itself: each sets the shared fields RemoteContorlFlag, ComCmd.RemoteControl and WorkNum, always
' to 8, in that order, and leaves them for other code.
Imports NorleNix.Common

Partial Public Class frmWatch820
    Inherits System.Windows.Forms.Form

#Region "开关量枚举"
    ''' <summary>
    ''' Members take implicit values that count up from 0, so each value is its position in the
    ''' list. For example, S1负载过流警告 is 41 and S2负载过流警告 is 42. Inserting, removing or reordering a
    ''' member shifts every value after it.
    ''' </summary>
    Private Enum UseStr
        主用 ' 0
        备用 ' 1
        警告报警
        一路电压正常
        一路合闸指示
        二路电压正常
        二路合闸指示
        市电
        交流油机
        直流油机
        油机1运行异常
        油机2运行异常
        开关转换失败
        开关量1严重故障输入
        开关量2严重故障输入
        开关量3严重故障输入
        一路电压不平衡
        一路电压异常
        二路电压不平衡
        二路电压异常
        油机1故障
        油机2故障
        油机1停机失败
        油机2停机失败
        开关量1告警输入
        开关量2告警输入
        开关量3告警输入
        可编程输入口1
        可编程输入口2
        可编程输入口3
        可编程输入口4
        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8
        可编程输入口9
        可编程输入口10
        可编程输入口11
        可编程输入口12
        开关脱扣
        故障报警
        S1负载过流警告
        S2负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流故障
        S2负载过流故障
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        S1开关脱扣报警
        S2开关脱扣报警
        同步失败故障
        MS1开关合闸状态
        MS2开关合闸状态
        可编程输出口1
        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6
        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        可编程输出口11
        可编程输出口12
        可编程输出口13
        LO输出
        NO输出
        手动
        自动
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组1开机
        发电机组1停机
        发电机组2开机
        发电机组2停机
        S2合闸
        S2分闸
        S2主用
        温度传感器开路警告
        旁路S1开关合闸状态
        旁路S2开关合闸状态
        旁路S1合闸控制输出
        旁路S2合闸控制输出
        分闸
        主旁路开关选择
        自投自复
        自投不自复
        S1PT断线
        S2PT断线
        QS1_QS2并联报警
        过载警报
        接地故障警告
        发电机组故障
        开关并联报警
        QTIE合闸失败
        QTIE分闸失败
        扩展输入模块1通信警告
        扩展输入模块2通信警告
        扩展输入模块3通信警告
        扩展输入模块4通信警告
        扩展输入模块5通信警告
        扩展输入模块6通信警告
        扩展输出模块1通信警告
        扩展输出模块2通信警告
        扩展输出模块3通信警告
        外部设备1投切失败警告
        外部设备2投切失败警告
        扩展输入模块1通信故障
        扩展输入模块2通信故障
        扩展输入模块3通信故障
        扩展输入模块4通信故障
        扩展输入模块5通信故障
        扩展输入模块6通信故障
        扩展输出模块1通信故障
        扩展输出模块2通信故障
        扩展输出模块3通信故障
        外部设备1投切失败故障
        外部设备2投切失败故障
        接地故障
        QS1接地过流故障
        QS2接地过流故障
        开关脱扣报警
        QTIE开关脱扣故障
        QS1开关脱扣故障
        QS2开关脱扣故障
        负载开关脱扣
        扩展输出模块4通信警告
        扩展输出模块4通信故障
        S1逆功率故障
        S2逆功率故障
        电压采样断线

    End Enum
#End Region

#Region "各按键操作事件"

    ''' <summary>
    ''' One handler serves PictureBox62 to 67, despite its name. It tells the boxes apart by
    ''' comparing the sender's Name. Each handled box has its own branch, so every one gets its
    ''' fixed resource image back after a mouse-up.
    ''' </summary>
    Private Sub PictureBox68_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox67.MouseUp, PictureBox66.MouseUp, PictureBox65.MouseUp, PictureBox64.MouseUp, PictureBox63.MouseUp, PictureBox62.MouseUp
        Dim pic As PictureBox = CType(sender, PictureBox)
        pic.Cursor = Cursors.Hand
        Dim sname As String = pic.Name
        If sname = PictureBox62.Name Then
            pic.Image = My.Resources._101
        ElseIf sname = PictureBox63.Name Then
            pic.Image = My.Resources._110
        ElseIf sname = PictureBox64.Name Then
            pic.Image = My.Resources._011
        ElseIf sname = PictureBox65.Name Then
            pic.Image = My.Resources._100
        ElseIf sname = PictureBox66.Name Then
            pic.Image = My.Resources._001
        ElseIf sname = PictureBox67.Name Then
            pic.Image = My.Resources._000
        End If
    End Sub

    ''' <summary>
    ''' Each picture-box click sets the flag to 1 and picks its own code: 62 picks 32, 63 picks 33,
    ''' 64 picks 34, 65 picks 35 and 66 picks 36.
    ''' </summary>
    Private Sub PictureBox62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox62.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 32
        WorkNum = 8
    End Sub

    Private Sub PictureBox63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox63.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 33
        WorkNum = 8
    End Sub

    Private Sub PictureBox64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox64.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 34
        WorkNum = 8
    End Sub

    Private Sub PictureBox65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox65.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 35
        WorkNum = 8
    End Sub

    Private Sub PictureBox66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox66.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 36
        WorkNum = 8
    End Sub

    ''' <summary>
    ''' PictureBox67 breaks the run and picks 31, the lowest code in the set, although it is the
    ''' last box.
    ''' </summary>
    Private Sub PictureBox67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox67.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 31
        WorkNum = 8
    End Sub

#End Region 

    ''' <summary>
    ''' BtnA and BtnB write the same code, 25. Only RemoteContorlFlag tells them apart: BtnA sets it
    ''' to 1 here.
    ''' </summary>
    Private Sub BtnA_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnA_13.Click
        RemoteContorlFlag = 1
        ComCmd.RemoteControl = 25
        WorkNum = 8

    End Sub

    Private Sub BtnB_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnB_13.Click
        ' Here the flag is set to 0 rather than 1. Swapping these two values would swap what the
        ' two buttons request.
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = 25
        WorkNum = 8

    End Sub

End Class
