Imports NorleNix

''' <summary>
''' 参数设置窗口：参数组中若干参数（可不连续），每个参数一行 EditConfig_（Frm_ConfigRows 的行）。
''' 可给某一行配文字表（C/TW/E），数值旁显示对应文字（如输入口、输出口功能）。
''' </summary>
Public Class Frm_Words
    Inherits Frm_ConfigRows

    ''' <summary>
    ''' Maps row k to its position in the parameter group; the base gets index.Length rows, so each
    ''' row has exactly one entry.
    ''' </summary>
    Protected Index() As Integer
    ''' <summary>
    ''' Per-row text tables keyed by row number, each stored in the order simplified Chinese,
    ''' traditional Chinese, English that ShowView passes to GetDisplayStr.
    ''' </summary>
    Protected Views As New Dictionary(Of Integer, String()())

    Public Sub New(ByVal block As Object, ByVal index() As Integer, Optional ByVal names_C() As String = Nothing,
                   Optional ByVal names_TW() As String = Nothing, Optional ByVal names_E() As String = Nothing)
        MyBase.New(block, 0, index.Length, names_C, names_TW, names_E)
        Me.Index = index
        For Each r In Rows
            ' Hooked after the base has built the rows, so any value change re-runs ShowView for
            ' that row.
            AddHandler r.CValueChange, AddressOf Row_CValueChange
        Next
    End Sub

    ''' <summary>连续 count 个参数的序号 first … first+count-1</summary>
    Public Shared Function Range(ByVal first As Integer, ByVal count As Integer) As Integer()
        ' For example, Range(5, 3) returns {5, 6, 7}.
        Return Enumerable.Range(first, count).ToArray()
    End Function

    ''' <summary>第 k 行参数在参数组中的序号</summary>
    Protected Overridable Function WordIndex(ByVal k As Integer) As Integer
        Return Index(k)
    End Function

    Protected Function Word(ByVal k As Integer) As Config
        Return Block.ConfigList(WordIndex(k))
    End Function

    ''' <summary>第 k 行数值旁显示文字表中的文字</summary>
    Public Sub SetView(ByVal k As Integer, ByVal str_C() As String, ByVal str_TW() As String, ByVal str_E() As String)
        Views(k) = New String()() {str_C, str_TW, str_E}
    End Sub

    Public Overrides Sub ReadValue()
        Try
            For k = 0 To Rows.Count - 1
                ' A failure partway leaves earlier rows already updated.
                Rows(k).CValue = Word(k).IndataValue
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub WriteValue()
        Try
            For k = 0 To Rows.Count - 1
                ' CUShort throws for values outside 0 to 65535; the catch then shows the message,
                ' and rows before the failing one keep their written values.
                Word(k).IndataValue = CUShort(Rows(k).CValue)
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub Linguister()
        Dim names() As String
        If Common.Language = Common._Language.简体中文 Then
            names = Names_C
        ElseIf Common.Language = Common._Language.繁体中文 Then
            names = Names_TW
        Else
            names = Names_E
        End If
        For k = 0 To Rows.Count - 1
            ' A missing or empty name falls back to the register address as the row label.
            If names IsNot Nothing AndAlso k < names.Length AndAlso names(k) <> "" Then
                Rows(k).CName = names(k)
            Else
                Rows(k).CName = CStr(Word(k).Address)
            End If
            ' Refreshed here so the value text follows a language switch.
            ShowView(k)
        Next
    End Sub

    Private Sub ShowView(ByVal k As Integer)
        If Not Views.ContainsKey(k) Then Exit Sub
        Dim v = Views(k)
        Rows(k).CView = GetDisplayStr(v(0), v(1), v(2), CInt(Rows(k).CValue))
    End Sub

    Private Sub Row_CValueChange(ByVal sender As Object, ByVal e As EventArgs)
        ' IndexOf gives the row number, matching the keys SetView uses.
        ShowView(Rows.IndexOf(sender))
    End Sub
End Class
