''' <summary>
''' 界面文字表。输入口/输出口功能、逐级投切控制方式、投切失败动作、传感器曲线类型：仓库中无本机型名称表，显示选项号。
''' 信息提示取自 002 的 Parameter（同一顺序），其后为本机型模块另用的提示（无文字处显示其名）。
''' </summary>
Module ParaSet_860S01
    ''' <summary>
    ''' Each option table comes as three parallel arrays: simplified Chinese (_C), traditional
    ''' Chinese (_TW) and English (_E). All three are indexed by the same option number, so they
    ''' must keep the same length and order.
    ''' </summary>
    Public BreakAction_C() As String = New String(1) {"警告报警", "故障报警"}
    Public BreakAction_TW() As String = New String(1) {"警告報警", "故障報警"}
    Public BreakAction_E() As String = New String(1) {"Warn Alarm", "Fault Alarm"}
    Public Input_Type_C() As String = New String(1) {"闭合有效", "断开有效"}
    Public Input_Type_TW() As String = New String(1) {"閉合有效", "斷開有效"}
    Public Input_Type_E() As String = New String(1) {"Close to Activate", "Open to Activate"}
    '输入口功能（编号 0-127）、输出口功能（编号 0-159）
    Public Input_C() As String = Numbers(128)
    ''' <summary>
    ''' Arrays are reference types, so Input_TW and Input_E name the very same array as Input_C, and
    ''' a write through one name shows in all three. Module fields initialise in textual order, so
    ''' Input_C must stay declared above these lines or they would receive Nothing.
    ''' </summary>
    Public Input_TW() As String = Input_C
    Public Input_E() As String = Input_C
    Public Output_C() As String = Numbers(160)
    ''' <summary>
    ''' Output_TW and Output_E share the one array built for Output_C, so the option numbers are
    ''' identical in every language.
    ''' </summary>
    Public Output_TW() As String = Output_C
    Public Output_E() As String = Output_C
    ''' <summary>
    ''' These option lists hold only the option numbers as text, the same for every language, so the
    ''' _TW and _E names below point at this same array.
    ''' </summary>
    Public 逐级投切控制方式_C() As String = {"0", "1"}
    Public 逐级投切控制方式_TW() As String = 逐级投切控制方式_C
    Public 逐级投切控制方式_E() As String = 逐级投切控制方式_C
    Public Action_C() As String = {"0", "1"}
    Public Action_TW() As String = Action_C
    Public Action_E() As String = Action_C
    '传感器曲线类型：0 无曲线，1 固定曲线，2 自定义曲线
    Public Temperature_C() As String = {"0", "1", "2"}
    ''' <summary>
    ''' Temperature_TW and Temperature_E share the Temperature_C array, so index 2 reads "2" in any
    ''' language.
    ''' </summary>
    Public Temperature_TW() As String = Temperature_C
    Public Temperature_E() As String = Temperature_C

    ''' <summary>
    ''' Builds n labels formatted with at least two digits. For n = 128 it gives "00", "01" … "09",
    ''' "10" … "127", and 3-digit numbers beyond 99 are not cut. It is called only from the field
    ''' initialisers above.
    ''' </summary>
    Private Function Numbers(ByVal n As Integer) As String()
        Dim s(n - 1) As String
        For i = 0 To n - 1
            s(i) = Format(i, "00")
        Next
        Return s
    End Function

    ''' <summary>
    ''' Element k is the text for info_Text member k, so inserting or moving a string shifts every
    ''' later message. For example, info_Text.误差太大_不能写入 is 14 and selects "误差太大,不能写入！". A "…" &amp;
    ''' vbCrLf &amp; "…" join builds one element whose message spans two lines, not two elements.
    ''' </summary>
    Public info_Text_C() As String = {"通讯失败！", "读取数据失败！", "写入数据失败！", "文件类型错误！", _
    "打开文件时出错！", "提示", "警告", "错误", "读取配置完成！", "模块配置写入完成！", "未连接", "已连接", "此次操作将会从模块中彻底删除所" & vbCrLf & "有的事件日志，你确信这样做吗？", _
      "字符不存在,请选用其它字符！", "误差太大,不能写入！", " 故 障 报 警 ", " 警 告 报 警 ", " 跳 闸 报 警 ", "关于", _
      "同样的设置已经存在输入口", "确认将配置写入模块？非专业人员请勿操作！", _
  "密码输入不一致！", "应用程序已打开", "你确信退出HAT800吗?", "密码错误或无权操作!", "文件保存成功", "文件保存失败", "保存", "此次操作将新建模块,你确信这样做吗?", "打印发生错误!", "打印完毕!", "读历史记录成功", "读历史记录失败", "清除历史记录失败!", "清除历史记录成功!", "没有要保存的内容!", "保存历史记录成功!", _
  "通讯已连接，是否读取配置?", "缺少字库文件,请与厂家联系!", "输入控制器描述", "控制器型号错误", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替"}
    ''' <summary>
    ''' The traditional Chinese table is indexed by the same info_Text members, so a message added
    ''' to one table needs the same position here.
    ''' </summary>
    Public info_Text_TW() As String = {"通訊失敗！", "讀取數據失敗！", "寫入數據失敗！", "文件類型錯誤！", _
    "打開文件時出錯！", "提示", "警告", "錯誤", "讀取配置完成！", "模塊配置寫入完成！", "未連接", "已連接", "此次操作將會從模塊中徹底删除所" & vbCrLf & "有的事件日志，你確信這樣做嗎？", _
      "字符不存在,請選用其它字符！", "誤差太大,不能寫入！", " 故 障 報 警 ", " 警 告 報 警", " 跳 閘 報 警 ", "關于", _
      "同樣的設置已經存在輸入口", "確認將配置寫入模塊？非專業人員請勿操作！", _
  "密碼輸入不一致！", "應用程序已打開", "你確信退出HAT800嗎?", "密碼錯誤或無權操作!", "文件保存成功", "文件保存失敗", "保存", "此次操作將新建模塊,你確信這樣做嗎?", "打印發生錯誤!", "打印完畢!", "讀歷史記錄成功", "讀歷史記錄失敗", "清除歷史記錄失敗!", "清除歷史記錄成功!", "沒有要保存的內容!", "保存歷史記錄成功!", "通訊已連接，是否讀取配置?", "缺少字庫文件,請與廠家聯繫!", "輸入控制器描述", "控制器型號错误", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替"}
    ''' <summary>
    ''' The English table follows the same info_Text order. The vbCrLf joins here also make one
    ''' multi-line element each.
    ''' </summary>
    Public info_Text_E() As String = {"The communication failure!", _
  "Read data failure!", "The download data failure!", "Document type mistake!", _
  "Open the document come amiss!", "Info", _
  "Warn", "Error", "The data reads to complete", "The data writes in to complete", "COM Err", "COM OK", "This time operation will from delete all " & vbCrLf & "clearance logs thoroughly in the module, " & vbCrLf & "do you make sure to do like this?", _
    "Character does not exist, please choose other characters!", "The error is too big, can not write!", " Fault Alarm ", " Warn Alarm ", " ELRCTRICAL TRIP ", "About", _
    "The options already exist.", "You make sure config to write in the module? " & vbCrLf & "The not professional personnel pleases not the operation!", "Two input anticoincidence!", "Application is running ", _
  "Do you make sure to exit the HAT800?", "The password err or no power to operate!", "Save completely!", "Save failure", "Save", "This operation will create new file. Are you sure to do like this?", "Print completely!", "Print fail!", "Read eventlog completely.", "Read eventlog Fail!", "Clear eventlog failed!", "Clear eventlog completely!", "Nothing to save!", "Save eventlog completely!", _
  "Communication has been connected." & vbCrLf & "Read the configuration or not?", "The GB document doesn't exist,please contact the manufacturer!", "Controller Description", "Please select the suitable model", "写字库失败", "字库不正确是否重写字库", "字库超限", "恢复失败", "恢复成功", "清空字库失败", "清空字库成功", "用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替"}

    ''' <summary>
    ''' Members are numbered implicitly from 0 in declaration order and are used as indexes into the
    ''' info_Text_* arrays (frm_Adjust passes them to Common_860S01.Info). A member added in the
    ''' middle renumbers every later one.
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        严重故障
        一般告警
        跳闸报警
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        密码输入不一致
        应用程序已打开
        退出
        密码错误或无权操作
        文件保存成功
        文件保存失败
        保存
        新建
        打印发生错误
        打印完毕
        读历史记录成功
        读历史记录失败
        清除历史记录失败
        清除历史记录成功
        没有要保存的内容
        保存历史记录成功
        通讯已连接是否读取配置
        缺少字库文件_请与厂家联系
        输入控制器描述
        请选择正确的控制器型号
        写字库失败
        字库不正确是否重写字库
        字库超限
        恢复失败
        恢复成功
        清空字库失败
        清空字库成功
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
    End Enum
    'S3 电压情况（事件记录偏移 23），与 S1/S2 表同序
    Public Volt_status3_C() As String = {"S3正常鉴别", "S3异常鉴别", "S3电压正常", "S3电压无", "S3电压过高", "S3电压过低", "S3频率过高", "S3频率过低", "S3缺相", "S3逆相序"}
    ''' <summary>
    ''' Traditional Chinese form of Volt_status3_C, with the same index for the same status.
    ''' </summary>
    Public Volt_status3_TW() As String = {"S3正常鑒別", "S3异常鑒別", "S3電壓正常", "S3電壓無", "S3電壓過高", "S3電壓過低", "S3頻率過高", "S3頻率過低", "S3缺相", "S3逆相序"}
    ''' <summary>
    ''' English form of Volt_status3_C. A decoded S3 status value picks the same index in whichever
    ''' table the language selects.
    ''' </summary>
    Public Volt_status3_E() As String = {"S3 Normal Delay", "S3 Abnormal Delay", "S3 Normal", "S3 Inactive", "S3 Over Volt", "S3 Under Volt", "S3 Over Freq", "S3 Under Freq", "S3 Loss Of Phase", "S3 Phase Sequence Wrong"}
End Module
