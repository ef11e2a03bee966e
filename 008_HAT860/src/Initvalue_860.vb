Option Strict Off
Option Explicit On

Imports System.Math

''' <summary>
''' Being a Module, everything declared here is shared. Each array exists once for the whole program
''' and can be reached by its bare name from other code in the project. The arrays are allocated
''' when the module is first used, with every element at the UShort default of 0. Any reader that
''' runs before SetInitvalue therefore sees zeros, not the values written below. Calling
''' SetInitvalue again overwrites every element, which also restores any element that other code has
''' changed in the meantime.
''' </summary>
Module Initvalue_860
    ''' <summary>
    ''' A VB array declaration gives the upper bound, not the length: (39) means indices 0 to 39,
    ''' which is 40 registers. Every element is a UShort, so each literal assigned below must lie
    ''' between 0 and 65535. A larger or negative constant is rejected at compile time rather than
    ''' wrapped.
    ''' </summary>
    Public InitValue_Config_2000(39) As UShort
    ''' <summary>
    ''' This array has 29 elements, indices 0 to 28. The 2200 part of SetInitvalue assigns each of
    ''' them and passes 29 as the count to BigConfig_2200.
    ''' </summary>
    Public InitValue_Config_2200(28) As UShort
    ''' <summary>
    ''' This array has 17 elements, indices 0 to 16, and is passed to BigConfig_2400 with a count of
    ''' 17.
    ''' </summary>
    Public InitValue_Config_2400(16) As UShort
    ''' <summary>
    ''' This array has 23 elements, indices 0 to 22. Once filled, indices 16 to 22 hold the same
    ''' values as indices 1 to 7.
    ''' </summary>
    Public InitValue_Config_2600(22) As UShort
    ''' <summary>
    ''' This array has 50 elements, indices 0 to 49, the largest of the first five blocks.
    ''' </summary>
    Public InitValue_Config_2800(49) As UShort
    ''' <summary>
    ''' This array has 24 elements, indices 0 to 23. Once filled, only five of them are non-zero.
    ''' </summary>
    Public InitValue_Config_3000(23) As UShort
    ''' <summary>
    ''' This array has 62 elements, indices 0 to 61. Once filled, indices 31 to 61 are all 0.
    ''' </summary>
    Public InitValue_Config_3200(61) As UShort
    ''' <summary>
    ''' This array has 55 elements, indices 0 to 54. Once filled, twenty 8224 entries sit in the
    ''' middle.
    ''' </summary>
    Public InitValue_Config_3400(54) As UShort
    ''' <summary>
    ''' This is the largest block, 500 registers. It is filled as 25 groups of 20.
    ''' </summary>
    Public InitValue_Config_4000(499) As UShort
    ''' <summary>
    ''' This block has 240 registers, filled as six groups of 40.
    ''' </summary>
    Public InitValue_Config_4500(239) As UShort
    ''' <summary>
    ''' This block has 120 registers, filled as three groups of 40.
    ''' </summary>
    Public InitValue_Config_4800(119) As UShort
    ''' <summary>
    ''' This array has 30 elements, indices 0 to 29. After SetInitvalue runs, only the first eight
    ''' hold values other than 65535.
    ''' </summary>
    Public InitValue_Config_5000(29) As UShort
    ''' <summary>
    ''' This array has three elements, indices 0 to 2, the smallest block. BigConfig_6000 is created
    ''' from it with a count of 3.
    ''' </summary>
    Public InitValue_Config_6000(2) As UShort

