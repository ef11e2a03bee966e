' Builds the controller for this model: it lays out the navigation tree, opens a settings or
' monitoring form for the chosen node, and saves and loads the whole configuration as an XML file.
' Tree node keys are always the simplified Chinese names, so TreeViewEvents picks the same form
' whatever display language LoadTree used. SaveFile and LoadFile go through the eight BigConfig
' groups in the same order. Groups are found by element name, but the entries inside a group are
' matched by position, so each ConfigList must keep its order between saving and loading. Both
' file methods toggle the open form fr, so a form must be open before either runs.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Xml
Imports NorleNix

Public Class HAT828
    Inherits Common


    ''' <summary>
    ''' When ifSetContrName is False the shared configuration name is left as it was; otherwise
    ''' _Name replaces it, and SaveFile later writes that name as ConName.
    ''' </summary>
    Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName Then
            Common.ContrConfigName = _Name
        End If
        Initvalue_828.SetInitvalue()


        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""
        Mod_SersorPoint.Initial_CurvePoint()


        ComCmd.ReadUcode = True


        ' Points the active input and output tables at their NoSync variants; the C, TW and E
        ' pairs are switched together.
        Input_C = Input_NoSync_C
        Input_TW = Input_NoSync_TW
        Input_E = Input_NoSync_E

        Output_C = Output_NoSync_C
        Output_TW = Output_NoSync_TW
        Output_E = Output_NoSync_E


        Config_string.控制器描述1 = ""
        Config_string.控制器描述2 = ""

    End Sub
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        ' Clearing first means a repeated call rebuilds the tree rather than adding a second copy
        ' of every node.
        TV.Nodes.Clear()

        ' Language 0 shows simplified Chinese, 2 traditional Chinese, and any other value English.
        ' In every branch the first argument, the node key, stays the simplified Chinese name that
        ' TreeViewEvents switches on; only the display text changes.
        Select Case (Language)
            Case 0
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

                End With

                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "选项")
                    .Add("延时", "延时")
                    .Add("电压", "电压")
                    .Add("频率", "频率")
                End With

                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "开关设置")
                    .Add("同步", "同步设置")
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
                    ' Key 数据分析 is what selects Frm_DataAnalysis, while the text shown is the black
                    ' box label, so the text can change without touching TreeViewEvents.
                    .Add("数据分析", "黑匣子记录")
                End With


                TV.Nodes.Add("模块校准", "模块校准")
                With TV.Nodes("模块校准").Nodes
                    .Add("日期/时间及累计数据", "日期/时间及累计数据")
                    .Add("通信设置", "通信设置")
                End With

            Case 2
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
                End With

                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "選項")
                    .Add("延时", "延時")
                    .Add("电压", "電壓")
                    .Add("频率", "頻率")
                End With

                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "開關設置")
                    .Add("同步", "同步設置")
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

            Case Else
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
                End With

                With TV.Nodes("模块配置").Nodes("交流设置").Nodes
                    .Add("选项", "Options")
                    .Add("延时", "Delay")
                    .Add("电压", "Voltage")
                    .Add("频率", "Frequency")
                End With

                With TV.Nodes("模块配置").Nodes("开关设置").Nodes
                    .Add("开关", "Switch")
                    .Add("同步", "Sync")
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

        TV.ExpandAll()

        ' Selects the first root, 模块配置, whose key TreeViewEvents maps to Frm_Module.
        TV.SelectedNode = TV.Nodes(0)
    End Sub

    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Only one child form is open at a time: the previous one is closed and dropped before the
        ' next is built.
        If fr IsNot Nothing Then
            fr.Close()
            fr = Nothing
        End If
        TopLable.Text = e.Node.Text

        ' A parent node opens the same form as its first child, e.g. 交流设置 and 选项 both give
        ' Frm_GenAC_Option.
        Select Case e.Node.Name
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
                ' The three combined-output nodes share one form class; the Tag string carries
                ' which pair, 1-2, 3-4 or 5-6, was chosen.
                fr = New Frm_Out_Relay_Com
                fr.Tag = "1-2"
            Case "自定义组合输出3-4"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "3-4"
            Case "自定义组合输出5-6"
                fr = New Frm_Out_Relay_Com
                fr.Tag = "5-6"
            Case "模块监控", "实时监控"
                fr = New frmWatch828
            Case "电力监控1"
                fr = New Frm_Power_828
            Case "电力监控2"
                fr = New Frm_Power_828_2
            Case "历史记录"
                fr = New Frm_Event
            Case "数据分析"
                fr = New Frm_DataAnalysis
            Case "模块校准", "日期/时间及累计数据"
                fr = New Frm_DateTime
            Case "通信设置"
                fr = New Frm_Communication
            Case "数据校准"
                fr = New frm_Adjust
        End Select
        ' A key with no matching Case leaves fr Nothing, so nothing is shown.
        If fr Is Nothing Then Exit Sub
        fr.Text = e.Node.Text
        fr.AutoScroll = True
        ' The maximized child fills the main window; sizing it to its content as well never settles
        ' under Mono (the layout repeats without end), so it does not size itself.
        fr.AutoSize = False
        fr.AutoSizeMode = AutoSizeMode.GrowAndShrink
        ' Shown as a maximized MDI child of Frm_MDI with no control box, so forms are switched
        ' through the tree and not closed by the user.
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = System.Windows.Forms.FormWindowState.Maximized
        fr.Show()
    End Sub


    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim ii As Integer = 0
        Dim result As Boolean = False

        ' The name needs at least five characters, one before the four-character extension. Mid
        ' takes the last four, e.g. "a.HGM" has length 5, Mid from position 2 gives ".HGM", and
        ' LCase makes it match; any other extension returns False without writing.
        If Len(FileName) < 5 Then
            Return False
        End If
        If LCase(Mid(FileName, Len(FileName) - 3, 4)) <> ".hgm" Then
            Return result
        End If
        ' ReadValueFlag is cleared and the open form disabled then re-enabled before writing; fr
        ' must not be Nothing here or this throws.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True
        Dim wSet As New XmlWriterSettings()
        wSet.Indent = True
        ' Controller holds Info and Config; Config holds one element per BigConfig group, named by
        ' its Name, followed by Strs with the two descriptions and PicData. Controller is left
        ' open and is closed when the writer is disposed.
        Using writer As XmlWriter = XmlWriter.Create(FileName, wSet)
            writer.WriteStartElement("Controller")
            writer.WriteStartElement("Info")
            writer.WriteElementString("Version", Application.ProductVersion)
            writer.WriteElementString("ConName", ContrConfigName)
            ' Stored as 1 or 0; LoadFile reads it back by comparing the number with 1.
            writer.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword = True, 1, 0))
            writer.WriteEndElement()

            writer.WriteStartElement("Config")

            writer.WriteStartElement(BigConfig_2000.Name)
            ii = 0
            ' Entries are numbered N0001, N0002 and on from 1 within each group; LoadBigConfig
            ' restores them by child order, so these names are not read back.
            For Each mc As Config In BigConfig_2000.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next

            writer.WriteEndElement()

            ' Groups are written in the order LoadFile reads them, 2000 up to 3400 in steps of
            ' 200.
            writer.WriteStartElement(BigConfig_2200.Name)
            ii = 0
            For Each mc As Config In BigConfig_2200.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next

            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2400.Name)
            ii = 0
            For Each mc As Config In BigConfig_2400.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2600.Name)
            ii = 0
            For Each mc As Config In BigConfig_2600.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_2800.Name)
            ii = 0
            For Each mc As Config In BigConfig_2800.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3000.Name)
            ii = 0
            For Each mc As Config In BigConfig_3000.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3200.Name)
            ii = 0
            For Each mc As Config In BigConfig_3200.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement(BigConfig_3400.Name)
            ii = 0
            For Each mc As Config In BigConfig_3400.ConfigList

                ii += 1
                writer.WriteStartElement("N" & ii.ToString("0000"))
                writer.WriteAttributeString("Value", mc.IndataValue)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()
            writer.WriteStartElement("Strs")
            writer.WriteStartElement("Description1")
            writer.WriteAttributeString("Value", Config_string.控制器描述1)
            writer.WriteEndElement()
            writer.WriteStartElement("Description2")
            writer.WriteAttributeString("Value", Config_string.控制器描述2)
            writer.WriteEndElement()
            writer.WriteStartElement("PicData")
            Dim sb As New System.Text.StringBuilder
            ' Each picture entry becomes exactly six hex digits: Val, then Hex, left-padded with
            ' zeros and cut to the rightmost six, e.g. "255" gives "FF" then "0000FF". A
            ' 3840-entry list gives the 23040-character string that LoadFile slices back.
            For Each cItemStr As String In PicDefine.ListPicDataStr
                cItemStr = Hex(Val(cItemStr))
                cItemStr = "000000" & cItemStr
                cItemStr = Right(cItemStr, 6)
                sb.Append(cItemStr)
            Next
            writer.WriteStartElement("N001")
            writer.WriteAttributeString("Value", sb.ToString())
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.Flush()
            ' result becomes True only after every element is written; an exception while writing
            ' leaves SaveFile as an exception, not as False.
            result = True
        End Using ' 自动调用Dispose方法
        Return result
    End Function

    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean

        Dim doc As New XmlDocument
        Try
            ' With no resolver, Load does not fetch external DTDs or entities named in the file.
            doc.XmlResolver = Nothing
            doc.Load(FileName)
            ' The password flag element is required: when it is missing the Nothing node throws,
            ' the outer Catch returns False, and no configuration is loaded.
            Dim mNode_IFWriteContrPassword As XmlNode = doc.SelectSingleNode("//IFWriteContrPassword")
            ' Any value other than 1, including non-numeric text that Val reads as 0, gives False.
            IFWriteContrPassword = IIf(Val(mNode_IFWriteContrPassword.InnerText) = 1, True, False)

            ' Same order as SaveFile; a group missing from the file keeps its current values.
            LoadBigConfig(BigConfig_2000, doc)
            LoadBigConfig(BigConfig_2200, doc)
            LoadBigConfig(BigConfig_2400, doc)
            LoadBigConfig(BigConfig_2600, doc)
            LoadBigConfig(BigConfig_2800, doc)
            LoadBigConfig(BigConfig_3000, doc)
            LoadBigConfig(BigConfig_3200, doc)
            LoadBigConfig(BigConfig_3400, doc)


            ' Descriptions are optional: a missing element is ignored and the old text stays,
            ' though Description1 may already be replaced when only Description2 is absent.
            Try
                Config_string.控制器描述1 = doc.SelectSingleNode("//Description1").Attributes("Value").Value
                Config_string.控制器描述2 = doc.SelectSingleNode("//Description2").Attributes("Value").Value

            Catch ex As Exception

            End Try

            ' The picture list is emptied even when the file has no PicData, so a later SaveFile
            ' then writes an empty picture value.
            PicDefine.ListPicDataStr.Clear()
            Dim pNode As XmlNode = doc.SelectSingleNode("//PicData")
            Dim pItem As String = ""
            If pNode IsNot Nothing Then
                ' Only the first child of PicData, N001 as SaveFile writes it, is read.
                pItem = pNode.ChildNodes(0).Attributes("Value").Value
            End If
            isLoadPicture = False
            ' Shorter strings leave the current picture in place and isLoadPicture False. Longer
            ' ones must hold 3840 six-digit groups, 23040 characters; fewer makes Substring throw
            ' and the whole load return False.
            If pItem.Length > 5000 Then
                For j As Double = 0 To 3839
                    ' Group j starts at character j*6, e.g. j = 2 reads characters 12 to 17.
                    PicDefine.ListPicDataStr.Add(CUInt("&H" & pItem.Substring(CInt((j * 6)), 6)))
                Next
                '以上为将文本转为十六进制数，共为 6*3840个
                '240*128/8
                Dim pImage As Bitmap = New Bitmap(240, 128)
                ' The flat list is laid out page by page: entry ii = i*240 + j becomes PicData(i,
                ' j), so page 1, column 0 is entry 240. CByte throws for entries above 255, which
                ' the outer Catch turns into False.
                Dim ii As Integer = 0
                For i As Double = 0 To 15
                    For j As Integer = 0 To 239
                        PicDefine.PicData(CInt(i), j) = CByte(PicDefine.ListPicDataStr(ii))
                        ii += 1
                    Next
                Next

                Dim b As Byte
                Try
                    '双循环恢复数据

                    For i As Double = 0 To 15
                        ' Each byte is a vertical strip of eight pixels: bit h of page i, column j
                        ' is pixel row i*8 + h, so 16 pages of 8 rows fill the 128-pixel height.
                        ' E.g. byte 5 at page 2, column 10 blackens rows 16 and 18 of that column.
                        For j As Integer = 0 To 239
                            For h As Integer = 0 To 7
                                b = PicDefine.PicData(CInt(i), j)
                                If BitDataN(b, h) Then
                                    pImage.SetPixel(j, CInt(i * 8 + h), Color.Black) '将相应的象素点设置为黑色
                                Else
                                    pImage.SetPixel(j, CInt(i * 8 + h), Color.White) '将相应的象素点设置为白色
                                End If
                            Next
                        Next
                    Next
                    ' The new bitmap goes into both fields before the old ones are disposed; the
                    ' second Dispose is skipped when both fields held the same image, so it is not
                    ' disposed twice.
                    Dim oldPic As Image = userPagePic, oldDefPic As Image = PicDefine.userPagePic
                    userPagePic = pImage
                    PicDefine.userPagePic = pImage
                    isLoadPicture = True
                    If oldPic IsNot Nothing Then oldPic.Dispose()
                    If oldDefPic IsNot Nothing AndAlso oldDefPic IsNot oldPic Then oldDefPic.Dispose()
                Catch ex As Exception
                    ' A bitmap not yet installed is released here; once installed it stays in use.
                    If Not isLoadPicture Then pImage.Dispose()
                End Try

            End If

            ' ReadValueFlag is set again and the form toggled only after a successful load; each
            ' failure returns before this.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True

        Catch ex As Exception
            Return False
        Finally
            doc = Nothing
        End Try


    End Function

    ''' <summary>
    ''' Tests bit d1 of D, counting from 0 at the lowest bit: D = 5, d1 = 2 gives 5 &gt;&gt; 2 = 1,
    ''' And 1 = 1, so True; d1 = 1 gives 2 And 1 = 0, so False.
    ''' </summary>
    Public Function BitDataN(ByVal D As UShort, ByVal d1 As UShort) As Boolean
        Return IIf(((D >> d1) And &H1) = 1, True, False)
    End Function

    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim j As Integer = 0
        ' The group element is searched anywhere in the document by name; a file without it leaves
        ' this group untouched.
        Dim tnode As XmlNode = xmlDoc.SelectSingleNode("//" & BigCon.Name)
        If tnode Is Nothing Then
            Exit Sub
        End If
        ' Children are matched to ConfigList by position, not by their N-number names; when there
        ' are fewer children, the later entries keep their current values, and Val gives 0 for
        ' non-numeric text.
        For Each tn As XmlNode In tnode.ChildNodes
            BigCon.ConfigList(j).IndataValue = Val(tn.Attributes("Value").Value)

            j += 1
        Next

    End Sub

    Public Overrides Sub Main_Cycle()
        ' The shared base cycle runs first, then this model's WorkMain_828.Main_BigCycle, on each
        ' call.
        MyBase.Main_Cycle()
        Call WorkMain_828.Main_BigCycle()
    End Sub

    Public Overrides Function ConvertConfigFile(Filename As String, tempStr As String) As Boolean

    End Function
End Class
