' Adapts the shared controller base to the HAT880 model. The constructor picks the synchronized or
' non-synchronized I/O tables by configuration name. LoadTree builds a localized navigation tree,
' and TreeViewEvents opens the MDI child form that matches the clicked node's key, so node keys
' must match between the two in every language. SaveFile and LoadFile move the eight BigConfig
' blocks, two description strings and a packed monochrome picture between memory and an indented
' XML file, and LoadFile also rebuilds a 240×128 bitmap from the picture data. Main_Cycle chains
' the base polling cycle with the model-specific one.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports NorleNix
Imports NorleNix.Common
Public Class HAT880
    Inherits NorleNix.Common
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        ' When ifSetContrName is False, the inherited ContrConfigName is kept, and the Sync/NoSync
        ' choice below follows that existing value.
        If ifSetContrName Then
            ContrConfigName = _Name
        End If
        Initvalue_880.SetInitvalue()
        Mod_SersorPoint.Initial_CurvePoint()
        ComCmd.ReadUcode = True
        ' Only the exact string "HAT880S" selects the synchronized input and output tables; any
        ' other name, including a different letter case, gets the non-synchronized ones.
        If ContrConfigName = "HAT880S" Then
            Input_C = Input_Sync_C
            Input_TW = Input_Sync_TW
            Input_E = Input_Sync_E
            Output_C = Output_Sync_C
            Output_TW = Output_Sync_TW
            Output_E = Output_Sync_E
        Else
            Input_C = Input_NoSync_C
            Input_TW = Input_NoSync_TW
            Input_E = Input_NoSync_E
            Output_C = Output_NoSync_C
            Output_TW = Output_NoSync_TW
            Output_E = Output_NoSync_E
        End If
        ' Clearing both descriptions here means a new instance does not carry earlier strings into
        ' SaveFile.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub

    ''' <summary>
    ''' Every branch of the Select adds the same node keys (the first argument) and differs only in
    ''' display text, because TreeViewEvents dispatches on Node.Name. Any language other than the
    ''' two Chinese values falls through to the English labels.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.简体中文
                TV.Nodes.Add("模块配置", "模块配置")
                ' Children are reached by parent key, so each parent must already have been added
                ' under exactly that key or the lookup returns Nothing.
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("输入口", "输入口")
                    .Add("输出口", "输出口")
                    .Add("模块设置", "模块设置")
                    .Add("发电机设置", "发电机设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
                End With
                ' The Switch group gets its two children only for HAT880S; on other models the
                ' Switch node is a leaf that still opens Frm_ATS.
                If ContrConfigName = "HAT880S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "开关设置")
                        .Add("同步", "同步设置")
                    End With
                End If

                ' The first child uses the key that TreeViewEvents pairs with the group key, so
                ' Scheduled Run 1 opens the same Frm_StartStop form as its parent, while runs 2 to
                ' 7 share Frm_Start.
                With TV.Nodes("模块配置").Nodes("定时开停机设置").Nodes
                    .Add("定时开停机", "定时开机1")
                    .Add("定时开机2", "定时开机2")
                    .Add("定时开机3", "定时开机3")
                    .Add("定时开机4", "定时开机4")
                    .Add("定时开机5", "定时开机5")
                    .Add("定时开机6", "定时开机6")
                    .Add("定时开机7", "定时开机7")
                    .Add("定时不开机", "定时不开机")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "输出口设置")
                    .Add("自定义组合输出1-2", "自定义组合输出1-2")
                    .Add("自定义组合输出3-4", "自定义组合输出3-4")
                    .Add("自定义组合输出5-6", "自定义组合输出5-6")
                End With
                TV.Nodes.Add("模块监控", "模块监控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "实时监控")
                    .Add("电力监控1", "电力监控1")
                    .Add("电力监控2", "电力监控2")
                    .Add("历史记录", "历史记录")
                    .Add("数据分析", "黑匣子记录")
                End With
                TV.Nodes.Add("模块校准", "模块校准")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                End With
            Case _Language.繁体中文
                TV.Nodes.Add("模块配置", "模塊配置")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流設置")
                    .Add("开关设置", "開關設置")
                    .Add("输入口", "輸入口")
                    .Add("输出口", "輸出口")
                    .Add("模块设置", "模塊設置")
                    .Add("发电机设置", "發電機設置")
                    .Add("定时开停机设置", "定時開停機設置")
                    .Add("负载设置", "負載設置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
                End With
                If ContrConfigName = "HAT880S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "開關設置")
                        .Add("同步", "同步設置")
                    End With
                End If

                With TV.Nodes("模块配置").Nodes("定时开停机设置").Nodes
                    .Add("定时开停机", "定時開機1")
                    .Add("定时开机2", "定時開機2")
                    .Add("定时开机3", "定時開機3")
                    .Add("定时开机4", "定時開機4")
                    .Add("定时开机5", "定時開機5")
                    .Add("定时开机6", "定時開機6")
                    .Add("定时开机7", "定時開機7")
                    .Add("定时不开机", "定時不開機")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "輸出口設置")
                    .Add("自定义组合输出1-2", "自定義組合輸出1-2")
                    .Add("自定义组合输出3-4", "自定義組合輸出3-4")
                    .Add("自定义组合输出5-6", "自定義組合輸出5-6")
                End With
                TV.Nodes.Add("模块监控", "模塊監控")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "實時監控")
                    .Add("电力监控1", "電力監控1")
                    .Add("电力监控2", "電力監控2")
                    .Add("历史记录", "歷史記錄")
                    .Add("数据分析", "黑匣子記錄")
                End With
                TV.Nodes.Add("模块校准", "模塊校準")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/時間及累計數據")
                End With

            Case Else
                TV.Nodes.Add("模块配置", "Module")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "AC Config")
                    .Add("开关设置", "Switch")
                    .Add("输入口", "Digital Inputs")
                    .Add("输出口", "Relay Outputs")
                    .Add("模块设置", "Module Settings")
                    .Add("发电机设置", "Generator")
                    .Add("定时开停机设置", "Scheduled")
                    .Add("负载设置", "Load")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
                End With
                If ContrConfigName = "HAT880S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "Switch")
                        .Add("同步", "Sync")
                    End With
                End If

                With TV.Nodes("模块配置").Nodes("定时开停机设置").Nodes
                    .Add("定时开停机", "Scheduled Run 1")
                    .Add("定时开机2", "Scheduled Run 2")
                    .Add("定时开机3", "Scheduled Run 3")
                    .Add("定时开机4", "Scheduled Run 4")
                    .Add("定时开机5", "Scheduled Run 5")
                    .Add("定时开机6", "Scheduled Run 6")
                    .Add("定时开机7", "Scheduled Run 7")
                    .Add("定时不开机", "Scheduled NotRun")
                End With
                With TV.Nodes("模块配置").Nodes("输出口").Nodes
                    .Add("输出口设置", "Relay Outputs")
                    .Add("自定义组合输出1-2", "Combined Output 1-2")
                    .Add("自定义组合输出3-4", "Combined Output 3-4")
                    .Add("自定义组合输出5-6", "Combined Output 5-6")
                End With
                TV.Nodes.Add("模块监控", "Module Monitoring")
                With TV.Nodes("模块监控").Nodes
                    .Add("实时监控", "Monitoring")
                    .Add("电力监控1", "Electricity Display 1")
                    .Add("电力监控2", "Electricity Display 2")
                    .Add("历史记录", "Historical Records")
                    .Add("数据分析", "Black Box Records")
                End With
                TV.Nodes.Add("模块校准", "Module Calibrate")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "Date/Time and Accumulation")
                End With
        End Select
        ' Selecting root index 0 makes the module configuration group the current node after each
        ' rebuild.
        TV.ExpandAll()
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    ''' <summary>
    ''' Any previously open child form is closed before another is created, so this method keeps at
    ''' most one form in fr open at a time. TopLable shows the clicked node's text even when no form
    ''' matches.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If fr Is Nothing = False Then
            fr.Close()
            fr = Nothing
        End If
        TopLable.Text = e.Node.Text
        ' Cases match node keys, not display text, so the same dispatch works for every language
        ' LoadTree builds.
        Select Case e.Node.Name '模塊名称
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
            Case "定时开停机设置", "定时开停机"
                fr = New Frm_StartStop
            Case "定时开机2"
                fr = New Frm_Start
                ' Frm_Start serves runs 2 to 7, and Tag carries a zero-based index; for example,
                ' run 4 gives Tag 2.
                fr.Tag = 0
            Case "定时开机3"
                fr = New Frm_Start
                fr.Tag = 1
            Case "定时开机4"
                fr = New Frm_Start
                fr.Tag = 2
            Case "定时开机5"
                fr = New Frm_Start
                fr.Tag = 3
            Case "定时开机6"
                fr = New Frm_Start
                fr.Tag = 4
            Case "定时开机7"
                fr = New Frm_Start
                fr.Tag = 5
            Case "定时不开机"
                fr = New Frm_Stop
            Case "负载设置"
                fr = New Frm_Load
            Case "输出口", "输出口设置"
                fr = New Frm_Output
            Case "自定义组合输出1-2"
                fr = New Frm_Out_Relay_Com
                ' For the combined outputs, Tag carries the relay pair as a string rather than a
                ' number.
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"
            Case "模块监控", "实时监控"
                fr = New frmWatch880
            Case "电力监控1"
                fr = New Frm_Power_880
            Case "电力监控2"
                fr = New Frm_Power_880_2
            Case "历史记录"
                fr = New Frm_Event
            Case "数据分析"
                fr = New Frm_DataAnalysis
            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime
            Case "数据校准"
                fr = New frm_Adjust

        End Select
        ' A key with no matching Case leaves fr as Nothing after the close above, so nothing
        ' opens.
        If fr Is Nothing Then Exit Sub
        ' The form's caption becomes the node text, and it is shown maximized inside Frm_MDI
        ' without a control box.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = System.Windows.Forms.FormWindowState.Maximized
        fr.Show()
    End Sub

    ''' <summary>
    ''' Returns True only after the whole XML document has been written. A name shorter than five
    ''' characters, or one without a case-insensitive ".hgm" ending, returns False and creates no
    ''' file. Exceptions from XmlWriter are not caught here and reach the caller.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        SaveFile = False
        Dim i As Integer = 0
        If Len(FileName) < 5 Then Exit Function
        ' For "a.HGM", Mid starting at Len-3 takes the last four characters ".HGM", and LCase
        ' turns them into ".hgm", so the check passes.
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then GoTo No_Create   '多一层保护
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True

        Dim Config As New XmlWriterSettings()
        Config.Indent = True
        Using write As XmlWriter = System.Xml.XmlWriter.Create(FileName, Config)
            write.WriteStartElement("Controller") '控制器
            write.WriteStartElement("Info") '描述信息
            write.WriteElementString("Version", Application.ProductVersion.ToString)
            write.WriteElementString("ConName", ContrConfigName)
            ' The flag is written as 1 or 0, and LoadFile reads only 1 back as True.
            write.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            write.WriteEndElement()

            write.WriteStartElement("Config") '配置表
            write.WriteStartElement(BigConfig_2000.Name)
            i = 0
            ' Each value becomes an empty element named N plus a four-digit index from 1, with a
            ' Value attribute; for example, the third entry is N0003. LoadFile ignores these names
            ' and assigns values by child order, so the order of ConfigList is what must match.
            For Each _Config As Config In BigConfig_2000.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_2200.Name)
            i = 0
            For Each _Config As Config In BigConfig_2200.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_2400.Name)
            i = 0
            For Each _Config As Config In BigConfig_2400.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_2600.Name)
            i = 0
            For Each _Config As Config In BigConfig_2600.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_2800.Name)
            i = 0
            For Each _Config As Config In BigConfig_2800.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_3000.Name)
            i = 0
            For Each _Config As Config In BigConfig_3000.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_3200.Name)
            i = 0
            For Each _Config As Config In BigConfig_3200.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()

            write.WriteStartElement(BigConfig_3400.Name)
            i = 0
            For Each _Config As Config In BigConfig_3400.ConfigList
                i += 1
                write.WriteStartElement("N" + i.ToString("0000"))
                write.WriteAttributeString("Value", _Config.IndataValue)
                write.WriteEndElement()
            Next
            write.WriteEndElement()


            ' Strs is opened while Config is still open, so the strings and the picture end up
            ' nested inside Config. LoadFile finds them with descendant searches, so the nesting
            ' does not affect reading.
            write.WriteStartElement("Strs") '字符信息
            write.WriteStartElement("Description1") '描述
            write.WriteAttributeString("Value", Config_string.控制器描述1)
            write.WriteEndElement()
            write.WriteStartElement("Description2") '描述
            write.WriteAttributeString("Value", Config_string.控制器描述2)
            write.WriteEndElement()

            write.WriteStartElement("PicData")
            Dim sb As New System.Text.StringBuilder
            Dim hexStr As String
            ' Each picture entry is parsed with Val, written as hex and left-padded to exactly six
            ' digits; for example, "255" becomes "FF" and then "0000FF". Hex longer than six
            ' digits keeps only its last six. All entries are joined into the single string stored
            ' in N001.
            For Each str As String In PicDefine.ListPicDataStr
                hexStr = Hex$(Val(str))
                hexStr = "000000" + hexStr
                hexStr = Microsoft.VisualBasic.Right(hexStr, 6)
                sb.Append(hexStr)
            Next
            write.WriteStartElement("N001")
            write.WriteAttributeString("Value", sb.ToString())
            write.WriteEndElement()
            write.WriteEndElement()



            ' By element count, these two calls close Strs and Config; the Controller root is
            ' closed when the Using block disposes the writer.
            write.WriteEndElement()  '配置表结束
            write.WriteEndElement()   '控制器结束
            write.Flush()
            SaveFile = True
        End Using
