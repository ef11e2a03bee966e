' Reads the controller's event log from the register block at EventAddr, decodes each 22-word
' record into display strings in the shared EventRecord array, and can clear the log.
' ReadEventlogF first reads the count and pointer words, sizes EventRecord, reads every record in
' one request, and then reorders the records. The code reads the shared InData array straight
' after each ReadWriteData call, so those words must be used before the next call. ClearEvent
' zeroes the count and pointer words. The events tell callers when a read or clear has finished,
' and the tables at the end turn event codes into Simplified Chinese, Traditional Chinese or
' English text through GetDisplayStr.
Option Strict Off
Option Explicit On

Imports NorleNix
Imports NorleNix.Const_Renamed
Imports NorleNix.labelcontainer

Module Mod_Event
    ''' <summary>
    ''' The count word is at this address, the pointer word at +1, and the records start at +2,
    ''' packed back to back with no gap.
    ''' </summary>
    Public Const EventAddr As UInteger = &H2710 '事件记录起始地址

    '    0x2710 = 事件记录起始地址
    '       数据地址              含义             取值范围                             默认值
    '        0x2710              事件总数        0~200                                   0
    '        0x2711              指针位置        0~200                                   0
    '        0x2712              事件数据1       参见“数字量及上位机”
    '                            事件数据2
    '                            事件数据3
    '                            事件数据4
    '                            事件数据5
    '                            事件数据6
    '                            事件数据7
    '                            事件数据8
    '                            事件数据9
    '                            事件数据10
    '                                        ……
    '                            事件数据02
    '                            事件数据03
    '                            事件数据04
    '                            事件数据05
    '                            事件数据06
    '                            事件数据07
    '                            事件数据08
    '                            事件数据09
    '                            事件数据10

    Public Enum Event_Index As Integer
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        ''' <summary>
        ''' Each value is a word offset inside one 22-word record, added to that record's start
        ''' index in InData. Offsets 0 to 3 pack two bytes per word, and the code reads the low byte
        ''' first.
        ''' </summary>
        VA1 = 4
        VB1 = 5
        VC1 = 6
        VA2 = 7
        VB2 = 8
        VC2 = 9
        IA = 10
        IB = 11
        IC = 12
        IA2 = 13
        IB2 = 14
        IC2 = 15
        频率1 = 16
        频率2 = 17
        功率因数 = 18
        功率低位 = 19
        功率高位 = 20
        ''' <summary>
        ''' The low byte holds the S1 status code and the high byte holds the S2 code.
        ''' </summary>
        S1S2电压情况 = 21
    End Enum
    ''' <summary>
    ''' Every field holds text that is already formatted for display. All scaling and table lookups
    ''' happen in ReadEventlogF.
    ''' </summary>
    Public Structure _EventRecord
        Dim EventType As String     '事件类型
        Dim EventItem As String     '事件代号
        Dim EventTime As String     '时间
        Dim VA1 As String        'S1交流电压
        Dim VB1 As String        'S1交流电压
        Dim VC1 As String        'S1交流电压
        Dim VA2 As String        'S2交流电压
        Dim VB2 As String        'S2交流电压
        Dim VC2 As String        'S2交流电压

        Dim IA As String        'S1三项交流电流
        Dim IB As String        'S1三项交流电流
        Dim IC As String        'S1三项交流电流
        Dim IA2 As String        'S2三项交流电流
        Dim IB2 As String        'S2三项交流电流
        Dim IC2 As String        'S2三项交流电流

        Dim Frequency1 As String     'S1频率
        Dim Frequency2 As String     'S2频率
        Dim PF As String        '功率因数
        Dim kW As String        '有功功率
        Dim VoltStatus1 As String    'S1电源状态
        Dim VoltStatus2 As String    'S2电源状态
    End Structure
    ''' <summary>
    ''' Rebuilt on each read that gets past the first request. When the device reports zero events
    ''' it holds one element whose fields are all Nothing, so a length of 1 does not by itself mean
    ''' one event.
    ''' </summary>
    Public EventRecord() As _EventRecord

    ''' <summary>
    ''' Raised only after at least one record was decoded and reordered. The empty-log path returns
    ''' True without raising it.
    ''' </summary>
    Public Event ReadOverEvent()
    ''' <summary>
    ''' Raised only after both clearing writes succeed.
    ''' </summary>
    Public Event Clear_Event()

    ''' <summary>
    ''' Returns False if either read fails. Otherwise it fills EventRecord and reorders it, and it
    ''' returns True.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        ' Record stride in words. It must match the highest Event_Index offset plus one.
        Dim Event_Number As Short = 22
        Dim EventCount, CurrentPoint, Event_Count_Pro, LastEventStart, LastEventEnd As Short
        Dim Temp_W As UShort

        ' Function code 3 with length 2 fetches only the count and pointer words. If this read
        ' fails, EventRecord keeps its previous contents.
        If ReadWriteData(Common.ModAddr, 3, CShort(EventAddr), 2, 0, -1, 100) = False Then
            ReadEventlogF = False
            Exit Function
        End If

        EventCount = InData(0)
        CurrentPoint = InData(1)

        ' Without this exit, ReDim would get an upper bound of -1 and the record read would have
        ' length 0.
        If EventCount = 0 Then
            ReDim EventRecord(0)
            ReadEventlogF = True
            Exit Function
        End If

        ' The array is resized before the record read. If that read then fails, the function
        ' returns False and leaves blank records in EventRecord.
        ReDim EventRecord(EventCount - 1)
        ' All records come in one request. For example, 200 events means 4400 words starting at
        ' EventAddr+2.
        If ReadWriteData(Common.ModAddr, 3, EventAddr + 2, Event_Number * EventCount, 0, 10, 90) = False Then
            ReadEventlogF = False
            Exit Function
        End If
        Event_Count_Pro = 0
        LastEventEnd = Event_Number * EventCount - 1
        ' LastEventStart steps 0, 22, 44 and so on, one record start per pass. Event_Count_Pro is
        ' the matching index into EventRecord.
        For LastEventStart = 0 To LastEventEnd Step Event_Number
            ' The high byte of the event word selects the category name.
            EventRecord(Event_Count_Pro).EventType = CStr(GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, (InData(LastEventStart + Event_Index.事件) >> 8)))
            ' The low byte selects the item within the category chosen by the high byte. A
            ' category value that matches no Case leaves EventItem as Nothing.
            Select Case InData(LastEventStart + Event_Index.事件) >> 8
                Case EventType.动作
                    EventRecord(Event_Count_Pro).EventItem = CStr(GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(LastEventStart + Event_Index.事件) And &HFF&))
                Case EventType.警告
                    EventRecord(Event_Count_Pro).EventItem = CStr(GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(LastEventStart + Event_Index.事件) And &HFF&))
                Case EventType.故障
                    EventRecord(Event_Count_Pro).EventItem = CStr(GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(LastEventStart + Event_Index.事件) And &HFF&))
                Case EventType.操作
                    EventRecord(Event_Count_Pro).EventItem = CStr(GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(LastEventStart + Event_Index.事件) And &HFF&))
            End Select

            With EventRecord(Event_Count_Pro)
                ' The bytes are taken in this order: year from the low byte, then month, day,
                ' hour, minute and second. Format "00" pads to two digits and Right keeps the last
                ' two, so 7 becomes "07" and 123 becomes "23". The result has the shape
                ' "20YY-MM-DD hh:mm:ss".
                .EventTime = "20" & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.年月) And &HFF&), "00"), 2) & "-"
                .EventTime = .EventTime & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.年月) >> 8), "00"), 2) & "-"
                .EventTime = .EventTime & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.日时) And &HFF&), "00"), 2) & " "
                .EventTime = .EventTime & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.日时) >> 8), "00"), 2) & ":"
                .EventTime = .EventTime & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.分秒) And &HFF&), "00"), 2) & ":"
                .EventTime = .EventTime & Microsoft.VisualBasic.Right(Format((InData(LastEventStart + Event_Index.分秒) >> 8), "00"), 2)
            End With

            ' Both branches give the raw value divided by 1000, but with different precision. For
            ' example, 23015 gives Int(230.15)=230, then 23.0, shown as "23.0". A value of 3805
            ' gives Int(380.5)=380, then 3.80, shown as "3.80".
            If InData(LastEventStart + Event_Index.VA1) > 10000 Then
                EventRecord(Event_Count_Pro).VA1 = Format(Int(InData(LastEventStart + Event_Index.VA1) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VA1 = Format(Int(InData(LastEventStart + Event_Index.VA1) / 10) / 100, "0.00")
            End If
            If InData(LastEventStart + Event_Index.VB1) > 10000 Then
                EventRecord(Event_Count_Pro).VB1 = Format(Int(InData(LastEventStart + Event_Index.VB1) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VB1 = Format(Int(InData(LastEventStart + Event_Index.VB1) / 10) / 100, "0.00")
            End If
            If InData(LastEventStart + Event_Index.VC1) > 10000 Then
                EventRecord(Event_Count_Pro).VC1 = Format(Int(InData(LastEventStart + Event_Index.VC1) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VC1 = Format(Int(InData(LastEventStart + Event_Index.VC1) / 10) / 100, "0.00")
            End If
            If InData(LastEventStart + Event_Index.VA2) > 10000 Then
                EventRecord(Event_Count_Pro).VA2 = Format(Int(InData(LastEventStart + Event_Index.VA2) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VA2 = Format(Int(InData(LastEventStart + Event_Index.VA2) / 10) / 100, "0.00")
            End If
            If InData(LastEventStart + Event_Index.VB2) > 10000 Then
                EventRecord(Event_Count_Pro).VB2 = Format(Int(InData(LastEventStart + Event_Index.VB2) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VB2 = Format(Int(InData(LastEventStart + Event_Index.VB2) / 10) / 100, "0.00")
            End If
            If InData(LastEventStart + Event_Index.VC2) > 10000 Then
                EventRecord(Event_Count_Pro).VC2 = Format(Int(InData(LastEventStart + Event_Index.VC2) / 100) / 10, "0.0")
            Else
                EventRecord(Event_Count_Pro).VC2 = Format(Int(InData(LastEventStart + Event_Index.VC2) / 10) / 100, "0.00")
            End If

            ' Currents are tenths. For example, 1234 is shown as "123.4".
            EventRecord(Event_Count_Pro).IA = Format(InData(LastEventStart + Event_Index.IA) / 10, "0.0")
            EventRecord(Event_Count_Pro).IB = Format(InData(LastEventStart + Event_Index.IB) / 10, "0.0")
            EventRecord(Event_Count_Pro).IC = Format(InData(LastEventStart + Event_Index.IC) / 10, "0.0")
            EventRecord(Event_Count_Pro).IA2 = Format(InData(LastEventStart + Event_Index.IA2) / 10, "0.0")
            EventRecord(Event_Count_Pro).IB2 = Format(InData(LastEventStart + Event_Index.IB2) / 10, "0.0")
            EventRecord(Event_Count_Pro).IC2 = Format(InData(LastEventStart + Event_Index.IC2) / 10, "0.0")

            ' Frequencies are hundredths. For example, 5000 is shown as "50.00".
            EventRecord(Event_Count_Pro).Frequency1 = Format(InData(LastEventStart + Event_Index.频率1) / 100, "0.00")
            EventRecord(Event_Count_Pro).Frequency2 = Format(InData(LastEventStart + Event_Index.频率2) / 100, "0.00")
            ' The power factor word passes through Cint16 before being scaled by 1/100.
            EventRecord(Event_Count_Pro).PF = Format(Cint16(InData(LastEventStart + Event_Index.功率因数)) / 100, "0.00")
            ' The high word times 65536 plus the low word forms one 32-bit value, which passes
            ' through Cint32 and is scaled to tenths. For example, high 1 and low 500 give 66036,
            ' shown as "6603.6".
            EventRecord(Event_Count_Pro).kW = Format(Cint32(CUInt(CDbl(InData(LastEventStart + Event_Index.功率高位)) * 65536 + CDbl(InData(LastEventStart + Event_Index.功率低位)))) / 10, "0.0")

            ' The Volt_status1 tables use the low byte, and the Volt_status2 tables below use the
            ' high byte of the same word.
            EventRecord(Event_Count_Pro).VoltStatus1 = CStr(GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(LastEventStart + Event_Index.S1S2电压情况) And &HFF&))
            EventRecord(Event_Count_Pro).VoltStatus2 = CStr(GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(LastEventStart + Event_Index.S1S2电压情况) >> 8))
            Event_Count_Pro = Event_Count_Pro + 1
        Next
        ' For 0 to 198 events, the whole array is reversed, so the last record read comes first.
        If EventCount < 199 Then        '如果没有记满，则不用反排
            Array.Reverse(EventRecord)
        ElseIf CurrentPoint = 0 Then
            Array.Reverse(EventRecord)
        Else
            ' Each side of CurrentPoint is reversed separately. With 200 events and a pointer of
            ' 3, the order becomes records 2, 1, 0, 199, …, 3. That reads backwards from the slot
            ' before the pointer and wraps round to the end.
            Array.Reverse(EventRecord, 0, CurrentPoint)
            Array.Reverse(EventRecord, CurrentPoint, EventCount - CurrentPoint)
        End If

        ' Handlers run here, before the True result is returned.
        RaiseEvent ReadOverEvent()
        ReadEventlogF = True
    End Function
    ''' <summary>
    ''' Returns False as soon as either write fails. Clear_Event is raised only when both writes
    ''' succeed.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        ' Function code 6 writes 0 into the count word.
        If ReadWriteData(0, 6, EventAddr, 0, 0, -1, 100) = False Then      '发送清除事件命令，写寄存器10000
            ClearEvent = False
            Exit Function
        End If

        ' The pointer is reset only after the count write succeeds. If the first write fails, this
        ' write is never sent.
        If ReadWriteData(0, 6, EventAddr + 1, 0, 0, -1, 100) = False Then      '发送清除事件命令，写寄存器10001
            ClearEvent = False
            Exit Function
        End If
        RaiseEvent Clear_Event()

        ClearEvent = True
    End Function

