' Reads the controller's event log into the shared EventRecord array, turns each record into
' display strings, and clears the log on request. ReadEventlogF first reads a two-word header at
' EventAddr holding the event count and a log pointer. It then reads every record in one block
' that starts two words later and decodes each fixed-size record. The record size and the text
' tables used both depend on the model names in ContrConfigName and ContrMonitorName. Every label
' comes from parallel simplified-Chinese, traditional-Chinese and English tables that are handed
' together to GetDisplayStr. ClearEvent zeroes the two header words and raises Clear_Event.
Imports NorleNix
Imports NorleNix.Language

Module Mod_Event
    ''' <summary>
    ''' Base register of the event area. The header sits at EventAddr and EventAddr+1, and the
    ''' records start at EventAddr+2, packed back to back with no gaps.
    ''' </summary>
    Public Const EventAddr As UInteger = 10000
    ''' <summary>
    ''' Word offsets within one event record, relative to that record's first word. They match the
    ''' offsets ReadEventlogF adds to OffsetEventOutData. Offsets 0 to 18 exist in every record;
    ''' offsets 19 to 23 exist only in the 24-word layout.
    ''' </summary>
    Public Enum Event_Index
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        ''' <summary>
        ''' VA1 through VC2 (offsets 4 to 9) are raw voltage words that are shown without scaling.
        ''' </summary>
        VA1 = 4
        VB1 = 5
        VC1 = 6
        VA2 = 7
        ''' <summary>
        ''' Active power spans two words: the low word at 16 and the high word at 17.
        ''' </summary>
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
        ''' One word holding two status indexes: the low byte for S1 and the high byte for S2.
        ''' </summary>
        S1S2电压情况 = 18
        ''' <summary>
        ''' Offsets 19 to 23 hold source S3's voltages, frequency and status. They are only read
        ''' when the configured model is HAT832, HAT833 or HAT833S.
        ''' </summary>
        VA3 = 19
        VB3 = 20
        VC3 = 21
        频率3 = 22
        S3电压情况 = 23
    End Enum

    ''' <summary>
    ''' One decoded event, with every value already formatted as text. The fields follow the
    ''' Event_Index offsets. EventType and EventItem both come from word 0, EventTime from words 1
    ''' to 3, and kW from words 16 and 17. The S3 fields stay Nothing for models that only use
    ''' 19-word records.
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
    ''' Rebuilt by each call to ReadEventlogF with ReDim and no Preserve, so the earlier contents
    ''' are discarded. When the log is empty it holds one blank record, not zero records.
    ''' </summary>
    Public EventRecord() As _EventRecord
    ''' <summary>
    ''' Raised only after a non-empty log has been fully decoded and reordered. It is not raised for
    ''' an empty log or when a read fails.
    ''' </summary>
    Public Event ReadOverEvent()
    ''' <summary>
    ''' Raised by ClearEvent only after both header writes have succeeded.
    ''' </summary>
    Public Event Clear_Event()
    ''' <summary>
    ''' Indexed by the high byte of record word 0. Positions 0 to 3 must stay in step with the Case
    ''' 0 to 3 branches that pick the item table.
    ''' </summary>
    Public Event_Type_C As String() = New String() { _
           "动作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_TW As String() = New String() { _
           "動作事件", "警告事件", "故障事件", "操作事件"}
    Public Event_Type_E As String() = New String() { _
           "Action Event", "Warn Event", "Fault Event", "Operation Event"}
