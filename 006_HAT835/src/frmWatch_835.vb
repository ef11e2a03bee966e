' Declares part of a Windows Forms window class: a component container, plus two picture boxes and
' four labels held as WithEvents fields so event handlers can attach to them.
Imports NorleNix.Com
Imports System.Threading
Imports Microsoft.Win32
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmWatch_835
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label

    '<<====中文====>>

    '<<====English====>>

End Class
