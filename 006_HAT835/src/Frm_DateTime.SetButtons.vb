' Click handlers for the parameter and calibration pages. Each handler turns NumericUpDown values
' into words in JZDataBuf, sets JZFFFFEnable, and then stores Addr_Monitor plus a fixed offset in
' ComCmd.WriteJZData. Every handler first calls ShowPassWordInPutAdjust. Each one then drops the
' click if WriteJZData is already non-zero. The offsets step by each buffer's length, so the
' handlers address adjacent word ranges that do not overlap.
Imports NorleNix.Common

Partial Public Class Frm_DateTime
    Inherits System.Windows.Forms.Form

#Region "-------------按钮事件处理函数 (参数修改页面)-------------------"

    ''' <summary>
    ''' 重载over年按钮
    ''' </summary>
    Private Sub Button_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_9.Click
        Call ShowPassWordInPutAdjust()

        ' JZDataBuf and JZFFFFEnable are shared by all handlers. Leaving while an address is still
        ' held keeps a request that is already set up from being changed.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(3) {}
        ' Convert.ToInt64 rounds a fractional Decimal to the nearest integer, with ties going to
        ' even. The mask then keeps the low 16 bits: 70000 is &H11170, so word 0 becomes &H1170 =
        ' 4464.
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_17.Value) And &HFFFF
        ' This is the high word: 70000 >> 16 = 1, and 1 * 65536 + 4464 gives back 70000. The shift
        ' is arithmetic, so -1 yields a low word of 65535 and a high word of -1.
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_17.Value) >> 16
        JZDataBuf(2) = Convert.ToInt64(NumericUpDown_18.Value)
        JZDataBuf(3) = 0     '预留位高位
        ' The buffer and flag are filled before the address is assigned, so the request is
        ' complete once WriteJZData becomes non-zero. Four words start at offset 149, so the next
        ' handler uses 153.
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 149
    End Sub

    ''' <summary>
    ''' 重载over年月按钮
    ''' </summary>
    Private Sub Button_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_10.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(1) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_19.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_19.Value) >> 16
        ' This is a two-word buffer at offset 153, and the following handlers step by 2 (155, 157,
        ' 159, 161).
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 153
    End Sub

    ''' <summary>
    ''' 重载over日按钮
    ''' </summary>
    Private Sub Button_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_11.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(1) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_20.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_20.Value) >> 16
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 155
    End Sub

    ''' <summary>
    ''' 重载over时按钮
    ''' </summary>
    Private Sub Button_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_12.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(1) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_21.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_21.Value) >> 16
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 157
    End Sub

    ''' <summary>
    ''' 重载over分按钮
    ''' </summary>
    Private Sub Button_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_13.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(1) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_22.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_22.Value) >> 16
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 159
    End Sub

    ''' <summary>
    ''' 重载over秒按钮
    ''' </summary>
    Private Sub Button_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_14.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(1) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_23.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_23.Value) >> 16
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 161
    End Sub

    ''' <summary>
    ''' 时间参数设置
    ''' </summary>
    Private Sub Button_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_15.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(3) {}
        ' Same layout as the first handler: a 32-bit value in words 0 and 1 and NumericUpDown_25
        ' in word 2.
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown_24.Value) And &HFFFF
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown_24.Value) >> 16
        JZDataBuf(2) = Convert.ToInt64(NumericUpDown_25.Value)
        JZDataBuf(3) = 0     '预留位高位
        JZFFFFEnable = True
        '32位设定
        ComCmd.WriteJZData = Addr_Monitor + 163
    End Sub
#End Region

#Region "-------------按钮事件处理函数 (校准调节)-------------------"

    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter, GroupBox5.MouseEnter, Groupbox11.MouseEnter
    End Sub

    ' 左侧零偏对话框确定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(2) {}
        ' The higher-numbered control goes to word 0. Button2 and Button3 use the same order with
        ' their own control pairs.
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown2.Value)
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown1.Value)
        JZDataBuf(2) = 0        '预留位高位
        ' All three calibration handlers store each value as one unsplit word and set this False.
        ' The 32-bit handlers set it True.
        JZFFFFEnable = False
        ComCmd.WriteJZData = Addr_Monitor + 111
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(2) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown4.Value)
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown3.Value)
        JZDataBuf(2) = 0        '预留位高位
        JZFFFFEnable = False
        ComCmd.WriteJZData = Addr_Monitor + 114
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call ShowPassWordInPutAdjust()

        If ComCmd.WriteJZData <> 0 Then Exit Sub
        JZDataBuf = New Int64(2) {}
        JZDataBuf(0) = Convert.ToInt64(NumericUpDown6.Value)
        JZDataBuf(1) = Convert.ToInt64(NumericUpDown5.Value)
        JZDataBuf(2) = 0       '预留位高位
        JZFFFFEnable = False
        ' The three-word buffers give offsets spaced by 3: 111, 114 and 117.
        ComCmd.WriteJZData = Addr_Monitor + 117
    End Sub


#End Region


End Class
