''' <summary>
''' Supplies default values for thirteen numbered configuration blocks and wraps each block in a
''' BigConfig object. SetInitvalue fills the module's public UInt16 arrays. Most blocks get literal
''' assignments, while blocks 4021, 4500 and 4800 use loops that stamp out a fixed record layout. It
''' then resets the Config_string description texts and finally constructs one BigConfig per block
''' from the array, its Addr_Config_ value, its element count and a name, plus one more for block
''' 3405 with no default array. The arrays are shared module state and read as all zeros until
''' SetInitvalue has run.
''' </summary>
Public Module Initvalue_821SI
    ''' <summary>
    ''' A VB bound of (36) means indices 0 to 36, so this array has 37 elements. Every array here
    ''' follows the same rule, and when a bound changes, the element count given to its BigConfig at
    ''' the end of SetInitvalue must be changed to match.
    ''' </summary>
    Public InitValue_Config_2000(36) As UInt16
    Public InitValue_Config_2200(29) As UInt16
    Public InitValue_Config_2400(1) As UInt16
    Public InitValue_Config_2600(22) As UInt16
    Public InitValue_Config_2800(54) As UInt16
    Public InitValue_Config_3000(23) As UInt16
    Public InitValue_Config_3200(61) As UInt16
    Public InitValue_Config_3400(34) As UInt16
    Public InitValue_Config_4000(19) As UInt16
    ''' <summary>
    ''' Holds two copies of a 240-word layout of 12 records with 20 words each, so 2 × 12 × 20 = 480
    ''' elements and a bound of 479.
    ''' </summary>
    Public InitValue_Config_4021(479) As UInt16
    ''' <summary>
    ''' Six records of 40 words give 6 × 40 = 240 elements and a bound of 239.
    ''' </summary>
    Public InitValue_Config_4500(239) As UInt16
    ''' <summary>
    ''' Four records of 40 words give 4 × 40 = 160 elements, 40 of which are overwritten after the
    ''' loop in SetInitvalue.
    ''' </summary>
    Public InitValue_Config_4800(159) As UInt16
    Public InitValue_Config_5000(10) As UInt16
    ''' <summary>
    ''' Writes defaults in a fixed order: literal blocks first, then the looped blocks, then the
    ''' description strings, and only then the BigConfig objects, which therefore receive arrays
    ''' already holding these values. Each call reassigns the entries it names and replaces all
    ''' fourteen BigConfig references, so a second call rebuilds them from the same defaults.
    ''' </summary>
    Sub SetInitvalue()
        ''系统参数设置
        '2000组固定参数
        InitValue_Config_2000(0) = 10 '2000发电机过压故障3-25*0.1v (V)
        ' With the 0.1 s step, 5 means a 0.5 s delay, and the 0.1-3.0 range corresponds to stored
        ' values 1 to 30.
        InitValue_Config_2000(1) = 5 '2001发电机过压延时时间0.1-3.0*0.1S
        InitValue_Config_2000(2) = 10 '2002发电机欠压故障3-25*0.1v(V)
        InitValue_Config_2000(3) = 5 '2003发电机欠压延时时间0.1-3.0*0.1S
        InitValue_Config_2000(4) = 65535 '2004发电机未恢复正常是否停机第一路（0不1是无电不停机65535断开）
        InitValue_Config_2000(5) = 65535 '2005发电机未恢复正常是否停机第二路（0不1是无电不停机65535断开)
        InitValue_Config_2000(6) = 0 '2006同步是否发固定转速命令第一路（0是1否)
        InitValue_Config_2000(7) = 2 '2007同步模式（0同步1恒相角2滑差频率3滑差电压)
        InitValue_Config_2000(8) = 0 '2008第一台转速取点条件（1柴油机速度2频率)
        InitValue_Config_2000(9) = 0 '2009第二台转速取点条件（1柴油机速度2频率）
        InitValue_Config_2000(10) = 100 '2010柴油机转速差0-100转
        InitValue_Config_2000(11) = 100 '2011柴油机最大转速差（0-500转)
        InitValue_Config_2000(12) = 220 '2012柴油机最大电压(200-250V)
        InitValue_Config_2000(13) = 1 '2013柴油机电压速度相等1电压2速度
        InitValue_Config_2000(14) = 120 '2014柴油机要求电压速度-1*0.1v
        InitValue_Config_2000(15) = 115
        InitValue_Config_2000(16) = 0 '2016第一主供电第一路(0否1是)
        InitValue_Config_2000(17) = 1 '2017第二主供电第二路（0否1是）
        InitValue_Config_2000(18) = 80 '2018第一路主供电下限
        InitValue_Config_2000(19) = 85 '2019第二路主供电下限
        InitValue_Config_2000(20) = 0 '2020转速源(0第一1自动2第二)
        ' 500 in 0.1 A steps is 50.0 A. The stated 10-1000 range spans 1.0 A to 100.0 A.
        InitValue_Config_2000(21) = 500 '2021交流最大工作电流(10-1000*0.1A)
        InitValue_Config_2000(22) = 1 '2022发电机与主供电互锁(0是1否)
        InitValue_Config_2000(23) = 110 '2023主供电过压范围 (120-275V)
        InitValue_Config_2000(24) = 104 '2024电压回差
        InitValue_Config_2000(25) = 0 '2025主供电欠压范围
        InitValue_Config_2000(26) = 1 '2026欠压回差
        InitValue_Config_2000(27) = 90 '2027发电机过压范围(120-275V)
        InitValue_Config_2000(28) = 96 '2028发电机过压回差(2-20)
        InitValue_Config_2000(29) = 0 '2029发电机欠压范围
        InitValue_Config_2000(30) = 65535 '2030市电过频
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 65535
        InitValue_Config_2000(33) = 0
        InitValue_Config_2000(34) = 10
        InitValue_Config_2000(35) = 50
        InitValue_Config_2000(36) = 0

        ' From here on most entries carry no labels, so their meaning is fixed only by position.
        ' Inserting or deleting an assignment shifts every later index, and the array bound and
        ' the BigConfig count must then change together.
        InitValue_Config_2200(0) = 0
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 10
        InitValue_Config_2200(6) = 10
        InitValue_Config_2200(7) = 0
        InitValue_Config_2200(8) = 0
        InitValue_Config_2200(9) = 0
        InitValue_Config_2200(10) = 90
        InitValue_Config_2200(11) = 0
        InitValue_Config_2200(12) = 1
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 1
        InitValue_Config_2200(21) = 0
        InitValue_Config_2200(22) = 0
        InitValue_Config_2200(23) = 0
        InitValue_Config_2200(24) = 0
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(27) = 0
        InitValue_Config_2200(28) = 0
        InitValue_Config_2200(29) = 100

        ' Block 2400 is the smallest at two elements, matching the count of 2 passed to its
        ' BigConfig.
        InitValue_Config_2400(0) = 1
        InitValue_Config_2400(1) = 5

        InitValue_Config_2600(0) = 0
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        InitValue_Config_2600(7) = 30
        ' 4095 appears at indices 8 and 15, enclosing the six 65535 entries at 9 to 14. 65535 is
        ' the largest value a UInt16 can hold.
        InitValue_Config_2600(8) = 4095
        InitValue_Config_2600(9) = 65535
        InitValue_Config_2600(10) = 65535
        InitValue_Config_2600(11) = 65535
        InitValue_Config_2600(12) = 65535
        InitValue_Config_2600(13) = 65535
        InitValue_Config_2600(14) = 65535
        InitValue_Config_2600(15) = 4095
        InitValue_Config_2600(16) = 0
        InitValue_Config_2600(17) = 0
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        InitValue_Config_2600(22) = 30

        InitValue_Config_2800(0) = 1
        InitValue_Config_2800(1) = 500
        InitValue_Config_2800(2) = 500
        InitValue_Config_2800(3) = 500
        InitValue_Config_2800(4) = 200
        InitValue_Config_2800(5) = 200
        InitValue_Config_2800(6) = 1
        InitValue_Config_2800(7) = 120
        InitValue_Config_2800(8) = 0
        InitValue_Config_2800(9) = 0
        InitValue_Config_2800(10) = 10
        InitValue_Config_2800(11) = 36
        InitValue_Config_2800(12) = 0
        InitValue_Config_2800(13) = 300
        InitValue_Config_2800(14) = 0
        InitValue_Config_2800(15) = 0
        InitValue_Config_2800(16) = 65535
        InitValue_Config_2800(17) = 0
        InitValue_Config_2800(18) = 90
        InitValue_Config_2800(19) = 5
        InitValue_Config_2800(20) = 100
        InitValue_Config_2800(21) = 1
        InitValue_Config_2800(22) = 0
        InitValue_Config_2800(23) = 50
        InitValue_Config_2800(24) = 5
        InitValue_Config_2800(25) = 3
        InitValue_Config_2800(26) = 0
        InitValue_Config_2800(27) = 65535
        InitValue_Config_2800(28) = 65535
        InitValue_Config_2800(29) = 65535
        InitValue_Config_2800(30) = 0
        InitValue_Config_2800(31) = 20
        InitValue_Config_2800(32) = 18
        InitValue_Config_2800(33) = 5
        InitValue_Config_2800(34) = 0
        InitValue_Config_2800(35) = 0
        ' From index 36 on, entries come in fours: (100, 100, 5, 0), (100, 100, 5, 0), (50, 50, 5,
        ' 0) and (50, 50, 5, 1). These are followed by 20, 18, 5, which repeats the triple already
        ' set at indices 31 to 33.
        InitValue_Config_2800(36) = 100
        InitValue_Config_2800(37) = 100
        InitValue_Config_2800(38) = 5
        InitValue_Config_2800(39) = 0
        InitValue_Config_2800(40) = 100
        InitValue_Config_2800(41) = 100
        InitValue_Config_2800(42) = 5
        InitValue_Config_2800(43) = 0
        InitValue_Config_2800(44) = 50
        InitValue_Config_2800(45) = 50
        InitValue_Config_2800(46) = 5
        InitValue_Config_2800(47) = 0
        InitValue_Config_2800(48) = 50
        InitValue_Config_2800(49) = 50
        InitValue_Config_2800(50) = 5
        InitValue_Config_2800(51) = 1
        InitValue_Config_2800(52) = 20
        InitValue_Config_2800(53) = 18
        InitValue_Config_2800(54) = 5

        ' Block 3000 alternates a value with a zero. Even indices 0 to 14 hold 30, 31, 32, 46, 47,
        ' 48, 14 and 1, every odd index is 0, and indices 16 to 23 are all 0.
        InitValue_Config_3000(0) = 30
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 31
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 32
        InitValue_Config_3000(5) = 0
        InitValue_Config_3000(6) = 46
        InitValue_Config_3000(7) = 0
        InitValue_Config_3000(8) = 47
        InitValue_Config_3000(9) = 0
        InitValue_Config_3000(10) = 48
        InitValue_Config_3000(11) = 0
        InitValue_Config_3000(12) = 14
        InitValue_Config_3000(13) = 0
        InitValue_Config_3000(14) = 1
        InitValue_Config_3000(15) = 0
        InitValue_Config_3000(16) = 0
        InitValue_Config_3000(17) = 0
        InitValue_Config_3000(18) = 0
        InitValue_Config_3000(19) = 0
        InitValue_Config_3000(20) = 0
        InitValue_Config_3000(21) = 0
        InitValue_Config_3000(22) = 0
        InitValue_Config_3000(23) = 0

        ' Block 3200 uses the opposite phase. The nonzero values sit at odd indices 1 to 17 (34,
        ' 35, 36, 37, 94, 95, 16, 16, 16) and at 27 and 29 (23, 25), and index 30 is set to 1. All
        ' remaining entries up to 61 are 0.
        InitValue_Config_3200(0) = 0
        InitValue_Config_3200(1) = 34
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 35
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 36
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 37
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 94
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 95
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 16
        InitValue_Config_3200(14) = 0
        InitValue_Config_3200(15) = 16
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 16
        InitValue_Config_3200(18) = 0
        InitValue_Config_3200(19) = 0
        InitValue_Config_3200(20) = 0
        InitValue_Config_3200(21) = 0
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        InitValue_Config_3200(24) = 0
        InitValue_Config_3200(25) = 0
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 23
        InitValue_Config_3200(28) = 0
        InitValue_Config_3200(29) = 25
        InitValue_Config_3200(30) = 1
        InitValue_Config_3200(31) = 0
        InitValue_Config_3200(32) = 0
        InitValue_Config_3200(33) = 0
        InitValue_Config_3200(34) = 0
        InitValue_Config_3200(35) = 0
        InitValue_Config_3200(36) = 0
        InitValue_Config_3200(37) = 0
        InitValue_Config_3200(38) = 0
        InitValue_Config_3200(39) = 0
        InitValue_Config_3200(40) = 0
        InitValue_Config_3200(41) = 0
        InitValue_Config_3200(42) = 0
        InitValue_Config_3200(43) = 0
        InitValue_Config_3200(44) = 0
        InitValue_Config_3200(45) = 0
        InitValue_Config_3200(46) = 0
        InitValue_Config_3200(47) = 0
        InitValue_Config_3200(48) = 0
        InitValue_Config_3200(49) = 0
        InitValue_Config_3200(50) = 0
        InitValue_Config_3200(51) = 0
        InitValue_Config_3200(52) = 0
        InitValue_Config_3200(53) = 0
        InitValue_Config_3200(54) = 0
        InitValue_Config_3200(55) = 0
        InitValue_Config_3200(56) = 0
        InitValue_Config_3200(57) = 0
        InitValue_Config_3200(58) = 0
        InitValue_Config_3200(59) = 0
        InitValue_Config_3200(60) = 0
        InitValue_Config_3200(61) = 0

        InitValue_Config_3400(0) = 0
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = 65535
        InitValue_Config_3400(5) = 2
        InitValue_Config_3400(6) = 1
        InitValue_Config_3400(7) = 0
        InitValue_Config_3400(8) = 2
        InitValue_Config_3400(9) = 1
        InitValue_Config_3400(10) = 0
        InitValue_Config_3400(11) = 65535
        InitValue_Config_3400(12) = 0
        InitValue_Config_3400(13) = 0
        InitValue_Config_3400(14) = 65535
        ' Indices 15 to 34, twenty words in all, hold 8224. This is the decimal form of &H2020,
        ' the same value written into the ten trailing words of each 4021 record.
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
        InitValue_Config_3400(34) = 8224

        ' Block 4000 pairs its first settings: indices 0/1, 2/3, 4/5 and 6/7 each repeat one value
        ' (0, 12, 0, 50). Indices 13 to 19 are filled with 65535.
        InitValue_Config_4000(0) = 0
        InitValue_Config_4000(1) = 0
        InitValue_Config_4000(2) = 12
        InitValue_Config_4000(3) = 12
        InitValue_Config_4000(4) = 0
        InitValue_Config_4000(5) = 0
        InitValue_Config_4000(6) = 50
        InitValue_Config_4000(7) = 50
        InitValue_Config_4000(8) = 1
        InitValue_Config_4000(10) = 1

        InitValue_Config_4000(11) = 0
        InitValue_Config_4000(12) = 2
        InitValue_Config_4000(13) = 65535
        InitValue_Config_4000(14) = 65535
        InitValue_Config_4000(15) = 65535
        InitValue_Config_4000(16) = 65535
        InitValue_Config_4000(17) = 65535
        InitValue_Config_4000(18) = 65535
        InitValue_Config_4000(19) = 65535

        ' Written in hex so that both bytes of the word visibly equal &H20. As a decimal UInt16 it
        ' is 8224, the value also used in block 3400.
        Dim Group_24Digit_Value As UInt16 = &H2020

        ' Fills the first 240 words as 12 records of 20, with record g starting at g × 20. So g =
        ' 0 covers 0-19 and g = 11 covers 220-239. The Integer values computed from g are narrowed
        ' to UInt16 on assignment, and the largest, 12, fits easily.
        For group_4021 As Integer = 0 To 11
            ' Records are numbered from 1, so g = 4 writes 5 at index 80. The same g + 1 also goes
            ' into offsets 2 and 4 of the record.
            InitValue_Config_4021(0 + group_4021 * 20) = group_4021 + 1   'group_number
            InitValue_Config_4021(1 + group_4021 * 20) = 1 'bits
            InitValue_Config_4021(2 + group_4021 * 20) = group_4021 + 1 'first_assist_item
            InitValue_Config_4021(3 + group_4021 * 20) = 1 'first_item_readvalue
            InitValue_Config_4021(4 + group_4021 * 20) = group_4021 + 1 'sencond_assist_item
            ' Offsets 5 to 9 of each record are filled with 65535, the largest UInt16 value.
            InitValue_Config_4021(5 + group_4021 * 20) = 65535 ' sencond_item_readvalue
            InitValue_Config_4021(6 + group_4021 * 20) = 65535
            InitValue_Config_4021(7 + group_4021 * 20) = 65535
            InitValue_Config_4021(8 + group_4021 * 20) = 65535
            InitValue_Config_4021(9 + group_4021 * 20) = 65535

            ' Offsets 10 to 19, ten words per record, take Group_24Digit_Value. For g = 1 these
            ' are indices 30 to 39.
            InitValue_Config_4021(10 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(11 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(12 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(13 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(14 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(15 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(16 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(17 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(18 + group_4021 * 20) = Group_24Digit_Value
            InitValue_Config_4021(19 + group_4021 * 20) = Group_24Digit_Value

        Next

        ' Reassigned to the same &H2020 before the second half is written, so both halves of the
        ' array end up with identical content, group numbers included.
        Group_24Digit_Value = &H2020

        ' Uses the same record layout shifted by 240 to fill the upper half, with record g
        ' starting at 240 + g × 20. So g = 11 writes its group number 12 at index 460 and its last
        ' word at 479, the array's final element.
        For group_4021 As Integer = 0 To 11
            InitValue_Config_4021(0 + group_4021 * 20 + 240) = group_4021 + 1   'group_number
            InitValue_Config_4021(1 + group_4021 * 20 + 240) = 1 'bits
            InitValue_Config_4021(2 + group_4021 * 20 + 240) = group_4021 + 1 'first_assist_item
            InitValue_Config_4021(3 + group_4021 * 20 + 240) = 1 'first_item_readvalue
            InitValue_Config_4021(4 + group_4021 * 20 + 240) = group_4021 + 1 'sencond_assist_item
            InitValue_Config_4021(5 + group_4021 * 20 + 240) = 65535 ' sencond_item_readvalue
            InitValue_Config_4021(6 + group_4021 * 20 + 240) = 65535
            InitValue_Config_4021(7 + group_4021 * 20 + 240) = 65535
            InitValue_Config_4021(8 + group_4021 * 20 + 240) = 65535
            InitValue_Config_4021(9 + group_4021 * 20 + 240) = 65535

            InitValue_Config_4021(10 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(11 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(12 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(13 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(14 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(15 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(16 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(17 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(18 + group_4021 * 20 + 240) = Group_24Digit_Value
            InitValue_Config_4021(19 + group_4021 * 20 + 240) = Group_24Digit_Value

        Next

        ' Builds six 40-word records, with record k starting at k × 40. Offsets 0 and 1 are 0 and
        ' offset 2 is 100 + k. Odd offsets 3 to 33 take 16 consecutive numbers starting at 60 +
        ' 16k, each followed by a 0 at the next even offset, and offsets 35 to 39 are 65535. For k
        ' = 2 the record spans 80-119, offset 2 holds 102, and the odd offsets run from 92 to 107.
        For alm_math_regular As Integer = 0 To 5
            InitValue_Config_4500(0 + alm_math_regular * 40) = 0
            InitValue_Config_4500(1 + alm_math_regular * 40) = 0

            InitValue_Config_4500(2 + alm_math_regular * 40) = 100 + alm_math_regular
            ' The step of 16 per record equals the sixteen numbers each record uses, so the ranges
            ' join without overlap. Record 0 uses 60-75, record 1 uses 76-91, and so on up to
            ' record 5 with 140-155.
            InitValue_Config_4500(3 + alm_math_regular * 40) = 60 + alm_math_regular * 16
            InitValue_Config_4500(4 + alm_math_regular * 40) = 0

            InitValue_Config_4500(5 + alm_math_regular * 40) = 61 + alm_math_regular * 16
            InitValue_Config_4500(6 + alm_math_regular * 40) = 0

            InitValue_Config_4500(7 + alm_math_regular * 40) = 62 + alm_math_regular * 16
            InitValue_Config_4500(8 + alm_math_regular * 40) = 0

            InitValue_Config_4500(9 + alm_math_regular * 40) = 63 + alm_math_regular * 16
            InitValue_Config_4500(10 + alm_math_regular * 40) = 0

            InitValue_Config_4500(11 + alm_math_regular * 40) = 64 + alm_math_regular * 16
            InitValue_Config_4500(12 + alm_math_regular * 40) = 0

            InitValue_Config_4500(13 + alm_math_regular * 40) = 65 + alm_math_regular * 16
            InitValue_Config_4500(14 + alm_math_regular * 40) = 0

            InitValue_Config_4500(15 + alm_math_regular * 40) = 66 + alm_math_regular * 16
            InitValue_Config_4500(16 + alm_math_regular * 40) = 0

            InitValue_Config_4500(17 + alm_math_regular * 40) = 67 + alm_math_regular * 16
            InitValue_Config_4500(18 + alm_math_regular * 40) = 0

            InitValue_Config_4500(19 + alm_math_regular * 40) = 68 + alm_math_regular * 16
            InitValue_Config_4500(20 + alm_math_regular * 40) = 0

            InitValue_Config_4500(21 + alm_math_regular * 40) = 69 + alm_math_regular * 16
            InitValue_Config_4500(22 + alm_math_regular * 40) = 0

            InitValue_Config_4500(23 + alm_math_regular * 40) = 70 + alm_math_regular * 16
            InitValue_Config_4500(24 + alm_math_regular * 40) = 0

            InitValue_Config_4500(25 + alm_math_regular * 40) = 71 + alm_math_regular * 16
            InitValue_Config_4500(26 + alm_math_regular * 40) = 0

            InitValue_Config_4500(27 + alm_math_regular * 40) = 72 + alm_math_regular * 16
            InitValue_Config_4500(28 + alm_math_regular * 40) = 0


            InitValue_Config_4500(29 + alm_math_regular * 40) = 73 + alm_math_regular * 16
            InitValue_Config_4500(30 + alm_math_regular * 40) = 0

            InitValue_Config_4500(31 + alm_math_regular * 40) = 74 + alm_math_regular * 16
            InitValue_Config_4500(32 + alm_math_regular * 40) = 0

            InitValue_Config_4500(33 + alm_math_regular * 40) = 75 + alm_math_regular * 16
            InitValue_Config_4500(34 + alm_math_regular * 40) = 0

            ' Each record closes with five 65535 words, so the last record's tail occupies indices
            ' 235 to 239.
            InitValue_Config_4500(35 + alm_math_regular * 40) = 65535
            InitValue_Config_4500(36 + alm_math_regular * 40) = 65535
            InitValue_Config_4500(37 + alm_math_regular * 40) = 65535
            InitValue_Config_4500(38 + alm_math_regular * 40) = 65535
            InitValue_Config_4500(39 + alm_math_regular * 40) = 65535
        Next

        ' Uses the same 40-word record scheme as 4500, but with four records and its own numbers.
        ' Offsets 0, 1 and every odd offset from 3 to 33 are 0. Even offsets 4 to 34 take 100 +
        ' 16k up to 115 + 16k. Here offset 34 ends the series with a value instead of a zero, and
        ' offsets 35 to 39 are 65535.
        For alm_math_spare As Integer = 0 To 3
            InitValue_Config_4800(0 + alm_math_spare * 40) = 0
            InitValue_Config_4800(1 + alm_math_spare * 40) = 0

            ' 105 + (k + 1) gives 106 for the first record and 109 for the fourth.
            InitValue_Config_4800(2 + alm_math_spare * 40) = 105 + (alm_math_spare + 1)
            InitValue_Config_4800(3 + alm_math_spare * 40) = 0

            InitValue_Config_4800(4 + alm_math_spare * 40) = 100 + alm_math_spare * 16
            InitValue_Config_4800(5 + alm_math_spare * 40) = 0

            InitValue_Config_4800(6 + alm_math_spare * 40) = 101 + alm_math_spare * 16
            InitValue_Config_4800(7 + alm_math_spare * 40) = 0

            InitValue_Config_4800(8 + alm_math_spare * 40) = 102 + alm_math_spare * 16
            InitValue_Config_4800(9 + alm_math_spare * 40) = 0

            InitValue_Config_4800(10 + alm_math_spare * 40) = 103 + alm_math_spare * 16
            InitValue_Config_4800(11 + alm_math_spare * 40) = 0

            InitValue_Config_4800(12 + alm_math_spare * 40) = 104 + alm_math_spare * 16
            InitValue_Config_4800(13 + alm_math_spare * 40) = 0

            InitValue_Config_4800(14 + alm_math_spare * 40) = 105 + alm_math_spare * 16
            InitValue_Config_4800(15 + alm_math_spare * 40) = 0

            InitValue_Config_4800(16 + alm_math_spare * 40) = 106 + alm_math_spare * 16
            InitValue_Config_4800(17 + alm_math_spare * 40) = 0

            InitValue_Config_4800(18 + alm_math_spare * 40) = 107 + alm_math_spare * 16
            InitValue_Config_4800(19 + alm_math_spare * 40) = 0

            InitValue_Config_4800(20 + alm_math_spare * 40) = 108 + alm_math_spare * 16
            InitValue_Config_4800(21 + alm_math_spare * 40) = 0

            InitValue_Config_4800(22 + alm_math_spare * 40) = 109 + alm_math_spare * 16
            InitValue_Config_4800(23 + alm_math_spare * 40) = 0

            InitValue_Config_4800(24 + alm_math_spare * 40) = 110 + alm_math_spare * 16
            InitValue_Config_4800(25 + alm_math_spare * 40) = 0

            InitValue_Config_4800(26 + alm_math_spare * 40) = 111 + alm_math_spare * 16
            InitValue_Config_4800(27 + alm_math_spare * 40) = 0

            InitValue_Config_4800(28 + alm_math_spare * 40) = 112 + alm_math_spare * 16
            InitValue_Config_4800(29 + alm_math_spare * 40) = 0

            InitValue_Config_4800(30 + alm_math_spare * 40) = 113 + alm_math_spare * 16
            InitValue_Config_4800(31 + alm_math_spare * 40) = 0

            InitValue_Config_4800(32 + alm_math_spare * 40) = 114 + alm_math_spare * 16
            InitValue_Config_4800(33 + alm_math_spare * 40) = 0

            InitValue_Config_4800(34 + alm_math_spare * 40) = 115 + alm_math_spare * 16
            InitValue_Config_4800(35 + alm_math_spare * 40) = 65535
            InitValue_Config_4800(36 + alm_math_spare * 40) = 65535
            InitValue_Config_4800(37 + alm_math_spare * 40) = 65535
            InitValue_Config_4800(38 + alm_math_spare * 40) = 65535
            InitValue_Config_4800(39 + alm_math_spare * 40) = 65535

        Next

        ' These fixed assignments must stay after the loop because they overwrite values it wrote;
        ' reversing the order would let the loop restore its own numbers. Index 60 is record 1,
        ' offset 20, which the loop set to 108 + 16 = 124 and which is now 0. The even indices up
        ' to 74 are zeroed the same way.
        InitValue_Config_4800(60) = 0
        InitValue_Config_4800(62) = 0
        InitValue_Config_4800(64) = 0
        InitValue_Config_4800(66) = 0
        InitValue_Config_4800(68) = 0
        InitValue_Config_4800(70) = 0
        InitValue_Config_4800(72) = 0
        InitValue_Config_4800(74) = 0

        ' Index 84 is record 2, offset 4, which the loop set to 100 + 32 = 132. This run renumbers
        ' record 2's even offsets 4 to 34 to the values 124 through 139.
        InitValue_Config_4800(84) = 124
        InitValue_Config_4800(86) = 125
        InitValue_Config_4800(88) = 126
        InitValue_Config_4800(90) = 127
        InitValue_Config_4800(92) = 128
        InitValue_Config_4800(94) = 129
        InitValue_Config_4800(96) = 130
        InitValue_Config_4800(98) = 131
        InitValue_Config_4800(100) = 132
        InitValue_Config_4800(102) = 133
        InitValue_Config_4800(104) = 134
        InitValue_Config_4800(106) = 135
        InitValue_Config_4800(108) = 136
        InitValue_Config_4800(110) = 137
        InitValue_Config_4800(112) = 138
        InitValue_Config_4800(114) = 139

        ' In record 3 (indices 120-159), offsets 4 to 18 become 140 to 147, replacing the loop's
        ' 148 to 155.
        InitValue_Config_4800(124) = 140
        InitValue_Config_4800(126) = 141
        InitValue_Config_4800(128) = 142
        InitValue_Config_4800(130) = 143
        InitValue_Config_4800(132) = 144
        InitValue_Config_4800(134) = 145
        InitValue_Config_4800(136) = 146
        InitValue_Config_4800(138) = 147

        ' Offsets 20 to 34 of record 3 are zeroed; index 140 had held 108 + 48 = 156 from the
        ' loop. Offsets 0 to 3 and 35 to 39 of every record keep their loop values, and record 0
        ' is not touched at all.
        InitValue_Config_4800(140) = 0
        InitValue_Config_4800(142) = 0
        InitValue_Config_4800(144) = 0
        InitValue_Config_4800(146) = 0
        InitValue_Config_4800(148) = 0
        InitValue_Config_4800(150) = 0
        InitValue_Config_4800(152) = 0
        InitValue_Config_4800(154) = 0


        '5000 Engine_type_choose
        InitValue_Config_5000(0) = 0  '柴油机
        ' Indices 0 to 3 of block 5000 count up 0, 1, 2, 3, and index 4 is 20. The last three
        ' entries, 8 to 10, are 65535.
        InitValue_Config_5000(1) = 1
        InitValue_Config_5000(2) = 2
        InitValue_Config_5000(3) = 3
        InitValue_Config_5000(4) = 20
        InitValue_Config_5000(5) = 2 '2020520 N
        InitValue_Config_5000(6) = 20 '2020525 N
        InitValue_Config_5000(7) = 90 '2020529 N
        InitValue_Config_5000(8) = 65535 'N
        InitValue_Config_5000(9) = 65535 'N
        InitValue_Config_5000(10) = 65535 'N


        '''''''''''字符串初始化
        Config_string.控制器描述1 = ""
        ' Clears all 26 Config_string texts listed here: the two 控制器描述 entries and twelve each for
        ' 负载1 and 负载2. This way, text set by an earlier configuration does not survive a call to
        ' SetInitvalue.
        Config_string.控制器描述2 = ""
        Config_string.负载1描述1 = ""
        Config_string.负载1描述2 = ""
        Config_string.负载1描述3 = ""
        Config_string.负载1描述4 = ""
        Config_string.负载1描述5 = ""
        Config_string.负载1描述6 = ""
        Config_string.负载1描述7 = ""
        Config_string.负载1描述8 = ""
        Config_string.负载1描述9 = ""
        Config_string.负载1描述10 = ""
        Config_string.负载1描述11 = ""
        Config_string.负载1描述12 = ""
        Config_string.负载2描述1 = ""
        Config_string.负载2描述2 = ""
        Config_string.负载2描述3 = ""
        Config_string.负载2描述4 = ""
        Config_string.负载2描述5 = ""
        Config_string.负载2描述6 = ""
        Config_string.负载2描述7 = ""
        Config_string.负载2描述8 = ""
        Config_string.负载2描述9 = ""
        Config_string.负载2描述10 = ""
        Config_string.负载2描述11 = ""
        Config_string.负载2描述12 = ""


        '配置初始化
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 37, "Config_2000")
        ' In each BigConfig call, here and in the call just above, the third argument equals the
        ' element count of the array passed in, one more than its declared bound: 37 for 2000, 30
        ' for 2200, 2 for 2400, and so on. Each call pairs a block's array with the Addr_Config_
        ' value and name of the same number, so a mismatched suffix would join one block's
        ' defaults to another block's entry.
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 30, "Config_2200")
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 2, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 23, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 55, "Config_2800")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 62, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 35, "Config_3400")

        BigConfig_4000 = New BigConfig(InitValue_Config_4000, Addr_Config_4000, 20, "Config_4000")
        ' 480 covers both 240-word halves of block 4021. The 240 and 160 below are the 6 × 40 and
        ' 4 × 40 record totals of blocks 4500 and 4800.
        BigConfig_4021 = New BigConfig(InitValue_Config_4021, Addr_Config_4021, 480, "Config_4021")
        BigConfig_4500 = New BigConfig(InitValue_Config_4500, Addr_Config_4500, 240, "Config_4500")
        BigConfig_4800 = New BigConfig(InitValue_Config_4800, Addr_Config_4800, 160, "Config_4800")
        BigConfig_5000 = New BigConfig(InitValue_Config_5000, Addr_Config_5000, 11, "Config_5000")

        ' Block 3405 is created with Nothing in place of a default array and a count of 9. This
        ' module therefore supplies no default values for it.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")

    End Sub

End Module
