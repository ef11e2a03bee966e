' Keeps the device's user-added character set in step with the glyph data held in its flash.
' ReadUnicode loads the common string and the added-character list from registers into the public
' fields. checkNewFont then compares the stored glyph bytes with those built locally by GetZiku
' and can prompt for a rewrite. NewZK_Write clears and rewrites the glyph area and then the code
' table, and always rereads state afterwards. ReadWriteZiKuNew carries every flash transfer as
' CRC-checked frames over USB or the serial port, and each read appends its data to readzkList.
Imports NorleNix.Common

Public Module NewReadWriteFont
    Public CommonNum As Integer
    ''' <summary>
    ''' AddFontUum and AddFontUumMax mirror registers AddFontAddr + 1 and AddFontAddr + 3.
    ''' readAddFont resets AddFontUum, AddFontStr and AddFontUcode whenever it rejects the list.
    ''' </summary>
    Public AddFontUum As Integer
    Public AddFontUumMax As Integer
    ''' <summary>
    ''' CommonAddr and AddFontAddr are passed to ReadWriteData as register addresses. Chinese_Addr
    ''' is the byte address of the glyph area in flash frames, where glyphs sit 24 bytes apart in
    ''' list order.
    ''' </summary>
    Public CommonAddr As UInt64 = 14000
    Public AddFontAddr As UInt64 = 20000 '附加字库地址
    Public Chinese_Addr As UInt64 = &H803C800
    Public CommonStr As String
    Public AddFontStr As String
    ''' <summary>
    ''' Hex text of every glyph last built by WriteFlashZK_New; writeFont treats an empty value as
    ''' nothing built.
    ''' </summary>
    Public NewByteNum As String = ""
    ''' <summary>
    ''' AddFontUcode holds four hex digits per added character, so U+4E2D becomes "4E2D".
    ''' </summary>
    Public CommonUcode As String, AddFontUcode As String
    ''' <summary>
    ''' 模块地址即 Common.ModAddr（本模块不另存一份，字库帧发往当前模块地址）
    ''' </summary>
    Public Property ModAddr As UInt16
        Get
            Return NorleNix.Common.ModAddr
        End Get
        Set(value As UInt16)
            ' CByte throws OverflowException for values above 255, so only one-byte addresses can
            ' be set.
            NorleNix.Common.ModAddr = CByte(value)
        End Set
    End Property
    Public NewRestore_ZK As Boolean, NewReWriteZK As Boolean, NewRestore_BZZK As Boolean, NewLangString_WriteZk As Boolean
    Public zkFlag As Boolean

    Public Function ReadUnicode() As Boolean
        Dim i As Integer

        ' Register CommonAddr holds the character count, and the characters follow in the next
        ' registers, one UTF-16 code unit each.
        If Not ReadWriteData(ModAddr, 3, CommonAddr, 1, 0, -1, 100) Then
            Return False
        End If
        ' With a zero count, CommonStr keeps its previous value.
        If InData(0) > 0 Then
            CommonNum = InData(0)
            If Not ReadWriteData(ModAddr, 3, CommonAddr + 1, CommonNum, 0, -1, 100) Then
                Return False
            End If
            CommonStr = ""
            For i = 0 To CommonNum - 1
                CommonStr = CommonStr & ChrW(InData(i))
            Next
        End If
        ' checkNewFont relies on the fields readAddFont has just filled, so this order matters.
        If Not readAddFont() Then Return False
        If Not checkNewFont() Then Return False
        Return True
    End Function


    Public Function readAddFont() As Boolean
        Dim i As Integer
        Dim hasFlag As Boolean, noFlag As Boolean
        Dim str As String

        ' Index 1 of the four registers is the stored count and index 3 the capacity; the
        ' characters themselves start at AddFontAddr + 4.
        If Not ReadWriteData(ModAddr, 3, AddFontAddr, 4, 0, -1, 100) Then
            Return False
        End If
        If InData(1) > InData(3) Then ' 数量超过了最大数量
            AddFontUum = 0
            AddFontStr = ""
            AddFontUcode = ""
            Return False
        End If

        AddFontUum = InData(1)
        AddFontUumMax = InData(3)
        AddFontStr = ""
        AddFontUcode = ""
        If AddFontUum > 0 Then '大于0的时候才去读
            If Not ReadWriteData(ModAddr, 3, AddFontAddr + 4, AddFontUum, 0, -1, 100) Then
                Return False
            End If
            For i = 0 To AddFontUum - 1
                ' hasFlag marks any nonzero code and noFlag marks any code other than FFFF. The
                ' list is rejected only when every code is 0 or every code is FFFF.
                If InData(i) <> &H0 Then  '不能为0
                    hasFlag = True
                End If
                If InData(i) <> &HFFFF Then  '不能为FFFF
                    noFlag = True
                End If
                ' Adding 10000 hex and dropping the first digit gives four zero-padded digits: 41
                ' becomes "10041" and then "0041".
                str = Mid(Hex(InData(i) + &H10000), 2, 4)
                AddFontUcode = AddFontUcode & str
                AddFontStr = AddFontStr & ChrW(InData(i))
            Next
            If Not hasFlag Or Not noFlag Then
                AddFontUum = 0
                AddFontStr = ""
                AddFontUcode = ""
                Return False
            End If
        End If
        Return True
    End Function

    Public Function checkNewFont() As Boolean
        Dim rtnVal As Integer
        Dim MSGE As MsgBoxResult

        If AddFontUum > 0 Then
            ' CheckZK returns 1 on a match and 0 on a communication failure, which is reported
            ' here as False. Any other value means the flash differs, and the user is asked
            ' whether to rewrite it.
            rtnVal = CheckZK()
            If rtnVal = 1 Then
                NewReWriteZK = False
            Else
                If rtnVal = 0 Then Return False
                MSGE = MsgBox(Common_820.Info(ParaSet_820.info_Text.字库不正确是否重写字库), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Common_820.Info(ParaSet_820.info_Text.提示))
                If MSGE = MsgBoxResult.Ok Then
                    ' NewZK_Write rereads through ReadUnicode, which runs this check again on the
                    ' new state.
                    If NewZK_Write() Then
                        NewReWriteZK = False
                        MsgBox(Common_820.Info(ParaSet_820.info_Text.模块配置写入完成), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
                    Else
                        NewReWriteZK = True
                        MsgBox(Common_820.Info(ParaSet_820.info_Text.写字库失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
                    End If
                ElseIf MSGE = MsgBoxResult.Cancel Then
                    ' NewReWriteZK stays True until a rewrite succeeds, and beforeWrite refuses to
                    ' write while it is set.
                    NewReWriteZK = True
                End If
            End If
        End If
        Return True
    End Function

    '用户自定义要新增的字符就是AddFontStr



    Public readzkList As New List(Of Byte)
    Public bzzkList As New List(Of Byte)


    '1 一样
    '2 不正确
    '0 操作失败
    Public Function CheckZK() As Integer
        ' Every &HB read in ReadWriteZiKuNew appends to readzkList, so both lists must start empty
        ' for the count comparison to mean anything.
        readzkList.Clear()
        bzzkList.Clear()
        Dim index As Integer
        Dim zikuStr As String = ""
        Dim OIStr As String

        ' Each glyph is 24 bytes, and read lengths are given in hex digits, so each character
        ' needs 24 * 2.
        If AddFontUum < 5 Then
            For index = 1 To AddFontUum
                zikuStr = zikuStr & GetZiku(AscW(Mid(AddFontStr, index, 1)))
            Next
            For index = 1 To Len(zikuStr) / 2
                ' Each pair of hex digits becomes one byte through the implicit conversion of the
                ' "&H" string.
                bzzkList.Add("&H" & Mid(zikuStr, (index - 1) * 2 + 1, 2)) '字库数了
            Next
            If Not ReadWriteZiKuNew(ModAddr, &HB, Chinese_Addr, AddFontUum * 24 * 2, "0") Then
                Return 0
            End If
        Else
            '仅读取文件最后的5个字符
            OIStr = Right(AddFontStr, 5)
            ' Only the last five glyphs, at the end of the area, are compared. With AddFontUum = 7
            ' the read starts at Chinese_Addr + 48 and asks for 240 hex digits, which is 120
            ' bytes.
            For index = 1 To 5
                zikuStr = zikuStr & GetZiku(AscW(Mid(OIStr, index, 1)))
            Next
            For index = 1 To Len(zikuStr) / 2
                bzzkList.Add("&H" & Mid(zikuStr, (index - 1) * 2 + 1, 2)) '字库数了
            Next
            If Not ReadWriteZiKuNew(ModAddr, &HB, Chinese_Addr + (AddFontUum - 5) * 24, 240, "0") Then
                Return 0
            End If
        End If

        ' A short read leaves readzkList shorter than expected and counts as a mismatch, not as a
        ' failure.
        If bzzkList.Count <> readzkList.Count Then
            Return 2
        End If
        For index = 0 To bzzkList.Count - 1
            If bzzkList(index) <> readzkList(index) Then
                Return 2
            End If
        Next
        Return 1
    End Function

    Public Function NewZK_Write() As Boolean
        Dim i As Integer
        Dim Flag As Boolean

        Try
            Flag = False
            ' An empty list writes nothing and returns True, though Finally still rereads the
            ' device.
            If Len(AddFontStr) = 0 Then Return True
            ' Clearing and writing are retried together, up to three times. The code table is
            ' written only once the glyphs are in place.
            For i = 0 To 2 '字库
                If Not ClrFlashZK_New() Then Continue For
                If Not WriteFlashZK_New() Then Continue For
                Flag = True
                Exit For
            Next
            If Flag Then
                Flag = False
                For i = 0 To 2 'Ucode
                    If Not WriteUcode_New() Then Continue For
                    Flag = True
                    Exit For
                Next
                Return Flag
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            ' This runs on success, failure and exception alike, so the public fields always
            ' reflect what the device now reports.
            ReadUnicode()
        End Try
    End Function

    '清空并验证falsh中的zk
    Public Function ClrFlashZK_New() As Boolean
        Dim i As Integer

        ' Sends one clear frame with length 0 at the base, then four frames of length 1 spaced
        ' 2048 bytes apart. Any failed frame aborts the clear.
        If Not ReadWriteZiKuNew(ModAddr, &H9, Chinese_Addr, 0, "0") Then Return False
        For i = 0 To 3 '清空字库，每次为2K data
            If Not ReadWriteZiKuNew(ModAddr, &H9, Chinese_Addr + 2048 * i, 1, "0") Then Return False
        Next

        Return True
    End Function
    '写flash字库
    Public Function WriteFlashZK_New() As Boolean
        Dim i As UInt16
        Dim k As UInt16

        NewByteNum = ""
        k = Len(AddFontStr)
        For i = 1 To k
            ' NewByteNum collects 48 hex digits per character in list order, which matches the
            ' 24-byte spacing that CheckZK reads back.
            NewByteNum = NewByteNum & GetZiku(AscW(Mid(AddFontStr, i, 1)))
        Next
        If Not ReadWriteZiKuNew(ModAddr, &HA, Chinese_Addr, Len(NewByteNum), NewByteNum) Then Return False
        ' A further &H9 frame of length 2 at the base must also be acknowledged for the write to
        ' count.
        If Not ReadWriteZiKuNew(ModAddr, &H9, Chinese_Addr, 2, "0") Then
            Return False
        End If
        Return True
    End Function

    'unicode反写
    Public Function WriteUcode_New() As Boolean

        ' The hex code table goes to AddFontAddr + 8 as a flash write. The count is then stored in
        ' register AddFontAddr + 1, which readAddFont reads back as the list length.
        If Not ReadWriteZiKuNew(ModAddr, &HA, AddFontAddr + 8, Len(AddFontUcode), AddFontUcode) Then Return False
        If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, Len(AddFontStr), 0, -1, 100) Then
            Return False
        End If
        Return True
    End Function


    Public Sub monitorCheck()
        ' Each flag is cleared before acting, so a request runs once even if it fails.
        If NewRestore_ZK Then
            NewRestore_ZK = False
            If NewZK_Write() Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.恢复成功), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            Else
                MsgBox(Common_820.Info(ParaSet_820.info_Text.恢复失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            End If
        End If
        If NewRestore_BZZK Then
            NewRestore_BZZK = False
            ' Setting the count register to zero empties the list. A failure here is reported, but
            ' the flash clear still runs.
            If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0, 0, -1, 100) Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.恢复失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            End If
            '清空字库
            If ClrFlashZK_New() Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.恢复成功), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            Else
                MsgBox(Common_820.Info(ParaSet_820.info_Text.恢复失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            End If

            ' Rereading refreshes the fields from the now empty list.
            ReadUnicode()
        End If
    End Sub

    Public Function beforeWrite()
        ' The function is declared without a type, so it returns a boxed Boolean. A pending
        ' rewrite from checkNewFont blocks the write.
        If NewReWriteZK Then
            MsgBox(Common_820.Info(ParaSet_820.info_Text.用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替), MsgBoxStyle.Critical)
            Return False
        End If
        ' When the list exceeds capacity, the user may clear the font, but the write is refused
        ' either way.
        If Len(AddFontStr) > AddFontUumMax Then '超过了最大值
            If Not ClearZK() Then Return False
            Return False
        End If
        Return True
    End Function

    Public Function ClearZK() As Boolean
        Dim i As Integer
        Dim Flag As Boolean
        Dim MSGE As MsgBoxResult

        ' Cancelling skips the clear but still rereads the device.
        MSGE = MsgBox(Common_820.Info(ParaSet_820.info_Text.字库超限), MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Common_820.Info(ParaSet_820.info_Text.提示))
        If MSGE = MsgBoxResult.Ok Then
            '清空
            If Not ReadWriteData(ModAddr, 6, AddFontAddr + 1, 0, 0, -1, 100) Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.清空字库失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
                Return False
            End If
            Flag = False
            For i = 0 To 2
                If Not ClrFlashZK_New() Then Continue For
                Flag = True
                Exit For
            Next
            If Not Flag Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.清空字库失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            Else
                MsgBox(Common_820.Info(ParaSet_820.info_Text.清空字库成功), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            End If
        End If
        ' The result reflects only whether the device could be reread.
        If Not ReadUnicode() Then Return False
        Return True
    End Function

    '更改后，更新标签
    Public Sub writeFont()
        ' Skips when no glyph data has been built and no rewrite is pending.
        If Len(NewByteNum) = 0 And Not NewReWriteZK Then Exit Sub
        If NewZK_Write() Then
        Else
            NewReWriteZK = True
            MsgBox(Common_820.Info(ParaSet_820.info_Text.写字库失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
        End If
    End Sub


    '更新语言
    Public Sub writeLanguage()
        If NewLangString_WriteZk Then
            ' ClearZK's result is ignored, and the rewrite is attempted anyway.
            If Len(AddFontStr) > AddFontUumMax Then '超过了最大值
                If Not ClearZK() Then
                End If
            End If
            If Not NewZK_Write() Then
                MsgBox(Common_820.Info(ParaSet_820.info_Text.写字库失败), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
            End If
        End If
        ' The completion message appears whether or not a font write was requested or succeeded.
        MsgBox(Common_820.Info(ParaSet_820.info_Text.模块配置写入完成), MsgBoxStyle.Information, Common_820.Info(ParaSet_820.info_Text.提示))
    End Sub

    ''' <summary>
    ''' Sends flash frames: &amp;H9 clears, &amp;HA writes and &amp;HB reads. DataLeng and DataAddr
    ''' count hex digits, so the device address advances by DataAddr / 2 bytes. Data goes in chunks
    ''' of 104 digits (52 bytes) over USB or 52 digits (26 bytes) over serial; for example, 240
    ''' digits over USB go as 104, 104 and 32. Com_Hold is held for the whole transfer, and
    ''' ComData_Err is set from the result.
    ''' </summary>
    Public Function ReadWriteZiKuNew(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal DataLeng As UInt16, Optional ByVal ByteNum As String = "0") As Boolean
        Dim TmpStr As Byte()
        Dim RegNum As UInt16
        Dim TransLeng As UInt16
        Dim DataPack As UInt16
        Dim NextPage As UInt16
        Dim RTB As Boolean
        Dim RTN As Byte
        Dim RTC As Byte
        Dim DataAddr As UInt16
        Dim DataLengOld As UInt16

        debugPrint("#######" + "字库操作", False)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString() + "ReadWriteZiKu" + "功能码" & FunNum & "起始地址" & Chr(9) & StartAddr & "长度" & DataLeng & "内容" + ByteNum, False)
        ReDim TmpStr(0)
        NextPage = 0
        RTN = 3
        RTC = 3
        DataAddr = 0
        DataLengOld = DataLeng
        ' Any runtime error jumps to Err1 with RTB False, so the method returns False and sets
        ' ComData_Err.
        On Error GoTo Err1
        Com_Hold = True
