' Acts as a Modbus master over a serial port or USB report calls. ReadWriteData builds an 8-byte
' request with CRC, waits for a reply of fixed length, checks its CRC and unpacks big-endian
' 16-bit values into the shared InData array. Long register reads are split into frames, and
' failed frames are retried. Com_Hold marks the link busy during a call, and ComData_Err records
' the outcome. The remaining helpers pick text from three parallel language tables by Language and
' set LED or switch images from bits of RealTimeByteData.
Imports System.Threading

''' <summary>
''' HAT828 通讯与显示辅助：Modbus 读写、文字表取值、指示灯
''' </summary>
Module Common_828
    ''' <summary>
    ''' 操作COM口数据 ReadData
    ''' </summary>
    ''' 
    ''' <param name="ByteNum">回复数据的字节数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0, Optional ByVal BarValueStart As Integer = -1, Optional ByVal BarValueEnd As Integer = 100) As Boolean
        debugPrint("#############828 波特率" & COM.BaudRate, False)

        Dim CurrentLen As UInt16, TotalLen As UInt16,
            DataLen As UInt16, CycleNum As UInt16, BarValue As Integer, ReadOk As Boolean, ReTryNum As Int16,
        BeginNum As Byte, FrameLen As UInt16
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteData功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng, False)
        CycleNum = 0
        FrameLen = 0
        BeginNum = 3
        TotalLen = DataLeng
        ' Any runtime error jumps to err, which clears Com_Hold and returns the current ReadOk.
        On Error GoTo err
        Com_Hold = True '设置为通讯中，定时器才能发送数据

        ' The retry budget covers the whole call, not each frame, and is not refilled when a long
        ' read moves to its next chunk.
        If TestConnect Then
            ReTryNum = 1
        Else
            ReTryNum = 3
        End If
