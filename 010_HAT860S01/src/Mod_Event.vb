' Downloads a device's event log into EventRecord as display strings and clears the log on
' request. ReadEventlogF first reads a two-register header at EventAddr holding the record count
' and a position value. It then fetches every record in one request, decodes each 24-register
' block through the Event_Index offsets and the text tables at the end of the module, reorders the
' array and raises ReadOverEvent. ClearEvent writes zero to both header registers and raises
' Clear_Event. Both functions return False as soon as a ReadWriteData call fails, and decoding
' reads InData after each call.
Option Explicit On
Imports NorleNix.SharedFun
Imports NorleNix.Editor
Imports NorleNix.Common
Module Mod_Event

    ''' <summary>
    ''' The header occupies EventAddr and EventAddr+1, and records start at EventAddr+2.
    ''' </summary>
    Public Const EventAddr As UInt32 = &H2710 '事件读取，起始地址10000
    ''' <summary>
    ''' Rebuilt on every read; when the device reports zero records it holds a single default
    ''' element, not an empty array.
    ''' </summary>
    Public EventRecord() As _EventRecord '事件记录

    ''' <summary>
    ''' Raised only after records are decoded and reordered, never on the zero-count path.
    ''' </summary>
    Public Event ReadOverEvent() '下载完事件触发
    Public Event Clear_Event() '清除事件记录

    ''' <summary>
    ''' Several registers pack two byte-sized values, split with And &amp;HFF for the low byte and
    ''' &gt;&gt; 8 for the high byte.
    ''' </summary>
    Public Enum Event_Index '事件寄存器偏移地址
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        VA1 = 4
        VB1 = 5
        VC1 = 6
        VA2 = 7
        VB2 = 8
        VC2 = 9
        IA = 10
        IB = 11
        IC = 12
        频率1 = 13
        频率2 = 14
        功率因数 = 15
        功率低位 = 16
        功率高位 = 17
        ''' <summary>
        ''' The low byte indexes Volt_status1 and the high byte indexes Volt_status2.
        ''' </summary>
        S1S2电压情况 = 18
        VA3 = 19
        VB3 = 20
        VC3 = 21
        频率3 = 22
        S3电压情况 = 23
    End Enum

    '上位机显示事件格式
    Public Structure _EventRecord
        Public EventType As String '事件类型
        Public EventItem As String '事件项目
        ''' <summary>
        ''' Built as "20YY-MM-DD hh:mm:ss" from three packed registers.
        ''' </summary>
        Public EventTime As String
        Public VA1 As String
        Public VB1 As String
        Public VC1 As String
        Public VA2 As String
        Public VB2 As String
        Public VC2 As String
        Public IA As String
        Public IB As String
        Public IC As String
        Public Frequency1 As String
        Public Frequency2 As String
        Public PF As String
        ''' <summary>
        ''' Scaled from a 32-bit value assembled from the 功率高位 and 功率低位 registers.
        ''' </summary>
        Public kW As String
        Public VoltStatus1 As String
        Public VoltStatus2 As String
        Public VA3 As String
        Public VB3 As String
        Public VC3 As String
        Public Frequency3 As String
        Public VoltStatus3 As String
    End Structure

#Region " 获取事件 "

    ''' <summary>
    ''' Returns False if either read fails; a failure on the second read leaves EventRecord already
    ''' resized to default records. Returns True with one empty record when the count is zero.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim mIndex As Int16
        Dim mEventCurAddr As Int16
        Dim mEventLogSize As Int16
        Dim ReadLen, StartCur As Int16
        Dim EventOffset As Int16
        Dim PCur As Int16
        Dim EventCount As Int16

        ' Each record is 24 registers (offsets 0 to 23 of Event_Index, S3 included).
        EventOffset = 24

        If Not ReadWriteData(ModAddr, 3, EventAddr, 2, 0, -1, 100) Then Return False
        ' The first header word is the record count and the second is the position used for
        ' reordering at the end.
        EventCount = InData(0)
        mEventCurAddr = InData(1)

        '无事件记录
        If EventCount = 0 Then
            ReDim EventRecord(0)
            Return True
        End If

        ' EventCount above 1365 makes EventCount * 24 exceed Int16 in the next step, which raises
        ' an overflow.
        ReDim EventRecord(0 To EventCount - 1)

        ' For example, 199 records need 199 * 24 = 4776 registers in a single request.
        ReadLen = EventCount * EventOffset

        If Not ReadWriteData(ModAddr, 3, EventAddr + 2, ReadLen, 0, 10, 90) Then Return False

        mIndex = 0
        StartCur = 0

        ' PCur is the first register of each record (0, 24, 48, ...); mIndex is the matching array
        ' slot.
        For PCur = StartCur To (EventCount * EventOffset - 1) Step EventOffset
            ' The high byte of the 事件 register, 0 to 3, indexes the Event_Type tables; the low
            ' byte selects the item within that type.
            EventRecord(mIndex).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(PCur + Event_Index.事件) >> 8)

            ' A type byte outside 0 to 3 matches no case and leaves EventItem unset.
            Select Case InData(PCur + Event_Index.事件) >> 8
                Case 0
                    EventRecord(mIndex).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(PCur + Event_Index.事件) And &HFF)
                Case 1
                    EventRecord(mIndex).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(PCur + Event_Index.事件) And &HFF)
                Case 2
                    EventRecord(mIndex).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(PCur + Event_Index.事件) And &HFF)
                Case 3
                    EventRecord(mIndex).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(PCur + Event_Index.事件) And &HFF)
            End Select

            With EventRecord(mIndex)
                ' Each byte is formatted to two digits and Right keeps the last two, so 123 would
                ' show as "23". For example, a 分秒 word of &H1E07 gives low byte 7 and high byte
                ' 30, which yields "07:30".
                .EventTime = "20" & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.年月) And &HFF, "00"), 2) & "-" & _
                             Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.年月) >> 8, "00"), 2) & "-" & _
                             Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.日时) And &HFF, "00"), 2) & " " & _
                             Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.日时) >> 8, "00"), 2) & ":" & _
                             Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.分秒) And &HFF, "00"), 2) & ":" & _
                             Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(PCur + Event_Index.分秒) >> 8, "00"), 2)

                ' Voltages are stored as raw register values with no scaling.
                .VA1 = InData(PCur + Event_Index.VA1)
                .VB1 = InData(PCur + Event_Index.VB1)
                .VC1 = InData(PCur + Event_Index.VC1)

                .VA2 = InData(PCur + Event_Index.VA2)
                .VB2 = InData(PCur + Event_Index.VB2)
                .VC2 = InData(PCur + Event_Index.VC2)

                ' Currents are in tenths, so a register value of 153 shows as "15.3".
                .IA = Format(InData(PCur + Event_Index.IA) / 10, "0.0")
                .IB = Format(InData(PCur + Event_Index.IB) / 10, "0.0")
                .IC = Format(InData(PCur + Event_Index.IC) / 10, "0.0")

                ' Frequencies are in hundredths, so 5000 shows as "50.00".
                .Frequency1 = Format(InData(PCur + Event_Index.频率1) / 100, "0.00")
                .Frequency2 = Format(InData(PCur + Event_Index.频率2) / 100, "0.00")

                ' The value passes through Cint16 before being divided by 100.
                .PF = Format(Cint16(InData(PCur + Event_Index.功率因数)) / 100, "0.00")
                ' The high word is weighted by 65536. For example, high 1 and low 16 give 65552
                ' before Cint32 and the division by 10 are applied.
                .kW = Format(Cint32(CUInt(InData(PCur + Event_Index.功率高位) * 65536.0 + InData(PCur + Event_Index.功率低位))) / 10, "0.0")

                .VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(PCur + Event_Index.S1S2电压情况) And &HFF)
                .VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(PCur + Event_Index.S1S2电压情况) >> 8)

                .VA3 = InData(PCur + Event_Index.VA3)
                .VB3 = InData(PCur + Event_Index.VB3)
                .VC3 = InData(PCur + Event_Index.VC3)
                .Frequency3 = Format(InData(PCur + Event_Index.频率3) / 100, "0.00")
                ' Only the low byte of the S3 register is used.
                .VoltStatus3 = GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, InData(PCur + Event_Index.S3电压情况) And &HFF)
            End With

            mIndex += 1
        Next

        ' Below 199 records the whole array is reversed, so the last record read comes first.
        If EventCount < 199 Then
            Array.Reverse(EventRecord)
        Else
            ' At 199 or more records, the header position splits the array into two ranges that
            ' are each reversed in place but not swapped. For example, with 199 records and a
            ' position of 50, slots 0 to 49 and slots 50 to 198 are reversed separately. The
            ' position must not exceed EventCount, otherwise Array.Reverse rejects the range.
            If mEventCurAddr = 0 Then
                Array.Reverse(EventRecord)
            Else
                Array.Reverse(EventRecord, 0, mEventCurAddr)
                Array.Reverse(EventRecord, mEventCurAddr, EventCount - mEventCurAddr)
            End If
        End If

        ' Listeners run only after EventRecord is fully decoded and ordered.
        RaiseEvent ReadOverEvent()

        Return True
    End Function
