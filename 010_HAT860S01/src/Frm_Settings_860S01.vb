Imports NorleNix
Imports NorleNix.Common

' 设置页面的基本形式（Frm_ConfigRows）：每个参数一行，行名为寄存器地址。
' 所含参数按导航树分组及 Initvalue_860S01 中各参数块的缺省值划分。

''' <summary>
''' 模块设置：3400 参数 0-14，及控制器描述 1、2（写配置时由 Config_string_Conversion_A 转入 3400 参数 15-34）
''' </summary>
Public Class Frm_Module
    Inherits Frm_ConfigRows
    ''' <summary>
    ''' The two boxes hold controller descriptions 1 and 2. They are not among the 15 parameter
    ''' rows, so ReadValue and WriteValue copy them to and from Config_string after the base rows
    ''' are handled.
    ''' </summary>
    Friend WithEvents TextBox1 As New TextBox With {.Name = "TextBox1", .Width = 240}
    Friend WithEvents TextBox2 As New TextBox With {.Name = "TextBox2", .Width = 240}
    Private ReadOnly Label1 As New Label With {.AutoSize = True}
    Private ReadOnly Label2 As New Label With {.AutoSize = True}

    Public Sub New()
        ' The base receives block 3400, start index 0 and 15 rows, so the grid covers indices 0 to
        ' 14 and the descriptions are handled only through the text boxes.
        MyBase.New(BigConfig_3400, 0, 15)
        Dim p As New FlowLayoutPanel With {.Width = 675, .Height = 60}
        p.Controls.AddRange(New Control() {Label1, TextBox1, Label2, TextBox2})
        ' The flow panel is added to the base class's Panel, so the labels and boxes sit with the
        ' parameter rows and are not placed as separate controls on the form.
        Panel.Controls.Add(p)
    End Sub

    Public Overrides Sub Linguister()
        ' The base sets the row texts first. Both labels then reuse one info text, told apart only
        ' by the suffix " 1" or " 2".
        MyBase.Linguister()
        Label1.Text = Common_860S01.Info(ParaSet_860S01.info_Text.输入控制器描述) & " 1"
        Label2.Text = Common_860S01.Info(ParaSet_860S01.info_Text.输入控制器描述) & " 2"
    End Sub

    Public Overrides Sub ReadValue()
        MyBase.ReadValue()
        TextBox1.Text = Config_string.控制器描述1
        TextBox2.Text = Config_string.控制器描述2
    End Sub

    Public Overrides Sub WriteValue()
        ' The base writes the rows before the descriptions are stored, so both halves of the page
        ' are saved by one call.
        MyBase.WriteValue()
        Config_string.控制器描述1 = TextBox1.Text
        Config_string.控制器描述2 = TextBox2.Text
    End Sub

    ''' <summary>
    ''' One handler serves both boxes, and sender tells ChkTxtMaxByteUTF8 which box to hold to the
    ''' byte limit.
    ''' </summary>
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        ' 每个描述占 10 个参数，即 20 个字节
        Common_860S01.ChkTxtMaxByteUTF8(sender, 20)
    End Sub
End Class

''' <summary>交流设置选项：2000 整块</summary>
Public Class Frm_GenAC_Option
    Inherits Frm_ConfigRows
    Public Sub New()
        ' The page shows the whole 40-entry block, so every parameter on Frm_Delay, Frm_ACVolt and
        ' Frm_GenAC_Frequency can also be edited here.
        MyBase.New(BigConfig_2000, 0, 40)
    End Sub
End Class

''' <summary>交流延时：2000 参数 0-5</summary>
Public Class Frm_Delay
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 0, 6)
    End Sub
End Class

''' <summary>交流电压：2000 参数 14-20</summary>
Public Class Frm_ACVolt
    Inherits Frm_ConfigRows
    Public Sub New()
        ' Start 14 with 7 rows gives indices 14 to 20. Indices 6 to 13 are on none of the three
        ' partial 2000 pages, only on Frm_GenAC_Option.
        MyBase.New(BigConfig_2000, 14, 7)
    End Sub
End Class

''' <summary>交流频率：2000 参数 21-28</summary>
Public Class Frm_GenAC_Frequency
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2000, 21, 8)
    End Sub
End Class

''' <summary>发电机设置：2200 整块</summary>
Public Class Frm_Gen
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2200, 0, 29)
    End Sub
End Class

''' <summary>开关设置：2400 整块</summary>
Public Class Frm_ATS
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2400, 0, 17)
    End Sub
End Class

''' <summary>定时开停机设置：2600 整块</summary>
Public Class Frm_StartStop
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2600, 0, 23)
    End Sub
End Class

''' <summary>负载设置：2800 整块</summary>
Public Class Frm_Load
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_2800, 0, 50)
    End Sub
End Class

