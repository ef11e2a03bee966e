' Windows Forms main window whose fields hold designer-made menu items and a toolbar combo box,
' plus a few state values. The constructor builds the layout, and Dispose releases the component
' container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents HAT881ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT881ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT861ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT861ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT861SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT820SIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT860SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT835SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private KeyName As String '注册表主键
    Private AdjustNode As New TreeNode '调整选中节点
    Private isLoad As Boolean = False
    ''' <summary>
    ''' Shared, so every FrmMain instance reads and updates one count.
    ''' </summary>
    Private Shared times As Integer '定时器次数

    '******************************切换模块********************************
    Private ModNameflash As UInt16 = 0 '0:开始 1：切换中

    ''' <summary>
    ''' InitializeComponent runs first so the designer fields exist before other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's cleanup run even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and only once it has been created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
