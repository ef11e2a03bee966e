' Builds the text, glyph and character-code tables that a controller shows, and writes them into
' its flash over a serial port or USB; it also holds a general register read/write routine.
' Characters outside the plain single-byte range are collected once in ZK.StrWord. A character's
' 1-based position there becomes a two-byte code from &HFA00 upward, used in menu strings and
' config registers, and string_Conversion_B turns these codes back into text. WriteUcode stores
' the UTF-16 codes of ZK.StrWord, WriteFlashZK stores a 24-byte glyph per character from GetZiku,
' and WriteFlashString stores ZK.MenuString, each through ReadWriteZiKu's unlock, page-erase, data
' and lock frames with CRC and retries. The shared ZK fields carry state between these calls, so
' text must pass through WriteZiKu or string_Conversion_A before the code and glyph writes pick up
' its characters.
Imports NorleNix.Common
Imports NorleNix.SharedFun

Public Module Mod_RWWord_835
    ''' <summary>
    ''' Holds the module's state as Shared members, so every routine reads and changes one copy;
    ''' only Reserve belongs to an instance. A character's position in StrWord decides both its code
    ''' and its glyph slot, so characters are only ever appended to StrWord, never reordered.
    ''' </summary>
    Structure ZK
        Public Shared WriteZiKuFlag As Boolean = True
        Public Shared WriteOther As Boolean = False
        ''' <summary>
        ''' Hex text of the next glyph data, two hex digits per byte; WriteFlashZK fills it in its
        ''' WriteNewChinese branch and empties it after a successful write.
        ''' </summary>
        Public Shared ByteNum As String = ""
        ''' <summary>
        ''' Filled by WriteUcode with four hex digits per StrWord character, low byte first.
        ''' </summary>
        Public Shared StrWordUcode As String
        ''' <summary>
        ''' When this is 256 or more, the first 256 characters of StrWord and the first three glyph
        ''' pages are left as they are in flash; only later glyphs are erased and written.
        ''' </summary>
        Public Shared StrDefaultNum As UInt16
        Public Shared WStrWordUcodeFlag As Boolean

        ''' <summary>
        ''' ChineseUcodeWrite_Addr equals ChineseUcodeRead_Addr plus 134443488, the sum WriteUcode
        ''' spells out. ChinesePoint_Addr lies one 2048-byte page above it, and StringPosition_Addr
        ''' lies 16384 bytes, eight pages, below it.
        ''' </summary>
        Public Const ChineseUcodeRead_Addr = 20000UL ' UCODE 地址
        Public Const StringPosition_Addr = 134447104UL ' 字符串显示位置
        Public Const ChineseUcodeWrite_Addr = 134463488UL ' UCode 写入
        ''' <summary>
        ''' ChinesePoint_Addr is &amp;H803C800, the address in the log lines. OtherChar_Addr sits
        ''' 8192 bytes, four pages, above it, so page index 4 in the glyph loops starts at
        ''' OtherChar_Addr.
        ''' </summary>
        Public Const ChinesePoint_Addr = 134465536UL
        Public Const OtherChar_Addr = 134473728UL

        Public Reserve As Integer
        Public Shared WriteNewChinese As Boolean
        Public Shared WritingLang As Boolean
        Public Shared WritingZK As Boolean
        Public Shared StrWord As String
        Public Shared MenuString As String
        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
        Public Shared NowWriteZK As Boolean
        Public Shared ZK_Num_FixedHZ As Integer
        Public Shared ZK_Num_CountHZ As Integer

    End Structure

    ''' <summary>
    ''' Unlocks and erases the flash pages that the next WriteFlashZK fills. For new glyphs that is
    ''' pages 0 to 4 from ChinesePoint_Addr, with pages 0 to 2 skipped when StrDefaultNum is 256 or
    ''' more; otherwise it is the single OtherChar_Addr page when WriteOther is set. Function 9 gets
    ''' 0 for the unlock and 1 for each erase. A failed frame sets WorkNum to 0 and stops before
    ''' later pages, and with neither flag set nothing is sent.
    ''' </summary>
    Sub ClrFlashZK()
        Dim i As Integer
        If ZK.WriteNewChinese Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK解锁", False)
            If ReadWriteZiKu(0, 9, ZK.ChinesePoint_Addr, 0) = False Then
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To 4
                ' With 256 or more default glyphs the first three pages are kept: 256 glyphs ×
                ' 24 bytes = 6144 bytes, exactly three 2048-byte pages.
                If ZK.StrDefaultNum >= 256 And i < 3 Then
                Else
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK擦除", False)
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK擦除&H803C800 + " & i & " 后2k ", False)
                    ' Page i starts 2048 * i bytes above ChinesePoint_Addr; e.g. i = 3 gives
                    ' 134465536 + 6144 = 134471680.
                    If ReadWriteZiKu(0, 9, ZK.ChinesePoint_Addr + 2048 * i, 1) = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                End If
            Next
        Else
            If ZK.WriteOther Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK解锁", False)
                If ReadWriteZiKu(0, 9, ZK.OtherChar_Addr, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK擦除", False)
                If ReadWriteZiKu(0, 9, ZK.OtherChar_Addr, 1) = False Then
                    WorkNum = 0
                    Exit Sub
                Else
                End If
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the glyphs of StrWord into the pages ClrFlashZK erased, then sends function 9 with 2
    ''' (logged as locking) to the same pages. NowWriteZK is True for the whole call and is reset on
    ''' every exit path, failures included.
    ''' </summary>
    Sub WriteFlashZK()
        ZK.NowWriteZK = True
        Dim i As UInt16
        If ZK.WriteNewChinese Then
            ZK.ByteNum = ""
            For i = 1 To Len(ZK.StrWord)
                ' Character i of StrWord owns glyph slot i - 1, 24 bytes at ChinesePoint_Addr + (i
                ' - 1) * 24, so skipping the first 256 and starting 6 KB higher keeps later glyphs
                ' in their slots. E.g. with 300 characters and StrDefaultNum 300, characters 257
                ' to 300 give 44 * 24 = 1056 bytes written from ChinesePoint_Addr + 6144.
                If ZK.StrDefaultNum >= 256 And i <= 256 Then
                Else
                    ' AscW gives the character's UTF-16 code, which GetZiku turns into 48 hex
                    ' digits.
                    ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff ").ToString & "发现新字 " & Mid(ZK.StrWord, i, 1), False)
                End If
            Next
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写汉字", False)
            If ZK.StrDefaultNum >= 256 Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK写入起始&H803C800 + 6k ", False)
            Else
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK写入起始&H803C800 ", False)
            End If
            ' The count is in bytes, half the number of hex digits, since ReadWriteZiKu reads two
            ' digits per byte.
            If ReadWriteZiKu(0, 10, IIf(ZK.StrDefaultNum >= 256, ZK.ChinesePoint_Addr + 6 * 1024, ZK.ChinesePoint_Addr), Len(ZK.ByteNum) / 2, ZK.ByteNum) = False Then
                WorkNum = 0
                ZK.NowWriteZK = False
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写汉字加锁", False)
            ' Same page set as ClrFlashZK erased, now sent with 2.
            For i = 0 To 4
                If ZK.StrDefaultNum >= 256 And i < 3 Then
                Else
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ClrFlashZK擦除", False)
                    If ReadWriteZiKu(0, 9, ZK.ChinesePoint_Addr + 2048 * i, 2) = False Then
                        WorkNum = 0
                        ZK.NowWriteZK = False
                        Exit Sub
                    End If
                End If
            Next
        Else
            If ZK.WriteOther Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写字符", False)
                ' This branch sends whatever hex ZK.ByteNum already holds; nothing in this routine
                ' fills it.
                If ReadWriteZiKu(0, 10, ZK.OtherChar_Addr, Len(ZK.ByteNum), ZK.ByteNum) = False Then
                    WorkNum = 0
                    ZK.NowWriteZK = False
                    Exit Sub
                End If
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写字符加锁", False)
                If ReadWriteZiKu(0, 9, ZK.OtherChar_Addr, 2) = False Then
                    WorkNum = 0
                    ZK.NowWriteZK = False
                    Exit Sub
                End If
            End If
        End If

        ' ByteNum is emptied only here, after success; failure exits leave it as it was.
        ZK.ByteNum = ""
        ZK.NowWriteZK = False
    End Sub

    ''' <summary>
    ''' Returns the 24-byte glyph for one UTF-16 code as 48 uppercase hex digits, or 48 zeros
    ''' whenever no glyph can be supplied. Codes from &amp;H3000 up index hzk12f.dat in the startup
    ''' folder at (code - &amp;H3000) * 24; e.g. &amp;H4E00 gives &amp;H1E00 * 24 = 184320. The
    ''' whole file is read on every call.
    ''' </summary>
    Function GetZiku(ByVal StrUcode As UInt16) As String
        Dim sb As New Text.StringBuilder
        Dim TMP(47) As String
        Dim StrUcodeString(47) As String
        Dim Byte1(23) As Byte
        Dim ByteData() As Byte, NewByteData() As Byte
        Dim strPath As String
        Dim i As Integer
        Dim StartAddr As UInt32
        Dim j As Byte
        Dim StreamReader As System.IO.FileStream
        Dim length As Long
        Dim FirstWord, SecondWord As Byte
        Try

            ' These two codes lie below the &H3000 cut-off, so they get fixed glyphs here instead
            ' of a blank one.
            If StrUcode = &H2103 Then

                Return "020502F804020202040E8000000000000102020202010000"

            ElseIf StrUcode = &H2109 Then

                Return "0609090601FF212173070000000000000407040000000000"
            End If

            FirstWord = (StrUcode And &HFF00) / 256 And &HFF
            SecondWord = (StrUcode And &HFF) And &HFF

            ' Codes below &H3000 have no entry in the file and get a blank glyph.
            If StrUcode < &H3000 Then
                Return "000000000000000000000000000000000000000000000000"
            End If
            StartAddr = (StrUcode - &H3000) * 24

            strPath = Application.StartupPath & "\hzk12f.dat"
            If System.IO.File.Exists(strPath) Then
                StreamReader = New System.IO.FileStream(strPath, IO.FileMode.Open, IO.FileAccess.Read)
                length = StreamReader.Length
                ReDim ByteData(length - 1)
                StreamReader.Read(ByteData, 0, ByteData.Length)
                StreamReader.Close()

                ' Only the start offset is checked here. If fewer than 24 bytes follow it, the
                ' copy below throws and the Catch returns zeros.
                If StartAddr >= ByteData.Length Then
                    Return "000000000000000000000000000000000000000000000000"
                End If
            Else
                ' With the file missing, this message appears on every call, once per character in
                ' WriteFlashZK.
                MsgBox(Info(ParaSet_835.info_Text.缺少字库文件_请与厂家联系))
                Return "000000000000000000000000000000000000000000000000"
            End If
            ReDim NewByteData(23)
            For i = 0 To 23
                Byte1(i) = ByteData(StartAddr + i)
                NewByteData(i) = ByteData(StartAddr + i)
            Next

            For j = 0 To 23
                ' Hex gives one digit for values below 16, so a 0 is added to keep exactly two
                ' digits per byte; e.g. 7 becomes 07.
                If Len(Hex(NewByteData(j))) = 1 Then
                    sb.Append("0" & Hex(NewByteData(j)))
                ElseIf Len(Hex(NewByteData(j))) = 2 Then
                    sb.Append(Hex(NewByteData(j)))
                End If
            Next
            Return sb.ToString
        Catch ex As Exception
            Return "000000000000000000000000000000000000000000000000"
        End Try
    End Function


    ''' <summary>
    ''' Sends function 6 with address 20001 and the character count through ReadWriteData, then
    ''' writes StrWord's UTF-16 code table at ChineseUcodeWrite_Addr with unlock, page erase, write
    ''' and lock frames. WStrWordUcodeFlag is cleared and ComCmd.ReadUcode set only if no step
    ''' failed. An empty StrWord skips the flash steps but still sets both flags.
    ''' </summary>
    Sub WriteUcode()
        Dim i As Integer
        Dim NumPage As Integer
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写入汉字的个数", False)
        ReadWriteData(ModAddr, 6, 20001, Len(ZK.StrWord), 0, -1, 100)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写Ucode码", False)
        ZK.StrWordUcode = ""
        Dim Ucode As String = ""
        For i = 1 To Len(ZK.StrWord)
            ' Each character becomes four zero-padded hex digits, then its two bytes are swapped
            ' so the low byte goes first; e.g. &H4E2D gives 4E2D, then 2D4E.
            Ucode = Microsoft.VisualBasic.Right("0000" & Hex(Microsoft.VisualBasic.AscW(Mid(ZK.StrWord, i, 1))), 4)
            Ucode = Microsoft.VisualBasic.Right(Ucode, 2) & Microsoft.VisualBasic.Left(Ucode, 2)
            ZK.StrWordUcode = ZK.StrWordUcode & Ucode
        Next
        If Len(ZK.StrWordUcode) > 0 Then
            ' Bytes are half the hex length and pages round up; e.g. 1200 characters make 2400
            ' bytes, one full page plus 352 bytes, so two pages are erased.
            NumPage = (Len(ZK.StrWordUcode) / 2) \ 2048
            If (Len(ZK.StrWordUcode) / 2) Mod 2048 <> 0 Then
                NumPage = NumPage + 1
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode解锁", False)
            ' 20000 + 134443488 is ChineseUcodeWrite_Addr.
            If ReadWriteZiKu(0, 9, 20000UL + 134443488UL, 0) = False Then
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To NumPage - 1
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode擦除", False)
                If ReadWriteZiKu(0, 9, 20000UL + 134443488UL + i * 2048, 1) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
            Next
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写数据", False)
            If ReadWriteZiKu(0, 10, 20000UL + 134443488UL, Len(ZK.StrWordUcode) / 2, ZK.StrWordUcode) = False Then
                MsgBox(Info(ParaSet_835.info_Text.写入数据失败))
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteUcode写入数据失败", False)
                WorkNum = 0
                Exit Sub
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode加锁", False)
            If ReadWriteZiKu(0, 9, 20000UL + 134443488UL, 2) = False Then
                WorkNum = 0
                Exit Sub
            End If
        End If
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Erases 2048-byte pages from StringPosition_Addr and writes ZK.MenuString there, 20 bytes for
    ''' each entry WriteZiKu appended. On success it resets the progress bar, reports completion and
    ''' empties ZK.ByteNum. Any failure sets WorkNum to 0, and a failed data write also shows a
    ''' message.
    ''' </summary>
    Sub WriteFlashString()
        ' Assigning the Double quotient to an Integer rounds to the nearest whole number, so
        ' NumPage is not always the exact page count rounded down or up; e.g. 5000 bytes give
        ' 2.44, so 2.
        Dim NumPage As Integer = ((Len(ZK.MenuString) / 2) / 2048)
        Dim i As Integer

        If ((Len(ZK.MenuString) / 2) Mod 2048) = 0 Then
            If ReadWriteZiKu(0, 9, ZK.StringPosition_Addr, 0) = False Then
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To NumPage - 1
                If ReadWriteZiKu(0, 9, ZK.StringPosition_Addr + i * 2048, 1) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
            Next

        Else
            If ReadWriteZiKu(0, 9, ZK.StringPosition_Addr, 0) = False Then
                WorkNum = 0
                Exit Sub
            End If
            For i = 0 To NumPage - 1
                If ReadWriteZiKu(0, 9, ZK.StringPosition_Addr + i * 2048, 1) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
            Next

            ' The remainder page: with 5000 bytes the loop erases pages 0 and 1 and this call
            ' erases page 2, covering 6144 bytes.
            If ReadWriteZiKu(0, 9, ZK.StringPosition_Addr + (NumPage - 0) * 2048, 1) = False Then
                WorkNum = 0
                Exit Sub
            End If
        End If

        ' The byte count is half the hex length; ReadWriteZiKu splits it into packets.
        If ReadWriteZiKu(0, 10, ZK.StringPosition_Addr, Len(ZK.MenuString) / 2, ZK.MenuString) = False Then
            MsgBox(Info(ParaSet_835.info_Text.写入数据失败))
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteFlashString写入数据失败", False)
            WorkNum = 0
            Exit Sub
        Else
            Call SetProgressBarValue(-1)
            MsgBox(Info(ParaSet_835.info_Text.模块配置写入完成))
            ZK.ByteNum = ""

        End If
    End Sub

    ''' <summary>
    ''' Encodes the two controller descriptions into BigConfig_3400 entries 14 to 23 and 24 to 33.
    ''' WriteZiKu with LabelStr True only adds new characters to StrWord and leaves MenuString
    ''' alone; string_Conversion_A then builds the codes.
    ''' </summary>
    Sub Config_string_Conversion_A()
        WriteZiKu(Config_string.控制器描述1, True)
        string_Conversion_A(Config_string.控制器描述1, BigConfig_3400, 14)
        WriteZiKu(Config_string.控制器描述2, True)
        string_Conversion_A(Config_string.控制器描述2, BigConfig_3400, 24)

    End Sub
    ''' <summary>
    ''' Registers the characters of one text in StrWord. Unless LabelStr is True, it also appends
    ''' the text's 20-byte encoded form, 40 hex digits, to ZK.MenuString. Length is measured in
    ''' bytes of the system default ANSI encoding, where a double-byte character counts 2.
    ''' </summary>
    Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim i As Integer
        Dim TmpStr As String
        Dim ConverStr As String = ""
        Dim WordlenChar As Integer

        If Len(DataGridstr) > 0 Then
            WordlenChar = System.Text.Encoding.Default.GetBytes(DataGridstr).Length
            debugPrint("字符长度是" & WordlenChar, False)
            ' Over 20 bytes, the text is cut to the longest prefix of 10 to 20 characters that
            ' fits in 20 bytes; e.g. 15 double-byte characters (30 bytes) reach exactly 20 bytes
            ' at 10 characters and are cut there.
            If WordlenChar > 20 Then
                For i = 10 To 20
                    WordlenChar = System.Text.Encoding.Default.GetBytes(Microsoft.VisualBasic.Left(DataGridstr, i)).Length
                    If WordlenChar = 20 Then
                        DataGridstr = Microsoft.VisualBasic.Left(DataGridstr, i)
                        Exit For
                    ElseIf WordlenChar > 20 Then
                        DataGridstr = Microsoft.VisualBasic.Left(DataGridstr, i - 1)
                        Exit For
                    End If
                Next
            Else
                ' Labels keep their own length, while menu entries are padded with spaces up to 20
                ' bytes; e.g. 6 bytes get 14 spaces.
                If LabelStr = False Then
                    For i = WordlenChar To 19
                        DataGridstr = DataGridstr & " "
                    Next
                End If
            End If

            For i = 1 To Len(DataGridstr)
                TmpStr = Mid(DataGridstr, i, 1)

                ' Characters in Russian_Str have their own one-byte codes and are not added to
                ' StrWord.
                If InStr(Russian_Str, TmpStr, CompareMethod.Text) > 0 Then

                ElseIf Asc(TmpStr) < 0 Or AscW(TmpStr) >= 128 Then
                    ' Asc is negative for a double-byte character in the default code page. Of
                    ' these and the other non-ASCII characters, only those with AscW 247 or more
                    ' and Asc other than 128 are collected.
                    If (Asc(TmpStr) = 128 Or AscW(TmpStr) < 247) = True Then
                    Else
                        ' Binary comparison keeps characters that differ only in case or width in
                        ' separate glyph slots.
                        If InStr(ZK.StrWord, TmpStr, CompareMethod.Binary) = 0 Then
                            ZK.StrWord = ZK.StrWord & TmpStr
                            ZK.WriteNewChinese = True
                        End If
                    End If
                End If
                If LabelStr = False Then
                    If InStr(ZK.StrWord, TmpStr, CompareMethod.Binary) > 0 Then
                        ' A collected character's 1-based position p becomes Hex(63999 + p), four
                        ' digits from FA00; e.g. the third character gives FA02.
                        ' string_Conversion_B treats any byte of 250 (&HFA) or more as the start
                        ' of such a code.
                        ConverStr = ConverStr & Hex(InStr(ZK.StrWord, TmpStr, CompareMethod.Binary) + 64000 - 1)
                    ElseIf InStr(Russian_Str, TmpStr, CompareMethod.Text) > 0 Then
                        ' Russian_Str position p becomes one byte, 129 + p; e.g. the first
                        ' character gives 82.
                        ConverStr = ConverStr & Hex(InStr(Russian_Str, TmpStr, CompareMethod.Binary) + 130 - 1)
                    Else
                        ConverStr = ConverStr & Microsoft.VisualBasic.Right("0" & Hex(Asc(TmpStr)), 2)
                    End If
                End If
            Next
        ElseIf LabelStr = False Then
            For i = 1 To 20
                ConverStr = ConverStr & "20"
            Next
        End If
        If LabelStr = False Then
            ' The hex can pass 40 digits when a character takes fewer bytes in the default
            ' encoding than its code takes here, so it is cut to 40.
            If ConverStr.Length > 40 Then
                ConverStr = Microsoft.VisualBasic.Left(ConverStr, 40)
            End If
            debugPrint(ConverStr, False)
            ZK.MenuString = ZK.MenuString & ConverStr
        End If

    End Sub

    ''' <summary>
    ''' Encodes inString like WriteZiKu (glyph codes from FA00, Russian_Str codes from 82, other
    ''' characters as one byte) and packs the first 20 bytes into ten registers from
    ''' config.ConfigList(N). Here the collection threshold is AscW 250 or a negative Asc. Nothing
    ''' is truncated, but bytes past 20 never reach a register.
    ''' </summary>
    Sub string_Conversion_A(ByVal inString As String, ByRef config As BigConfig, ByVal N As UInt16)

        Dim i As Int16
        Dim tmpZiFu As String
        Dim ConverStr As String = ""
        Dim NumWordChar As Integer
        Dim EN_ZH As Integer
        If Len(inString) > 0 Then

            For i = 1 To Len(inString)
                tmpZiFu = Mid(inString, i, 1)
                If InStr(Russian_Str, tmpZiFu, CompareMethod.Text) > 0 Then
                    EN_ZH = 130 + InStr(Russian_Str, tmpZiFu, CompareMethod.Binary) - 1
                    ConverStr = ConverStr & Hex(EN_ZH)
                ElseIf AscW(tmpZiFu) >= 250 Or Asc(tmpZiFu) < 0 Then
                    NumWordChar = InStr(ZK.StrWord, tmpZiFu, CompareMethod.Binary)
                    If NumWordChar > 0 Then
                        ConverStr = ConverStr & Hex(64000 + NumWordChar - 1)
                    Else
                        ZK.StrWord = ZK.StrWord & tmpZiFu
                        NumWordChar = InStr(ZK.StrWord, tmpZiFu, CompareMethod.Binary)
                        ConverStr = ConverStr & Hex(64000 + NumWordChar - 1)
                        ZK.WriteNewChinese = True
                    End If
                Else
                    ConverStr = ConverStr & Microsoft.VisualBasic.Right("0" & Hex(Asc(tmpZiFu)), 2)
                End If

            Next
            ' Pads with &H20 bytes up to 20.
            If Len(ConverStr) / 2 < 20 Then
                For i = Len(ConverStr) / 2 + 1 To 20
                    ConverStr = ConverStr & "20"
                Next
            End If
            For i = 0 To 9
                ' Register N + i takes bytes 2i and 2i + 1, with the first as the low byte; e.g.
                ' hex 4142 gives &H42 * 256 + &H41 = &H4241, and glyph code FA02 gives &H02FA.
                config.ConfigList(N + i).IndataValue = Val("&H" & Mid(ConverStr, i * 4 + 1 + 2, 2)) * 256 + Val("&H" & Mid(ConverStr, i * 4 + 1, 2))
            Next
        Else
            For i = 0 To 9
                ' &H2020 is two spaces, so an empty text reads back as blanks.
                config.ConfigList(N + i).IndataValue = &H2020
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the two descriptions back from the same register ranges that
    ''' Config_string_Conversion_A filled.
    ''' </summary>
    Sub Config_string_Conversion_B()
        Config_string.控制器描述1 = string_Conversion_B(BigConfig_3400, 14)
        Config_string.控制器描述2 = string_Conversion_B(BigConfig_3400, 24)
    End Sub

    ''' <summary>
    ''' Decodes ten registers from config.ConfigList(N) back into text, low byte first, and trims
    ''' the spaces. Glyph codes are resolved through StrWord, and when StrWord is empty the function
    ''' returns *** even for text made only of plain bytes.
    ''' </summary>
    Function string_Conversion_B(ByRef config As BigConfig, ByVal N As Short) As String

        Dim i As Integer
        Dim NumWord As Integer
        Dim TmpByte() As Byte
        ReDim TmpByte(19)
        If ZK.StrWord = "" Then
            Return "***"
        Else
            For i = 0 To 9
                TmpByte(i * 2) = (config.ConfigList(N + i).IndataValue And &HFF)
                TmpByte(i * 2 + 1) = config.ConfigList(N + i).IndataValue >> 8
            Next
            Dim tmpStr As String = ""
            For i = 0 To 19
                If (TmpByte(i) >= 250) Then
                    ' A byte b of 250 or more starts a two-byte glyph code, with index (b - 250) *
                    ' 256 + next + 1; e.g. FA 02 gives 3, the third character of StrWord. Such a
                    ' byte in the last position has no second byte, so the index is forced past
                    ' the end and a space is used.
                    NumWord = If(i < 19, ((TmpByte(i) - 250) * 256 + TmpByte(i + 1)) + 1, Microsoft.VisualBasic.Len(ZK.StrWord) + 1)
                    If NumWord <= Microsoft.VisualBasic.Len(ZK.StrWord) Then
                        tmpStr = tmpStr & Microsoft.VisualBasic.Mid(ZK.StrWord, NumWord, 1)
                    Else
                        tmpStr = tmpStr & " "
                    End If
                    ' Changing the loop variable skips the glyph code's second byte.
                    i = i + 1
                ElseIf (TmpByte(i) >= 130) Then
                    ' Bytes 130 to 249 map back to Russian_Str position b - 129.
                    tmpStr = tmpStr & Microsoft.VisualBasic.Mid(Russian_Str, (TmpByte(i) >> 0) - 130 + 1, 1)
                Else
                    tmpStr = tmpStr & Chr(TmpByte(i))
                End If
            Next
            Return Microsoft.VisualBasic.Trim(tmpStr)
        End If
    End Function

    ''' <summary>
    ''' Sends flash commands to the device and waits for each reply, returning True when every reply
    ''' passes its CRC. Function 9 carries a 4-byte address and a 2-byte value; callers pass 0, 1 or
    ''' 2, which their logs pair with unlock, erase and lock. Function 10 writes ByteLen bytes taken
    ''' as hex pairs from ByteStr, in packets of 240 bytes on serial or 52 on USB. Com_Hold is True
    ''' during the call, and ComData_Err ends as the inverse of the result.
    ''' </summary>
    Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, _
                           ByVal ByteLen As Integer, _
                           Optional ByVal ByteStr As String = "0") As Boolean

        debugPrint("#######字库操作", False)

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr, False)
        Dim ReadWriteZiKuData(0) As Byte '初始化接收数组
        Dim ByteCount As UInt16 = 0
        ' One retry budget for the whole call, shared by every packet: the third failed reply ends
        ' it.
        Dim ReTimes As Byte = 3 '发送基准
        Dim ReTimes1 As Byte = 3 '发送基准
        Dim Length As UInt16
        Dim RetCRCH As UInt16
        Dim RetCRCL As UInt16
        ' Byte offset of the current packet, used both in the device address and in ByteStr, at
        ' two hex digits per byte.
        Dim DataWork As UInt16 = 0 '增加的偏移量
        Dim ComPackLen As UInt16
        Dim ComDataLength As Integer = ByteLen
        Dim ReWriteOK As Boolean
        Com_Hold = True '占用 
        While (True)
            ' Each packet moves the progress bar by 3 or 5 while it is below 95.
            If (ProBarCurrentValue < 95) Then
                If ComCmd.WriteLangString Then
                    Call SetProgressBarValue(ProBarCurrentValue + 3)
                Else
                    Call SetProgressBarValue(ProBarCurrentValue + 5)
                End If
            End If
            ComPackLen = 240
            ' USB uses smaller packets and always sends address 0, resetting YzCode.
            If USB_Com Then
                ComPackLen = 52
                Addr = 0
                YzCode = 0
            End If
            ' E.g. 600 bytes over serial go as 240, 240 and 120; Length is recomputed from the
            ' remaining ByteLen for each packet.
            If ByteLen > ComPackLen Then
                Length = ComPackLen
            Else
                Length = ByteLen
            End If
