Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWatch828
    Inherits System.Windows.Forms.Form

End Class
