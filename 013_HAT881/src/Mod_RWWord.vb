' Builds the controller's custom character font and menu text and programs them into its flash
' over a serial port or USB HID. Strings for the controller become hex text, with ASCII characters
' as single bytes and other characters as two-byte codes that index ZK.StrWord, a shared list of
' characters that only grows. WriteUcode, ClrFlashZK with WriteFlashZK, and WriteFlashString push
' the character list, the bitmaps read from a local font file and the menu text to fixed flash
' regions in 2 KB pages. ReadWriteZiKu frames every request with a CRC, splits writes into chunks
' and retries bad replies, and each caller reacts to False by setting WorkNum to 0 and stopping.
' string_Conversion_A and string_Conversion_B move descriptions to and from ten 16-bit config
' registers.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Module Mod_RWWord
    ''' <summary>
    ''' Holds the font state shared by every method here as Shared members, so it lives for the
    ''' whole program and never needs an instance.
    ''' </summary>
    Structure ZK
        Public Shared ZK_Num_FixedHZ As Integer
        Public Shared ZK_Num_CountHZ As Integer
        ''' <summary>
        ''' &amp;H4E20 equals 20000, and WriteUcode sends the character count to 20000 + 1. The
        ''' flash literals used in the methods below equal the other constants.
        ''' </summary>
        Public Const ChineseUcodeRead_Addr As ULong = &H4E20 '固定地址是高字节，GetZiKuNum返回的是汉字个数。
        Public Const StringPosition_Addr As ULong = &H8038000 '标准字符位置
        Public Const ChineseUcodeWrite_Addr As ULong = &H803C000 '固定地址是高字节
        Public Const ChinesePoint_Addr As ULong = &H803C800 '汉字点阵内容，每个汉字2k
        Public Const OtherChar_Addr As ULong = &H803E800 '非汉字
        '#############################################以下非全局变量
        Public Shared MenuString As String '菜单字符串
        ''' <summary>
        ''' Characters are only ever appended, so a character's 1-based position stays fixed.
        ''' Position p is sent to the controller as code &amp;HFA00 + p - 1.
        ''' </summary>
        Public Shared StrWord As String '字符
        Public Shared StrWordUcode As String '字符Ucode,写入的时候需要检查不重复
        ''' <summary>
        ''' When this is 256 or more, the first 256 StrWord entries and the first three 2 KB bitmap
        ''' pages are neither erased nor rewritten.
        ''' </summary>
        Public Shared StrDefaultNum As UShort '标准字符的个数
        Public Shared WStrWordUcodeFlag As Boolean 'PC与控制器通信读取数据后进行更新此变量
        ''' <summary>
        ''' WriteZiKu and string_Conversion_A set this when they append to StrWord. ClrFlashZK and
        ''' WriteFlashZK test it before WriteOther, so it takes precedence.
        ''' </summary>
        Public Shared WriteNewChinese As Boolean '新字写入标志，默认为false
        Public Shared WriteZiKuFlag As Boolean = True '字库
        Public Shared WriteOther As Boolean = False
        Public Shared WritingLang As Boolean '语言包.需要中文，不需要全部写入
        Public Shared WritingZK As Boolean '字库
        ''' <summary>
        ''' Hex text of the bitmaps to write, two hex digits per byte. WriteFlashZK fills it and
        ''' clears it again at the end.
        ''' </summary>
        Public Shared ByteNum As String = ""
        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
        Public Shared NowWriteZK As Boolean '正在写汉字或字库时，不允许其他任何控制器通信
        ''' <summary>
        ''' A VB Structure must contain at least one instance member, and every other member here is
        ''' Shared or Const.
        ''' </summary>
        Dim Reserve As Integer
    End Structure
    ''' <summary>
    ''' Prepares flash for WriteFlashZK, which must follow it, by unlocking and then erasing the
    ''' pages it will write. With neither flag set, it sends nothing.
    ''' </summary>
    Sub ClrFlashZK() '擦除flash
        'OtherChar_Addr ChinesePoint_Addr 的汉字只会增加不会减少，所以需要判断，如果没有新字，就不擦除
        Dim DebugNum As Integer = 0
        If ZK.WriteNewChinese Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK解锁")
            If Not ReadWriteZiKu(0, 9, &H803C800, 0, "0") Then   '解锁
                WorkNum = 0
                Exit Sub
            End If
            For DebugNum = 0 To 6 '点阵最多7个
                ' Example: with StrDefaultNum = 300, only pages 3 to 6 are erased, which start at
                ' &H803C800 + 6144.
                If ZK.StrDefaultNum >= 256 And DebugNum < 3 Then Continue For '如果是扩展库，前3个不擦除
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK擦除")
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK擦除&H803C800 + " + CStr(DebugNum) + " 后2k ")
                If Not ReadWriteZiKu(0, 9, Convert.ToUInt64(&H803C800 + 2048 * DebugNum), 1, "0") Then   '擦除
                    WorkNum = 0
                    Exit Sub
                End If
            Next
        ElseIf ZK.WriteOther Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK解锁")
            If Not ReadWriteZiKu(0, 9, &H803E800, 0, "0") Then   '解锁
                WorkNum = 0
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK擦除")
            If Not ReadWriteZiKu(0, 9, &H803E800, 1, "0") Then   '擦除
                WorkNum = 0
                Exit Sub
            End If
        Else '不写汉字也不写其他字符
        End If
    End Sub
    ''' <summary>
    ''' Writes bitmaps only into pages that ClrFlashZK has just erased, then locks those same pages.
    ''' NowWriteZK stays True while the write runs.
    ''' </summary>
    Sub WriteFlashZK() '写入flash,只能新增
        '解锁、擦除、写入都要2.5s，无论写入几个汉字
        ZK.NowWriteZK = True

        If ZK.WriteNewChinese Then 'ZK.Writenewchinese只判断汉字，写字符ZK.WriteOther
            ZK.ByteNum = ""
            Dim i As UShort
            For i = 1 To Len(ZK.StrWord)
                ' The loop index i is the 1-based StrWord position, so in this case characters
                ' from position 257 onward are written.
                If ZK.StrDefaultNum >= 256 And i <= 256 Then Continue For '扩展库，只擦不写
                ' Each character adds 48 hex digits, which is 24 bytes. Example: 10 new characters
                ' give 480 digits, or 240 bytes, which go in one serial frame or in five USB
                ' frames of 52 + 52 + 52 + 52 + 32 bytes.
                ZK.ByteNum += GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff ").ToString + "发现新字 " + Mid(ZK.StrWord, i, 1))
            Next
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteFlashZK写汉字")
            If ZK.StrDefaultNum >= 256 Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK写入起始&H803C800 + 6k ")
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK写入起始&H803C800 ")
            End If
            ' Starts at page 3 (+6 KB) in the extension case, which matches the pages ClrFlashZK
            ' erased. The byte count is half the hex length.
            If Not ReadWriteZiKu(0, 10, CType(IIf(ZK.StrDefaultNum >= 256, &H803C800 + 2048 * 3, &H803C800), UInt64), Len(ZK.ByteNum) / 2, ZK.ByteNum) Then  '写入
                WorkNum = 0
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteFlashZK写汉字加锁")
            ' Runs over the same page set as ClrFlashZK, with mode 2 of function 9 instead of mode
            ' 1.
            For i = 0 To 6
                If ZK.StrDefaultNum >= 256 And i < 3 Then Continue For
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ClrFlashZK擦除")
                If Not ReadWriteZiKu(0, 9, &H803C800 + 2048 * i, 2, "0") Then   '加锁
                    WorkNum = 0
                    Exit Sub
                End If
            Next
        ElseIf ZK.WriteOther Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteFlashZK写字符")
            If Not ReadWriteZiKu(0, 10, &H803E800, Len(ZK.ByteNum), ZK.ByteNum) Then  '写入
                WorkNum = 0
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteFlashZK写字符加锁")
            If Not ReadWriteZiKu(0, 9, &H803E800, 2, "0") Then  '加锁
                WorkNum = 0
                Exit Sub
            End If
        Else '全部是重复字符
        End If
        ZK.ByteNum = ""
        ZK.NowWriteZK = False
    End Sub
    ''' <summary>
    ''' Returns 24 bytes as 48 uppercase hex digits, with every byte zero-padded to two digits. Any
    ''' failure returns 48 zeros instead of throwing, so a batch of characters can still be written.
    ''' </summary>
    Function GetZiku(ByVal StrUcode As UShort) As String '字库上半部分24个字节，下半部分24个字节 '获取字符点阵
        Dim RFontH As Byte '读取高8bit
        Dim RFontL As Byte '读取低8bit
        Dim StrFontH(47) As String '第一个汉字上半部分
        Dim StrFontL(47) As String '第一个汉字下半部分
        Dim Position As UInt32 '从字库读取数据时偏移量
        Dim StrBuilder As New Text.StringBuilder '字库代码想比普通的String效率更高
        Dim FlashCode(23) As Byte '12x12的字符在字库中为24个字节,编码
        Dim ASCII_Err As Byte
        Dim RFont() As Byte
        Dim FlashCodeCount As Integer '仅表示一个汉字
        Try
            ' These two code points get fixed patterns and never read the font file.
            If StrUcode = &H2103 Then
                Return "020502F804020202040E8000000000000102020202010000"
            ElseIf StrUcode = &H2109 Then
                Return "0609090601FF212173070000000000000407040000000000"
            End If
            '* 其中 H 表示该自定义字符点的高字节，L表示该自定义字符点的低字节。
            RFontH = (StrUcode And &HFF00) / 256 And 255
            RFontL = StrUcode And 255
            ' The file's table starts at code &H3000, and anything lower gets a blank bitmap.
            If StrUcode < &H3000 Then Return "000000000000000000000000000000000000000000000000"
            ' Each entry is 24 bytes. Example: code &H4E00 gives (19968 - 12288) * 24 = 184320.
            Position = (StrUcode - &H3000) * 24
            Dim FontPath As String = Application.StartupPath + "\hzk12f.dat"
            If System.IO.File.Exists(FontPath) Then
                ' The whole file is read again on every call, so WriteFlashZK rereads it once per
                ' character.
                Dim sr As New System.IO.FileStream(FontPath, IO.FileMode.Open, IO.FileAccess.Read)
                Dim Flen As Int64 'VB.Net中用Interger表示32位整数，Long表示64位的整数。
                Flen = sr.Length
                ReDim RFont(Flen - 1)
                sr.Read(RFont, 0, RFont.Length)
                sr.Close()
                If Position >= RFont.Length Then  '几乎不可能，字库无此数据
                    Return "000000000000000000000000000000000000000000000000"
                End If
            Else  '几乎不可能，无字库
                MsgBox(Common_881.Info(ParaSet_881.info_Text.缺少字库文件_请与厂家联系))
                Return "000000000000000000000000000000000000000000000000"
            End If
            Dim FlashCodeTemp(23) As Byte
            FlashCodeCount = 0 '一个汉字
            ' If Position is inside the file but fewer than 24 bytes remain, the read goes out of
            ' range and the Catch returns zeros.
            For FlashCodeCount = 0 To 23
                FlashCode(FlashCodeCount) = RFont(Position + FlashCodeCount)
                FlashCodeTemp(FlashCodeCount) = RFont(Position + FlashCodeCount)
            Next
            For ASCII_Err = 0 To 23
                If Len(Hex$(FlashCodeTemp(ASCII_Err))) = 1 Then
                    StrBuilder.Append("0" + Hex$(FlashCodeTemp(ASCII_Err)))
                ElseIf Len(Hex$(FlashCodeTemp(ASCII_Err))) = 2 Then
                    StrBuilder.Append(Hex$(FlashCodeTemp(ASCII_Err)))
                End If
            Next
            Return StrBuilder.ToString()
        Catch ex As Exception
            Return "000000000000000000000000000000000000000000000000"
            '异常要返回值，不然全部错误，设置就会死掉！！！！！！！！！！！！！！
        End Try
    End Function

    ''' <summary>
    ''' Sends the character count, then replaces the flash table at &amp;H803C000 with every StrWord
    ''' code point, low byte first. This table is what lets StrWord positions be turned back into
    ''' characters.
    ''' </summary>
    Sub WriteUcode() '写入汉字的Ucode '只需要写入2个字节的高字节的个数
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode写入汉字的个数")
        Common_881.ReadWriteData(0, 6, 20000 + 1, Len(ZK.StrWord), 0, -1, 100) '写入汉字的个数
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode写Ucode码")
        ZK.StrWordUcode = ""
        Dim sUcode As String = ""
        Dim i As Integer
        Dim ByteNum As Integer
        For i = 1 To Len(ZK.StrWord) '总个数，里边包含标准字符
            sUcode = Right("0000" + Hex(AscW(Mid(ZK.StrWord, i, 1))), 4) '固定为4字节
            ' Swaps to low byte first. Example: U+4E2D gives "4E2D", which becomes "2D4E".
            sUcode = Right(sUcode, 2) + Left(sUcode, 2) 'highfont writelow 为低字节
            ZK.StrWordUcode = ZK.StrWordUcode + sUcode
        Next i
        If Len(ZK.StrWordUcode) > 0 Then
            ' This is a ceiling division into 2 KB pages. Example: 1100 characters make 4400
            ' digits, or 2200 bytes; 2200 \ 2048 = 1 with a remainder, so two pages are erased.
            ByteNum = (Len(ZK.StrWordUcode) / 2) \ 2048  '向下取整
            If (Len(ZK.StrWordUcode) / 2) Mod 2048 <> 0 Then
                ByteNum += 1
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode解锁")
            If Not ReadWriteZiKu(0, 9, &H803C000, 0, "0") Then  '解锁
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To ByteNum - 1
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode擦除")
                If Not ReadWriteZiKu(0, 9, &H803C000 + i * 2048, 1, "0") Then  '擦除
                    WorkNum = 0
                    Exit Sub
                End If
            Next
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode写数据")
            ' The whole table goes in one call, and ReadWriteZiKu splits it into chunks.
            If Not ReadWriteZiKu(0, 10, &H803C000, Len(ZK.StrWordUcode) / 2, ZK.StrWordUcode) Then  '写入
                MsgBox(Common_881.Info(ParaSet_881.info_Text.写入数据失败))
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString + "WriteUcode写入数据失败")
                WorkNum = 0
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "WriteUcode加锁")
            If Not ReadWriteZiKu(0, 9, &H803C000, 2, "0") Then  '加锁
                WorkNum = 0
                Exit Sub
            End If
        End If
        ' Runs even when StrWord is empty and nothing was written. ReadUcode is set so the table
        ' gets read back.
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub
    ''' <summary>
    ''' Erases enough 2 KB pages from &amp;H8038000 to hold MenuString, which WriteZiKu builds, and
    ''' then writes it as one call.
    ''' </summary>
    Sub WriteFlashString() '写入菜单字符串
        Dim K As Integer
        Dim i As Integer
        Dim j As Integer
        ' ReadWriteZiKu takes the length in bytes, half the hex text.
        '先安全，后功能
        j = Len(ZK.MenuString) / 2 / 2048
        ' Assigning the Double quotient to an Integer rounds to nearest, halves to even. An exact
        ' multiple of 2048 bytes erases j pages, otherwise the page after them too.
        If Len(ZK.MenuString) / 2 Mod 2048 = 0 Then '因为写的时候不是2k的整数倍的时候先擦除包括这个2k的段，所以要要加1
            If Not ReadWriteZiKu(0, 9, &H8038000, 0, "0") Then  '解锁
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To j - 1
                If Not ReadWriteZiKu(0, 9, &H8038000 + i * 2048, 1, "0") Then  '擦除
                    WorkNum = 0
                    Exit Sub
                End If
            Next i
        Else
            If Not ReadWriteZiKu(0, 9, &H8038000, 0, "0") Then  '解锁
                WorkNum = 0
                Exit Sub
            End If
            For K = 0 To j - 1 '只要不是2k的整数倍，必须擦除最后1个
                If Not ReadWriteZiKu(0, 9, &H8038000 + K * 2048, 1, "0") Then  '擦除
                    WorkNum = 0
                    Exit Sub
                End If
            Next K
            ' Example: 3000 bytes give j = 1 (from 1.46), so pages 0 and 1 are erased. 3500 bytes
            ' give j = 2 (from 1.71), so pages 0 to 2 are erased.
            If Not ReadWriteZiKu(0, 9, &H8038000 + (j - 0) * 2048, 1, "0") Then  '擦除
                WorkNum = 0
                Exit Sub
            End If
        End If


        If Not ReadWriteZiKu(0, 10, &H8038000, Len(ZK.MenuString) / 2, ZK.MenuString) Then  '写入
            MsgBox(Common_881.Info(ParaSet_881.info_Text.写入数据失败))
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString + "WriteFlashString写入数据失败")
            WorkNum = 0
            Exit Sub
        End If
        ZK.ByteNum = ""
    End Sub

    'YSRH860系列的控制器保留30个字节，前20个字节作为描述1，后20个字节作为描述2
    Sub Config_string_Conversion_A() '写描述1
        ' WriteZiKu runs first with LabelStr True, only to register new characters.
        ' string_Conversion_A then packs each description into ten registers, 15 to 24 and 25 to
        ' 34.
        WriteZiKu(Define_881.Config_string.控制器描述1, True)
        string_Conversion_A(Define_881.Config_string.控制器描述1, Define_881.BigConfig_3400, 15)
        WriteZiKu(Define_881.Config_string.控制器描述2, True)
        string_Conversion_A(Define_881.Config_string.控制器描述2, Define_881.BigConfig_3400, 25)
    End Sub
    ' 1考虑字距为1或0，对于2字节汉字则为0，1字节字符则为1
    '   如果只到了一半，再添加一个空格
    ' 2 不足全空数据，写入时中间加上了空格
    ' 3 返回值不在显示
    Sub WriteZiKu(DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        '界面上设置控制器名称等，字符串长度最多20字节
        'LabelStr 标签字符串
        Dim ReadHZResult As String
        Dim Currentchar As String
        Dim ParaDlistrLen As Integer
        Dim i As Integer
        Dim DebugNum As Integer
        ReadHZResult = ""
        ' Turns one string into exactly 40 hex digits and appends them to MenuString. A registered
        ' character costs four digits and an ASCII byte costs two. With LabelStr True, it only
        ' adds unseen characters to StrWord and leaves MenuString unchanged.
        If Len(DataGridstr) > 0 Then
            ParaDlistrLen = Text.Encoding.Default.GetBytes(DataGridstr).Length
            debugPrint("字符长度是" + CStr(ParaDlistrLen), False)
            ' Byte length here follows the system default ANSI encoding. The loop keeps the
            ' longest prefix of 10 to 20 characters that fits in 20 bytes, and drops the last
            ' character if it would cross the limit.
            If ParaDlistrLen > 20 Then
                For i = 10 To 20
                    ParaDlistrLen = Text.Encoding.Default.GetBytes(Microsoft.VisualBasic.Left(DataGridstr, i)).Length
                    If ParaDlistrLen = 20 Then
                        DataGridstr = Microsoft.VisualBasic.Left(DataGridstr, i)
                        Exit For
                    ElseIf ParaDlistrLen > 20 Then
                        DataGridstr = Microsoft.VisualBasic.Left(DataGridstr, i - 1) '不超过20字节
                        Exit For
                    End If
                Next
            Else
                If LabelStr = False Then
                    ' Pads up to 20 bytes. Example: "AB" becomes "AB" plus 18 spaces, then "4142"
                    ' followed by eighteen "20".
                    For i = ParaDlistrLen To 19 '不足20字节的用空格补齐
                        DataGridstr = DataGridstr & " "
                    Next i
                End If
            End If
            For DebugNum = 1 To Len(DataGridstr) '一次循环只有1个字符
                Currentchar = Mid(DataGridstr, DebugNum, 1)
                ' Asc is negative for multibyte ANSI characters. Such characters, and those with
                ' AscW of at least &HF7, are registered in StrWord; codes from 128 to &HF6 and Asc
                ' = &H80 are not.
                If Asc(Currentchar) < 0 Or AscW(Currentchar) >= 128 Then
                    If Asc(Currentchar) = &H80 Or AscW(Currentchar) < &HF7 Then
                        '有可能是由于128当负数解析
                    Else
                        ' vbBinaryCompare decides duplicates, so characters that differ only in case
                        ' or width get separate StrWord entries.
                        If InStr(ZK.StrWord, Currentchar, vbBinaryCompare) = 0 Then
                            ' Adding a character here also makes the next WriteFlashZK send its
                            ' bitmap.
                            ZK.StrWord = ZK.StrWord & Currentchar
                            ZK.WriteNewChinese = True
                        End If
                    End If
                End If

                If LabelStr = False Then '标签不能用汉字在文本中显示
                    ' Example: the third StrWord entry gives Hex(64000 + 2) = "FA02", and a plain
                    ' "A" gives "41".
                    If InStr(ZK.StrWord, Currentchar, vbBinaryCompare) > 0 Then
                        '如果找不到string2返回 0。如果找到string2，InStr返回string2在string1中的位置。
                        ReadHZResult = ReadHZResult & Hex(InStr(ZK.StrWord, Currentchar, vbBinaryCompare) + 64000 - 1)
                    Else
                        ReadHZResult = ReadHZResult & Microsoft.VisualBasic.Right("0" & Hex$(Asc(Currentchar)), 2) ' hex 左边补0
                    End If
                End If
            Next
        Else '当读取字符串为空的时候用空格填充
            ' An empty string becomes 20 spaces, which is 40 digits.
            If LabelStr = False Then
                For DebugNum = 1 To 20
                    ReadHZResult = ReadHZResult & "20"
                Next
            End If
        End If
        If LabelStr = False Then
            ' Cuts the text at 40 digits even if that splits a four-digit code.
            If ReadHZResult.Length > 40 Then ReadHZResult = Microsoft.VisualBasic.Left(ReadHZResult, 40)
            debugPrint(ReadHZResult)
            ZK.MenuString = ZK.MenuString & ReadHZResult
        End If
    End Sub
    '40位16进制字符转为20字节16进制内容，自动补空格

    Sub string_Conversion_A(inString As String, ByRef config As BigConfig, N As UInt16)
        ' Encodes a description as hex like WriteZiKu does, pads it to 20 bytes with "20", and
        ' packs the first 40 digits into registers N to N + 9. Text past 20 bytes is dropped.
        Dim UcodeString As String
        Dim Charnum As Integer '一个字符
        Dim CharStr As String
        Dim i As Integer
        Dim j As Integer
        UcodeString = ""
        If Len(inString) > 0 Then
            For i = 1 To Len(inString) '按照显示的从左到右的顺序得到16进制数值，不足2位补0
                CharStr = Mid(inString, i, 1)
                ' The cut-off here is &HFA, while WriteZiKu uses &HF7, so characters from &HF7 to
                ' &HF9 are handled differently by the two methods.
                If AscW(CharStr) >= &HFA Or Asc(CharStr) < 0 Then
                    Charnum = InStr(ZK.StrWord, CharStr, vbBinaryCompare) '如果已经有了，直接从字库中获取顺序号，不用再写
                    If Charnum > 0 Then
                        ' This stays four digits only while the position is at most 1536, since
                        ' &HFA00 + 1535 = &HFFFF.
                        UcodeString = UcodeString & Hex(64000 + Charnum - 1)
                    Else
                        '写字库，每个字符的点阵都固定写入
                        ZK.StrWord = ZK.StrWord + CharStr
                        Charnum = InStr(ZK.StrWord, CharStr, vbBinaryCompare)
                        UcodeString = UcodeString & Hex(64000 + Charnum - 1)
                        ZK.WriteNewChinese = True
                    End If
                Else
                    UcodeString = UcodeString + Microsoft.VisualBasic.Right("0" + Hex$(Asc(CharStr)), 2)
                End If
            Next
            If Len(UcodeString) / 2 < 20 Then '凑齐20个字节，10个位置
                For i = (Len(UcodeString) / 2 + 1) To 20 '最小是1
                    UcodeString = UcodeString & "20"
                Next
            End If
            For i = 0 To 9 '往控制器的只有10个字，超过的不设置  一个数是2字节
                ' The first digit pair goes to the low byte. Example: "4142" becomes &H4241, and
                ' "FA02" becomes &H02FA.
                config.ConfigList(N + i).IndataValue = Val("&H" + Mid(UcodeString, i * 4 + 1 + 2, 2)) * 256 + Val("&H" + Mid(UcodeString, i * 4 + 1, 2))
            Next
        Else
            For i = 0 To 9   '空白的用空格填充
                ' &H2020 holds two spaces.
                config.ConfigList(N + i).IndataValue = &H2020
            Next
        End If
    End Sub
    Sub Config_string_Conversion_B()
        ' Both descriptions are read back from the same registers that Config_string_Conversion_A
        ' filled: 15 to 24 and 25 to 34.
        Define_881.Config_string.控制器描述1 = string_Conversion_B(Define_881.BigConfig_3400, 15)
        Define_881.Config_string.控制器描述2 = string_Conversion_B(Define_881.BigConfig_3400, 25)
    End Sub
    ''' <summary>
    ''' Reverses string_Conversion_A.
    ''' </summary>
    Function string_Conversion_B(ByRef config As BigConfig, N As Int16) As String '从配置文件反解成字符串
        ' The layout needs StrWord to resolve codes, so "***" is returned when it is empty.
        If ZK.StrWord = "" Then Return "***"
        Dim Readstr() As Byte
        ReDim Readstr(19)
        Dim TempN As Integer
        For TempN = 0 To 9
            ' Low byte first, which reverses string_Conversion_A. Example: &H02FA gives bytes FA,
            ' 02.
            Readstr(TempN * 2) = config.ConfigList(N + TempN).IndataValue And 255
            Readstr(TempN * 2 + 1) = config.ConfigList(N + TempN).IndataValue >> 8
        Next
        Dim Con_str As String = ""
        Dim Con_Num As Integer
        For TempN = 0 To 19
            If Readstr(TempN) >= &HFA Then
                ' Example: FA, 02 gives (0 * 256 + 2) + 1 = 3, the third StrWord character. A lead
                ' byte in the last slot has no second byte, so it is sent past the list and
                ' becomes a space.
                Con_Num = If(TempN < 19, ((Readstr(TempN) - &HFA) * 256 + Readstr(TempN + 1)) + 1, Len(ZK.StrWord) + 1)  '得到字符串的位置
                If Con_Num <= Len(ZK.StrWord) Then
                    Con_str = Con_str + Mid(ZK.StrWord, Con_Num, 1)
                Else
                    Con_str = Con_str + " "
                End If
                ' Changing the For variable skips the second byte of the pair.
                TempN = TempN + 1
            Else
                ' Bytes below &HFA become one character each through Chr, which uses the system
                ' ANSI code page.
                Con_str = Con_str + CStr(Chr(Readstr(TempN)))
            End If
        Next
        ' Removes the space padding that was added when the text was written.
        Return Trim(Con_str)
    End Function
    '通信 返回False是校验失败或没有回数据
    Function ReadWriteZiKu(Addr As Byte, FunNum As Byte, StartAddr As UInt64, ByteLen As Integer, Optional ByVal ByteStr As String = "0") As Boolean
        ' Function 9 sends a control request in which ByteLen carries the mode: 0 to unlock, 1 to
        ' erase, 2 to lock. Function 10 writes ByteLen bytes taken from the hex text ByteStr. A
        ' reply counts as success only if its CRC matches.
        debugPrint("#######字库操作")
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ReadWriteZiKu功能码" + CStr(FunNum) + "起始地址" + vbTab + CStr(StartAddr) + "长度" + CStr(ByteLen) + "内容" + ByteStr)
        Dim SendByte() As Byte
        ReDim SendByte(0)
        Dim ReadLenTemp As UInt16
        Dim i As UInt16 '内部的计数
        Dim Count As Byte
        Dim CountTemp As Byte '默认3次
        Dim PackageCount As UInt16
        Dim PackageCountTemp As UInt16 '已写入的字节数
        Dim LenTemp As Integer
        Dim LenLoop As UInt16 '本次写入的字节数
        ReadLenTemp = 0
        ' Three attempts are counted for the whole call, not for each chunk.
        CountTemp = 3 '3次
        Count = 3
        PackageCount = 0
        PackageCountTemp = 0
        LenTemp = ByteLen
        ' Set for the duration of the exchange and cleared at Exit_Err on every path.
        Com_Hold = True
        Do
            ' Each chunk adds 3 or 5 to the progress bar, only while it is below 95.
            If ProBarCurrentValue < 95 Then
                If ComCmd.WriteLangString Then
                    WorkMain_881.SetProgressBarValue(ProBarCurrentValue + 3)
                Else
                    WorkMain_881.SetProgressBarValue(ProBarCurrentValue + 5)
                End If
            End If
            Dim MaxLen As UInt16 = 240
            ' Over USB, every chunk is at most 52 bytes, and the address byte and YzCode are
            ' forced to 0.
            If USB_Com Then   '16792
                MaxLen = 52
                Addr = 0
                YzCode = &H0
            End If
            If ByteLen > MaxLen Then
                LenLoop = MaxLen
            Else
                LenLoop = ByteLen
            End If
            Do
                ReadWriteZiKu = False
                If Com_Err Then GoTo Exit_Err
                ' The frame is: address, function, start address in four bytes high byte first, a
                ' two-byte length or mode, then CRC low byte and high byte.
                If FunNum = &H9 Then
                    ReDim SendByte(9)
                    SendByte(0) = Addr
                    SendByte(1) = FunNum
                    SendByte(2) = StartAddr >> 24
                    SendByte(3) = (StartAddr >> 16) And 255
                    SendByte(4) = (StartAddr >> 8) And 255
                    SendByte(5) = StartAddr And 255
                    SendByte(6) = LenLoop >> 8
                    SendByte(7) = LenLoop And 255
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 7
                        Calc_CRC(SendByte(i))
                    Next
                    SendByte(8) = CRCL
                    SendByte(9) = CRCH
                ElseIf FunNum = &HA Then
                    ' Chunk frame: the start address moves forward by the bytes already sent, the
                    ' length takes one byte, then come LenLoop data bytes and the CRC.
                    ReDim SendByte(7 + LenLoop + 1) '两个16进制字符转换为1个字节
                    SendByte(0) = Addr
                    SendByte(1) = FunNum
                    SendByte(2) = (StartAddr + PackageCountTemp) >> 24
                    SendByte(3) = ((StartAddr + PackageCountTemp) >> 16) And 255
                    SendByte(4) = ((StartAddr + PackageCountTemp) >> 8) And 255
                    SendByte(5) = (StartAddr + PackageCountTemp) And 255
                    SendByte(6) = LenLoop
                    For i = 0 To LenLoop - 1
                        ' Each byte comes from two hex digits, starting at digit 2 *
                        ' PackageCountTemp for the current chunk.
                        SendByte(7 + i) = CByte("&h" + ByteStr.Substring(2 * i + PackageCountTemp * 2, 2))
                    Next i
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 6 + LenLoop
                        Calc_CRC(SendByte(i))
                    Next
                    SendByte(7 + LenLoop) = CRCL
                    SendByte(8 + LenLoop) = CRCH
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & ByteArray2HexString(SendByte))
                If USB_Com Then
                    If USB_HID.WriteReport(SendByte) = 0 Then
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ReadWriteZiKuUSB发送数据失败")
                        GoTo Exit_Err
                    End If
                Else
                    COM.WriteTimeout = 1000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(SendByte, 0, SendByte.Length)
                End If
                ' The expected reply is 10 bytes for function 9 and 9 bytes for function 10.
                If FunNum = &H9 Then
                    ReDim SendByte(9)
                ElseIf FunNum = &HA Then
                    ReDim SendByte(8)
                End If
                ' 20,000,000 ticks of 100 ns each is two seconds. DoEvents keeps the UI responsive
                ' while waiting.
                Dim StartTime As Long = Now.Ticks
                If USB_Com Then
                    Do While Not USB_HID.ReadReport(SendByte)
                        If Now.Ticks - StartTime > 20000000 Then  '1s=1000000*10
                            debugPrint("接收超时")
                            Exit Do
                        End If
                        Application.DoEvents()
                    Loop
                Else
                    Do While COM.BytesToRead <> SendByte.Length
                        If Now.Ticks - StartTime > 20000000 Then  '1s=1000000*10
                            debugPrint("接收超时")
                            Exit Do
                        End If
                        Application.DoEvents()
                    Loop
                    If COM.BytesToRead = SendByte.Length Then
                        COM.Read(SendByte, 0, SendByte.Length)
                    Else '收到数据长度不够
                        ' A short reply uses up one attempt and resends the same chunk.
                        CountTemp -= 1
                        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "数据失败Com口没有回数据")
                        If CountTemp > 0 Then Continue Do
                        GoTo Exit_Err
                    End If
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString + "ReadWriteZiKu收到数据" + vbTab + ByteArray2HexString(SendByte))
                CRCH = &HFF
                CRCL = &HFF
                ' The CRC covers every byte except the last two, which must equal CRCL and then
                ' CRCH.
                For i = 0 To SendByte.Length - 3
                    Calc_CRC(SendByte(i))
                Next
                ' Replies to both functions have their CRC compared.
                If FunNum = &HA And SendByte(SendByte.Length - 2) = CRCL And SendByte(SendByte.Length - 1) = CRCH Then
                    ReadWriteZiKu = True
                Else
                    If SendByte(SendByte.Length - 2) = CRCL And SendByte(SendByte.Length - 1) = CRCH Then
                        ReadWriteZiKu = True
                    Else
                        CountTemp -= 1
                        If CountTemp > 0 Then Continue Do
                        GoTo Exit_Err
                    End If
                End If
                Exit Do
            Loop
            ' Example: 500 bytes over serial go as 240 bytes at offset 0, 240 at offset 240, and
            ' 20 at offset 480.
            If ByteLen <= MaxLen Then
                Exit Do
            End If
            PackageCountTemp += MaxLen
            ByteLen -= MaxLen
        Loop
Exit_Err:
        ' The global error flag reflects the result of the last call.
        If Not ReadWriteZiKu Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
    End Function
End Module
