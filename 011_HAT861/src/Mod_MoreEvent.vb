' Reads the device's automatic transfer event log into module arrays. ReadMoreEventlog_Big reads a
' two-word header at MoreEventAddr (the record count and a head position). It then reads four
' words per record, spaced 1264 words apart, and decodes the event type, date and time into
' MoreEventRecord_Big along with each record's base address. ReadMoreEventlog_Small takes one of
' those addresses, reads 60 samples of 21 words stored 4 words after it, and scales them into
' display strings in MoreEventRecord_Small. ClearMoreEvent zeroes both header words, so a later
' read of the log finds no records.
Imports NorleNix.Setup
Imports NorleNix
Imports NorleNix.Event
Imports NorleNix.PresentDataList

Module Mod_MoreEvent
    ''' <summary>
    ''' The header is at 30000 (count) and 30001 (head position), and the first record starts at
    ''' 30002.
    ''' </summary>
    Public Const MoreEventAddr As UInteger = 30000
    Public MoreEventRecord_SmallAddr As UInteger
    Public selectID As Integer

    ''' <summary>
    ''' One entry per logged event; MoreEvent_SmallAddr is the record's base address and is meant to
    ''' be passed to ReadMoreEventlog_Small.
    ''' </summary>
    Structure _MoreEventRecord_Big
        Dim EventType As String
        Dim EventDate As String
        Dim EventTime As String
        Dim MoreEvent_SmallAddr As UInt32
    End Structure

    ''' <summary>
    ''' One sample, with every value already scaled and formatted as text; each power field is built
    ''' from two device words.
    ''' </summary>
    Structure _MoreEventRecord_Small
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
        Dim 功率因数2 As String
        Dim 功率 As String
        Dim 功率2 As String
        Dim S1电压情况 As String
        Dim S2电压情况 As String
    End Structure

    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    Public MoreEventRecord_Small() As _MoreEventRecord_Small

    ''' <summary>
    ''' Indexed by the event type code read from the device; the three language arrays must keep the
    ''' same order and length, since GetDisplayStr receives all of them with one code.
    ''' </summary>
    Public MoreEvent_C() As String = {"自动执行OOO转换", "自动执行OOI转换", "自动执行IOO转换", _
                          "自动执行IIO转换", "自动执行OII转换", "自动执行IOI转换", _
                          "自动执行OIO转换"}

    Public MoreEvent_TW() As String = {"自動執行OOO轉換", "自動執行OOI轉換", "自動執行IOO轉換", _
                          "自動執行IIO轉換", "自動執行OII轉換", "自動執行IOI轉換", _
                          "自動執行OIO轉換"}

    Public MoreEvent_E() As String = {"Auto Action OOO", "Auto Action OOI", "Auto Action IOO", _
                          "Auto Action IIO", "Auto Action OII", "Auto Action IOI", _
                          "Auto Action OIO"}


    Public Enum enum_MoreEventRecord_Big
        事件 = 0
        年月 = 1
        日时 = 2
        分秒 = 3
        总数 = 4
    End Enum

    ''' <summary>
    ''' Word offsets inside one 21-word sample, matching the k + n reads in ReadMoreEventlog_Small;
    ''' 总数 = 21 equals the per-sample stride j there.
    ''' </summary>
    Public Enum enum_MoreEventRecord_Small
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
        功率因数2 = 15
        功率_低位 = 16
        功率_高位 = 17
        功率2_低位 = 18
        功率2_高位 = 19
        S1S2电压情况 = 20
        总数 = 21
    End Enum


    '读取自动切换事件记录
    Public Function ReadMoreEventlog_Big() As Boolean
        ' Record stride in words: 4 words of type, date and time plus 60 samples × 21 words = 4 +
        ' 1260 = 1264.
        Dim istartNum As Integer = 1264
        Dim EventType As Byte
        Dim i As Short
        Dim ShowNum As Short
        Dim HeadPosition As Short  '头指针

        Try
            WorkMain_861.SetProgressBarValue(20)
            ' Reads the two header words, which land in InData(0) (count) and InData(1) (head
            ' position).
            If ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) = False Then
                Return False
            Else
                WorkMain_861.SetProgressBarValue(40)
                ShowNum = InData(0)
                HeadPosition = InData(1)
                ' An empty log yields a zero-length array and still counts as success; the Finally
                ' block raises the event in this case too.
                If ShowNum = 0 Then
                    ReDim MoreEventRecord_Big(-1)
                    Return True
                End If
                ReDim MoreEventRecord_Big(ShowNum - 1)
                For i = 0 To ShowNum - 1
                    ' Address of record i, e.g. i = 2 gives 30000 + 2 + 1264 × 2 = 32530; only its
                    ' first four words are read here.
                    If ReadWriteData(ModAddr, 3, MoreEventAddr + 2 + istartNum * i, 4, 0, -1, 100) = False Then
                        Return False
                    Else
                        WorkMain_861.SetProgressBarValue(40 + (i + 1) * 10)
                    End If
                    EventType = InData(0)
                    MoreEventRecord_Big(i).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EventType)
                    ' Year, month and day are packed one per byte: low byte of word 1, high byte
                    ' of word 1, low byte of word 2; Right(…, 2) keeps two digits, and "20" is
                    ' prefixed to the year.
                    MoreEventRecord_Big(i).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Right(Format(InData(1) >> 8, "00"), 2) & "-" & Right(Format(InData(2) Mod 256, "00"), 2)
                    ' Hour is the high byte of word 2, minute the low byte of word 3, second the
                    ' high byte of word 3.
                    MoreEventRecord_Big(i).EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00")

                    ' Stores the record base, not the sample area; ReadMoreEventlog_Small adds 4
                    ' itself to skip the header words.
                    MoreEventRecord_Big(i).MoreEvent_SmallAddr = MoreEventAddr + 2 + istartNum * i
                Next
                WorkMain_861.SetProgressBarValue(95)
                ' Puts records in display order. Fewer than 5 records are simply reversed;
                ' otherwise the two runs either side of HeadPosition are reversed separately. For
                ' example, ShowNum 5 and head 2 turn order 0,1,2,3,4 into 1,0,4,3,2.
                If ShowNum < 5 Then
                    System.Array.Reverse(MoreEventRecord_Big)
                Else
                    If HeadPosition = 0 Then
                        System.Array.Reverse(MoreEventRecord_Big)
                    Else
                        System.Array.Reverse(MoreEventRecord_Big, 0, HeadPosition)
                        System.Array.Reverse(MoreEventRecord_Big, HeadPosition, ShowNum - HeadPosition)
                    End If
                End If
                Return True
            End If
        Catch ex As Exception
            Return False
        Finally
            ' Runs on every exit path (success, empty, failed read or exception), so listeners
            ' always learn that the read ended.
            RaiseEvent ReadMoreOverEvent_Big()
        End Try
    End Function


    '读取自动切换记录
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean   'startAddr:   开始地址,存放自动切换事件记录
        Dim i As Short
        Dim j As Integer = 21
        Dim k As Integer

        Try
            ' Reads all 60 samples in one call: 21 × 60 = 1260 words, starting past the record's 4
            ' header words.
            If ReadWriteData(ModAddr, 3, startAddr + 4, j * 60, 0, 0, 90) = False Then
                Return False
            Else
                ReDim MoreEventRecord_Small(59)
                For i = 0 To 59
                    ' Offset of sample i in InData, e.g. sample 3 starts at word 63.
                    k = i * j
                    ' &HFFFF marks a missing value; assigning the integer 0 to the string field
                    ' stores "0".
                    If InData(k + 0) <> &HFFFF Then
                        ' Voltages are raw/1000, truncated. Above 10000 one decimal is kept, e.g.
                        ' 23015 → Int(230.15) = 230 → "23.0". Otherwise two decimals are kept,
                        ' e.g. 9876 → 987 → "9.87".
                        If InData(k + 0) > 10000 Then
                            MoreEventRecord_Small(i).VA1 = Format(Int(InData(k + 0) / 100) / 10, "0.0")   '自由判断显示数值位数
                        Else
                            MoreEventRecord_Small(i).VA1 = Format(Int(InData(k + 0) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VA1 = 0
                    End If
                    If InData(k + 1) <> &HFFFF Then
                        If InData(k + 1) > 10000 Then
                            MoreEventRecord_Small(i).VB1 = Format(Int(InData(k + 1) / 100) / 10, "0.0")
                        Else
                            MoreEventRecord_Small(i).VB1 = Format(Int(InData(k + 1) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VB1 = 0
                    End If
                    If InData(k + 2) <> &HFFFF Then
                        If InData(k + 2) > 10000 Then
                            MoreEventRecord_Small(i).VC1 = Format(Int(InData(k + 2) / 100) / 10, "0.0")
                        Else
                            MoreEventRecord_Small(i).VC1 = Format(Int(InData(k + 2) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VC1 = 0
                    End If

                    If InData(k + 3) <> &HFFFF Then
                        If InData(k + 3) > 10000 Then
                            MoreEventRecord_Small(i).VA2 = Format(Int(InData(k + 3) / 100) / 10, "0.0")   '自由判断显示数值位数
                        Else
                            MoreEventRecord_Small(i).VA2 = Format(Int(InData(k + 3) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VA2 = 0
                    End If
                    If InData(k + 4) <> &HFFFF Then
                        If InData(k + 4) > 10000 Then
                            MoreEventRecord_Small(i).VB2 = Format(Int(InData(k + 4) / 100) / 10, "0.0")
                        Else
                            MoreEventRecord_Small(i).VB2 = Format(Int(InData(k + 4) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VB2 = 0
                    End If
                    If InData(k + 5) <> &HFFFF Then
                        If InData(k + 5) > 10000 Then
                            MoreEventRecord_Small(i).VC2 = Format(Int(InData(k + 5) / 100) / 10, "0.0")
                        Else
                            MoreEventRecord_Small(i).VC2 = Format(Int(InData(k + 5) / 10) / 100, "0.00")
                        End If
                    Else
                        MoreEventRecord_Small(i).VC2 = 0
                    End If

                    ' Currents are raw/10 with one decimal; &HFFFF is read as 0 and shows "0.0".
                    MoreEventRecord_Small(i).IA = Format(IIf(InData(k + 6) <> &HFFFF, InData(k + 6), 0) / 10, "0.0")
                    MoreEventRecord_Small(i).IB = Format(IIf(InData(k + 7) <> &HFFFF, InData(k + 7), 0) / 10, "0.0")
                    MoreEventRecord_Small(i).IC = Format(IIf(InData(k + 8) <> &HFFFF, InData(k + 8), 0) / 10, "0.0")
                    MoreEventRecord_Small(i).IA2 = Format(IIf(InData(k + 9) <> &HFFFF, InData(k + 9), 0) / 10, "0.0")
                    MoreEventRecord_Small(i).IB2 = Format(IIf(InData(k + 10) <> &HFFFF, InData(k + 10), 0) / 10, "0.0")
                    MoreEventRecord_Small(i).IC2 = Format(IIf(InData(k + 11) <> &HFFFF, InData(k + 11), 0) / 10, "0.0")

                    ' Frequencies and power factors are raw/100 with two decimals.
                    MoreEventRecord_Small(i).频率1 = Format(IIf(InData(k + 12) <> &HFFFF, InData(k + 12), 0) / 100, "0.00")
                    MoreEventRecord_Small(i).频率2 = Format(IIf(InData(k + 13) <> &HFFFF, InData(k + 13), 0) / 100, "0.00")
                    MoreEventRecord_Small(i).功率因数 = Format(IIf(InData(k + 14) <> &HFFFF, InData(k + 14), 0) / 100, "0.00")
                    MoreEventRecord_Small(i).功率因数2 = Format(IIf(InData(k + 15) <> &HFFFF, InData(k + 15), 0) / 100, "0.00")
                    ' The high word (offset 17) × 65536 plus the low word (offset 16) forms one
                    ' 32-bit value, e.g. 1 and 10 give 65546. It goes through SharedFun.Cint32 and
                    ' is divided by 10. Either word equal to &HFFFF counts as 0.
                    MoreEventRecord_Small(i).功率 = Format(SharedFun.Cint32(CUInt(IIf(InData(k + 17) <> &HFFFF, InData(k + 17), 0) * 65536.0# + IIf(InData(k + 16) <> &HFFFF, InData(k + 16), 0))) / 10, "0.0")
                    MoreEventRecord_Small(i).功率2 = Format(SharedFun.Cint32(CUInt(IIf(InData(k + 19) <> &HFFFF, InData(k + 19), 0) * 65536.0# + IIf(InData(k + 18) <> &HFFFF, InData(k + 18), 0))) / 10, "0.0")
                    ' Word 20 carries both status codes: its low byte for S1 and its high byte
                    ' (next line) for S2.
                    MoreEventRecord_Small(i).S1电压情况 = IIf(InData(k + 20) <> &HFFFF, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(k + 20) And &HFF), 0)
                    MoreEventRecord_Small(i).S2电压情况 = IIf(InData(k + 20) <> &HFFFF, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, InData(k + 20) >> 8), 0)
                Next
                ' Progress reaches 100 only on success; unlike the Big read, no event is raised
                ' here.
                WorkMain_861.SetProgressBarValue(100)
                Return True
            End If
        Catch ex As Exception
            Return False

        Finally

        End Try
    End Function
    '清空自动切换记录
    Public Function ClearMoreEvent() As Boolean
        ' Clearing writes 0 to the count word and then the head word, each with code 6 and unit 0
        ' rather than ModAddr. The first failed write returns False without attempting the second.
        If ReadWriteData(0, 6, MoreEventAddr, 0, 0, -1, 100) = False Then
            Return False
        End If
        If ReadWriteData(0, 6, MoreEventAddr + 1, 0, 0, -1, 100) = False Then
            Return False
        End If
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function

    ''' <summary>
    ''' 18 labels in sample order; "PF" and "kW" each appear twice, once for each side.
    ''' </summary>
    Public Display_Item_C() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "IA1", "IB1", "IC1", "IA2", "IB2", "IC2", "Fre.1", "Fre.2", "PF", "PF", "kW", "kW"}

    ''' <summary>
    ''' Raised from the Finally block of ReadMoreEventlog_Big.
    ''' </summary>
    Public Event ReadMoreOverEvent_Big()

    ''' <summary>
    ''' Raised only after both header writes in ClearMoreEvent succeed.
    ''' </summary>
    Public Event Clear_MoreEvent()

End Module
