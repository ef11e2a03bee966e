' Reads the device's history event log through ReadWriteData (function 3 to read, function 6 to
' write) and turns each raw record into display strings; it can also clear the log. ReadEventlogF
' first reads a two-word header at EventAddr. It then reads count × 25 registers after the header
' and decodes each 25-word record, by the offsets in Event_Index, into an _EventRecord in the
' shared EventRecord array. Finally it reorders the array and raises ReadOverEvent. Labels come
' from parallel simplified Chinese, traditional Chinese and English tables handed to
' GetDisplayStr. ClearEvent writes the same two header registers and raises Clear_Event.
Imports NorleNix

Module Mod_Event
#Region "历史事件记录定义"
    ''' <summary>
    ''' Word offset of each field inside one 25-register record. ReadEventlogF adds these offsets to
    ''' the record's start index in InData, so changing the order or the count here changes how
    ''' every record is decoded.
    ''' </summary>
    Public Enum Event_Index
        事件 = 0
        年月
        日时
        分秒
        ''' <summary>
        ''' Offsets 4 to 9 hold the six phase voltages, raw and unscaled.
        ''' </summary>
        VA1
        VB1
        VC1
        VA2
        VB2
        VC2
        ''' <summary>
        ''' Offsets 10 to 15 hold the six currents, in tenths.
        ''' </summary>
        IA
        IB
        IC
        IA2
        IB2
        IC2
        频率1
        频率2
        功率因数
        功率因数2
        功率低位
        功率高位
        功率2低位
        功率2高位
        ''' <summary>
        ''' Last offset, 24, which makes 25 words per record and matches ByteOffset in
        ''' ReadEventlogF.
        ''' </summary>
        S1S2电压情况
    End Enum
    ''' <summary>
    ''' Register address of the two-word header (count, then a second word used for reordering).
    ''' Record data starts at EventAddr + 2.
    ''' </summary>
    Public Const EventAddr As UInt32 = 10000
    ''' <summary>
    ''' Filled by ReadEventlogF. A count of 0 leaves one default element rather than an empty array.
    ''' </summary>
    Public EventRecord() As _EventRecord
#End Region

#Region "事件"
    ''' <summary>
    ''' Raised only at the end of a ReadEventlogF call that read a non-zero count and decoded all
    ''' records.
    ''' </summary>
    Public Event ReadOverEvent() '读事件完成事件
    ''' <summary>
    ''' Every field is a ready-to-show string. Voltages are the raw register numbers turned into
    ''' text, and the other values are already scaled and formatted.
    ''' </summary>
    Public Structure _EventRecord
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

    '事件种类
    Public Event_Type_C() As String =
        {"动作事件",
         "警告事件",
         "故障事件",
         "操作事件"}
    ''' <summary>
    ''' Indexed by the high byte of the event word: 0 action, 1 warning, 2 fault, 3 operation. This
    ''' is the same order the Select Case in ReadEventlogF uses to pick the item table.
    ''' </summary>
    Public Event_Type_TW() As String =
        {"動作事件",
         "警告事件",
         "故障事件",
         "操作事件"}
    Public Event_Type_E() As String =
    {"Action Event",
     "Warn Event",
     "Fault Event",
     "Operation Event"}


    '动作事件
    Public 动作_Info_C() As String =
        {"QS1合闸输出",
         "QS2合闸输出",
         "分闸输出",
         "QS1同步合闸",
         "QS2同步合闸",
         "NEL1跳闸",
         "NEL2跳闸",
         "NEL3跳闸",
         "发电机组开机",
         "S1发电机组开机",
         "S2发电机组开机",
         "发电机组停机",
         "S1发电机组停机",
         "S2发电机组停机",
         "自动模式",
         "手动模式",
         "就地模式",
         "",
         "",
         "QTIE同步合闸",
         "QTIE合闸输出",
         "QTIE分闸输出",
         "QS1分闸输出",
         "QS2分闸输出",
         "L1-1负载智能卸载",
         "L1-2负载智能卸载",
         "L1-3负载智能卸载",
         "L1-4负载智能卸载",
         "L1-5负载智能卸载",
         "L1-6负载智能卸载",
         "L1-7负载智能卸载",
         "L1-8负载智能卸载",
         "L1-9负载智能卸载",
         "L1-10负载智能卸载",
         "L1-11负载智能卸载",
         "L1-12负载智能卸载",
         "L2-1负载智能卸载",
         "L2-2负载智能卸载",
         "L2-3负载智能卸载",
         "L2-4负载智能卸载",
         "L2-5负载智能卸载",
         "L2-6负载智能卸载",
         "L2-7负载智能卸载",
         "L2-8负载智能卸载",
         "L2-9负载智能卸载",
         "L2-10负载智能卸载",
         "L2-11负载智能卸载",
         "L2-12负载智能卸载"}

    ''' <summary>
    ''' Action labels, indexed by the low byte of the event word when the type is 0. There are 48
    ''' entries (0 to 47), and entries 17 and 18 are empty strings.
    ''' </summary>
    Public 动作_Info_TW() As String =
        {"QS1投入輸出",
         "QS2投入輸出",
         "切離輸出",
         "QS1同步投入",
         "QS2同步投入",
         "NEL1跳脫",
         "NEL2跳脫",
         "NEL3跳脫",
         "發電機起動",
         "S1發電機起動",
         "S2發電機起動",
         "發電機停機",
         "S1發電機停機",
         "S2發電機停機",
         "自動模式",
         "手動模式",
         "就地模式",
         "",
         "",
         "QTIE同步合閘",
         "QTIE合閘輸出",
         "QTIE分閘輸出",
         "QS1分閘輸出",
         "QS2分閘輸出",
         "L1-1負載智能卸載",
         "L1-2負載智能卸載",
         "L1-3負載智能卸載",
         "L1-4負載智能卸載",
         "L1-5負載智能卸載",
         "L1-6負載智能卸載",
         "L1-7負載智能卸載",
         "L1-8負載智能卸載",
         "L1-9負載智能卸載",
         "L1-10負載智能卸載",
         "L1-11負載智能卸載",
         "L1-12負載智能卸載",
         "L2-1負載智能卸載",
         "L2-2負載智能卸載",
         "L2-3負載智能卸載",
         "L2-4負載智能卸載",
         "L2-5負載智能卸載",
         "L2-6負載智能卸載",
         "L2-7負載智能卸載",
         "L2-8負載智能卸載",
         "L2-9負載智能卸載",
         "L2-10負載智能卸載",
         "L2-11負載智能卸載",
         "L2-12負載智能卸載"}
    ''' <summary>
    ''' The English table must keep the same length and order as the two Chinese tables, since one
    ''' index selects from all three.
    ''' </summary>
    Public 动作_Info_E() As String =
        {"Closing QS1",
         "Closing QS2",
         "Opening QS1",
         "Sync Closing QS1",
         "Sync Closing QS2",
         "NEL 1 Trip",
         "NEL 2 Trip",
         "NEL 3 Trip",
         "Genset Start",
         "S1 Genset Start",
         "S2 Genset Start",
         "Genset Stop",
         "S1 Genset Stop",
         "S2 Genset Stop",
         "Auto Mode",
         "Manual Mode",
         "Local Mode",
         "",
         "",
         "Sync Closing QTIE",
         "Closing QTIE",
         "Opening QTIE",
         "Opening QS1",
         "Opening QS2",
         "L1-1 UnLoad",
         "L1-2 UnLoad",
         "L1-3 UnLoad",
         "L1-4 UnLoad",
         "L1-5 UnLoad",
         "L1-6 UnLoad",
         "L1-7 UnLoad",
         "L1-8 UnLoad",
         "L1-9 UnLoad",
         "L1-10 UnLoad",
         "L1-11 UnLoad",
         "L1-12 UnLoad",
         "L2-1 UnLoad",
         "L2-2 UnLoad",
         "L2-3 UnLoad",
         "L2-4 UnLoad",
         "L2-5 UnLoad",
         "L2-6 UnLoad",
         "L2-7 UnLoad",
         "L2-8 UnLoad",
         "L2-9 UnLoad",
         "L2-10 UnLoad",
         "L2-11 UnLoad",
         "L2-12 UnLoad"}

    '警告事件
    Public 警告_Info_C() As String =
        {"S1负载过流警告",
         "S2负载过流警告",
         "强制分断警告报警",
         "过载警告报警",
         "电压采样断线",
         "同步失败警告",
         "S1 PT断线",
         "S2 PT断线",
         "接地故障警告",
         "负载开关投切失败",
         "负载开关跳脱警报",
         "保留",
         "保留",
         "保留",
         "保留",
         "保留",
         "输入1通信失败警告",
         "输入2通信失败警告",
         "输入3通信失败警告",
         "输入4通信失败警告",
         "输入5通信失败警告",
         "输入6通信失败警告",
         "输出1通信失败警告",
         "输出2通信失败警告",
         "输出3通信失败警告",
         "输出4通信失败警告"}


    ''' <summary>
    ''' Warning labels for type 1. There are 26 entries, and indexes 11 to 15 are reserved
    ''' placeholders.
    ''' </summary>
    Public 警告_Info_TW() As String =
        {"S1負載過電流警告",
         "S2負載過電流警告",
         "強制分斷警告報警",
         "過載警告報警",
         "電壓采樣斷線",
         "同步失敗警告",
         "S1 PT斷線",
         "S2 PT斷線",
         "接地故障警告",
         "負載開關投切失敗",
         "負載開關跳脫警報",
         "保留",
         "保留",
         "保留",
         "保留",
         "保留",
         "輸入1通信失敗警告",
         "輸入2通信失敗警告",
         "輸入3通信失敗警告",
         "輸入4通信失敗警告",
         "輸入5通信失敗警告",
         "輸入6通信失敗警告",
         "輸出1通信失敗警告",
         "輸出2通信失敗警告",
         "輸出3通信失敗警告",
         "輸出4通信失敗警告"}


    ''' <summary>
    ''' English warning labels, in the same positions as the Chinese tables.
    ''' </summary>
    Public 警告_Info_E() As String =
        {"S1 OverCurrent Warn",
         "S2 OverCurrent Warn",
         "Forced Open Warn",
         "Over Load Warn",
         "Volt Wire Broken",
         "Sync Fail Warn",
         "S1 PT wire broken",
         "S2 PT wire broken",
         "Earth Fault Warn",
         "Load SWTransferFail",
         "LoadSW BreakerTrip",
         "Reserved",
         "Reserved",
         "Reserved",
         "Reserved",
         "Reserved",
         "In 1 Com. Fail Warn",
         "In 2 Com. Fail Warn",
         "In 3 Com. Fail Warn",
         "In 4 Com. Fail Warn",
         "In 5 Com. Fail Warn",
         "In 6 Com. Fail Warn",
         "Out 1 Com. Fail Warn",
         "Out 2 Com. Fail Warn",
         "Out 3 Com. Fail Warn",
         "Out 4 Com. Fail Warn"}

    '故障事件
    Public 故障_Info__C() As String =
        {"QS1合闸失败",
         "QS1分闸失败",
         "QS2合闸失败",
         "QS2分闸失败",
         "S1负载过流故障",
         "S2负载过流故障",
         "强制分断故障报警",
         "发电机组故障",
         "S2发电机组故障",
         "开关脱扣报警",
         "同步失败故障",
         "保留",
         "保留",
         "保留",
         "保留",
         "保留",
         "接地故障",
         "QTIE合闸失败",
         "QTIE分闸失败",
         "QS1开关脱扣故障",
         "QS2开关脱扣故障",
         "开关并联报警",
         "QTIE开关脱扣故障",
         "QS1接地&过流故障",
         "QS2接地&过流故障",
         "保留",
         "保留",
         "S1逆功率故障",
         "S2逆功率故障",
         "负载开关投切失败",
         "输入1通信失败故障",
         "输入2通信失败故障",
         "输入3通信失败故障",
         "输入4通信失败故障",
         "输入5通信失败故障",
         "输入6通信失败故障",
         "输出1通信失败故障",
         "输出2通信失败故障",
         "输出3通信失败故障",
         "输出4通信失败故障"}

    ''' <summary>
    ''' Fault labels for type 2. There are 40 entries: 11 to 15, 25 and 26 are reserved, and 30 to
    ''' 39 are the input/output communication faults.
    ''' </summary>
    Public 故障_Info_TW() As String =
        {"QS1合閘失敗",
         "QS1分閘失敗",
         "QS2合閘失敗",
         "QS2分閘失敗",
         "S1負載過流故障",
         "S2負載過流故障",
         "強制分斷故障報警",
         "發電機組故障",
         "S2發電機組故障",
         "開關脫扣報警",
         "同步失敗故障",
         "保留",
         "保留",
         "保留",
         "保留",
         "保留",
         "接地故障",
         "QTIE合閘失敗",
         "QTIE分閘失敗",
         "QS1開關脫扣故障",
         "QS2開關脫扣故障",
         "開關並聯報警",
         "QTIE開關脫扣故障",
         "QS1接地&過流故障",
         "QS2接地&過流故障",
         "保留",
         "保留",
         "S1逆功率故障",
         "S2逆功率故障",
         "負載開關投切失敗",
         "輸入1通信失敗故障",
         "輸入2通信失敗故障",
         "輸入3通信失敗故障",
         "輸入4通信失敗故障",
         "輸入5通信失敗故障",
         "輸入6通信失敗故障",
         "輸出1通信失敗故障",
         "輸出2通信失敗故障",
         "輸出3通信失敗故障",
         "輸出4通信失敗故障"}

    ''' <summary>
    ''' English fault labels, index-aligned with the two tables above.
    ''' </summary>
    Public 故障_Info_E() As String =
        {"QS1 Failed to Close ",
         "QS1 Failed to Open ",
         "QS2 Failed to Close ",
         "QS2 Failed to Open ",
         "S1 OverCurrent Fault",
         "S2 OverCurrent Fault",
         "Forced Open Fault",
         "Genset Fault",
         "S2 Genset Fault",
         "Switch Trip Alarm",
         "Sync Fail Fault",
         "Reserved",
         "Reserved",
         "Reserved",
         "Reserved",
         "Reserved",
         "Earth Fault",
         "QTIE Failed to Close",
         "QTIE Failed to Open ",
         "QS1 Trip Fault",
         "QS2 Trip Fault",
         "Switch Parallel Time",
         "QTIE Trip Fault",
         "QS1 EF&OC Fault",
         "QS2 EF&OC Fault",
         "Reserved",
         "Reserved",
         "S1 InversePowerFault",
         "S2 InversePowerFault",
         "LoadSWTransferFault",
         "In 1 Com. Fault",
         "In 2 Com. Fault",
         "In 3 Com. Fault",
         "In 4 Com. Fault",
         "In 5 Com. Fault",
         "In 6 Com. Fault",
         "Out 1 Com. Fault",
         "Out 2 Com. Fault",
         "Out 3 Com. Fault",
         "Out 4 Com. Fault"}

    '操作事件
    Public 操作_Info_C() As String =
       {"手动操作按键OOO",
        "手动操作按键00I",
        "手动操作按键I00",
        "手动操作按键II0",
        "手动操作按键0II",
        "手动操作按键I0I",
        "手动操作按键0I0",
        "遙控操作按鍵OOO",
        "遙控操作按鍵00I",
        "遙控操作按鍵I00",
        "遙控操作按鍵II0",
        "遙控操作按鍵0II",
        "遙控操作按鍵I0I",
        "遙控操作按鍵0I0"}
    ''' <summary>
    ''' Operation labels for type 3. There are 14 entries: 0 to 6 are manual key combinations and 7
    ''' to 13 the same combinations from remote.
    ''' </summary>
    Public 操作_Info_TW() As String =
        {"手動操作按鍵OOO",
         "手動操作按鍵00I",
         "手動操作按鍵I00",
         "手動操作按鍵II0",
         "手動操作按鍵0II",
         "手動操作按鍵I0I",
         "手動操作按鍵0I0",
         "遙控操作按鍵OOO",
         "遙控操作按鍵00I",
         "遙控操作按鍵I00",
         "遙控操作按鍵II0",
         "遙控操作按鍵0II",
         "遙控操作按鍵I0I",
         "遙控操作按鍵0I0"}

    ''' <summary>
    ''' English operation labels, in the same order.
    ''' </summary>
    Public 操作_Info_E() As String =
           {"Manual Key OOO",
            "Manual Key 00I",
            "Manual Key I00",
            "Manual Key II0",
            "Manual Key 0II",
            "Manual Key I0I",
            "Manual Key 0I0",
            "Remote Key OOO",
            "Remote Key 00I",
            "Remote Key I00",
            "Remote Key II0",
            "Remote Key 0II",
            "Remote Key I0I",
            "Remote Key 0I0"}


    ''' <summary>
    ''' Status labels for source S1, indexed by the low byte of offset 24. There are 11 entries (0
    ''' to 10).
    ''' </summary>
    Public Volt_status1_C() As String =
        {"S1正常鉴别",
     "S1异常鉴别",
     "S1电压正常",
     "S1电压无",
     "S1电压过高",
     "S1电压过低",
     "S1频率过高",
     "S1频率过低",
     "S1缺相",
     "S1逆相序",
     "S1逆功率"}
    ''' <summary>
    ''' Traditional Chinese S1 status labels, index-aligned with the table above.
    ''' </summary>
    Public Volt_status1_TW() As String =
        {"S1正常鑒別",
         "S1異常鑒別",
         "S1電壓正常",
         "S1無電壓",
         "S1電壓過高",
         "S1電壓過低",
         "S1頻率過高",
         "S1頻率過低",
         "S1欠相",
         "S1逆相序",
         "S1逆功率"}
    ''' <summary>
    ''' English S1 status labels, in the same 11 positions.
    ''' </summary>
    Public Volt_status1_E() As String =
        {"S1 Available",
         "S1 Unavailable",
         "S1 Available",
         "S1 Blackout",
         "S1 Over Volt",
          "S1 Under Volt",
         "S1 Over Freq ",
         "S1 Under Freq",
          "S1 Loss Of Phase",
         "S1 Phase Seq Wrong",
         "S1 Inverse Power"}

    ''' <summary>
    ''' Status labels for source S2, indexed by the high byte of offset 24.
    ''' </summary>
    Public Volt_status2_C() As String =
             {"S2正常鉴别",
     "S2异常鉴别",
     "S2电压正常",
     "S2电压无",
     "S2电压过高",
     "S2电压过低",
     "S2频率过高",
     "S2频率过低",
     "S2缺相",
     "S2逆相序",
     "S2逆功率"}

    ''' <summary>
    ''' Traditional Chinese S2 status labels, in the same order.
    ''' </summary>
    Public Volt_status2_TW() As String =
        {"S2正常鑒別",
         "S2異常鑒別",
         "S2電壓正常",
         "S2無電壓",
         "S2電壓過高",
         "S2電壓過低",
         "S2頻率過高",
         "S2頻率過低",
         "S2欠相",
         "S2逆相序",
         "S2逆功率"}
    ''' <summary>
    ''' English S2 status labels, in the same 11 positions.
    ''' </summary>
    Public Volt_status2_E() As String =
        {"S2 Available",
         "S2 Unavailable",
         "S2 Available",
         "S2 Blackout",
         "S2 Over Volt",
          "S2 Under Volt",
         "S2 Over Freq ",
         "S2 Under Freq",
          "S2 Loss Of Phase",
         "S2 Phase Seq Wrong",
         "S2 Inverse Power"}