#Region "事件类型（动作、警告、故障、操作）"

    '事件类型（动作、警告、故障、操作）
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    ''' <summary>
    ''' The three Event_Type arrays run in parallel: the same index names the same category in each
    ''' language. The index comes from the high byte of the event word.
    ''' </summary>
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}
#End Region

#Region "动作"

    '动作
    Public 动作_Info_C() As String = {"QS1合闸输出", "QS2合闸输出", "QS1分闸输出", "QS1同步合闸", "QS2同步合闸", "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "QS2分闸输出", "保留", "保留", "保留", "保留", "保留", "就地模式", "保留"}
    ''' <summary>
    ''' Parallel to 动作_Info_C and 动作_Info_E, and looked up by the low byte of an action event word.
    ''' The 保留/Reserved entries hold unused codes so later codes keep their positions.
    ''' </summary>
    Public 动作_Info_TW() As String = {"QS1投入輸出", "QS2投入輸出", "QS1切離輸出", "QS1同步投入", "QS2同步投入", "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機起動", "S1發電機起動", "S2發電機起動", "發電機停機", "S1發電機停機", "S2發電機停機", "自動模式", "手動模式", "QS2切離輸出", "保留", "保留", "保留", "保留", "保留", "就地模式", "保留"}
    Public 动作_Info_E() As String = {"Closing QS1", "Closing QS2", "Opening QS1", "Sync Closing QS1", "Sync Closing QS2", "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode", "Opening QS2", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Local Mode", "Reserved"}
#End Region

#Region "警告"

    '警告
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "保留", "保留", "同步失败警告", "温度传感器开路警告", "S1 PT断线", "S2 PT断线", _
                        "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输入4通信失败警告", "输入5通信失败警告", "输入6通信失败警告", "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", "负载开关投切失败", _
                        "接地故障警告", "负载开关脱扣警告", "保留", "保留", "冗余通信失败警告", "保留", "保留", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' Parallel warning tables, looked up by the low byte of a warning event word. Keep all three
    ''' the same length and order when adding codes.
    ''' </summary>
    Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "保留", "保留", "同步失敗警告", "温度开路警告", "S1 PT斷線", "S2 PT斷線", _
                        "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸入4通信失敗警告", "輸入5通信失敗警告", "輸入6通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", "負載開關投切失敗", _
                        "接地故障警告", "負載開關跳脫警告", "保留", "保留", "冗餘通信失敗警告", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public 警告_Info_E() As String = {"S1 OverCurrent Warn", "S2 OverCurrent Warn", "Forced Open Warn", "Reserved", "Reserved", "Sync Fail Warn", "Temp Sensor Open", "S1 PT Wire Broken", "S2 PT Wire Broken", _
                "In1 Com. Fail Warn", "In2 Com. Fail Warn", "In3 Com. Fail Warn", "In4 Com. Fail Warn", "In5 Com. Fail Warn", "In6 Com. Fail Warn", "Out1 Com. Fail Warn", "Out2 Com. Fail Warn", "Out3 Com. Fail Warn", "Load SWTransferFail", _
                "Earth Fault Warn", "LoadSW BreakerTrip", "Reserved", "Reserved", "Redundant Comm. Fail", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}
#End Region

#Region "故障"

    '故障
    Public 故障_Info__C() As String = {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流故障", "S2负载过流故障", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警", _
                          "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警", "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输入4通信失败故障", "输入5通信失败故障", "输入6通信失败故障", _
                          "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", "负载开关投切失败", "接地故障", "QTIE合闸失败", "QTIE分闸失败", "QTIE开关脱扣报警", "控制器检测故障", "电源检测异常故障", _
                          "合闸检测异常故障"}
    ''' <summary>
    ''' Parallel fault tables, looked up by the low byte of a fault event word. Some English entries
    ''' carry trailing spaces, which appear as-is in EventItem.
    ''' </summary>
    Public 故障_Info_TW() As String = {"QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過電流故障", "S2負載過電流故障", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "S1開關跳脫警報", _
                          "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關跳脫警報", "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸入4通信失敗故障", "輸入5通信失敗故障", "輸入6通信失敗故障", _
                          "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", "負載開關投切失敗", "接地故障", "QTIE投入失敗", "QTIE切離失敗", "QTIE開關跳脫警報", "控制器檢測故障", "電源檢測異常故障", _
                          "合閘檢測異常故障"}
    Public 故障_Info_E() As String = {"QS1 Failed To Close ", "QS1 Failed To Open ", "QS2 Failed To Close ", "QS2 Failed To Open ", "S1 OverCurrent Fault", "S2 OverCurrent Fault", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "S1 BreakerTrip Alarm", _
                      "Sync Fail Fault", "S1 Load End Dead", "S2 Load End Dead", "S2 BreakerTrip Alarm", "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", "In 4 Com. Fault", "In 5 Com. Fault", "In 6 Com. Fault", _
                      "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", "LoadSWTransferFault", "Earth Fault", "QTIE Failed ToClose  ", "QTIE Failed To Open", "QTIE BreakerTrip ", "Controller Fault", "PWR Detect Fail", _
                      "Feedback Fail"}
#End Region

#Region "操作"

    '操作
    Public 操作_Info_C() As String = {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}
    ''' <summary>
    ''' Parallel operation tables, looked up by the low byte of an operation event word.
    ''' </summary>
    Public 操作_Info_TW() As String = {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}
    Public 操作_Info_E() As String = {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}
#End Region

#Region "电压情况"

    '电压情况
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    ''' <summary>
    ''' The S1 status tables, looked up by the low byte of the S1S2电压情况 word. Index 0 and index 2
    ''' both read "S1 Available" in English, so those two codes cannot be told apart in that
    ''' language.
    ''' </summary>
    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1欠相", "S1逆相序"}
    Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}
    ''' <summary>
    ''' The S2 tables mirror the S1 tables entry for entry and are looked up by the high byte of the
    ''' same word.
    ''' </summary>
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2欠相", "S2逆相序"}
    Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}
#End Region

End Module
