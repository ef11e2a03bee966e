<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Delay
  Inherits System.Windows.Forms.Form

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

  '注意: 以下过程是 Windows 窗体设计器所必需的
  '可以使用 Windows 窗体设计器修改它。
  '不要使用代码编辑器修改它。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
    Me.EditConfig_1 = New UserControl.EditConfig_()
    Me.EditConfig_2 = New UserControl.EditConfig_()
    Me.EditConfig_3 = New UserControl.EditConfig_()
    Me.EditConfig_4 = New UserControl.EditConfig_()
    Me.EditConfig_5 = New UserControl.EditConfig_()
    Me.EditConfig_6 = New UserControl.EditConfig_()
    Me.GroupBox1.SuspendLayout()
    Me.FlowLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    'GroupBox1
    Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.GroupBox1.AutoSize = True
    Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
    Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
    Me.GroupBox1.Location = New System.Drawing.Point(5, 18)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(705, 231)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "交流电延时"
    'FlowLayoutPanel1
    Me.FlowLayoutPanel1.AutoSize = True
    Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_1)
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_2)
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_3)
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_4)
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_5)
    Me.FlowLayoutPanel1.Controls.Add(Me.EditConfig_6)
    Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
    Me.FlowLayoutPanel1.Location = New System.Drawing.Point(14, 32)
    Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
    Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    Me.FlowLayoutPanel1.Size = New System.Drawing.Size(685, 174)
    Me.FlowLayoutPanel1.TabIndex = 2
    'EditConfig_1
    Me.EditConfig_1.CName = "S1电压正常延时"
    Me.EditConfig_1.CNTScale = 1
    Me.EditConfig_1.CNumIncrement = 1
    Me.EditConfig_1.CNumMax = 3600.0R
    Me.EditConfig_1.CNumMin = 0R
    Me.EditConfig_1.CNumPoint = 0R
    Me.EditConfig_1.CNumRightMove = 20
    Me.EditConfig_1.CRange = "(0-3600)s"
    Me.EditConfig_1.CRangeRightMove = 0
    Me.EditConfig_1.CTrackMax = 3600
    Me.EditConfig_1.CTrackMin = 0
    Me.EditConfig_1.CUnit = "s"
    Me.EditConfig_1.CValue = 100
    Me.EditConfig_1.CView = "CView"
    Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_1.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_1.Location = New System.Drawing.Point(5, 0)
    Me.EditConfig_1.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_1.Name = "EditConfig_1"
    Me.EditConfig_1.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_1.TabIndex = 6
    'EditConfig_2
    Me.EditConfig_2.CName = "S1电压异常延时"
    Me.EditConfig_2.CNTScale = 1
    Me.EditConfig_2.CNumIncrement = 1
    Me.EditConfig_2.CNumMax = 3600.0R
    Me.EditConfig_2.CNumMin = 0R
    Me.EditConfig_2.CNumPoint = 0R
    Me.EditConfig_2.CNumRightMove = 20
    Me.EditConfig_2.CRange = "(0-3600)s"
    Me.EditConfig_2.CRangeRightMove = 0
    Me.EditConfig_2.CTrackMax = 3600
    Me.EditConfig_2.CTrackMin = 0
    Me.EditConfig_2.CUnit = "s"
    Me.EditConfig_2.CValue = 30
    Me.EditConfig_2.CView = "CView"
    Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_2.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_2.Location = New System.Drawing.Point(5, 29)
    Me.EditConfig_2.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_2.Name = "EditConfig_2"
    Me.EditConfig_2.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_2.TabIndex = 5
    'EditConfig_3
    Me.EditConfig_3.CName = "S2电压正常延时"
    Me.EditConfig_3.CNTScale = 1
    Me.EditConfig_3.CNumIncrement = 1
    Me.EditConfig_3.CNumMax = 3600.0R
    Me.EditConfig_3.CNumMin = 0R
    Me.EditConfig_3.CNumPoint = 0R
    Me.EditConfig_3.CNumRightMove = 20
    Me.EditConfig_3.CRange = "(0-3600)s"
    Me.EditConfig_3.CRangeRightMove = 0
    Me.EditConfig_3.CTrackMax = 3600
    Me.EditConfig_3.CTrackMin = 0
    Me.EditConfig_3.CUnit = "s"
    Me.EditConfig_3.CValue = 30
    Me.EditConfig_3.CView = "CView"
    Me.EditConfig_3.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_3.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_3.Location = New System.Drawing.Point(5, 58)
    Me.EditConfig_3.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_3.Name = "EditConfig_3"
    Me.EditConfig_3.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_3.TabIndex = 4
    'EditConfig_4
    Me.EditConfig_4.CName = "S2电压异常延时"
    Me.EditConfig_4.CNTScale = 1
    Me.EditConfig_4.CNumIncrement = 1
    Me.EditConfig_4.CNumMax = 3600.0R
    Me.EditConfig_4.CNumMin = 0R
    Me.EditConfig_4.CNumPoint = 0R
    Me.EditConfig_4.CNumRightMove = 20
    Me.EditConfig_4.CRange = "(0-3600)s"
    Me.EditConfig_4.CRangeRightMove = 0
    Me.EditConfig_4.CTrackMax = 3600
    Me.EditConfig_4.CTrackMin = 0
    Me.EditConfig_4.CUnit = "s"
    Me.EditConfig_4.CValue = 30
    Me.EditConfig_4.CView = "CView"
    Me.EditConfig_4.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_4.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_4.Location = New System.Drawing.Point(5, 87)
    Me.EditConfig_4.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_4.Name = "EditConfig_4"
    Me.EditConfig_4.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_4.TabIndex = 4
    'EditConfig_5
    Me.EditConfig_5.CName = "S3电压正常延时"
    Me.EditConfig_5.CNTScale = 1
    Me.EditConfig_5.CNumIncrement = 1
    Me.EditConfig_5.CNumMax = 3600.0R
    Me.EditConfig_5.CNumMin = 0R
    Me.EditConfig_5.CNumPoint = 0R
    Me.EditConfig_5.CNumRightMove = 20
    Me.EditConfig_5.CRange = "(0-3600)s"
    Me.EditConfig_5.CRangeRightMove = 0
    Me.EditConfig_5.CTrackMax = 3600
    Me.EditConfig_5.CTrackMin = 0
    Me.EditConfig_5.CUnit = "s"
    Me.EditConfig_5.CValue = 30
    Me.EditConfig_5.CView = "CView"
    Me.EditConfig_5.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_5.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_5.Location = New System.Drawing.Point(5, 116)
    Me.EditConfig_5.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_5.Name = "EditConfig_5"
    Me.EditConfig_5.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_5.TabIndex = 4
    'EditConfig_6
    Me.EditConfig_6.CName = "S3电压异常延时"
    Me.EditConfig_6.CNTScale = 1
    Me.EditConfig_6.CNumIncrement = 1
    Me.EditConfig_6.CNumMax = 3600.0R
    Me.EditConfig_6.CNumMin = 0R
    Me.EditConfig_6.CNumPoint = 0R
    Me.EditConfig_6.CNumRightMove = 20
    Me.EditConfig_6.CRange = "(0-3600)s"
    Me.EditConfig_6.CRangeRightMove = 0
    Me.EditConfig_6.CTrackMax = 3600
    Me.EditConfig_6.CTrackMin = 0
    Me.EditConfig_6.CUnit = "s"
    Me.EditConfig_6.CValue = 30
    Me.EditConfig_6.CView = "CView"
    Me.EditConfig_6.CViewStyle = UserControl.EditConfig_.CVType.显示时间
    Me.EditConfig_6.Font = New System.Drawing.Font("宋体", 9.0!)
    Me.EditConfig_6.Location = New System.Drawing.Point(5, 145)
    Me.EditConfig_6.Margin = New System.Windows.Forms.Padding(0)
    Me.EditConfig_6.Name = "EditConfig_6"
    Me.EditConfig_6.Size = New System.Drawing.Size(675, 29)
    Me.EditConfig_6.TabIndex = 4
    'Frm_Delay
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(729, 482)
    Me.Controls.Add(Me.GroupBox1)
    Me.Name = "Frm_Delay"
    Me.Text = "Frm_Delay"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.FlowLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents EditConfig_1 As UserControl.EditConfig_
  Friend WithEvents EditConfig_2 As UserControl.EditConfig_
  Friend WithEvents EditConfig_3 As UserControl.EditConfig_
  Friend WithEvents EditConfig_4 As UserControl.EditConfig_
  Friend WithEvents EditConfig_6 As UserControl.EditConfig_
  Friend WithEvents EditConfig_5 As UserControl.EditConfig_
  Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class