SendAgain:
            ReWriteOK = False
            If Com_Err = True Then GoTo ErrExitReWriteOK
            If FunNum = &H9 Then '读取寄存器个数
                ReDim ReadWriteZiKuData(9)
                ReadWriteZiKuData(0) = Addr
                ReadWriteZiKuData(1) = FunNum
                ' The address goes most significant byte first. The CRC builds up in the shared
                ' CRCH/CRCL from &HFF, &HFF and is sent low byte first.
                ReadWriteZiKuData(2) = StartAddr >> 24
                ReadWriteZiKuData(3) = (StartAddr >> 16) And &HFF
                ReadWriteZiKuData(4) = (StartAddr >> 8) And &HFF
                ReadWriteZiKuData(5) = (StartAddr) And &HFF

                ReadWriteZiKuData(6) = (Length >> 8)
                ReadWriteZiKuData(7) = (Length And &HFF)
                CRCH = &HFF
                CRCL = &HFF
                For i As UInt16 = 0 To 7
                    Calc_CRC(ReadWriteZiKuData(i))
                Next
                ReadWriteZiKuData(8) = CRCL
                ReadWriteZiKuData(9) = CRCH

            ElseIf FunNum = &HA Then
                ' Frame: address, function, 4 address bytes, one count byte, Length data bytes and
                ' 2 CRC bytes. The count is a single byte, so Length must stay at 255 or below,
                ' which both packet sizes do.
                ReDim ReadWriteZiKuData(6 + Length + 1 + 1)
                ''Addr+Fun+asdd
                ReadWriteZiKuData(0) = Addr
                ReadWriteZiKuData(1) = FunNum
                ReadWriteZiKuData(2) = (StartAddr + DataWork) >> 24
                ReadWriteZiKuData(3) = ((StartAddr + DataWork) >> 16) And &HFF
                ReadWriteZiKuData(4) = ((StartAddr + DataWork) >> 8) And &HFF
                ReadWriteZiKuData(5) = ((StartAddr + DataWork)) And &HFF
                ReadWriteZiKuData(6) = Length
                For i As UInt16 = 0 To Length - 1
                    ' Data byte i of this packet is hex pair DataWork + i of ByteStr.
                    ReadWriteZiKuData(7 + i) = "&h" & ByteStr.Substring(2 * i + DataWork * 2, 2)
                Next
                CRCH = &HFF
                CRCL = &HFF
                For i As UInt16 = 0 To 6 + Length
                    Calc_CRC(ReadWriteZiKuData(i))
                Next
                ReadWriteZiKuData(7 + Length) = CRCL
                ReadWriteZiKuData(8 + Length) = CRCH
            End If

            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") & "发送数据" & vbTab & ByteArray2HexString(ReadWriteZiKuData), False)
            If USB_Com Then
                If WriteReport(ReadWriteZiKuData) <> 0 Then
                Else
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKuUSB发送数据失败", False)
                    GoTo ErrExitReWriteOK
                End If
            Else
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 2000
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(ReadWriteZiKuData, 0, ReadWriteZiKuData.Length)
            End If

            ' Expected reply length is 10 bytes for function 9 and 9 for function 10, the last two
            ' being the CRC.
            If FunNum = 9 Then
                ReDim ReadWriteZiKuData(9)
            ElseIf FunNum = 10 Then
                ReDim ReadWriteZiKuData(8)
            End If
            Dim Commu_StartTimeTick As Long = Now.Ticks
            If USB_Com Then
                While (ReadReport(ReadWriteZiKuData) = False)
                    ' DateTime ticks are 100 ns, so 20000 * 1000 ticks is 2 seconds.
                    If (Now.Ticks - Commu_StartTimeTick > 20000 * 1000) Then
                        debugPrint("接收超时", False)
                        ReTimes = ReTimes - 1
                        If ReTimes > 0 Then GoTo SendAgain
                        GoTo ErrExitReWriteOK
                    End If
                    Application.DoEvents()
                End While
            Else
                ' Only the exact byte count ends the wait early; fewer or more bytes run into the
                ' timeout and count as a failed try.
                While (COM.BytesToRead <> ReadWriteZiKuData.Length)
                    If (Now.Ticks - Commu_StartTimeTick > 20000 * 1000) Then
                        debugPrint("接收超时", False)
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                If COM.BytesToRead = ReadWriteZiKuData.Length Then
                    COM.Read(ReadWriteZiKuData, 0, ReadWriteZiKuData.Length)
                Else
                    ReTimes = ReTimes - 1
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Com口没有回数据", False)
                    If ReTimes > 0 Then GoTo SendAgain
                    GoTo ErrExitReWriteOK
                End If
            End If
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu收到数据" & vbTab & ByteArray2HexString(ReadWriteZiKuData), False)
            CRCH = &HFF
            CRCL = &HFF
            For i As UInt16 = 0 To ReadWriteZiKuData.Length - 3
                Calc_CRC(ReadWriteZiKuData(i))
            Next
            ' Replies to both functions are compared against the CRC.
            If FunNum = &HA And ReadWriteZiKuData(ReadWriteZiKuData.Length - 2) = CRCL And ReadWriteZiKuData(ReadWriteZiKuData.Length - 1) = CRCH Then
                ReWriteOK = True
            Else
                If ReadWriteZiKuData(ReadWriteZiKuData.Length - 2) = CRCL And ReadWriteZiKuData(ReadWriteZiKuData.Length - 1) = CRCH Then
                    ReWriteOK = True
                Else
                    ReTimes = ReTimes - 1
                    If ReTimes > 0 Then GoTo SendAgain
                    GoTo ErrExitReWriteOK
                End If
            End If


            ' DataWork moves on by one packet, both in the device address and in ByteStr.
            If ByteLen > ComPackLen Then '写寄存器个数过多，需要分多次完成
                DataWork = DataWork + ComPackLen
                ByteLen = ByteLen - ComPackLen
            Else
                Exit While
            End If
        End While
