''' <summary>
''' Holds the default word values for each configuration block, one UShort array per block, named by
''' the number in its Addr_Config_ member. Module members are shared, so there is one copy of each
''' array per running program.
''' </summary>
Module Initvalue_860S01
    ''' <summary>
    ''' Each number in brackets is the highest index, not the element count, so (39) gives 40 words
    ''' at indices 0 to 39. The length passed to BigConfig for each block at the end of SetInitvalue
    ''' is this bound + 1, so resizing an array means changing both places.
    ''' </summary>
    Public InitValue_Config_2000(39) As UShort
    Public InitValue_Config_2200(28) As UShort
    Public InitValue_Config_2400(16) As UShort
    Public InitValue_Config_2600(22) As UShort
    Public InitValue_Config_2800(49) As UShort
    Public InitValue_Config_3000(23) As UShort
    Public InitValue_Config_3200(59) As UShort
    Public InitValue_Config_3400(34) As UShort
    Public InitValue_Config_3600(21) As UShort
    Public InitValue_Config_4000(259) As UShort
    Public InitValue_Config_4500(119) As UShort
    Public InitValue_Config_4700(119) As UShort
    Public InitValue_Config_4900(29) As UShort

    ''' <summary>
    ''' Assigns every element of every array, then builds a new BigConfig for each block from those
    ''' arrays. Until this runs the arrays hold only zeros, the UShort default. Each call creates
    ''' fresh BigConfig objects and assigns them over whatever the BigConfig_ fields held before.
    ''' </summary>
    Public Sub SetInitvalue()

        '=============================2000
        InitValue_Config_2000(0) = 10
        ' Indices 0 to 5 hold three identical pairs of 10 followed by 5, so indices 0, 2 and 4 are
        ' each 10 and indices 1, 3 and 5 are each 5. Each pair is written out on its own, so
        ' editing one pair leaves the other two unchanged.
        InitValue_Config_2000(1) = 5
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        InitValue_Config_2000(4) = 10
        InitValue_Config_2000(5) = 5

        ' Zero is written out even though a fresh UShort array already holds zeros, and this
        ' matters on a second call: every element is reset here, so a value changed elsewhere in
        ' the public array between calls does not survive SetInitvalue.
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 0
        InitValue_Config_2000(8) = 0
        InitValue_Config_2000(9) = 1

        ' Index 10 and index 12 both hold 10000, the largest value in this block apart from 65535.
        ' Index 11 holds 100 between them and index 13 holds 1 after them.
        InitValue_Config_2000(10) = 10000
        InitValue_Config_2000(11) = 100
        InitValue_Config_2000(12) = 10000
        InitValue_Config_2000(13) = 1

        ' Index 14 is 120 and index 15 is 115, five below it. Indices 18 and 19 further down hold
        ' 80 and 85, five above. The two pairs mirror each other: the higher pair steps down by 5
        ' and the lower pair steps up by 5.
        InitValue_Config_2000(14) = 120
        InitValue_Config_2000(15) = 115
        ' The first pair is followed by 0 at index 16 and 1 at index 17. The second pair at 18 and
        ' 19 is followed only by the 0 at index 20, and then 500 stands alone at index 21.
        InitValue_Config_2000(16) = 0
        InitValue_Config_2000(17) = 1

        InitValue_Config_2000(18) = 80
        InitValue_Config_2000(19) = 85
        InitValue_Config_2000(20) = 0

        InitValue_Config_2000(21) = 500

        ' Indices 22 to 25 and 26 to 29 share one shape: 1, a value, a second value 6 away, then
        ' 0. Here 110 then 104 steps down by 6, while 90 then 96 steps up by 6. That is the same
        ' mirrored pattern as 120/115 and 80/85, with a step of 6 in place of 5.
        InitValue_Config_2000(22) = 1
        InitValue_Config_2000(23) = 110
        InitValue_Config_2000(24) = 104
        InitValue_Config_2000(25) = 0
        InitValue_Config_2000(26) = 1
        InitValue_Config_2000(27) = 90
        InitValue_Config_2000(28) = 96

        InitValue_Config_2000(29) = 0

        ' 65535 is &HFFFF, the largest value a UShort can hold, and it fills the trailing words of
        ' most blocks. A literal above 65535 or below 0 cannot convert to UShort and is rejected
        ' at compile time.
        InitValue_Config_2000(30) = 65535
        ' Index 31 is 1 and index 32 is 0. These are the only words other than 65535 among indices
        ' 30 to 39, so the block's 65535 tail is split into one word at 30 and seven at 33 to 39.
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 0
        InitValue_Config_2000(33) = 65535
        InitValue_Config_2000(34) = 65535
        InitValue_Config_2000(35) = 65535
        InitValue_Config_2000(36) = 65535
        InitValue_Config_2000(37) = 65535
        InitValue_Config_2000(38) = 65535
        InitValue_Config_2000(39) = 65535

        '=============================2200
        InitValue_Config_2200(0) = 0
        ' After the zero at index 0, indices 1 to 6 form three equal pairs: 50 and 50, 1 and 1, 10
        ' and 10.
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 10
        InitValue_Config_2200(6) = 10

        InitValue_Config_2200(7) = 0
        InitValue_Config_2200(8) = 0
        InitValue_Config_2200(9) = 0
        ' Index 10 holds 65535 in the middle of the block, after three zeros at 7 to 9 and before
        ' small values resume at 11. In this block 65535 is not only a trailing filler: it also
        ' appears at 22, 23 and 28.
        InitValue_Config_2200(10) = 65535

        InitValue_Config_2200(11) = 0
        InitValue_Config_2200(12) = 0
        ' Indices 13 to 15 hold 5, 20 and 5, with the same value on both sides of 20. Zeros frame
        ' them at 11, 12, 16 and 17.
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0

        ' Indices 18 to 21 hold 120, 6, 1 and 50. Indices 22 and 23 then form a two-word 65535
        ' run.
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 1
        InitValue_Config_2200(21) = 50
        InitValue_Config_2200(22) = 65535

        InitValue_Config_2200(23) = 65535
        InitValue_Config_2200(24) = 0
        ' Index 25 is 70 and index 26 is 200, between zeros at 24 and 27. The block ends with
        ' 65535 at index 28, its upper bound.
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(27) = 0
        InitValue_Config_2200(28) = 65535

        '=====================2400
        InitValue_Config_2400(0) = 1

        ' Indices 3, 4 and 6 all hold 720, with 120 at index 5 breaking the run. Each 720 is set
        ' on its own line, so the three can end up different if only some of them are edited.
        InitValue_Config_2400(1) = 5
        InitValue_Config_2400(2) = 0
        InitValue_Config_2400(3) = 720
        InitValue_Config_2400(4) = 720
        InitValue_Config_2400(5) = 120
        InitValue_Config_2400(6) = 720
        ' Index 7 holds this block's only 65535, followed by zeros at 8 and 9.
        InitValue_Config_2400(7) = 65535
        InitValue_Config_2400(8) = 0
        InitValue_Config_2400(9) = 0

        ' Index 10 is 100 and index 11 is 105, five above it, with 60 at index 12. The group at 14
        ' to 16 repeats this shape the other way round: 300 then 295, five below, with the same 60
        ' at the end.
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        InitValue_Config_2400(12) = 60

        ' Index 13 is zero and separates the two three-word groups. The block therefore ends at
        ' index 16 on 60, with no 65535 tail.
        InitValue_Config_2400(13) = 0
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        InitValue_Config_2400(16) = 60

        '======================2600
        InitValue_Config_2600(0) = 0
        ' Index 0 stands outside the repeated run, so word i and word i + 15 match only for i from
        ' 1 to 7. For example, index 3 and index 18 both hold 1, and index 7 and index 22 both
        ' hold 30.
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        InitValue_Config_2600(7) = 30
        ' Index 8 and index 15 both hold 4095, which is &H0FFF with the low twelve bits set.
        ' Indices 16 to 22 repeat the values at 1 to 7.
        InitValue_Config_2600(8) = 4095
        ' Six words of 65535 at indices 9 to 14 sit between the two 4095 words, so the middle of
        ' the block reads 4095, six times 65535, then 4095.
        InitValue_Config_2600(9) = 65535
        InitValue_Config_2600(10) = 65535
        InitValue_Config_2600(11) = 65535
        InitValue_Config_2600(12) = 65535
        InitValue_Config_2600(13) = 65535
        InitValue_Config_2600(14) = 65535
        InitValue_Config_2600(15) = 4095
        ' Each word of this second run is written on its own line. Editing one of indices 1 to 7
        ' leaves its copy 15 places higher unchanged unless that line is edited too.
        InitValue_Config_2600(16) = 0
        InitValue_Config_2600(17) = 0
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        InitValue_Config_2600(22) = 30

        '======================2800
        InitValue_Config_2800(0) = 1
        ' Index 0 is 1, and indices 1 and 2 are both 500, the same value index 3 takes just below.
        InitValue_Config_2800(1) = 500
        InitValue_Config_2800(2) = 500

        'vstart
        InitValue_Config_2800(3) = 500
        ' Index 4 and index 5 both hold 5000, ten times the 500 at index 3.
        InitValue_Config_2800(4) = 5000
        InitValue_Config_2800(5) = 5000

        InitValue_Config_2800(6) = 1
        ' Indices 6 to 13 hold 1, 120, 0, 0, 10, 36, 0 and 300. Three words of 65535 at 14 to 16
        ' then break the run before small values resume at 17.
        InitValue_Config_2800(7) = 120
        InitValue_Config_2800(8) = 0
        InitValue_Config_2800(9) = 0
        InitValue_Config_2800(10) = 10
        InitValue_Config_2800(11) = 36
        InitValue_Config_2800(12) = 0
        InitValue_Config_2800(13) = 300
        InitValue_Config_2800(14) = 65535
        InitValue_Config_2800(15) = 65535
        InitValue_Config_2800(16) = 65535
        InitValue_Config_2800(17) = 0
        ' Indices 18 to 26 hold 90, 5, 100, 1, 0, 50, 5, 3 and 0, with 5 appearing at both 19 and
        ' 24.
        InitValue_Config_2800(18) = 90
        InitValue_Config_2800(19) = 5
        InitValue_Config_2800(20) = 100
        InitValue_Config_2800(21) = 1
        InitValue_Config_2800(22) = 0
        InitValue_Config_2800(23) = 50
        InitValue_Config_2800(24) = 5
        InitValue_Config_2800(25) = 3
        InitValue_Config_2800(26) = 0
        ' The second 65535 run inside the block covers indices 27 to 29, after which index 30 is
        ' zero.
        InitValue_Config_2800(27) = 65535
        InitValue_Config_2800(28) = 65535
        InitValue_Config_2800(29) = 65535
        InitValue_Config_2800(30) = 0


        ' Indices 31 to 34 hold 20, 18, 5 and 1. These are the last values before the fifteen-word
        ' 65535 tail that fills indices 35 to 49, up to the array's bound.
        InitValue_Config_2800(31) = 20
        InitValue_Config_2800(32) = 18
        InitValue_Config_2800(33) = 5
        InitValue_Config_2800(34) = 1
        InitValue_Config_2800(35) = 65535
        InitValue_Config_2800(36) = 65535
        InitValue_Config_2800(37) = 65535
        InitValue_Config_2800(38) = 65535
        InitValue_Config_2800(39) = 65535
        InitValue_Config_2800(40) = 65535
        InitValue_Config_2800(41) = 65535
        InitValue_Config_2800(42) = 65535
        InitValue_Config_2800(43) = 65535
        InitValue_Config_2800(44) = 65535
        InitValue_Config_2800(45) = 65535
        InitValue_Config_2800(46) = 65535
        InitValue_Config_2800(47) = 65535
        InitValue_Config_2800(48) = 65535
        InitValue_Config_2800(49) = 65535
        '===================3000

        InitValue_Config_3000(0) = 1
        ' Apart from the final pair, only three words in this block are nonzero: 1 at index 0, 8
        ' at index 2 and 9 at index 4, with a zero between each.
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
        ' Indices 5 to 21, seventeen words, are all zero. Each is still assigned, so a second call
        ' resets any change made to them since the first.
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

        ' Indices 22 and 23 close the block with two 65535 words. Index 23 is the bound in the
        ' declaration InitValue_Config_3000(23).
        InitValue_Config_3000(22) = 65535
        InitValue_Config_3000(23) = 65535

        '====================3200
        InitValue_Config_3200(0) = 0
        ' Every word in this block is zero apart from indices 1, 3, 5, 7, 9, 11, 20, 21, 25, 27
        ' and 28.
        InitValue_Config_3200(1) = 34
        ' The odd indices 1, 3, 5 and 7 count up by one from 34 to 37. Index 9 then holds 49 and
        ' index 11 holds 52, with a zero in each even index between them.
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
        ' Index 20 is 1 and index 21 is 32. Index 28 further down also holds 1, and these are the
        ' only two words in the block that hold 1.
        InitValue_Config_3200(20) = 1
        InitValue_Config_3200(21) = 32
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        InitValue_Config_3200(24) = 0
        ' Index 25 holds 23 and index 27 holds 25, two apart, with a zero at 26 between them and 1
        ' at index 28 after.
        InitValue_Config_3200(25) = 23
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 25
        InitValue_Config_3200(28) = 1
        ' From index 29 up to the bound at 59, all 31 words are zero.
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

        '=======================3400
        InitValue_Config_3400(0) = 0
        ' Index 1 is 1, index 3 is 1234 and index 4 is 65535, the only 65535 in this block.
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = 65535
        ' Indices 5, 6, 8 and 9 hold 2, split into two equal pairs by the zero at index 7. Indices
        ' 10 to 14 are all zero.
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
        ' 8224 is &H2020, so the word has the same value in either byte order. Every index from 15
        ' to 34 holds it.
        InitValue_Config_3400(15) = 8224
        ' Twenty words, indices 15 to 34, share the value 8224, each on its own line. Changing
        ' that value means editing all twenty lines.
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

        '==========================3600

        InitValue_Config_3600(0) = 0
        ' Index 1 is 50, and indices 2 and 3 hold 40 and 60, ten below and ten above it.
        InitValue_Config_3600(1) = 50
        InitValue_Config_3600(2) = 40
        InitValue_Config_3600(3) = 60
        InitValue_Config_3600(4) = 0
        ' Index 5 is 1, between zeros at 4 and 6. It is the only word in the block holding 1.
        InitValue_Config_3600(5) = 1
        InitValue_Config_3600(6) = 0
        ' Indices 7 to 13 rise strictly from 20 to 200, and indices 14 to 21 rise strictly from 0
        ' to 100.
        InitValue_Config_3600(7) = 20
        ' The first run has seven words and the second has eight, and their steps are uneven. The
        ' run 20, 40, 80, 100, 120, 160, 200 rises by 20, 40, 20, 20, 40, 40. The run 0, 10, 20,
        ' 40, 50, 60, 80, 100 rises by 10, 10, 20, 10, 10, 20, 20.
        InitValue_Config_3600(8) = 40
        InitValue_Config_3600(9) = 80
        InitValue_Config_3600(10) = 100
        InitValue_Config_3600(11) = 120
        InitValue_Config_3600(12) = 160
        InitValue_Config_3600(13) = 200
        InitValue_Config_3600(14) = 0
        ' Nothing in this module checks that either run keeps rising. The order holds only because
        ' of these literals, so an edit can break it without raising any error here.
        InitValue_Config_3600(15) = 10
        InitValue_Config_3600(16) = 20
        InitValue_Config_3600(17) = 40
        InitValue_Config_3600(18) = 50
        InitValue_Config_3600(19) = 60
        InitValue_Config_3600(20) = 80
        InitValue_Config_3600(21) = 100

        '==============================4000
        InitValue_Config_4000(0) = 0
        ' Indices 11 to 19 are all 65535, between the header words 0 to 10 and the repeated groups
        ' that start at 20.
        InitValue_Config_4000(1) = 0
        ' Index 2 holds 24, the same number as the count of 10-word groups from index 20 to 259.
        ' Nothing in this module ties the two together, so changing the number of groups does not
        ' update index 2.
        InitValue_Config_4000(2) = 24
        InitValue_Config_4000(3) = 1
        InitValue_Config_4000(4) = 0
        ' Indices 5 and 6 both hold 50, and indices 3, 7 and 9 hold 1. Indices 1, 4, 8 and 10 are
        ' zero.
        InitValue_Config_4000(5) = 50
        InitValue_Config_4000(6) = 50
        InitValue_Config_4000(7) = 1
        InitValue_Config_4000(8) = 0
        InitValue_Config_4000(9) = 1
        InitValue_Config_4000(10) = 0
        InitValue_Config_4000(11) = 65535
        InitValue_Config_4000(12) = 65535
        InitValue_Config_4000(13) = 65535
        InitValue_Config_4000(14) = 65535
        InitValue_Config_4000(15) = 65535
        InitValue_Config_4000(16) = 65535
        InitValue_Config_4000(17) = 65535
        InitValue_Config_4000(18) = 65535
        InitValue_Config_4000(19) = 65535
        ' From index 20 on, the block repeats a 10-word group: a first word equal to index / 10 -
        ' 1, then four words of 1, then five words of 65535. Index 130 gives 12 and the last
        ' group, at 250, gives 24, so 24 groups fill the array up to index 259. Adding a group
        ' means growing the array by 10 and raising the BigConfig length by the same amount.
        InitValue_Config_4000(20) = 1
        ' Each group is written out line by line. Changing word 3 of every group therefore means
        ' editing 24 lines, at indices 23, 33 and so on up to 253.
        InitValue_Config_4000(21) = 1
        InitValue_Config_4000(22) = 1
        InitValue_Config_4000(23) = 1
        InitValue_Config_4000(24) = 1
        InitValue_Config_4000(25) = 65535
        InitValue_Config_4000(26) = 65535
        InitValue_Config_4000(27) = 65535
        InitValue_Config_4000(28) = 65535
        InitValue_Config_4000(29) = 65535
        ' The second group starts here: 30 / 10 - 1 gives 2. Its words at 31 to 34 are 1 and at 35
        ' to 39 are 65535, the same as in every other group.
        InitValue_Config_4000(30) = 2
        InitValue_Config_4000(31) = 1
        InitValue_Config_4000(32) = 1
        InitValue_Config_4000(33) = 1
        InitValue_Config_4000(34) = 1
        InitValue_Config_4000(35) = 65535
        InitValue_Config_4000(36) = 65535
        InitValue_Config_4000(37) = 65535
        InitValue_Config_4000(38) = 65535
        InitValue_Config_4000(39) = 65535
        InitValue_Config_4000(40) = 3
        InitValue_Config_4000(41) = 1
        InitValue_Config_4000(42) = 1
        InitValue_Config_4000(43) = 1
        InitValue_Config_4000(44) = 1
        InitValue_Config_4000(45) = 65535
        InitValue_Config_4000(46) = 65535
        InitValue_Config_4000(47) = 65535
        InitValue_Config_4000(48) = 65535
        InitValue_Config_4000(49) = 65535
        InitValue_Config_4000(50) = 4
        InitValue_Config_4000(51) = 1
        InitValue_Config_4000(52) = 1
        InitValue_Config_4000(53) = 1
        InitValue_Config_4000(54) = 1
        InitValue_Config_4000(55) = 65535
        InitValue_Config_4000(56) = 65535
        InitValue_Config_4000(57) = 65535
        InitValue_Config_4000(58) = 65535
        InitValue_Config_4000(59) = 65535
        InitValue_Config_4000(60) = 5
        InitValue_Config_4000(61) = 1
        InitValue_Config_4000(62) = 1
        InitValue_Config_4000(63) = 1
        InitValue_Config_4000(64) = 1
        InitValue_Config_4000(65) = 65535
        InitValue_Config_4000(66) = 65535
        InitValue_Config_4000(67) = 65535
        InitValue_Config_4000(68) = 65535
        InitValue_Config_4000(69) = 65535
        InitValue_Config_4000(70) = 6
        InitValue_Config_4000(71) = 1
        InitValue_Config_4000(72) = 1
        InitValue_Config_4000(73) = 1
        InitValue_Config_4000(74) = 1
        InitValue_Config_4000(75) = 65535
        InitValue_Config_4000(76) = 65535
        InitValue_Config_4000(77) = 65535
        InitValue_Config_4000(78) = 65535
        InitValue_Config_4000(79) = 65535
        InitValue_Config_4000(80) = 7
        InitValue_Config_4000(81) = 1
        InitValue_Config_4000(82) = 1
        InitValue_Config_4000(83) = 1
        InitValue_Config_4000(84) = 1
        InitValue_Config_4000(85) = 65535
        InitValue_Config_4000(86) = 65535
        InitValue_Config_4000(87) = 65535
        InitValue_Config_4000(88) = 65535
        InitValue_Config_4000(89) = 65535
        InitValue_Config_4000(90) = 8
        InitValue_Config_4000(91) = 1
        InitValue_Config_4000(92) = 1
        InitValue_Config_4000(93) = 1
        InitValue_Config_4000(94) = 1
        InitValue_Config_4000(95) = 65535
        InitValue_Config_4000(96) = 65535
        InitValue_Config_4000(97) = 65535
        InitValue_Config_4000(98) = 65535
        InitValue_Config_4000(99) = 65535
        InitValue_Config_4000(100) = 9
        InitValue_Config_4000(101) = 1
        InitValue_Config_4000(102) = 1
        InitValue_Config_4000(103) = 1
        InitValue_Config_4000(104) = 1
        InitValue_Config_4000(105) = 65535
        InitValue_Config_4000(106) = 65535
        InitValue_Config_4000(107) = 65535
        InitValue_Config_4000(108) = 65535
        InitValue_Config_4000(109) = 65535
        InitValue_Config_4000(110) = 10
        InitValue_Config_4000(111) = 1
        InitValue_Config_4000(112) = 1
        InitValue_Config_4000(113) = 1
        InitValue_Config_4000(114) = 1
        InitValue_Config_4000(115) = 65535
        InitValue_Config_4000(116) = 65535
        InitValue_Config_4000(117) = 65535
        InitValue_Config_4000(118) = 65535
        InitValue_Config_4000(119) = 65535
        InitValue_Config_4000(120) = 11
        InitValue_Config_4000(121) = 1
        InitValue_Config_4000(122) = 1
        InitValue_Config_4000(123) = 1
        InitValue_Config_4000(124) = 1
        InitValue_Config_4000(125) = 65535
        InitValue_Config_4000(126) = 65535
        InitValue_Config_4000(127) = 65535
        InitValue_Config_4000(128) = 65535
        InitValue_Config_4000(129) = 65535
        InitValue_Config_4000(130) = 12
        InitValue_Config_4000(131) = 1
        InitValue_Config_4000(132) = 1
        InitValue_Config_4000(133) = 1
        InitValue_Config_4000(134) = 1
        InitValue_Config_4000(135) = 65535
        InitValue_Config_4000(136) = 65535
        InitValue_Config_4000(137) = 65535
        InitValue_Config_4000(138) = 65535
        InitValue_Config_4000(139) = 65535
        InitValue_Config_4000(140) = 13
        InitValue_Config_4000(141) = 1
        InitValue_Config_4000(142) = 1
        InitValue_Config_4000(143) = 1
        InitValue_Config_4000(144) = 1
        InitValue_Config_4000(145) = 65535
        InitValue_Config_4000(146) = 65535
        InitValue_Config_4000(147) = 65535
        InitValue_Config_4000(148) = 65535
        InitValue_Config_4000(149) = 65535
        InitValue_Config_4000(150) = 14
        InitValue_Config_4000(151) = 1
        InitValue_Config_4000(152) = 1
        InitValue_Config_4000(153) = 1
        InitValue_Config_4000(154) = 1
        InitValue_Config_4000(155) = 65535
        InitValue_Config_4000(156) = 65535
        InitValue_Config_4000(157) = 65535
        InitValue_Config_4000(158) = 65535
        InitValue_Config_4000(159) = 65535
        InitValue_Config_4000(160) = 15
        InitValue_Config_4000(161) = 1
        InitValue_Config_4000(162) = 1
        InitValue_Config_4000(163) = 1
        InitValue_Config_4000(164) = 1
        InitValue_Config_4000(165) = 65535
        InitValue_Config_4000(166) = 65535
        InitValue_Config_4000(167) = 65535
        InitValue_Config_4000(168) = 65535
        InitValue_Config_4000(169) = 65535
        InitValue_Config_4000(170) = 16
        InitValue_Config_4000(171) = 1
        InitValue_Config_4000(172) = 1
        InitValue_Config_4000(173) = 1
        InitValue_Config_4000(174) = 1
        InitValue_Config_4000(175) = 65535
        InitValue_Config_4000(176) = 65535
        InitValue_Config_4000(177) = 65535
        InitValue_Config_4000(178) = 65535
        InitValue_Config_4000(179) = 65535
        InitValue_Config_4000(180) = 17
        InitValue_Config_4000(181) = 1
        InitValue_Config_4000(182) = 1
        InitValue_Config_4000(183) = 1
        InitValue_Config_4000(184) = 1
        InitValue_Config_4000(185) = 65535
        InitValue_Config_4000(186) = 65535
        InitValue_Config_4000(187) = 65535
        InitValue_Config_4000(188) = 65535
        InitValue_Config_4000(189) = 65535
        InitValue_Config_4000(190) = 18
        InitValue_Config_4000(191) = 1
        InitValue_Config_4000(192) = 1
        InitValue_Config_4000(193) = 1
        InitValue_Config_4000(194) = 1
        InitValue_Config_4000(195) = 65535
        InitValue_Config_4000(196) = 65535
        InitValue_Config_4000(197) = 65535
        InitValue_Config_4000(198) = 65535
        InitValue_Config_4000(199) = 65535
        InitValue_Config_4000(200) = 19
        InitValue_Config_4000(201) = 1
        InitValue_Config_4000(202) = 1
        InitValue_Config_4000(203) = 1
        InitValue_Config_4000(204) = 1
        InitValue_Config_4000(205) = 65535
        InitValue_Config_4000(206) = 65535
        InitValue_Config_4000(207) = 65535
        InitValue_Config_4000(208) = 65535
        InitValue_Config_4000(209) = 65535
        InitValue_Config_4000(210) = 20
        InitValue_Config_4000(211) = 1
        InitValue_Config_4000(212) = 1
        InitValue_Config_4000(213) = 1
        InitValue_Config_4000(214) = 1
        InitValue_Config_4000(215) = 65535
        InitValue_Config_4000(216) = 65535
        InitValue_Config_4000(217) = 65535
        InitValue_Config_4000(218) = 65535
        InitValue_Config_4000(219) = 65535
        InitValue_Config_4000(220) = 21
        InitValue_Config_4000(221) = 1
        InitValue_Config_4000(222) = 1
        InitValue_Config_4000(223) = 1
        InitValue_Config_4000(224) = 1
        InitValue_Config_4000(225) = 65535
        InitValue_Config_4000(226) = 65535
        InitValue_Config_4000(227) = 65535
        InitValue_Config_4000(228) = 65535
        InitValue_Config_4000(229) = 65535
        InitValue_Config_4000(230) = 22
        InitValue_Config_4000(231) = 1
        InitValue_Config_4000(232) = 1
        InitValue_Config_4000(233) = 1
        InitValue_Config_4000(234) = 1
        InitValue_Config_4000(235) = 65535
        InitValue_Config_4000(236) = 65535
        InitValue_Config_4000(237) = 65535
        InitValue_Config_4000(238) = 65535
        InitValue_Config_4000(239) = 65535
        InitValue_Config_4000(240) = 23
        InitValue_Config_4000(241) = 1
        InitValue_Config_4000(242) = 1
        InitValue_Config_4000(243) = 1
        InitValue_Config_4000(244) = 1
        InitValue_Config_4000(245) = 65535
        InitValue_Config_4000(246) = 65535
        InitValue_Config_4000(247) = 65535
        InitValue_Config_4000(248) = 65535
        InitValue_Config_4000(249) = 65535
        ' The first words of the 24 groups hold 1 to 24 with no gaps or repeats, each at a
        ' multiple of 10 from 20 to 250. Group number n is found at index 10 × (n + 1); for
        ' example, 24 is at 10 × 25 = 250.
        InitValue_Config_4000(250) = 24
        InitValue_Config_4000(251) = 1
        InitValue_Config_4000(252) = 1
        InitValue_Config_4000(253) = 1
        InitValue_Config_4000(254) = 1
        InitValue_Config_4000(255) = 65535
        InitValue_Config_4000(256) = 65535
        InitValue_Config_4000(257) = 65535
        InitValue_Config_4000(258) = 65535
        InitValue_Config_4000(259) = 65535

        '======================4500
        InitValue_Config_4500(0) = 0
        ' Three 40-word groups sit at offsets 0, 40 and 80. In each, word 2 is 100 + k for group
        ' k, so index 42 holds 101 and index 82 holds 102. Words 35 to 39 of each group are 65535
        ' and the rest are zero.
        InitValue_Config_4500(1) = 0
        InitValue_Config_4500(2) = 100
        InitValue_Config_4500(3) = 0
        ' In each group, every position except 2 and 35 to 39 is zero. That makes 34 of the 40
        ' words in each group, and 102 of the 120 words in all, zero.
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
        InitValue_Config_4500(34) = 0
        InitValue_Config_4500(35) = 65535
        InitValue_Config_4500(36) = 65535
        InitValue_Config_4500(37) = 65535
        InitValue_Config_4500(38) = 65535
        InitValue_Config_4500(39) = 65535
        ' Group 1 starts at 40 × 1 = 40. Its position 2 is index 42, and its 65535 tail is at
        ' indices 75 to 79.
        InitValue_Config_4500(40) = 0
        InitValue_Config_4500(41) = 0
        InitValue_Config_4500(42) = 101
        InitValue_Config_4500(43) = 0
        InitValue_Config_4500(44) = 0
        InitValue_Config_4500(45) = 0
        InitValue_Config_4500(46) = 0
        InitValue_Config_4500(47) = 0
        InitValue_Config_4500(48) = 0
        InitValue_Config_4500(49) = 0
        InitValue_Config_4500(50) = 0
        InitValue_Config_4500(51) = 0
        InitValue_Config_4500(52) = 0
        InitValue_Config_4500(53) = 0
        InitValue_Config_4500(54) = 0
        InitValue_Config_4500(55) = 0
        InitValue_Config_4500(56) = 0
        InitValue_Config_4500(57) = 0
        InitValue_Config_4500(58) = 0
        InitValue_Config_4500(59) = 0
        InitValue_Config_4500(60) = 0
        InitValue_Config_4500(61) = 0
        InitValue_Config_4500(62) = 0
        InitValue_Config_4500(63) = 0
        InitValue_Config_4500(64) = 0
        InitValue_Config_4500(65) = 0
        InitValue_Config_4500(66) = 0
        InitValue_Config_4500(67) = 0
        InitValue_Config_4500(68) = 0
        InitValue_Config_4500(69) = 0
        InitValue_Config_4500(70) = 0
        InitValue_Config_4500(71) = 0
        InitValue_Config_4500(72) = 0
        InitValue_Config_4500(73) = 0
        InitValue_Config_4500(74) = 0
        InitValue_Config_4500(75) = 65535
        InitValue_Config_4500(76) = 65535
        InitValue_Config_4500(77) = 65535
        InitValue_Config_4500(78) = 65535
        InitValue_Config_4500(79) = 65535
        ' Group 2 starts at 40 × 2 = 80. Its position 2 is index 82, and its last word, position
        ' 39, is index 119, the array's bound.
        InitValue_Config_4500(80) = 0
        InitValue_Config_4500(81) = 0
        InitValue_Config_4500(82) = 102
        InitValue_Config_4500(83) = 0
        InitValue_Config_4500(84) = 0
        InitValue_Config_4500(85) = 0
        InitValue_Config_4500(86) = 0
        InitValue_Config_4500(87) = 0
        InitValue_Config_4500(88) = 0
        InitValue_Config_4500(89) = 0
        InitValue_Config_4500(90) = 0
        InitValue_Config_4500(91) = 0
        InitValue_Config_4500(92) = 0
        InitValue_Config_4500(93) = 0
        InitValue_Config_4500(94) = 0
        InitValue_Config_4500(95) = 0
        InitValue_Config_4500(96) = 0
        InitValue_Config_4500(97) = 0
        InitValue_Config_4500(98) = 0
        InitValue_Config_4500(99) = 0
        InitValue_Config_4500(100) = 0
        InitValue_Config_4500(101) = 0
        InitValue_Config_4500(102) = 0
        InitValue_Config_4500(103) = 0
        InitValue_Config_4500(104) = 0
        InitValue_Config_4500(105) = 0
        InitValue_Config_4500(106) = 0
        InitValue_Config_4500(107) = 0
        InitValue_Config_4500(108) = 0
        InitValue_Config_4500(109) = 0
        InitValue_Config_4500(110) = 0
        InitValue_Config_4500(111) = 0
        InitValue_Config_4500(112) = 0
        InitValue_Config_4500(113) = 0
        InitValue_Config_4500(114) = 0
        InitValue_Config_4500(115) = 65535
        InitValue_Config_4500(116) = 65535
        InitValue_Config_4500(117) = 65535
        InitValue_Config_4500(118) = 65535
        InitValue_Config_4500(119) = 65535


        '=========================4700
        InitValue_Config_4700(0) = 0
        ' Every index from 0 to 119 of this array is assigned again further down, before
        ' BigConfig_4700 is built. The values passed to BigConfig_4700 are therefore those of the
        ' later assignments, and a change made only in this first run does not reach it.
        InitValue_Config_4700(1) = 0
        InitValue_Config_4700(2) = 100
        InitValue_Config_4700(3) = 0
        InitValue_Config_4700(4) = 0
        InitValue_Config_4700(5) = 0
        InitValue_Config_4700(6) = 0
        InitValue_Config_4700(7) = 0
        InitValue_Config_4700(8) = 0
        InitValue_Config_4700(9) = 0
        InitValue_Config_4700(10) = 0
        InitValue_Config_4700(11) = 0
        InitValue_Config_4700(12) = 0
        InitValue_Config_4700(13) = 0
        InitValue_Config_4700(14) = 0
        InitValue_Config_4700(15) = 0
        InitValue_Config_4700(16) = 0
        InitValue_Config_4700(17) = 0
        InitValue_Config_4700(18) = 0
        InitValue_Config_4700(19) = 0
        InitValue_Config_4700(20) = 0
        InitValue_Config_4700(21) = 0
        InitValue_Config_4700(22) = 0
        InitValue_Config_4700(23) = 0
        InitValue_Config_4700(24) = 0
        InitValue_Config_4700(25) = 0
        InitValue_Config_4700(26) = 0
        InitValue_Config_4700(27) = 0
        InitValue_Config_4700(28) = 0
        InitValue_Config_4700(29) = 0
        InitValue_Config_4700(30) = 0
        InitValue_Config_4700(31) = 0
        InitValue_Config_4700(32) = 0
        InitValue_Config_4700(33) = 0
        InitValue_Config_4700(34) = 0
        InitValue_Config_4700(35) = 65535
        InitValue_Config_4700(36) = 65535
        InitValue_Config_4700(37) = 65535
        InitValue_Config_4700(38) = 65535
        InitValue_Config_4700(39) = 65535
        InitValue_Config_4700(40) = 0
        InitValue_Config_4700(41) = 0
        InitValue_Config_4700(42) = 101
        InitValue_Config_4700(43) = 0
        InitValue_Config_4700(44) = 0
        InitValue_Config_4700(45) = 0
        InitValue_Config_4700(46) = 0
        InitValue_Config_4700(47) = 0
        InitValue_Config_4700(48) = 0
        InitValue_Config_4700(49) = 0
        InitValue_Config_4700(50) = 0
        InitValue_Config_4700(51) = 0
        InitValue_Config_4700(52) = 0
        InitValue_Config_4700(53) = 0
        InitValue_Config_4700(54) = 0
        InitValue_Config_4700(55) = 0
        InitValue_Config_4700(56) = 0
        InitValue_Config_4700(57) = 0
        InitValue_Config_4700(58) = 0
        InitValue_Config_4700(59) = 0
        InitValue_Config_4700(60) = 0
        InitValue_Config_4700(61) = 0
        InitValue_Config_4700(62) = 0
        InitValue_Config_4700(63) = 0
        InitValue_Config_4700(64) = 0
        InitValue_Config_4700(65) = 0
        InitValue_Config_4700(66) = 0
        InitValue_Config_4700(67) = 0
        InitValue_Config_4700(68) = 0
        InitValue_Config_4700(69) = 0
        InitValue_Config_4700(70) = 0
        InitValue_Config_4700(71) = 0
        InitValue_Config_4700(72) = 0
        InitValue_Config_4700(73) = 0
        InitValue_Config_4700(74) = 0
        InitValue_Config_4700(75) = 65535
        InitValue_Config_4700(76) = 65535
        InitValue_Config_4700(77) = 65535
        InitValue_Config_4700(78) = 65535
        InitValue_Config_4700(79) = 65535
        InitValue_Config_4700(80) = 0
        InitValue_Config_4700(81) = 0
        InitValue_Config_4700(82) = 102
        InitValue_Config_4700(83) = 0
        InitValue_Config_4700(84) = 0
        InitValue_Config_4700(85) = 0
        InitValue_Config_4700(86) = 0
        InitValue_Config_4700(87) = 0
        InitValue_Config_4700(88) = 0
        InitValue_Config_4700(89) = 0
        InitValue_Config_4700(90) = 0
        InitValue_Config_4700(91) = 0
        InitValue_Config_4700(92) = 0
        InitValue_Config_4700(93) = 0
        InitValue_Config_4700(94) = 0
        InitValue_Config_4700(95) = 0
        InitValue_Config_4700(96) = 0
        InitValue_Config_4700(97) = 0
        InitValue_Config_4700(98) = 0
        InitValue_Config_4700(99) = 0
        InitValue_Config_4700(100) = 0
        InitValue_Config_4700(101) = 0
        InitValue_Config_4700(102) = 0
        InitValue_Config_4700(103) = 0
        InitValue_Config_4700(104) = 0
        InitValue_Config_4700(105) = 0
        InitValue_Config_4700(106) = 0
        InitValue_Config_4700(107) = 0
        InitValue_Config_4700(108) = 0
        InitValue_Config_4700(109) = 0
        InitValue_Config_4700(110) = 0
        InitValue_Config_4700(111) = 0
        InitValue_Config_4700(112) = 0
        InitValue_Config_4700(113) = 0
        InitValue_Config_4700(114) = 0
        InitValue_Config_4700(115) = 65535
        InitValue_Config_4700(116) = 65535
        InitValue_Config_4700(117) = 65535
        InitValue_Config_4700(118) = 65535
        InitValue_Config_4700(119) = 65535
        ' Each 40-word group starts at 40 * k, for k = 0 to 2. Word 2 of a group is 103 + k, and
        ' the even words 4 to 34 count up by one from 104 + 16 * k, with zero in every odd word
        ' between them. For example, index 44 is 104 + 16 + 0 = 120 and index 114 is 104 + 32 + 15
        ' = 151.
        InitValue_Config_4700(0) = 0
        InitValue_Config_4700(1) = 0
        InitValue_Config_4700(2) = 103
        InitValue_Config_4700(3) = 0
        ' In group 0 the sixteen even positions 4 to 34 hold 104 to 119, so position p holds 104 +
        ' (p - 4) / 2. For index 20 that gives 104 + 8 = 112.
        InitValue_Config_4700(4) = 104
        InitValue_Config_4700(5) = 0
        InitValue_Config_4700(6) = 105
        InitValue_Config_4700(7) = 0
        InitValue_Config_4700(8) = 106
        InitValue_Config_4700(9) = 0
        InitValue_Config_4700(10) = 107
        InitValue_Config_4700(11) = 0
        InitValue_Config_4700(12) = 108
        InitValue_Config_4700(13) = 0
        InitValue_Config_4700(14) = 109
        InitValue_Config_4700(15) = 0
        InitValue_Config_4700(16) = 110
        InitValue_Config_4700(17) = 0
        InitValue_Config_4700(18) = 111
        InitValue_Config_4700(19) = 0
        InitValue_Config_4700(20) = 112
        InitValue_Config_4700(21) = 0
        InitValue_Config_4700(22) = 113
        InitValue_Config_4700(23) = 0
        InitValue_Config_4700(24) = 114
        InitValue_Config_4700(25) = 0
        InitValue_Config_4700(26) = 115
        InitValue_Config_4700(27) = 0
        InitValue_Config_4700(28) = 116
        InitValue_Config_4700(29) = 0
        InitValue_Config_4700(30) = 117
        InitValue_Config_4700(31) = 0
        InitValue_Config_4700(32) = 118
        InitValue_Config_4700(33) = 0
        InitValue_Config_4700(34) = 119
        InitValue_Config_4700(35) = 65535
        InitValue_Config_4700(36) = 65535
        InitValue_Config_4700(37) = 65535
        InitValue_Config_4700(38) = 65535
        InitValue_Config_4700(39) = 65535
        ' Group 1 starts at index 40. Its counted words begin at 104 + 16 = 120 at index 44,
        ' carrying on from 119 at index 34 with no gap.
        InitValue_Config_4700(40) = 0
        InitValue_Config_4700(41) = 0
        InitValue_Config_4700(42) = 104
        InitValue_Config_4700(43) = 0
        InitValue_Config_4700(44) = 120
        InitValue_Config_4700(45) = 0
        InitValue_Config_4700(46) = 121
        InitValue_Config_4700(47) = 0
        InitValue_Config_4700(48) = 122
        InitValue_Config_4700(49) = 0
        InitValue_Config_4700(50) = 123
        InitValue_Config_4700(51) = 0
        InitValue_Config_4700(52) = 124
        InitValue_Config_4700(53) = 0
        InitValue_Config_4700(54) = 125
        InitValue_Config_4700(55) = 0
        InitValue_Config_4700(56) = 126
        InitValue_Config_4700(57) = 0
        InitValue_Config_4700(58) = 127
        InitValue_Config_4700(59) = 0
        InitValue_Config_4700(60) = 128
        InitValue_Config_4700(61) = 0
        InitValue_Config_4700(62) = 129
        InitValue_Config_4700(63) = 0
        InitValue_Config_4700(64) = 130
        InitValue_Config_4700(65) = 0
        InitValue_Config_4700(66) = 131
        InitValue_Config_4700(67) = 0
        InitValue_Config_4700(68) = 132
        InitValue_Config_4700(69) = 0
        InitValue_Config_4700(70) = 133
        InitValue_Config_4700(71) = 0
        InitValue_Config_4700(72) = 134
        InitValue_Config_4700(73) = 0
        InitValue_Config_4700(74) = 135
        InitValue_Config_4700(75) = 65535
        InitValue_Config_4700(76) = 65535
        InitValue_Config_4700(77) = 65535
        InitValue_Config_4700(78) = 65535
        InitValue_Config_4700(79) = 65535
        ' Group 2 starts at index 80, and index 84 holds 104 + 32 = 136. Index 100 holds 136 + 8 =
        ' 144, so the counted values run from 104 to 151 across the three groups, 48 in all.
        InitValue_Config_4700(80) = 0
        InitValue_Config_4700(81) = 0
        InitValue_Config_4700(82) = 105
        InitValue_Config_4700(83) = 0
        InitValue_Config_4700(84) = 136
        InitValue_Config_4700(85) = 0
        InitValue_Config_4700(86) = 137
        InitValue_Config_4700(87) = 0
        InitValue_Config_4700(88) = 138
        InitValue_Config_4700(89) = 0
        InitValue_Config_4700(90) = 139
        InitValue_Config_4700(91) = 0
        InitValue_Config_4700(92) = 140
        InitValue_Config_4700(93) = 0
        InitValue_Config_4700(94) = 141
        InitValue_Config_4700(95) = 0
        InitValue_Config_4700(96) = 142
        InitValue_Config_4700(97) = 0
        InitValue_Config_4700(98) = 143
        InitValue_Config_4700(99) = 0
        InitValue_Config_4700(100) = 144
        InitValue_Config_4700(101) = 0
        InitValue_Config_4700(102) = 145
        InitValue_Config_4700(103) = 0
        InitValue_Config_4700(104) = 146
        InitValue_Config_4700(105) = 0
        InitValue_Config_4700(106) = 147
        InitValue_Config_4700(107) = 0
        InitValue_Config_4700(108) = 148
        InitValue_Config_4700(109) = 0
        InitValue_Config_4700(110) = 149
        InitValue_Config_4700(111) = 0
        InitValue_Config_4700(112) = 150
        InitValue_Config_4700(113) = 0
        InitValue_Config_4700(114) = 151
        ' The last 65535 tail of this block, at 115 to 119, matches the tail at the same indices
        ' in InitValue_Config_4500.
        InitValue_Config_4700(115) = 65535
        InitValue_Config_4700(116) = 65535
        InitValue_Config_4700(117) = 65535
        InitValue_Config_4700(118) = 65535
        InitValue_Config_4700(119) = 65535

        '==============================4900

        InitValue_Config_4900(0) = 1
        ' Index 0 and index 1 are both 1, and indices 2 and 3 hold 2 and 3. Indices 4 to 6 then
        ' hold 20, 2, 20, and index 7 holds 90.
        InitValue_Config_4900(1) = 1
        InitValue_Config_4900(2) = 2
        InitValue_Config_4900(3) = 3
        InitValue_Config_4900(4) = 20
        InitValue_Config_4900(5) = 2
        InitValue_Config_4900(6) = 20
        InitValue_Config_4900(7) = 90
        ' Indices 8 to 29 all hold 65535; only indices 0 to 7 carry other values.
        InitValue_Config_4900(8) = 65535
        InitValue_Config_4900(9) = 65535
        InitValue_Config_4900(10) = 65535
        InitValue_Config_4900(11) = 65535
        InitValue_Config_4900(12) = 65535
        InitValue_Config_4900(13) = 65535
        InitValue_Config_4900(14) = 65535
        InitValue_Config_4900(15) = 65535
        InitValue_Config_4900(16) = 65535
        InitValue_Config_4900(17) = 65535
        InitValue_Config_4900(18) = 65535
        InitValue_Config_4900(19) = 65535
        InitValue_Config_4900(20) = 65535
        InitValue_Config_4900(21) = 65535
        InitValue_Config_4900(22) = 65535
        InitValue_Config_4900(23) = 65535
        InitValue_Config_4900(24) = 65535
        InitValue_Config_4900(25) = 65535
        InitValue_Config_4900(26) = 65535
        InitValue_Config_4900(27) = 65535
        InitValue_Config_4900(28) = 65535
        InitValue_Config_4900(29) = 65535
        '===================================================================

        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Mod_Enum_860S01.Addr_Config_2000, 40, "Config_2000")
        ' Each length argument equals the array's upper bound + 1, for example 40 for
        ' InitValue_Config_2000(39) and 260 for InitValue_Config_4000(259). A different number
        ' here would give a word count that does not match the array.
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Mod_Enum_860S01.Addr_Config_2200, 29, "Config_2200")
        ' Every call passes the same four arguments in the same order: the array, the matching
        ' Addr_Config_ member of Mod_Enum_860S01, the word count, and a name string. Each name
        ' string equals the Addr_ member's name with Addr_ removed, for example Addr_Config_2400
        ' and "Config_2400".
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Mod_Enum_860S01.Addr_Config_2400, 17, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Mod_Enum_860S01.Addr_Config_2600, 23, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Mod_Enum_860S01.Addr_Config_2800, 50, "Config_2800")
        ' If an array assignment above throws, for example an index past an array's bound raising
        ' IndexOutOfRangeException, none of the BigConfig_ fields is replaced, because every
        ' construction comes after every assignment. A failure inside one of these constructors
        ' leaves the fields above it already replaced and the ones below it untouched.
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Mod_Enum_860S01.Addr_Config_3000, 24, "Config_3000")
        ' Sixty words are passed for Config_3200 even though indices 29 to 59 hold only zeros. The
        ' count follows the declared array size, not the last nonzero word.
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Mod_Enum_860S01.Addr_Config_3200, 60, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Mod_Enum_860S01.Addr_Config_3400, 35, "Config_3400")
        BigConfig_3600 = New BigConfig(InitValue_Config_3600, Mod_Enum_860S01.Addr_Config_3600, 22, "Config_3600")
        ' The 260 breaks down as 11 header words, 9 words of 65535 and 24 groups of 10: 11 + 9 +
        ' 240 = 260.
        BigConfig_4000 = New BigConfig(InitValue_Config_4000, Mod_Enum_860S01.Addr_Config_4000, 260, "Config_4000")
        ' The 120 is three 40-word groups, 3 × 40. The same count goes to BigConfig_4700 on the
        ' next line, since both arrays share that layout.
        BigConfig_4500 = New BigConfig(InitValue_Config_4500, Mod_Enum_860S01.Addr_Config_4500, 120, "Config_4500")
        ' InitValue_Config_4700 reaches this line holding the values from its second run of
        ' assignments, with word 2 of each group at 103, 104 and 105.
        BigConfig_4700 = New BigConfig(InitValue_Config_4700, Mod_Enum_860S01.Addr_Config_4700, 120, "Config_4700")
        ' Each New here makes a fresh object and stores it in the field, replacing the object from
        ' any earlier call. Code that kept a reference to the earlier object still sees that
        ' object, not this one.
        BigConfig_4900 = New BigConfig(InitValue_Config_4900, Mod_Enum_860S01.Addr_Config_4900, 30, "Config_4900")
        ' This block gets Nothing in place of a default array, with a length of 9 words, so no
        ' factory values from this module go into it.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Mod_Enum_860S01.Addr_Config_Communication_3405, 9, "Config_Communication_3405")

    End Sub
End Module
