Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Windows


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch861
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' This is not declared WithEvents, so no Handles clause can bind to this dialog's events. It
    ''' stays Nothing until the code creates one.
    ''' </summary>
    Private confirm As frmConfirm
#Region "Language"

#End Region
End Class
