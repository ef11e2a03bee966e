' Adapts the shared Common controller shell to the HAT861 controller. It builds the localized
' navigation tree, opens the matching MDI child form for the selected node, and saves or loads the
' configuration as an .hgm XML file. The configuration lives in nine BigConfig blocks. SaveFile
' writes each block's ConfigList in order as numbered elements, and LoadFile reads them back by
' position through LoadBigConfig, so both methods must list the same blocks in the same order. The
' screensaver picture is stored as one hex string and rebuilt into a 240x128 monochrome bitmap on
' load. The fields fr and ReadValueFlag link these steps to the open child form.
Imports NorleNix

Public Class HAT861
    Inherits Common
    ''' <summary>
    ''' Prepares the controller before any form is opened: it resets parameter defaults and curve
    ''' points, turns on the ucode read, and points the input and output tables at their non-sync
    ''' variants.
    ''' </summary>
    Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        ' With ifSetContrName False, ContrConfigName keeps its previous value, and LoadTree's
        ' HMAT821S check uses that value.
        If ifSetContrName = True Then ContrConfigName = _Name '保存界面名字

        Initvalue_861.SetInitvalue() '初始化一下所有参数
        Mod_SersorPoint.Initial_CurvePoint() '曲线设置
        ComCmd.ReadUcode = True '要读取ucode
        ' All six input and output tables (C, TW, E) are taken from the NoSync set, so this
        ' controller works without the sync variants.
        Input_C = Input_NoSync_C
        Input_TW = Input_NoSync_TW
        Input_E = Input_NoSync_E
        Output_C = Output_NoSync_C
        Output_TW = Output_NoSync_TW
        Output_E = Output_NoSync_E
        ' Both description strings start empty, so a new configuration saved without editing
        ' writes empty Value attributes under Strs.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

    End Sub
    ''' <summary>
    ''' Rebuilds the tree from nothing on each call. Node keys are always the Simplified Chinese
    ''' strings, whatever the language. Only the display text is translated, so TreeViewEvents can
    ''' match on e.Node.Name in every language.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        Select Case Common.Language
            Case _Language.简体中文
                ' The first argument is the key that TreeViewEvents and the nested lookups below
                ' use. The second is the text the user sees, which may differ, as in 输入口 shown as
                ' 可编程输入设置.
                TV.Nodes.Add("模块配置", "模块配置")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机设置", "发电机设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "可编程输入设置")
                    .Add("输出口", "可编程输出设置")
                    .Add("模块设置", "模块设置")
                    .Add("PT断线通信检测设置", "PT断线通信检测设置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
                End With
                ' The 开关 and 同步 child nodes exist only when the configuration name is exactly
                ' HMAT821S. For any other name, 开关设置 has no children and opens Frm_ATS directly.
                If ContrConfigName = "HMAT821S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "开关设置")
                        .Add("同步", "同步设置")
                    End With
                End If
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "输出口设置")
                    ' The three combined-output keys are matched one by one in TreeViewEvents, and
                    ' each sets a different Tag on the same form.
                    .Add("自定义组合输出1-2", "自定义组合输出1-2")
                    .Add("自定义组合输出3-4", "自定义组合输出3-4")
                    .Add("自定义组合输出5-6", "自定义组合输出5-6")
                End With
                '模块监控
                TV.Nodes.Add("模块监控", "模块监控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "实时监控")
                    .Add("电力监控1", "电力监控1")
                    .Add("电力监控2", "电力监控2")
                    .Add("历史记录", "历史记录")
                    ' The key 数据分析 is displayed as a black-box record and opens Frm_DataAnalysis.
                    .Add("数据分析", "黑匣子记录")
                End With
                '模块校准
                TV.Nodes.Add("模块校准", "模块校准")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通讯设置", "通讯设置")
                End With
            Case _Language.繁体中文
                TV.Nodes.Add("模块配置", "模塊配置")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流設置")
                    .Add("开关设置", "開關設置")
                    .Add("发电机设置", "發電機設置")
                    .Add("定时开停机设置", "定時開停機設置")
                    .Add("负载设置", "負載設置")
                    .Add("输入口", "輸入口")
                    .Add("输出口", "輸出口")
                    .Add("模块设置", "模塊設置")
                    .Add("PT断线通信检测设置", "PT斷線通信檢測設置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
                End With
                If ContrConfigName = "HMAT821S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "開關設置")
                        .Add("同步", "同步設置")
                    End With
                End If
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "輸出口設置")
                    .Add("自定义组合输出1-2", "自定義組合輸出1-2")
                    .Add("自定义组合输出3-4", "自定義組合輸出3-4")
                    .Add("自定义组合输出5-6", "自定義組合輸出5-6")
                End With
                '模块监控
                TV.Nodes.Add("模块监控", "模塊監控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "實時監控")
                    .Add("电力监控1", "電力監控1")
                    .Add("电力监控2", "電力監控2")
                    .Add("历史记录", "歷史記錄")
                    .Add("数据分析", "黑匣子記錄")
                End With
                '模块校准
                TV.Nodes.Add("模块校准", "模塊校準")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/時間及累計數據")
                    .Add("通讯设置", "通訊設置")
                End With
            ' Any language other than the two Chinese ones gets English text under the same keys.
            Case Else
                '默认语言英文
                TV.Nodes.Add("模块配置", "Module")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "AC Config")
                    .Add("开关设置", "Switch")
                    .Add("发电机设置", "Generator")
                    .Add("定时开停机设置", "Scheduled")
                    .Add("负载设置", "Load")
                    .Add("输入口", "Digital Inputs")
                    .Add("输出口", "Relay Outputs")
                    .Add("模块设置", "Module Settings")
                    .Add("PT断线通信检测设置", "PT WireBroken Set")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
                End With
                If ContrConfigName = "HMAT821S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "Switch")
                        .Add("同步", "Sync")
                    End With
                End If
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "Relay Outputs")
                    .Add("自定义组合输出1-2", "Combined Output 1-2")
                    .Add("自定义组合输出3-4", "Combined Output 3-4")
                    .Add("自定义组合输出5-6", "Combined Output 5-6")
                End With
                '模块监控
                TV.Nodes.Add("模块监控", "Module Monitoring")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "Monitoring")
                    .Add("电力监控1", "Electricity Display 1")
                    .Add("电力监控2", "Electricity Display 2")
                    .Add("历史记录", "Historical Records")
                    .Add("数据分析", "Black Box Records")
                End With
                '模块校准
                TV.Nodes.Add("模块校准", "Module Calibrate")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                    .Add("通讯设置", "Communication Set")
                End With
        End Select

        ' Expanding all nodes and selecting the first root leaves 模块配置 highlighted after every
        ' rebuild.
        TV.ExpandAll()

        TV.SelectedNode = TV.Nodes(0)
    End Sub
    ''' <summary>
    ''' Opens one MDI child form for the clicked node. The node's key picks the form class, and for
    ''' forms that serve several groups it also sets Tag.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Only one child form exists at a time. The previous form is closed and cleared before a
        ' new one is chosen, so an unmatched key leaves fr as Nothing.
        If fr IsNot Nothing Then fr.Close() : fr = Nothing '关闭子窗体
        ' The header shows the localized node text, not the key.
        TopLable.Text = e.Node.Text

        Select Case e.Node.Name
            ' A parent node opens the same form as one of its children. For example, 交流设置 and its
            ' child 选项 both create Frm_GenAC_Option.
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
            Case "自定义组合输出1-2"
                ' Frm_Out_Relay_Com receives its output pair as a string Tag (1-2, 3-4 or 5-6).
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
            Case "负载1-6"
                fr = New Frm_Load_n
                ' Frm_Load_n and the extended input and output forms receive a zero-based integer
                ' group index in Tag. For example, 负载13-18 gives 2.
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
                fr = New frmWatch861
            Case "负载合分闸控制"
                fr = New Frm_LoadCtr
            Case "电力监控1"
                fr = New Frm_Power_861
            Case "电力监控2"
                fr = New Frm_Power_861_2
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
                fr = New frm_Adjust

        End Select
        ' A key with no matching case shows nothing, and fr stays Nothing.
        If fr Is Nothing Then Exit Sub
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' The form is shown inside Frm_MDI, maximized and without a control box, and it sizes
        ' itself to its content.
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub

    ''' <summary>
    ''' Writes every configuration block, both descriptions and the picture data to an XML file, and
    ''' returns True when the write finishes. A name that fails the extension check returns the
    ''' default False and writes nothing.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean '保存配置
        ' The name must be at least five characters and end in .hgm in any case. For a.hgm,
        ' Mid(FileName, 2, 4) gives .hgm, which passes.
        If Len(FileName) < 5 Then Exit Function
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function

        Dim k As Integer = 0
        ' ReadValueFlag is cleared, and then the open child form is disabled and re-enabled. The
        ' toggle raises that form's EnabledChanged event while the flag is in its saving state.
        ReadValueFlag = False
        fr.Enabled = False : fr.Enabled = True
        Dim xmlSetting As New Xml.XmlWriterSettings
        xmlSetting.Indent = True
        ' The Using block disposes the writer when it ends, which closes the file, even on the
        ' early Return below.
        Using xw As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, xmlSetting)
            xw.WriteStartElement("Controller")
            xw.WriteStartElement("Info")
            xw.WriteElementString("Version", Application.ProductVersion)
            xw.WriteElementString("ConName", ContrConfigName)
            ' IIf gives 1 or 0, written as text. LoadFile treats only the value 1 as True.
            xw.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            xw.WriteEndElement() '该INFO
            xw.WriteStartElement("Config")
            '基本参数
            xw.WriteStartElement(BigConfig_2000.Name)   '表示一大块配置
            k = 0
            ' Each block is one element named by BigConfig.Name. Its parameters are numbered from
            ' 1 within the block, so the twelfth entry becomes N0012, whatever its meaning.
            For Each BaseData As Config In Define_861.BigConfig_2000.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                ' Values are stored as unsigned integers in a Value attribute. LoadBigConfig reads
                ' them back with Val.
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '交流设置（1）
            xw.WriteStartElement(BigConfig_2200.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_2200.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '开关设置
            xw.WriteStartElement(BigConfig_2400.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_2400.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束
            '开关设置（1）
            xw.WriteStartElement(BigConfig_2600.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_2600.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '输入控制设置
            xw.WriteStartElement(BigConfig_2800.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_2800.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束
            '输出控制设置
            xw.WriteStartElement(BigConfig_3000.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_3000.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '自定义组合输出1-2设置
            xw.WriteStartElement(BigConfig_3200.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_3200.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '自定义组合输出3-4设置
            xw.WriteStartElement(BigConfig_3400.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_3400.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束


            '模块设置
            xw.WriteStartElement(BigConfig_5000.Name)   '表示一大块配置
            k = 0
            For Each BaseData As Config In Define_861.BigConfig_5000.ConfigList
                k += 1
                xw.WriteStartElement("N" & Format(k, "0000"))   '参数序号
                xw.WriteAttributeString("Value", CType(BaseData.IndataValue, UInteger)) '这个是写的一个属性
                xw.WriteEndElement()
            Next
            xw.WriteEndElement() '该大块结束

            '写描述字符
            xw.WriteStartElement("Strs")
            xw.WriteStartElement("Description1")
            xw.WriteAttributeString("Value", Config_string.控制器描述1)
            xw.WriteEndElement()
            xw.WriteStartElement("Description2")
            xw.WriteAttributeString("Value", Config_string.控制器描述2)
            xw.WriteEndElement()
            xw.WriteEndElement() '该大块结束

            '写入屏保图片数据
            xw.WriteStartElement("PicData")
            Dim strTmp As String
            Dim MySb As New Text.StringBuilder
            ' Each picture value becomes hexadecimal padded to six digits. For example, 255 gives
            ' FF and then 0000FF. Right keeps only the last six digits.
            For Each ss As UInteger In PicDefine.ListPicDataStr
                strTmp = ss
                strTmp = Hex(Val(strTmp))
                strTmp = "000000" & strTmp
                strTmp = Microsoft.VisualBasic.Right(strTmp, 6)
                MySb.Append(strTmp)
            Next
            ' The whole picture is one concatenated string in a single N001 element. LoadFile
            ' reads it as the first child of PicData.
            xw.WriteStartElement("N001")
            xw.WriteAttributeString("Value", MySb.ToString)
            xw.WriteEndElement()
            xw.WriteEndElement() '该大块结束

            xw.WriteEndElement() 'Config结束
            ' Closes the Controller root opened at the start of the file.
            xw.WriteEndElement() '该INFO结束
            xw.Flush()
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Reads a file written by SaveFile back into the configuration blocks, descriptions and
    ''' screensaver picture. It returns True on success. Any exception returns False, and blocks
    ''' loaded before the failure keep their new values.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean '打开配置
        Dim xmlDoc As New Xml.XmlDocument
        Try
            xmlDoc.Load(FileName) '加载文件
            Dim _xmlNode As Xml.XmlNode

            '读取是否需要写控制器密码
            _xmlNode = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            ' If the IFWriteContrPassword element is missing, _xmlNode is Nothing and reading
            ' InnerText throws, so the load stops with False before any block is read.
            IFWriteContrPassword = IIf(Val(_xmlNode.InnerText) = 1, True, False)

            ' The blocks are the same nine that SaveFile writes. A block absent from the file is
            ' skipped and keeps its current values.
            LoadBigConfig(BigConfig_2000, xmlDoc) '基本参数
            LoadBigConfig(BigConfig_2200, xmlDoc) '交流设置1
            LoadBigConfig(BigConfig_2400, xmlDoc) '开关设置
            LoadBigConfig(BigConfig_2600, xmlDoc) '开关设置1
            LoadBigConfig(BigConfig_2800, xmlDoc) '输入口设置
            LoadBigConfig(BigConfig_3000, xmlDoc) '输出口设置
            LoadBigConfig(BigConfig_3200, xmlDoc) '自定义组合输出1-2
            LoadBigConfig(BigConfig_3400, xmlDoc) '自定义组合输出3-4
            LoadBigConfig(BigConfig_5000, xmlDoc) '模块设置
            '读取描述信息
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                ' The inner Try means a missing description does not fail the load. Any
                ' description not read stays empty.
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception
            End Try


            '读取屏保图片数据
            PicDefine.ListPicDataStr.Clear()
            Dim Node2 As System.Xml.XmlNode
            Node2 = xmlDoc.SelectSingleNode("//PicData")
            Dim tmp As String = ""
            If Node2 IsNot Nothing Then
                tmp = Node2.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' Only strings longer than 5000 characters are decoded. Decoding then reads 3840
            ' six-digit values (16 rows × 240 columns), which needs 23040 characters. A shorter
            ' string throws and the load returns False.
            If tmp.Length > 5000 Then
                For stri As Double = 0 To 3839 Step 1
                    ' Value number stri starts at character stri*6. For example, stri = 2 reads
                    ' characters 12 to 17 and parses them as hex.
                    PicDefine.ListPicDataStr.Add(CUInt("&H" + tmp.Substring(stri * 6, 6)))
                Next stri

                '转换为图片
                Dim picTmp As New Bitmap(240, 128)

                ' PicData is filled row by row, so list index i32 equals i*240 + j. For example, i
                ' = 1 and j = 5 uses item 245.
                Dim i32 As Integer = 0
                For i As Double = 0 To 15
                    For j As Integer = 0 To 239 Step 1
                        ' Each value is converted to Byte, so an entry above 255 throws. The outer
                        ' handler then returns False.
                        PicDefine.PicData(i, j) = CType(PicDefine.ListPicDataStr.Item(i32), Byte)
                        i32 += 1
                    Next j
                Next i

                '32*256BIt
                Try
                    ' Each byte holds a vertical strip of 8 pixels. Bit k of PicData(i, j) colours
                    ' pixel (j, i*8+k). For example, byte 5 at i = 1, j = 10 makes (10,8) and
                    ' (10,10) black, and (10,9) and (10,11) to (10,15) white.
                    For i As Double = 0 To 15
                        For j As Integer = 0 To 239
                            For k As Integer = 0 To 7
                                Dim lldat As Byte
                                lldat = PicDefine.PicData(i, j)
                                If BitDataN(lldat, k) = True Then
                                    picTmp.SetPixel(j, i * 8 + k, Color.Black)
                                Else
                                    picTmp.SetPixel(j, i * 8 + k, Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' Both picture references are swapped to the new bitmap first. Only after
                    ' isLoadPicture is set are the old images disposed.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = picTmp
                    PicDefine.userPagePic = picTmp
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    ' The second image is disposed only when it is a different object from the
                    ' first, so a shared image is not disposed twice.
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' If drawing failed before the swap, the new bitmap is discarded and the
                    ' previous pictures stay in place.
                    If Not isLoadPicture Then picTmp.Dispose()
                End Try
            End If

            ' The flag is set and the child form is toggled again after all values are in place,
            ' so its EnabledChanged handling runs in the loaded state.
            ReadValueFlag = True
            fr.Enabled = False : fr.Enabled = True

            Return True
        Catch ex As Exception
            Return False
        Finally
            xmlDoc = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Tests one bit of D. Only the low four bits of d1 count, so d1 = 17 tests bit 1. For example,
    ''' D = 6 and d1 = 2 gives True.
    ''' </summary>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        BitDataN = IIf(((D >> (d1 And 15)) And 1) = 1, True, False)
    End Function

    ''' <summary>
    ''' Copies the Value attributes under a block's element into its ConfigList by position, not by
    ''' element name.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As System.Xml.XmlDocument)
        Dim Index As Integer = 0
        Dim Node1 As System.Xml.XmlNode, Node2 As System.Xml.XmlNode
        ' The // search finds the first element with the block's name anywhere in the document.
        Node1 = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        ' A block missing from the file leaves its ConfigList unchanged.
        If Node1 Is Nothing Then Exit Sub
        For Each Node2 In Node1.ChildNodes
            ' The nth child fills entry n-1. More children than list entries throws, which makes
            ' LoadFile return False. Fewer children leave the remaining entries unchanged.
            BigCon.ConfigList(Index).IndataValue = Val(Node2.Attributes("Value").Value)
            Index += 1
        Next
    End Sub


    ''' <summary>
    ''' Runs the base cycle and then Main_BigCycle on every call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()

        ' <注释> 需要循环的函数写这里
        Main_BigCycle()

        ' </注释>
    End Sub
    ''' <summary>
    ''' The body is empty, so it returns the default False for any input.
    ''' </summary>
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
    End Function

End Class
