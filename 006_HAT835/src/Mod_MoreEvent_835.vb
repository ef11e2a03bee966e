''' <summary>
''' Reads an event log from the device's registers in two stages and clears it. ReadMoreEventlog_Big
''' reads the record count and start index from the two registers at MoreEventAddr. It then reads
''' the 4-register header of each 1204-register block, decodes each header into MoreEventRecord_Big,
''' keeps the block's address and orders the entries by start index. ReadMoreEventlog_Small takes
''' such an address and decodes the 60 sub-records that follow the header into
''' MoreEventRecord_Small. Every read goes through ReadWriteData and is parsed from the shared
''' InData buffer right after it succeeds, so a parse must never follow another read. ClearMoreEvent
''' zeroes the two summary registers and raises Clear_MoreEvent.
''' </summary>
Public Module Mod_MoreEvent_835
    Public selectID As Integer '界面选择的ID，0表示未选


    Enum enum_MoreEventRecord_Big
        事件
        年月
        日时
        分秒
        总数
    End Enum
    ''' <summary>
    ''' One summary row per event; MoreEvent_SmallAddr is the start of that event's register block,
    ''' the value later handed to ReadMoreEventlog_Small.
    ''' </summary>
    Structure _MoreEventRecord_Big
        Dim EventType As String '报警事件类型文字描述
        Dim EventDate As String '报警事件发生日期
        Dim EventTime As String '报警事件发生时间
        Dim MoreEvent_SmallAddr As UInt32
    End Structure
    'SOE(报警事件)记录地址
    Public MoreEventRecord_SmallAddr As UInt32
    ''' <summary>
    ''' Register MoreEventAddr holds the record count and the next one holds the start index; event
    ''' blocks begin two registers later.
    ''' </summary>
    Public Const MoreEventAddr As UInt32 = 30000
    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    Event ReadMoreOverEvent_Big()
    '读取更多事件-记录概要信息
    Public Function ReadMoreEventlog_Big() As Boolean
        Dim i As Short
        ' Each block is a 4-register header followed by 60 sub-records of 20 registers (4 + 1200 =
        ' 1204), which matches the read in ReadMoreEventlog_Small.
        Dim MemBlock As Integer = 1204
        Try
            WorkMain_835.SetProgressBarValue(20)
            If ReadWriteData(NorleNix.Common.ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) = False Then
                ReadMoreEventlog_Big = False
                Exit Function
            End If
            WorkMain_835.SetProgressBarValue(40)
            Dim recordnumber As Short = InData(0)
            Dim startID As Short = InData(1)

            ' An empty log yields an empty array and True; because this exit is inside Try, the
            ' Finally block still raises ReadMoreOverEvent_Big, as it does on every failure path.
            If recordnumber = 0 Then
                ReDim MoreEventRecord_Big(-1)
                ReadMoreEventlog_Big = True
                Exit Function
            End If

            ReDim MoreEventRecord_Big(recordnumber - 1)

            Dim EventType As Byte
            For i = 0 To recordnumber - 1
                If ReadWriteData(NorleNix.Common.ModAddr, 3, CUShort(MoreEventAddr + 2 + MemBlock * i), 4, 0, -1, 100) = False Then
                    ReadMoreEventlog_Big = False
                    Exit Function
                End If
                WorkMain_835.SetProgressBarValue(40 + 10 * (i + 1))
                EventType = CByte(InData(Enum_MoreEventRecord_Big.事件))
                MoreEventRecord_Big(i).EventType = GetDisplayStr(MoreEvent_C, MoreEvent_TW, MoreEvent_E, EventType)
                ' The date is packed as low byte and high byte: 年月 = &H0518 gives year "20" & "24"
                ' and month "05", and the low byte of 日时 gives the day. Right(…, 2) keeps only two
                ' digits per part.
                MoreEventRecord_Big(i).EventDate = "20" & Right(Format(InData(Enum_MoreEventRecord_Big.年月) Mod 256, "00"), 2) & "-" & Right(Format(InData(Enum_MoreEventRecord_Big.年月) >> 8, "00"), 2) & "-" & Right(Format(InData(Enum_MoreEventRecord_Big.日时) Mod 256, "00"), 2)
                ' The hour is the high byte of 日时; the minute and second are the low and high
                ' bytes of 分秒.
                MoreEventRecord_Big(i).EventTime = Format(InData(Enum_MoreEventRecord_Big.日时) >> 8, "00") & ":" & Format(InData(Enum_MoreEventRecord_Big.分秒) Mod 256, "00") & ":" & Format(InData(Enum_MoreEventRecord_Big.分秒) >> 8, "00")
                MoreEventRecord_Big(i).MoreEvent_SmallAddr = MoreEventAddr + 2 + MemBlock * i
            Next i
            WorkMain_835.SetProgressBarValue(95)
            ' With fewer than 5 records, or with startID 0, the whole array is reversed. Otherwise
            ' each part split at startID is reversed on its own: with 5 records and startID 2,
            ' order 0,1,2,3,4 becomes 1,0,4,3,2.
            If recordnumber < 5 Then
                Array.Reverse(MoreEventRecord_Big)
            Else
                If startID = 0 Then
                    Array.Reverse(MoreEventRecord_Big)
                Else
                    Array.Reverse(MoreEventRecord_Big, 0, startID)
                    Array.Reverse(MoreEventRecord_Big, startID, (recordnumber - startID))
                End If
            End If
            ReadMoreEventlog_Big = True
        Catch ex As Exception
            ReadMoreEventlog_Big = False
        Finally
            RaiseEvent ReadMoreOverEvent_Big()
        End Try
    End Function
    'SOE小记录
    Public MoreEventRecord_Small() As _MoreEventRecord_Small
    Enum enum_MoreEventRecord_Small
        VA1
        VB1
        VC1
        VA2
        VB2
        VC2
        保留6
        保留7
        保留8
        频率1
        频率2
        保留11
        保留12
        保留13
        S1S2电压情况
        VA3
        VB3
        VC3
        频率3
        S3电压情况
        总数
    End Enum
    Structure _MoreEventRecord_Small
        Dim VA1 As String
        Dim VB1 As String
        Dim VC1 As String
        Dim VA2 As String
        Dim VB2 As String
        Dim VC2 As String
        Dim 频率1 As String
        Dim 频率2 As String
        Dim S1电压情况 As String
        Dim S2电压情况 As String
        Dim VA3 As String
        Dim VB3 As String
        Dim VC3 As String
        Dim 频率3 As String
        Dim S3电压情况 As String
    End Structure

    ''' <summary>
    ''' Three parallel lists, one per display language, with the same order; the event type byte
    ''' from the header selects the entry through GetDisplayStr.
    ''' </summary>
    Public MoreEvent_C() As String = {"自动执行QS1合闸", "自动执行QS2合闸", "自动执行QS3合闸", "自动执行QTIE1合闸", "自动执行QTIE2合闸"}
    Public MoreEvent_TW() As String = {"自動執行QS1合閘", "自動執行QS2合閘", "自動執行QS3合閘", "自動執行QTIE1合閘", "自動執行QTIE2合閘"}
    Public MoreEvent_E() As String = {"Auto ActionQS1 Close", "Auto ActionQS2 Close", "Auto ActionQS3 Close", "AutoActionQTIE1Close", "AutoActionQTIE2Close"}

    Public Display_Item_C() As String = {"UA1", "UB1", "UC1", "UA2", "UB2", "UC2", "UA3", "UB3", "UC3", "Fre.1", "Fre.2", "Fre.3"}

    '读取SOE小记录
    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Dim j As Short
        Dim baseAddr As Integer
        Dim NumRecords As Integer = 20
        Try
            ' Skips the 4 header registers and reads 20 × 60 = 1200 registers, the rest of one
            ' 1204-register block.
            If ReadWriteData(NorleNix.Common.ModAddr, 3, CUShort(startAddr + 4), CUShort(NumRecords * 60), 0, 0, 90) = False Then
                ReadMoreEventlog_Small = False
                Exit Function
            End If
            ReDim MoreEventRecord_Small(59)
            For j = 0 To 59
                ' 总数 is 20, so sub-record j starts at InData(j * 20). Reserved slots 6–8 and 11–13
                ' are read but not decoded.
                baseAddr = j * Enum_MoreEventRecord_Small.总数 '本条记录基地址
                ' A register value of 65535 means no data and is shown as 0.
                MoreEventRecord_Small(j).VA1 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VA1) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VA1), 0)
                MoreEventRecord_Small(j).VB1 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VB1) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VB1), 0)
                MoreEventRecord_Small(j).VC1 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VC1) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VC1), 0)
                MoreEventRecord_Small(j).VA2 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VA2) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VA2), 0)
                MoreEventRecord_Small(j).VB2 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VB2) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VB2), 0)
                MoreEventRecord_Small(j).VC2 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VC2) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VC2), 0)
                ' Frequency is stored in hundredths: 5000 becomes "50.00".
                MoreEventRecord_Small(j).频率1 = Format(IIf(InData(baseAddr + Enum_MoreEventRecord_Small.频率1) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.频率1), 0) / 100, "0.00")
                MoreEventRecord_Small(j).频率2 = Format(IIf(InData(baseAddr + Enum_MoreEventRecord_Small.频率2) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.频率2), 0) / 100, "0.00")
                ' One register holds two status codes: the low byte is S1 and the high byte is S2,
                ' and each is looked up in its own table.
                MoreEventRecord_Small(j).S1电压情况 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.S1S2电压情况) <> 65535, GetDisplayStr(Volt_status1_C, Volt_status1_TW, Volt_status1_E, (InData(baseAddr + Enum_MoreEventRecord_Small.S1S2电压情况) And 255)), 0) 'S1 电压
                MoreEventRecord_Small(j).S2电压情况 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.S1S2电压情况) <> 65535, GetDisplayStr(Volt_status2_C, Volt_status2_TW, Volt_status2_E, CUShort(InData(baseAddr + Enum_MoreEventRecord_Small.S1S2电压情况) >> 8)), 0) 'S2 电压

                MoreEventRecord_Small(j).VA3 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VA3) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VA3), 0)
                MoreEventRecord_Small(j).VB3 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VB3) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VB3), 0)
                MoreEventRecord_Small(j).VC3 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.VC3) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.VC3), 0)

                MoreEventRecord_Small(j).频率3 = Format(IIf(InData(baseAddr + Enum_MoreEventRecord_Small.频率3) <> 65535, InData(baseAddr + Enum_MoreEventRecord_Small.频率3), 0) / 100, "0.00")
                MoreEventRecord_Small(j).S3电压情况 = IIf(InData(baseAddr + Enum_MoreEventRecord_Small.S3电压情况) <> 65535, GetDisplayStr(Volt_status3_C, Volt_status3_TW, Volt_status3_E, InData(baseAddr + Enum_MoreEventRecord_Small.S3电压情况) And 255), 0)
            Next j
            ' Unlike the summary read, this read raises no completion event; the caller learns the
            ' outcome only from the return value.
            WorkMain_835.SetProgressBarValue(100)
            ReadMoreEventlog_Small = True
        Catch ex As Exception
            ReadMoreEventlog_Small = False
        Finally
        End Try
    End Function
    '清空事件记录
    Event Clear_MoreEvent()
    ''' <summary>
    ''' Zeroing the count register and then the start-index register empties the log for the next
    ''' ReadMoreEventlog_Big. The second write is sent only if the first succeeds, and
    ''' Clear_MoreEvent is raised only when both succeed.
    ''' </summary>
    Public Function ClearMoreEvent() As Boolean
        If ReadWriteData(NorleNix.Common.ModAddr, 6, MoreEventAddr, 0, 0, -1, 100) = False Then Return False
        If ReadWriteData(NorleNix.Common.ModAddr, 6, MoreEventAddr + 1, 0, 0, -1, 100) = False Then Return False
        RaiseEvent Clear_MoreEvent()
        Return True
    End Function
End Module
