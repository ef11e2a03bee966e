' Designer-generated part of the partial form class, declaring its component container and a
' confirmation-form field.
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch820
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds a frmConfirm instance; nothing in this part of the class assigns it.
    ''' </summary>
    Dim confirm As frmConfirm

#Region "創造導連結設定檔的變數區宣告區"
#End Region
End Class
