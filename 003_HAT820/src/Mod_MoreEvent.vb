' Reads the controller's switching-event log into module arrays for display, and can clear it.
' ReadMoreEventlog_Big first reads the event count and a start index from registers 30000 and
' 30001. It then reads a 4-register header for each event, with records spaced 904 registers
' apart, decodes the type, date and time, stores where each record starts, and reorders the list.
' ReadMoreEventlog_Small takes one of those stored addresses and decodes the 60 sample rows that
' follow the header. ClearMoreEvent zeroes the count and index registers. Every method takes its
' results from the shared InData buffer filled by ReadWriteData, so each read must be consumed
' before the next request.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Public Module Mod_MoreEvent
    ''' <summary>
    ''' Raised from the Finally block of ReadMoreEventlog_Big, so listeners hear it after every
    ''' attempt, whether the read succeeded, failed or threw.
    ''' </summary>
    Public Event ReadMoreOverEvent_Big()
    ''' <summary>
    ''' Raised by ClearMoreEvent only after both register writes succeed.
    ''' </summary>
    Public Event Clear_MoreEvent()

    ''' <summary>
    ''' Word offsets within one event header as it lands in InData: the type word, then three words
    ''' that each pack two fields with the first field in the low byte; 总数 equals the 4 registers
    ''' read per event.
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        事件
        年月
        日时
        分秒
        总数
    End Enum

    ''' <summary>
    ''' Word offsets within one 15-word sample row; 总数 is 15 and must equal iEventSize in
    ''' ReadMoreEventlog_Small, which strides InData by that amount. Power spans two words, low word
    ''' first, and the last word carries S1 status in its low byte and S2 status in its high byte.
    ''' </summary>
    Enum enum_MoreEventRecord_Small
        VA1
        VB1
        VC1
        VA2
        VB2
        VC2
        IA
        IB
        IC
        频率1
        频率2
        功率因数
        功率_低位
        功率_高位
        S1S2电压情况
        总数
    End Enum

    ''' <summary>
    ''' One decoded event header; MoreEvent_SmallAddr holds the header's register address, which is
    ''' later passed to ReadMoreEventlog_Small, and that method skips the 4 header words itself.
    ''' </summary>
    Structure _MoreEventRecord_Big
        Dim EventType As String
        Dim EventDate As String
        Dim EventTime As String
        Dim MoreEvent_SmallAddr As UInt32
    End Structure

    ''' <summary>
    ''' One decoded sample row; every field is already formatted text, and "0" is shown wherever the
    ''' raw word was 0xFFFF.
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
        Dim 频率1 As String
        Dim 频率2 As String
        Dim 功率因数 As String
        Dim 功率 As String
        Dim S1电压情况 As String
        Dim S2电压情况 As String
    End Structure

    Public selectID As Integer

    'the 100 event from latest to oldest 
    Public MoreEventRecord_Big() As _MoreEventRecord_Big

    'store the starting addr of event
    Public MoreEventRecord_SmallAddr As UInt32
    ''' <summary>
    ''' Base register of the log; the methods below write the literals 30000 and 30001 instead of
    ''' this constant, so a change here must be mirrored there.
    ''' </summary>
    Public Const MoreEventAddr As UInt32 = 30000

    Public MoreEventRecord_Small() As _MoreEventRecord_Small

    '事件DI
    Public MoreEvent_C As String() = {"自动执行分闸", "自动执行S1合闸", "自动执行S2合闸", "保留", "手动操作按键分闸", "手动操作按键S1合闸", "手动操作按键S2合闸", "保留",
                                "遥控操作按键分闸", "遥控操作按键S1合闸", "遥控操作按键S2合闸", "保留"}
    ''' <summary>
    ''' The three name tables are parallel, 12 entries each in the same order, and GetDisplayStr
    ''' receives all three together with one index.
    ''' </summary>
    Public MoreEvent_TW As String() = {"自動执行切離", "自動执行S1投入", "自動执行S2投入", "保留", "手動操作按键切離", "手動操作按键S1投入", "手動操作按键S2投入", "保留",
                             "遥控操作按键切離", "遥控操作按键S1投入", "遥控操作按键S2投入", "保留"}
    Public MoreEvent_E As String() = {"Auto Action Open", "Auto Action S1 Close", "Auto Action S2 Close", "Reserved", "Manual Key Open", "Manual Key S1 Close", "Manual Key S2 Close", "Reserved",
                            "Remote Key Open", "Remote Key S1 Close", "Remote Key S2 Close", "Reserved"}
    Public Display_Item_C As String() = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "Fre.1", "Fre.2"}

    '读取最近100次事件
    Public Function ReadMoreEventlog_Big() As Boolean
        Dim m_ErrorMessage As String


        ' Registers per stored event: a 4-word header plus 60 rows of 15 words, so 904 = 4 + 900.
        ' Record i starts at 30002 + 904*i, which puts record 2 at 31810.
        Const iEventLen As UInt32 = 904

        Dim ReadFailed As Boolean = True

        Dim m_res As Boolean


        Dim strMessage_C As String
        Dim iEventInfo As Byte
        Dim i As Int16
        Dim TotalNum As Int16
        Dim StartIndex As Int16

        Try
            SetProgressBarValue(20)

            '读取相关信息
            m_res = ReadWriteData(ModAddr, 3, 30000, 2, 0, -1, 100)
            If m_res = False Then
                ReadMoreEventlog_Big = False
                Exit Function
            End If

            SetProgressBarValue(40)

            ' Word 0 of the 2-register read is the number of stored events, and word 1 is the
            ' start index used for the reordering at the end.
            TotalNum = InData(0)
            StartIndex = InData(1)


            ' An empty log yields a zero-length array and True, so callers get an array to bind
            ' rather than Nothing; the Finally block still raises ReadMoreOverEvent_Big.
            If (TotalNum = 0) Then
                ReDim MoreEventRecord_Big(-1)
                ReadMoreEventlog_Big = True
                Exit Function
            End If


            ReDim MoreEventRecord_Big(0 To (TotalNum - 1))

            For i = 0 To (TotalNum - 1)
                ' Reads only the 4 header words of record i; the 900 sample words are left for
                ' ReadMoreEventlog_Small.
                m_res = ReadWriteData(ModAddr, 3, CType(30000 + 2 + iEventLen * i, UInt16), 4, 0, -1, 100)
                If m_res = False Then
                    ReadMoreEventlog_Big = False
                    Exit Function
                End If

                SetProgressBarValue(40 + 10 * (i + 1))

                ' Word 0, narrowed to a byte, selects the entry in the three parallel event-name
                ' tables.
                iEventInfo = CType(InData(0), Byte)

                strMessage_C = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, iEventInfo)


                MoreEventRecord_Big(i).EventType = CType(strMessage_C, String)

                ' Builds the date as "20" plus the low byte of word 1, then its high byte, then
                ' the low byte of word 2, each formatted to two digits; Right(…, 2) keeps only the
                ' last two digits of any larger value, so 123 gives "23".
                MoreEventRecord_Big(i).EventDate = _
                  "20" + Microsoft.VisualBasic.Right(Format(InData(1) Mod 256, "00"), 2) + "-" + _
                  Microsoft.VisualBasic.Right(Format(CType(InData(1) >> 8, UInt16), "00"), 2) + "-" + _
                  Microsoft.VisualBasic.Right(Format(InData(2) Mod 256, "00"), 2)

                ' The time takes the high byte of word 2 and both bytes of word 3; for example,
                ' word 3 = 0x1E0A gives minutes 10 and seconds 30, so the result reads "HH:10:30".
                MoreEventRecord_Big(i).EventTime = _
                      Format(CType(InData(2) >> 8, UInt16), "00") _
                    + ":" _
                    + Format(InData(3) Mod 256, "00") _
                    + ":" _
                    + Format(CType(InData(3) >> 8, UInt16), "00")

                ' Stores the same header address just read (30002 + 904*i), so this value can be
                ' handed straight to ReadMoreEventlog_Small.
                MoreEventRecord_Big(i).MoreEvent_SmallAddr = CType(30002 + iEventLen * i, UInt32)
            Next

            SetProgressBarValue(95)

            ' Reading Version 3.12 Only Read 5 items
            If TotalNum < 5 Then
                ' With fewer than 5 records, or a start index of 0, the whole list is reversed.
                Array.Reverse(MoreEventRecord_Big)
            ElseIf StartIndex = 0 Then
                Array.Reverse(MoreEventRecord_Big)
            Else
                ' Otherwise each side of StartIndex is reversed in place, and the two halves keep
                ' their positions; for example, 5 records with StartIndex 2 end in the order 1, 0,
                ' 4, 3, 2.
                Array.Reverse(MoreEventRecord_Big, 0, StartIndex)
                Array.Reverse(MoreEventRecord_Big, StartIndex, TotalNum - StartIndex)
            End If

            ReadMoreEventlog_Big = True

        Catch ex As Exception
            ' Any exception, including one raised while decoding, reports False; records already
            ' filled remain in the array.
            ReadMoreEventlog_Big = False
            Exit Function

        Finally

            RaiseEvent ReadMoreOverEvent_Big()
        End Try

    End Function

    '读取一次事件
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Dim m_ErrorMessage As String = ""

        Dim ReadFailed As Boolean

        Dim m_res As Boolean

        Dim i As Int16, iPosition As Integer

        ' Words per sample row; all 60 rows are fetched in one request of 900 registers.
        Const iEventSize As Integer = 15

        Try

            ' Skips the 4 header words, so startAddr should be a MoreEvent_SmallAddr value; the
            ' register address is narrowed to UInt16 before sending.
            m_res = ReadWriteData(ModAddr, 3, CType(startAddr + 4, UInt16), CType(iEventSize * 60, UInt16), 0, 0, 90)

            If m_res = False Then
                ReadMoreEventlog_Small = False
                Exit Function
            End If

            ' Sized to 60 rows, however many samples the device actually recorded.
            ReDim MoreEventRecord_Small(59)

            For i = 0 To 59
                iPosition = i * iEventSize

                ' A word of 0xFFFF marks an empty reading and is shown as "0"; the voltages are
                ' shown as raw integers without scaling.
                MoreEventRecord_Small(i).VA1 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VA1) <> &HFFFFI, _
                            InData(iPosition + enum_MoreEventRecord_Small.VA1), 0))
                MoreEventRecord_Small(i).VB1 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VB1) <> &HFFFFI, _
                           InData(iPosition + enum_MoreEventRecord_Small.VB1), 0))
                MoreEventRecord_Small(i).VC1 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VC1) <> &HFFFFI, _
                           InData(iPosition + enum_MoreEventRecord_Small.VC1), 0))
                MoreEventRecord_Small(i).VA2 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VA2) <> &HFFFFI, _
                           InData(iPosition + enum_MoreEventRecord_Small.VA2), 0))
                MoreEventRecord_Small(i).VB2 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VB2) <> &HFFFFI, _
                          InData(iPosition + enum_MoreEventRecord_Small.VB2), 0))
                MoreEventRecord_Small(i).VC2 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.VC2) <> &HFFFFI, _
                          InData(iPosition + enum_MoreEventRecord_Small.VC2), 0))
                ' Currents are scaled by 1/10, so 153 gives "15.3"; frequencies and power factor
                ' below are scaled by 1/100, so 5002 gives "50.02".
                MoreEventRecord_Small(i).IA = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.IA) <> &HFFFFI, _
                            InData(iPosition + enum_MoreEventRecord_Small.IA), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IB = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.IB) <> &HFFFFI, _
                            InData(iPosition + enum_MoreEventRecord_Small.IB), 0) / 10, "0.0")
                MoreEventRecord_Small(i).IC = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.IC) <> &HFFFFI, _
                            InData(iPosition + enum_MoreEventRecord_Small.IC), 0) / 10, "0.0")
                MoreEventRecord_Small(i).频率1 = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.频率1) <> &HFFFFI, _
                             InData(iPosition + enum_MoreEventRecord_Small.频率1), 0) / 100, "0.00")
                MoreEventRecord_Small(i).频率2 = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.频率2) <> &HFFFFI, _
                           InData(iPosition + enum_MoreEventRecord_Small.频率2), 0) / 100, "0.00")
                MoreEventRecord_Small(i).功率因数 = Format(IIf(InData(iPosition + enum_MoreEventRecord_Small.功率因数) <> &HFFFFI, _
                            InData(iPosition + enum_MoreEventRecord_Small.功率因数), 0) / 100, "0.00")
                ' Power combines the high word times 65536 with the low word, treating either word
                ' as 0 when it is 0xFFFF, then divides by 10; for example, high 1 and low 100 give
                ' 65636, shown as "6563.6".
                MoreEventRecord_Small(i).功率 = Format(Cint32(CUInt(IIf(InData(iPosition + enum_MoreEventRecord_Small.功率_高位) <> &HFFFFI, _
                                        InData(iPosition + enum_MoreEventRecord_Small.功率_高位), 0) * 65536.0 + _
                            IIf(InData(iPosition + enum_MoreEventRecord_Small.功率_低位) <> &HFFFFI, _
                                InData(iPosition + enum_MoreEventRecord_Small.功率_低位), 0))) / 10, "0.0")
                ' S1 status comes from the low byte and S2 status from the high byte of the same
                ' word; a word of 0xFFFF yields "0" for both.
                MoreEventRecord_Small(i).S1电压情况 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFFI, _
                            GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, (InData(iPosition + enum_MoreEventRecord_Small.S1S2电压情况) And &HFF)), 0))
                MoreEventRecord_Small(i).S2电压情况 = CStr(IIf(InData(iPosition + enum_MoreEventRecord_Small.S1S2电压情况) <> &HFFFFI, _
                            GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, CType(InData(iPosition + enum_MoreEventRecord_Small.S1S2电压情况) >> 8, UInt16)), 0))

            Next
            ReadMoreEventlog_Small = True

            ' The bar reaches 100 only on success; a failed read leaves it wherever the caller
            ' last set it.
            SetProgressBarValue(100)

        Catch ex As Exception
            ReadMoreEventlog_Small = False


            Exit Function
        Finally

        End Try
    End Function

    '清事件
    Public Function ClearMoreEvent() As Boolean
        ' Zeroes the count word, then the start-index word, both read by ReadMoreEventlog_Big. It
        ' uses function 6 at device address 0 rather than ModAddr. If the first write fails, the
        ' second write and the event are both skipped.
        If Not ReadWriteData(0, 6, 30000, 0, 0, -1, 100) Then
            Return False
        End If
        If Not ReadWriteData(0, 6, 30001, 0, 0, -1, 100) Then
            Return False
        End If

        RaiseEvent Clear_MoreEvent()
        Return True
    End Function

End Module