#Region "Khai bao cac BigConfig tu Initvalue"

    ''' <summary>
    ''' Fills every element of every InitValue array, then assigns a new BigConfig to each
    ''' BigConfig_ field. A second call replaces the objects held in those fields. All assignments
    ''' run before the constructors, so each BigConfig receives a fully filled array.
    ''' </summary>
    Public Sub SetInitvalue()
        ''2000-2030
        InitValue_Config_2000(0) = 10

        ' Indices 0 to 5 repeat the pair 10, 5 three times.
        InitValue_Config_2000(1) = 5
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        InitValue_Config_2000(4) = 10
        InitValue_Config_2000(5) = 5
        ' Indices 6 to 9 read 0, 0, 1, 1. The first ten registers therefore use only the values 0,
        ' 1, 5 and 10.
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 0
        InitValue_Config_2000(8) = 1
        InitValue_Config_2000(9) = 1
        ' Indices 10 and 12 hold 10000 and 10500, the largest values in this block. Both fit well
        ' within UShort.
        InitValue_Config_2000(10) = 10000
        ' Index 11 holds 100, between the two large values. The gap from index 10 to index 12 is
        ' 10500 − 10000 = 500, the same number stored at index 21.
        InitValue_Config_2000(11) = 100
        InitValue_Config_2000(12) = 10500
        InitValue_Config_2000(13) = 1
        ' Indices 14 to 29 form three runs of five: 120, 115, 0, 1, 80 / 85, 0, 500, 1, 110 / 104,
        ' 0, 1, 90, 96. Inside each run, the larger value comes before the smaller one.
        InitValue_Config_2000(14) = 120
        ' Between the 0 and 1 separators, the pairs 120/115, 80/85, 110/104 and 90/96 differ by 5,
        ' 5, 6 and 6. Index 21 holds 500 on its own, between the 0 at index 20 and the 1 at index
        ' 22.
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
        ' Index 29 ends the numeric part with 0. From index 30 on, only the 1 at index 31 and the
        ' 0 at index 32 break the run of 65535, the largest value a UShort can hold.
        InitValue_Config_2000(29) = 0
        ' Index 30 holds 65535, indices 31 and 32 hold 1 and 0, and indices 33 to 39 are all
        ' 65535.
        InitValue_Config_2000(30) = 65535
        InitValue_Config_2000(31) = 1
        InitValue_Config_2000(32) = 0
        InitValue_Config_2000(33) = 65535
        InitValue_Config_2000(34) = 65535
        InitValue_Config_2000(35) = 65535
        InitValue_Config_2000(36) = 65535
        InitValue_Config_2000(37) = 65535
        InitValue_Config_2000(38) = 65535
        ' Index 39 is the last valid index, so this is the 40th assignment. A write to index 40
        ' would still compile, but it would throw IndexOutOfRangeException when SetInitvalue runs.
        InitValue_Config_2000(39) = 65535
        ''2200-2240
        InitValue_Config_2200(0) = 0
        ' Indices 1 and 2 both hold 50, a value repeated at index 21. Indices 3 and 4 hold 1, and
        ' indices 5 to 9 are 0.
        InitValue_Config_2200(1) = 50
        InitValue_Config_2200(2) = 50
        InitValue_Config_2200(3) = 1
        InitValue_Config_2200(4) = 1
        InitValue_Config_2200(5) = 0
        InitValue_Config_2200(6) = 0
        InitValue_Config_2200(7) = 0
        InitValue_Config_2200(8) = 0
        InitValue_Config_2200(9) = 0
        ' In this block 65535 appears only at indices 10, 22, 23 and 28. All other entries are
        ' ordinary values or 0.
        InitValue_Config_2200(10) = 65535
        InitValue_Config_2200(11) = 0
        InitValue_Config_2200(12) = 0
        ' Indices 13 to 15 read 5, 20, 5. They sit between the zeros at indices 11 to 12 and the
        ' zeros at 16 to 17.
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        InitValue_Config_2200(20) = 1
        ' Index 26 holds 200, the largest value here apart from 65535. Index 18 holds 120 and
        ' index 25 holds 70.
        InitValue_Config_2200(21) = 50
        InitValue_Config_2200(22) = 65535
        InitValue_Config_2200(23) = 65535
        InitValue_Config_2200(24) = 0
        InitValue_Config_2200(25) = 70
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(27) = 0
        ' Index 28 is the declared upper bound, so this block ends after 29 assignments, matching
        ' the count 29 given to BigConfig_2200.
        InitValue_Config_2200(28) = 65535
        ''2400-2420

        InitValue_Config_2400(0) = 1
        ' Indices 0 to 2 read 1, 5, 0. Only four entries in this 17-register block are 0: indices
        ' 2, 8, 9 and 13.
        InitValue_Config_2400(1) = 5
        InitValue_Config_2400(2) = 0
        ' Indices 3, 4 and 6 hold 720 and index 5 holds 120. Index 7 is the only 65535 in this
        ' block.
        InitValue_Config_2400(3) = 720
        InitValue_Config_2400(4) = 720
        InitValue_Config_2400(5) = 120
        InitValue_Config_2400(6) = 720
        InitValue_Config_2400(7) = 65535
        InitValue_Config_2400(8) = 0
        InitValue_Config_2400(9) = 0
        ' Indices 10 to 12 (100, 105, 60) and indices 14 to 16 (300, 295, 60) follow the same
        ' shape, each ending in 60, with a 0 between them at index 13.
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0
        ' In each triple, the second value differs from the first by 5: 100 rises to 105, and 300
        ' falls to 295. Index 16 is the declared upper bound, so 17 registers are filled.
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        InitValue_Config_2400(16) = 60
        ''2600-2620

        InitValue_Config_2600(0) = 0
        ' Index 0 is the only entry among indices 0 to 7 that is not repeated later. Indices 1 to
        ' 7 and 16 to 22 are separate literals, so editing one run leaves the other unchanged.
        InitValue_Config_2600(1) = 0
        InitValue_Config_2600(2) = 0
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        InitValue_Config_2600(7) = 30
        ' Indices 8 and 15 hold 4095, with indices 9 to 14 between them all holding 65535. Indices
        ' 16 to 22 repeat indices 1 to 7: 0, 0, 1, 1, 0, 0, 30.
        InitValue_Config_2600(8) = 4095
        InitValue_Config_2600(9) = 65535
        InitValue_Config_2600(10) = 65535
        InitValue_Config_2600(11) = 65535
        InitValue_Config_2600(12) = 65535
        ' Indices 9 to 14 hold six entries of 65535. Together with the two 4095 entries, indices 8
        ' to 15 form an eight-register span between the repeated runs.
        InitValue_Config_2600(13) = 65535
        InitValue_Config_2600(14) = 65535
        InitValue_Config_2600(15) = 4095
        InitValue_Config_2600(16) = 0
        InitValue_Config_2600(17) = 0
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        ' Index 22 is the declared upper bound, so the block holds 23 registers, the count passed
        ' to BigConfig_2600.
        InitValue_Config_2600(22) = 30

        ''2800-2891
        InitValue_Config_2800(0) = 1
        ' Indices 1 to 3 hold 500 and indices 4 and 5 hold 8000.
        InitValue_Config_2800(1) = 500
        InitValue_Config_2800(2) = 500
        InitValue_Config_2800(3) = 500
        InitValue_Config_2800(4) = 8000
        InitValue_Config_2800(5) = 8000
        ' Index 6 holds 1 and index 7 holds 120. Indices 8 to 13 then read 0, 0, 10, 36, 0, 300.
        InitValue_Config_2800(6) = 1
        InitValue_Config_2800(7) = 120
        InitValue_Config_2800(8) = 0
        InitValue_Config_2800(9) = 0
        InitValue_Config_2800(10) = 10
        InitValue_Config_2800(11) = 36
        InitValue_Config_2800(12) = 0
        InitValue_Config_2800(13) = 300
        ' Indices 14 to 16 hold 65535, a run that recurs at indices 27 to 29.
        InitValue_Config_2800(14) = 65535
        InitValue_Config_2800(15) = 65535
        InitValue_Config_2800(16) = 65535
        ' Indices 17 to 26 read 0, 90, 5, 100, 1, 0, 50, 5, 3, 0. The value 5 appears at indices
        ' 19 and 24, and again at index 33.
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
        ' Indices 30 to 34 read 0, 20, 18, 5, 1. These are the last values other than 65535 in
        ' this block.
        InitValue_Config_2800(30) = 0
        InitValue_Config_2800(31) = 20
        InitValue_Config_2800(32) = 18
        InitValue_Config_2800(33) = 5
        InitValue_Config_2800(34) = 1
        ' Indices 35 to 49 are all 65535, fifteen registers running up to the declared upper bound
        ' of 49.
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
        ' Index 49 is the 50th register, the count passed to BigConfig_2800. The value 65535 fills
        ' 3 + 3 + 15 = 21 of the 50 entries.
        InitValue_Config_2800(49) = 65535
        '3000-3040

        InitValue_Config_3000(0) = 42
        ' Only indices 0, 2, 4, 6 and 8 are non-zero here, holding 42, 43, 1, 8 and 9. Indices 1,
        ' 3, 5 and 7 are 0.
        InitValue_Config_3000(1) = 0
        InitValue_Config_3000(2) = 43
        InitValue_Config_3000(3) = 0
        InitValue_Config_3000(4) = 1
        InitValue_Config_3000(5) = 0
        InitValue_Config_3000(6) = 8
        InitValue_Config_3000(7) = 0
        InitValue_Config_3000(8) = 9
        InitValue_Config_3000(9) = 0
        ' Indices 9 to 23 are all 0, the value these elements already hold from the declaration.
        ' Assigning them anyway means a repeated call of SetInitvalue puts 0 back if other code
        ' has written to them.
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
        ' Index 23 is the declared upper bound, so 24 registers are filled, matching the count
        ' given to BigConfig_3000.
        InitValue_Config_3000(23) = 0

        '3200-3261
        InitValue_Config_3200(0) = 0
        ' The layout here is the reverse of the 3000 block. Each 0 at an even index is followed by
        ' the value at the next odd index: 34, 35, 36, 37 at indices 1, 3, 5, 7.
        InitValue_Config_3200(1) = 34
        ' The odd indices 1, 3, 5 and 7 count up by one from 34 to 37, which gives 37 − 34 + 1 = 4
        ' values.
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 35
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 36
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 37
        InitValue_Config_3200(8) = 0
        ' Indices 8 to 13 are all 0, so the run of counted values stops at index 7.
        InitValue_Config_3200(9) = 0
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 0
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 0
        ' The pair 1, 32 at indices 14 and 15 and the values 23, 25 and 1 at indices 27, 29 and 30
        ' are the only non-zero entries after index 7.
        InitValue_Config_3200(14) = 1
        InitValue_Config_3200(15) = 32
        ' Indices 16 to 26 are eleven zeros, since 26 − 16 + 1 = 11. Index 28 is also 0, between
        ' the 23 and the 25.
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 0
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
        ' Indices 31 to 61 are all 0, and index 61 is the declared upper bound.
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
        ' This is the 62nd assignment, one for each index from 0 to 61. The count 62 given to
        ' BigConfig_3200 has to stay in step with both the declaration and these lines.
        InitValue_Config_3200(61) = 0

        '3400-3453
        InitValue_Config_3400(0) = 0
        ' Indices 0 to 2 read 0, 1, 0, so 1 is the only non-zero entry before the 1234 at index 3.
        InitValue_Config_3400(1) = 1
        InitValue_Config_3400(2) = 0
        ' Index 3 holds 1234 and index 4 holds 65535. The pairs at indices 5 and 6 and at 8 and 9
        ' are both 2, 1.
        InitValue_Config_3400(3) = 1234
        InitValue_Config_3400(4) = 65535
        InitValue_Config_3400(5) = 2
        InitValue_Config_3400(6) = 1
        InitValue_Config_3400(7) = 0
        InitValue_Config_3400(8) = 2
        InitValue_Config_3400(9) = 1
        ' Index 7 is 0 between the two 2, 1 pairs. Indices 10 to 14 are five zeros before the 8224
        ' run starts at index 15.
        InitValue_Config_3400(10) = 0
        InitValue_Config_3400(11) = 0
        InitValue_Config_3400(12) = 0
        InitValue_Config_3400(13) = 0
        InitValue_Config_3400(14) = 0
        ' Indices 15 to 34 all hold 8224, twenty registers in a row. The same value fills offsets
        ' 10 to 19 of every repeated group in the 4000 block.
        InitValue_Config_3400(15) = 8224
        ' This run covers 34 − 15 + 1 = 20 registers. That is twice the ten 8224 entries found in
        ' each 4000 group.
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
        ' Indices 35 to 54 are all 0, and index 54 is the declared upper bound.
        InitValue_Config_3400(35) = 0
        InitValue_Config_3400(36) = 0
        InitValue_Config_3400(37) = 0
        InitValue_Config_3400(38) = 0
        InitValue_Config_3400(39) = 0
        InitValue_Config_3400(40) = 0
        InitValue_Config_3400(41) = 0
        InitValue_Config_3400(42) = 0
        InitValue_Config_3400(43) = 0
        InitValue_Config_3400(44) = 0
        InitValue_Config_3400(45) = 0
        InitValue_Config_3400(46) = 0
        InitValue_Config_3400(47) = 0
        InitValue_Config_3400(48) = 0
        InitValue_Config_3400(49) = 0
        InitValue_Config_3400(50) = 0
        InitValue_Config_3400(51) = 0
        InitValue_Config_3400(52) = 0
        InitValue_Config_3400(53) = 0
        ' Index 54 is the declared upper bound, giving the 55 registers passed to BigConfig_3400.
        InitValue_Config_3400(54) = 0

        '4000-4499
        InitValue_Config_4000(0) = 0
        ' Indices 0 to 19 form a header outside the repeated pattern: 0, 0, 24, 1, 0, 50, 50, 1,
        ' 0, 1, 0, 2, then eight 65535 entries at indices 12 to 19. The 24 at index 2 equals the
        ' number of the last group, which starts at index 480.
        InitValue_Config_4000(1) = 0
        InitValue_Config_4000(2) = 24
        InitValue_Config_4000(3) = 1
        InitValue_Config_4000(4) = 0
        InitValue_Config_4000(5) = 50
        InitValue_Config_4000(6) = 50
        InitValue_Config_4000(7) = 1
        InitValue_Config_4000(8) = 0
        InitValue_Config_4000(9) = 1
        InitValue_Config_4000(10) = 0
        InitValue_Config_4000(11) = 2
        InitValue_Config_4000(12) = 65535
        InitValue_Config_4000(13) = 65535
        InitValue_Config_4000(14) = 65535
        InitValue_Config_4000(15) = 65535
        InitValue_Config_4000(16) = 65535
        InitValue_Config_4000(17) = 65535
        InitValue_Config_4000(18) = 65535
        InitValue_Config_4000(19) = 65535
        ' This is the first repeated group, number 1. Because the group number and the fixed 1 are
        ' equal here, all five of indices 20 to 24 read 1.
        InitValue_Config_4000(20) = 1
        InitValue_Config_4000(21) = 1
        InitValue_Config_4000(22) = 1
        InitValue_Config_4000(23) = 1
        InitValue_Config_4000(24) = 1
        ' In every group, offsets 5 to 9 hold 65535 and offsets 10 to 19 hold 8224. Only offsets
        ' 0, 2 and 4 vary, each holding the group number, while offsets 1 and 3 always hold 1.
        InitValue_Config_4000(25) = 65535
        InitValue_Config_4000(26) = 65535
        InitValue_Config_4000(27) = 65535
        InitValue_Config_4000(28) = 65535
        InitValue_Config_4000(29) = 65535
        InitValue_Config_4000(30) = 8224
        InitValue_Config_4000(31) = 8224
        InitValue_Config_4000(32) = 8224
        InitValue_Config_4000(33) = 8224
        InitValue_Config_4000(34) = 8224
        InitValue_Config_4000(35) = 8224
        InitValue_Config_4000(36) = 8224
        InitValue_Config_4000(37) = 8224
        InitValue_Config_4000(38) = 8224
        InitValue_Config_4000(39) = 8224
        ' Group 2 spans indices 40 to 59. Group n starts at 20 × n, so here 20 × 2 = 40, and its
        ' group number sits at indices 40, 42 and 44.
        InitValue_Config_4000(40) = 2
        InitValue_Config_4000(41) = 1
        InitValue_Config_4000(42) = 2
        InitValue_Config_4000(43) = 1
        InitValue_Config_4000(44) = 2
        InitValue_Config_4000(45) = 65535
        InitValue_Config_4000(46) = 65535
        InitValue_Config_4000(47) = 65535
        InitValue_Config_4000(48) = 65535
        InitValue_Config_4000(49) = 65535
        InitValue_Config_4000(50) = 8224
        InitValue_Config_4000(51) = 8224
        InitValue_Config_4000(52) = 8224
        InitValue_Config_4000(53) = 8224
        InitValue_Config_4000(54) = 8224
        InitValue_Config_4000(55) = 8224
        InitValue_Config_4000(56) = 8224
        InitValue_Config_4000(57) = 8224
        InitValue_Config_4000(58) = 8224
        InitValue_Config_4000(59) = 8224
        ' Group number 3 starts at index 60: (60 - 20) \ 20 + 1 = 3.
        InitValue_Config_4000(60) = 3
        InitValue_Config_4000(61) = 1
        InitValue_Config_4000(62) = 3
        InitValue_Config_4000(63) = 1
        InitValue_Config_4000(64) = 3
        InitValue_Config_4000(65) = 65535
        InitValue_Config_4000(66) = 65535
        InitValue_Config_4000(67) = 65535
        InitValue_Config_4000(68) = 65535
        InitValue_Config_4000(69) = 65535
        InitValue_Config_4000(70) = 8224
        InitValue_Config_4000(71) = 8224
        InitValue_Config_4000(72) = 8224
        InitValue_Config_4000(73) = 8224
        InitValue_Config_4000(74) = 8224
        InitValue_Config_4000(75) = 8224
        InitValue_Config_4000(76) = 8224
        InitValue_Config_4000(77) = 8224
        InitValue_Config_4000(78) = 8224
        InitValue_Config_4000(79) = 8224
        ' Group 4 starts at 20 × 4 = 80, so its number 4 is written at indices 80, 82 and 84.
        InitValue_Config_4000(80) = 4
        InitValue_Config_4000(81) = 1
        InitValue_Config_4000(82) = 4
        InitValue_Config_4000(83) = 1
        InitValue_Config_4000(84) = 4
        InitValue_Config_4000(85) = 65535
        InitValue_Config_4000(86) = 65535
        InitValue_Config_4000(87) = 65535
        InitValue_Config_4000(88) = 65535
        InitValue_Config_4000(89) = 65535
        InitValue_Config_4000(90) = 8224
        InitValue_Config_4000(91) = 8224
        InitValue_Config_4000(92) = 8224
        InitValue_Config_4000(93) = 8224
        InitValue_Config_4000(94) = 8224
        InitValue_Config_4000(95) = 8224
        InitValue_Config_4000(96) = 8224
        InitValue_Config_4000(97) = 8224
        InitValue_Config_4000(98) = 8224
        InitValue_Config_4000(99) = 8224
        InitValue_Config_4000(100) = 5
        InitValue_Config_4000(101) = 1
        InitValue_Config_4000(102) = 5
        InitValue_Config_4000(103) = 1
        InitValue_Config_4000(104) = 5
        InitValue_Config_4000(105) = 65535
        InitValue_Config_4000(106) = 65535
        InitValue_Config_4000(107) = 65535
        InitValue_Config_4000(108) = 65535
        InitValue_Config_4000(109) = 65535
        InitValue_Config_4000(110) = 8224
        InitValue_Config_4000(111) = 8224
        InitValue_Config_4000(112) = 8224
        InitValue_Config_4000(113) = 8224
        InitValue_Config_4000(114) = 8224
        InitValue_Config_4000(115) = 8224
        InitValue_Config_4000(116) = 8224
        InitValue_Config_4000(117) = 8224
        InitValue_Config_4000(118) = 8224
        InitValue_Config_4000(119) = 8224
        InitValue_Config_4000(120) = 6
        InitValue_Config_4000(121) = 1
        InitValue_Config_4000(122) = 6
        InitValue_Config_4000(123) = 1
        InitValue_Config_4000(124) = 6
        InitValue_Config_4000(125) = 65535
        InitValue_Config_4000(126) = 65535
        InitValue_Config_4000(127) = 65535
        InitValue_Config_4000(128) = 65535
        InitValue_Config_4000(129) = 65535
        InitValue_Config_4000(130) = 8224
        InitValue_Config_4000(131) = 8224
        InitValue_Config_4000(132) = 8224
        InitValue_Config_4000(133) = 8224
        InitValue_Config_4000(134) = 8224
        InitValue_Config_4000(135) = 8224
        InitValue_Config_4000(136) = 8224
        InitValue_Config_4000(137) = 8224
        InitValue_Config_4000(138) = 8224
        InitValue_Config_4000(139) = 8224
        ' Group 7 starts at 20 × 7 = 140. Working backwards, any index from 20 up belongs to group
        ' index \ 20, at offset index Mod 20. For index 147 that is group 7, offset 7, which holds
        ' 65535.
        InitValue_Config_4000(140) = 7
        InitValue_Config_4000(141) = 1
        InitValue_Config_4000(142) = 7
        InitValue_Config_4000(143) = 1
        InitValue_Config_4000(144) = 7
        InitValue_Config_4000(145) = 65535
        InitValue_Config_4000(146) = 65535
        InitValue_Config_4000(147) = 65535
        InitValue_Config_4000(148) = 65535
        InitValue_Config_4000(149) = 65535
        InitValue_Config_4000(150) = 8224
        InitValue_Config_4000(151) = 8224
        InitValue_Config_4000(152) = 8224
        InitValue_Config_4000(153) = 8224
        InitValue_Config_4000(154) = 8224
        InitValue_Config_4000(155) = 8224
        InitValue_Config_4000(156) = 8224
        InitValue_Config_4000(157) = 8224
        InitValue_Config_4000(158) = 8224
        InitValue_Config_4000(159) = 8224
        InitValue_Config_4000(160) = 8
        InitValue_Config_4000(161) = 1
        InitValue_Config_4000(162) = 8
        InitValue_Config_4000(163) = 1
        InitValue_Config_4000(164) = 8
        InitValue_Config_4000(165) = 65535
        InitValue_Config_4000(166) = 65535
        InitValue_Config_4000(167) = 65535
        InitValue_Config_4000(168) = 65535
        InitValue_Config_4000(169) = 65535
        InitValue_Config_4000(170) = 8224
        InitValue_Config_4000(171) = 8224
        InitValue_Config_4000(172) = 8224
        InitValue_Config_4000(173) = 8224
        InitValue_Config_4000(174) = 8224
        InitValue_Config_4000(175) = 8224
        InitValue_Config_4000(176) = 8224
        InitValue_Config_4000(177) = 8224
        InitValue_Config_4000(178) = 8224
        InitValue_Config_4000(179) = 8224
        InitValue_Config_4000(180) = 9
        InitValue_Config_4000(181) = 1
        InitValue_Config_4000(182) = 9
        InitValue_Config_4000(183) = 1
        InitValue_Config_4000(184) = 9
        InitValue_Config_4000(185) = 65535
        InitValue_Config_4000(186) = 65535
        InitValue_Config_4000(187) = 65535
        InitValue_Config_4000(188) = 65535
        InitValue_Config_4000(189) = 65535
        InitValue_Config_4000(190) = 8224
        InitValue_Config_4000(191) = 8224
        InitValue_Config_4000(192) = 8224
        InitValue_Config_4000(193) = 8224
        InitValue_Config_4000(194) = 8224
        InitValue_Config_4000(195) = 8224
        InitValue_Config_4000(196) = 8224
        InitValue_Config_4000(197) = 8224
        InitValue_Config_4000(198) = 8224
        InitValue_Config_4000(199) = 8224
        ' Group 10 starts at index 200. For index 213, 213 \ 20 = 10 and 213 Mod 20 = 13, and
        ' offset 13 lies in the 8224 range, as the assignment to index 213 below shows.
        InitValue_Config_4000(200) = 10
        InitValue_Config_4000(201) = 1
        InitValue_Config_4000(202) = 10
        InitValue_Config_4000(203) = 1
        InitValue_Config_4000(204) = 10
        InitValue_Config_4000(205) = 65535
        InitValue_Config_4000(206) = 65535
        InitValue_Config_4000(207) = 65535
        InitValue_Config_4000(208) = 65535
        InitValue_Config_4000(209) = 65535
        InitValue_Config_4000(210) = 8224
        InitValue_Config_4000(211) = 8224
        InitValue_Config_4000(212) = 8224
        InitValue_Config_4000(213) = 8224
        InitValue_Config_4000(214) = 8224
        InitValue_Config_4000(215) = 8224
        InitValue_Config_4000(216) = 8224
        InitValue_Config_4000(217) = 8224
        InitValue_Config_4000(218) = 8224
        InitValue_Config_4000(219) = 8224
        InitValue_Config_4000(220) = 11
        InitValue_Config_4000(221) = 1
        InitValue_Config_4000(222) = 11
        InitValue_Config_4000(223) = 1
        InitValue_Config_4000(224) = 11
        InitValue_Config_4000(225) = 65535
        InitValue_Config_4000(226) = 65535
        InitValue_Config_4000(227) = 65535
        InitValue_Config_4000(228) = 65535
        InitValue_Config_4000(229) = 65535
        InitValue_Config_4000(230) = 8224
        InitValue_Config_4000(231) = 8224
        InitValue_Config_4000(232) = 8224
        InitValue_Config_4000(233) = 8224
        InitValue_Config_4000(234) = 8224
        InitValue_Config_4000(235) = 8224
        InitValue_Config_4000(236) = 8224
        InitValue_Config_4000(237) = 8224
        InitValue_Config_4000(238) = 8224
        InitValue_Config_4000(239) = 8224
        InitValue_Config_4000(240) = 12
        InitValue_Config_4000(241) = 1
        InitValue_Config_4000(242) = 12
        InitValue_Config_4000(243) = 1
        InitValue_Config_4000(244) = 12
        InitValue_Config_4000(245) = 65535
        InitValue_Config_4000(246) = 65535
        InitValue_Config_4000(247) = 65535
        InitValue_Config_4000(248) = 65535
        InitValue_Config_4000(249) = 65535
        InitValue_Config_4000(250) = 8224
        InitValue_Config_4000(251) = 8224
        InitValue_Config_4000(252) = 8224
        InitValue_Config_4000(253) = 8224
        InitValue_Config_4000(254) = 8224
        InitValue_Config_4000(255) = 8224
        InitValue_Config_4000(256) = 8224
        InitValue_Config_4000(257) = 8224
        InitValue_Config_4000(258) = 8224
        InitValue_Config_4000(259) = 8224
        ' Group 13 starts at 20 × 13 = 260. Each group is 20 separate literals, so changing the
        ' group layout means editing the same offset in all 24 groups.
        InitValue_Config_4000(260) = 13
        InitValue_Config_4000(261) = 1
        InitValue_Config_4000(262) = 13
        InitValue_Config_4000(263) = 1
        InitValue_Config_4000(264) = 13
        InitValue_Config_4000(265) = 65535
        InitValue_Config_4000(266) = 65535
        InitValue_Config_4000(267) = 65535
        InitValue_Config_4000(268) = 65535
        InitValue_Config_4000(269) = 65535
        InitValue_Config_4000(270) = 8224
        InitValue_Config_4000(271) = 8224
        InitValue_Config_4000(272) = 8224
        InitValue_Config_4000(273) = 8224
        InitValue_Config_4000(274) = 8224
        InitValue_Config_4000(275) = 8224
        InitValue_Config_4000(276) = 8224
        InitValue_Config_4000(277) = 8224
        InitValue_Config_4000(278) = 8224
        InitValue_Config_4000(279) = 8224
        InitValue_Config_4000(280) = 14
        InitValue_Config_4000(281) = 1
        InitValue_Config_4000(282) = 14
        InitValue_Config_4000(283) = 1
        InitValue_Config_4000(284) = 14
        InitValue_Config_4000(285) = 65535
        InitValue_Config_4000(286) = 65535
        InitValue_Config_4000(287) = 65535
        InitValue_Config_4000(288) = 65535
        InitValue_Config_4000(289) = 65535
        InitValue_Config_4000(290) = 8224
        InitValue_Config_4000(291) = 8224
        InitValue_Config_4000(292) = 8224
        InitValue_Config_4000(293) = 8224
        InitValue_Config_4000(294) = 8224
        InitValue_Config_4000(295) = 8224
        InitValue_Config_4000(296) = 8224
        InitValue_Config_4000(297) = 8224
        InitValue_Config_4000(298) = 8224
        InitValue_Config_4000(299) = 8224
        InitValue_Config_4000(300) = 15
        InitValue_Config_4000(301) = 1
        InitValue_Config_4000(302) = 15
        InitValue_Config_4000(303) = 1
        InitValue_Config_4000(304) = 15
        InitValue_Config_4000(305) = 65535
        InitValue_Config_4000(306) = 65535
        InitValue_Config_4000(307) = 65535
        InitValue_Config_4000(308) = 65535
        InitValue_Config_4000(309) = 65535
        InitValue_Config_4000(310) = 8224
        InitValue_Config_4000(311) = 8224
        InitValue_Config_4000(312) = 8224
        InitValue_Config_4000(313) = 8224
        InitValue_Config_4000(314) = 8224
        InitValue_Config_4000(315) = 8224
        InitValue_Config_4000(316) = 8224
        InitValue_Config_4000(317) = 8224
        InitValue_Config_4000(318) = 8224
        InitValue_Config_4000(319) = 8224
        ' Group 16 starts at index 320. Its number appears at 320, 322 and 324, and its 65535
        ' entries fill 325 to 329.
        InitValue_Config_4000(320) = 16
        InitValue_Config_4000(321) = 1
        InitValue_Config_4000(322) = 16
        InitValue_Config_4000(323) = 1
        InitValue_Config_4000(324) = 16
        InitValue_Config_4000(325) = 65535
        InitValue_Config_4000(326) = 65535
        InitValue_Config_4000(327) = 65535
        InitValue_Config_4000(328) = 65535
        InitValue_Config_4000(329) = 65535
        InitValue_Config_4000(330) = 8224
        InitValue_Config_4000(331) = 8224
        InitValue_Config_4000(332) = 8224
        InitValue_Config_4000(333) = 8224
        InitValue_Config_4000(334) = 8224
        InitValue_Config_4000(335) = 8224
        InitValue_Config_4000(336) = 8224
        InitValue_Config_4000(337) = 8224
        InitValue_Config_4000(338) = 8224
        InitValue_Config_4000(339) = 8224
        InitValue_Config_4000(340) = 17
        InitValue_Config_4000(341) = 1
        InitValue_Config_4000(342) = 17
        InitValue_Config_4000(343) = 1
        InitValue_Config_4000(344) = 17
        InitValue_Config_4000(345) = 65535
        InitValue_Config_4000(346) = 65535
        InitValue_Config_4000(347) = 65535
        InitValue_Config_4000(348) = 65535
        InitValue_Config_4000(349) = 65535
        InitValue_Config_4000(350) = 8224
        InitValue_Config_4000(351) = 8224
        InitValue_Config_4000(352) = 8224
        InitValue_Config_4000(353) = 8224
        InitValue_Config_4000(354) = 8224
        InitValue_Config_4000(355) = 8224
        InitValue_Config_4000(356) = 8224
        InitValue_Config_4000(357) = 8224
        InitValue_Config_4000(358) = 8224
        InitValue_Config_4000(359) = 8224
        InitValue_Config_4000(360) = 18
        InitValue_Config_4000(361) = 1
        InitValue_Config_4000(362) = 18
        InitValue_Config_4000(363) = 1
        InitValue_Config_4000(364) = 18
        InitValue_Config_4000(365) = 65535
        InitValue_Config_4000(366) = 65535
        InitValue_Config_4000(367) = 65535
        InitValue_Config_4000(368) = 65535
        InitValue_Config_4000(369) = 65535
        InitValue_Config_4000(370) = 8224
        InitValue_Config_4000(371) = 8224
        InitValue_Config_4000(372) = 8224
        InitValue_Config_4000(373) = 8224
        InitValue_Config_4000(374) = 8224
        InitValue_Config_4000(375) = 8224
        InitValue_Config_4000(376) = 8224
        InitValue_Config_4000(377) = 8224
        InitValue_Config_4000(378) = 8224
        InitValue_Config_4000(379) = 8224
        ' Group 19 starts at index 380. Offset 5 is 380 + 5 = 385, where its five 65535 entries
        ' begin.
        InitValue_Config_4000(380) = 19
        InitValue_Config_4000(381) = 1
        InitValue_Config_4000(382) = 19
        InitValue_Config_4000(383) = 1
        InitValue_Config_4000(384) = 19
        InitValue_Config_4000(385) = 65535
        InitValue_Config_4000(386) = 65535
        InitValue_Config_4000(387) = 65535
        InitValue_Config_4000(388) = 65535
        InitValue_Config_4000(389) = 65535
        InitValue_Config_4000(390) = 8224
        InitValue_Config_4000(391) = 8224
        InitValue_Config_4000(392) = 8224
        InitValue_Config_4000(393) = 8224
        InitValue_Config_4000(394) = 8224
        InitValue_Config_4000(395) = 8224
        InitValue_Config_4000(396) = 8224
        InitValue_Config_4000(397) = 8224
        InitValue_Config_4000(398) = 8224
        InitValue_Config_4000(399) = 8224
        InitValue_Config_4000(400) = 20
        InitValue_Config_4000(401) = 1
        InitValue_Config_4000(402) = 20
        InitValue_Config_4000(403) = 1
        InitValue_Config_4000(404) = 20
        InitValue_Config_4000(405) = 65535
        InitValue_Config_4000(406) = 65535
        InitValue_Config_4000(407) = 65535
        InitValue_Config_4000(408) = 65535
        InitValue_Config_4000(409) = 65535
        InitValue_Config_4000(410) = 8224
        InitValue_Config_4000(411) = 8224
        InitValue_Config_4000(412) = 8224
        InitValue_Config_4000(413) = 8224
        InitValue_Config_4000(414) = 8224
        InitValue_Config_4000(415) = 8224
        InitValue_Config_4000(416) = 8224
        InitValue_Config_4000(417) = 8224
        InitValue_Config_4000(418) = 8224
        InitValue_Config_4000(419) = 8224
        InitValue_Config_4000(420) = 21
        InitValue_Config_4000(421) = 1
        InitValue_Config_4000(422) = 21
        InitValue_Config_4000(423) = 1
        InitValue_Config_4000(424) = 21
        InitValue_Config_4000(425) = 65535
        InitValue_Config_4000(426) = 65535
        InitValue_Config_4000(427) = 65535
        InitValue_Config_4000(428) = 65535
        InitValue_Config_4000(429) = 65535
        InitValue_Config_4000(430) = 8224
        InitValue_Config_4000(431) = 8224
        InitValue_Config_4000(432) = 8224
        InitValue_Config_4000(433) = 8224
        InitValue_Config_4000(434) = 8224
        InitValue_Config_4000(435) = 8224
        InitValue_Config_4000(436) = 8224
        InitValue_Config_4000(437) = 8224
        InitValue_Config_4000(438) = 8224
        InitValue_Config_4000(439) = 8224
        ' Group 22 starts at index 440, and 440 + 10 = 450 is where its ten 8224 entries begin.
        InitValue_Config_4000(440) = 22
        InitValue_Config_4000(441) = 1
        InitValue_Config_4000(442) = 22
        InitValue_Config_4000(443) = 1
        InitValue_Config_4000(444) = 22
        InitValue_Config_4000(445) = 65535
        InitValue_Config_4000(446) = 65535
        InitValue_Config_4000(447) = 65535
        InitValue_Config_4000(448) = 65535
        InitValue_Config_4000(449) = 65535
        InitValue_Config_4000(450) = 8224
        InitValue_Config_4000(451) = 8224
        InitValue_Config_4000(452) = 8224
        InitValue_Config_4000(453) = 8224
        InitValue_Config_4000(454) = 8224
        InitValue_Config_4000(455) = 8224
        InitValue_Config_4000(456) = 8224
        InitValue_Config_4000(457) = 8224
        InitValue_Config_4000(458) = 8224
        InitValue_Config_4000(459) = 8224
        InitValue_Config_4000(460) = 23
        InitValue_Config_4000(461) = 1
        InitValue_Config_4000(462) = 23
        InitValue_Config_4000(463) = 1
        InitValue_Config_4000(464) = 23
        InitValue_Config_4000(465) = 65535
        InitValue_Config_4000(466) = 65535
        InitValue_Config_4000(467) = 65535
        InitValue_Config_4000(468) = 65535
        InitValue_Config_4000(469) = 65535
        InitValue_Config_4000(470) = 8224
        InitValue_Config_4000(471) = 8224
        InitValue_Config_4000(472) = 8224
        InitValue_Config_4000(473) = 8224
        InitValue_Config_4000(474) = 8224
        InitValue_Config_4000(475) = 8224
        InitValue_Config_4000(476) = 8224
        InitValue_Config_4000(477) = 8224
        InitValue_Config_4000(478) = 8224
        InitValue_Config_4000(479) = 8224
        ' This is the last group, number 24, at indices 480 to 499. Index 499 is the upper bound
        ' declared for this array.
        InitValue_Config_4000(480) = 24
        InitValue_Config_4000(481) = 1
        InitValue_Config_4000(482) = 24
        InitValue_Config_4000(483) = 1
        InitValue_Config_4000(484) = 24
        InitValue_Config_4000(485) = 65535
        InitValue_Config_4000(486) = 65535
        InitValue_Config_4000(487) = 65535
        InitValue_Config_4000(488) = 65535
        InitValue_Config_4000(489) = 65535
        InitValue_Config_4000(490) = 8224
        InitValue_Config_4000(491) = 8224
        InitValue_Config_4000(492) = 8224
        InitValue_Config_4000(493) = 8224
        InitValue_Config_4000(494) = 8224
        InitValue_Config_4000(495) = 8224
        InitValue_Config_4000(496) = 8224
        InitValue_Config_4000(497) = 8224
        InitValue_Config_4000(498) = 8224
        ' Index 499 = 20 × 24 + 19, the last offset of the last group. The 20 header registers
        ' plus 24 groups of 20 give 20 + 480 = 500, the count passed to BigConfig_4000.
        InitValue_Config_4000(499) = 8224

        '4500-4738
        InitValue_Config_4500(0) = 0
        ' Group n of this block starts at 40 × n. In each group, offset 2 holds 100 + n, offsets
        ' 35 to 39 hold 65535, and every other offset is 0. For group 0, that puts 100 at index 2.
        InitValue_Config_4500(1) = 0
        InitValue_Config_4500(2) = 100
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
        InitValue_Config_4500(34) = 0
        ' Offsets 35 to 39 of group 0 are indices 35 to 39 themselves, since 40 × 0 = 0.
        InitValue_Config_4500(35) = 65535
        InitValue_Config_4500(36) = 65535
        InitValue_Config_4500(37) = 65535
        InitValue_Config_4500(38) = 65535
        InitValue_Config_4500(39) = 65535

        ' Group 1 starts here, with 101 at offset 2.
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
        ' Offsets 3 to 34 of each group are 34 − 3 + 1 = 32 zeros, each written on its own line. A
        ' new layout for a group means editing each of them by hand.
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
        ' Group 1 ends with 65535 at indices 40 + 35 = 75 through 79.
        InitValue_Config_4500(75) = 65535
        InitValue_Config_4500(76) = 65535
        InitValue_Config_4500(77) = 65535
        InitValue_Config_4500(78) = 65535
        InitValue_Config_4500(79) = 65535

        ' Group 2, with 102 at offset 2.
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
        ' Group 2 ends with 65535 at indices 80 + 35 = 115 through 119.
        InitValue_Config_4500(115) = 65535
        InitValue_Config_4500(116) = 65535
        InitValue_Config_4500(117) = 65535
        InitValue_Config_4500(118) = 65535
        InitValue_Config_4500(119) = 65535

        ' Group 3, with 103 at offset 2.
        InitValue_Config_4500(120) = 0
        InitValue_Config_4500(121) = 0
        InitValue_Config_4500(122) = 103
        InitValue_Config_4500(123) = 0
        InitValue_Config_4500(124) = 0
        InitValue_Config_4500(125) = 0
        InitValue_Config_4500(126) = 0
        InitValue_Config_4500(127) = 0
        InitValue_Config_4500(128) = 0
        InitValue_Config_4500(129) = 0
        InitValue_Config_4500(130) = 0
        InitValue_Config_4500(131) = 0
        InitValue_Config_4500(132) = 0
        InitValue_Config_4500(133) = 0
        InitValue_Config_4500(134) = 0
        InitValue_Config_4500(135) = 0
        InitValue_Config_4500(136) = 0
        InitValue_Config_4500(137) = 0
        InitValue_Config_4500(138) = 0
        InitValue_Config_4500(139) = 0
        InitValue_Config_4500(140) = 0
        InitValue_Config_4500(141) = 0
        InitValue_Config_4500(142) = 0
        InitValue_Config_4500(143) = 0
        InitValue_Config_4500(144) = 0
        InitValue_Config_4500(145) = 0
        InitValue_Config_4500(146) = 0
        InitValue_Config_4500(147) = 0
        InitValue_Config_4500(148) = 0
        InitValue_Config_4500(149) = 0
        InitValue_Config_4500(150) = 0
        InitValue_Config_4500(151) = 0
        InitValue_Config_4500(152) = 0
        InitValue_Config_4500(153) = 0
        InitValue_Config_4500(154) = 0
        ' Group 3 ends with 65535 at indices 120 + 35 = 155 through 159.
        InitValue_Config_4500(155) = 65535
        InitValue_Config_4500(156) = 65535
        InitValue_Config_4500(157) = 65535
        InitValue_Config_4500(158) = 65535
        InitValue_Config_4500(159) = 65535

        ' Group 4, with 104 at offset 2.
        InitValue_Config_4500(160) = 0
        InitValue_Config_4500(161) = 0
        InitValue_Config_4500(162) = 104
        InitValue_Config_4500(163) = 0
        InitValue_Config_4500(164) = 0
        InitValue_Config_4500(165) = 0
        InitValue_Config_4500(166) = 0
        InitValue_Config_4500(167) = 0
        InitValue_Config_4500(168) = 0
        InitValue_Config_4500(169) = 0
        InitValue_Config_4500(170) = 0
        InitValue_Config_4500(171) = 0
        InitValue_Config_4500(172) = 0
        InitValue_Config_4500(173) = 0
        InitValue_Config_4500(174) = 0
        InitValue_Config_4500(175) = 0
        InitValue_Config_4500(176) = 0
        InitValue_Config_4500(177) = 0
        InitValue_Config_4500(178) = 0
        InitValue_Config_4500(179) = 0
        InitValue_Config_4500(180) = 0
        InitValue_Config_4500(181) = 0
        InitValue_Config_4500(182) = 0
        InitValue_Config_4500(183) = 0
        InitValue_Config_4500(184) = 0
        InitValue_Config_4500(185) = 0
        InitValue_Config_4500(186) = 0
        InitValue_Config_4500(187) = 0
        InitValue_Config_4500(188) = 0
        InitValue_Config_4500(189) = 0
        InitValue_Config_4500(190) = 0
        InitValue_Config_4500(191) = 0
        InitValue_Config_4500(192) = 0
        InitValue_Config_4500(193) = 0
        InitValue_Config_4500(194) = 0
        ' Group 4 ends with 65535 at indices 160 + 35 = 195 through 199.
        InitValue_Config_4500(195) = 65535
        InitValue_Config_4500(196) = 65535
        InitValue_Config_4500(197) = 65535
        InitValue_Config_4500(198) = 65535
        InitValue_Config_4500(199) = 65535

        ' Group 5, the last, with 105 at offset 2. It ends at index 239, the declared upper bound.
        InitValue_Config_4500(200) = 0
        InitValue_Config_4500(201) = 0
        InitValue_Config_4500(202) = 105
        InitValue_Config_4500(203) = 0
        InitValue_Config_4500(204) = 0
        InitValue_Config_4500(205) = 0
        InitValue_Config_4500(206) = 0
        InitValue_Config_4500(207) = 0
        InitValue_Config_4500(208) = 0
        InitValue_Config_4500(209) = 0
        InitValue_Config_4500(210) = 0
        InitValue_Config_4500(211) = 0
        InitValue_Config_4500(212) = 0
        InitValue_Config_4500(213) = 0
        InitValue_Config_4500(214) = 0
        InitValue_Config_4500(215) = 0
        InitValue_Config_4500(216) = 0
        InitValue_Config_4500(217) = 0
        InitValue_Config_4500(218) = 0
        InitValue_Config_4500(219) = 0
        InitValue_Config_4500(220) = 0
        InitValue_Config_4500(221) = 0
        InitValue_Config_4500(222) = 0
        InitValue_Config_4500(223) = 0
        InitValue_Config_4500(224) = 0
        InitValue_Config_4500(225) = 0
        InitValue_Config_4500(226) = 0
        InitValue_Config_4500(227) = 0
        InitValue_Config_4500(228) = 0
        InitValue_Config_4500(229) = 0
        InitValue_Config_4500(230) = 0
        InitValue_Config_4500(231) = 0
        InitValue_Config_4500(232) = 0
        InitValue_Config_4500(233) = 0
        InitValue_Config_4500(234) = 0
        ' Group 5 ends with 65535 at indices 200 + 35 = 235 through 239. In total, 6 × 40 = 240
        ' registers are filled, the count passed to BigConfig_4500.
        InitValue_Config_4500(235) = 65535
        InitValue_Config_4500(236) = 65535
        InitValue_Config_4500(237) = 65535
        InitValue_Config_4500(238) = 65535
        InitValue_Config_4500(239) = 65535

        '4800-4918
        InitValue_Config_4800(0) = 0
        ' This block has three groups of 40, and group n starts at 40 × n. Offset 2 holds 106 + n.
        ' Even offsets 4 to 34 hold a count that rises by 1 at each step and carries on from one
        ' group to the next. Odd offsets are 0, and offsets 35 to 39 are 65535.
        InitValue_Config_4800(1) = 0
        InitValue_Config_4800(2) = 106
        InitValue_Config_4800(3) = 0
        ' The count in group 0 starts at 104, two below the 106 at offset 2, so 104 and 105 appear
        ' only here.
        InitValue_Config_4800(4) = 104
        InitValue_Config_4800(5) = 0
        InitValue_Config_4800(6) = 105
        InitValue_Config_4800(7) = 0
        ' In group 0, offset 8 holds 106 from the running count, the same value as offset 2.
        InitValue_Config_4800(8) = 106
        InitValue_Config_4800(9) = 0
        InitValue_Config_4800(10) = 107
        InitValue_Config_4800(11) = 0
        InitValue_Config_4800(12) = 108
        InitValue_Config_4800(13) = 0
        ' Each group holds (34 − 4) / 2 + 1 = 16 counted values. Group 0 therefore runs from 104
        ' to 104 + 15 = 119, reached at index 34.
        InitValue_Config_4800(14) = 109
        InitValue_Config_4800(15) = 0
        InitValue_Config_4800(16) = 110
        InitValue_Config_4800(17) = 0
        InitValue_Config_4800(18) = 111
        InitValue_Config_4800(19) = 0
        InitValue_Config_4800(20) = 112
        InitValue_Config_4800(21) = 0
        InitValue_Config_4800(22) = 113
        InitValue_Config_4800(23) = 0
        InitValue_Config_4800(24) = 114
        InitValue_Config_4800(25) = 0
        InitValue_Config_4800(26) = 115
        InitValue_Config_4800(27) = 0
        InitValue_Config_4800(28) = 116
        InitValue_Config_4800(29) = 0
        InitValue_Config_4800(30) = 117
        InitValue_Config_4800(31) = 0
        InitValue_Config_4800(32) = 118
        InitValue_Config_4800(33) = 0
        InitValue_Config_4800(34) = 119
        ' Offsets 35 to 39 end this group with the same five 65535 entries that end each 4500
        ' group.
        InitValue_Config_4800(35) = 65535
        InitValue_Config_4800(36) = 65535
        InitValue_Config_4800(37) = 65535
        InitValue_Config_4800(38) = 65535
        InitValue_Config_4800(39) = 65535

        ' Group 1 starts here. Offset 2 holds 107, and the running count resumes at 120, one past
        ' the 119 at index 34.
        InitValue_Config_4800(40) = 0
        InitValue_Config_4800(41) = 0
        InitValue_Config_4800(42) = 107
        InitValue_Config_4800(43) = 0
        InitValue_Config_4800(44) = 120
        InitValue_Config_4800(45) = 0
        ' Group 1 counts from 120 to 120 + 15 = 135, reached at index 40 + 34 = 74.
        InitValue_Config_4800(46) = 121
        InitValue_Config_4800(47) = 0
        InitValue_Config_4800(48) = 122
        InitValue_Config_4800(49) = 0
        InitValue_Config_4800(50) = 123
        InitValue_Config_4800(51) = 0
        InitValue_Config_4800(52) = 124
        InitValue_Config_4800(53) = 0
        InitValue_Config_4800(54) = 125
        InitValue_Config_4800(55) = 0
        InitValue_Config_4800(56) = 126
        InitValue_Config_4800(57) = 0
        InitValue_Config_4800(58) = 127
        InitValue_Config_4800(59) = 0
        InitValue_Config_4800(60) = 128
        InitValue_Config_4800(61) = 0
        InitValue_Config_4800(62) = 129
        InitValue_Config_4800(63) = 0
        InitValue_Config_4800(64) = 130
        InitValue_Config_4800(65) = 0
        InitValue_Config_4800(66) = 131
        InitValue_Config_4800(67) = 0
        InitValue_Config_4800(68) = 132
        InitValue_Config_4800(69) = 0
        InitValue_Config_4800(70) = 133
        InitValue_Config_4800(71) = 0
        InitValue_Config_4800(72) = 134
        InitValue_Config_4800(73) = 0
        InitValue_Config_4800(74) = 135
        InitValue_Config_4800(75) = 65535
        InitValue_Config_4800(76) = 65535
        InitValue_Config_4800(77) = 65535
        InitValue_Config_4800(78) = 65535
        InitValue_Config_4800(79) = 65535

        ' Group 2 starts here. Offset 2 holds 108, and the running count resumes at 136, one past
        ' the 135 at index 74.
        InitValue_Config_4800(80) = 0
        InitValue_Config_4800(81) = 0
        InitValue_Config_4800(82) = 108
        InitValue_Config_4800(83) = 0
        ' Offset 4 of group 2 is index 80 + 4 = 84. Its 136 follows on from group 1, so inserting
        ' or removing one counted entry in an earlier group would leave every later count to be
        ' shifted by hand.
        InitValue_Config_4800(84) = 136
        InitValue_Config_4800(85) = 0
        InitValue_Config_4800(86) = 137
        InitValue_Config_4800(87) = 0
        InitValue_Config_4800(88) = 138
        InitValue_Config_4800(89) = 0
        InitValue_Config_4800(90) = 139
        InitValue_Config_4800(91) = 0
        InitValue_Config_4800(92) = 140
        InitValue_Config_4800(93) = 0
        InitValue_Config_4800(94) = 141
        InitValue_Config_4800(95) = 0
        InitValue_Config_4800(96) = 142
        InitValue_Config_4800(97) = 0
        InitValue_Config_4800(98) = 143
        InitValue_Config_4800(99) = 0
        InitValue_Config_4800(100) = 144
        InitValue_Config_4800(101) = 0
        InitValue_Config_4800(102) = 145
        InitValue_Config_4800(103) = 0
        InitValue_Config_4800(104) = 146
        InitValue_Config_4800(105) = 0
        InitValue_Config_4800(106) = 147
        InitValue_Config_4800(107) = 0
        InitValue_Config_4800(108) = 148
        InitValue_Config_4800(109) = 0
        InitValue_Config_4800(110) = 149
        InitValue_Config_4800(111) = 0
        InitValue_Config_4800(112) = 150
        InitValue_Config_4800(113) = 0
        ' Index 114 = 80 + 34 holds 136 + 15 = 151, the last counted value.
        InitValue_Config_4800(114) = 151
        InitValue_Config_4800(115) = 65535
        InitValue_Config_4800(116) = 65535
        InitValue_Config_4800(117) = 65535
        InitValue_Config_4800(118) = 65535
        ' Index 119 is the last register, since 3 × 40 = 120, the count passed to BigConfig_4800.
        InitValue_Config_4800(119) = 65535

        '5000-5029
        InitValue_Config_5000(0) = 1
        ' Indices 0 to 7 read 1, 1, 2, 3, 20, 2, 20, 90. The other 29 − 8 + 1 = 22 registers,
        ' indices 8 to 29, are all 65535.
        InitValue_Config_5000(1) = 1
        InitValue_Config_5000(2) = 2
        InitValue_Config_5000(3) = 3
        InitValue_Config_5000(4) = 20
        InitValue_Config_5000(5) = 2
        InitValue_Config_5000(6) = 20
        InitValue_Config_5000(7) = 90
        InitValue_Config_5000(8) = 65535
        InitValue_Config_5000(9) = 65535
        InitValue_Config_5000(10) = 65535
        InitValue_Config_5000(11) = 65535
        InitValue_Config_5000(12) = 65535
        InitValue_Config_5000(13) = 65535
        InitValue_Config_5000(14) = 65535
        InitValue_Config_5000(15) = 65535
        InitValue_Config_5000(16) = 65535
        InitValue_Config_5000(17) = 65535
        InitValue_Config_5000(18) = 65535
        InitValue_Config_5000(19) = 65535
        InitValue_Config_5000(20) = 65535
        InitValue_Config_5000(21) = 65535
        InitValue_Config_5000(22) = 65535
        InitValue_Config_5000(23) = 65535
        InitValue_Config_5000(24) = 65535
        InitValue_Config_5000(25) = 65535
        InitValue_Config_5000(26) = 65535
        InitValue_Config_5000(27) = 65535
        InitValue_Config_5000(28) = 65535
        ' Index 29 is the declared upper bound, so 30 registers are filled, matching the count
        ' passed to BigConfig_5000.
        InitValue_Config_5000(29) = 65535
        '6000-6002

        InitValue_Config_6000(0) = 0
        ' Together with index 0 above, this array holds 0, 0, 1. It is passed to BigConfig_6000,
        ' the last object created in this method, after the communication object.
        InitValue_Config_6000(1) = 0
        InitValue_Config_6000(2) = 1

        ' Each size argument must equal the element count of its array, which is one more than the
        ' upper bound in the declaration. InitValue_Config_2000(39) holds 40 values, so 40 is
        ' passed here; 4000 is declared (499) and passed 500. If a block grows or shrinks, its
        ' declaration, its assignments above and this count have to change together.
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 40, "Config_2000")
        ' Every constructor call follows the same pattern: the filled array, the matching
        ' Addr_Config_ value, the element count and a name string. All fills finish before the
        ' first New, so reordering these calls among themselves does not change the array contents
        ' that any of them receives.
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 29, "Config_2200")
        ' The counts 17, 23 and 50 are each one more than the upper bounds 16, 22 and 49.
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 17, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 23, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 50, "Config_2800")
        ' The counts 24, 62 and 55 are the element counts of the 3000, 3200 and 3400 arrays, one
        ' more than their upper bounds 23, 61 and 54.
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 62, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 55, "Config_3400")
        ' The size 500 matches the (499) declaration. The name string repeats the field suffix, as
        ' it does for every block.
        BigConfig_4000 = New BigConfig(InitValue_Config_4000, Addr_Config_4000, 500, "Config_4000")
        ' The counts follow the group arithmetic used in the fills: 240 = 6 × 40 for 4500, and 120
        ' = 3 × 40 for 4800.
        BigConfig_4500 = New BigConfig(InitValue_Config_4500, Addr_Config_4500, 240, "Config_4500")
        BigConfig_4800 = New BigConfig(InitValue_Config_4800, Addr_Config_4800, 120, "Config_4800")
        ' The count 30 is one more than the (29) bound. The communication object created next
        ' receives Nothing instead of an InitValue array, together with a count of 9, so no array
        ' from this module feeds it.
        BigConfig_5000 = New BigConfig(InitValue_Config_5000, Addr_Config_5000, 30, "Config_5000")

        ' Hang so dung cho truyen thong default
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")

        ' This object is built from a three-element array, matching the upper bound of 2 declared
        ' for InitValue_Config_6000.
        BigConfig_6000 = New BigConfig(InitValue_Config_6000, Addr_Config_6000, 3, "Config_6000")


    End Sub

#End Region

End Module