No_Create:
    End Function


    ''' <summary>
    ''' Any exception in the outer Try returns False, which can happen after some blocks are already
    ''' loaded, so a failed load may leave in-memory values partly replaced. The
    ''' IFWriteContrPassword element is required: if it is missing, node is Nothing and the read
    ''' throws before any config block is touched.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As XmlDocument = New XmlDocument()
        ' With the resolver cleared, loading the document does not fetch external DTDs or
        ' entities.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.Load(FileName)
            Dim node As XmlNode = xmlDoc.SelectSingleNode("//IFWriteContrPassword") '控制器
            IFWriteContrPassword = IIf(Val(node.InnerText) = 1, True, False)

            ' Each block is looked up by its own element name anywhere in the document, so this
            ' call order does not depend on element order in the file.
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_2200, xmlDoc)
            LoadBigConfig(BigConfig_2400, xmlDoc)
            LoadBigConfig(BigConfig_2600, xmlDoc)
            LoadBigConfig(BigConfig_2800, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_3200, xmlDoc)
            LoadBigConfig(BigConfig_3400, xmlDoc)

            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                ' If Description1 is missing, Description2 is not read either, and both stay
                ' empty.
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception

            End Try

            '图片数据赋值
            PicDefine.ListPicDataStr.Clear()
            ' The picture list was cleared just above, so a file without PicData leaves the list
            ' empty and isLoadPicture False.
            node = xmlDoc.SelectSingleNode("//PicData")
            Dim DataStr As String = ""
            If node Is Nothing = False Then
                DataStr = node.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' Data is decoded only when the string is longer than 5000 characters. The loop reads
            ' 3840 six-digit hex groups, which needs 23040 characters; a shorter string throws
            ' from Substring into the outer Catch, and the whole load returns False.
            If DataStr.Length > 5000 Then
                For j As Double = 0 To 6 * 64 * 10 - 1
                    PicDefine.ListPicDataStr.Add(CUInt("&H" + DataStr.Substring(j * 6, 6)))
                Next
                Dim bmp1 As Bitmap = New Bitmap(240, 128)
                Dim dataIndex As Integer = 0
                ' Fills PicData as 16 rows of 240 entries in list order; for example, list index
                ' 250 goes to row 1, column 10.
                For l As Double = 0 To 15
                    For k As Integer = 0 To 239
                        PicDefine.PicData(l, k) = PicDefine.ListPicDataStr(dataIndex)
                        dataIndex += 1
                    Next
                Next
                Try
                    ' Each entry is one column of an 8-pixel band: bit z of PicData(y, x) becomes
                    ' pixel (x, y*8+z), so 16 bands give the 128 rows. For example, value 5 in
                    ' band 0 makes rows 0 and 2 of that column black and the rest white.
                    For y As Double = 0 To 15
                        For x As Integer = 0 To 239
                            For z As Integer = 0 To 7
                                Dim Data As Byte = PicDefine.PicData(y, x)
                                If BitDataN(Data, z) Then
                                    bmp1.SetPixel(x, y * 8 + z, Color.Black)
                                Else
                                    bmp1.SetPixel(x, y * 8 + z, Color.White)
                                End If
                            Next z
                        Next
                    Next
                    ' The new bitmap is assigned to both holders before the old images are
                    ' disposed. The second Dispose is skipped when both held the same image, so
                    ' that image is not disposed twice.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = bmp1
                    PicDefine.userPagePic = bmp1
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' bmp1 is disposed only if it was never handed to the holders.
                    If Not isLoadPicture Then bmp1.Dispose()
                End Try
            End If

            ' ReadValueFlag is set back to True only on a successful load; SaveFile sets it to
            ' False.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch es As Exception
            Return False
        Finally
            xmlDoc = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns bit d1 of D, with d1 masked to 0 to 15. For example, D=6 and d1=1 gives
    ''' 6&gt;&gt;1=3, and 3 And 1 = 1, so True; d1=16 is masked to 0.
    ''' </summary>
    Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean ' 向函数发送两个变量且 数 0= F . 其它 =T
        BitDataN = IIf((CUShort(D >> (d1 And 15)) And 1) = 1, True, False)
    End Function
    ''' <summary>
    ''' Finds the block's element anywhere by its Name and copies each child's Value, converted with
    ''' Val, into ConfigList by position from index 0. A missing element leaves the block unchanged,
    ''' and a non-numeric Value becomes 0 through Val. A child without a Value attribute throws, and
    ''' LoadFile's outer Catch turns that into False.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim i As Integer = 0
        Dim node = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        '记录信息
        If node Is Nothing Then Exit Sub
        For Each cnode As XmlNode In node.ChildNodes
            BigCon.ConfigList(i).IndataValue = Val(cnode.Attributes("Value").Value)
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' On each call, the base class cycle runs before the HAT880 big cycle.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        '主循环
        MyBase.Main_Cycle()
        WorkMain_880.Main_BigCycle()
    End Sub
    ''' <summary>
    ''' Reports no conversion for any file name or string.
    ''' </summary>
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, tempStr As String) As Boolean
        Return False
    End Function
End Class
