Imports NorleNix

''' <summary>
''' HAT835 参数名称表：输入/输出口功能、状态、提示信息（取自 HAT800 的 833 表，与 HAT835 同为三电源 QS1/QS2/QS3 机型）
''' </summary>
Public Module ParaSet_835
    ''' <summary>
    ''' New String(107) sets the upper bound to 107, so the table holds 108 entries, and VB rejects
    ''' an initializer whose count differs from that. Each entry's number prefix equals its index,
    ''' so Output_C(34) is "34 QS1开关合闸控制". Adding an output function means appending an entry here
    ''' and in the TW and E tables and raising all three bounds.
    ''' </summary>
    Public Output_C() As String = New String(107) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
     "03 自定义组合3输出", "04 自定义组合4输出", "05 自定义组合5输出", "06 自定义组合6输出", "07 保留", _
     "08 就地模式", "09 保留", "10 保留", "11 公共报警输出", "12 公共故障报警", "13 公共警告报警", _
     "14 转换失败", "15 音响报警", "16 保留", "17 发电机组开机延时", "18 发电机组停机延时", "19 电梯控制输出", _
     "20 保留", "21 S3电压正常", "22 S3电压异常", "23 S1电压正常", "24 S1电压异常", "25 S2电压正常", _
     "26 S2电压异常", "27 S1过流输出", "28 S2过流输出", "29 S3过流输出", "30 自动模式", "31 手动模式", _
     "32 发电机组开机", "33 保留", "34 QS1开关合闸控制", "35 QS1开关分闸控制", "36 QS2开关合闸控制", "37 QS2开关分闸控制", _
     "38 QS3开关合闸控制", "39 QS3开关分闸控制", "40 NEL1 跳闸控制", "41 NEL2 跳闸控制", "42 NEL3 跳闸控制", "43 保留", _
     "44 QS3合闸状态", "45 QS1合闸状态", "46 QS2合闸状态", "47 S1发电机组开机", "48 S2发电机组开机", "49 S1S2S3ATS电源L1", _
     "50 保留", "51 保留", "52 S1S2S3ATS电源N", "53 远端控制", "54 可编程输入口1状态", "55 可编程输入口2状态", _
     "56 可编程输入口3状态", "57 可编程输入口4状态", "58 可编程输入口5状态", "59 可编程输入口6状态", "60 可编程输入口7状态", "61 可编程输入口8状态", _
     "62 保留", "63 保留", "64 S1电压无", "65 S1电压过高", "66 S1电压过低", "67 S1频率过高", _
     "68 S1频率过低", "69 S1缺相", "70 S1逆相序", "71 保留", "72 保留", "73 S2电压无", _
     "74 S2电压过高", "75 S2电压过低", "76 S2频率过高", "77 S2频率过低", "78 S2缺相", "79 S2逆相序", _
     "80 保留", "81 保留", "82 保留", "83 保留", "84 开关正在转换", "85 电池欠压", _
     "86 电池过压", "87 定时不开机输出", "88 定时开机输出", "89 保留", "90 QS1 QS2并联报警", "91 QS1 QS3并联报警", _
     "92 QS2 QS3并联报警", "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", _
     "98 S3电压无", "99 S3电压过高", "100 S3电压过低", "101 S3频率过高", "102 S3频率过低", "103 S3缺相", _
     "104 S3逆相序", "105 保留", "106 保留", "107 S3发电机组开机"}
    ''' <summary>
    ''' This table uses the same indices as Output_C. Nothing in the code ties the three tables
    ''' together, so an entry inserted in only one would shift every later index in that language
    ''' alone.
    ''' </summary>
    Public Output_TW() As String = New String(107) {"00 未使用", "01 自定義組合1輸出", "02 自定義組合2輸出", "03 自定義組合3輸出", "04 自定義組合4輸出", _
 "05 自定義組合5輸出", "06 自定義組合6輸出", "07 保留", "08 就地模式", "09 保留", "10 保留", "11 公共報警輸出", "12 公共故障報警", "13 公共警告報警", _
    "14 轉換失敗", "15 音響報警", "16 保留", "17 發電機組開機延時", "18 發電機組停機延時", "19 電梯控制輸出", "20 保留", "21 S3電壓正常", _
    "22 S3電壓異常", "23 S1電壓正常", "24 S1電壓異常", "25 S2電壓正常", "26 S2電壓異常", "27 S1過流輸出", "28 S2過流輸出", "29 S3過流輸出", _
    "30 自動模式", "31 手動模式", "32 發電機組開機", "33 保留", "34 QS1開關合閘控制", "35 QS1開關切離控制", "36 QS2開關合閘控制", _
    "37 QS2開關切離控制", "38 QS3開關合閘控制", "39 QS3開關切離控制", "40 NEL1 跳閘控制", "41 NEL2 跳閘控制", "42 NEL3 跳閘控制", "43 保留", _
    "44 QS3合閘狀態", "45 QS1合閘狀態", "46 QS2合閘狀態", "47 S1發電機組開機", "48 S2發電機組開機", "49 S1S2S3ATS電源L1", "50 保留", "51 保留", _
    "52 S1S2S3ATS電源N", "53 遠端控制", "54 可編程輸入口1狀態", "55 可編程輸入口2狀態", "56 可編程輸入口3狀態", "57 可編程輸入口4狀態", "58 可編程輸入口5狀態", "59 可編程輸入口6狀態", "60 可編程輸入口7狀態", "61 可編程輸入口8狀態", "62 保留", "63 保留", "64 S1電壓無", _
   "65 S1電壓過高", "66 S1電壓過低", "67 S1頻率過高", "68 S1頻率過低", "69 S1缺相", "70 S1逆相序", "71 保留", "72 保留", "73 S2電壓無", "74 S2電壓過高", _
    "75 S2電壓過低", "76 S2頻率過高", "77 S2頻率過低", "78 S2缺相", "79 S2逆相序", "80 保留", "81 保留", "82 保留", "83 保留", "84 開關正在轉換", "85 電池欠壓", "86 電池過壓", "87 定時不開機輸出", "88 定時開機輸出", "89 保留", "90 QS1 QS2幷聯報警", "91 QS1 QS3幷聯報警", "92 QS2 QS3幷聯報警", "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", "98 S3電壓無", _
  "99 S3電壓過高", "100 S3電壓過低", "101 S3頻率過高", "102 S3頻率過低", "103 S3缺相", "104 S3逆相序", "105 保留", "106 保留", "107 S3發電機組開機"}
    ''' <summary>
    ''' The English texts are shown as stored, including the double spaces in entries such as "40
    ''' NEL 01  Trip" and "54 Input 1  Status".
    ''' </summary>
    Public Output_E() As String = New String(107) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", "03 Custom Combined 3", "04 Custom Combined 4", _
    "05 Custom Combined 5", "06 Custom Combined 6", "07 Reserved", "08 Local Mode", "09 Reserved", "10 Reserved", "11 Common Alarm", "12 Common FaultAlarm", "13 Common Warn Alarm", _
    "14 Transition Fault", "15 Audible Alarm", "16 Reserved", "17 Genset StartDelay", "18 Genset Stop Delay", "19 Elevator Control", "20 Reserved", "21 S3 Available", _
    "22 S3 unavailable", "23 S1 Available", "24 S1 unavailable", "25 S2 Available", "26 S2 unavailable", "27 S1 Over Current", "28 S2 Over Current", "29 S3 Over Current", _
    "30 Auto Mode", "31 Manual Mode", "32 GensetStartOutput", "33 Reserved", "34 QS1 Close Control", "35 QS1 Open Control", "36 QS2 Close Control", _
    "37 QS2 Open Control", "38 QS3 Close Control", "39 QS3 Open Control", "40 NEL 01  Trip", "41 NEL 02  Trip", "42 NEL 03  Trip", "43 Reserved", _
    "44 QS3 Closed Input", "45 QS1 Closed Input", "46 QS2 Closed Input", "47 S1 Genset Start", "48 S2 Genset Start", "49 S1S2S3ATS PowerL1", "50 Reserved", "51 Reserved", _
    "52 S1S2S3ATS Power N", "53 Remote Control", "54 Input 1  Status", "55 Input 2  Status", "56 Input 3  Status", "57 Input 4  Status", "58 Input 5  Status", "59 Input 6  Status", "60 Input 7  Status", "61 Input 8  Status", "62 Reserved", "63 Reserved", "64 S1 Blackout", _
   "65 S1 Over Volt", "66 S1 Under Volt", "67 S1 Over Freq", "68 S1 Under Freq", "69 S1 Loss Of Phase", "70 S1 PhaseSeqWrong", "71 Reserved", "72 Reserved", "73 S2 Blackout", "74 S2 Over Volt", _
   "75 S2 Under Volt", "76 S2 Over Freq", "77 S2 Under Freq", "78 S2 Loss Of Phase", "79 S2 PhaseSeqWrong", "80 Reserved", "81 Reserved", "82 Reserved", "83 Reserved", "84 Switching", _
   "85 Battery UnderVolt", "86 Battery OverVolt", "87 Gen Inhibit Work", "88 SchedulerGenStart", "89 Reserved", "90 QS1 QS2 Parallel", "91 QS1 QS3 Parallel", "92 QS2 QS3 Parallel", _
   "93 Reserved", "94 Reserved", "95 Reserved", "96 Reserved", "97 Reserved", "98 S3 Blackout", "99 S3 Over Volt", "100 S3 Under Volt", "101 S3 Over Freq", "102 S3 Under Freq", "103 S3 Loss Of Phase", _
   "104 S3 PhaseSeqWrong", "105 Reserved", "106 Reserved", "107 S3 Genset Start"}

    ''' <summary>
    ''' There are 48 input functions, indices 0 to 47, each matching its number prefix. For example,
    ''' Input_C(15) is "15 报警复位".
    ''' </summary>
    Public Input_C() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
 "03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
 "08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
 "13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
 "18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
 "24 保留", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
 "29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
 "35 保留", "36 保留", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 开关1脱扣输入", _
 "41 开关2脱扣输入", "42 开关3脱扣输入", "43 模拟按键OIO", "44 保留", "45 遥控禁止输入", "46 保留", "47 保留"}
    ''' <summary>
    ''' This table uses the same indices as Input_C. Entries 40 to 42 and 45 are spelled differently
    ''' from Input_C, and the rest match it character for character.
    ''' </summary>
    Public Input_TW() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
 "03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
 "08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
 "13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
 "18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
 "24 保留", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
 "29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
 "35 保留", "36 保留", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 開關1脫扣輸入", _
 "41 開關2脫扣輸入", "42 開關3脫扣輸入", "43 模拟按键OIO", "44 保留", "45 遙控禁止輸入", "46 保留", "47 保留"}
    ''' <summary>
    ''' Each English entry is at the same index as its Chinese counterpart, so Input_E(21) "21
    ''' Forced Manual Mode" pairs with Input_C(21) "21 强制手动模式".
    ''' </summary>
    Public Input_E() As String = New String(47) {"00 Not Used", "01 Forced Open", "02 Remote StartOnLoad", _
  "03 RemoteStartOffLoad", "04 Lamp Test", "05 Gen1 Fault Input", "06 Gen2 Fault Input", "07 Start InhibitInput", _
  "08 Breaker Trip Input", "09 S1 Close Inhibit", "10 S2 Close Inhibit", "11 QS1 Breaker PF IN", "12 QS2 Breaker PF IN", _
  "13 Reserved", "14 Reserved", "15 Alarm Reset", "16 Alarm Mute", "17 NEL Trip Key", _
  "18 NEL Return Key", "19 S1 Master Input", "20 S2 Master Input", "21 Forced Manual Mode", "22 Forced Auto Mode", "23 Panel Lock", _
  "24 Reserved", "25 Scheduler Inhibit", "26 Simulate S1 OK", "27 Simulate S2 OK", "28 Simulate S3 OK", _
  "29 QS3 Breaker PF IN", "30 S3 Close Inhibit", "31 Gen3 Fault Input", "32 Local Mode", "33 AutoTrans./Res.", "34 S3 Master Input", _
  "35 Reserved", "36 Reserved", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", "40 Breaker 1 Trip In", _
  "41 Breaker 2 Trip In", "42 Breaker 3 Trip In", "43 Simulate KEY OIO", "44 Reserved", "45 RemoteCtrlInhibit", "46 Reserved", "47 Reserved"}

    ''' <summary>
    ''' There are two output polarities: index 0 is normally open and index 1 normally closed, in
    ''' the same order in all three languages.
    ''' </summary>
    Public OutputAv_C() As String = New String(1) {"常开输出", "常闭输出"}
    Public OutputAv_TW() As String = New String(1) {"常開輸出", "常閉輸出"}
    Public OutputAv_E() As String = New String(1) {"Output(NO)", "Output(NC)"}

    ''' <summary>
    ''' Index 0 means the input is active when closed and index 1 when open, in the same order in
    ''' all three languages.
    ''' </summary>
    Public Input_Type_C() As String = New String(1) {"闭合有效", "断开有效"}
    Public Input_Type_TW() As String = New String(1) {"閉合有效", "斷開有效"}
    Public Input_Type_E() As String = New String(1) {"Close to Activate", "Open to Activate"}

    ''' <summary>
    ''' There are ten status texts, indices 0 to 9. The S2 and S3 tables below use the same order
    ''' and differ only in the source number, so one index means the same condition for every
    ''' source. Entries 3 to 9 follow the same order as outputs 64 to 70: Status_S1_C(4) "S1电压过高"
    ''' matches Output_C(65) "65 S1电压过高".
    ''' </summary>
    Public Status_S1_C() As String = New String(9) {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Status_S1_TW() As String = New String(9) {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序"}
    Public Status_S1_E() As String = New String(9) {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Sequence Wrong"}

    ''' <summary>
    ''' This table follows the S1 order, so index 8 is the phase-loss text for S2 as it is for S1.
    ''' </summary>
    Public Status_S2_C() As String = New String(9) {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Status_S2_TW() As String = New String(9) {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序"}
    Public Status_S2_E() As String = New String(9) {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Sequence Wrong"}

    ''' <summary>
    ''' The S3 table follows the same ten-entry order as S1 and S2.
    ''' </summary>
    Public Status_S3_C() As String = New String(9) {"S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序"}
    Public Status_S3_TW() As String = New String(9) {"S3正常鑒別", "S3异常鑒別", "S3電壓正常", "S3電壓無", "S3電壓過高", "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3缺相", "S3逆相序"}
    Public Status_S3_E() As String = New String(9) {"S3 Normal Delay", "S3 Abnormal Delay", "S3 Normal", "S3 Inactive", "S3 Over Volt", "S3 Under Volt", "S3 Over Freq", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Sequence Wrong"}

    ''' <summary>
    ''' There are twelve generator states, indices 0 to 11. The S3 entries are at 10 and 11, after
    ''' standby, so indices 0 to 9 keep the same meaning as before. Some entries end in a space, and
    ''' that space is part of the displayed text.
    ''' </summary>
    Public Status_Gen_C() As String = New String(11) {"开机延时", "停机延时", "定时不开机 ", "定时巡检开机", "S1循环开机 ", "S2循环开机 ", "S1发电机组开机", "S2发电机组开机", "发电机组开机", "发电机组待机", "S3循环开机 ", "S3发电机组开机"}
    Public Status_Gen_TW() As String = New String(11) {"起動延時", "停機延時", "定時不起動", "定時巡檢起動", "S1循環起動", "S2循環起動", "S1發電機起動", "S2發電機起動", "發電機起動", "發電機待機", "S3循環起動", "S3發電機起動"}
    Public Status_Gen_E() As String = New String(11) {"Genset StartDelay", "GensetReturnDelay ", "ScheduleNotWork", "Schedule Work", "Gen1 Cycle Run", "Gen2 Cycle Run", "S1 Genset Working", "S2 Genset Working", "Genset Working", "Genset Standby", "Gen3 Cycle Run", "S3 Genset Working"}

    ''' <summary>
    ''' There are 33 transfer states, indices 0 to 32. The QTIE states are at 19 to 25 and the QS3
    ''' states at 26 to 32, so the earlier indices keep their meanings across all three languages.
    ''' </summary>
    Public Status_ATS_C() As String = New String(32) {"准备转换", "QS1正在合闸", "QS1正在分闸", "QS2正在合闸", "QS2正在分闸", "转换间隔 ", "QS1再扣合闸", "QS1再扣分闸", "QS2再扣合闸", "QS2再扣分闸", "等待同步 ", "QS1同步合闸", "QS2同步合闸", "等待QS1 PF输入", "等待QS2 PF输入", "电梯延时", "QS1带载供电", "QS2带载供电", "负载断开", "等待QTIE PF输入", "QTIE正在合闸", "QTIE正在分闸", "QS1合闸 QTIE合闸", "QS2合闸 QTIE合闸", "QS1合闸 QS2合闸", "QTIE合闸", "等待QS3 PF输入", "QS3正在合闸", "QS3正在分闸", "QS3再扣合闸", "QS3再扣分闸", "QS3同步合闸", "QS3带载供电"}
    Public Status_ATS_TW() As String = New String(32) {"準備轉換", "QS1正在合閘", "QS1正在切離", "QS2正在合閘", "QS2正在切離", "轉換間隔 ", "QS1再扣合閘", "QS1再扣切離", "QS2再扣合閘", "QS2再扣切離", "等待同步 ", "QS1同步合閘", "QS2同步合閘", "等待QS1 PF輸入", "等待QS2 PF輸入", "電梯延時", "QS1帶載供電", "QS2帶載供電", "負載斷開", "等待QTIE PF輸入", "QTIE正在合閘", "QTIE正在切離", "QS1合閘 QTIE合閘", "QS2合閘 QTIE合閘", "QS1合閘 QS2合閘", "QTIE合閘", "等待QS3 PF輸入", "QS3正在合閘", "QS3正在切離", "QS3再扣合閘", "QS3再扣切離", "QS3同步合閘", "QS3帶載供電"}
    Public Status_ATS_E() As String = New String(32) {"Ready to Transfer", "Closing QS1", "Opening QS1", "Closing QS2", "Opening QS2", "Transfer Rest", "Closing QS1 Again", "Opening QS1 Again", "Closing QS2 Again", "Opening QS2 Again", "Waiting For Sync", "Sync Closing QS1", "Sync Closing QS2", "Waiting QS1 PF", "Waiting QS2 PF", "Elevator Delay", "QS1 On Load", "QS2 On Load", "Offload", "Waiting QTIE PF", "Closing QTIE", "Opening QTIE", "QS1 & QTIE Closed  ", "QS2 & QTIE Closed  ", "QS1 & QS2 Closed  ", "QTIE Closed  ", "Waiting QS3 PF", "Closing QS3", "Opening QS3", "Closing QS3 Again", "Opening QS3 Again", "Sync Closing QS3", "QS3 On Load"}

    ''' <summary>
    ''' There are 41 messages, indices 0 to 40, one for each member of the info_Text enum in the
    ''' same order. For example, info_Text.读取配置完成 is member 8 and selects "读取配置完成！". Entry 12 joins
    ''' two pieces with vbCrLf, so that message is shown on two lines.
    ''' </summary>
    Public info_Text_C() As String = New String(40) {"通讯失败！", "读取数据失败！", "写入数据失败！", "文件类型错误！", _
    "打开文件时出错！", "提示", "警告", "错误", "读取配置完成！", "模块配置写入完成！", "未连接", "已连接", "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", _
      "字符不存在,请选用其它字符！", "误差太大,不能写入！", " 故 障 报 警 ", " 警 告 报 警 ", " 跳 闸 报 警 ", "关于", _
      "同样的设置已经存在输入口", "确认将配置写入模块？非专业人员请勿操作！", _
  "密码输入不一致！", "应用程序已打开", "你确信退出HAT800吗?", "密码错误或无权操作!", "文件保存成功", "文件保存失败", "保存", "此次操作将新建模块,你确信这样做吗?", "打印发生错误!", "打印完毕!", "读历史记录成功", "读历史记录失败", "清除历史记录失败!", "清除历史记录成功!", "没有要保存的内容!", "保存历史记录成功!", _
  "通讯已连接，是否读取配置?", "缺少字库文件,请与厂家联系!", "输入控制器描述", "控制器型号错误"}
    ''' <summary>
    ''' This table has the same 41 positions as info_Text_C, so the same enum member picks the
    ''' matching traditional Chinese text.
    ''' </summary>
    Public info_Text_TW() As String = New String(40) {"通訊失敗！", "讀取數據失敗！", "寫入數據失敗！", "文件類型錯誤！", _
    "打開文件時出錯！", "提示", "警告", "錯誤", "讀取配置完成！", "模塊配置寫入完成！", "未連接", "已連接", "此次操作將會從模塊中徹底删除所" & vbCrLf & "有的事件日志，你確信這樣做嗎？", _
      "字符不存在,請選用其它字符！", "誤差太大,不能寫入！", " 故 障 報 警 ", " 警 告 報 警", " 跳 閘 報 警 ", "關于", _
      "同樣的設置已經存在輸入口", "確認將配置寫入模塊？非專業人員請勿操作！", _
  "密碼輸入不一致！", "應用程序已打開", "你確信退出HAT800嗎?", "密碼錯誤或無權操作!", "文件保存成功", "文件保存失敗", "保存", "此次操作將新建模塊,你確信這樣做嗎?", "打印發生錯誤!", "打印完畢!", "讀歷史記錄成功", "讀歷史記錄失敗", "清除歷史記錄失敗!", "清除歷史記錄成功!", "沒有要保存的內容!", "保存歷史記錄成功!", "通訊已連接，是否讀取配置?", "缺少字庫文件,請與廠家聯繫!", "輸入控制器描述", "控制器型號错误"}
    ''' <summary>
    ''' The English messages use the same positions. Several of them contain vbCrLf, so they are
    ''' shown on two or three lines.
    ''' </summary>
    Public info_Text_E() As String = New String(40) {"The communication failure!", _
  "Read data failure!", "The download data failure!", "Document type mistake!", _
  "Open the document come amiss!", "Info", _
  "Warn", "Error", "The data reads to complete", "The data writes in to complete", "COM Err", "COM OK", "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
    "Character does not exist, please choose other characters!", "The error is too big, can not write!", " Fault Alarm ", " Warn Alarm ", " ELRCTRICAL TRIP ", "About", _
    "The options already exist.", "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", "Two input anticoincidence!", "Application is running ", _
  "Do you make sure to exit the HAT800?", "The password err or no power to operate!", "Save completely!", "Save failure", "Save", "This operation will create new file. Are you sure to do like this?", "Print completely!", "Print fail!", "Read eventlog completely.", "Read eventlog Fail!", "Clear eventlog failed!", "Clear eventlog completely!", "Nothing to save!", "Save eventlog completely!", _
  "Communication has been connected." & vbCrLf & "Read the configuration or not?", "The GB document doesn't exist,please contact the manufacturer!", "Controller Description", "Please select the suitable model"}

    '======================== PLC 编辑器名称表
    ''' <summary>星期、月、日（取自 HAT800 参数表）；按位显示时第 i 位对应第 i 项</summary>
    Public Str_Week_C() As String = New String(6) {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    ''' <summary>
    ''' Index 0 is Sunday and index 6 is Saturday in all three week tables. The TW text is the same
    ''' as the C text.
    ''' </summary>
    Public Str_Week_TW() As String = New String(6) {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public Str_Week_E() As String = New String(6) {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
    ''' <summary>
    ''' There are twelve months, and index 0 is January, so month m is at index m - 1. The Chinese
    ''' tables show two-digit numbers and the English table shows month names.
    ''' </summary>
    Public Str_Month_C() As String = New String(11) {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"}
    Public Str_Month_TW() As String = New String(11) {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"}
    Public Str_Month_E() As String = New String(11) {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
    ''' <summary>
    ''' There are 31 days, and index 0 is day 1, so day d is at d - 1. For example, Str_Day_C(14) is
    ''' "15号".
    ''' </summary>
    Public Str_Day_C() As String = New String(30) {"1号", "2号", "3号", "4号", "5号", "6号", "7号", "8号", "9号", "10号", "11号", "12号", "13号", "14号", "15号", "16号", "17号", "18号", "19号", "20号", "21号", "22号", "23号", "24号", "25号", "26号", "27号", "28号", "29号", "30号", "31号"}
    Public Str_Day_TW() As String = New String(30) {"1號", "2號", "3號", "4號", "5號", "6號", "7號", "8號", "9號", "10號", "11號", "12號", "13號", "14號", "15號", "16號", "17號", "18號", "19號", "20號", "21號", "22號", "23號", "24號", "25號", "26號", "27號", "28號", "29號", "30號", "31號"}
    ''' <summary>
    ''' The English day texts are kept at the same indices, so index 0 is "1st" and index 30 is
    ''' "31st".
    ''' </summary>
    Public Str_Day_E() As String = New String(30) {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th", "9th", "10th", "11th", "12st", "13nd", "14rd", "15th", "16th", "17th", "18th", "19th", "20th", "21st", "22nd", "23rd", "24th", "25th", "26th", "27th", "28th", "29th", "30th", "31st"}

    ''' <summary>月中第几周：本机型无文字，显示序号</summary>
    Public Str_WeekInMonth_C() As String = New String(4) {"1", "2", "3", "4", "5"}
    ''' <summary>
    ''' Both names are given the same array object as Str_WeekInMonth_C, not a copy, so changing an
    ''' element through any one of the three names changes it for all of them. Module fields are set
    ''' up in the order they are declared, so Str_WeekInMonth_C must stay above these lines or they
    ''' would get Nothing.
    ''' </summary>
    Public Str_WeekInMonth_TW() As String = Str_WeekInMonth_C
    Public Str_WeekInMonth_E() As String = Str_WeekInMonth_C

    ''' <summary>
    ''' 测量量：每个电源 7 项（UAB UBC UCA UA UB UC 频率），第 6、13、20 项为频率（GetUnit 以 Hz 显示），名称取 Monitor 枚举
    ''' </summary>
    Public Str_Instrument_C() As String = New String(20) {"UAB1", "UBC1", "UCA1", "UA1", "UB1", "UC1", "频率1", "UAB2", "UBC2", "UCA2", "UA2", "UB2", "UC2", "频率2", "UAB3", "UBC3", "UCA3", "UA3", "UB3", "UC3", "频率3"}
    ''' <summary>
    ''' These two names share the one Str_Instrument_C array, as with the week-in-month tables. The
    ''' item for source s and position k (0 to 6) is at index 7 * (s - 1) + k. For example, UA3 is
    ''' at 7 * 2 + 3 = 17, and each frequency item is at k = 6.
    ''' </summary>
    Public Str_Instrument_TW() As String = Str_Instrument_C
    Public Str_Instrument_E() As String = Str_Instrument_C

    ''' <summary>比较运算符，按 Comparison_Operator 的顺序</summary>
    Public Str_Operator_C() As String = [Enum].GetNames(GetType(Comparison_Operator))

    ''' <summary>面板按键 1-20：本机型无文字，显示序号</summary>
    Public Str_Button_20_C() As String = NumberNames(20)
    ''' <summary>
    ''' These two names share the same numbered array, so every language shows "1" to "20" for the
    ''' buttons.
    ''' </summary>
    Public Str_Button_20_TW() As String = Str_Button_20_C
    Public Str_Button_20_E() As String = Str_Button_20_C

    ''' <summary>通讯类指令 1-80（PLC_Debug_Use_CommRT）：显示序号</summary>
    Public Str_CommRT() As String = NumberNames(80)

    ''' <summary>
    ''' Builds an array of n strings, "1" to n, at indices 0 to n - 1. NumberNames(20) gives "1" at
    ''' index 0 and "20" at index 19. With n = 0 the array is empty and the loop does not run.
    ''' </summary>
    Private Function NumberNames(ByVal n As Integer) As String()
        Dim s(n - 1) As String
        For i = 0 To n - 1
            ' The index is 0-based but the text is 1-based, so the text at index i is always i +
            ' 1.
            s(i) = CStr(i + 1)
        Next
        Return s
    End Function

    ''' <summary>
    ''' PLC 报警文字：控制器的 PLC 自定义报警无文字表，切换语言重建目录树时不需准备
    ''' </summary>
    Public Sub InitPLCAlarmStr()
    End Sub

    ''' <summary>
    ''' Members are numbered from 0 in the order declared, and that number is the index into the
    ''' info_Text_* arrays. Inserting a member in the middle shifts every later message, so a new
    ''' member belongs at the end, with a string appended to all three arrays and each bound raised
    ''' by one. A name need not match its text: 严重故障 (15) selects " 故 障 报 警 ".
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
    End Enum
End Module
