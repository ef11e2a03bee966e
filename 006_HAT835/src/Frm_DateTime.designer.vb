<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DateTime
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

    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Timer1 As Timer
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel_1 As Panel
    Friend WithEvents Label_1 As Label
    Friend WithEvents V_1 As Label
    Friend WithEvents Label_H1 As Label
    Friend WithEvents NumericUpDown_2 As NumericUpDown
    Friend WithEvents NumericUpDown_1 As NumericUpDown
    Friend WithEvents Label_M1 As Label
    Friend WithEvents Panel_2 As Panel
    Friend WithEvents Label_2 As Label
    Friend WithEvents V_2 As Label
    Friend WithEvents Label_H2 As Label
    Friend WithEvents NumericUpDown_4 As NumericUpDown
    Friend WithEvents NumericUpDown_3 As NumericUpDown
    Friend WithEvents Label_M2 As Label
    Friend WithEvents Panel_3 As Panel
    Friend WithEvents Label_3 As Label
    Friend WithEvents V_3 As Label
    Friend WithEvents Label_H3 As Label
    Friend WithEvents NumericUpDown_6 As NumericUpDown
    Friend WithEvents NumericUpDown_5 As NumericUpDown
    Friend WithEvents Label_M3 As Label
    Friend WithEvents Panel_4 As Panel
    Friend WithEvents Label_4 As Label
    Friend WithEvents Label_H4 As Label
    Friend WithEvents V_4 As Label
    Friend WithEvents NumericUpDown_8 As NumericUpDown
    Friend WithEvents Label_M4 As Label
    Friend WithEvents NumericUpDown_7 As NumericUpDown
    Friend WithEvents Panel_5 As Panel
    Friend WithEvents Label_5 As Label
    Friend WithEvents Label_H5 As Label
    Friend WithEvents V_5 As Label
    Friend WithEvents NumericUpDown_10 As NumericUpDown
    Friend WithEvents Label_M5 As Label
    Friend WithEvents NumericUpDown_9 As NumericUpDown
    Friend WithEvents Panel_6 As Panel
    Friend WithEvents Label_6 As Label
    Friend WithEvents Label_H6 As Label
    Friend WithEvents V_6 As Label
    Friend WithEvents NumericUpDown_12 As NumericUpDown
    Friend WithEvents Label_M6 As Label
    Friend WithEvents NumericUpDown_11 As NumericUpDown
    Friend WithEvents Panel_7 As Panel
    Friend WithEvents Label_7 As Label
    Friend WithEvents Label_H7 As Label
    Friend WithEvents V_7 As Label
    Friend WithEvents NumericUpDown_14 As NumericUpDown
    Friend WithEvents Label_M7 As Label
    Friend WithEvents NumericUpDown_13 As NumericUpDown
    Friend WithEvents Panel_8 As Panel
    Friend WithEvents Label_H8 As Label
    Friend WithEvents Label_8 As Label
    Friend WithEvents Label_M8 As Label
    Friend WithEvents V_8 As Label
    Friend WithEvents NumericUpDown_16 As NumericUpDown
    Friend WithEvents NumericUpDown_15 As NumericUpDown
    Friend WithEvents Panel_9 As Panel
    Friend WithEvents Label_H9 As Label
    Friend WithEvents Label_9 As Label
    Friend WithEvents Label_M9 As Label
    Friend WithEvents V_9 As Label
    Friend WithEvents NumericUpDown_18 As NumericUpDown
    Friend WithEvents NumericUpDown_17 As NumericUpDown
    Friend WithEvents Panel_10 As Panel
    Friend WithEvents Label_10 As Label
    Friend WithEvents NumericUpDown_19 As NumericUpDown
    Friend WithEvents V_10 As Label
    Friend WithEvents Panel_11 As Panel
    Friend WithEvents NumericUpDown_20 As NumericUpDown
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Label_11 As Label
    Friend WithEvents V_11 As Label
    Friend WithEvents Panel_12 As Panel
    Friend WithEvents NumericUpDown_21 As NumericUpDown
    Friend WithEvents Panel20 As Panel
    Friend WithEvents Label_12 As Label
    Friend WithEvents V_12 As Label
    Friend WithEvents Panel_13 As Panel
    Friend WithEvents NumericUpDown_22 As NumericUpDown
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Label_13 As Label
    Friend WithEvents V_13 As Label
    Friend WithEvents Panel_14 As Panel
    Friend WithEvents NumericUpDown_23 As NumericUpDown
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label_14 As Label
    Friend WithEvents V_14 As Label
    Friend WithEvents Panel_15 As Panel
    Friend WithEvents Label_H10 As Label
    Friend WithEvents Label_15 As Label
    Friend WithEvents Label_M10 As Label
    Friend WithEvents V_15 As Label
    Friend WithEvents NumericUpDown_25 As NumericUpDown
    Friend WithEvents NumericUpDown_24 As NumericUpDown
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents NumericUpDown5 As NumericUpDown
    Friend WithEvents NumericUpDown6 As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents NumericUpDown3 As NumericUpDown
    Friend WithEvents NumericUpDown4 As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents Label4 As Label
End Class
