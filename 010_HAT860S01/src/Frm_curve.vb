Imports NorleNix
Imports NorleNix.Common

''' <summary>
''' 传感器曲线编辑：CurveDefine.Curve_Index 所指曲线的 8 个点（两行），
''' 确定时写回 Mod_SersorPoint.Edit_TemIn_Curve。曲线 1 的点存放在 3600 参数中，打开时取参数中的值。
''' </summary>
Public Class Frm_curve
    Inherits Form

    Friend WithEvents Grid As New DataGridView
    Friend WithEvents BtnOK As New Button
    Friend WithEvents BtnCancel As New Button

    Public Sub New()
        Me.ClientSize = New Drawing.Size(560, 150)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Grid.SetBounds(10, 10, 540, 90)
        Grid.AllowUserToAddRows = False
        Grid.AllowUserToDeleteRows = False
        Grid.RowHeadersWidth = 80
        ' One column is added per point, so the grid width follows PointNum.
        For i = 1 To Mod_SersorPoint.PointNum
            Grid.Columns.Add("P" & i, CStr(i))
            Grid.Columns(i - 1).Width = 55
        Next
        Grid.Rows.Add(2)
        BtnOK.SetBounds(380, 112, 80, 26)
        BtnCancel.SetBounds(470, 112, 80, 26)
        Me.Controls.AddRange(New Control() {Grid, BtnOK, BtnCancel})
        Me.AcceptButton = BtnOK
        Me.CancelButton = BtnCancel
    End Sub

    Private Sub Frm_curve_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim k As Integer = Define_860S01.CurveDefine.Curve_Index
        ' Only curve 1 is reloaded from the 3600 values on open. Other curves show what
        ' Edit_TemIn_Curve already holds.
        If k = 1 Then
            ' Row 0 starts at index 6 and row 1 at index 14, the same 6 + r × 8 used for the row
            ' headers below.
            Edit_TemIn_Curve(0, k) = PointStr(ConfigValues(), 6)
            Edit_TemIn_Curve(1, k) = PointStr(ConfigValues(), 14)
        End If
        Me.Text = Define_860S01.CurveDefine.Curve_Name
        If Language = _Language.简体中文 Then
            BtnOK.Text = "确定" : BtnCancel.Text = "取消"
        ElseIf Language = _Language.繁体中文 Then
            BtnOK.Text = "確定" : BtnCancel.Text = "取消"
        Else
            BtnOK.Text = "OK" : BtnCancel.Text = "Cancel"
        End If
        For r = 0 To 1
            ' Each row header shows the address of parameter 6 or 14 followed by "-".
            Grid.Rows(r).HeaderCell.Value = CStr(Define_860S01.BigConfig_3600.ConfigList(6 + r * 8).Address) & "-"
            For i = 0 To Mod_SersorPoint.PointNum - 1
                Grid.Rows(r).Cells(i).Value = PointValue(Edit_TemIn_Curve(r, k), i)
            Next
        Next
    End Sub

    Private Function ConfigValues() As UShort()
        ' A new array of IndataValue is built on each call, so the two calls in Load each read the
        ' current values.
        Return Define_860S01.BigConfig_3600.ConfigList.Select(Function(c) c.IndataValue).ToArray()
    End Function

    ''' <summary>
    ''' 表中的点写回 Edit_TemIn_Curve
    ''' </summary>
    Public Sub SavePoints()
        Dim k As Integer = Define_860S01.CurveDefine.Curve_Index
        For r = 0 To 1
            Dim v(Mod_SersorPoint.PointNum - 1) As UShort
            For i = 0 To Mod_SersorPoint.PointNum - 1
                ' Text that is not numeric gives 0 from Val. CUShort throws below 0 or above 65535
                ' and rounds fractions.
                v(i) = CUShort(Val(Grid.Rows(r).Cells(i).Value))
            Next
            ' Offset 0 is used because v holds only this row's points.
            Edit_TemIn_Curve(r, k) = PointStr(v, 0)
        Next
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' EndEdit commits a cell still being edited, so SavePoints reads the typed value.
        Grid.EndEdit()
        SavePoints()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Cancel skips SavePoints, but for curve 1 Load has already copied the 3600 values into
        ' Edit_TemIn_Curve.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
