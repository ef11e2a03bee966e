Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 监控页面的基本形式：表中每行一个实时量（地址、数值），Timer1 每秒刷新。
''' 打开时开始读取实时数据（ComCmd.RMonitorConfig），关闭时停止。
''' </summary>
Public Class Frm_WatchWords
    Inherits Form

    ''' <summary>
    ''' Each tick rewrites every value cell.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer With {.Interval = 1000}
    Protected Grid As New DataGridView
    Protected IsStatus As Boolean
    ''' <summary>
    ''' First is the offset into RealTimeByteData or RealTimeData, and the same offset is added to
    ''' the base address in the address column.
    ''' </summary>
    Protected First As Integer
    Protected Count As Integer

    ''' <param name="isStatus">True：状态字 500 起（RealTimeByteData）；False：实时量 1000 起（RealTimeData）</param>
    Public Sub New(ByVal isStatus As Boolean, ByVal first As Integer, ByVal count As Integer)
        Me.IsStatus = isStatus
        Me.First = first
        Me.Count = count
        Me.ClientSize = New Drawing.Size(720, 480)
        Grid.Dock = DockStyle.Fill
        Grid.AllowUserToAddRows = False
        Grid.ReadOnly = True
        Grid.RowHeadersVisible = False
        Grid.ColumnCount = 2
        ' The rows are created once here, and Timer1_Tick indexes rows 0 to Count − 1 without
        ' checking, so Count must match the grid.
        Grid.Rows.Add(count)
        For k = 0 To count - 1
            ' The address is the base plus first plus k. For Frm_Power_860S01_2, row 0 shows
            ' Addr_Monitor + 75.
            Grid.Rows(k).Cells(0).Value = CStr(IIf(isStatus, Addr_JianKong, Addr_Monitor) + first + k)
        Next
        Me.Controls.Add(Grid)
    End Sub

    Private Sub Frm_WatchWords_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComCmd.RMonitorConfig = True
        ' This clears the flag that Frm_Communication sets, so a watch page opened after it
        ' returns to plain monitor reading.
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' The tick is called directly so the values appear at once instead of after the first
        ' second.
        Timer1_Tick(sender, e)
        ' Only English gets English headers, and every other language value, Chinese or not, gets
        ' the simplified headers.
        If Language = _Language.英文 Then
            Grid.Columns(0).HeaderText = "Address" : Grid.Columns(1).HeaderText = "Value"
        ElseIf Language = _Language.繁体中文 Then
            Grid.Columns(0).HeaderText = "地址" : Grid.Columns(1).HeaderText = "數值"
        Else
            Grid.Columns(0).HeaderText = "地址" : Grid.Columns(1).HeaderText = "数值"
        End If
    End Sub

    Private Sub Frm_WatchWords_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' OnCommunicationSet is left as it is on close, and only reading and the timer stop.
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' 通讯出错或监控的控制器与配置的不同时显示 "******"
    ''' </summary>
    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The error state is computed once per tick, so all rows show "******" or all rows show
        ' values.
        Dim bad As Boolean = ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName
        For k = 0 To Count - 1
            If bad Then
                Grid.Rows(k).Cells(1).Value = "******"
            ElseIf IsStatus Then
                ' Status words are shown in hex padded to four digits, so 26 shows as "001A".
                ' PadLeft never shortens a longer result.
                Grid.Rows(k).Cells(1).Value = Hex(RealTimeByteData(First + k)).PadLeft(4, "0"c)
            Else
                Grid.Rows(k).Cells(1).Value = CStr(RealTimeData(First + k))
            End If
        Next
    End Sub
End Class