' A set Com_Err, a failed USB send and used-up retries all arrive here with ReWriteOK False.
ErrExitReWriteOK:
        If ReWriteOK = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False '释放 
        Return ReWriteOK
    End Function

#Region "  modbus 读写操作 "
    ''' <summary>
    ''' Runs one request with the device. Functions 1, 3, 4, 5 and 6 use a 2-byte register address
    ''' and a 2-byte count or value, while 9 and 10 use ReadWriteZiKu's 4-byte flash address; reads
    ''' with 3 and writes with 10 are split into packets. Read data lands in InData as 16-bit words,
    ''' or in RealTimeByteData for function 1. Bad replies are sent again, three tries in all across
    ''' the call, and the result also sets ComData_Err.
    ''' </summary>
    Function ReadWriteDataPLC(ByVal Addr As Byte, _
                              ByVal FunNum As Byte, _
                              ByVal StartAddr As UInt64, _
                              ByVal DataLeng As UInt16, _
                              Optional ByVal ByteDatas() As Byte = Nothing, _
                              Optional ByVal startProgressBar As Integer = -1, _
                              Optional ByVal endProgressBar As Integer = -1) As Boolean

        Dim ComLeng, Length As UInt16
        Dim ComOrder() As Byte
        Dim i As UInt16
        Dim DataWork As UInt16 = 0 '增加的偏移量
        Dim ComPackLen As UInt16
        Dim ReWriteOK As Boolean
        Dim ByteNum As UInt16 = 0
        Dim AddByte As Byte = 3
        Dim AgainTimes As Int16 = 3
        On Error GoTo ErrExitReWriteOK
        Com_Hold = True '占用
        ' Over USB each call takes the next YzCode as its address byte, wrapping from &HFF back to
        ' 2. Packets are 54 units for function 10 and 93 otherwise, and 120 on serial.
        If USB_Com Then
            If FunNum = &HA Then
                ComPackLen = 54

            Else
                ComPackLen = 93
            End If
            If YzCode = &HFF Then
                YzCode = 1
            End If
            YzCode = YzCode + 1
            Addr = YzCode
        Else
            ComPackLen = 120
        End If

        Dim ProgressBarNum As Int16
        If startProgressBar <> -1 Then
            ' Number of packets for the progress bar; e.g. 300 registers over serial give
            ' Ceiling(2.5) = 3.
            ProgressBarNum = IIf(DataLeng <= ComPackLen, 1, Math.Ceiling(DataLeng / ComPackLen))
        End If
        While True
            If DataLeng > ComPackLen Then
                ' Only functions 3 and 10 are split; other functions send the whole DataLeng in
                ' one request.
                If FunNum = 3 Or FunNum = &HA Then
                    Length = ComPackLen
                Else
                    Length = DataLeng
                End If
            Else
                Length = DataLeng
            End If

            While (True)
REWRITE_REWRITE_:
                ReWriteOK = False
                If Com_Err = True Then GoTo ErrExitReWriteOK
                If FunNum = &H1 Then

                    ' ComLeng is the expected reply length: for function 1 the bits packed 8 per
                    ' byte plus 5 (at least 6), for 3 and 4 two bytes per register plus 5, and a
                    ' fixed 8 for the rest. ByteNum is the data byte count in the reply and
                    ' AddByte the offset where that data starts.
                    If Length <= 8 Then
                        ComLeng = 6
                    Else
                        ComLeng = Length \ 8 + IIf(Length Mod 8 <> 0, 1, 0) + 5
                    End If
                    ByteNum = ComLeng - 5
                    AddByte = 3
                ElseIf FunNum = &H3 Or FunNum = &H4 Then
                    ComLeng = Length * 2 + 5
                    ByteNum = ComLeng - 5
                    AddByte = 3
                ElseIf FunNum = &H5 Or FunNum = &H6 Then
                    ComLeng = 2 + 1 + 4 + 1
                    ByteNum = ComLeng - 6
                    AddByte = 4
                ElseIf FunNum = &H9 Then '读取寄存器个数
                    ComLeng = 1 + 1 + 4 + 2
                ElseIf FunNum = &HA Then
                    ComLeng = 1 + 1 + 4 + 2
                End If

                If FunNum = &H9 Then '读取寄存器个数
                    ReDim ComOrder(7 + 2)
                    ComOrder(0) = Addr
                    ComOrder(1) = FunNum
                    ComOrder(2) = StartAddr >> 24
                    ComOrder(3) = (StartAddr >> 16) And &HFF
                    ComOrder(4) = (StartAddr >> 8) And &HFF
                    ComOrder(5) = (StartAddr) And &HFF

                    ComOrder(6) = (Length >> 8)
                    ComOrder(7) = (Length And &HFF)
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 7
                        Calc_CRC(ComOrder(i))
                    Next
                    ComOrder(8) = CRCL
                    ComOrder(9) = CRCH

                ElseIf FunNum = &HA Then
                    If Length = 0 Then  '数据长为0时返回成功
                        Return True
                    End If
                    ' Same frame as ReadWriteZiKu function 10, but the data comes as raw bytes
                    ' from ByteDatas, starting at DataWork.
                    ReDim ComOrder(6 + Length + 2)
                    ''Addr+Fun+asdd
                    ComOrder(0) = Addr
                    ComOrder(1) = FunNum
                    ComOrder(2) = (StartAddr + DataWork) >> 24
                    ComOrder(3) = ((StartAddr + DataWork) >> 16) And &HFF
                    ComOrder(4) = ((StartAddr + DataWork) >> 8) And &HFF
                    ComOrder(5) = ((StartAddr + DataWork)) And &HFF
                    ComOrder(6) = Length
                    For i = 0 To Length - 1
                        ComOrder(7 + i) = ByteDatas(i + DataWork)
                    Next
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To 6 + Length
                        Calc_CRC(ComOrder(i))
                    Next
                    ComOrder(7 + Length) = CRCL
                    ComOrder(8 + Length) = CRCH
                Else

                    ' Modbus RTU request: address, function, 2-byte register address, 2-byte count
                    ' (the value for 5 and 6), then the CRC low byte first.
                    ReDim ComOrder(7)
                    ComOrder(0) = Addr
                    ComOrder(1) = FunNum
                    ComOrder(2) = (StartAddr + DataWork) >> 8
                    ComOrder(3) = (StartAddr + DataWork) And &HFF
                    ComOrder(4) = (Length >> 8)
                    ComOrder(5) = (Length And &HFF)
                    CRCH = &HFF
                    CRCL = &HFF
                    Calc_CRC(ComOrder(0))
                    Calc_CRC(ComOrder(1))
                    Calc_CRC(ComOrder(2))
                    Calc_CRC(ComOrder(3))
                    Calc_CRC(ComOrder(4))
                    Calc_CRC(ComOrder(5))
                    ComOrder(6) = CRCL
                    ComOrder(7) = CRCH
                End If

                If USB_Com Then
                    ' Over USB a failed report send is tried three times, after pauses of 5 and
                    ' then 10 ms.
                    If WriteReport(ComOrder) = 0 Then
                        System.Threading.Thread.Sleep(5)
                        If WriteReport(ComOrder) = 0 Then
                            System.Threading.Thread.Sleep(10)
                            If WriteReport(ComOrder) = 0 Then
                                GoTo ErrExitReWriteOK
                            End If
                        End If
                    End If
                Else
                    COM.WriteTimeout = 1000
                    COM.ReadTimeout = 2000
                    COM.DiscardOutBuffer()
                    COM.DiscardInBuffer()
                    COM.Write(ComOrder, 0, ComOrder.Length)
                End If

                Dim ByteDataOrder As Byte() = ComOrder
                ReDim ComOrder(ComLeng - 1)
                ' The timer is armed for 2 seconds, and both wait loops stop when a reply is in or
                ' Tmr_Rxd_Flag turns True.
                Tmr_Rxd_Flag = False
                Tmr_Rxd.Interval = 2 * 1000
                Tmr_Rxd.Enabled = True
                If USB_Com Then
                    While Tmr_Rxd_Flag = False
                        If ReadReport(ComOrder) Then Exit While
                        System.Threading.Thread.Sleep(20)
                        If ReadReport(ComOrder) Then Exit While
                        System.Threading.Thread.Sleep(30)
                        If ReadReport(ComOrder) Then
                            Exit While
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    Tmr_Rxd.Enabled = False
                Else
                    While Tmr_Rxd_Flag = False
                        If COM.BytesToRead = ComLeng Then
                            Exit While
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    Tmr_Rxd.Enabled = False
                    ' A reply of any other length is not read, so ComOrder keeps the zeros ReDim
                    ' gave it.
                    If COM.BytesToRead = ComLeng Then
                        COM.Read(ComOrder, 0, ComLeng)
                    End If
                    COM.DiscardInBuffer()
                End If

                If FunNum = &H9 Or FunNum = &HA Then
                    ' The reply echoes the address, the function and the 4-byte flash address, then
                    ' the CRC; a missing or corrupt one is sent again, as for the other functions.
                    CRCH = &HFF
                    CRCL = &HFF
                    For i = 0 To ComLeng - 3
                        Calc_CRC(ComOrder(i))
                    Next
                    If ComOrder(ComLeng - 2) <> CRCL Or ComOrder(ComLeng - 1) <> CRCH Then
                        AgainTimes = AgainTimes - 1
                        If AgainTimes > 0 Then GoTo REWRITE_REWRITE_
                        GoTo ErrExitReWriteOK
                    End If
                Else
                    ' InData grows to hold this packet's words at offset DataWork, keeping the
                    ' words of earlier packets.
                    ReDim Preserve InData(ByteNum / 2 - 1 + DataWork)
                    ' PLC-style replies are taken without a CRC check, as big-endian word pairs
                    ' from byte 0.
                    If ComStyle = Type.PLC Then
                        For i = 0 To ByteNum - 1 Step 2
                            InData(i \ 2 + DataWork) = ComOrder(i)
                            InData(i \ 2 + DataWork) = (InData(i \ 2 + DataWork) << 8) + ComOrder(i + 1)
                        Next
                        ReWriteOK = True
                    Else
                        '开始执行Crc校验
                        CRCH = &HFF
                        CRCL = &HFF
                        For i = 0 To ComLeng - 3
                            Calc_CRC(ComOrder(i))
                            Application.DoEvents()
                        Next
                        '结束执行Crc校验
                        If ComOrder(ComLeng - 2) = CRCL And ComOrder(ComLeng - 1) = CRCH Then
                            '有可能不够2个字节
                            If FunNum = 1 Then '开关
                                For i = 0 To ByteNum - 1
                                    RealTimeByteData(i) = ComOrder(i + AddByte)
                                Next
                            Else
                                ' Words are big-endian from AddByte: 3 skips address, function and
                                ' byte count, and for 5 and 6, 4 picks the echoed value after the
                                ' register address.
                                For i = 0 To ByteNum - 1 Step 2 '返回数据
                                    InData(i / 2 + DataWork) = ComOrder(i + AddByte)
                                    InData(i / 2 + DataWork) = (InData(i / 2 + DataWork) << 8) + ComOrder(i + AddByte + 1)
                                Next
                            End If

                            ReWriteOK = True
                        End If
                    End If
                    If ReWriteOK = False Then
                        AgainTimes = AgainTimes - 1
                        If AgainTimes > 0 Then GoTo REWRITE_REWRITE_
                        GoTo ErrExitReWriteOK
                    End If
                End If

                Exit While
            End While

            If startProgressBar <> -1 Then
                ' E.g. start 0, end 100 and three packets give 33, 66 and 100 after each packet.
                NorleNix.Common.ProgressBar.Value = startProgressBar + Math.Floor((((DataWork \ ComPackLen) + 1) * (endProgressBar - startProgressBar)) / ProgressBarNum)
            End If
            If DataLeng > ComPackLen And (FunNum = 3 Or FunNum = &HA) Then  '说明有分包操作
                DataWork = DataWork + ComPackLen
                DataLeng = DataLeng - ComPackLen
                ComLeng = 0
            Else
                Exit While
            End If

        End While
        ' Functions 9 and 10 never set ReWriteOK in the loop, so reaching this line means every
        ' packet's reply passed its CRC.
        If FunNum = &H9 Or FunNum = &HA Then
            ReWriteOK = True
        End If
' On Error sends any runtime error here too, with ReWriteOK as it stood.
ErrExitReWriteOK:
        If ReWriteOK = False Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If

        Com_Hold = False  '释放
        Return ReWriteOK
    End Function
#End Region

End Module
