''' <summary>
''' Builds default register values for nine configuration blocks and wraps each block, with its
''' address table, in a BigConfig instance. SetInitvalue writes every element of each
''' InitValue_Config array by index. It then constructs BigConfig_2000 through BigConfig_3600 from
''' the matching InitValue and Addr_Config arrays, passing a count equal to the array length. The
''' communication block at 3405 gets no default array, only its addresses and a count of 9. Calling
''' SetInitvalue again rebuilds all ten instances.
''' </summary>
Public Module Initvalue_820
    ''' <summary>
    ''' Each declared bound is the highest index, so the length is one more: 33 words here and in
    ''' the 2200 block, down to 17 for 2400. These lengths reappear as the count passed to BigConfig
    ''' at the end of SetInitvalue.
    ''' </summary>
    Public InitValue_Config_2000(32) As UInt16
    Public InitValue_Config_2200(32) As UInt16
    Public InitValue_Config_2400(16) As UInt16
    Public InitValue_Config_2600(77) As UInt16
    Public InitValue_Config_2800(27) As UInt16
    Public InitValue_Config_3000(17) As UInt16
    Public InitValue_Config_3200(59) As UInt16
    Public InitValue_Config_3400(34) As UInt16
    Public InitValue_Config_3600(21) As UInt16

    ''' <summary>
    ''' Assigns every index of every default array, including zeros that a new UInt16 array already
    ''' holds, so a repeated call restores all defaults even after elements were changed. It then
    ''' replaces each BigConfig field with a new instance.
    ''' </summary>
    Public Sub SetInitvalue()
        ' Indices 0 to 5 alternate 10 and 5, giving three identical pairs.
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
        InitValue_Config_2000(10) = 100
        InitValue_Config_2000(11) = 100
        InitValue_Config_2000(12) = 220
        ' Indices 13–16, 17–20, 22–25 and 26–29 form four groups shaped as 1, value, value, 0, for
        ' example 1, 120, 115, 0. Index 21 sits between the second and third groups with 500.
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
        InitValue_Config_2000(30) = 0
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 0

        ' The 2200 block is written out of index order (27, 28, 29, 24, 25, 26, 30, 31, 10, 22, 23
        ' and 32 come late), but every index from 0 to 32 is assigned exactly once, so the order
        ' has no effect. When adding a value, check that its index is not already set further
        ' down.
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
        InitValue_Config_2200(27) = 0
        InitValue_Config_2200(11) = 0
        InitValue_Config_2200(12) = 0
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 1
        InitValue_Config_2200(21) = 50
        InitValue_Config_2200(28) = 0
        InitValue_Config_2200(29) = 0
        InitValue_Config_2200(24) = 1
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(30) = 0
        InitValue_Config_2200(31) = 0
        InitValue_Config_2200(10) = 0
        InitValue_Config_2200(22) = 50
        InitValue_Config_2200(23) = 50
        InitValue_Config_2200(32) = 0

        ' Indices 3, 4 and 6 share 720 while 5 holds 120. Pairs 10/11 and 14/15 differ by 5
        ' (100/105 and 300/295).
        InitValue_Config_2400(0) = 1
        InitValue_Config_2400(1) = 5
        InitValue_Config_2400(2) = 0
        InitValue_Config_2400(3) = 720
        InitValue_Config_2400(4) = 720
        InitValue_Config_2400(5) = 120
        InitValue_Config_2400(6) = 720
        ' 65535 is the largest UInt16, with every bit set; the same value appears in the 2600,
        ' 2800 and 3400 blocks.
        InitValue_Config_2400(7) = 65535
        InitValue_Config_2400(8) = 0
        InitValue_Config_2400(9) = 0
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        InitValue_Config_2400(16) = 60

        ' The 2600 block is mostly a nine-word pattern 0, 0, 0, 1, 1, 0, 0, 30, 4095, starting at
        ' indices 0, 24, 33, 42, 51, 60 and 69. The last run ends at 77, the array's bound, so
        ' growing the array means changing the bound, these runs and the count 78 passed to
        ' BigConfig together.
        InitValue_Config_2600(0) = 0
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        InitValue_Config_2600(7) = 30
        InitValue_Config_2600(8) = 4095

        ' Indices 9 to 14 break the pattern with six 65535 values, and index 15 closes the run
        ' with 4095.
        InitValue_Config_2600(9) = 65535
        InitValue_Config_2600(10) = 65535
        InitValue_Config_2600(11) = 65535
        InitValue_Config_2600(12) = 65535
        InitValue_Config_2600(13) = 65535
        InitValue_Config_2600(14) = 65535
        InitValue_Config_2600(15) = 4095

        ' Indices 16 to 23 hold a shorter eight-word variant (0, 0, 1, 1, 0, 0, 30, 0) before the
        ' full pattern resumes at 24.
        InitValue_Config_2600(16) = 0
        InitValue_Config_2600(17) = 0
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        InitValue_Config_2600(22) = 30
        InitValue_Config_2600(23) = 0
        InitValue_Config_2600(24) = 0
        InitValue_Config_2600(25) = 0
        InitValue_Config_2600(26) = 0
        InitValue_Config_2600(27) = 1
        InitValue_Config_2600(28) = 1
        InitValue_Config_2600(29) = 0
        InitValue_Config_2600(30) = 0
        InitValue_Config_2600(31) = 30
        InitValue_Config_2600(32) = 4095


        InitValue_Config_2600(33) = 0
        InitValue_Config_2600(34) = 0
        InitValue_Config_2600(35) = 0
        InitValue_Config_2600(36) = 1
        InitValue_Config_2600(37) = 1
        InitValue_Config_2600(38) = 0
        InitValue_Config_2600(39) = 0
        InitValue_Config_2600(40) = 30
        InitValue_Config_2600(41) = 4095
        InitValue_Config_2600(42) = 0
        InitValue_Config_2600(43) = 0
        InitValue_Config_2600(44) = 0
        InitValue_Config_2600(45) = 1
        InitValue_Config_2600(46) = 1
        InitValue_Config_2600(47) = 0
        InitValue_Config_2600(48) = 0
        InitValue_Config_2600(49) = 30
        InitValue_Config_2600(50) = 4095
        InitValue_Config_2600(51) = 0
        InitValue_Config_2600(52) = 0
        InitValue_Config_2600(53) = 0
        InitValue_Config_2600(54) = 1
        InitValue_Config_2600(55) = 1
        InitValue_Config_2600(56) = 0
        InitValue_Config_2600(57) = 0
        InitValue_Config_2600(58) = 30
        InitValue_Config_2600(59) = 4095
        InitValue_Config_2600(60) = 0
        InitValue_Config_2600(61) = 0
        InitValue_Config_2600(62) = 0
        InitValue_Config_2600(63) = 1
        InitValue_Config_2600(64) = 1
        InitValue_Config_2600(65) = 0
        InitValue_Config_2600(66) = 0
        InitValue_Config_2600(67) = 30
        InitValue_Config_2600(68) = 4095
        InitValue_Config_2600(69) = 0
        InitValue_Config_2600(70) = 0
        InitValue_Config_2600(71) = 0
        InitValue_Config_2600(72) = 1
        InitValue_Config_2600(73) = 1
        InitValue_Config_2600(74) = 0
        InitValue_Config_2600(75) = 0
        InitValue_Config_2600(76) = 30
        InitValue_Config_2600(77) = 4095

        ' Indices 1 to 3 share 500 and indices 4 and 5 share 200; index 27, the upper bound, is
        ' 500 again.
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

        ' Indices 14 to 16 are filled with 65535, the three consecutive all-ones words in this
        ' block.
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

        ' Only indices 0, 2 and 4 are non-zero (1, 8 and 9); the other fifteen words are 0.
        InitValue_Config_3000(0) = 1
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 8
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 9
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

        ' Indices 0 to 11 form six pairs whose first word is 0 and whose second carries the value
        ' (34, 35, 36, 37, 49, 52). Beyond that the only non-zero entries are at 20, 21, 25, 27
        ' and 28, and indices 29 to 59 are all 0.
        InitValue_Config_3200(0) = 0
        InitValue_Config_3200(1) = 34
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 35
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 36
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 37
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 49
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 52
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 0
        InitValue_Config_3200(14) = 0
        InitValue_Config_3200(15) = 0
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 0
        InitValue_Config_3200(18) = 0
        InitValue_Config_3200(19) = 0
        InitValue_Config_3200(20) = 1
        InitValue_Config_3200(21) = 32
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
        InitValue_Config_3400(11) = 0
        InitValue_Config_3400(12) = 0
        InitValue_Config_3400(13) = 0
        InitValue_Config_3400(14) = 0
        ' Indices 15 to 34, twenty words running to the end of the 35-word array, all hold 8224.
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

        InitValue_Config_3600(0) = 0
        InitValue_Config_3600(1) = 50
        InitValue_Config_3600(2) = 40
        InitValue_Config_3600(3) = 60
        InitValue_Config_3600(4) = 0
        InitValue_Config_3600(5) = 1
        InitValue_Config_3600(6) = 0
        ' Indices 7 to 13 are a strictly rising run of seven values from 20 to 200. Indices 14 to
        ' 21 are a second rising run of eight values from 0 to 100, and the bound of 21 ends
        ' exactly with that run.
        InitValue_Config_3600(7) = 20
        InitValue_Config_3600(8) = 40
        InitValue_Config_3600(9) = 80
        InitValue_Config_3600(10) = 100
        InitValue_Config_3600(11) = 120
        InitValue_Config_3600(12) = 160
        InitValue_Config_3600(13) = 200
        InitValue_Config_3600(14) = 0
        InitValue_Config_3600(15) = 10
        InitValue_Config_3600(16) = 20
        InitValue_Config_3600(17) = 40
        InitValue_Config_3600(18) = 50
        InitValue_Config_3600(19) = 60
        InitValue_Config_3600(20) = 80
        InitValue_Config_3600(21) = 100

        ' Each call passes the default array, its address array, the element count and a label.
        ' Every count equals the declared bound plus one (32+1=33, 16+1=17, 77+1=78, 27+1=28,
        ' 17+1=18, 59+1=60, 34+1=35, 21+1=22), so resizing an InitValue array means updating its
        ' count here too.
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 33, "Config_2000")
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 33, "Config_2200")
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 17, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 78, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 28, "Config_2800")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 18, "Config_3000")
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 60, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 35, "Config_3400")
        BigConfig_3600 = New BigConfig(InitValue_Config_3600, Addr_Config_3600, 22, "Config_3600")
        ' The communication block passes Nothing in place of a default array. It is the only
        ' instance built here without initial values, taking just the
        ' Addr_Config_Communication_3405 addresses and a count of 9.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")
    End Sub
End Module