SendLoop:
        If USB_Com Then
            ' Over USB the address byte is replaced by a sequence number that runs from 1 to 255
            ' and wraps back to 1, never 0.
            If YzCode = 255 Then
                YzCode = 0
            End If
            YzCode = YzCode + 1
            Addr = YzCode
            DataPack = 104
        Else
            DataPack = 52
        End If
        If DataLeng > DataPack Then
            TransLeng = DataPack
        Else
            TransLeng = DataLeng
        End If
ReRead:
        RTB = False
        If Com_Err Then
            GoTo Err1
        End If
        ' The clear frame holds the address, the function, a 32-bit start address high byte first
        ' and a 16-bit length. A CRC over those eight bytes follows, low byte first.
        If FunNum = &H9 Then '清空
            ReDim TmpStr(9)
            TmpStr(0) = Addr
            TmpStr(1) = FunNum
            TmpStr(2) = CInt(StartAddr >> 24)
            TmpStr(3) = CInt((StartAddr >> 16) And &HFF)
            TmpStr(4) = CInt((StartAddr >> 8) And &HFF)
            TmpStr(5) = CInt(StartAddr And &HFF)
            TmpStr(6) = CInt(TransLeng >> 8)
            TmpStr(7) = CInt(TransLeng And &HFF)

            '区间算法 CRC 
            CRCH = &HFF
            CRCL = &HFF

            For RegNum = 0 To 7
                Calc_CRC(TmpStr(RegNum))
            Next
            TmpStr(8) = CRCL
            TmpStr(9) = CRCH

        ElseIf FunNum = &HA Then
            ' The write frame holds seven header bytes, ending with the byte count. Then come
            ' TransLeng / 2 data bytes parsed from ByteNum, then two CRC bytes.
            ReDim TmpStr(CInt(7 + TransLeng / 2 + 1))
            TmpStr(0) = Addr
            TmpStr(1) = FunNum
            TmpStr(2) = (StartAddr + DataAddr / 2) >> 24
            TmpStr(3) = (StartAddr + DataAddr / 2) >> 16 And &HFF
            TmpStr(4) = (StartAddr + DataAddr / 2) >> 8 And &HFF
            TmpStr(5) = (StartAddr + DataAddr / 2) And &HFF
            TmpStr(6) = CInt(TransLeng / 2)
            If TransLeng = 0 Then
                TmpStr(7) = "&h" & ByteNum.Substring(2 * DataAddr, 2)
            Else
                If TransLeng / 2 >= 1 Then
                    For RegNum = 0 To TransLeng / 2 - 1
                        ' DataAddr is already a hex-digit offset into ByteNum, so it is added
                        ' without doubling.
                        TmpStr(7 + RegNum) = "&h" & ByteNum.Substring(2 * RegNum + DataAddr, 2)
                    Next
                End If
            End If

            '区间算法 CRC 
            CRCH = &HFF
            CRCL = &HFF
            For RegNum = 0 To 6 + TransLeng / 2
                Calc_CRC(TmpStr(RegNum))
            Next
            TmpStr(CInt(7 + TransLeng / 2)) = CRCL
            TmpStr(CInt(8 + TransLeng / 2)) = CRCH
        ElseIf FunNum = &HB Then '读
            ' The read request holds seven header bytes, with the byte count last, followed by the
            ' CRC.
            ReDim TmpStr(8)
            TmpStr(0) = Addr
            TmpStr(1) = FunNum
            TmpStr(2) = (StartAddr + DataAddr / 2) >> 24 '地址
            TmpStr(3) = (StartAddr + DataAddr / 2) >> 16 And &HFF
            TmpStr(4) = (StartAddr + DataAddr / 2) >> 8 And &HFF
            TmpStr(5) = (StartAddr + DataAddr / 2) And &HFF '给整个地址的值
            TmpStr(6) = CInt(TransLeng / 2)

            '区间算法 CRC
            CRCH = &HFF
            CRCL = &HFF
            For RegNum = 0 To 6
                Calc_CRC(TmpStr(RegNum))
            Next
            TmpStr(7) = CRCL
            TmpStr(8) = CRCH
        End If
        If USB_Com Then
            If WriteReport(TmpStr) = 0 Then


                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString() + "ReadWriteZiKuUSB发送数据失败", False)
                GoTo Err1
            End If
        Else
            COM.WriteTimeout = 2000
            COM.ReadTimeout = 2000
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(TmpStr, 0, TmpStr.Length)
        End If
        ReDim TmpStr(9)
        If FunNum = &HB Then
            ' A read reply is sized like a write frame: seven header bytes, the data and two CRC
            ' bytes. Other replies are 11 bytes.
            ReDim TmpStr(CInt(7 + TransLeng / 2 + 1))
        Else
            ReDim TmpStr(10)
        End If
        If USB_Com Then
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 300
            Tmr_Rxd.Enabled = True
            ' Polls until a report arrives or Tmr_Rxd_Flag is raised.
            Do While Not Tmr_Rxd_Flag
                If ReadReport(TmpStr) Then
                    Exit Do
                End If
                If Tmr_Rxd_Flag = True Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
        Else
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 1000
            Tmr_Rxd.Enabled = True
            Do While Not Tmr_Rxd_Flag
                ' The serial path waits for exactly the expected byte count. On timeout the buffer
                ' keeps its zeroed contents and goes through the same checks below.
                If COM.BytesToRead = TmpStr.Length Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop
            Tmr_Rxd.Enabled = False
            If COM.BytesToRead = TmpStr.Length Then
                COM.Read(TmpStr, 0, TmpStr.Length)
                COM.DiscardInBuffer()
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString() + "数据失败Com口没有回数据", False)
            End If
        End If

        If FunNum = &HB Then
            '区间算法 CRC
            CRCH = &HFF
            CRCL = &HFF
            ' The CRC covers all but the last two bytes. Only a matching reply adds its data
            ' bytes, from index 7 on, to readzkList.
            For RegNum = 0 To TmpStr.Length - 3
                Calc_CRC(TmpStr(RegNum))
            Next
            If TmpStr(TmpStr.Length - 2) = CRCL And TmpStr(TmpStr.Length - 1) = CRCH Then
                For RegNum = 7 To TmpStr.Length - 3
                    readzkList.Add(TmpStr(RegNum))
                Next

            Else
                ' RTN allows up to three resends of the same chunk, rebuilding the frame at
                ' ReRead.
                If RTN > 0 Then
                    If FunNum = &HA Then
                        GoTo Err1
                    End If
                    RTN = RTN - 1
                    GoTo ReRead
                Else
                    GoTo Err1
                End If
            End If
        Else '验证通讯数据正确性
            ' Clear and write replies are accepted only with bytes 02 55 AA at indexes 6 to 8. A
            ' failed write reply ends the transfer without resending.
            If (TmpStr(6) = &H2 And TmpStr(7) = &H55 And TmpStr(8) = &HAA) Then
            Else
                If RTN > 0 Then
                    If FunNum = &HA Then
                        GoTo Err1
                    End If
                    RTN = RTN - 1
                    GoTo ReRead
                Else
                    GoTo Err1
                End If
            End If
        End If
        RTB = True
        ' When data is left, the code advances by one chunk and starts a new frame, which over USB
        ' also takes a new sequence number.
        If DataLeng > DataPack Then
            DataAddr = DataAddr + DataPack
            DataLeng = DataLeng - DataPack
            GoTo SendLoop
        End If
        RTB = True
Err1:
        If Not RTB Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return RTB
    End Function
End Module
