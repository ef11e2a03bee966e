Imports System.Windows.Forms

''' <summary>目录树节点打开其窗口、窗口中的修改写回参数组、保存与装入文件</summary>
Public Class SettingsTests
    Public Sub New()
        Ui.Setup()
    End Sub

    Private Shared Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    <Fact>
    Public Sub EveryTreeNode_OpensItsScreenInTheMdiWindow()
        Ui.Model.LoadTree(Common.Tree)
        For Each n In AllNodes(Common.Tree.Nodes).ToList()
            Ui.Model.TreeViewEvents(New TreeViewEventArgs(n))
            Assert.True(Common.fr IsNot Nothing AndAlso Common.fr.Visible, n.Name)
            Assert.Same(Common.Frm_MDI, Common.fr.MdiParent)
            Assert.Equal(n.Text, Common.TopLable.Text)
        Next
        Assert.IsType(Of Frm_Delay)(Ui.OpenNode("延时"))
        Assert.IsType(Of Frm_PLC)(Ui.OpenNode("PLC"))
        Assert.IsType(Of Frm_Power_835)(Ui.OpenNode("电力监控1"))
        Assert.IsType(Of frm_Adjust)(Ui.OpenNode("数据校准"))
    End Sub

    <Fact>
    Public Sub SwitchNode_IsInTheTreeInEveryLanguage()
        For Each lang In {Common._Language.简体中文, Common._Language.繁体中文, Common._Language.英文}
            Common.Language = lang
            Ui.Model.LoadTree(Common.Tree)
            Assert.Equal("开关设置", Ui.FindNode(Common.Tree.Nodes, "开关").Parent.Name)
        Next
        Assert.Equal("Switch", Ui.FindNode(Common.Tree.Nodes, "开关").Text)
    End Sub

    <Fact>
    Public Sub SettingsScreen_ShowsItsWordsAndPutsEditsBackOnClose()
        BigConfig_2000.ConfigList(2).IndataValue = 33
        Dim f = Ui.OpenNode("延时")
        Assert.Equal(33, Ui.Row(f, 3).CValue)
        Assert.Equal("S2电压正常延时时间", Ui.Row(f, 3).CName)
        Ui.Row(f, 1).CValue = 77
        Ui.OpenNode("电压")
        Assert.Equal(77, BigConfig_2000.ConfigList(0).IndataValue)
    End Sub

    <Fact>
    Public Sub ExtendModuleScreen_EditsTheBlockOfItsTag()
        Dim f = Ui.OpenNode("扩展输出控制3")
        Ui.Row(f, 2).CValue = 9
        Ui.OpenNode("延时")
        Assert.Equal(9, BigConfig_4500.ConfigList(1).IndataValue)
        Assert.NotEqual(9, BigConfig_4300.ConfigList(1).IndataValue)
        Common.Language = Common._Language.英文
        f = Ui.OpenNode("扩展输入控制2")
        Assert.Equal("4101", Ui.Row(f, 2).CName)
    End Sub

    <Fact>
    Public Sub SaveFileThenLoadFile_GivesBackBlocksAndPlcTables()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "t835_" & Guid.NewGuid().ToString("N") & ".hgm")
        Try
            Dim f = Ui.OpenNode("延时")
            Ui.Row(f, 1).CValue = 123
            BigConfig_3600.ConfigList(129).IndataValue = 4321
            BigConfig_4400.ConfigList(34).IndataValue = 7
            PLC_Timer_Data(3) = 30 : PLC_Counter_Data(39) = 5 : PLC_Function_Data(79) = 2 : PLC_CycleTimer_Data(41) = 8
            PLC_Count = 2
            PLC_Logic_Data(0, 4) = 3 : PLC_Logic_Data(1, 15) = 200
            Config_string.控制器描述1 = "ABC"
            Assert.True(Ui.Model.SaveFile(path))
            Assert.Equal(123, BigConfig_2000.ConfigList(0).IndataValue)
            Dim saved = Ui.AllBlocks().Select(Function(b) b.ConfigList.Select(Function(c) c.IndataValue).ToArray()).ToList()

            Ui.Setup()
            Ui.OpenNode("延时")
            Assert.Equal(10, BigConfig_2000.ConfigList(0).IndataValue)
            Assert.Equal(0, PLC_Count)
            Assert.True(Ui.Model.LoadFile(path))

            Dim blocks = Ui.AllBlocks()
            For i = 0 To blocks.Length - 1
                Assert.Equal(saved(i), blocks(i).ConfigList.Select(Function(c) c.IndataValue).ToArray())
            Next
            Assert.Equal(123, Ui.Row(Common.fr, 1).CValue)
            Assert.Equal({30, 5, 2, 8}, {PLC_Timer_Data(3), PLC_Counter_Data(39), PLC_Function_Data(79), PLC_CycleTimer_Data(41)}.Select(Function(b) CInt(b)))
            Assert.Equal(2, PLC_Count)
            Assert.Equal(3, PLC_Logic_Data(0, 4))
            Assert.Equal(200, PLC_Logic_Data(1, 15))
            Assert.Equal("ABC", Config_string.控制器描述1)
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub Description_WithItsLastGlyphCutOff_ReadsBackWithoutIt()
        Config_string.控制器描述1 = "ABCDEFGHIJKLMNOPQRS中"
        Config_string_Conversion_A()
        Assert.Equal(&HFA53, CInt(BigConfig_3400.ConfigList(23).IndataValue))
        Config_string_Conversion_B()
        Assert.Equal("ABCDEFGHIJKLMNOPQRS", Config_string.控制器描述1)
    End Sub

    <Fact>
    Public Sub SaveFileAndLoadFile_RefuseWrongNameAndForeignFile()
        Ui.OpenNode("延时")
        Assert.False(Ui.Model.SaveFile(IO.Path.Combine(IO.Path.GetTempPath(), "x.txt")))
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "t835_" & Guid.NewGuid().ToString("N") & ".hgm")
        Try
            IO.File.WriteAllText(path, "<Controller><Config/></Controller>")
            Assert.False(Ui.Model.LoadFile(path))
        Finally
            IO.File.Delete(path)
        End Try
    End Sub
End Class