start:
        Dim DataList(), RxdBytes() As Byte, NowTicks As Long
        If USB_Com Then
            ' Over USB, the address byte is replaced by a rolling code from 1 to 255; 255 wraps to
            ' 0 and is then incremented to 1.
            CurrentLen = 93     '最大一帧长度(USB用93字节，COM(RS485)下是100字节)
            If YzCode = 255 Then
                YzCode = 0
            End If
            YzCode = YzCode + 1
            Addr = YzCode
        Else
            CurrentLen = 100     '最大一帧长度(USB用93字节，COM(RS485)下是100字节)
        End If
        ' Only function 3 is capped to one frame. For example, 1080 registers over COM go out as
        ' ten frames of 100 followed by one of 80.
        If DataLeng > CurrentLen And FunNum = 3 Then
            DataLen = CurrentLen

        Else
            DataLen = DataLeng
        End If


        ' During event-log reads, the bar advances 7 per frame (0, 7, … 84, 91) and then holds at
        ' 96, ignoring the passed range.
        If ComCmd.ReadEventLog = True Then
            '读历史事件记录 60多页 会导致界面卡顿 导致进度条走完有停住的状态， 导致切换语言时 触发读事件记录 这里做单独处理
            If BarValue < 90 Then
                BarValue = BarValue + 7
            Else
                BarValue = 96
            End If

            WorkMain_828.SetProgressBarValue(BarValue)
        Else
            ' Maps progress linearly onto the passed range. With range 0 to 90 and 1080 registers
            ' in total, CycleNum 500 gives 42; a negative start disables this.
            If BarValueStart >= 0 And BarValueEnd <= 100 Then
                BarValue = CInt((BarValueEnd - BarValueStart) * CycleNum / TotalLen + BarValueStart)
                WorkMain_828.SetProgressBarValue(BarValue)
            End If
        End If


        Do

            If ReTryNum < 3 Then debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "@@@@@@@@@@@@@@@@@@@@@@@@@@@ReadWriteData的ReTryNum值是" & ReTryNum, False)

            ' A 100 ms pause comes before every send, including retries.
            Thread.Sleep(100)

            ReadOk = False
            If Com_Err = True Then GoTo err
            ' Function 6 always has its reply length derived here, whatever ByteNum was passed.
            If FunNum = 6 Then '单个写寄存器功能码 
                ByteNum = 0
            End If

            If ByteNum = 0 Then

                ' A coil reply is address, function, count, data bytes and 2 CRC bytes. For
                ' example, 20 coils need 3 data bytes, giving 8 bytes.
                If FunNum = 1 Then
                    If DataLen <= 8 Then
                        ByteNum = 6
                    Else
                        If DataLen > 8 And DataLen <= 16 Then
                            ByteNum = 7
                        Else
                            ByteNum = DataLen \ 8 + IIf(DataLen Mod 8 <> 0, 1, 0) + 5
                        End If
                    End If
                    FrameLen = ByteNum - 5
                    BeginNum = 3
                ElseIf FunNum = 3 Or FunNum = 4 Then

                    ' A register reply is 5 bytes of framing plus 2 bytes per register, so 100
                    ' registers give 205 bytes.
                    ByteNum = DataLen * 2 + 5
                    FrameLen = ByteNum - 5
                    BeginNum = 3
                ElseIf FunNum = 5 Then
                    ' Single writes are echoed as 8 bytes, with the 2-byte value at offset 4.
                    ByteNum = 8
                    FrameLen = ByteNum - 6
                    BeginNum = 4
                ElseIf FunNum = 6 Then
                    ByteNum = 8
                    FrameLen = ByteNum - 6
                    BeginNum = 4
                End If
            Else
                ' When the caller supplies ByteNum, function 12 data starts at offset 2 after a
                ' 4-byte overhead; other codes assume a byte count at offset 2.
                If FunNum = 12 Then
                    FrameLen = ByteNum - 4
                    BeginNum = 2
                Else
                    FrameLen = ByteNum - 5
                    BeginNum = 3

                End If
            End If

            ' The request is address, function, start address high/low, length (or the written
            ' value) high/low, and CRC low then high. Chunks advance the start address by
            ' CycleNum.
            ReDim DataList(7)
            DataList(0) = Addr
            DataList(1) = FunNum
            DataList(2) = CByte((StartAddr + CycleNum) >> 8)
            DataList(3) = CByte((StartAddr + CycleNum) And &HFF)
            DataList(4) = CByte(DataLen >> 8)
            DataList(5) = CByte(DataLen And &HFF)

            ' The CRC accumulator is reset before each frame; Calc_CRC folds one byte at a time
            ' into CRCH and CRCL.
            CRCH = &HFF
            CRCL = &HFF
            Calc_CRC(DataList(0))
            Calc_CRC(DataList(1))
            Calc_CRC(DataList(2))
            Calc_CRC(DataList(3))
            Calc_CRC(DataList(4))
            Calc_CRC(DataList(5))

            DataList(6) = CRCL
            DataList(7) = CRCH
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteData" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & SharedFun.ByteArray2HexString(DataList), False)

            If USB_Com Then
                ' A zero return from WriteReport counts as a failed send and ends the call without
                ' retry.
                If WriteReport(DataList) = 0 Then
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteDataUSB发送数据失败", False)
                    GoTo err
                End If
            Else
                debugPrint("发送波特率" & COM.BaudRate, False)
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                ' Stale bytes are discarded so that the exact-count wait below only sees this
                ' reply.
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(DataList, 0, 8)
            End If

            ' If no reply length is known, the function returns right after sending.
            If ByteNum = 0 Then
                Return ReadOk

            End If

            ReDim RxdBytes(ByteNum - 1)
            NowTicks = Now.Ticks

            If USB_Com Then
                Do

                    ' A tick is 100 ns, so ReadReport is first tried after 110 ms and the wait
                    ' ends after 1 s. The CRC check below decides whether what arrived is usable.
                    If (Now.Ticks - NowTicks) > 1100000 AndAlso ReadReport(RxdBytes) Then

                        Exit Do
                    End If

                    If (Now.Ticks - NowTicks) > 100000000 \ 10 Then
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Usb超时接收", False)
                        Exit Do
                    End If

                    System.Windows.Forms.Application.DoEvents()
                Loop
            Else
                ' Waits until exactly ByteNum bytes are buffered, for at most 2 s, with DoEvents
                ' keeping the UI responsive.
                Do Until COM.BytesToRead = ByteNum
                    If (Now.Ticks - NowTicks) > 200000000 \ 10 Then Exit Do
                    System.Windows.Forms.Application.DoEvents()
                Loop
                If COM.BytesToRead = ByteNum Then
                    COM.Read(RxdBytes, 0, ByteNum)
                Else
                    'com口数据不对
                    ReTryNum = ReTryNum - 1
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Com口没有回数据", False)
                    ' A missing or short COM reply uses up one attempt and re-sends the same
                    ' frame.
                    If ReTryNum > 0 Then
                        Continue Do
                    Else
                        GoTo err
                    End If

                End If
            End If

            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteData收到数据" & vbTab & SharedFun.ByteArray2HexString(RxdBytes), False)

            If ReTryNum < 3 Then debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteData的ReTryNum值是" & ReTryNum, False)

            CRCH = &HFF
            CRCL = &HFF
            ' The CRC covers every byte except the trailing two, which must equal the computed low
            ' and high bytes.
            For X As UInt16 = 0 To ByteNum - 3
                Calc_CRC(RxdBytes(X))
            Next


            If FrameLen > 1 Then
                ' Grows InData without losing earlier chunks. Each chunk writes from index
                ' CycleNum, so after all chunks InData holds the whole read in order.
                ReDim Preserve InData(FrameLen / 2 - 1 + CycleNum)

                If RxdBytes(ByteNum - 2) = CRCL And RxdBytes(ByteNum - 1) = CRCH Then

                    For n As UInt16 = 0 To FrameLen - 1 Step 2
                        InData(n / 2 + CycleNum) = RxdBytes(n + BeginNum)

                        ' The high byte comes first: bytes 0x12 then 0x34 give 0x1234.
                        InData(n / 2 + CycleNum) = (InData(n / 2 + CycleNum) << 8) + RxdBytes(n + BeginNum + 1)
                    Next
                    ReadOk = True

                End If

            ElseIf FrameLen = 1 Then
                ' A single data byte, such as eight or fewer coils, is stored as InData(0).
                ReDim Preserve InData(0)
                If RxdBytes(ByteNum - 2) = CRCL And RxdBytes(ByteNum - 1) = CRCH Then
                    InData(0) = RxdBytes(BeginNum)
                    ReadOk = True
                End If
            End If


            If ReadOk Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "校验成功", False)
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "校验失败#######################################################################################################################", False)
            End If

            If ReadOk = False Then

                ' A CRC mismatch uses up one attempt; once none are left, the call fails.
                ReTryNum = ReTryNum - 1
                If ReTryNum > 0 Then
                    Continue Do
                Else
                    GoTo err
                End If

            Else
                Exit Do
            End If


        Loop


        ' Moves to the next chunk: the start offset grows by one frame, the remaining count
        ' shrinks, and ByteNum is reset so the next reply length is derived again.
        If DataLeng > CurrentLen And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then '8个继电器目前只有GW860-RN-C面板使用  一次读8个继电器
            CycleNum = CycleNum + CurrentLen
            DataLeng = DataLeng - CurrentLen
            ByteNum = 0
            GoTo start
        End If

