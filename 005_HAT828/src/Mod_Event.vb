' Reads the device's event log over the ReadWriteData link, turns each raw register record into
' display strings in the shared EventRecord array, and can clear the log. ReadEventlogF first
' reads a two-word header at EventAddr (record count and start number), then reads all records in
' one block and decodes each from InData into text using the language tables at the bottom of the
' module. It then reorders the array and raises ReadOverEvent so listeners can show EventRecord.
' ClearEvent writes to the same header addresses and raises Clear_Event.
Imports NorleNix.Common
Imports NorleNix.SharedFun
Module Mod_Event

    ''' <summary>
    ''' Header address: word 0 is the record count and word 1 the start number; record data begins
    ''' two words later.
    ''' </summary>
    Public Const EventAddr As UInt32 = 10000
    ''' <summary>
    ''' Filled only by ReadEventlogF and replaced on each read; when the count is zero it holds a
    ''' single empty record rather than nothing.
    ''' </summary>
    Public EventRecord() As _EventRecord

#Region "事件"
    ''' <summary>
    ''' Raised only after a non-empty log has been decoded and reordered; an empty log returns True
    ''' without raising it.
    ''' </summary>
    Public Event ReadOverEvent()
    Public Event Clear_Event()
    ''' <summary>
    ''' Every field is display text; numbers are already scaled and formatted when stored.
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
    ''' Values give word offsets inside one record; the first 19 (0 to 18) match the offsets the
    ''' decode loop reads.
    ''' </summary>
    Public Enum Event_Index As Integer
        事件 = 0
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
    ''' Returns False as soon as either read fails, leaving EventRecord as it was before the failing
    ''' read.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean

        Dim EventNumber As Int16
        Dim StartNo As Int16
        ' Words per record; the block read and the loop step both depend on it.
        Dim RecordLen As Int16 = 19


        If ReadWriteData(ModAddr, 3, EventAddr, 2, 0) = False Then Return False

        EventNumber = InData(0)
        StartNo = InData(1)

        If EventNumber = 0 Then
            ReDim EventRecord(0 To 0)
            Return True
        End If

        ReDim EventRecord(0 To EventNumber - 1)
        ' Reads every record in one request of RecordLen × count words, for example 19 × 5 = 95
        ' words for five events.
        If ReadWriteData(ModAddr, 3, EventAddr + 2, RecordLen * EventNumber, 0, 10, 90) = False Then Return False

        Dim i As Int16, j As Int16
        j = 0
        i = 0

        ' i walks the flat word buffer one record at a time while j counts records, so j = i / 19.
        For i = 0 To EventNumber * RecordLen - 1 Step RecordLen
            ' The high byte of word 0 picks the event type and the low byte the item inside that
            ' type; a type above 3 gets a type string but leaves EventItem empty.
            EventRecord(j).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(i + 0) >> 8)
            Select Case InData(i + 0) >> 8
                Case 0
                    EventRecord(j).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(i + 0) And &HFF)
                Case 1
                    EventRecord(j).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(i + 0) And &HFF)
                Case 2
                    EventRecord(j).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(i + 0) And &HFF)
                Case 3
                    EventRecord(j).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(i + 0) And &HFF)
            End Select

            ' Date bytes are year and month in word 1, day and hour in word 2, minute and second
            ' in word 3, low byte first; word 1 = &H0718 gives "2024-07". Right(…, 2) keeps at
            ' most two digits.
            EventRecord(j).EventTime = "20" & Right(Format(InData(i + 1) And &HFF, "00"), 2) & "-" & Right(Format(InData(i + 1) >> 8, "00"), 2) & "-" & Right(Format(InData(i + 2) And &HFF, "00"), 2) & " " & Right(Format(InData(i + 2) >> 8, "00"), 2) & ":" & Right(Format(InData(i + 3) And &HFF, "00"), 2) & ":" & Right(Format(InData(i + 3) >> 8, "00"), 2)


            ' Voltages are stored as raw register values with no scaling.
            EventRecord(j).VA1 = InData(i + 4)
            EventRecord(j).VB1 = InData(i + 5)
            EventRecord(j).VC1 = InData(i + 6)
            EventRecord(j).VA2 = InData(i + 7)
            EventRecord(j).VB2 = InData(i + 8)
            EventRecord(j).VC2 = InData(i + 9)
            ' Currents are in tenths: 123 becomes "12.3".
            EventRecord(j).IA = Format(InData(i + 10) / 10, "0.0")
            EventRecord(j).IB = Format(InData(i + 11) / 10, "0.0")
            EventRecord(j).IC = Format(InData(i + 12) / 10, "0.0")
            ' Frequencies are in hundredths: 5000 becomes "50.00".
            EventRecord(j).Frequency1 = Format(InData(i + 13) / 100, "0.00")

            EventRecord(j).Frequency2 = Format(InData(i + 14) / 100, "0.00")
            ' Power factor is passed through Cint16 before dividing by 100, so 95 becomes "0.95".
            EventRecord(j).PF = Format(Cint16(InData(i + 15)) / 100, "0.00")
            ' Power spans two words with word 17 high and word 16 low; high 1 and low 10 give
            ' 65546, shown as "6554.6".
            EventRecord(j).kW = Format(Cint32(InData(i + 17) * 65536.0 + InData(i + 16)) / 10, "0.0")
            ' Word 18 holds both source states: the low byte indexes the S1 table and the high
            ' byte the S2 table.
            EventRecord(j).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, (InData(i + 18) And &HFF))
            EventRecord(j).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(i + 18) >> 8)

            j = j + 1
        Next




        ' With fewer than 199 records the whole array is reversed, so the last record read comes
        ' first.
        If EventNumber < 199 Then
            Array.Reverse(EventRecord)

        Else
            If StartNo = 0 Then
                Array.Reverse(EventRecord)
            Else
                ' With 199 or more records and a non-zero start number, the two parts either side
                ' of StartNo are each reversed in place; for 200 records and StartNo 50, items
                ' 0–49 and 50–199 are flipped separately.
                Array.Reverse(EventRecord, 0, StartNo)

                Array.Reverse(EventRecord, StartNo, EventNumber - StartNo)

            End If
        End If
        RaiseEvent ReadOverEvent()
        Return True

    End Function

    ''' <summary>
    ''' Sends code 6 to both header addresses; the second write is skipped if the first fails, and
    ''' Clear_Event is raised only when both succeed.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        If ReadWriteData(0, 6, 10000, 0, 0) = False Then Return False
        If ReadWriteData(0, 6, 10001, 0, 0) = False Then Return False
        RaiseEvent Clear_Event()
        Return True
    End Function
