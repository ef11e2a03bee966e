Option Strict On
Option Explicit On
Imports NorleNix.Resources
''' <summary>
''' Holds one public default array per register block, plus the routine that fills them. Module
''' members are shared, so all code reading these arrays sees the same storage. A change made
''' elsewhere stays until SetInitvalue writes that index again.
''' </summary>
Public Module Initvalue_835

    ''' <summary>
    ''' Each array is declared by its upper bound, so "41 - 1" gives 41 elements, indexes 0 to 40.
    ''' The element count must stay equal to the count passed to the matching BigConfig in
    ''' SetInitvalue, for example 41 for Config_2000 and 130 for Config_3600.
    ''' </summary>
    Public InitValue_Config_2000(41 - 1) As UShort   '常规配置参数
    ''' <summary>
    ''' Has 28 elements, indexes 0 to 27, and the count 28 passed to BigConfig_2200 must match it.
    ''' SetInitvalue writes every index from 0 to 27, so unlike Config_2000 no element of this block
    ''' depends on an earlier value.
    ''' </summary>
    Public InitValue_Config_2200(28 - 1) As UShort   '限额保护参数
    ''' <summary>
    ''' Has 17 elements, indexes 0 to 16, matching the count 17 passed to BigConfig_2400. Every
    ''' index is written in SetInitvalue, so adding an element means raising this bound, the
    ''' constructor count and the assignments together.
    ''' </summary>
    Public InitValue_Config_2400(17 - 1) As UShort
    ''' <summary>
    ''' Has 23 elements, indexes 0 to 22, matching the count 23 given to BigConfig_2600.
    ''' SetInitvalue assigns all 23 indexes.
    ''' </summary>
    Public InitValue_Config_2600(23 - 1) As UShort   '同步与并机参数
    ''' <summary>
    ''' The smallest block has two elements, indexes 0 and 1, matching the count 2 passed to
    ''' BigConfig_2800.
    ''' </summary>
    Public InitValue_Config_2800(2 - 1) As UShort    '遥控遥信
    ''' <summary>
    ''' Has 24 elements, indexes 0 to 23, matching the count 24 given to BigConfig_3000.
    ''' SetInitvalue assigns all of them, including indexes 10 to 23, which are set to zero one by
    ''' one.
    ''' </summary>
    Public InitValue_Config_3000(24 - 1) As UShort
    ''' <summary>
    ''' Holds 60 elements, indexes 0 to 59. The relay, OPTTL, extended OPTTL and SO groups take 20,
    ''' 20, 10 and 10 of them, in that order.
    ''' </summary>
    Public InitValue_Config_3200(60 - 1) As UShort   '输入输出口
    ''' <summary>
    ''' Has 34 elements, indexes 0 to 33, matching the count 34 passed to BigConfig_3400.
    ''' SetInitvalue writes all 34.
    ''' </summary>
    Public InitValue_Config_3400(34 - 1) As UShort   '电压互感器
    ''' <summary>
    ''' Holds 130 elements, indexes 0 to 129. SetInitvalue stores each index as its own value, so
    ''' Config_3600(57) starts as 57.
    ''' </summary>
    Public InitValue_Config_3600(130 - 1) As UShort  '可编程输入口
    ''' <summary>
    ''' The six blocks from 4000 to 4500 share the same 35-element layout, and their defaults differ
    ''' only at index 1.
    ''' </summary>
    Public InitValue_Config_4000(35 - 1) As UShort   '内部遥信
    ''' <summary>
    ''' Each of these six arrays is declared as its own 35-element store. Writing one block's
    ''' default never changes another's, and each is paired with its own BigConfig using the count
    ''' 35.
    ''' </summary>
    Public InitValue_Config_4100(35 - 1) As UShort   '内部遥信
    Public InitValue_Config_4200(35 - 1) As UShort   '内部遥信
    Public InitValue_Config_4300(35 - 1) As UShort   '内部遥信
    Public InitValue_Config_4400(35 - 1) As UShort   '内部遥信
    Public InitValue_Config_4500(35 - 1) As UShort   '内部遥信

    ''' <summary>
    ''' Fills every default array, then builds one BigConfig per block from the filled arrays, so
    ''' the values must be in place before the constructors below run. Only the indexes named here
    ''' are written. An index never assigned keeps whatever the array already holds, which is 0 on a
    ''' fresh array. Calling this again resets the listed indexes and replaces every BigConfig
    ''' object.
    ''' </summary>
    Sub SetInitvalue()

        '   -----------------------设定默认值--(请根据每个机型的不同功能配置)--------------
        '    'Config_2000
        InitValue_Config_2000(0) = 10
        ' Indexes 0 to 5 form three pairs, with each even index getting 10 and the odd index after
        ' it getting 5. Indexes 6 and 7 then both get 1.
        InitValue_Config_2000(1) = 5
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        InitValue_Config_2000(4) = 10
        InitValue_Config_2000(5) = 5
        InitValue_Config_2000(6) = 1
        InitValue_Config_2000(7) = 1

        ' Indexes 8 to 15 get 1, 0, 0, 1, 2, 0, 0, 0 in turn. Because the zeros are written out, a
        ' repeat call overwrites any value other code stored there, which a skipped index would
        ' not get.
        InitValue_Config_2000(8) = 1
        InitValue_Config_2000(9) = 0
        InitValue_Config_2000(10) = 0
        InitValue_Config_2000(11) = 1
        InitValue_Config_2000(12) = 2
        InitValue_Config_2000(13) = 0
        InitValue_Config_2000(14) = 0
        InitValue_Config_2000(15) = 0
        ' Indexes 16 and 17 both get 100, and index 18 gets 220.
        InitValue_Config_2000(16) = 100
        InitValue_Config_2000(17) = 100
        InitValue_Config_2000(18) = 220
        InitValue_Config_2000(19) = 1
        ' From here the block runs in short groups. Indexes 20 and 21 get 120 and 115, 24 and 25
        ' get 80 and 85, 29 and 30 get 110 and 104, and 33 and 34 get 90 and 96. Each of the first
        ' three pairs is followed by a skipped index, 22, 26 or 31, and a 1 comes after it at 23,
        ' 28 or 32. Index 27, with 500, sits between the second skip and its 1.
        InitValue_Config_2000(20) = 120
        InitValue_Config_2000(21) = 115
        ' Index 22 is skipped, so it keeps its earlier value, which is 0 on a fresh array.
        InitValue_Config_2000(23) = 1

        ' Index 24 gets 80 and 25 gets 85, so in this pair the second value is the larger one,
        ' unlike the 120 and 115 pair and the 110 and 104 pair.
        InitValue_Config_2000(24) = 80
        InitValue_Config_2000(25) = 85
        ' Index 26 is skipped and keeps its earlier value.
        InitValue_Config_2000(27) = 500
        InitValue_Config_2000(28) = 1

        InitValue_Config_2000(29) = 110
        InitValue_Config_2000(30) = 104
        ' Index 31 is skipped and keeps its earlier value.
        InitValue_Config_2000(32) = 1
        ' Indexes 33 and 34 get 90 and 96 and have no skipped index after them. Indexes 35 and 36
        ' are filled further down.
        InitValue_Config_2000(33) = 90
        InitValue_Config_2000(34) = 96

        ' Indexes 35 and 36 are set after index 40. The order does not matter because each
        ' statement writes a different index.
        InitValue_Config_2000(37) = 1
        ' Indexes 38 to 40 get 0. Index 40 is the top index of the 41-element array, so this run
        ' reaches the end of the block.
        InitValue_Config_2000(38) = 0
        InitValue_Config_2000(39) = 0
        InitValue_Config_2000(40) = 0
        ' Its trailing comment lists three codes for this word, 0, 1 and 2, and the default
        ' chooses 0. Any other value falls outside the codes listed there.
        InitValue_Config_2000(35) = 0    '带载启机   '0--禁止； 1--用软件   ；2--用开关量
        ' The trailing comment gives &HFFFF a meaning of its own for this word, so treat it as a
        ' code, not a magnitude. &HFFFF and 65535 store the same UShort.
        InitValue_Config_2000(36) = &HFFFF  '切换启动转速 -  &HFFFF 禁止(开关量或定时器)
        '/************************************************************************
        ' *    Config_2200
        ' 过电流保护
        InitValue_Config_2200(0) = 0
        ' Indexes 1 and 2 share the value 50, and indexes 3 and 4 share 1. Indexes 0, 5 and 6 are
        ' 0, so this heading's group covers seven words, from index 0 to 6.
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 0
        InitValue_Config_2200(6) = 0
        '差动保护
        InitValue_Config_2200(7) = 1
        ' This heading's group runs from index 7 to 11 and holds 1, 70, 200, 0, 0. Index 9 holds
        ' 200, the largest decimal default in Config_2200.
        InitValue_Config_2200(8) = 70
        InitValue_Config_2200(9) = 200
        InitValue_Config_2200(10) = 0
        InitValue_Config_2200(11) = 0

        '逆功率保护
        InitValue_Config_2200(12) = 5
        ' Indexes 12 to 16 give this heading's group the values 5, 20, 5, 0, 0, so indexes 12 and
        ' 14 share the value 5.
        InitValue_Config_2200(13) = 20
        InitValue_Config_2200(14) = 5
        InitValue_Config_2200(15) = 0
        InitValue_Config_2200(16) = 0

        'F+I过电流保护
        InitValue_Config_2200(17) = 120
        ' This heading's group is the longest in the block, with eight words at indexes 17 to 24.
        ' Only 17 and 18 are nonzero, at 120 and 6. Indexes 19 to 24 are explicit zeros, so a
        ' repeat call resets them.
        InitValue_Config_2200(18) = 6
        InitValue_Config_2200(19) = 0
        InitValue_Config_2200(20) = 0
        InitValue_Config_2200(21) = 0
        InitValue_Config_2200(22) = 0
        InitValue_Config_2200(23) = 0
        InitValue_Config_2200(24) = 0

        'F+U复合电压保护
        InitValue_Config_2200(25) = &HFFFF
        ' &HFFFF is 65535, the largest UShort value. Under Option Strict On this Integer constant
        ' is accepted only because it fits the UShort range.
        InitValue_Config_2200(26) = &HFFFF

        'F+U复合电压保护
        InitValue_Config_2200(27) = &HFFFF

        '/************************************************************************
        ' *    Config_2400
        InitValue_Config_2400(0) = 1
        ' The trailing comments give the register address as block base plus index. For example,
        ' index 4 of Config_2400 is 2404 and index 15 is 2415.
        InitValue_Config_2400(1) = 5
        ' Index 1 gets 5 and index 2 gets 0. Index 3 starts a stretch where 720 appears three
        ' times, at indexes 3, 4 and 6.
        InitValue_Config_2400(2) = 0
        InitValue_Config_2400(3) = 720

        InitValue_Config_2400(4) = 720    ' 2404

        ' Index 5 gets 120 and sits between the 720 at index 4 and the 720 at index 6.
        InitValue_Config_2400(5) = 120       '2405
        InitValue_Config_2400(6) = 720
        ' Index 7 is the only &HFFFF in Config_2400, and indexes 8 and 9 follow it as 0.
        InitValue_Config_2400(7) = &HFFFF
        InitValue_Config_2400(8) = 0     ' 2408
        InitValue_Config_2400(9) = 0     '2409
        ' Indexes 10 to 16 hold 100 and 105 at 10 and 11, then 60 at 12, 0 at 13, 300 and 295 at
        ' 14 and 15, and 60 again at 16.
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105   '2411
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0    '2413
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295    '2415
        InitValue_Config_2400(16) = 60

        '/************************************************************************
        ' *    Config_2600
        InitValue_Config_2600(0) = &H0
        ' &H0 and 0 store the same value, and so do &H1 and 1 below. Writing a value in hex or
        ' decimal changes nothing in the array.
        InitValue_Config_2600(1) = &H0
        InitValue_Config_2600(2) = 0
        ' Indexes 3 to 7 get 1, 1, 0, 0, 30. Indexes 18 to 22 further down get the same five
        ' values in the same order.
        InitValue_Config_2600(3) = &H1  '2603
        InitValue_Config_2600(4) = 1       '2604
        InitValue_Config_2600(5) = 0    '2605
        InitValue_Config_2600(6) = 0     '2606
        InitValue_Config_2600(7) = 30    '2607
        ' &HFFF has three F digits and equals 4095, while indexes 9 to 14 use &HFFFF, which is
        ' 65535. The value 4095 appears again at index 15, so keep the exact digit count when
        ' editing either run.
        InitValue_Config_2600(8) = &HFFF    '2608
        InitValue_Config_2600(9) = &HFFFF   '2609  
        InitValue_Config_2600(10) = &HFFFF
        InitValue_Config_2600(11) = &HFFFF
        InitValue_Config_2600(12) = &HFFFF
        InitValue_Config_2600(13) = &HFFFF
        InitValue_Config_2600(14) = &HFFFF   '2614
        InitValue_Config_2600(15) = &HFFF   '2615
        InitValue_Config_2600(16) = &H0     '2616
        InitValue_Config_2600(17) = &H0
        InitValue_Config_2600(18) = &H1      '2618
        InitValue_Config_2600(19) = 1        '2619

        '2620
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0    '2621
        ' Index 22 gets 30, like index 7, and it is the top index of the 23-element array.
        InitValue_Config_2600(22) = 30    '2622
        '/************************************************************************
        ' *    Config_2800

        InitValue_Config_2800(0) = 0    '2800
        ' Index 0 gets 0 and index 1 gets 300, and these two words make up the whole block.
        InitValue_Config_2800(1) = 300     '2801


        '/************************************************************************
        ' *    Config_3000
        InitValue_Config_3000(0) = 1
        ' Even indexes 0, 2, 4, 6 and 8 get 1 to 5, and the odd index after each gets 0. Indexes
        ' 10 to 23 are all zero.
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 2
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 3
        InitValue_Config_3000(5) = 0
        InitValue_Config_3000(6) = 4
        InitValue_Config_3000(7) = 0
        InitValue_Config_3000(8) = 5
        InitValue_Config_3000(9) = 0
        ' Indexes 10 to 23 are written as 0 one by one instead of being left to the fresh array.
        ' Because of this, calling SetInitvalue again also clears any value other code placed
        ' there.
        InitValue_Config_3000(10) = 0
        InitValue_Config_3000(11) = 0
        InitValue_Config_3000(12) = 0
        InitValue_Config_3000(13) = 0
        InitValue_Config_3000(14) = 0
        InitValue_Config_3000(15) = 0
        InitValue_Config_3000(16) = 0
        InitValue_Config_3000(17) = 0
        InitValue_Config_3000(18) = 0
        InitValue_Config_3000(19) = 0
        InitValue_Config_3000(20) = 0
        InitValue_Config_3000(21) = 0
        InitValue_Config_3000(22) = 0
        InitValue_Config_3000(23) = 0
        '/************************************************************************
        ' *    Config_3200
        ' 继电器输出X
        InitValue_Config_3200(0) = 0
        ' Relay outputs use pairs of words. Even indexes 0 to 18 are 0, and odd indexes 1 to 19
        ' count up from 31 to 40, ten pairs in all.
        InitValue_Config_3200(1) = 31
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 32
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 33
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 34
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 35
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 36
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 37
        InitValue_Config_3200(14) = 0
        InitValue_Config_3200(15) = 38
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 39
        InitValue_Config_3200(18) = 0
        ' Index 19 holds 40, the last relay pair. The relay group ends here, and index 20 opens
        ' the OPTTL group.
        InitValue_Config_3200(19) = 40

        'OPTTL输出
        InitValue_Config_3200(20) = 1
        ' The OPTTL group starts at index 20. Only indexes 20, 21, 25 and 27 get nonzero defaults.
        InitValue_Config_3200(21) = 29
        ' Index 21 gets 29, index 25 gets 21 and index 27 gets 23. Indexes 28 to 39 are all zero,
        ' so the OPTTL group has no nonzero value after index 27.
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        InitValue_Config_3200(24) = 0
        InitValue_Config_3200(25) = 21
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 23
        InitValue_Config_3200(28) = 0
        InitValue_Config_3200(29) = 0
        InitValue_Config_3200(30) = 0
        InitValue_Config_3200(31) = 0
        InitValue_Config_3200(32) = 0
        InitValue_Config_3200(33) = 0
        InitValue_Config_3200(34) = 0
        InitValue_Config_3200(35) = 0
        InitValue_Config_3200(36) = 0
        InitValue_Config_3200(37) = 0
        InitValue_Config_3200(38) = 0
        InitValue_Config_3200(39) = 0

        'OPTTL扩展输出
        InitValue_Config_3200(40) = 0
        ' The extended OPTTL group takes indexes 40 to 49, and all of them are zero. Each one is
        ' still written, so a repeat call resets it.
        InitValue_Config_3200(41) = 0
        InitValue_Config_3200(42) = 0
        InitValue_Config_3200(43) = 0
        InitValue_Config_3200(44) = 0
        InitValue_Config_3200(45) = 0
        InitValue_Config_3200(46) = 0
        InitValue_Config_3200(47) = 0
        InitValue_Config_3200(48) = 0
        InitValue_Config_3200(49) = 0

        'SO输出
        InitValue_Config_3200(50) = 0
        ' The SO group takes indexes 50 to 59, and all of them are zero. Index 59 is the last
        ' element of the 60-element array, which matches the count 60 given to BigConfig_3200.
        InitValue_Config_3200(51) = 0
        InitValue_Config_3200(52) = 0
        InitValue_Config_3200(53) = 0
        InitValue_Config_3200(54) = 0
        InitValue_Config_3200(55) = 0
        InitValue_Config_3200(56) = 0
        InitValue_Config_3200(57) = 0
        InitValue_Config_3200(58) = 0
        InitValue_Config_3200(59) = 0

        '/************************************************************************
        ' *    Config_3400
        InitValue_Config_3400(0) = 0 '  3400 版本
        ' Index 1 gets 1 and index 3 gets 1234, with 0 at indexes 2 and 4.
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = 0
        ' Indexes 5, 6, 8 and 9 get 2, and index 7 between them gets 0, which makes two pairs
        ' split by a zero.
        InitValue_Config_3400(5) = 2
        InitValue_Config_3400(6) = 2
        InitValue_Config_3400(7) = 0
        InitValue_Config_3400(8) = 2
        InitValue_Config_3400(9) = 2
        InitValue_Config_3400(10) = 0
        InitValue_Config_3400(11) = 0
        ' Indexes 12 and 13 both get &HFFFF, which is 65535, and indexes 10 and 11 before them are
        ' 0.
        InitValue_Config_3400(12) = &HFFFF
        InitValue_Config_3400(13) = &HFFFF

        ' The trailing "14-33" marks the span of the repeated 8224. That span is 33 - 14 + 1 = 20
        ' words, running from here to the end of the array.
        InitValue_Config_3400(14) = 8224   '14-33
        ' Index 33 is the last element of the 34-element array, so the run of 8224 from 14 cannot
        ' go further without raising the array size and the BigConfig count.
        InitValue_Config_3400(15) = 8224
        InitValue_Config_3400(16) = 8224
        InitValue_Config_3400(17) = 8224
        InitValue_Config_3400(18) = 8224
        InitValue_Config_3400(19) = 8224
        InitValue_Config_3400(20) = 8224
        InitValue_Config_3400(21) = 8224
        InitValue_Config_3400(22) = 8224
        InitValue_Config_3400(23) = 8224

        InitValue_Config_3400(24) = 8224
        InitValue_Config_3400(25) = 8224
        InitValue_Config_3400(26) = 8224
        InitValue_Config_3400(27) = 8224
        InitValue_Config_3400(28) = 8224
        InitValue_Config_3400(29) = 8224
        InitValue_Config_3400(30) = 8224
        InitValue_Config_3400(31) = 8224
        InitValue_Config_3400(32) = 8224
        InitValue_Config_3400(33) = 8224
        '/************************************************************************
        ' *    Config_3600
        InitValue_Config_3600(0) = 0
        ' Writing index 0 as 0 still matters on a repeat call, because it overwrites any value
        ' other code left there.
        InitValue_Config_3600(1) = 1
        InitValue_Config_3600(2) = 2
        InitValue_Config_3600(3) = 3
        InitValue_Config_3600(4) = 4
        InitValue_Config_3600(5) = 5
        InitValue_Config_3600(6) = 6
        InitValue_Config_3600(7) = 7
        InitValue_Config_3600(8) = 8
        InitValue_Config_3600(9) = 9
        InitValue_Config_3600(10) = 10
        InitValue_Config_3600(11) = 11
        InitValue_Config_3600(12) = 12
        ' Several assignments share a line through ":" separators, and each index still receives
        ' its own number. The run ends at 129, the last element of the 130-element array.
        InitValue_Config_3600(13) = 13 : InitValue_Config_3600(14) = 14 : InitValue_Config_3600(15) = 15 : InitValue_Config_3600(16) = 16 : InitValue_Config_3600(17) = 17 : InitValue_Config_3600(18) = 18 : InitValue_Config_3600(19) = 19 : InitValue_Config_3600(20) = 20
        ' Each line from here carries ten assignments and ends on a multiple of ten: 21 to 30, 31
        ' to 40, and so on up to 111 to 120.
        InitValue_Config_3600(21) = 21 : InitValue_Config_3600(22) = 22 : InitValue_Config_3600(23) = 23 : InitValue_Config_3600(24) = 24 : InitValue_Config_3600(25) = 25 : InitValue_Config_3600(26) = 26 : InitValue_Config_3600(27) = 27 : InitValue_Config_3600(28) = 28 : InitValue_Config_3600(29) = 29 : InitValue_Config_3600(30) = 30
        InitValue_Config_3600(31) = 31 : InitValue_Config_3600(32) = 32 : InitValue_Config_3600(33) = 33 : InitValue_Config_3600(34) = 34 : InitValue_Config_3600(35) = 35 : InitValue_Config_3600(36) = 36 : InitValue_Config_3600(37) = 37 : InitValue_Config_3600(38) = 38 : InitValue_Config_3600(39) = 39 : InitValue_Config_3600(40) = 40
        InitValue_Config_3600(41) = 41 : InitValue_Config_3600(42) = 42 : InitValue_Config_3600(43) = 43 : InitValue_Config_3600(44) = 44 : InitValue_Config_3600(45) = 45 : InitValue_Config_3600(46) = 46 : InitValue_Config_3600(47) = 47 : InitValue_Config_3600(48) = 48 : InitValue_Config_3600(49) = 49 : InitValue_Config_3600(50) = 50
        InitValue_Config_3600(51) = 51 : InitValue_Config_3600(52) = 52 : InitValue_Config_3600(53) = 53 : InitValue_Config_3600(54) = 54 : InitValue_Config_3600(55) = 55 : InitValue_Config_3600(56) = 56 : InitValue_Config_3600(57) = 57 : InitValue_Config_3600(58) = 58 : InitValue_Config_3600(59) = 59 : InitValue_Config_3600(60) = 60
        InitValue_Config_3600(61) = 61 : InitValue_Config_3600(62) = 62 : InitValue_Config_3600(63) = 63 : InitValue_Config_3600(64) = 64 : InitValue_Config_3600(65) = 65 : InitValue_Config_3600(66) = 66 : InitValue_Config_3600(67) = 67 : InitValue_Config_3600(68) = 68 : InitValue_Config_3600(69) = 69 : InitValue_Config_3600(70) = 70
        InitValue_Config_3600(71) = 71 : InitValue_Config_3600(72) = 72 : InitValue_Config_3600(73) = 73 : InitValue_Config_3600(74) = 74 : InitValue_Config_3600(75) = 75 : InitValue_Config_3600(76) = 76 : InitValue_Config_3600(77) = 77 : InitValue_Config_3600(78) = 78 : InitValue_Config_3600(79) = 79 : InitValue_Config_3600(80) = 80
        InitValue_Config_3600(81) = 81 : InitValue_Config_3600(82) = 82 : InitValue_Config_3600(83) = 83 : InitValue_Config_3600(84) = 84 : InitValue_Config_3600(85) = 85 : InitValue_Config_3600(86) = 86 : InitValue_Config_3600(87) = 87 : InitValue_Config_3600(88) = 88 : InitValue_Config_3600(89) = 89 : InitValue_Config_3600(90) = 90
        InitValue_Config_3600(91) = 91 : InitValue_Config_3600(92) = 92 : InitValue_Config_3600(93) = 93 : InitValue_Config_3600(94) = 94 : InitValue_Config_3600(95) = 95 : InitValue_Config_3600(96) = 96 : InitValue_Config_3600(97) = 97 : InitValue_Config_3600(98) = 98 : InitValue_Config_3600(99) = 99 : InitValue_Config_3600(100) = 100
        InitValue_Config_3600(101) = 101 : InitValue_Config_3600(102) = 102 : InitValue_Config_3600(103) = 103 : InitValue_Config_3600(104) = 104 : InitValue_Config_3600(105) = 105 : InitValue_Config_3600(106) = 106 : InitValue_Config_3600(107) = 107 : InitValue_Config_3600(108) = 108 : InitValue_Config_3600(109) = 109 : InitValue_Config_3600(110) = 110
        InitValue_Config_3600(111) = 111 : InitValue_Config_3600(112) = 112 : InitValue_Config_3600(113) = 113 : InitValue_Config_3600(114) = 114 : InitValue_Config_3600(115) = 115 : InitValue_Config_3600(116) = 116 : InitValue_Config_3600(117) = 117 : InitValue_Config_3600(118) = 118 : InitValue_Config_3600(119) = 119 : InitValue_Config_3600(120) = 120
        ' This line holds nine assignments, 121 to 129. An assignment to index 130 would go past
        ' the upper bound of 129 and raise an IndexOutOfRangeException at run time.
        InitValue_Config_3600(121) = 121 : InitValue_Config_3600(122) = 122 : InitValue_Config_3600(123) = 123 : InitValue_Config_3600(124) = 124 : InitValue_Config_3600(125) = 125 : InitValue_Config_3600(126) = 126 : InitValue_Config_3600(127) = 127 : InitValue_Config_3600(128) = 128 : InitValue_Config_3600(129) = 129
        '/************************************************************************
        ' *    Config_4000
        InitValue_Config_4000(0) = 0
        ' Index 2 is written before index 1, which is harmless since each statement writes its own
        ' index. Index 1 is the only nonzero default here, 100. The blocks 4100 to 4500 use 101 to
        ' 105 in the same place.
        InitValue_Config_4000(2) = 0
        InitValue_Config_4000(1) = 100
        ' Indexes 3 to 34, 32 words in all, are zero. Index 34 is the last of the 35 elements
        ' counted by BigConfig_4000.
        InitValue_Config_4000(3) = 0
        InitValue_Config_4000(4) = 0
        InitValue_Config_4000(5) = 0
        InitValue_Config_4000(6) = 0
        InitValue_Config_4000(7) = 0
        InitValue_Config_4000(8) = 0
        InitValue_Config_4000(9) = 0
        InitValue_Config_4000(10) = 0
        InitValue_Config_4000(11) = 0
        InitValue_Config_4000(12) = 0
        InitValue_Config_4000(13) = 0
        InitValue_Config_4000(14) = 0
        InitValue_Config_4000(15) = 0
        InitValue_Config_4000(16) = 0
        InitValue_Config_4000(17) = 0
        InitValue_Config_4000(18) = 0
        InitValue_Config_4000(19) = 0
        InitValue_Config_4000(20) = 0
        InitValue_Config_4000(21) = 0
        InitValue_Config_4000(22) = 0
        InitValue_Config_4000(23) = 0
        InitValue_Config_4000(24) = 0
        InitValue_Config_4000(25) = 0
        InitValue_Config_4000(26) = 0
        InitValue_Config_4000(27) = 0
        InitValue_Config_4000(28) = 0
        InitValue_Config_4000(29) = 0
        InitValue_Config_4000(30) = 0
        InitValue_Config_4000(31) = 0
        InitValue_Config_4000(32) = 0
        InitValue_Config_4000(33) = 0
        InitValue_Config_4000(34) = 0

        '/************************************************************************
        ' *    Config_4100
        InitValue_Config_4100(0) = 0
        ' This block repeats Config_4000 statement for statement, including writing index 2 before
        ' index 1. Only the value at index 1 changes.
        InitValue_Config_4100(2) = 0
        ' Index 1 gets 101. Across the six blocks this value is 100 plus the number of hundreds
        ' the block lies above 4000, so (4100 - 4000) / 100 = 1 gives 101.
        InitValue_Config_4100(1) = 101
        InitValue_Config_4100(3) = 0
        InitValue_Config_4100(4) = 0
        InitValue_Config_4100(5) = 0
        InitValue_Config_4100(6) = 0
        InitValue_Config_4100(7) = 0
        InitValue_Config_4100(8) = 0
        InitValue_Config_4100(9) = 0
        InitValue_Config_4100(10) = 0
        InitValue_Config_4100(11) = 0
        InitValue_Config_4100(12) = 0
        InitValue_Config_4100(13) = 0
        InitValue_Config_4100(14) = 0
        InitValue_Config_4100(15) = 0
        InitValue_Config_4100(16) = 0
        InitValue_Config_4100(17) = 0
        InitValue_Config_4100(18) = 0
        InitValue_Config_4100(19) = 0
        InitValue_Config_4100(20) = 0
        InitValue_Config_4100(21) = 0
        InitValue_Config_4100(22) = 0
        InitValue_Config_4100(23) = 0
        InitValue_Config_4100(24) = 0
        InitValue_Config_4100(25) = 0
        InitValue_Config_4100(26) = 0
        InitValue_Config_4100(27) = 0
        InitValue_Config_4100(28) = 0
        InitValue_Config_4100(29) = 0
        InitValue_Config_4100(30) = 0
        InitValue_Config_4100(31) = 0
        InitValue_Config_4100(32) = 0
        InitValue_Config_4100(33) = 0
        InitValue_Config_4100(34) = 0


        '/************************************************************************
        ' *    Config_4200
        InitValue_Config_4200(0) = 0
        InitValue_Config_4200(2) = 0
        ' Index 1 gets 102, because (4200 - 4000) / 100 = 2, added to 100.
        InitValue_Config_4200(1) = 102
        InitValue_Config_4200(3) = 0
        InitValue_Config_4200(4) = 0
        InitValue_Config_4200(5) = 0
        InitValue_Config_4200(6) = 0
        InitValue_Config_4200(7) = 0
        InitValue_Config_4200(8) = 0
        InitValue_Config_4200(9) = 0
        InitValue_Config_4200(10) = 0
        InitValue_Config_4200(11) = 0
        InitValue_Config_4200(12) = 0
        InitValue_Config_4200(13) = 0
        InitValue_Config_4200(14) = 0
        InitValue_Config_4200(15) = 0
        InitValue_Config_4200(16) = 0
        InitValue_Config_4200(17) = 0
        InitValue_Config_4200(18) = 0
        InitValue_Config_4200(19) = 0
        InitValue_Config_4200(20) = 0
        InitValue_Config_4200(21) = 0
        InitValue_Config_4200(22) = 0
        InitValue_Config_4200(23) = 0
        InitValue_Config_4200(24) = 0
        InitValue_Config_4200(25) = 0
        InitValue_Config_4200(26) = 0
        InitValue_Config_4200(27) = 0
        InitValue_Config_4200(28) = 0
        InitValue_Config_4200(29) = 0
        InitValue_Config_4200(30) = 0
        InitValue_Config_4200(31) = 0
        InitValue_Config_4200(32) = 0
        InitValue_Config_4200(33) = 0
        InitValue_Config_4200(34) = 0


        '/************************************************************************
        ' *    Config_4300
        InitValue_Config_4300(0) = 0
        InitValue_Config_4300(2) = 0
        ' Index 1 gets 103 by the same step rule, since 4300 is three steps of 100 above 4000.
        InitValue_Config_4300(1) = 103
        InitValue_Config_4300(3) = 0
        InitValue_Config_4300(4) = 0
        InitValue_Config_4300(5) = 0
        InitValue_Config_4300(6) = 0
        InitValue_Config_4300(7) = 0
        InitValue_Config_4300(8) = 0
        InitValue_Config_4300(9) = 0
        InitValue_Config_4300(10) = 0
        InitValue_Config_4300(11) = 0
        InitValue_Config_4300(12) = 0
        InitValue_Config_4300(13) = 0
        InitValue_Config_4300(14) = 0
        InitValue_Config_4300(15) = 0
        InitValue_Config_4300(16) = 0
        InitValue_Config_4300(17) = 0
        InitValue_Config_4300(18) = 0
        InitValue_Config_4300(19) = 0
        InitValue_Config_4300(20) = 0
        InitValue_Config_4300(21) = 0
        InitValue_Config_4300(22) = 0
        InitValue_Config_4300(23) = 0
        InitValue_Config_4300(24) = 0
        InitValue_Config_4300(25) = 0
        InitValue_Config_4300(26) = 0
        InitValue_Config_4300(27) = 0
        InitValue_Config_4300(28) = 0
        InitValue_Config_4300(29) = 0
        InitValue_Config_4300(30) = 0
        InitValue_Config_4300(31) = 0
        InitValue_Config_4300(32) = 0
        InitValue_Config_4300(33) = 0
        InitValue_Config_4300(34) = 0


        '/************************************************************************
        ' *    Config_4400
        InitValue_Config_4400(0) = 0
        InitValue_Config_4400(2) = 0
        ' Index 1 gets 104, four steps above 4000.
        InitValue_Config_4400(1) = 104
        InitValue_Config_4400(3) = 0
        InitValue_Config_4400(4) = 0
        InitValue_Config_4400(5) = 0
        InitValue_Config_4400(6) = 0
        InitValue_Config_4400(7) = 0
        InitValue_Config_4400(8) = 0
        InitValue_Config_4400(9) = 0
        InitValue_Config_4400(10) = 0
        InitValue_Config_4400(11) = 0
        InitValue_Config_4400(12) = 0
        InitValue_Config_4400(13) = 0
        InitValue_Config_4400(14) = 0
        InitValue_Config_4400(15) = 0
        InitValue_Config_4400(16) = 0
        InitValue_Config_4400(17) = 0
        InitValue_Config_4400(18) = 0
        InitValue_Config_4400(19) = 0
        InitValue_Config_4400(20) = 0
        InitValue_Config_4400(21) = 0
        InitValue_Config_4400(22) = 0
        InitValue_Config_4400(23) = 0
        InitValue_Config_4400(24) = 0
        InitValue_Config_4400(25) = 0
        InitValue_Config_4400(26) = 0
        InitValue_Config_4400(27) = 0
        InitValue_Config_4400(28) = 0
        InitValue_Config_4400(29) = 0
        InitValue_Config_4400(30) = 0
        InitValue_Config_4400(31) = 0
        InitValue_Config_4400(32) = 0
        InitValue_Config_4400(33) = 0
        InitValue_Config_4400(34) = 0


        '/************************************************************************
        ' *    Config_4500 
        InitValue_Config_4500(0) = 0
        InitValue_Config_4500(2) = 0
        ' Index 1 gets 105, five steps above 4000, which ends the run of values 100 to 105.
        InitValue_Config_4500(1) = 105
        InitValue_Config_4500(3) = 0
        InitValue_Config_4500(4) = 0
        InitValue_Config_4500(5) = 0
        InitValue_Config_4500(6) = 0
        InitValue_Config_4500(7) = 0
        InitValue_Config_4500(8) = 0
        InitValue_Config_4500(9) = 0
        InitValue_Config_4500(10) = 0
        InitValue_Config_4500(11) = 0
        InitValue_Config_4500(12) = 0
        InitValue_Config_4500(13) = 0
        InitValue_Config_4500(14) = 0
        InitValue_Config_4500(15) = 0
        InitValue_Config_4500(16) = 0
        InitValue_Config_4500(17) = 0
        InitValue_Config_4500(18) = 0
        InitValue_Config_4500(19) = 0
        InitValue_Config_4500(20) = 0
        InitValue_Config_4500(21) = 0
        InitValue_Config_4500(22) = 0
        InitValue_Config_4500(23) = 0
        InitValue_Config_4500(24) = 0
        InitValue_Config_4500(25) = 0
        InitValue_Config_4500(26) = 0
        InitValue_Config_4500(27) = 0
        InitValue_Config_4500(28) = 0
        InitValue_Config_4500(29) = 0
        InitValue_Config_4500(30) = 0
        InitValue_Config_4500(31) = 0
        InitValue_Config_4500(32) = 0
        InitValue_Config_4500(33) = 0
        ' Index 34 closes the last of the six 35-element blocks. Every default array is now
        ' filled, so the constructors that follow read complete data.
        InitValue_Config_4500(34) = 0


        '************************************************************************
        Config_string.控制器描述1 = ""
        ' Both description fields on Config_string are reset to an empty string on each call,
        ' before the BigConfig objects below are created.
        Config_string.控制器描述2 = ""

        '2000
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 41, "Config_2000")
        '2200
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 28, "Config_2200")
        '2400
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 17, "Config_2400")
        '2600
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 23, "Config_2600")
        '2800
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 2, "Config_2800")
        '3000
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        '3200
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 60, "Config_3200")
        '3400
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 34, "Config_3400")
        '3600
        BigConfig_3600 = New BigConfig(InitValue_Config_3600, Addr_Config_3600, 130, "Config_3600")
        '4000
        BigConfig_4000 = New BigConfig(InitValue_Config_4000, Addr_Config_4000, 35, "Config_4000")
        '4100
        BigConfig_4100 = New BigConfig(InitValue_Config_4100, Addr_Config_4100, 35, "Config_4100")
        '4200
        BigConfig_4200 = New BigConfig(InitValue_Config_4200, Addr_Config_4200, 35, "Config_4200")
        '4300
        BigConfig_4300 = New BigConfig(InitValue_Config_4300, Addr_Config_4300, 35, "Config_4300")
        '4400
        BigConfig_4400 = New BigConfig(InitValue_Config_4400, Addr_Config_4400, 35, "Config_4400")
        '4500
        BigConfig_4500 = New BigConfig(InitValue_Config_4500, Addr_Config_4500, 35, "Config_4500")
        ' The blocks above each pass their filled array and its element count. This block passes
        ' Nothing and 9, so this module holds no default array for it.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")

    End Sub

End Module
