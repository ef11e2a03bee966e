' Reads and clears an extended event log through ReadWriteData, using a register area that starts
' at MoreEventAddr. Two header words hold the record count and a wrap position. Each record is
' 1084 words: four header words (type, date, time) and then 60 snapshots of 18 words each.
' ReadMoreEventlog_Big decodes every record header into MoreEventRecord_Big, reorders the array
' and raises ReadMoreOverEvent_Big. ReadMoreEventlog_Small takes one record's stored address,
' skips its header and decodes the 60 snapshots into MoreEventRecord_Small. ClearMoreEvent zeroes
' the two log header words, and every read passes through the shared InData buffer.
Imports NorleNix
Imports NorleNix.Common

Module Mod_MoreEvent

    Public selectID As Integer

#Region "基本类型定义"
    ''' <summary>
    ''' Order of the four header words in a record, as ReadMoreEventlog_Big decodes them: word 0 is
    ''' the event type, word 1 holds year (low byte) and month (high byte), word 2 day and hour,
    ''' word 3 minute and second. 总数 = 4 is the header length that ReadMoreEventlog_Small skips.
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        事件 = 0
        年月
        日时
        分秒
        总数
    End Enum

    ''' <summary>
    ''' One decoded record header. MoreEvent_SmallAddr holds the record's first register, which is
    ''' the header itself, and ReadMoreEventlog_Small expects exactly that value as startAddr.
    ''' </summary>
    Public Structure _MoreEventRecord_Big
        Public EventType As String
        Public EventDate As String
        Public EventTime As String
        Public MoreEvent_SmallAddr As UInt32
    End Structure

    ''' <summary>
    ''' Word offsets inside one 18-word snapshot; 总数 = 18 is the stride between snapshots. Power
    ''' spans two words, low word first. The last word packs the S1 status in its low byte and the
    ''' S2 status in its high byte.
    ''' </summary>
    Enum enum_MoreEventRecord_Small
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

    ''' <summary>
    ''' Display strings for one snapshot. The two power words become one field and the packed status
    ''' word becomes two, so 18 words map to 18 fields.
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

#End Region

#Region "全局变量"

    Public MoreEventRecord_SmallAddr As UInt32
    ''' <summary>
    ''' Word 0 here is the record count and word 1 the wrap position used for ordering; record 0
    ''' starts two words later.
    ''' </summary>
    Public Const MoreEventAddr As UInt32 = 30000

    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    Public MoreEventRecord_Small() As _MoreEventRecord_Small

    ''' <summary>
    ''' Event names indexed by a record's type byte. The three tables keep the same 11-entry order
    ''' because GetDisplayStr receives all three together with the one index.
    ''' </summary>
    Public MoreEvent_C As String() = New String(10) {"自动执行MS1合闸", _
                                                         "自动执行MS2合闸", _
                                                         "自动执行主开关分闸", _
                                                         "保留", _
                                                       "自动执行BPS1合闸", _
                                                         "自动执行BPS2合闸", _
                                                         "自动执行旁路分闸", _
                                                         "保留", _
                                                         "保留", _
                                                         "保留", _
                                                         "保留"}
    Public MoreEvent_TW As String() = New String(10) {"自動執行MS1合閘", _
                                                     "自動執行MS2合閘", _
                                                     "自動執行主開關分閘", _
                                                     "保留", _
                                                    "自動執行BPS1合閘", _
                                                     "自動執行BPS2合閘", _
                                                     "自動執行旁路分閘", _
                                                     "保留", _
                                                     "保留", _
                                                     "保留", _
                                                     "保留"}
    Public MoreEvent_E As String() = New String(10) {"Auto MS1 Close", _
                                                     "Auto MS2 Close", _
                                                     "Auto Main Open", _
                                                     "Reserved", _
                                                    "Auto BPS1 Close", _
                                                     "Auto BPS2 Close", _
                                                     "Auto Bypass Open", _
                                                     "Reserved", _
                                                     "Reserved", _
                                                     "Reserved", _
                                                     "Reserved"}

    ''' <summary>
    ''' Column labels in the same order as the first 16 snapshot fields; kW is the combined two-word
    ''' power, and the voltage-status fields have no label here.
    ''' </summary>
    Public Display_Item_C As String() = New String(15) {"UA1", "UB1", "UC1", _
                                                                "UA2", "UB2", "UC2", _
                                                                "IA1", "IB1", "IC1", _
                                                                "IA2", "IB2", "IC2", _
                                                                "Fre.1", "Fre.2", "PF", _
                                                                "kW"}

