''' <summary>
''' Lays out a device data map as numbers only, with no executable logic. Public UInt16 base numbers
''' (500, 1000, 2000 through 4500, 3405, 9000, 9900 and 15000) stand beside enums whose members
''' count up from 0 in declaration order. Each enum's last member 总数 therefore equals the number of
''' entries before it; Fun_05 is the only enum without one. Reserved placeholders hold later members
''' at fixed positions, and in most enums a 保留N name equals its own value, which gives a quick check
''' after an edit. Inserting, removing or reordering any member shifts every later value and the 总数
''' of that enum.
''' </summary>
Public Module Mod_Enum_835


    '======================================================================================地址范围
    Public Addr_JianKong As UInt16 = 500       '监控查询口令  -----JianKong
    ''' <summary>
    ''' These bases are Public module variables rather than Const, so any code in the project can
    ''' reassign them at run time; each starts at the number shown. Counting offsets from the base,
    ''' JianKong's 23 entries span 500–522 and Monitor's 180 entries span 1000–1179, both below the
    ''' next base.
    ''' </summary>
    Public Addr_Monitor As UInt16 = 1000       '实时监测-----Monitor
    ''' <summary>
    ''' Config_2000 has 41 entries, so offsets from 2000 run to 2040 and stay clear of 2200.
    ''' </summary>
    Public Addr_Config_2000 As UInt16 = 2000    '模块设置
    ''' <summary>
    ''' Config_2200 has 28 entries: 2200–2227.
    ''' </summary>
    Public Addr_Config_2200 As UInt16 = 2200
    ''' <summary>
    ''' Config_2400 has 17 entries: 2400–2416.
    ''' </summary>
    Public Addr_Config_2400 As UInt16 = 2400
    ''' <summary>
    ''' Config_2600 has 23 entries: 2600–2622.
    ''' </summary>
    Public Addr_Config_2600 As UInt16 = 2600
    ''' <summary>
    ''' Config_2800 has only 2 entries: 2800–2801.
    ''' </summary>
    Public Addr_Config_2800 As UInt16 = 2800
    ''' <summary>
    ''' Config_3000 has 24 entries: 3000–3023.
    ''' </summary>
    Public Addr_Config_3000 As UInt16 = 3000
    ''' <summary>
    ''' Config_3200 has 60 entries: 3200–3259.
    ''' </summary>
    Public Addr_Config_3200 As UInt16 = 3200
    ''' <summary>
    ''' Config_3400 has 34 entries, so offsets from 3400 reach 3433, a span that contains 3405.
    ''' </summary>
    Public Addr_Config_3400 As UInt16 = 3400
    ''' <summary>
    ''' Config_3600 has 130 entries: 3600–3729, the largest block below 4000.
    ''' </summary>
    Public Addr_Config_3600 As UInt16 = 3600
    ''' <summary>
    ''' From here the bases are only 100 apart, so an extension block must stay under 100 entries to
    ''' keep its offsets below the next base. Config_4000 has 35 entries: 4000–4034.
    ''' </summary>
    Public Addr_Config_4000 As UInt16 = 4000
    ''' <summary>
    ''' Config_4100 repeats Config_4000's layout: 4100–4134.
    ''' </summary>
    Public Addr_Config_4100 As UInt16 = 4100
    Public Addr_Config_4200 As UInt16 = 4200
    ''' <summary>
    ''' Config_4300 also has 35 entries: 4300–4334.
    ''' </summary>
    Public Addr_Config_4300 As UInt16 = 4300
    Public Addr_Config_4400 As UInt16 = 4400
    Public Addr_Config_4500 As UInt16 = 4500
    ''' <summary>
    ''' 3405 equals 3400 + 5. Offset 5 of Config_3400 is 通信口1波特率_保留, which is also the name at
    ''' offset 0 of Config_Communication_3405. That enum's 9 entries span 3405–3413, all inside
    ''' Config_3400's span.
    ''' </summary>
    Public Addr_Config_Communication_3405 As UInt16 = 3405
    ''' <summary>
    ''' Adjust has 20 entries: 9000–9019.
    ''' </summary>
    Public Addr_Adjust_9000 As UInt16 = 9000
    ''' <summary>
    ''' ModuleInfo has 23 entries: 9900–9922.
    ''' </summary>
    Public Addr_ModuleInfo As UInt16 = 9900   '模块信息   -----ModuleInfo
    ''' <summary>
    ''' Fun_05's last member is 36, so it reaches 15036. Fun_05 has no 总数, so a count must be taken
    ''' as last member + 1, which is 37.
    ''' </summary>
    Public Addr_Fun_05 As UInt16 = 15000    '远程控制ControlRemote-----Fun_05序号
    '=======================================================================================


    Public Enum JianKong    '数量
        ''' <summary>
        ''' JianKongN has value N, running 0 to 22, so 总数 is 23. Enums named JianKong0 through
        ''' JianKong20 also exist in this module. JianKong.JianKong20 is therefore this member,
        ''' while JianKong20.总数 belongs to the separate enum; qualify names to tell them apart.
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
        ''' <summary>
        ''' JianKong22 is the last value, 22. Appending a member after it raises 总数; inserting one
        ''' above it makes later members differ from their digits.
        ''' </summary>
        JianKong22
        总数
    End Enum

    ''' <summary>
    ''' Each 扩展输出口n状态 has value n−1, and 总数 is 16. JianKong18 and JianKong19 carry an identical
    ''' member list, so a numeric value alone cannot tell which of the three enums it came from.
    ''' </summary>
    Public Enum JianKong20

        扩展输出口1状态
        扩展输出口2状态
        扩展输出口3状态
        扩展输出口4状态
        扩展输出口5状态
        扩展输出口6状态
        扩展输出口7状态
        扩展输出口8状态
        扩展输出口9状态
        扩展输出口10状态
        扩展输出口11状态
        扩展输出口12状态
        扩展输出口13状态
        扩展输出口14状态
        扩展输出口15状态
        扩展输出口16状态
        总数
    End Enum

    ''' <summary>
    ''' Same list as JianKong20; for example, 扩展输出口9状态 is 8.
    ''' </summary>
    Public Enum JianKong19

        扩展输出口1状态
        扩展输出口2状态
        扩展输出口3状态
        扩展输出口4状态
        扩展输出口5状态
        扩展输出口6状态
        扩展输出口7状态
        扩展输出口8状态
        扩展输出口9状态
        扩展输出口10状态
        扩展输出口11状态
        扩展输出口12状态
        扩展输出口13状态
        扩展输出口14状态
        扩展输出口15状态
        扩展输出口16状态
        总数
    End Enum

    ''' <summary>
    ''' Same layout again: 16 entries, with port n at n−1.
    ''' </summary>
    Public Enum JianKong18

        扩展输出口1状态
        扩展输出口2状态
        扩展输出口3状态
        扩展输出口4状态
        扩展输出口5状态
        扩展输出口6状态
        扩展输出口7状态
        扩展输出口8状态
        扩展输出口9状态
        扩展输出口10状态
        扩展输出口11状态
        扩展输出口12状态
        扩展输出口13状态
        扩展输出口14状态
        扩展输出口15状态
        扩展输出口16状态
        总数
    End Enum

    ''' <summary>
    ''' These are input ports, with 扩展输入口n状态 = n−1 and 总数 16. JianKong15 and JianKong16 are
    ''' identical to it.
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
    ''' Same input layout as JianKong17.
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
    ''' Same input layout as JianKong17.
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
    ''' Matches JianKong1 and JianKong2 position by position, with S3 in place of S1 or S2, so one
    ''' index works across all three. 保留3 to 保留6 hold values 3–6 and keep 发电机组开机输出 at 7.
    ''' </summary>
    Public Enum JianKong14
        S3电压正常
        S3电压异常
        ''' <summary>
        ''' 瞬时异常 is 2, the last of the three leading voltage entries.
        ''' </summary>
        S3电压瞬时异常
        保留3
        保留4
        保留5
        保留6
        ''' <summary>
        ''' Value 7, held there by the four reserved entries above.
        ''' </summary>
        S3发电机组开机输出
        S3电压无
        S3电压过高
        S3电压过低
        S3频率过高
        S3频率过低
        S3缺相
        ''' <summary>
        ''' 逆相序 is 14; 保留15 fills position 15, so 总数 is 16.
        ''' </summary>
        S3逆相序
        保留15
        总数
    End Enum

    ''' <summary>
    ''' Named entries sit at 0–2 (合闸禁止 per source), 5 (遥控禁止), 6 (电梯控制) and 15 (自复延时结束后); the rest
    ''' are reserved. 总数 is 16.
    ''' </summary>
    Public Enum JianKong13
        S1合闸禁止
        S2合闸禁止
        S3合闸禁止
        保留3
        保留4
        遥控禁止
        电梯控制
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        自复延时结束后
        总数
    End Enum
    ''' <summary>
    ''' Only positions 0–2 are named; 保留3 to 保留15 pad the enum to 16 entries.
    ''' </summary>
    Public Enum JianKong12
        S1发电机组开机
        S2发电机组开机
        S3发电机组开机
        保留3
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
    ''' Nine named entries run from 0 to 8 (开机禁止), followed by 保留9 to 保留15, for 16 entries in all.
    ''' </summary>
    Public Enum JianKong11

        远端开机带载
        远端开机不带载
        市电异常开机
        循环模式开机
        均衡运行模式开机
        主用模式开机
        定时开机
        定时不开机
        开机禁止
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
    ''' 合闸/分闸 outputs come in pairs, with 合闸 even and 分闸 odd: S1 0/1, S2 2/3, S3 4/5, QTIE1 6/7,
    ''' QTIE2 8/9.
    ''' </summary>
    Public Enum JianKong10
        S1合闸控制输出
        S1分闸控制输出
        S2合闸控制输出
        S2分闸控制输出
        S3合闸控制输出
        S3分闸控制输出
        ''' <summary>
        ''' Value 6, the first of the QTIE pairs.
        ''' </summary>
        QTIE1合闸控制输出
        QTIE1分闸控制输出
        QTIE2合闸控制输出
        QTIE2分闸控制输出
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum
    ''' <summary>
    ''' Closed states sit at 0–4 and the matching 等待…准备合闸PF输入 entries at 8–12. Each wait entry is
    ''' exactly 8 above its closed state: S1 0→8, QTIE2 4→12.
    ''' </summary>
    Public Enum JianKong9

        ''' <summary>
        ''' Value 0; the other four switches follow in the same order as the wait entries.
        ''' </summary>
        S1开关合闸状态
        S2开关合闸状态
        S3开关合闸状态
        QTIE1开关合闸状态
        QTIE2开关合闸状态
        保留5
        保留6
        保留7
        等待S1准备合闸PF输入
        等待S2准备合闸PF输入
        等待S3准备合闸PF输入
        等待QTIE1准备合闸PF输入
        等待QTIE2准备合闸PF输入
        保留13
        保留14
        自投自复设置输入
        总数
    End Enum

    ''' <summary>
    ''' 可编程输出口n状态 is n−1, so outputs 1–12 take 0–11. The two supply outputs follow at 12 and 13.
    ''' </summary>
    Public Enum JianKong8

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
        ''' <summary>
        ''' Value 12.
        ''' </summary>
        L供电输出口状态
        ''' <summary>
        ''' Value 13; 保留14 and 保留15 complete the 16 entries.
        ''' </summary>
        N供电输出口状态
        保留14
        保留15
        总数
    End Enum

    ''' <summary>
    ''' 可编程输入口n状态 is n−1 (0–11), followed by 保留12 to 保留15.
    ''' </summary>
    Public Enum JianKong7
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
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum

    ''' <summary>
    ''' Warnings occupy 0–8, with input-module entries at 3–5 and output-module entries at 6–8. In
    ''' JianKong4 the same module faults sit two positions higher, at 5–7 and 8–10.
    ''' </summary>
    Public Enum JianKong6

        强制分断警告
        电池欠压警告
        电池过压警告
        扩展输入模块1通信警告
        扩展输入模块2通信警告
        扩展输入模块3通信警告
        扩展输出模块1通信警告
        扩展输出模块2通信警告
        扩展输出模块3通信警告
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
    ''' Every entry is reserved, yet 总数 is still 16, the same as the other word enums.
    ''' </summary>
    Public Enum JianKong5
        保留0
        保留1
        保留2
        保留3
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
    ''' Eleven named entries run from 0 to 10, then 保留11 to 保留15.
    ''' </summary>
    Public Enum JianKong4

        ''' <summary>
        ''' Value 0; QTIE2 follows at 1.
        ''' </summary>
        QTIE1开关脱扣报警
        QTIE2开关脱扣报警
        S1发电机组故障
        S2发电机组故障
        ''' <summary>
        ''' Value 4; the expansion-module faults follow at 5–10.
        ''' </summary>
        S3发电机组故障
        扩展输入模块1通信故障
        扩展输入模块2通信故障
        扩展输入模块3通信故障
        扩展输出模块1通信故障
        扩展输出模块2通信故障
        扩展输出模块3通信故障
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum


    ''' <summary>
    ''' 开关转换失败 takes 0, which pushes the per-switch pairs over by one. 合闸失败 is odd and 分闸失败 is even
    ''' (S1 1/2, QTIE2 9/10), the reverse of JianKong10's parity.
    ''' </summary>
    Public Enum JianKong3


        开关转换失败
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        S1合闸失败
        S1分闸失败
        S2合闸失败
        S2分闸失败
        S3合闸失败
        S3分闸失败
        QTIE1合闸失败
        QTIE1分闸失败
        QTIE2合闸失败
        ''' <summary>
        ''' Value 10; 强制分断故障报警 and 开关脱扣报警 follow at 11 and 12.
        ''' </summary>
        QTIE2分闸失败
        强制分断故障报警
        开关脱扣报警
        ''' <summary>
        ''' Values 13–15 for S1–S3, which fills all 16 entries without reserved padding.
        ''' </summary>
        S1开关脱扣报警
        S2开关脱扣报警
        S3开关脱扣报警
        总数
    End Enum


    ''' <summary>
    ''' Same positions as JianKong1 and JianKong14.
    ''' </summary>
    Public Enum JianKong2

        S2电压正常
        S2电压异常
        S2电压瞬时异常
        保留3
        保留4
        保留5
        保留6
        ''' <summary>
        ''' Value 7, as in JianKong1 and JianKong14.
        ''' </summary>
        S2发电机组开机输出
        S2电压无
        S2电压过高
        S2电压过低
        S2频率过高
        S2频率过低
        S2缺相
        S2逆相序
        保留15
        总数
    End Enum

    ''' <summary>
    ''' The template shared by JianKong2 and JianKong14: three status entries, four reserved, then
    ''' eight detail entries from 7 to 14.
    ''' </summary>
    Public Enum JianKong1

        S1电压正常
        S1电压异常
        S1电压瞬时异常
        保留3
        保留4
        保留5
        保留6
        ''' <summary>
        ''' Value 7.
        ''' </summary>
        S1发电机组开机输出
        S1电压无
        S1电压过高
        S1电压过低
        S1频率过高
        S1频率过低
        S1缺相
        ''' <summary>
        ''' Value 14.
        ''' </summary>
        S1逆相序
        保留15
        总数
    End Enum

    ''' <summary>
    ''' Named entries sit at 0–2, 6, 7, 8 and 15 (发电机组开机输出); reserved names fill the gaps at their
    ''' own values.
    ''' </summary>
    Public Enum JianKong0

        公共报警
        公共警告报警
        公共故障报警
        保留3
        保留4
        保留5
        音响报警
        就地模式
        自动模式
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        发电机组开机输出
        总数
    End Enum

    ''' <summary>
    ''' 总数 is 180. Each voltage group has 10 entries: three line values, three phase values, three
    ''' angles and a frequency. The groups appear in the order 1, 3, 2, not 1, 2, 3.
    ''' </summary>
    Public Enum Monitor     '实时监控
        ''' <summary>
        ''' Value 0; 频率1 ends this group at 9.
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
        ''' <summary>
        ''' UAB3 is 10, not 20, because source 3's group precedes source 2's.
        ''' </summary>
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
        ''' <summary>
        ''' UAB2 is 20.
        ''' </summary>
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
        ''' The pairwise differences take 30–38; the unnamed 保留 at 39 keeps the currents starting at
        ''' 40.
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
        保留
        ''' <summary>
        ''' Currents take 40–43 and their angles 44–47.
        ''' </summary>
        A相电流
        B相电流
        C相电流
        N线电流
        A相电流相位
        B相电流相位
        C相电流相位
        N线电流相位
        ''' <summary>
        ''' Power values come as L/H pairs with L first: active power A 48/49, B 50/51, C 52/53,
        ''' total 54/55. The reactive block starts at 56 and the apparent block at 64, each 8 apart,
        ''' so C相视在功率L = 64 + 4 = 68.
        ''' </summary>
        A相有功功率L
        A相有功功率H
        B相有功功率L
        B相有功功率H
        C相有功功率L
        C相有功功率H
        总有功功率L
        总有功功率H
        ''' <summary>
        ''' Value 56, start of the reactive-power block.
        ''' </summary>
        A相无功功率L
        A相无功功率H
        B相无功功率L
        B相无功功率H
        C相无功功率L
        C相无功功率H
        总无功功率L
        总无功功率H
        ''' <summary>
        ''' Value 64, start of the apparent-power block.
        ''' </summary>
        A相视在功率L
        A相视在功率H
        B相视在功率L
        B相视在功率H
        C相视在功率L
        C相视在功率H
        总视在功率L
        总视在功率H
        ''' <summary>
        ''' Power factors take 72–75, followed by reserved 76–79.
        ''' </summary>
        A相功率因数
        B相功率因数
        C相功率因数
        平均功率因数
        保留76
        保留77
        保留78
        保留79
        电池电压
        保留81
        保留82
        同步失败延时
        开关切换预警延时
        保留85
        等待自复延时时间L
        等待自复延时时间H
        ''' <summary>
        ''' Status and delay pairs run 88–97: S1 88/89, S2 90/91, 发电机组 92/93, ATS 94/95, S3 96/97.
        ''' </summary>
        S1电压状态
        S1电压状态延时
        S2电压状态
        S2电压状态延时
        发电机组状态
        发电机组状态延时
        ''' <summary>
        ''' Value 94.
        ''' </summary>
        ATS状态
        ATS状态延时
        ''' <summary>
        ''' Value 96; S3 comes after ATS here.
        ''' </summary>
        S3电压状态
        S3电压状态延时
        保留98
        保留99
        控制器时间年
        控制器时间月
        控制器时间日
        控制器时间星期
        控制器时间时
        控制器时间分
        控制器时间秒
        保留107
        保留108
        保留109
        保留110

        ''' <summary>
        ''' Three entries per load (hour, minute, second), so Load n's hour is 111 + 3(n−1); Load3
        ''' hour is 117.
        ''' </summary>
        Load1当前已连续受电时间小时
        Load1当前已连续受电时间分钟
        Load1当前已连续受电时间秒钟
        Load2当前已连续受电时间小时
        Load2当前已连续受电时间分钟
        Load2当前已连续受电时间秒钟
        Load3当前已连续受电时间小时
        Load3当前已连续受电时间分钟
        Load3当前已连续受电时间秒钟

        ''' <summary>
        ''' The same three-per-load pattern from 120, so Load2's hour is 123.
        ''' </summary>
        Load1上次连续受电时间小时
        Load1上次连续受电时间分钟
        Load1上次连续受电时间秒钟
        Load2上次连续受电时间小时
        Load2上次连续受电时间分钟
        Load2上次连续受电时间秒钟
        Load3上次连续受电时间小时
        Load3上次连续受电时间分钟
        Load3上次连续受电时间秒钟

        ''' <summary>
        ''' Four entries per load: hour low, hour high, minute, second. Load n starts at 129 +
        ''' 4(n−1), so Load3's low hour is 137.
        ''' </summary>
        Load1累计受电时间小时低位
        Load1累计受电时间小时高位
        Load1累计受电时间分钟
        Load1累计受电时间秒钟
        Load2累计受电时间小时低位
        Load2累计受电时间小时高位
        Load2累计受电时间分钟
        Load2累计受电时间秒钟
        Load3累计受电时间小时低位
        Load3累计受电时间小时高位
        Load3累计受电时间分钟
        Load3累计受电时间秒钟

        ''' <summary>
        ''' The same four-entry pattern from 141, so S3's low hour is 149.
        ''' </summary>
        S1累计供电时间小时低位
        S1累计供电时间小时高位
        S1累计供电时间分钟
        S1累计供电时间秒钟
        S2累计供电时间小时低位
        S2累计供电时间小时高位
        S2累计供电时间分钟
        S2累计供电时间秒钟
        S3累计供电时间小时低位
        S3累计供电时间小时高位
        S3累计供电时间分钟
        S3累计供电时间秒钟

        ''' <summary>
        ''' Counts take low/high pairs from 153: S1 153/154 through QTIE2 161/162.
        ''' </summary>
        S1累计合闸次数低位
        S1累计合闸次数高位
        S2累计合闸次数低位
        S2累计合闸次数高位
        S3累计合闸次数低位
        S3累计合闸次数高位
        QTIE1累计合闸次数低位
        QTIE1累计合闸次数高位
        QTIE2累计合闸次数低位
        ''' <summary>
        ''' Value 162. The auto-transfer time then takes 163–166, and 保留167 equals its own value,
        ''' which confirms the counting up to this point.
        ''' </summary>
        QTIE2累计合闸次数高位

        累计自动转换运行时间小时低位
        累计自动转换运行时间小时高位
        累计自动转换运行时间分钟
        累计自动转换运行时间秒钟

        保留167
        保留168
        保留169
        保留170
        保留171
        保留172
        保留173
        保留174
        保留175
        保留176
        保留177
        保留178
        保留179
        总数
    End Enum

    ''' <summary>
    ''' Has no 总数. 自动_手动 is 4 and 报警复位 is 7. The start/stop pairs for sets 1 and 2 are 8/9 and
    ''' 10/11. 遥控输出口n输出 is n+11, giving 12–23. Set 3 takes 24/25, and the switch toggles take 32–36
    ''' in the order QS1, QTIE1, QS2, QTIE2, QS3.
    ''' </summary>
    Public Enum Fun_05 '远程控制ControlRemote
        保留0
        保留1
        保留2
        保留3

        自动_手动
        保留5
        保留6
        报警复位

        遥控发电机组1开机
        遥控发电机组1停机
        遥控发电机组2开机
        遥控发电机组2停机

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

        遥控发电机组3开机
        遥控发电机组3停机
        保留26
        保留27
        保留28
        保留29
        保留30
        保留31

        遥控开关QS1切换
        遥控开关QTIE1切换
        遥控开关QS2切换
        遥控开关QTIE2切换
        遥控开关QS3切换

    End Enum

    ''' <summary>
    ''' Three five-entry version blocks come first: BootLoader 0–4, software 5–9 and hardware 10–14.
    ''' Product entries follow at 15–16 and the ID low/high at 17/18. Unlike most enums, 保留0 to 保留3
    ''' here hold 19–22 rather than their own numbers; 总数 is 23.
    ''' </summary>
    Public Enum ModuleInfo   '设置 模块信息  -----ModuleInfo
        '----------------------初始化模块信息
        BootLoader版本
        BootLoader修订版本
        BootLoader发布年
        BootLoader发布月
        ''' <summary>
        ''' Value 4; the software block starts at 5.
        ''' </summary>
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

        '配置信息
        保留0  '0声音报警标志 
        保留1  '1日志模式 1-连续模式，0-触发模式 
        保留2  '2语言 0-English,1-Chinese, 2-Russian, 3-German, 4-French, 5-Italia, 6-Spanish, 7-Turkey,8-Greece,*9-Arab,10-Portugal,11-Indonesia,12-SrpSka,13-Malay,14-Dutch, 15-Bulgarian,16-Slovenian,17-Englsh-American 
        保留3  '起效功能                              

        总数


    End Enum

    ''' <summary>
    ''' 保留0 takes 0, so the coefficients start at 1. The order is line values 1, line values 2,
    ''' phase values 1, phase values 2, then line and phase values 3. This differs from Monitor, so
    ''' no fixed offset maps a Monitor member to its coefficient: UAB2 is 20 there but UAB2系数 is 4.
    ''' </summary>
    Public Enum Adjust           '校准系数
        保留0
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        UAB1系数
        UBC1系数
        UCA1系数
        ''' <summary>
        ''' Value 4.
        ''' </summary>
        UAB2系数
        UBC2系数
        UCA2系数
        ''' <summary>
        ''' Value 7.
        ''' </summary>
        UA1系数
        UB1系数
        UC1系数
        UA2系数
        UB2系数
        UC2系数
        ''' <summary>
        ''' Value 13.
        ''' </summary>
        UAB3系数
        UBC3系数
        UCA3系数
        UA3系数
        UB3系数
        ''' <summary>
        ''' Value 18; 电池电压系数 is 19 and 总数 is 20.
        ''' </summary>
        UC3系数
        电池电压系数
        总数
    End Enum

    ''' <summary>
    ''' Has 41 entries, and the indexes in the trailing comments match the member values. Delays
    ''' count 20 ms steps: 250 gives 5 s, and 65535 gives 1310.7 s. By the comments' rules, an
    ''' over-voltage threshold of 110 with rated 230 gives 253 V, and its return of 93% of that
    ''' gives about 235.3 V.
    ''' </summary>
    Public Enum Config_2000  '配置  系统设置6         -----SystemSet2000
        ''' <summary>
        ''' For each source, 正常 is even and 异常 is odd: S1 0/1, S2 2/3, S3 4/5.
        ''' </summary>
        S1电压正常延时时间        '0单位：20ms，0-65535，缺省值：50，对应1秒 
        S1电压异常延时时间        '1单位：20ms，1-65535，缺省值：50，对应1秒 
        S2电压正常延时时间        '2单位：20ms，0-65535，缺省值：50，对应1秒 
        S2电压异常延时时间        '3单位：20ms，1-65535，缺省值：50，对应1秒 
        S3电压正常延时时间        '4单位：20ms，0-65535，缺省值：50，对应1秒 
        ''' <summary>
        ''' Value 5; 保留6 to 保留8 keep the supply-type entries at 9.
        ''' </summary>
        S3电压异常延时时间        '5单位：20ms，1-65535，缺省值：50，对应1秒 
        保留6
        保留7
        保留8
        ''' <summary>
        ''' One entry per source, consecutive: S1 9, S2 10, S3 11.
        ''' </summary>
        S1电源类型设置        '9-0x06，缺省值：0 --0-三相三线；1-三相四线，2-单相 3-互易式三相四线
        S2电源类型设置                   '10
        S3电源类型设置                   '11
        保留12
        系统配置     '13 -- 0x01;bit0:1-5,8,7,6;bit1:8,7,6; bit2:5,4,3,2,1;

        交流供电模式       ' 14  0-不提供交流供电，1-提供交流供电'Bit0
        电压互感器使能     '15，0-电压互感器禁止，1-电压互感器允许，缺省值：0
        电压互感器初级电压 '16，0-1000KV，1V,缺省值：220
        电压互感器次级电压 '17，0-1000KV，1V,缺省值：220
        额定电压           '18，0-1000KV，1V,缺省值：230
        电压过高使能       '19，3-0x07，缺省值：1 '0-禁止，1-允许
        电压过高阈值         '20单位：%额定值，0-200，缺省值：110
        电压过高返回阈值     '21单位：%过电压阈值，0-200，缺省值：93
        保留22
        电压过低使能        '23，3-0x09，缺省值：1'0-禁止，1-允许
        电压过低阈值        '24单位：%额定值，0-200，缺省值：80
        电压过低返回阈值    '25单位：%欠电压阈值，0-200，缺省值：110
        保留26
        额定频率            '27，6-0x00，缺省值：0'部分条目
        过频使能            '28，6-0x02，缺省值：1'0-禁止，1-允许
        过频阈值            '29，单位：0.01%额定值，0-65535，缺省值：110
        过频返回阈值        '30，单位：0.01%额定值，0-65535，缺省值：105
        保留31
        欠频使能            '32，缺省值：1'0-禁止，1-允许
        欠频阈值            '33，单位：0.01%额定值，0-65535，缺省值：90
        欠频返回阈值        '34，单位：0.01%额定值，0-65535，缺省值：95
        保留35
        保留36
        逆相序监测使能        '37，缺省值：0'0-禁止，1-允许
        ''' <summary>
        ''' Values 38–40, one per source, the last entries before 总数 (41).
        ''' </summary>
        S1供电母联设置          '38，0-ATS供电，1-QTIE1供电,2-QTIE2供电
        S2供电母联设置          '39，0-ATS供电，1-QTIE1供电,2-QTIE2供电
        S3供电母联设置          '40，0-ATS供电，1-QTIE1供电,2-QTIE2供电

        总数
    End Enum

    ''' <summary>
    ''' Has 28 entries. Close and open times count 20 ms steps. 同步频率差 is in 0.01 Hz, so its 500
    ''' means 5.00 Hz. The auto-return window keeps hour and minute apart: start 21/22, stop 23/24.
    ''' 保留25 to 保留27 match their values.
    ''' </summary>
    Public Enum Config_2200         '配置  开关1         -----Breaker2200
        '-----------------------------开关动作延时设置---------------------------------------------------------------------------
        合分闸时间固定使能 '0，缺省值：1'1-处于固定时间内则为完成操作，0-固定时间为延时上限

        合闸时间            '1，单位：20ms，10-65535，缺省值：100，对应2秒
        分闸时间            '2，单位：20ms，10-65535，缺省值：100，对应2秒
        开关转换间隔        '3，单位：20ms，0-65535，缺省值：50，对应1秒
        '-----------------------------自投自复设置---------------------------------------------------------------------------
        自投自复设置          '4，缺省值：2， '0-自复Disable，1-自复Enable，2-电梯控制，3-彻底手动
        强制分断动作          ' 5 0-发电机停机 1-单断ATS
        合闸持续输出使能      '6，0-禁止，1-允许，缺省值：1
        开关供电类型          ' 7，0-AC供电，1-DC供电
        开关交流供电电压下限   '8单位：%额定值（230V)，0-200，缺省值：60
        开关交流供电电压上限   '9单位：%额定值（230V)，0-200，缺省值：100
        '-----------------------------同步监测---------------------------------------------------------------------------
        同步切换使能          '10，缺省值：255 '禁止
        同步电压差使能        '11，缺省值：0 '0-禁止，1-允许
        同步电压差            '12，单位：%额定电压，0-200，缺省值：5
        同步频率差            '13，单位：0.01Hz，0-65535，缺省值：500
        同步相位差            '14，单位：%额定电压，0-200，缺省值：1'注意：电压差使能为1时此参数起效，数据暂时无意义
        同步失败报警动作      '15，缺省值：0 '0-禁止，1-警告，2-故障
        同步失败后强制转换     ' 16，缺省值：0'0-禁止，1-允许
        同步失败延时          '17，缺省值：30'注意：同步失败后强制转换为1时此参数起效复位时不成功不切换，0-延时时间，1-无延时
        同步合分闸检测时间    '18，单位：20ms，0-65535，缺省值：100，对应2秒
        '-----------------------------其他---------------------------------------------------------------------------
        并联后跳脱开关        '19，缺省值：255'禁止
        自复等待时间          '20，缺省值：时间3，单位：20ms，0-65535，缺省值：50，对应1秒
        允许自复起始时间h     '21，0-23
        允许自复起始时间min   '22，0-59
        允许自复停止时间h     '23，0-23
        允许自复停止时间min   '24，0-59
        保留25
        保留26
        保留27
        总数
    End Enum

    ''' <summary>
    ''' Has 17 entries. The battery entries take 8–16. The 0.1 V values scale by ten, so 240 reads
    ''' 24.0 V.
    ''' </summary>
    Public Enum Config_2400           '配置  发电控制电池GensetControl2400
        发电机组开机延时时间  '单位：1s，0-65535，缺省值：1，对应1秒
        发电机组停止延时时间  '单位：1s，0-65535，缺省值：1，对应1秒
        两组发电机组开机方式   ' 0-主从式，1-轮式
        ''' <summary>
        ''' Value 3; S2 follows at 4.
        ''' </summary>
        S1循环运行时间        '单位：1min，0-65535，缺省值：1，对应1分
        ''' <summary>
        ''' Value 4.
        ''' </summary>
        S2循环运行时间        '单位：1min，0-65535，缺省值：1，对应1分
        发电机组供电延时      '单位：1s，0-65535，缺省值：0，对应0秒
        ''' <summary>
        ''' Value 6, separated from S1 and S2 by 发电机组供电延时 at 5.
        ''' </summary>
        S3循环运行时间        '单位：1min，0-65535，缺省值：1，对应1分
        保留7

        电池电压使能          '0，缺省值：1 '0-电池电压检测禁止，1-电池电压检测允许
        电池欠压警告使能      '0，缺省值：1 '0-电池电压检测禁止，1-电池电压检测允许
        电池欠压警告          '0，单位：0.1V，0-65535，缺省值：180，对应18.0V
        电池欠压返回          '0，单位：0.1V，0-65535，缺省值：205，对应20.5V
        电池欠压延时          '0，单位：1min，0-65535，缺省值：1，对应1min
        电池过压警告使能      '0，0-电池电压检测禁止，1-电池电压检测允许
        电池过压警告          '0，单位：0.1V，0-65535，缺省值：290，对应29.0V
        电池过压返回          '0，单位：0.1V，0-65535，缺省值：280，对应28.0V
        电池过压延时          '0，单位：1min，0-65535，缺省值：1，对应1min
        总数

    End Enum

    ''' <summary>
    ''' Has 23 entries arranged as two parallel schedules: the run schedule at 0–8 and the no-run
    ''' schedule at 15–22, with reserved 9–14 between. 定时巡检开机月 is the last entry of its schedule
    ''' (8), while 不开机月 is the first of its own (15), so the two do not align by offset.
    ''' </summary>
    Public Enum Config_2600           '配置  发电机组定时巡检开机GensetTimingInspectOn2600
        定时巡检开机使能设置 ' 0，缺省值：0-禁止使能定时巡检开机，1-使能定时巡检开机
        定时巡检开机帯载设置    ' 1，缺省值：0-不带载的定时巡检开机，1-带载的定时巡检开机
        定时巡检开机循环选择    ' 0，缺省值：0-每月,1-每周
        定时巡检开机每月_日设置   ' 3，缺省值：每月1号（取值1-31，其中，29,30,31为每月最后1-3天）
        定时巡检开机每周_设置   ' 4，缺省值：每周一（取值1-7）
        定时巡检开机时间小时    ' 5，缺省值：0，取值（0-23）
        定时巡检开机时间分钟    ' 6，缺省值：15，取值（0-59）
        定时巡检开机运行时间     ' 7，单位：min，缺省值：120，取值（0-65535）
        定时巡检开机月    ' 8，缺省值：0'BITMASK1-12，按月则是某位1就是哪个月开机
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        不开机月    ' 0，缺省值：0'BITMASK1-12，按月则是某位1就是哪个月开机
        不开机使能设置   '0，缺省值：0-禁止使能定时不开机，1-使能定时不开机
        不开机循环选择    ' 0，缺省值：0-每月,1-每周
        不开机每月_日设置   ' 缺省值：3，缺省值：每月1号（取值1-31，其中，29,30,31为每月最后1-3天）
        不开机每周_设置   ' 缺省值：4，缺省值：每周一（取值1-7）
        不开机时间小时    ' 缺省值：5，缺省值：0，取值（0-23）
        不开机时间分钟    ' 缺省值：6，缺省值：15，取值（0-59）
        不开机持续时间      ' 单位：1min，缺省值：120，取值（0-65535）
        总数

    End Enum

    ''' <summary>
    ''' Has 2 entries: enable at 0 and delay at 1.
    ''' </summary>
    Public Enum Config_2800
        电梯控制使能 ' 0，缺省值：0
        电梯延时 '3200，缺省值：0，取值（0-65535）
        总数
    End Enum

    ''' <summary>
    ''' Setting and type alternate, with setting first: 可编程输入口n设置 is 2(n−1) and 输入口n有效类型 is 2n−1, so
    ''' input 7 gives 12/13. 总数 is 24.
    ''' </summary>
    Public Enum Config_3000                'Config_30006  
        可编程输入口1设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口1有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口2设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口2有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口3设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口3有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口4设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口4有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口5设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口5有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口6设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口6有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口7设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口7有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口8设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口8有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口9设置    '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口9有效类型      '0，缺省值：0 '0-常开，1-常闭
        可编程输入口10设置   '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口10有效类型     '0，缺省值：0 '0-常开，1-常闭
        可编程输入口11设置   '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口11有效类型     '0，缺省值：0 '0-常开，1-常闭
        可编程输入口12设置   '0，缺省值：0 '见可编程输入口设置表，0-83
        输入口12有效类型     '0，缺省值：0 '0-常开，1-常闭

        总数
    End Enum

    ''' <summary>
    ''' Type comes first here, the reverse of Config_3000: 输出口n有效类型 is 2(n−1) and 设置 is 2n−1,
    ''' covering 0–23. Six custom groups of six follow, with group k starting at 24 + 6(k−1), for
    ''' example group 3 at 36. Each group runs 或输出1 type/content, 或输出2 type/content, then 与输出
    ''' type/content, and 总数 is 60.
    ''' </summary>
    Public Enum Config_3200
        输出口1有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口1设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口2有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口2设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口3有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口3设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口4有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口4设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口5有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口5设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口6有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口6设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口7有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口7设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口8有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口8设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口9有效类型          '0，缺省值：0 '0-常开，1-常闭
        输出口9设置              '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口10有效类型         '0，缺省值：0 '0-常开，1-常闭
        输出口10设置             '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口11有效类型         '0，缺省值：0 '0-常开，1-常闭
        输出口11设置             '0，缺省值：0 '见可编程输出口设置表，0-95 
        输出口12有效类型         '0，缺省值：0 '0-常开，1-常闭
        输出口12设置             '0，缺省值：0 '见可编程输出口设置表，0-95 
'        0-电压正常
'        1-电压异常
'        2-S1应急延时
'        3-S2应急延时
'        4-S3应急延时
'        5-发电机组开机输出
'        6-发电机组故障
'        7-自动模式
'        8-手动模式
'        9-自检模式
'        10-电池电压正常
'        11-电池电压异常
'        12-紧急停机
'        13-保留
'        14-发电机组开机信号
'        15-发电机开机报警
'        16-控制器运行
'        17-发电机相序故障
'        18-电压核相故障
'        19-ATS故障
'        20-报警时输出
'        21-故障报警
'        22-故障或警告报警
'        23-公共报警
'        24-保留
'        25-保留
'        26-保留
'        27-保留
'        28-保留
'        29-保留
'        30-保留
'        31-保留
'        32-合闸控制输出
'        33-分闸控制输出
'        34-保留
'        35-保留
'        36-拒绝合闸
'        37-闭锁输出
'        38-自检测输出
'        39-保留
'        40-保留
'        41-保留
'        42-保留
'        43-合闸
'        44-分闸
'        45-保留
'        46-保留
'        47-保留
'        48-保留
'        49-输入口1状态
'        50-输入口2状态
'        51-输入口3状态
'        52-输入口4状态
'        53-输入口5状态
'        54-输入口6状态
'        55-输入口7状态
'        56-输入口8状态
'        57-输入口9状态
'        58-输入口10状态
'        59-输入口11状态
'        60-输入口12状态
'        61-声音报警解除状态
'        62-远控报警状态
'        63-远控输出口状态
'        64-水位开关类型
'        65-开门
'        66-保留
'        67-保留
'        68-保留
'        69-保留
'        70-保留
'        71-保留
'        72-保留
'        73-保留
'        74-保留
'        75-保留
'        76-保留
'        77-保留
'        78-保留
'        79-保留
        自定义组合1或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合1或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合1或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合1或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合1与输出有效类型      '0，缺省值：0
        自定义组合1与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合2或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合2或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合2或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合2或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合2与输出有效类型      '0，缺省值：0
        自定义组合2与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合3或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合3或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合3或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合3或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合3与输出有效类型      '0，缺省值：0
        自定义组合3与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合4或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合4或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合4或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合4或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合4与输出有效类型      '0，缺省值：0
        自定义组合4与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合5或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合5或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合5或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合5或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合5与输出有效类型      '0，缺省值：0
        自定义组合5与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合6或输出1有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合6或输出1内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合6或输出2有效类型     '0，缺省值：0 '0-常开，1-常闭
        自定义组合6或输出2内容          '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表
        自定义组合6与输出有效类型      '0，缺省值：0
        自定义组合6与输出内容           '0，缺省值：0 '0-2048，见自定义输出口及自定义输入口条目功能表


        总数


    End Enum

    ''' <summary>
    ''' Has 34 entries. Entries 5–9 carry the same names as the first five entries of
    ''' Config_Communication_3405. The description entries form two ten-entry blocks, 关于描述1_x at 14
    ''' + x and 关于描述2_x at 24 + x, ending at 33.
    ''' </summary>
    Public Enum Config_3400            '配置      -----ControllerConfig3404
        模块上电模式    '0-缺省值：0 '0-正常运行，1-开发调试
        模块地址        '0-缺省值：1
        语言选择        '0-缺省值：0 '0-English,1-Chinese, 2-Russian, 3-German, 4-French, 5-Italia, 6-Spanish, 7-Turkey,8-Greece,*9-Arab,10-Portugal,11-Indonesia,12-SrpSka,13-Malay,14-Dutch, 15-Bulgarian,16-Slovenian,17-Englsh-American 
        口令设置        '0-缺省值：1111（取值0-9999)，此时屏幕密码统一为1111，

        保留4
        通信口1波特率_保留
        通信口1停止位_保留
        通信口1奇偶校验_保留
        通信口2波特率_保留
        通信口2停止位_保留
        通信口1设置 '      8
        通信口2设置 '       4
        保留12
        保留13
        关于描述1_0  ' 0-缺省值：
        关于描述1_1  ' 1-缺省值：
        关于描述1_2 '  2-缺省值：
        关于描述1_3 '  3-缺省值：Mini
        关于描述1_4  ' 4-缺省值：
        关于描述1_5  ' 5-缺省值：
        关于描述1_6  ' 6-缺省值：
        关于描述1_7  ' 7-缺省值：
        关于描述1_8  ' 8-缺省值：
        关于描述1_9  ' 9-缺省值：
        关于描述2_0 '  10- 缺省值：
        关于描述2_1  ' 11-缺省值：
        关于描述2_2  ' 12-缺省值：
        关于描述2_3 '  13-缺省值：
        关于描述2_4  ' 14-缺省值：
        关于描述2_5  ' 15-缺省值：
        关于描述2_6 '  16-缺省值：
        关于描述2_7  ' 17-缺省值：
        关于描述2_8 '  18-缺省值：
        关于描述2_9  ' 19-缺省值：
        总数

    End Enum

    ''' <summary>
    ''' Has 9 entries, 0–8. 保留11 here has value 8, not 11, so its name does not give its position.
    ''' </summary>
    Public Enum Config_Communication_3405   '通信 手机设置 CommunicationConfig
        '-----保留 可以用 ModbusTCP通信参数设置 代替
        '通信口1：中间隔离
        通信口1波特率_保留  '0-缺省值：无，注：无不可设置
        通信口1停止位_保留  '1-缺省值：无，注：无不可设置
        通信口1奇偶校验_保留 ' 2-缺省值：无，注：无不可设置
        '通信口2：后端485通信
        通信口2波特率_保留  '3-缺省值：无，注：无不可设置
        通信口2停止位_保留 ' 4-缺省值：无，注：无不可设置
        通信口2奇偶校验_保留  '5-缺省值：无，注：无不可设置
        通信口1遥调遥控使能_保留  '6-缺省值：无，注：无不可设置
        通信口2遥调遥控使能_保留 ' 7-缺省值：无，注：无不可设置

        保留11
        总数

    End Enum

    ''' <summary>
    ''' 自定义地址n设置 is n−1, so 总数 is 130.
    ''' </summary>
    Public Enum Config_3600          '自定义地址设置
        自定义地址1设置
        自定义地址2设置
        自定义地址3设置
        自定义地址4设置
        自定义地址5设置
        自定义地址6设置
        自定义地址7设置
        自定义地址8设置
        自定义地址9设置
        自定义地址10设置
        自定义地址11设置
        自定义地址12设置
        自定义地址13设置
        自定义地址14设置
        自定义地址15设置
        自定义地址16设置
        自定义地址17设置
        自定义地址18设置
        自定义地址19设置
        自定义地址20设置
        自定义地址21设置
        自定义地址22设置
        自定义地址23设置
        自定义地址24设置
        自定义地址25设置
        自定义地址26设置
        自定义地址27设置
        自定义地址28设置
        自定义地址29设置
        自定义地址30设置
        自定义地址31设置
        自定义地址32设置
        自定义地址33设置
        自定义地址34设置
        自定义地址35设置
        自定义地址36设置
        自定义地址37设置
        自定义地址38设置
        自定义地址39设置
        自定义地址40设置
        自定义地址41设置
        自定义地址42设置
        自定义地址43设置
        自定义地址44设置
        自定义地址45设置
        自定义地址46设置
        自定义地址47设置
        自定义地址48设置
        自定义地址49设置
        自定义地址50设置
        自定义地址51设置
        自定义地址52设置
        自定义地址53设置
        自定义地址54设置
        自定义地址55设置
        自定义地址56设置
        自定义地址57设置
        自定义地址58设置
        自定义地址59设置
        自定义地址60设置
        自定义地址61设置
        自定义地址62设置
        自定义地址63设置
        自定义地址64设置
        自定义地址65设置
        自定义地址66设置
        自定义地址67设置
        自定义地址68设置
        自定义地址69设置
        自定义地址70设置
        自定义地址71设置
        自定义地址72设置
        自定义地址73设置
        自定义地址74设置
        自定义地址75设置
        自定义地址76设置
        自定义地址77设置
        自定义地址78设置
        自定义地址79设置
        自定义地址80设置
        自定义地址81设置
        自定义地址82设置
        自定义地址83设置
        自定义地址84设置
        自定义地址85设置
        自定义地址86设置
        自定义地址87设置
        自定义地址88设置
        自定义地址89设置
        自定义地址90设置
        自定义地址91设置
        自定义地址92设置
        自定义地址93设置
        自定义地址94设置
        自定义地址95设置
        自定义地址96设置
        自定义地址97设置
        自定义地址98设置
        自定义地址99设置
        自定义地址100设置
        自定义地址101设置
        自定义地址102设置
        自定义地址103设置
        自定义地址104设置
        自定义地址105设置
        自定义地址106设置
        自定义地址107设置
        自定义地址108设置
        自定义地址109设置
        自定义地址110设置
        自定义地址111设置
        自定义地址112设置
        自定义地址113设置
        自定义地址114设置
        自定义地址115设置
        自定义地址116设置
        自定义地址117设置
        自定义地址118设置
        自定义地址119设置
        自定义地址120设置
        自定义地址121设置
        自定义地址122设置
        自定义地址123设置
        自定义地址124设置
        自定义地址125设置
        自定义地址126设置
        自定义地址127设置
        自定义地址128设置
        自定义地址129设置
        自定义地址130设置
        总数
    End Enum

    ''' <summary>
    ''' Three header entries take 0–2. Sixteen setting/type pairs follow, with setting first: 输入口n设置
    ''' is 2n+1 and 有效类型 is 2n+2, so port 16 gives 33/34. 总数 is 35.
    ''' </summary>
    Public Enum Config_4000          '扩展输入口1          -----InputExtend4000
        输入扩展模块1使能设置
        输入扩展模块1通信模块地址
        输入扩展模块1通信失败动作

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
        总数
    End Enum

    ''' <summary>
    ''' Same offsets as Config_4000; only the module number in the names differs.
    ''' </summary>
    Public Enum Config_4100          '扩展输入口2          -----InputExtend4100
        输入扩展模块2使能设置
        输入扩展模块2通信模块地址
        输入扩展模块2通信失败动作

        输入扩展模块2输入口1设置
        输入扩展模块2输入口1有效类型
        输入扩展模块2输入口2设置
        输入扩展模块2输入口2有效类型
        输入扩展模块2输入口3设置
        输入扩展模块2输入口3有效类型
        输入扩展模块2输入口4设置
        输入扩展模块2输入口4有效类型
        输入扩展模块2输入口5设置
        输入扩展模块2输入口5有效类型
        输入扩展模块2输入口6设置
        输入扩展模块2输入口6有效类型
        输入扩展模块2输入口7设置
        输入扩展模块2输入口7有效类型
        输入扩展模块2输入口8设置
        输入扩展模块2输入口8有效类型
        输入扩展模块2输入口9设置
        输入扩展模块2输入口9有效类型
        输入扩展模块2输入口10设置
        输入扩展模块2输入口10有效类型
        输入扩展模块2输入口11设置
        输入扩展模块2输入口11有效类型
        输入扩展模块2输入口12设置
        输入扩展模块2输入口12有效类型
        输入扩展模块2输入口13设置
        输入扩展模块2输入口13有效类型
        输入扩展模块2输入口14设置
        输入扩展模块2输入口14有效类型
        输入扩展模块2输入口15设置
        输入扩展模块2输入口15有效类型
        输入扩展模块2输入口16设置
        输入扩展模块2输入口16有效类型
        总数
    End Enum

    ''' <summary>
    ''' Same offsets as Config_4000.
    ''' </summary>
    Public Enum Config_4200         '扩展输入口3          -----InputExtend4200
        输入扩展模块3使能设置
        输入扩展模块3通信模块地址
        输入扩展模块3通信失败动作

        输入扩展模块3输入口1设置
        输入扩展模块3输入口1有效类型
        输入扩展模块3输入口2设置
        输入扩展模块3输入口2有效类型
        输入扩展模块3输入口3设置
        输入扩展模块3输入口3有效类型
        输入扩展模块3输入口4设置
        输入扩展模块3输入口4有效类型
        输入扩展模块3输入口5设置
        输入扩展模块3输入口5有效类型
        输入扩展模块3输入口6设置
        输入扩展模块3输入口6有效类型
        输入扩展模块3输入口7设置
        输入扩展模块3输入口7有效类型
        输入扩展模块3输入口8设置
        输入扩展模块3输入口8有效类型
        输入扩展模块3输入口9设置
        输入扩展模块3输入口9有效类型
        输入扩展模块3输入口10设置
        输入扩展模块3输入口10有效类型
        输入扩展模块3输入口11设置
        输入扩展模块3输入口11有效类型
        输入扩展模块3输入口12设置
        输入扩展模块3输入口12有效类型
        输入扩展模块3输入口13设置
        输入扩展模块3输入口13有效类型
        输入扩展模块3输入口14设置
        输入扩展模块3输入口14有效类型
        输入扩展模块3输入口15设置
        输入扩展模块3输入口15有效类型
        输入扩展模块3输入口16设置
        输入扩展模块3输入口16有效类型
        总数
    End Enum

    ''' <summary>
    ''' Three header entries are followed by pairs with type first, mirroring Config_3200: 输出口n有效类型
    ''' is 2n+1 and 设置 is 2n+2, so port 1 gives 3/4. 总数 is 35.
    ''' </summary>
    Public Enum Config_4300        '扩展输出口1   -----OutputExtend4300

        输出扩展模块1使能设置
        输出扩展模块1通信模块地址
        输出扩展模块1通信失败动作

        输出扩展模块1输出口1有效类型
        输出扩展模块1输出口1设置

        输出扩展模块1输出口2有效类型
        输出扩展模块1输出口2设置

        输出扩展模块1输出口3有效类型
        输出扩展模块1输出口3设置

        输出扩展模块1输出口4有效类型
        输出扩展模块1输出口4设置

        输出扩展模块1输出口5有效类型
        输出扩展模块1输出口5设置

        输出扩展模块1输出口6有效类型
        输出扩展模块1输出口6设置

        输出扩展模块1输出口7有效类型
        输出扩展模块1输出口7设置

        输出扩展模块1输出口8有效类型
        输出扩展模块1输出口8设置

        输出扩展模块1输出口9有效类型
        输出扩展模块1输出口9设置

        输出扩展模块1输出口10有效类型
        输出扩展模块1输出口10设置

        输出扩展模块1输出口11有效类型
        输出扩展模块1输出口11设置
        输出扩展模块1输出口12有效类型
        输出扩展模块1输出口12设置
        输出扩展模块1输出口13有效类型
        输出扩展模块1输出口13设置
        输出扩展模块1输出口14有效类型
        输出扩展模块1输出口14设置
        输出扩展模块1输出口15有效类型
        输出扩展模块1输出口15设置
        输出扩展模块1输出口16有效类型
        输出扩展模块1输出口16设置
        总数
    End Enum

    ''' <summary>
    ''' Same offsets as Config_4300.
    ''' </summary>
    Public Enum Config_4400        '扩展输出口2   -----OutputExtend4400

        输出扩展模块2使能设置
        输出扩展模块2通信模块地址
        输出扩展模块2通信失败动作

        输出扩展模块2输出口1有效类型
        输出扩展模块2输出口1设置
        输出扩展模块2输出口2有效类型
        输出扩展模块2输出口2设置
        输出扩展模块2输出口3有效类型
        输出扩展模块2输出口3设置
        输出扩展模块2输出口4有效类型
        输出扩展模块2输出口4设置
        输出扩展模块2输出口5有效类型
        输出扩展模块2输出口5设置
        输出扩展模块2输出口6有效类型
        输出扩展模块2输出口6设置
        输出扩展模块2输出口7有效类型
        输出扩展模块2输出口7设置
        输出扩展模块2输出口8有效类型
        输出扩展模块2输出口8设置
        输出扩展模块2输出口9有效类型
        输出扩展模块2输出口9设置
        输出扩展模块2输出口10有效类型
        输出扩展模块2输出口10设置
        输出扩展模块2输出口11有效类型
        输出扩展模块2输出口11设置
        输出扩展模块2输出口12有效类型
        输出扩展模块2输出口12设置
        输出扩展模块2输出口13有效类型
        输出扩展模块2输出口13设置
        输出扩展模块2输出口14有效类型
        输出扩展模块2输出口14设置
        输出扩展模块2输出口15有效类型
        输出扩展模块2输出口15设置
        输出扩展模块2输出口16有效类型
        输出扩展模块2输出口16设置
        总数
    End Enum

    ''' <summary>
    ''' Same offsets as Config_4300; port 16's 设置 is 34, the last entry before 总数.
    ''' </summary>
    Public Enum Config_4500         '扩展输出口3  -----OutputExtend4500

        输出扩展模块3使能设置
        输出扩展模块3通信模块地址
        输出扩展模块3通信失败动作

        输出扩展模块3输出口1有效类型
        输出扩展模块3输出口1设置
        输出扩展模块3输出口2有效类型
        输出扩展模块3输出口2设置
        输出扩展模块3输出口3有效类型
        输出扩展模块3输出口3设置
        输出扩展模块3输出口4有效类型
        输出扩展模块3输出口4设置
        输出扩展模块3输出口5有效类型
        输出扩展模块3输出口5设置
        输出扩展模块3输出口6有效类型
        输出扩展模块3输出口6设置
        输出扩展模块3输出口7有效类型
        输出扩展模块3输出口7设置
        输出扩展模块3输出口8有效类型
        输出扩展模块3输出口8设置
        输出扩展模块3输出口9有效类型
        输出扩展模块3输出口9设置
        输出扩展模块3输出口10有效类型
        输出扩展模块3输出口10设置
        输出扩展模块3输出口11有效类型
        输出扩展模块3输出口11设置
        输出扩展模块3输出口12有效类型
        输出扩展模块3输出口12设置
        输出扩展模块3输出口13有效类型
        输出扩展模块3输出口13设置
        输出扩展模块3输出口14有效类型
        输出扩展模块3输出口14设置
        输出扩展模块3输出口15有效类型
        输出扩展模块3输出口15设置
        输出扩展模块3输出口16有效类型
        输出扩展模块3输出口16设置
        总数
    End Enum
End Module
