Imports System.Windows.Forms

Public Class BlackBoxTests
    Public Sub New()
        Ui.Setup()
    End Sub

    <Fact>
    Public Sub BlackBoxRecord_OpensTheCurveWindow_WhichDrawsTheCheckedSeries()
        Using peer As New LinkPeer
            peer.Registers(30000) = 1
            peer.Registers(30002) = 1              ' 自动执行S1合闸
            peer.Registers(30003) = &H518US        ' 2024-05
            For i = 0 To 59
                peer.Registers(30006 + 15 * i) = CUShort(200 + i)        ' UA1
                peer.Registers(30006 + 15 * i + 9) = CUShort(5000 + i)   ' Fre.1 in hundredths
            Next
            Global.HAT828.My.MySettingsProperty.Settings.Series0 = -1
            Dim f = CType(Ui.OpenNode("数据分析"), Frm_DataAnalysis)
            f.BtnRead.PerformClick()
            Ui.RunStep(14)
            Assert.Equal(1, f.List.Items.Count)
            Assert.Equal("自动执行S1合闸", f.List.Items(0).SubItems(1).Text)

            f.List.Items(0).Selected = True
            ' Opening the curve raises ReadMoreEventLog_Small. Another step 14 reads the samples
            ' into the curve form's Tag.
            f.BtnCurve.PerformClick()
            Assert.True(Common.ComCmd.ReadMoreEventLog_Small)
            Ui.RunStep(14)
            Dim curve = f.CurveForm
            Assert.NotNull(curve)
            Dim data = CType(curve.Tag, Double(,))
            ' Row 0 is UA1 (200 + 5 = 205) and row 6 is Fre.1 (5001 hundredths = 50.01), so row
            ' numbers do not follow register offsets.
            Assert.Equal(205.0, data(0, 5))
            Assert.Equal(50.01, data(6, 1))

            curve.ListView1.Items(0).Checked = True
            Dim s = curve.AxTChart1.Series(0)
            Assert.True(s.Active)
            Assert.Equal("UA1", s.Title)
            Assert.Equal(60, s.Count)
            Assert.Equal(259.0, s.PointValue(59))
            ' The data peaks at 259 = 200 + 59, yet the axis top is 300 × 1.1 = 330.
            Assert.Equal(300 * 1.1, curve.AxTChart1.Axis.Left.Maximum, 3)   ' the scale never goes below 300
            ' the line is drawn in the series colour through the point (5, 205)
            Dim chart = curve.AxTChart1
            Using bmp As New Drawing.Bitmap(chart.Width, chart.Height)
                chart.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, chart.Width, chart.Height))
                Dim p = chart.ToScreen(5, 205)
                Dim hit = False
                ' The search looks at a 5×5 pixel window around the point, so antialiasing or
                ' rounding of the screen position does not cause a miss.
                For dx = -2 To 2
                    For dy = -2 To 2
                        If bmp.GetPixel(CInt(p.X) + dx, CInt(p.Y) + dy).ToArgb() = s.Color.ToArgb() Then hit = True
                    Next
                Next
                Assert.True(hit)
            End Using
            curve.Close()
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CurveWindow_ReopenedWithTwoCurvesChosen_DrawsEachOnItsOwnSeries()
        Dim settings = Global.HAT828.My.MySettingsProperty.Settings
        Dim data(7, 59) As Double
        For i = 0 To 59
            data(0, i) = 200 + i        ' UA1
            data(6, i) = 50             ' Fre.1
        Next
        settings.Series0 = 0
        settings.Series1 = 6
        settings.Series2 = -1
        Try
            Dim curve As New Frm_ReadLog With {.Tag = data}
            curve.Show()
            ' Opening the window must not rewrite the saved choices.
            Assert.Equal({0, 6, -1}, {settings.Series0, settings.Series1, settings.Series2})
            Assert.Equal({"UA1", "Fre.1"}, curve.ListView1.CheckedItems.Cast(Of ListViewItem).Select(Function(it) it.Text).ToArray())
            Dim chart = curve.AxTChart1
            Assert.True(chart.Series(0).Active)
            Assert.Equal("UA1", chart.Series(0).Title)
            Assert.Equal(259.0, chart.Series(0).PointValue(59))
            Assert.True(chart.Series(1).Active)
            Assert.Equal("Fre.1", chart.Series(1).Title)
            Assert.Equal(50.0, chart.Series(1).PointValue(59))
            Assert.False(chart.Series(2).Active)
            curve.Close()
        Finally
            settings.Series0 = -1
            settings.Series1 = -1
            settings.Series2 = -1
        End Try
    End Sub
End Class
