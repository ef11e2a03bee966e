' Reads the device's extended event log with Modbus function 3, starting at register 30000. The
' log begins with two header registers, a record count and a wrap index. ReadMoreEventlog_Big
' turns each record's four-register header into a text row in MoreEventRecord_Big. It also stores
' the address of that record, which ReadMoreEventlog_Small takes to unpack the record's 60
' snapshots of 18 registers into MoreEventRecord_Small. Both read results from the shared InData
' array that ReadWriteData fills. ClearMoreEvent zeroes the two header registers, and the two
' module events tell listeners that a read has finished or the log was cleared.
Option Explicit On
Imports NorleNix

Module Mod_MoreEvent


#Region "Define"

#End Region

#Region "Enum"

    ''' <summary>
    ''' Register order of a record's four-register header; 总数 evaluates to 4.
    ''' </summary>
    Public Enum enum_MoreEventRecord_Big
        事件 = 0
        年月
        日时
        分秒
        总数
    End Enum

    ''' <summary>
    ''' Register order inside one 18-register snapshot; 总数 evaluates to 18, which is the
    ''' per-snapshot size used in the address arithmetic.
    ''' </summary>
    Public Enum enum_MoreEventRecord_Small
        VA1 = 0
        VB1
        VC1
        VA2
        VB2
        VC2
        IA
        IB
        IC
        IA2
        IB2
        IC2
        频率1
        频率2
        功率因数
        功率_低位
        功率_高位
        S1S2电压情况
        总数
    End Enum
#End Region

#Region "Structure"
    '更多事件
    Public Structure _MoreEventRecord_Big
        Dim EventType As String '事件
        Dim EventDate As String '年月
        Dim EventTime As String '时分秒
        ''' <summary>
        ''' Address of the record's first header register; ReadMoreEventlog_Small adds 4 to skip the
        ''' header and reach the snapshots.
        ''' </summary>
        Dim MoreEvent_SmallAddr As UInt32
    End Structure

    Public Structure _MoreEventRecord_Small
        Dim VA1 As String
        Dim VB1 As String
        Dim VC1 As String
        Dim VA2 As String
        Dim VB2 As String
        Dim VC2 As String
        Dim IA As String
        Dim IB As String
        Dim IC As String

        Dim IA2 As String
        Dim IB2 As String
        Dim IC2 As String
        Dim 频率1 As String
        Dim 频率2 As String
        Dim 功率因数 As String
        ''' <summary>
        ''' Built from the low and high power registers combined into one value.
        ''' </summary>
        Dim 功率 As String
        ''' <summary>
        ''' S1 and S2 status come from the low and high byte of the single S1S2电压情况 register.
        ''' </summary>
        Dim S1电压情况 As String
        Dim S2电压情况 As String

    End Structure
#End Region

#Region "Common"
    Public selectID As Int32

    Public Event ReadMoreOverEvent_Big()
    Public Event Clear_MoreEvent()

    Public MoreEventRecord_SmallAddr As UInt32
    Public Const MoreEventAddr As UInt32 = 30000

    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    Public MoreEventRecord_Small() As _MoreEventRecord_Small


    ''' <summary>
    ''' Indexed by the event type code 0 to 11, with entries 3, 7 and 11 reserved. The three
    ''' language tables must stay the same length, because GetDisplayStr checks bounds against the
    ''' simplified table only.
    ''' </summary>
    Public MoreEvent_C() As String = {"自动执行分闸", "自动执行S1合闸", "自动执行S2合闸", "保留", "手动操作按键分闸", "手动操作按键S1合闸", _
                                      "手动操作按键S2合闸", "保留", "遥控操作按键分闸", "遥控操作按键S1合闸", _
                                      "遥控操作按键S2合闸", "保留"}
    Public MoreEvent_TW() As String = {"自動执行切離", "自動执行S1投入", "自動执行S2投入", "保留", "手動操作按键切離", "手動操作按键S1投入", _
                                      "手動操作按键S2投入", "保留", "遥控操作按键切離", "遥控操作按键S1投入", _
                                      "遥控操作按键S2投入", "保留"}
    Public MoreEvent_E() As String = {"Auto Action Open", "Auto Action S1 Close", "Auto Action S2 Close", "Reserved", "Manual Key Open", "Manual Key S1 Close", _
                                      "Manual Key S2 Close", "Reserved", "Remote Key Open", "Remote Key S1 Close",
                                      "Remote Key S2 Close", "Reserved"}


    Public Display_Item_C() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "Fre.1", "Fre.2", "PF", "kW"}

#End Region

