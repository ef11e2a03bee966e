' Reads the device's event log through ReadWriteData, turns each raw record into display strings
' in the shared EventRecord array, and can also clear the log. ReadEventlogF first reads a
' two-word header at EventAddr holding a record count and an entry number. It then reads every
' record in one block and decodes each 24-word slice using the Event_Index offsets. Text comes
' from the parallel Chinese, Traditional Chinese and English tables at the bottom, picked through
' GetDisplayStr. After decoding it reorders the array and raises ReadOverEvent, and ClearEvent
' writes zero to the two header words and raises Clear_Event.
Imports NorleNix.Common
Imports NorleNix.SharedFun
Module Mod_Event_835
    ''' <summary>
    ''' &amp;H2710 is 10000. The header occupies words 10000 and 10001, and record data starts at
    ''' 10002; ClearEvent writes to these same two addresses as literals.
    ''' </summary>
    Public Const EventAddr As UInt32 = &H2710
    ''' <summary>
    ''' Word offsets inside one record, 0 through 23, so one record is 24 words. Reordering or
    ''' inserting members shifts every field after it and changes EachGroup.
    ''' </summary>
    Enum Event_Index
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
        ''' <summary>
        ''' A single word holding two statuses: the low byte is the S1 status and the high byte is
        ''' the S2 status.
        ''' </summary>
        S1S2电压情况
        VA3
        VB3
        VC3
        频率3
        S3电压情况
    End Enum
    ''' <summary>
    ''' Every field is already formatted text, so callers display it without further scaling.
    ''' </summary>
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventTime As String
        Public VA1, VB1, VC1, VA2, VB2, VC2, IA, IB, IC As String
        Public Frequency1, Frequency2, PF, kW As String
        Public VoltStatus1, VoltStatus2 As String
        Public VA3, VB3, VC3, Frequency3, VoltStatus3 As String
    End Structure
    ''' <summary>
    ''' Shared result of the last read. It is re-dimensioned on each successful header read, and
    ''' when the count is zero it holds one record whose fields are all Nothing.
    ''' </summary>
    Public EventRecord() As _EventRecord
    Public Event ReadOverEvent()
    ''' <summary>
    ''' Returns False as soon as either read fails. In that case ReadOverEvent is not raised, and
    ''' EventRecord may already have been resized while still holding default records.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim EventCount As Short
        Dim Groups As Short
        Dim EntryNumber As Short
        ' S3电压情况 is offset 23, so EachGroup is 24 words per record.
        Dim EachGroup As Short = Event_Index.S3电压情况 + 1
        Dim Start, stop1 As Short
        Dim Addr As Short
        ' Reads two words with code 3. The code then takes InData(0) as the record count and
        ' InData(1) as the entry number used for reordering.
        If ReadWriteData(ModAddr, 3, EventAddr, 2, 0) = False Then Return False
        Groups = InData(0)
        EntryNumber = InData(1)
        ' An empty log returns True early without raising ReadOverEvent, leaving a single empty
        ' element rather than a zero-length array.
        If Groups = 0 Then
            ReDim EventRecord(0)
            Return True
        Else
            ReDim EventRecord(Groups - 1)
        End If

        ' Reads all records in one call, for example 3 records × 24 = 72 words starting at 10002.
        ' InData is then indexed from 0 for the first record.
        If ReadWriteData(ModAddr, 3, EventAddr + 2, Groups * EachGroup, 0, 10, 90) = False Then Return False
        EventCount = 0
        Start = Event_Index.事件
        ' With Groups = 3, stop1 is 71, so Addr takes the values 0, 24 and 48. Each value is the
        ' base of one record in InData, and EventCount follows it as 0, 1, 2.
        stop1 = Groups * EachGroup - 1
        For Addr = Start To stop1 Step EachGroup
            ' The event word's high byte selects the type (0 action, 1 warning, 2 fault, 3
            ' operation), and its low byte indexes that type's detail table.
            EventRecord(EventCount).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(Addr + Event_Index.事件) >> 8)
            ' A high byte outside 0–3 matches no Case, so EventItem stays Nothing for that record.
            Select Case InData(Addr + Event_Index.事件) >> 8
                Case 0
                    EventRecord(EventCount).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(Addr + Event_Index.事件) And &HFF)
                Case 1
                    EventRecord(EventCount).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(Addr + Event_Index.事件) And &HFF)
                Case 2
                    EventRecord(EventCount).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(Addr + Event_Index.事件) And &HFF)
                Case 3
                    EventRecord(EventCount).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(Addr + Event_Index.事件) And &HFF)
            End Select
            With EventRecord(EventCount)
                ' Each date/time word packs two fields: year and month in 年月, day and hour in 日时,
                ' minute and second in 分秒, with the low byte first. Format "00" pads single
                ' digits, so 7 becomes "07", and Right keeps the last two digits, so 123 becomes
                ' "23". The year is always shown as "20" plus those two digits.
                .EventTime = "20" & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.年月) And &HFF, "00"), 2) & "-" & _
                     Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.年月) >> 8, "00"), 2) & "-" & _
                     Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.日时) And &HFF, "00"), 2) & " " & _
                     Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.日时) >> 8, "00"), 2) & ":" & _
                     Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.分秒) And &HFF, "00"), 2) & ":" & _
                     Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Format(InData(Addr + Event_Index.分秒) >> 8, "00"), 2)
            End With

            ' Voltages are shown as the raw integer with no scaling.
            EventRecord(EventCount).VA1 = CStr(InData(Addr + Event_Index.VA1))
            EventRecord(EventCount).VB1 = CStr(InData(Addr + Event_Index.VB1))
            EventRecord(EventCount).VC1 = CStr(InData(Addr + Event_Index.VC1))

            EventRecord(EventCount).VA2 = CStr(InData(Addr + Event_Index.VA2))
            EventRecord(EventCount).VB2 = CStr(InData(Addr + Event_Index.VB2))
            EventRecord(EventCount).VC2 = CStr(InData(Addr + Event_Index.VC2))

            ' Currents are stored in tenths, so a raw value of 123 is shown as "12.3".
            EventRecord(EventCount).IA = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.IA) / 10, "0.0")
            EventRecord(EventCount).IB = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.IB) / 10, "0.0")
            EventRecord(EventCount).IC = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.IC) / 10, "0.0")

            ' Frequencies are stored in hundredths, so a raw value of 5000 is shown as "50.00".
            EventRecord(EventCount).Frequency1 = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.频率1) / 100, "0.00")
            EventRecord(EventCount).Frequency2 = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.频率2) / 100, "0.00")

            ' The power factor passes through Cint16 and is then divided by 100 with two decimals.
            EventRecord(EventCount).PF = Microsoft.VisualBasic.Format(Cint16(InData(Addr + Event_Index.功率因数)) / 100, "0.00")
            ' Power spans two words combined as high × 65536 + low. For example, high 1 and low 10
            ' give 65546 before Cint32, which shows as "6554.6" after dividing by 10.
            EventRecord(EventCount).kW = Microsoft.VisualBasic.Format(Cint32(InData(Addr + Event_Index.功率高位) * 65536.0 + InData(Addr + Event_Index.功率低位)) / 10, "0.0")

            ' S1 uses the low byte and S2 the high byte of the same word; S3 below uses only the
            ' low byte of its own word.
            EventRecord(EventCount).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(Addr + Event_Index.S1S2电压情况) And &HFF)
            EventRecord(EventCount).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(Addr + Event_Index.S1S2电压情况) >> 8)

            EventRecord(EventCount).VA3 = CStr(InData(Addr + Event_Index.VA3))
            EventRecord(EventCount).VB3 = CStr(InData(Addr + Event_Index.VB3))
            EventRecord(EventCount).VC3 = CStr(InData(Addr + Event_Index.VC3))
            EventRecord(EventCount).Frequency3 = Microsoft.VisualBasic.Format(InData(Addr + Event_Index.频率3) / 100, "0.00")

            EventRecord(EventCount).VoltStatus3 = GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, InData(Addr + Event_Index.S3电压情况) And &HFF)

            EventCount += 1
        Next Addr
        ' Below 199 records the whole array is reversed. At 199 or more, a nonzero EntryNumber
        ' splits it into two runs that are each reversed in place but not swapped. For example,
        ' with 200 records and EntryNumber 5, elements 0–4 become 4–0 and elements 5–199 become
        ' 199–5. An EntryNumber larger than Groups would make Array.Reverse throw.
        If Groups < 199 Then
            Array.Reverse(EventRecord)
        Else
            If EntryNumber = 0 Then
                Array.Reverse(EventRecord)
            Else
                Array.Reverse(EventRecord, 0, EntryNumber)
                Array.Reverse(EventRecord, EntryNumber, Groups - EntryNumber)
            End If
        End If
        ' Raised only after decoding and reordering are both finished.
        RaiseEvent ReadOverEvent()
        Return True
    End Function

    Public Event Clear_Event()
    ''' <summary>
    ''' Writes zero to 10000 and then to 10001 using code 6. If the first write fails, the second is
    ''' not attempted and Clear_Event is not raised.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        If ReadWriteData(ModAddr, 6, 10000, 0, 0) = False Then Return False
        If ReadWriteData(ModAddr, 6, 10001, 0, 0) = False Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function

    ''' <summary>
    ''' The tables are parallel by language, so each index must mean the same item in the _C, _TW
    ''' and _E arrays. The event type high byte indexes these four entries.
    ''' </summary>
    Public Event_Type_C() As String = New String() {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = New String() {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = New String() {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    ''' <summary>
    ''' Indexed by the low byte of an action event, 0 through 20.
    ''' </summary>
    Public 动作_Info_C() As String = New String() {"QS1合闸输出", "QS2合闸输出", "QS3合闸输出", "QTIE1合闸输出", "QTIE2合闸输出", "QS1分闸输出", "QS2分闸输出", "QS3分闸输出", "QTIE1分闸输出", "QTIE2分闸输出", "发电机组开机", _
                                                    "S1发电机组开机", "S2发电机组开机", "S3发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "S3发电机组停机", "自动模式", "手动模式", "就地模式"}
    Public 动作_Info_TW() As String = New String() {"QS1合閘輸出", "QS2合閘輸出", "QS3合閘輸出", "QTIE1合閘輸出", "QTIE2合閘輸出", "QS1分閘輸出", "QS2分閘輸出", "QS3分閘輸出", "QTIE1分閘輸出", "QTIE2分閘輸出", "發電機組開機", _
                                                        "S1發電機組開機", "S2發電機組開機", "S3發電機組開機", "發電機組停機", "S1發電機組停機", "S2發電機組停機", "S3發電機組停機", "自動模式", "手動模式", "就地模式"}
    Public 动作_Info_E() As String = New String() {"Closing QS1", "Closing QS2", "Closing QS3", "Closing QTIE1", "Closing QTIE2", "Opening QS1", "Opening QS2", "Opening QS3", "Opening QTIE1", "Opening QTIE2", "Genset Start", _
                                                    "S1 Genset Start", "S2 Genset Start", "S3 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "S3 Genset Stop", "Auto Mode", "Manual Mode", "Local Mode"}

    ''' <summary>
    ''' Indexed by the low byte of a warning event, 0 through 8.
    ''' </summary>
    Public 警告_Info_C() As String = New String() {"强制分断警告报警", "直流电源欠压警告", "直流电源过压警告", "输入1通信失败警告", "输入2通信失败警告", "输入3通信失败警告", "输出1通信失败警告", "输出2通信失败警告", "输出3通信失败警告"}
    Public 警告_Info_TW() As String = New String() {"强制分斷警告報警", "直流電源欠壓警告", "直流電源過壓警告", "輸入1通信失敗警告", "輸入2通信失敗警告", "輸入3通信失敗警告", "輸出1通信失敗警告", "輸出2通信失敗警告", "輸出3通信失敗警告"}
    Public 警告_Info_E() As String = New String() {"Forced Open Warn", "DC UV Warn", "DC OV Warn", "In1 Com. Fail Warn", "In2 Com. Fail Warn", "In3 Com. Fail Warn", "Out1 Com. Fail Warn", "Out2 Com. Fail Warn", "Out3 Com. Fail Warn"}

    ''' <summary>
    ''' Indexed by the low byte of a fault event, 0 through 25.
    ''' </summary>
    Public 故障_Info__C() As String = New String() {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "QS3合闸失败", "QS3分闸失败", "QTIE1合闸失败", "QTIE1分闸失败", "QTIE2合闸失败", "QTIE2分闸失败", "强制分断故障", _
                                                     "开关脱扣报警", "QS1开关脱扣报警", "QS2开关脱扣报警", "QS3开关脱扣报警", "QTIE1开关脱扣报警", "QTIE2开关脱扣报警", "S1发电机组故障", "S2发电机组故障", "S3发电机组故障", _
                                                        "输入1通信失败故障", "输入2通信失败故障", "输入3通信失败故障", "输出1通信失败故障", "输出2通信失败故障", "输出3通信失败故障"}

    Public 故障_Info_TW() As String = New String() {"QS1合閘失敗", "QS1分閘失敗", "QS2合閘失敗", "QS2分閘失敗", "QS3合閘失敗", "QS3分閘失敗", "QTIE1合閘失敗", "QTIE1分閘失敗", "QTIE2合閘失敗", "QTIE2分閘失敗", "强制分斷故障", _
                                                       "開關脫扣報警", "QS1開關脫扣報警", "QS2開關脫扣報警", "QS3開關脫扣報警", "QTIE1開關脫扣報警", "QTIE2開關脫扣報警", "S1發電機組故障", "S2發電機組故障", "S3發電機組故障", _
                                                        "輸入1通信失敗故障", "輸入2通信失敗故障", "輸入3通信失敗故障", "輸出1通信失敗故障", "輸出2通信失敗故障", "輸出3通信失敗故障"}

    Public 故障_Info_E() As String = New String() {"QS1 Failed to Close", "QS1 Failed to Open", "QS2 Failed to Close", "QS2 Failed to Open", "QS3 Failed to Close", "QS3 Failed to Open", "QTIE1 Failed to Close", "QTIE1 Failed to Open", "QTIE2 Failed to Close", "QTIE2 Failed to Open", "Forced Open Fault", _
                                                     "Switch Trip Alarm", "QS1 Switch Trip Alarm", "QS2 Switch Trip Alarm", "QS3 Switch Trip Alarm", "QTIE1 Switch Trip Alarm", "QTIE2 Switch Trip Alarm", "S1 Genset Fault", "S2 Genset Fault", "S3 Genset Fault", _
                                                        "In 1 Com. Fault", "In 2 Com. Fault", "In 3 Com. Fault", "Out 1 Com. Fault", "Out 2 Com. Fault", "Out 3 Com. Fault"}

    ''' <summary>
    ''' Indexed by the low byte of an operation event; indices 3 and 7 are reserved entries.
    ''' </summary>
    Public 操作_Info_C() As String = New String() {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}
    Public 操作_Info_TW() As String = New String() {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}
    Public 操作_Info_E() As String = New String() {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}

    ''' <summary>
    ''' Indexed by a status byte, 0 through 9. Indices 0 and 2 share the English text, while the
    ''' Chinese text keeps them distinct.
    ''' </summary>
    Public Volt_status1_C() As String = New String() {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Volt_status1_TW() As String = New String() {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1欠相", "S1逆相序"}
    Public Volt_status1_E() As String = New String() {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}

    Public Volt_status2_C() As String = New String() {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Volt_status2_TW() As String = New String() {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2欠相", "S2逆相序"}
    Public Volt_status2_E() As String = New String() {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}

    ''' <summary>
    ''' Uses the same ten-entry layout as the S1 and S2 tables and is indexed by the low byte of the
    ''' S3 status word.
    ''' </summary>
    Public Volt_status3_C() As String = New String() {"S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序"}
    Public Volt_status3_TW() As String = New String() {"S3正常鑒別", "S3異常鑒別", "S3電壓正常", "S3無電壓", "S3電壓過高", "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3欠相", "S3逆相序"}
    Public Volt_status3_E() As String = New String() {"S3 Available", "S3 Unavailable", "S3 Available", "S3 Blackout", "S3 Over Volt", "S3 Under Volt", "S3 Over Freq ", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Seq Wrong"}
End Module
