' Holds a numbered list of string identifiers and the form's handlers for the third stop button,
' the ComboBox1 selector and form visibility. The two command handlers queue a remote-control
' request the same way: they set RemoteContorlFlag, put a command code into ComCmd.RemoteControl
' and set WorkNum to 8. They do no communication themselves. For some ModConfig(7) values, the
' stop handler defers to S1Stop_Click instead.
Imports NorleNix.Edit.PaintChart
Imports NorleNix.Common.ComClass
Imports NorleNix.Common.ComCheck
Imports NorleNix.Common

Partial Public Class frmWatch_833
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first member has an explicit value, and each later one is one more than the one
    ''' before, so 备用 is 1 and 警告报警 is 2. Inserting or removing a member shifts every value after
    ''' it, which changes any id stored or compared by number.
    ''' </summary>
    Private Enum UseStr
        主用 = 0
        备用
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
        可编程输出口1
        开关脱扣
        故障报警
        S1负载过流警告
        S2负载过流警告
        S3负载过流警告
        强制分断警告报警
        电池欠压警告
        电池过压警告
        同步失败警告

        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障

        可编程输入口4
        QS1开关合闸状态
        QS2开关合闸状态

        可编程输出口2
        可编程输出口3
        可编程输出口4
        可编程输出口5
        可编程输出口6

        QS1合闸控制输出
        QS2合闸控制输出

        手动
        自动
        S1合闸
        S1分闸
        S1主用
        报警复位
        发电机组开机
        发电机组停机
        S2合闸
        S2分闸
        S2主用

        可编程输出口7
        可编程输出口8
        可编程输出口9
        可编程输出口10
        可编程输出口11
        可编程输出口12

        可编程输入口5
        可编程输入口6
        可编程输入口7
        可编程输入口8

        QTIE开关合闸状态
        QTIE合闸控制输出
        QS3开关合闸状态
        QS3合闸控制输出
        L供电输出口
        N供电输出口

        自投自复
        自投不自复
        S12合闸失败
        S12分闸失败
        S3合闸失败
        S3分闸失败
        S3负载过流跳闸
        S3发电机组故障
        S3主用
        S1发电机组开机
        S1发电机组停机
        S2发电机组开机
        S2发电机组停机
        S3发电机组开机
        S3发电机组停机

        开关1脱扣报警
        开关2脱扣报警
        开关3脱扣报警
        QS1QS2并联报警
        QS1QS3并联报警
        QS2QS3并联报警

    End Enum

    Private Sub S3Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S3Stop.Click
        ' Values 0, 1 and 6 reuse the S1 stop path. Every other value, including any outside those
        ' known here, sends command 26.
        If ModConfig(7) = 0 Or ModConfig(7) = 1 Or ModConfig(7) = 6 Then
            S1Stop_Click(sender, e)
        Else
            ' Flag 1 here differs from the -1 that the combo handler sets.
            RemoteContorlFlag = 1
            ComCmd.RemoteControl = 26
            WorkNum = 8
        End If
    End Sub



    Private Sub FlowLayoutPanel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint


    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
        debugPrint("ComboBox1_SelectionChangeCommitted   " & CStr(ComboBox1.SelectedIndex), False)
        ' SelectionChangeCommitted is raised only for changes made by the user, so index changes
        ' made by code do not send a command.
        RemoteContorlFlag = -1
        ' SelectedIndex is zero-based, so choosing the third entry sends 2 along with command
        ' 1099.
        RemoteContorlValue = CShort(ComboBox1.SelectedIndex)
        ComCmd.RemoteControl = 1099
        WorkNum = 8
    End Sub

    Private Sub ComboBox1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ComboBox1.MouseEnter
        ' Tag holds True only while the pointer is over the combo box, and MouseLeave sets it back
        ' to False.
        ComboBox1.Tag = True
    End Sub

    Private Sub ComboBox1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBox1.MouseLeave
        ComboBox1.Tag = False
    End Sub

    Private Sub frmWatch_833_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' VisibleChanged fires on both showing and hiding, so focus moves to CheckBox1 in either
        ' case.
        CheckBox1.Focus()
    End Sub

End Class
