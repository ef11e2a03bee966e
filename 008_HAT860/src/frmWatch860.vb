' Declares part of a designer-generated form class, with explicit typing enforced, holding a
' component container and a frmConfirm field.
Option Explicit On
Option Infer Off

Imports System.Threading
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch860
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Stays Nothing until assigned, so check it before use.
    ''' </summary>
    Dim confirm As frmConfirm
End Class
