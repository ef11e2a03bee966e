''' <summary>
''' 黑匣子记录明细：Tag 为 MoreEventRecord_Small（切换前后的数据）
''' </summary>
Public Class Frm_Data_881
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView

    Public Sub New()
        Me.ClientSize = New Drawing.Size(900, 500)
        Me.StartPosition = FormStartPosition.CenterParent
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ReadOnly = True
        ' Columns are No., one per Display_Item_C entry, then S1 and S2. Rows.Add in Load fills
        ' cells by position, so its 16 readings after the index line up only if Display_Item_C
        ' lists 16 names in that order.
        DataGridView1.Columns.Add("No", "No.")
        For Each c In Display_Item_C
            DataGridView1.Columns.Add(c, c)
        Next
        DataGridView1.Columns.Add("S1", "S1")
        DataGridView1.Columns.Add("S2", "S2")
        Me.Controls.Add(DataGridView1)
    End Sub

    Private Sub Frm_Data_881_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TryCast gives Nothing unless Tag holds a _MoreEventRecord_Small array, and then the grid
        ' stays empty. Tag must be set before the form is shown, since Load runs on show.
        Dim recs() As _MoreEventRecord_Small = TryCast(Me.Tag, _MoreEventRecord_Small())
        If recs Is Nothing Then Exit Sub
        For i = 0 To recs.Length - 1
            Dim r = recs(i)
            DataGridView1.Rows.Add(i + 1, r.VA1, r.VB1, r.VC1, r.VA2, r.VB2, r.VC2, r.IA, r.IB, r.IC, r.IA2, r.IB2, r.IC2,
                                   r.频率1, r.频率2, r.功率因数, r.功率, r.S1电压情况, r.S2电压情况)
        Next
    End Sub
End Class
