' Declares a private enumeration, visible only within frmWatch_832's partial class parts, whose
' members take implicit Integer values from 0 in declaration order.
Partial Public Class frmWatch_832
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No member sets a value and blank lines do not affect numbering: 主用 is 0 and 备用 is 1, so
    ''' inserting or reordering members shifts every later value.
    ''' </summary>
    Private Enum UseStr
        主用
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
        ''' <summary>
        ''' The three groups above hold 16, 8 and 9 members, so S1负载过流警告 is 33.
        ''' </summary>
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
        QS12开关合闸状态
        QS12合闸控制输出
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
        ''' <summary>
        ''' Members added after this last entry leave all existing values unchanged.
        ''' </summary>
        S3发电机组停机
    End Enum
End Class
