Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents 写入语言包ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TimerMain As System.Windows.Forms.Timer
    Friend WithEvents 繁体中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT821ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT832ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT833ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT821ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT832ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT833ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TXTConnToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HAT880ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT880ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT820ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT820ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents HAT820SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT820sToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT880SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT880SToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HAT821SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT821SToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents HAT828ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT828ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT833SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT833SToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT860S01ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT860S01ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT835ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT835ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT860ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HAT860ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
