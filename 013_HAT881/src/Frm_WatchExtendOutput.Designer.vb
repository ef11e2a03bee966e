<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_WatchExtendOutput
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel0 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxOutA1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelOutA12 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA11 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA10 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA6 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA9 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA5 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA8 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA4 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA7 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA3 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA2 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA1 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA16 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA15 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA14 As System.Windows.Forms.Label
    Friend WithEvents LabelOutA13 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOutA16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutA13 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxOutB1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutB4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB12 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB1 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB15 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB2 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB11 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB3 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB14 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB7 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB10 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB4 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB6 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB8 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB13 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB5 As System.Windows.Forms.Label
    Friend WithEvents LabelOutB9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxOutC1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOutC4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC12 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC1 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC15 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC2 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC11 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC3 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC14 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC7 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC10 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC4 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC6 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC8 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC13 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC5 As System.Windows.Forms.Label
    Friend WithEvents LabelOutC9 As System.Windows.Forms.Label
End Class
