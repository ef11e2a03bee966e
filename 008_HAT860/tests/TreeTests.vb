Imports System.Windows.Forms

Public Class TreeTests
    Public Sub New()
        Ui.Setup()
    End Sub

    ''' <summary>
    ''' Flattens the tree depth first, each node before its children, so nested nodes at every level
    ''' are included.
    ''' </summary>
    Private Shared Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    <Fact>
    Public Sub EveryNodeOfTheTree_OpensItsScreenInTheMdiWindow()
        Ui.Model.LoadTree(Common.Tree)
        Dim nodes = AllNodes(Common.Tree.Nodes).ToList()
        ' HAT860 builds 49 nodes in all. Each click must leave a screen in Common.fr as a child of
        ' the MDI form, with the node's text in TopLable. Only the last screen is closed here.
        Assert.Equal(49, nodes.Count)
        For Each n In nodes
            Ui.Model.TreeViewEvents(New TreeViewEventArgs(n))
            Assert.NotNull(Common.fr)
            Assert.Same(Common.Frm_MDI, Common.fr.MdiParent)
            Assert.Equal(n.Text, Common.TopLable.Text)
        Next
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Nodes_OpenTheirOwnScreens()
        Assert.IsType(Of Frm_Gen)(Ui.OpenNode("发电机设置"))
        Assert.IsType(Of Frm_ACVolt)(Ui.OpenNode("电压"))
        Assert.IsType(Of frmWatch860)(Ui.OpenNode("实时监控"))
        Assert.IsType(Of Frm_ExtendInput)(Ui.OpenNode("扩展输入控制4"))
        ' The screen for the fourth extended input carries Tag 3, a zero-based module number.
        Assert.Equal(3, CInt(Common.fr.Tag))
        Assert.IsType(Of Frm_DateTime)(Ui.OpenNode("日期/时间及累计数据"))
        Common.fr.Close()
    End Sub

    <Fact>
    Public Sub Tree_FollowsTheLanguage()
        Common.Language = Common._Language.繁体中文
        Ui.Model.LoadTree(Common.Tree)
        ' Nodes are looked up by key, which stays 模块配置 in every language while Text follows
        ' Language.
        Assert.Equal("模塊配置", Common.Tree.Nodes("模块配置").Text)
        Common.Language = Common._Language.英文
        Ui.Model.LoadTree(Common.Tree)
        Assert.Equal("Module", Common.Tree.Nodes("模块配置").Text)
        ' 开关设置 下没有其它机型的子节点
        Assert.Empty(Common.Tree.Nodes("模块配置").Nodes("开关设置").Nodes)
    End Sub
End Class
