''' <summary>
''' HAT835 设置窗口的通用形式：一个或几个参数组中的若干参数，每个参数一行 EditConfig_（Frm_ConfigRows）。
''' 行名取参数组枚举（Config_xxxx）的成员名；英文界面显示寄存器地址。
''' </summary>
Public Class Frm_ConfigList
    Inherits NorleNix.Frm_ConfigRows

    ''' <summary>参数组中的一段：参数组、名称枚举、参数序号</summary>
    Public Class Part
        ''' <summary>
        ''' Index keeps the order in which the parameter numbers were given, and that order becomes
        ''' the row order. The ParamArray accepts a plain list such as 0, 1, 2, 3 or a whole array
        ''' from Range.
        ''' </summary>
        Public Block As BigConfig
        Public Names As System.Type
        Public Index() As Integer
        Public Sub New(ByVal block As BigConfig, ByVal names As System.Type, ByVal ParamArray index() As Integer)
            Me.Block = block
            Me.Names = names
            Me.Index = index
        End Sub
    End Class

    ''' <summary>连续序号 first 至 last</summary>
    Public Shared Function Range(ByVal first As Integer, ByVal last As Integer) As Integer()
        ' Enumerable.Range takes a count, so one is added to include last. For example, Range(0,
        ' 5) gives 0 to 5, six numbers. Range(3, 2) gives an empty array, and a smaller last makes
        ' the count negative, which throws.
        Return Enumerable.Range(first, last - first + 1).ToArray()
    End Function

    ''' <summary>
    ''' This is protected and not read-only so that derived forms can swap a part before rows are
    ''' named. Frm_ExtendInput and Frm_ExtendOutput do this.
    ''' </summary>
    Protected Parts As Part()

    Public Sub New(ByVal ParamArray parts() As Part)
        ' The row count is the sum of all parts' index counts; Frm_ATS, for example, gets 25 + 2 =
        ' 27 rows. At least one part is needed, because parts(0) supplies the block passed to the
        ' base.
        MyBase.New(parts(0).Block, 0, parts.Sum(Function(p) p.Index.Length))
        Me.Parts = parts
    End Sub

    ''' <summary>第 k 行对应的参数</summary>
    Protected Function Word(ByVal k As Integer) As Config
        ' The flat row number is walked through the parts by subtracting each part's length. For
        ' Frm_ATS, k = 26 passes the first part (length 25), becomes 1, and returns
        ' BigConfig_2800's entry for Index(1), which is 1. Past the last row this returns Nothing.
        For Each p In Parts
            If k < p.Index.Length Then Return p.Block.ConfigList(p.Index(k))
            k -= p.Index.Length
        Next
        Return Nothing
    End Function

    Protected Function WordName(ByVal k As Integer) As String
        For Each p In Parts
            ' This uses the same walk as Word, so row k's name and value always come from the same
            ' entry. GetName gives Nothing when the enum has no member with that number.
            If k < p.Index.Length Then Return [Enum].GetName(p.Names, p.Index(k))
            k -= p.Index.Length
        Next
        Return ""
    End Function

    Public Overrides Sub ReadValue()
        Try
            ' Each row's value is copied from its parameter's IndataValue. An exception stops the
            ' loop, so earlier rows keep the new values and later rows keep the old ones.
            For k = 0 To Rows.Count - 1
                Rows(k).CValue = Word(k).IndataValue
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub WriteValue()
        Try
            For k = 0 To Rows.Count - 1
                ' CUShort throws for values outside 0 to 65535. The loop stops at that row, and
                ' the rows before it are already written into the parameters.
                Word(k).IndataValue = CUShort(Rows(k).CValue)
            Next
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Overrides Sub Linguister()
        For k = 0 To Rows.Count - 1
            ' The English interface labels a row with the register address. Every other language
            ' uses the enum member name.
            If NorleNix.Common.Language = NorleNix.Common._Language.英文 Then
                Rows(k).CName = CStr(Word(k).Address)
            Else
                Rows(k).CName = WordName(k)
            End If
        Next
    End Sub
End Class

''' <summary>模块设置：上电模式、地址、语言、口令</summary>
Public Class Frm_Module
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_3400, GetType(Config_3400), 0, 1, 2, 3))
    End Sub
End Class

''' <summary>交流设置/选项：电源类型、系统配置、电压互感器、额定电压、供电母联</summary>
Public Class Frm_GenAC_Option
    Inherits Frm_ConfigList
    Public Sub New()
        ' The indexes are not contiguous: 12, 19 to 36 and others are left out, so those
        ' parameters of group 2000 get no row here.
        MyBase.New(New Part(BigConfig_2000, GetType(Config_2000), 9, 10, 11, 13, 14, 15, 16, 17, 18, 37, 38, 39, 40))
    End Sub
End Class

''' <summary>交流设置/延时：S1-S3 电压正常、异常延时</summary>
Public Class Frm_Delay
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_2000, GetType(Config_2000), Range(0, 5)))
    End Sub
End Class

''' <summary>交流设置/电压：过压、欠压</summary>
Public Class Frm_ACVolt
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_2000, GetType(Config_2000), 19, 20, 21, 23, 24, 25))
    End Sub
