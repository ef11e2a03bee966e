' Turns label text into the byte codes and bitmap glyphs a controller's display needs, and writes
' them into its flash. WriteZiKu and string_Conversion_A encode labels, collecting characters the
' device lacks into ZK.StrWord or NewReadWriteFont.AddFontStr; a character's position in those
' lists becomes its &HFA00- or &HF000-based code. string_Conversion_B decodes registers back into
' text. WriteUcode, ClrFlashZK followed by WriteFlashZK, and WriteFlashString push the code table,
' the glyphs from GetZiku and the accumulated ZK.MenuString into flash regions. All flash access
' goes through ReadWriteZiKu, which frames function 9 (unlock, erase, lock) and function 10 (data)
' with a CRC, splits data into chunks and retries. Shared state lives in ZK, and a failed step
' sets Common.WorkNum to 0 and stops the routine.
Option Compare Text
Option Explicit On
Imports System.Text
Imports NorleNix
'文件名：Mod_RWWord.BAS
'创建时间：2015/2/12
'功    能：Wirte FlashWrite FlashZK Yellow
Public Module Mod_RWWord
    ''' <summary>
    ''' Apart from Reserve and the constants, every member is Shared, so ZK works as module-wide
    ''' state reached as ZK.Field. StrWord is the ordered list of extra characters, and a
    ''' character's position there fixes its code. ByteNum is the hex glyph or character buffer, and
    ''' MenuString is the accumulated hex label text.
    ''' </summary>
    Public Structure ZK
        Shared MenuString As String
        Shared StrWord As String
        Shared StrWordUcode As String
        Shared StrDefaultNum As UInt16
        Shared ZK_Num_FixedHZ As Int32
        Shared ZK_Num_CountHZ As Int32
        ''' <summary>
        ''' Flash regions on the device: label strings at &amp;H8038000, the code table at
        ''' &amp;H803C000, glyphs from &amp;H803C800 in 2 KB pages, and user characters at
        ''' &amp;H803E800. The routines below repeat these as literals, so keep both in step.
        ''' </summary>
        Const ChineseUcodeRead_Addr As UInt64 = &H4E20      '18开始存储     '已订
        Const StringPosition_Addr As UInt64 = &H8038000     '已订
        Const ChineseUcodeWrite_Addr As UInt64 = &H803C000
        Const ChinesePoint_Addr As UInt64 = &H803C800       '2k 1M起点
        Const OtherChar_Addr As UInt64 = &H803E800    '用于保存自定义字库
        Shared WStrWordUcodeFlag As Boolean
        Shared WriteNewChinese As Boolean

        Shared WritingLang As Boolean
        Shared WritingZK As Boolean
        Shared LanguagePath As String
        Shared LanguageNameStr As String
        Shared NowWriteZK As Boolean
        ''' <summary>
        ''' ClrFlashZK and WriteFlashZK act on the user-character page only when WriteNewChinese is
        ''' False and WriteOther is True.
        ''' </summary>
        Shared WriteZiKuFlag As Boolean = True                 '是否写字库
        Shared WriteOther As Boolean = False                                   '是否写用户定义字库
        Dim Reserve As Integer
        Shared ByteNum As String = ""
    End Structure

    ''' <summary>
    ''' Must run before WriteFlashZK. It unlocks (length 0) and then erases (length 1) pages using
    ''' function 9, and any failure sets Common.WorkNum to 0 and stops.
    ''' </summary>
    Public Sub ClrFlashZK()
        Dim I As Integer
        If ZK.WriteNewChinese = True Then
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "解锁")
            If Not ReadWriteZiKu(0, 9, &H803C800, 0) Then Common.WorkNum = 0 : Exit Sub

            For I = 0 To 4 Step 1
                ' With 256 or more default characters, the first three pages are kept and only I =
                ' 3 and I = 4 are erased, which are &H803C800 + 3*2048 = &H803E000 and &H803E800.
                If ZK.StrDefaultNum >= 256 And I < 3 Then Continue For
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "擦除")
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK擦除&H803C800" & " + " & I & " 后2k ")
                If Not ReadWriteZiKu(0, 9, &H803C800 + I * 2048, 1) Then Common.WorkNum = 0 : Exit Sub
            Next I

        Else
            ' When there are no new glyphs, only the single user-character page is unlocked and
            ' erased, and only if WriteOther is set.
            If ZK.WriteOther = True Then
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "解锁")
                If Not ReadWriteZiKu(0, 9, &H803E800, 0) Then Common.WorkNum = 0 : Exit Sub

                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "擦除")
                If Not ReadWriteZiKu(0, 9, &H803E800, 1) Then Common.WorkNum = 0 : Exit Sub

            End If
        End If
    End Sub

    Public Sub WriteFlashZK()
        Dim I As UInt16
        ' NowWriteZK stays True while writing; an early Exit Sub after a failure leaves it True
        ' and leaves ByteNum filled.
        ZK.NowWriteZK = True
        If ZK.WriteNewChinese = True Then
            '每节字符串写完要清零
            ZK.ByteNum = ""
            For I = 1 To Len(ZK.StrWord) Step 1
                ' Each character adds 24 bytes (48 hex digits) from GetZiku. With 256 or more
                ' default characters, the first 256 are skipped: 256*24 = 6144 bytes, exactly the
                ' three 2048-byte pages ClrFlashZK kept, which is why the write then starts at
                ' &H803E000.
                If ZK.StrDefaultNum >= 256 And I <= 256 Then Continue For

                ZK.ByteNum = ZK.ByteNum & GetZiku(CUShort(AscW(Mid(ZK.StrWord, I, 1)))) & ""
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff ").ToString & "发现新字 " & Mid(ZK.StrWord, I, 1))
            Next
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK" & "写汉字")

            If ZK.StrDefaultNum >= 256 Then
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "写入起始&H803C800" & " + 6k ")
            Else
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "写入起始&H803C800" & " ")
            End If
            ' The byte count is half the hex length; for example, 3 glyphs give 144 hex digits and
            ' 72 bytes, which ReadWriteZiKu sends in chunks.
            If Not ReadWriteZiKu(0, 10, IIf(ZK.StrDefaultNum >= 256, &H803E000, &H803C800), Len(ZK.ByteNum) / 2, ZK.ByteNum) Then Common.WorkNum = 0 : Exit Sub

            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK" & "写汉字加锁")

            ' Length 2 with function 9 relocks the same pages that ClrFlashZK erased.
            For I = 0 To 4 Step 1
                If ZK.StrDefaultNum >= 256 And I < 3 Then Continue For
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK" & "擦除")
                If Not ReadWriteZiKu(0, 9, &H803C800 + I * 2048, 2) Then Common.WorkNum = 0 : Exit Sub
            Next I

        Else
            If ZK.WriteOther = True Then
                '标志为写标志
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK" & "写字符")

                If Not ReadWriteZiKu(0, 10, &H803E800, Len(ZK.ByteNum), ZK.ByteNum) Then Common.WorkNum = 0 : Exit Sub

                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK" & "写字符加锁")
                ' Relocks the user-character page after its data is written.
                If Not ReadWriteZiKu(0, 9, &H803E800, 2) Then Common.WorkNum = 0 : Exit Sub

            End If
        End If

        ' Cleared on success, so the next label pass starts with an empty buffer.
        ZK.ByteNum = ""
        ZK.NowWriteZK = False
    End Sub
    Public Function GetZiku(ByVal StrUcode As UInt16) As String

        Dim Dots_2F(47), Bytes_2F(47) As String
        Dim WorkTimes As Integer
        Dim WorkCode As Byte
        Dim DatasLen As Long
        Dim DataByte1, DataByte2 As Byte
        Dim FileStr As String
        Dim sb As New System.Text.StringBuilder()
        Dim Bytes_Ex() As Byte

        Dim UCode As UInt32, datas() As Byte

        Dim hzbuf(23) As Byte

        Try
            WorkTimes = 0
            ' Two code points return fixed 24-byte patterns instead of reading the font file.
            If StrUcode = &H2103 Then
                Return "020502F804020202040E8000000000000102020202010000"
            ElseIf StrUcode = &H2109 Then
                Return "0609090601FF212173070000000000000407040000000000"
            End If

            DataByte1 = (StrUcode And &HFF00) / 256 And &HFF
            DataByte2 = StrUcode And &HFF

            ' Code points below &H3000 have no entry and return 24 zero bytes. Others index the
            ' file at (code - &H3000) * 24, so &H4E00 gives &H1E00 * 24 = 184320.
            If StrUcode < &H3000 Then
                Return "000000000000000000000000000000000000000000000000"
            Else
                UCode = (StrUcode - &H3000) * 24
            End If

            ' The whole font file is read on every call; if the file is missing, a message is
            ' shown and zeros are returned.
            FileStr = Application.StartupPath & "\hzk12f.dat"
            If System.IO.File.Exists(FileStr) Then
                Dim sr As New System.IO.FileStream(FileStr, IO.FileMode.Open, IO.FileAccess.Read)
                DatasLen = sr.Length
                ReDim datas(0 To DatasLen - 1)
                sr.Read(datas, 0, datas.Length)
                sr.Close()
                ' An offset beyond the file returns zeros; a glyph cut off at the end of the file
                ' raises an exception, which the Catch also turns into zeros.
                If UCode >= datas.Length Then
                    Return "000000000000000000000000000000000000000000000000"
                End If
            Else
                MsgBox(Info(ParaSet_820.info_Text.缺少字库文件_请与厂家联系))
                Return "000000000000000000000000000000000000000000000000"
            End If

            Bytes_Ex = New Byte(23) {}
            For WorkTimes = 0 To 23
                hzbuf(WorkTimes) = datas(UCode + WorkTimes)
                Bytes_Ex(WorkTimes) = datas(UCode + WorkTimes)
            Next

            ' Each byte becomes exactly two upper-case hex digits, so this path returns 48
            ' characters.
            For WorkCode = 0 To 23
                If Len(Hex(Bytes_Ex(WorkCode))) = 1 Then
                    sb.Append("0" & Hex(Bytes_Ex(WorkCode)))
                ElseIf Len(Hex(Bytes_Ex(WorkCode))) = 2 Then
                    sb.Append(Hex(Bytes_Ex(WorkCode)))
                End If
            Next

            Return sb.ToString()
        Catch ex As Exception
            Return "000000000000000000000000000000000000000000000000"
        End Try

    End Function

    Public Sub WriteUcode()
        Dim i As Integer, J As Integer, K As Integer
        '写入汉字数
        debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "写入汉字的个数")
        ' The character count goes to register &H4E21, one past ChineseUcodeRead_Addr.
        Call ReadWriteData(0, 6, &H4E21, Len(ZK.StrWord), 0, -1, 100)

        '开始写
        debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "写Ucode码")

        ZK.StrWordUcode = ""
        Dim Temp_Ucode As String = ""
        For i = 1 To Len(ZK.StrWord)
            ' Each character becomes its UTF-16 code as four hex digits with the two bytes
            ' swapped, so U+4E2D is stored as "2D4E", low byte first.
            Temp_Ucode = Right("0000" & Hex(AscW(Mid(ZK.StrWord, i, 1))), 4)
            Temp_Ucode = Right(Temp_Ucode, 2) & Left(Temp_Ucode, 2)
            ZK.StrWordUcode = ZK.StrWordUcode & Temp_Ucode
        Next

        If Not Len(ZK.StrWordUcode) <= 0 Then
            ' The pages to erase are the byte count rounded up to whole 2048-byte pages; for
            ' example, 1500 characters give 3000 bytes and J = 2.
            J = Len(ZK.StrWordUcode) / 2 \ 2048
            If Len(ZK.StrWordUcode) / 2 Mod 2048 <> 0 Then J = J + 1
            '擦除
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "解锁")
            ' Follows the same unlock, erase, write, lock order as the glyph routines; any failed
            ' step sets Common.WorkNum to 0 and skips the flag updates at the end.
            If Not ReadWriteZiKu(0, 9, &H803C000, 0) Then
                Common.WorkNum = 0 : Exit Sub
            End If
            For K = 0 To J - 1
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "擦除")

                If Not ReadWriteZiKu(0, 9, &H803C000 + K * 2048, 1) Then
                    Common.WorkNum = 0 : Exit Sub
                End If

            Next K

            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "写数据")
            If Not ReadWriteZiKu(0, 10, &H803C000, Len(ZK.StrWordUcode) / 2, ZK.StrWordUcode) Then
                MsgBox(Info(ParaSet_820.info_Text.写入数据失败))
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteUcode" & "写入数据失败")
                Common.WorkNum = 0 : Exit Sub
            End If
            '加锁
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode" & "加锁")
            If Not ReadWriteZiKu(0, 9, &H803C000, 2) Then Common.WorkNum = 0 : Exit Sub

        End If

        ' Reached when every step succeeded or when StrWord is empty; ComCmd.ReadUcode is then set
        ' True.
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub
    Public Sub WriteFlashString()
        Dim I As Integer
        Dim J As Integer

        ' J is the byte count divided by 2048 and assigned to an Integer, so it is rounded; 3000
        ' bytes give 1.46, so J = 1. The Else branch erases one page beyond J-1 to cover the
        ' remainder, so 3000 bytes erase pages 0 and 1.
        J = Len(ZK.MenuString) / 2 / 2048
        ' 擦除
        '  (保证操作不超出界限)
        If Len(ZK.MenuString) / 2 Mod 2048 = 0 Then
            If Not ReadWriteZiKu(0, 9, &H8038000, 0) Then
                Common.WorkNum = 0 : Exit Sub
            End If

            For I = 0 To J - 1

                If Not ReadWriteZiKu(0, 9, &H8038000 + I * 2048, 1) Then
                    Common.WorkNum = 0 : Exit Sub
                End If

            Next I
        Else
            If Not ReadWriteZiKu(0, 9, &H8038000, 0) Then
                Common.WorkNum = 0 : Exit Sub
            End If

            For I = 0 To J - 1

                If Not ReadWriteZiKu(0, 9, &H8038000 + I * 2048, 1) Then
                    Common.WorkNum = 0 : Exit Sub
                End If
            Next I

            If Not ReadWriteZiKu(0, 9, &H8038000 + (J - 0) * 2048, 1) Then
                Common.WorkNum = 0 : Exit Sub
            End If
        End If

        ' Writes the whole accumulated MenuString. On success the progress bar is reset and
        ' ByteNum is cleared, while MenuString keeps its content.
        If Not ReadWriteZiKu(0, 10, &H8038000, Len(ZK.MenuString) / 2, ZK.MenuString) Then
            MsgBox(Info(ParaSet_820.info_Text.写入数据失败))
            debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteFlashString" & "写入数据失败")
            Common.WorkNum = 0 : Exit Sub
        Else
            WorkMain_820.SetProgressBarValue(-1)
            MsgBox(Info(ParaSet_820.info_Text.模块配置写入完成))
            ZK.ByteNum = ""
        End If


    End Sub

    ''' <summary>
    ''' These offsets must match Config_string_Conversion_B: &amp;HF and &amp;H19 in BigConfig_3400.
    ''' </summary>
    Public Sub Config_string_Conversion_A()
        ' Calling WriteZiKu with LabelStr True only registers unseen characters, so their codes
        ' exist before string_Conversion_A packs each label into 10 registers.
        WriteZiKu(Define_820.Config_string.控制器描述1, True)
        string_Conversion_A(Define_820.Config_string.控制器描述1, Define_820.BigConfig_3400, &HF)
        WriteZiKu(Define_820.Config_string.控制器描述2, True)
        string_Conversion_A(Define_820.Config_string.控制器描述2, Define_820.BigConfig_3400, &H19)
    End Sub

    ''' <summary>
    ''' Encodes one label as 20 bytes of hex text appended to ZK.MenuString, and records characters
    ''' the device font lacks; with LabelStr True, only the recording happens and no padding is
    ''' added.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim WorkTimes As Integer
        Dim I As Integer
        Dim StrTemp As String
        Dim ZkLen As Integer = 0
        Dim StrChar As String = ""
        ' ContrMonitorSofVersionNum 27 or above uses the CommonStr/AddFontStr tables and two code
        ' ranges; lower values use ZK.StrWord alone.
        If ContrMonitorSofVersionNum >= 27 Then
            Dim ReadHZResult As String
            Dim Currentchar As String
            Dim ParaDlistrLen As Integer
            Dim ConfigLenNum As Integer '配置文件一个变量的长度
            Dim PreviousByte As Integer '前面已占用的字节数
            Dim DebugNum As Integer
            ReadHZResult = ""
            PreviousByte = 0
            ParaDlistrLen = Text.Encoding.Default.GetBytes(DataGridstr).Length '按字节，1汉字2字节
            ' A label over 20 bytes is cut to the shortest prefix of 10 to 20 characters that
            ' reaches exactly 20 bytes, or one character less if that prefix overshoots; for
            ' example, 12 two-byte characters (24 bytes) are cut to 10.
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
                    ' Pads to 20 bytes; for example, a 14-byte label gets 6 spaces.
                    For i = ParaDlistrLen To 19 '不足20字节的用空格补齐
                        DataGridstr = DataGridstr & " "
                    Next i
                End If
            End If
            If Len(DataGridstr) > 0 Then
                DebugNum = 1
                ' Walks 20 byte slots. Once past the end of the text, a space fills each slot, and
                ' a wide character advances ConfigLenNum an extra step because it takes two slots.
                For ConfigLenNum = 1 To 20
                    If Len(DataGridstr) < DebugNum Then
                        Currentchar = " "
                    Else
                        Currentchar = Mid(DataGridstr, DebugNum, 1)
                        DebugNum = DebugNum + 1
                    End If
                    If Asc(Currentchar) < 0 Or AscW(Currentchar) >= 128 Then '一个字
                        '有可能是由于128当负数解析
                        If Asc(Currentchar) = &H80 Or AscW(Currentchar) < &HF0 Then
                            PreviousByte = PreviousByte + 1
                        Else

                            ConfigLenNum = ConfigLenNum + 1
                            If PreviousByte = 21 Then '奇数，最后1个字节用空格
                                Currentchar = " "
                                PreviousByte = PreviousByte + 1
                            Else
                                PreviousByte = PreviousByte + 2
                                ' A new wide character is added once each to AddFontStr (the
                                ' character), AddFontUcode (four hex digits) and ZK.ByteNum. For
                                ' example, AscW &H4E2D plus 65536 gives "14E2D", and Mid keeps
                                ' "4E2D".
                                If InStr(NewReadWriteFont.CommonStr, Currentchar, vbBinaryCompare) = 0 And InStr(NewReadWriteFont.AddFontStr, Currentchar, vbBinaryCompare) = 0 Then '即不是标准字符，也不是已扩展的字符，写字库
                                    NewReadWriteFont.AddFontStr = NewReadWriteFont.AddFontStr + Currentchar
                                    NewReadWriteFont.AddFontUcode += Mid(Hex(AscW(Currentchar) + 65536), 2, 4) '4位不够补0
                                    ZK.ByteNum += Currentchar
                                End If
                                ZK.WriteNewChinese = True
                            End If
                        End If
                    Else '一个英文字符
                        PreviousByte = PreviousByte + 1
                    End If

                    '##########################################################################################################################
                    If LabelStr = False Then
                        ' A character found in CommonStr becomes 64000 + index - 1 (from &HFA00
                        ' up), and one found in AddFontStr becomes 61440 + index - 1 (from &HF000
                        ' up); anything else uses its single-byte code. For example, the third
                        ' CommonStr entry gives "FA02" and "A" gives "41".
                        If InStr(NewReadWriteFont.CommonStr, Currentchar, vbBinaryCompare) > 0 Then
                            ZK.MenuString = ZK.MenuString & Hex(InStr(NewReadWriteFont.CommonStr, Currentchar, vbBinaryCompare) + 64000 - 1)
                        ElseIf InStr(NewReadWriteFont.AddFontStr, Currentchar, vbBinaryCompare) > 0 Then
                            ZK.MenuString = ZK.MenuString & Hex(InStr(NewReadWriteFont.AddFontStr, Currentchar, vbBinaryCompare) + 61440 - 1)
                        Else
                            ZK.MenuString = ZK.MenuString & Hex(Asc(Currentchar))
                        End If
                    End If
                Next
            End If
            ' The newer encoding ends here; the code below serves versions under 27.
            Exit Sub
        End If
        If Len(DataGridstr) > 0 Then
            ZkLen = System.Text.Encoding.Default.GetBytes(DataGridstr).Length
            debugPrint("字符长度是" & ZkLen)
            If ZkLen > 20 Then
                For WorkTimes = 10 To 20
                    ZkLen = System.Text.Encoding.Default.GetBytes(Mid(DataGridstr, 1, WorkTimes)).Length
                    If ZkLen = 20 Then
                        DataGridstr = Mid(DataGridstr, 1, WorkTimes)
                        Exit For
                    ElseIf ZkLen > 20 Then
                        DataGridstr = Mid(DataGridstr, 1, WorkTimes - 1)
                        Exit For
                    End If
                Next WorkTimes
            Else
                If Not LabelStr Then
                    For WorkTimes = ZkLen To 19
                        DataGridstr = DataGridstr & " "
                    Next WorkTimes
                End If
            End If

            For I = 1 To Len(DataGridstr) Step 1
                StrTemp = Mid(DataGridstr, I, 1)
                If Asc(StrTemp) < 0 Or AscW(StrTemp) >= &H80 Then
                    ' Wide characters at or above &HF7 (other than Asc &H80) join ZK.StrWord once,
                    ' which fixes their code as &HFA00 + position - 1.
                    If Not (Asc(StrTemp) = &H80 Or AscW(StrTemp) < &HF7) Then
                        '如果发现新字，添加新字
                        '比如测量仪，不存在的值
                        If InStr(ZK.StrWord, StrTemp, vbBinaryCompare) = 0 Then
                            ZK.StrWord = ZK.StrWord & StrTemp
                            ZK.WriteNewChinese = True
                        End If
                    End If
                End If
                If Not LabelStr Then
                    If InStr(ZK.StrWord, StrTemp, vbBinaryCompare) > 0 Then
                        ' The first StrWord character gives "FA00"; a plain byte is zero-padded to
                        ' two digits, so a tab gives "09".
                        StrChar = StrChar & Hex(InStr(ZK.StrWord, StrTemp, vbBinaryCompare) + &HFA00 - 1)
                    Else
                        StrChar = StrChar & Right("0" & Hex(Asc(StrTemp)), 2)
                    End If
                End If
            Next I
        Else
            ' An empty label becomes 20 spaces, written as "20" twenty times.
            If Not LabelStr Then
                For WorkTimes = 1 To 20
                    StrChar = StrChar & "20"
                Next WorkTimes
            End If
        End If
        If Not LabelStr Then
            ' Caps the entry at 40 hex digits, which is 20 bytes.
            If StrChar.Length > 40 Then StrChar = Microsoft.VisualBasic.Left(StrChar, 40)
            debugPrint(StrChar)
            ZK.MenuString = ZK.MenuString & StrChar
        End If
    End Sub
    ''' <summary>
    ''' Packs a label into the 10 consecutive registers of config starting at N, two bytes per
    ''' register, with the earlier byte in the low half.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByRef config As BigConfig, ByVal N As UInt16)
        Dim temp_string As String = ""
        Dim T_Return As Integer
        Dim strTemp As String
        Dim i As Int16
        Dim WorkTimes As Integer
        If ContrMonitorSofVersionNum >= 27 Then
            Dim UcodeString As String
            Dim Charnum As Integer '一个字符
            Dim CharStr As String
            Dim j As Integer
            UcodeString = ""
            If Len(inString) > 0 Then
                Dim Mylist As List(Of Byte)
                Mylist = New List(Of Byte)
                For i = 1 To Len(inString)
                    CharStr = Mid(inString, i, 1)
                    ' A wide character becomes two bytes, high byte first, using the same code
                    ' ranges as WriteZiKu; an unknown one becomes two spaces, and any other
                    ' character takes one byte.
                    If AscW(CharStr) >= &HFA Or Asc(CharStr) < 0 Then
                        Charnum = InStr(NewReadWriteFont.CommonStr, CharStr, vbBinaryCompare)
                        If Charnum > 0 Then '标准
                            UcodeString = CStr(64000 + Charnum - 1)
                            Mylist.Add(CLng(UcodeString) >> 8)
                            Mylist.Add(CLng(UcodeString) And &HFF)
                        Else
                            Charnum = InStr(NewReadWriteFont.AddFontStr, CharStr, vbBinaryCompare)
                            If Charnum > 0 Then
                                UcodeString = CStr(61440 + Charnum - 1)
                                Mylist.Add(CLng(UcodeString) >> 8)
                                Mylist.Add(CLng(UcodeString) And &HFF)
                            Else
                                Mylist.Add(32)
                                Mylist.Add(32)
                            End If
                        End If
                    Else
                        Mylist.Add(Asc(CharStr))
                    End If
                Next
                If Mylist.Count = 0 Then
                    For j = 0 To 9
                        config.ConfigList(N + j).IndataValue = &H2020 '填充为空格
                    Next
                Else
                    ' Pads to 20 bytes, and anything past 20 bytes is left out; for example, "AB"
                    ' packs the first register as &H41 + &H42*256 = &H4241.
                    If Mylist.Count < 20 Then
                        For j = Mylist.Count To 19
                            Mylist.Add(32)
                        Next
                    End If
                    For j = 0 To 9 '往控制器的只有10个字，超过的不设置
                        config.ConfigList(N + j).IndataValue = Mylist((2 * j)) + Mylist(2 * j + 1) * 256
                    Next
                End If
            Else
                For j = 0 To 9   '空白的用空格填充
                    config.ConfigList(N + j).IndataValue = &H2020
                Next
            End If
            Exit Sub
        End If
        If Len(inString) > 0 Then
            For i = 1 To Len(inString) Step 1
                strTemp = Mid(inString, i, 1)
                If AscW(strTemp) >= &HFA Or Asc(strTemp) < 0 Then
                    T_Return = InStr(ZK.StrWord, strTemp, vbBinaryCompare)
                    If T_Return > 0 Then
                        temp_string = temp_string & Hex(&HFA00 + T_Return - 1)
                    Else
                        ' Unseen characters are appended to StrWord here as well, so this path can
                        ' grow the table without WriteZiKu.
                        ZK.StrWord = ZK.StrWord & strTemp
                        T_Return = InStr(ZK.StrWord, strTemp, vbBinaryCompare)
                        temp_string = temp_string & Hex(&HFA00 + T_Return - 1)
                        ZK.WriteNewChinese = True
                    End If
                Else
                    temp_string = temp_string & Right("0" & Hex(Asc(strTemp)), 2)
                End If
            Next i
            If (Len(temp_string) / 2) < 20 Then
                For i = Len(temp_string) / 2 + 1 To 20
                    temp_string = temp_string & "20"
                Next i
            End If
            For WorkTimes = 0 To 9
                ' Takes the hex pairs at offsets 4k and 4k+2, putting the first byte in the low
                ' half; for example, "4142" gives &H4241.
                config.ConfigList(N + WorkTimes).IndataValue = Val("&H" & Microsoft.VisualBasic.Mid(temp_string, WorkTimes * 4 + 1 + 2, 2)) * 256 + Val("&H" & Microsoft.VisualBasic.Mid(temp_string, WorkTimes * 4 + 1, 2))               '控制器描述
            Next WorkTimes
        Else
            For WorkTimes = 0 To 9
                ' 8224 is &H2020, two spaces.
                config.ConfigList(N + WorkTimes).IndataValue = 8224               '控制器描述
            Next WorkTimes
        End If
    End Sub

    ''' <summary>
    ''' Labels are read back from the offsets used by Config_string_Conversion_A: 15 and 25.
    ''' </summary>
    Public Sub Config_string_Conversion_B()
        Define_820.Config_string.控制器描述1 = string_Conversion_B(Define_820.BigConfig_3400, 15)
        Define_820.Config_string.控制器描述2 = string_Conversion_B(Define_820.BigConfig_3400, 25)
    End Sub

    ''' <summary>
    ''' Reverses string_Conversion_A for the 10 registers at N; the newer path reads ModValue, while
    ''' the older path reads IndataValue.
    ''' </summary>
    Public Function string_Conversion_B(ByRef config As BigConfig, ByVal N As Int16) As String
        Dim WorkTimes As Integer
        Dim temp_string As Integer
        Dim temp_byte As Byte()
        If ContrMonitorSofVersionNum >= 27 Then
            Dim CharNum As Byte
            Dim Temp1 As UInt16
            Dim Temp2 As UInt16
            Dim i As UInt16
            Dim Uc As UInt16
            Dim Indata As String
            CharNum = 0
            Temp1 = 0
            Temp2 = 0
            Uc = 0
            Indata = ""
            For CharNum = 0 To 9
                Uc = config.ConfigList(N + CharNum).ModValue
                ' Swaps the register's bytes so the first stored character sits in the high byte
                ' of Temp1; for example, ModValue &H02FA gives Temp1 &HFA02.
                Temp1 = ((Uc And 255) * 256 + (Uc >> 8))
                If Temp2 = 0 Then
                    ' A whole code fits in one register. Values from &HFA00 up index CommonStr and
                    ' values from &HF000 to &HF9FF index AddFontStr, both counting from 0. For
                    ' example, &HFA02 gives the third CommonStr character, and an index past the
                    ' table gives two spaces.
                    If (Temp1 >= &HF000) Then
                        If Temp1 >= &HFA00 Then
                            Uc = ((Temp1 >> 8) - &HFA) * 256 + (Temp1 And 255)
                            If (Uc >= Len(NewReadWriteFont.CommonStr)) Then '超出标准字符范围
                                Indata = Indata + "  "
                            Else
                                Indata = Indata + Mid(NewReadWriteFont.CommonStr, Uc + 1, 1)
                            End If
                        Else
                            Uc = ((Temp1 >> 8) - &HF0) * 256 + (Temp1 And 255)
                            If (Uc >= Len(NewReadWriteFont.AddFontStr)) Then '超出扩展字符范围
                                Indata = Indata + "  "
                            Else
                                Indata = Indata + Mid(NewReadWriteFont.AddFontStr, Uc + 1, 1)
                            End If
                        End If
                    Else
                        ' Otherwise the high byte is a plain character. A low byte of &HF0 or more
                        ' is the first half of a code split across two registers, so it is held in
                        ' Temp2 and joined with the next register's high byte.
                        Indata = Indata + (Microsoft.VisualBasic.Chr(Temp1 >> 8))
                        If ((Temp1 And 255) >= &HF0) Then
                            Temp2 = Temp1 And 255
                        Else
                            Indata = Indata + (Microsoft.VisualBasic.Chr(Temp1 And 255))
                            Temp2 = 0
                        End If
                    End If
                Else
                    ' Joins the held byte with this register's high byte using the same ranges,
                    ' then handles the low byte the same way as above.
                    If Temp2 >= &HFA Then
                        Uc = (Temp2 - &HFA) * 256 + (Temp1 >> 8)
                        If (Uc >= Len(NewReadWriteFont.CommonStr)) Then '超出标准字符范围
                            Indata = Indata + "  "
                        Else
                            Indata = Indata + Mid(NewReadWriteFont.CommonStr, Uc + 1, 1)
                        End If
                    Else
                        Uc = (Temp2 - &HF0) * 256 + (Temp1 >> 8) '扩展字符
                        If (Uc >= Len(NewReadWriteFont.AddFontStr)) Then '超出扩展字符范围
                            Indata = Indata + "  "
                        Else
                            Indata = Indata + Mid(NewReadWriteFont.AddFontStr, Uc + 1, 1)
                        End If
                    End If
                    If ((Temp1 And 255) >= &HF0) Then
                        Temp2 = Temp1 And 255
                    Else
                        Indata = Indata + (Microsoft.VisualBasic.Chr(Temp1 And 255))
                        Temp2 = 0
                    End If
                End If
            Next
            Return Trim(Indata)
        End If
        ' On the older path, a label is shown as "***" when StrWord has no entries.
        If ZK.StrWord = "" Then
            string_Conversion_B = "***"
            Exit Function
        End If
        ReDim temp_byte(0 To 19)
        For WorkTimes = 0 To 9 Step 1
            temp_byte(WorkTimes * 2) = config.ConfigList(N + WorkTimes).IndataValue And &HFF
            temp_byte(WorkTimes * 2 + 1) = config.ConfigList(N + WorkTimes).IndataValue >> 8
        Next WorkTimes
        string_Conversion_B = ""
        For WorkTimes = 0 To 19 Step 1
            ' A byte of &HFA or more starts a two-byte code giving StrWord position (byte -
            ' &HFA)*256 + next + 1, so &HFA,&H03 gives the fourth character. The next byte is
            ' skipped by advancing WorkTimes, and a code starting in the last byte shows a space.
            If temp_byte(WorkTimes) >= &HFA Then
                temp_string = If(WorkTimes < 19, (CInt(temp_byte(WorkTimes)) - &HFA) * 256 + temp_byte(WorkTimes + 1) + 1, Len(ZK.StrWord) + 1)
                If CInt(temp_string) <= Len(ZK.StrWord) Then
                    string_Conversion_B = string_Conversion_B & Mid(ZK.StrWord, CInt(temp_string), 1)
                Else
                    string_Conversion_B = string_Conversion_B & " "
                End If
                WorkTimes = WorkTimes + 1
            Else
                string_Conversion_B = string_Conversion_B & Chr(temp_byte(WorkTimes))
            End If
        Next WorkTimes
        string_Conversion_B = Trim(string_Conversion_B)
    End Function


    ' 地址  :Addr 0x01-0x1F
    ' 功能码:FunNum 0x09 FlashUpDate_StartAddr烧写函数
    ' 0x0A FlashUpDate_StartAddr_SERIANO_LEN_DATAS 烧写函数 具体数据
    ' FlashUpDate_StartAddr_SERIANO_LEN_DATAS 烧写函数 具体数据 后4k 
    ' 长度  :128Byte*16*14
    '常量定义 
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, ByVal ByteLen As Integer, Optional ByVal ByteStr As String = "0") As Boolean
        ' Lenth 2Kbit 2*2^10 bit
        debugPrint("#######字库操作")

        debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu" &
                   "功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr)
        Dim OneTimes_WriteByteNumber As UInt16
        Dim TempData() As Byte
        ' M is the byte offset already sent, used both for the target address and for the position
        ' in ByteStr (two hex digits per byte). Count is not reset between chunks, so the whole
        ' call allows two retries.
        Dim i As UInt16, J As UInt16, L As UInt16, M As UInt16
        Dim Count As Byte = 3, Count_Times As Byte = 3
        Dim ReadWriteZiKu_Result As Boolean
        Dim WriteLen As UInt16

        Dim num As Long
        ReDim TempData(0 To 0)
        i = 0 : Count = 3 : Count_Times = 3 : L = 0 : M = 0
        WriteLen = ByteLen

        ' Com_Hold stays set for the transfer and is cleared at ErrorHandler, on success or
        ' failure.
        Com_Hold = True
