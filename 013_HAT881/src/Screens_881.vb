Imports NorleNix

''' <summary>
''' HAT881 参数设置窗口（库中没有这些窗口，按 Frm_ConfigRows 的通用形式：每个参数一行 EditConfig_）。
''' 覆盖的参数按模块树的分组与 Initvalue_881 的默认值划分。
''' </summary>
Module Screens_881
    ''' <summary>名称表从 first 起的部分；无名称表时为 Nothing（行名显示地址）</summary>
    Public Function Part(ByVal names() As String, ByVal first As Integer) As String()
        ' Returns Nothing, not an empty array, when there is no table or first is at or past its
        ' end. For example, a 10-name table with first = 10 gives Nothing. Otherwise it returns a
        ' new array whose entry 0 is names(first).
        If names Is Nothing OrElse first >= names.Length Then Return Nothing
        Return names.Skip(first).ToArray()
    End Function
End Module

'模块设置：3400 组 0-14（15-34 为描述字符串）
Public Class Frm_Module : Inherits Frm_ConfigRows
    Public Sub New()
        ' Starts at parameter 0, so the full name tables line up with the rows without calling
        ' Part.
        MyBase.New(BigConfig_3400, 0, 15, Names_3400, Names_3400, Nothing, "模块设置")
    End Sub
End Class

'交流设置-选项：2000 组 6-8（主用、系统类型、供电模式）
Public Class Frm_GenAC_Option : Inherits Frm_ConfigRows
    Public Sub New()
        ' Part is given the same offset, 6, as the first row, so the first name passed belongs to
        ' parameter 6 of group 2000.
        MyBase.New(BigConfig_2000, 6, 3, Part(Names_2000, 6), Part(Names_2000, 6), Nothing, "选项")
    End Sub
End Class

'交流设置-延时：2000 组 0-5
Public Class Frm_Delay : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 0, 6, Names_2000, Names_2000, Nothing, "延时")
    End Sub
End Class

'交流设置-频率：2000 组 21-29
Public Class Frm_GenAC_Frequency : Inherits Frm_ConfigRows
    Public Sub New()
        ' Starts at parameter 21 and takes 9 rows, so the names passed begin at entry 21 to match.
        MyBase.New(BigConfig_2000, 21, 9, Part(Names_2000, 21), Part(Names_2000, 21), Nothing, "频率")
    End Sub
End Class

'开关设置：2200 组全部
Public Class Frm_ATS : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 0, 29, Names_2200, Names_2200, Nothing, "开关设置")
    End Sub
End Class

'同步：2200 组 12-19
Public Class Frm_Sync : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 12, 8, Part(Names_2200, 12), Part(Names_2200, 12), Nothing, "同步")
    End Sub
End Class

'可编程输入口：3000 组全部
Public Class Frm_Input : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3000, 0, 24, Names_3000, Names_3000, Nothing, "可编程输入设置")
    End Sub
End Class

'发电机设置：2400 组全部
Public Class Frm_Gen : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2400, 0, 17, Names_2400, Names_2400, Nothing, "发电机设置")
    End Sub
End Class

'定时开停机设置：2600 组全部
Public Class Frm_StartStop : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2600, 0, 23, Names_2600, Names_2600, Nothing, "定时开停机设置")
    End Sub
End Class

'负载设置：2800 组全部
Public Class Frm_Load : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2800, 0, 35, Names_2800, Names_2800, Nothing, "负载设置")
    End Sub
End Class

'负载合分闸控制：4000 组 0-19（逐级投切控制字）
Public Class Frm_LoadCtr : Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_4000, 0, 20, Names_4000, Names_4000, Nothing, "负载合分闸控制")
    End Sub
End Class

'通讯设置：3400 组 5-13
Public Class Frm_Communication : Inherits Frm_ConfigRows
    Public Sub New()
        ' Starts at parameter 5 for 9 rows; Part(Names_3400, 5) keeps the names aligned with that
        ' first row.
        MyBase.New(BigConfig_3400, 5, 9, Part(Names_3400, 5), Part(Names_3400, 5), Nothing, "通讯设置")
    End Sub
End Class

''' <summary>
''' 扩展输出模块设置：4800 组每个模块 40 个参数，Tag 为模块号 0-2
''' </summary>
Public Class Frm_ExtendOutput : Inherits Frm_ConfigRows
    Public Sub New()
        ' The 0 start index only holds until OnLoad replaces First with the module's offset.
        MyBase.New(BigConfig_4800, 0, 40, Names_4800, Names_4800, Nothing, "扩展输出模块设置")
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Tag gives the module number, so module k starts at parameter k × 40: Tag "2" gives First
        ' = 80. Val returns 0 for non-numeric text, which selects module 1.
        First = CInt(Val(Tag)) * 40
        Dim n As String = CStr(CInt(Val(Tag)) + 1)
        ' Relabels each name from module 1 to the selected module. With Tag "2", n is "3", so
        ' "模块1" becomes "模块3".
        Names_C = Names_4800.Select(Function(s) s.Replace("模块1", "模块" & n)).ToArray()
        ' The traditional-Chinese labels use the same relabelled array as the simplified ones.
        Names_TW = Names_C
        ' First and the name tables are set before the base OnLoad runs.
        MyBase.OnLoad(e)
    End Sub
End Class
