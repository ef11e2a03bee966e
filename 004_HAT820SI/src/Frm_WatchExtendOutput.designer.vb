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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents Timer1 As Timer
    Friend WithEvents Panel0 As Panel
    Friend WithEvents GroupBox0 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxOutA1 As PictureBox
    Friend WithEvents PictureBoxOutA12 As PictureBox
    Friend WithEvents PictureBoxOutA11 As PictureBox
    Friend WithEvents PictureBoxOutA10 As PictureBox
    Friend WithEvents PictureBoxOutA6 As PictureBox
    Friend WithEvents PictureBoxOutA2 As PictureBox
    Friend WithEvents PictureBoxOutA9 As PictureBox
    Friend WithEvents PictureBoxOutA5 As PictureBox
    Friend WithEvents PictureBoxOutA3 As PictureBox
    Friend WithEvents PictureBoxOutA8 As PictureBox
    Friend WithEvents PictureBoxOutA7 As PictureBox
    Friend WithEvents PictureBoxOutA4 As PictureBox
    Friend WithEvents LabelOutA12 As Label
    Friend WithEvents LabelOutA11 As Label
    Friend WithEvents LabelOutA10 As Label
    Friend WithEvents LabelOutA6 As Label
    Friend WithEvents LabelOutA9 As Label
    Friend WithEvents LabelOutA5 As Label
    Friend WithEvents LabelOutA8 As Label
    Friend WithEvents LabelOutA4 As Label
    Friend WithEvents LabelOutA7 As Label
    Friend WithEvents LabelOutA3 As Label
    Friend WithEvents LabelOutA2 As Label
    Friend WithEvents LabelOutA1 As Label
    Friend WithEvents LabelOutA16 As Label
    Friend WithEvents LabelOutA15 As Label
    Friend WithEvents LabelOutA14 As Label
    Friend WithEvents LabelOutA13 As Label
    Friend WithEvents PictureBoxOutA16 As PictureBox
    Friend WithEvents PictureBoxOutA15 As PictureBox
    Friend WithEvents PictureBoxOutA14 As PictureBox
    Friend WithEvents PictureBoxOutA13 As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PictureBoxOutB1 As PictureBox
    Friend WithEvents PictureBoxOutB16 As PictureBox
    Friend WithEvents PictureBoxOutB15 As PictureBox
    Friend WithEvents PictureBoxOutB12 As PictureBox
    Friend WithEvents PictureBoxOutB14 As PictureBox
    Friend WithEvents PictureBoxOutB11 As PictureBox
    Friend WithEvents PictureBoxOutB10 As PictureBox
    Friend WithEvents PictureBoxOutB6 As PictureBox
    Friend WithEvents PictureBoxOutB13 As PictureBox
    Friend WithEvents PictureBoxOutB2 As PictureBox
    Friend WithEvents PictureBoxOutB9 As PictureBox
    Friend WithEvents PictureBoxOutB5 As PictureBox
    Friend WithEvents PictureBoxOutB3 As PictureBox
    Friend WithEvents PictureBoxOutB8 As PictureBox
    Friend WithEvents PictureBoxOutB7 As PictureBox
    Friend WithEvents PictureBoxOutB4 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelOutB16 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelOutB12 As Label
    Friend WithEvents LabelOutB1 As Label
    Friend WithEvents LabelOutB15 As Label
    Friend WithEvents LabelOutB2 As Label
    Friend WithEvents LabelOutB11 As Label
    Friend WithEvents LabelOutB3 As Label
    Friend WithEvents LabelOutB14 As Label
    Friend WithEvents LabelOutB7 As Label
    Friend WithEvents LabelOutB10 As Label
    Friend WithEvents LabelOutB4 As Label
    Friend WithEvents LabelOutB6 As Label
    Friend WithEvents LabelOutB8 As Label
    Friend WithEvents LabelOutB13 As Label
    Friend WithEvents LabelOutB5 As Label
    Friend WithEvents LabelOutB9 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents PictureBoxOutC1 As PictureBox
    Friend WithEvents PictureBoxOutC16 As PictureBox
    Friend WithEvents PictureBoxOutC15 As PictureBox
    Friend WithEvents PictureBoxOutC12 As PictureBox
    Friend WithEvents PictureBoxOutC14 As PictureBox
    Friend WithEvents PictureBoxOutC11 As PictureBox
    Friend WithEvents PictureBoxOutC10 As PictureBox
    Friend WithEvents PictureBoxOutC6 As PictureBox
    Friend WithEvents PictureBoxOutC13 As PictureBox
    Friend WithEvents PictureBoxOutC2 As PictureBox
    Friend WithEvents PictureBoxOutC9 As PictureBox
    Friend WithEvents PictureBoxOutC5 As PictureBox
    Friend WithEvents PictureBoxOutC3 As PictureBox
    Friend WithEvents PictureBoxOutC8 As PictureBox
    Friend WithEvents PictureBoxOutC7 As PictureBox
    Friend WithEvents PictureBoxOutC4 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents LabelOutC16 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelOutC12 As Label
    Friend WithEvents LabelOutC1 As Label
    Friend WithEvents LabelOutC15 As Label
    Friend WithEvents LabelOutC2 As Label
    Friend WithEvents LabelOutC11 As Label
    Friend WithEvents LabelOutC3 As Label
    Friend WithEvents LabelOutC14 As Label
    Friend WithEvents LabelOutC7 As Label
    Friend WithEvents LabelOutC10 As Label
    Friend WithEvents LabelOutC4 As Label
    Friend WithEvents LabelOutC6 As Label
    Friend WithEvents LabelOutC8 As Label
    Friend WithEvents LabelOutC13 As Label
    Friend WithEvents LabelOutC5 As Label
    Friend WithEvents LabelOutC9 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBoxOutD1 As PictureBox
    Friend WithEvents PictureBoxOutD16 As PictureBox
    Friend WithEvents PictureBoxOutD15 As PictureBox
    Friend WithEvents PictureBoxOutD12 As PictureBox
    Friend WithEvents PictureBoxOutD14 As PictureBox
    Friend WithEvents PictureBoxOutD11 As PictureBox
    Friend WithEvents PictureBoxOutD10 As PictureBox
    Friend WithEvents PictureBoxOutD6 As PictureBox
    Friend WithEvents PictureBoxOutD13 As PictureBox
    Friend WithEvents PictureBoxOutD2 As PictureBox
    Friend WithEvents PictureBoxOutD9 As PictureBox
    Friend WithEvents PictureBoxOutD5 As PictureBox
    Friend WithEvents PictureBoxOutD3 As PictureBox
    Friend WithEvents PictureBoxOutD8 As PictureBox
    Friend WithEvents PictureBoxOutD7 As PictureBox
    Friend WithEvents PictureBoxOutD4 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents LabelOutD16 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LabelOutD12 As Label
    Friend WithEvents LabelOutD1 As Label
    Friend WithEvents LabelOutD15 As Label
    Friend WithEvents LabelOutD2 As Label
    Friend WithEvents LabelOutD11 As Label
    Friend WithEvents LabelOutD3 As Label
    Friend WithEvents LabelOutD14 As Label
    Friend WithEvents LabelOutD7 As Label
    Friend WithEvents LabelOutD10 As Label
    Friend WithEvents LabelOutD4 As Label
    Friend WithEvents LabelOutD6 As Label
    Friend WithEvents LabelOutD8 As Label
    Friend WithEvents LabelOutD13 As Label
    Friend WithEvents LabelOutD5 As Label
    Friend WithEvents LabelOutD9 As Label
End Class