#End Region

#Region "事件定义"

    ''' <summary>
    ''' Indexed by the type byte (0 to 3); the three language arrays must keep the same order and
    ''' length, and the type order must match the Case values in ReadEventlogF.
    ''' </summary>
    Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}

    ''' <summary>
    ''' Indexed by the item byte of a type-0 event; all three language versions hold 17 entries in
    ''' the same order.
    ''' </summary>
    Public 动作_Info_C() As String = {"QS1合闸输出", "QS2合闸输出", "QS1分闸输出", "QS1同步合闸", "QS2同步合闸", _
                                      "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", _
                                       "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "QS2分闸输出"}

    Public 动作_Info_TW() As String = {"QS1投入輸出", "QS2投入輸出", "QS1切離輸出", "QS1同步投入", "QS2同步投入", _
                                      "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機起動", "S1發電機起動", "S2發電機起動", _
                                       "發電機停機", "S1發電機停機", "S2發電機停機", "自動模式", "手動模式", "QS2切離輸出"}

    Public 动作_Info_E() As String = {"Closing QS1", "Closing QS2", "Opening QS1", "Sync Closing QS1", "Sync Closing QS2", _
                                        "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start", _
                                         "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode", "Opening QS2"}


    ''' <summary>
    ''' Item texts for type 1, nine entries in each language.
    ''' </summary>
    Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", _
                                      "同步失败警告", "温度传感器开路警告", "S1 PT断线", "S2 PT断线"}

    Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "電池低電壓警告", "電池過電壓警告", _
                                      "同步失敗警告", "溫度傳感器开路警告", "S1 PT斷線", "S2 PT斷線"}

    Public 警告_Info_E() As String = {"S1 OverCurrent Warn", "S2 OverCurrent Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", _
                                      "Sync Fail Warn", "Temp Sensor Open", "S1 PT wire broken", "S2 PT wire broken"}


    ''' <summary>
    ''' Item texts for type 2, fourteen entries in each language.
    ''' </summary>
    Public 故障_Info__C() As String = {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
                                      "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "S1开关脱扣报警", _
                                      "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警"}

    Public 故障_Info_TW() As String = {"QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過電流跳脫", _
                                      "S2負載過電流跳脫", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "S1開關跳脫警報", _
                                      "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關脫扣報警"}


    Public 故障_Info_E() As String = {"QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 OverCurrent Trip", _
                                      "S2 OverCurrent Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "S1 Switch Trip Alarm", _
                                      "Sync Fail Fault", "S1" & ChrW(160) & "Load" & ChrW(160) & "End Dead", "S2" & ChrW(160) & "Load" & ChrW(160) & "End Dead", "S2 BreakerTrip Alarm"}


    ''' <summary>
    ''' Item texts for type 3; indexes 3 and 7 are reserved slots that keep the later entries at
    ''' their byte values.
    ''' </summary>
    Public 操作_Info_C() As String = {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", _
                                  "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}

    Public 操作_Info_TW() As String = {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", _
                                  "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}
    Public 操作_Info_E() As String = {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", _
                                  "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}

    ''' <summary>
    ''' Indexed by the low byte of word 18; entries 0 and 2 share the same English text but differ
    ''' in Chinese.
    ''' </summary>
    Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", _
                                          "S1频率过低", "S1缺相", "S1逆相序", "S1瞬时欠压"}
    Public Volt_status1_TW() As String = {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", "S1頻率過高", _
                                          "S1頻率過低", "S1欠相", "S1逆相序", "S1瞬時欠壓"}
    Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", _
                                             "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong", "S1 Transient  UV"}

    ''' <summary>
    ''' Same layout as the S1 tables, indexed by the high byte of word 18.
    ''' </summary>
    Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", _
                                          "S2频率过低", "S2缺相", "S2逆相序", "S2瞬时欠压"}
    Public Volt_status2_TW() As String = {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", "S2頻率過高", _
                                          "S2頻率過低", "S2欠相", "S2逆相序", "S2瞬時欠壓"}
    Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", _
                                             "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong", "S2 Transient  UV"}

#End Region

End Module
