' Shows the module's clock, its accumulated supply and energised times and its closing counts, all
' read from the shared RealTimeData array, and lets the user write new values back. Load sets the
' ComCmd flags, fills the labels in the chosen language and starts Timer1, whose every tick calls
' DisplayData again. Each write handler first calls ShowPassWordInPutAdjust. It then acts only
' while ComCmd.WriteJZData is zero: it fills JZDataBuf, sets JZFFFFEnable and stores Addr_Monitor
' plus an offset in WriteJZData. A nonzero WriteJZData is treated as a write still pending, so
' further clicks do nothing until it returns to zero. Each offset is the RealTimeData index at
' which DisplayData reads the same field, so a written value shows up at the place it was entered.
Option Strict Off
Option Explicit On

Imports NorleNix.Common

Partial Public Class Frm_DateTime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears both flags that Load touched, so RMonitorConfig stays True only while this form is
    ''' open.
    ''' </summary>
    Private Sub Frm_DateTime_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        ComCmd.OnCommunicationSet = False
    End Sub

    ''' <summary>
    ''' Timer1 is enabled first, but DisplayData is also called directly so the values are filled
    ''' before the first tick rather than one interval later.
    ''' </summary>
    Private Sub Frm_DateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        DisplayData()
        ' Both pickers start at the PC's current time, so a plain Set click writes the present
        ' date and time unless the user edits them.
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now

        ' Only the three listed languages relabel the controls; for any other value the designer
        ' text stays as it is.
        If Language = _Language.简体中文 Then 'CN  
            Groupbox11.Text = "日期/时间 "
            Groupbox12.Text = "设置模块日期/时间"
            LblC_11.Text = "日期 "
            LblC_12.Text = "时间"
            TimeSet_Command.Text = "设置"
            PCTime_Command.Text = "与电脑时间同步"
            Groupbox13.Text = "当前模块"
            LblC_13.Text = "模块日期(yyyy-mm-dd)"
            LblC_14.Text = "模块时间(hh:mm:ss)"
            GroupBox5.Text = "累计 "
            Label1.Text = "LOAD1当前连续受电时间"
            Label5.Text = "LOAD2当前连续受电时间"
            Label9.Text = "LOAD3当前连续受电时间"
            Label_1.Text = "LOAD1上次连续受电时间"
            Label_2.Text = "LOAD2上次连续受电时间"
            Label_3.Text = "LOAD3上次连续受电时间"
            Label_4.Text = "LOAD1累计连续受电时间"
            Label_5.Text = "LOAD2累计连续受电时间"
            Label_6.Text = "LOAD3累计连续受电时间"
            Label_7.Text = "S1累计供电时间"
            Label_8.Text = "S2累计供电时间"
            Label_9.Text = "S3累计供电时间"
            Label_10.Text = "S1累计合闸次数"
            Label_11.Text = "S2累计合闸次数"
            Label_12.Text = "S3累计合闸次数"
            Label_13.Text = "QTIE1累计合闸次数"
            Label_14.Text = "QTIE2累计合闸次数"
            Label_15.Text = "累计自动转换运行时间"

            Label3.Text = "小时"
            Label7.Text = "小时"
            Label11.Text = "小时"
            Label_H1.Text = "小时"
            Label_H2.Text = "小时"
            Label_H3.Text = "小时"
            Label_H4.Text = "小时"
            Label_H5.Text = "小时"
            Label_H6.Text = "小时"
            Label_H7.Text = "小时"
            Label_H8.Text = "小时"
            Label_H9.Text = "小时"
            Label_H10.Text = "小时"

            Label4.Text = "分钟"
            Label8.Text = "分钟"
            Label12.Text = "分钟"
            Label_M1.Text = "分钟"
            Label_M2.Text = "分钟"
            Label_M3.Text = "分钟"
            Label_M4.Text = "分钟"
            Label_M5.Text = "分钟"
            Label_M6.Text = "分钟"
            Label_M7.Text = "分钟"
            Label_M8.Text = "分钟"
            Label_M9.Text = "分钟"
            Label_M10.Text = "分钟"

            Button1.Text = "设置"
            Button2.Text = "设置"
            Button_1.Text = "设置"
            Button_2.Text = "设置"
            Button_3.Text = "设置"
            Button_4.Text = "设置"
            Button_5.Text = "设置"
            Button_6.Text = "设置"
            Button_7.Text = "设置"
            Button_8.Text = "设置"
            Button_9.Text = "设置"
            Button_10.Text = "设置"
            Button_11.Text = "设置"
            Button_12.Text = "设置"
            Button_13.Text = "设置"
            Button_14.Text = "设置"
            Button_15.Text = "设置"

        ElseIf Language = _Language.繁体中文 Then 'TW  
            Groupbox11.Text = "日期/時間 "
            Groupbox12.Text = "設置模塊日期/時間"
            LblC_11.Text = "日期 "
            LblC_12.Text = "時間"
            TimeSet_Command.Text = "設置"
            PCTime_Command.Text = "與電腦時間同步"
            Groupbox13.Text = "當前模塊"
            LblC_13.Text = "模塊日期(yyyy-mm-dd)"
            LblC_14.Text = "模塊時間(hh:mm:ss)"
            GroupBox5.Text = "累計 "
            Label1.Text = "LOAD1當前連續受電時間"
            Label5.Text = "LOAD2當前連續受電時間"
            Label9.Text = "LOAD3當前連續受電時間"
            Label_1.Text = "LOAD1上次連續受電時間"
            Label_2.Text = "LOAD2上次連續受電時間"
            Label_3.Text = "LOAD3上次連續受電時間"
            Label_4.Text = "LOAD1累計連續受電時間"
            Label_5.Text = "LOAD2累計連續受電時間"
            Label_6.Text = "LOAD3累計連續受電時間"
            Label_7.Text = "S1累計供電時間"
            Label_8.Text = "S2累計供電時間"
            Label_9.Text = "S3累計供電時間"
            Label_10.Text = "S1累計合閘次數"
            Label_11.Text = "S2累計合閘次數"
            Label_12.Text = "S3累計合閘次數"
            Label_13.Text = "QTIE1累計合閘次數"
            Label_14.Text = "QTIE2累計合閘次數"
            Label_15.Text = "累計自動轉換運行時間"

            Label3.Text = "小時"
            Label7.Text = "小時"
            Label11.Text = "小時"
            Label_H1.Text = "小時"
            Label_H2.Text = "小時"
            Label_H3.Text = "小時"
            Label_H4.Text = "小時"
            Label_H5.Text = "小時"
            Label_H6.Text = "小時"
            Label_H7.Text = "小時"
            Label_H8.Text = "小時"
            Label_H9.Text = "小時"
            Label_H10.Text = "小時"

            Label4.Text = "分鐘"
            Label8.Text = "分鐘"
            Label12.Text = "分鐘"
            Label_M1.Text = "分鐘"
            Label_M2.Text = "分鐘"
            Label_M3.Text = "分鐘"
            Label_M4.Text = "分鐘"
            Label_M5.Text = "分鐘"
            Label_M6.Text = "分鐘"
            Label_M7.Text = "分鐘"
            Label_M8.Text = "分鐘"
            Label_M9.Text = "分鐘"
            Label_M10.Text = "分鐘"

            Button1.Text = "設置"
            Button2.Text = "設置"
            Button_1.Text = "設置"
            Button_2.Text = "設置"
            Button_3.Text = "設置"
            Button_4.Text = "設置"
            Button_5.Text = "設置"
            Button_6.Text = "設置"
            Button_7.Text = "設置"
            Button_8.Text = "設置"
            Button_9.Text = "設置"
            Button_10.Text = "設置"
            Button_11.Text = "設置"
            Button_12.Text = "設置"
            Button_13.Text = "設置"
            Button_14.Text = "設置"
            Button_15.Text = "設置"

        ElseIf Language = _Language.英文 Then    'English
            Groupbox11.Text = "Date/Time "
            Groupbox12.Text = "Set Value"
            LblC_11.Text = "Date "
            LblC_12.Text = "Time"
            TimeSet_Command.Text = "Set"
            PCTime_Command.Text = "Use PC Time"
            Groupbox13.Text = "Current Module"
            LblC_13.Text = "Module Date"
            LblC_14.Text = "Module Time"
            GroupBox5.Text = "Total "
            Label1.Text = "LOAD1 Current Electrical"
            Label5.Text = "LOAD2 Current Electrical"
            Label9.Text = "LOAD3 Current Electrical"
            Label_1.Text = "LastCont. Electrical LOAD1"
            Label_2.Text = "LastCont. Electrical LOAD2"
            Label_3.Text = "LastCont. Electrical LOAD3"
            Label_4.Text = "LOAD1 Total ElectricalTime"
            Label_5.Text = "LOAD2 Total ElectricalTime"
            Label_6.Text = "LOAD3 Total ElectricalTime"
            Label_7.Text = "S1 Total Supply Time"
            Label_8.Text = "S2 Total Supply Time"
            Label_9.Text = "S3 Total Supply Time"
            Label_10.Text = "S1 Total Close Num"
            Label_11.Text = "S2 Total Close Num"
            Label_12.Text = "S3 Total Close Num"
            Label_13.Text = "QTIE1 Total Close Num"
            Label_14.Text = "QTIE2 Total Close Num"
            Label_15.Text = "Total Auto Run Time"

            Label3.Text = "h"
            Label7.Text = "h"
            Label11.Text = "h"
            Label_H1.Text = "h"
            Label_H2.Text = "h"
            Label_H3.Text = "h"
            Label_H4.Text = "h"
            Label_H5.Text = "h"
            Label_H6.Text = "h"
            Label_H7.Text = "h"
            Label_H8.Text = "h"
            Label_H9.Text = "h"
            Label_H10.Text = "h"

            Label4.Text = "min"
            Label8.Text = "min"
            Label12.Text = "min"
            Label_M1.Text = "min"
            Label_M2.Text = "min"
            Label_M3.Text = "min"
            Label_M4.Text = "min"
            Label_M5.Text = "min"
            Label_M6.Text = "min"
            Label_M7.Text = "min"
            Label_M8.Text = "min"
            Label_M9.Text = "min"
            Label_M10.Text = "min"

            Button1.Text = "Set"
            Button2.Text = "Set"
            Button_1.Text = "Set"
            Button_2.Text = "Set"
            Button_3.Text = "Set"
            Button_4.Text = "Set"
            Button_5.Text = "Set"
            Button_6.Text = "Set"
            Button_7.Text = "Set"
            Button_8.Text = "Set"
            Button_9.Text = "Set"
            Button_10.Text = "Set"
            Button_11.Text = "Set"
            Button_12.Text = "Set"
            Button_13.Text = "Set"
            Button_14.Text = "Set"
            Button_15.Text = "Set"

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds every displayed value from RealTimeData on each call and enables or disables the
    ''' write buttons to match, so the form needs no other refresh path.
    ''' </summary>
    Private Sub DisplayData()

        ' A data error, a port error, or a monitored controller whose name differs from the
        ' configured one all count as having no valid data.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then

            ' Disables the two time buttons and Button_1 to Button_15, and replaces every value
            ' with placeholders so stale numbers are not shown as current.
            TimeSet_Command.Enabled = False
            PCTime_Command.Enabled = False
            LblV_11.Text = "XXXX - XX - XX"
            LblV_12.Text = "XX:XX:XX"
            Button_1.Enabled = False
            Button_2.Enabled = False
            Button_3.Enabled = False
            Button_4.Enabled = False
            Button_5.Enabled = False
            Button_6.Enabled = False
            Button_7.Enabled = False
            Button_8.Enabled = False
            Button_9.Enabled = False
            Button_10.Enabled = False
            Button_11.Enabled = False
            Button_12.Enabled = False
            Button_13.Enabled = False
            Button_14.Enabled = False
            Button_15.Enabled = False
            Label2.Text = "---"
            Label6.Text = "---"
            Label10.Text = "---"
            V_1.Text = "---"
            V_2.Text = "---"
            V_3.Text = "---"
            V_4.Text = "---"
            V_5.Text = "---"
            V_6.Text = "---"
            V_7.Text = "---"
            V_8.Text = "---"
            V_9.Text = "---"
            V_10.Text = "---"
            V_11.Text = "---"
            V_12.Text = "---"
            V_13.Text = "---"
            V_14.Text = "---"
            V_15.Text = "---"
            V_15.Text = "---"
        Else

            TimeSet_Command.Enabled = True
            PCTime_Command.Enabled = True
            Button_1.Enabled = True
            Button_2.Enabled = True
            Button_3.Enabled = True
            Button_4.Enabled = True
            Button_5.Enabled = True
            Button_6.Enabled = True
            Button_7.Enabled = True
            Button_8.Enabled = True
            Button_9.Enabled = True
            Button_10.Enabled = True
            Button_11.Enabled = True
            Button_12.Enabled = True
            Button_13.Enabled = True
            Button_14.Enabled = True
            Button_15.Enabled = True
            ' The module keeps the year as two digits, so "20" is prefixed. Format with "00" pads
            ' each part, so 7 becomes "07". Index 103 is skipped here, and the time-set handlers
            ' write 65535 into that slot.
            LblV_11.Text = "20" & Format(RealTimeData(100), "00") & "-" & Format(RealTimeData(101), "00") & "-" & Format(RealTimeData(102), "00")
            ' Hours, minutes and seconds come from indices 104 to 106, each zero-padded to two
            ' digits.
            LblV_12.Text = Format(RealTimeData(104), "00") & ":" & Format(RealTimeData(105), "00") & ":" & Format(RealTimeData(106), "00")
            ' Hours are not padded and can run past two digits, while minutes and seconds are. For
            ' example, 5, 7 and 9 give "5:07:09".
            Label2.Text = RealTimeData(111) & ":" & Format(RealTimeData(112), "00") & ":" & Format(RealTimeData(113), "00")
            Label6.Text = RealTimeData(114) & ":" & Format(RealTimeData(115), "00") & ":" & Format(RealTimeData(116), "00")
            Label10.Text = RealTimeData(117) & ":" & Format(RealTimeData(118), "00") & ":" & Format(RealTimeData(119), "00")
            V_1.Text = RealTimeData(120) & ":" & Format(RealTimeData(121), "00") & ":" & Format(RealTimeData(122), "00")
            V_2.Text = RealTimeData(123) & ":" & Format(RealTimeData(124), "00") & ":" & Format(RealTimeData(125), "00")
            V_3.Text = RealTimeData(126) & ":" & Format(RealTimeData(127), "00") & ":" & Format(RealTimeData(128), "00")
            ' Hours are held as two 16-bit words, with the high word at 130 and the low word at
            ' 129. For example, 1 and 4464 give 1*65536+4464 = 70000, shown as "70000:05:00" for
            ' minutes 5 and seconds 0. Multiplying by 65536.0 makes the sum a Double, so it cannot
            ' overflow a 16-bit or 32-bit integer.
            V_4.Text = (RealTimeData(130) * 65536.0 + RealTimeData(129)) & ":" & Format(RealTimeData(131), "00") & ":" & Format(RealTimeData(132), "00")
            V_5.Text = (RealTimeData(134) * 65536.0 + RealTimeData(133)) & ":" & Format(RealTimeData(135), "00") & ":" & Format(RealTimeData(136), "00")
            V_6.Text = (RealTimeData(138) * 65536.0 + RealTimeData(137)) & ":" & Format(RealTimeData(139), "00") & ":" & Format(RealTimeData(140), "00")
            V_7.Text = (RealTimeData(142) * 65536.0 + RealTimeData(141)) & ":" & Format(RealTimeData(143), "00") & ":" & Format(RealTimeData(144), "00")
            V_8.Text = (RealTimeData(146) * 65536.0 + RealTimeData(145)) & ":" & Format(RealTimeData(147), "00") & ":" & Format(RealTimeData(148), "00")
            V_9.Text = (RealTimeData(150) * 65536.0 + RealTimeData(149)) & ":" & Format(RealTimeData(151), "00") & ":" & Format(RealTimeData(152), "00")
            ' V_10 to V_14 are plain counts built from the same two-word layout, with no minutes
            ' or seconds. The Double is assigned to Text directly, which works because Option
            ' Strict is Off.
            V_10.Text = (RealTimeData(154) * 65536.0 + RealTimeData(153))
            V_11.Text = (RealTimeData(156) * 65536.0 + RealTimeData(155))
            V_12.Text = (RealTimeData(158) * 65536.0 + RealTimeData(157))
            V_13.Text = (RealTimeData(160) * 65536.0 + RealTimeData(159))
            V_14.Text = (RealTimeData(162) * 65536.0 + RealTimeData(161))
            ' V_15 uses the two-word hour layout at 163 and 164, with minutes and seconds at 165
            ' and 166.
            V_15.Text = (RealTimeData(164) * 65536.0 + RealTimeData(163)) & ":" & Format(RealTimeData(165), "00") & ":" & Format(RealTimeData(166), "00")
        End If
    End Sub

    ''' <summary>
    ''' The refresh rate is whatever interval Timer1 is given. Each tick redraws from RealTimeData,
    ''' so values written elsewhere into that array appear here within one interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DisplayData()
    End Sub

    ''' <summary>
    ''' Sends the date and time chosen in the two pickers as seven words at offset 100, the same
    ''' layout DisplayData reads from indices 100 to 106.
    ''' </summary>
    Private Sub TimeSet_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeSet_Command.Click
        ShowPassWordInPutAdjust()
        ' The empty branch is intended: while a previous write is still pending, the click does
        ' nothing.
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(6)
            ' Substring(2) drops the first two characters of the year text, so a four-digit year
            ' becomes its last two digits. This matches the two-digit year that DisplayData shows
            ' with a "20" prefix.
            JZDataBuf(0) = Val(DateTimePicker1.Value.Year.ToString.Substring(2))
            JZDataBuf(1) = DateTimePicker1.Value.Month
            JZDataBuf(2) = DateTimePicker1.Value.Day
            ' The fourth word, at index 103 on the module, is filled with 65535 rather than a real
            ' value. JZFFFFEnable is set True in this handler as well.
            JZDataBuf(3) = 65535
            JZDataBuf(4) = DateTimePicker2.Value.Hour
            JZDataBuf(5) = DateTimePicker2.Value.Minute
            JZDataBuf(6) = DateTimePicker2.Value.Second
            JZFFFFEnable = True
            ' Setting this nonzero value is the last step, after the buffer and flag are ready. It
            ' both requests the write and blocks further writes from this form.
            ComCmd.WriteJZData = 0 + Addr_Monitor + 100
        End If
    End Sub

    ''' <summary>
    ''' Same write as TimeSet_Command_Click, but the values come from the PC clock instead of the
    ''' pickers.
    ''' </summary>
    Private Sub PCTime_Command_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCTime_Command.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(6)
            ' Now is read once so every field comes from one instant. Reading it per field could
            ' straddle a rollover, for example minute 30 with second 59 read just after the clock
            ' reached 31:00.
            Dim pcNow As DateTime = Now
            JZDataBuf(0) = Val(pcNow.Year.ToString.Substring(2))
            JZDataBuf(1) = pcNow.Month
            JZDataBuf(2) = pcNow.Day
            JZDataBuf(3) = 65535
            JZDataBuf(4) = pcNow.Hour
            JZDataBuf(5) = pcNow.Minute
            JZDataBuf(6) = pcNow.Second
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 100
        End If
    End Sub

    ''' <summary>
    ''' Writes LOAD1's current hours and minutes to offset 120, the indices 120 to 122 that
    ''' DisplayData shows in V_1. Seconds are always sent as 0.
    ''' </summary>
    Private Sub Button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(2)
            ' NumericUpDown.Value is a Decimal and is narrowed implicitly because Option Strict is
            ' Off.
            JZDataBuf(0) = NumericUpDown_1.Value 
            JZDataBuf(1) = NumericUpDown_2.Value 
            JZDataBuf(2) = 0
            JZFFFFEnable = False
            ComCmd.WriteJZData = 0 + Addr_Monitor + 120
        End If
    End Sub


    ''' <summary>
    ''' Same three-word layout for offset 123, which DisplayData shows in V_2.
    ''' </summary>
    Private Sub Button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_2.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(2)
            JZDataBuf(0) = NumericUpDown_3.Value 
            JZDataBuf(1) = NumericUpDown_4.Value
            JZDataBuf(2) = 0
            JZFFFFEnable = False
            ComCmd.WriteJZData = 0 + Addr_Monitor + 123
        End If
    End Sub

    ''' <summary>
    ''' Same three-word layout for offset 126, which DisplayData shows in V_3.
    ''' </summary>
    Private Sub Button_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_3.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(2)
            JZDataBuf(0) = NumericUpDown_5.Value  
            JZDataBuf(1) = NumericUpDown_6.Value 
            JZDataBuf(2) = 0
            JZFFFFEnable = False
            ComCmd.WriteJZData = 0 + Addr_Monitor + 126
        End If
    End Sub

    ''' <summary>
    ''' Writes four words at offset 129, read back by DisplayData as V_4. The hours are split into a
    ''' low and a high 16-bit word so values above 65535 fit. For example, 70000 gives 70000 And
    ''' 65535 = 4464 and 70000 &gt;&gt; 16 = 1, which DisplayData recombines as 1*65536+4464.
    ''' </summary>
    Private Sub Button_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_4.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(3)
            JZDataBuf(0) = NumericUpDown_7.Value And 65535
            JZDataBuf(1) = NumericUpDown_7.Value >> 16
            JZDataBuf(2) = NumericUpDown_8.Value 
            ' Seconds are cleared, and minutes come from the second spinner. Unlike the three-word
            ' writes, JZFFFFEnable is True for the four-word ones.
            JZDataBuf(3) = 0
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 129
        End If
    End Sub

    ''' <summary>
    ''' Same split-hours layout at offset 133, shown by DisplayData as V_5.
    ''' </summary>
    Private Sub Button_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_5.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(3)
            JZDataBuf(0) = NumericUpDown_9.Value And 65535  
            JZDataBuf(1) = NumericUpDown_9.Value >> 16
            JZDataBuf(2) = NumericUpDown_10.Value 
            JZDataBuf(3) = 0
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 133
        End If
    End Sub

    ''' <summary>
    ''' Same split-hours layout at offset 137, shown by DisplayData as V_6.
    ''' </summary>
    Private Sub Button_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_6.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(3)
            JZDataBuf(0) = NumericUpDown_11.Value And 65535
            JZDataBuf(1) = NumericUpDown_11.Value >> 16 
            JZDataBuf(2) = NumericUpDown_12.Value 
            JZDataBuf(3) = 0
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 137
        End If
    End Sub

    ''' <summary>
    ''' Same split-hours layout at offset 141, shown by DisplayData as V_7.
    ''' </summary>
    Private Sub Button_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_7.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(3)
            JZDataBuf(0) = NumericUpDown_13.Value And 65535
            JZDataBuf(1) = NumericUpDown_13.Value >> 16 
            JZDataBuf(2) = NumericUpDown_14.Value
            JZDataBuf(3) = 0
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 141
        End If
    End Sub

    ''' <summary>
    ''' Same split-hours layout at offset 145, shown by DisplayData as V_8. Each four-word block
    ''' starts where the previous one ends, so 129, 133, 137, 141 and 145 are four apart.
    ''' </summary>
    Private Sub Button_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_8.Click
        ShowPassWordInPutAdjust()
        If ComCmd.WriteJZData <> 0 Then
        Else
            ReDim JZDataBuf(3)
            JZDataBuf(0) = NumericUpDown_15.Value And 65535 
            JZDataBuf(1) = NumericUpDown_15.Value >> 16 
            JZDataBuf(2) = NumericUpDown_16.Value 
            JZDataBuf(3) = 0
            JZFFFFEnable = True
            ComCmd.WriteJZData = 0 + Addr_Monitor + 145
        End If
    End Sub

End Class
