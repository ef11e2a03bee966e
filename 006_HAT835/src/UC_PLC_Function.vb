''' <summary>
''' 功能函数一行：功能（ComboBox1）与极性（ComboBox2），FunName 为函数序号
''' </summary>
Public Class UC_PLC_Function
    Inherits System.Windows.Forms.UserControl

    Public WithEvents ComboBox1 As New ComboBox
    Public WithEvents ComboBox2 As New ComboBox
    Public Label1 As New Label
    Public Label2 As New Label
    Private LblName As New Label

    ''' <summary>
    ''' The controls sit in one row: the name label, then each caption label followed by its combo.
    ''' DropDownList lets the user pick only listed items, so each combo must be filled before a
    ''' selection can be set on it.
    ''' </summary>
    Public Sub New()
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        LblName.SetBounds(3, 8, 40, 20)
        Label1.SetBounds(50, 8, 60, 20)
        ComboBox1.SetBounds(115, 5, 300, 21)
        Label2.SetBounds(430, 8, 60, 20)
        ComboBox2.SetBounds(495, 5, 200, 21)
        Me.Controls.AddRange(New Control() {LblName, Label1, ComboBox1, Label2, ComboBox2})
        Me.Size = New Size(750, 80)
    End Sub

    ''' <summary>
    ''' The value is stored only as LblName's text, so reading it returns whatever the label
    ''' currently shows.
    ''' </summary>
    Public Property FunName As String
        Get
            Return LblName.Text
        End Get
        Set(value As String)
            LblName.Text = value
        End Set
    End Property
End Class
