' Reads the device's event log into EventRecord, turns each raw record into display text, and can
' clear the log on the device. ReadEventlogF first reads two words at EventAddr: a record count
' and a LoopTimes value. It then reads 22 words per record starting at EventAddr + 2 and decodes
' them from the shared InData buffer after each ReadWriteData call. Type codes, item codes and the
' two voltage status bytes become text through GetDisplayStr, using matching Simplified Chinese,
' Traditional Chinese and English tables. The decoded array is reordered and ReadOverEvent is
' raised; ClearEvent writes zero to the same two header words and raises Clear_Event.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Module Mod_Event

    ''' <summary>
    ''' Base register address of the log: the count and LoopTimes words sit at EventAddr and
    ''' EventAddr + 1, and records start at EventAddr + 2.
    ''' </summary>
    Public Const EventAddr As UInteger = 10000
    ''' <summary>
    ''' Member values 0 to 21 match the word offsets inside one 22-word record as decoded by
    ''' ReadEventlogF, though that method uses literal offsets rather than this enum.
    ''' </summary>
    Enum Event_Index
        '事件
        事件
        年月
        日时
        分秒
        VA1
        VB1
        VC1
        VA2
        VB2
        VC2
        IA
        IB
        IC
        IA2
        IB2
        IC2
        频率1
        频率2
        功率因数
        功率低位
        功率高位
        S1S2电压情况
    End Enum
    ''' <summary>
    ''' One decoded log entry; every field is already formatted text ready for display, so numeric
    ''' values must be parsed again to compute with them.
    ''' </summary>
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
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
        Public IA2 As String
        Public IB2 As String
        Public IC2 As String
        Public Frequency1 As String
        Public Frequency2 As String
        Public PF As String
        ''' <summary>
        ''' Active power from the 32-bit value in record words 19 and 20, with one implied decimal.
        ''' </summary>
        Public kW As String
        ''' <summary>
        ''' Taken from the low byte of record word 21; VoltStatus2 comes from the high byte.
        ''' </summary>
        Public VoltStatus1 As String
        Public VoltStatus2 As String
    End Structure
    ''' <summary>
    ''' Filled by ReadEventlogF; it holds a single blank record when the device reports no events,
    ''' otherwise one entry per record in the reordered sequence.
    ''' </summary>
    Public EventRecord() As _EventRecord

    ''' <summary>
    ''' Raised only at the end of a successful read with at least one record; it is not raised on a
    ''' failed read or an empty log.
    ''' </summary>
    Public Event ReadOverEvent()

    ''' <summary>
    ''' Returns True on success, including an empty log, and False as soon as either device read
    ''' fails.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim LoopA As Short
        Dim LoopTimes As Short
        Dim i As Short
        Dim TotalNo As Short
        ' Words per event record; also the loop step and the multiplier for the bulk read size.
        Dim temp As Short = 22

        ' Reads the two header words: InData(0) is the record count and InData(1) is LoopTimes,
        ' which decides the reorder at the end.
        If ReadWriteData(ModAddr, 3, EventAddr, 2) = False Then Return False
        TotalNo = InData(0)
        LoopTimes = InData(1)
        ' An empty log yields a one-element array of blank fields rather than an empty array, and
        ' returns without raising ReadOverEvent.
        If TotalNo = 0 Then
            ReDim EventRecord(0)
            Return True
        End If
        ' Sized before the bulk read, so a failed read below leaves TotalNo blank records in
        ' EventRecord.
        ReDim EventRecord(TotalNo - 1)

        ' Reads all records in one request of 22 words each; for 10 records that is 220 words from
        ' EventAddr + 2.
        If ReadWriteData(ModAddr, 3, EventAddr + 2, temp * TotalNo, 0, 10, 90) = False Then
            Return False
        End If

        ' LoopA steps 0, 22, 44 and so on to the start of each record while i counts records, so
        ' record i begins at word 22 * i.
        For LoopA = 0 To temp * TotalNo - 1 Step temp
            ' The high byte of word 0 is the event type, 0 to 3 for the four Event_Type entries; a
            ' word of 513 gives type 2 and item 1.
            EventRecord(i).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(LoopA) \ 256)

            ' The low byte selects the text from the table for that type; a type outside 0 to 3
            ' matches no case and leaves EventItem as Nothing.
            Select Case InData(LoopA) \ 256
                Case 0
                    EventRecord(i).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(LoopA) And &HFFS)
                Case 1
                    EventRecord(i).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(LoopA) And &HFFS)
                Case 2
                    EventRecord(i).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(LoopA) And &HFFS)
                Case 3
                    EventRecord(i).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(LoopA) And &HFFS)

            End Select

            With EventRecord(i)
                ' Words 1 to 3 hold two byte fields each, low byte first: year and month, day and
                ' hour, minute and second. Each byte is zero-padded and cut to its last two
                ' digits, and the year gets "20" in front; a word of 1287 splits into 7 and 5 and
                ' prints as 07 and 05.
                .EventTime = "20" & Right(Format(InData(LoopA + 1) And &HFFS, "00"), 2) _
                & "-" & Right(Format(InData(LoopA + 1) \ 256, "00"), 2) & "-" _
                & Right(Format(InData(LoopA + 2) And &HFFS, "00"), 2) & " " _
                & Right(Format(InData(LoopA + 2) \ 256, "00"), 2) & ":" _
                & Right(Format(InData(LoopA + 3) And &HFFS, "00"), 2) & ":" _
                & Right(Format(InData(LoopA + 3) \ 256, "00"), 2)

                ' Voltage words 4 to 9 come out as raw / 1000 in both branches, with only the
                ' decimals differing: 23056 gives Int(230.56) / 10 = 23.0, while 5234 gives
                ' Int(523.4) / 100 = 5.23. Int truncates, so the dropped digits are cut rather
                ' than rounded.
                If InData(LoopA + 4) > 10000 Then
                    .VA1 = Format((Int(InData(LoopA + 4) / 100) / 10), "0.0")
                Else
                    .VA1 = Format((Int(InData(LoopA + 4) / 10) / 100), "0.00")
                End If
                If InData(LoopA + 5) > 10000 Then
                    .VB1 = Format((Int(InData(LoopA + 5) / 100) / 10), "0.0")
                Else
                    .VB1 = Format((Int(InData(LoopA + 5) / 10) / 100), "0.00")
                End If
                If InData(LoopA + 6) > 10000 Then
                    .VC1 = Format((Int(InData(LoopA + 6) / 100) / 10), "0.0")
                Else
                    .VC1 = Format((Int(InData(LoopA + 6) / 10) / 100), "0.00")
                End If
                If InData(LoopA + 7) > 10000 Then
                    .VA2 = Format((Int(InData(LoopA + 7) / 100) / 10), "0.0")
                Else
                    .VA2 = Format((Int(InData(LoopA + 7) / 10) / 100), "0.00")
                End If
                If InData(LoopA + 8) > 10000 Then
                    .VB2 = Format((Int(InData(LoopA + 8) / 100) / 10), "0.0")
                Else
                    .VB2 = Format((Int(InData(LoopA + 8) / 10) / 100), "0.00")
                End If
                If InData(LoopA + 9) > 10000 Then
                    .VC2 = Format((Int(InData(LoopA + 9) / 100) / 10), "0.0")
                Else
                    .VC2 = Format((Int(InData(LoopA + 9) / 10) / 100), "0.00")
                End If

                ' Currents in words 10 to 15 carry one implied decimal, so 1234 shows as 123.4.
                .IA = Format(InData(LoopA + 10) / 10, "0.0")
                .IB = Format(InData(LoopA + 11) / 10, "0.0")
                .IC = Format(InData(LoopA + 12) / 10, "0.0")
                .IA2 = Format(InData(LoopA + 13) / 10, "0.0")
                .IB2 = Format(InData(LoopA + 14) / 10, "0.0")
                .IC2 = Format(InData(LoopA + 15) / 10, "0.0")
                ' Frequencies carry two implied decimals, so 5000 shows as 50.00.
                .Frequency1 = Format(InData(LoopA + 16) / 100, "0.00")
                .Frequency2 = Format(InData(LoopA + 17) / 100, "0.00")
                ' The power factor word goes through Cint16 before scaling by 1/100.
                .PF = Format(Cint16(InData(LoopA + 18)) / 100, "0.00")
                ' Word 20 is the high half and word 19 the low half of a 32-bit value: high 15 and
                ' low 16960 give 15 * 65536 + 16960 = 1000000, shown as 100000.0 after Cint32 and
                ' the division by 10.
                .kW = Format(Cint32(CUInt(InData(LoopA + 20) * 65536.0 + InData(LoopA + 19))) / 10, "0.0")
                ' The low byte of word 21 indexes the S1 status tables, and the high byte indexes
                ' the S2 tables.
                .VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(LoopA + 21) And &HFFS)
                .VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(LoopA + 21) \ 256)
            End With
            i += 1

        Next LoopA

        ' Reorders the records after decoding. With fewer than 199 records, or when LoopTimes is
        ' 0, the whole array is reversed. Otherwise the first LoopTimes entries and the rest are
        ' reversed separately: with 200 records and LoopTimes 3, the order becomes 2, 1, 0, 199,
        ' 198 ... 3.
        If TotalNo < 199 Then
            Array.Reverse(EventRecord)
        Else
            If LoopTimes = 0 Then
                Array.Reverse(EventRecord)
            Else
                ' LoopTimes must lie between 0 and TotalNo here, because Array.Reverse throws when
                ' the range falls outside the array.
                Array.Reverse(EventRecord, 0, LoopTimes)
                Array.Reverse(EventRecord, LoopTimes, TotalNo - LoopTimes)
            End If
        End If

        RaiseEvent ReadOverEvent()

        Return True
    End Function
 #Region "事件描述"
    ''' <summary>
    ''' Raised by ClearEvent only after both header words are written.
    ''' </summary>
    Public Event Clear_Event()
    '事件存储类型
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    ''' <summary>
    ''' Indexed by the high byte of record word 0; the same value picks the item table in
    ''' ReadEventlogF (0 action, 1 warning, 2 fault, 3 operation).
    ''' </summary>
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    '动作类型信息
    Public 动作_Info_C() As String = {"MS1合闸输出", "MS2合闸输出", "分闸输出", "MS1同步合闸", "MS2同步合闸", "NEL1卸载", "NEL2卸载", "NEL3卸载",
                                      "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式",
                                      "保留", "保留", "BPS1合闸输出", "BPS2合闸输出", "旁路分闸输出", "BPS1同步合闸", "BPS2同步合闸", "保留", "保留"}
    ''' <summary>
    ''' Item texts for type 0; the position is the low byte of word 0, and the three language tables
    ''' keep the same positions.
    ''' </summary>
    Public 动作_Info_TW() As String = {"MS1合閘輸出", "MS2合閘輸出", "分閘輸出", "MS1同步合閘", "MS2同步合閘", "NEL1卸載", "NEL2卸載", "NEL3卸載",
                                      "發電機組開機", "S1發電機組開機", "S2發電機組開機", "發電機組停機", "S1發電機組停機", "S2發電機組停機", "自動模式", "手動模式",
                                      "保留", "保留", "BPS1合閘輸出", "BPS2合閘輸出", "旁路分閘輸出", "BPS1同步合閘", "BPS2同步合閘", "保留", "保留"}
    Public 动作_Info_E() As String = {"MS1 Closing ", "MS2 Closing", "Main Opening", "MS1 Sync Closing", "MS2 Sync Closing", "NEL 1 UnLoad", "NEL 2 UnLoad", "NEL 3 UnLoad",
                                      "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode",
                                      "Reserved", "Reserved", "BPS1 Closing ", "BPS2 Closing", "Bypass Opening", "BPS1 Sync Closing", "BPS2 Sync Closing", "Reserved", "Reserved"}

    '警告信息
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "保留", "保留", "保留",
                                      "同侧电源并联警告", "S1 PT断线", "S2 PT断线", "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告",
                                      "输入4通信失败警告", "输入5通信失败警告", "输入6通信失败警告", "输出1通信失败警告", "输出2通信失败警告",
                                      "输出3通信失败警告", "负载开关投切失败", "接地故障警告", "负载开关脱扣报警", "保留", "保留", "保留",
                                      "保留", "保留", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' Item texts for type 1, indexed the same way as the other item tables.
    ''' </summary>
    Public 警告_Info_TW() As String = {"S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", "保留", "保留", "保留", "同側電源幷聯警告", "S1 PT斷線", "S2 PT斷線",
                                       "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告","輸入4通信失敗警告", "輸入5通信失敗警告", "輸入6通信失敗警告",
                                       "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", "負載開關投切失敗", "接地故障警告", "負載開關脫扣報警",
                                       "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留", "保留"}
    Public 警告_Info_E() As String = {"S1 OverCurrent Warn", "S2 OverCurrent Warn", "Forced Open Warn", "Reserved", "Reserved", "Reserved",
                                       "ParallelPowerSupply", "S1 PT Wire Broken", "S2 PT Wire Broken", "In1 Com. Fail Warn", "In2 Com. Fail Warn",
                                       "In3 Com. Fail Warn", "In4 Com. Fail Warn", "In5 Com. Fail Warn", "In6 Com. Fail Warn", "Out1 Com. Fail Warn",
                                       "Out2 Com. Fail Warn", "Out3 Com. Fail Warn", "Load SWTransferFail", "Earth Fault Warn", "LoadSW BreakerTrip",
                                       "Reserved", "Reserved", "Reserved", "Reserved","Reserved", "Reserved", "Reserved", "Reserved","Reserved"}

    '故障信息
    Public 故障_Info__C() As String = {"S1合闸失败", "S1分闸失败", "S2合闸失败", "S2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸",
                                       "强制分断故障", "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警", "保留", "S1负载端无电", "S2负载端无电",
                                       "S2开关脱扣报警", "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输入4通信失败故障",
                                       "输入5通信失败故障", "输入6通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", 
                                       "负载开关投切失败", "接地故障", "QTIE合闸失败", "QTIE分闸失败", "QTIE开关脱扣报警", "负载开关脱扣报警","保留", "保留", "保留"}
    ''' <summary>
    ''' Item texts for type 2; the Simplified Chinese table in this group is named 故障_Info__C, with
    ''' a double underscore.
    ''' </summary>
    Public 故障_Info_TW() As String = {"S1合閘失敗", "S1分閘失敗", "S2合閘失敗", "S2分閘失敗", "S1負載過流跳閘", "S2負載過流跳閘",
                                       "强制分斷故障", "S1發電機組故障", "S2發電機組故障", "S1開關脫扣報警", "保留", "S1負載端無電", "S2負載端無電",
                                       "S2開關跳脫警報", "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸入4通信失敗故障",
                                       "輸入5通信失敗故障", "輸入6通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障",
                                       "負載開關投切失敗", "接地故障", "QTIE投入失敗", "QTIE切離失敗", "QTIE開關跳脫警報", "負載開關跳脫警報", "保留", "保留", "保留"}
    Public 故障_Info_E() As String = {"S1 Failed To Close ", "S1 Failed To Open ", "S2 Failed To Close ", "S2 Failed To Open ", "S1 OverCurrent Trip", "S2 OverCurrent Trip",
                                       "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "S1 BreakerTrip Alarm", "Reserved", "S1 Load End Dead", "S2 Load End Dead",
                                       "S2 BreakerTrip Alarm", "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", "In 4 Com. Fault",
                                       "In 5 Com. Fault", "In 6 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", 
                                       "LoadSWTransferFault", "Earth Fault", "QTIE Failed ToClose  ", "QTIE Failed To Open", "QTIE BreakerTrip ", "LoadSW BreakerTrip", "Reserved", "Reserved", "Reserved"}

    '操作信息
    Public 操作_Info_C() As String = {"手动操作MS1合闸", "手动操作MS2合闸", "手动操作主开关分闸", "保留", "手动操作BPS1合闸", "手动操作BPS2合闸", 
                                      "手动操作旁路分闸", "保留", "保留", "保留", "保留", "遥控操作MS1合闸", "遥控操作MS2合闸", "遥控操作主开关分闸", 
                                      "保留", "遥控操作BPS1合闸", "遥控操作BPS2合闸", "遥控操作旁路分闸", "保留", "保留", "保留", "保留"}
    ''' <summary>
    ''' Item texts for type 3, indexed by the low byte of word 0.
    ''' </summary>
    Public 操作_Info_TW() As String = {"手動操作MS1合閘", "手動操作MS2合閘", "手動操作主開關分閘", "保留", "手動操作BPS1合閘", "手動操作BPS2合閘",
                                      "手動操作旁路分閘", "保留", "保留", "保留", "保留", "遙控操作MS1合閘", "遙控操作MS2合閘", "遙控操作主開關分閘", 
                                      "保留", "遙控操作BPS1合閘", "遙控操作BPS2合閘", "遙控操作旁路分閘", "保留", "保留", "保留", "保留"}
    Public 操作_Info_E() As String = {"Manual Key MS1 Close", "Manual Key MS2 Close", "Manual Key Main Open", "Reserved", "ManualKey BPS1 Close", "ManualKey BPS2 Close", 
                                      "ManualKey BypassOpen", "Reserved", "Reserved", "Reserved", "Reserved", "Remote Key MS1 Close", "Remote Key MS2 Close", "Remote Key Main Open", 
                                       "Reserved", "RemoteKey BPS1 Close", "RemoteKey BPS2 Close", "RemoteKey BypassOpen", "Reserved", "Reserved", "Reserved", "Reserved"}

    '市电,发电电压状况
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1过压", "S1欠压", "S1过频", "S1欠频", "S1缺相", "S1逆相序"}
    ''' <summary>
    ''' S1 status texts, indexed by the low byte of record word 21.
    ''' </summary>
    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1過壓", "S1欠壓", "S1過頻", "S1欠頻", "S1缺相", "S1逆相序"}
    Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq", 
                                         "S1 Under Freq", "S1 Phase Loss", "S1Inv.PhaseSeq"}

    ''' <summary>
    ''' S2 status texts, indexed by the high byte of record word 21.
    ''' </summary>
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2过压", "S2欠压", "S2过频", "S2欠频", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2過壓", "S2欠壓", "S2過頻", "S2欠頻", "S2缺相", "S2逆相序"}
    Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq", 
                                         "S2 Under Freq", "S2 Phase Loss", "S2Inv.PhaseSeq"}

#End Region

    ''' <summary>
    ''' Writes 0 with function code 6 to EventAddr and then to EventAddr + 1, the two words that
    ''' ReadEventlogF reads as count and LoopTimes. It stops at the first failed write, and
    ''' Clear_Event is raised only when both writes succeed.
    ''' </summary>
    Public Function ClearEvent() As Boolean

        ' Unit address 0 is passed here, unlike the ModAddr used by ReadEventlogF.
        If ReadWriteData(0, 6, EventAddr, 0) = False Then Return False
        If ReadWriteData(0, 6, EventAddr + 1, 0) = False Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function

End Module
