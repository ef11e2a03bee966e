Imports NorleNix

''' <summary>
''' 参数设置窗口：参数组中指定序号的参数，每个一行 EditConfig_。
''' 行名取寄存器表（Mod_Enum_821SI）中该参数的名称，英文界面显示寄存器地址。
''' </summary>
Public Class Frm_Rows
    Inherits Frm_ConfigRows

    ''' <summary>
    ''' Row k edits parameter Idx(k) of the block, so the array order is the on-screen row order,
    ''' and its length is passed to the base as the row count.
    ''' </summary>
    Protected Idx() As Integer
    ''' <summary>
    ''' Enumeration whose member values are parameter indexes; RowName looks up a row's name in it
    ''' by value.
    ''' </summary>
    Protected NameType As Type

    Public Sub New(ByVal block As BigConfig, ByVal nameType As Type, ByVal idx() As Integer)
        MyBase.New(block, 0, idx.Length)
        Me.Idx = idx
        Me.NameType = nameType
    End Sub

    Public Sub New(ByVal block As BigConfig, ByVal nameType As Type, ByVal first As Integer, ByVal count As Integer)
        ' Expands a contiguous run into the index array; for example, first 5 and count 9 give
        ' indexes 5 through 13.
        Me.New(block, nameType, Enumerable.Range(first, count).ToArray())
    End Sub

    ''' <summary>第 k 行在参数组中的序号</summary>
    Protected Overridable Function Index(ByVal k As Integer) As Integer
        Return Idx(k)
    End Function

    ''' <summary>第 k 行的名称（寄存器表中的名称）</summary>
    Protected Overridable Function RowName(ByVal k As Integer) As String
        ' [Enum].GetName returns Nothing when no member has this value, and Linguister treats that
        ' as a missing name.
        Return [Enum].GetName(NameType, Idx(k))
    End Function

    Public Overrides Sub ReadValue()
        Try
            ' A failure on any row, such as an index past the end of the list, skips all remaining
            ' rows and only shows the message.
            For k = 0 To Rows.Count - 1
                Rows(k).CValue = Block.ConfigList(Index(k)).IndataValue
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub WriteValue()
        Try
            For k = 0 To Rows.Count - 1
                ' CUShort rounds the editor value and throws on anything outside 0 to 65535, so
                ' earlier rows stay written and later ones are skipped.
                Block.ConfigList(Index(k)).IndataValue = CUShort(Rows(k).CValue)
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub Linguister()
        For k = 0 To Rows.Count - 1
            Dim n As String = RowName(k)
            ' English always shows the parameter's address; other languages fall back to the
            ' address only when the table has no name for that index.
            If Common.Language = Common._Language.英文 OrElse String.IsNullOrEmpty(n) Then
                Rows(k).CName = CStr(Block.ConfigList(Index(k)).Address)
            Else
                Rows(k).CName = n
            End If
        Next
    End Sub
End Class

'模块设置：上电模式、地址、语言、口令
Public Class Frm_Module
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_3400, GetType(Config_3400), 0, 4)
    End Sub
End Class

'交流选项：主用设置、系统类型、交流供电模式、逆相序监测
Public Class Frm_GenAC_Option
    Inherits Frm_Rows
    Public Sub New()
        ' The indexes are listed one by one because they are not contiguous, and the rows appear
        ' in this listed order.
        MyBase.New(BigConfig_2000, GetType(Config_2000), {6, 7, 8, 31})
    End Sub
End Class

'交流延时：S1/S2 电压正常/异常延时
Public Class Frm_Delay
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2000, GetType(Config_2000), 0, 4)
    End Sub
End Class

'交流频率：额定频率、过频、欠频
Public Class Frm_GenAC_Frequency
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2000, GetType(Config_2000), {21, 22, 23, 24, 26, 27, 28})
    End Sub
End Class

'开关设置
Public Class Frm_ATS
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2200, GetType(Config_2200), {0, 1, 2, 3, 4, 8, 9, 10, 20, 21, 22, 23, 24, 25, 26, 27, 28})
    End Sub
End Class

'同步设置
Public Class Frm_Sync
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2200, GetType(Config_2200), {11, 12, 13, 14, 15, 16, 17, 18, 19, 29})
    End Sub
End Class

'输入口
Public Class Frm_Input
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_3000, GetType(Config_3000), 0, 24)
    End Sub
End Class

'发电机设置
Public Class Frm_Gen
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2400, GetType(Config_2400), 0, 2)
    End Sub
End Class

'定时开停机设置
Public Class Frm_StartStop
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2600, GetType(Config_2600), 0, 23)
    End Sub
End Class

'负载设置
Public Class Frm_Load
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_2800, GetType(Config_2800), 0, 55)
    End Sub
End Class

'通信设置
Public Class Frm_Communication
    Inherits Frm_Rows
    Public Sub New()
        ' Starts at 5, so index 4 of this block is shown by neither this page nor Frm_Module,
        ' which covers 0 to 3.
        MyBase.New(BigConfig_3400, GetType(Config_3400), 5, 9)
    End Sub
End Class

''' <summary>
''' 扩展输出模块设置：Tag 为模块号 0..3，每个模块 40 个参数
''' </summary>
Public Class Frm_ExtendOutput
    Inherits Frm_Rows
    Public Sub New()
        MyBase.New(BigConfig_4800, GetType(Config_4800), 0, 40)
    End Sub
    Protected Overrides Function Index(ByVal k As Integer) As Integer
        ' Tag picks a 40-entry block; for example, Tag "2" maps row k to entry 80 + k.
        Return CInt(Val(Me.Tag)) * 40 + k
    End Function
    Protected Overrides Function RowName(ByVal k As Integer) As String
        ' Names come from the first module's members, looked up by k rather than Index(k), with
        ' "模块1" swapped for the module number, so Tag "2" shows "模块3".
        Return [Enum].GetName(NameType, k).Replace("模块1", "模块" & (CInt(Val(Me.Tag)) + 1))
    End Function
End Class