End Class

''' <summary>交流设置/频率：额定频率、过频、欠频</summary>
Public Class Frm_GenAC_Frequency
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_2000, GetType(Config_2000), 27, 28, 29, 30, 32, 33, 34))
    End Sub
End Class

''' <summary>开关设置：合分闸、同步、自复；电梯控制</summary>
Public Class Frm_ATS
    Inherits Frm_ConfigList
    Public Sub New()
        ' The first 25 rows come from group 2200. Rows 25 and 26 are entries 0 and 1 of group
        ' 2800.
        MyBase.New(New Part(BigConfig_2200, GetType(Config_2200), Range(0, 24)),
                   New Part(BigConfig_2800, GetType(Config_2800), 0, 1))
    End Sub
End Class

''' <summary>发电机设置：开停机延时、循环运行、电池电压</summary>
Public Class Frm_Gen
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_2400, GetType(Config_2400), 0, 1, 2, 3, 4, 5, 6, 8, 9, 10, 11, 12, 13, 14, 15, 16))
    End Sub
End Class

''' <summary>定时开停机设置：定时巡检开机、不开机</summary>
Public Class Frm_StartStop
    Inherits Frm_ConfigList
    Public Sub New()
        ' This gives 9 + 8 = 17 rows, entries 0 to 8 and 15 to 22. Entries 9 to 14 are skipped.
        MyBase.New(New Part(BigConfig_2600, GetType(Config_2600), Range(0, 8).Concat(Range(15, 22)).ToArray()))
    End Sub
End Class

''' <summary>可编程输入口 1-12</summary>
Public Class Frm_Input
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_3000, GetType(Config_3000), Range(0, 23)))
    End Sub
End Class

''' <summary>可编程输出口 1-12（自定义组合输出由 Frm_Out_Relay_Com 设置）</summary>
Public Class Frm_Output
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_3200, GetType(Config_3200), Range(0, 23)))
    End Sub
End Class

''' <summary>自定义用户协议：自定义地址 1-130</summary>
Public Class Frm_DefXY
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_3600, GetType(Config_3600), Range(0, 129)))
    End Sub
End Class

''' <summary>
''' 通讯设置：通信口参数。打开时读控制器当前值（ComCmd.OnCommunicationSet，工作循环读 3400 组）
''' </summary>
Public Class Frm_Communication
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_3400, GetType(Config_3400), Range(5, 11)))
    End Sub

    Private Sub Frm_Communication_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both flags stay set for as long as the form is open. FormClosed clears both.
        NorleNix.Common.ComCmd.RMonitorConfig = True
        NorleNix.Common.ComCmd.OnCommunicationSet = True
    End Sub

    Private Sub Frm_Communication_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        NorleNix.Common.ComCmd.OnCommunicationSet = False
        NorleNix.Common.ComCmd.RMonitorConfig = False
    End Sub
End Class

''' <summary>
''' 扩展输入/输出模块设置：Tag 为模块序号 0-2（TreeViewEvents 在显示前设置），显示前按 Tag 选参数组
''' </summary>
Public Class Frm_ExtendInput
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_4000, GetType(Config_4000), Range(0, 34)))
    End Sub

    Public Overrides Sub Linguister()
        ' Any Tag value other than 1 or 2 selects the first module's group. All three choices use
        ' 35 indexes, so the row count fixed in New still matches.
        Select Case Val(Tag)
            Case 1 : Parts(0) = New Part(BigConfig_4100, GetType(Config_4100), Range(0, 34))
            Case 2 : Parts(0) = New Part(BigConfig_4200, GetType(Config_4200), Range(0, 34))
            Case Else : Parts(0) = New Part(BigConfig_4000, GetType(Config_4000), Range(0, 34))
        End Select
        ' The part is replaced before the base names the rows. ReadValue and WriteValue use the
        ' same Parts through Word, so from then on they use the chosen group as well.
        MyBase.Linguister()
    End Sub
End Class

''' <summary>
''' Works like Frm_ExtendInput: Tag 1 and 2 select groups 4400 and 4500, and any other value selects
''' group 4300.
''' </summary>
Public Class Frm_ExtendOutput
    Inherits Frm_ConfigList
    Public Sub New()
        MyBase.New(New Part(BigConfig_4300, GetType(Config_4300), Range(0, 34)))
    End Sub

    Public Overrides Sub Linguister()
        Select Case Val(Tag)
            Case 1 : Parts(0) = New Part(BigConfig_4400, GetType(Config_4400), Range(0, 34))
            Case 2 : Parts(0) = New Part(BigConfig_4500, GetType(Config_4500), Range(0, 34))
            Case Else : Parts(0) = New Part(BigConfig_4300, GetType(Config_4300), Range(0, 34))
        End Select
        MyBase.Linguister()
    End Sub
End Class