err:
        ' Reached on success, on exhausted retries and on runtime errors; it leaves ComData_Err as
        ' the inverse of the result.
        If ReadOk = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False '设置为通讯空闲，定时器可以发送数据
        Return ReadOk
    End Function

    ''' <summary>
    ''' 获取显示的字符串，越界显示 "******"
    ''' </summary>
    Function GetDisplayStr(ByVal Str_C As String(), ByVal Str_TW As String(), ByVal Str_E As String(), ByVal Index As Integer) As String
        ' Bounds are checked against the simplified table only; a negative or too-large index
        ' gives "******".
        If Index < 0 Or Index > Str_C.Length - 1 Then
            Return "******"
        End If
        If Language = _Language.简体中文 Then
            Return Str_C(Index)
        ElseIf Language = _Language.繁体中文 Then
            Return Str_TW(Index)
        Else
            Return Str_E(Index)
        End If
    End Function

    Public Function Info(ByVal inftxt As ParaSet_828.info_Text) As String
        If Language = _Language.简体中文 Then
            Return ParaSet_828.info_Text_C(inftxt)
        ElseIf Language = _Language.繁体中文 Then
            Return ParaSet_828.info_Text_TW(inftxt)
        Else
            Return ParaSet_828.info_Text_E(inftxt)
        End If
    End Function

    ''' <summary>
    ''' 校准前按权限弹出密码输入
    ''' </summary>
    Public Sub ShowPassWordInPutAdjust()
        ' The password dialog is shown modally over Frm_MDI and only for Admin or AdjustConfig;
        ' other roles continue without it.
        If OperatePower = PowerType.Admin Or OperatePower = PowerType.AdjustConfig Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub

    ''' <summary>
    ''' RealTimeByteData(N) 第 N1 位为 1 时点亮；为 0 时 IsShow 显示灰灯，否则隐藏
    ''' </summary>
    Public Sub SetLed(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        ' When the bit is clear and IsShow is set, only the image is changed, and Visible stays as
        ' it was.
        If BitState(RealTimeByteData(N), N1) = True Then
            Pic.Visible = True
            Pic.Image = My.Resources.LED亮
        Else
            If IsShow Then
                Pic.Image = My.Resources.LED_Gray
            Else
                Pic.Visible = False
            End If
        End If
    End Sub

    Public Sub SetInput(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox)
        If BitState(RealTimeByteData(N), N1) Then
            Pic.Image = My.Resources.开关_合
        Else
            Pic.Image = My.Resources.开关_断
        End If
    End Sub

    Public Function BitState(ByVal Data As UInt16, ByVal D As UInt16) As Boolean
        ' The bit index is taken mod 16, so D = 17 tests bit 1. For example, Data 5 with D 2 gives
        ' (5 >> 2) And 1 = 1, which is True.
        Return IIf(((Data >> (D Mod 16)) And 1) = 1, True, False)
    End Function

    ''' <summary>
    ''' 输出口指示：RealTimeByteData(N) 第 N1 位为该输出口状态
    ''' （OptionValue 输出功能、OutPutType 常开/常闭，828 无按功能反相显示的数据，显示不随之改变）
    ''' </summary>
    Public Sub SetLedOutPut(ByVal OptionValue As UInt16, ByVal OutPutType As UInt16, ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        SetLed(N, N1, Pic, IsShow)
    End Sub

End Module
