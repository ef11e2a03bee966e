''' <summary>
''' HAT881 的名称表与提示信息。提示信息 40 以后无译文，以名称显示。输入/输出口功能表、状态表取自同为两路电源的 HAT821/HAT833（002 Parameter.vb）；
''' 旁路开关状态表无处可取，显示编号。
''' </summary>
Module ParaSet_881
    ''' <summary>
    ''' WithNumbers pads this 51-entry list (function numbers 0–50) to 200 entries. The list index
    ''' equals the function number, and each name starts with that number: index 8 shows "08
    ''' 开关脱扣故障输入", while index 120 shows just "120". The explicit bound New String(50) requires
    ''' exactly 51 initializers, so adding or removing a name means changing the bound as well.
    ''' </summary>
    Public Input_NoSync_C() As String = WithNumbers(New String(50) {"00 未使用", "01 强制分断", "02 保留", "03 保留", _
  "04 试灯输入", "05 保留", "06 保留", "07 保留", "08 开关脱扣故障输入", "09 QS1禁止合闸", _
  "10 QS2禁止合闸", "11 QS1准备就绪PF", "12 QS2准备就绪PF", "13 保留", "14 保留", "15 报警复位", _
  "16 报警静音", "17 保留", "18 保留", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", _
  "22 强制自动模式", "23 面板锁定", "24 保留", "25 就地模式", "26 模拟S1电源正常", "27 模拟S2电源正常", _
  "28 QS1接地&过流故障", "29 QS2接地&过流故障", "30 S1弧光保护跳闸", "31 S2弧光保护跳闸", "32 过载报警输入", "33 自投自复输入", _
  "34 手自动输入", "35 QTIE禁止合闸", "36 QTIE准备就绪PF", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", _
  "40 模拟按键OII", "41 模拟按键IIO", "42 模拟按键IOI", "43 保留", "44 模拟手动/自动按键", "45 遥控禁止输入", _
  "46 QS1开关脱扣故障", "47 QS2开关脱扣故障", "48 QTIE开关脱扣故障", "49 S1供电QTIE禁合闸", "50 S2供电QTIE禁合闸"}, 200)
    ''' <summary>
    ''' Same numbering and padding as the simplified-Chinese table, giving the same 200 entries, so
    ''' one function number selects the matching text in whichever language is active.
    ''' </summary>
    Public Input_NoSync_TW() As String = WithNumbers(New String(50) {"00 不使用", "01 強制分斷", "02 保留", "03 保留", _
 "04 面板燈號測試", "05 保留", "06 保留", "07 保留", "08 開關跳脫故障警報", "09 QS1禁止投入", _
 "10 QS2禁止投入", "11 QS1準備就緒PF", "12 QS2準備就緒PF", "13 保留", "14 保留", "15 警報復歸", _
 "16 警報靜音", "17 保留", "18 保留", "19 S1主用 ", "20 S2主用 ", "21 強制手動模式", _
 "22 強制自動模式", "23 面板鎖定", "24 保留", "25 就地模式", "26 模擬S1電源正常", "27 模擬S2電源正常", _
 "28 QS1接地&過流故障", "29 QS2接地&過流故障", "30 S1弧光保護跳閘", "31 S2弧光保護跳閘", "32 過載報警輸入", "33 自投自複輸入", _
 "34 手自動輸入", "35 QTIE禁止投入", "36 QTIE準備就緒PF", "37 模擬按鍵OOO", "38 模擬按鍵OOI", "39 模擬按鍵IOO", _
 "40 模擬按鍵OII", "41 模擬按鍵IIO", "42 模擬按鍵IOI", "43 保留", "44 模擬手動/自動按鍵", "45 遙控禁止輸入", _
 "46 QS1開關脫扣故障", "47 QS2開關脫扣故障", "48 QTIE開關脫扣故障", "49 S1供電QTIE禁合閘", "50 S2供電QTIE禁合閘"}, 200)
    ''' <summary>
    ''' English counterpart of the two input tables; its 51 names pad to the same 200 entries, so an
    ''' index that is valid in one language is valid in all three.
    ''' </summary>
    Public Input_NoSync_E() As String = WithNumbers(New String(50) {"00 Not Used", "01 Forced Open", "02 Reserved", "03 Reserved", _
 "04 Lamp Test", "05 Reserved", "06 Reserved", "07 Reserved", "08 Breaker Trip Input", "09 QS1 Close Inhibit", _
 "10 QS2 Close Inhibit", "11 QS1 PF Input", "12 QS2 PF Input", "13 Reserved", "14 Reserved", "15 Alarm Reset", _
 "16 Alarm Mute", "17 Reserved", "18 Reserved", "19 S1 Master Input", "20 S2 Master Input", "21 Forced ManualMode", _
 "22 Forced Auto Mode", "23 Panel Lock", "24 Reserved", "25 Local Mode", "26 Simulate S1 OK", "27 Simulate S2 OK", _
      "28 QS1 EF&OC Fault", "29 QS2 EF&OC Fault", "30 S1 Arc Protect Trip", "31 S2 Arc Protect Trip", "32 Over Load In", "33 AutoTrans./Res.", _
      "34 Manual/Auto Input", "35 QTIE Close Inhibit", "36 QTIE PF Input", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", _
      "40 Simulate KEY OII", "41 Simulate KEY IIO", "42 Simulate KEY IOI", "43 Reserved", "44 MANUAL/AUTO KEY ", "45 RemoteCtrlInhibit", _
      "46 QS1 Trip Fault", "47 QS2 Trip Fault", "48 QTIE Trip Fault", "49 S1SupplyQTIE Open", "50 S2SupplyQTIE Open"}, 200)
    ''' <summary>
    ''' Output functions 0–95 take 96 initializers under the explicit bound 95, then pad to 200.
    ''' Function 150, for example, is past the names and shows "150".
    ''' </summary>
    Public Output_NoSync_C() As String = WithNumbers(New String(95) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
    "03 自定义组合3输出", "04 自定义组合4输出", "05 自定义组合5输出", "06 自定义组合6输出", "07 保留", _
    "08 保留", "09 S1S2电源均异常输出", "10 保留", "11 公共报警输出", "12 公共故障报警", "13 公共警告报警", _
    "14 转换失败", "15 音响报警", "16 保留", "17 保留", "18 保留", "19 电梯控制输出", _
    "20 S1S2负荷卸载输出", "21 S1负荷卸载输出", "22 S2负荷卸载输出", "23 S1电压正常", "24 S1电压异常", "25 S2电压正常", _
    "26 S2电压异常", "27 保留", "28 保留", "29 就地模式", "30 自动模式", "31 手动模式", _
    "32 保留", "33 保留", "34 QS1开关合闸控制", "35 QS1开关分闸控制", "36 QS2开关合闸控制", "37 QS2开关分闸控制", _
    "38 保留", "39 保留", "40 保留", "41 保留", "42 保留", "43 QTIE合闸状态", _
    "44 保留", "45 QS1合闸状态", "46 QS2合闸状态", "47 保留", "48 保留", "49 保留", _
    "50 保留", "51 保留", "52 保留", "53 远端控制", "54 可编程输入口1状态", "55 可编程输入口2状态", _
    "56 可编程输入口3状态", "57 可编程输入口4状态", "58 可编程输入口5状态", "59 可编程输入口6状态", "60 可编程输入口7状态", "61 可编程输入口8状态", _
    "62 保留", "63 保留", "64 S1电压无", "65 S1电压过高", "66 S1电压过低", "67 S1频率过高", _
    "68 S1频率过低", "69 S1缺相", "70 S1逆相序", "71 保留", "72 保留", "73 S2电压无", _
    "74 S2电压过高", "75 S2电压过低", "76 S2频率过高", "77 S2频率过低", "78 S2缺相", "79 S2逆相序", _
    "80 保留", "81 保留", "82 保留", "83 保留", "84 开关正在转换", "85 保留", _
    "86 保留", "87 保留", "88 开关并联报警", "89 开关脱扣故障报警", "90 QS1开关脱扣故障", "91 QS2开关脱扣故障", _
    "92 保留", "93 QTIE开关脱扣故障", "94 QTIE开关合闸控制", "95 QTIE开关分闸控制"}, 200)
    ''' <summary>
    ''' Mirrors the simplified-Chinese output table index for index; both tables end at "95" and pad
    ''' to the same 200 entries.
    ''' </summary>
    Public Output_NoSync_TW() As String = WithNumbers(New String(95) {"00 不使用", "01 自定義組合1輸出", "02 自定義組合2輸出", _
  "03 自定義組合3輸出", "04 自定義組合4輸出", "05 自定義組合5輸出", "06 自定義組合6輸出", "07 保留", _
   "08 保留", "09 S1S2電源均異常輸出", "10 保留", "11 所有警報輸出", "12 故障警報輸出", "13 警告警報輸出", _
    "14 切換失敗", "15 音響報警", "16 保留", "17 保留", "18 保留", "19 電梯控制輸出", _
    "20 S1S2負荷卸載輸出", "21 S1負荷卸載輸出", "22 S2負荷卸載輸出", "23 S1電壓正常", "24 S1電壓異常", "25 S2電壓正常", _
    "26 S2電壓異常", "27 保留", "28 保留", "29 就地模式", "30 自動模式時輸出", "31 手動模式時輸出", _
    "32 保留", "33 保留", "34 QS1投入", "35 QS1切離", "36 QS2投入", "37 QS2切離", _
    "38 保留", "39 保留", "40 保留", "41 保留", "42 保留", "43 QTIE投入狀態", _
    "44 保留", "45 QS1投入狀態", "46 QS2投入狀態", "47 保留", "48 保留", "49 保留", _
     "50 保留", "51 保留", "52 保留", "53 遠端控制", "54 Aux輸入1狀態", "55 Aux輸入2狀態", _
     "56 Aux輸入3狀態", "57 Aux輸入4狀態", "58 Aux輸入5狀態", "59 Aux輸入6狀態", "60 Aux輸入7狀態", "61 Aux輸入8狀態", _
     "62 保留", "63 保留", "64 S1無電壓", "65 S1電壓過高", "66 S1電壓過低", "67 S1頻率過高", _
     "68 S1頻率過低", "69 S1欠相", "70 S1逆相序", "71 保留", "72 保留", "73 S2無電壓", _
     "74 S2電壓過高", "75 S2電壓過低", "76 S2頻率過高", "77 S2頻率過低", "78 S2欠相", "79 S2逆相序", _
     "80 保留", "81 保留", "82 保留", "83 保留", "84 開關正在切換", "85 保留", _
     "86 保留", "87 保留", "88 開關并聯報警", "89 開關脫扣故障報警", "90 QS1開關脫扣故障", "91 QS2開關脫扣故障", _
     "92 保留", "93 QTIE開關脫扣故障", "94 QTIE投入", "95 QTIE切離"}, 200)
    ''' <summary>
    ''' English output names for functions 0–95, padded to 200 like the other two output tables.
    ''' </summary>
    Public Output_NoSync_E() As String = WithNumbers(New String(95) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", _
      "03 Custom Combined 3", "04 Custom Combined 4", "05 Custom Combined 5", "06 Custom Combined 6", "07 Reserved", _
      "08 Reserved", "09 S1 & S2 Abnormal", "10 Reserved", "11 Common Alarm", "12 Common Fault Alarm", "13 Common Warn Alarm", _
      "14 Transition Fault", "15 Audible Alarm", "16 Reserved", "17 Reserved", "18 Reserved", "19 Elevator Control", _
      "20 S1S2 Unload Output", "21 S1 Unload Output", "22 S2 Unload Output", "23 S1 Available", "24 S1 unavailable", "25 S2 Available", _
      "26 S2 unavailable", "27 Reserved", "28 Reserved", "29 Local Mode", "30 Auto Mode", "31 Manual Mode", _
      "32 Reserved", "33 Reserved", "34 QS1 Close Control", "35 QS1 Open Control", "36 QS2 Close Control", "37 QS2 Open Control", _
      "38 Reserved", "39 Reserved", "40 Reserved", "41 Reserved", "42 Reserved", "43 QTIE Closed Input", "44 Reserved", "45 QS1 Closed Input", _
      "46 QS2 Closed Input", "47 Reserved", "48 Reserved", "49 Reserved", "50 Reserved", "51 Reserved", "52 Reserved", "53 Remote Control", _
      "54 Input 1 Status", "55 Input 2 Status", "56 Input 3 Status", "57 Input 4 Status", "58 Input 5 Status", "59 Input 6 Status", "60 Input 7 Status", "61 Input 8 Status", _
      "62 Reserved", "63 Reserved", "64 S1 Blackout", "65 S1 Over Volt", "66 S1 Under Volt", "67 S1 Over Freq ", "68 S1 Under Freq", "69 S1 Loss Of Phase", "70 S1 Phase SeqWrong", "71 Reserved", _
      "72 Reserved", "73 S2 Blackout", "74 S2 Over Volt", "75 S2 Under Volt", "76 S2 Over Freq ", "77 S2 Under Freq", "78 S2 Loss Of Phase", "79 S2 Phase SeqWrong", "80 Reserved", "81 Reserved", _
      "82 Reserved", "83 Reserved", "84 Switching", "85 Reserved", "86 Reserved", "87 Reserved", "88 Switch Parallel", "89 BreakerTrip Fault", "90 QS1 Trip Fault", "91 QS2 Trip Fault", _
      "92 Reserved", "93 QTIE Trip Fault", "94 QTIE CloseControl", "95 QTIE OpenControl"}, 200)
    ''' <summary>
    ''' HAT881 的功能号超出 HAT821 表的范围（扩展输入口默认 59-119，扩展输出口默认 148-153），
    ''' 表外的功能号显示编号。
    ''' </summary>
    Private Function WithNumbers(ByVal names() As String, ByVal count As Integer) As String()
        ' Appends numbers from names.Length up to count − 1. With 51 names and count 200,
        ' Range(51, 149) yields 51…199, so the result has 200 entries. If names were already as
        ' long as count or longer, Max(0, …) keeps the Range count from going negative, which
        ' would throw, and the array comes back unchanged rather than truncated. "00" only pads
        ' single digits, and every appended number here is at least 51.
        Return names.Concat(Enumerable.Range(names.Length, Math.Max(0, count - names.Length)).Select(Function(n) Format(n, "00"))).ToArray()
    End Function
    ''' <summary>
    ''' These six fields reference the same arrays as the NoSync tables, not copies, so writing an
    ''' element through either name changes both. Module fields initialize in declaration order, so
    ''' these lines must stay below the tables they point to or they would capture Nothing.
    ''' </summary>
    Public Input_C() As String = Input_NoSync_C
    Public Input_TW() As String = Input_NoSync_TW
    Public Input_E() As String = Input_NoSync_E
    Public Output_C() As String = Output_NoSync_C
    Public Output_TW() As String = Output_NoSync_TW
    Public Output_E() As String = Output_NoSync_E
    ''' <summary>
    ''' Index 0 means a normally open output and 1 a normally closed one; the order is identical in
    ''' all three languages.
    ''' </summary>
    Public OutputAv_C() As String = New String(1) {"常开输出", "常闭输出"}
    Public OutputAv_TW() As String = New String(1) {"常開輸出", "常閉輸出"}
    Public OutputAv_E() As String = New String(1) {"Output(NO)", "Output(NC)"}
    ''' <summary>
    ''' Ten states, indices 0–9, in the same order for S1 and S2, so one status index works against
    ''' either source's table.
    ''' </summary>
    Public Status_S1_C() As String = New String(9) {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Status_S1_TW() As String = New String(9) {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序"}
    Public Status_S1_E() As String = New String(9) {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Sequence Wrong"}
    Public Status_S2_C() As String = New String(9) {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Status_S2_TW() As String = New String(9) {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序"}
    Public Status_S2_E() As String = New String(9) {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Sequence Wrong"}
    ''' <summary>
    ''' Twelve generator states, indices 0–11. The English table keeps its own wording and trailing
    ''' spaces; only the position carries meaning.
    ''' </summary>
    Public Status_Gen_C() As String = New String(11) {"开机延时", "停机延时", "定时不开机 ", "定时巡检开机", "S1循环开机 ", "S2循环开机 ", "S1发电机组开机", "S2发电机组开机", "发电机组开机", "发电机组待机", "S3循环开机 ", "S3发电机组开机"}
    Public Status_Gen_TW() As String = New String(11) {"起動延時", "停機延時", "定時不起動", "定時巡檢起動", "S1循環起動", "S2循環起動", "S1發電機起動", "S2發電機起動", "發電機起動", "發電機待機", "S3循環起動", "S3發電機起動"}
    Public Status_Gen_E() As String = New String(11) {"Genset StartDelay", "GensetReturnDelay ", "ScheduleNotWork", "Schedule Work", "Gen1 Cycle Run", "Gen2 Cycle Run", "S1 Genset Working", "S2 Genset Working", "Genset Working", "Genset Standby", "Gen3 Cycle Run", "S3 Genset Working"}
    ''' <summary>
    ''' Thirty-three states, indices 0–32. Entries 6, 7, 8 and 26 are empty strings, so those codes
    ''' display as blank text rather than failing a lookup.
    ''' </summary>
    Public Status_ATSM_C() As String = New String(32) {"准备转换", "QS1正在合闸", "QS1正在分闸", "QS2正在合闸", "QS2正在分闸", "转换间隔 ", "", "", "", "QTIE同步合闸", "等待同步 ", "QS1同步合闸", "QS2同步合闸", "等待QS1 PF输入", "等待QS2 PF输入", "电梯延时", "QS1带载供电", "QS2带载供电", "负载断开", "等待QTIE PF输入", "QTIE正在合闸", "QTIE正在分闸", "QS1合闸 QTIE合闸", "QS2合闸 QTIE合闸", "QS1合闸 QS2合闸", "QTIE合闸", "", "QTIE禁止合闸", "QS1禁止合闸", "QS2禁止合闸", "遥控禁止", "S1供电禁止合QTIE", "S2供电禁止合QTIE"}
    Public Status_ATSM_TW() As String = New String(32) {"準備切換", "QS1正在投入", "QS1正在切離", "QS2正在投入", "QS2正在切離", "切換間隔", "", "", "", "QTIE同步投入", "等待同步", "QS1同步投入", "QS2同步投入", "等待QS1 PF輸入", "等待QS2 PF輸入", "電梯延時", "QS1有載供電", "QS2有載供電", "負載斷開", "等待QTIE PF輸入", "QTIE正在投入", "QTIE正在切離", "QS1投入 QTIE投入", "QS2投入 QTIE投入", "QS1投入 QS2投入", "QTIE投入", "", "QTIE禁止投入", "QS1禁止投入", "QS2禁止投入", "遙控禁止", "S1供電禁止合QTIE", "S2供電禁止合QTIE"}
    Public Status_ATSM_E() As String = New String(32) {"Ready To Transfer", "Closing QS1", "Opening QS1", "Closing QS2", "Opening QS2", "Transfer Rest", "", "", "", "Sync Closing QTIE", "Waiting For Sync", "Sync Closing S1", "Sync Closing S2", "Waiting QS1 PF", "Waiting QS2 PF", "Elevator Delay", "QS1 On Load", "QS2 On Load", "Offload", "Waiting QTIE PF", "Closing QTIE", "Opening QTIE", _
      "QS1 & QTIE Closed  ", "QS2 & QTIE Closed  ", "QS1 & QS2 Closed  ", "QTIE Closed  ", "", "QTIE Close Inhibit", "QS1 Close Inhibit", "QS2 Close Inhibit", "Remote Ctrl Inhibit", "QTIE Inhi.(S1Supply)", "QTIE Inhi.(S2Supply)"}
    ''' <summary>
    ''' Plain numbers "0" to "32", the same 33 entries as the state tables above, so any index valid
    ''' there is valid here. The TW and E fields point to this same array.
    ''' </summary>
    Public Status_ATSB_C() As String = Enumerable.Range(0, 33).Select(Function(x) CStr(x)).ToArray()
    Public Status_ATSB_TW() As String = Status_ATSB_C
    Public Status_ATSB_E() As String = Status_ATSB_C
    ''' <summary>
    ''' Index 0 means the input is active when closed and 1 when open.
    ''' </summary>
    Public Input_Type_C() As String = New String(1) {"闭合有效", "断开有效"}
    Public Input_Type_TW() As String = New String(1) {"閉合有效", "斷開有效"}
    Public Input_Type_E() As String = New String(1) {"Close to Activate", "Open to Activate"}
    ''' <summary>
    ''' Index 0 raises a warning alarm and 1 a fault alarm.
    ''' </summary>
    Public BreakAction_C() As String = New String(1) {"警告报警", "故障报警"}
    Public BreakAction_TW() As String = New String(1) {"警告報警", "故障報警"}
    Public BreakAction_E() As String = New String(1) {"Warn Alarm", "Fault Alarm"}
    ''' <summary>逐级投切选项：无名称表，显示编号</summary>
    Public 逐级投切控制方式_C() As String = {"0", "1"}
    ''' <summary>
    ''' Both other languages reuse the simplified-Chinese array, so the two options always display
    ''' as "0" and "1".
    ''' </summary>
    Public 逐级投切控制方式_TW() As String = 逐级投切控制方式_C
    Public 逐级投切控制方式_E() As String = 逐级投切控制方式_C
    ''' <summary>
    ''' Two numbered options shared by all three languages through one array.
    ''' </summary>
    Public Action_C() As String = {"0", "1"}
    Public Action_TW() As String = Action_C
    Public Action_E() As String = Action_C
    ''' <summary>
    ''' Three numbered options, 0–2, shared by all three languages through one array.
    ''' </summary>
    Public Transfer_C() As String = {"0", "1", "2"}
    Public Transfer_TW() As String = Transfer_C
    Public Transfer_E() As String = Transfer_C
    ''' <summary>负载开关组别：无名称表，显示编号</summary>
    Public 负载开关组别_C() As String = Enumerable.Range(0, 25).Select(Function(n) CStr(n)).ToArray()
    ''' <summary>
    ''' Shares the array of 25 numbers, "0" to "24", so the same group number shows in every
    ''' language.
    ''' </summary>
    Public 负载开关组别_TW() As String = 负载开关组别_C
    Public 负载开关组别_E() As String = 负载开关组别_C
    ''' <summary>
    ''' Fifty messages under the bound 49, one for each member of the info_Text enum in the same
    ''' order, so a message is read as info_Text_C(info_Text.member). For example,
    ''' info_Text.清除历史记录提示 is 12 and selects the two-line confirmation for deleting the event log.
    ''' Adding a message means changing the bound, all three tables and the enum at the same
    ''' position.
    ''' </summary>
    Public info_Text_C() As String = New String(49) {"通讯失败！", "读取数据失败！", "写入数据失败！", "文件类型错误！", _
    "打开文件时出错！", "提示", "警告", "错误", "读取配置完成！", "模块配置写入完成！", "未连接", "已连接", "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", _
      "字符不存在,请选用其它字符！", "误差太大,不能写入！", " 故 障 报 警 ", " 警 告 报 警 ", " 跳 闸 报 警 ", "关于", _
      "同样的设置已经存在输入口", "确认将配置写入模块？非专业人员请勿操作！", _
  "密码输入不一致！", "应用程序已打开", "你确信退出HAT800吗?", "密码错误或无权操作!", "文件保存成功", "文件保存失败", "保存", "此次操作将新建模块,你确信这样做吗?", "打印发生错误!", "打印完毕!", "读历史记录成功", "读历史记录失败", "清除历史记录失败!", "清除历史记录成功!", "没有要保存的内容!", "保存历史记录成功!", _
  "通讯已连接，是否读取配置?", "缺少字库文件,请与厂家联系!", "输入控制器描述", "控制器型号错误", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替", "输入描述"}
    ''' <summary>
    ''' Same 50 positions as the simplified table; entries from 41 onward hold the same text as the
    ''' simplified table.
    ''' </summary>
    Public info_Text_TW() As String = New String(49) {"通訊失敗！", "讀取數據失敗！", "寫入數據失敗！", "文件類型錯誤！", _
    "打開文件時出錯！", "提示", "警告", "錯誤", "讀取配置完成！", "模塊配置寫入完成！", "未連接", "已連接", "此次操作將會從模塊中徹底删除所" & vbCrLf & "有的事件日志，你確信這樣做嗎？", _
      "字符不存在,請選用其它字符！", "誤差太大,不能寫入！", " 故 障 報 警 ", " 警 告 報 警", " 跳 閘 報 警 ", "關于", _
      "同樣的設置已經存在輸入口", "確認將配置寫入模塊？非專業人員請勿操作！", _
  "密碼輸入不一致！", "應用程序已打開", "你確信退出HAT800嗎?", "密碼錯誤或無權操作!", "文件保存成功", "文件保存失敗", "保存", "此次操作將新建模塊,你確信這樣做嗎?", "打印發生錯誤!", "打印完畢!", "讀歷史記錄成功", "讀歷史記錄失敗", "清除歷史記錄失敗!", "清除歷史記錄成功!", "沒有要保存的內容!", "保存歷史記錄成功!", "通訊已連接，是否讀取配置?", "缺少字庫文件,請與廠家聯繫!", "輸入控制器描述", "控制器型號错误", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替", "輸入描述"}
    ''' <summary>
    ''' English messages on the same 50 positions. Several entries contain vbCrLf, so the text wraps
    ''' onto two or three lines in a message box; entries from 41 to 48 repeat the
    ''' simplified-Chinese text.
    ''' </summary>
    Public info_Text_E() As String = New String(49) {"The communication failure!", _
  "Read data failure!", "The download data failure!", "Document type mistake!", _
  "Open the document come amiss!", "Info", _
  "Warn", "Error", "The data reads to complete", "The data writes in to complete", "COM Err", "COM OK", "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
    "Character does not exist, please choose other characters!", "The error is too big, can not write!", " Fault Alarm ", " Warn Alarm ", " ELRCTRICAL TRIP ", "About", _
    "The options already exist.", "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", "Two input anticoincidence!", "Application is running ", _
  "Do you make sure to exit the HAT800?", "The password err or no power to operate!", "Save completely!", "Save failure", "Save", "This operation will create new file. Are you sure to do like this?", "Print completely!", "Print fail!", "Read eventlog completely.", "Read eventlog Fail!", "Clear eventlog failed!", "Clear eventlog completely!", "Nothing to save!", "Save eventlog completely!", _
  "Communication has been connected." & vbCrLf & "Read the configuration or not?", "The GB document doesn't exist,please contact the manufacturer!", "Controller Description", "Please select the suitable model", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替", "Description"}
    ''' <summary>
    ''' Members take implicit values from 0 in declaration order, from 通讯失败 = 0 to 输入描述 = 49.
    ''' Inserting a member shifts every later value, so the message tables must shift with it.
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        严重故障
        一般告警
        跳闸报警
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        密码输入不一致
        应用程序已打开
        退出
        密码错误或无权操作
        文件保存成功
        文件保存失败
        保存
        新建
        打印发生错误
        打印完毕
        读历史记录成功
        读历史记录失败
        清除历史记录失败
        清除历史记录成功
        没有要保存的内容
        保存历史记录成功
        通讯已连接是否读取配置
        缺少字库文件_请与厂家联系
        输入控制器描述
        请选择正确的控制器型号
        写字库失败
        字库不正确是否重写字库
        字库超限
        恢复失败
        恢复成功
        清空字库失败
        清空字库成功
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        输入描述
    End Enum
End Module