''' <summary>
''' 实时监控：状态字 500-519，及远程命令按键（命令号见 Common.Cmd：1 停机 2 自动 3 强制合闸 4 强制分闸 5 合闸 6 分闸 7 启动）
''' </summary>
Public Class frmWatch860S01
    Inherits Frm_WatchWords

    ''' <summary>
    ''' Array position sets the command number, which is index + 1, so "停机" is command 1 and "启动" is
    ''' command 7.
    ''' </summary>
    Private Shared ReadOnly Cmd_C() As String = {"停机", "自动", "强制合闸", "强制分闸", "合闸", "分闸", "启动"}
    Private ReadOnly Buttons As New List(Of Button)

    Public Sub New()
        MyBase.New(True, 0, 20)
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
        For i = 1 To Cmd_C.Length
            ' Tag holds the command number 1 to 7, and BtnCmd_Click sends it unchanged.
            Dim b As New Button With {.Tag = i, .Name = "BtnCmd" & i}
            AddHandler b.Click, AddressOf BtnCmd_Click
            Buttons.Add(b)
            p.Controls.Add(b)
        Next
        Me.Controls.Add(p)
    End Sub

    Private Sub frmWatch860S01_Load(sender As Object, e As EventArgs) Handles Me.Load
        For i = 0 To Buttons.Count - 1
            ' In English each button shows only its command number, and the Chinese names are used
            ' for every other language.
            Buttons(i).Text = IIf(Language = _Language.英文, CStr(i + 1), Cmd_C(i))
        Next
    End Sub

    ''' <summary>
    ''' 远程命令由工作循环第 9 步发出（功能码 5，Addr_Fun_05 + 命令号 - 1）
    ''' </summary>
    Private Sub BtnCmd_Click(sender As Object, e As EventArgs)
        RemoteContorlFlag = 1
        ' CUInt unboxes the Tag set in the constructor, so RemoteControl receives 1 to 7.
        ComCmd.RemoteControl = CUInt(CType(sender, Button).Tag)
        WorkNum = 8
    End Sub
End Class

''' <summary>电力监控1：实时量 1000-1074</summary>
Public Class Frm_Power_860S01
    Inherits Frm_WatchWords
    Public Sub New()
        MyBase.New(False, 0, 75)
    End Sub
End Class

''' <summary>电力监控2：实时量 1075-1148</summary>
Public Class Frm_Power_860S01_2
    Inherits Frm_WatchWords
    Public Sub New()
        ' Start 75 with 74 rows gives offsets 75 to 148, following directly after
        ' Frm_Power_860S01's 0 to 74.
        MyBase.New(False, 75, 74)
    End Sub
End Class

''' <summary>
''' 日期/时间：按设定值或电脑时间写入控制器时钟（Addr_Monitor + 100 起 7 个字：年 月 日 FFFF 时 分 秒）
''' </summary>
Public Class Frm_DateTime
    Inherits Form

    Friend WithEvents DateTimePicker1 As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
    Friend WithEvents DateTimePicker2 As New DateTimePicker With {.Format = DateTimePickerFormat.Time, .ShowUpDown = True}
    Friend WithEvents TimeSet_Command As New Button
    Friend WithEvents PCTime_Command As New Button

    Public Sub New()
        Me.ClientSize = New Drawing.Size(560, 120)
        Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
        p.Controls.AddRange(New Control() {DateTimePicker1, DateTimePicker2, TimeSet_Command, PCTime_Command})
        Me.Controls.Add(p)
    End Sub

    Private Sub Frm_DateTime_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Language = _Language.简体中文 Then
            TimeSet_Command.Text = "写入时间" : PCTime_Command.Text = "电脑时间"
        ElseIf Language = _Language.繁体中文 Then
            TimeSet_Command.Text = "寫入時間" : PCTime_Command.Text = "電腦時間"
        Else
            TimeSet_Command.Text = "Set Time" : PCTime_Command.Text = "PC Time"
        End If
    End Sub

    Public Sub SetTime(ByVal d As Date)
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' Seven words, indices 0 to 6, in the order year, month, day, fixed word, hour, minute,
        ' second.
        ReDim JZDataBuf(6)
        ' Only the last two digits of the four-digit year are sent, by dropping the first two
        ' characters of the year text.
        JZDataBuf(0) = Val(d.Year.ToString.Substring(2))
        JZDataBuf(1) = d.Month
        JZDataBuf(2) = d.Day
        ' Slot 3 is always &HFFFF, whatever the date.
        JZDataBuf(3) = &HFFFF
        JZDataBuf(4) = d.Hour
        JZDataBuf(5) = d.Minute
        JZDataBuf(6) = d.Second
        JZFFFFEnable = True
        ' As in Frm_Communication, the address is set only after the buffer is complete, and a
        ' write still pending blocks a new one at the start.
        ComCmd.WriteJZData = Addr_Monitor + 100
    End Sub

    Private Sub TimeSet_Command_Click(sender As Object, e As EventArgs) Handles TimeSet_Command.Click
        ' Only the date of picker 1 and the time of day of picker 2 are used, so picker 1's own
        ' time part is dropped.
        SetTime(DateTimePicker1.Value.Date + DateTimePicker2.Value.TimeOfDay)
    End Sub

    Private Sub PCTime_Command_Click(sender As Object, e As EventArgs) Handles PCTime_Command.Click
        ' Now is local PC time, taken at the moment of the click.
        SetTime(Now)
    End Sub
End Class
