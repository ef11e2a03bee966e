Imports NorleNix

''' <summary>
''' 实时数据窗口：打开时开始读实时数据（ComCmd.RMonitorConfig），关闭时停止；Timer1 每秒刷新表格。
''' 每行为一个实时数据字（寄存器地址、数值）；通讯失败时显示 "---"。
''' </summary>
Public Class Frm_Live820
    Inherits Form

    ''' <summary>
    ''' Load enables this timer and FormClosed disables it, so the grid refreshes only while the
    ''' form is open.
    ''' </summary>
    Protected WithEvents Timer1 As New Timer With {.Interval = 1000}
    Protected Grid As New ListBox With {.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9), .IntegralHeight = False}
    Protected Caption As String = "地址    数值"
    Protected Commands As New FlowLayoutPanel
    ''' <summary>
    ''' Each entry pairs the address shown in the first column with a function called on every
    ''' refresh, so the grid shows the current value rather than one copied when the word was added.
    ''' </summary>
    Protected Words As New List(Of KeyValuePair(Of Integer, Func(Of UShort)))

    ''' <summary>
    ''' A count of 0 adds no words, which lets a subclass add its own. For example, first 40 and
    ''' count 43 add Addr_Monitor+40 through Addr_Monitor+82.
    ''' </summary>
    Public Sub New(ByVal first As Integer, ByVal count As Integer)
        Me.ClientSize = New Drawing.Size(720, 480)
        Grid.Size = New Drawing.Size(700, 420)
        Commands.AutoSize = True
        Commands.MaximumSize = New Drawing.Size(700, 0)
        Dim page As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        page.Controls.Add(Commands)
        page.Controls.Add(Grid)
        Me.Controls.Add(page)
        For i = first To first + count - 1
            ' Copying the loop variable into n gives each lambda its own index; capturing i
            ' directly would leave all lambdas sharing one variable.
            Dim n As Integer = i
            AddWord(Addr_Monitor + n, Function() RealTimeData(n))
        Next
    End Sub

    Protected Sub AddWord(ByVal address As Integer, ByVal value As Func(Of UShort))
        Words.Add(New KeyValuePair(Of Integer, Func(Of UShort))(address, value))
    End Sub

    ''' <summary>遥控命令按钮：按下时由工作循环第 9 步发送（RemoteContorlFlag、ComCmd.RemoteControl、WorkNum）</summary>
    Protected Function AddCommand(ByVal text As String, ByVal code As UInteger, ByVal flag As Short) As Button
        Dim b As New Button With {.Text = text, .AutoSize = True}
        ' The handler only sets shared state, and each button keeps its own code and flag.
        AddHandler b.Click, Sub()
                                RemoteContorlFlag = flag
                                ComCmd.RemoteControl = code
                                WorkNum = 8
                            End Sub
        Commands.Controls.Add(b)
        Return b
    End Function

    Private Sub Frm_Live820_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.英文 Then Caption = "Address Value"
        ShowLive()
        Timer1.Enabled = True
        ComCmd.RMonitorConfig = True
    End Sub

    Private Sub Frm_Live820_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ShowLive()
    End Sub

    ''' <summary>显示各实时数据字：每行 地址、数值（第 0 行为标题）</summary>
    Public Sub ShowLive()
        ' The list is rebuilt only when its line count differs from Words.Count + 1 (the caption
        ' plus one line per word), as on the first call.
        If Grid.Items.Count <> Words.Count + 1 Then
            Grid.Items.Clear()
            Grid.Items.Add(Caption)
            For i = 0 To Words.Count - 1
                Grid.Items.Add("")
            Next
        End If
        For i = 0 To Words.Count - 1
            ' PadRight(8) lines the values up, so address 1040 becomes "1040    ". On a
            ' communication error no value function is called.
            Dim line As String = CStr(Words(i).Key).PadRight(8) & If(ComData_Err Or Com_Err, "---", CStr(Words(i).Value.Invoke()))
            ' Unchanged lines are left as they are, so each tick rewrites only the values that
            ' moved.
            If CStr(Grid.Items(i + 1)) <> line Then Grid.Items(i + 1) = line
        Next
    End Sub
End Class

''' <summary>
''' 实时监控：状态字（500 起 13 个）及全部实时数据（1000 起 145 个），遥控命令按钮（命令号同 HAT820SI 的监控窗口）
''' </summary>
Public Class frmWatch820
    Inherits Frm_Live820

    Public Sub New()
        ' MyBase.New(0, 0) adds no words, so the status words come first and then every
        ' RealTimeData index, in array order.
        MyBase.New(0, 0)
        For i = 0 To RealTimeByteData.Length - 1
            Dim n As Integer = i
            AddWord(Addr_JianKong + n, Function() RealTimeByteData(n))
        Next
        For i = 0 To RealTimeData.Length - 1
            Dim n As Integer = i
            AddWord(Addr_Monitor + n, Function() RealTimeData(n))
        Next
        AddCommand("手动", 5, 0)
        AddCommand("自动", 5, 1)
        AddCommand("S1主用", 6, 1)
        AddCommand("S2主用", 7, 1)
        AddCommand("报警复位", 8, 1)
        AddCommand("发电机组开机", 9, 1)
        AddCommand("发电机组停机", 10, 1)
        Dim sw() As String = {"000", "101", "110", "011", "100", "001"}
        ' sw is indexed by code - 31, so code 31 gets "000" and code 36 gets "001".
        For code = 31 To 36
            AddCommand("遥控开关转换" & sw(code - 31), code, 1)
        Next
    End Sub
End Class

''' <summary>电力监控1：实时数据 1000-1039（两路电压、频率）</summary>
Public Class Frm_Power_820
    Inherits Frm_Live820
    Public Sub New()
        MyBase.New(0, 40)
    End Sub
End Class

''' <summary>电力监控2：实时数据 1040-1082（电流、功率、功率因数）</summary>
Public Class Frm_Power_820_2
    Inherits Frm_Live820
    Public Sub New()
        ' Starts where Frm_Power_820 stops, so the two forms cover indexes 0 to 82 without
        ' overlap.
        MyBase.New(40, 43)
    End Sub
End Class
