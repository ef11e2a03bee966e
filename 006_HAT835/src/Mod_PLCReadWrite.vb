' Keeps the controller's logic program in fixed-size byte buffers, writes them to the controller,
' reads them back, and turns one stored condition row into label text on a condition node.
' WritePLCData sends the row count, the timer, counter, function and cycle-timer tables, and then
' the first PLC_Count logic rows, with function-9 commands before and after. ReadPLCData fills the
' same buffers from word registers starting at 43000. Both directions share PLC_Count and the
' module arrays, and rows at or above PLC_Count are neither written nor refreshed by a read.
' Multi-byte fields are stored low byte first throughout.
Imports NorleNix
Imports NorleNix.Common

Public Module Mod_PLCReadWrite
    ''' <summary>
    ''' Each address sits past the previous one by that buffer's size. Timer starts 2 bytes after
    ''' the count word, Counter 0x28 (40) bytes after Timer, Function 40 after Counter, CycleTimer
    ''' 0x50 (80) after Function, CommRT 80 after CycleTimer, and CustomDis 0x1B8 (440) after
    ''' CommRT. Resizing one buffer therefore shifts every later address.
    ''' </summary>
    Public Const PLC_Addr_PLCCount As UInt32 = &H8042000&
    Public Const PLC_Addr_Timer As UInt32 = &H8042002&
    Public Const PLC_Addr_Counter As UInt32 = &H804202A&
    Public Const PLC_Addr_Function As UInt32 = &H8042052&
    Public Const PLC_Addr_CycleTimer As UInt32 = &H80420A2&
    Public Const PLC_Addr_CommRT As UInt32 = &H80420F2&
    Public Const PLC_Addr_CustomDis As UInt32 = &H80422AA&
    Public Const PLC_Addr_LogicV12 As UInt32 = 134488306
    ''' <summary>
    ''' Word address of the count register on the read side. ReadPLCData uses the same value as a
    ''' literal, reading the 120 table words at +1 and the logic rows at +121.
    ''' </summary>
    Public Const PLC_Addr_ReadDataV12 As UShort = 43000

    ''' <summary>
    ''' One row per logic condition, 800 rows of 16 bytes. Byte 4 is the condition type and bytes 5
    ''' to 15 hold its operands, as RestoreNode decodes them.
    ''' </summary>
    Public PLC_Logic_Data(799, 15) As Byte
    Public PLC_Timer_Data(39) As Byte
    Public PLC_Counter_Data(39) As Byte
    Public PLC_Function_Data(79) As Byte
    Public PLC_CycleTimer_Data(79) As Byte
    Public PLC_CommRT_Data(439) As Byte
    Public PLC_CustomDis_Data(1679) As Byte

    Public PLC_Count As Integer
    Public Const PLC_Addr_DebugData As UShort = 50000
    ''' <summary>
    ''' Scratch buffer for ReadPLCData. Each read unpacks its words here, and the logic read
    ''' replaces what the table read left.
    ''' </summary>
    Private tempPLCData() As Byte
    Public PLC_Debug_Data(162) As UShort                                        'PLC变量数据值及使用到的标识 状态
    Public PLC_Debug_Use_Flag(39) As Boolean                                    '是否使用了该逻辑条件
    Public PLC_Debug_Use_Counter(19) As Boolean                                 '是否使用了该计数器
    Public PLC_Debug_Use_Timer(19) As Boolean                                   '是否使用了该定时器
    Public PLC_Debug_Use_Variable(39) As Boolean                                '是否使用了该变量
    Public PLC_Debug_Use_CycleTimer(19) As Boolean                              '是否使用了该周期定时器
    Public PLC_Debug_Use_CommRT(79) As Boolean                                  '是否使用了该通讯类指令

    ''' <summary>
    ''' Sets the count to zero and replaces the six table buffers with zero-filled arrays of the
    ''' same sizes. PLC_Logic_Data and the debug arrays keep their contents.
    ''' </summary>
    Public Sub InitPLC()
        PLC_Count = 0
        ReDim PLC_Timer_Data(39)
        ReDim PLC_Counter_Data(39)
        ReDim PLC_Function_Data(79)
        ReDim PLC_CycleTimer_Data(79)
        ReDim PLC_CommRT_Data(439)
        ReDim PLC_CustomDis_Data(1679)

    End Sub

    '通过发送一个命令，使控制器进入编程模式，再写入PLC参数，写完之后，再发送一个命令，让控制器退回正常模式
    Public Function WritePLCData() As Boolean
        ' A failing step sets WorkNum to 0 and leaves with False, and so does any exception caught
        ' below. In both cases this method never sets ProgressBar to 100.
        WritePLCData = False
        Try
            ProgressBar.Value = 10
            ' Two function-9 calls on the count address, with lengths 0 and then 1, come before
            ' any write. The function-9 call with length 2 comes after the last write. The final
            ' two arguments rise from 10 to 95 across the calls, between the 10 and 100 this
            ' method puts on ProgressBar.
            If Not ReadWriteDataPLC(0, 9, PLC_Addr_PLCCount, 0, Nothing, 10, 15) Then
                WorkNum = 0
                Exit Function
            End If
            DelayTime(10)
            If Not ReadWriteDataPLC(0, 9, PLC_Addr_PLCCount, 1, Nothing, 15, 20) Then
                WorkNum = 0
                Exit Function
            End If
            DelayTime(250)
            Dim arrData(0 To 1) As Byte
            ' The count goes out low byte first, so 300 (0x012C) is sent as 0x2C, 0x01.
            arrData(0) = PLC_Count And &HFF
            arrData(1) = PLC_Count >> 8
            If Not ReadWriteDataPLC(0, 10, PLC_Addr_PLCCount, 2, arrData, 20, 25) Then          '写PLC个数
                WorkNum = 0
                Exit Function
            End If
            DelayTime(100)
            ' Each table is written at its full buffer length, so the byte counts 40, 40, 80 and
            ' 80 match the gaps between the address constants.
            If Not ReadWriteDataPLC(0, 10, PLC_Addr_Timer, PLC_Timer_Data.Length, PLC_Timer_Data, 25, 28) Then          '写计时器
                WorkNum = 0
                Exit Function
            End If
            DelayTime(100)
            If Not ReadWriteDataPLC(0, 10, PLC_Addr_Counter, PLC_Counter_Data.Length, PLC_Counter_Data, 28, 30) Then          '写计数器
                WorkNum = 0
                Exit Function
            End If
            DelayTime(100)
            If Not ReadWriteDataPLC(0, 10, PLC_Addr_Function, PLC_Function_Data.Length, PLC_Function_Data, 35, 40) Then          '写逻辑运算
                WorkNum = 0
                Exit Function
            End If
            DelayTime(100)
            If Not ReadWriteDataPLC(0, 10, PLC_Addr_CycleTimer, PLC_CycleTimer_Data.Length, PLC_CycleTimer_Data, 45, 50) Then          '写周期定时器
                WorkNum = 0
                Exit Function
            End If
            DelayTime(100)
            ' With no rows the logic write is skipped. Otherwise only the first PLC_Count rows are
            ' flattened at 16 bytes each, so 3 rows send 48 bytes.
            If PLC_Count > 0 Then
                Dim tmp() As Byte = TwoToOneArray(PLC_Logic_Data, PLC_Count)
                If Not ReadWriteDataPLC(0, 10, PLC_Addr_LogicV12, tmp.Length, tmp, 70, 95) Then      '写逻辑
                    WorkNum = 0
                    Exit Function
                End If
                DelayTime(100)
            End If
            ' Reached only after every earlier write succeeded, so an early exit never sends this
            ' closing command.
            If Not ReadWriteDataPLC(0, 9, PLC_Addr_PLCCount, 2, Nothing, -1, -1) Then
                WorkNum = 0
                Exit Function
            End If

            WritePLCData = True
            ProgressBar.Value = 100
        Catch Ex As Exception
            ' The exception is only printed to the debug output, and the result stays False.
            Debug.Print(Ex.ToString)
        End Try
        Exit Function
    End Function

    Public Function ReadPLCData() As Boolean
        ' The list box is cleared before reading, even if the read then fails.
        Frm_PLC.ListBox2.Items.Clear()
        Dim addr As UInt16 = 43000
        ' Reads the single count word into InData(0). PLC_Count takes that value before the range
        ' check, so a rejected value stays in PLC_Count.
        If Not ReadWriteData(ModAddr, 3, addr, 1, 0, -1, 100) Then                                      '先读逻辑条数
            WorkNum = 0
            Exit Function
        End If
        PLC_Count = InData(0)
        ' 800 is the row capacity of PLC_Logic_Data. A larger count returns False without reading
        ' the tables.
        If PLC_Count > 800 Then                                                                         '如果最终读到的条数大于800，放弃读取
            Exit Function
        End If

        Dim num1, num2 As Short

        num1 = -1
        num2 = -1
        ' num1 and num2 stay at -1 unless there are more than ten rows, in which case they become
        ' 40 and 100. The table read and the logic read pass the same pair.
        If PLC_Count > 10 Then
            num1 = 40
            num2 = 100
        End If
        ' 120 words (240 bytes), starting one word after the count, hold all the tables back to
        ' back.
        If Not ReadWriteData(ModAddr, 3, addr + 1, 120, 0, num1, num2) Then
            WorkNum = 0
            Exit Function
        End If

        ' Each word splits low byte first, so 0x1234 becomes 0x34, 0x12, the same byte order used
        ' when writing.
        tempPLCData = New Byte(InData.Length * 2 - 1) {}
        For i As Integer = 0 To InData.Length - 1
            tempPLCData(i * 2) = InData(i) And &HFF
            tempPLCData(i * 2 + 1) = InData(i) >> 8
        Next
        ' Byte map of the 240 bytes: 0-39 timers, 40-79 counters, 80-159 functions, and 160-239
        ' cycle timers.
        For i As Integer = 0 To 39
            PLC_Timer_Data(i) = tempPLCData(i)
        Next
        For i As Integer = 40 To 79
            PLC_Counter_Data(i - 40) = tempPLCData(i)
        Next

        For i As Integer = 80 To 159
            PLC_Function_Data(i - 80) = tempPLCData(i)
        Next
        For i As Integer = 160 To 199
            PLC_CycleTimer_Data(i - 160) = tempPLCData(i)
        Next
        ' The second 40 bytes land at offsets 40-79 of PLC_CycleTimer_Data, so the two loops fill
        ' all 80 bytes in order.
        For i As Integer = 200 To 239
            PLC_CycleTimer_Data(i - 200 + 40) = tempPLCData(i)
        Next

        ' With no rows the table read is complete by itself, and PLC_Logic_Data is not touched.
        If PLC_Count = 0 Then
            Return True
        End If
        '读逻辑条件
        If Not ReadWriteData(ModAddr, 3, addr + 1 + 120, PLC_Count * 8, 0, num1, num2) Then
            WorkNum = 0
            Exit Function
        End If
        ' The logic read requested 8 words per row starting at 43121, just past the 120 table
        ' words. For 3 rows that is 24 words, unpacked here into 48 bytes.
        tempPLCData = New Byte(InData.Length * 2 - 1) {}
        For i As Integer = 0 To InData.Length - 1
            tempPLCData(i * 2) = InData(i) And &HFF
            tempPLCData(i * 2 + 1) = InData(i) >> 8
        Next

        ' Each row is 16 bytes (8 registers), taken from tempPLCData(i * 16) onward.
        For i As Integer = 0 To PLC_Count - 1
            For j As UShort = 0 To 15
                PLC_Logic_Data(i, j) = tempPLCData(i * 16 + j)
            Next
        Next

        Return True
    End Function

    ''' <summary>
    ''' Fills tempNode from row i, where byte 4 selects the condition type and each case decodes the
    ''' operands into node fields and label text. Types not listed leave only NodeType and
    ''' NodeConditionType set. Multi-byte fields are assembled low byte first, so bytes 8-11 of
    ''' 0x10, 0x27, 0, 0 give 10000.
    ''' </summary>
    Public Sub RestoreNode(ByRef tempNode As PLC_Condition_Node, ByVal i As Integer, ByVal tempPLCData(,) As Byte)
        tempNode.NodeType = Enum_NodeType.Leaf
        tempNode.NodeConditionType = tempPLCData(i, 4)
        Dim tempUnit As String
        Select Case tempPLCData(i, 4)
            Case &H0
                ' The output index comes from bytes 5-6, and the label is taken from the output
                ' name table for the current language.
                tempNode.Source = tempPLCData(i, 6) * 256 + tempPLCData(i, 5)
                If Language = _Language.简体中文 Then
                    tempNode.LblTop.Text = ParaSet_835.Output_C(tempNode.Source)
                ElseIf Language = _Language.繁体中文 Then
                    tempNode.LblTop.Text = ParaSet_835.Output_TW(tempNode.Source)
                Else
                    tempNode.LblTop.Text = ParaSet_835.Output_E(tempNode.Source)
                End If

            Case &H1
                ' Stored indexes are zero-based and shown one-based, so byte 0 appears as counter
                ' 1.
                tempNode.Counter = tempPLCData(i, 5)
                tempNode.LblTop.Text = GetLanStr("计数器 ", "Counter# ", "計數器 ") & tempNode.Counter + 1

            Case &H2
                tempNode.Timer = tempPLCData(i, 5)
                tempNode.LblTop.Text = GetLanStr("定时器 ", "Timer# ", "定時器 ") & tempNode.Timer + 1

            Case &H3
                tempNode.Instrument = tempPLCData(i, 5)
                tempNode.InstrumentOperator_ID = tempPLCData(i, 7)
                ' Both 32-bit values are built through Double arithmetic (the ^ operator) and
                ' converted back by SharedFun.Cint32.
                tempNode.Operator_Value1 = SharedFun.Cint32(tempPLCData(i, 11) * 256 ^ 3 + tempPLCData(i, 10) * 256 ^ 2 + tempPLCData(i, 9) * 256 ^ 1 + tempPLCData(i, 8))
                tempNode.Operator_Value2 = SharedFun.Cint32(tempPLCData(i, 15) * 256 ^ 3 + tempPLCData(i, 14) * 256 ^ 2 + tempPLCData(i, 13) * 256 ^ 1 + tempPLCData(i, 12))
                tempNode.LblTop.Text = SharedFun.GetLanString(tempNode.Instrument, Str_Instrument_C, Str_Instrument_TW, Str_Instrument_E)
                tempUnit = GetUnit(tempNode.Instrument)

                ' Operator ID 5 shows both values around the operator text, and any other ID shows
                ' the operator followed by value 1 only. Instruments 6, 13 and 20 hold hundredths
                ' and are shown with two decimals, so 5000 reads as 50.00Hz.
                If tempNode.InstrumentOperator_ID = 5 Then
                    Select Case tempNode.Instrument - 6
                        Case 0, 7, 14
                            tempNode.LblBottom.Text = Format(tempNode.Operator_Value1 / 100, "0.00") & tempUnit & Str_Operator_C(tempNode.InstrumentOperator_ID) & Format(tempNode.Operator_Value2 / 100, "0.00") & tempUnit
                        Case Else
                            tempNode.LblBottom.Text = tempNode.Operator_Value1 & tempUnit & Str_Operator_C(tempNode.InstrumentOperator_ID) & tempNode.Operator_Value2 & tempUnit
                    End Select
                Else
                    Select Case tempNode.Instrument - 6
                        Case 0, 7, 14
                            tempNode.LblBottom.Text = Str_Operator_C(tempNode.InstrumentOperator_ID) & Format(tempNode.Operator_Value1 / 100, "0.00") & tempUnit
                        Case Else
                            tempNode.LblBottom.Text = Str_Operator_C(tempNode.InstrumentOperator_ID) & tempNode.Operator_Value1 & tempUnit
                    End Select
                End If

            Case &H4
                tempNode.VariableNum = tempPLCData(i, 5)
                tempNode.VariableOperator_ID = tempPLCData(i, 7)
                tempNode.VariableValue1 = tempPLCData(i, 11) * 256 ^ 3 + tempPLCData(i, 10) * 256 ^ 2 + tempPLCData(i, 9) * 256 ^ 1 + tempPLCData(i, 8)
                tempNode.VariableValue2 = tempPLCData(i, 15) * 256 ^ 3 + tempPLCData(i, 14) * 256 ^ 2 + tempPLCData(i, 13) * 256 ^ 1 + tempPLCData(i, 12)
                ' Variable numbers are shown one-based after X.
                tempNode.LblTop.Text = "X" & tempNode.VariableNum + 1
                If tempNode.VariableOperator_ID = 5 Then
                    tempNode.LblBottom.Text = tempNode.VariableValue1 & Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue2
                Else
                    tempNode.LblBottom.Text = Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue1
                End If

            Case &H5
                ' Each time is a word with the hour in the high byte and the minute in the low
                ' byte. Bytes 8 and 9 of 0x1E, 0x08 give 0x081E, shown as 08:30.
                tempNode.StartTime = tempPLCData(i, 9) * 256 + tempPLCData(i, 8)
                tempNode.EndTime = tempPLCData(i, 11) * 256 + tempPLCData(i, 10)
                tempNode.LblTop.Text = Format(tempNode.StartTime >> 8, "00") & ":" & Format(tempNode.StartTime And &HFF, "00") & "->" & Format(tempNode.EndTime >> 8, "00") _
                     & ":" & Format(tempNode.EndTime And &HFF, "00")

            Case &H6
                ' Day of week, day of month, week in month, month and buttons are bit masks of 8,
                ' 32, 8, 16 and 16 bits, which GetBitsDisplayStr expands into names.
                tempNode.DayOfWeek = tempPLCData(i, 8)
                tempNode.LblTop.Text = GetBitsDisplayStr(tempNode.DayOfWeek, Str_Week_C, Str_Week_E, Str_Week_TW)

            Case &H7
                tempNode.DayOfMonth = tempPLCData(i, 11) * 256 ^ 3 + tempPLCData(i, 10) * 256 ^ 2 + tempPLCData(i, 9) * 256 ^ 1 + tempPLCData(i, 8)
                tempNode.LblTop.Text = GetBitsDisplayStr(tempNode.DayOfMonth, Str_Day_C, Str_Day_E, Str_Day_TW)

            Case &H8
                tempNode.WeekInMonth = tempPLCData(i, 8)
                tempNode.LblTop.Text = GetBitsDisplayStr(tempNode.WeekInMonth, Str_WeekInMonth_C, Str_WeekInMonth_E, Str_WeekInMonth_TW)

            Case &H9
                tempNode.Month = tempPLCData(i, 9) * 256 + tempPLCData(i, 8)
                tempNode.LblTop.Text = GetBitsDisplayStr(tempNode.Month, Str_Month_C, Str_Month_E, Str_Month_TW)

            Case &HA
                ' Only the two-digit year is stored, so 24 shows as 2024.
                tempNode.Year = tempPLCData(i, 8)
                tempNode.LblTop.Text = "20" & tempNode.Year

            Case &HB
                tempNode.Buttons = tempPLCData(i, 9) * 256 + tempPLCData(i, 8)
                tempNode.LblTop.Text = GetBitsDisplayStr(tempNode.Buttons, Str_Button_20_C, Str_Button_20_E, Str_Button_20_TW)

            Case &HD
                ' The parameter address comes from bytes 5-6 and is shown after P as stored,
                ' without the one-based shift used for X variables.
                tempNode.Parameter_Address = tempPLCData(i, 6) * 256 + tempPLCData(i, 5)
                tempNode.VariableOperator_ID = tempPLCData(i, 7)
                tempNode.VariableValue1 = tempPLCData(i, 11) * 256 ^ 3 + tempPLCData(i, 10) * 256 ^ 2 + tempPLCData(i, 9) * 256 ^ 1 + tempPLCData(i, 8)
                tempNode.VariableValue2 = tempPLCData(i, 15) * 256 ^ 3 + tempPLCData(i, 14) * 256 ^ 2 + tempPLCData(i, 13) * 256 ^ 1 + tempPLCData(i, 12)
                tempNode.LblTop.Text = "P" & tempNode.Parameter_Address
                If tempNode.VariableOperator_ID = 5 Then
                    tempNode.LblBottom.Text = tempNode.VariableValue1 & Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue2
                Else
                    tempNode.LblBottom.Text = Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue1
                End If

            Case &HC
                ' The cycle-timer index shares the Timer field with case 2, and only
                ' NodeConditionType tells the two apart.
                tempNode.Timer = tempPLCData(i, 5)
                tempNode.LblTop.Text = GetLanStr("周期定时器 ", "Timer# ", "周期定時器 ") & tempNode.Timer + 1

            Case &HE
                tempNode.VariableNum = tempPLCData(i, 5)
                tempNode.VariableOperator_ID = tempPLCData(i, 7)
                tempNode.VariableValue1 = tempPLCData(i, 11) * 256 ^ 3 + tempPLCData(i, 10) * 256 ^ 2 + tempPLCData(i, 9) * 256 ^ 1 + tempPLCData(i, 8)
                tempNode.VariableValue2 = tempPLCData(i, 15) * 256 ^ 3 + tempPLCData(i, 14) * 256 ^ 2 + tempPLCData(i, 13) * 256 ^ 1 + tempPLCData(i, 12)
                ' Byte 5 indexes Str_CommRT directly to get the label.
                tempNode.LblTop.Text = Str_CommRT(tempNode.VariableNum)
                If tempNode.VariableOperator_ID = 5 Then
                    tempNode.LblBottom.Text = tempNode.VariableValue1 & Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue2
                Else
                    tempNode.LblBottom.Text = Str_Operator_C(tempNode.VariableOperator_ID) & tempNode.VariableValue1
                End If
        End Select
    End Sub

    '将两维数组转变为一维数组，nums表示转后的位数，-1表示转所有的
    Public Function TwoToOneArray(ByVal Source(,) As Byte, Optional ByVal Nums As Short = -1) As Byte()
        ' Flattens row by row, putting element (i, j) at i * columns + j, so with 16 columns (1,
        ' 1) lands at 17. Nums of -1 copies every row, any other value copies only the first Nums
        ' rows, and 0 gives an empty array.
        Dim Dest As Byte()
        If Nums = -1 Then
            ReDim Dest(Source.Length - 1)
            For i As Integer = 0 To Source.GetLength(0) - 1
                For j As Integer = 0 To Source.GetLength(1) - 1
                    Dest(i * Source.GetLength(1) + j) = Source(i, j)
                Next
            Next
            TwoToOneArray = Dest
        Else
            ReDim Dest(Nums * Source.GetLength(1) - 1)
            For i As Integer = 0 To Nums - 1
                For j As Integer = 0 To Source.GetLength(1) - 1
                    Dest(i * Source.GetLength(1) + j) = Source(i, j)
                Next
            Next
            TwoToOneArray = Dest
        End If
    End Function

    ''' <summary>
    ''' Instruments 6, 13 and 20 are given in Hz and every other value in V. RestoreNode applies its
    ''' hundredths scaling to the same three values.
    ''' </summary>
    Public Function GetUnit(ByVal InstrumentValue As Byte) As String
        Dim tempUnit As String
        Select Case InstrumentValue - 6
            Case 0, 7, 14
                tempUnit = "Hz"
            Case Else
                tempUnit = "V"
        End Select
        Return tempUnit
    End Function

    ''' <summary>
    ''' Joins the names of the set bits with commas, from bit 0 upward, so 5 (bits 0 and 2) gives
    ''' the first and third names. Only bits below the array length are checked. A zero mask returns
    ''' the not-used text for the current language instead.
    ''' </summary>
    Private Function GetBitsDisplayStr(ByVal value As UInt32, ByVal Str_C() As String, ByVal Str_E() As String, ByVal Str_TW() As String) As String
        Dim DisplayStr As String
        Dim ArrString() As String
        If Language = _Language.简体中文 Then
            If value = 0 Then
                Return "未使用"
            Else
                ArrString = Str_C
            End If
        ElseIf Language = _Language.繁体中文 Then
            If value = 0 Then
                Return "未使用"
            Else
                ArrString = Str_TW
            End If
        Else
            If value = 0 Then
                Return "No Used"
            Else
                ArrString = Str_E
            End If
        End If

        DisplayStr = ""
        For i As Integer = 0 To ArrString.Length - 1
            If ((value >> i) And 1) = 1 Then
                DisplayStr = IIf(DisplayStr = "", "", DisplayStr & ",") & ArrString(i)
            End If
        Next
        Return DisplayStr
    End Function

    ''' <summary>
    ''' Any language other than the two Chinese settings falls back to the English string.
    ''' </summary>
    Private Function GetLanStr(ByVal Str_C As String, ByVal Str_E As String, ByVal Str_TW As String) As String
        If Language = _Language.简体中文 Then
            Return Str_C
        ElseIf Language = _Language.繁体中文 Then
            Return Str_TW
        Else
            Return Str_E
        End If
    End Function
End Module