Start:

        ' Each chunk advances the bar by 3 when writing language strings and by 5 otherwise, while
        ' the bar is below 95; retries jump past this to Start1.
        If ProBarCurrentValue < 95 Then
            If (ComCmd.WriteLangString = True) Then
                WorkMain_820.SetProgressBarValue(ProBarCurrentValue + 3)
            Else
                WorkMain_820.SetProgressBarValue(ProBarCurrentValue + 5)
            End If
        End If


        ' Chunks are at most &HF0 = 240 bytes over serial and &H34 = 52 bytes over USB; for
        ' example, 72 bytes over USB go as 52 and then 20.
        OneTimes_WriteByteNumber = &HF0

        If USB_Com = True Then
            OneTimes_WriteByteNumber = &H34
            Addr = 0 : YzCode = 0
        End If

        If ByteLen > OneTimes_WriteByteNumber Then
            WriteLen = OneTimes_WriteByteNumber
        Else
            WriteLen = CUShort(ByteLen)
        End If

Start1:     ReadWriteZiKu_Result = False

        If Com_Err = True Then
            '通讯错误
            GoTo ErrorHandler
        End If
        ' The function 9 frame is 10 bytes: address, function, the 32-bit flash address high byte
        ' first, and the 16-bit length field (the callers pass 0 to unlock, 1 to erase, 2 to
        ' lock). The CRC follows, low byte then high, computed over the first 8 bytes.
        If FunNum = &H9 Then
            ' 开始写
            ReDim TempData(0 To &H9)
            TempData(0) = Addr     'name Addr
            TempData(1) = FunNum   'funnum
            TempData(2) = (StartAddr >> &H18)       'StartAddr
            TempData(3) = ((StartAddr >> 16) And &HFF)

            TempData(4) = ((StartAddr >> 8) And &HFF)

            TempData(5) = (StartAddr And &HFF)
            TempData(6) = WriteLen >> 8
            TempData(7) = WriteLen And &HFF

            CRCH = &HFF : CRCL = &HFF
            For J = 0 To &H7
                Calc_CRC(TempData(J))
            Next J
            TempData(&H8) = CRCL : TempData(&H9) = CRCH

        ElseIf FunNum = &HA Then
            ' The function 10 frame is WriteLen + 9 bytes: a 7-byte header with a one-byte length,
            ' then WriteLen data bytes parsed from ByteStr, then the CRC.
            ReDim TempData(0 To CInt(&H8 + WriteLen - 1 + 1))       '总长度

            TempData(0) = Addr     'name Addr
            TempData(1) = FunNum   'funnum
            TempData(2) = (StartAddr + M) >> &H18        'StartAddr
            TempData(3) = (((StartAddr + M) >> 16) And &HFF)

            TempData(4) = (((StartAddr + M) >> 8) And &HFF)

            TempData(5) = ((StartAddr + M) And &HFF)
            TempData(6) = CByte(WriteLen)

            For J = 0 To WriteLen - 1
                TempData(7 + J) = "&h" & ByteStr.Substring(2 * J + M * 2, 2)
            Next J
            CRCH = &HFF : CRCL = &HFF
            For J = 0 To &H6 + WriteLen
                Calc_CRC(TempData(J))
            Next J
            TempData(&H7 + WriteLen) = CRCL : TempData(&H8 + WriteLen) = CRCH
        End If
        debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & SharedFun.ByteArray2HexString(TempData))
        If USB_Com Then
            If USB_HID.WriteReport(TempData) = 0 Then
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKuUSB" & "发送数据失败")
                GoTo ErrorHandler
            End If
        Else
            ' Both buffers are discarded before each send, so leftover bytes from an earlier
            ' exchange are not read as this reply.
            COM.WriteTimeout = 1000
            COM.ReadTimeout = 2000
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(TempData, 0, TempData.Length)
        End If
        ' Expected reply lengths are 10 bytes for function 9 and 9 bytes for function 10.
        If FunNum = &H9 Then
            ReDim TempData(0 To 9)
        ElseIf FunNum = &HA Then
            ReDim TempData(0 To 8)
        End If

        Dim dt As New System.DateTime
        dt = System.DateTime.Now
        num = dt.Ticks
        If USB_Com Then
            While Not USB_HID.ReadReport(TempData)
                dt = System.DateTime.Now
                ' Ticks are 100 ns, so 2000 * 10000 is a 2-second wait; DoEvents keeps the UI
                ' running meanwhile.
                If (dt.Ticks - num) > 2000 * 10000 Then
                    debugPrint("接收超时")
                    Exit While
                End If
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' Waits until exactly the expected number of bytes is buffered; any other count after
            ' the timeout is treated as a failed attempt.
            While COM.BytesToRead <> TempData.Length
                dt = System.DateTime.Now
                If (dt.Ticks - num) > 2000 * 10000 Then
                    debugPrint("接收超时")
                    Exit While
                End If
                System.Windows.Forms.Application.DoEvents()
            End While
            If COM.BytesToRead = TempData.Length Then
                COM.Read(TempData, 0, TempData.Length)
            Else
                Count = Count - 1
                debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Com口没有回数据")
                If (Count > 0) Then GoTo Start1 Else GoTo ErrorHandler
            End If
        End If
        debugPrint(Format(Now(), "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu收到数据" & vbTab & SharedFun.ByteArray2HexString(TempData))
        CRCH = &HFF : CRCL = &HFF
        For J = 0 To TempData.Length - 3
            Calc_CRC(TempData(J))
        Next
        ' A reply counts as success only when its CRC matches, for both functions.
        If FunNum = &HA And TempData(TempData.Length - 2) = CRCL And TempData(TempData.Length - 1) = CRCH Then
            ReadWriteZiKu_Result = True
        Else
            If TempData(TempData.Length - 2) = CRCL And TempData(TempData.Length - 1) = CRCH Then
                ReadWriteZiKu_Result = True
            Else
                Count = Count - 1
                If (Count > 0) Then GoTo Start1 Else GoTo ErrorHandler
            End If
        End If

        ' After a verified chunk, moves M forward and loops to Start for the rest; for example,
        ' ByteLen 72 over USB becomes M = 52 and ByteLen = 20.
        If ByteLen > OneTimes_WriteByteNumber Then
            M = M + OneTimes_WriteByteNumber
            ByteLen = ByteLen - OneTimes_WriteByteNumber
            GoTo Start
        End If
ErrorHandler:
        ' ComData_Err mirrors the outcome so other code can check it.
        If Not ReadWriteZiKu_Result Then ComData_Err = True Else ComData_Err = False
        Com_Hold = False
        Return ReadWriteZiKu_Result

    End Function
End Module