#End Region

#Region " 清除事件 "

    ''' <summary>
    ''' Zeroes the header registers at &amp;H2710 and &amp;H2711 (EventAddr and EventAddr+1) using
    ''' code 6 and address 0 instead of ModAddr. EventRecord itself is left as it was.
    ''' </summary>
    Public Function ClearEvent() As Boolean

        If Not ReadWriteData(0, 6, &H2710, 0, 0, -1, 100) Then Return False

        ' Runs only if the first write succeeded, so a failure can leave only the count register
        ' cleared.
        If Not ReadWriteData(0, 6, &H2711, 0, 0, -1, 100) Then Return False

        ' Raised only when both writes succeed.
        RaiseEvent Clear_Event()

        Return True
    End Function

#End Region

#Region " 事件项目显示 "
    ''' <summary>
    ''' Indexed by the high byte of the 事件 register (0 to 3). The three parallel arrays hold the
    ''' same entries in simplified Chinese, traditional Chinese and English, and GetDisplayStr
    ''' receives all three plus the index.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    '#01
    Public 动作_Info_C() As String = {"QS1合闸输出", "QS2合闸输出", "QS1分闸输出", "QS1同步合闸", "QS2同步合闸", _
                                      "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", _
                                      "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", _
                                      "手动模式", "QS2分闸输出", "保留", "保留", "保留", _
                                      "保留", "保留", "保留", "保留"}

    Public 动作_Info_TW() As String = {"QS1投入輸出", "QS2投入輸出", "QS1切離輸出", "QS1同步投入", "QS2同步投入", _
                                       "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機起動", "S1發電機起動", _
                                       "S2發電機起動", "發電機停機", "S1發電機停機", "S2發電機停機", "自動模式", _
                                       "手動模式", "QS2切離輸出", "保留", "保留", "保留", _
                                       "保留", "保留", "保留", "保留"}

    ''' <summary>
    ''' The three 动作 tables have 24 entries each (indexes 0 to 23), used when the type byte is 0.
    ''' </summary>
    Public 动作_Info_E() As String = {"Closing QS1", "Closing QS2", "Opening QS1", "Sync Closing QS1", "Sync Closing QS2", _
                                      "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", _
                                      "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", _
                                      "Manual Mode", "Opening QS2", "Reserved", "Reserved", "Reserved", _
                                      "Reserved", "Reserved", "Reserved", "Reserved"}
    '#01


    '#02
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", _
                                      "同步失败警告", "温度传感器开路警告", "S1 PT断线", "S2 PT断线", "输入1通信失败警告", _
                                      "输入2通信失败警告", "输入3通信失败警告", "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", _
                                      "负载开关投切失败警告", "接地故障警告", "综保1通信失败警告", "综保2通信失败警告", "保留", _
                                      "保留", "保留", "保留", "保留", "保留", _
                                      "保留"}

    Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "電池低電壓警告", "電池過電壓警告", _
                                      "同步失敗警告", "温度开路警告", "S1 PT斷線", "S2 PT斷線", "輸入1通信失敗警告", _
                                      "輸入2通信失敗警告", "輸入3通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", _
                                      "負載開關投切失敗警告", "接地故障警告", "綜保1通信失敗警告", "綜保2通信失敗警告", "保留", _
                                      "保留", "保留", "保留", "保留", "保留", _
                                      "保留"}

    ''' <summary>
    ''' The 警告 tables have 26 entries each (indexes 0 to 25), used when the type byte is 1. Entries
    ''' must stay aligned across the three languages.
    ''' </summary>
    Public 警告_Info_E() As String = {"S1 Over Current Warn", "S2 Over Current Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", _
                                      "Sync Fail Warn", "Temp Sensor Open", "S1 PT Wire Broken", "S2 PT Wire Broken", "In 1 Com. Fail Warn", _
                                      "In 2 Com. Fail Warn", "In 3 Com. Fail Warn", "Out 1 Com. Fail Warn", "Out 2 Com. Fail Warn", "Out 3 Com. Fail Warn", _
                                      "Load SWTransfer Fail", "Earth Fault Warn", "Meter 1 Com.Fail", "Meter 2 Com.Fail", "Reserved", _
                                      "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
                                      "Reserved"}
    '#02

    '#03
    Public 故障_Info__C() As String = {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
                                       "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警", _
                                       "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警", "输入1通信失败故障", _
                                       "输入2通信失败故障", "输入3通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", _
                                       "负载开关投切失败故障", "接地故障", "QTIE合闸失败", "QTIE分闸失败", "QTIE开关脱扣报警", _
                                       "保留", "保留"}

    Public 故障_Info_TW() As String = {"QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過電流跳脫", _
                                       "S2負載過電流跳脫", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "S1開關跳脫警報", _
                                       "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關跳脫警報", "輸入1通信失敗故障", _
                                       "輸入2通信失敗故障", "輸入3通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", _
                                       "負載開關投切失敗故障", "接地故障", "QTIE投入失敗", "QTIE切離失敗", "QTIE開關跳脫警報", _
                                       "保留", "保留"}


    ''' <summary>
    ''' The 故障 tables have 27 entries each (indexes 0 to 26), used when the type byte is 2.
    ''' </summary>
    Public 故障_Info_E() As String = {"QS1 Failed To Close ", "QS1 Failed To Open ", "QS2 Failed To Close ", "QS2 Failed To Open ", "S1 OverCurrent Trip", _
                                      "S2 OverCurrent Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "S1 BreakerTrip Alarm", _
                                      "Sync Fail Fault", "S1 Load End Dead", "S2 Load End Dead", "S2 BreakerTrip Alarm", "In 1 Com. Fault", _
                                      "In 2 Com. Fault", "In 3 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", _
                                      "LoadSWTransfer Fault", "Earth Fault", "QTIE Failed To Close", "QTIE Failed To Open", "QTIE BreakerTrip", _
                                      "Reserved", "Reserved"}

    '#03

    '#04
    Public 操作_Info_C() As String = {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", "遥控操作按键分闸", _
                                      "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}


    Public 操作_Info_TW() As String = {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", "遥控操作按键切離", _
                                       "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}

    ''' <summary>
    ''' The 操作 tables have 8 entries each (indexes 0 to 7), used when the type byte is 3.
    ''' </summary>
    Public 操作_Info_E() As String = {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", "Remote Key Open", _
                                      "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}
    '#04


    '#18
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", _
                                         "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", _
                                         "S1缺相", "S1逆相序"}

    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", _
                                          "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", _
                                          "S1欠相", "S1逆相序"}

    ''' <summary>
    ''' Ten entries each, indexed by the low byte of the S1S2电压情况 register.
    ''' </summary>
    Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", _
                                         "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", _
                                         "S1 Loss Of Phase", "S1 Phase Seq Wrong"}
    '#18


    '#23
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", _
                                         "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", _
                                         "S2缺相", "S2逆相序"}

    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", _
                                          "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", _
                                          "S2欠相", "S2逆相序"}

    ''' <summary>
    ''' Ten entries each, indexed by the high byte of the S1S2电压情况 register.
    ''' </summary>
    Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", _
                                         "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", _
                                         "S2 Loss Of Phase", "S2 Phase Seq Wrong"}
    '#23

#End Region

End Module
