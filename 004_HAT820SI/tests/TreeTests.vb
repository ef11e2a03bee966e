Imports System.Windows.Forms

Public Class TreeTests
    Public Sub New()
        Ui.Setup()
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, yielding each node before its children.
    ''' </summary>
    Private Shared Iterator Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In nodes
            Yield n
            For Each c In AllNodes(n.Nodes)
                Yield c
            Next
        Next
    End Function

    <Fact>
    Public Sub EveryNodeOpensItsScreen()
        Ui.Model.LoadTree(Common.Tree)
        ' The keys are collected first because every OpenNode calls LoadTree on the same tree
        ' again.
        For Each key In AllNodes(Common.Tree.Nodes).Select(Function(n) n.Name).ToList()
            Dim f = Ui.OpenNode(key)
            Assert.True(f IsNot Nothing, key)
            ' The two top-level keys open Frm_Module themselves; for any other key, Frm_Module
            ' means the default screen was reached.
            If key <> "模块配置" And key <> "模块设置" Then Assert.False(TypeOf f Is Frm_Module, key & " fell to the default screen")
        Next
    End Sub

    <Theory>
    <InlineData("逐级投切", "Frm_SBSOption", Nothing)>
    <InlineData("负载1 7-12", "Frm_Load_n", 1)>
    <InlineData("负载2 1-6", "Frm_Load_n", 2)>
    <InlineData("扩展输入控制4", "Frm_ExtendInput", 3)>
    <InlineData("扩展输出控制2", "Frm_ExtendOutput", 1)>
    <InlineData("PT断线通信检测设置", "Frm_PTWireBroken", Nothing)>
    <InlineData("实时监控", "frmWatch820", Nothing)>
    <InlineData("自定义组合输出3-4", "Frm_Out_Relay_Com", "3-4")>
    Public Sub NodeOpensNamedScreenWithItsPage(ByVal key As String, ByVal screen As String, ByVal tag As Object)
        Dim f = Ui.OpenNode(key)
        Assert.Equal(screen, f.GetType().Name)
        ' Tags are compared as strings so that the integer pages and the "3-4" page share one
        ' check.
        If tag IsNot Nothing Then Assert.Equal(CStr(tag), CStr(f.Tag))
        Assert.Same(Common.Frm_MDI, f.MdiParent)
    End Sub

    <Theory>
    <InlineData(Common._Language.简体中文, "模块配置", "负载逐级投切设置")>
    <InlineData(Common._Language.繁体中文, "模塊配置", "负载逐級投切設置")>
    <InlineData(Common._Language.英文, "Module", "Load StepByStep Set")>
    Public Sub TreeCaptionsFollowLanguage_KeysStay(ByVal lang As Common._Language, ByVal top As String, ByVal sbs As String)
        Common.Language = lang
        Ui.Model.LoadTree(Common.Tree)
        ' Captions change with the language while the node keys stay the same, so Nodes(key) and
        ' Find still locate the nodes.
        Assert.Equal(top, Common.Tree.Nodes("模块配置").Text)
        Assert.Equal(sbs, Common.Tree.Nodes.Find("逐级投切", True).First().Text)
    End Sub
End Class
