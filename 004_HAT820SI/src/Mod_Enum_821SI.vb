' Defines a table of 16-bit base addresses and a set of enums whose members count up from 0 and
' serve as offsets inside the block that each base opens. An enum and its base share a name
' suffix, as Config_2200 with Addr_Config_2200 and Fun_05 with Addr_Fun_05, and base plus member
' value gives an absolute address: Addr_Config_2000 + Config_2000.额定电压 = 2000 + 12 = 2012. Nearly
' every enum ends with 总数, which equals the number of offsets before it unless set explicitly, so
' base plus 总数 is the first address past the block. JianKong's members share their names with the
' JianKongN enums, and each of those runs 0 to 15. With the initial values, no two blocks overlap
' except Config_Communication_3405, which lies inside the Config_3400 block.
Option Strict Off
Option Explicit On
''' <summary>
''' Members of a Module are shared and can be used anywhere in the project without qualification, so
''' every enum type and field here is referenced by its bare name; member names only need to be
''' unique within their own enum.
''' </summary>
Module Mod_Enum_821SI
    ''' <summary>
    ''' Base for the JianKong offsets: JianKong.JianKong0 through JianKong43 give 500 through 543,
    ''' and JianKong.总数 (44) gives 544, the first address past the block. Declared as a Public
    ''' field, not Const, so any code can reassign it at run time.
    ''' </summary>
    Public Addr_JianKong As UInt16 = 500
    ''' <summary>
    ''' Base for the Monitor offsets, which run from 0 to 203; Monitor.总数 is 204, so the block spans
    ''' 1000 to 1203 and ends well before 2000.
    ''' </summary>
    Public Addr_Monitor As UInt16 = 1000
    ''' <summary>
    ''' The fields below that add to this one read it once, when the module's fields are initialised
    ''' in declaration order. It must stay above them, or they would read its default of 0.
    ''' Assigning it later at run time does not move them.
    ''' </summary>
    Public Addr_Config_2000 As UInt16 = 2000
    ''' <summary>
    ''' Addr_Config_2000 is a UInt16 field and 200 an Integer literal, so the sum is an Integer that
    ''' must be narrowed back to UInt16. Option Strict Off is what allows this implicit narrowing. A
    ''' sum above 65535 would fail at the conversion under the default overflow checking, and would
    ''' not wrap. Config_2200 runs 0 to 29, so the block is 2200 to 2229.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = Addr_Config_2000 + 200 '2200
    ''' <summary>
    ''' Config_2400 has only two offsets, so this block uses just 2400 and 2401 of its 200-address
    ''' span.
    ''' </summary>
    Public Addr_Config_2400 As UInt16 = Addr_Config_2000 + 400 '2400
    ''' <summary>
    ''' Config_2600.总数 is 23, so the block is 2600 to 2622.
    ''' </summary>
    Public Addr_Config_2600 As UInt16 = Addr_Config_2000 + 600 '2600
    ''' <summary>
    ''' Config_2800.总数 is 55, so the block is 2800 to 2854, the largest of the 200-address Config
    ''' spans.
    ''' </summary>
    Public Addr_Config_2800 As UInt16 = Addr_Config_2000 + 800 '2800
    ''' <summary>
    ''' Config_3000 has 24 offsets, 3000 to 3023.
    ''' </summary>
    Public Addr_Config_3000 As UInt16 = Addr_Config_2000 + 1000 ' 3000
    ''' <summary>
    ''' Config_3200.总数 is 62, so the block is 3200 to 3261.
    ''' </summary>
    Public Addr_Config_3200 As UInt16 = Addr_Config_2000 + 1200 ' 3200
    ''' <summary>
    ''' Config_3400 runs 0 to 34, giving 3400 to 3434. That range contains 3405, the base of
    ''' Config_Communication_3405.
    ''' </summary>
    Public Addr_Config_3400 As UInt16 = Addr_Config_2000 + 1400 ' 3400
    ''' <summary>
    ''' Config_4000.总数 is set to 20, so the block ends at 4019 and the next address, 4020, is
    ''' exactly Addr_Config_4021's value.
    ''' </summary>
    Public Addr_Config_4000 As UInt16 = Addr_Config_2000 + 2000 ' 4000
    ''' <summary>
    ''' A literal, not derived from Addr_Config_2000, so it does not follow that field if it
    ''' changes. Its value is 4020, not the number in its name. 4020 plus Config_4021.总数 (480)
    ''' equals 4500, the value of Addr_Config_4500, so the two blocks meet without a gap.
    ''' </summary>
    Public Addr_Config_4021 As UInt16 = 4020
    ''' <summary>
    ''' Config_4500.总数 is 240, so the block covers 4500 to 4739.
    ''' </summary>
    Public Addr_Config_4500 As UInt16 = Addr_Config_2000 + 2500 ' 4500
    ''' <summary>
    ''' Config_4800.总数 is 160, so the block covers 4800 to 4959 and ends before Addr_Config_5000.
    ''' </summary>
    Public Addr_Config_4800 As UInt16 = Addr_Config_2000 + 2800 ' 4800
    ''' <summary>
    ''' Config_5000.总数 is 11, giving 5000 to 5010.
    ''' </summary>
    Public Addr_Config_5000 As UInt16 = Addr_Config_2000 + 3000 '5000
    ''' <summary>
    ''' A literal, not derived. It equals Addr_Config_3400 + 5 only while Addr_Config_2000 keeps its
    ''' initial 2000. Config_Communication_3405 offset k then lands on the same address as
    ''' Config_3400 offset k + 5.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    ''' <summary>
    ''' Base for the Adjust offsets. Adjust.总数 is 35, so the block is 9000 to 9034.
    ''' </summary>
    Public Addr_Adjust_9000 As UInt16 = 9000
    ''' <summary>
    ''' ModuleInfo.总数 is 23, so the block is 9900 to 9922.
    ''' </summary>
    Public Addr_ModuleInfo As UInt16 = 9900
    ''' <summary>
    ''' The highest base here. Fun_05.总数 is 88, so the block ends at 15087, well inside UInt16's 0
    ''' to 65535 range.
    ''' </summary>
    Public Addr_Fun_05 As UInt16 = 15000


    '==================================================================现装置
    Public Enum Adjust
        保留0
        ''' <summary>
        ''' Adjust starts at 0 with 保留0, so the first named coefficient is 1. IA系数 is 13, which
        ''' gives 9013 with Addr_Adjust_9000. 保留17 and 保留18 carry their own values, a quick check
        ''' that nothing has been inserted above them.
        ''' </summary>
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
        保留17
        保留18
        ''' <summary>
        ''' The power-factor coefficients come in groups of three starting at 19, 22, 25 and 28.
        ''' UA2相功率因数系数3P3L is 28, so its address is 9028.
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
        ''' <summary>
        ''' IA2系数 to IN2系数 take 31 to 34, which puts Adjust.总数 at 35.
        ''' </summary>
        IA2系数
        IB2系数
        IC2系数
        IN2系数
        总数
    End Enum

    ''' <summary>
    ''' Thirty-seven offsets, 0 to 36. Each 保留N name equals its own value, so inserting a member
    ''' anywhere would show up as a mismatch there and shift every later address. For example, 额定电压
    ''' is 12, address 2012.
    ''' </summary>
    Public Enum Config_2000
        ''' <summary>
        ''' The four delay entries take 0 to 3 in S1 then S2 order. S2电压正常延时时间 is 2, address 2002.
        ''' </summary>
        S1电压正常延时时间
        S1电压异常延时时间
        S2电压正常延时时间
        S2电压异常延时时间
        保留4
        保留5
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
        保留16
        电压过低使能
        电压过低阈值
        电压过低返回阈值
        保留20
        额定频率
        过频使能
        过频阈值
        过频返回阈值
        保留25
        欠频使能
        欠频阈值
        欠频返回阈值
        保留29
        保留30
        逆相序监测使能
        保留32
        缺相电流检测
        缺相电流检测设置值
        缺相电流检测返回值
        保留36
        总数
    End Enum


    ''' <summary>
    ''' Thirty offsets, 0 to 29. The start time is 22 and 23 (hour, minute) and the stop time 27 and
    ''' 28, so the two pairs are not adjacent. 同步保持时间 is the last at 29, address 2229.
    ''' </summary>
    Public Enum Config_2200
        合分闸时间固定使能
        合闸时间
        分闸时间
        开关转换间隔
        自投自复设置
        保留5
        保留6
        保留7
        强制分断动作
        合闸持续输出使能
        过载解除延时
        并联模式设置
        同步电压差使能
        同步电压差
        同步频率差
        同步相位差
        同步失败报警动作
        同步失败后强制转换
        同步失败延时
        同步合分闸检测时间
        开关重合闸使能
        自复等待时间
        起始时间时
        起始时间分
        开关供电类型
        开关交流供电电压下限
        开关交流供电电压上限
        停止时间时
        停止时间分
        同步保持时间
        总数
    End Enum

    ''' <summary>
    ''' Only two members before 总数 (2): 发电机组开机延时时间 at 2400 and 发电机组停止延时时间 at 2401.
    ''' </summary>
    Public Enum Config_2400
        发电机组开机延时时间
        发电机组停止延时时间
        总数
    End Enum


    ''' <summary>
    ''' The 定时开机 entries take 0 to 7, 定时开机月选择 8, reserved 9 to 14, and the 不开机 entries 15 to 22, so
    ''' 总数 is 23. The trailing '=n notes agree with the implicit counting, and blank lines do not
    ''' change any value.
    ''' </summary>
    Public Enum Config_2600
        定时开机使能设置
        定时开机帯载设置
        定时开机循环选择
        定时开机每月_日设置
        定时开机每周_设置
        定时开机时间小时
        定时开机时间分钟
        定时开机运行时间

        定时开机月选择  '=8 
        保留9   '=9 
        保留10   '=10 
        保留11   '=11 
        保留12   '=12 
        保留13   '=13 
        保留14   '=14 

        定时不开机月选择   '==15 
        不开机使能设置   '=16 
        不开机循环选择   '=17 
        不开机每月_日设置   '=18 
        不开机每周_设置   '=19 
        不开机时间小时   '=20 
        不开机时间分钟   '=21 
        不开机持续时间   '=22 
        总数                             '=23 

    End Enum

    ''' <summary>
    ''' Fifty-five offsets. From 35 on, the members form four groups of four starting at 35, 39, 43
    ''' and 47. Each group is an enable, a threshold, a reserved slot and a delay, followed by the
    ''' 逆功率 entries at 51 to 54.
    ''' </summary>
    Public Enum Config_2800
        电流监测使能
        电流互感器变比
        ''' <summary>
        ''' S1满载电流 and S2满载电流 take 2 and 3, addresses 2802 and 2803.
        ''' </summary>
        S1满载电流
        S2满载电流
        ''' <summary>
        ''' S1最大有功功率 is 4 and S2最大有功功率 5, addresses 2804 and 2805.
        ''' </summary>
        S1最大有功功率
        S2最大有功功率
        过流保护使能
        过载电流
        过流保护动作
        过流延时类型选择
        定时延时设置_延时值
        反时限延时设置_延时倍率
        电梯控制使能
        电梯延时
        过负荷闭锁
        ''' <summary>
        ''' QTIE跳闸 follows the fifteen members from 0 to 14, so its implicit value is 15, address
        ''' 2815, as its note says.
        ''' </summary>
        QTIE跳闸  '==15 
        保留16   '=16 
        非重要负载NEL跳闸使能   '=17 
        ''' <summary>
        ''' The NEL trip settings form adjacent value/delay pairs: trip 1 at 18 and 19, trip 2 at 20
        ''' and 21, then the return entries at 22 to 24.
        ''' </summary>
        NEL过功率跳闸1设置值   '=18 
        NEL过功率跳闸1延时   '=19 
        NEL过功率跳闸2设置值   '=20 
        NEL过功率跳闸2延时   '=21 
        NEL过功率返回使能   '=22 
        NEL过功率返回设置值   '=23 
        NEL过功率返回延时   '=24 
        非重要负载NEL个数   '=25 
        市电带载时NEL使能   '=26 
        保留27   '=27 
        保留28   '=28 
        保留29   '=29 
        接地电流检测使能   '=30 
        接地电流故障设置值   '=31 
        接地电流故障返回值   '=32 
        接地电流故障延时值   '=33 
        接地故障报警动作


        ''' <summary>
        ''' The first four-slot group: enable 35, threshold 36, reserved 37, delay 38. The addresses
        ''' are 2835 to 2838.
        ''' </summary>
        S1负荷自动卸载设置使能           '=35 
        S1卸载门限值          '=36 
        保留37                '=37 
        ''' <summary>
        ''' The delay sits at 38, not 37, because 保留37 takes the slot after the threshold.
        ''' </summary>
        S1卸载延时            '=38 

        ''' <summary>
        ''' The S2 group repeats the S1 layout 4 higher, so S2卸载门限值 is 40 against S1卸载门限值's 36.
        ''' </summary>
        S2负荷自动卸载设置使能           '=39 
        S2卸载门限值          '=40 
        保留41                '=41 
        S2卸载延时            '=42 

        ''' <summary>
        ''' The recovery groups start at 43 for S1 and 47 for S2, in the same enable, threshold,
        ''' reserved, delay order.
        ''' </summary>
        S1负荷恢复带载设置使能           '=43 
        S1带载门限值          '=44 
        保留45                '=45 
        S1带载延时            '=46 

        S2负荷恢复带载设置使能           '=47 
        S2带载门限值          '=48 
        保留49                '=49 
        ''' <summary>
        ''' S2带载延时 is 50. The four 逆功率 entries follow at 51 to 54, and 总数 lands at 55.
        ''' </summary>
        S2带载延时            '=50 

        逆功率检测使能        '=51 
        逆功率检测设置值      '=52 
        逆功率检测返回值      '=53 
        逆功率检测延时值      '=54 
        总数                            '=55 

    End Enum

    ''' <summary>
    ''' Twelve inputs, each with two offsets, 设置 first and then 有效类型. Input n's 设置 is at 2n − 2 and
    ''' its 有效类型 at 2n − 1. For input 5 that is 8 and 9, addresses 3008 and 3009. 总数 is 24.
    ''' </summary>
    Public Enum Config_3000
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
    ''' The per-port order is the reverse of Config_3000: 有效类型 comes first, at 2n − 2, and 设置 at 2n
    ''' − 1. Output 13 therefore takes 24 and 25. Custom group g then starts at 26 + 6(g − 1) with
    ''' six slots, so group 6 spans 56 to 61 and 总数 is 62.
    ''' </summary>
    Public Enum Config_3200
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
        输出口13有效类型
        输出口13设置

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
    End Enum
    ''' <summary>
    ''' Offsets 5 to 13 carry the same names, in the same order, as Config_Communication_3405's 0 to
    ''' 8, and resolve to the same addresses. 关于描述1_k is at 15 + k and 关于描述2_k at 25 + k, so 关于描述2_9
    ''' is 34, address 3434.
    ''' </summary>
    Public Enum Config_3400
        模块上电模式
        模块地址
        语言选择
        口令设置
        保留4
        通信口1波特率_保留
        通信口1停止位_保留
        通信口1奇偶校验_保留
        通信口2波特率_保留
        通信口2停止位_保留
        通信口2奇偶校验_保留
        保留11
        通信口1遥调遥控使能_保留
        通信口2遥调遥控使能_保留
        保留14

        关于描述1_0
        关于描述1_1
        关于描述1_2
        关于描述1_3
        关于描述1_4

        关于描述1_5
        关于描述1_6
        关于描述1_7
        关于描述1_8
        关于描述1_9

        关于描述2_0
        关于描述2_1
        关于描述2_2
        关于描述2_3
        关于描述2_4

        关于描述2_5
        关于描述2_6
        关于描述2_7
        关于描述2_8
        关于描述2_9

        总数
    End Enum


    ''' <summary>
    ''' 总数 is fixed at 20, which matches the twenty members 0 to 19. Adding a member after 保留19
    ''' would not move 总数, and the block would then overlap Addr_Config_4021 at 4020.
    ''' </summary>
    Public Enum Config_4000
        逐级投切控制使能
        控制方式
        ''' <summary>
        ''' L1负载优先级个数 and L2负载优先级个数 are 2 and 3, addresses 4002 and 4003.
        ''' </summary>
        L1负载优先级个数
        L2负载优先级个数

        检测开关反馈输入使能
        合分闸时间固定使能
        开关合闸时间
        开关分闸时间
        开关转换间隔时间
        保留9
        分闸控制使能
        负载开关投切失败动作
        手动模式逐级投切方式
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19
        总数 = 20
    End Enum

    ''' <summary>
    ''' Twenty offsets, 0 to 19, with the 描述 entries at 10 to 19. 总数 is set to 480, which is 24
    ''' times the twenty listed offsets, and 4020 + 480 reaches 4500 exactly. Here the 保留 names do
    ''' not equal their values: 保留23 is 2 and 保留26 is 5.
    ''' </summary>
    Public Enum Config_4021
        标号                     '=0 
        组别1                 '=1 
        保留23  '=2 
        组别2          '=3 
        优先级                  '=4 
        保留26  '=5 
        保留27   '=6 
        保留28   '=7 
        保留29   '=8 
        保留30   '=9 

        描述1              '=10 
        描述2              '=11 
        描述3              '=12 
        描述4              '=13 
        描述5              '=14 
        描述6              '=15 
        描述7              '=16 
        描述8              '=17 
        描述9              '=18 
        描述10                          '=19 
        总数 = 480

    End Enum

    ''' <summary>
    ''' Three module-level entries (0 to 2), then sixteen ports with 设置 at 2n + 1 and 有效类型 at 2n +
    ''' 2, so port 16 takes 33 and 34. Reserved slots 35 to 39 follow. That makes forty offsets, and
    ''' 总数 is set to 240, which is six times forty, ending the block at 4739.
    ''' </summary>
    Public Enum Config_4500
        输入扩展模块1使能设置
        输入扩展模块1通信失败动作
        输入扩展模块1通信模块地址
        输入扩展模块1输入口1设置
        输入扩展模块1输入口1有效类型

        输入扩展模块1输入口2设置
        输入扩展模块1输入口2有效类型

        输入扩展模块1输入口3设置
        输入扩展模块1输入口3有效类型

        输入扩展模块1输入口4设置
        输入扩展模块1输入口4有效类型

        输入扩展模块1输入口5设置
        输入扩展模块1输入口5有效类型

        输入扩展模块1输入口6设置
        输入扩展模块1输入口6有效类型

        输入扩展模块1输入口7设置
        输入扩展模块1输入口7有效类型

        输入扩展模块1输入口8设置
        输入扩展模块1输入口8有效类型

        输入扩展模块1输入口9设置
        输入扩展模块1输入口9有效类型

        输入扩展模块1输入口10设置
        输入扩展模块1输入口10有效类型

        输入扩展模块1输入口11设置
        输入扩展模块1输入口11有效类型

        输入扩展模块1输入口12设置
        输入扩展模块1输入口12有效类型

        输入扩展模块1输入口13设置
        输入扩展模块1输入口13有效类型

        输入扩展模块1输入口14设置
        输入扩展模块1输入口14有效类型

        输入扩展模块1输入口15设置
        输入扩展模块1输入口15有效类型

        输入扩展模块1输入口16设置
        输入扩展模块1输入口16有效类型

        保留35
        保留36
        保留37
        保留38
        保留39
        总数 = 240


    End Enum
    ''' <summary>
    ''' Same forty-offset shape as Config_4500, but each port lists 有效类型 first, at 2n + 1, and 设置 at
    ''' 2n + 2. 总数 is set to 160, which is four times forty, ending at 4959.
    ''' </summary>
    Public Enum Config_4800
        输出扩展模块1使能设置                         '=0 
        输出扩展模块1通信失败动作                     '=1 
        输出扩展模块1通信模块地址                     '=2 
        输出扩展模块1输出口1有效类型                  '=3 
        输出扩展模块1输出口1设置                      '=4 
        输出扩展模块1输出口2有效类型                  '=5 
        输出扩展模块1输出口2设置                      '=6 
        输出扩展模块1输出口3有效类型                  '=7 
        输出扩展模块1输出口3设置                      '=8 
        输出扩展模块1输出口4有效类型                  '=9 
        输出扩展模块1输出口4设置                      '=10 
        输出扩展模块1输出口5有效类型                  '=11 
        输出扩展模块1输出口5设置                      '=12 
        输出扩展模块1输出口6有效类型                  '=13 
        输出扩展模块1输出口6设置                      '=14 
        输出扩展模块1输出口7有效类型                  '=15 
        输出扩展模块1输出口7设置                      '=16 
        输出扩展模块1输出口8有效类型                  '=17 
        输出扩展模块1输出口8设置                      '=18 
        输出扩展模块1输出口9有效类型                  '=19 
        输出扩展模块1输出口9设置                      '=20 
        输出扩展模块1输出口10有效类型                 '=21 
        输出扩展模块1输出口10设置                     '=22 
        输出扩展模块1输出口11有效类型                 '=23 
        输出扩展模块1输出口11设置                     '=24 
        输出扩展模块1输出口12有效类型                 '=25 
        输出扩展模块1输出口12设置                     '=26 
        输出扩展模块1输出口13有效类型                 '=27 
        输出扩展模块1输出口13设置                     '=28 
        输出扩展模块1输出口14有效类型                 '=29 
        输出扩展模块1输出口14设置                     '=30 
        输出扩展模块1输出口15有效类型                 '=31 
        输出扩展模块1输出口15设置                     '=32 
        输出扩展模块1输出口16有效类型                 '=33 
        输出扩展模块1输出口16设置                     '=34 
        保留35                                    '=35 
        保留36                                    '=36 
        保留37                                    '=37 
        保留38                                    '=38 
        保留39                                    '=39 
        总数 = 160
    End Enum


    ''' <summary>
    ''' Eleven offsets, 0 to 10, so 总数 is 11 and the block ends at 5010.
    ''' </summary>
    Public Enum Config_5000
        ''' <summary>
        ''' Implicit value 0, address 5000. 保留1 follows at 1.
        ''' </summary>
        PT断线通信检测使能     '= 821 ,封禁
        保留1                  '= 821 ,封禁
        保留2                  '=2 
        ''' <summary>
        ''' PT断线延时 is 3, address 5003.
        ''' </summary>
        PT断线延时             '=3 ,封禁
        最大线电压比较系数     '=4 ,封禁
        最大电流比较系数       '=5 ,封禁
        线电压幅值差比较系数   '=6 ,封禁
        ''' <summary>
        ''' PT断线复位电压比较系数 is 7, address 5007.
        ''' </summary>
        PT断线复位电压比较系数 '=7 ,封禁
        保留8                  '=8 
        保留9                  '=9 
        保留10                 '=10 ,封禁
        总数                   '=11 ,封禁
    End Enum
    ''' <summary>
    ''' Nine offsets, and each offset k has the same name as Config_3400's member k + 5. 3405 + k
    ''' and 3400 + (k + 5) are the same address. The values still differ between the two enums
    ''' (通信口2奇偶校验_保留 is 5 here and 10 there), so the offset must come from the enum that matches the
    ''' base.
    ''' </summary>
    Public Enum Config_Communication_3405
        通信口1波特率_保留            '=0 
        通信口1停止位_保留            '=1 
        通信口1奇偶校验_保留          '=2 
        通信口2波特率_保留            '=3 
        通信口2停止位_保留            '=4 
        通信口2奇偶校验_保留          '=5 
        保留11                        '=6
        通信口1遥调遥控使能_保留      '=7 
        通信口2遥调遥控使能_保留      '=8 
        总数                          '=9 
    End Enum

    '===================================================================监视
    Public Enum JianKong
        ''' <summary>
        ''' Each member JianKongN has value N and shares its name with the enum type JianKongN.
        ''' JianKong.JianKong3 is the value 3, giving address 503, while a bare JianKong3 names the
        ''' enum type.
        ''' </summary>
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
        ''' <summary>
        ''' JianKong10 is 10, address 510. The JianKongN types are declared in text order (0, 1,
        ''' 10…19, 2, …), which has no effect on any value.
        ''' </summary>
        JianKong10
        JianKong11
        JianKong12
        JianKong13
        JianKong14
        JianKong15
        JianKong16
        JianKong17
        JianKong18
        JianKong19
        JianKong20
        JianKong21
        JianKong22
        JianKong23
        JianKong24
        JianKong25
        JianKong26
        JianKong27
        JianKong28
        JianKong29
        JianKong30
        JianKong31
        JianKong32
        JianKong33
        JianKong34
        JianKong35
        JianKong36
        JianKong37
        JianKong38
        JianKong39
        JianKong40
        JianKong41
        JianKong42
        ''' <summary>
        ''' The last member, 43, gives address 543, and 总数 follows at 44.
        ''' </summary>
        JianKong43
        总数
    End Enum

    '===================================================================监视
    Public Enum JianKong0
        公共报警                '=0
        公共警告报警            '=1
        公共故障报警            '=2
        保留3
        保留4
        保留5
        音响报警                '=6        
        保留7
        自动模式                '=8    
        就地模式                '=9    
        ''' <summary>
        ''' S1主用 and S2主用 are 10 and 11 within JianKong0, whose values all lie in 0 to 15.
        ''' </summary>
        S1主用                  '=10   
        S2主用                  '=11   
        合环模式                '=12   
        远控模式                '=13   
        保留14
        发电机组开机输出        '=15       
        总数                    '=16           
    End Enum
    ''' <summary>
    ''' Sixteen values, 0 to 15: three status entries, reserved 3 to 7, then the fault entries 8 to
    ''' 15. JianKong2 uses the same positions for S2.
    ''' </summary>
    Public Enum JianKong1
        S1电压正常         '=0 
        S1电压异常         '=1 
        S1电压瞬时异常     '=2 
        保留3               '=3 
        保留4               '=4 
        保留5               '=5 
        保留6               '=6 
        保留7               '=7 
        ''' <summary>
        ''' The fault entries run from 8 (S1电压无) to 15 (S1逆功率), in the same order as JianKong2's S2
        ''' entries.
        ''' </summary>
        S1电压无           '=8 
        S1电压过高         '=9 
        S1电压过低         '=10 
        S1频率过高         '=11 
        S1频率过低         '=12 
        S1缺相             '=13 
        S1逆相序           '=14 
        S1逆功率            '=15      
        总数                       '=16            
    End Enum

    ''' <summary>
    ''' Only 2, 3, 7, 10 and 11 are named. The rest are reserved, so 总数 still counts all sixteen.
    ''' </summary>
    Public Enum JianKong10
        保留0
        保留1
        QTIE合闸控制输出
        QTIE分闸控制输出
        保留4
        保留5
        保留6
        QTIE开关合闸状态
        保留8
        保留9
        QS1QTIE合闸禁止
        QS2QTIE合闸禁止
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum

    ''' <summary>
    ''' Input modules 1 to 6 take 0 to 5, reserved 6 and 7, and output modules 1 to 4 take 8 to 11.
    ''' S1/S2逆功率故障 follow at 12 and 13, and L1/L2投切失败故障 at 14 and 15.
    ''' </summary>
    Public Enum JianKong11
        扩展输入模块1通信故障
        扩展输入模块2通信故障
        扩展输入模块3通信故障
        扩展输入模块4通信故障
        扩展输入模块5通信故障
        扩展输入模块6通信故障

        保留6
        保留7

        扩展输出模块1通信故障
        扩展输出模块2通信故障
        扩展输出模块3通信故障
        扩展输出模块4通信故障

        S1逆功率故障
        S2逆功率故障

        L1负载开关投切失败故障
        L2负载开关投切失败故障
        总数
    End Enum

    ''' <summary>
    ''' Same positions as JianKong11, except 负载开关脱扣 fills 6, which is reserved there. 保留12 and 保留13
    ''' sit where JianKong11 has the 逆功率 entries.
    ''' </summary>
    Public Enum JianKong12
        扩展输入模块1通信警告
        扩展输入模块2通信警告
        扩展输入模块3通信警告
        扩展输入模块4通信警告
        扩展输入模块5通信警告
        扩展输入模块6通信警告

        负载开关脱扣
        保留7

        扩展输出模块1通信警告
        扩展输出模块2通信警告
        扩展输出模块3通信警告
        扩展输出模块4通信警告

        保留12
        保留13

        ''' <summary>
        ''' L1 and L2投切失败警告 are 14 and 15, matching the 故障 entries' positions in JianKong11.
        ''' </summary>
        L1负载开关投切失败警告
        L2负载开关投切失败警告
        总数
    End Enum
    ''' <summary>
    ''' Only 0 to 3 are named. The twelve reserved members keep 总数 at 16.
    ''' </summary>
    Public Enum JianKong13
        S1负荷智能卸载
        S2负荷智能卸载
        S1负荷恢复带载
        S2负荷恢复带载
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum

    ''' <summary>
    ''' 扩展输入口n状态 is n − 1, so port 16 is 15. JianKong15 to JianKong19 repeat the same member names,
    ''' which is allowed because each enum is its own type.
    ''' </summary>
    Public Enum JianKong14
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum
    ''' <summary>
    ''' Same layout as JianKong14, 扩展输入口1状态 at 0 through 扩展输入口16状态 at 15. Editing one of these enums
    ''' does not change the others.
    ''' </summary>
    Public Enum JianKong15
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum
    ''' <summary>
    ''' Same 0 to 15 port layout. Values come from the enum type named in the expression, not from
    ''' the shared member name.
    ''' </summary>
    Public Enum JianKong16
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum
    ''' <summary>
    ''' Same sixteen-port layout, 总数 16.
    ''' </summary>
    Public Enum JianKong17
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum
    ''' <summary>
    ''' Same sixteen-port layout, 总数 16.
    ''' </summary>
    Public Enum JianKong18
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum

    ''' <summary>
    ''' The last of the six identical input-port enums, JianKong14 to JianKong19.
    ''' </summary>
    Public Enum JianKong19
        扩展输入口1状态
        扩展输入口2状态
        扩展输入口3状态
        扩展输入口4状态
        扩展输入口5状态
        扩展输入口6状态
        扩展输入口7状态
        扩展输入口8状态
        扩展输入口9状态
        扩展输入口10状态
        扩展输入口11状态
        扩展输入口12状态
        扩展输入口13状态
        扩展输入口14状态
        扩展输入口15状态
        扩展输入口16状态
        总数
    End Enum
    ''' <summary>
    ''' Mirrors JianKong1 position for position. For example, S2电压过高 is 9, like S1电压过高.
    ''' </summary>
    Public Enum JianKong2
        S2电压正常         '=0 
        S2电压异常         '=1 
        S2电压瞬时异常     '=2 
        保留3               '=3 
        保留4               '=4 
        保留5               '=5 
        保留6               '=6 
        保留7               '=7 
        S2电压无           '=8 
        S2电压过高         '=9 
        S2电压过低         '=10 
        S2频率过高         '=11 
        S2频率过低         '=12 
        S2缺相             '=13 
        S2逆相序           '=14 
        ''' <summary>
        ''' S2逆功率 is 15, the last named position before 总数.
        ''' </summary>
        S2逆功率                  '=15 
        总数                           '=16           

    End Enum
    ''' <summary>
    ''' 扩展输出口n状态 is n − 1. JianKong21, JianKong22 and JianKong43 repeat this layout under their own
    ''' types.
    ''' </summary>
    Public Enum JianKong20
        扩展输出口1状态                '=0
        扩展输出口2状态                '=1
        扩展输出口3状态                '=2
        扩展输出口4状态                '=3
        扩展输出口5状态                '=4
        扩展输出口6状态                '=5
        扩展输出口7状态                '=6
        扩展输出口8状态                '=7
        扩展输出口9状态                '=8
        扩展输出口10状态               '=9
        扩展输出口11状态               '=10
        扩展输出口12状态               '=11
        扩展输出口13状态               '=12
        扩展输出口14状态               '=13
        扩展输出口15状态               '=14
        扩展输出口16状态               '=15       
        总数                           '=16              
    End Enum

    ''' <summary>
    ''' Same output-port layout as JianKong20, 0 to 15.
    ''' </summary>
    Public Enum JianKong21
        扩展输出口1状态                '=0
        扩展输出口2状态                '=1
        扩展输出口3状态                '=2
        扩展输出口4状态                '=3
        扩展输出口5状态                '=4
        扩展输出口6状态                '=5
        扩展输出口7状态                '=6
        扩展输出口8状态                '=7
        扩展输出口9状态                '=8
        扩展输出口10状态               '=9
        扩展输出口11状态               '=10
        扩展输出口12状态               '=11
        扩展输出口13状态               '=12
        扩展输出口14状态               '=13
        扩展输出口15状态               '=14
        扩展输出口16状态               '=15       
        总数                           '=16              
    End Enum

    ''' <summary>
    ''' Same output-port layout, 总数 16.
    ''' </summary>
    Public Enum JianKong22
        扩展输出口1状态                '=0
        扩展输出口2状态                '=1
        扩展输出口3状态                '=2
        扩展输出口4状态                '=3
        扩展输出口5状态                '=4
        扩展输出口6状态                '=5
        扩展输出口7状态                '=6
        扩展输出口8状态                '=7
        扩展输出口9状态                '=8
        扩展输出口10状态               '=9
        扩展输出口11状态               '=10
        扩展输出口12状态               '=11
        扩展输出口13状态               '=12
        扩展输出口14状态               '=13
        扩展输出口15状态               '=14
        扩展输出口16状态               '=15       
        总数                           '=16              
    End Enum

    ''' <summary>
    ''' Switches 1 to 12 take 0 to 11 and 12 to 15 are reserved. The same layout repeats through
    ''' JianKong23 to JianKong34 and JianKong37 to JianKong42.
    ''' </summary>
    Public Enum JianKong23
        负载1开关1合闸失败   '=0 
        负载1开关2合闸失败   '=1 
        负载1开关3合闸失败   '=2 
        负载1开关4合闸失败   '=3 
        负载1开关5合闸失败   '=4 
        负载1开关6合闸失败   '=5 
        负载1开关7合闸失败   '=6 
        负载1开关8合闸失败   '=7 
        负载1开关9合闸失败   '=8 
        负载1开关10合闸失败  '=9 
        负载1开关11合闸失败  '=10 
        负载1开关12合闸失败  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15 
        总数                  '=16       
    End Enum

    ''' <summary>
    ''' The 负载2 counterpart of JianKong23. 负载2开关n合闸失败 is n − 1.
    ''' </summary>
    Public Enum JianKong24
        负载2开关1合闸失败   '=0 
        负载2开关2合闸失败   '=1 
        负载2开关3合闸失败   '=2 
        负载2开关4合闸失败   '=3 
        负载2开关5合闸失败   '=4 
        负载2开关6合闸失败   '=5 
        负载2开关7合闸失败   '=6 
        负载2开关8合闸失败   '=7 
        负载2开关9合闸失败   '=8 
        负载2开关10合闸失败  '=9 
        负载2开关11合闸失败  '=10 
        负载2开关12合闸失败  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15
        总数                  '=16   
    End Enum

    ''' <summary>
    ''' 负载1 分闸失败 entries, switch n at n − 1.
    ''' </summary>
    Public Enum JianKong25
        负载1开关1分闸失败   '=0 
        负载1开关2分闸失败   '=1 
        负载1开关3分闸失败   '=2 
        负载1开关4分闸失败   '=3 
        负载1开关5分闸失败   '=4 
        负载1开关6分闸失败   '=5 
        负载1开关7分闸失败   '=6 
        负载1开关8分闸失败   '=7 
        负载1开关9分闸失败   '=8 
        负载1开关10分闸失败  '=9 
        负载1开关11分闸失败  '=10 
        负载1开关12分闸失败  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15
        总数                  '=16   
    End Enum
    ''' <summary>
    ''' 负载2 分闸失败 entries, same positions as JianKong25.
    ''' </summary>
    Public Enum JianKong26
        负载2开关1分闸失败   '=0 
        负载2开关2分闸失败   '=1 
        负载2开关3分闸失败   '=2 
        负载2开关4分闸失败   '=3 
        负载2开关5分闸失败   '=4 
        负载2开关6分闸失败   '=5 
        负载2开关7分闸失败   '=6 
        负载2开关8分闸失败   '=7 
        负载2开关9分闸失败   '=8 
        负载2开关10分闸失败  '=9 
        负载2开关11分闸失败  '=10 
        负载2开关12分闸失败  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15
        总数                  '=16   
    End Enum

    ''' <summary>
    ''' 负载1 脱扣 entries, switch n at n − 1.
    ''' </summary>
    Public Enum JianKong27
        负载1开关1脱扣 '=0 
        负载1开关2脱扣 '=1 
        负载1开关3脱扣 '=2 
        负载1开关4脱扣 '=3 
        负载1开关5脱扣 '=4 
        负载1开关6脱扣 '=5 
        负载1开关7脱扣 '=6 
        负载1开关8脱扣 '=7 
        负载1开关9脱扣 '=8 
        负载1开关10脱扣 '=9 
        负载1开关11脱扣 '=10 
        负载1开关12脱扣 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                  '=16  
    End Enum

    ''' <summary>
    ''' 负载2 脱扣 entries, same positions as JianKong27.
    ''' </summary>
    Public Enum JianKong28
        负载2开关1脱扣 '=0 
        负载2开关2脱扣 '=1 
        负载2开关3脱扣 '=2 
        负载2开关4脱扣 '=3 
        负载2开关5脱扣 '=4 
        负载2开关6脱扣 '=5 
        负载2开关7脱扣 '=6 
        负载2开关8脱扣 '=7 
        负载2开关9脱扣 '=8 
        负载2开关10脱扣 '=9 
        负载2开关11脱扣 '=10 
        负载2开关12脱扣 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                  '=16  
    End Enum

    ''' <summary>
    ''' 负载1 合闸输出 entries. JianKong30 holds the 负载2 set at the same positions.
    ''' </summary>
    Public Enum JianKong29
        负载1开关1合闸输出 '=0 
        负载1开关2合闸输出 '=1 
        负载1开关3合闸输出 '=2 
        负载1开关4合闸输出 '=3 
        负载1开关5合闸输出 '=4 
        负载1开关6合闸输出 '=5 
        负载1开关7合闸输出 '=6 
        负载1开关8合闸输出 '=7 
        负载1开关9合闸输出 '=8 
        负载1开关10合闸输出 '=9 
        负载1开关11合闸输出 '=10 
        负载1开关12合闸输出 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                 '=16   
    End Enum

    ''' <summary>
    ''' Sixteen fault entries, 0 to 15, with no reserved slot. Any new entry would push 总数 past 16.
    ''' </summary>
    Public Enum JianKong3
        开关转换失败                  '=0
        ''' <summary>
        ''' S1合闸失败 and S1分闸失败 are 1 and 2. The S2 pair follows at 4 and 5, after 接地故障 at 3.
        ''' </summary>
        S1合闸失败                   '=1
        S1分闸失败                  '=2
        接地故障                  '=3

        S2合闸失败                  '=4
        S2分闸失败                  '=5
        ''' <summary>
        ''' QS1 and QS2接地过流故障 are 6 and 7. The S1/S2负载过流跳闸 pair follows at 8 and 9.
        ''' </summary>
        QS1接地过流故障                '=6
        QS2接地过流故障                '=7
        S1负载过流跳闸               '=8
        S2负载过流跳闸              '=9
        强制分断故障报警               '=10
        ''' <summary>
        ''' S1 and S2发电机组故障 are 11 and 12.
        ''' </summary>
        S1发电机组故障           '=11
        S2发电机组故障           '=12
        开关脱扣故障报警               '=13
        同步失败故障 '=14
        ''' <summary>
        ''' QTIE开关脱扣故障 takes the last position, 15.
        ''' </summary>
        QTIE开关脱扣故障                '=15
        总数                        '=16           
    End Enum

    ''' <summary>
    ''' 负载2 合闸输出, switch n at n − 1.
    ''' </summary>
    Public Enum JianKong30
        负载2开关1合闸输出 '=0 
        负载2开关2合闸输出 '=1 
        负载2开关3合闸输出 '=2 
        负载2开关4合闸输出 '=3 
        负载2开关5合闸输出 '=4 
        负载2开关6合闸输出 '=5 
        负载2开关7合闸输出 '=6 
        负载2开关8合闸输出 '=7 
        负载2开关9合闸输出 '=8 
        负载2开关10合闸输出 '=9 
        负载2开关11合闸输出 '=10 
        负载2开关12合闸输出 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                 '=16   
    End Enum

    ''' <summary>
    ''' The member names carry no 负载1/负载2 prefix and are identical to JianKong32's, so only the enum
    ''' type tells the two apart.
    ''' </summary>
    Public Enum JianKong31
        负载开关1分闸输出 '=0 
        负载开关2分闸输出 '=1 
        负载开关3分闸输出 '=2 
        负载开关4分闸输出 '=3 
        负载开关5分闸输出 '=4 
        负载开关6分闸输出 '=5 
        负载开关7分闸输出 '=6 
        负载开关8分闸输出 '=7 
        负载开关9分闸输出 '=8 
        负载开关10分闸输出 '=9 
        负载开关11分闸输出 '=10 
        负载开关12分闸输出 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                 '=16   
    End Enum
    ''' <summary>
    ''' Same names and values as JianKong31.
    ''' </summary>
    Public Enum JianKong32
        负载开关1分闸输出 '=0 
        负载开关2分闸输出 '=1 
        负载开关3分闸输出 '=2 
        负载开关4分闸输出 '=3 
        负载开关5分闸输出 '=4 
        负载开关6分闸输出 '=5 
        负载开关7分闸输出 '=6 
        负载开关8分闸输出 '=7 
        负载开关9分闸输出 '=8 
        负载开关10分闸输出 '=9 
        负载开关11分闸输出 '=10 
        负载开关12分闸输出 '=11 
        保留12  '=12 
        保留13  '=13 
        保留14  '=14 
        保留15  '=15 
        总数                 '=16     
    End Enum

    ''' <summary>
    ''' 负载1 合闸状态, switch n at n − 1.
    ''' </summary>
    Public Enum JianKong33
        负载1开关1合闸状态           '=0 
        负载1开关2合闸状态           '=1 
        负载1开关3合闸状态           '=2 
        负载1开关4合闸状态           '=3 
        负载1开关5合闸状态           '=4 
        负载1开关6合闸状态           '=5 
        负载1开关7合闸状态           '=6 
        负载1开关8合闸状态           '=7 
        负载1开关9合闸状态           '=8 
        负载1开关10合闸状态          '=9 
        负载1开关11合闸状态          '=10 
        负载1开关12合闸状态          '=11 
        保留12                        '=12 
        保留13                        '=13 
        保留14                        '=14 
        保留15                        '=15 
        总数                          '=16           
    End Enum

    ''' <summary>
    ''' 负载2 合闸状态, same positions as JianKong33.
    ''' </summary>
    Public Enum JianKong34
        负载2开关1合闸状态           '=0 
        负载2开关2合闸状态           '=1 
        负载2开关3合闸状态           '=2 
        负载2开关4合闸状态           '=3 
        负载2开关5合闸状态           '=4 
        负载2开关6合闸状态           '=5 
        负载2开关7合闸状态           '=6 
        负载2开关8合闸状态           '=7 
        负载2开关9合闸状态           '=8 
        负载2开关10合闸状态          '=9 
        负载2开关11合闸状态          '=10 
        负载2开关12合闸状态          '=11 
        保留12                        '=12 
        保留13                        '=13 
        保留14                        '=14 
        保留15                        '=15 
        总数                          '=16           

    End Enum

    ''' <summary>
    ''' Same names and values as JianKong36. The enum type is what distinguishes them.
    ''' </summary>
    Public Enum JianKong35
        负载开关1在工作位   '=0 
        负载开关2在工作位   '=1 
        负载开关3在工作位   '=2 
        负载开关4在工作位   '=3 
        负载开关5在工作位   '=4 
        负载开关6在工作位   '=5 
        负载开关7在工作位   '=6 
        负载开关8在工作位   '=7 
        负载开关9在工作位   '=8 
        负载开关10在工作位  '=9 
        负载开关11在工作位  '=10 
        负载开关12在工作位  '=11 
        保留12               '=12 
        保留13               '=13 
        保留14               '=14 
        保留15               '=15 
        总数                 '=16           

    End Enum

    ''' <summary>
    ''' Same 0 to 15 layout as JianKong35.
    ''' </summary>
    Public Enum JianKong36  ' mark
        负载开关1在工作位   '=0 
        负载开关2在工作位   '=1 
        负载开关3在工作位   '=2 
        负载开关4在工作位   '=3 
        负载开关5在工作位   '=4 
        负载开关6在工作位   '=5 
        负载开关7在工作位   '=6 
        负载开关8在工作位   '=7 
        负载开关9在工作位   '=8 
        负载开关10在工作位  '=9 
        负载开关11在工作位  '=10 
        负载开关12在工作位  '=11 
        保留12               '=12 
        保留13               '=13 
        保留14               '=14 
        保留15               '=15 
        总数                 '=16   
    End Enum
    ''' <summary>
    ''' 负载1 在试验位, switch n at n − 1.
    ''' </summary>
    Public Enum JianKong37      ' mark
        负载1开关1在试验位   '=0 
        负载1开关2在试验位   '=1 
        负载1开关3在试验位   '=2 
        负载1开关4在试验位   '=3 
        负载1开关5在试验位   '=4 
        负载1开关6在试验位   '=5 
        负载1开关7在试验位   '=6 
        负载1开关8在试验位   '=7 
        负载1开关9在试验位   '=8 
        负载1开关10在试验位  '=9 
        负载1开关11在试验位  '=10 
        负载1开关12在试验位  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15 
        总数                  '=16   
    End Enum

    ''' <summary>
    ''' 负载2 在试验位, same positions as JianKong37.
    ''' </summary>
    Public Enum JianKong38      ' mark
        负载2开关1在试验位   '=0 
        负载2开关2在试验位   '=1 
        负载2开关3在试验位   '=2 
        负载2开关4在试验位   '=3 
        负载2开关5在试验位   '=4 
        负载2开关6在试验位   '=5 
        负载2开关7在试验位   '=6 
        负载2开关8在试验位   '=7 
        负载2开关9在试验位   '=8 
        负载2开关10在试验位  '=9 
        负载2开关11在试验位  '=10 
        负载2开关12在试验位  '=11 
        保留12                '=12 
        保留13                '=13 
        保留14                '=14 
        保留15                '=15 
        总数                  '=16   
    End Enum
    ''' <summary>
    ''' 负载1_n智能卸载 is n − 1. JianKong40 repeats this for 负载2.
    ''' </summary>
    Public Enum JianKong39
        负载1_1智能卸载                  '=0
        负载1_2智能卸载                   '=1
        负载1_3智能卸载                   '=2
        负载1_4智能卸载                   '=3
        负载1_5智能卸载                   '=4
        负载1_6智能卸载                   '=5
        负载1_7智能卸载                   '=6
        负载1_8智能卸载                   '=7
        负载1_9智能卸载                   '=8
        负载1_10智能卸载                  '=9
        负载1_11智能卸载                  '=10
        负载1_12智能卸载                  '=11
        保留12                            '=12
        保留13                            '=13
        保留14                            '=14
        保留15                            '=15
        总数                              '=16

    End Enum
    ''' <summary>
    ''' Sixteen entries with only 10 reserved. S1PT断线 is 4 and S2PT断线 6, with 同步失败警告 between them at
    ''' 5.
    ''' </summary>
    Public Enum JianKong4
        S1负载过流警告         '=0 
        S2负载过流警告         '=1 
        强制分断警告           '=2 
        过载警报               '=3 
        S1PT断线              '=4 
        同步失败警告           '=5 
        S2PT断线               '=6 
        接地故障警告           '=7 
        电压采样断线           '=8 
        发电机组故障           '=9 
        保留10                  '=10 
        开关并联报警           '=11  
        ''' <summary>
        ''' QTIE合闸失败 and QTIE分闸失败 are 12 and 13. QS1 and QS2开关脱扣故障 follow at 14 and 15.
        ''' </summary>
        QTIE合闸失败           '=12  
        QTIE分闸失败           '=13  
        QS1开关脱扣故障        '=14  
        QS2开关脱扣故障        '=15  
        总数                   '=16          
    End Enum
    ''' <summary>
    ''' 负载2 counterpart of JianKong39, same positions.
    ''' </summary>
    Public Enum JianKong40
        负载2_1智能卸载                  '=0
        负载2_2智能卸载                   '=1
        负载2_3智能卸载                   '=2
        负载2_4智能卸载                   '=3
        负载2_5智能卸载                   '=4
        负载2_6智能卸载                   '=5
        负载2_7智能卸载                   '=6
        负载2_8智能卸载                   '=7
        负载2_9智能卸载                   '=8
        负载2_10智能卸载                  '=9
        负载2_11智能卸载                  '=10
        负载2_12智能卸载                  '=11
        保留12                            '=12
        保留13                            '=13
        保留14                            '=14
        保留15                            '=15
        总数                              '=16
    End Enum
    ''' <summary>
    ''' 负载1_n恢复卸载 is n − 1.
    ''' </summary>
    Public Enum JianKong41
        负载1_1恢复卸载                   '=0
        负载1_2恢复卸载                   '=1
        负载1_3恢复卸载                   '=2
        负载1_4恢复卸载                   '=3
        负载1_5恢复卸载                   '=4
        负载1_6恢复卸载                   '=5
        负载1_7恢复卸载                   '=6
        负载1_8恢复卸载                   '=7
        负载1_9恢复卸载                   '=8
        负载1_10恢复卸载                  '=9
        负载1_11恢复卸载                  '=10
        负载1_12恢复卸载                  '=11
        保留12                            '=12
        保留13                            '=13
        保留14                            '=14
        保留15                            '=15
        总数                              '=16
    End Enum
    ''' <summary>
    ''' 负载2 counterpart of JianKong41.
    ''' </summary>
    Public Enum JianKong42
        负载2_1恢复卸载                   '=0
        负载2_2恢复卸载                   '=1
        负载2_3恢复卸载                   '=2
        负载2_4恢复卸载                   '=3
        负载2_5恢复卸载                   '=4
        负载2_6恢复卸载                   '=5
        负载2_7恢复卸载                   '=6
        负载2_8恢复卸载                   '=7
        负载2_9恢复卸载                   '=8
        负载2_10恢复卸载                  '=9
        负载2_11恢复卸载                  '=10
        负载2_12恢复卸载                  '=11
        保留12                            '=12
        保留13                            '=13
        保留14                            '=14
        保留15                            '=15
        总数                              '=16
    End Enum
    ''' <summary>
    ''' Same output-port layout as JianKong20, 0 to 15.
    ''' </summary>
    Public Enum JianKong43
        扩展输出口1状态                '=0
        扩展输出口2状态                '=1
        扩展输出口3状态                '=2
        扩展输出口4状态                '=3
        扩展输出口5状态                '=4
        扩展输出口6状态                '=5
        扩展输出口7状态                '=6
        扩展输出口8状态                '=7
        扩展输出口9状态                '=8
        扩展输出口10状态               '=9
        扩展输出口11状态               '=10
        扩展输出口12状态               '=11
        扩展输出口13状态               '=12
        扩展输出口14状态               '=13
        扩展输出口15状态               '=14
        扩展输出口16状态               '=15       
        总数                           '=16              
    End Enum

    ''' <summary>
    ''' Twelve inputs at 0 to 11, the same count as Config_3000's twelve input pairs. 12 to 15 are
    ''' reserved.
    ''' </summary>
    Public Enum JianKong5
        可编程输入口1状态        '=0
        可编程输入口2状态        '=1
        可编程输入口3状态        '=2
        可编程输入口4状态        '=3
        可编程输入口5状态        '=4
        可编程输入口6状态        '=5
        可编程输入口7状态        '=6
        可编程输入口8状态        '=7
        可编程输入口9状态        '=8
        可编程输入口10状态        '=9
        可编程输入口11状态        '=10
        可编程输入口12状态        '=11
        保留12       '=12  
        保留13       '=13  
        保留14       '=14  
        保留15       '=15   
        总数         '=16
    End Enum

    ''' <summary>
    ''' Outputs 1 to 12 take 0 to 11, but outputs 13 and 14 take 14 and 15, because the two 供电
    ''' entries sit in between.
    ''' </summary>
    Public Enum JianKong6
        可编程输出口1状态        '=0
        可编程输出口2状态        '=1
        可编程输出口3状态        '=2 
        可编程输出口4状态        '=3 
        可编程输出口5状态        '=4 
        可编程输出口6状态        '=5 
        可编程输出口7状态        '=6 
        可编程输出口8状态        '=7 
        可编程输出口9状态        '=8 
        可编程输出口10状态        '=9 
        可编程输出口11状态        '=10 
        可编程输出口12状态        '=11 
        ''' <summary>
        ''' L供电输出口状态 is 12 and N供电输出口状态 13. This pushes 可编程输出口13状态 to 14.
        ''' </summary>
        L供电输出口状态           '=12      
        N供电输出口状态          '=13     
        可编程输出口13状态           '=14      
        可编程输出口14状态           '=15      
        总数                   '=16
    End Enum

    ''' <summary>
    ''' S1/S2 control outputs take 0 to 3, the switch states 4 and 5, reserved 6 to 11, and the four
    ''' start reasons 12 to 15.
    ''' </summary>
    Public Enum JianKong7
        S1合闸控制输出                         '=0 
        S1分闸控制输出                         '=1 
        S2合闸控制输出                         '=2 
        S2分闸控制输出                         '=3 
        S1开关合闸状态                         '=4 
        S2开关合闸状态                         '=5 
        保留6                                 '=6
        保留7                                 '=7 
        保留8                                 '=8 
        保留9                                 '=9 
        保留10                                '=10 
        保留11                                '=11 
        远端开机带载                           '=12 
        远端开机不带载                         '=13 
        市电异常开机                           '=14 
        定时开机                               '=15 
        总数                                   '=16 
    End Enum

    ''' <summary>
    ''' Start modes take 0 to 2. S1合闸禁止 and S2合闸禁止 are 12 and 13, and the two wait entries are 14
    ''' and 15.
    ''' </summary>
    Public Enum JianKong8
        循环模式开机                                    '=0 
        均衡运行模式开机                                '=1 
        主用模式开机                                    '=2 
        保留3                                           '=3 
        定时不开机                                      '=4 
        保留5                                          '=5 
        保留6                                          '=6 
        保留7                                          '=7 
        保留8                                          '=8 
        保留9                                          '=9 
        开机禁止                                        '=10 
        保留11                                         '=11 
        S1合闸禁止                                     '=12 
        S2合闸禁止                                     '=13 
        等待S1准备合闸PF输入                            '=14 
        等待S2准备合闸PF输入                            '=15 
        总数                                           '=16 
    End Enum

    ''' <summary>
    ''' NEL1 to NEL3跳闸控制 take 0 to 2. 电梯控制 is 5 and 逐级投切弹窗标志 6.
    ''' </summary>
    Public Enum JianKong9
        NEL1跳闸控制             '=0 
        NEL2跳闸控制             '=1 
        NEL3跳闸控制             '=2 
        保留3                    '=3 
        保留4                    '=4 
        电梯控制                 '=5 
        逐级投切弹窗标志         '=6 
        保留7                    '=7
        ''' <summary>
        ''' QTIE合闸禁止 is 8. S1供电QTIE禁合闸 and S2供电QTIE禁合闸 follow later at 13 and 14.
        ''' </summary>
        QTIE合闸禁止             '=8
        保留9                    '=9
        等待QTIE准备合闸PF输入   '=10
        自投自复                 '=11
        遥控禁止输入            '=12
        S1供电QTIE禁合闸         '=13
        S2供电QTIE禁合闸         '=14
        保留15                   '=15
        总数                     '=16
    End Enum

    '===================================================================监视

    Public Enum Monitor
        ''' <summary>
        ''' S1 voltages, phases and frequency take 0 to 9, with 10 to 19 reserved. The S2 set
        ''' repeats the order at 20 to 29, so each S2 value is its S1 counterpart plus 20: UA1 is 3
        ''' and UA2 is 23, address 1023.
        ''' </summary>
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
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19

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
        ''' The S1/S2 differences take 30 to 32 and the unbalance entries 33 and 34, before reserved
        ''' 35 to 39.
        ''' </summary>
        S1S2电压差
        S1S2频率差
        S1S2相位差
        S1电压不平衡度
        S2电压不平衡度
        保留35
        保留36
        保留37
        保留38
        保留39

        ''' <summary>
        ''' The S1 current and power block starts at 40. S1_A相电流 is 40, address 1040.
        ''' </summary>
        S1_A相电流             '= 821 ,封禁                                 
        S1_B相电流             '= 821 ,封禁                                 
        S1_C相电流             '= 821 ,封禁                                 
        N线电流_820保留项      '= 821 ,封禁                                 
        A相电流相位            '= 821 ,封禁                                 
        B相电流相位            '= 821 ,封禁                                 
        C相电流相位            '= 821 ,封禁                                 
        N线电流相位            '= 821 ,封禁                                 
        ''' <summary>
        ''' Each 低位 member directly precedes its 高位 partner, with 低位 on an even value. A相有功功率低位 is
        ''' 48 and 高位 49, addresses 1048 and 1049.
        ''' </summary>
        A相有功功率低位        '= 821 ,封禁                                 
        A相有功功率高位        '= 821 ,封禁                                 
        B相有功功率低位        '= 821 ,封禁                                 
        B相有功功率高位        '= 821 ,封禁                                 
        C相有功功率低位        '= 821 ,封禁                                 
        C相有功功率高位        '= 821 ,封禁  
        总有功功率低位         '= 821 ,封禁                                  
        总有功功率高位         '= 821 ,封禁                                 
        A相无功功率低位        '= 821 ,封禁                                 
        A相无功功率高位        '= 821 ,封禁                                 
        B相无功功率低位        '= 821 ,封禁                                 
        B相无功功率高位        '= 821 ,封禁                                 
        C相无功功率低位        '= 821 ,封禁                                 
        C相无功功率高位        '= 821 ,封禁
        总无功功率低位         '= 821 ,封禁                                  
        总无功功率高位         '= 821 ,封禁                                 
        A相视在功率低位        '= 821 ,封禁                                 
        A相视在功率高位        '= 821 ,封禁                                 
        B相视在功率低位        '= 821 ,封禁                                 
        B相视在功率高位        '= 821 ,封禁                                 
        C相视在功率低位        '= 821 ,封禁                                 
        C相视在功率高位        '= 821 ,封禁   
        总视在功率低位         '= 821 ,封禁                                  
        总视在功率高位         '= 821 ,封禁                                 
        ''' <summary>
        ''' The power factors take 72 to 75. 保留76 to 保留78 follow, with names equal to their values.
        ''' </summary>
        A相功率因数            '= 821 ,封禁                                 
        B相功率因数            '= 821 ,封禁                                 
        C相功率因数            '= 821 ,封禁                                 
        平均功率因数           '= 821 ,封禁
        保留76                 '=76   
        保留77                  '=77   
        保留78                  '=78   
        ''' <summary>
        ''' S1零序电流 is 79 and its percentage entry 80.
        ''' </summary>
        S1零序电流             '= 821 ,封禁
        S1零序电流占额定百分比 '= 821 ,封禁
        保留81                  '=81   
        保留82                  '=82   
 
        同步失败延时  '=83   
        开关切换预警延时  '=84   
        保留85                  '=85   

        ''' <summary>
        ''' L1 and L2负载开关脱扣号 are 86 and 87, followed by each voltage status and its delay at 88 to
        ''' 91.
        ''' </summary>
        L1负载开关脱扣号  '=86 
        L2负载开关脱扣号  '=87 
        S1电压状态  '=88 
        S1电压状态延时  '=89 
        S2电压状态  '=90 
        S2电压状态延时  '=91 

        发电机组状态  '=92 
        发电机组状态延时  '=93 
        ''' <summary>
        ''' ATS状态 and its delay are 94 and 95.
        ''' </summary>
        ATS状态  '=94 
        ATS状态延时  '=95 

        ''' <summary>
        ''' The action and failure numbers for L1 and L2 take 96 to 99.
        ''' </summary>
        L1负载开关动作号  '=96 
        L2负载开关动作号   '=97 
        L1负载开关投切失败号  '=98 
        L2负载开关投切失败号  '=99 

        控制器时间年  '=100 
        控制器时间月  '=101 
        控制器时间日  '=102 
        控制器时间星期  '=103 
        控制器时间时   '=104 
        控制器时间分  '=105 
        控制器时间秒  '=106 


        并联模式  '=107 
        已连续供电时间小时2   '=108 
        已连续供电时间分钟2  '=109 
        已连续供电时间秒钟2  '=110 
        已连续供电时间小时  '=111 
        已连续供电时间分钟  '=112 
        已连续供电时间秒钟  '=113 
        上次连续供电时间小时  '=114 
        上次连续供电时间分钟  '=115 
        上次连续供电时间秒钟  '=116 
        ''' <summary>
        ''' S1's accumulated supply time takes 117 to 120 and S2's 121 to 124. Here 低位 falls on odd
        ''' values, 117 and 121, but each 高位 still directly follows its 低位.
        ''' </summary>
        S1累计供电时间小时低位  '=117 
        S1累计供电时间小时高位  '=118 
        S1累计供电时间分钟  '=119 
        S1累计供电时间秒钟  '=120 
        S2累计供电时间小时低位  '=121 
        S2累计供电时间小时高位  '=122 
        S2累计供电时间分钟  '=123 
        S2累计供电时间秒钟  '=124 
        ''' <summary>
        ''' The energy pairs take 125 to 132, S1 before S2, with 有功 before 无功 within each source.
        ''' </summary>
        S1累计有功功率kwh低位  '=125 
        S1累计有功功率kwh高位  '=126 
        S1累计无功功率kVarh低位  '=127 
        S1累计无功功率kVarh高位  '=128 
        S2累计有功功率kwh低位  '=129 
        S2累计有功功率kwh高位  '=130 
        S2累计无功功率kVarh低位  '=131 
        S2累计无功功率kVarh高位  '=132 
        ''' <summary>
        ''' The close counters take 133 to 138 in S1, S2, QTIE order, each as an adjacent 低位/高位
        ''' pair.
        ''' </summary>
        S1累计合闸次数低位  '=133 
        S1累计合闸次数高位  '=134 
        S2累计合闸次数低位  '=135 
        S2累计合闸次数高位  '=136 
        QTIE累计合闸次数低位  '=137 
        QTIE累计合闸次数高位  '=138 
        保留139                                '=139 
        保留140                                 '=140 
        保留141                                 '=141 
        保留142                                 '=142 
        保留143                                 '=143 
        保留144                                 '=144 
        保留145                                 '=145 
        保留146                                 '=146 
        保留147                                 '=147 
        保留148                                 '=148 
        保留149                                 '=149 
        保留150                                 '=150 
        保留151                                 '=151 
        保留152                                 '=152 
        保留153                                 '=153 

        保留154                                 '=154 
        上次连续供电时间小时2  '=155 
        上次连续供电时间分钟2  '=156 
        上次连续供电时间秒钟2  '=157 

        ''' <summary>
        ''' LOAD1累计受电时间 takes 158 to 161 and LOAD2 162 to 165.
        ''' </summary>
        LOAD1累计受电时间小时低位  '=158 
        LOAD1累计受电时间小时高位  '=159 
        LOAD1累计受电时间分钟  '=160 
        LOAD1累计受电时间秒钟  '=161 

        LOAD2累计受电时间小时低位  '=162 
        LOAD2累计受电时间小时高位  '=163 
        LOAD2累计受电时间分钟  '=164 
        LOAD2累计受电时间秒钟  '=165 


        ''' <summary>
        ''' The S2 current and power block starts at 166 and repeats the S1 order from 40, so each
        ''' entry through the power factors is its S1 counterpart plus 126. N线电流_820保留项 is 43 and
        ''' S2_N相电流 169.
        ''' </summary>
        S2_A相电流             '= 821 ,封禁                                 
        S2_B相电流             '= 821 ,封禁                                 
        S2_C相电流             '= 821 ,封禁                                 
        S2_N相电流             '= 821 ,封禁                                 
        S2_A相电流相位         '= 821 ,封禁                                 
        S2_B相电流相位         '= 821 ,封禁                                 
        S2_C相电流相位         '= 821 ,封禁                                 
        S2_N相电流相位         '= 821 ,封禁                                 
        ''' <summary>
        ''' S2_A相有功功率低位 is 174 (48 + 126), address 1174.
        ''' </summary>
        S2_A相有功功率低位     '= 821 ,封禁                                 
        S2_A相有功功率高位     '= 821 ,封禁                                 
        S2_B相有功功率低位     '= 821 ,封禁                                 
        S2_B相有功功率高位     '= 821 ,封禁                                 
        S2_C相有功功率低位     '= 821 ,封禁                                 
        S2_C相有功功率高位     '= 821 ,封禁 
        S2_总有功功率低位      '= 821 ,封禁                                  
        S2_总有功功率高位      '= 821 ,封禁                                 
        S2_A相无功功率低位     '= 821 ,封禁                                 
        S2_A相无功功率高位     '= 821 ,封禁                                 
        S2_B相无功功率低位     '= 821 ,封禁                                 
        S2_B相无功功率高位     '= 821 ,封禁                                 
        S2_C相无功功率低位     '= 821 ,封禁                                 
        S2_C相无功功率高位     '= 821 ,封禁 
        S2_总无功功率低位      '= 821 ,封禁                                  
        S2_总无功功率高位      '= 821 ,封禁                                 
        S2_A相视在功率低位     '= 821 ,封禁                                 
        S2_A相视在功率高位     '= 821 ,封禁                                 
        S2_B相视在功率低位     '= 821 ,封禁                                 
        S2_B相视在功率高位     '= 821 ,封禁                                 
        S2_C相视在功率低位     '= 821 ,封禁                                 
        S2_C相视在功率高位     '= 821 ,封禁 
        S2_总视在功率低位      '= 821 ,封禁                                 
        S2_总视在功率高位      '= 821 ,封禁                                 
        S2_A相功率因数         '= 821 ,封禁                                 
        S2_B相功率因数         '= 821 ,封禁                                 
        S2_C相功率因数         '= 821 ,封禁                                 
        S2_平均功率因数        '= 821 ,封禁        
        ''' <summary>
        ''' The +126 pattern stops here: S2_零序电流 is 202, not 79 + 126, because no reserved slots
        ''' precede it the way 76 to 78 do on the S1 side. 总数 is then 204.
        ''' </summary>
        S2_零序电流            '= 821 ,封禁
        S2_零序电流占额定百分比 '= 821 ,封禁

        总数                    '= 821 ,封禁

    End Enum

    ''' <summary>
    ''' BootLoader, software and hardware each take five entries (version, revision, year, month,
    ''' day) at 0, 5 and 10. Product and ID entries take 15 to 18. The 保留0 to 保留3 names do not match
    ''' their values, 19 to 22.
    ''' </summary>
    Public Enum ModuleInfo
        BootLoader版本         '=0
        BootLoader修订版本     '=1
        BootLoader发布年       '=2
        BootLoader发布月       '=3
        BootLoader发布日       '=4
        软件版本               '=5
        软件修订版本           '=6
        软件发布年             '=7
        软件发布月             '=8
        软件发布日             '=9
        硬件版本               '=10
        硬件修订版本           '=11
        硬件发布年             '=12
        硬件发布月             '=13
        硬件发布日             '=14
        产品名称               '=15
        产品型号               '=16
        模块ID低               '=17
        模块ID高               '=18
        保留0                  '=19
        保留1                  '=20
        保留2                  '=21
        保留3                  '=22
        总数                   '=23
    End Enum
    ''' <summary>
    ''' Remote outputs 1 to 13 take 12 to 24, so output n is 11 + n. The switch-over commands take
    ''' 30 to 35 in the listed order. Route r, load n 合闸 is 40 + 24(r − 1) + 2(n − 1) and 分闸 one
    ''' more: route 2, load 5 合闸 is 72, address 15072. 总数 is 88.
    ''' </summary>
    Public Enum Fun_05
        保留0      '=0  
        保留1      '=1  
        保留2      '=2  
        保留3      '=3  
        自动_手动  '=4 
        ''' <summary>
        ''' S1主用状态设置 and S2主用状态设置 are 5 and 6, addresses 15005 and 15006.
        ''' </summary>
        S1主用状态设置  '=5 
        S2主用状态设置  '=6 

        报警复位  '=7 
        遥控发电机组1开机  '=8 
        遥控发电机组1停机  '=9 

        保留10                  '=10 
        保留11                  '=11 

        遥控输出口1输出  '=12 
        遥控输出口2输出  '=13 
        遥控输出口3输出  '=14 
        遥控输出口4输出  '=15 
        遥控输出口5输出  '=16 
        遥控输出口6输出  '=17 
        遥控输出口7输出  '=18 
        遥控输出口8输出  '=19
        遥控输出口9输出  '=20
        遥控输出口10输出  '=21 
        遥控输出口11输出  '=22 
        遥控输出口12输出  '=23 
        遥控输出口13输出  '=24 

        保留25                  '=25 
        保留26                  '=26 
        保留27                  '=27 
        保留28                  '=28 
        保留29                  '=29 

        遥控开关转换000  '=30 
        遥控开关转换101  '=31 
        遥控开关转换110  '=32 
        遥控开关转换011  '=33 
        遥控开关转换100  '=34 
        遥控开关转换001  '=35 
        窗口提示确认     '=36
        窗口提示取消    '=37
        保留38                  '=38 
        保留39                  '=39 
        路1负载1合闸控制   '=40  
        路1负载1分闸控制  '=41  
        路1负载2合闸控制  '=42  
        路1负载2分闸控制  '=43  
        路1负载3合闸控制   '=44  
        路1负载3分闸控制   '=45  
        路1负载4合闸控制   '=46  
        路1负载4分闸控制  '=47 
        路1负载5合闸控制  '=48  
        路1负载5分闸控制  '=49 
        路1负载6合闸控制  '=50  
        路1负载6分闸控制  '=51  
        路1负载7合闸控制  '=52  
        路1负载7分闸控制  '=53  
        路1负载8合闸控制  '=54  
        路1负载8分闸控制  '=55  
        路1负载9合闸控制  '=56  
        路1负载9分闸控制  '=57  
        路1负载10合闸控制 '=58  
        路1负载10分闸控制 '=59 
        路1负载11合闸控制 '=60  
        路1负载11分闸控制 '=61  
        路1负载12合闸控制 '=62  
        路1负载12分闸控制 '=63  
        路2负载1合闸控制  '=64  
        路2负载1分闸控制  '=65  
        路2负载2合闸控制  '=66  
        路2负载2分闸控制  '=67  
        路2负载3合闸控制  '=68  
        路2负载3分闸控制  '=69  
        路2负载4合闸控制  '=70  
        路2负载4分闸控制  '=71  
        路2负载5合闸控制  '=72  
        路2负载5分闸控制  '=73  
        路2负载6合闸控制  '=74  
        路2负载6分闸控制  '=75  
        路2负载7合闸控制  '=76  
        路2负载7分闸控制  '=77  
        路2负载8合闸控制  '=78  
        路2负载8分闸控制  '=79  
        路2负载9合闸控制  '=80  
        路2负载9分闸控制  '=81   
        路2负载10合闸控制 '=82   
        路2负载10分闸控制 '=83   
        路2负载11合闸控制 '=84   
        路2负载11分闸控制 '=85   
        路2负载12合闸控制 '=86   
        路2负载12分闸控制  '=87  

        总数

    End Enum


End Module
