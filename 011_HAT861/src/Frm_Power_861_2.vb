Imports NorleNix
''' <summary>
''' 电力监控2：实时数据各字（RealTimeData）的列表，名称取自 HAT821 系列的监控数据表，没有名称的显示寄存器地址
''' </summary>
Public Class Frm_Power_861_2
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView
    ''' <summary>
    ''' Refreshes the value column once a second.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer

    Public Sub New()
        Me.ClientSize = New Drawing.Size(600, 500)
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        DataGridView1.Columns.Add("Addr", "Addr")
        DataGridView1.Columns.Add("Name", "")
        DataGridView1.Columns.Add("Value", "")
        ' Creates one row per RealTimeData word, once only. The address is Addr_Monitor plus the
        ' index, and words past the end of Monitor_C show that address instead of a name.
        For i = 0 To RealTimeData.Length - 1
            DataGridView1.Rows.Add(Mod_Enum_861.Addr_Monitor + i, If(i < Monitor_C.Length, Monitor_C(i), CStr(Mod_Enum_861.Addr_Monitor + i)), "")
        Next
        Me.Controls.Add(DataGridView1)
        Timer1.Interval = 1000
    End Sub

    Private Sub Frm_Power_861_2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Common.ComCmd.RMonitorConfig = True
        Common.ComCmd.OnCommunicationSet = False
        Common.ComCmd.times = 0
        Timer1.Enabled = True
        Timer1_Tick(sender, e)
    End Sub

    ''' <summary>
    ''' Stops polling and clears the display flag set in Load.
    ''' </summary>
    Private Sub Frm_Power_861_2_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Common.ComCmd.RMonitorConfig = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With any error flag, or a mismatched controller name, every value reads ---.
        Dim off As Boolean = Common.ComData_Err Or Common.Com_Err Or Not (Common.ContrConfigName = Common.ContrMonitorName)
        ' The rows were built from RealTimeData.Length in the constructor, so this loop expects
        ' that length to be unchanged.
        For i = 0 To RealTimeData.Length - 1
            DataGridView1.Rows(i).Cells(2).Value = If(off, "---", CStr(RealTimeData(i)))
        Next
    End Sub
End Class