#Region "Info"
    ''' <summary>
    ''' Action item texts, indexed by the low byte of word 0 when the type byte is 0. The "Reserved"
    ''' entries hold their positions so that later indexes still line up, so entries must never be
    ''' removed or reordered.
    ''' </summary>
    Public 动作_Info_821_C As String() = New String() { _
            "QS1合闸输出", "QS2合闸输出", "分闸输出", "QS1同步合闸", "QS2同步合闸", _
            "保留", "保留", "保留", "保留", "保留", _
            "保留", "保留", "保留", "保留", "自动模式", _
           "手动模式", "保留", "保留", "保留", "QTIE同步合闸", _
           "QTIE合闸输出", "QTIE分闸输出", "QS1分闸输出", "QS2分闸输出" _
           }
    Public 动作_Info_821_TW As String() = New String() { _
           "QS1投入輸出", "QS2投入輸出", "切離輸出", "QS1同步投入", "QS2同步投入", _
           "保留", "保留", "保留", "保留", "保留", _
           "保留", "保留", "保留", "保留", "自動模式", _
           "手動模式", "保留", "保留", "保留", "QTIE同步投入", _
           "QTIE投入輸出", "QTIE切離輸出", "QS1切離輸出", "QS2切離輸出" _
           }
    Public 动作_Info_821_E As String() = New String() { _
           "Closing QS1", "Closing QS2", "Opening", "Sync Closing QS1", "Sync Closing QS2", _
           "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
           "Reserved", "Reserved", "Reserved", "Reserved", "Auto Mode", _
           "Manual Mode", "Reserved", "Reserved", "Reserved", "Sync Closing QTIE", _
           "Closing QTIE", "Opening QTIE", "Opening QS1", "Opening QS2" _
           }
    ''' <summary>
    ''' Same as the 821 action tables except at index 16, where "Local Mode" replaces a reserved
    ''' slot. It is used when ContrMonitorName is HAT821S.
    ''' </summary>
    Public 动作_Info_821S_C As String() = New String() { _
            "QS1合闸输出", "QS2合闸输出", "分闸输出", "QS1同步合闸", "QS2同步合闸", _
            "保留", "保留", "保留", "保留", "保留", _
            "保留", "保留", "保留", "保留", "自动模式", _
           "手动模式", "就地模式", "保留", "保留", "QTIE同步合闸", _
           "QTIE合闸输出", "QTIE分闸输出", "QS1分闸输出", "QS2分闸输出" _
           }
    Public 动作_Info_821S_TW As String() = New String() { _
            "QS1投入輸出", "QS2投入輸出", "切離輸出", "QS1同步投入", "QS2同步投入", _
            "保留", "保留", "保留", "保留", "保留", _
            "保留", "保留", "保留", "保留", "自動模式", _
           "手動模式", "就地模式", "保留", "保留", "QTIE同步投入", _
           "QTIE投入輸出", "QTIE切離輸出", "QS1切離輸出", "QS2切離輸出" _
           }
    Public 动作_Info_821S_E As String() = New String() { _
           "Closing QS1", "Closing QS2", "Opening", "Sync Closing QS1", "Sync Closing QS2", _
           "Reserved", "Reserved", "Reserved", "Reserved", "Reserved", _
           "Reserved", "Reserved", "Reserved", "Reserved", "Auto Mode", _
           "Manual Mode", "Local Mode", "Reserved", "Reserved", "Sync Closing QTIE", _
           "Closing QTIE", "Opening QTIE", "Opening QS1", "Opening QS2" _
           }
    ''' <summary>
    ''' A 25-entry action table, used for both HAT833 and HAT833S. Indexes 5 to 13 and 16 to 18
    ''' carry genset and NEL entries that the 821 tables lack.
    ''' </summary>
    Public 动作_Info_833_C As String() = New String() { _
           "QS1合闸输出", "QS2合闸输出", "QS1分闸输出", "QS1同步合闸", "QS2同步合闸", _
           "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", _
           "S2发电机组开机 ", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", _
           "手动模式", "QS3合闸输出", "S3发电机组开机", "S3发电机组停机", "QS3同步合闸", _
           "QS2分闸输出", "QS3分闸输出", "就地模式", "保留", "手动试机" _
           }
    Public 动作_Info_833_TW As String() = New String() { _
           "QS1投入輸出", "QS2投入輸出", "QS1切離輸出", "QS1同步投入", "QS2同步投入", _
           "NEL1跳閘", "NEL2跳閘", "NEL3跳閘", "發電機組開機", "S1發電機組開機", _
           "S2發電機組開機 ", "發電機組停機", "S1發電機組停機", "S2發電機組停機", "自動模式", _
           "手動模式", "QS3投入輸出", "S3發電機組開機", "S3發電機組停機", "QS3同步投入", _
           "QS2切離輸出", "QS3切離輸出", "就地模式", "保留", "手動起動" _
           }
    Public 动作_Info_833_E As String() = New String() { _
           "Closing QS1", "Closing QS2", "Opening ", "Sync Closing QS1", "Sync Closing QS2", _
           "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", _
           "S2 Genset Start ", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", _
           "Manual Mode", "Closing QS3", "S3 Genset Start", "S3 Genset Stop", "Sync Closing  QS3", _
          "Opening QS2", "Opening QS3", "Local Mode", "Reserved", "Manual Test Genset" _
          }
    ''' <summary>
    ''' A 27-entry action table, used only for HAT832. Its warning and operation texts come from the
    ''' 833 tables.
    ''' </summary>
    Public 动作_Info_832_C As String() = New String() { _
          "QS1合闸输出", "QS2合闸输出", "分闸输出", "QS1同步合闸", "QS2同步合闸", _
          "NEL1跳闸", "NEL2跳闸", "NEL3跳闸", "发电机组开机", "S1发电机组开机", _
          "S2发电机组开机", "发电机组停机", "S1发电机组停机", "S2发电机组停机", "自动模式", _
          "手动模式", "QS3合闸输出", "S3发电机组开机", "S3发电机组停机", "QS3同步合闸", _
          "保留", "保留", "QS12合闸输出", "QS1分闸输出", "QS2分闸输出", _
          "QS3分闸输出", "QS12分闸输出" _
          }
    Public 动作_Info_832_TW As String() = New String() { _
          "QS1投入輸出", "QS2投入輸出", "切離輸出", "QS1同步投入", "QS2同步投入", _
          "NEL1跳閘", "NEL2跳閘", "NEL3跳閘", "發電機組開機", "S1發電機組開機", _
          "S2發電機組開機", "發電機組停機", "S1發電機組停機", "S2發電機組停機", "自動模式", _
          "手動模式", "QS3投入輸出", "S3發電機組開機", "S3發電機組停機", "QS3同步投入", _
          "保留", "保留", "QS12投入輸出", "QS1切離輸出", "QS2切離輸出", _
          "QS3切離輸出", "QS12切離輸出" _
          }
    Public 动作_Info_832_E As String() = New String() { _
          "Closing QS1", "Closing QS2", "Opening", "Sync Closing QS1", "Sync Closing QS2", _
          "NEL 1 Trip", "NEL 2 Trip", "NEL 3 Trip", "Genset Start", "S1 Genset Start", _
          "S2 Genset Start", "Genset Stop", "S1 Genset Stop", "S2 Genset Stop", "Auto Mode", _
          "Manual Mode", "Closing QS3", "S3 Genset Start", "S3 Genset Stop", "Sync Closing QS3", _
          "Reserved", "Reserved", "Closing QS12", "Opening QS1", "Opening QS2", _
          "Opening QS3", "Opening QS12" _
          }

    ''' <summary>
    ''' Warning item texts for type byte 1. They are used by HAT821S and by the fallback branch that
    ''' covers all other monitor names.
    ''' </summary>
    Public 警告_Info_821_C As String() = New String() { _
           "S1负载过流警告", "S2负载过流警告", "强制分断警告", "电池欠压警告", "电池过压警告", _
           "同步失败警告", "S3负载过流警告" _
           }
    Public 警告_Info_821_TW As String() = New String() { _
           "S1負載過流警告", "S2負載過流警告", "强制分斷警告", "電池欠壓警告", "電池過壓警告", _
           "同步失敗警告", "S3負載過流警告" _
           }
    Public 警告_Info_821_E As String() = New String() { _
           "S1 Over Current Warn", "S2 Over Current Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", _
           "Sync Fail Warn", "S3 Over Current Warn" _
           }

    ''' <summary>
    ''' Fault item texts for type byte 2 in the fallback branch. The 821S fault tables below hold
    ''' the same entries in the same order.
    ''' </summary>
    Public 故障_Info_821_C As String() = New String() { _
           "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
           "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", _
           "同步失败故障", "S3负载过流跳闸", "S3发电机组故障", "QS3合闸失败", "QS3分闸失败", _
           "S1弧光保护跳闸", "S2弧光保护跳闸", "QTIE合闸失败", "QTIE分闸失败", "QS1开关脱扣故障", _
           "QS2开关脱扣故障", "开关并联报警", "QTIE开关脱扣故障", "QS1接地&过流故障", "QS2接地&过流故障" _
           }
    Public 故障_Info_821_TW As String() = New String() { _
           "QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過流跳閘", _
           "S2負載過流跳閘", "强制分斷故障報警", "S1發電機組故障", "S2發電機組故障", "開關跳脫報警", _
           "同步失敗故障", "S3負載過流跳閘", "S3發電機組故障", "QS3投入失敗", "QS3切離失敗", _
           "S1弧光保護跳閘", "S2弧光保護跳閘", "QTIE投入失敗", "QTIE切離失敗", "QS1開關跳脫故障", _
           "QS2開關跳脫故障", "開關並聯報警", "QTIE開關跳脫故障", "QS1接地&過流故障", "QS2接地&過流故障" _
           }
    Public 故障_Info_821_E As String() = New String() { _
           "QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 Over Current Trip", _
           "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", _
           "Sync Fail Fault", "S3 Over Current Trip", "S3 Genset Fault", "QS3 Failed to Close", "QS3 Failed to Open", _
           "S1 Arc Protect Trip", "S2 Arc Protect Trip", "QTIE Failed to Close", "QTIE Failed to Open", "QS1 Trip Fault", _
           "QS2 Trip Fault", "Switch Parallel Time", "QTIE Trip Fault", "QS1 EF&OC Fault", "QS2 EF&OC Fault" _
           }
    ''' <summary>
    ''' Used only when ContrMonitorName is HAT821S, in place of the 821 fault tables.
    ''' </summary>
    Public 故障_Info_821S_C As String() = New String() { _
         "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
         "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", _
         "同步失败故障", "S3负载过流跳闸", "S3发电机组故障", "QS3合闸失败", "QS3分闸失败", _
         "S1弧光保护跳闸", "S2弧光保护跳闸", "QTIE合闸失败", "QTIE分闸失败", "QS1开关脱扣故障", _
         "QS2开关脱扣故障", "开关并联报警", "QTIE开关脱扣故障", "QS1接地&过流故障", "QS2接地&过流故障" _
         }
    Public 故障_Info_821S_TW As String() = New String() { _
           "QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過流跳閘", _
           "S2負載過流跳閘", "强制分斷故障報警", "S1發電機組故障", "S2發電機組故障", "開關跳脫報警", _
           "同步失敗故障", "S3負載過流跳閘", "S3發電機組故障", "QS3投入失敗", "QS3切離失敗", _
           "S1弧光保護跳閘", "S2弧光保護跳閘", "QTIE投入失敗", "QTIE切離失敗", "QS1開關跳脫故障", _
           "QS2開關跳脫故障", "開關並聯報警", "QTIE開關跳脫故障", "QS1接地&過流故障", "QS2接地&過流故障" _
           }
    Public 故障_Info_821S_E As String() = New String() { _
           "QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 Over Current Trip", _
           "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", _
           "Sync Fail Fault", "S3 Over Current Trip", "S3 Genset Fault", "QS3 Failed to Close", "QS3 Failed to Open", _
           "S1 Arc Protect Trip", "S2 Arc Protect Trip", "QTIE Failed to Close", "QTIE Failed to Open", "QS1 Trip Fault", _
           "QS2 Trip Fault", "Switch Parallel Time", "QTIE Trip Fault", "QS1 EF&OC Fault", "QS2 EF&OC Fault" _
           }
    ''' <summary>
    ''' Operation item texts for type byte 3, with 14 entries. They are shared by the HAT821S branch
    ''' and the fallback branch.
    ''' </summary>
    Public 操作_Info_821_C As String() = New String() { _
         "手动操作按键OOO", "手动操作按键OOI", "手动操作按键IOO", "手动操作按键IIO", "手动操作按键OII", _
         "手动操作按键IOI", "手动操作按键OIO", "遥控操作按键OOO", "遥控操作按键OOI", "遥控操作按键IOO", _
         "遥控操作按键IIO", "遥控操作按键OII", "遥控操作按键IOI", "遥控操作按键OIO" _
         }
    Public 操作_Info_821_TW As String() = New String() { _
         "手動操作按鍵OOO", "手動操作按鍵OOI", "手動操作按鍵IOO", "手動操作按鍵IIO", "手動操作按鍵OII", _
         "手動操作按鍵IOI", "手動操作按鍵OIO", "遙控操作按鍵OOO", "遙控操作按鍵OOI", "遙控操作按鍵IOO", _
         "遙控操作按鍵IIO", "遙控操作按鍵OII", "遙控操作按鍵IOI", "遙控操作按鍵OIO" _
         }
    Public 操作_Info_821_E As String() = New String() { _
         "Manual Key OOO", "Manual Key OOI", "Manual Key IOO", "Manual Key IIO", "Manual Key OII", _
         "Manual Key IOI", "Manual Key OIO", "Remote Key O0O", "Remote Key O0I", "Remote Key I0O", _
         "Remote Key IIO", "Remote Key OII", "Remote Key IOI", "Remote Key OIO" _
         }

    ''' <summary>
    ''' Only 8 operation entries, in a different key order from the 821 tables, so the same low byte
    ''' names a different key here. For example, index 1 is IOO here but OOI in the 821 tables.
    ''' </summary>
    Public 操作_Info_833_C As String() = New String() { _
         "手动操作按键OOO", "手动操作按键IOO", "手动操作按键OIO", "手动操作按键OOI", "遥控操作按键OOO", _
         "遥控操作按键IOO", "遥控操作按键OIO", "遥控操作按键OOI" _
         }
    Public 操作_Info_833_TW As String() = New String() { _
         "手動操作按键OOO", "手動操作按键IOO", "手動操作按键OIO", "手動操作按键OOI", "遥控操作按键OOO", _
         "遥控操作按键IOO", "遥控操作按键OIO", "遥控操作按键OOI" _
         }
    Public 操作_Info_833_E As String() = New String() { _
         "Manual Key OOO", "Manual Key IOO", "Manual Key OIO", "Manual Key OOI", "Remote Key OOO", _
         "Remote Key IOO", "Remote Key OIO", "Remote Key OOI" _
         }

    ''' <summary>
    ''' Warning texts used by the HAT833, HAT833S and HAT832 branches. They line up index for index
    ''' with the 821 warning tables.
    ''' </summary>
    Public 警告_Info_833_C As String() = New String() { _
           "S1负载过流警告", "S2负载过流警告", "强制分断警告报警", "电池欠压警告", "电池过压警告", _
           "同步失败警告", "S3负载过流警告" _
           }
    Public 警告_Info_833_TW As String() = New String() { _
           "S1負載過流警告", "S2負載過流警告", "强制分斷警告報警", "電池欠壓警告", "電池過壓警告", _
           "同步失敗警告", "S3負載過流警告" _
           }
    Public 警告_Info_833_E As String() = New String() { _
           "S1 Over Current Warn", "S2 Over Current Warn", "Forced Open Warn", "Battery Under Volt", "Battery Over Volt", _
           "Sync Fail Warn", "S3 Over Current Warn" _
           }

    ''' <summary>
    ''' Fault texts used only in the HAT832 branch. Indexes 15 and 16 are QS12 entries, where the
    ''' 833S table has switch trip alarms.
    ''' </summary>
    Public 故障_Info_832_C As String() = New String() { _
          "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
          "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", _
          "同步失败故障", "S3负载过流跳闸", "S3发电机组故障", "QS3合闸失败", "QS3分闸失败", _
          "QS12合闸失败", "QS12分闸失败", "QTIE合闸失败", "QTIE分闸失败" _
          }
    Public 故障_Info_832_TW As String() = New String() { _
          "QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過流跳閘", _
          "S2負載過流跳閘", "强制分斷故障報警", "S1發電機組故障", "S2發電機組故障", "開關跳脫報警", _
          "同步失敗故障", "S3負載過流跳閘", "S3發電機組故障", "QS3投入失敗", "QS3切離失敗", _
          "QS12投入失敗", "QS12切離失敗", "QTIE投入失敗", "QTIE切離失敗" _
          }
    Public 故障_Info_832_E As String() = New String() { _
          "QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 Over Current Trip", _
          "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", _
          "Sync Fail Fault", "S3 Over Current Trip", "S3 Genset Fault", "QS3 Failed to Close", "QS3 Failed to Open", _
          "QS12 Failed to Close", "QS12 Failed to Open", "QTIE Failed to Close", "QTIE Failed to Open" _
          }

    ''' <summary>
    ''' A 21-entry fault table shared by the HAT833 and HAT833S branches.
    ''' </summary>
    Public 故障_Info_833S_C As String() = New String() { _
          "QS1合闸失败", "QS1分闸失败", "QS2合闸失败", "QS2分闸失败", "S1负载过流跳闸", _
          "S2负载过流跳闸", "强制分断故障报警", "S1发电机组故障", "S2发电机组故障", "开关脱扣报警", _
          "同步失败故障", "S3负载过流跳闸", "S3发电机组故障", "QS3合闸失败", "QS3分闸失败", _
          "开关1脱扣报警", "开关2脱扣报警", "开关3脱扣报警", "QS1 QS2并联报警", "QS1 QS3并联报警", "QS2 QS3并联报警" _
          }
    Public 故障_Info_833S_TW As String() = New String() { _
          "QS1投入失敗", "QS1切離失敗", "QS2投入失敗", "QS2切離失敗", "S1負載過電流跳脫", _
          "S2負載過電流跳脫", "強制分斷故障報警", "S1發電機故障", "S2發電機故障", "開關跳脫警報", _
          "同步失敗故障", "S3負載過電流跳脫", "S3發電機故障", "QS3投入失敗", "QS3切離失敗", _
          "開關1跳脫警報", "開關2跳脫警報", "開關3跳脫警報", "QS1 QS2並聯報警", "QS1 QS3並聯報警", "QS2 QS3並聯報警" _
          }
    Public 故障_Info_833S_E As String() = New String() { _
           "QS1 Failed to Close ", "QS1 Failed to Open ", "QS2 Failed to Close ", "QS2 Failed to Open ", "S1 Over Current Trip", _
           "S2 Over Current Trip", "Forced Open Fault", "S1 Genset Fault", "S2 Genset Fault", "Switch Trip Alarm", _
           "Sync Fail Fault", "S3 Over Current Trip", "S3 Genset Fault", "QS3 Failed to Close", "QS3 Failed to Open", _
           "Switch 1 Trip Alarm", "Switch 2 Trip Alarm", "Switch 3 Trip Alarm", "QS1 QS2 Parallel", "QS1 QS3 Parallel", "QS2 QS3 Parallel" _
           }
    ''' <summary>
    ''' Source status texts, 10 entries per source. They are indexed by a byte of word 18 for S1 and
    ''' S2, and by word 23 for S3.
    ''' </summary>
    Public Volt_status1_C As String() = New String() { _
        "S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", _
        "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序" _
        }
    Public Volt_status1_TW As String() = New String() { _
        "S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", _
        "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序" _
        }
    Public Volt_status1_E As String() = New String() { _
           "S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", _
           "S1 Under Volt", "S1 Over Freq ", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Seq Wrong" _
           }
    Public Volt_status2_C As String() = New String() { _
       "S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", _
       "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序" _
       }
    Public Volt_status2_TW As String() = New String() { _
        "S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", _
        "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序" _
        }
    Public Volt_status2_E As String() = New String() { _
           "S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", _
           "S2 Under Volt", "S2 Over Freq ", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Seq Wrong" _
           }
    Public Volt_status3_C As String() = New String() { _
       "S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", _
       "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序" _
       }
    Public Volt_status3_TW As String() = New String() { _
        "S3正常鑒別", "S3异常鑒別", "S3電壓正常", "S3電壓無", "S3電壓過高", _
        "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3缺相", "S3逆相序" _
        }
    Public Volt_status3_E As String() = New String() { _
           "S3 Normal Delay", "S3 Abnormal Delay", "S3 Normal", "S3 Inactive", "S3 Over Volt", _
           "S3 Under Volt", "S3 Over Freq ", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Seq Wrong" _
           }
#End Region
#Region "ReadEvent"
    ''' <summary>
    ''' Returns False as soon as either read fails; otherwise it fills EventRecord and returns True.
    ''' When the count is zero it returns True at once, leaving one blank record and raising no
    ''' event. The two reads are made with request code 3.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim EventLogListAddress As Int16
        Dim TOTAL_EVENTS As Int16
        ' Number of words per record. It is forced to 19 or 24 below before it is used.
        Dim EVENT_MAX_STS As Int16 = 19
        Dim OffsetEventOutData As Int16
        Dim LastEvenLogPoint As Int16 '当前需要显示事件，值为0,表示不需显示事件 
        Dim CurrentValue As UInt16 '，从最大表位16 置零 
        Dim LastReadPoint As UInt16  '上次读取的位置，变低需读取  

        ' The record size is chosen by ContrConfigName, but the item tables are chosen by
        ' ContrMonitorName. The two names must agree, or records are split at the wrong stride.
        ' Any config name other than HAT821 or HAT821S gets 24-word records.
        If ContrConfigName = "HAT821" Or ContrConfigName = "HAT821S" Then
            EVENT_MAX_STS = 19
        Else
            EVENT_MAX_STS = 24
        End If
        ' Header read: word 0 is the number of stored events and word 1 is the log pointer that
        ' the reordering step below relies on.
        If Not ReadWriteData(ModAddr, 3, EventAddr, 2, 0, -1, -1) Then Return False
        ' This count sizes the array, the block read and the loop, so every later step depends on
        ' it.
        TOTAL_EVENTS = CType(InData(0), Int16)
        LastEvenLogPoint = CType(InData(1), Int16)
        ' An empty log still gets a one-element array, so callers can index EventRecord(0) safely
        ' after a True result.
        If TOTAL_EVENTS = 0 Then
            ReDim EventRecord(0)
            Return True
        End If

        ' If the block read below fails, EventRecord stays at this new size, filled with blank
        ' records.
        ReDim EventRecord(TOTAL_EVENTS - 1)
        ' The whole log is read in one request: EVENT_MAX_STS × TOTAL_EVENTS words starting after
        ' the header. For example, 200 events at 24 words each is 4800 words. The product is Int16
        ' arithmetic, so it raises an overflow error once it passes 32767.
        If Not ReadWriteData(ModAddr, 3, Mod_Event.EventAddr + 2, _
                             CType(EVENT_MAX_STS * TOTAL_EVENTS, UInt16), 0, &HA, &H5A) Then Return False

        EventLogListAddress = 0
        ' Walks the block one record at a time. OffsetEventOutData is the first word of the
        ' current record, while EventLogListAddress counts records from 0. With 24-word records,
        ' record 2 starts at word 48.
        For OffsetEventOutData = 0 To CType(TOTAL_EVENTS * EVENT_MAX_STS - 1, Int16) Step EVENT_MAX_STS

            ' The high byte of word 0 is the event category (0 to 3), and the low byte is the item
            ' index inside that category's table.
            EventRecord(EventLogListAddress).EventType = CType(GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, CType(InData(OffsetEventOutData + 0) >> 8, UInt16)), String)
            ' Picks the item table set by monitor model. HAT833 and HAT833S use identical tables.
            ' A type byte above 3 matches no Case, so EventItem is left Nothing.
            If ContrMonitorName = "HAT833" Then
                Select Case CType(InData(OffsetEventOutData + 0) >> 8, UInt16)
                    Case 0
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(动作_Info_833_C, 动作_Info_833_TW, 动作_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 1
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(警告_Info_833_C, 警告_Info_833_TW, 警告_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 2
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(故障_Info_833S_C, 故障_Info_833S_TW, 故障_Info_833S_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 3
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(操作_Info_833_C, 操作_Info_833_TW, 操作_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                End Select
            ElseIf ContrMonitorName = "HAT833S" Then
                Select Case CType(InData(OffsetEventOutData + 0) >> 8, UInt16)
                    Case 0
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(动作_Info_833_C, 动作_Info_833_TW, 动作_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 1
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(警告_Info_833_C, 警告_Info_833_TW, 警告_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 2
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(故障_Info_833S_C, 故障_Info_833S_TW, 故障_Info_833S_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 3
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(操作_Info_833_C, 操作_Info_833_TW, 操作_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                End Select
            ElseIf ContrMonitorName = "HAT832" Then
                Select Case CType(InData(OffsetEventOutData + 0) >> 8, UInt16)
                    Case 0
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(动作_Info_832_C, 动作_Info_832_TW, 动作_Info_832_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 1
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(警告_Info_833_C, 警告_Info_833_TW, 警告_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 2
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(故障_Info_832_C, 故障_Info_832_TW, 故障_Info_832_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 3
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(操作_Info_833_C, 操作_Info_833_TW, 操作_Info_833_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                End Select
            ElseIf ContrMonitorName = "HAT821S" Then
                ' HAT821S uses its own action and fault tables, together with the 821 warning and
                ' operation tables.
                Select Case CType(InData(OffsetEventOutData + 0) >> 8, UInt16)
                    Case 0
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(动作_Info_821S_C, 动作_Info_821S_TW, 动作_Info_821S_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 1
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(警告_Info_821_C, 警告_Info_821_TW, 警告_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 2
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(故障_Info_821S_C, 故障_Info_821S_TW, 故障_Info_821S_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 3
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(操作_Info_821_C, 操作_Info_821_TW, 操作_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                End Select
            Else '821 t型001和821a 
                ' Fallback for every other monitor name: all four categories come from the 821
                ' tables.
                Select Case CType(InData(OffsetEventOutData + 0) >> 8, UInt16)
                    Case 0
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(动作_Info_821_C, 动作_Info_821_TW, 动作_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 1
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(警告_Info_821_C, 警告_Info_821_TW, 警告_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 2
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(故障_Info_821_C, 故障_Info_821_TW, 故障_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                    Case 3
                        EventRecord(EventLogListAddress).EventItem = CType(GetDisplayStr(操作_Info_821_C, 操作_Info_821_TW, 操作_Info_821_E, CType(InData(OffsetEventOutData + 0) And &HFF, Int32)), String)
                End Select

            End If

            With EventRecord(EventLogListAddress)
                ' Builds "20YY-MM-DD hh:mm:ss" from three words. Each word holds two fields, with
                ' the low byte before the high byte: year then month, day then hour, minute then
                ' second. Format "00" pads a single digit (9 becomes "09"), and Right keeps the
                ' last two digits of a three-digit byte (123 becomes "23").
                .EventTime = "20" & Right(Format(CType(InData(OffsetEventOutData + 1) And &HFF, Int32), "00"), 2) & "-" & Right(Format(CType(InData(OffsetEventOutData + 1) >> 8, UInt16), "00"), 2) & "-" & Right(Format(CType(InData(OffsetEventOutData + 2) And &HFF, Int32), "00"), 2) & " " & Right(Format(CType(InData(OffsetEventOutData + 2) >> 8, UInt16), "00"), 2) & ":" & Right(Format(CType(InData(OffsetEventOutData + 3) And &HFF, Int32), "00"), 2) & ":" & Right(Format(CType(InData(OffsetEventOutData + 3) >> 8, UInt16), "00"), 2)
            End With
            ' Voltages are stored unscaled. The UInt32 value becomes its decimal text when it is
            ' assigned to the String field.
            EventRecord(EventLogListAddress).VA1 = CType(InData(OffsetEventOutData + 4), UInt32)
            EventRecord(EventLogListAddress).VB1 = CType(InData(OffsetEventOutData + 5), UInt32)
            EventRecord(EventLogListAddress).VC1 = CType(InData(OffsetEventOutData + 6), UInt32)
            EventRecord(EventLogListAddress).VA2 = CType(InData(OffsetEventOutData + 7), UInt32)
            EventRecord(EventLogListAddress).VB2 = CType(InData(OffsetEventOutData + 8), UInt32)
            EventRecord(EventLogListAddress).VC2 = CType(InData(OffsetEventOutData + 9), UInt32)
            ' Currents are in tenths: a raw 1234 becomes "123.4".
            EventRecord(EventLogListAddress).IA = Format(CType(InData(OffsetEventOutData + 10) / 10, Double), "0.0")
            EventRecord(EventLogListAddress).IB = Format(CType(InData(OffsetEventOutData + 11) / 10, Double), "0.0")
            EventRecord(EventLogListAddress).IC = Format(CType(InData(OffsetEventOutData + 12) / 10, Double), "0.0")
            ' Frequencies are in hundredths: a raw 5000 becomes "50.00".
            EventRecord(EventLogListAddress).Frequency1 = Format(CType(InData(OffsetEventOutData + 13) / 100, Double), "0.00")
            EventRecord(EventLogListAddress).Frequency2 = Format(CType(InData(OffsetEventOutData + 14) / 100, Double), "0.00")
            ' The power factor word goes through Cint16 and is then scaled by 1/100 with two
            ' decimals.
            EventRecord(EventLogListAddress).PF = Format(Cint16(InData(OffsetEventOutData + 15)) / 100, "0.00")
            ' Joins the two power words as high × 65536 + low before Cint32 and the division by
            ' 10. For example, a high word of 1 and a low word of 10 give 65546.
            EventRecord(EventLogListAddress).kW = Format(Cint32(InData(OffsetEventOutData + 17) * 65536.0 + InData(OffsetEventOutData + 16)) / 10, "0.0")
            ' Both source statuses share word 18: the low byte indexes the S1 table and the high
            ' byte indexes the S2 table.
            EventRecord(EventLogListAddress).VoltStatus1 = CType(GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, CType(InData(OffsetEventOutData + 18) And &HFF, Int32)), String)
            ' Shifting right by 8 bits moves the high byte down, so it can be used as the S2
            ' index.
            EventRecord(EventLogListAddress).VoltStatus2 = CType(GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, CType(InData(OffsetEventOutData + 18) >> 8, UInt16)), String)
            ' The S3 words are only decoded for these three config names. For 19-word records,
            ' reading offsets 19 to 23 would run into the next record.
            If ContrConfigName = "HAT832" Or ContrConfigName = "HAT833" Or ContrConfigName = "HAT833S" Then
                EventRecord(EventLogListAddress).VA3 = CType(InData(OffsetEventOutData + 19), UInt32)
                EventRecord(EventLogListAddress).VB3 = CType(InData(OffsetEventOutData + 20), UInt32)
                EventRecord(EventLogListAddress).VC3 = CType(InData(OffsetEventOutData + 21), UInt32)
                EventRecord(EventLogListAddress).Frequency3 = Format(CType(InData(OffsetEventOutData + 22) / 100, Double), "0.00")
                ' Unlike the S1 and S2 statuses, the whole word 23 is used as the index, with no
                ' byte mask.
                EventRecord(EventLogListAddress).VoltStatus3 = CType(GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, InData(OffsetEventOutData + 23)), String)
            End If
            ' The record index advances once per stride, so it ends equal to TOTAL_EVENTS.
            EventLogListAddress = EventLogListAddress + 1
        Next
        ' With fewer than 199 events, the stored order is simply reversed in full.
        If TOTAL_EVENTS < 199 Then
            Array.Reverse(EventRecord)
        Else
            ' At 199 or more events, a nonzero pointer splits the array at LastEvenLogPoint, and
            ' each part is reversed in place. For example, with 200 events and a pointer of 50,
            ' indexes 0 to 49 come out as records 49 down to 0, followed by records 199 down to
            ' 50.
            If LastEvenLogPoint = 0 Then
                Array.Reverse(EventRecord)
            Else
                ' Array.Reverse throws if LastEvenLogPoint is negative or greater than
                ' TOTAL_EVENTS, so the header pointer must lie in that range.
                Array.Reverse(EventRecord, 0, LastEvenLogPoint)
                Array.Reverse(EventRecord, LastEvenLogPoint, CType(TOTAL_EVENTS - LastEvenLogPoint, Int16))
            End If
        End If

        ' Listeners are notified only after EventRecord has been fully decoded and reordered.
        RaiseEvent ReadOverEvent()
        Return True
    End Function
    ''' <summary>
    ''' Zeroes the two header words with request code 3's write counterpart, code 6, addressed to
    ''' device 0 rather than ModAddr. ReadEventlogF reads these words as the event count and the log
    ''' pointer. If the first write fails, the second is skipped and False is returned.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        If Not ReadWriteData(0, 6, EventAddr + 0, 0, 0, -1, -1) Then Return False
        If Not ReadWriteData(0, 6, EventAddr + 1, 0, 0, -1, -1) Then Return False
        ' Reached only when both writes have succeeded. Note that EventRecord itself is not reset
        ' here.
        RaiseEvent Clear_Event()
        Return True
    End Function

#End Region

End Module
