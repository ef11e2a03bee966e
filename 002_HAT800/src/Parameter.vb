''' <summary>
''' Holds the lookup tables of display text for the settings and status screens, plus one table of
''' baud-rate numbers. Most groups come as three parallel arrays: _C is simplified Chinese, _TW is
''' traditional Chinese and _E is English. Within a group the arrays have the same length and the
''' same meaning at each index, so one numeric value selects the matching label whichever language
''' array is picked. Many groups also have per-model variants (suffixes such as 821, 832, 833, 833S,
''' 821Sync), and these differ in length and in what an index means, so the model must be known
''' before an index is looked up. The info_Text enum at the end gives names to the positions in the
''' message arrays. All members are public module fields, so they are shared across the project and
''' can be referenced without the module name.
''' </summary>
Module Parameter
    ''' <summary>
    ''' Parallel-operation modes for the 821S family, indexed 0–3: 0 non-parallel, 1 manual/auto, 2
    ''' auto, 3 manual. New String(3) sets the upper bound, not the count, so the array has four
    ''' elements. Visual Basic requires an initializer with an explicit bound to supply exactly
    ''' bound + 1 values, otherwise it will not compile. Adding a mode therefore means raising the
    ''' bound in all three language arrays and appending at the same position in each.
    ''' </summary>
    Public JDMS_821S_C() As String = New String(3) {"非并联", "手动自动并联", "自动并联", "手动并联"}
    ''' <summary>
    ''' Same order as JDMS_821S_C, so an index read for one language gives the same mode in this
    ''' array.
    ''' </summary>
    Public JDMS_821S_TW() As String = New String(3) {"非並聯", "手動自動並聯", "自動並聯", "手動並聯"}
    Public JDMS_821S_E() As String = New String(3) {"Non-Parallel", "Manu/Auto Parallel", "Auto Parallel", "Manu Parallel"}


    ''' <summary>
    ''' Same four modes as JDMS_821S but in a different order: 1 is manual and 3 is manual/auto.
    ''' Index 1 therefore reads "Manu Parallel" here but "Manu/Auto Parallel" in JDMS_821S_E. The
    ''' two families cannot share one table.
    ''' </summary>
    Public JDMS_833S_C() As String = New String(3) {"非并联", "手动并联", "自动并联", "手动自动并联"}
    Public JDMS_833S_TW() As String = New String(3) {"非並聯", "手動並聯", "自動幷聯", "手動自動幷聯"}
    Public JDMS_833S_E() As String = New String(3) {"Non-Parallel", "Manu Parallel", "Auto Parallel", "Manu/Auto Parallel"}

    ''' <summary>
    ''' Wiring systems indexed 0–3, from three-phase four-wire down to single-phase two-wire. The
    ''' ASCII code in brackets is identical in all three languages.
    ''' </summary>
    Public ACSystem_C() As String = New String(3) {"三相四线(3P4W)", "三相三线(3P3W)", "二相三线(2P3W)", "单相二线(1P2W)"}
    Public ACSystem_TW() As String = New String(3) {"三相四綫(3P4W)", "三相三綫(3P3W)", "二相三綫(2P3W)", "單相二綫(1P2W)"}
    ''' <summary>
    ''' The trailing " _" is a line continuation, so the fourth label ("Single Phase,2 Wire(1P2W)")
    ''' is still part of this initializer.
    ''' </summary>
    Public ACSystem_E() As String = New String(3) {"3 Phase,4 Wire(3P4W)", "3 Phase,3 Wire(3P3W)", "2 Phase,3 Wire(2P3W)", _
                                                   "Single Phase,2 Wire(1P2W)"}

    ''' <summary>
    ''' Main/standby choices for two sources: 0 both main, 1 S1 main with S2 standby, 2 S1 standby
    ''' with S2 main. The English labels shorten entries 1 and 2 to naming only the main source.
    ''' </summary>
    Public ACMainUse_C_821() As String = New String(2) {"S1主用 S2主用", "S1主用 S2备用", "S1备用 S2主用"}
    Public ACMainUse_TW_821() As String = New String(2) {"S1主用 S2主用", "S1主用 S2備用", "S1備用 S2主用"}
    Public ACMainUse_E_821() As String = New String(2) {"S1&S2 Master", "S1 Master", "S2 Master"}

    ''' <summary>
    ''' Source priority orders for three sources. The six entries are the 3! = 6 permutations of S1,
    ''' S2 and S3, so each order appears exactly once (for example, index 4 is S2 first, then S3,
    ''' then S1). The text is language-neutral, so the three arrays are identical. They exist
    ''' separately so callers can choose by language suffix like every other group.
    ''' </summary>
    Public ACMainUse_C_830() As String = New String(5) {"S1>S2>S3", "S2>S1>S3", "S3>S1>S2", "S1>S3>S2", "S2>S3>S1", "S3>S2>S1"}
    Public ACMainUse_TW_830() As String = New String(5) {"S1>S2>S3", "S2>S1>S3", "S3>S1>S2", "S1>S3>S2", "S2>S3>S1", "S3>S2>S1"}
    Public ACMainUse_E_830() As String = New String(5) {"S1>S2>S3", "S2>S1>S3", "S3>S1>S2", "S1>S3>S2", "S2>S3>S1", "S3>S2>S1"}

    ''' <summary>
    ''' Each entry marks each of the three sources as mains (市电, M in English) or generator (发电, G).
    ''' Only seven of the 2³ = 8 combinations appear; the all-generator combination is not in this
    ''' list. In the _833 variants, indices 0–6 carry the same labels as here.
    ''' </summary>
    Public ACSystemType_C() As String = New String(6) {"S1市电S2发电S3市电", "S1发电S2市电S3市电", "S1市电S2市电S3市电", "S1发电S2发电S3市电", "S1市电S2发电S3发电", "S1发电S2市电S3发电", "S1市电S2市电S3发电"}
    Public ACSystemType_TW() As String = New String(6) {"S1市電S2發電S3市電", "S1發電S2市電S3市電", "S1市電S2市電S3市電", "S1發電S2發電S3市電", "S1市電S2發電S3發電", "S1發電S2市電S3發電", "S1市電S2市電S3發電"}
    ''' <summary>
    ''' Every English label here ends with a trailing space.
    ''' </summary>
    Public ACSystemType_E() As String = New String(6) {"S1M S2G S3M ", "S1G S2M S3M ", "S1M S2M S3M ", "S1G S2G S3M ", "S1M S2G S3G ", "S1G S2M S3G ", "S1M S2M S3G "}

    ''' <summary>
    ''' The _833 variant has eight entries: indices 0–6 match ACSystemType_C, and index 7 adds S1,
    ''' S2 and S3 all on generator. Together these cover all 2³ combinations.
    ''' </summary>
    Public ACSystemType_833_C() As String = New String(7) {"S1市电S2发电S3市电", "S1发电S2市电S3市电", "S1市电S2市电S3市电", "S1发电S2发电S3市电", "S1市电S2发电S3发电", "S1发电S2市电S3发电", "S1市电S2市电S3发电", "S1发电S2发电S3发电"}
    Public ACSystemType_833_TW() As String = New String(7) {"S1市電S2發電S3市電", "S1發電S2市電S3市電", "S1市電S2市電S3市電", "S1發電S2發電S3市電", "S1市電S2發電S3發電", "S1發電S2市電S3發電", "S1市電S2市電S3發電", "S1發電S2發電S3發電"}
    ''' <summary>
    ''' Entries 0–6 end with a space but entry 7 does not. The difference appears wherever these
    ''' labels are measured or compared as text.
    ''' </summary>
    Public ACSystemType_833_E() As String = New String(7) {"S1M S2G S3M ", "S1G S2M S3M ", "S1M S2M S3M ", "S1G S2G S3M ", "S1M S2G S3G ", "S1G S2M S3G ", "S1M S2M S3G ", _
                                                           "S1G S2G S3G"}

    ''' <summary>
    ''' Two switch types for the 833 family: 0 three-stage, 1 two-stage.
    ''' </summary>
    Public ATSType_833_C() As String = New String(1) {"PC级三段式", "PC级二段式"}
    Public ATSType_833_TW() As String = New String(1) {"PC級三段式", "PC級二段式"}
    Public ATSType_833_E() As String = New String(1) {"PC Three-stage", "PC Two-stage"}

    ''' <summary>
    ''' The 832 family splits three-stage by its number of breaking positions (0 two, 1 one) and
    ''' puts two-stage at 2. "PC Two-stage" is therefore index 1 in ATSType_833_E but index 2 here,
    ''' so a stored index cannot be carried across models.
    ''' </summary>
    Public ATSType_832_C() As String = New String(2) {"PC三段式两个分断位", "PC三段式一个分断位", "PC二段式"}
    Public ATSType_832_TW() As String = New String(2) {"PC三段式兩個分斷位", "PC三段式壹個分斷位", "PC二段式"}
    Public ATSType_832_E() As String = New String(2) {"3Stage with 2break", "3Stage with 1break", "PC Two-stage"}

    ''' <summary>
    ''' Supply type of the switch controller: 0 DC, 1 AC.
    ''' </summary>
    Public ATSPowerType_C() As String = New String(1) {"直流供电", "交流供电"}
    Public ATSPowerType_TW() As String = New String(1) {"直流供電", "交流供電"}
    Public ATSPowerType_E() As String = New String(1) {"DC Power Supply", "AC Power Supply"}

    ''' <summary>
    ''' Auto-transfer behaviour: 0 transfers without restoring, 1 transfers and restores. The
    ''' Chinese arrays are shared by all models, while the English text comes in separate per-model
    ''' arrays below. All of these keep the same two-entry order.
    ''' </summary>
    Public ATSZTZF_C() As String = New String(1) {"自投不自复", "自投自复"}
    Public ATSZTZF_TW() As String = New String(1) {"自投不自復", "自投自復"}
    ''' <summary>
    ''' English for the 821 family. It spells "Restore" in full where the 833 and 832 versions
    ''' abbreviate it to "Res."; the index meaning is unchanged.
    ''' </summary>
    Public ATSZTZF_821_E() As String = New String(1) {"AutoTrans/NonRes", "AutoTrans./Restore"}

    ''' <summary>
    ''' The 833 and 832 English arrays hold identical text but are separate fields. Editing one
    ''' leaves the other unchanged.
    ''' </summary>
    Public ATSZTZF_833_E() As String = New String(1) {"AutoTrans/NonRes", "AutoTrans./Res."}
    Public ATSZTZF_832_E() As String = New String(1) {"AutoTrans/NonRes", "AutoTrans./Res."}

    ''' <summary>
    ''' Alarm class for a breaker event: 0 warning alarm, 1 fault alarm.
    ''' </summary>
    Public BreakAction_C() As String = New String(1) {"警告报警", "故障报警"}
    Public BreakAction_TW() As String = New String(1) {"警告報警", "故障報警"}
    Public BreakAction_E() As String = New String(1) {"Warn Alarm", "Fault Alarm"}

    ''' <summary>
    ''' Generator start strategies shared by models without an extra scheduler option. Index 3 is
    ''' "not used".
    ''' </summary>
    Public StartType_C() As String = New String(3) {"循环开机", "主备开机", "均衡运行时间开机", "无"}
    Public StartType_TW() As String = New String(3) {"循環開機", "主備開機", "均衡運行時間開機", "無"}
    Public StartType_E() As String = New String(3) {"Cycle Gens", "Master-Slave Gens", "Balance GensHours", "Not Used"}


    ''' <summary>
    ''' The first four entries match StartType_*, so indices 0–3 mean the same for every model. The
    ''' 833 family appends a power-based scheduler at index 4.
    ''' </summary>
    Public StartType_833_C() As String = New String(4) {"循环开机", "主备开机", "均衡运行时间开机", "无", "功率调度开机"}
    Public StartType_833_TW() As String = New String(4) {"循環開機", "主備開機", "均衡運行時間開機", "無", "功率調度開機"}
    Public StartType_833_E() As String = New String(4) {"Cycle Gens", "Master-Slave Gens", "Balance GensHours", "Not Used", "Power Scheduler"}

    ''' <summary>
    ''' Same first four entries, but index 4 here is a current-based scheduler. Index 4 is therefore
    ''' the only start type whose meaning depends on the model.
    ''' </summary>
    Public StartType_832_C() As String = New String(4) {"循环开机", "主备开机", "均衡运行时间开机", "无", "电流调度开机"}
    Public StartType_832_TW() As String = New String(4) {"循環開機", "主備開機", "均衡運行時間開機", "無", "電流調度開機"}
    Public StartType_832_E() As String = New String(4) {"Cycle Gens", "Master-Slave Gens", "Balance GensHours", "Not Used", "Current Scheduler"}


    ''' <summary>
    ''' Days of the week with Sunday at index 0. This matches the numeric values of
    ''' System.DayOfWeek, so Str_Week_E(CInt(DayOfWeek.Friday)) gives index 5, "Friday". The field
    ''' order here is C, E, TW rather than C, TW, E; declaration order has no effect on lookup.
    ''' </summary>
    Public Str_Week_C() As String = New String(6) {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public Str_Week_E() As String = New String(6) {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
    Public Str_Week_TW() As String = New String(6) {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}

    ''' <summary>
    ''' Months, where month m sits at index m − 1: December (12) is index 11, giving "12" in the
    ''' Chinese arrays and "December" in English. Both Chinese arrays keep the leading zero, so all
    ''' twelve labels are two characters wide.
    ''' </summary>
    Public Str_Month_C() As String = New String(11) {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"}
    Public Str_Month_TW() As String = New String(11) {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"}
    Public Str_Month_E() As String = New String(11) {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}

    ''' <summary>
    ''' Days of the month, where day d sits at index d − 1. The array has 31 entries (bound 30), so
    ''' day 31 is index 30, giving "31号" or "31st".
    ''' </summary>
    Public Str_Day_C() As String = New String(30) {"1号", "2号", "3号", "4号", "5号", "6号", "7号", "8号", "9号", "10号", "11号", "12号", "13号", "14号", "15号", "16号", "17号", "18号", "19号", "20号", "21号", "22号", "23号", "24号", "25号", "26号", "27号", "28号", "29号", "30号", "31号"}
    Public Str_Day_TW() As String = New String(30) {"1號", "2號", "3號", "4號", "5號", "6號", "7號", "8號", "9號", "10號", "11號", "12號", "13號", "14號", "15號", "16號", "17號", "18號", "19號", "20號", "21號", "22號", "23號", "24號", "25號", "26號", "27號", "28號", "29號", "30號", "31號"}
    ''' <summary>
    ''' The ordinal suffixes are written out per entry rather than computed: 1st, 2nd, 3rd, 21st,
    ''' 22nd, 23rd and 31st take st/nd/rd, while 11th–13th take th.
    ''' </summary>
    Public Str_Day_E() As String = New String(30) {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th", "9th", "10th", "11th", "12th", "13th", "14th", "15th", "16th", "17th", "18th", "19th", "20th", "21st", "22nd", "23rd", "24th", "25th", "26th", "27th", "28th", "29th", "30th", "31st"}

    ''' <summary>
    ''' Load state for a generator start or test: 0 off load, 1 on load.
    ''' </summary>
    Public DaiZai_C() As String = New String(1) {"不带载", "带载"}
    Public DaiZai_TW() As String = New String(1) {"不帶載", "帶載"}
    Public DaiZai_E() As String = New String(1) {"Off Load", "On Load"}

    ''' <summary>
    ''' Schedule periods: 0 monthly, 1 weekly, 2 daily. The Chinese index 0 is the bare word for
    ''' month, whereas 1 and 2 carry "every".
    ''' </summary>
    Public Cycle_C() As String = New String(2) {"月", "每周", "每天"}
    Public Cycle_TW() As String = New String(2) {"月", "每周", "每天"}
    Public Cycle_E() As String = New String(2) {"Monthly", "Weekly", "Daily"}

    ''' <summary>
    ''' Delay curve: 0 definite time, 1 inverse definite minimum time. The English for index 1 is
    ''' much longer than index 0, so any fixed-width display must fit it.
    ''' </summary>
    Public DelayType_C() As String = New String(1) {"定时限延时", "反时限延时"}
    Public DelayType_TW() As String = New String(1) {"定時限延時", "反時限延時"}
    Public DelayType_E() As String = New String(1) {"Definite Time", "IDMT(Inverse Definite Minimum Time)"}

    ''' <summary>
    ''' Response to over-current: 0 warn, 1 trip.
    ''' </summary>
    Public Action_OverCurrent_C() As String = New String(1) {"警告", "跳闸"}
    Public Action_OverCurrent_TW() As String = New String(1) {"警告", "跳閘"}
    Public Action_OverCurrent_E() As String = New String(1) {"Warn", "Trip"}

    ''' <summary>
    ''' Mode after power-up: 0 keep the last mode, 1 manual, 2 auto.
    ''' </summary>
    Public SDModule_C() As String = New String(2) {"保持", "手动模式", "自动模式"}
    Public SDModule_TW() As String = New String(2) {"保持", "手動模式", "自動模式"}
    Public SDModule_E() As String = New String(2) {"Last Mode", "Manual", "Auto"}

    ''' <summary>
    ''' Three language choices: 0 simplified Chinese, 1 English, 2 other. Index 0 keeps the
    ''' simplified-Chinese name even inside the _TW array.
    ''' </summary>
    Public Language_C() As String = New String(2) {"简体中文", "英文", "其它"}
    Public Language_TW() As String = New String(2) {"簡體中文", "英文", "其它"}
    Public Language_E() As String = New String(2) {"Chinese", "English", "Other"}

    ''' <summary>
    ''' Four baud-rate labels, parallel to BaudRate. Bit_C(i) and BaudRate(i) describe the same
    ''' speed; for example, index 2 is "9600bps" and 9600. Only a _C version exists because the text
    ''' contains no language-specific words.
    ''' </summary>
    Public Bit_C() As String = New String(3) {"2400bps", "4800bps", "9600bps", "19200bps"}
    ''' <summary>
    ''' Eight model names indexed 0–7 (bound 7), with only one language version. The order is not
    ''' numeric, so an index here must not be inferred from the digits in a name.
    ''' </summary>
    Public ModelNames_C() As String = New String(7) {"HAT821", "HAT832", "HAT833", "HAT820", "HAT820S", "HAT880", "HAT880S", "HAT860"}

    ''' <summary>
    ''' Parity choices, where each label starts with its own index. 0 none, 1 odd and 2 even line up
    ''' with the numeric values of System.IO.Ports.Parity (None = 0, Odd = 1, Even = 2).
    ''' </summary>
    Public Partial_C() As String = New String(2) {"0 无校验", "1 奇校验", "2 偶校验"}
    Public Partial_TW() As String = New String(2) {"0 無校驗", "1 奇校驗", "2 偶校驗"}
    Public Partial_E() As String = New String(2) {"0 None Parity", "1 Odd Parity", "2 Even Parity"}

    ''' <summary>
    ''' Stop-bit choices, where the bit count is index + 1: index 0 is one stop bit and index 1 is
    ''' two.
    ''' </summary>
    Public StopBits_C() As String = New String(1) {"1个停止位", "2个停止位"}
    Public StopBits_TW() As String = New String(1) {"1個停止位", "2個停止位"}
    Public StopBits_E() As String = New String(1) {"1 StopBits", "2 StopBits"}

    ''' <summary>
    ''' The index equals the number of phases allowed to be missing: 0 none allowed, 1 one phase, 2
    ''' two phases. In the English text, entry 0 uses full-width brackets and entries 1–2 use ASCII
    ''' brackets.
    ''' </summary>
    Public LossofPhase_C() As String = New String(2) {"不允许缺相", "允许缺一相", "允许缺两相"}
    Public LossofPhase_TW() As String = New String(2) {"不允許缺相", "允許缺一相", "允許缺兩相"}
    Public LossofPhase_E() As String = New String(2) {"Loss of Phase（Unallowed）", "Loss of One Phase (Allowed)", "Loss of Two Phase (Allowed)"}

    ''' <summary>
    ''' Contact sense of a programmable input: 0 active when closed, 1 active when open.
    ''' </summary>
    Public Input_Type_C() As String = New String(1) {"闭合有效", "断开有效"}
    Public Input_Type_TW() As String = New String(1) {"閉合有效", "斷開有效"}
    Public Input_Type_E() As String = New String(1) {"Close to Activate", "Open to Activate"}

    ''' <summary>
    ''' When an input is monitored: 0 from generator start, 1 always, 2 never.
    ''' </summary>
    Public Input_Range_C() As String = New String(2) {"油机起动开始", "一直", "从不"}
    Public Input_Range_TW() As String = New String(2) {"油機起動開始", "一直", "從不"}
    Public Input_Range_E() As String = New String(2) {"Gen Start", "Always", "Never"}

    ''' <summary>
    ''' Result of an active input: 0 nothing, 1 warning alarm, 2 critical failure.
    ''' </summary>
    Public Input_Action_C() As String = New String(2) {"无动作", "一般告警", "严重故障"}
    Public Input_Action_TW() As String = New String(2) {"無動作", "一般告警", "嚴重故障"}
    Public Input_Action_E() As String = New String(2) {"No Action", "Warning Alarm", "Critical Failure"}

    ''' <summary>
    ''' Output contact sense: 0 normally open, 1 normally closed.
    ''' </summary>
    Public OutputAv_C() As String = New String(1) {"常开输出", "常闭输出"}
    Public OutputAv_TW() As String = New String(1) {"常開輸出", "常閉輸出"}
    Public OutputAv_E() As String = New String(1) {"Output(NO)", "Output(NC)"}


    ''' <summary>
    ''' Holds the same labels as OutputAv_*, but as separate arrays. A change to one group is not
    ''' reflected in the other.
    ''' </summary>
    Public OutputAndAV_C() As String = New String(1) {"常开输出", "常闭输出"}
    Public OutputAndAV_TW() As String = New String(1) {"常開輸出", "常閉輸出"}
    Public OutputAndAV_E() As String = New String(1) {"Output(NO)", "Output(NC)"}

    ''' <summary>
    ''' Breaking positions, where the count is 2 − index: index 0 is two, 1 is one, 2 is none. The
    ''' same two-versus-one distinction appears in ATSType_832 entries 0 and 1.
    ''' </summary>
    Public Open_Location_C() As String = New String(2) {"两个分断位", "一个分断位", "没分断位"}
    Public Open_Location_TW() As String = New String(2) {"兩個分斷位", "一個分斷位", "沒分斷位"}
    Public Open_Location_E() As String = New String(2) {"Two Breaking", "One Breaking", "No Breaking"}


    Public Priority_C() As String = New String(2) {"一路切换优先", "二路切换优先", "切换无优先"}
    Public Priority_TW() As String = New String(2) {"一路切換優先", "二路切換優先", "切換無優先"}
    Public Priority_E() As String = New String(2) {"1# Priority", "2# Priority", "No Priority"}

    ''' <summary>
    ''' Start input application mode: 0 regular, 1 special.
    ''' </summary>
    Public StartInput_C() As String = New String(1) {"常规应用模式", "特殊应用模式"}
    Public StartInput_TW() As String = New String(1) {"常規應用模式", "特殊應用模式"}
    Public StartInput_E() As String = New String(1) {"Regular Mode", "Special Mode"}

    ''' <summary>
    ''' Programmable output functions for the 832 family: 114 entries with bound 113. Each label
    ''' begins with its own index (two digits up to 99, three from 100), so Output_832_E(45) reads
    ''' "45 QS1 Closed Input". Reserved slots keep the numbering contiguous, so every code up to 113
    ''' has an entry. Removing one would shift all later labels off their numbers.
    ''' </summary>
    Public Output_832_C() As String = New String(113) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
     "03 自定义组合3输出", "04 自定义组合4输出", "05 自定义组合5输出", "06 自定义组合6输出", "07 保留", _
     "08 保留", "09 保留", "10 保留", "11 公共报警输出", "12 公共故障报警", "13 公共警告报警", _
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
     "86 电池过压", "87 定时不开机输出", "88 定时开机输出", "89 保留", "90 QS12合闸状态", "91 QS12开关合闸控制", _
     "92 QS12开关分闸控制", "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", _
     "98 S3电压无", "99 S3电压过高", "100 S3电压过低", "101 S3频率过高", "102 S3频率过低", "103 S3缺相", _
     "104 S3逆相序", "105 保留", "106 保留", "107 S3发电机组开机", "108 保留", "109 保留", _
     "110 保留", "111 保留", "112 保留", "113 保留"}
    ''' <summary>
    ''' Same codes as Output_832_C. Traditional wording replaces some terms (for example 分闸 becomes
    ''' 切離), but the function at each index is the same.
    ''' </summary>
    Public Output_832_TW() As String = New String(113) {"00 未使用", "01 自定義組合1輸出", "02 自定義組合2輸出", "03 自定義組合3輸出", "04 自定義組合4輸出", _
    "05 自定義組合5輸出", "06 自定義組合6輸出", "07 保留", "08 保留", "09 保留", "10 保留", "11 公共報警輸出", "12 公共故障報警", "13 公共警告報警", _
    "14 轉換失敗", "15 音響報警", "16 保留", "17 發電機組開機延時", "18 發電機組停機延時", "19 電梯控制輸出", "20 保留", "21 S3電壓正常", _
    "22 S3電壓異常", "23 S1電壓正常", "24 S1電壓異常", "25 S2電壓正常", "26 S2電壓異常", "27 S1過流輸出", "28 S2過流輸出", "29 S3過流輸出", _
    "30 自動模式", "31 手動模式", "32 發電機組開機", "33 保留", "34 QS1開關合閘控制", "35 QS1開關切離控制", "36 QS2開關合閘控制", _
    "37 QS2開關切離控制", "38 QS3開關合閘控制", "39 QS3開關切離控制", "40 NEL1 跳閘控制", "41 NEL2 跳閘控制", "42 NEL3 跳閘控制", "43 保留", _
    "44 QS3合閘狀態", "45 QS1合閘狀態", "46 QS2合閘狀態", "47 S1發電機組開機", "48 S2發電機組開機", "49 S1S2S3ATS電源L1", "50 保留", "51 保留", _
    "52 S1S2S3ATS電源N", "53 遠端控制", "54 可編程輸入口1狀態", "55 可編程輸入口2狀態", "56 可編程輸入口3狀態", "57 可編程輸入口4狀態", "58 可編程輸入口5狀態", "59 可編程輸入口6狀態", "60 可編程輸入口7狀態", "61 可編程輸入口8狀態", "62 保留", "63 保留", "64 S1電壓無", _
  "65 S1電壓過高", "66 S1電壓過低", "67 S1頻率過高", "68 S1頻率過低", "69 S1缺相", "70 S1逆相序", "71 保留", "72 保留", "73 S2電壓無", "74 S2電壓過高", _
    "75 S2電壓過低", "76 S2頻率過高", "77 S2頻率過低", "78 S2缺相", "79 S2逆相序", "80 保留", "81 保留", "82 保留", "83 保留", "84 開關正在轉換", _
    "85 電池欠壓", "86 電池過壓", "87 定時不開機輸出", "88 定時開機輸出", "89 保留", "90 QS12合閘狀態", "91 QS12開關合閘控制", "92 QS12開關切離控制", _
    "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", "98 S3電壓無", "99 S3電壓過高", "100 S3電壓過低", "101 S3頻率過高", "102 S3頻率過低", "103 S3缺相", "104 S3逆相序", "105 保留", "106 保留", "107 S3發電機組開機", _
    "108 保留", "109 保留", "110 保留", "111 保留", "112 保留", "113 保留"}
    ''' <summary>
    ''' English for the same 114 codes. Some labels carry a trailing space (such as "67 S1 Over Freq
    ''' "), which shows if the text is measured or compared.
    ''' </summary>
    Public Output_832_E() As String = New String(113) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", "03 Custom Combined 3", "04 Custom Combined 4", _
      "05 Custom Combined 5", "06 Custom Combined 6", "07 Reserved", "08 Reserved", "09 Reserved", "10 Reserved", "11 Common Alarm", "12 Common FaultAlarm", "13 Common Warn Alarm", _
      "14 Transition Fault", "15 Audible Alarm", "16 Reserved", "17 Genset StartDelay", "18 Genset Stop Delay", "19 Elevator Control", "20 Reserved", "21 S3 Available", _
      "22 S3 unavailable", "23 S1 Available", "24 S1 unavailable", "25 S2 Available", "26 S2 unavailable", "27 S1 Over Current", "28 S2 Over Current", "29 S3 Over Current", _
      "30 Auto Mode", "31 Manual Mode", "32 GensetStartOutput", "33 Reserved", "34 QS1 Close Control", "35 QS1 Open Control", "36 QS2 Close Control", _
      "37 QS2 Open Control", "38 QS3 Close Control", "39 QS3 Open Control", "40 NEL 1 Trip", "41 NEL 2 Trip", "42 NEL 3 Trip", "43 Reserved", _
      "44 QS3 Closed Input", "45 QS1 Closed Input", "46 QS2 Closed Input", "47 S1 Genset Start", "48 S2 Genset Start", "49 S1S2S3ATS PowerL1", "50 Reserved", "51 Reserved", _
      "52 S1S2S3ATS Power N", "53 Remote Control", "54 Input 1 Status", "55 Input 2 Status", "56 Input 3 Status", "57 Input 4 Status", "58 Input 5 Status", "59 Input 6 Status", "60 Input 7 Status", "61 Input 8 Status", "62 Reserved", "63 Reserved", "64 S1 Blackout", _
    "65 S1 Over Volt", "66 S1 Under Volt", "67 S1 Over Freq ", "68 S1 Under Freq", "69 S1 Loss Of Phase", "70 S1 PhaseSeqWrong", "71 Reserved", "72 Reserved", "73 S2 Blackout", "74 S2 Over Volt", _
    "75 S2 Under Volt", "76 S2 Over Freq ", "77 S2 Under Freq", "78 S2 Loss Of Phase", "79 S2 PhaseSeqWrong", "80 Reserved", "81 Reserved", "82 Reserved", "83 Reserved", "84 Switching", _
    "85 Battery UnderVolt", "86 Battery OverVolt", "87 Gen Inhibit Work", "88 SchedulerGenStart", "89 Reserved", "90 QS12 Closed Input", "91 QS12 CloseControl", "92 QS12 Open Control", _
    "93 Reserved", "94 Reserved", "95 Reserved", "96 Reserved", "97 Reserved", "98 S3 Blackout", "99 S3 Over Volt", "100 S3 Under Volt", "101 S3 Over Freq ", "102 S3 Under Freq", "103 S3 Loss Of Phase", _
    "104 S3 PhaseSeqWrong", "105 Reserved", "106 Reserved", "107 S3 Genset Start", "108 Reserved", "109 Reserved", "110 Reserved", "111 Reserved", "112 Reserved", "113 Reserved"}

    ''' <summary>
    ''' Output functions for the 833 family: 108 entries (0–107), with prefixes matching indices as
    ''' in Output_832. It differs from Output_832 at, for example, index 8 (local mode, reserved in
    ''' 832) and indices 90–92 (paired-breaker parallel alarms rather than QS12 items). Codes
    ''' 108–113 exist only in Output_832.
    ''' </summary>
    Public Output_833_C() As String = New String(107) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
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
    ''' Traditional Chinese for the 108 codes of Output_833_C, with the same index meanings.
    ''' </summary>
    Public Output_833_TW() As String = New String(107) {"00 未使用", "01 自定義組合1輸出", "02 自定義組合2輸出", "03 自定義組合3輸出", "04 自定義組合4輸出", _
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
    ''' The English NEL and input labels use zero-padded numbers and double spaces ("40 NEL 01
    ''' Trip", "54 Input 1  Status") where Output_832_E uses "40 NEL 1 Trip" and "54 Input 1
    ''' Status". The codes and meanings are the same.
    ''' </summary>
    Public Output_833_E() As String = New String(107) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", "03 Custom Combined 3", "04 Custom Combined 4", _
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
    ''' Output functions for the 833S family. They are the same length as Output_833 and follow its
    ''' layout, but fill three reserved slots: 7 interlock bypass, 82 sync failed and 83 waiting for
    ''' sync. Output_833_E(82) is "82 Reserved", while Output_833S_E(82) is "82 Sync Fail".
    ''' </summary>
    Public Output_833S_C() As String = New String(107) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
    "03 自定义组合3输出", "04 自定义组合4输出", "05 自定义组合5输出", "06 自定义组合6输出", "07 电气联锁解除", _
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
    "80 保留", "81 保留", "82 同步失败", "83 等待同步", "84 开关正在转换", "85 电池欠压", _
    "86 电池过压", "87 定时不开机输出", "88 定时开机输出", "89 保留", "90 QS1 QS2并联报警", "91 QS1 QS3并联报警", _
    "92 QS2 QS3并联报警", "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", _
    "98 S3电压无", "99 S3电压过高", "100 S3电压过低", "101 S3频率过高", "102 S3频率过低", "103 S3缺相", _
    "104 S3逆相序", "105 保留", "106 保留", "107 S3发电机组开机"}
    ''' <summary>
    ''' Traditional Chinese for the 833S codes, aligned index for index with Output_833S_C.
    ''' </summary>
    Public Output_833S_TW() As String = New String(107) {"00 未使用", "01 自定義組合1輸出", "02 自定義組合2輸出", _
    "03 自定義組合3輸出", "04 自定義組合4輸出", "05 自定義組合5輸出", "06 自定義組合6輸出", "07 電氣聯鎖解除", _
    "08 就地模式", "09 保留", "10 保留", "11 公共報警輸出", "12 公共故障報警", "13 公共警告報警", _
     "14 轉換失敗", "15 音響報警", "16 保留", "17 發電機組開機延時", "18 發電機組停機延時", "19 電梯控制輸出", _
     "20 保留", "21 S3電壓正常", "22 S3電壓異常", "23 S1電壓正常", "24 S1電壓異常", "25 S2電壓正常", _
     "26 S2電壓異常", "27 S1過流輸出", "28 S2過流輸出", "29 S3過流輸出", "30 自動模式", "31 手動模式", _
     "32 發電機組開機", "33 保留", "34 QS1開關合閘控制", "35 QS1開關切離控制", "36 QS2開關合閘控制", "37 QS2開關切離控制", _
     "38 QS3開關合閘控制", "39 QS3開關切離控制", "40 NEL1 跳閘控制", "41 NEL2 跳閘控制", "42 NEL3 跳閘控制", "43 保留", _
     "44 QS3合閘狀態", "45 QS1合閘狀態", "46 QS2合閘狀態", "47 S1發電機組開機", "48 S2發電機組開機", "49 S1S2S3ATS電源L1", _
     "50 保留", "51 保留", "52 S1S2S3ATS電源N", "53 遠端控制", "54 可編程輸入口1狀態", "55 可編程輸入口2狀態", _
     "56 可編程輸入口3狀態", "57 可編程輸入口4狀態", "58 可編程輸入口5狀態", "59 可編程輸入口6狀態", "60 可編程輸入口7狀態", "61 可編程輸入口8狀態", _
     "62 保留", "63 保留", "64 S1電壓無", "65 S1電壓過高", "66 S1電壓過低", "67 S1頻率過高", _
     "68 S1頻率過低", "69 S1缺相", "70 S1逆相序", "71 保留", "72 保留", "73 S2電壓無", _
     "74 S2電壓過高", "75 S2電壓過低", "76 S2頻率過高", "77 S2頻率過低", "78 S2缺相", "79 S2逆相序", _
     "80 保留", "81 保留", "82 同步失敗", "83 等待同步", "84 開關正在轉換", "85 電池欠壓", _
     "86 電池過壓", "87 定時不開機輸出", "88 定時開機輸出", "89 保留", "90 QS1 QS2幷聯報警", "91 QS1 QS3幷聯報警", _
     "92 QS2 QS3幷聯報警", "93 保留", "94 保留", "95 保留", "96 保留", "97 保留", _
     "98 S3電壓無", "99 S3電壓過高", "100 S3電壓過低", "101 S3頻率過高", "102 S3頻率過低", "103 S3缺相", _
     "104 S3逆相序", "105 保留", "106 保留", "107 S3發電機組開機"}
    ''' <summary>
    ''' English for the 833S codes; the 82 and 83 labels name the synchronisation states.
    ''' </summary>
    Public Output_833S_E() As String = New String(107) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", _
    "03 Custom Combined 3", "04 Custom Combined 4", "05 Custom Combined 5", "06 Custom Combined 6", "07 InterLock Bypass", _
    "08 Local Mode", "09 Reserved", "10 Reserved", "11 Common Alarm", "12 Common FaultAlarm", "13 Common Warn Alarm", _
    "14 Transition Fault", "15 Audible Alarm", "16 Reserved", "17 Genset StartDelay", "18 Genset Stop Delay", "19 Elevator Control", _
    "20 Reserved", "21 S3 Available", "22 S3 unavailable", "23 S1 Available", "24 S1 unavailable", "25 S2 Available", _
    "26 S2 unavailable", "27 S1 Over Current", "28 S2 Over Current", "29 S3 Over Current", "30 Auto Mode", "31 Manual Mode", _
    "32 GensetStartOutput", "33 Reserved", "34 QS1 Close Control", "35 QS1 Open Control", "36 QS2 Close Control", _
    "37 QS2 Open Control", "38 QS3 Close Control", "39 QS3 Open Control", "40 NEL 01  Trip", "41 NEL 02  Trip", "42 NEL 03  Trip", _
    "43 Reserved", "44 QS3 Closed Input", "45 QS1 Closed Input", "46 QS2 Closed Input", "47 S1 Genset Start", _
    "48 S2 Genset Start", "49 S1S2S3ATS PowerL1", "50 Reserved", "51 Reserved", "52 S1S2S3ATS Power N", "53 Remote Control", _
    "54 Input 1  Status", "55 Input 2  Status", "56 Input 3  Status", "57 Input 4  Status", "58 Input 5  Status", _
    "59 Input 6  Status", "60 Input 7  Status", "61 Input 8  Status", "62 Reserved", "63 Reserved", "64 S1 Blackout", _
    "65 S1 Over Volt", "66 S1 Under Volt", "67 S1 Over Freq", "68 S1 Under Freq", "69 S1 Loss Of Phase", "70 S1 PhaseSeqWrong", _
    "71 Reserved", "72 Reserved", "73 S2 Blackout", "74 S2 Over Volt", "75 S2 Under Volt", "76 S2 Over Freq", "77 S2 Under Freq", _
    "78 S2 Loss Of Phase", "79 S2 PhaseSeqWrong", "80 Reserved", "81 Reserved", "82 Sync Fail", "83 Sync Waiting", _
    "84 Switching", "85 Battery UnderVolt", "86 Battery OverVolt", "87 Gen Inhibit Work", "88 SchedulerGenStart", _
    "89 Reserved", "90 QS1 QS2 Parallel", "91 QS1 QS3 Parallel", "92 QS2 QS3 Parallel", "93 Reserved", "94 Reserved", _
    "95 Reserved", "96 Reserved", "97 Reserved", "98 S3 Blackout", "99 S3 Over Volt", "100 S3 Under Volt", "101 S3 Over Freq", _
    "102 S3 Under Freq", "103 S3 Loss Of Phase", "104 S3 PhaseSeqWrong", "105 Reserved", "106 Reserved", "107 S3 Genset Start"}


    ''' <summary>
    ''' Output functions for the two-source-plus-tie (QTIE) family: 96 entries (0–95), with each
    ''' prefix equal to its index. Many codes keep the same meaning as the three-source lists (for
    ''' example 11–15, 23–26, 30–31, 34–37 and 64–79), but others do not: code 29 is "Local Mode"
    ''' here but "S3 Over Current" in Output_832. Codes 88–95 cover parallel alarms, trip faults and
    ''' QTIE control.
    ''' </summary>
    Public Output_821_C() As String = New String(95) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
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
    "92 保留", "93 QTIE开关脱扣故障", "94 QTIE开关合闸控制", "95 QTIE开关分闸控制"}
    ''' <summary>
    ''' Same codes as Output_821_C but with different traditional wording, such as 投入/切離 for
    ''' close/open and 所有警報輸出 for the common alarm. Index 0 reads 不使用 instead of 未使用. The index
    ''' meanings are unchanged.
    ''' </summary>
    Public Output_821_TW() As String = New String(95) {"00 不使用", "01 自定義組合1輸出", "02 自定義組合2輸出", _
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
     "92 保留", "93 QTIE開關脫扣故障", "94 QTIE投入", "95 QTIE切離"}
    ''' <summary>
    ''' English for the 96 codes of the 821 family.
    ''' </summary>
    Public Output_821_E() As String = New String(95) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", _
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
      "92 Reserved", "93 QTIE Trip Fault", "94 QTIE CloseControl", "95 QTIE OpenControl"}

    ''' <summary>
    ''' The synchronising variant of Output_821. It matches Output_821 except that 16 is interlock
    ''' bypass and 82/83 are sync failed and waiting for sync. Interlock bypass is code 16 here but
    ''' code 7 in Output_833S, so the same label sits at different codes in the two families.
    ''' </summary>
    Public Output_821Sync_C() As String = New String(95) {"00 未使用", "01 自定义组合1输出", "02 自定义组合2输出", _
    "03 自定义组合3输出", "04 自定义组合4输出", "05 自定义组合5输出", "06 自定义组合6输出", "07 保留", _
    "08 保留", "09 S1S2电源均异常输出", "10 保留", "11 公共报警输出", "12 公共故障报警", "13 公共警告报警", _
    "14 转换失败", "15 音响报警", "16 电气联锁解除", "17 保留", "18 保留", "19 电梯控制输出", _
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
    "80 保留", "81 保留", "82 同步失败", "83 等待同步", "84 开关正在转换", "85 保留", _
    "86 保留", "87 保留", "88 开关并联报警", "89 开关脱扣故障报警", "90 QS1开关脱扣故障", "91 QS2开关脱扣故障", _
    "92 保留", "93 QTIE开关脱扣故障", "94 QTIE开关合闸控制", "95 QTIE开关分闸控制"}
    ''' <summary>
    ''' Traditional Chinese for the 821Sync codes, aligned with Output_821Sync_C index for index.
    ''' </summary>
    Public Output_821Sync_TW() As String = New String(95) {"00 不使用", "01 自定義組合1輸出", "02 自定義組合2輸出", "03 自定義組合3輸出", _
    "04 自定義組合4輸出", "05 自定義組合5輸出", "06 自定義組合6輸出", "07 保留", "08 保留", "09 S1S2電源均異常輸出", "10 保留", "11 所有警報輸出", "12 故障警報輸出", "13 警告警報輸出", _
    "14 切換失敗", "15 音響報警", "16 電氣聯鎖解除", "17 保留", "18 保留", "19 電梯控制輸出", "20 S1S2負荷卸載輸出", "21 S1負荷卸載輸出", _
"22 S2負荷卸載輸出", "23 S1電壓正常", "24 S1電壓異常", "25 S2電壓正常", "26 S2電壓異常", "27 保留", "28 保留", "29 就地模式", _
"30 自動模式時輸出", "31 手動模式時輸出", "32 保留", "33 保留", "34 QS1投入", "35 QS1切離", "36 QS2投入", "37 QS2切離", _
"38 保留", "39 保留", "40 保留", "41 保留", "42 保留", "43 QTIE投入狀態", "44 保留", "45 QS1投入狀態", _
 "46 QS2投入狀態", "47 保留", "48 保留", "49 保留", "50 保留", "51 保留", "52 保留", "53 遠端控制", _
 "54 Aux輸入1狀態", "55 Aux輸入2狀態", _
     "56 Aux輸入3狀態", "57 Aux輸入4狀態", "58 Aux輸入5狀態", "59 Aux輸入6狀態", "60 Aux輸入7狀態", "61 Aux輸入8狀態", _
   "62 保留", "63 保留", _
     "64 S1無電壓", "65 S1電壓過高", "66 S1電壓過低", "67 S1頻率過高", _
     "68 S1頻率過低", "69 S1欠相", "70 S1逆相序", "71 保留", "72 保留", "73 S2無電壓", _
    "74 S2電壓過高", "75 S2電壓過低", "76 S2頻率過高", "77 S2頻率過低", "78 S2欠相", "79 S2逆相序", _
     "80 保留", "81 保留", "82 同步失败", "83 等待同步", "84 開關正在切換", "85 保留", _
     "86 保留", "87 保留", "88 開關并聯報警", "89 開關脫扣故障報警", "90 QS1開關脫扣故障", "91 QS2開關脫扣故障", _
     "92 保留", "93 QTIE開關脫扣故障", "94 QTIE投入", "95 QTIE切離"}
    ''' <summary>
    ''' English for the 821Sync codes.
    ''' </summary>
    Public Output_821Sync_E() As String = New String(95) {"00 Not Used", "01 Custom Combined 1", "02 Custom Combined 2", _
      "03 Custom Combined 3", "04 Custom Combined 4", "05 Custom Combined 5", "06 Custom Combined 6", "07 Reserved", _
      "08 Reserved", "09 S1 & S2 Abnormal", "10 Reserved", "11 Common Alarm", "12 Common Fault Alarm", "13 Common Warn Alarm", _
      "14 Transition Fault", "15 Audible Alarm", "16 InterLock Bypass", "17 Reserved", "18 Reserved", "19 Elevator Control", _
      "20 S1S2 Unload Output", "21 S1 Unload Output", "22 S2 Unload Output", "23 S1 Available", "24 S1 unavailable", "25 S2 Available", _
      "26 S2 unavailable", "27 Reserved", "28 Reserved", "29 Local Mode", "30 Auto Mode", "31 Manual Mode", _
      "32 Reserved", "33 Reserved", "34 QS1 Close Control", "35 QS1 Open Control", "36 QS2 Close Control", "37 QS2 Open Control", _
      "38 Reserved", "39 Reserved", "40 Reserved", "41 Reserved", "42 Reserved", "43 QTIE Closed Input", "44 Reserved", "45 QS1 Closed Input", _
      "46 QS2 Closed Input", "47 Reserved", "48 Reserved", "49 Reserved", "50 Reserved", "51 Reserved", "52 Reserved", "53 Remote Control", _
      "54 Input 1 Status", "55 Input 2 Status", "56 Input 3 Status", "57 Input 4 Status", "58 Input 5 Status", "59 Input 6 Status", "60 Input 7 Status", "61 Input 8 Status", _
      "62 Reserved", "63 Reserved", "64 S1 Blackout", "65 S1 Over Volt", "66 S1 Under Volt", "67 S1 Over Freq ", "68 S1 Under Freq", "69 S1 Loss Of Phase", "70 S1 Phase SeqWrong", "71 Reserved", _
      "72 Reserved", "73 S2 Blackout", "74 S2 Over Volt", "75 S2 Under Volt", "76 S2 Over Freq ", "77 S2 Under Freq", "78 S2 Loss Of Phase", "79 S2 Phase SeqWrong", "80 Reserved", "81 Reserved", _
      "82 Sync Fail", "83 Sync Waiting", "84 Switching", "85 Reserved", "86 Reserved", "87 Reserved", "88 Switch Parallel", "89 BreakerTrip Fault", "90 QS1 Trip Fault", "91 QS2 Trip Fault", _
      "92 Reserved", "93 QTIE Trip Fault", "94 QTIE CloseControl", "95 QTIE OpenControl"}
    ''' <summary>
    ''' Programmable input functions for the 832 family: 48 entries (0–47), each prefixed by its
    ''' index. Reserved entries (13, 14, 24, 32 and others) keep later codes at their own positions.
    ''' </summary>
    Public Input_832_C() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
  "03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
  "08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
  "13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
  "18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
  "24 保留", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
  "29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 保留", "33 自投自复输入", "34 S3主用输入", _
  "35 保留", "36 保留", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 保留", _
  "41 保留", "42 保留", "43 模拟按键OIO", "44 QS12准备就绪PF", "45 遥控禁止输入", "46 保留", "47 保留"}
    ''' <summary>
    ''' Traditional Chinese for the 48 input codes of the 832 family.
    ''' </summary>
    Public Input_832_TW() As String = New String(47) {"00 未使用", "01 強制分斷", "02 遠端開機帶載", _
 "03 遠端開機不帶載", "04 試燈輸入", "05 S1機組故障輸入", "06 S2機組故障輸入", "07 開機禁止輸入", _
  "08 開關脫扣輸入", "09 S1禁止帶載", "10 S2禁止帶載", "11 QS1準備就緒PF", "12 QS2準備就緒PF", _
  "13 保留", "14 保留", "15 報警復位", "16 報警靜音", "17 手動NEL跳閘輸入", _
  "18 手動NEL重連輸入", "19 S1主用輸入", "20 S2主用輸入", "21 強制手動模式", "22 強制自動模式", "23 面板鎖定", _
  "24 保留", "25 禁止定時開停機", "26 模擬S1電源正常", "27 模擬S2電源正常", "28 模擬S3電源正常", _
  "29 QS3準備就緒PF", "30 S3禁止帶載", "31 S3機組故障輸入", "32 保留", "33 自投自復輸入", "34 S3主用輸入", _
  "35 保留", "36 保留", "37 模擬按鍵OOO", "38 模擬按鍵OOI", "39 模擬按鍵IOO", "40 保留", _
  "41 保留", "42 保留", "43 模擬按鍵OIO", "44 QS12準備就緒PF", "45 遙控禁止輸入", "46 保留", "47 保留"}
    ''' <summary>
    ''' English for the same input codes. Index 33 is "AutoTrans./Res.", the same wording as
    ''' ATSZTZF_832_E entry 1.
    ''' </summary>
    Public Input_832_E() As String = New String(47) {"00 Not Used", "01 Forced Open", "02 Remote StartOnLoad", _
  "03 RemoteStartOffLoad", "04 Lamp Test", "05 Gen1 Fault Input", "06 Gen2 Fault Input", "07 Start InhibitInput", _
  "08 Breaker Trip Input", "09 S1 Close Inhibit", "10 S2 Close Inhibit", "11 QS1 Breaker PF IN", "12 QS2 Breaker PF IN", _
  "13 Reserved", "14 Reserved", "15 Alarm Reset", "16 Alarm Mute", "17 NEL Trip Key", _
  "18 NEL Return Key", "19 S1 Master Input", "20 S2 Master Input", "21 Forced Manual Mode", "22 Forced Auto Mode", "23 Panel Lock", _
  "24 Reserved", "25 Scheduler Inhibit", "26 Simulate S1 OK", "27 Simulate S2 OK", "28 Simulate S3 OK", _
  "29 QS3 Breaker PF IN", "30 S3 Close Inhibit", "31 Gen3 Fault Input", "32 Reserved", "33 AutoTrans./Res.", "34 S3 Master Input", _
  "35 Reserved", "36 Reserved", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", "40 Reserved", _
  "41 Reserved", "42 Reserved", "43 Simulate KEY OIO", "44 QS12Breaker PF IN", "45 RemoteCtrlInhibit", "46 Reserved", "47 Reserved"}

    ''' <summary>
    ''' Input functions for the 833 family, also 48 entries. They differ from Input_832 at, for
    ''' example, 32 (local mode), 40–42 (trip inputs for breakers 1–3) and 44 (reserved instead of
    ''' the QS12 ready input).
    ''' </summary>
    Public Input_833_C() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
 "03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
 "08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
 "13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
 "18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
 "24 保留", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
 "29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
 "35 保留", "36 保留", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 开关1脱扣输入", _
 "41 开关2脱扣输入", "42 开关3脱扣输入", "43 模拟按键OIO", "44 保留", "45 遥控禁止输入", "46 保留", "47 保留"}
    ''' <summary>
    ''' Aligned index for index with Input_833_C.
    ''' </summary>
    Public Input_833_TW() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
 "03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
 "08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
 "13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
 "18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
 "24 保留", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
 "29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
 "35 保留", "36 保留", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 開關1脫扣輸入", _
 "41 開關2脫扣輸入", "42 開關3脫扣輸入", "43 模拟按键OIO", "44 保留", "45 遙控禁止輸入", "46 保留", "47 保留"}
    ''' <summary>
    ''' English for the 833 input codes.
    ''' </summary>
    Public Input_833_E() As String = New String(47) {"00 Not Used", "01 Forced Open", "02 Remote StartOnLoad", _
  "03 RemoteStartOffLoad", "04 Lamp Test", "05 Gen1 Fault Input", "06 Gen2 Fault Input", "07 Start InhibitInput", _
  "08 Breaker Trip Input", "09 S1 Close Inhibit", "10 S2 Close Inhibit", "11 QS1 Breaker PF IN", "12 QS2 Breaker PF IN", _
  "13 Reserved", "14 Reserved", "15 Alarm Reset", "16 Alarm Mute", "17 NEL Trip Key", _
  "18 NEL Return Key", "19 S1 Master Input", "20 S2 Master Input", "21 Forced Manual Mode", "22 Forced Auto Mode", "23 Panel Lock", _
  "24 Reserved", "25 Scheduler Inhibit", "26 Simulate S1 OK", "27 Simulate S2 OK", "28 Simulate S3 OK", _
  "29 QS3 Breaker PF IN", "30 S3 Close Inhibit", "31 Gen3 Fault Input", "32 Local Mode", "33 AutoTrans./Res.", "34 S3 Master Input", _
  "35 Reserved", "36 Reserved", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", "40 Breaker 1 Trip In", _
  "41 Breaker 2 Trip In", "42 Breaker 3 Trip In", "43 Simulate KEY OIO", "44 Reserved", "45 RemoteCtrlInhibit", "46 Reserved", "47 Reserved"}

    ''' <summary>
    ''' Input functions for the 833S family. They follow Input_833, add 24 (sync inhibit), and place
    ''' the four parallel-mode selectors at 35, 36, 46 and 47. These come in the same order as
    ''' JDMS_833S indices 0–3, so mode k's label appears at code 35, 36, 46 or 47 respectively.
    ''' </summary>
    Public Input_833S_C() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
"03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
"08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
"13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
"18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
"24 禁止同步切换", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
"29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
"35 非并联", "36 手动并联", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 开关1脱扣输入", _
"41 开关2脱扣输入", "42 开关3脱扣输入", "43 模拟按键OIO", "44 保留", "45 遥控禁止输入", "46 自动并联", "47 手动自动并联"}
    ''' <summary>
    ''' Aligned index for index with Input_833S_C. Entries 35, 36, 46 and 47 use the same characters
    ''' as JDMS_833S_TW.
    ''' </summary>
    Public Input_833S_TW() As String = New String(47) {"00 未使用", "01 强制分断", "02 远端开机带载", _
"03 远端开机不带载", "04 试灯输入", "05 S1机组故障输入", "06 S2机组故障输入", "07 开机禁止输入", _
"08 开关脱扣输入", "09 S1禁止带载", "10 S2禁止带载", "11 QS1准备就绪PF", "12 QS2准备就绪PF", _
"13 保留", "14 保留", "15 报警复位", "16 报警静音", "17 手动NEL跳闸输入", _
"18 手动NEL重连输入", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", "22 强制自动模式", "23 面板锁定", _
"24 禁止同步切換", "25 禁止定时开停机", "26 模拟S1电源正常", "27 模拟S2电源正常", "28 模拟S3电源正常", _
"29 QS3准备就绪PF", "30 S3禁止带载", "31 S3机组故障输入", "32 就地模式", "33 自投自复输入", "34 S3主用输入", _
"35 非並聯", "36 手動並聯", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", "40 開關1脫扣輸入", _
"41 開關2脫扣輸入", "42 開關3脫扣輸入", "43 模拟按键OIO", "44 保留", "45 遙控禁止輸入", "46 自動幷聯", "47 手動自動幷聯"}
    ''' <summary>
    ''' English for the 833S input codes. The parallel-mode labels match JDMS_833S_E word for word.
    ''' </summary>
    Public Input_833S_E() As String = New String(47) {"00 Not Used", "01 Forced Open", "02 Remote StartOnLoad", _
  "03 RemoteStartOffLoad", "04 Lamp Test", "05 Gen1 Fault Input", "06 Gen2 Fault Input", "07 Start InhibitInput", _
  "08 Breaker Trip Input", "09 S1 Close Inhibit", "10 S2 Close Inhibit", "11 QS1 Breaker PF IN", "12 QS2 Breaker PF IN", _
  "13 Reserved", "14 Reserved", "15 Alarm Reset", "16 Alarm Mute", "17 NEL Trip Key", _
  "18 NEL Return Key", "19 S1 Master Input", "20 S2 Master Input", "21 Forced Manual Mode", "22 Forced Auto Mode", "23 Panel Lock", _
  "24 Sync Inhibit", "25 Scheduler Inhibit", "26 Simulate S1 OK", "27 Simulate S2 OK", "28 Simulate S3 OK", "29 QS3 Breaker PF IN", "30 S3 Close Inhibit", "31 Gen3 Fault Input", _
  "32 Local Mode", "33 AutoTrans./Res.", "34 S3 Master Input", "35 Non-Parallel", "36 Manu Parallel", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", "40 Breaker 1 Trip In", _
  "41 Breaker 2 Trip In", "42 Breaker 3 Trip In", "43 Simulate KEY OIO", "44 Reserved", "45 RemoteCtrlInhibit", "46 Auto Parallel", "47 Manu/Auto Parallel"}
    ''' <summary>
    ''' Input functions for the 821 family: 51 entries, upper bound 50. The layout differs from the
    ''' three-source lists: code 25 is local mode here but "Scheduler Inhibit" in Input_832, and
    ''' 28–31 and 46–50 cover protection trips and QTIE inhibits.
    ''' </summary>
    Public Input_821_C() As String = New String(50) {"00 未使用", "01 强制分断", "02 保留", "03 保留", _
  "04 试灯输入", "05 保留", "06 保留", "07 保留", "08 开关脱扣故障输入", "09 QS1禁止合闸", _
  "10 QS2禁止合闸", "11 QS1准备就绪PF", "12 QS2准备就绪PF", "13 保留", "14 保留", "15 报警复位", _
  "16 报警静音", "17 保留", "18 保留", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", _
  "22 强制自动模式", "23 面板锁定", "24 保留", "25 就地模式", "26 模拟S1电源正常", "27 模拟S2电源正常", _
  "28 QS1接地&过流故障", "29 QS2接地&过流故障", "30 S1弧光保护跳闸", "31 S2弧光保护跳闸", "32 过载报警输入", "33 自投自复输入", _
  "34 手自动输入", "35 QTIE禁止合闸", "36 QTIE准备就绪PF", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", _
  "40 模拟按键OII", "41 模拟按键IIO", "42 模拟按键IOI", "43 保留", "44 模拟手动/自动按键", "45 遥控禁止输入", _
  "46 QS1开关脱扣故障", "47 QS2开关脱扣故障", "48 QTIE开关脱扣故障", "49 S1供电QTIE禁合闸", "50 S2供电QTIE禁合闸"}

    ''' <summary>
    ''' Same codes as Input_821_C with different traditional wording (for example, 04 is a panel
    ''' lamp test). The index meanings are unchanged.
    ''' </summary>
    Public Input_821_TW() As String = New String(50) {"00 不使用", "01 強制分斷", "02 保留", "03 保留", _
 "04 面板燈號測試", "05 保留", "06 保留", "07 保留", "08 開關跳脫故障警報", "09 QS1禁止投入", _
 "10 QS2禁止投入", "11 QS1準備就緒PF", "12 QS2準備就緒PF", "13 保留", "14 保留", "15 警報復歸", _
 "16 警報靜音", "17 保留", "18 保留", "19 S1主用 ", "20 S2主用 ", "21 強制手動模式", _
 "22 強制自動模式", "23 面板鎖定", "24 保留", "25 就地模式", "26 模擬S1電源正常", "27 模擬S2電源正常", _
 "28 QS1接地&過流故障", "29 QS2接地&過流故障", "30 S1弧光保護跳閘", "31 S2弧光保護跳閘", "32 過載報警輸入", "33 自投自複輸入", _
 "34 手自動輸入", "35 QTIE禁止投入", "36 QTIE準備就緒PF", "37 模擬按鍵OOO", "38 模擬按鍵OOI", "39 模擬按鍵IOO", _
 "40 模擬按鍵OII", "41 模擬按鍵IIO", "42 模擬按鍵IOI", "43 保留", "44 模擬手動/自動按鍵", "45 遙控禁止輸入", _
 "46 QS1開關脫扣故障", "47 QS2開關脫扣故障", "48 QTIE開關脫扣故障", "49 S1供電QTIE禁合閘", "50 S2供電QTIE禁合閘"}
    ''' <summary>
    ''' English for the 51 input codes of the 821 family.
    ''' </summary>
    Public Input_821_E() As String = New String(50) {"00 Not Used", "01 Forced Open", "02 Reserved", "03 Reserved", _
 "04 Lamp Test", "05 Reserved", "06 Reserved", "07 Reserved", "08 Breaker Trip Input", "09 QS1 Close Inhibit", _
 "10 QS2 Close Inhibit", "11 QS1 PF Input", "12 QS2 PF Input", "13 Reserved", "14 Reserved", "15 Alarm Reset", _
 "16 Alarm Mute", "17 Reserved", "18 Reserved", "19 S1 Master Input", "20 S2 Master Input", "21 Forced ManualMode", _
 "22 Forced Auto Mode", "23 Panel Lock", "24 Reserved", "25 Local Mode", "26 Simulate S1 OK", "27 Simulate S2 OK", _
      "28 QS1 EF&OC Fault", "29 QS2 EF&OC Fault", "30 S1 Arc Protect Trip", "31 S2 Arc Protect Trip", "32 Over Load In", "33 AutoTrans./Res.", _
      "34 Manual/Auto Input", "35 QTIE Close Inhibit", "36 QTIE PF Input", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", _
      "40 Simulate KEY OII", "41 Simulate KEY IIO", "42 Simulate KEY IOI", "43 Reserved", "44 MANUAL/AUTO KEY ", "45 RemoteCtrlInhibit", _
      "46 QS1 Trip Fault", "47 QS2 Trip Fault", "48 QTIE Trip Fault", "49 S1SupplyQTIE Open", "50 S2SupplyQTIE Open"}

    ''' <summary>
    ''' The synchronising variant of Input_821. Code 24 becomes sync transfer inhibit, and codes 3,
    ''' 5, 6 and 7 become the parallel modes in JDMS_821S order. JDMS_821S index 0–3 therefore
    ''' matches codes 3, 5, 6 and 7; for example, auto parallel is mode 2 and code 6.
    ''' </summary>
    Public Input_821Sync_C() As String = New String(50) {"00 未使用", "01 强制分断", "02 保留", "03 非并联", "04 试灯输入", "05 手动自动并联", "06 自动并联", _
"07 手动并联", "08 开关脱扣故障输入", "09 QS1禁止合闸", "10 QS2禁止合闸", _
"11 QS1准备就绪PF", "12 QS2准备就绪PF", "13 保留", "14 保留", "15 报警复位", _
"16 报警静音", "17 保留", "18 保留", "19 S1主用输入", "20 S2主用输入", "21 强制手动模式", _
"22 强制自动模式", "23 面板锁定", "24 同步转换禁止", "25 就地模式", "26 模拟S1电源正常", "27 模拟S2电源正常", _
"28 QS1接地&过流故障", "29 QS2接地&过流故障", "30 S1弧光保护跳闸", "31 S2弧光保护跳闸", "32 过载报警输入", "33 自投自复输入", _
"34 手自动输入", "35 QTIE禁止合闸", "36 QTIE准备就绪PF", "37 模拟按键OOO", "38 模拟按键OOI", "39 模拟按键IOO", _
"40 模拟按键OII", "41 模拟按键IIO", "42 模拟按键IOI", "43 保留", "44 模拟手动/自动按键", "45 遥控禁止输入", _
"46 QS1开关脱扣故障", "47 QS2开关脱扣故障", "48 QTIE开关脱扣故障", "49 S1供电QTIE禁合闸", "50 S2供电QTIE禁合闸"}
    ''' <summary>
    ''' Aligned index for index with Input_821Sync_C.
    ''' </summary>
    Public Input_821Sync_TW() As String = New String(50) {"00 不使用", "01 強制分斷", "02 保留", "03 非並聯", "04 面板燈號測試", "05 手動自動並聯", "06 自動並聯", _
"07 手動並聯", "08 開關跳脫故障警報", "09 QS1禁止投入", "10 QS2禁止投入", _
"11 QS1準備就緒PF", "12 QS2準備就緒PF", "13 保留", "14 保留", "15 警報復歸", _
"16 警報靜音", "17 保留", "18 保留", "19 S1主用 ", "20 S2主用 ", "21 強制手動模式", _
"22 強制自動模式", "23 面板鎖定", "24 同步轉換禁止", "25 就地模式", "26 模擬S1電源正常", "27 模擬S2電源正常", _
"28 QS1接地&過流故障", "29 QS2接地&過流故障", "30 S1弧光保護跳閘", "31 S2弧光保護跳閘", "32 過載報警輸入", "33 自投自複輸入", _
 "34 手自動輸入", "35 QTIE禁止投入", "36 QTIE準備就緒PF", "37 模擬按鍵OOO", "38 模擬按鍵OOI", "39 模擬按鍵IOO", _
 "40 模擬按鍵OII", "41 模擬按鍵IIO", "42 模擬按鍵IOI", "43 保留", "44 模擬手動/自動按鍵", "45 遙控禁止輸入", _
 "46 QS1開關脫扣故障", "47 QS2開關脫扣故障", "48 QTIE開關脫扣故障", "49 S1供電QTIE禁合閘", "50 S2供電QTIE禁合閘"}
    ''' <summary>
    ''' Code 33 reads "AutoTrans/Restore" here but "AutoTrans./Res." in Input_821_E; the wording
    ''' differs, not the code.
    ''' </summary>
    Public Input_821Sync_E() As String = New String(50) {"00 Not Used", "01 Forced Open", "02 Reserved", "03 Non-Parallel", "04 Lamp Test", "05 Manu/Auto Parallel", "06 Auto Parallel", _
"07 Manu Parallel", "08 Breaker Trip Input", "09 QS1 Close Inhibit", "10 QS2 Close Inhibit", _
"11 QS1 PF Input", "12 QS2 PF Input", "13 Reserved", "14 Reserved", "15 Alarm Reset", _
"16 Alarm Mute", "17 Reserved", "18 Reserved", "19 S1 Master Input", "20 S2 Master Input", "21 Forced ManualMode", _
 "22 Forced Auto Mode", "23 Panel Lock", "24 Sync Inhibit", "25 Local Mode", "26 Simulate S1 OK", "27 Simulate S2 OK", _
      "28 QS1 EF&OC Fault", "29 QS2 EF&OC Fault", "30 S1 Arc Protect Trip", "31 S2 Arc Protect Trip", "32 Over Load In", "33 AutoTrans/Restore", _
      "34 Manual/Auto Input", "35 QTIE Close Inhibit", "36 QTIE PF Input", "37 Simulate KEY OOO", "38 Simulate KEY OOI", "39 Simulate KEY IOO", _
      "40 Simulate KEY OII", "41 Simulate KEY IIO", "42 Simulate KEY IOI", "43 Reserved", "44 MANUAL/AUTO KEY ", "45 RemoteCtrlInhibit", _
      "46 QS1 Trip Fault", "47 QS2 Trip Fault", "48 QTIE Trip Fault", "49 S1SupplyQTIE Open", "50 S2SupplyQTIE Open"}

    ''' <summary>
    ''' Baud rates as integers, parallel to Bit_C: BaudRate(3) is 19200 and Bit_C(3) is "19200bps".
    ''' Adding a rate means extending both arrays at the same position.
    ''' </summary>
    Public BaudRate() As Integer = New Integer(3) {2400, 4800, 9600, 19200}
    ''' <summary>
    ''' Status texts for source S1: 0 normal delay, 1 abnormal delay, 2 normal, and 3–9 faults. The
    ''' faults follow the same order as output codes 64–70 in Output_832, so status index i matches
    ''' output code 61 + i. For example, index 4 (over voltage) matches code 65.
    ''' </summary>
    Public Status_S1_C() As String = New String(9) {"S1正常鉴别", "S1异常鉴别", "S1电压正常", "S1电压无", "S1电压过高", "S1电压过低", "S1频率过高", "S1频率过低", "S1缺相", "S1逆相序"}
    Public Status_S1_TW() As String = New String(9) {"S1正常鑒別", "S1异常鑒別", "S1電壓正常", "S1電壓無", "S1電壓過高", "S1電壓過低", "S1頻率過高", "S1頻率過低", "S1缺相", "S1逆相序"}
    Public Status_S1_E() As String = New String(9) {"S1 Normal Delay", "S1 Abnormal Delay", "S1 Normal", "S1 Inactive", "S1 Over Volt", "S1 Under Volt", "S1 Over Freq", "S1 Under Freq", "S1 Loss Of Phase", "S1 Phase Sequence Wrong"}


    ''' <summary>
    ''' Same layout for S2. Fault indices 3–9 line up with output codes 73–79, which is 70 + i.
    ''' </summary>
    Public Status_S2_C() As String = New String(9) {"S2正常鉴别", "S2异常鉴别", "S2电压正常", "S2电压无", "S2电压过高", "S2电压过低", "S2频率过高", "S2频率过低", "S2缺相", "S2逆相序"}
    Public Status_S2_TW() As String = New String(9) {"S2正常鑒別", "S2异常鑒別", "S2電壓正常", "S2電壓無", "S2電壓過高", "S2電壓過低", "S2頻率過高", "S2頻率過低", "S2缺相", "S2逆相序"}
    Public Status_S2_E() As String = New String(9) {"S2 Normal Delay", "S2 Abnormal Delay", "S2 Normal", "S2 Inactive", "S2 Over Volt", "S2 Under Volt", "S2 Over Freq", "S2 Under Freq", "S2 Loss Of Phase", "S2 Phase Sequence Wrong"}

    ''' <summary>
    ''' Same layout for S3. Fault indices 3–9 line up with output codes 98–104 in Output_832 and
    ''' Output_833, which is 95 + i.
    ''' </summary>
    Public Status_S3_C() As String = New String(9) {"S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序"}
    Public Status_S3_TW() As String = New String(9) {"S3正常鑒別", "S3异常鑒別", "S3電壓正常", "S3電壓無", "S3電壓過高", "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3缺相", "S3逆相序"}
    Public Status_S3_E() As String = New String(9) {"S3 Normal Delay", "S3 Abnormal Delay", "S3 Normal", "S3 Inactive", "S3 Over Volt", "S3 Under Volt", "S3 Over Freq", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Sequence Wrong"}

    ''' <summary>
    ''' Generator status texts for the 833 family: 12 entries, with the S3 cycle and S3 running
    ''' states appended at 10 and 11. Index 6 is the S1 generator running here but the S3 cycle
    ''' start in Status_Gen_832, so a code must be read with the matching model's array.
    ''' </summary>
    Public Status_Gen_833_C() As String = New String(11) {"开机延时", "停机延时", "定时不开机 ", "定时巡检开机", "S1循环开机 ", "S2循环开机 ", "S1发电机组开机", "S2发电机组开机", "发电机组开机", "发电机组待机", "S3循环开机 ", "S3发电机组开机"}
    Public Status_Gen_833_TW() As String = New String(11) {"起動延時", "停機延時", "定時不起動", "定時巡檢起動", "S1循環起動", "S2循環起動", "S1發電機起動", "S2發電機起動", "發電機起動", "發電機待機", "S3循環起動", "S3發電機起動"}
    Public Status_Gen_833_E() As String = New String(11) {"Genset StartDelay", "GensetReturnDelay ", "ScheduleNotWork", "Schedule Work", "Gen1 Cycle Run", "Gen2 Cycle Run", "S1 Genset Working", "S2 Genset Working", "Genset Working", "Genset Standby", "Gen3 Cycle Run", "S3 Genset Working"}

    ''' <summary>
    ''' The same twelve states for the 832 family, grouped by kind: cycle starts for S1–S3 at 4–6
    ''' and running states at 7–9. Only indices 0–5 match Status_Gen_833 in meaning.
    ''' </summary>
    Public Status_Gen_832_C() As String = New String(11) {"开机延时", "停机延时", "定时不开机", "定时开机", "S1循环开机", "S2循环开机", "S3循环开机", "S1发电机组开机", "S2发电机组开机", "S3发电机组开机", "发电机组开机", "发电机组待机"}
    Public Status_Gen_832_TW() As String = New String(11) {"開機延時", "停機延時", "定時不開機", "定時開機", "S1循環開機", "S2循環開機", "S3循環開機", "S1發電機組開機", "S2發電機組開機", "S3發電機組開機", "發電機組開機", "發電機組待機"}
    Public Status_Gen_832_E() As String = New String(11) {"Start Delay", "Return Delay ", "Scheduled Not Run ", "Scheduled Run", "S1 Cycle Running ", "S2 Cycle Running ", "S3 Cycle Running ", "S1 Genset Running", "S2 Genset Running", "S3 Genset Running", "Genset Start", "Genset Stop"}


    ''' <summary>
    ''' Transfer-switch status for the 821 family: 33 entries (0–32). Indices 6–8 and 26 are empty
    ''' strings that hold their places, so later entries keep their numbers. In the Chinese lists,
    ''' 0–5 and 10–25 carry the same text as Status_ATS_833. Index 27 is the QTIE close inhibit here
    ''' but "Closing QS3" in the 833 list.
    ''' </summary>
    Public Status_ATS_821_C() As String = New String(32) {"准备转换", "QS1正在合闸", "QS1正在分闸", "QS2正在合闸", "QS2正在分闸", "转换间隔 ", "", "", "", "QTIE同步合闸", "等待同步 ", "QS1同步合闸", "QS2同步合闸", "等待QS1 PF输入", "等待QS2 PF输入", "电梯延时", "QS1带载供电", "QS2带载供电", "负载断开", "等待QTIE PF输入", "QTIE正在合闸", "QTIE正在分闸", "QS1合闸 QTIE合闸", "QS2合闸 QTIE合闸", "QS1合闸 QS2合闸", "QTIE合闸", "", "QTIE禁止合闸", "QS1禁止合闸", "QS2禁止合闸", "遥控禁止", "S1供电禁止合QTIE", "S2供电禁止合QTIE"}
    ''' <summary>
    ''' Traditional text for the 821 states; it uses 投入/切離 where Status_ATS_833_TW uses 合閘/切離.
    ''' </summary>
    Public Status_ATS_821_TW() As String = New String(32) {"準備切換", "QS1正在投入", "QS1正在切離", "QS2正在投入", "QS2正在切離", "切換間隔", "", "", "", "QTIE同步投入", "等待同步", "QS1同步投入", "QS2同步投入", "等待QS1 PF輸入", "等待QS2 PF輸入", "電梯延時", "QS1有載供電", "QS2有載供電", "負載斷開", "等待QTIE PF輸入", "QTIE正在投入", "QTIE正在切離", "QS1投入 QTIE投入", "QS2投入 QTIE投入", "QS1投入 QS2投入", "QTIE投入", "", "QTIE禁止投入", "QS1禁止投入", "QS2禁止投入", "遙控禁止", "S1供電禁止合QTIE", "S2供電禁止合QTIE"}
    ''' <summary>
    ''' English for the 821 states. Entries 22–25 end with two spaces, and 11/12 name S1/S2 where
    ''' the 833 English names QS1/QS2.
    ''' </summary>
    Public Status_ATS_821_E() As String = New String(32) {"Ready To Transfer", "Closing QS1", "Opening QS1", "Closing QS2", "Opening QS2", "Transfer Rest", "", "", "", "Sync Closing QTIE", "Waiting For Sync", "Sync Closing S1", "Sync Closing S2", "Waiting QS1 PF", "Waiting QS2 PF", "Elevator Delay", "QS1 On Load", "QS2 On Load", "Offload", "Waiting QTIE PF", "Closing QTIE", "Opening QTIE", _
      "QS1 & QTIE Closed  ", "QS2 & QTIE Closed  ", "QS1 & QS2 Closed  ", "QTIE Closed  ", "", "QTIE Close Inhibit", "QS1 Close Inhibit", "QS2 Close Inhibit", "Remote Ctrl Inhibit", "QTIE Inhi.(S1Supply)", "QTIE Inhi.(S2Supply)"}

    ''' <summary>
    ''' Transfer-switch status for the 833 family, also 33 entries. It has no blank slots: 6–9 are
    ''' re-close/re-open retries for QS1 and QS2, and 26–32 are the QS3 states.
    ''' </summary>
    Public Status_ATS_833_C() As String = New String(32) {"准备转换", "QS1正在合闸", "QS1正在分闸", "QS2正在合闸", "QS2正在分闸", "转换间隔 ", "QS1再扣合闸", "QS1再扣分闸", "QS2再扣合闸", "QS2再扣分闸", "等待同步 ", "QS1同步合闸", "QS2同步合闸", "等待QS1 PF输入", "等待QS2 PF输入", "电梯延时", "QS1带载供电", "QS2带载供电", "负载断开", "等待QTIE PF输入", "QTIE正在合闸", "QTIE正在分闸", "QS1合闸 QTIE合闸", "QS2合闸 QTIE合闸", "QS1合闸 QS2合闸", "QTIE合闸", "等待QS3 PF输入", "QS3正在合闸", "QS3正在分闸", "QS3再扣合闸", "QS3再扣分闸", "QS3同步合闸", "QS3带载供电"}
    ''' <summary>
    ''' Traditional text for the 833 states, aligned with Status_ATS_833_C.
    ''' </summary>
    Public Status_ATS_833_TW() As String = New String(32) {"準備轉換", "QS1正在合閘", "QS1正在切離", "QS2正在合閘", "QS2正在切離", "轉換間隔 ", "QS1再扣合閘", "QS1再扣切離", "QS2再扣合閘", "QS2再扣切離", "等待同步 ", "QS1同步合閘", "QS2同步合閘", "等待QS1 PF輸入", "等待QS2 PF輸入", "電梯延時", "QS1帶載供電", "QS2帶載供電", "負載斷開", "等待QTIE PF輸入", "QTIE正在合閘", "QTIE正在切離", "QS1合閘 QTIE合閘", "QS2合閘 QTIE合閘", "QS1合閘 QS2合閘", "QTIE合閘", "等待QS3 PF輸入", "QS3正在合閘", "QS3正在切離", "QS3再扣合閘", "QS3再扣切離", "QS3同步合閘", "QS3帶載供電"}
    ''' <summary>
    ''' English for the 833 states.
    ''' </summary>
    Public Status_ATS_833_E() As String = New String(32) {"Ready to Transfer", "Closing QS1", "Opening QS1", "Closing QS2", "Opening QS2", "Transfer Rest", "Closing QS1 Again", "Opening QS1 Again", "Closing QS2 Again", "Opening QS2 Again", "Waiting For Sync", "Sync Closing QS1", "Sync Closing QS2", "Waiting QS1 PF", "Waiting QS2 PF", "Elevator Delay", "QS1 On Load", "QS2 On Load", "Offload", "Waiting QTIE PF", "Closing QTIE", "Opening QTIE", "QS1 & QTIE Closed  ", "QS2 & QTIE Closed  ", "QS1 & QS2 Closed  ", "QTIE Closed  ", "Waiting QS3 PF", "Closing QS3", "Opening QS3", "Closing QS3 Again", "Opening QS3 Again", "Sync Closing QS3", "QS3 On Load"}

    ''' <summary>
    ''' Transfer-switch status for the 832 family: 27 entries (0–26) in a different order from the
    ''' other two families. QS12 and QS3 operations sit at 5–8 and transfer rest at 9, so index 5 is
    ''' "Closing QS12" here but "Transfer Rest" in the 821 and 833 lists.
    ''' </summary>
    Public Status_ATS_832_C() As String = New String(26) {"准备转换", "QS1正在合闸", "QS1正在分闸", "QS2正在合闸", "QS2正在分闸", "QS12正在合闸", "QS12正在分闸", "QS3正在合闸", "QS3正在分闸", "转换间隔 ", "QS1再扣合闸", "QS1再扣分闸", "QS2再扣合闸", "QS2再扣分闸", "QS12再扣合闸", "QS12再扣分闸", "QS3再扣合闸", "QS3再扣分闸", "等待QS1 PF输入", "等待QS2 PF输入", "等待QS12 PF输入", "等待QS3 PF输入", "电梯延时", "S1带载供电", "S2带载供电", "S3带载供电", "负载断开"}
    ''' <summary>
    ''' Traditional text for the 832 states, aligned with Status_ATS_832_C.
    ''' </summary>
    Public Status_ATS_832_TW() As String = New String(26) {"準備轉換", "QS1正在合閘", "QS1正在切離", "QS2正在合閘", "QS2正在切離", "QS12正在合閘", "QS12正在切離", "QS3正在合閘", "QS3正在切離", "轉換間隔 ", "QS1再扣合閘", "QS1再扣切離", "QS2再扣合閘", "QS2再扣切離", "QS12再扣合閘", "QS12再扣切離", "QS3再扣合閘", "QS3再扣切離", "等待QS1 PF輸入", "等待QS2 PF輸入", "等待QS12 PF輸入", "等待QS3 PF輸入", "電梯延時", "S1帶載供電", "S2帶載供電", "S3帶載供電", "負載斷開"}
    ''' <summary>
    ''' English for the 832 states. The re-close and re-open labels (10–17) end with a trailing
    ''' space.
    ''' </summary>
    Public Status_ATS_832_E() As String = New String(26) {"Ready To Transfer", "Closing QS1", "Opening QS1", "Closing QS2", "Opening QS2", "Closing QS12", "Opening QS12", "Closing QS3", "Opening QS3", "Transfer Rest", "QS1 Closing Again ", "QS1 Opening Again ", "QS2 Closing Again ", "QS2 Opening Again ", "QS12 Closing Again ", "QS12 Opening Again ", "QS3 Closing Again ", "QS3 Opening Again ", "Waiting QS1 PF", "Waiting QS2 PF", "Waiting QS12 PF", "Waiting QS3 PF", "Elevator Delay", "S1 On Load", "S2 On Load", "S3 On Load", "Offload"}

    ''' <summary>
    ''' Message texts, 41 entries (bound 40), in the same positions as the info_Text enum below.
    ''' Entry 12 is built with &amp; vbCrLf &amp;, so it shows as two lines. The spaced alarm
    ''' headings at 15–17 keep their leading and trailing spaces as part of the text.
    ''' </summary>
    Public info_Text_C() As String = New String(40) {"通讯失败！", "读取数据失败！", "写入数据失败！", "文件类型错误！", _
    "打开文件时出错！", "提示", "警告", "错误", "读取配置完成！", "模块配置写入完成！", "未连接", "已连接", "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", _
      "字符不存在,请选用其它字符！", "误差太大,不能写入！", " 故 障 报 警 ", " 警 告 报 警 ", " 跳 闸 报 警 ", "关于", _
      "同样的设置已经存在输入口", "确认将配置写入模块？非专业人员请勿操作！", _
  "密码输入不一致！", "应用程序已打开", "你确信退出HAT800吗?", "密码错误或无权操作!", "文件保存成功", "文件保存失败", "保存", "此次操作将新建模块,你确信这样做吗?", "打印发生错误!", "打印完毕!", "读历史记录成功", "读历史记录失败", "清除历史记录失败!", "清除历史记录成功!", "没有要保存的内容!", "保存历史记录成功!", _
  "通讯已连接，是否读取配置?", "缺少字库文件,请与厂家联系!", "输入控制器描述", "控制器型号错误"}
    ''' <summary>
    ''' Traditional Chinese messages, aligned with info_Text_C. Entry 16 lacks the trailing space
    ''' that entries 15 and 17 carry.
    ''' </summary>
    Public info_Text_TW() As String = New String(40) {"通訊失敗！", "讀取數據失敗！", "寫入數據失敗！", "文件類型錯誤！", _
    "打開文件時出錯！", "提示", "警告", "錯誤", "讀取配置完成！", "模塊配置寫入完成！", "未連接", "已連接", "此次操作將會從模塊中徹底删除所" & vbCrLf & "有的事件日志，你確信這樣做嗎？", _
      "字符不存在,請選用其它字符！", "誤差太大,不能寫入！", " 故 障 報 警 ", " 警 告 報 警", " 跳 閘 報 警 ", "關于", _
      "同樣的設置已經存在輸入口", "確認將配置寫入模塊？非專業人員請勿操作！", _
  "密碼輸入不一致！", "應用程序已打開", "你確信退出HAT800嗎?", "密碼錯誤或無權操作!", "文件保存成功", "文件保存失敗", "保存", "此次操作將新建模塊,你確信這樣做嗎?", "打印發生錯誤!", "打印完畢!", "讀歷史記錄成功", "讀歷史記錄失敗", "清除歷史記錄失敗!", "清除歷史記錄成功!", "沒有要保存的內容!", "保存歷史記錄成功!", "通訊已連接，是否讀取配置?", "缺少字庫文件,請與廠家聯繫!", "輸入控制器描述", "控制器型號错误"}
    ''' <summary>
    ''' English messages. Line breaks sit in different places than in Chinese: entry 12 has two
    ''' vbCrLf breaks, and entries 20 and 37 have one each. Entries 10 and 11 are the short
    ''' connection states "COM Err" and "COM OK".
    ''' </summary>
    Public info_Text_E() As String = New String(40) {"The communication failure!", _
  "Read data failure!", "The download data failure!", "Document type mistake!", _
  "Open the document come amiss!", "Info", _
  "Warn", "Error", "The data reads to complete", "The data writes in to complete", "COM Err", "COM OK", "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
    "Character does not exist, please choose other characters!", "The error is too big, can not write!", " Fault Alarm ", " Warn Alarm ", " ELRCTRICAL TRIP ", "About", _
    "The options already exist.", "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", "Two input anticoincidence!", "Application is running ", _
  "Do you make sure to exit the HAT800?", "The password err or no power to operate!", "Save completely!", "Save failure", "Save", "This operation will create new file. Are you sure to do like this?", "Print fail!", "Print completely!", "Read eventlog completely.", "Read eventlog Fail!", "Clear eventlog failed!", "Clear eventlog completely!", "Nothing to save!", "Save eventlog completely!", _
  "Communication has been connected." & vbCrLf & "Read the configuration or not?", "The GB document doesn't exist,please contact the manufacturer!", "Controller Description", "Please select the suitable model"}

    ''' <summary>
    ''' Names the message positions. With no explicit values, Visual Basic numbers the members 0, 1,
    ''' 2 and so on in declaration order, so the 41 members cover 0–40, the same range as the
    ''' info_Text_* arrays. For example, CInt(info_Text.已连接) is 11, and info_Text_E(11) is "COM OK".
    ''' Inserting a member shifts every later value, so the three arrays must gain an entry at the
    ''' same position. Some names differ from their text: 严重故障 (15) pairs with "Fault Alarm" and
    ''' 一般告警 (16) with "Warn Alarm".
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
