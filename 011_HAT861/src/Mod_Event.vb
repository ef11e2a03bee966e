' Reads the device's event log through ReadWriteData, decodes each 25-word record into display
' strings, and can also clear the log. ReadEventlogF first reads a two-word header at EventAddr
' holding the record count and the newest-record index. It then sizes the shared EventRecord array
' and reads every record in one block starting two words later, decoding each one from InData.
' Type, item and voltage-status codes become text through GetDisplayStr and the simplified
' Chinese, traditional Chinese and English tables at the end of the module. After reordering the
' array it raises ReadOverEvent; ClearEvent zeroes the same two header words and raises
' Clear_Event.
Imports NorleNix

Module Mod_Event
    ''' <summary>
    ''' Word offsets inside one 25-word record. ReadEventlogF uses literal offsets (i + n) that must
    ''' stay in step with these values; 低位/高位 mark the low and high 16-bit halves of each power
    ''' value.
    ''' </summary>
    Public Enum Event_Index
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
        IA2 = 13
        IB2 = 14
        IC2 = 15
        频率1 = 16
        频率2 = 17
        功率因数 = 18
        功率因数2 = 19
        功率低位 = 20
        功率高位 = 21
        功率2低位 = 22
        功率2高位 = 23
        S1S2电压情况 = 24
    End Enum
    ''' <summary>
    ''' One decoded record. Every field holds display text, not a number, so the numeric scaling is
    ''' fixed at decode time.
    ''' </summary>
    Public Structure _EventRecord
        Dim EventType As String ''事件类型 
        Dim EventItem As String '事件项目
        Dim EventTime As String '时间

        Dim VA1 As String
        Dim VB1 As String
        Dim VC1 As String

        Dim VA2 As String
        Dim VB2 As String
        Dim VC2 As String

        Dim IA As String
        Dim IB As String
        Dim IC As String
        Dim IA2 As String
        Dim IB2 As String
        Dim IC2 As String
        Dim Frequency1 As String
        Dim Frequency2 As String
        Dim PF As String
        Dim PF2 As String
        Dim kW As String
        Dim kW2 As String
        Dim VoltStatus1 As String
        Dim VoltStatus2 As String
    End Structure

    ''' <summary>
    ''' The count word sits at this address, the newest-record index at the next address, and record
    ''' data begins two words after it.
    ''' </summary>
    Public Const EventAddr As UInteger = &H2710  '事件记录起始地址
    ''' <summary>
    ''' Filled by ReadEventlogF before ReadOverEvent is raised. After a successful read with no
    ''' records it holds one element whose fields are all Nothing.
    ''' </summary>
    Public EventRecord() As _EventRecord


    Public Event ReadOverEvent()

    '事件记录读取,触发GUI更新显示
    Public Function ReadEventlogF() As Boolean
        Dim i As Int16
        Dim Length As Int16 = 25           '一条记录25个值
        Dim Count As Int16 '事件记录总数
        Dim j, LastIndex As Int16
        Dim Tmp_Value As UInt16

        ' Header read: InData(0) is the record count and InData(1) the newest-record index. On a
        ' failed read the method returns False, and EventRecord keeps whatever it held before.
        If Not ReadWriteData(Common.ModAddr, &H3, EventAddr, 2, 0, -1, 100) Then Return False
        Count = InData(0)
        LastIndex = InData(1)    '最新记录的索引号

        ' With no records the array is reset and True is returned without raising ReadOverEvent,
        ' so listeners are not told about an empty log.
        If Count = 0 Then               '没有记录
            ReDim EventRecord(0)
            Return True
        End If

        ReDim EventRecord(Count - 1)
        ' Fetches all records in one request of Length * Count words. For 3 records that is 75
        ' words, with record k starting at InData(25 * k).
        If Not ReadWriteData(Common.ModAddr, &H3, EventAddr + 2, Length * Count, 0, 10, 90) Then Return False

        j = 0
        ' i walks record start offsets in InData (0, 25, 50, …), while j counts the matching
        ' EventRecord slot.
        For i = 0 To Count * Length - 1 Step Length
            EventRecord(j).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(i) >> 8)

            ' The high byte of word 0 selects the item table and the low byte indexes into it. A
            ' high byte outside 0–3 matches no case, so EventItem stays Nothing.
            Select Case InData(i) >> 8   '高8位

                Case 0
                    EventRecord(j).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(i) And &HFF)
                Case 1
                    EventRecord(j).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(i) And &HFF)
                Case 2
                    EventRecord(j).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(i) And &HFF)
                Case 3
                    EventRecord(j).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(i) And &HFF)


            End Select

            ' Date and time are packed as two bytes per word: year/month in word 1, day/hour in
            ' word 2, minute/second in word 3, low byte first. For example, word 1 = &H0718 gives
            ' year 24 and month 7, so the text starts "2024-07". Right(…, 2) keeps only the last
            ' two digits of any byte of 100 or more.
            EventRecord(j).EventTime = "20" & Microsoft.VisualBasic.Right(Format(InData(i + 1) And &HFF, "00"), 2) & _
                                 "-" & Microsoft.VisualBasic.Right(Format(InData(i + 1) >> 8, "00"), 2) & "-" & _
                                 Microsoft.VisualBasic.Right(Format(InData(i + 2) And &HFF, "00"), 2) & " " & _
                                 Microsoft.VisualBasic.Right(Format(InData(i + 2) >> 8, "00"), 2) & ":" & _
                                 Microsoft.VisualBasic.Right(Format(InData(i + 3) And &HFF, "00"), 2) & ":" & _
                                 Microsoft.VisualBasic.Right(Format(InData(i + 3) >> 8, "00"), 2)

            ' Voltages use two display scales and truncate rather than round. Raw 23015 is above
            ' 10000, so Int(230.15) = 230 and it shows as "23.0". Raw 9999 gives Int(999.9) = 999
            ' and shows as "9.99".
            If InData(i + 4) > 10000 Then
                EventRecord(j).VA1 = Format(Int(InData(i + 4) / 100) / 10, "0.0")
            Else
                EventRecord(j).VA1 = Format(Int(InData(i + 4) / 10) / 100, "0.00")
            End If

            If InData(i + 5) > 10000 Then
                EventRecord(j).VB1 = Format(Int(InData(i + 5) / 100) / 10, "0.0")
            Else
                EventRecord(j).VB1 = Format(Int(InData(i + 5) / 10) / 100, "0.00")
            End If


            If InData(i + 6) > 10000 Then
                EventRecord(j).VC1 = Format(Int(InData(i + 6) / 100) / 10, "0.0")
            Else
                EventRecord(j).VC1 = Format(Int(InData(i + 6) / 10) / 100, "0.00")
            End If

            If InData(i + 7) > 10000 Then
                EventRecord(j).VA2 = Format(Int(InData(i + 7) / 100) / 10, "0.0")
            Else
                EventRecord(j).VA2 = Format(Int(InData(i + 7) / 10) / 100, "0.00")
            End If

            If InData(i + 8) > 10000 Then
                EventRecord(j).VB2 = Format(Int(InData(i + 8) / 100) / 10, "0.0")
            Else
                EventRecord(j).VB2 = Format(Int(InData(i + 8) / 10) / 100, "0.00")
            End If

            If InData(i + 9) > 10000 Then
                EventRecord(j).VC2 = Format(Int(InData(i + 9) / 100) / 10, "0.0")
            Else
                EventRecord(j).VC2 = Format(Int(InData(i + 9) / 10) / 100, "0.00")
            End If

            ' Each current word is divided by 10 and shown with one decimal, so raw 125 displays
            ' as "12.5".
            EventRecord(j).IA = Format(InData(i + 10) / 10, "0.0")
            EventRecord(j).IB = Format(InData(i + 11) / 10, "0.0")
            EventRecord(j).IC = Format(InData(i + 12) / 10, "0.0")
            EventRecord(j).IA2 = Format(InData(i + 13) / 10, "0.0")
            EventRecord(j).IB2 = Format(InData(i + 14) / 10, "0.0")
            EventRecord(j).IC2 = Format(InData(i + 15) / 10, "0.0")

            ' Frequency words are in hundredths, so raw 5002 displays as "50.02".
            EventRecord(j).Frequency1 = Format(InData(i + 16) / 100, "0.00")
            EventRecord(j).Frequency2 = Format(InData(i + 17) / 100, "0.00")
            ' Power factor words go through Cint16 before the division by 100.
            EventRecord(j).PF = Format(Cint16(InData(i + 18)) / 100, "0.00")
            EventRecord(j).PF2 = Format(Cint16(InData(i + 19)) / 100, "0.00")
            ' The high word is scaled by 65536.0 and added to the low word. High 1 and low 10 give
            ' 65546, which passes through Cint32 and is then divided by 10.
            EventRecord(j).kW = (Format(Cint32(InData(i + 21) * 65536.0 + InData(i + 20)) / 10, "0.0"))
            EventRecord(j).kW2 = (Format(Cint32(InData(i + 23) * 65536.0 + InData(i + 22)) / 10, "0.0"))
            ' Word 24 carries two status codes: the low byte for S1 and the high byte for S2.
            EventRecord(j).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(i + 24) And &HFF)
            EventRecord(j).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(i + 24) >> 8)

            j = j + 1

        Next

        ' Reorders the records decoded in storage order. Below 199 records, or when the newest
        ' index is 0, the whole array is reversed. Otherwise each side of LastIndex is reversed on
        ' its own: with 200 records r0..r199 and LastIndex 50, the result is r49..r0 followed by
        ' r199..r50.
        If Count < 199 Then
            Array.Reverse(EventRecord)                '数组反转
        Else
            If LastIndex = 0 Then
                Array.Reverse(EventRecord)
            Else
                Array.Reverse(EventRecord, 0, LastIndex)               '数组反转
                Array.Reverse(EventRecord, LastIndex, Count - LastIndex)               '数组反转
            End If
        End If

        ' Raised only after every record is decoded and reordered, so handlers see the final
        ' EventRecord contents.
        RaiseEvent ReadOverEvent()
        Return True
    End Function

    ''' <summary>
    ''' Raised by ClearEvent once both header writes have succeeded.
    ''' </summary>
    Public Event Clear_Event()
    '清除事件记录

    Public Function ClearEvent() As Boolean

        ' Writes 0 with function code 6 to the count word and then to the newest-index word. A
        ' failure on the first write returns False before the second write is sent and before
        ' Clear_Event is raised.
        If Not ReadWriteData(0, 6, &H2710, 0, 0, -1, 100) Then Return False

        If Not ReadWriteData(0, 6, &H2711, 0, 0, -1, 100) Then Return False


        RaiseEvent Clear_Event()

        Return True

    End Function


    ''' <summary>
    ''' Indexed by the high byte of record word 0. Entries in the _C, _TW and _E arrays must stay in
    ''' the same order, because GetDisplayStr receives all three together with one index.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    ''' <summary>
    ''' Indexed by the low byte of word 0 when the type byte is 0. "保留"/"Reserved" entries hold
    ''' their positions so that later codes still line up.
    ''' </summary>
    Public 动作_Info_C() As String = {"QS1合闸输出", "QS2合闸输出", "分闸输出", "QS1同步合闸", "QS2同步合闸", "NEL1跳闸",
                                      "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机",
                                    "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "就地模式", "保留",
                                    "保留", "QTIE同步合闸", "QTIE合闸输出", "QTIE分闸输出", "QS1分闸输出", "QS2分闸输出"}
    Public 动作_Info_TW() As String = {"QS1合閘輸出", "QS2合閘輸出", "分閘輸出", "QS1同步合閘", "QS2同步合閘", "NEL1跳閘", "NEL2跳閘", "NEL3跳閘", _
                             "發電機組開機", "S1發電機組開機", "S2發電機組開機", "發電機組停機", "S1發電機組停機", "S2發電機組停機", _
                             "自動模式", "手動模式", "就地模式", "保留", "保留", _
                              "QTIE同步合閘", "QTIE合閘輸出", "QTIE分閘輸出", "QS1分閘輸出", "QS2分閘輸出"}

    Public 动作_Info_E() As String = {"Closing QS1", "Closing QS2", "Opening", "Sync Closing QS1", "Sync Closing QS2", "NEL1 Trip", "NEL2 Trip", "NEL3 Trip", _
                                     "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", _
    "Auto Mode", "Manual Mode", "Local Mode", "Reserved", "Reserved", _
        "Sync Closing QTIE", "Closing QTIE", "Opening QTIE", "Opening QS1", "Opening QS2"}

    ''' <summary>
    ''' Used for type byte 1. Position matters, so entries cannot be removed without shifting the
    ''' codes that follow.
    ''' </summary>
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "过载警告",
                                     "电池过压警告", "同步失败警告", "S1 PT断线", "S2 PT断线", "接地故障警告"}
    Public 警告_Info_TW() As String = {"S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", "過載警告",
                                     "電池過壓警告", "同步失敗警告", "S1 PT斷綫", "S2 PT斷綫", "接地故障警告"}
    Public 警告_Info_E() As String = {"S1 OverCurrent Warn", "S2 OverCurrent Warn", "Forced Open Warn", "Over Load Warn", _
                                      "Reserved", "Sync Fail Warn", "S1 PT Wire Broken", "S2 PT Wire Broken", "Earth Fault Warn"}

    ''' <summary>
    ''' Used for type byte 2. Like the other item tables, it is looked up by position.
    ''' </summary>
    Public 故障_Info__C() As String = {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", _
                                    "强制分断故障报警", "发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", _
                                   "保留", "保留", "保留", "保留", "保留", "接地故障", "QTIE合闸失败", "QTIE分闸失败", "QS1开关脱扣故障", "QS2开关脱扣故障", "开关并联报警", "QTIE开关脱扣报警", "QS1接地&过流故障", "QS2接地&过流故障", "接地故障"}
    Public 故障_Info_TW() As String = {"QS1合閘失敗", "QS1分閘失敗", "QS2合閘失敗", "QS2分閘失敗", "S1負載過流跳閘", "S2負載過流跳閘", _
                                    "强制分斷故障報警", "發電機組故障", "S2發電機組故障", "開關脫扣報警", "同步失敗故障", _
                               "保留", "保留", "保留", "保留", "保留", "接地故障", "QTIE合閘失敗", "QTIE分閘失敗", "QS1開關脫扣故障", "QS2開關脫扣故障", "開關幷聯報警", "QTIE開關脫扣報警", "QS1接地&過流故障", "QS2接地&過流故障", "接地故障"}
    Public 故障_Info_E() As String = {"QS1 Failed to Close", "QS1 Failed to Open ", "QS2 Failed to Close", "QS2 Failed to Open ", "S1 OverCurrent Trip", "S2 OverCurrent Trip", _
                                      "Forced Open Fault", "Genset Fault", "S2 Genset Fault", "Switch Trip Fault", "Sync Fail Fault", _
                                       "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", "Earth Fault", "QTIE Failed to Close", "QTIE Failed to Open ", "QS1 Trip Fault", "QS2 Trip Fault", "Switch Parallel Time", "QTIE Trip Fault", "QS1 EF&OC Fault", "QS2 EF&OC Fault", "Earth Fault"}

    ''' <summary>
    ''' Used for type byte 3. The first seven entries are manual key actions and the next seven are
    ''' remote or automatic ones.
    ''' </summary>
    Public 操作_Info_C() As String = {"手动操作按键OOO", "手动操作按键00I", "手动操作按键I00", "手动操作按键II0", "手动操作按键0II", _
                                       "手动操作按键I0I", "手动操作按键0I0", _
                                       "遙控操作按鍵OOO", "遙控操作按鍵00I", "遙控操作按鍵I00", "遙控操作按鍵II0", "遙控操作按鍵0II", "遙控操作按鍵I0I", "遙控操作按鍵0I0"}
    Public 操作_Info_TW() As String = {"手動操作按鍵OOO", "手動操作按鍵00I", "手動操作按鍵I00", "手動操作按鍵II0", "手動操作按鍵0II", _
                                        "手動操作按鍵I0I", "手動操作按鍵0I0", _
                                        "遙控操作按鍵OOO", "遙控操作按鍵00I", "遙控操作按鍵I00", "遙控操作按鍵II0", "遙控操作按鍵0II", "遙控操作按鍵I0I", "遙控操作按鍵0I0"}
    Public 操作_Info_E() As String = {"Manual Key OOO", "Manual Key 00I", "Manual Key I00", "Manual Key II0", "Manual Key 0II", _
                                       "Manual Key I0I", "Manual Key 0I0", _
                                       "Auto Action OOO", "Auto Action 00I", "Auto Action I00", "Auto Action II0", "Auto Action 0II", "Auto Action I0I", "Auto Action 0I0"}

    ''' <summary>
    ''' S1 status texts, indexed by the low byte of record word 24. The S2 tables that follow are
    ''' indexed by the high byte in the same order.
    ''' </summary>
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", _
                                         "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", _
                                           "S1頻率過高", "S1頻率過低", "S1欠相", "S1逆相序"}
    Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", _
                                         "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}

    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", _
                                      "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", _
                                          "S2頻率過高", "S2頻率過低", "S2欠相", "S2逆相序"}
    Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", _
                                         "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}




End Module