''' <summary>输入口设置：3000 整块</summary>
Public Class Frm_Input
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3000, 0, 24)
    End Sub
End Class

''' <summary>输出口设置：3200 参数 0-23（12 个继电器，每个 2 个参数）</summary>
Public Class Frm_Output
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_3200, 0, 24)
    End Sub
End Class

''' <summary>
''' 自定义组合输出：3200 参数 24 起每组 12 个；Tag "1-2"、"3-4"、"5-6" 为组
''' </summary>
Public Class Frm_Out_Relay_Com
    Inherits Frm_ConfigRows
    Public Sub New()
        ' The start of 24 given here is replaced in OnLoad from Tag, and the row count of 12 stays
        ' as the group size.
        MyBase.New(BigConfig_3200, 24, 12)
    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Tag "3-4" is found at index 1, so First = 24 + 12 × 1 = 36 and the rows are 36 to 47. A
        ' Tag not in the list gives IndexOf −1, so First = 12. First is set before MyBase.OnLoad,
        ' so Load handlers already see the new start.
        First = 24 + 12 * Array.IndexOf({"1-2", "3-4", "5-6"}, CStr(Me.Tag))
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>
''' 负载开关：4000 参数自 20 起每个负载开关 10 个，一页 6 个；Tag 0-3 为页号
''' </summary>
Public Class Frm_Load_n
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_4000, 20, 60)
    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Tag 2 gives First = 20 + 60 × 2 = 140, so the rows are 140 to 199. CInt of an unset Tag
        ' (Nothing) is 0, which gives the first page.
        First = 20 + 60 * CInt(Me.Tag)
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>
''' 扩展输出模块：4700 每个模块 40 个参数；Tag 0-2 为模块号
''' </summary>
Public Class Frm_ExtendOutput
    Inherits Frm_ConfigRows
    Public Sub New()
        MyBase.New(BigConfig_4700, 0, 40)
    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Tag 1 gives First = 40, so the rows are 40 to 79. A Tag left unset gives 0, which is
        ' module 0.
        First = 40 * CInt(Me.Tag)
        MyBase.OnLoad(e)
    End Sub
End Class

''' <summary>
''' 通讯设置：3405 起 9 个参数。显示控制器内值（工作循环在 OnCommunicationSet 时读取），
''' 按“写入”后经校准写入（WriteJZData）逐个写入控制器。
''' </summary>
Public Class Frm_Communication
    Inherits Frm_ConfigRows
    Friend WithEvents BtnWrite As New Button
    Friend WithEvents BtnRead As New Button

    Public Sub New()
        MyBase.New(BigConfig_Communication_3405, 0, 9)
        ' The buttons are docked to the form itself, not put in the base Panel, so they stay at
        ' the bottom.
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
        p.Controls.AddRange(New Control() {BtnRead, BtnWrite})
        Me.Controls.Add(p)
    End Sub

    Public Overrides Sub Linguister()
        MyBase.Linguister()
        If Language = _Language.简体中文 Then
            BtnRead.Text = "读取" : BtnWrite.Text = "写入"
        ElseIf Language = _Language.繁体中文 Then
            BtnRead.Text = "讀取" : BtnWrite.Text = "寫入"
        Else
            BtnRead.Text = "Read" : BtnWrite.Text = "Write"
        End If
    End Sub

    Public Overrides Sub ReadValue()
        ' The base ReadValue is not called. Each row takes the ModValue of the item at the same
        ' index, so Rows and Item must stay in step.
        For k = 0 To Rows.Count - 1
            Rows(k).CValue = Item(k).ModValue
        Next
    End Sub

    ''' <summary>
    ''' Left empty, so a save through WriteValue does not touch these rows. They reach the
    ''' controller only through BtnWrite_Click.
    ''' </summary>
    Public Overrides Sub WriteValue()
    End Sub

    Private Sub Frm_Communication_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both flags are raised on load and cleared in FormClosed, so the values are read only
        ' while this page is open.
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = True
    End Sub

    Private Sub Frm_Communication_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        ComCmd.OnCommunicationSet = False
    End Sub

    Private Sub BtnRead_Click(sender As Object, e As EventArgs) Handles BtnRead.Click
        ReadValue()
    End Sub

    Private Sub BtnWrite_Click(sender As Object, e As EventArgs) Handles BtnWrite.Click
        ' A nonzero WriteJZData means an earlier write request is still set, so the click returns
        ' without touching JZDataBuf.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' The buffer gets one word per row, 9 in all, in the same order as the rows.
        ReDim JZDataBuf(Rows.Count - 1)
        For k = 0 To Rows.Count - 1
            JZDataBuf(k) = Rows(k).CValue
        Next
        JZFFFFEnable = True
        ' The address is assigned last, after JZDataBuf and JZFFFFEnable are filled, because
        ' setting WriteJZData is what places the request.
        ComCmd.WriteJZData = Addr_Config_Communication_3405
    End Sub
End Class
