Imports System.Windows.Forms
Imports HAT800
Imports NorleNix
Imports NorleNix.Common
Imports Xunit

Public Class AdjustTests
    ''' <summary>
    ''' A factor is reference × current factor ÷ live reading, accepted within 700–1300 as the
    ''' calibration write to 9000 + its index, refused with a message outside.
    ''' </summary>
    <Fact>
    Public Sub CalibrationFactor_InsideTheWindowIsQueued_OutsideIsRefused()
        Dim contr As New HAT833.HAT833("HAT833")
        Common.ProgressBar = New ToolStripProgressBar
        Using f As New frmAdjust
            f.Show()
            JZCSFlag = True
            RealTimeData(3) = 220
            JZCSData(7) = 1000
            ComCmd.WriteJZData = 0
            f.Button1.Enabled = True
            f.NumericUpDown1.Value = 230
            f.Button1.PerformClick()
            Assert.Equal(9007UI, ComCmd.WriteJZData)
            Assert.Equal(1045US, JZDataBuf(0))

            ComCmd.WriteJZData = 0
            f.NumericUpDown1.Value = 400
            Using d As New Dialogs(DialogResult.OK)
                f.Button1.PerformClick()
                Assert.Contains(Info(Parameter.info_Text.误差太大_不能写入), d.Messages)
            End Using
            Assert.Equal(0UI, ComCmd.WriteJZData)

            ' a small live reading gives a factor past the register's range: refused the same way
            f.NumericUpDown1.Value = 230
            RealTimeData(3) = 1
            Using d As New Dialogs(DialogResult.OK)
                f.Button1.PerformClick()
                Assert.Contains(Info(Parameter.info_Text.误差太大_不能写入), d.Messages)
            End Using
            Assert.Equal(0UI, ComCmd.WriteJZData)

            ' the current Default puts all four current factors back to 1000
            f.Button18.Enabled = True
            f.Button18.PerformClick()
            Assert.Equal(&H2335UI, ComCmd.WriteJZData)
            Assert.Equal(New UShort() {1000, 1000, 1000, 1000}, JZDataBuf)
        End Using
    End Sub
End Class
