' Reads a device's event log into display records and can clear the log. ReadEventlogF reads a
' count word and a pointer word at EventAddr, then reads every record as 24 words each. It decodes
' each record's packed bytes and scaled values into strings, using the language-table arrays at
' the bottom, and reorders the array. Consumers read the shared EventRecord array after
' ReadOverEvent fires. ClearEvent zeroes the same two header words and raises Clear_Event.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Module Mod_Event_835S
    ''' <summary>
    ''' Register base of the log: the count sits here, the pointer at +1, and record words start at
    ''' +2.
    ''' </summary>
    Public Const EventAddr As UInteger = 10000
    ''' <summary>
    ''' Every field holds display text. Numeric registers are either assigned directly, so they
    ''' become their decimal text, or formatted with their scale.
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
        Public Frequency1 As String
        Public Frequency2 As String
        Public PF As String
        Public kW As String
        Public VoltStatus1 As String
        Public VoltStatus2 As String
        Public VA3 As String
        Public VB3 As String
        Public VC3 As String
        Public Frequency3 As String
        Public VoltStatus3 As String
    End Structure
    ''' <summary>
    ''' Filled only by ReadEventlogF. It holds one slot per logged event, or a single empty slot
    ''' when the log is empty.
    ''' </summary>
    Public EventRecord() As _EventRecord
    ''' <summary>
    ''' Raised only after a nonempty log has been fully decoded and reordered, so handlers can read
    ''' EventRecord.
    ''' </summary>
    Public Event ReadOverEvent()
    ''' <summary>
    ''' Raised only after both header writes in ClearEvent succeed.
    ''' </summary>
    Public Event Clear_Event()
    ''' <summary>
    ''' Word offsets inside one 24-word record, counted from BaseAddr. Several words pack two byte
    ''' fields, which the low-byte and high-byte masks split apart.
    ''' </summary>
    Public Enum Event_Index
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
        频率1
        频率2
        功率因数
        功率低位
        功率高位
        S1S2电压情况
        VA3
        VB3
        VC3
        频率3
        S3电压情况
    End Enum
    ''' <summary>
    ''' Returns False as soon as either read fails, leaving EventRecord as it was or only resized.
    ''' Returns True both for an empty log and after decoding.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim StartAddr As Short, EventCount As Short, BaseAddr As Short
        Dim StartPtr As Short, i As UShort
        Dim EventTotal As Short

        ' Despite its name, this is the record stride in words and matches the 24 members of
        ' Event_Index.
        StartAddr = 24
        ' The header read leaves the event count in InData(0) and the pointer in InData(1).
        If ReadWriteData(ModAddr, 3, EventAddr, 2, 0, -1, 100) = False Then Return False

        EventTotal = InData(0)
        StartPtr = InData(1)
        ' With no events the array is left with one slot whose fields are all Nothing, and
        ' ReadOverEvent is not raised.
        If EventTotal = 0 Then
            ReDim EventRecord(0)
            Return True
        Else
            ReDim EventRecord(EventTotal - 1)
            ' All records come back in one read. For example, three events means 72 words from
            ' address 10002, and InData is then overwritten, including the header words already
            ' copied.
            If ReadWriteData(ModAddr, 3, EventAddr + 2, EventTotal * StartAddr, 0, 10, 90) = False Then Return False

            EventCount = 0
            ' BaseAddr steps by the stride. With three events it takes 0, 24 and 48, while
            ' EventCount indexes the slot being filled.
            For BaseAddr = 0 To EventTotal * StartAddr - 1 Step StartAddr
                ' The high byte of the first word chooses the event category, and the low byte
                ' indexes the message list of that category.
                EventRecord(EventCount).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(BaseAddr) >> 8)

                ' A category byte outside 0 to 3 matches no case, so EventItem stays Nothing for
                ' that record.
                Select Case (InData(BaseAddr) >> 8)
                    Case 0
                        EventRecord(EventCount).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(BaseAddr) And &HFF)
                    Case 1
                        EventRecord(EventCount).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(BaseAddr) And &HFF)
                    Case 2
                        EventRecord(EventCount).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(BaseAddr) And &HFF)
                    Case 3
                        EventRecord(EventCount).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(BaseAddr) And &HFF)
                End Select

                With EventRecord(EventCount)
                    ' Each time word packs two fields, low byte first: year and month, day and
                    ' hour, minute and second. Each byte is padded to two digits and trimmed to
                    ' its last two. For example, a minute/second word of &H1E0F gives "15:30".
                    .EventTime = "20" + Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.年月) And &HFF, "00"), 2) + "-" + _
                                 Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.年月) >> 8, "00"), 2) + "-" + _
                                 Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.日时) And &HFF, "00"), 2) + " " + _
                                 Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.日时) >> 8, "00"), 2) + ":" + _
                                 Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.分秒) And &HFF, "00"), 2) + ":" + _
                                 Microsoft.VisualBasic.Right(Format(InData(BaseAddr + Event_Index.分秒) >> 8, "00"), 2)
                End With

                ' Voltages are copied unscaled, while currents, frequencies, power factor and
                ' power below are fixed-point values.
                EventRecord(EventCount).VA1 = InData(BaseAddr + Event_Index.VA1)
                EventRecord(EventCount).VB1 = InData(BaseAddr + Event_Index.VB1)
                EventRecord(EventCount).VC1 = InData(BaseAddr + Event_Index.VC1)

                EventRecord(EventCount).VA2 = InData(BaseAddr + Event_Index.VA2)
                EventRecord(EventCount).VB2 = InData(BaseAddr + Event_Index.VB2)
                EventRecord(EventCount).VC2 = InData(BaseAddr + Event_Index.VC2)

                ' Currents are stored in tenths, so a raw 125 shows as "12.5".
                EventRecord(EventCount).IA = Format(InData(BaseAddr + Event_Index.IA) / 10, "0.0")
                EventRecord(EventCount).IB = Format(InData(BaseAddr + Event_Index.IB) / 10, "0.0")
                EventRecord(EventCount).IC = Format(InData(BaseAddr + Event_Index.IC) / 10, "0.0")

                ' Frequencies are stored in hundredths, so a raw 5000 shows as "50.00".
                EventRecord(EventCount).Frequency1 = Format(InData(BaseAddr + Event_Index.频率1) / 100, "0.00")
                EventRecord(EventCount).Frequency2 = Format(InData(BaseAddr + Event_Index.频率2) / 100, "0.00")

                ' The power factor word goes through Cint16 before scaling by 100, unlike the
                ' frequencies.
                EventRecord(EventCount).PF = Format(Cint16(InData(BaseAddr + Event_Index.功率因数)) / 100, "0.00")
                ' Power spans two words: the high word times 65536 plus the low word. The result
                ' goes through Cint32 and is then shown in tenths.
                EventRecord(EventCount).kW = Format(Cint32(InData(BaseAddr + Event_Index.功率高位) * 65536.0 + InData(BaseAddr + Event_Index.功率低位)) / 10, "0.0")
                ' One word carries two status codes: the low byte indexes the S1 table and the
                ' high byte the S2 table.
                EventRecord(EventCount).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(BaseAddr + Event_Index.S1S2电压情况) And &HFF)
                EventRecord(EventCount).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(BaseAddr + Event_Index.S1S2电压情况) >> 8)

                EventRecord(EventCount).VA3 = InData(BaseAddr + Event_Index.VA3)
                EventRecord(EventCount).VB3 = InData(BaseAddr + Event_Index.VB3)
                EventRecord(EventCount).VC3 = InData(BaseAddr + Event_Index.VC3)
                EventRecord(EventCount).Frequency3 = Format(InData(BaseAddr + Event_Index.频率3) / 100, "0.00")

                ' Only the low byte of the S3 status word is used.
                EventRecord(EventCount).VoltStatus3 = GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, InData(BaseAddr + Event_Index.S3电压情况) And &HFF)

                EventCount += 1
            Next

            ' Below 199 events the whole array is simply reversed. From 199 on, the pointer splits
            ' it into two runs that are reversed separately.
            If EventTotal < 199 Then
                Array.Reverse(EventRecord)
            Else
                If StartPtr = 0 Then
                    Array.Reverse(EventRecord)
                Else
                    ' Example with 200 events and a pointer of 50: slots 0 to 49 then hold records
                    ' 49 down to 0, and slots 50 to 199 hold records 199 down to 50. A pointer of
                    ' 0 falls back to a full reversal.
                    Array.Reverse(EventRecord, 0, StartPtr)
                    Array.Reverse(EventRecord, StartPtr, EventTotal - StartPtr)
                End If
            End If
            ' Raised only on this path, after reordering, so listeners never see records in read
            ' order.
            RaiseEvent ReadOverEvent()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Both header words are written with 0. If the first write succeeds and the second fails, the
    ''' count is zeroed but the pointer is not, and no event is raised.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        ClearEvent = False
        ' Code 6 writes the value argument 0 into the count word that ReadEventlogF reads first.
        If ReadWriteData(ModAddr, 6, EventAddr, 0, 0, -1, 100) = False Then Return False
        If ReadWriteData(ModAddr, 6, EventAddr + 1, 0, 0, -1, 100) = False Then Return False
        ' Raised only after both writes succeed.
        RaiseEvent Clear_Event()
        ClearEvent = True
    End Function

    ''' <summary>
    ''' The category byte indexes these lists. Each Chinese, Traditional Chinese and English trio is
    ''' passed to GetDisplayStr together and must stay the same length and order.
    ''' </summary>
    Public Event_Type_C() As String = New String(3) {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = New String(3) {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = New String(3) {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    ''' <summary>
    ''' The low byte of an action event indexes these 26 entries, 0 through 25.
    ''' </summary>
    Public 动作_Info_C() As String = New String(25) {"QS1合闸输出", "QS2合闸输出", "QS3合闸输出", "QTIE1合闸输出", "QTIE2合闸输出", "QS1分闸输出", "QS2分闸输出", "QS3分闸输出", "QTIE1分闸输出", "QTIE2分闸输出", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "S3发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "S3发电机组停机", "自动模式", "手动模式", "就地模式", "QS1同步合闸", "QS2同步合闸", "QS3同步合闸", "QTIE1同步合闸", "QTIE2同步合闸"}    '25
    Public 动作_Info_TW() As String = New String(25) {"QS1合閘輸出", "QS2合閘輸出", "QS3合閘輸出", "QTIE1合閘輸出", "QTIE2合閘輸出", "QS1分閘輸出", "QS2分閘輸出", "QS3分閘輸出", "QTIE1分閘輸出", "QTIE2分閘輸出", "發電機組開機", "S1發電機組開機", "S2發電機組開機", "S3發電機組開機", "發電機組停機", "S1發電機組停機", "S2發電機組停機", "S3發電機組停機", "自動模式", "手動模式", "就地模式", "QS1同步投入", "QS2同步投入", "QS3同步投入", "QTIE1同步投入", "QTIE2同步投入"}    '25
    Public 动作_Info_E() As String = New String(25) {"Closing QS1", "Closing QS2", "Closing QS3", "Closing QTIE1", _
                                                   "Closing QTIE2", "Opening QS1", "Opening QS2", "Opening QS3", "Opening QTIE1", "Opening QTIE2", _
                                                   "Genset Start", "S1 Genset Start", "S2 Genset Start", "S3 Genset Start", "Genset Stop", "S1 Genset Stop", _
                                                   "S2 Genset Stop", "S3 Genset Stop", "Auto Mode", "Manual Mode", "Local Mode", "Sync Closing QS1", "Sync Closing QS2", _
                                                   "Sync Closing QS3", "Sync Closing QTIE1", "Sync Closing QTIE2"}    '25

    ''' <summary>
    ''' The low byte of a warning event indexes these 10 entries.
    ''' </summary>
    Public 警告_Info_C() As String = New String(9) {"强制分断警告报警", "直流电源欠压警告", "直流电源过压警告", "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告", "同步失败警告"}   '9
    Public 警告_Info_TW() As String = New String(9) {"强制分斷警告報警", "直流電源欠壓警告", "直流電源過壓警告", "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告", "同步失敗警告"}   '9
    Public 警告_Info_E() As String = New String(9) {"Forced Open Warn", "DC UV Warn", "DC OV Warn", "In1 Com. Fail Warn", "In2 Com. Fail Warn", _
                                                        "In3 Com. Fail Warn", "Out1 Com. Fail Warn", "Out2 Com. Fail Warn", "Out3 Com. Fail Warn", "Sync Fail Warn"} '9

    ''' <summary>
    ''' The low byte of a fault event indexes these 28 entries.
    ''' </summary>
    Public 故障_Info__C() As String = New String(27) {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "QS3合闸失败", "QS3分闸失败", "QTIE1合闸失败", "QTIE1分闸失败", "QTIE2合闸失败", "QTIE2分闸失败", "强制分断故障", "开关脱扣报警", "QS1开关脱扣报警", "QS2开关脱扣报警", "QS3开关脱扣报警", "QTIE1开关脱扣报警", "QTIE2开关脱扣报警", "S1发电机组故障", "S2发电机组故障", "S3发电机组故障", "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障", "同步失败故障", "开关并联报警"}  '27
    Public 故障_Info_TW() As String = New String(27) {"QS1合閘失敗", "QS1分閘失敗", "QS2合閘失敗", "QS2分閘失敗", "QS3合閘失敗", "QS3分閘失敗", "QTIE1合閘失敗", "QTIE1分閘失敗", "QTIE2合閘失敗", "QTIE2分閘失敗", "强制分斷故障", "開關脫扣報警", "QS1開關脫扣報警", "QS2開關脫扣報警", "QS3開關脫扣報警", "QTIE1開關脫扣報警", "QTIE2開關脫扣報警", "S1發電機組故障", "S2發電機組故障", "S3發電機組故障", "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障", "同步失敗故障", "開關並聯報警"}  '27
    Public 故障_Info_E() As String = New String(27) {"QS1 Failed to Close", "QS1 Failed to Open", "QS2 Failed to Close", "QS2 Failed to Open", "QS3 Failed to Close", _
                    "QS3 Failed to Open", "QTIE1 Failed to Close", "QTIE1 Failed to Open", "QTIE2 Failed to Close", "QTIE2 Failed to Open", "Forced Open Fault", _
                    "Switch Trip Alarm", "QS1 Switch Trip Alarm", "QS2 Switch Trip Alarm", "QS3 Switch Trip Alarm", "QTIE1 Switch Trip Alarm", "QTIE2 Switch Trip Alarm", _
                    "S1 Genset Fault", "S2 Genset Fault", "S3 Genset Fault", "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", _
                    "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault", "Sync Fail Fault", "SwitchParallel Time"} '27

    ''' <summary>
    ''' The low byte of an operation event indexes these 8 entries, including the two reserved slots
    ''' at 3 and 7.
    ''' </summary>
    Public 操作_Info_C() As String = New String(7) {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"} '8
    Public 操作_Info_TW() As String = New String(7) {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"} '8
    Public 操作_Info_E() As String = New String(7) {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}   '8

    ''' <summary>
    ''' The status byte indexes these 10 entries. The S2 and S3 tables keep the same order, so one
    ''' code means the same condition for every source.
    ''' </summary>
    Public Volt_status1_C() As String = New String(9) {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Volt_status1_TW() As String = New String(9) {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1欠相", "S1逆相序"}
    Public Volt_status1_E() As String = New String(9) {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}

    Public Volt_status2_C() As String = New String(9) {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = New String(9) {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2欠相", "S2逆相序"}
    Public Volt_status2_E() As String = New String(9) {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}

    Public Volt_status3_C() As String = New String(9) {"S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序"}
    Public Volt_status3_TW() As String = New String(9) {"S3正常鑒別", "S3異常鑒別", "S3電壓正常", "S3無電壓", "S3電壓過高", "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3欠相", "S3逆相序"}
    Public Volt_status3_E() As String = New String(9) {"S3 Available", "S3 Unavailable", "S3 Available", "S3 Blackout", "S3 Over Volt", "S3 Under Volt", "S3 Over Freq ", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Seq Wrong"}
End Module
