<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_WatchExtendInput1_3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel0 As System.Windows.Forms.Panel
#Region "窗口1 开入量 "
    Friend WithEvents GroupBox0 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxInA1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA4 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelInA12 As System.Windows.Forms.Label
    Friend WithEvents LabelInA11 As System.Windows.Forms.Label
    Friend WithEvents LabelInA10 As System.Windows.Forms.Label
    Friend WithEvents LabelInA6 As System.Windows.Forms.Label
    Friend WithEvents LabelInA9 As System.Windows.Forms.Label
    Friend WithEvents LabelInA5 As System.Windows.Forms.Label
    Friend WithEvents LabelInA8 As System.Windows.Forms.Label
    Friend WithEvents LabelInA4 As System.Windows.Forms.Label
    Friend WithEvents LabelInA7 As System.Windows.Forms.Label
    Friend WithEvents LabelInA3 As System.Windows.Forms.Label
    Friend WithEvents LabelInA2 As System.Windows.Forms.Label
    Friend WithEvents LabelInA1 As System.Windows.Forms.Label
    Friend WithEvents LabelInA16 As System.Windows.Forms.Label
    Friend WithEvents LabelInA15 As System.Windows.Forms.Label
    Friend WithEvents LabelInA14 As System.Windows.Forms.Label
    Friend WithEvents LabelInA13 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxInA16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInA13 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxInB1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInB4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelInB16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelInB12 As System.Windows.Forms.Label
    Friend WithEvents LabelInB1 As System.Windows.Forms.Label
    Friend WithEvents LabelInB15 As System.Windows.Forms.Label
    Friend WithEvents LabelInB2 As System.Windows.Forms.Label
    Friend WithEvents LabelInB11 As System.Windows.Forms.Label
    Friend WithEvents LabelInB3 As System.Windows.Forms.Label
    Friend WithEvents LabelInB14 As System.Windows.Forms.Label
    Friend WithEvents LabelInB7 As System.Windows.Forms.Label
    Friend WithEvents LabelInB10 As System.Windows.Forms.Label
    Friend WithEvents LabelInB4 As System.Windows.Forms.Label
    Friend WithEvents LabelInB6 As System.Windows.Forms.Label
    Friend WithEvents LabelInB8 As System.Windows.Forms.Label
    Friend WithEvents LabelInB13 As System.Windows.Forms.Label
    Friend WithEvents LabelInB5 As System.Windows.Forms.Label
    Friend WithEvents LabelInB9 As System.Windows.Forms.Label

#End Region
#Region "窗口3 开出量"
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxInC1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxInC4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelInC16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelInC12 As System.Windows.Forms.Label
    Friend WithEvents LabelInC1 As System.Windows.Forms.Label
    Friend WithEvents LabelInC15 As System.Windows.Forms.Label
    Friend WithEvents LabelInC2 As System.Windows.Forms.Label
    Friend WithEvents LabelInC11 As System.Windows.Forms.Label
    Friend WithEvents LabelInC3 As System.Windows.Forms.Label
    Friend WithEvents LabelInC14 As System.Windows.Forms.Label
    Friend WithEvents LabelInC7 As System.Windows.Forms.Label
    Friend WithEvents LabelInC10 As System.Windows.Forms.Label
    Friend WithEvents LabelInC4 As System.Windows.Forms.Label
    Friend WithEvents LabelInC6 As System.Windows.Forms.Label
    Friend WithEvents LabelInC8 As System.Windows.Forms.Label
    Friend WithEvents LabelInC13 As System.Windows.Forms.Label
    Friend WithEvents LabelInC5 As System.Windows.Forms.Label
    Friend WithEvents LabelInC9 As System.Windows.Forms.Label

#End Region
End Class
