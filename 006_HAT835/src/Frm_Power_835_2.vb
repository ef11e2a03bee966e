Imports NorleNix.Common
Imports NorleNix.Common.ComCmd
Imports NorleNix.SharedFun

''' <summary>
''' Form that shows the device's accumulated power-on times and counts, refreshed by Timer1 from the
''' shared RealTimeData array.
''' </summary>
Public Class Frm_Power_835_2
    Private Sub Frm_Power_835_2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the flag that Load sets, so it is only True while this form is open.
        ComCmd.RMonitorConfig = False
    End Sub
    Private Sub Frm_Power_835_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is set on load and cleared in FormClosed. Keep the two in step.
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Run one tick at once so the values appear without waiting for the first 1000 ms
        ' interval.
        Timer1_Tick(sender, e)
        ' Captions are set after the first tick, so value labels may already be filled or hidden
        ' before titles change language.
        Linguister()
    End Sub

    ''' <summary>
    ''' Runs every tick and reads only shared state, so it writes nothing to the device and can be
    ''' called directly, as Load does.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ''判断通信中断时
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            ' Any communication error, or the monitored controller name differing from the
            ' configured one, hides every value label, so stale numbers are never left on screen.
            V11.Visible = False
            V12.Visible = False
            V13.Visible = False
            V21.Visible = False
            V22.Visible = False
            V23.Visible = False
            V31.Visible = False
            V32.Visible = False
            V33.Visible = False
            V41.Visible = False
            V42.Visible = False
            V43.Visible = False
            V51.Visible = False
            V52.Visible = False
            V53.Visible = False


            V61.Visible = False
            V62.Visible = False
            V7.Visible = False

        Else
            ' This list must match the hidden list above. A new value label has to be added to
            ' both branches or it stays hidden or visible for good.
            V11.Visible = True
            V12.Visible = True
            V13.Visible = True
            V21.Visible = True
            V22.Visible = True
            V23.Visible = True
            V31.Visible = True
            V32.Visible = True
            V33.Visible = True
            V41.Visible = True
            V42.Visible = True
            V43.Visible = True
            V51.Visible = True
            V52.Visible = True
            V53.Visible = True


            V61.Visible = True
            V62.Visible = True
            V7.Visible = True

            '_已连续受电时间
            V11.Text = RealTimeData(111) & ":" & Format(RealTimeData(112), "00") & ":" & Format(RealTimeData(113), "00")
            V12.Text = RealTimeData(114) & ":" & Format(RealTimeData(115), "00") & ":" & Format(RealTimeData(116), "00")
            V13.Text = RealTimeData(117) & ":" & Format(RealTimeData(118), "00") & ":" & Format(RealTimeData(119), "00")


            '_上次连续受电时间
            V21.Text = RealTimeData(120) & ":" & Format(RealTimeData(121), "00") & ":" & Format(RealTimeData(122), "00")
            V22.Text = RealTimeData(123) & ":" & Format(RealTimeData(124), "00") & ":" & Format(RealTimeData(125), "00")
            V23.Text = RealTimeData(126) & ":" & Format(RealTimeData(127), "00") & ":" & Format(RealTimeData(128), "00")

            '_累计受电时间
            V31.Text = RealTimeData(130) * 2 ^ 16 + RealTimeData(129) & ":" & Format(RealTimeData(131), "00") & ":" & Format(RealTimeData(132), "00")
            V32.Text = RealTimeData(134) * 2 ^ 16 + RealTimeData(133) & ":" & Format(RealTimeData(135), "00") & ":" & Format(RealTimeData(136), "00")
            V33.Text = RealTimeData(138) * 2 ^ 16 + RealTimeData(137) & ":" & Format(RealTimeData(139), "00") & ":" & Format(RealTimeData(140), "00")

            '_累计供电时间
            V41.Text = RealTimeData(142) * 2 ^ 16 + RealTimeData(141) & ":" & Format(RealTimeData(143), "00") & ":" & Format(RealTimeData(144), "00")
            V42.Text = RealTimeData(146) * 2 ^ 16 + RealTimeData(145) & ":" & Format(RealTimeData(147), "00") & ":" & Format(RealTimeData(148), "00")
            V43.Text = RealTimeData(150) * 2 ^ 16 + RealTimeData(149) & ":" & Format(RealTimeData(151), "00") & ":" & Format(RealTimeData(152), "00")

            '_累计合闸次数
            V51.Text = RealTimeData(154) * 2 ^ 16 + RealTimeData(153)
            V52.Text = RealTimeData(156) * 2 ^ 16 + RealTimeData(155)
            V53.Text = RealTimeData(158) * 2 ^ 16 + RealTimeData(157)

            ' Same two-word layout as the counts above, using entries 159 to 162.
            V61.Text = RealTimeData(160) * 2 ^ 16 + RealTimeData(159)
            V62.Text = RealTimeData(162) * 2 ^ 16 + RealTimeData(161)

            ' Same layout as the accumulated times above, with the hour pair at 163/164 and
            ' minutes and seconds at 165 and 166.
            V7.Text = RealTimeData(164) * 2 ^ 16 + RealTimeData(163) & ":" & Format(RealTimeData(165), "00") & ":" & Format(RealTimeData(166), "00")
        End If
    End Sub
    '将相位数值转换成字符串
    Private Function GetValuePh(ByVal value As UInt16) As String
        If value = &H7FFF Then
            Return "++++°"
        ElseIf value = &H7FFE Then
            Return "####°"
        Else
            Return Format(Cint16(value) / 10, "0.#") & "°"
        End If
    End Function
    ''' <summary>
    ''' Sets group and row captions from the shared Language setting. Each branch assigns the same
    ''' nine controls, so a new caption must be added to all three branches.
    ''' </summary>
    Private Sub Linguister()

        Select Case Language
            Case _Language.简体中文
                GroupBox2.Text = ("电参量显示")
                GroupBox5.Text = ("累计")
                title0.Text = ("当前已连续受电时间")
                title1.Text = ("上次连续受电时间")
                title2.Text = ("累计受电时间")

                title3.Text = ("累计供电时间")
                title4.Text = ("累计合闸次数")
                title5.Text = ("累计合闸次数")
                title6.Text = ("累计自动转换运行时间")

            Case _Language.繁体中文
                GroupBox2.Text = ("電參量顯示")
                GroupBox5.Text = ("累計 ")
                title0.Text = ("當前已連續受電時間")
                title1.Text = ("上次連續受電時間")
                title2.Text = ("累計受电時間")
                title3.Text = ("累計供電時間")
                title4.Text = ("累計合閘次數")
                title5.Text = ("累計合閘次數")
                title6.Text = ("累計自動轉換運行時間")

            ' Any language other than the two Chinese variants gets English labels.
            Case Else
                GroupBox2.Text = ("Electricity quantity")
                GroupBox5.Text = ("Total ")
                title0.Text = ("Cont. Electrical Time.")
                title1.Text = ("Last Cont. Electrical")
                title2.Text = ("Total Electrical Time")
                title3.Text = ("Total Supply Time")
                title4.Text = ("Total Close Nums")
                title5.Text = ("Total Close Nums")
                title6.Text = ("Total Auto Run Time")

        End Select

    End Sub

End Class
