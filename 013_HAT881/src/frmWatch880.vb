<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class frmWatch880
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "var-880"
    ''' <summary>
    ''' Stays Nothing until an instance is created and assigned, so any member call on it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Private confirm As frmConfirm                            '''''' 輸入密碼用
#End Region

End Class
