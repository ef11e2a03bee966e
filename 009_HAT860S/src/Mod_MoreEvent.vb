' Reads and clears the operation event log held in the device's holding registers from register
' 30000, and turns raw register values into display strings. ReadMoreEventlog_Big reads a
' two-register header with the record count and a start index. It then reads the four-register
' head of each event block, reorders the results and raises ReadMoreOverEvent_Big. Each block's
' base register is kept so that ReadMoreEventlog_Small can later parse the 60 measurement
' snapshots stored after that head. Results live in the module-level arrays MoreEventRecord_Big
' and MoreEventRecord_Small, and each read replaces them; ClearMoreEvent zeroes the two header
' registers and raises Clear_MoreEvent.
Imports NorleNix.SharedFun
Imports NorleNix.Language
Imports NorleNix.Common
Imports HAT860S.Define_860S
Module Mod_MoreEvent
    Public selectID As Integer

    ''' <summary>
    ''' Raised from the Finally block, so listeners hear it after success, a failed read or an
    ''' exception alike; they must look at the array or the return value to tell which.
    ''' </summary>
    Public Event ReadMoreOverEvent_Big()
    Public Event Clear_MoreEvent()
    Public MoreEventRecord_SmallAddr As UInteger
    ''' <summary>
    ''' Register 30000 holds the record count, 30001 the start index, and event blocks begin at
    ''' 30002; ClearMoreEvent writes the two header registers as &amp;H7530 and &amp;H7531.
    ''' </summary>
    Public Const MoreEventAddr As UInteger = 30000
    ''' <summary>
    ''' Filled by ReadMoreEventlog_Big; each element keeps its own block base in
    ''' MoreEvent_SmallAddr.
    ''' </summary>
    Public MoreEventRecord_Big() As _MoreEventRecord_Big

    ''' <summary>
    ''' Filled by ReadMoreEventlog_Small with 60 entries, one per snapshot of the chosen block.
    ''' </summary>
    Public MoreEventRecord_Small() As _MoreEventRecord_Small

    ''' <summary>
    ''' Indexed by the event type code: 0-2 automatic, 4-6 manual key, 8-10 remote, with 3, 7 and 11
    ''' reserved; the three language tables must keep the same order and length.
    ''' </summary>
    Public MoreEvent_C() As String = {"自动执行分闸", "自动执行S1合闸", "自动执行S2合闸", "保留", _
                                      "手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留", _
                                      "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}

    Public MoreEvent_TW() As String = {"自動执行切離", "自動执行S1投入", "自動执行S2投入", "保留", _
                                       "手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留", _
                                       "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}
    Public MoreEvent_E() As String = {"Auto Action Open", "Auto Action S1 Close", "Auto Action S2 Close", "Reserved", _
                                      "Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved", _
                                      "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}

    ''' <summary>
    ''' Labels follow the order of the first sixteen fields of _MoreEventRecord_Small, with kW
    ''' standing for the combined power value.
    ''' </summary>
    Public Display_Item_C() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "Fre.1", "Fre.2", "PF", "kW"}

    Public Function ReadMoreEventlog_Big() As Boolean

        ' &H43C is 1084 registers per event block: 4 head registers plus 60 snapshots of 18
        ' registers, matching what ReadMoreEventlog_Small reads.
        Dim startAddr As Integer = &H43C, i As Short, sum As Short, StartLogIndex As Short
        Dim EvtType As Byte
        Try
            SetProgressBarValue(20)
            If ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) = False Then
                Return False
            End If

            SetProgressBarValue(40)
            ' The reply is taken from InData straight after the call, before the next read is
            ' issued.
            sum = InData(0)
            StartLogIndex = InData(1)
            ' No events gives an empty array (upper bound -1) and True; the Finally block still
            ' raises the event.
            If sum = 0 Then
                ReDim MoreEventRecord_Big(-1)
                Return True
            End If
            ReDim MoreEventRecord_Big(sum - 1)
            For i = 0 To sum - 1
                'startAddr：起始地址，wCount：起始地址开始的寄存器个数，保持寄存器用3
                If ReadWriteData(ModAddr, 3, MoreEventAddr + 2 + startAddr * i, 4, 0, -1, 100) = False Then
                    Return False
                End If
                SetProgressBarValue(40 + 10 * (i + 1))
                EvtType = InData(0)
                MoreEventRecord_Big(i).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EvtType)
                ' Each date and time register packs two byte fields, low byte first: InData(1) =
                ' 2572 (&H0A0C) gives year 12 and month 10, shown as "2012-10"; Right keeps only
                ' two digits.
                MoreEventRecord_Big(i).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) _
                & "-" & Right(Format(InData(1) >> 8, "00"), 2) & "-" & Right(Format(InData(2) Mod 256, "00"), 2)

                ' The hour is the high byte of InData(2); the minute is the low byte and the
                ' second the high byte of InData(3).
                MoreEventRecord_Big(i).EventTime = Format(InData(2) >> 8, "00") & ":" & _
                                                   Format(InData(3) Mod 256, "00") & ":" & _
                                                   Format(InData(3) >> 8, "00")
                ' Stores the block base, not base + 4, because ReadMoreEventlog_Small skips the
                ' head itself; Array.Reverse below moves this address together with its record.
                MoreEventRecord_Big(i).MoreEvent_SmallAddr = MoreEventAddr + 2 + startAddr * i
            Next
            SetProgressBarValue(95)
            '根据实际返回的事件数是否达到5个来判断实际的事件数
            If sum < 5 Then
                ' Fewer than five records, or a start index of 0, reverses the whole array.
                Array.Reverse(MoreEventRecord_Big)
            Else
                If StartLogIndex = 0 Then
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    ' Otherwise the part before StartLogIndex and the rest are reversed
                    ' separately: with sum 5 and StartLogIndex 2, order 0,1,2,3,4 becomes
                    ' 1,0,4,3,2.
                    Array.Reverse(MoreEventRecord_Big, 0, StartLogIndex)
                    Array.Reverse(MoreEventRecord_Big, StartLogIndex, sum - StartLogIndex)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            RaiseEvent ReadMoreOverEvent_Big()
        End Try
    End Function

    ''' <summary>
    ''' startAddr is expected to be a block base such as MoreEvent_SmallAddr; all 1080 snapshot
    ''' registers are read in one call from startAddr + 4 and then sliced by the enum offsets.
    ''' </summary>
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInteger) As Boolean
        Dim i As Short, sum As Integer
        Const LogLength As Integer = 18
        Const EventCount As Integer = 60
        Try
            If ReadWriteData(ModAddr, 3, startAddr + 4, LogLength * EventCount, 0, 0, 90) = False Then
                Return False
            End If
            ReDim MoreEventRecord_Small(EventCount - 1)
            For i = 0 To EventCount - 1
                ' sum is reused as the snapshot's first register offset in InData, for example 54
                ' for snapshot 3.
                sum = i * LogLength
                ' &HFFFF marks a missing value and yields "0". Voltages arrive in thousandths:
                ' above 10000 they are truncated to one decimal (23456 gives "23.4"), otherwise to
                ' two (2345 gives "2.34").
                If InData(sum + enum_MoreEventRecord_Small.VA1) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VA1) > 10000 Then
                        MoreEventRecord_Small(i).VA1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VA1) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VA1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VA1) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VA1 = 0
                End If
                If InData(sum + enum_MoreEventRecord_Small.VB1) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VB1) > 10000 Then
                        MoreEventRecord_Small(i).VB1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VB1) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VB1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VB1) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VB1 = 0
                End If
                If InData(sum + enum_MoreEventRecord_Small.VC1) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VC1) > 10000 Then
                        MoreEventRecord_Small(i).VC1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VC1) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VC1 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VC1) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VC1 = 0
                End If
                If InData(sum + enum_MoreEventRecord_Small.VA2) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VA2) > 10000 Then
                        MoreEventRecord_Small(i).VA2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VA2) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VA2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VA2) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VA2 = 0
                End If
                If InData(sum + enum_MoreEventRecord_Small.VB2) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VB2) > 10000 Then
                        MoreEventRecord_Small(i).VB2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VB2) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VB2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VB2) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VB2 = 0
                End If
                If InData(sum + enum_MoreEventRecord_Small.VC2) <> &HFFFF Then
                    If InData(sum + enum_MoreEventRecord_Small.VC2) > 10000 Then
                        MoreEventRecord_Small(i).VC2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VC2) / 100)) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VC2 = Format(Int((InData(sum + enum_MoreEventRecord_Small.VC2) / 10)) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VC2 = 0
                End If
                ' Currents are in tenths: 1234 gives "123.4", and &HFFFF becomes 0, giving "0.0".
                MoreEventRecord_Small(i).IA = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IA) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IA), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IB = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IB) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IB), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IC = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IC) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IC), 0) / 10, "0.0")

                MoreEventRecord_Small(i).IA2 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IA2) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IA2), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IB2 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IB2) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IB2), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IC2 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.IC2) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.IC2), 0) / 10, "0.0")
                '频率
                MoreEventRecord_Small(i).频率1 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.频率1) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.频率1), 0) / 100, "0.00")
                ' Frequencies and the power factor above are in hundredths: 5000 gives "50.00".
                MoreEventRecord_Small(i).频率2 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.频率2) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.频率2), 0) / 100, "0.00")
                '功率因数

                MoreEventRecord_Small(i).功率因数 = Format(IIf(InData(sum + enum_MoreEventRecord_Small.功率因数) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.功率因数), 0) / 100, "0.00")
                '总功率
                MoreEventRecord_Small(i).功率 = Format(Cint32(IIf(InData(sum + enum_MoreEventRecord_Small.功率_高位) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.功率_高位), 0) * 65536.0 + IIf(InData(sum + enum_MoreEventRecord_Small.功率_低位) <> &HFFFF, InData(sum + enum_MoreEventRecord_Small.功率_低位), 0)) / 10, "0.0")
                ' 2010-03-30 ,增加当时向前的S1S2的电压情况。
                MoreEventRecord_Small(i).S1电压情况 = IIf(InData(sum + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, (InData(sum + enum_MoreEventRecord_Small.S1S2电压情况) And &HFF)), 0)
                ' Power above is high word * 65536 + low word in tenths: high 1 and low 500 give
                ' 66036, shown as "6603.6". In the status register the low byte selects the S1
                ' text from the Volt_status1 tables and the high byte the S2 text from
                ' Volt_status2; &HFFFF sets both to 0.
                MoreEventRecord_Small(i).S2电压情况 = IIf(InData(sum + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFF, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E _
                     , (InData(sum + enum_MoreEventRecord_Small.S1S2电压情况) >> 8)), 0)

            Next

            ' The progress bar reaches 100 only here; unlike the big read, no event is raised.
            SetProgressBarValue(100)
            Return True
        Catch ex As Exception
            ' An exception after the ReDim leaves the array partly filled.
            Return False

        Finally

        End Try
    End Function

    ''' <summary>
    ''' Zeroes registers 30000 and 30001 (record count and start index) with function code 6, sent
    ''' to unit address 0; a failed first write returns at once, and Clear_MoreEvent is raised only
    ''' after both writes succeed.
    ''' </summary>
    Public Function ClearMoreEvent() As Boolean

        If ReadWriteData(0, 6, &H7530, 0, 0, -1, 100) = False Then
            Return False
        End If

        If ReadWriteData(0, 6, &H7531, 0, 0, -1, 100) = False Then
            Return False
        End If
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function

    ''' <summary>
    ''' One event head: type text, date, time and the base register of its block.
    ''' </summary>
    Public Structure _MoreEventRecord_Big
        Public EventType As String
        Public EventDate As String
        Public EventTime As String
        Public MoreEvent_SmallAddr As UInteger
    End Structure

    ''' <summary>
    ''' One snapshot with every field already formatted as text; a missing voltage or status reading
    ''' holds "0".
    ''' </summary>
    Public Structure _MoreEventRecord_Small
        Public VA1 As String
        Public VB1 As String
        Public VC1 As String
        Public VA2 As String
        Public VB2 As String
        Public VC2 As String
        Public IA As String
        Public IB As String
        Public IC As String
        Public IA2 As String
        Public IB2 As String
        Public IC2 As String
        Public 频率1 As String
        Public 频率2 As String
        Public 功率因数 As String
        Public 功率 As String
        Public S1电压情况 As String
        Public S2电压情况 As String
    End Structure

    ''' <summary>
    ''' Register offsets within a block head; 总数 is the head length of 4 that ReadMoreEventlog_Small
    ''' skips.
    ''' </summary>
    Public Enum enum_MoreEventRecord_Big As Integer
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        总数 = 4
    End Enum

    ''' <summary>
    ''' Register offsets within one 18-register snapshot; 总数 equals LogLength, and power has its low
    ''' word at 15 and its high word at 16.
    ''' </summary>
    Public Enum enum_MoreEventRecord_Small As Integer
        VA1 = 0
        VB1 = 1
        VC1 = 2
        VA2 = 3
        VB2 = 4
        VC2 = 5
        IA = 6
        IB = 7
        IC = 8
        IA2 = 9
        IB2 = 10
        IC2 = 11
        频率1 = 12
        频率2 = 13
        功率因数 = 14
        功率_低位 = 15
        功率_高位 = 16
        S1S2电压情况 = 17
        总数 = 18
    End Enum

End Module
