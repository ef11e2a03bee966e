' Adapts the shared controller base to one controller model: it builds the navigation tree, opens
' the matching editor or monitor form when a tree node is chosen, and saves or loads the whole
' configuration as an XML file. Tree nodes always carry the same simplified-Chinese keys, and only
' their display text varies with the language; TreeViewEvents switches on those keys, so the two
' methods must keep their key strings in step. SaveFile writes every BigConfig section, two
' description strings and a packed picture string. LoadFile reads them back by position and
' redraws the 240x128 picture from the packed data. Both methods toggle ReadValueFlag and the
' Enabled state of fr around the work.
Imports System.Xml
Imports System.Text
Imports NorleNix
Public Class HAT881
    Inherits NorleNix.Common
    ''' <summary>
    ''' When ifSetContrName is False, contrConfigName keeps whatever value it already had, and
    ''' SaveFile later writes that value as ConName.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName = True Then
            contrConfigName = _Name
        End If

        ' The defaults and curve points are prepared before the description strings are cleared,
        ' so a new instance starts with preset values and empty descriptions.
        Initvalue_881.SetInitvalue()
        Mod_SersorPoint.Initial_CurvePoint()
        ComCmd.ReadUcode = True
        ' Each of the six input and output references is pointed at its NoSync counterpart, so
        ' forms opened later see the non-synchronising variants.
        Input_C = Input_NoSync_C
        Input_TW = Input_NoSync_TW
        Input_E = Input_NoSync_E
        Output_C = Output_NoSync_C
        Output_TW = Output_NoSync_TW
        Output_E = Output_NoSync_E
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub
    ''' <summary>
    ''' Each language branch adds the same keys in the same order and changes only the display text.
    ''' The parent nodes must exist before their child collections are looked up by key further
    ''' down.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        ' Clearing first lets repeated calls, such as after a language change, rebuild the tree
        ' without duplicating nodes.
        TV.Nodes.Clear()
        Dim rootNodes As TreeNodeCollection
        Select Case Language
            Case _Language.简体中文
                TV.Nodes.Add("模块配置", "模块配置")
                rootNodes = TV.Nodes("模块配置").Nodes
                rootNodes.Add("交流设置", "交流设置")
                rootNodes.Add("开关设置", "开关设置")
                rootNodes.Add("发电机设置", "发电机设置")
                rootNodes.Add("定时开停机设置", "定时开停机设置")
                rootNodes.Add("负载设置", "负载设置")
                rootNodes.Add("输入口", "可编程输入设置")
                rootNodes.Add("输出口", "可编程输出设置")
                rootNodes.Add("模块设置", "模块设置")
                rootNodes.Add("逐级投切设置", "负载逐级投切设置")
                rootNodes.Add("扩展输入控制", "扩展输入模块设置")
                rootNodes.Add("扩展输出控制", "扩展输出模块设置")
                rootNodes.Add("PT断线通信检测设置", "PT断线通信检测设置")
                rootNodes = Nothing

                ' TV.Nodes(key) finds the node whose Name equals the key. This lookup only works
                ' because the parent was added above with that exact key.
                rootNodes = TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                rootNodes.Add("逐级投切", "负载逐级投切设置")
                ' The four load groups split 24 load switches into blocks of six. TreeViewEvents
                ' maps them to Tag values 0 to 3 on the same form.
                rootNodes.Add("负载1-6", "负载开关1-6")
                rootNodes.Add("负载7-12", "负载开关7-12")
                rootNodes.Add("负载13-18", "负载开关13-18")
                rootNodes.Add("负载19-24", "负载开关19-24")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                rootNodes.Add("扩展输入控制1", "扩展输入模块1设置")
                rootNodes.Add("扩展输入控制2", "扩展输入模块2设置")
                rootNodes.Add("扩展输入控制3", "扩展输入模块3设置")
                rootNodes.Add("扩展输入控制4", "扩展输入模块4设置")
                rootNodes.Add("扩展输入控制5", "扩展输入模块5设置")
                rootNodes.Add("扩展输入控制6", "扩展输入模块6设置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                rootNodes.Add("扩展输出控制1", "扩展输出模块1设置")
                rootNodes.Add("扩展输出控制2", "扩展输出模块2设置")
                rootNodes.Add("扩展输出控制3", "扩展输出模块3设置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("交流设置").Nodes
                rootNodes.Add("选项", "选项")
                rootNodes.Add("延时", "延时")
                rootNodes.Add("电压", "电压")
                rootNodes.Add("频率", "频率")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("开关设置").Nodes
                rootNodes.Add("开关", "开关设置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("输出口").Nodes
                rootNodes.Add("输出口设置", "输出口设置")
                rootNodes.Add("自定义组合输出1-2", "自定义组合输出1-2")
                rootNodes.Add("自定义组合输出3-4", "自定义组合输出3-4")
                rootNodes.Add("自定义组合输出5-6", "自定义组合输出5-6")
                rootNodes = Nothing

                TV.Nodes.Add("模块监控", "模块监控")
                rootNodes = TV.Nodes("模块监控").Nodes
                rootNodes.Add("实时监控", "实时监控")
                rootNodes.Add("负载合分闸控制", "负载合分闸控制")
                rootNodes.Add("电力监控1", "电力监控1")
                rootNodes.Add("电力监控2", "电力监控2")
                rootNodes.Add("扩展输入口1-3", "扩展输入口1-3")
                rootNodes.Add("扩展输入口4-6", "扩展输入口4-6")
                rootNodes.Add("扩展输出口", "扩展输出口")
                rootNodes.Add("历史记录", "历史记录")
                rootNodes.Add("数据分析", "黑匣子记录")
                rootNodes = Nothing

                TV.Nodes.Add("模块校准", "模块校准")
                rootNodes = TV.Nodes("模块校准").Nodes
                rootNodes.Add("日期/时间及累计数据", "日期/时间及累计数据")
                rootNodes.Add("通讯设置", "通讯设置")
                rootNodes = Nothing

            ' Only the second argument, the visible text, is translated. The first stays
            ' simplified Chinese, because TreeViewEvents matches on it.
            Case _Language.繁体中文
                TV.Nodes.Add("模块配置", "模塊配置")
                rootNodes = TV.Nodes("模块配置").Nodes
                rootNodes.Add("交流设置", "交流設置")
                rootNodes.Add("开关设置", "開關設置")
                rootNodes.Add("发电机设置", "發電機設置")
                rootNodes.Add("定时开停机设置", "定時開停機設置")
                rootNodes.Add("负载设置", "負載設置")
                rootNodes.Add("输入口", "輸入口")
                rootNodes.Add("输出口", "輸出口")
                rootNodes.Add("模块设置", "模塊設置")
                rootNodes.Add("逐级投切设置", "负载逐級投切設置")
                rootNodes.Add("扩展输入控制", "擴展輸入控制")
                rootNodes.Add("扩展输出控制", "擴展輸出控制")
                rootNodes.Add("PT断线通信检测设置", "PT斷線通信檢測設置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                rootNodes.Add("逐级投切", "负载逐級投切設置")
                rootNodes.Add("负载1-6", "負載開關1-6")
                rootNodes.Add("负载7-12", "負載開關7-12")
                rootNodes.Add("负载13-18", "負載開關13-18")
                rootNodes.Add("负载19-24", "負載開關19-24")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                rootNodes.Add("扩展输入控制1", "擴展輸入模塊1設置")
                rootNodes.Add("扩展输入控制2", "擴展輸入模塊2設置")
                rootNodes.Add("扩展输入控制3", "擴展輸入模塊3設置")
                rootNodes.Add("扩展输入控制4", "擴展輸入模塊4設置")
                rootNodes.Add("扩展输入控制5", "擴展輸入模塊5設置")
                rootNodes.Add("扩展输入控制6", "擴展輸入模塊6設置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                rootNodes.Add("扩展输出控制1", "擴展輸出模塊1設置")
                rootNodes.Add("扩展输出控制2", "擴展輸出模塊2設置")
                rootNodes.Add("扩展输出控制3", "擴展輸出模塊3設置")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("交流设置").Nodes
                rootNodes.Add("选项", "選項")
                rootNodes.Add("延时", "延時")
                rootNodes.Add("电压", "電壓")
                rootNodes.Add("频率", "頻率")
                rootNodes = Nothing
                rootNodes = TV.Nodes("模块配置").Nodes("开关设置").Nodes
                rootNodes.Add("开关", "開關設置")
                rootNodes = Nothing


                rootNodes = TV.Nodes("模块配置").Nodes("输出口").Nodes
                rootNodes.Add("输出口设置", "輸出口設置")
                rootNodes.Add("自定义组合输出1-2", "自定義組合輸出1-2")
                rootNodes.Add("自定义组合输出3-4", "自定義組合輸出3-4")
                rootNodes.Add("自定义组合输出5-6", "自定義組合輸出5-6")
                rootNodes = Nothing

                TV.Nodes.Add("模块监控", "模塊監控")
                rootNodes = TV.Nodes("模块监控").Nodes
                rootNodes.Add("实时监控", "實時監控")
                rootNodes.Add("负载合分闸控制", "負載合分閘控制")
                rootNodes.Add("电力监控1", "電力監控1")
                rootNodes.Add("电力监控2", "電力監控2")
                rootNodes.Add("扩展输入口1-3", "擴展輸入口1-3")
                rootNodes.Add("扩展输入口4-6", "擴展輸入口4-6")
                rootNodes.Add("扩展输出口", "擴展輸出口")
                rootNodes.Add("历史记录", "歷史記錄")
                rootNodes.Add("数据分析", "黑匣子記錄")
                rootNodes = Nothing

                TV.Nodes.Add("模块校准", "模塊校準")
                rootNodes = TV.Nodes("模块校准").Nodes
                rootNodes.Add("日期/时间及累计数据", "日期/時間及累計數據")
                rootNodes.Add("通讯设置", "通訊設置")
                rootNodes = Nothing

            ' Any language other than the two Chinese variants falls through to English display
            ' text.
            Case Else
                TV.Nodes.Add("模块配置", "Module")
                rootNodes = TV.Nodes("模块配置").Nodes
                rootNodes.Add("交流设置", "AC Config")
                rootNodes.Add("开关设置", "Switch")
                rootNodes.Add("发电机设置", "Generator")
                rootNodes.Add("定时开停机设置", "Scheduled")
                rootNodes.Add("负载设置", "Load")
                rootNodes.Add("输入口", "Digital Inputs")
                rootNodes.Add("输出口", "Relay Outputs")
                rootNodes.Add("模块设置", "Module Settings")
                rootNodes.Add("逐级投切设置", "Load StepByStep Set")
                rootNodes.Add("扩展输入控制", "EXP Input Module")
                rootNodes.Add("扩展输出控制", "EXP Output Module")
                rootNodes.Add("PT断线通信检测设置", "PT WireBroken Set")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("逐级投切设置").Nodes
                rootNodes.Add("逐级投切", "Load StepByStep Set")
                rootNodes.Add("负载1-6", "LoadSW 1-6")
                rootNodes.Add("负载7-12", "LoadSW 7-12")
                rootNodes.Add("负载13-18", "LoadSW 13-18")
                rootNodes.Add("负载19-24", "LoadSW 19-24")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输入控制").Nodes
                rootNodes.Add("扩展输入控制1", "EXP Input Module 1")
                rootNodes.Add("扩展输入控制2", "EXP Input Module 2")
                rootNodes.Add("扩展输入控制3", "EXP Input Module 3")
                rootNodes.Add("扩展输入控制4", "EXP Input Module 4")
                rootNodes.Add("扩展输入控制5", "EXP Input Module 5")
                rootNodes.Add("扩展输入控制6", "EXP Input Module 6")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("扩展输出控制").Nodes
                rootNodes.Add("扩展输出控制1", "EXP Output Module 1")
                rootNodes.Add("扩展输出控制2", "EXP Output Module 2")
                rootNodes.Add("扩展输出控制3", "EXP Output Module 3")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("交流设置").Nodes
                rootNodes.Add("选项", "Options")
                rootNodes.Add("延时", "Delay")
                rootNodes.Add("电压", "Voltage")
                rootNodes.Add("频率", "Frequency")
                rootNodes = Nothing
                rootNodes = TV.Nodes("模块配置").Nodes("开关设置").Nodes
                rootNodes.Add("开关", "Switch")
                rootNodes = Nothing

                rootNodes = TV.Nodes("模块配置").Nodes("输出口").Nodes
                rootNodes.Add("输出口设置", "Relay Outputs")
                rootNodes.Add("自定义组合输出1-2", "Combined Output 1-2")
                rootNodes.Add("自定义组合输出3-4", "Combined Output 3-4")
                rootNodes.Add("自定义组合输出5-6", "Combined Output 5-6")
                rootNodes = Nothing

                TV.Nodes.Add("模块监控", "Module Monitoring")
                rootNodes = TV.Nodes("模块监控").Nodes
                rootNodes.Add("实时监控", "Monitoring")
                rootNodes.Add("负载合分闸控制", "Load C/O Control")
                rootNodes.Add("电力监控1", "Electricity Display 1")
                rootNodes.Add("电力监控2", "Electricity Display 2")
                rootNodes.Add("扩展输入口1-3", "EXP Input Module 1-3")
                rootNodes.Add("扩展输入口4-6", "EXP Input Module 4-6")
                rootNodes.Add("扩展输出口", "EXP Output Module")
                rootNodes.Add("历史记录", "Historical Records")
                rootNodes.Add("数据分析", "Black Box Records")
                rootNodes = Nothing

                TV.Nodes.Add("模块校准", "Module Calibrate")
                rootNodes = TV.Nodes("模块校准").Nodes
                rootNodes.Add("日期/时间及累计数据", "Date/Time and Accumulation")
                rootNodes.Add("通讯设置", "Communication Set")
                rootNodes = Nothing
        End Select


        ' Every branch leaves the tree fully expanded with the first root node, module
        ' configuration, selected.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)
    End Sub
    'programming  changeable  code
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Only one form is open at a time: the previous one is closed and its reference cleared
        ' before a new one is chosen.
        If fr IsNot Nothing Then
            fr.Close()
            fr = Nothing
        End If
        ' The heading shows the translated node text, while the switch below uses the untranslated
        ' key.
        TopLable.Text = e.Node.Text
        Dim selectName As String
        selectName = e.Node.Name
        Select Case selectName

            ' Parent nodes open the same form as their first child. For example, the module
            ' configuration root opens the module settings form.
            Case "模块配置", "模块设置"
                fr = New Frm_Module
            Case "交流设置", "选项"
                fr = New Frm_GenAC_Option
            Case "延时"
                fr = New Frm_Delay
            Case "电压"
                fr = New Frm_ACVolt
            Case "频率"
                fr = New Frm_GenAC_Frequency
            Case "开关设置", "开关"
                fr = New Frm_ATS
            Case "同步"
                fr = New Frm_Sync
            Case "输入口"
                fr = New Frm_Input
            Case "发电机设置"
                fr = New Frm_Gen
            Case "定时开停机设置"
                fr = New Frm_StartStop
            Case "负载设置"
                fr = New Frm_Load
            Case "输出口", "输出口设置"
                fr = New Frm_Output
            ' One form class serves all three combined-output pages. The string Tag, "1-2", "3-4"
            ' or "5-6", tells it which pair of outputs to show.
            Case "自定义组合输出1-2"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"

            Case "逐级投切设置", "逐级投切"
                fr = New Frm_SBSOption
            ' Tag is an integer block index here: 0 for loads 1-6 up to 3 for loads 19-24. That is
            ' the zero-based group number, (first load - 1) / 6; for example, (13 - 1) / 6 = 2.
            Case "负载1-6"
                fr = New Frm_Load_n
                fr.Tag = 0
            Case "负载7-12"
                fr = New Frm_Load_n
                fr.Tag = 1
            Case "负载13-18"
                fr = New Frm_Load_n
                fr.Tag = 2
            Case "负载19-24"
                fr = New Frm_Load_n
                fr.Tag = 3
            ' The parent key and module 1 both give Tag 0. Modules 2 to 6 follow as Tag 1 to 5,
            ' one less than the module number.
            Case "扩展输入控制1", "扩展输入控制"
                fr = New Frm_ExtendInput
                fr.Tag = 0
            Case "扩展输入控制2"
                fr = New Frm_ExtendInput
                fr.Tag = 1
            Case "扩展输入控制3"
                fr = New Frm_ExtendInput
                fr.Tag = 2
            Case "扩展输入控制4"
                fr = New Frm_ExtendInput
                fr.Tag = 3
            Case "扩展输入控制5"
                fr = New Frm_ExtendInput
                fr.Tag = 4
            Case "扩展输入控制6"
                fr = New Frm_ExtendInput
                fr.Tag = 5

            ' The extended-output pages use the same zero-based scheme: Tag 0 to 2 for modules 1
            ' to 3.
            Case "扩展输出控制", "扩展输出控制1"
                fr = New Frm_ExtendOutput
                fr.Tag = 0
            Case "扩展输出控制2"
                fr = New Frm_ExtendOutput
                fr.Tag = 1
            Case "扩展输出控制3"
                fr = New Frm_ExtendOutput
                fr.Tag = 2

            Case "PT断线通信检测设置"
                fr = New Frm_PTWireBroken

            Case "模块监控", "实时监控"
                fr = New frmWatch880
            Case "负载合分闸控制"
                fr = New Frm_LoadCtr
            Case "电力监控1"
                fr = New Frm_Power_881
            Case "电力监控2"
                fr = New Frm_Power_881_2
            Case "扩展输入口1-3"
                fr = New Frm_WatchExtendInput1_3
            Case "扩展输入口4-6"
                fr = New Frm_WatchExtendInput4_6
            Case "扩展输出口"
                fr = New Frm_WatchExtendOutput
            Case "历史记录"
                fr = New Frm_Event
            Case "数据分析"
                fr = New Frm_DataAnalysis
            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime
            Case "通讯设置"
                fr = New Frm_Communication
            Case "数据校准"
                fr = New frm_Adjust()

        End Select
        ' The chosen form is shown maximised as a child of Frm_MDI, with no control box, sized to
        ' its content and scrollable, and titled with the node text.
        If fr Is Nothing Then
        Else
            fr.Text = e.Node.Text
            fr.AutoScroll = True
            fr.AutoSize = True
            fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
            fr.MdiParent = Frm_MDI
            fr.ControlBox = False
            fr.WindowState = FormWindowState.Maximized
            fr.Show()
        End If
    End Sub
    ''' <summary>
    ''' Returns False without writing anything when the name is shorter than five characters or does
    ''' not end in ".hgm" (any case). It returns True only after the XML has been written and
    ''' flushed.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim currentCount As Integer = 0
        Dim reValue As Boolean = False
        If Len(FileName) < 5 Then Exit Function
        ' Mid takes the last four characters. For "a.HGM", Len is 5, so Mid(FileName, 2, 4) gives
        ' ".HGM", which LCase turns into ".hgm" and the check passes.
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function
        ' ReadValueFlag is cleared here and set back to True only at the end of a successful
        ' LoadFile.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True

        Dim WriterSetting = New XmlWriterSettings()
        WriterSetting.Indent = True
        ' The file nests as Controller > Info and Controller > Config > one element per BigConfig
        ' section, followed by Strs. The closing calls at the end balance this nesting.
        Using writer As XmlWriter = XmlWriter.Create(FileName, WriterSetting)
            writer.WriteStartElement("Controller")
            '存储版本信息
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            ' The model name "HAT881" is written as "HMAT880". Any other contrConfigName is
            ' written unchanged.
            writer.WriteElementString("ConName", IIf(contrConfigName = "HAT881", "HMAT880", contrConfigName))
            ' The flag is stored as the text "1" or "0". LoadFile treats only a value of 1 as
            ' True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            writer.WriteEndElement()

            ' Config is the only element in this method that is never explicitly closed by its own
            ' block; the three WriteEndElement calls after Strs close Strs, Config and Controller
            ' in that order.
            writer.WriteStartElement("Config")
            writer.WriteStartElement(BigConfig_2000.Name)
            currentCount = 0
            ' Each entry becomes an element named by its one-based position, with four digits: the
            ' first is N0001 and the twelfth is N0012. LoadBigConfig ignores these names and
            ' restores values purely by child order, so the order of ConfigList matters.
            For Each tmp In BigConfig_2000.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                ' CStr writes the value as text, and LoadBigConfig parses it back with Val.
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            ' This block and the ten that follow repeat the same pattern. Each writes one section
            ' under its own Name, and each restarts the counter at zero.
            writer.WriteStartElement(BigConfig_2200.Name)
            currentCount = 0
            For Each tmp In BigConfig_2200.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2400.Name)
            currentCount = 0
            For Each tmp In BigConfig_2400.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2600.Name)
            currentCount = 0
            For Each tmp In BigConfig_2600.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_2800.Name)
            currentCount = 0
            For Each tmp In BigConfig_2800.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3000.Name)
            currentCount = 0
            For Each tmp In BigConfig_3000.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3200.Name)
            currentCount = 0
            For Each tmp In BigConfig_3200.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_3400.Name)
            currentCount = 0
            For Each tmp In BigConfig_3400.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4000.Name)
            currentCount = 0
            For Each tmp In BigConfig_4000.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4500.Name)
            currentCount = 0
            For Each tmp In BigConfig_4500.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_4800.Name)
            currentCount = 0
            For Each tmp In BigConfig_4800.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(BigConfig_5000.Name)
            currentCount = 0
            For Each tmp In BigConfig_5000.ConfigList
                currentCount = currentCount + 1
                writer.WriteStartElement("N" & Format(currentCount, "0000"))
                writer.WriteAttributeString("Value", CStr(tmp.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            ' Strs ends up nested inside Config. LoadFile does not depend on this, because it
            ' finds Description1, Description2 and PicData with descendant "//" searches.
            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            writer.WriteStartElement("PicData")
            ' All picture entries are packed into one string of 6-digit hexadecimal groups. For
            ' example, an entry "&H1F" gives Val 31, then Hex "1F", then "0000001F", and Right(…,
            ' 6) keeps "00001F".
            Dim lihg As New System.Text.StringBuilder
            Dim strTmp As String
            For Each strTmp In PicDefine.ListPicDataStr
                strTmp = Hex(Val(strTmp))
                strTmp = "000000" & strTmp
                strTmp = Right(strTmp, 6)
                lihg.Append(strTmp)
            Next
            ' The whole packed string is stored as the Value attribute of a single N001 child.
            ' LoadFile reads only the first child of PicData.
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", lihg.ToString)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.Flush()
            reValue = True

        End Using
        ' When the extension check fails, Exit Function returns before this line, leaving the
        ' default result of False.
        SaveFile = reValue
    End Function
    ''' <summary>
    ''' Returns True after all sections, descriptions and any picture data have been read. Any
    ''' exception in the outer Try, including a missing IFWriteContrPassword element, makes it
    ''' return False. Sections read before the failure keep their new values.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As XmlDocument = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the file refers to.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.Load(FileName)

            Dim N As XmlNode
            ' N is Nothing when the file lacks this element. N.InnerText then throws, and the
            ' outer Catch turns that into a False result.
            N = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            IFWriteContrPassword = IIf(Val(N.InnerText) = 1, True, False)

            ' The sections are loaded independently. A section missing from the file leaves that
            ' BigConfig unchanged (see LoadBigConfig).
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_2200, xmlDoc)
            LoadBigConfig(BigConfig_2400, xmlDoc)
            LoadBigConfig(BigConfig_2600, xmlDoc)
            LoadBigConfig(BigConfig_2800, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_3200, xmlDoc)
            LoadBigConfig(BigConfig_3400, xmlDoc)
            LoadBigConfig(BigConfig_4000, xmlDoc)
            LoadBigConfig(BigConfig_4500, xmlDoc)
            LoadBigConfig(BigConfig_4800, xmlDoc)
            LoadBigConfig(BigConfig_5000, xmlDoc)
            ' Descriptions are optional and stay empty when missing; a missing Description1 also
            ' skips Description2, since both share one Try.
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception
            End Try
            ' The picture list is emptied even when the file has no PicData, so stale picture
            ' entries never survive a load.
            PicDefine.ListPicDataStr.Clear()
            N = xmlDoc.SelectSingleNode("//PicData")
            Dim strTmp As String = ""
            ' Without a PicData element, strTmp stays empty and the length test below skips
            ' decoding.
            If N IsNot Nothing Then
                strTmp = N.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' Decoding reads 3840 groups of 6 characters, which is 23040 characters. The "&H"
            ' prefix makes each entry the same form that SaveFile's Val call accepts.
            If strTmp.Length > 5000 Then
                For picIndex = 0 To 3839
                    PicDefine.ListPicDataStr.Add("&H" & strTmp.Substring(picIndex * 6, 6))
                Next
                Dim tmpPic As Bitmap
                tmpPic = New Bitmap(240, 128)
                Dim tmp As Integer = 0
                Dim i As Double = 0
                ' Entries are laid out row by row into 16 bands of 240 columns, so entry index tmp
                ' equals i * 240 + k. For example, band 2, column 5 holds entry 485.
                For i = 0 To 15
                    Dim k As Integer = 0
                    For k = 0 To 239
                        PicDefine.PicData(i, k) = PicDefine.ListPicDataStr(tmp)
                        tmp = tmp + 1
                    Next
                Next
                Try
                    ' Each byte covers 8 vertical pixels in column k, starting at row i * 8. Bit L
                    ' controls row i * 8 + L, and a set bit is black. Sixteen bands of 8 rows give
                    ' the bitmap's 128 rows.
                    For i = 0 To 15
                        Dim k As Integer = 0
                        For k = 0 To 239
                            Dim L As Integer = 0
                            Dim tmpData As Byte = PicDefine.PicData(i, k)
                            For L = 0 To 7
                                ' Example: a value of 5 at i = 1, k = 10 sets bits 0 and 2. Pixels
                                ' (10, 8) and (10, 10) become black, and rows 9 and 11 to 15 in
                                ' that column become white.
                                If BitDataN(tmpData, L) Then
                                    tmpPic.SetPixel(k, i * 8 + L, Color.Black)
                                Else
                                    tmpPic.SetPixel(k, i * 8 + L, Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' The new bitmap is stored in both picture fields before the old images are
                    ' disposed, so neither field ever refers to a disposed image. The second
                    ' Dispose is skipped when both fields held the same image, which avoids
                    ' disposing it twice.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = tmpPic
                    PicDefine.userPagePic = tmpPic
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' If drawing fails before the new picture is stored, the unused bitmap is
                    ' released and isLoadPicture stays False.
                    If Not isLoadPicture Then tmpPic.Dispose()
                End Try
            End If
            ' Setting ReadValueFlag back to True and toggling fr's Enabled state mirrors the steps
            ' at the start of SaveFile. This happens only after a load that succeeded.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Runs on both the True and the False paths, after Return has chosen the result.
            xmlDoc = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Shifts D right by d1 Mod 16 and tests the lowest bit. For example, D = 5 and d1 = 2 give 5
    ''' &gt;&gt; 2 = 1, and 1 And 1 = 1, so the result is True. LoadFile passes only L = 0 to 7.
    ''' </summary>
    Function BitDataN(ByVal D As UShort, ByVal d1 As UShort) As Boolean
        Return IIf(((D >> (d1 Mod (2 ^ 4))) And 1) = 1, True, False)
    End Function
    ''' <summary>
    ''' Restores values by position: the first child goes to ConfigList(0), the second to
    ''' ConfigList(1), and so on. This matches the order in which SaveFile wrote them. A section not
    ''' found anywhere in the document leaves BigCon untouched.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim l As Integer = 0
        Dim N As XmlNode = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        Dim nl As XmlNode
        If N Is Nothing Then Exit Sub
        For Each nl In N.ChildNodes
            ' Val turns the saved text back into a number; text that is not numeric gives 0.
            BigCon.ConfigList(l).IndataValue = Val(nl.Attributes("Value").Value)
            l = l + 1
        Next
    End Sub
    ''' <summary>
    ''' The base class cycle runs first, then Main_BigCycle, on every call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Main_BigCycle()
    End Sub
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean

    End Function

End Class
