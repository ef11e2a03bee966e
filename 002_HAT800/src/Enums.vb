''' <summary>
''' Zero-based positions for each value block the program handles: calibration coefficients, live
''' readings, status bits, the eight configuration sections, remote entries and module information,
''' plus a base number per block. Most enums end in 总数, which counts the members before it and so
''' gives the block length. The configuration lengths add up to the PY_ offsets in Define.
''' JianKong's twelve words match Define.BitData, and JianKong0 to JianKong11 describe those words
''' bit by bit.
''' </summary>
Module Enums
#Region "枚举大配置总数"
    ''' <summary>
    ''' Section order matches the order of the PY_ offsets, and 总数 is 8.
    ''' </summary>
    Public Enum BigConfig
        Config_ACVolt
        Config_ATS
        Config_Gens
        Config_Timer
        Config_Load
        Config_Input
        Config_Output
        Config_Module
        总数
    End Enum

#End Region
#Region "---------------------配 置 信 息 枚 举---------------------"
    ''' <summary>
    ''' Configuration bases step by 200 from 2000, and the largest section, Config_Output, has 60
    ''' members. A base plus any member of its own section therefore stays below the next base; the
    ''' highest such value is 3200 + 59 = 3259.
    ''' </summary>
    Public Const Addr_JianKong As UInt32 = 500
    Public Const Addr_Monitor As UInt32 = 1000
    Public Const Addr_ACVolt As UInt32 = 2000
    Public Const Addr_ATS As UInt32 = 2200
    Public Const Addr_Gens As UInt32 = 2400
    Public Const Addr_Timer As UInt32 = 2600
    Public Const Addr_Load As UInt32 = 2800
    Public Const Addr_Input As UInt32 = 3000
    Public Const Addr_Output As UInt32 = 3200
    Public Const Addr_Module As UInt32 = 3400

    Public Const Addr_Fun_05 As UInt32 = 15000
    Public Const Addr_CompanyJZ As UInt32 = 9000
    Public Const Addr_ModuleInfo As UInt32 = 9900

    ''' <summary>
    ''' Positions 0 and 18 are reserved, so UAB1系数 is 1, IN系数 16, 电池电压系数 17 and UC3系数 42, giving 总数
    ''' 43; source 3's voltage coefficients come last, after the power-factor block.
    ''' </summary>
    Public Enum CompanyJZ
        保留1
        UAB1系数
        UBC1系数
        UCA1系数
        UAB2系数
        UBC2系数
        UCA2系数
        UA1系数
        UB1系数
        UC1系数
        UA2系数
        UB2系数
        UC2系数
        IA系数
        IB系数
        IC系数
        IN系数
        电池电压系数
        保留2
        ''' <summary>
        ''' Eighteen power-factor coefficients at 19 to 36: for sources 1, 2 and 3 in turn, three
        ''' phases for 3P4L, then three for 3P3L.
        ''' </summary>
        UA1相功率因数系数3P4L
        UB1相功率因数系数3P4L
        UC1相功率因数系数3P4L
        UA1相功率因数系数3P3L
        UB1相功率因数系数3P3L
        UC1相功率因数系数3P3L
        UA2相功率因数系数3P4L
        UB2相功率因数系数3P4L
        UC2相功率因数系数3P4L
        UA2相功率因数系数3P3L
        UB2相功率因数系数3P3L
        UC2相功率因数系数3P3L
        UA3相功率因数系数3P4L
        UB3相功率因数系数3P4L
        UC3相功率因数系数3P4L
        UA3相功率因数系数3P3L
        UB3相功率因数系数3P3L
        UC3相功率因数系数3P3L
        UAB3系数
        UBC3系数
        UCA3系数
        UA3系数
        UB3系数
        UC3系数
        总数
    End Enum

    ''' <summary>
    ''' 166 members. The first thirty come in groups of ten per source, ordered source 1, source 3,
    ''' source 2, so UAB3 is 10 and UAB2 is 20.
    ''' </summary>
    Public Enum Monitor
        UAB1
        UBC1
        UCA1
        UA1
        UB1
        UC1
        UA1相位
        UB1相位
        UC1相位
        频率1
        UAB3
        UBC3
        UCA3
        UA3
        UB3
        UC3
        UA3相位
        UB3相位
        UC3相位
        频率3
        UAB2
        UBC2
        UCA2
        UA2
        UB2
        UC2
        UA2相位
        UB2相位
        UC2相位
        频率2
        ''' <summary>
        ''' Pairwise differences at 30 to 38, three per pair (voltage, frequency, phase), for S1S2,
        ''' S1S3 and S2S3.
        ''' </summary>
        S1S2电压差
        S1S2频率差
        S1S2相位差
        S1S3电压差
        S1S3频率差
        S1S3相位差
        S2S3电压差
        S2S3频率差
        S2S3相位差
        保留17
        A相电流
        B相电流
        C相电流
        N线电流
        A相电流相位
        B相电流相位
        C相电流相位
        N线电流相位
        ''' <summary>
        ''' A quantity wider than one UShort takes two adjacent members, low word first; A相有功功率低位 is
        ''' 48 and its high word 49, and each total follows its three phases.
        ''' </summary>
        A相有功功率低位
        A相有功功率高位
        B相有功功率低位
        B相有功功率高位
        C相有功功率低位
        C相有功功率高位
        总有功功率低位
        总有功功率高位
        A相无功功率低位
        A相无功功率高位
        B相无功功率低位
        B相无功功率高位
        C相无功功率低位
        C相无功功率高位
        总无功功率低位
        总无功功率高位
        A相视在功率低位
        A相视在功率高位
        B相视在功率低位
        B相视在功率高位
        C相视在功率低位
        C相视在功率高位
        总视在功率低位
        总视在功率高位
        A相功率因数
        B相功率因数
        C相功率因数
        平均功率因数
        保留18
        保留19
        保留20
        保留21
        电池电压
        保留22
        保留23
        同步失败延时
        开关切换预警延时
        保留24
        保留25
        保留26
        S1电压状态
        S1电压状态延时
        S2电压状态
        S2电压状态延时
        发电机组状态
        发电机组状态延时
        ATS状态
        ATS状态延时
        S3电压状态
        S3电压状态延时
        切换优先级
        保留30
        控制器时间年
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒
        保留31
        已连续供电时间小时Load2
        已连续供电时间分钟Load2
        已连续供电时间秒钟Load2
        已连续供电时间小时Load1
        已连续供电时间分钟Load1
        已连续供电时间秒钟Load1
        上次连续供电时间小时Load1
        上次连续供电时间分钟Load1
        上次连续供电时间秒钟Load1
        ''' <summary>
        ''' Accumulated supply time uses four members: hours as a low/high pair, then minutes and
        ''' seconds, so S1's group spans 117 to 120.
        ''' </summary>
        S1累计供电时间小时低位
        S1累计供电时间小时高位
        S1累计供电时间分钟
        S1累计供电时间秒钟
        S2累计供电时间小时低位
        S2累计供电时间小时高位
        S2累计供电时间分钟
        S2累计供电时间秒钟
        S1累计有功功率kwh低位
        S1累计有功功率kwh高位
        S1累计无功功率kVarh低位
        S1累计无功功率kVarh高位
        S1累计合闸次数低位
        S1累计合闸次数高位
        S2累计有功功率kwh低位
        S2累计有功功率kwh高位
        S2累计无功功率kVarh低位
        S2累计无功功率kVarh高位
        S2累计合闸次数低位
        S2累计合闸次数高位
        QTIE累计合闸次数低位
        QTIE累计合闸次数高位
        S3累计供电时间小时低位
        S3累计供电时间小时高位
        S3累计供电时间分钟
        S3累计供电时间秒钟
        S3累计有功功率kwh低位
        S3累计有功功率kwh高位
        S3累计无功功率kVarh低位
        S3累计无功功率kVarh高位
        S3累计合闸次数低位
        S3累计合闸次数高位
        S12累计合闸次数低位
        S12累计合闸次数高位
        S1旁路开关累计合闸次数低位_保留
        S1旁路开关累计合闸次数高位_保留
        S2旁路开关累计合闸次数低位_保留
        S2旁路开关累计合闸次数高位_保留
        上次连续供电时间小时LOAD2
        上次连续供电时间分钟LOAD2
        上次连续供电时间秒钟LOAD2
        ''' <summary>
        ''' LOAD1 and LOAD2 accumulated time follow the same four-member pattern at 158 to 165; 165
        ''' is the last Monitor index.
        ''' </summary>
        LOAD1累计供电时间小时低位
        LOAD1累计供电时间小时高位
        LOAD1累计供电时间分钟
        LOAD1累计供电时间秒钟
        LOAD2累计供电时间小时低位
        LOAD2累计供电时间小时高位
        LOAD2累计供电时间分钟
        LOAD2累计供电时间秒钟
        总数
    End Enum

    ''' <summary>
    ''' 33 members: normal and abnormal delays for S1 to S3 at 0 to 5, then shared settings. Each
    ''' over/under voltage and frequency group is enable, threshold, return threshold and a reserved
    ''' slot.
    ''' </summary>
    Public Enum Config_ACVolt
        S1电压正常延时时间
        S1电压异常延时时间
        S2电压正常延时时间
        S2电压异常延时时间
        S3电压正常延时时间
        S3电压异常延时时间
        主用设置
        系统类型设置
        交流供电模式
        电压互感器使能
        电压互感器初级电压
        电压互感器次级电压
        额定电压
        电压过高使能
        电压过高阈值
        电压过高返回阈值
        保留3
        电压过低使能
        电压过低阈值
        电压过低返回阈值
        保留4
        额定频率
        过频使能
        过频阈值
        过频返回阈值
        保留5
        欠频使能
        欠频阈值
        欠频返回阈值
        保留6
        缺相监测使能
        逆相序监测使能
        保留8
        总数
    End Enum

    ''' <summary>
    ''' 30 members, matching PY_Gens 63 − PY_ATS 33.
    ''' </summary>
    Public Enum Config_ATS
        合分闸时间固定使能
        合闸时间
        分闸时间
        开关转换间隔
        自投自复设置
        再扣合闸延时
        再扣分闸延时
        开关类型设置
        强制分断动作
        合闸持续输出使能
        过载报警解除延时
        同步切换使能
        同步电压差使能
        同步电压差
        同步频率差
        同步相位差
        同步失败报警动作
        同步失败后强制转换
        同步失败延时
        同步合分闸检测时间
        自动模式下同步使能_开关快速转换
        自复等待时间
        允许自复起始时间H
        交流供电异常手动切换
        开关供电类型
        开关交流供电电压下限
        开关交流供电电压上限
        允许自复停止时间H
        允许自复停止时间M
        同相位切换使能
        总数
    End Enum

    ''' <summary>
    ''' 27 members; battery monitoring starts at 8, and the S1 to S3 scheduling upper and lower
    ''' limits fill 21 to 26.
    ''' </summary>
    Public Enum Config_Gens
        发电机组开机延时时间
        发电机组停止延时时间
        S1发电S2发电开机方式
        S1循环运行时间
        S2循环运行时间
        发电机组供电延时
        ''' <summary>
        ''' The S3 cycle-run time sits at 6, after the generator supply delay, not beside the S1 and
        ''' S2 cycle times at 3 and 4.
        ''' </summary>
        S3循环运行时间
        保留2
        电池电压使能
        电池欠压警告使能
        电池欠压警告
        电池欠压返回
        电池欠压延时
        电池过压警告使能
        电池过压警告
        电池过压返回
        电池过压延时
        保留3
        保留4
        保留5
        保留6
        S1调度上限
        S1调度下限
        S2调度上限
        S2调度下限
        S3调度上限
        S3调度下限
        总数
    End Enum

    ''' <summary>
    ''' 23 members in two blocks: timed start at 0 to 8, reserved at 9 to 14, timed no-start at 15
    ''' to 22.
    ''' </summary>
    Public Enum Config_Timer
        定时开机使能设置
        定时开机帯载设置
        定时开机循环选择
        定时开机每月设置
        定时开机每周设置
        定时开机时间小时
        定时开机时间分钟
        定时开机运行时间
        定时开机月选择
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        定时不开机月选择
        不开机使能设置
        不开机循环选择
        不开机每月设置
        不开机每周设置
        不开机时间小时
        不开机时间分钟
        不开机持续时间
        总数
    End Enum

    ''' <summary>
    ''' Twelve status words (总数 12), matching Define.BitData's twelve elements.
    ''' </summary>
    Public Enum JianKong
        JianKong0
        JianKong1
        JianKong2
        JianKong3
        JianKong4
        JianKong5
        JianKong6
        JianKong7
        JianKong8
        JianKong9
        JianKong10
        JianKong11
        总数
    End Enum
    ''' <summary>
    ''' Each JianKongN enum names the 16 positions of one word, the bit count of a UShort; reserved
    ''' positions keep the later bits in place.
    ''' </summary>
    Public Enum JianKong0
        公共报警
        公共警告报警
        公共故障报警
        S1弧光保护跳闸
        S2弧光保护跳闸
        保留3
        音响报警
        保留4
        自动模式
        就地模式
        S1主用
        S2主用
        S3主用
        保留7
        保留8
        发电机组开机输出
        总数
    End Enum

    ''' <summary>
    ''' JianKong1, JianKong2 and JianKong11 share a layout for S1, S2 and S3: positions 0 to 2 give
    ''' voltage state, 7 the generator start output, and 8 to 14 the individual voltage and
    ''' frequency faults.
    ''' </summary>
    Public Enum JianKong1
        S1电压正常
        S1电压异常
        S1电压瞬时异常
        保留1
        保留2
        保留3
        保留4
        S1发电机组开机输出
        S1电压无
        S1电压过高
        S1电压过低
        S1频率过高
        S1频率过低
        S1缺相
        S1逆相序
        保留5
        总数
    End Enum

    Public Enum JianKong2
        S2电压正常
        S2电压异常
        S2电压瞬时异常
        保留1
        保留2
        保留3
        保留4
        S2发电机组开机输出
        S2电压无
        S2电压过高
        S2电压过低
        S2频率过高
        S2频率过低
        S2缺相
        S2逆相序
        保留5
        总数
    End Enum
    ''' <summary>
    ''' Switch, generator and trip faults, with 开关转换失败 at 0 and QTIE开关脱扣故障 at 15.
    ''' </summary>
    Public Enum JianKong3
        开关转换失败
        S1合闸失败
        S1分闸失败
        保留1
        S2合闸失败
        S2分闸失败
        S3合闸失败
        S3分闸失败
        S1负载过流跳闸
        S2负载过流跳闸
        强制分断故障报警
        S1发电机组故障
        S2发电机组故障
        开关脱扣报警
        同步失败故障
        QTIE开关脱扣故障
        总数
    End Enum
    ''' <summary>
    ''' Warnings fill 0 to 6; the S3, QS12, QTIE and QS1/QS2 faults take 8 to 15.
    ''' </summary>
    Public Enum JianKong4
        S1负载过流警告
        S2负载过流警告
        强制分断警告
        电池欠压警告
        电池过压警告
        同步失败警告
        S3负载过流警告
        保留5
        S3负载过流跳闸
        S3发电机组故障
        QS12合闸失败
        QS12分闸失败
        QTIE合闸失败
        QTIE分闸失败
        QS1开关脱扣故障
        QS2开关脱扣故障
        总数
    End Enum
    Public Enum JianKong5
        可编程输入口1状态
        可编程输入口2状态
        可编程输入口3状态
        可编程输入口4状态
        可编程输入口5状态
        可编程输入口6状态
        可编程输入口7状态
        可编程输入口8状态
        可编程输入口9状态
        可编程输入口10状态
        可编程输入口11状态
        可编程输入口12状态
        保留3
        保留4
        保留5
        保留6
        总数
    End Enum
    ''' <summary>
    ''' Outputs 1 to 12 sit at 0 to 11, then the L and N supply outputs at 12 and 13.
    ''' </summary>
    Public Enum JianKong6
        可编程输出口1状态
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
        可编程输出口7状态
        可编程输出口8状态
        可编程输出口9状态
        可编程输出口10状态
        可编程输出口11状态
        可编程输出口12状态
        L供电输出口状态
        N供电输出口状态
        保留5
        保留6
        总数
    End Enum
    ''' <summary>
    ''' S1 and S2 close/open control outputs are at 0 to 3 and their closed states at 4 and 5;
    ''' JianKong10 uses the same pattern for QS3, QTIE and QS12 at 0 to 8.
    ''' </summary>
    Public Enum JianKong7
        S1合闸控制输出
        S1分闸控制输出
        S2合闸控制输出
        S2分闸控制输出
        S1开关合闸状态
        S2开关合闸状态
        保留1
        保留2
        手动试机S1
        手动试机S2
        手动试机S3
        保留4
        远端开机带载
        远端开机不带载
        市电异常开机
        定时开机
        总数
    End Enum
    Public Enum JianKong8
        循环模式开机
        均衡运行模式开机
        主用模式开机
        保留1
        定时不开机
        保留2
        保留3
        保留4
        保留5
        同步失败
        S1开机禁止
        保留6
        S1合闸禁止
        S2合闸禁止
        等待S1准备合闸PF输入
        等待S2准备合闸PF输入
        总数
    End Enum
    Public Enum JianKong9
        NEL1卸载控制
        NEL2卸载控制
        NEL3卸载控制
        保留1
        保留2
        电梯控制
        保留4
        S3合闸禁止
        QTIE合闸禁止
        等待S3准备合闸PF输入
        等待QTIE_准备合闸PF输入
        自投自复
        保留10
        保留11
        保留12
        保留13
        总数
    End Enum
    Public Enum JianKong10
        QS3合闸控制输出
        QS3分闸控制输出
        QTIE合闸控制输出
        QTIE分闸控制输出
        QS12合闸控制输出
        QS12分闸控制输出
        QS3开关合闸状态
        QTIE开关合闸状态
        Q12开关合闸状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        总数
    End Enum
    Public Enum JianKong11
        S3电压正常
        S3电压异常
        S3电压瞬时异常
        保留1
        保留2
        保留3
        保留4
        S3发电机组开机输出
        S3电压无
        S3电压过高
        S3电压过低
        S3频率过高
        S3频率过低
        S3缺相
        S3逆相序
        保留5
        总数
    End Enum
    ''' <summary>
    ''' 24 members in pairs: input n's setting is at 2(n − 1) and its valid type at 2n − 1, e.g.
    ''' input 12's type is at 23.
    ''' </summary>
    Public Enum Config_Input
        可编程输入口1设置
        输入口1有效类型
        可编程输入口2设置
        输入口2有效类型
        可编程输入口3设置
        输入口3有效类型
        可编程输入口4设置
        输入口4有效类型
        可编程输入口5设置
        输入口5有效类型
        可编程输入口6设置
        输入口6有效类型
        可编程输入口7设置
        输入口7有效类型
        可编程输入口8设置
        输入口8有效类型
        可编程输入口9设置
        输入口9有效类型
        可编程输入口10设置
        输入口10有效类型
        可编程输入口11设置
        输入口11有效类型
        可编程输入口12设置
        输入口12有效类型
        总数
    End Enum
    ''' <summary>
    ''' Pairs run the other way from Config_Input: output n's valid type is at 2(n − 1) and its
    ''' setting at 2n − 1. Members 24 to 59 are six custom combinations of six members each: two OR
    ''' outputs and one AND output, each as type then content. That gives 总数 60.
    ''' </summary>
    Public Enum Config_Output
        输出口1有效类型
        输出口1设置
        输出口2有效类型
        输出口2设置
        输出口3有效类型
        输出口3设置
        输出口4有效类型
        输出口4设置
        输出口5有效类型
        输出口5设置
        输出口6有效类型
        输出口6设置
        输出口7有效类型
        输出口7设置
        输出口8有效类型
        输出口8设置
        输出口9有效类型
        输出口9设置
        输出口10有效类型
        输出口10设置
        输出口11有效类型
        输出口11设置
        输出口12有效类型
        输出口12设置
        自定义组合1或输出1有效类型
        自定义组合1或输出1内容
        自定义组合1或输出2有效类型
        自定义组合1或输出2内容
        自定义组合1与输出有效类型
        自定义组合1与输出内容
        自定义组合2或输出1有效类型
        自定义组合2或输出1内容
        自定义组合2或输出2有效类型
        自定义组合2或输出2内容
        自定义组合2与输出有效类型
        自定义组合2与输出内容
        自定义组合3或输出1有效类型
        自定义组合3或输出1内容
        自定义组合3或输出2有效类型
        自定义组合3或输出2内容
        自定义组合3与输出有效类型
        自定义组合3与输出内容
        自定义组合4或输出1有效类型
        自定义组合4或输出1内容
        自定义组合4或输出2有效类型
        自定义组合4或输出2内容
        自定义组合4与输出有效类型
        自定义组合4与输出内容
        自定义组合5或输出1有效类型
        自定义组合5或输出1内容
        自定义组合5或输出2有效类型
        自定义组合5或输出2内容
        自定义组合5与输出有效类型
        自定义组合5与输出内容
        自定义组合6或输出1有效类型
        自定义组合6或输出1内容
        自定义组合6或输出2有效类型
        自定义组合6或输出2内容
        自定义组合6与输出有效类型
        自定义组合6与输出内容
        总数
        'ModConfig 中第 n 个输出口设置的下标（监控画面按此显示遥控输出按钮）
        可编程输出1 = PY_Output + 输出口1设置
        可编程输出2 = PY_Output + 输出口2设置
        可编程输出3 = PY_Output + 输出口3设置
        可编程输出4 = PY_Output + 输出口4设置
        可编程输出5 = PY_Output + 输出口5设置
        可编程输出6 = PY_Output + 输出口6设置
        可编程输出7 = PY_Output + 输出口7设置
        可编程输出8 = PY_Output + 输出口8设置
        可编程输出9 = PY_Output + 输出口9设置
        可编程输出10 = PY_Output + 输出口10设置
        可编程输出11 = PY_Output + 输出口11设置
        可编程输出12 = PY_Output + 输出口12设置
        ''' <summary>
        ''' These carry the same values as 可编程输出1 to 12: 可编程输出1 = 166 + 1 = 167 and 可编程输出12 = 166 +
        ''' 23 = 189. Every member after 总数 has an explicit value, so 总数 stays 60.
        ''' </summary>
        PARAM833_OUT_ID28_S1_MainSwitch_OnOff_Output = 可编程输出1
        PARAM833_OUT_ID29_S2_MainSwitch_OnOff_Output = 可编程输出2
        PARAM833_OUT_ID30_S3_MainSwitch_OnOff_Output = 可编程输出3
        PARAM833_OUT_ID31_S1_GenCtrStart_Output = 可编程输出4
        PARAM833_OUT_ID32_S1_GenCtrStop_Output = 可编程输出5
        PARAM833_OUT_ID33_S2_GenCtrStart_Output = 可编程输出6
        PARAM833_OUT_ID35_S3_GenCtrStart_S3_GenCtrStop_Output = 可编程输出7
        PARAM833_OUT_ID36_Alarm_Mute_Output = 可编程输出8
        PARAM833_OUT_ID37_Alarm_Reset_Output = 可编程输出9
        PARAM833_OUT_ID38_Lamp_Test_Output = 可编程输出10
        PARAM833_OUT_ID39_Button_Lock_Output = 可编程输出11
        PARAM833_OUT_ID40_Button_Enable_Output = 可编程输出12
    End Enum
    ''' <summary>
    ''' 30 members, so PY_Module 226 + 30 = PY_Total 256. Module, language, password and two
    ''' serial-port settings sit at 0 to 9, then twenty 关于描述 members at 10 to 29.
    ''' </summary>
    Public Enum Config_Module
        模块上电模式
        模块地址
        语言选择
        口令设置
        通信口1设置_自动模式禁止改参数
        通信口1波特率
        通信口1停止位
        保留2
        通信口2波特率
        通信口2停止位
        关于描述11
        关于描述12
        关于描述13
        关于描述14
        关于描述15
        关于描述16
        关于描述17
        关于描述18
        关于描述19
        关于描述110
        关于描述21
        关于描述22
        关于描述23
        关于描述24
        关于描述25
        关于描述26
        关于描述27
        关于描述28
        关于描述29
        关于描述210
        总数
    End Enum

    ''' <summary>
    ''' 29 members; the S1 and S2 full-load current and maximum power are at 2 to 5, and the S3 pair
    ''' is appended at 27 and 28.
    ''' </summary>
    Public Enum Config_Load
        电流监测使能
        电流互感器变比
        S1满载电流
        S2满载电流
        S1最大有功功率
        S2最大有功功率
        过流保护使能
        过载电流
        过流保护动作
        过流延时类型选择
        定时延时设置
        反时限延时设置
        电梯控制使能
        电梯延时
        保留4
        保留5
        保留7
        非重要负载NEL跳闸使能
        ''' <summary>
        ''' NEL trip settings at 18 to 24: two level/delay pairs, then return enable, level and
        ''' delay.
        ''' </summary>
        NEL过功率跳闸1设置值
        NEL过功率跳闸1延时
        NEL过功率跳闸2设置值
        NEL过功率跳闸2延时
        NEL过功率返回使能
        NEL过功率返回设置值
        NEL过功率返回延时
        非重要负载NEL个数
        市电带载时NEL使能
        S3满载电流
        S3最大有功功率
        总数
    End Enum

    ''' <summary>
    ''' 38 members at 0 to 37, with no 总数. Remote output n is at n + 11, e.g. output 1 at 12 and
    ''' output 12 at 23; the switch-transfer members take 30 to 36.
    ''' </summary>
    Public Enum Fun_05
        遥控1路合闸
        遥控分闸
        遥控2路合闸
        遥控分闸_同地址0001H
        自动_手动
        S1主用状态设置
        S2主用状态设置
        报警复位
        遥控S1发电机组开机
        遥控S1发电机组停机
        遥控S2发电机组开机
        遥控S2发电机组停机
        遥控输出口1输出
        遥控输出口2输出
        遥控输出口3输出
        遥控输出口4输出
        遥控输出口5输出
        遥控输出口6输出
        遥控输出口7输出
        遥控输出口8输出
        遥控输出口9输出
        遥控输出口10输出
        遥控输出口11输出
        遥控输出口12输出
        遥控S3发电机组开机
        遥控S3发电机组停机
        S3主用状态设置
        遥控QS12合闸
        遥控QS12分闸
        保留
        遥控开关转换000_全部分闸
        遥控开关转换101
        遥控开关转换110
        遥控开关转换011
        遥控开关转换100
        遥控开关转换001
        遥控开关转换010
        遥控静音
    End Enum
    ''' <summary>
    ''' 19 members. Boot loader, software and hardware each have version, revision, year, month and
    ''' day, at 0 to 4, 5 to 9 and 10 to 14. Product name and model follow at 15 and 16, then module
    ''' ID low at 17 and high at 18.
    ''' </summary>
    Public Enum ModuleInfo
        BootLoader版本
        BootLoader修订版本
        BootLoader发布年
        BootLoader发布月
        BootLoader发布日
        软件版本
        软件修订版本
        软件发布年
        软件发布月
        软件发布日
        硬件版本
        硬件修订版本
        硬件发布年
        硬件发布月
        硬件发布日
        产品名称
        产品型号
        模块ID低
        模块ID高
        总数
    End Enum

#End Region

End Module