#Region "Function"
    Function ReadMoreEventlog_Big() As Boolean
        Dim EventType As Byte '事件
        Dim 总数, 下标Min As Int16
        Dim i As Int16
        ' One record is 4 header registers plus 60 snapshots of 18 registers: 18 * 60 + 4 = 1084
        ' registers.
        Const eachSize As Int32 = enum_MoreEventRecord_Small.总数 * 60 + 4
        Try
            '步骤0:读取总数
            WorkMain_821SI.SetProgressBarValue(20)
            ' Reads the count and the wrap index from 30000 and 30001. BarValueStart is -1, so
            ' ReadWriteData leaves the progress bar alone and this function sets it itself.
            If Not ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) Then Return False
            WorkMain_821SI.SetProgressBarValue(40)
            总数 = InData(0)
            下标Min = InData(1)
            ' An empty log yields a zero-length array, not Nothing. The Finally block still raises
            ' the completion event.
            If 总数 = 0 Then
                ReDim MoreEventRecord_Big(-1)
                Return True
            End If

            ReDim MoreEventRecord_Big(总数 - 1)
            For i = 0 To 总数 - 1
                ' Fetches only the four header registers of record i. Record i starts at 30002 +
                ' 1084 * i, so record 2 starts at 32170.
                If Not ReadWriteData(ModAddr, 3, MoreEventAddr + 2 + eachSize * i, 4, 0, -1, 100) Then Return False
                ' Each record read moves the bar another 10 points on from 40.
                WorkMain_821SI.SetProgressBarValue(40 + 10 * (i + 1))
                EventType = InData(0)

                ' Event codes outside 0 to 11 show as "******".
                MoreEventRecord_Big(i).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EventType)
                ' The low byte of a register holds the first field and the high byte the second.
                ' Register 1 gives year and month, and register 2 gives day and hour; the year is
                ' two digits with "20" put in front.
                MoreEventRecord_Big(i).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) & "-" & _
                Right(Format(InData(1) >> 8, "00"), 2) & "-" & _
                Right(Format(InData(2) Mod 256, "00"), 2)
                ' Register 2's high byte is the hour, and register 3 gives minute (low byte) and
                ' second (high byte). For example, 0x1E05 in register 3 gives ":05:30".
                MoreEventRecord_Big(i).EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00") & ":" & _
                         Format(InData(3) >> 8, "00")
                MoreEventRecord_Big(i).MoreEvent_SmallAddr = CUInt(MoreEventAddr + 2 + eachSize * i)
            Next
            WorkMain_821SI.SetProgressBarValue(95)
            '有效数据小于5个,没有翻页。排序一次即可
            If 总数 < 5 Then
                ' Below five records, the whole array is put in reverse order.
                Array.Reverse(MoreEventRecord_Big)
            Else
                If 下标Min = 0 Then '最新值在起始位置 
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    ' With a nonzero wrap index, each side of the split is reversed in place. For
                    ' example, count 5 and index 2 turn a0 a1 a2 a3 a4 into a1 a0 a4 a3 a2.
                    Array.Reverse(MoreEventRecord_Big, 0, 下标Min)
                    Array.Reverse(MoreEventRecord_Big, 下标Min, 总数 - 下标Min)
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Runs on success, on failure and on the early returns, so listeners are notified
            ' whatever the outcome.
            RaiseEvent ReadMoreOverEvent_Big()
        End Try
    End Function

    '读取详细事件
    Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Dim i As Int16
        Const MOREEVENT_SMALLSIZE As Int32 = 18
        Try
            Dim k As Integer

            ' Skips the 4 header registers and requests all 60 * 18 = 1080 snapshot registers.
            ' ReadWriteData splits this into frames and spreads progress from 0 to 90.
            If Not ReadWriteData(ModAddr, 3, startAddr + 4, MOREEVENT_SMALLSIZE * 60, 0, 0, 90) Then Return False

            ' There are always 60 entries, one per snapshot, with 18 registers each starting at
            ' InData(i * 18).
            ReDim MoreEventRecord_Small(59)
            For i = 0 To 59
                k = i * MOREEVENT_SMALLSIZE

                ' Voltage registers are scaled by 1000 and truncated, not rounded. Above 10000
                ' they show one decimal (23456 gives "23.4"); otherwise they show two (2345 gives
                ' "2.34").
                If InData(k + 0) <> UInt16.MaxValue Then
                    If (InData(k + 0)) > 10000 Then
                        MoreEventRecord_Small(i).VA1 = Format(Int(InData(k + 0) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VA1 = Format(Int(InData(k + 0) / 10) / 100, "0.00")
                    End If
                Else
                    ' 0xFFFF marks a missing value, and assigning integer 0 to the string field
                    ' stores "0".
                    MoreEventRecord_Small(i).VA1 = 0
                End If

                If InData(k + 1) <> UInt16.MaxValue Then
                    If (InData(k + 1)) > 10000 Then
                        MoreEventRecord_Small(i).VB1 = Format(Int(InData(k + 1) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VB1 = Format(Int(InData(k + 1) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VB1 = 0
                End If

                If InData(k + 2) <> UInt16.MaxValue Then
                    If (InData(k + 2)) > 10000 Then
                        MoreEventRecord_Small(i).VC1 = Format(Int(InData(k + 2) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VC1 = Format(Int(InData(k + 2) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VC1 = 0
                End If

                If InData(k + 3) <> UInt16.MaxValue Then
                    If (InData(k + 3)) > 10000 Then
                        MoreEventRecord_Small(i).VA2 = Format(Int(InData(k + 3) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VA2 = Format(Int(InData(k + 3) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VA2 = 0
                End If

                If InData(k + 4) <> UInt16.MaxValue Then
                    If (InData(k + 4)) > 10000 Then
                        MoreEventRecord_Small(i).VB2 = Format(Int(InData(k + 4) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VB2 = Format(Int(InData(k + 4) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VB2 = 0
                End If

                If InData(k + 5) <> UInt16.MaxValue Then
                    If (InData(k + 5)) > 10000 Then
                        MoreEventRecord_Small(i).VC2 = Format(Int(InData(k + 5) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(i).VC2 = Format(Int(InData(k + 5) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(i).VC2 = 0
                End If

                ' Currents are in tenths, so 123 gives "12.3"; 0xFFFF becomes "0.0".
                MoreEventRecord_Small(i).IA = Format(IIf(InData(k + 6) <> UInt16.MaxValue, InData(k + 6), 0) / 10, "0.0")

                MoreEventRecord_Small(i).IB = Format(IIf(InData(k + 7) <> UInt16.MaxValue, InData(k + 7), 0) / 10, "0.0")

                MoreEventRecord_Small(i).IC = Format(IIf(InData(k + 8) <> UInt16.MaxValue, InData(k + 8), 0) / 10, "0.0")

                MoreEventRecord_Small(i).IA2 = Format(IIf(InData(k + 9) <> UInt16.MaxValue, InData(k + 9), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IB2 = Format(IIf(InData(k + 10) <> UInt16.MaxValue, InData(k + 10), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IC2 = Format(IIf(InData(k + 11) <> UInt16.MaxValue, InData(k + 11), 0) / 10, "0.0")
                ' Frequencies and power factor are in hundredths, so 5000 gives "50.00".
                MoreEventRecord_Small(i).频率1 = Format(IIf(InData(k + 12) <> UInt16.MaxValue, InData(k + 12), 0) / 100, "0.00")
                MoreEventRecord_Small(i).频率2 = Format(IIf(InData(k + 13) <> UInt16.MaxValue, InData(k + 13), 0) / 100, "0.00")

                MoreEventRecord_Small(i).功率因数 = Format(IIf(InData(k + 14) <> UInt16.MaxValue, InData(k + 14), 0) / 100, "0.00")
                ' Power is high register * 65536 + low register, put through Cint32 and then shown
                ' in tenths. For example, high 1 and low 34464 combine to 100000.
                MoreEventRecord_Small(i).功率 = Format(Cint32(CUInt((IIf(InData(k + 16) <> UInt16.MaxValue, InData(k + 16), 0) * 65536.0) + IIf(InData(k + 15) <> UInt16.MaxValue, InData(k + 15), 0))) / 10, "0.0")
                ' The low byte of register 17 indexes the S1 status table and the high byte the S2
                ' table; 0xFFFF yields "0" for both.
                MoreEventRecord_Small(i).S1电压情况 = IIf(InData(k + 17) <> UInt16.MaxValue, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(k + 17) And 255), 0)
                MoreEventRecord_Small(i).S2电压情况 = IIf(InData(k + 17) <> UInt16.MaxValue, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(k + 17) >> 8), 0)

            Next
            ' The bar reaches 100 only when every snapshot was unpacked without an exception.
            WorkMain_821SI.SetProgressBarValue(100)
            Return True
        Catch ex As Exception
            Return False
        Finally

        End Try
    End Function

    Function ClearMoreEvent() As Boolean
        ' Writes 0 with function 6 to the count and wrap-index registers. With function 6, the
        ' DataLeng argument travels in the value slot, so the second argument is the value
        ' written.
        If Not ReadWriteData(0, 6, MoreEventAddr, 0, 0, -1, 100) Then Return False
        If Not ReadWriteData(0, 6, MoreEventAddr + 1, 0, 0, -1, 100) Then Return False

        ' Raised only after both header writes succeed.
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function
#End Region

End Module