#End Region


#Region "事件"

    ''' <summary>
    ''' Raised from the Finally block, so it fires after every ReadMoreEventlog_Big call: on
    ''' success, on an empty log, on a failed read and on an exception.
    ''' </summary>
    Public Event ReadMoreOverEvent_Big()

    ''' <summary>
    ''' Raised only after both log header words were written successfully.
    ''' </summary>
    Public Event Clear_MoreEvent()

#End Region

#Region "函数"

    ''==================================================================
    '' 函数名: ReadMoreEventlog_Big
    '' 功能描述: 从lcd上读取事件记录

    Public Function ReadMoreEventlog_Big() As Boolean


        Dim EventType As Byte
        Dim TotalRecordNum As Short '记录总条数
        Dim nowAddr As Short '就是指向记录清空标记后一个
        Dim RecordNum As Short

        ' Four header words plus 60 snapshots of 18 words (1080); this must agree with the read
        ' length and the +4 offset in ReadMoreEventlog_Small.
        Dim SingleRecoredLen As Integer = 1084

        Try
            SetProgressBarValue(20)

            If ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) = False Then

                ReadMoreEventlog_Big = False
                Exit Function

            End If

            SetProgressBarValue(40)

            TotalRecordNum = InData(0)
            nowAddr = InData(1)

            ' An empty log gives a zero-length array rather than Nothing, and still reports
            ' success.
            If TotalRecordNum = 0 Then

                ReDim MoreEventRecord_Big(-1)

                ReadMoreEventlog_Big = True
                Exit Function

            End If

            ReDim MoreEventRecord_Big(TotalRecordNum - 1)

            ' Only the four header words of each record are read here; snapshots are fetched
            ' later, one record at a time. Example: record 2 starts at 30000 + 2 + 1084 × 2 =
            ' 32170.
            For RecordNum = 0 To TotalRecordNum - 1

                If ReadWriteData(ModAddr, 3, MoreEventAddr + 2 + SingleRecoredLen * RecordNum, 4, 0, -1, 100) = False Then
                    ReadMoreEventlog_Big = False
                    Exit Function
                End If

                ' Progress starts at 40 and adds 10 for each record read, so the first record
                ' shows 50.
                SetProgressBarValue(40 + (RecordNum + 1) * 10)

                EventType = InData(0) 'byteNeed

                MoreEventRecord_Big(RecordNum).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EventType)

                ' Each word carries two byte fields, low byte first. Right(…, 2) keeps only the
                ' last two digits of each field.
                MoreEventRecord_Big(RecordNum).EventDate = "20" & Right(Format(InData(1) Mod 256, "00"), 2) & "-" & Right(Format((InData(1) >> 8), "00"), 2) & "-" & Right(Format(InData(2) Mod 256, "00"), 2)
                ' Example: InData(2) = &H0E05 and InData(3) = &H1E0A give hour 14, minute 10 and
                ' second 30, formatted "14:10:30".
                MoreEventRecord_Big(RecordNum).EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00")

                ' Same base address used for the header read above, so ReadMoreEventlog_Small can
                ' find the snapshots four words past it.
                MoreEventRecord_Big(RecordNum).MoreEvent_SmallAddr = MoreEventAddr + 2 + SingleRecoredLen * RecordNum

            Next

            SetProgressBarValue(95)

            ' With fewer than five records the whole array is reversed and nowAddr is ignored.
            If TotalRecordNum < 5 Then
                Array.Reverse(MoreEventRecord_Big)

            Else
                If nowAddr = 0 Then 'nowAddr指针0：eventRecord.then 0→N-1,pLastEvent指0,显示eventRecord.then N-1→0
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    ' The array is split at nowAddr and each part is reversed in place. Example: 5
                    ' records with nowAddr 2 give the order 1, 0, 4, 3, 2. If nowAddr is larger
                    ' than the count, Array.Reverse throws and the Catch returns False.
                    Array.Reverse(MoreEventRecord_Big, 0, nowAddr)
                    Array.Reverse(MoreEventRecord_Big, nowAddr, TotalRecordNum - nowAddr)
                End If
            End If

            ReadMoreEventlog_Big = True

        Catch ex As Exception
            ReadMoreEventlog_Big = False

        Finally
            RaiseEvent ReadMoreOverEvent_Big()

        End Try

    End Function


    ''' <summary>
    ''' Reads 18 × 60 = 1080 words in one call, starting four words after startAddr to skip the
    ''' header. If the read fails, MoreEventRecord_Small keeps its previous contents, because the
    ''' ReDim comes only after a successful read.
    ''' </summary>
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Dim I As Short
        Dim SmallRecordGroup As Integer = Enum_MoreEventRecord_Small.总数

        Try
            Dim Index As Integer
            If ReadWriteData(ModAddr, 3, startAddr + 4, SmallRecordGroup * 60, 0, 0, 90) = False Then
                ReadMoreEventlog_Small = False
                Exit Function
            End If

            ReDim MoreEventRecord_Small(59)

            For I = 0 To 59
                Index = I * 18

                ' 65535 marks a missing value and becomes "0". Above 10000, Int(v / 100) / 10
                ' keeps one decimal, so 23456 gives "23.4". Otherwise Int(v / 10) / 100 keeps two,
                ' so 2345 gives "2.34". Both truncate rather than round, and the five voltages
                ' below follow the same rule.
                If InData(Index + Enum_MoreEventRecord_Small.VA1) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VA1) > 10000 Then
                        MoreEventRecord_Small(I).VA1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VA1) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VA1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VA1) / 10) / 100, "0.00")
                    End If
                Else
                    ' Assigning the integer 0 stores the string "0", not "0.00".
                    MoreEventRecord_Small(I).VA1 = 0
                End If

                If InData(Index + Enum_MoreEventRecord_Small.VB1) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VB1) > 10000 Then
                        MoreEventRecord_Small(I).VB1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VB1) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VB1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VB1) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(I).VB1 = 0
                End If

                If InData(Index + Enum_MoreEventRecord_Small.VC1) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VC1) > 10000 Then
                        MoreEventRecord_Small(I).VC1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VC1) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VC1 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VC1) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(I).VC1 = 0
                End If

                If InData(Index + Enum_MoreEventRecord_Small.VA2) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VA2) > 10000 Then
                        MoreEventRecord_Small(I).VA2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VA2) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VA2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VA2) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(I).VA2 = 0
                End If

                If InData(Index + Enum_MoreEventRecord_Small.VB2) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VB2) > 10000 Then
                        MoreEventRecord_Small(I).VB2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VB2) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VB2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VB2) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(I).VB2 = 0
                End If

                If InData(Index + Enum_MoreEventRecord_Small.VC2) <> 65535 Then
                    If InData(Index + Enum_MoreEventRecord_Small.VC2) > 10000 Then
                        MoreEventRecord_Small(I).VC2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VC2) / 100) / 10, "0.0")
                    Else
                        MoreEventRecord_Small(I).VC2 = Format(Int(InData(Index + Enum_MoreEventRecord_Small.VC2) / 10) / 100, "0.00")
                    End If
                Else
                    MoreEventRecord_Small(I).VC2 = 0
                End If

                ' Currents are stored in tenths: 1234 gives "123.4", and 65535 is treated as 0 and
                ' gives "0.0".
                MoreEventRecord_Small(I).IA = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IA) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IA), 0)) / 10, "0.0")
                MoreEventRecord_Small(I).IB = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IB) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IB), 0)) / 10, "0.0")
                MoreEventRecord_Small(I).IC = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IC) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IC), 0)) / 10, "0.0")
                MoreEventRecord_Small(I).IA2 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IA2) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IA2), 0)) / 10, "0.0")
                MoreEventRecord_Small(I).IB2 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IB2) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IB2), 0)) / 10, "0.0")
                MoreEventRecord_Small(I).IC2 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.IC2) <> 65535, InData(Index + Enum_MoreEventRecord_Small.IC2), 0)) / 10, "0.0")
                ' Frequencies and power factor are stored in hundredths: 5000 gives "50.00".
                MoreEventRecord_Small(I).频率1 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.频率1) <> 65535, InData(Index + Enum_MoreEventRecord_Small.频率1), 0)) / 100, "0.00")
                MoreEventRecord_Small(I).频率2 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.频率2) <> 65535, InData(Index + Enum_MoreEventRecord_Small.频率2), 0)) / 100, "0.00")
                MoreEventRecord_Small(I).功率因数 = Format(CDbl(IIf(InData(Index + Enum_MoreEventRecord_Small.功率因数) <> 65535, InData(Index + Enum_MoreEventRecord_Small.功率因数), 0)) / 100, "0.00")
                ' Power is the high word × 65536 plus the low word, with either word treated as 0
                ' when it is 65535. The sum goes through CUInt and SharedFun.Cint32 and is then
                ' divided by 10. Example: high 1 and low 16 give 65552 before Cint32.
                MoreEventRecord_Small(I).功率 = Format(SharedFun.Cint32(CUInt(IIf(InData(Index + Enum_MoreEventRecord_Small.功率_高位) <> 65535, InData(Index + Enum_MoreEventRecord_Small.功率_高位), 0) * 65536.0 + IIf(InData(Index + Enum_MoreEventRecord_Small.功率_低位) <> 65535, InData(Index + Enum_MoreEventRecord_Small.功率_低位), 0))) / 10, "0.0")

                ' The low byte of the status word indexes the Volt_status1 tables for S1, and the
                ' high byte indexes the Volt_status2 tables for S2. A value of 65535 stores "0" in
                ' both fields.
                MoreEventRecord_Small(I).S1电压情况 = IIf(InData(Index + Enum_MoreEventRecord_Small.S1S2电压情况) <> 65535, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, InData(Index + Enum_MoreEventRecord_Small.S1S2电压情况) And &HFF), 0)
                MoreEventRecord_Small(I).S2电压情况 = IIf(InData(Index + Enum_MoreEventRecord_Small.S1S2电压情况) <> 65535, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, (InData(Index + Enum_MoreEventRecord_Small.S1S2电压情况) >> 8)), 0)

            Next

            ' Unlike ReadMoreEventlog_Big, no completion event is raised here.
            SetProgressBarValue(100)

            ReadMoreEventlog_Small = True

        Catch ex As Exception
            ' If an exception occurs after the ReDim, the array is left partly filled, with the
            ' later entries still empty.
            ReadMoreEventlog_Small = False

        Finally

        End Try

    End Function


    ''' <summary>
    ''' Zeroes the two log header words one at a time and stops at the first failed write. If only
    ''' the second write fails, the count is already zero. After a successful clear,
    ''' ReadMoreEventlog_Big finds a count of 0 and returns an empty array.
    ''' </summary>
    Public Function ClearMoreEvent() As Boolean

        If Not ReadWriteData(0, 6, MoreEventAddr, 0, 0, -1, 100) Then
            ClearMoreEvent = False
            Exit Function
        End If

        If Not ReadWriteData(0, 6, MoreEventAddr + 1, 0, 0, -1, 100) Then
            ClearMoreEvent = False
            Exit Function
        End If

        RaiseEvent Clear_MoreEvent()

        ClearMoreEvent = True
    End Function

#End Region


End Module
