Module Initvalue_861
    '2000-2032             控制器功能设定（3付）
    Public InitValue_Config_2000(32) As UInt16
    '2200-2228             系统参数设定1
    Public InitValue_Config_2200(28) As UInt16
    '2400-2416             系统参数设定2
    Public InitValue_Config_2400(16) As UInt16
    '2600-2622             系统参数设定3
    Public InitValue_Config_2600(22) As UInt16
    '2800-2834             输出设定
    Public InitValue_Config_2800(34) As UInt16
    '3000-3023             计量设定
    Public InitValue_Config_3000(23) As UInt16
    '3200-3261             校准模式
    Public InitValue_Config_3200(61) As UInt16
    '3400-3434             串口设定1 RS+Modbus参数
    Public InitValue_Config_3400(34) As UInt16
    '5000-5007             设置同步
    Public InitValue_Config_5000(7) As UInt16
    ''' <summary>
    ''' Fills every default array first, then builds the BigConfig blocks from them. Construction
    ''' must come after the filling, because each constructor receives the array as it stands at
    ''' that moment. Every element of every array is assigned here, so no default relies on the zero
    ''' an array starts with. The arrays are UInt16, so a literal above 65535 or below 0 will not
    ''' compile.
    ''' </summary>
    Public Sub SetInitvalue() 
        '2000 发电机频率
        InitValue_Config_2000(0) = 10
        ' In this block, the labels 2000 to 2015 each cover two consecutive words and 2016 covers
        ' only index 32. That gives 2 × 16 + 1 = 33 words.
        InitValue_Config_2000(1) = 5
        ' Lo 0 0~31, Hi 1 0~31
        '2001 市电频率 
        InitValue_Config_2000(2) = 10
        InitValue_Config_2000(3) = 5
        ' Mid 0 0~31, High 1 0~31
        '2002 G-U Phase
        InitValue_Config_2000(4) = 65535
        ' 65535 is the largest UInt16, the top of the 0~65535 range noted below.
        InitValue_Config_2000(5) = 65535
        ' Mid 0 0~65535, High 1 0~65535
        '2003 M-U Phase
        InitValue_Config_2000(6) = 0
        InitValue_Config_2000(7) = 2
        ' Mid 0 0~65535, High 1 0~65535
        '2004 电压脉率PULSE RATIO : X 1 0~4095
        InitValue_Config_2000(8) = 1
        InitValue_Config_2000(9) = 1
        ' Mid 0 0~65535 ,High 1 0~65535
        '2005 CT motor  电机变比电流 X 2 30/ 1=>8000/1
        InitValue_Config_2000(10) = 10000
        InitValue_Config_2000(11) = 100
        ' Mid 0 0~65535 ,High 1 0~65535
        '2006 The parallel state detection value (off max)  Y 2 5.0V~11.0V 10.5V
        InitValue_Config_2000(12) = 10500
        InitValue_Config_2000(13) = 1
        ' Mid 0 0~65535 ,High 1 0~65535
        'Y 2 5.0V~11.0V 10.5V
        '2007 Oil Pressure Low Alarm Blow 2 kpa~350kpa 120 kpa
        InitValue_Config_2000(14) = 120
        InitValue_Config_2000(15) = 115
        ' kpa
        '2008 Common Alarm Delay Normal open  Y 0 Normal open / Normal close
        InitValue_Config_2000(16) = 0
        InitValue_Config_2000(17) = 1
        '2009 Common Alarm Delay 2 0~240s  80 Seconds
        InitValue_Config_2000(18) = 80
        InitValue_Config_2000(19) = 85
        '2010 Common Alarm Delay Normal disable  Y 0 Normal disable / Normal enable
        InitValue_Config_2000(20) = 0
        InitValue_Config_2000(21) = 500
        '2011 AUX Alarm DELAY Normal close  Y 2 Normal open / Normal close
        InitValue_Config_2000(22) = 1
        InitValue_Config_2000(23) = 110
        '2012 Preheat Delay 2 0~240s  110 seconds
        InitValue_Config_2000(24) = 104
        InitValue_Config_2000(25) = 0
        '2013 Common Alarm Delay Normal close  2 3006 Normal open / Normal close
        InitValue_Config_2000(26) = 1
        InitValue_Config_2000(27) = 90
        '2014 Common Alarm Delay 2 0~240s  90 Seconds
        InitValue_Config_2000(28) = 96
        InitValue_Config_2000(29) = 0
        '2015 Battery Max And Min Value Volt 2 10V~40V   65535~20V             10~40V
        InitValue_Config_2000(30) = 65535
        InitValue_Config_2000(31) = 1
        ' high byte mid 0 0~65535 low byte mid 0 0~225
        '2016 GEN Max And Min Value  Avg 2 0~999   0~999
        InitValue_Config_2000(32) = 65535
        ' high byte mid 0 0~65535 low byte mid 0 0~255           
        '2200 1、系统时间日期初始化  0 
        InitValue_Config_2200(0) = 0
        ' 2、怠速上升延时   2 0 ~999S  步进1  50
        InitValue_Config_2200(1) = 50
        ' 3、怠速逼停延时   2 0 ~999S  步进1  50
        InitValue_Config_2200(2) = 50
        ' 4、仪表测量      2 1 正常测量   1 海水测量
        InitValue_Config_2200(3) = 1
        ' 5、中文/英文     2 1 CH / EN
        InitValue_Config_2200(4) = 1
        ' 6.1 低速台账        2 0 ~999
        InitValue_Config_2200(5) = 10
        ' 6.2                 0 0~0
        InitValue_Config_2200(6) = 10
        ' 7、查看电池台账                               
        InitValue_Config_2200(7) = 0
        '8、自恢复关机                  3
        InitValue_Config_2200(8) = 0
        ' Item numbers here do not match indices one-to-one. Items 8 and 11 span several words, so
        ' item 18 lands on index 28, the last of 29. Find a setting by its index, not by its item
        ' number.
        InitValue_Config_2200(9) = 0
        ' 9. 展开保护值量程 EXP PROT 2 50~100      90%    HD=90%  LD=90% 50~100
        InitValue_Config_2200(10) = 90
        InitValue_Config_2200(11) = 0
        '  10. 液晶灰度 0 0 ~95
        InitValue_Config_2200(12) = 0
        '  11、震动按钮    3  2~40S
        InitValue_Config_2200(13) = 5
        InitValue_Config_2200(14) = 20
        InitValue_Config_2200(15) = 5
        ' 12. 按键声  2 2 	Y 0 禁止   1 使能
        InitValue_Config_2200(16) = 0
        InitValue_Config_2200(17) = 0
        ' 13. 册封金额  0 0 ~9999满
        InitValue_Config_2200(18) = 120
        InitValue_Config_2200(19) = 6
        ' 14. 参数锁定    Y 1	0	01 解锁   00 锁定
        InitValue_Config_2200(20) = 1
        InitValue_Config_2200(21) = 0
        ' 15. 用户开锁    Y 1	0	0或1或2 锁上了
        InitValue_Config_2200(22) = 0
        InitValue_Config_2200(23) = 0
        ' 16.粮仓液位            A00、A01、A10、A11(0~1)  
        InitValue_Config_2200(24) = 0
        InitValue_Config_2200(25) = 70
        ' 17.报警点时间        1 0~999 
        InitValue_Config_2200(26) = 200
        InitValue_Config_2200(27) = 0
        ' 18.误报警点时间        1 0~999 5
        InitValue_Config_2200(28) = 0

        '2400     司机操作 
        ' 1、预热输出启动   Y 1 0/禁止:1/使能
        InitValue_Config_2400(0) = 1
        ' 2、加热器打开时间 1 Z  5分钟 OFF / 5---720分钟， 步进为5分钟
        InitValue_Config_2400(1) = 5
        ' 3、预热气缸温度   1 1-255摄氏度  0 摄氏度
        InitValue_Config_2400(2) = 0
        ' 4、主令延时上升 2 1-999秒 60秒  1-999, 0=Off
        InitValue_Config_2400(3) = 720
        ' 5、主令延时停机   2 1-999秒 120秒  1-999, 0=Off
        InitValue_Config_2400(4) = 720
        ' 6、主令延时断开 2 1-999秒 120秒  1-999, 0=Off
        InitValue_Config_2400(5) = 120
        ' 7、充电间隔时间开始      2 0~999 0~999, 0=Off
        InitValue_Config_2400(6) = 65535
        ' 8、充电间隔时间持续 2 0~999 0~999, 0=Off
        InitValue_Config_2400(7) = 65535
        ' 9、充电间隔时间开始      2 Y 2 电压/输入:2/本机发电  
        InitValue_Config_2400(8) = 0
        ' Items 9 to 12 take two words each and item 13 takes one, so item 13 is index 16, the
        ' last of 17.
        InitValue_Config_2400(9) = 0
        ' 10、怠速/升速值怠速/升速值 2 1-99.9Hz  33Hz  0-99.9Hz
        InitValue_Config_2400(10) = 100
        InitValue_Config_2400(11) = 105
        ' 11、调节开始时间 2 1-999秒 60秒  0-999
        InitValue_Config_2400(12) = 60
        InitValue_Config_2400(13) = 0
        ' 12、暖机时间  1-999秒250秒  0-999
        InitValue_Config_2400(14) = 300
        InitValue_Config_2400(15) = 295
        ' 13、停机时长  2 0-999秒 60秒  0-999
        InitValue_Config_2400(16) = 60
        ' 2600 12、无市电自动启动   2 0	0	0=禁止 1=启用
        '       13. 备机功能使能                                               Y 1	0	0：禁用备机功能；1：启用备机功能
        '                                                                                          开机时指示灯全亮，液晶上方指示灯依次循环闪烁；自动时，发电指示灯闪烁，正常工作时返回上一页面
        InitValue_Config_2600(0) = 0
        InitValue_Config_2600(1) = 0
        ' 14. 优先 	1	0	0: 优先显示市电；1：优先显示发电
        InitValue_Config_2600(2) = 0
        ' 15. 第二页中部   高速速率
        InitValue_Config_2600(3) = 1
        InitValue_Config_2600(4) = 1
        ' 16.蜂鸣时间   2 1-999s  3-999秒
        InitValue_Config_2600(5) = 0
        InitValue_Config_2600(6) = 0
        ' 17电压相位   Y 2	0-4095  4095=禁用  = RATE * G-U Phase 2001/4096
        InitValue_Config_2600(7) = 30
        ' 4095 is 2^12 − 1, the top of the 0-4095 range in the comment above.
        InitValue_Config_2600(8) = 4095
        ' 18.第二页底部 2 0~65535 0~65535, 65535=禁用  发电 GE
        InitValue_Config_2600(9) = 65535
        InitValue_Config_2600(10) = 65535
        ' Mid 0 0~65535 ,High 1 0~65535
        ' 19.频率在单位(Hz)  2 0~65535 0~65535, 65535=禁用 Hz
        ' Mid 0 0~65535 ,High 1 0~65535
        InitValue_Config_2600(11) = 65535
        InitValue_Config_2600(12) = 65535
        ' 20.转速在单位(转) 2 0~65535 0~65535, 65535=禁用 Hz Rpm
        InitValue_Config_2600(13) = 65535
        InitValue_Config_2600(14) = 65535
        ' 21、充电间隔时间持续 2 0~999 0~999, 0=Off
        'Mid 0 0~255 , High 1 0~255
        InitValue_Config_2600(15) = 4095
        InitValue_Config_2600(16) = 0
        ' 22.机油温度上次维修日期   2 0-4095  0
        InitValue_Config_2600(17) = 0
        ' Indices 17 to 21 all sit under item 22. Item 23 is the final word, index 22, which makes
        ' 23 words in all.
        InitValue_Config_2600(18) = 1
        InitValue_Config_2600(19) = 1
        InitValue_Config_2600(20) = 0
        InitValue_Config_2600(21) = 0
        ' 23、睡眠值   3  5~999	30H	1	Y					自动关机仪表数据
        InitValue_Config_2600(22) = 30

        '2800   输出设定
        ' 1、警示灯设定1:报警/2:关机   1 3700 	1						
        InitValue_Config_2800(0) = 1
        ' 2、启动尝试延时以秒计
        InitValue_Config_2800(1) = 500
        ' 3、停止延时  2 0~9999秒 500秒  以秒计
        InitValue_Config_2800(2) = 500
        ' 4、市电脱扣延时    2 0~9999秒 500秒						0~9999, 步进为1秒
        InitValue_Config_2800(3) = 500
        ' 5.电压/电机变比 2 0-65535 UR + 65535*UH =  28775	8000
        InitValue_Config_2800(4) = 8000
        InitValue_Config_2800(5) = 8000
        'm 电压/电机变比
        ' 6. 启动尝试模式        Bit0 1：继电器最后一次输出    bit00:第一组 bit000:备机模式
        InitValue_Config_2800(6) = 1
        '7 故障停机/工作停机
        InitValue_Config_2800(7) = 120

        ' 7、电流/电压比率   X 2 0	0 	0
        InitValue_Config_2800(8) = 0
        InitValue_Config_2800(9) = 0
        ' 8.电压持续时间          2 0~9999 10     0~9999, 步进为1秒    ??
        InitValue_Config_2800(10) = 10
        InitValue_Config_2800(11) = 36
        ' 9.绝缘故障设定（%）    2 0-100 35
        InitValue_Config_2800(12) = 0
        InitValue_Config_2800(13) = 300
        ' 10.0置台账 0 	 	日期 月 年
        InitValue_Config_2800(14) = 65535
        InitValue_Config_2800(15) = 65535
        InitValue_Config_2800(16) = 65535
        ' 11. 滤波间隔 0.1  2 0-2000(0.1S) 10
        InitValue_Config_2800(17) = 0
        ' 12.驻车速度下限（单位：Km/h） 	1 	50km/h 侧翻角度上下限
        InitValue_Config_2800(18) = 90
        InitValue_Config_2800(19) = 5
        ' 13.右偏角度上下限 	2 	1 Z 	Ag Â°
        InitValue_Config_2800(20) = 100
        InitValue_Config_2800(21) = 1
        ' 14.左偏角度上下限 	2 	1 Z 	-Ag Â°
        InitValue_Config_2800(22) = 0
        InitValue_Config_2800(23) = 50
        ' 15.惯性发电机欠压 	2 	1 km/h 侧翻惯性系数
        InitValue_Config_2800(24) = 5
        InitValue_Config_2800(25) = 3
        ' 17. 燃气泄漏    Y 2 0	0	0	禁止/使能						上水温上下限
        InitValue_Config_2800(26) = 0
        InitValue_Config_2800(27) = 65535
        ' 18.机油温度上限  4 0-65535 65535) 1005 ℃
        InitValue_Config_2800(28) = 65535
        ' 19.机油温度下限  4 0-65535 65535) 0 ℃
        InitValue_Config_2800(29) = 65535
        ' 19.1...  4 0-65535 65535) 0 ℃
        InitValue_Config_2800(30) = 0
        ' 20.转向超时  2 1-999 	20 small steppers
        InitValue_Config_2800(31) = 20
        'D1 
        InitValue_Config_2800(32) = 18
        'D2  9000
        InitValue_Config_2800(33) = 5
        ' 21 D1启停模式   Bit0 1	0	0:二合位 1:四合位
        InitValue_Config_2800(34) = 0

        '3000 计量设定
        'Mid 0 0~255 , High 1 0~255
        ' 1 超速上限设定 Y SPEED ON 2 1845 23rpm / 8Hz 1552
        InitValue_Config_3000(0) = 30
        ' Items 1 to 12 take two words each: 12 × 2 = 24 words, indices 0 to 23.
        InitValue_Config_3000(1) = 0
        ' 2 超速上限延时 2 0-60秒 0 
        InitValue_Config_3000(2) = 31
        InitValue_Config_3000(3) = 0
        ' 3 超速下限设定  23rpm / 8Hz
        InitValue_Config_3000(4) = 32
        InitValue_Config_3000(5) = 0

        '4 超速下限延时  2 0-60秒 0 超速下限延时 0~60秒
        InitValue_Config_3000(6) = 1
        InitValue_Config_3000(7) = 0
        '5 欠速上限设定      23rpm / 8Hz  1552
        InitValue_Config_3000(8) = 0
        InitValue_Config_3000(9) = 0
        '6 欠速上限延时  2 0-60秒 0  0~60秒
        InitValue_Config_3000(10) = 0
        InitValue_Config_3000(11) = 0
        '7 欠速下限设定  2 0-6200rpm / 0~200Hz 706.5rpm / 23Hz	0 
        InitValue_Config_3000(12) = 0
        InitValue_Config_3000(13) = 0
        '8 欠速下限延时  2 0-60秒 0  0~60秒
        InitValue_Config_3000(14) = 0
        InitValue_Config_3000(15) = 0
        '9 超频上限设定  2 0-20000 5.5Hz 	1500 承载二极管
        InitValue_Config_3000(16) = 0
        InitValue_Config_3000(17) = 0
        '10 过载保护时间 或 超频上限延时  2 0-60秒 0 	
        InitValue_Config_3000(18) = 0
        InitValue_Config_3000(19) = 0
        '11 欠频下限设定  2 0-20000 74.3Hz 	1738
        InitValue_Config_3000(20) = 0
        InitValue_Config_3000(21) = 0
        '12 欠频下限延时 	2 0-60秒 0 
        InitValue_Config_3000(22) = 0
        InitValue_Config_3000(23) = 0
        '后面的初值都是0

        '3200 校准测试参数解析优化 Water Temperature 2 350 1000
        '1 A001  2 33 595 595
        InitValue_Config_3200(0) = 0
        ' Most items take two words. Item 21 and the battery resolution word take one each
        ' (indices 44 and 45), and item 28 ends at index 61, giving 62 words.
        InitValue_Config_3200(1) = 34
        ' constant calibration value A002  2 35 19565 19565
        InitValue_Config_3200(2) = 0
        InitValue_Config_3200(3) = 35

        '3、protect calibration value A010 2 36 19786 19786
        InitValue_Config_3200(4) = 0
        InitValue_Config_3200(5) = 36
        ' 4、A011  2 37 19801 19801
        InitValue_Config_3200(6) = 0
        InitValue_Config_3200(7) = 37
        ' 5、A190 电压校准 2 94 0 0
        InitValue_Config_3200(8) = 0
        InitValue_Config_3200(9) = 94
        ' 6、A191 电流校准 2 95 0 0
        InitValue_Config_3200(10) = 0
        InitValue_Config_3200(11) = 95
        ' 7、密码设置 0	0	0		
        InitValue_Config_3200(12) = 0
        InitValue_Config_3200(13) = 11
        ' 7.1固件升级密码 2 32	0 	0	固件升级密码 高低位
        InitValue_Config_3200(14) = 1
        InitValue_Config_3200(15) = 32
        ' 固件备份下载不可以更换
        ' 7.2固件备份下载密码 2 0	0 	0	
        InitValue_Config_3200(16) = 0
        InitValue_Config_3200(17) = 0
        ' 8、市电频率系数 2 0	0
        InitValue_Config_3200(18) = 0
        InitValue_Config_3200(19) = 0
        ' 9发电频率系数 2 0	0
        InitValue_Config_3200(20) = 0
        InitValue_Config_3200(21) = 0
        ' 10发电机端电压系数  2 0 0
        InitValue_Config_3200(22) = 0
        InitValue_Config_3200(23) = 0
        ' 11发电机端电压失调 2 0 0
        InitValue_Config_3200(24) = 0
        InitValue_Config_3200(25) = 0
        ' 12发电机端零线电压系数   2 0 0
        InitValue_Config_3200(26) = 0
        InitValue_Config_3200(27) = 23
        ' 13发电机端零线电压失调 2 0 0
        InitValue_Config_3200(28) = 0
        InitValue_Config_3200(29) = 25
        ' 14电源端电压系数   2 0 0
        InitValue_Config_3200(30) = 1
        InitValue_Config_3200(31) = 0
        ' 15电源端电压失调 2 0 0 
        InitValue_Config_3200(32) = 0
        InitValue_Config_3200(33) = 0
        ' 16电源端零线电压系数 2 0 0
        InitValue_Config_3200(34) = 0
        InitValue_Config_3200(35) = 0
        ' 17电源端零线电压失调 2 0 0 
        InitValue_Config_3200(36) = 0
        InitValue_Config_3200(37) = 0
        ' 18 A相电流系数   2 0 0
        InitValue_Config_3200(38) = 0
        InitValue_Config_3200(39) = 0
        '19  B相电流系数   2 0 0 
        InitValue_Config_3200(40) = 0
        InitValue_Config_3200(41) = 0
        '20 C相电流系数   2 0 0 
        InitValue_Config_3200(42) = 0
        InitValue_Config_3200(43) = 0
        '21 电池电压系数   1 0 0 
        InitValue_Config_3200(44) = 0
        ' 电池电压分辨率 1 0 0 
        InitValue_Config_3200(45) = 0
        '22 30-00 0 0 
        InitValue_Config_3200(46) = 0
        InitValue_Config_3200(47) = 0
        '23 水温调整 1 0 0 
        InitValue_Config_3200(48) = 0
        InitValue_Config_3200(49) = 0
        '24 有功功率系数   2 0 0
        InitValue_Config_3200(50) = 0
        InitValue_Config_3200(51) = 0
        ' 24.1有功功率失调 2 0 0	
        InitValue_Config_3200(52) = 0
        InitValue_Config_3200(53) = 0
        ' 25 无功功率系数   2 0 0
        InitValue_Config_3200(54) = 0
        InitValue_Config_3200(55) = 0
        ' 26无功功率失调 2 0 0
        InitValue_Config_3200(56) = 0
        InitValue_Config_3200(57) = 0
        ' 27视在功率系数   2 0 0
        InitValue_Config_3200(58) = 0
        InitValue_Config_3200(59) = 0
        ' 28视在功率失调 2 0 0
        InitValue_Config_3200(60) = 0
        InitValue_Config_3200(61) = 0

        '3400、串口设定1 RS+Modbus参数
        '1、控制器1地址 2 1-255 254 地址高字节1—255 ， 低字节0—255
        InitValue_Config_3400(0) = 0
        ' Items 1 to 8 take index pairs 0..13, so item 9 starts at index 14.
        InitValue_Config_3400(1) = 1
        '2、波特率设定 2 1200；2400；4800；9600；14400；19200；28800；38400；57600	7=38400bps
        InitValue_Config_3400(2) = 0
        InitValue_Config_3400(3) = 1234
        ' 3、校验设定      2 0	0	0: None ; 1: 奇数; 2: 偶[数
        InitValue_Config_3400(4) = 65535
        InitValue_Config_3400(5) = 2
        ' 4、停止位设定    2 1	0	0-65535 65535=1  高字节=2低字节=1
        InitValue_Config_3400(6) = 1
        InitValue_Config_3400(7) = 0
        ' 5、连接初始化 0	0		不用管
        '6、应答延时  2 0-1000 0-1000单位为10ms, 0	0
        InitValue_Config_3400(8) = 2
        InitValue_Config_3400(9) = 1
        ' 7、拨码开关地址拨码  2 65535=禁用  0~255 0	0
        InitValue_Config_3400(10) = 0
        InitValue_Config_3400(11) = 65535
        ' 8，固定地址     2 0~255 	0
        InitValue_Config_3400(12) = 0
        InitValue_Config_3400(13) = 0
        ' Mid 0 0~255 ,High 1 0~255
        ' 9，主机MODUBS地址 2 65535=禁用，关闭 	0~255 65535  00000000 11111111
        InitValue_Config_3400(14) = 65535
        ' Indices 15 to 34, 20 words, all receive 8224. The last index must stay 34 so the array
        ' keeps the 35 words given as the count for BigConfig_3400.
        InitValue_Config_3400(15) = 8224
        InitValue_Config_3400(16) = 8224
        InitValue_Config_3400(17) = 8224
        InitValue_Config_3400(18) = 8224
        InitValue_Config_3400(19) = 8224
        InitValue_Config_3400(20) = 8224
        InitValue_Config_3400(21) = 8224
        InitValue_Config_3400(22) = 8224
        InitValue_Config_3400(23) = 8224
        InitValue_Config_3400(24) = 8224
        InitValue_Config_3400(25) = 8224
        InitValue_Config_3400(26) = 8224
        InitValue_Config_3400(27) = 8224
        InitValue_Config_3400(28) = 8224
        InitValue_Config_3400(29) = 8224
        InitValue_Config_3400(30) = 8224
        InitValue_Config_3400(31) = 8224
        InitValue_Config_3400(32) = 8224
        InitValue_Config_3400(33) = 8224
        InitValue_Config_3400(34) = 8224

        '3600 取消 4000 取消   4500 取消 4800 取消
        '5000、设置同步
        '1、暂不做
        InitValue_Config_5000(0) = 0
        ' Indices 0 to 3 all fall under item 1, so item 5 ends at index 7, giving 8 words.
        InitValue_Config_5000(1) = 1
        InitValue_Config_5000(2) = 2
        InitValue_Config_5000(3) = 3
        ' 2、回差 Y 2 0-50 2=2hz
        InitValue_Config_5000(4) = 20
        '  3、相序
        InitValue_Config_5000(5) = 2
        '4、频率    20hz
        InitValue_Config_5000(6) = 20
        '5、负荷电流 90%
        InitValue_Config_5000(7) = 90

        ' Each count is the array's upper bound plus one: 32 + 1 = 33 here, and 61 + 1 = 62 for
        ' Config_3200. If an array bound changes without this count changing, the two disagree.
        BigConfig_2000 = New BigConfig(InitValue_Config_2000, Addr_Config_2000, 33, "Config_2000")
        BigConfig_2200 = New BigConfig(InitValue_Config_2200, Addr_Config_2200, 29, "Config_2200")
        BigConfig_2400 = New BigConfig(InitValue_Config_2400, Addr_Config_2400, 17, "Config_2400")
        BigConfig_2600 = New BigConfig(InitValue_Config_2600, Addr_Config_2600, 23, "Config_2600")
        BigConfig_2800 = New BigConfig(InitValue_Config_2800, Addr_Config_2800, 35, "Config_2800")
        BigConfig_3000 = New BigConfig(InitValue_Config_3000, Addr_Config_3000, 24, "Config_3000")
        ' 62 words cover indices 0 to 61 of InitValue_Config_3200.
        BigConfig_3200 = New BigConfig(InitValue_Config_3200, Addr_Config_3200, 62, "Config_3200")
        BigConfig_3400 = New BigConfig(InitValue_Config_3400, Addr_Config_3400, 35, "Config_3400")
        ' Blocks 3600, 4000, 4500 and 4800 are not created in this routine, matching the note that
        ' they are cancelled.
        BigConfig_5000 = New BigConfig(InitValue_Config_5000, Addr_Config_5000, 8, "Config_5000")
        ' This block receives Nothing in place of a default array, so this routine gives it no
        ' defaults. Its count of 9 is not tied to any array here.
        BigConfig_Communication_3405 = New BigConfig(Nothing, Addr_Config_Communication_3405, 9, "Config_Communication_3405")
    End Sub

End Module
