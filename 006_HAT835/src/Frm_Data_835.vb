''' <summary>
''' 黑匣子记录明细：Frm_DataAnalysis 经 Tag 传入一条记录的 60 个快照（MoreEventRecord_Small），每个快照一行
''' </summary>
Public Class Frm_Data_835
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}

    Public Sub New()
        Me.Controls.Add(DataGridView1)
        Me.ClientSize = New Size(900, 600)
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub Frm_Data_835_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each public field of the snapshot structure becomes one column, after a leading
        ' row-number column.
        Dim fields = GetType(_MoreEventRecord_Small).GetFields()
        DataGridView1.Columns.Clear()
        DataGridView1.Columns.Add("No", "No.")
        For Each f In fields
            DataGridView1.Columns.Add(f.Name, f.Name)
        Next
        ' A Tag that is not a snapshot array gives Nothing. The grid then shows only its headers.
        Dim records() As _MoreEventRecord_Small = TryCast(Tag, _MoreEventRecord_Small())
        If records Is Nothing Then Exit Sub
        For i = 0 To records.Length - 1
            ' The first cell is a 1-based row number, and the rest follow the column order, one
            ' value per field.
            Dim row As New List(Of Object) From {i + 1}
            For Each f In fields
                row.Add(f.GetValue(records(i)))
            Next
            DataGridView1.Rows.Add(row.ToArray())
        Next
    End Sub
End Class
