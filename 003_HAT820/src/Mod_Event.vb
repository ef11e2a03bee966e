' Reads the event log from the device through ReadWriteData, turns each fixed-size record into
' display text, and can also clear the log. ReadEventlogF first reads a two-word header at
' EventAddr holding the record count and a buffer index, then sizes the shared EventRecord array.
' It then reads every record in one block from EventAddr + 2 and decodes InData using the
' Event_Index offsets and the three-language text tables. It reorders the array and raises
' ReadOverEvent; ClearEvent writes zero to both header words and raises Clear_Event. EventRecord
' is replaced on each read, so consumers should take it after ReadOverEvent.
Option Strict Off
Option Explicit On

Imports NorleNix.Language
Imports NorleNix.SharedFun
Imports NorleNix.Common
Public Module Mod_Event

  ''' <summary>
  ''' One decoded log entry; every field holds ready-to-show text, including the numeric readings,
  ''' which are scaled and formatted by ReadEventlogF.
  ''' </summary>
  Public Structure _EventRecord     '事件记录结构体
    Dim EventType As String
    Dim EventItem As String
    Dim EventTime As String

    Dim VA1 As String
    Dim VB1 As String
    Dim VC1 As String
    Dim VA2 As String
    Dim VB2 As String
    Dim VC2 As String
    Dim IA As String
    Dim IB As String
    Dim IC As String
    Dim Frequency1 As String
    Dim Frequency2 As String
    Dim PF As String
    Dim kW As String
    Dim VoltStatus1 As String
    Dim VoltStatus2 As String

    Dim VA3 As String
    Dim VB3 As String
    Dim VC3 As String
    Dim Frequency3 As String
    Dim VoltStatus3 As String
  End Structure


  ''' <summary>
  ''' Word 0 here is the record count and word 1 the buffer index; the records themselves begin two
  ''' words later.
  ''' </summary>
  Public Const EventAddr As UInteger = 10000         '历史事件记录起始寄存器地址
  ''' <summary>
  ''' Rebuilt by each ReadEventlogF call: empty when the count is zero, otherwise one element per
  ''' record.
  ''' </summary>
  Public EventRecord() As _EventRecord         '存储历史事件记录
  Public Event ReadOverEvent()            '读取历史事件后，触发事件
  Public Event Clear_Event()          '清除事件
