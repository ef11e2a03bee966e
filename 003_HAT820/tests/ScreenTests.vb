Imports System.Windows.Forms
Imports NorleNix
Imports HAT820
Imports Xunit

''' <summary>Tree nodes open their screens; a screen's edits land in the config blocks.</summary>
Public Class ScreenTests

    ''' <summary>
    ''' Flattens the tree in preorder: each node comes before all of its descendants.
    ''' </summary>
    Private Shared Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>
    ''' For both models, every node name opens a visible screen. The 同步 node appears only under
    ''' HAT820S.
    ''' </summary>
    <Fact>
    Public Sub EveryTreeNodeOpensAScreen_AndSyncNodesOnlyForHAT820S()
        For Each name In {"HAT820", "HAT820S"}
            Dim m = NewModel(name)
            Dim keys = AllNodes(Tree(m).Nodes).Select(Function(n) n.Name).ToList()
            Assert.Equal(name = "HAT820S", keys.Contains("同步"))
            For Each key In keys
                Dim f = Open(m, key)
                Assert.True(f IsNot Nothing, key)
                Assert.True(f.Visible, key)
            Next
            Assert.IsType(Of Frm_DataAnalysis)(Open(m, "数据分析"))
            Assert.IsType(Of Frm_DateTime)(Open(m, "日期/时间及累计数据"))
            Common.fr.Close()
        Next
    End Sub

    ''' <summary>
    ''' Row 1 of 延时 shows word 0 of the 2000 block. The edit reaches the block only when opening 频率
    ''' closes the screen. For 定时开机3, row 8 is word 33 + 7 = 40 of the 2600 block.
    ''' </summary>
    <Fact>
    Public Sub EditedValueLandsInItsWord_WhenTheScreenCloses()
        Dim m = NewModel()
        Dim f = Open(m, "延时")
        Assert.Equal(10L, Row(f, 1).CValue)
        Row(f, 1).CValue = 33
        Open(m, "频率")           ' the next node closes the screen
        Assert.Equal(33US, BigConfig_2000.ConfigList(0).IndataValue)
        ' 定时开机3 (Tag 1) edits the second group of nine words after 24
        f = Open(m, "定时开机3")
        Assert.Equal(CLng(BigConfig_2600.ConfigList(33 + 7).IndataValue), Row(f, 8).CValue)
        Row(f, 8).CValue = 45
        Common.fr.Close()
        Assert.Equal(45US, BigConfig_2600.ConfigList(40).IndataValue)
    End Sub

    ''' <summary>
    ''' Word 0 of the 3000 block is 3, and row 1 shows that value's text from the open model's
    ''' table, which differs between the two models.
    ''' </summary>
    <Fact>
    Public Sub InputScreenShowsFunctionOfTheModelsTable()
        For Each pair In {({"HAT820", "03 保留"}), ({"HAT820S", "03 非并联"})}
            Dim m = NewModel(pair(0))
            BigConfig_3000.ConfigList(0).IndataValue = 3
            Dim f = Open(m, "输入口")
            Assert.Equal(pair(1), Row(f, 1).CView)
            Common.fr.Close()
        Next
    End Sub

    ''' <summary>
    ''' ComboBox index 5 is stored in word 37 of the 3200 block when the screen closes.
    ''' </summary>
    <Fact>
    Public Sub CombinedOutputPairWritesItsOwnWords()
        Dim m = NewModel()
        Dim f = Open(m, "自定义组合输出3-4")
        Dim cb = CType(f.Controls.Find("ComboBox1", True)(0), ComboBox)
        cb.SelectedIndex = 5
        Common.fr.Close()
        Assert.Equal(5US, BigConfig_3200.ConfigList(37).IndataValue)
    End Sub
    ''' <summary>
    ''' Curve row 1, holding points 1 to 8, is selected on opening. On close its eight points land
    ''' in words 14 to 21 of the 3600 block.
    ''' </summary>
    <Fact>
    Public Sub SensorScreen_PutsTheEditedCurveIntoItsWords()
        Dim m = NewModel()
        Assert.Equal("    0   20   40   80  100  120  160  200", Mod_SersorPoint.Edit_TemIn_Curve(0, 1))
        Mod_SersorPoint.Edit_TemIn_Curve(1, 1) = PointsToStr(New UShort() {1, 2, 3, 4, 5, 6, 7, 8}, 0)
        Dim f = Open(m, "传感器设置")
        Assert.Equal(1, CType(f.Controls.Find("ComboBox1", True)(0), ComboBox).SelectedIndex)
        Common.fr.Close()
        Assert.Equal({1US, 2US, 3US, 4US, 5US, 6US, 7US, 8US}, BigConfig_3600.ConfigList.Skip(14).Take(8).Select(Function(c) c.IndataValue).ToArray())
    End Sub
End Class
