' Exchanges register frames with the controller over either a serial port (COM) or USB reports
' (WriteReport/ReadReport), chosen by USB_Com. The frames follow the Modbus-RTU layout of address,
' function, start, count and CRC, low byte first, computed through Calc_CRC into the shared
' CRCH/CRCL. ReadWriteData splits long register reads into frames and stacks the decoded words in
' InData. ReadWritePic sends erase (function 9) and data-write (function 10) frames in pages, and
' WritePicture chains those calls to store PicDefine.PicData. Both exchanges hold Com_Hold True
' while they run, abort when Com_Err is set, and leave ComData_Err reflecting their last result.
' The remaining helpers choose language strings, set LED or switch images from bits of
' RealTimeByteData, and open the password dialog for permitted OperatePower levels.
Imports NorleNix
Imports System.Reflection
Imports System.Timers
Imports System.Text
Imports System.Threading
Imports System.Math

Public Module Common_835
    ''' <summary>
    ''' 操作COM口数据 ReadData
    ''' </summary>
    ''' 
    ''' <param name="ByteNum">回复数据的字节数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0, Optional ByVal BarValueStart As Integer = -1, Optional ByVal BarValueEnd As Integer = 100) As Boolean
        
        Dim CurrentLen As UInt16, TotalLen As UInt16,
            DataLen As UInt16, CycleNum As UInt16, BarValue As Integer, ReadOk As Boolean, ReTryNum As Int16,
        BeginNum As Byte, FrameLen As UInt16
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteData功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & DataLeng, False)
        CycleNum = 0
        FrameLen = 0
        BeginNum = 3
        TotalLen = DataLeng
        ' Any runtime error jumps to err with ReadOk as it stands. That path also clears Com_Hold
        ' and sets ComData_Err.
        On Error GoTo err
        Com_Hold = True '设置为通讯中，定时器才能发送数据

        ' The retry budget is set once, before the start label. All chunks of one split read share
        ' it: with three tries, one bad reply in chunk 1 leaves only two more for the chunks after
        ' it.
        If TestConnect Then
            ReTryNum = 1
        Else
            ReTryNum = 3
        End If
start:
        Dim DataList(), RxdBytes() As Byte, NowTicks As Long
        If USB_Com Then
            CurrentLen = 93     '最大一帧长度(USB用93字节，COM(RS485)下是100字节)
            ' Over USB the address byte is replaced by a rolling counter running 1 to 255.
            ' Example: YzCode 255 wraps to 0 and is then incremented, so the next frame goes out
            ' with address 1.
            If YzCode = 255 Then
                YzCode = 0
            End If
            YzCode = YzCode + 1
            Addr = YzCode
        Else
            CurrentLen = 100     '最大一帧长度(USB用93字节，COM(RS485)下是100字节)
        End If
        ' Only function 3 is capped per frame: 93 registers over USB, 100 over serial. Other
        ' functions send the full DataLeng in one frame.
        If DataLeng > CurrentLen And FunNum = 3 Then
            DataLen = CurrentLen

        Else
            DataLen = DataLeng
        End If


        ' During event-log reads, progress does not follow the register count. It steps by 7 per
        ' chunk from 0 (0, 7 … 84, 91) and then stays at 96.
        If ComCmd.ReadEventLog = True Then
            '读历史事件记录 60多页 会导致界面卡顿 导致进度条走完有停住的状态， 导致切换语言时 触发读事件记录 这里做单独处理
            If BarValue < 90 Then
                BarValue = BarValue + 7
            Else
                BarValue = 96
            End If

            WorkMain_835.SetProgressBarValue(BarValue)
        Else
            If BarValueStart >= 0 And BarValueEnd <= 100 Then
                ' Progress is the fraction of registers already requested. Example: BarValueStart
                ' 0, BarValueEnd 100, TotalLen 250 and CycleNum 200 give 80.
                BarValue = CInt((BarValueEnd - BarValueStart) * CycleNum / TotalLen + BarValueStart)
                WorkMain_835.SetProgressBarValue(BarValue)
            End If
        End If


        Do

            If ReTryNum < 3 Then debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "@@@@@@@@@@@@@@@@@@@@@@@@@@@ReadWriteData的ReTryNum值是" & ReTryNum, False)

            ' A 100 ms pause comes before every send, including each retry and each chunk.
            Thread.Sleep(100)

            ReadOk = False
            If Com_Err = True Then GoTo err
            If FunNum = 6 Then '单个写寄存器功能码 
                ByteNum = 0
            End If

            ' When the caller passes 0, the reply length comes from the function code. FrameLen
            ' counts the data bytes and BeginNum is their offset. Example: function 3 with 10
            ' registers gives ByteNum 25 and FrameLen 20, with data in bytes 3–22 and the CRC in
            ' bytes 23–24. Function 1 needs ceil(n/8) data bytes, so 12 coils give 7. Functions 5
            ' and 6 expect an 8-byte echo whose 2-byte value starts at byte 4.
            If ByteNum = 0 Then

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

                    ByteNum = DataLen * 2 + 5
                    FrameLen = ByteNum - 5
                    BeginNum = 3
                ElseIf FunNum = 5 Then
                    ByteNum = 8
                    FrameLen = ByteNum - 6
                    BeginNum = 4
                ElseIf FunNum = 6 Then
                    ByteNum = 8
                    FrameLen = ByteNum - 6
                    BeginNum = 4
                End If
            Else
                ' A caller-given ByteNum is taken as the full reply size. Function 12 replies
                ' carry a 2-byte header, all others a 3-byte header, and each ends in 2 CRC bytes.
                If FunNum = 12 Then
                    FrameLen = ByteNum - 4
                    BeginNum = 2
                Else
                    FrameLen = ByteNum - 5
                    BeginNum = 3

                End If
            End If

            ReDim DataList(7)
            DataList(0) = Addr
            DataList(1) = FunNum
            ' Offsetting by CycleNum makes each chunk ask for the block that follows the previous
            ' one.
            DataList(2) = CByte((StartAddr + CycleNum) >> 8)
            DataList(3) = CByte((StartAddr + CycleNum) And &HFF)
            DataList(4) = CByte(DataLen >> 8)
            DataList(5) = CByte(DataLen And &HFF)

            ' CRCH/CRCL are shared module state. They are reseeded to FF FF before each frame
            ' because Calc_CRC accumulates into them.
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
                ' A USB send failure ends the call at once, without spending a retry.
                If WriteReport(DataList) = 0 Then
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteDataUSB发送数据失败", False)
                    GoTo err
                End If
            Else
                debugPrint("发送波特率" & COM.BaudRate, False)
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                ' Discarding both buffers keeps stray bytes from an earlier exchange from counting
                ' toward the exact reply length awaited below.
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(DataList, 0, 8)
            End If

            ' Functions with no computed reply length return False right after sending; no reply
            ' is awaited.
            If ByteNum = 0 Then
                Return ReadOk

            End If

            ReDim RxdBytes(ByteNum - 1)
            ' Ticks are 100 ns units. USB polls ReadReport only after 110 ms (1,100,000 ticks) and
            ' gives up after 1 s. A USB timeout is not counted as a retry; the code goes on to the
            ' CRC check with whatever RxdBytes holds.
            NowTicks = Now.Ticks

            If USB_Com Then
                Do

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
                ' Serial waits up to 2 s for exactly ByteNum buffered bytes. A reply with more
                ' bytes never matches and ends as a timeout.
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
                    If ReTryNum > 0 Then
                        ' Continue Do re-sends the same chunk, because CycleNum and DataLen are
                        ' unchanged.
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
            ' The CRC covers everything except the last two bytes. It is compared low byte first
            ' against those two bytes.
            For X As UInt16 = 0 To ByteNum - 3
                Calc_CRC(RxdBytes(X))
            Next


            If FrameLen > 1 Then
                ' ReDim Preserve sizes InData to CycleNum plus this frame's words, keeping earlier
                ' chunks. Example: the second USB chunk of function 3 (CycleNum 93, FrameLen 186)
                ' makes InData 186 words long.
                ReDim Preserve InData(FrameLen / 2 - 1 + CycleNum)

                If RxdBytes(ByteNum - 2) = CRCL And RxdBytes(ByteNum - 1) = CRCH Then

                    ' Data bytes are paired big-endian: each word is (high byte << 8) + low byte.
                    For n As UInt16 = 0 To FrameLen - 1 Step 2
                        InData(n / 2 + CycleNum) = RxdBytes(n + BeginNum)

                        InData(n / 2 + CycleNum) = (InData(n / 2 + CycleNum) << 8) + RxdBytes(n + BeginNum + 1)
                    Next
                    ReadOk = True

                End If

            ElseIf FrameLen = 1 Then
                ' A one-byte payload shrinks InData to a single element, discarding any earlier
                ' contents.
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

                ' A CRC mismatch costs one retry from the shared budget, like a missing reply.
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


        ' Continues with the next chunk while registers remain beyond the cap; functions 1, 5 and
        ' 6 never split. Example: USB function 3 for 200 registers sends 93 at offset 0, 93 at
        ' offset 93, then 14 at offset 186. Resetting ByteNum makes each chunk recompute its reply
        ' size.
        If DataLeng > CurrentLen And FunNum <> 1 And FunNum <> 5 And FunNum <> 6 Then '8个继电器目前只有GW860-RN-C面板使用  一次读8个继电器
            CycleNum = CycleNum + CurrentLen
            DataLeng = DataLeng - CurrentLen
            ByteNum = 0
            GoTo start
        End If

err:
        If ReadOk = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False '设置为通讯空闲，定时器可以发送数据
        Return ReadOk
    End Function
    ''' <summary>
    ''' 获取显示的字符串
    ''' </summary>
    ''' 
    ''' <param name="Index"></param><param name="Str"></param><returns></returns>
    ''' <remarks> </remarks>
    Function GetDisplayStr(ByVal Str_C As String(), ByVal Str_TW As String(), ByVal Str_E As String(), ByVal Index As Integer)

        ' Only Str_C's length is checked and negative indexes are not, so the three arrays are
        ' expected to match in length.
        If Index > Str_C.Length - 1 Then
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

    ''' <summary>
    ''' 操作COM口数据 ReadData  
    ''' </summary>
    ''' 
    ''' <param name="Addr"></param><param name="FunNum"></param><param name="StartAddr"></param><param name="ByteLen">写入数据的长度 对应工程参数数据里的 DataLen</param><param name="ByteStr">写入的数据</param><returns></returns>
    ''' <remarks>写数据和回复数据的长度一样 使用后面TotleDL是为了避免写一个比较长的参数会把一个开机图片写坏</remarks>
    Public Function ReadWritePic(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As ULong, ByVal ByteLen As Integer, Optional ByVal ByteStr As String = "0", Optional ByVal BarValueStart As Integer = -1, Optional ByVal BarValueEnd As Integer = 100) As Boolean
        debugPrint("#######开机界面操作", False)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWritePic功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr, False)

        ' BeginNum is used here as the attempt counter (3), not as a data offset. It is not reset
        ' at Start, so all pages share those three attempts.
        Dim CurrentLen As UInt16, ReData() As Byte, X As UInt16, CycleNum As UInt16, ReadOk As Boolean, BarValue As UInt16,
         BeginNum As Byte, FrameLen As Byte, Len As UInt16, TotalDL As Integer, BarInit As Integer, TotalLen As UInt16
        Dim i As UInt16
        ReDim ReData(0)
        FrameLen = 0
        BeginNum = 3
        FrameLen = 3
        CycleNum = 0
        Len = 52
        BarValue = 0
        TotalDL = ByteLen
        BarInit = 0
        TotalLen = ByteLen
        Com_Hold = True
Start:

        If ComCmd.WritePicture Then  '定时器触发开机 读完一遍 然后写开机画面
        End If
        ' USB pages are 52 bytes and sent with address and YzCode 0. Serial pages use the 240
        ' bytes given in the existing note.
        Len = 240 '用240的原因是因为网友的屏的cpu最大只能接受240的数据  共8页数据  每页30K
        If USB_Com Then
            Len = 52
            Addr = 0
            YzCode = 0
        End If
        ' CurrentLen is the smaller of the page size and the bytes still to send.
        If ByteLen > Len Then
            CurrentLen = Len
        Else
            CurrentLen = CInt(ByteLen)
        End If

        '进度
        If BarValueStart >= 0 And BarValueEnd <= 100 Then

            ' Same progress formula as ReadWriteData, using the bytes already sent (CycleNum) over
            ' TotalLen.
            BarValue = (BarValueEnd - BarValueStart) * CycleNum / TotalLen + BarValueStart
            WorkMain_835.SetProgressBarValue(BarValue)

        End If
' Retries jump back here and resend the same page, because CycleNum and ByteLen are unchanged.
err1:
        ComCmd.WritePicture = False  '防止进度条的重入
        If Com_Err Then
            GoTo err2
        End If

        ' The erase frame has a 4-byte big-endian address and a 2-byte length from CurrentLen,
        ' followed by the CRC. The ByteLen value the caller passes goes out in that length field.
        If FunNum = 9 Then   '擦除Flash的功能号
            'FunNum = 9表示擦除功能号
            ReDim ReData(9)
            ReData(0) = Addr
            ReData(1) = FunNum
            ReData(2) = CByte(StartAddr >> 24)
            ReData(3) = CByte((StartAddr >> 16) And &HFF)
            ReData(4) = CByte((StartAddr >> 8) And &HFF)
            ReData(5) = CByte(StartAddr And &HFF)
            ReData(6) = CByte(CurrentLen >> 8)
            ReData(7) = CByte(CurrentLen And &HFF)

            CRCH = &HFF
            CRCL = &HFF
            X = 0
            For X = 0 To 7
                Calc_CRC(ReData(X))
            Next
            ReData(8) = CRCL
            ReData(9) = CRCH
        ElseIf FunNum = 10 Then '写数据的功能号
            ' The write frame has a 7-byte header, then CurrentLen data bytes, then the CRC: 9 +
            ' CurrentLen bytes in all. Example: a 240-byte page is a 249-byte frame with the CRC
            ' at bytes 247 and 248.
            ReDim ReData(7 + CurrentLen + 1) '一个起始符 1个地址 1个功能号+2个地址+1个长度 n字节返回 2个字节（CRC校验）
            ReData(0) = Addr
            ReData(1) = FunNum
            ReData(2) = CByte(StartAddr + CycleNum >> 24)
            ReData(3) = CByte((StartAddr + CycleNum >> 16) And &HFF)
            ReData(4) = CByte((StartAddr + CycleNum >> 8) And &HFF)
            ReData(5) = CByte((StartAddr + CycleNum) And &HFF)
            ReData(6) = CByte(CurrentLen)

            If CurrentLen = 0 Then
                ReData(7) = "&h" & ByteStr.Substring(2 * CycleNum, 2)
            ElseIf CurrentLen >= 1 Then
                For i = 0 To CurrentLen - 1
                    ' Each data byte comes from two hex characters of ByteStr at position
                    ' 2·(CycleNum + i). On the second 240-byte page, byte 0 comes from characters
                    ' 480–481. ByteStr must therefore hold 2·(CycleNum + CurrentLen) characters.
                    ReData(7 + i) = "&h" & ByteStr.Substring((2 * i) + (CycleNum * 2), 2)

                Next
            End If
            CRCH = &HFF
            CRCL = &HFF
            'CurrentLen = 0 时只需校验地址 +功能号+2个字节起始地址+1个字节的长度
            For X = 0 To 6 + CurrentLen
                Calc_CRC(ReData(X))
            Next

            ReData(7 + CurrentLen) = CRCL
            ReData(8 + CurrentLen) = CRCH
        End If

        ' From the second page on, ByteLen is smaller than TotalDL, and the bar shows the share
        ' already written. Example: TotalDL 480 with ByteLen 240 gives 50.
        If TotalDL <> 0 And TotalDL <> ByteLen Then
            BarInit = 100 - ByteLen * 100 / TotalDL
            WorkMain_835.SetProgressBarValue(BarInit)

            debugPrint("ByteLen数值" & ByteLen, False)
            debugPrint("TotalDL数值" & TotalDL, False)
        End If

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWritePic发送数据" & vbTab & SharedFun.ByteArray2HexString(ReData), False)

        '#数据发送
        If USB_Com Then
            If WriteReport(ReData) = 0 Then
                GoTo err2
            End If
        Else
            COM.WriteTimeout = 1000
            COM.ReadTimeout = 2000
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(ReData, 0, ReData.Length)
        End If
        '#处理串口接收的数据  

        '#这个主要是用来兼容采集板(新开机画面的时候主控向显示器发送升级指令出现噪声导致板子出现接收的数据不对的情况 ，软件不会判断失败),处理不干净导致65反馈过的数据和55反馈过的数据不对导致 判断失败的情况
        If ContrMonitorSofVersionNum >= 19 Then
            If FunNum = 9 Then
                ReDim ReData(10)
            ElseIf FunNum = 10 Then
                ReDim ReData(10)
            End If
        Else
            If FunNum = 9 Then
                ReDim ReData(9)
            ElseIf FunNum = 10 Then
                ReDim ReData(8)
            End If
        End If

 
        Dim NowTicks As Long = Now.Ticks
        If USB_Com Then
            Do
                If ReadReport(ReData) Then
 
                    ' An all-zero USB reply in bytes 1–6 is read once more after 200 ms. The
                    ' second read is then used as it stands.
                    If ReData(1) = 0 And ReData(2) = 0 And ReData(3) = 0 And ReData(4) = 0 And ReData(5) = 0 And ReData(6) = 0 Then
                        Thread.Sleep(200)
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWritePic 收到全0数据, 则等待200ms再接收一次", False)
                        ReadReport(ReData)
                    End If
 
                    Exit Do
                End If

                ' Both links time out after 20,000,000 ticks, which is 2 s.
                If (Now.Ticks - NowTicks) > 1000000 * 20 Then
                    debugPrint("接收超时", False)
                    Exit Do
                End If

                System.Windows.Forms.Application.DoEvents()
            Loop
        Else

            Do Until COM.BytesToRead = ReData.Length
                If (Now.Ticks - NowTicks) > 1000000 * 20 Then
                    debugPrint("接收超时", False)
                    Exit Do
                End If

                System.Windows.Forms.Application.DoEvents()
            Loop

            If COM.BytesToRead = ReData.Length Then
                COM.Read(ReData, 0, ReData.Length)
            Else
                'com口数据不对
                BeginNum = BeginNum - 1
                ' A serial timeout uses one of the three attempts and resends the page through
                ' err1.
                If BeginNum > 0 Then
                    GoTo err1
                Else
                    GoTo err2
                End If
            End If

        End If

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWritePic收到数据" & vbTab & SharedFun.ByteArray2HexString(ReData), False)

        CRCH = &HFF
        CRCL = &HFF

        For X = 0 To ReData.Length - 3
            Calc_CRC(ReData(X))
        Next

        ' From version 19 on, acceptance looks only at bytes 6–8 being 02 55 AA; the CRC computed
        ' above is not compared.
        If ContrMonitorSofVersionNum >= 19 Then
            If ReData(6) = &H2 And ReData(7) = &H55 And ReData(8) = &HAA Then
                ReadOk = True
            Else
                BeginNum = BeginNum - 1
                If BeginNum > 0 Then
                    GoTo err1
                Else
                    GoTo err2
                End If
            End If
        Else
            ' Before version 19, write replies are accepted without a CRC check, while erase
            ' replies must match the CRC.
            If FunNum = 10 Or (ReData(ReData.Length - 2) = CRCL And ReData(ReData.Length - 1) = CRCH) Then
                ReadOk = True

            Else
                'com口数据不对
                BeginNum = BeginNum - 1
                If BeginNum > 0 Then
                    GoTo err1
                Else
                    GoTo err2
                End If
            End If
        End If
        '# 开机写一页完后  开始写下一页
        If ByteLen > Len Then

            CycleNum = CycleNum + Len
            ByteLen = ByteLen - Len
            GoTo Start
        End If

err2:
        If ReadOk = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If

        Com_Hold = False
        Return ReadOk
    End Function

    ''' <summary>
    ''' One-shot receive timer: Elapsed raises Tmr_Rxd_Flag and disables the timer. Elapsed runs on
    ''' a thread-pool thread unless a SynchronizingObject is set.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New System.Timers.Timer

    Public Sub Tmr_Rxd_Tick(sender As Object, e As EventArgs) Handles Tmr_Rxd.Elapsed
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub


    ''' <summary>
    ''' The enum value is the index into whichever of the three language arrays matches
    ''' Common.Language.
    ''' </summary>
    Public Function Info(ByVal inftxt As ParaSet_835.info_Text) As String
        If Language = _Language.简体中文 Then
            Return ParaSet_835.info_Text_C(inftxt)
        ElseIf Language = _Language.繁体中文 Then
            Return ParaSet_835.info_Text_TW(inftxt)
        Else
            Return ParaSet_835.info_Text_E(inftxt)
        End If

    End Function




    ''' <summary>
    ''' Builds one hex string from PicData, two characters per element, row by row. It then erases
    ''' and writes in a fixed order: two erases at the first address, the first 2048 bytes, an erase
    ''' at the second address (2048 higher), the remainder, and a final erase there. The first
    ''' failed step returns 0, which converts to False. More than 2048 bytes of data are needed,
    ''' since Right with a negative length throws.
    ''' </summary>
    Public Function WritePicture() As Boolean  '固定240字节为单位
        Dim aa As Integer, b As Integer, StrPic As String
        WorkMain_835.SetProgressBarValue(0) '进度
        StrPic = ""

        For aa = 0 To PicDefine.PicData.GetLength(0) - 1
            For b = 0 To PicDefine.PicData.GetLength(1) - 1
                ' Right("0" + Hex(x), 2) pads single digits to two characters and keeps only the
                ' last two hex digits of larger values.
                StrPic = StrPic & Right("0" + Hex(PicDefine.PicData(aa, b)), 2)
            Next

        Next
        '由于一开始写入的数据的时候 就是固定的240个字节为单位的 所以前面会写前面写 后面的数据 下面会写后面的数据


        If Not ReadWritePic(0, 9, 134479872, 0) Then Return 0
        Thread.Sleep(100)
        If Not ReadWritePic(0, 9, 134479872, 1) Then Return 0
        Thread.Sleep(100)

        Dim Data1 = Left(StrPic, 4096)
        If Not ReadWritePic(0, 10, 134479872, (Len(Data1) / 2), Data1) Then Return 0
        Thread.Sleep(100)
        If Not ReadWritePic(0, 9, 134481920, 1) Then Return 0
        Thread.Sleep(100)
        Dim Data2 = Right(StrPic, Len(StrPic) - 4096)
        If Not ReadWritePic(0, 10, 134481920, Len(Data2) / 2, Data2) Then Return 0
        Thread.Sleep(100)
        If Not ReadWritePic(0, 9, 134481920, 2) Then Return 0

        WorkMain_835.SetProgressBarValue(-1)
        Return 1

    End Function

    ''' <summary>
    ''' 填充数据
    ''' </summary>
    ''' 
    ''' <param name="N1"></param><param name="N"></param><param name="Pic"></param><remarks></remarks>
    Public Sub SetLed(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        ' The LED shows lit when bit N1 of word N is set. When the bit is clear, IsShow swaps in
        ' the gray image; it does not make a hidden box visible again.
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
    ''' <summary>
    ''' Shows the closed-switch image when bit N1 of word N is set, and the open-switch image
    ''' otherwise.
    ''' </summary>
    Public Sub SetInput(ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox)

        If BitState(RealTimeByteData(N), N1) Then
            Pic.Image = My.Resources.开关_合
        Else
            Pic.Image = My.Resources.开关_断
        End If

    End Sub
    ''' <summary>
    ''' D is reduced modulo 16, so D 17 tests bit 1. Example: Data &amp;H0005 with D 2 gives (5
    ''' &gt;&gt; 2) And 1 = 1, which is True.
    ''' </summary>
    Public Function BitState(ByVal Data As UInt16, ByVal D As UInt16) As Boolean
        Return IIf(((Data >> (D Mod 16)) And 1) = 1, True, False)
    End Function

    ''' <summary>
    ''' The comparison flips the sense for type 1 only. Example: type 2 with the bit set compares
    ''' True = True and lights the LED, while type 2 with the bit clear follows the IsShow branch.
    ''' </summary>
    Public Sub SetLedOutPut(ByVal OptionValue As UInt16, ByVal OutPutType As UInt16, ByVal N As UInt16, ByVal N1 As UInt16, ByRef Pic As PictureBox, Optional ByVal IsShow As Boolean = False)
        ' 有效类型 1 为常闭输出（OutputAv），该位为 0 时输出有效，指示灯亮
        If BitState(RealTimeByteData(N), N1) = (OutPutType <> 1) Then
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





    ''' <summary>
    ''' The dialog is shown modally over Frm_MDI only for Admin or AdjustConfig. Any other level
    ''' returns without showing it.
    ''' </summary>
    Public Sub ShowPassWordInPutAdjust()
        If OperatePower = PowerType.Admin Or OperatePower = PowerType.AdjustConfig Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub

    Public Sub ShowPassWordInPutClearHistory()
        ' Clearing history is offered to Admin alone.
        If OperatePower = PowerType.Admin Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub

    Public Sub ShowPassWordInPutWConfig()
        ' Writing configuration allows Admin or WriteConfig; every other level skips the dialog.
        If OperatePower = PowerType.Admin Or OperatePower = PowerType.WriteConfig Then
            Common.inPw.TopMost = True
            Common.inPw.ShowDialog(Frm_MDI)
        End If
    End Sub



End Module
