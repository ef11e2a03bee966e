Option Strict Off
Option Explicit On
Imports NorleNix.Common
Module NewReadWriteFont
    Public CommonNum As Integer
    Public CommonAddr As UInt64 = 15000
    Public AddFontAddr As UInt64 = 20000
    Public Chinese_Addr As UInt64 = 134465536
    Public AddFontUum As Integer
    Public AddFontUumMax As Integer
    Public CommonStr As String
    Public AddFontStr As String
    Public CommonUcode As String
    Public AddFontUcode As String
    Public NewByteNum As String = ""
    Public NewRestore_ZK As Boolean
    Public NewReWriteZK As Boolean
    Public NewRestore_BZZK As Boolean
    Public NewLangString_WriteZk As Boolean
    Public zkFlag As Boolean


    Function ReadUnicode() As Boolean
        Dim i As Integer
        Dim CharNum As Integer
        Dim HighZeor As Boolean
        Dim HighFFFF As Boolean
        Dim s As String
        If Not ReadWriteData(ModAddr, 3, CommonAddr, 1, 0, -1, 100) Then Return False
        ' When the stored count is 0, CommonStr keeps its previous value.
        If InData(0) > 0 Then
            CommonNum = InData(0)
            If Not ReadWriteData(ModAddr, 3, CommonAddr + 1, CommonNum, 0, -1, 100) Then Return False
            CommonStr = ""
            For i = 0 To CommonNum - 1
                CommonStr = CommonStr & ChrW(InData(i))
            Next
        End If
        If Not readAddFont() Then Return False
        If Not checkNewFont() Then Return False
        Return True
    End Function

    Function readAddFont() As Boolean
        Dim i As Integer
        Dim HighZeor As Boolean
        Dim HighFFFF As Boolean
        Dim s As String

        If Not ReadWriteData(ModAddr, 3, AddFontAddr, 4, 0, -1, 100) Then Return False
        ' A count above the stored maximum is treated as invalid data.
        If InData(1) > InData(3) Then
            AddFontUum = 0
            AddFontStr = ""
            AddFontUcode = ""
            Return False
        End If
        AddFontUum = InData(1)
        AddFontUumMax = InData(3)
        AddFontStr = ""
        AddFontUcode = ""
        If AddFontUum > 0 Then
            If Not ReadWriteData(ModAddr, 3, AddFontAddr + 4, AddFontUum, 0, -1, 100) Then Return False
            For i = 0 To AddFontUum - 1
                If InData(i) <> 0 Then HighZeor = True
                If InData(i) <> 65535 Then HighFFFF = True
                '0413转化为4位16进制字符
                s = Hex(InData(i) + 65536)
                s = Mid(s, 2, 4)
                AddFontUcode = AddFontUcode & s
                AddFontStr = AddFontStr & ChrW(InData(i))
            Next
            ' A list that is all 0 or all FFFF is treated as empty memory, and the count is reset.
            If Not HighZeor Or Not HighFFFF Then
                AddFontUum = 0
                AddFontStr = ""
                AddFontUcode = ""
                Return False
            End If
        End If
        Return True
    End Function

    Function checkNewFont() As Boolean
        Dim returnV As Integer
        If AddFontUum > 0 Then
            '检查字库
            returnV = CheckZK()
            ' CheckZK returns 1 when the glyphs match, 0 when the link fails, and 2 when they
            ' differ. Only a link failure makes this function return False.
            If returnV = 1 Then
                NewReWriteZK = False
            ElseIf returnV = 0 Then
                Return False
            Else
                '字库不正确是否重写字库
                Dim answer As MsgBoxResult
                answer = MsgBox(Info(ParaSet_881.info_Text.字库不正确是否重写字库),
                        MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
                If answer = MsgBoxResult.Ok Then '确认，则重新写字库
                    If NewZK_Write() Then
                        NewReWriteZK = False
                        MsgBox(Info(ParaSet_881.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
                    Else
                        NewReWriteZK = True
                        MsgBox(Info(ParaSet_881.info_Text.写字库失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
                    End If
                ElseIf answer = MsgBoxResult.Cancel Then
                    ' beforeWrite refuses any write while this flag is set.
                    NewReWriteZK = True '用户取消则标记为必须要重写
                End If
            End If
        End If
        Return True
    End Function


    Public readzkList As New List(Of Byte)
    Public bzzkList As New List(Of Byte)
    Function CheckZK() As Integer
        Dim i As Integer
        Dim Str As String
        Dim TailFontStr As String
        Dim DataNum As Integer
        Dim DatabzzkNum As Integer
        Dim bzzkCount As Integer
        Dim readzkCount As Integer
        ''清除数据
        bzzkList.Clear()
        ' ReadWriteZiKuNew appends every received frame to readzkList, so both lists must start
        ' empty for the comparison to line up.
        readzkList.Clear()

        If AddFontUum < 5 Then
            Str = ""
            For i = 1 To AddFontUum
                Str = Str & GetZiku(AscW(Mid(AddFontStr, i, 1)))
            Next
            DatabzzkNum = Len(Str) / 2
            For i = 1 To DatabzzkNum
                bzzkList.Add("&H" & Mid(Str, (i - 1) * 2 + 1, 2))
            Next
            ' A glyph is 24 bytes, so the read length is AddFontUum * 48 hex characters. GetZiku
            ' must return that many characters per glyph, or the counts differ and the check
            ' reports a mismatch.
            If Not ReadWriteZiKuNew(ModAddr, 11, Chinese_Addr, AddFontUum * 24 * 2) Then Return 0
        Else
            TailFontStr = Right(AddFontStr, 5)
            Str = ""
            For i = 1 To 5
                Str = Str & GetZiku(AscW(Mid(TailFontStr, i, 1)))
            Next
            DatabzzkNum = Len(Str) / 2
            For i = 1 To DatabzzkNum
                bzzkList.Add("&H" & Mid(Str, (i - 1) * 2 + 1, 2))
            Next
            ' Only the last five glyphs are compared, at 24 bytes each. With AddFontUum = 7 the
            ' read starts at Chinese_Addr + 48 and takes 240 hex characters, which is 120 bytes.
            If Not ReadWriteZiKuNew(ModAddr, 11, Chinese_Addr + (AddFontUum - 5) * 24, 240) Then Return 0
        End If

        If readzkList.Count = bzzkList.Count Then
            For i = 0 To bzzkList.Count - 1
                If bzzkList(i) <> readzkList(i) Then
                    Return 2
                End If
            Next
            Return 1
        Else
            Return 2
        End If
    End Function

    Function NewZK_Write() As Boolean
        Dim ReWriteZK As Boolean
        Dim i As Integer
        Try
            ReWriteZK = False
            ' With no added characters, nothing is sent and the call counts as success.
            If Len(NewReadWriteFont.AddFontStr) = 0 Then Return True  '没有写字库则保存
            ' Each of up to three attempts erases again before writing. The codes are written only
            ' after the glyphs succeed.
            For i = 0 To 2
                If Not ClrFlashZK_New() Then
                    Continue For
                End If
                If Not WriteFlashZK_New() Then
                    Continue For
                End If
                ReWriteZK = True
                Exit For
            Next
            '写入UCODE
            If ReWriteZK Then
                ReWriteZK = False
                For i = 0 To 2
                    If Not WriteUcode_New() Then
                        Continue For
                    End If
                    ReWriteZK = True
                    Exit For
                Next
                Return ReWriteZK
            End If
            Return False
        Catch ex As Exception
            Return False
        Finally
            ' This always rereads the characters and rechecks the glyphs, even after an early
            ' return. A mismatch found there can prompt the user again.
            Call ReadUnicode()
        End Try

    End Function

    Function ClrFlashZK_New() As Boolean
        Dim i As Integer
        ' The four erase calls step through the memory in 2048-byte offsets from Chinese_Addr.
        If Not ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr, 0) Then Return False
        For i = 0 To 3 '分4次擦除
            If Not ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr + 2048 * i, 1) Then Return False
        Next
        Return True

    End Function
    Function WriteFlashZK_New() As Boolean
        Dim j As UShort
        Dim n As UShort
        NewByteNum = ""
        For j = 1 To Len(AddFontStr)
            NewByteNum = NewByteNum + GetZiku(AscW(Mid(AddFontStr, j, 1)))
        Next
        If Not ReadWriteZiKuNew(ModAddr, 10, Chinese_Addr, Len(NewByteNum), NewByteNum) Then Return False
        If Not ReadWriteZiKuNew(ModAddr, 9, Chinese_Addr, 2) Then Return False
        Return True
    End Function
    Function WriteUcode_New() As Boolean

        ' The codes go first and the count last, so a failed code write leaves the stored count
        ' unchanged.
        If Not ReadWriteZiKuNew(ModAddr, 10, AddFontAddr + 8, Len(AddFontUcode), AddFontUcode) Then

            Return False
        End If
        If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, Len(AddFontStr), 0, -1, 100) Then
            Return False
        End If

        Return True
    End Function
    Sub monitorCheck()
        Dim ReWriteZK As Boolean
        Dim i As Integer
        ' Each request flag is reset before its work runs, so a failed restore is not retried on
        ' the next call.
        If NewRestore_ZK And Not NewRestore_BZZK Then
            NewRestore_ZK = False
            If NewZK_Write() Then
                MsgBox(Info(ParaSet_881.info_Text.恢复成功), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            Else
                MsgBox(Info(ParaSet_881.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            End If
        End If
        If NewRestore_BZZK Then
            NewRestore_BZZK = False
            ' Zeroing the count and erasing make up the reset to an empty font memory.
            If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0, 0, -1, 100) Then
                MsgBox(Info(ParaSet_881.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            End If

            If ClrFlashZK_New() Then
                MsgBox(Info(ParaSet_881.info_Text.恢复成功), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
                NewReWriteZK = False
            Else
                MsgBox(Info(ParaSet_881.info_Text.恢复失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            End If
            Call ReadUnicode()
        End If
    End Sub

    Function beforeWrite()

        If NewReWriteZK Then
            MsgBox(Info(ParaSet_881.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
            Return False
        End If
        ' Over the limit the write is always refused. ClearZK only offers to empty the font
        ' memory.
        If Len(AddFontStr) > AddFontUumMax Then
            If Not ClearZK() Then Return False
            Return False
        End If
        Return True
    End Function

    Function ClearZK() As Boolean
        Dim answer As MsgBoxResult
        Dim ok As Boolean
        Dim i As Integer
        answer = MsgBox(Info(ParaSet_881.info_Text.字库超限), MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
        If answer = MsgBoxResult.Ok Then
            ' The count is zeroed before the erase, so the stored codes stop being used before
            ' their glyphs are removed.
            If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0, 0, -1, 100) Then

                MsgBox(Info(ParaSet_881.info_Text.清空字库失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
                Return False
            End If
            ok = False
            For i = 0 To 2
                If Not ClrFlashZK_New() Then
                    Continue For
                End If
                ok = True
                Exit For
            Next

            If Not ok Then
                MsgBox(Info(ParaSet_881.info_Text.清空字库失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            Else
                MsgBox(Info(ParaSet_881.info_Text.清空字库成功), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            End If
        End If
        ' The stored characters are reread whether or not the user confirmed.
        If Not ReadUnicode() Then Return False

        Return True
    End Function
    Sub writeFont()
        ' Nothing is written unless glyph data was built or a rewrite is still pending.
        If Len(NewByteNum) = 0 And Not NewReWriteZK Then Exit Sub
        If NewZK_Write() Then

        Else
            NewReWriteZK = True
            MsgBox(Info(ParaSet_881.info_Text.写字库失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
        End If
    End Sub
    Sub writeLanguage()


        If NewLangString_WriteZk Then

            If Len(AddFontStr) > AddFontUumMax Then
                ' The result of the clear is not checked, and the write is tried anyway.
                If Not ClearZK() Then
                End If
            End If
            If Not NewZK_Write() Then
                MsgBox(Info(ParaSet_881.info_Text.写字库失败), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
            End If
        End If
        MsgBox(Info(ParaSet_881.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_881.info_Text.提示))
    End Sub

    Function ReadWriteZiKuNew(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64,
                           ByVal DataLeng As UInt16, Optional ByVal ByteNum As String = "0") As Boolean

        debugPrint("#######字库操作", False)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu功能码" & FunNum & "起始地址" + vbTab & StartAddr & "长度" & DataLeng & "内容" & ByteNum, False)

        Dim Comtx() As Byte
        Dim Cyc As UInt16
        Dim i As UInt16
        Dim len As UInt16
        Dim pktlen As Integer
        Dim tmp8 As Byte
        Dim tmp16 As UInt16
        Dim RxdOK As Boolean
        Dim rnum As Byte
        Dim wnum As Byte
        Dim index As UInt16
        Dim CycLeng As UInt16
        ReDim Comtx(0)
        Cyc = 0
        wnum = 3
        rnum = 3
        index = 0
        CycLeng = DataLeng

        On Error GoTo Err_Handle
        ' Com_Hold stays set for the whole exchange and is cleared on every exit, including
        ' errors.
        Com_Hold = True
        While (1)
            If USB_Com Then
                ' Over USB the address byte is replaced by a rolling code from 1 to 255 that never
                ' becomes 0. Retries of the same frame reuse the code.
                If YzCode = 255 Then
                    YzCode = 0
                End If
                YzCode = YzCode + 1
                Addr = YzCode
                pktlen = 104
            Else
                pktlen = 52
            End If
            ' DataLeng and len count hex characters, two per byte, so one frame carries at most 52
            ' bytes over USB or 26 over the serial port. For example, a 240-character read over
            ' USB goes as 104, 104 and 32 characters, which is 52, 52 and 16 bytes.
            If DataLeng > pktlen Then
                len = pktlen
            Else
                len = DataLeng
            End If
            While (1)
                RxdOK = False
                If Com_Err Then
                    GoTo Err_Handle
                End If
                If FunNum = 9 Then
                    ReDim Comtx(9)
                    Comtx(0) = Addr
                    Comtx(1) = FunNum
                    ' StartAddr must fit in 32 bits. A larger value overflows the Byte conversion,
                    ' and the call fails through Err_Handle.
                    Comtx(2) = StartAddr >> 24
                    Comtx(3) = (StartAddr >> 16) And &HFF
                    Comtx(4) = (StartAddr >> 8) And &HFF
                    Comtx(5) = (StartAddr) And &HFF
                    Comtx(6) = (len >> 8) And &HFF
                    Comtx(7) = len And &HFF
                    ' The CRC registers restart at FF for every frame, and the low byte is sent
                    ' before the high byte.
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 7
                        Call Calc_CRC(Comtx(i))
                    Next
                    Comtx(8) = CRCL
                    Comtx(9) = CRCH
                ElseIf FunNum = 10 Then 'ZK_WriteAddr_依次写入
                    ReDim Comtx(7 + len / 2 + 1)
                    Comtx(0) = Addr
                    Comtx(1) = FunNum
                    ' index counts hex characters already sent, so index / 2 is the byte offset
                    ' added to the start address.
                    Comtx(2) = (StartAddr + index / 2) >> 24
                    Comtx(3) = ((StartAddr + index / 2) >> 16) And &HFF
                    Comtx(4) = ((StartAddr + index / 2) >> 8) And &HFF
                    Comtx(5) = ((StartAddr + index / 2) And &HFF)
                    Comtx(6) = len / 2

                    If len = 0 Then
                        Comtx(7) = "&h" & ByteNum.Substring(2 * index, 2)
                    Else
                        If len / 2 >= 1 Then
                            For i = 0 To len / 2 - 1
                                Comtx(7 + i) = "&h" & ByteNum.Substring(2 * i + index, 2)
                            Next
                        End If
                    End If


                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 6 + len / 2
                        Call Calc_CRC(Comtx(i))
                    Next
                    Comtx(7 + len / 2) = CRCL
                    Comtx(8 + len / 2) = CRCH
                ElseIf FunNum = 11 Then '读字库
                    ReDim Comtx(8)
                    Comtx(0) = Addr
                    Comtx(1) = FunNum
                    Comtx(2) = (StartAddr + index / 2) >> 24
                    Comtx(3) = ((StartAddr + index / 2) >> 16) And &HFF
                    Comtx(4) = ((StartAddr + index / 2) >> 8) And &HFF
                    Comtx(5) = ((StartAddr + index / 2) And &HFF)
                    Comtx(6) = len / 2
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 6
                        Call Calc_CRC(Comtx(i))
                    Next
                    Comtx(7) = CRCL
                    Comtx(8) = CRCH

                End If

                If USB_Com Then
                    If WriteReport(Comtx) = 0 Then
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKuUSB发送数据失败", False)
                        GoTo Err_Handle
                    End If
                Else
                    COM.WriteTimeout = 2000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(Comtx, 0, Comtx.Length)
                End If

                ' The reply overwrites a zeroed buffer. If no reply arrives, it fails the CRC or
                ' acknowledge check and counts as a bad answer.
                ReDim Comtx(9)
                If FunNum = 11 Then
                    ' A read reply is 7 header bytes, then len / 2 data bytes, then 2 CRC bytes.
                    ' Every other reply is 11 bytes.
                    ReDim Comtx(7 + len / 2 + 1)
                Else
                    ReDim Comtx(10)
                End If
                If USB_Com Then
                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 300
                    Tmr_Rxd.Enabled = True
                    While (Not Tmr_Rxd_Flag)
                        If ReadReport(Comtx) Then
                            Exit While
                        End If
                        If Tmr_Rxd_Flag Then
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                    Tmr_Rxd.Enabled = False
                Else 'COM发送
                    Tmr_Rxd_Flag = False
                    Tmr_Rxd.Interval = 1000
                    Tmr_Rxd.Enabled = True
                    While (Not Tmr_Rxd_Flag)
                        ' The wait ends only when exactly the expected number of bytes is waiting
                        ' or Tmr_Rxd_Flag is set. DoEvents keeps messages pumped while waiting.
                        If COM.BytesToRead = Comtx.Length Then
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                    Tmr_Rxd.Enabled = False
                    If COM.BytesToRead = Comtx.Length Then
                        COM.Read(Comtx, 0, Comtx.Length)
                        COM.DiscardInBuffer()
                    Else
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Com口没有回数据", False)
                    End If

                End If
                If FunNum = 11 Then
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To Comtx.Length - 3
                        Call Calc_CRC(Comtx(i))
                    Next
                    If Comtx(Comtx.Length - 2) = CRCL And Comtx(Comtx.Length - 1) = CRCH Then
                        For i = 7 To Comtx.Length - 3
                            readzkList.Add(Comtx(i))
                        Next
                        Exit While
                    Else
                        '检测到接收数据有错误
                        If rnum > 0 Then
                            If FunNum = 10 Then
                                GoTo Err_Handle
                            Else
                                rnum = rnum - 1
                                Continue While
                            End If
                        Else
                            GoTo Err_Handle
                        End If

                    End If
                Else
                    ' Erase and write are accepted only when the reply carries length 2 with 55
                    ' AA. A write gets no retry, while an erase or read is retried up to three
                    ' times.
                    If Comtx(6) = 2 And Comtx(7) = &H55 And Comtx(8) = &HAA Then
                        Exit While
                    Else
                        If wnum > 0 Then
                            If FunNum = 10 Then
                                GoTo Err_Handle
                            Else
                                wnum = wnum - 1
                                Continue While
                            End If
                        Else
                            GoTo Err_Handle
                        End If
                    End If
                End If

            End While

            RxdOK = True
            If DataLeng > pktlen Then
                index = index + pktlen
                DataLeng = DataLeng - pktlen
                Continue While
            Else
                Exit While
            End If

        End While
        RxdOK = True
Err_Handle:
        If Not RxdOK Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return RxdOK
    End Function
End Module
