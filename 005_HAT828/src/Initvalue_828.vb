Imports System.Windows.Forms.MessageBox


''' <summary>
''' Factory default register values, one array per configuration block. A VB array declared as (n)
''' holds n + 1 values, so each upper bound is one less than the register count passed to its
''' BigConfig.
''' </summary>
Module Initvalue_828
    ''' <summary>
    ''' Holds 43 defaults, indexes 0 to 42, and goes with the count of 43 passed when BigConfig_2000
    ''' is built. SetInitvalue assigns every index, so any value written here earlier is overwritten
    ''' when it runs.
    ''' </summary>
    Public InitValue_Config_2000(42) As UShort '2000-20020  12*2
    ''' <summary>
    ''' Holds 29 defaults, indexes 0 to 28, and goes with the count of 29 given to BigConfig_2200.
    ''' Every slot is assigned in SetInitvalue.
    ''' </summary>
    Public InitValue_Config_2200(28) As UShort '2200-22020  3*2
    ''' <summary>
    ''' Holds 17 defaults, indexes 0 to 16, and goes with the count of 17 given to BigConfig_2400.
    ''' </summary>
    Public InitValue_Config_2400(16) As UShort '2400-2420
    ''' <summary>
    ''' Holds 23 defaults, indexes 0 to 22, and goes with the count of 23 given to BigConfig_2600.
    ''' </summary>
    Public InitValue_Config_2600(22) As UShort '2600-2620
    ''' <summary>
    ''' Holds 28 defaults, indexes 0 to 27, and goes with the count of 28 given to BigConfig_2800.
    ''' </summary>
    Public InitValue_Config_2800(27) As UShort '2800-2820
    ''' <summary>
    ''' Holds 24 defaults, indexes 0 to 23, and goes with the count of 24 given to BigConfig_3000.
    ''' </summary>
    Public InitValue_Config_3000(23) As UShort '3000-3020
    ''' <summary>
    ''' Holds 60 defaults, indexes 0 to 59, and goes with the count of 60 given to BigConfig_3200.
    ''' The size comes from the bound of 59, not from the range in the trailing note.
    ''' </summary>
    Public InitValue_Config_3200(59) As UShort '3200-3273

    ''' <summary>
    ''' Holds 35 defaults, indexes 0 to 34, and goes with the count of 35 given to BigConfig_3400.
    ''' </summary>
    Public InitValue_Config_3400(34) As UShort '3400-3452

    ''' <summary>
    ''' Fills every default array first and then builds each BigConfig from its array. Calling it
    ''' again replaces all the BigConfig objects in Define_828 with new instances.
    ''' </summary>
    Public Sub SetInitvalue()
        ' Indexes 0 to 5 alternate 10 and 5, giving three identical pairs.
        InitValue_Config_2000(0) = 10
        InitValue_Config_2000(1) = 5
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        InitValue_Config_2000(4) = 10
        InitValue_Config_2000(5) = 5
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 0
        InitValue_Config_2000(8) = 0
        InitValue_Config_2000(9) = 0
        ' Indexes 10 and 11 share the value 100.
        InitValue_Config_2000(10) = 100
        InitValue_Config_2000(11) = 100
        ' From here the block repeats a four-value pattern of 1, a, b, 0 starting at indexes 13,
        ' 17, 22 and 26. The pairs are (120, 115), (80, 85), (110, 104) and (90, 96). Index 12
        ' (220) comes before the first group, and index 21 (500) sits between the second and
        ' third.
        InitValue_Config_2000(12) = 220
        InitValue_Config_2000(13) = 1
        InitValue_Config_2000(14) = 120
        InitValue_Config_2000(15) = 115
        InitValue_Config_2000(16) = 0
        InitValue_Config_2000(17) = 1
        InitValue_Config_2000(18) = 80
        InitValue_Config_2000(19) = 85
        InitValue_Config_2000(20) = 0
        InitValue_Config_2000(21) = 500
        InitValue_Config_2000(22) = 1
        InitValue_Config_2000(23) = 110
        InitValue_Config_2000(24) = 104
        InitValue_Config_2000(25) = 0
        InitValue_Config_2000(26) = 1
        InitValue_Config_2000(27) = 90
        InitValue_Config_2000(28) = 96
        InitValue_Config_2000(29) = 0
        ' 65535 is the largest value a UShort can hold, so the literal fits without overflow. Any
        ' larger literal here would not convert to UShort.
        InitValue_Config_2000(30) = 65535
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 0
        InitValue_Config_2000(33) = 1
        InitValue_Config_2000(34) = 20
        InitValue_Config_2000(35) = 0
        ' Indexes 36 to 42 all default to 65535, which runs to the end of the 43-value array.
        InitValue_Config_2000(36) = 65535
        InitValue_Config_2000(37) = 65535
        InitValue_Config_2000(38) = 65535
        InitValue_Config_2000(39) = 65535
        InitValue_Config_2000(40) = 65535
        InitValue_Config_2000(41) = 65535
        InitValue_Config_2000(42) = 65535

        ' Like the 2000 block, every index from 0 to 28 is assigned, so a repeated call restores
        ' the whole block.
        InitValue_Config_2200(0) = 1  ' 刷新时间
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 10
        InitValue_Config_2200(6) = 10
        InitValue_Config_2200(7) = 2
        InitValue_Config_2200(8) = 0
        InitValue_Config_2200(9) = 0
        ' 65535 appears in this block at indexes 10, 22 and 28.
        InitValue_Config_2200(10) = 65535
        InitValue_Config_2200(11) = 1
        InitValue_Config_2200(12) = 0
        InitValue_Config_2200(13) = 10  ' 交流
        InitValue_Config_2200(14) = 300
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 1 '直流
        InitValue_Config_2200(21) = 50
        InitValue_Config_2200(22) = 65535
        InitValue_Config_2200(23) = 0
        InitValue_Config_2200(24) = 1
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(27) = 0
        InitValue_Config_2200(28) = 65535

        ' 720 appears at indexes 3, 4 and 6, with 120 between them at index 5.
        InitValue_Config_2400(0) = 1 '充电机
        InitValue_Config_2400(1) = 5
        InitValue_Config_2400(2) = 0
        InitValue_Config_2400(3) = 720
        InitValue_Config_2400(4) = 720
        InitValue_Config_2400(5) = 120
        InitValue_Config_2400(6) = 720
        InitValue_Config_2400(7) = 65535
        InitValue_Config_2400(8) = 0  ' 水温
        InitValue_Config_2400(9) = 0
        ' Two neighbouring pairs differ by 5: 100 then 105 at indexes 10 and 11, and 300 then 295
        ' at indexes 14 and 15.
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0  ' 油压
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        ' Index 16 is the last slot of this 17-value array. Any further default here needs a
        ' larger bound and a count of 18 where BigConfig_2400 is built.
        InitValue_Config_2400(16) = 60  ' 液位

        ' Indexes 0 to 2 are zero. The nonzero entries begin at index 3.
        InitValue_Config_2600(0) = 0
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0  '备用
        InitValue_Config_2600(3) = 1  '值越大越灵敏 与通道零漂相反
        InitValue_Config_2600(4) = 1  '全响应
        InitValue_Config_2600(5) = 0  '交流标定
        InitValue_Config_2600(6) = 0   '直流标定
        ' Index 7 and the last slot, index 22, both take 30.
        InitValue_Config_2600(7) = 30  'Modbus波特率
        ' Indexes 8 and 15 take 4095, the largest value that fits in 12 bits. The six slots
        ' between them, indexes 9 to 14, take 65535.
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
        ' Indexes 18 and 19 both take 1, matching the 1 at indexes 3 and 4.
        InitValue_Config_2600(18) = 1 ' 灵敏
        InitValue_Config_2600(19) = 1 ' 灵敏度 20
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        InitValue_Config_2600(22) = 30

        ' 500 appears at indexes 1, 2, 3 and the last slot, 27. 200 appears at indexes 4 and 5.
        InitValue_Config_2800(0) = 1 '扩展柴油机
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
        ' Indexes 14 to 16 are three consecutive 65535 entries.
        InitValue_Config_2800(14) = 65535
        InitValue_Config_2800(15) = 65535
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
        InitValue_Config_2800(27) = 500

        ' Every entry is 0 except the last two, indexes 22 and 23, which are 65535.
        InitValue_Config_3000(0) = 0
        ' Module-level arrays already start at zero, but writing each zero here still matters. A
        ' second call must put them back after other code has changed the array.
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 0
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 0
        InitValue_Config_3000(5) = 0
        InitValue_Config_3000(6) = 0
        InitValue_Config_3000(7) = 0
        InitValue_Config_3000(8) = 0
        InitValue_Config_3000(9) = 0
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
        InitValue_Config_3000(22) = 65535
        InitValue_Config_3000(23) = 65535

        ' Only indexes 16, 17, 25, 27 and 28 are nonzero in this 60-value block.
        InitValue_Config_3200(0) = 0
        ' As in the 3000 block, the explicit zeros reset any values written into the array since
        ' the previous call.
        InitValue_Config_3200(1) = 0
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 0
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 0
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 0
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 0
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 0
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 0
        InitValue_Config_3200(14) = 0
        InitValue_Config_3200(15) = 0
        ' Index 16 takes 1 and index 17 takes 32. Indexes 25, 27 and 28 below are the only other
        ' nonzero entries.
        InitValue_Config_3200(16) = 1
        InitValue_Config_3200(17) = 32
        InitValue_Config_3200(18) = 0
        InitValue_Config_3200(19) = 0
        InitValue_Config_3200(20) = 0
        InitValue_Config_3200(21) = 0
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        InitValue_Config_3200(24) = 0
        InitValue_Config_3200(25) = 23
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 25
        InitValue_Config_3200(28) = 1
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


        ' Index 3 takes 1234 and index 4 takes 65535. Indexes 5, 6, 8 and 9 take 2, with index 7
        ' left at 0 between the two pairs.
        InitValue_Config_3400(0) = 0
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = 65535
        InitValue_Config_3400(5) = 2
        InitValue_Config_3400(6) = 2
        InitValue_Config_3400(7) = 0
        InitValue_Config_3400(8) = 2
        InitValue_Config_3400(9) = 2
        InitValue_Config_3400(10) = 0
        ' Indexes 10 to 14 are zero and separate the leading values from the run of 8224 that
        ' fills the rest.
        InitValue_Config_3400(11) = 0
        InitValue_Config_3400(12) = 0
        InitValue_Config_3400(13) = 0
        InitValue_Config_3400(14) = 0
        ' Indexes 15 to 34 all take 8224, which is twenty consecutive registers.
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


        ' The filling above must come first, because each BigConfig is built from its array as it
        ' stands at this point. Each count must equal the array's upper bound plus one: 42 + 1 =
        ' 43 here, and 59 + 1 = 60 for the 3200 block. If an array is resized, change its count to
        ' match.
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 43, "Config_2000")
        ' The same rule gives 29, 17, 23, 28, 24 and 35 for the blocks that follow, each one more
        ' than its declared bound. Each assignment creates a new object, so code that kept a
        ' reference to an earlier BigConfig still holds the old instance after a repeated call.
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 29, "Config_2200")
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 17, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 23, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 28, "Config_2800")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 60, "Config_3200")
        ' BigConfig_3400 is the last block built from a default array. The final construction
        ' below passes no array at all.
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 35, "Config_3400")
        ' This block gets Nothing instead of a default array, so no defaults are supplied for its
        ' 9 registers.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")


    End Sub


End Module
