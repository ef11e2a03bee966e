' Keeps a device-side character table and its 24-byte glyph bitmaps, and turns text into the
' 20-byte codes stored in configuration registers and in a flash string area. WriteZiKu and
' string_Conversion_A scan text, add unknown wide characters to ZK.StrWord and set
' ZK.WriteNewChinese; in the output, a character found in the table is encoded as 0xFA00 plus its
' zero-based position, and other characters as one ANSI byte. WriteUcode sends the code points of
' the added characters, WriteFlashZK writes their bitmaps taken from GetZiku, and WriteFlashString
' writes the text gathered in ZK.MenuString. Each flash write runs the sequence unlock, erase,
' write, lock through ReadWriteZiKu, which splits data into CRC-checked frames, and
' string_Conversion_B decodes register contents back into text.
Option Strict Off
Option Explicit On
Imports System.Text
Imports System.IO
Imports NorleNix.Common
Module Mod_RWWord


    ''' <summary>
    ''' Every member is Shared or Const except Reserve, which is there because a VB structure must
    ''' declare at least one instance field or event.
    ''' </summary>
    Public Structure ZK
        Public Shared WriteZiKuFlag As Boolean = True '字库写入一次，写入后置为FALSE
        '窗口写入一次,WriteLang设置为true
        Public Shared WriteOther As Boolean = False '写入其他字符
        Public Const ChineseUcodeRead_Addr As ULong = 20000 '获取用户汉字的Ucode码的地址，通过读0x4e20—0x4E4
        Public Const DefaultUcodeRead_Addr As ULong = 22000   '获取内置汉字的Ucode码的地址，通过读0x5598——5977
        Public Const StringPosition_Addr As ULong = 134676480 '模块配置的字符地址

        Public Const ChineseUcodeWrite_Addr As ULong = 20004 '写wucode码的地址
        ''' <summary>
        ''' WriteFlashZK writes glyphs at this base plus 24 bytes for each character already counted
        ''' in ZK_Num_CountHZ.
        ''' </summary>
        Public Const ChinesePoint_Addr As ULong = 134610944 '对应的汉字字符库地址，FLASH中，写ucode码后，计算ucode对应的点阵地址

        Public Const OtherChar_Addr As ULong = 134631424 '其他字符点信息存储的地址
        ''' <summary>
        ''' Holds glyph bytes as hex text, two digits per byte, so callers pass Len(ByteNum) / 2 as
        ''' the byte count.
        ''' </summary>
        Public Shared ByteNum As String = "" '写完每一个字库的长度计算

        ''' <summary>
        ''' The character table: a character at 1-based position p is encoded as 0xFA00 + p - 1, so
        ''' the third character becomes FA02.
        ''' </summary>
        Public Shared StrWord As String
        Public Shared StrWordUcode As String
        ''' <summary>
        ''' Characters at positions up to this count are skipped by WriteUcode and by the
        ''' new-characters mode of WriteFlashZK.
        ''' </summary>
        Public Shared StrDefaultNum As UShort '内置字库的位置
        Public Shared ZK_Num_FixedHZ As Integer '自带汉字个数，一个汉字占24字节
        Public Shared ZK_Num_CountHZ As Integer '汉字总个数（读取 Ucode 表的长度）
        ''' <summary>自定义汉字个数（第 13 步读到的总数减去固定的），一个汉字占24字节</summary>
        Public Shared ReadOnly Property ZK_Num_CustomHZ As Integer
            Get
                ' For example, a count of 120 with 100 fixed characters gives 20 custom ones.
                Return ZK_Num_CountHZ - ZK_Num_FixedHZ
            End Get
        End Property
        Public Shared WStrWordUcodeFlag As Boolean
        Public Shared WriteNewChinese As Boolean '写入新汉字
        Public Shared WritingLang As Boolean

        Public Shared WritingZK As Boolean

        '语言配置所用变量
        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
        Public Shared NowWriteZK As Boolean
        Dim Reserve As Integer
        ''' <summary>
        ''' WriteZiKu appends up to 40 hex digits per entry, and WriteFlashString writes the
        ''' accumulated text to StringPosition_Addr.
        ''' </summary>
        Public Shared MenuString As String '单独管理菜单，包含一些切换在线分析用到的字符
    End Structure

    Public Sub ClrFlashZK()
    End Sub

    Public Sub WriteFlashZK(Optional ByVal reWriteAll As Boolean = False)
        ' Raised for the whole write and cleared only when the method reaches its end.
        ZK.NowWriteZK = True
        If reWriteAll Then

            ZK.ByteNum = ""
            ' Rebuild mode: bitmaps for every character in StrWord are concatenated, 48 hex digits
            ' each.
            For i As UShort = 1 To Len(ZK.StrWord)
                ZK.ByteNum = ZK.ByteNum + GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff ").ToString & "发现字 " & Mid(ZK.StrWord, i, 1), False)
            Next
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写汉字", False)
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK解锁", False)
            ' Function 9 with length 0, 1 or 2 is logged as unlock, erase or lock; a failure at
            ' any step sets WorkNum to 0 and skips the remaining steps.
            If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 0, "0") Then
                WorkNum = 0
                Exit Sub
            End If
            System.Threading.Thread.Sleep(100)
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK擦除", False)
            If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 1, "0") Then
                WorkNum = 0
                Exit Sub
            End If
            System.Threading.Thread.Sleep(100)
            ' The target follows the characters already counted, since Fixed + Custom equals
            ' ZK_Num_CountHZ; with 120 characters the write starts 2880 bytes past
            ' ChinesePoint_Addr.
            If Not ReadWriteZiKu(0, &HA, ZK.ChinesePoint_Addr + (ZK.ZK_Num_FixedHZ + ZK.ZK_Num_CustomHZ) * 24, Len(ZK.ByteNum) / 2, ZK.ByteNum) Then
                WorkNum = 0
                Exit Sub
            End If
            System.Threading.Thread.Sleep(100)
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK加锁", False)
            If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 2, "0") Then
                WorkNum = 0
                Exit Sub
            End If

        Else
            ' New-characters mode: only characters after the first StrDefaultNum positions get
            ' bitmaps.
            If ZK.WriteNewChinese = True Then
                ZK.ByteNum = ""
                For i As UShort = 1 To Len(ZK.StrWord)
                    If i <= ZK.StrDefaultNum Then
                        Continue For
                    End If
                    ZK.ByteNum = ZK.ByteNum + GetZiku(AscW(Mid(ZK.StrWord, i, 1)))
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff ").ToString & "发现新字 " & Mid(ZK.StrWord, i, 1), False)
                Next
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写汉字", False)

                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK解锁", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(100)
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK擦除", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If

                System.Threading.Thread.Sleep(100)
                If Not ReadWriteZiKu(0, &HA, ZK.ChinesePoint_Addr + (ZK.ZK_Num_FixedHZ + ZK.ZK_Num_CustomHZ) * 24, Len(ZK.ByteNum) / 2, ZK.ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If

                System.Threading.Thread.Sleep(100)
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK加锁", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 2, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            ElseIf ZK.WriteOther = True Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK解锁", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 0, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(100)
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK擦除", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 1, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(100)
                If Not ReadWriteZiKu(0, &HA, ZK.ChinesePoint_Addr + (ZK.ZK_Num_FixedHZ + ZK.ZK_Num_CustomHZ) * 24, Len(ZK.ByteNum) / 2, ZK.ByteNum) Then 'OK
                    WorkNum = 0
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(100)
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK写字符", False)
                ' The same ByteNum is also written at OtherChar_Addr before the area is locked.
                If Not ReadWriteZiKu(0, &HA, ZK.OtherChar_Addr, Len(ZK.ByteNum), ZK.ByteNum) Then
                    WorkNum = 0
                    Exit Sub
                End If
                System.Threading.Thread.Sleep(100)
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashZK加锁", False)
                If Not ReadWriteZiKu(0, &H9, ZK.ChinesePoint_Addr, 2, "0") Then
                    WorkNum = 0
                    Exit Sub
                End If
            End If
        End If

        ' Reached after any of the three modes, or straight away when none of the flags is set.
        ZK.ByteNum = ""

        ZK.NowWriteZK = False
    End Sub

    ''' <summary>
    ''' Returns 48 hex digits (24 bytes) for one character, and all zeros whenever no bitmap can be
    ''' found.
    ''' </summary>
    Public Function GetZiku(ByVal StrUcode As UShort) As String
        Dim sBuilder As StringBuilder = New StringBuilder
        Dim sHzkList() As String = New String(47) {}
        Dim sHzkListLSB() As String = New String(47) {}
        Dim ByteHZK(23) As Byte
        Dim ByteHZKLSB() As Byte
        Dim Index As Integer = 0
        Try
            ' These two code points are answered from fixed patterns without reading the font
            ' file.
            If StrUcode = &H2103 Then
                Return "020502F804020202040E8000000000000102020202010000"
            End If
            If StrUcode = &H2109 Then
                Return "0609090601FF212173070000000000000407040000000000"
            End If
            Dim HighUcode As Byte = (StrUcode And &HFF00) / 256 And &HFF
            Dim LowUcode As Byte = StrUcode And &HFF
            ' Code points below 0x3000 have no entry in the file and come back blank.
            If StrUcode < &H3000 Then
                Return "000000000000000000000000000000000000000000000000"
            End If
            ' Each entry is 24 bytes from code 0x3000 on; for example 0x3001 starts at byte 24.
            Dim HzkAddr As UInteger = (StrUcode - &H3000) * 24
            Dim sFileZiKu As String = Application.StartupPath + "\hzk12f.dat"
            Dim LenFile As Long
            Dim ByteFileBuf() As Byte
            ' The whole font file from the application folder is read into memory for this single
            ' lookup.
            If File.Exists(sFileZiKu) Then
                Dim filestr As FileStream
                filestr = New FileStream(sFileZiKu, FileMode.Open, FileAccess.Read)
                LenFile = filestr.Length
                ReDim ByteFileBuf(CInt(LenFile - 1))
                filestr.Read(ByteFileBuf, 0, ByteFileBuf.Length)
                filestr.Close()
                ' An offset past the end of the file yields a blank glyph.
                If HzkAddr >= ByteFileBuf.Length Then
                    Return "000000000000000000000000000000000000000000000000"
                End If
            Else
                MsgBox(Common_861.Info(ParaSet_861.info_Text.缺少字库文件_请与厂家联系))
                Return "000000000000000000000000000000000000000000000000"
            End If
            ReDim ByteHZKLSB(23)
            ' If the offset falls within the last 23 bytes, indexing throws and the Catch below
            ' returns a blank glyph.
            For Index = 0 To 23
                ByteHZK(Index) = ByteFileBuf(HzkAddr + Index)
                ByteHZKLSB(Index) = ByteFileBuf(HzkAddr + Index)
            Next
            ' Single-digit hex values get a leading zero, so 0x5 becomes 05 and every byte adds
            ' exactly two digits.
            For Index = 0 To 23
                If Len(Hex(ByteHZKLSB(Index))) = 1 Then
                    sBuilder.Append("0" & Hex(ByteHZKLSB(Index)))
                ElseIf Len(Hex(ByteHZKLSB(Index))) = 2 Then
                    sBuilder.Append(Hex(ByteHZKLSB(Index)))
                End If
            Next
            Return sBuilder.ToString
        Catch ex As Exception
            Return "000000000000000000000000000000000000000000000000"
        End Try
    End Function

    ''' <summary>
    ''' Sends the code points of the characters after StrDefaultNum to the device, after their total
    ''' count.
    ''' </summary>
    Public Sub WriteUcode()
        Dim i As Integer '循环i的次数，第一个是0
        Dim s As String = ""


        ''因为是下位机自动追加的一定是在固定汉字的下面
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写入汉字的个数", False)
        ' Writes the number of non-fixed characters to register 20001 with function code 6.
        Common_861.ReadWriteData(0, 6, 20001, Len(ZK.StrWord) - ZK.ZK_Num_FixedHZ, 0, -1, 100)
        ' Has one slot per character after StrDefaultNum; when there are none the array is empty,
        ' StrWordUcode stays empty and nothing more is sent.
        Dim ucode(Len(ZK.StrWord) - ZK.StrDefaultNum - 1) As UShort

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写Ucode码", False)
        ZK.StrWordUcode = ""
        s = ""
        For i = 1 To Len(ZK.StrWord)
            If i <= ZK.StrDefaultNum Then
                Continue For
            End If
            s = Right("0000" & Hex(AscW(Mid(ZK.StrWord, i, 1))), 4) '取出汉字转换的大写十六进制的后4位
            ' Swaps the two bytes, so 4E2D is stored as 2D4E in StrWordUcode.
            s = Right(s, 2) + Left(s, 2)
            ZK.StrWordUcode += s
            ucode(i - ZK.StrDefaultNum - 1) = AscW(Mid(ZK.StrWord, i, 1))
        Next
        If Len(ZK.StrWordUcode) > 0 Then
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteUcode写数据", False)
            For i = 0 To ucode.Length - 1
                ' Each code point goes to the next register after the custom characters already
                ' present. A failure shows a message and sets WorkNum to 0, but the loop still
                ' tries the remaining characters.
                If Not Common_861.ReadWriteData(NorleNix.Common.ModAddr, 6, CUShort(ZK.ChineseUcodeWrite_Addr + ZK.ZK_Num_CustomHZ + i), ucode(i), 0, -1, 100) Then
                    MsgBox(Common_861.Info(ParaSet_861.info_Text.写入数据失败))
                    debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteUcode写入数据失败", False)
                    WorkNum = 0
                End If
            Next
        End If
        ZK.WStrWordUcodeFlag = False
        ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Writes ZK.MenuString to the string area, using the same unlock, erase, write, lock steps as
    ''' WriteFlashZK.
    ''' </summary>
    Public Sub WriteFlashString()

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashString解锁", False)
        If Not ReadWriteZiKu(0, &H9, ZK.StringPosition_Addr, 0, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        System.Threading.Thread.Sleep(100)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashString擦除", False)
        If Not ReadWriteZiKu(0, &H9, ZK.StringPosition_Addr, 1, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        System.Threading.Thread.Sleep(100)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashString写入数据", False)
        ' MenuString is hex text, so its byte count is half its length.
        If Not ReadWriteZiKu(0, &HA, ZK.StringPosition_Addr, Len(ZK.MenuString) / 2, ZK.MenuString) Then 'OK
            MsgBox(Common_861.Info(ParaSet_861.info_Text.写入数据失败))
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff@@@@@@@@@@@@@@@@@@@@@@@@").ToString & "WriteFlashString写入数据失败", False)
            WorkNum = 0
            Exit Sub
        End If
        System.Threading.Thread.Sleep(100)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "WriteFlashString加锁", False)
        If Not ReadWriteZiKu(0, &H9, ZK.StringPosition_Addr, 2, "0") Then
            WorkNum = 0
            Exit Sub
        End If
        ' Only a full success reaches the progress reset and the completion message.
        WorkMain_861.SetProgressBarValue(-1)

        MsgBox(Common_861.Info(ParaSet_861.info_Text.模块配置写入完成))
        ZK.ByteNum = ""

    End Sub

    ''' <summary>
    ''' For each description, WriteZiKu with LabelStr True only registers new characters and leaves
    ''' MenuString alone; string_Conversion_A then packs the text into registers 15 to 24 and 25 to
    ''' 34.
    ''' </summary>
    Public Sub Config_string_Conversion_A()
        WriteZiKu(Config_string.控制器描述1, True)
        string_Conversion_A(Config_string.控制器描述1, BigConfig_3400, 15)
        WriteZiKu(Config_string.控制器描述2, True)
        string_Conversion_A(Config_string.控制器描述2, BigConfig_3400, 25)
    End Sub

    ''' <summary>
    ''' Cuts or pads text to 20 bytes in the default encoding, adds unknown wide characters to
    ''' StrWord and, unless LabelStr is set, appends the encoded text to MenuString.
    ''' </summary>
    Public Sub WriteZiKu(ByVal DataGridstr As String, Optional ByVal LabelStr As Boolean = False)
        Dim i As Integer
        Dim s As String
        Dim l As Integer
        Dim ss As String = "" 'Ucode码

        If Len(DataGridstr) > 0 Then '或<>""
            l = System.Text.Encoding.Default.GetBytes(DataGridstr).Length
            debugPrint("字符长度是" & l, False)
            ' Keeps the longest prefix of 10 to 20 characters that fits in 20 bytes; with a
            ' two-byte code page, 12 wide characters (24 bytes) become the first 10.
            If l > 20 Then
                For i = 10 To 20
                    l = System.Text.Encoding.Default.GetBytes(Left(DataGridstr, i)).Length
                    If l = 20 Then
                        DataGridstr = Left(DataGridstr, i)
                        Exit For
                    ElseIf l > 20 Then
                        DataGridstr = Left(DataGridstr, i - 1)
                        Exit For
                    End If
                Next
            Else
                If Not LabelStr Then
                    ' Pads with 20 - l spaces, so 6 bytes of text get 14 spaces.
                    For i = l To 19
                        DataGridstr = DataGridstr + " "
                    Next
                End If
            End If
            For i = 1 To Len(DataGridstr)
                s = Mid(DataGridstr, i, 1)
                ' Only characters outside the branch for codes below 0xF7 (or Asc 128) are added
                ' to StrWord, and each only once.
                If Asc(s) < 0 Or AscW(s) >= &H80 Then
                    If Asc(s) = 128 Or AscW(s) < &HF7 Then
                        '汉字
                    Else
                        '字符
                        If InStr(ZK.StrWord, s, CompareMethod.Binary) = 0 Then
                            ZK.StrWord = ZK.StrWord + s
                            ZK.WriteNewChinese = True
                        End If
                    End If
                End If
                If Not LabelStr Then
                    If InStr(ZK.StrWord, s, CompareMethod.Binary) > 0 Then
                        ' Any character already in StrWord, found by binary comparison, takes the
                        ' four-digit index code, otherwise its two-digit ANSI code.
                        ss += Hex(InStr(ZK.StrWord, s, CompareMethod.Binary) + &HFA00 - 1)
                    Else
                        ss += Right("0" & Hex(Asc(s)), 2)
                    End If
                End If
            Next
        Else
            '内容为空，全部填充空格
            If Not LabelStr Then
                ' Empty text becomes 20 spaces, which is 40 hex digits.
                For i = 1 To 20
                    ss += "20"
                Next
            End If
        End If
        '如果名称长度超过10个汉字，封顶40个英文字符
        If Not LabelStr Then
            ' Caps the entry at 40 hex digits, that is 20 bytes.
            If ss.Length > 40 Then
                ss = Left(ss, 40)
            End If
            debugPrint(ss, False)
            ZK.MenuString += ss
        End If
    End Sub

    ''' <summary>
    ''' Encodes text into 20 bytes and packs them into ten registers starting at N, adding unknown
    ''' characters to StrWord on the way.
    ''' </summary>
    Public Sub string_Conversion_A(ByVal inString As String, ByRef config As BigConfig, ByVal N As UShort)
        Dim outString As String = "" 'Ucode码
        Dim answerstr As String
        Dim i As Int16, s As String, j As Integer
        If Len(inString) > 0 Then
            For i = 1 To CInt(Len(inString))
                s = Mid(inString, i, 1)
                ' The threshold here is code 0xFA or a negative Asc, which differs from the one in
                ' WriteZiKu.
                If AscW(s) >= &HFA Or Asc(s) < 0 Then
                    j = InStr(ZK.StrWord, s, CompareMethod.Binary)
                    If j > 0 Then
                        outString += Hex(&HFA00 + j - 1)
                    Else
                        ' The character is appended first, so the InStr that follows finds it at
                        ' the end of the table.
                        ZK.StrWord = ZK.StrWord + s
                        j = InStr(ZK.StrWord, s, CompareMethod.Binary)
                        outString += Hex(&HFA00 + j - 1)
                        ZK.WriteNewChinese = True
                    End If
                Else
                    outString += Right("0" & Hex(Asc(s)), 2)
                End If
            Next i
            ' Pads with 20 (space) bytes up to 20 bytes; longer output is not padded, and any
            ' digits after the 40th are dropped by the packing loop.
            If Len(outString) / 2 < 20 Then
                For i = CInt((Len(outString) / 2 + 1)) To 20
                    outString = outString + "20"
                Next i
            End If
            For i = 0 To 9
                ' The first byte of each pair becomes the low byte, so 41 42 gives 0x4241 and
                ' index code FA02 gives 0x02FA.
                config.ConfigList(N + i).IndataValue = Val("&H" + Mid(outString, i * 4 + 1 + 2, 2)) * 256 + Val("&H" + Mid(outString, i * 4 + 1, 2))
            Next
        Else
            ' Empty text fills all ten registers with two spaces each.
            For i = 0 To 9
                config.ConfigList(N + i).IndataValue = &H2020
            Next
        End If
    End Sub

    Public Sub Config_string_Conversion_B()
        Config_string.控制器描述1 = string_Conversion_B(BigConfig_3400, 15)
        Config_string.控制器描述2 = string_Conversion_B(BigConfig_3400, 25)
    End Sub

    ''' <summary>
    ''' The reverse of string_Conversion_A: it unpacks ten registers, low byte first, into 20 bytes
    ''' and rebuilds the text.
    ''' </summary>
    Public Function string_Conversion_B(ByRef config As BigConfig, ByVal N As Short) As String
        Dim i As Int32, j As Integer
        Dim StrByte(19) As Byte
        ' Without a character table, index codes cannot be resolved, so a fixed placeholder is
        ' returned.
        If ZK.StrWord = "" Then
            Return "***"
        End If
        For i = 0 To 9
            StrByte(i * 2) = CType(config.ConfigList(N + i).IndataValue And &HFF, Byte)
            StrByte(i * 2 + 1) = CType(config.ConfigList(N + i).IndataValue >> 8, Byte)
        Next i
        string_Conversion_B = ""
        For i = 0 To 19
            ' A byte of 0xFA or more starts a two-byte index code: FA 02 gives j = 3, the third
            ' character of StrWord.
            If StrByte(i) >= &HFA Then
                ' A lead byte in the last position has no second byte and is forced out of range,
                ' so it decodes as a space.
                j = If(i < 19, ((StrByte(i) - &HFA) * 256 + StrByte(i + 1)) + 1, Len(ZK.StrWord) + 1)
                If j <= Len(ZK.StrWord) Then
                    string_Conversion_B = string_Conversion_B + Mid(ZK.StrWord, j, 1)
                Else
                    string_Conversion_B = string_Conversion_B + " "
                End If
                ' Advancing the loop counter here skips the second byte of the index code.
                i = i + 1
            Else
                string_Conversion_B = string_Conversion_B + Chr(StrByte(i))
            End If
        Next i
        ' Trims the padding spaces added by the encoders.
        string_Conversion_B = Trim(string_Conversion_B)
    End Function

    ''' <summary>
    ''' Sends function 9 (command frame) or 0x0A (data frame) and waits for a reply with a matching
    ''' CRC. Data longer than one frame is sent in chunks at increasing addresses, and Com_Hold
    ''' stays set during the call while ComData_Err reflects the result.
    ''' </summary>
    Public Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, _
                       ByVal StartAddr As ULong, ByVal ByteLen As Integer, _
                       Optional ByVal ByteStr As String = "0") As Boolean
        debugPrint("#######字库操作", False)
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu功能码" & FunNum & "起始地址" & vbTab & StartAddr & "长度" & ByteLen & "内容" & ByteStr, False)
        Dim dataBuf(0) As Byte, LenData As UShort
        Dim i As UShort, aaa As UShort
        Dim LenOneTime As UShort
        Dim AddrOffDataBuf As UShort
        Dim eCount_Time As Byte
        Dim CountErr As Byte

        Dim StartTime As Long
        ' Three attempts are shared by all chunks of one call, not reset for each chunk.
        CountErr = 3
        eCount_Time = 3
        LenData = 0
        AddrOffDataBuf = 0
        Dim LenCount As Integer = ByteLen
        Com_Hold = True
        Try
LoopSend1:
        ' Each chunk moves the progress bar by 3 (language strings) or 5 steps, but only while it
        ' is below 95.
        If ProBarCurrentValue < 95 Then
            If ComCmd.WriteLangString Then
                WorkMain_861.SetProgressBarValue(ProBarCurrentValue + 3)
            Else
                WorkMain_861.SetProgressBarValue(ProBarCurrentValue + 5)
            End If

        End If
        Dim LenOneMax As Integer = 240
        ' USB frames carry at most 52 data bytes and serial frames 240; with 600 bytes on serial,
        ' the chunks are 240, 240 and 120 at offsets 0, 240 and 480.
        If USB_Com Then
            LenOneMax = 52
            Addr = 0

            YzCode = 0
        End If

        If ByteLen > LenOneMax Then
            LenOneTime = LenOneMax
        Else
            LenOneTime = ByteLen
        End If
LoopSend2:
        ' Reset before each attempt, so success on an earlier chunk cannot carry over to a failed
        ' one.
        ReadWriteZiKu = False
        If Com_Err Then GoTo Out62

        If FunNum = &H9 Then
            ReDim dataBuf(9)
            dataBuf(0) = Addr
            dataBuf(1) = FunNum
            ' The start address is sent big-endian over four bytes, followed by a two-byte length
            ' that callers use as the 0/1/2 selector.
            dataBuf(2) = StartAddr >> 24
            dataBuf(3) = (StartAddr >> 16) And 255
            dataBuf(4) = (StartAddr >> 8) And 255
            dataBuf(5) = StartAddr And 255
            dataBuf(6) = LenOneTime >> 8
            dataBuf(7) = LenOneTime And 255

            ' The CRC starts from 0xFFFF and is appended low byte first.
            CRCH = 255
            CRCL = 255
            For i = 0 To 7
                Calc_CRC(dataBuf(i))
            Next
            dataBuf(8) = CRCL
            dataBuf(9) = CRCH
        ElseIf FunNum = &HA Then
            ' 7 header bytes plus data plus 2 CRC bytes, so 240 data bytes give a 249-byte frame.
            ReDim dataBuf(7 + LenOneTime + 1)
            dataBuf(0) = Addr
            dataBuf(1) = FunNum
            dataBuf(2) = (StartAddr + AddrOffDataBuf) >> 24
            dataBuf(3) = ((StartAddr + AddrOffDataBuf) >> 16) And 255
            dataBuf(4) = ((StartAddr + AddrOffDataBuf) >> 8) And 255
            dataBuf(5) = (StartAddr + AddrOffDataBuf) And 255
            ' A single length byte is enough because chunks never exceed 240.
            dataBuf(6) = LenOneTime

            For i = 0 To LenOneTime - 1
                ' Each pair of hex digits becomes one byte through implicit conversion of the &h
                ' literal, so "3F" gives 63; the offset is doubled because there are two digits
                ' per byte.
                dataBuf(7 + i) = "&h" & ByteStr.Substring(i * 2 + AddrOffDataBuf * 2, 2)
            Next i
            CRCH = 255
            CRCL = 255
            For i = 0 To 6 + LenOneTime
                Calc_CRC(dataBuf(i))
            Next
            dataBuf(7 + LenOneTime) = CRCL
            dataBuf(8 + LenOneTime) = CRCH
        End If
        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu" & IIf(USB_Com, "USB", "COM") _
                 & "发送数据" & vbTab & NorleNix.SharedFun.ByteArray2HexString(dataBuf), False)
        If USB_Com Then
            If USB_HID.WriteReport(dataBuf) = 0 Then
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKuUSB发送数据失败", False)
                GoTo Out62
            End If
        Else
            COM.WriteTimeout = 1000
            COM.ReadTimeout = 2000

            ' Clearing both buffers keeps stale bytes out of the reply count checked below.
            COM.DiscardOutBuffer()
            COM.DiscardInBuffer()
            COM.Write(dataBuf, 0, dataBuf.Length) '发送数据
        End If

        ' Replies are 10 bytes for function 9 and 9 bytes for 0x0A.
        If FunNum = &H9 Then
            ReDim dataBuf(9)
        ElseIf FunNum = &HA Then
            ReDim dataBuf(8)
        End If
        StartTime = Now.Ticks

        '接收 '这传输时间时间最大超时调节4s
        If USB_Com Then
            While Not USB_HID.ReadReport(dataBuf)
                ' 40,000,000 ticks of 100 ns is 4 s; DoEvents keeps the UI responsive while
                ' waiting.
                If Now.Ticks - StartTime > 40000000 Then '超时，置错误  4s
                    debugPrint("接收超时", False)
                    Exit While
                End If
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            ' The serial wait ends only when exactly the expected number of bytes is buffered.
            While COM.BytesToRead <> dataBuf.Length
                If Now.Ticks - StartTime > 40000000 Then '超时，置错误  4s
                    debugPrint("接收超时", False)
                    Exit While
                End If
                System.Windows.Forms.Application.DoEvents()
            End While
            If COM.BytesToRead = dataBuf.Length Then
                COM.Read(dataBuf, 0, dataBuf.Length)
            Else
                ' A timeout resends the same chunk while attempts remain.
                CountErr -= 1
                debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "数据失败Com口没有回数据", False)
                If CountErr > 0 Then
                    GoTo LoopSend2
                Else
                    GoTo Out62
                End If
            End If
        End If

        debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu收到数据" & vbTab & NorleNix.SharedFun.ByteArray2HexString(dataBuf), False)
        ' The CRC covers everything except the last two bytes and must match them low byte first.
        CRCH = 255 : CRCL = 255
        For aaa = 0 To dataBuf.Length - 3
            Calc_CRC(dataBuf(aaa))
        Next

        ' Replies to both functions are compared against the CRC.
        If FunNum = &HA And dataBuf(dataBuf.Length - 2) = CRCL And dataBuf(dataBuf.Length - 1) = CRCH Then

            ReadWriteZiKu = True
        Else
            If dataBuf(dataBuf.Length - 2) = CRCL And dataBuf(dataBuf.Length - 1) = CRCH Then
                ReadWriteZiKu = True
            Else
                CountErr -= 1
                If CountErr > 0 Then
                    GoTo LoopSend2
                Else
                    GoTo Out62
                End If
            End If

        End If

        ' More data remains, so the offset and remaining length move on and the next chunk is
        ' sent.
        If ByteLen > LenOneMax Then '说明开始分包
            AddrOffDataBuf += LenOneMax  '下次开始传的最开始位置
            ByteLen -= LenOneMax '还剩多长的没传
            GoTo LoopSend1
        End If
        Catch ex As Exception
            debugPrint(Format(Now, "yyyy-MM-dd HH:mm:ss.fff").ToString & "ReadWriteZiKu" & ex.Message, False)
            ReadWriteZiKu = False
        End Try
Out62:
        ' Also reached directly when Com_Err is already set or a USB send fails, and both cases
        ' return False.
        If Not ReadWriteZiKu Then ComData_Err = True Else ComData_Err = False
        Com_Hold = False
    End Function
End Module
