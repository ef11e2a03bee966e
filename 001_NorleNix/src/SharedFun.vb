Imports System.Windows.Forms

''' <summary>
''' 公共函数：位、字转换，时间显示，下拉框语言填充
''' </summary>
Public Module SharedFun

    ''' <summary>
    ''' 取数据第N位（N 0-15）
    ''' </summary>
    Public Function BitByteN(ByVal Data As Long, ByVal N As Integer) As Boolean
        ' The shift works on any bit of the Long, not only 0 to 15. BitByteN(&H8000, 15) is True
        ' and BitByteN(&H8000, 14) is False.
        Return ((Data >> N) And 1L) = 1L
    End Function

    ''' <summary>
    ''' 无符号16位转有符号16位
    ''' </summary>
    Public Function Cint16(ByVal value As Long) As Short
        ' Only the low 16 bits are kept. Values above 7FFF have 10000h subtracted, so FFFF gives
        ' -1.
        value = value And &HFFFFL
        If value > &H7FFFL Then
            Return CShort(CInt(value) - &H10000)
        End If
        Return CShort(value)
    End Function

    ''' <summary>
    ''' 无符号32位转有符号32位
    ''' </summary>
    Public Function Cint32(ByVal value As Double) As Integer
        ' CLng rounds the Double with banker's rounding, then the low 32 bits are kept. FFFFFFF6
        ' gives -10.
        Dim v As Long = CLng(value) And &HFFFFFFFFL
        If v > &H7FFFFFFFL Then
            Return CInt(v - &H100000000L)
        End If
        Return CInt(v)
    End Function

    ''' <summary>
    ''' 有符号16位转无符号16位
    ''' </summary>
    Public Function Cuint16(ByVal value As Short) As UShort
        ' The sign bits are masked to the low 16 bits, so -2 gives FFFE.
        Return CUShort(CInt(value) And &HFFFF)
    End Function

    Public Function ByteArray2HexString(ByVal data() As Byte) As String
        If data Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder
        For Each b As Byte In data
            sb.Append(b.ToString("X2")).Append(" ")
        Next
        ' Each byte becomes two uppercase hex digits followed by a space, and the trailing space
        ' is trimmed. Nothing gives "".
        Return sb.ToString.TrimEnd()
    End Function

    ''' <summary>
    ''' 分钟数显示为 h min
    ''' </summary>
    Public Function DisplayTime_min(ByVal Min As Integer) As String
        ' Negative values also take this branch, so -5 gives "-5min".
        If Min < 60 Then Return Min & "min"
        ' Whole hours drop the minutes: 120 gives "2h". 65 falls through to give "1h 5min".
        If Min Mod 60 = 0 Then Return Min \ 60 & "h"
        Return Min \ 60 & "h " & Min Mod 60 & "min"
    End Function

    ''' <summary>
    ''' 秒数显示为 min s
    ''' </summary>
    Public Function DisplayTime_sec(ByVal Sec As Integer) As String
        ' The same scheme applies to seconds: 45 gives "45s", 120 gives "2min" and 125 gives "2min
        ' 5s".
        If Sec < 60 Then Return Sec & "s"
        If Sec Mod 60 = 0 Then Return Sec \ 60 & "min"
        Return Sec \ 60 & "min " & Sec Mod 60 & "s"
    End Function

    ''' <summary>
    ''' 按当前语言填充下拉框
    ''' </summary>
    Public Sub AddComboItem(ByRef Combo As ComboBox, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String)
        Combo.Items.Clear()
        Combo.Items.AddRange(GetLanArray(Str_C, Str_TW, Str_E))
    End Sub

    ''' <summary>
    ''' 下拉列表宽度适应最长的项
    ''' </summary>
    Public Sub SetCombobox_DroplistWidth(ByVal Combo As ComboBox)
        Dim width As Integer = Combo.Width
        Using g As Drawing.Graphics = Combo.CreateGraphics()
            For Each item As Object In Combo.Items
                ' The scroll bar width is added so the longest item is not hidden under it. The
                ' list is never narrower than the box itself.
                Dim w As Integer = CInt(g.MeasureString(CStr(item), Combo.Font).Width) + SystemInformation.VerticalScrollBarWidth
                If w > width Then width = w
            Next
        End Using
        Combo.DropDownWidth = width
    End Sub

    ''' <summary>
    ''' 按当前语言取第 value 项，越界显示 "******"
    ''' </summary>
    Public Function GetLanString(ByVal value As Integer, ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String) As String
        Dim arr() As String = GetLanArray(Str_C, Str_TW, Str_E)
        ' The index is checked against the array for the current language only.
        If value < 0 Or value > arr.Length - 1 Then Return "******"
        Return arr(value)
    End Function

    Private Function GetLanArray(ByVal Str_C() As String, ByVal Str_TW() As String, ByVal Str_E() As String) As String()
        ' Any language other than the two Chinese ones falls back to English.
        If Common.Language = Common._Language.简体中文 Then
            Return Str_C
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Return Str_TW
        Else
            Return Str_E
        End If
    End Function
End Module