#Region "语言"
  ''' <summary>
  ''' Indexed by the high byte of a record's first word: 0 action, 1 warning, 2 fault, 3 operation.
  ''' </summary>
  Public Event_Type_C() As String = {"动作事件", "警告事件", "故障事件", "操作事件"}        '事件类型
  Public Event_Type_TW() As String = {"動作事件", "警告事件", "故障事件", "操作事件"}        '事件类型
  Public Event_Type_E() As String = {"Action Event", "Warn Event", "Fault Event", "Operation Event"}        '事件类型
  ''' <summary>
  ''' Indexed by the low byte of a record's first word; item codes 17 to 21 map to empty text, and
  ''' 22 maps to the last entry.
  ''' </summary>
  Public 动作_Info_C() As String = {"QS1合闸输出", "QS2合闸输出", "QS1分闸输出", "QS1同步合闸", "QS2同步合闸", _
          "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", "S2发电机组开机", "发电机组停机", _
          "S1发电机组停机", "S2发电机组停机", "自动模式", "手动模式", "QS2分闸输出", _
          "", "", "", "", "", "就地模式"}        '动作类型
  Public 动作_Info_TW() As String = {"QS1投入輸出", "QS2投入輸出", "QS1切離輸出", "QS1同步投入", "QS2同步投入", _
    "NEL1跳脫", "NEL2跳脫", "NEL3跳脫", "發電機起動", "S1發電機起動", "S2發電機起動", "發電機停機", _
   "S1發電機停機", "S2發電機停機", "自動模式", "手動模式", "QS2切離輸出", _
          "", "", "", "", "", "就地模式"}        '动作类型
  Public 动作_Info_E() As String = {"Closing QS1", "Closing QS2", "Opening QS1", "Sync Closing QS1", "Sync Closing QS2", _
       "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", "S2 Genset Start", "Genset Stop", _
      "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", "Manual Mode", "Opening QS2", _
          "", "", "", "", "", "Local Mode"}        '动作类型

  Public 警告_Info_C() As String = {"S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", "同步失败警告", "温度传感器开路警告", _
          "S1 PT断线", "S2 PT断线", "ATS故障报警", "QS1合闸状态警告", "QS2合闸状态警告"}        '警告类型
  Public 警告_Info_TW() As String = {"S1負載過電流警告", "S2負載過電流警告", "強制分斷警告報警", "電池低電壓警告", "電池過電壓警告", "同步失敗警告", "溫度傳感器开路警告", _
        "S1 PT斷線", "S2 PT斷線", "ATS故障報警", "QS1合閘狀態警告", "QS2合閘狀態警告"}        '警告类型
  Public 警告_Info_E() As String = {"S1 OverCurrent Warn", "S2 OverCurrent Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", "Sync Fail Warn", "Temp Sensor Open", _
      "S1 PT wire broken", "S2 PT wire broken", "ATS Fault Alarm", "QS1 CloseState Warn", "QS2 CloseState Warn"}        '警告类型

  Public 故障_Info__C() As String = {"QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", "S2负载过流跳闸", "强制分断故障报警", _
          "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", "同步失败故障", "S1负载端无电", "S2负载端无电", "S2开关脱扣报警", _
                                     "QS1 QS2并联报警", "QS1移入工作位失败", "QS2移入工作位失败"}        '故障类型
  Public 故障_Info_TW() As String = {"QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過電流跳脫", "S2負載過電流跳脫", "強制分斷故障報警", _
          "S1發電機故障", "S2發電機故障", "開關跳脫警報", "同步失敗故障", "S1負載端無電", "S2負載端無電", "S2開關脫扣報警", _
                                    "QS1 QS2幷聯報警", "QS1移入工作位失敗", "QS2移入工作位失敗"}        '故障类型
  ''' <summary>
  ''' The two "Load End Dead" entries join their words with no-break spaces (U+00A0) instead of
  ''' ordinary spaces.
  ''' </summary>
  Public 故障_Info_E() As String = {"QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 OverCurrent Trip", "S2 OverCurrent Trip", "Forced Open Fault", _
          "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", "Sync Fail Fault", "S1" & ChrW(&HA0) & "Load" & ChrW(&HA0) & "End Dead", "S2" & ChrW(&HA0) & "Load" & ChrW(&HA0) & "End Dead", "S2 BreakerTrip Alarm", _
                                     "QS1 QS2 Parallel", "QS1 Failed to Work", "QS2 Failed to Work"}        '故障类型
  Public 操作_Info_C() As String = {"手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}        '操作类型
  Public 操作_Info_TW() As String = {"手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}        '操作类型
  Public 操作_Info_E() As String = {"Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}        '操作类型

  ''' <summary>
  ''' Indexed by the low byte of the record's S1S2电压情况 word; codes 0 and 2 both show "S1 Available"
  ''' in English.
  ''' </summary>
  Public Volt_status1_C() As String = {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}        '市电1电压情况
  Public Volt_status1_TW() As String = {"S1正常鑒別", "S1異常鑒別", "S1電壓正常", "S1無電壓", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1欠相", "S1逆相序"}        '市电1电压情况
  Public Volt_status1_E() As String = {"S1 Available", "S1 Unavailable", "S1 Available", "S1 Blackout", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong"}        '市电1电压情况

  ''' <summary>
  ''' Indexed by the high byte of the same status word that feeds the S1 table.
  ''' </summary>
  Public Volt_status2_C() As String = {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}        '市电2电压情况
  Public Volt_status2_TW() As String = {"S2正常鑒別", "S2異常鑒別", "S2電壓正常", "S2無電壓", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2欠相", "S2逆相序"}        '市电2电压情况
  Public Volt_status2_E() As String = {"S2 Available", "S2 Unavailable", "S2 Available", "S2 Blackout", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong"}        '市电2电压情况
#End Region

  ''' <summary>
  ''' Word offsets inside one record, added to the record's start index in InData; ReadEventlogF
  ''' uses offsets 0 to 18.
  ''' </summary>
  Public Enum Event_Index
    事件 = 0        '标识位
    年月 = 1        '编号、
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

  Public Function ReadEventlogF() As Boolean       '读事件记录数量及内容
    Dim i As Short
    Dim ReadCount As Short
    Dim EventCount As Short         '历史事件数量
    ' The stride between records in InData, and the factor used to size the block read.
    Dim ReadWord As Short = 19     '一条记录字数
    Dim j As Short
    ' Reads only the two header words first, because the count is needed to size the array and the
    ' second read.
    If ReadWriteData(ModAddr, 3, EventAddr, 2, 0, -1, 100) = False Then Return False

    EventCount = InData(0)         '事件个数
    ReadCount = InData(1)          '索引值
    ' An empty log yields an empty array, and ReadOverEvent is not raised.
    If EventCount = 0 Then
      ReDim EventRecord(-1)
      Return True
    Else
      ' For a count of 5 this gives indices 0 to 4.
      ReDim EventRecord(EventCount - 1)
    End If

    ' All records arrive in one request of 19 × count words, starting right after the header.
    If ReadWriteData(ModAddr, 3, EventAddr + 2, CUShort(ReadWord * EventCount), 0, 10, 90) = False Then Return False

    j = 0
    ' i points at the first word of each record, so for the third record i is 38; j counts
    ' records.
    For i = 0 To EventCount * ReadWord - 1 Step ReadWord
      EventRecord(j).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, InData(i + 0) >> 8)
      ' A type outside 0 to 3 leaves EventItem at its default value, because no Case matches.
      Select Case (InData(i + 0) >> 8)
        Case 0
          EventRecord(j).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(i) And &HFF)
        Case 1
          EventRecord(j).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(i) And &HFF)
        Case 2
          EventRecord(j).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(i) And &HFF)
        Case 3
          EventRecord(j).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(i) And &HFF)
      End Select


      ' The "20" prefix plus two-digit fields build a yyyy-MM-dd HH:mm:ss string: low and high
      ' bytes of 年月 give year and month, those of 日时 give day and hour, and those of 分秒 give
      ' minute and second. Format pads to two digits and Right keeps the last two, so 7 becomes
      ' "07" and 123 becomes "23".
      EventRecord(j).EventTime = "20" + Right(Format(InData(i + Event_Index.年月) And &HFF, "00"), 2) + "-" + Right(Format((InData(i + Event_Index.年月) >> 8), "00"), 2) + "-" + Right(Format(InData(i + Event_Index.日时) And &HFF, "00"), 2) _
                                 + " " + Right(Format((InData(i + Event_Index.日时) >> 8), "00"), 2) + ":" + Right(Format(InData(i + Event_Index.分秒) And &HFF, "00"), 2) + ":" + Right(Format((InData(i + Event_Index.分秒) >> 8), "00"), 2)

      EventRecord(j).VA1 = InData(i + Event_Index.VA1)
      EventRecord(j).VB1 = InData(i + Event_Index.VB1)
      EventRecord(j).VC1 = InData(i + Event_Index.VC1)
      EventRecord(j).VA2 = InData(i + Event_Index.VA2)
      EventRecord(j).VB2 = InData(i + Event_Index.VB2)
      EventRecord(j).VC2 = InData(i + Event_Index.VC2)
      ' Currents are stored in tenths: a raw value of 235 is shown as "23.5".
      EventRecord(j).IA = Format(InData(i + Event_Index.IA) / 10, "0.0")
      EventRecord(j).IB = Format(InData(i + Event_Index.IB) / 10, "0.0")
      EventRecord(j).IC = Format(InData(i + Event_Index.IC) / 10, "0.0")
      ' Frequencies are stored in hundredths: 5000 is shown as "50.00".
      EventRecord(j).Frequency1 = Format(InData(i + Event_Index.频率1) / 100, "0.00")
      EventRecord(j).Frequency2 = Format(InData(i + Event_Index.频率2) / 100, "0.00")
      ' The raw word passes through Cint16 before being scaled by 1/100.
      EventRecord(j).PF = Format(Cint16(InData(i + Event_Index.功率因数)) / 100, "0.00")
      ' Power spans two words as high × 65536 + low; for example, high 1 and low 16 give 65552.
      ' That value passes through Cint32 and is then divided by 10.
      EventRecord(j).kW = Format(Cint32(CType(InData(Event_Index.功率高位 + i) * CType(65536.0, Double) + InData(Event_Index.功率低位 + i), UInt32)) / CType(10.0, Double), "0.0")

      ' One status word carries both sources: the low byte selects the S1 text and the high byte
      ' selects the S2 text.
      EventRecord(j).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(i + Event_Index.S1S2电压情况) And &HFF)
      EventRecord(j).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(i + Event_Index.S1S2电压情况) >> 8)
      j += 1
    Next

    ' Below 199 records the whole array is reversed. At 199 or more the index in ReadCount splits
    ' it, unless the index is zero.
    If EventCount < 199 Then
      System.Array.Reverse(EventRecord)
    Else
      If ReadCount = 0 Then
        System.Array.Reverse(EventRecord)
      Else
        ' Reversing each part around ReadCount yields a wrap-around order. With 200 records and
        ' ReadCount 3, the result is 2, 1, 0, 199, 198, … down to 3.
        System.Array.Reverse(EventRecord, 0, ReadCount)
        System.Array.Reverse(EventRecord, ReadCount, EventCount - ReadCount)
      End If
    End If

    ' Raised only when the log was not empty and both reads succeeded.
    RaiseEvent ReadOverEvent()
    Return True
  End Function


  Public Function ClearEvent() As Boolean
    ' Both header words are written with zero, count first and index second; Clear_Event is raised
    ' only if both writes succeed.
    If ReadWriteData(0, 6, EventAddr, 0, 0, -1, 100) = False Then Return False

    If ReadWriteData(0, 6, EventAddr + 1, 0, 0, -1, 100) = False Then Return False
    RaiseEvent Clear_Event()
    Return True
  End Function


End Module
