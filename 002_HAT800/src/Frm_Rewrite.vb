''' <summary>
''' 写入失败时询问是否重写：确定重写该项，取消停止写配置
''' </summary>
Public Class Frm_Rewrite
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label
    Friend WithEvents BtnOK As New Button
    Friend WithEvents BtnCancel As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(300, 90)
        Label1.SetBounds(10, 12, 280, 30)
        BtnOK.SetBounds(130, 55, 75, 25)
        BtnCancel.SetBounds(215, 55, 75, 25)
        ' Setting DialogResult on each button makes a click close the modal dialog and become the
        ' value ShowDialog returns, so no click handlers are needed.
        BtnOK.DialogResult = DialogResult.OK
        BtnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {Label1, BtnOK, BtnCancel})
        ' Enter maps to BtnOK and Escape to BtnCancel, so the keyboard gives the same two results.
        Me.AcceptButton = BtnOK
        Me.CancelButton = BtnCancel
    End Sub

    Private Sub Frm_Rewrite_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = Info(Parameter.info_Text.提示)
        Label1.Text = Info(Parameter.info_Text.写入数据失败)
        ' The title and prompt come from the Info table. Any language other than English,
        ' traditional Chinese included, gets the simplified button captions.
        If Language = _Language.英文 Then
            BtnOK.Text = "Retry"
            BtnCancel.Text = "Cancel"
        Else
            BtnOK.Text = "重写"
            BtnCancel.Text = "取消"
        End If
    End Sub
End Class
