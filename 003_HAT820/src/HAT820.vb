' Adapts the shared Common base for the HAT820 and HAT820S controller models. The constructor
' picks the signal tables for the chosen model, LoadTree builds a localized navigation tree, and
' TreeViewEvents opens the page form for the clicked node. SaveFile and LoadFile move the nine
' BigConfig blocks, two description strings and a 240×128 monochrome picture between memory and an
' XML .hgm file. Tree node keys are the same Simplified Chinese strings in every language, and
' TreeViewEvents dispatches on those keys, so the two methods must agree.
Imports System.Drawing
Imports System.Xml
Public Class HAT820
    Inherits NorleNix.Common

    ''' <summary>
    ''' When ifSetContrName is False, _Name is ignored and the name already held in ContrConfigName
    ''' is kept, so the Sync/NoSync choice below follows that existing name.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        '更改控制器名称后，需要初始化的配置
        If ifSetContrName Then ContrConfigName = _Name
        Initvalue_820.SetInitvalue()
        Mod_SersorPoint.Initial_CurvePoint()
        ComCmd.ReadUcode = True
        '初始化三相及单相信号
        If ContrConfigName = "HAT820S" Then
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
        ' Descriptions start empty for each new instance; LoadFile fills them from a file and
        ' SaveFile writes them back out.
        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
    End Sub
#Region "设置左边树的结构"
    ''' <summary>
    ''' Rebuilds the tree from scratch. In all three language branches the node keys (first
    ''' argument) are the same Simplified Chinese strings and only the display text changes.
    ''' TreeViewEvents switches on these keys, so renaming a key here without changing it there
    ''' leaves that node opening nothing.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        ' loads the treeview with elements
        TV.Nodes.Clear()
        Select Case Language
            Case _Language.简体中文
                TV.Nodes.Add("模块配置", "模块配置")
                With TV.Nodes("模块配置").Nodes
                    .Add("交流设置", "交流设置")
                    .Add("开关设置", "开关设置")
                    .Add("发电机设置", "发电机设置")
                    .Add("定时开停机设置", "定时开停机设置")
                    .Add("负载设置", "负载设置")
                    .Add("输入口", "输入口")
                    .Add("输出口", "输出口")
                    .Add("模块设置", "模块设置")
                    .Add("传感器设置", "传感器设置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
                End With
                ' The Switch node gets its two children only for HAT820S; on other models it stays
                ' a leaf and still opens the switch page.
                If ContrConfigName = "HAT820S" Then
                    With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                        .Add("开关", "开关设置")
                        .Add("同步", "同步设置")
                    End With
                End If
                ' Key and text differ here: the first child keeps the key 定时开停机 but shows as run
                ' 1, so it opens the same form as its parent.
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
                    ' The key 数据分析 is what TreeViewEvents matches; the text shown is the black-box
                    ' record label.
                    .Add("数据分析", "黑匣子记录")
                End With
                TV.Nodes.Add("模块校准", "模块校准")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通信设置", "通信设置")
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
                    .Add("传感器设置", "傳感器設置")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
                End With
                If ContrConfigName = "HAT820S" Then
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
                    .Add("通信设置", "通信設置")
                End With
            ' Any language other than the two Chinese variants falls through to English text.
            Case Else 'EN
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
                    .Add("传感器设置", "Sensor")
                End With
                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
                End With
                If ContrConfigName = "HAT820S" Then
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
                    .Add("通信设置", "Communication Set")
                End With
        End Select
        ' All branches are expanded and the first root, the module configuration node, is
        ' selected.
        TV.ExpandAll()

        TV.SelectedNode = TV.Nodes.Item(0)
    End Sub
#End Region
#Region "点击左边树跳转到不同的页面"
    ''' <summary>
    ''' Replaces the page shown in the MDI parent: the previous form is closed first, then a new
    ''' form is chosen by node key.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        If fr IsNot Nothing Then
            fr.Close()
            fr = Nothing
        End If
        ' The header label is updated even when the key matches no case; the old page is already
        ' closed by then and nothing replaces it.
        TopLable.Text = e.Node.Text

        Select Case e.Node.Name
            ' A parent node and one of its children often map to the same form, so clicking a
            ' group heading shows that group's first page.
            Case "模块配置", "模块设置"
                fr = New Frm_Module()
            Case "交流设置", "选项"
                fr = New Frm_GenAC_Option()
            Case "延时"
                fr = New Frm_Delay()
            Case "电压"
                fr = New Frm_ACVolt()
            Case "频率"
                fr = New Frm_GenAC_Frequency()
            Case "开关设置", "开关"
                fr = New Frm_ATS()
            Case "同步"
                fr = New Frm_Sync()
            Case "输入口"
                fr = New Frm_Input()
            Case "发电机设置"
                fr = New Frm_Gen()
            Case "定时开停机设置", "定时开停机"
                fr = New Frm_StartStop()
            ' Frm_Start serves scheduled runs 2 to 7, and Tag carries the run number minus two, so
            ' run 2 is 0 and run 7 is 5. Run 1 uses Frm_StartStop instead.
            Case "定时开机2"
                fr = New Frm_Start()
                fr.Tag = 0
            Case "定时开机3"
                fr = New Frm_Start()
                fr.Tag = 1
            Case "定时开机4"
                fr = New Frm_Start()
                fr.Tag = 2
            Case "定时开机5"
                fr = New Frm_Start()
                fr.Tag = 3
            Case "定时开机6"
                fr = New Frm_Start()
                fr.Tag = 4
            Case "定时开机7"
                fr = New Frm_Start()
                fr.Tag = 5
            Case "定时不开机"
                fr = New Frm_Stop()
            Case "负载设置"
                fr = New Frm_Load()
            Case "输出口", "输出口设置"
                fr = New Frm_Output()
            ' Frm_Out_Relay_Com receives its output pair as a string Tag such as 1-2.
            Case "自定义组合输出1-2"
                fr = New Frm_Out_Relay_Com()
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com()
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com()
                fr.Tag = "5-6"
            Case "传感器设置"
                fr = New frm_Sensor()
            Case "模块监控", "实时监控"
                fr = New frmWatch820()
            Case "电力监控1"
                fr = New Frm_Power_820()
            Case "电力监控2"
                fr = New Frm_Power_820_2()
            Case "历史记录"
                fr = New Frm_Event()
            Case "数据分析"
                fr = New Frm_DataAnalysis()
            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime()
            Case "通信设置"
                fr = New Frm_Communication()
            Case "数据校准"
                fr = New frm_Adjust()
        End Select
        If fr Is Nothing Then Exit Sub

        ' Each page is shown maximized inside Frm_MDI without a control box; it is closed by the
        ' next tree click at the top of this method.
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        fr.AutoSize = True
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()
    End Sub
#End Region
#Region "生成文件"
    ''' <summary>
    ''' Writes the current configuration to an .hgm XML file and returns True once the writer has
    ''' been flushed. A rejected name returns False without touching disk. An exception from
    ''' XmlWriter is not caught here and reaches the caller.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim i As Integer = 0
        Dim Flag As Boolean = False

        ' Mid$ takes the last four characters, so a.hgm (length 5) passes with .hgm. A name under
        ' five characters, or one with another extension, returns the default False.
        If Len(FileName) < 5 Then Exit Function
        If LCase(Mid$(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then Exit Function

        ' ReadValueFlag is cleared before the current form's Enabled is toggled off and on. This
        ' mirrors LoadFile, which sets the flag to True before the same toggle.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True

        Dim settings As New XmlWriterSettings()
        settings.Indent = True
        Using writer As XmlWriter = XmlWriter.Create(FileName, settings)
            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' IIf returns an Object, written as 1 or 0 text; LoadFile treats only a value of 1 as
            ' True.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            writer.WriteEndElement()
            writer.WriteStartElement("Config")
            ' Each block becomes an element named by BigConfig.Name, with children N0001, N0002
            ' and so on in ConfigList order and the value in a Value attribute; the 12th entry is
            ' N0012. LoadBigConfig ignores these names and restores by position, so ConfigList
            ' order must not change between save and load.
            writer.WriteStartElement(BigConfig_2000.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_2000.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2200.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_2200.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2400.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_2400.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2600.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_2600.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2800.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_2800.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3000.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_3000.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3200.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_3200.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3400.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_3400.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3600.Name)
            i = 0
            For Each ConfigList As Config In BigConfig_3600.ConfigList
                i = i + 1
                writer.WriteStartElement("N" + Format(i, "0000"))
                writer.WriteAttributeString("Value", CStr(ConfigList.IndataValue))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            'Write control unit description
            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            'Write picture data
            writer.WriteStartElement("PicData")
            Dim tempString As New System.Text.StringBuilder()
            Dim tempStr As String
            ' Each picture word becomes six uppercase hex digits: 255 gives FF, padding makes it
            ' 000000FF, and Right keeps 0000FF. Only the low six digits survive. LoadFile cuts the
            ' concatenated string back into 6-character pieces.
            For Each picValue As UInteger In PicDefine.ListPicDataStr
                tempStr = CStr(picValue)
                tempStr = Hex(Val(tempStr))
                tempStr = "000000" + tempStr
                tempStr = Microsoft.VisualBasic.Right(tempStr, 6)
                tempString.Append(tempStr)
            Next
            ' The whole picture is stored as a single attribute on N001; LoadFile reads the first
            ' child of PicData, not this name.
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", tempString.ToString())
            writer.WriteEndElement()
            ' These close PicData, Strs and Config in that order. The Controller root stays open
            ' and is closed when the writer is disposed at End Using.
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteEndElement()
            writer.Flush()
            Flag = True
        End Using
        Return Flag
    End Function
#End Region
#Region "加载HGM文件"
    ''' <summary>
    ''' Reads an .hgm file back into the BigConfig blocks, descriptions and picture. Any exception
    ''' outside the inner Try blocks ends in the Catch and returns False, for example a missing
    ''' IFWriteContrPassword element. Blocks loaded before the failure keep their new values.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As New XmlDocument
        Try
            ' With no resolver, the document loads without fetching external DTDs or entities.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(FileName)
            ' SelectSingleNode returns Nothing when the element is absent; InnerText then throws
            ' and the load reports False.
            Dim node As XmlNode = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            IFWriteContrPassword = IIf(Val(node.InnerText) = 1, True, False)

            ' LoadBigConfig skips sections missing from the file, leaving those blocks at their
            ' current values.
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_2200, xmlDoc)
            LoadBigConfig(BigConfig_2400, xmlDoc)
            LoadBigConfig(BigConfig_2600, xmlDoc)
            LoadBigConfig(BigConfig_2800, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_3200, xmlDoc)
            LoadBigConfig(BigConfig_3400, xmlDoc)
            LoadBigConfig(BigConfig_3600, xmlDoc)

            'Load control unit description
            Config_string.控制器描述1 = ""
            Config_string.控制器描述2 = ""
            Try
                ' Failures here are swallowed, so a file without descriptions leaves them
                ' empty.
                Config_string.控制器描述1 = xmlDoc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = xmlDoc.SelectSingleNode("//Description2").Attributes("Value").Value
            Catch ex As Exception
            End Try

            'Load PictureData
            PicDefine.ListPicDataStr.Clear()
            ' The list has just been emptied, so a file without picture data leaves no picture
            ' words and keeps the current bitmap.
            node = xmlDoc.SelectSingleNode("//PicData")
            Dim strPicData As String = ""
            ' A file with no PicData element keeps strPicData empty, which fails the length test
            ' below.
            If Not node Is Nothing Then  '识别旧版hgm文件
                strPicData = node.ChildNodes.Item(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' A full picture is 3840 words of six characters, 23040 characters in all. Strings of
            ' 5000 characters or fewer skip decoding. A longer string that is still shorter than
            ' 23040 characters makes Substring throw, which the outer Catch turns into False.
            If strPicData.Length > 5000 Then
                ' The loop counter is a Double, so j * 6 is converted to the Integer start index
                ' that Substring needs; j = 2 reads characters 12 to 17.
                For j As Double = 0 To 3839 Step 1
                    PicDefine.ListPicDataStr.Add(CUInt("&H" + strPicData.Substring(j * 6, 6)))
                Next
                '画图
                Dim Bmp As New Bitmap(240, 128)
                Dim k As Integer = 0
                ' The flat list is laid out row by row into 16 byte-rows of 240 columns with k = i
                ' * 240 + j, so k = 241 lands at row 1, column 1.
                For i As Double = 0 To 15 Step 1
                    For j As Integer = 0 To 239 Step 1
                        PicDefine.PicData(i, j) = PicDefine.ListPicDataStr.Item(k)
                        k = k + 1
                    Next
                Next
                Try
                    For i As Double = 0 To 15 Step 1
                        For j As Integer = 0 To 239 Step 1
                            ' Each byte is a vertical strip of eight pixels, and bit p of row i
                            ' paints pixel y = i * 8 + p. So 16 rows cover the 128-pixel height,
                            ' and bit 0 is the top pixel of its strip; for row 1, bit 3 lands at y
                            ' = 11.
                            Dim t As Byte = PicDefine.PicData(i, j)
                            For p As Integer = 0 To 7 Step 1
                                If BitDataN(t, p) = True Then
                                    Bmp.SetPixel(j, i * 8 + p, Drawing.Color.Black)
                                Else
                                    Bmp.SetPixel(j, i * 8 + p, Drawing.Color.White)
                                End If
                            Next
                        Next
                    Next
                    ' The previous images are captured before the new bitmap is published to both
                    ' holders, then disposed only if they differ from it. The oldDefPic check
                    ' stops an image shared by both holders from being disposed twice.
                    Dim oldPic As Image = TryCast(userPagePic, Image)
                    Dim oldDefPic As Image = TryCast(PicDefine.userPagePic, Image)
                    userPagePic = Bmp
                    PicDefine.userPagePic = Bmp
                    isLoadPicture = True
                    If oldPic IsNot Nothing AndAlso oldPic IsNot Bmp Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot Bmp AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' The new bitmap is disposed only if it never became the user page picture;
                    ' once isLoadPicture is True it is in use.
                    If Not isLoadPicture Then Bmp.Dispose()
                End Try
            End If

            ' ReadValueFlag is set before the form's Enabled is toggled, mirroring SaveFile, which
            ' clears the flag before the same toggle.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch ex As Exception
            Return False
        Finally
            xmlDoc = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Tests bit d1 of D: the shift count is masked to 0–15 and the low bit of the result is
    ''' compared with 1. For D = 5 (binary 101) and d1 = 2, 5 &gt;&gt; 2 = 1, so the result is True;
    ''' d1 = 16 masks to 0 and tests bit 0.
    ''' </summary>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        Return IIf(((D >> (d1 And &HF)) And &H1) = 1, True, False)
    End Function

    ''' <summary>
    ''' Finds the first element anywhere in the document that carries the block's name and copies
    ''' its children's Value attributes into ConfigList by position, ignoring element names. Val
    ''' turns non-numeric text into 0, and fewer children leave the remaining entries unchanged. A
    ''' child without Value, or more children than ConfigList holds, throws, which LoadFile reports
    ''' as False.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim i As Integer = 0
        Dim node As XmlNode = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        If node Is Nothing Then Exit Sub
        For Each itemNode As XmlNode In node.ChildNodes
            BigCon.ConfigList(i).IndataValue = Val(itemNode.Attributes("Value").Value)
            i = i + 1
        Next
    End Sub
#End Region
#Region "主循环"
    ''' <summary>
    ''' 主循环
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Main_Cycle()
        ' The base cycle runs first, then this model's Main_BigCycle.
        MyBase.Main_Cycle()
        Main_BigCycle()
    End Sub
#End Region
#Region "转换旧版控制器参数值"
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
    End Function
#End Region
End Class