#End Region

    ''' <summary>
    ''' Raised by ClearEvent only after both header writes succeed.
    ''' </summary>
    Public Event Clear_Event() '清除事件

    '读所有事件记录
    Public Function ReadEventlogF() As Boolean
        ' Record count from header word 0. It is copied out because the second ReadWriteData call
        ' refills InData with record data starting at index 0.
        Dim AddrTempI As Short
        ' Header word 1. It is used only when the count reaches 199, to split the reversal.
        Dim AddrTemp2 As Short

        Dim EventIndex As Short

        Dim DataTempStartI As Short
        Dim iTemp1 As Short
        Dim iTemp2 As Short

        Dim dataTemp As UShort
        ' Registers per record, one per Event_Index member.
        Dim ByteOffset As Short = 25
        ' Reads the two header words at EventAddr into InData(0) and InData(1).
        If ReadWriteData(Common.ModAddr, 3, Mod_Event.EventAddr, 2, 0, -1, 100) = False Then
            Return False
        End If
        AddrTempI = InData(0)
        AddrTemp2 = InData(1)
        ' With no records, EventRecord gets one empty element, the function returns True, and
        ' ReadOverEvent is not raised.
        If AddrTempI = 0 Then
            ReDim EventRecord(0)
            Return True
        End If
        ReDim EventRecord(AddrTempI - 1)
        ' Reads all records in one block starting right after the header, count × 25 registers.
        ' For example, 3 records means 75 registers from EventAddr + 2.
        If ReadWriteData(Common.ModAddr, 3, Mod_Event.EventAddr + 2, CType(AddrTempI * ByteOffset, UShort), 0, 10, 90) = False Then
            Return False
        End If

        EventIndex = 0
        DataTempStartI = 0
        ' Last register index of the block. With 3 records this is 74, so iTemp1 takes 0, 25 and
        ' 50 as the record starts.
        iTemp2 = CType(AddrTempI * ByteOffset - 1, Short)

        For iTemp1 = DataTempStartI To iTemp2 Step ByteOffset
            ' Casting to UInt16 before shifting right by 8 leaves only the high byte (0 to 255),
            ' which selects the event category.
            EventRecord(EventIndex).EventType = GetDisplayStr(Event_Type_C, Event_Type_TW, Event_Type_E, CType(InData(iTemp1 + Event_Index.事件), UInt16) >> 8)
            ' The low byte indexes the category's item table. A high byte outside 0 to 3 matches
            ' no case and leaves EventItem as Nothing.
            Select Case CType(InData(iTemp1 + Event_Index.事件), UInt16) >> 8
                Case 0
                    EventRecord(EventIndex).EventItem = GetDisplayStr(动作_Info_C, 动作_Info_TW, 动作_Info_E, InData(iTemp1 + Event_Index.事件) And &HFF)
                Case 1
                    EventRecord(EventIndex).EventItem = GetDisplayStr(警告_Info_C, 警告_Info_TW, 警告_Info_E, InData(iTemp1 + Event_Index.事件) And &HFF)
                Case 2
                    EventRecord(EventIndex).EventItem = GetDisplayStr(故障_Info__C, 故障_Info_TW, 故障_Info_E, InData(iTemp1 + Event_Index.事件) And &HFF)
                Case 3
                    EventRecord(EventIndex).EventItem = GetDisplayStr(操作_Info_C, 操作_Info_TW, 操作_Info_E, InData(iTemp1 + Event_Index.事件) And &HFF)
            End Select

            ' Each time word packs two fields: the low byte is the first (year, day, minute) and
            ' the high byte the second (month, hour, second). Format "00" pads to two digits, and
            ' Right keeps the last two. For example, a minute/second word of &H1E05 gives "05:30",
            ' and a low byte of 123 would show as "23".
            EventRecord(EventIndex).EventTime = "20" & Right(Format(InData(iTemp1 + Event_Index.年月) And &HFF, "00"), 2) & "-" & Right(Format(CType(InData(iTemp1 + Event_Index.年月), UInt16) >> 8, "00"), 2) & "-" & Right(Format((InData(iTemp1 + Event_Index.日时) And &HFF), "00"), 2) & " " & Right(Format(CType(InData(iTemp1 + Event_Index.日时), UInt16) >> 8, "00"), 2) & ":" & Right(Format((InData(iTemp1 + Event_Index.分秒) And &HFF), "00"), 2) & ":" & Right(Format(CType(InData(iTemp1 + Event_Index.分秒), UInt16) >> 8, "00"), 2)
            ' Voltages are stored as the raw register value turned into text, with no scaling.
            EventRecord(EventIndex).VA1 = CType(InData(iTemp1 + Event_Index.VA1), UInt32)
            EventRecord(EventIndex).VB1 = CType(InData(iTemp1 + Event_Index.VB1), UInt32)
            EventRecord(EventIndex).VC1 = CType(InData(iTemp1 + Event_Index.VC1), UInt32)
            EventRecord(EventIndex).VA2 = CType(InData(iTemp1 + Event_Index.VA2), UInt32)
            EventRecord(EventIndex).VB2 = CType(InData(iTemp1 + Event_Index.VB2), UInt32)
            EventRecord(EventIndex).VC2 = CType(InData(iTemp1 + Event_Index.VC2), UInt32)

            ' Currents are in tenths: 235 becomes "23.5".
            EventRecord(EventIndex).IA = Format(InData(iTemp1 + Event_Index.IA) / 10.0, "0.0")
            EventRecord(EventIndex).IB = Format(InData(iTemp1 + Event_Index.IB) / 10.0, "0.0")
            EventRecord(EventIndex).IC = Format(InData(iTemp1 + Event_Index.IC) / 10.0, "0.0")
            EventRecord(EventIndex).IA2 = Format(InData(iTemp1 + Event_Index.IA2) / 10.0, "0.0")
            EventRecord(EventIndex).IB2 = Format(InData(iTemp1 + Event_Index.IB2) / 10.0, "0.0")
            EventRecord(EventIndex).IC2 = Format(InData(iTemp1 + Event_Index.IC2) / 10.0, "0.0")
            ' Frequencies are in hundredths: 5000 becomes "50.00".
            EventRecord(EventIndex).Frequency1 = Format(InData(iTemp1 + Event_Index.频率1) / 100.0, "0.00")
            EventRecord(EventIndex).Frequency2 = Format(InData(iTemp1 + Event_Index.频率2) / 100.0, "0.00")
            ' Power factors pass through SharedFun.Cint16 before being divided by 100 and shown
            ' with two decimals.
            EventRecord(EventIndex).PF = Format(SharedFun.Cint16(InData(iTemp1 + Event_Index.功率因数)) / 100.0, "0.00")
            EventRecord(EventIndex).PF2 = Format(SharedFun.Cint16(InData(iTemp1 + Event_Index.功率因数2)) / 100.0, "0.00")

            ' Power spans two registers, high word × 65536 + low word. High 1 and low 500 give
            ' 66036, which goes through SharedFun.Cint32 and is then divided by 10 and shown with
            ' one decimal.
            EventRecord(EventIndex).kW = Format(SharedFun.Cint32(InData(iTemp1 + Event_Index.功率高位) * 65536.0 + InData(iTemp1 + Event_Index.功率低位)) / 10.0, "0.0")
            EventRecord(EventIndex).kW2 = Format(SharedFun.Cint32(InData(iTemp1 + Event_Index.功率2高位) * 65536.0 + InData(iTemp1 + Event_Index.功率2低位)) / 10.0, "0.0")

            ' One word carries both source statuses: the low byte indexes the S1 table and the
            ' high byte the S2 table.
            EventRecord(EventIndex).VoltStatus1 = GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(iTemp1 + Event_Index.S1S2电压情况) And &HFF)
            EventRecord(EventIndex).VoltStatus2 = GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, CType(InData(iTemp1 + Event_Index.S1S2电压情况), UInt16) >> 8)
            EventIndex = EventIndex + 1
        Next
        ' Below 199 records the whole array is reversed, so the last record read comes first.
        If AddrTempI < 199 Then
            Array.Reverse(EventRecord)
        Else
            ' At 199 or more, header word 1 sets the split point. A value of 0 reverses the whole
            ' array.
            If AddrTemp2 = 0 Then
                Array.Reverse(EventRecord)
            Else
                ' The two parts are reversed separately. With 200 records and a split of 50, the
                ' order becomes 49…0 then 199…50. The split must not exceed the count, or
                ' Array.Reverse throws.
                Array.Reverse(EventRecord, 0, AddrTemp2)
                Array.Reverse(EventRecord, AddrTemp2, AddrTempI - AddrTemp2)
            End If
        End If
        ' Raised only after every record is decoded and reordered, so handlers see a complete
        ' EventRecord.
        RaiseEvent ReadOverEvent()
        Return True
    End Function

    Public Function ClearEvent() As Boolean
        ' Uses slave address 0 (the Modbus broadcast address) rather than Common.ModAddr, with
        ' function 6 on the same header registers ReadEventlogF reads. If the first write fails,
        ' the second is not attempted and no event is raised.
        If ReadWriteData(0, 6, Mod_Event.EventAddr, 0, 0, -1, 100) = False Then
            Return False
        End If
        If ReadWriteData(0, 6, Mod_Event.EventAddr + 1, 0, 0, -1, 100) = False Then
            Return False
        End If
        RaiseEvent Clear_Event()
        Return True
    End Function

End Module
