Imports System.Windows.Forms

''' <summary>
''' 操作权限：写配置、校准、清除前按此值判断是否需要输入密码
''' </summary>
Public Enum PowerType
    ''' <summary>
    ''' GetPower returns these values as Byte.
    ''' </summary>
    Admin = 0           '未授权：任何写操作都需输入密码
    AdjustConfig = 2    '可写配置，校准需输入密码
    WriteConfig = 3     '可校准，写配置需输入密码
End Enum

''' <summary>
''' 密码输入窗口：按 Common.OperatePW 中的密码设置 Common.OperatePower
''' OperatePW(0,0) 技术员1 可写配置；OperatePW(0,1) 技术员2 可校准；OperatePW(1,0) 工程师 全部权限
''' </summary>
Public Class InPW
    Inherits Form

    ''' <summary>
    ''' Levels(i, j) is the power granted by OperatePW(i, j): (0,0) gives 2, (0,1) gives 3, (1,0)
    ''' gives 1 and (1,1) gives 4. 1 and 4 have no PowerType name.
    ''' </summary>
    Private ReadOnly Levels(,) As Byte = {{2, 3}, {1, 4}}
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents BtnOK As New Button
    Friend WithEvents BtnCancel As New Button

    Public Sub New()
        Me.Text = "密码"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Drawing.Size(260, 80)
        TextBox1.PasswordChar = "*"c
        TextBox1.SetBounds(10, 12, 240, 21)
        BtnOK.Text = "确定"
        BtnOK.SetBounds(90, 45, 75, 25)
        BtnCancel.Text = "取消"
        BtnCancel.SetBounds(175, 45, 75, 25)
        Me.Controls.AddRange(New Control() {TextBox1, BtnOK, BtnCancel})
        Me.AcceptButton = BtnOK
        Me.CancelButton = BtnCancel
    End Sub

    ''' <summary>
    ''' 密码对应的权限，空密码或错误密码为 0（无权限）
    ''' </summary>
    Public Function GetPower(ByVal pw As String) As Byte
        ' A Nothing or empty password returns 0 without comparing it to any stored password.
        If String.IsNullOrEmpty(pw) Then Return PowerType.Admin
        ' Entries are scanned row by row, and the first match wins. If two entries share a
        ' password, the earlier one's level is returned.
        For i = 0 To 1
            For j = 0 To 1
                If Common.OperatePW(i, j) = pw Then Return Levels(i, j)
            Next
        Next
        Return PowerType.Admin
    End Function

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' The dialog ends with OK even for a wrong password, so callers must check
        ' Common.OperatePower. The text is cleared so a reused dialog starts empty.
        Common.OperatePower = GetPower(TextBox1.Text)
        TextBox1.Text = ""
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        TextBox1.Text = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
