Imports System.Windows.Forms
Imports HAT800
Imports NorleNix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program starts it, for the tests of its jobs.
''' </summary>
Public Module Ui
    Public Function StartMain(Optional ByVal model As String = "HAT833") As FrmMain
        Common.FirstConnect = True
        Common.Language = Common._Language.简体中文
        Dim f As New FrmMain
        f.Show()
        Application.DoEvents()
        Pick(f, model)
        Return f
    End Function

    ''' <summary>Picks a model from the 新建配置 menu, answering its confirmation.</summary>
    Public Sub Pick(ByVal f As FrmMain, ByVal model As String)
        Using New Dialogs(DialogResult.OK)
            f.NewToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = model).PerformClick()
        End Using
    End Sub

    ''' <summary>Runs the main window's work timer until cond holds or the time is up.</summary>
    Public Function RunUntil(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Double = 15) As Boolean
        Dim t0 As Date = Date.Now
        While Not cond()
            If (Date.Now - t0).TotalSeconds > seconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function
End Module
