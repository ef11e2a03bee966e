Imports HAT800
Imports NorleNix

Namespace Global.HAT833
    ''' <summary>
    ''' HAT821 / HAT821S / HAT832 / HAT833 / HAT833S：本程序自带的机型，配置为 IndataConfig 的 8 个参数块，
    ''' 工作循环为 Main_Work.Main_Cycle。
    ''' </summary>
    Public Class HAT833
        Inherits Common

        Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
            ' When ifSetContrName is False, the stored controller name is left as it was. The
            ' monitor choice in TreeViewEvents depends on that name.
            If ifSetContrName = True Then ContrConfigName = _Name '保存界面名字
            Main_Work.Works() '按机型初始化参数
            ComCmd.ReadUcode = True '要读取ucode
            ' Both descriptions start empty. LoadFile fills them from a file, and SaveFile writes
            ' them back.
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
        End Sub

        ''' <summary>
        ''' 主窗体设计器中的配置树
        ''' </summary>
        Public Overrides Sub LoadTree(ByRef TV As TreeView)
            ' 每项：键, 简体, 繁体, 英文
            Dim items()() As String = {
                New String() {"模块配置", "模块配置", "模塊配置", "Module"},
                New String() {"模块设置", "模块设置", "模塊設置", "Module Settings"},
                New String() {"定时器", "定时器", "定時器", "Timer"},
                New String() {"输入口", "输入口", "輸入口", "Digital Inputs"},
                New String() {"输出口", "输出口", "輸出口", "Relay Outputs"},
                New String() {"市电电源", "市电电源", "市電電源", "Mains"},
                New String() {"交流油机", "交流油机", "交流油機", "AC Gen"},
                New String() {"直流油机", "直流油机", "直流油機", "DC Gen"},
                New String() {"选项", "选项", "選項", "Options"},
                New String() {"电压", "电压", "電壓", "Voltage"},
                New String() {"频率", "频率", "頻率", "Frequency"},
                New String() {"自定义组合输出1-2", "自定义组合输出1-2", "自定義組合輸出1-2", "Custom Output 1-2"},
                New String() {"自定义组合输出3-4", "自定义组合输出3-4", "自定義組合輸出3-4", "Custom Output 3-4"},
                New String() {"自定义组合输出5-6", "自定义组合输出5-6", "自定義組合輸出5-6", "Custom Output 5-6"},
                New String() {"模块监控", "模块监控", "模塊監控", "Monitor"},
                New String() {"模块校准", "模块校准", "模塊校準", "Module Calibrate"}}
            ' lan selects the column of each items row: 1 for simplified, 2 for traditional, and 3
            ' for English or any other language.
            Dim lan As Integer = IIf(Language = _Language.简体中文, 1, IIf(Language = _Language.繁体中文, 2, 3))
            ' Text looks up a key in items and falls back to the key itself when no row matches,
            ' so an entry missing from the table shows its Chinese key.
            Dim Text = Function(key As String) As String
                           For Each it In items
                               If it(0) = key Then Return it(lan)
                           Next
                           Return key
                       End Function
            ' Node names are always the Chinese keys, which TreeViewEvents matches on. Only the
            ' displayed text changes with the language.
            TV.Nodes.Clear()
            TV.Nodes.Add("模块配置", Text("模块配置"))
            With TV.Nodes("模块配置").Nodes
                .Add("模块设置", Text("模块设置"))
                .Add("定时器", Text("定时器"))
                .Add("输入口", Text("输入口"))
                .Add("输出口", Text("输出口"))
                ' Each power source gets three children whose names join the source key and the
                ' child key. For example, 市电电源 and 电压 give 市电电源电压, the exact name a case in
                ' TreeViewEvents selects on.
                For Each src As String In New String() {"市电电源", "交流油机", "直流油机"}
                    .Add(src, Text(src))
                    .Item(src).Nodes.Add(src & "选项", Text("选项"))
                    .Item(src).Nodes.Add(src & "电压", Text("电压"))
                    .Item(src).Nodes.Add(src & "频率", Text("频率"))
                Next
            End With
            ' The custom output nodes are placed under 输出口, so that node must already exist from
            ' the block above.
            With TV.Nodes("模块配置").Nodes("输出口").Nodes
                .Add("自定义组合输出1-2", Text("自定义组合输出1-2"))
                .Add("自定义组合输出3-4", Text("自定义组合输出3-4"))
                .Add("自定义组合输出5-6", Text("自定义组合输出5-6"))
            End With
            TV.Nodes.Add("模块监控", Text("模块监控"))
            TV.Nodes.Add("模块校准", Text("模块校准"))
            TV.ExpandAll()
        End Sub

        Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
            ' Only one child form is open at a time, because the previous one is closed before
            ' another is built.
            If fr IsNot Nothing Then fr.Close() : fr = Nothing '关闭子窗体
            If TopLable IsNot Nothing Then TopLable.Text = e.Node.Text

            ' For Frm_Config800, the last two arguments are a first item and an item count within
            ' the block. For example, the 市电电源电压 and 市电电源频率 cases split Config_ACVolt at 额定频率: one
            ' takes 主用设置 up to it, and the other takes the rest up to 总数.
            Select Case e.Node.Name
                Case "模块配置", "模块设置"
                    fr = New Frm_Config800(GetType(Config_Module), PY_Module, 0, Config_Module.总数)
                Case "定时器"
                    fr = New Frm_Config800(GetType(Config_Timer), PY_Timer, 0, Config_Timer.总数)
                Case "输入口"
                    fr = New Frm_Config800(GetType(Config_Input), PY_Input, 0, Config_Input.总数)
                Case "输出口"
                    ' Items from 自定义组合1或输出1有效类型 onward are left off this page.
                    fr = New Frm_Config800(GetType(Config_Output), PY_Output, 0, Config_Output.自定义组合1或输出1有效类型)
                Case "自定义组合输出1-2", "自定义组合输出3-4", "自定义组合输出5-6"
                    fr = New Frm_Out_Relay_Com
                    ' Tag gets the last three characters of the node name, so 自定义组合输出3-4 gives
                    ' "3-4".
                    fr.Tag = e.Node.Name.Substring(e.Node.Name.Length - 3)
                Case "市电电源", "市电电源选项"
                    fr = New Frm_Delay
                Case "市电电源电压"
                    fr = New Frm_Config800(GetType(Config_ACVolt), PY_ACVolt, Config_ACVolt.主用设置, Config_ACVolt.额定频率 - Config_ACVolt.主用设置)
                Case "市电电源频率"
                    fr = New Frm_Config800(GetType(Config_ACVolt), PY_ACVolt, Config_ACVolt.额定频率, Config_ACVolt.总数 - Config_ACVolt.额定频率)
                Case "交流油机", "交流油机选项"
                    fr = New Frm_Config800(GetType(Config_ATS), PY_ATS, 0, Config_ATS.同步切换使能)
                Case "交流油机电压"
                    fr = New Frm_Sync
                Case "交流油机频率"
                    fr = New Frm_Config800(GetType(Config_Load), PY_Load, 0, Config_Load.总数)
                Case "直流油机", "直流油机选项"
                    fr = New Frm_Config800(GetType(Config_Gens), PY_Gens, 0, Config_Gens.电池电压使能)
                Case "直流油机电压"
                    fr = New Frm_Config800(GetType(Config_Gens), PY_Gens, Config_Gens.电池电压使能, Config_Gens.保留3 - Config_Gens.电池电压使能)
                Case "直流油机频率"
                    fr = New Frm_Config800(GetType(Config_Gens), PY_Gens, Config_Gens.保留3, Config_Gens.总数 - Config_Gens.保留3)
                Case "模块监控"
                    ' Any model name not listed here, HAT833 and HAT833S included, uses
                    ' frmWatch_833.
                    Select Case ContrConfigName
                        Case "HAT821", "HAT821S"
                            fr = New frmWatch_821
                        Case "HAT832"
                            fr = New frmWatch_832
                        Case Else
                            fr = New frmWatch_833
                    End Select
                Case "模块校准"
                    fr = New Frm_DateTime_1
                Case "数据校准"
                    fr = New frmAdjust
            End Select
            ' A node with no matching case leaves fr as Nothing and opens nothing.
            If fr Is Nothing Then Exit Sub
            fr.Text = e.Node.Text
            fr.AutoScroll = True
            ' Each child is shown maximised inside Frm_MDI without a control box, and it is closed
            ' when the next node is selected.
            fr.MdiParent = Frm_MDI
            fr.ControlBox = False
            fr.WindowState = FormWindowState.Maximized
            fr.Show()
        End Sub

        Public Overrides Sub Main_Cycle()
            Main_Work.Main_Cycle()
        End Sub

        ''' <summary>
        ''' .hgm 文件：Controller/Info(ConName) 与 Config 下每个参数块一个元素，块内 N0001… 的 Value 属性
        ''' </summary>
        Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
            ' Rejects names shorter than five characters or not ending in .hgm in any letter case.
            ' For example, "a.HGM" passes, while ".hgm" alone fails the length test.
            If Len(FileName) < 5 Then Return False
            If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Return False
            ' 先让打开的画面把值写回（本程序的画面在重新显示时写回）
            ReadValueFlag = False
            FromRefresh()
            Try
                Dim xmlSetting As New Xml.XmlWriterSettings With {.Indent = True}
                ' The Using block closes the writer even when a write throws. Any exception
                ' returns False after a debug message.
                Using xw As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, xmlSetting)
                    xw.WriteStartElement("Controller")
                    xw.WriteStartElement("Info")
                    xw.WriteElementString("Version", Application.ProductVersion)
                    xw.WriteElementString("ConName", ContrConfigName)
                    xw.WriteEndElement()
                    xw.WriteStartElement("Config")
                    For Each blk In Blocks()
                        xw.WriteStartElement(blk.Name)
                        For k = 0 To blk.Count - 1
                            xw.WriteStartElement("N" & Format(k + 1, "0000"))
                            ' Items are written in block order and numbered from N0001, so item k
                            ' of a block, counting from zero, becomes element N(k+1) holding
                            ' IndataConfig(Start + k).
                            xw.WriteAttributeString("Value", CStr(IndataConfig(blk.Start + k)))
                            xw.WriteEndElement()
                        Next
                        xw.WriteEndElement()
                    Next
                    xw.WriteStartElement("Description1")
                    xw.WriteAttributeString("Value", Config_string.控制器描述1)
                    xw.WriteEndElement()
                    xw.WriteStartElement("Description2")
                    xw.WriteAttributeString("Value", Config_string.控制器描述2)
                    xw.WriteEndElement()
                    ' These two calls close Config and then Controller, which places Description1
                    ' and Description2 inside Config.
                    xw.WriteEndElement()
                    xw.WriteEndElement()
                End Using
                Return True
            Catch ex As Exception
                debugPrint("SaveFile " & ex.Message, True)
                Return False
            End Try
        End Function

        Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
            Dim xmlDoc As New Xml.XmlDocument
            Try
                xmlDoc.Load(FileName)
                ' A file with no ConName element anywhere is refused before any value changes. The
                ' name itself is not compared with ContrConfigName.
                If xmlDoc.SelectSingleNode("//ConName") Is Nothing Then Return False
                For Each blk In Blocks()
                    Dim node As Xml.XmlNode = xmlDoc.SelectSingleNode("//Config/" & blk.Name)
                    ' A missing block returns False, but any blocks read before it have already
                    ' been copied into IndataConfig.
                    If node Is Nothing Then Return False
                    ' Copies by position up to the shorter of the block size and the child count.
                    ' A short block leaves its remaining values unchanged, extra children are
                    ' ignored, and child names are not checked.
                    For k = 0 To Math.Min(blk.Count, node.ChildNodes.Count) - 1
                        ' A value that is not a number, or lies outside 0 to 65535, throws and
                        ' sends the whole load to the outer Catch.
                        IndataConfig(blk.Start + k) = CUShort(node.ChildNodes(k).Attributes("Value").Value)
                    Next
                Next
                ' The descriptions are cleared first, so a file without them leaves them empty. If
                ' Description1 is missing, the exception is swallowed before Description2 is read.
                Config_string.控制器描述1 = ""
                Config_string.控制器描述2 = ""
                Try
                    Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                    Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
                Catch ex As Exception
                End Try
                ' 打开的画面重新读入
                ReadValueFlag = True
                FromRefresh()
                Return True
            Catch ex As Exception
                debugPrint("LoadFile " & ex.Message, True)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' 参数块：名称、在 IndataConfig 中的起点、个数（与 Enums.BigConfig 的次序相同）
        ''' </summary>
        Private Iterator Function Blocks() As IEnumerable(Of (Name As String, Start As Integer, Count As Integer))
            ' starts has one entry more than there are blocks, with PY_Total closing the last one.
            ' Each count is therefore the next start minus this one; for example, the first block
            ' runs from PY_ACVolt up to PY_ATS.
            Dim starts() As Integer = {PY_ACVolt, PY_ATS, PY_Gens, PY_Timer, PY_Load, PY_Input, PY_Output, PY_Module, PY_Total}
            For b = 0 To Enums.BigConfig.总数 - 1
                ' The enum member's name becomes the XML element name, so renaming a BigConfig
                ' member changes which elements are written and looked up.
                Yield (CType(b, Enums.BigConfig).ToString(), starts(b), starts(b + 1) - starts(b))
            Next
        End Function
    End Class
End Namespace
