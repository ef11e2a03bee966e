Imports NorleNix

''' <summary>
''' 电力监控：实时数据（监控区 Addr_Monitor 起）的一段，每个字一行，行名为寄存器地址。
''' 打开时开始实时读取（ComCmd.RMonitorConfig），关闭时停止。
''' </summary>
Public Class Frm_PowerWords
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents Timer1 As New Timer
    Protected First As Integer
    Protected Count As Integer

    ''' <summary>
    ''' Adds one row per word, labelled with its address Addr_Monitor + first + i. For first 90, the
    ''' first row shows Addr_Monitor + 90. Each value reads "---" until the first tick.
    ''' </summary>
    Public Sub New(ByVal first As Integer, ByVal count As Integer)
        Me.First = first
        Me.Count = count
        Me.ClientSize = New Drawing.Size(420, 480)
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Columns.Add("Addr", "Addr")
        DataGridView1.Columns.Add("Value", "Value")
        For i = 0 To count - 1
            DataGridView1.Rows.Add(CStr(Addr_Monitor + first + i), "---")
        Next
        Me.Controls.Add(DataGridView1)
        Timer1.Interval = 1000
    End Sub

    Private Sub Frm_PowerWords_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Common.ComCmd.RMonitorConfig = True
        Timer1.Enabled = True
        ' Calling the tick handler here fills the grid at once, instead of after the first 1000 ms
        ' interval.
        Timer1_Tick(sender, e)
    End Sub

    Private Sub Frm_PowerWords_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Clearing the flag stops the live reading that Load started.
        Common.ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Values show only when neither error flag is set and the config name matches the monitor
        ' name. Otherwise every row reads "---".
        Dim ok As Boolean = Not (Common.ComData_Err Or Common.Com_Err Or Common.ContrConfigName <> Common.ContrMonitorName)
        For i = 0 To Count - 1
            DataGridView1.Rows(i).Cells(1).Value = IIf(ok, CStr(RealTimeData(First + i)), "---")
        Next
    End Sub
End Class

'电力监控1：实时数据 1000-1089
Public Class Frm_Power_881 : Inherits Frm_PowerWords
    Public Sub New()
        ' This page covers words 0 to 89. The second page starts at 90, so the two pages do not
        ' overlap.
        MyBase.New(0, 90)
    End Sub
End Class

'电力监控2：实时数据 1090-1179
Public Class Frm_Power_881_2 : Inherits Frm_PowerWords
    Public Sub New()
        MyBase.New(90, 90)
    End Sub
End Class
