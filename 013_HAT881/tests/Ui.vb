Imports NorleNix
Imports System.Windows.Forms

''' <summary>
''' The program's frame as FrmMain sets it up: MDI parent, tree, progress bar, labels and port.
''' MsgBox calls made by the work loop are answered by a timer that closes message boxes.
''' </summary>
Public Module Ui
    Private ready As Boolean
    Public Model As Global.HAT881.HAT881
    Public TV As TreeView
    Private WithEvents Closer As Timer
    Public Closed As New List(Of String)

    Public Sub Init(Optional ByVal lang As Common._Language = Common._Language.简体中文)
        If Not ready Then
            Dim mdi As New Form With {.IsMdiContainer = True}
            Common.Frm_MDI = mdi
            mdi.Show()
            Common.Tree = New TreeView
            Common.ProgressBar = New ToolStripProgressBar
            Common.ButtonCancel = New Button
            Common.TopLable = New Label
            Common.LableModeName = New Label
            Common.COM = New IO.Ports.SerialPort
            Closer = New Timer With {.Interval = 100, .Enabled = True}
            ready = True
        End If
        If Common.fr IsNot Nothing Then
            Common.fr.Close()
            Common.fr = Nothing
        End If
        Common.Language = lang
        Model = New Global.HAT881.HAT881("HAT881", True)
        Common.ContrConfigName = "HAT881"
        Common.ContrMonitorName = "HAT881"
        Common.Com_Err = False
        Common.ComData_Err = False
        Common.TestConnect = False
        Common.WriteModaddr = 0
        Common.ModAddr = 1
        Common.ComCmd = New Common.Cmd
        TV = New TreeView
        Model.LoadTree(TV)
    End Sub

    ''' <summary>Clicks the tree node with this key, as FrmMain hands node clicks on.</summary>
    Public Function Open(ByVal key As String) As Form
        Dim n = TV.Nodes.Find(key, True)(0)
        Model.TreeViewEvents(New TreeViewEventArgs(n))
        Return Common.fr
    End Function

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name.Contains("MessageBox") Then
                Closed.Add(f.Controls.OfType(Of Control).Select(Function(c) c.Text).FirstOrDefault(Function(t) t <> ""))
                f.Close()
            End If
        Next
    End Sub
End Module
