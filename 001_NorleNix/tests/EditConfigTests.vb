Imports Xunit

Public Class EditConfigTests

    <Fact>
    Public Sub Value_IsShownScaledAndEditsComeBackAsRegisterValue()
        Using ed As New UserControl.EditConfig_
            Dim changes As Integer = 0
            AddHandler ed.CValueChange, Sub(s, e) changes += 1
            ' Scale and decimal places are set before CValue so that 57 is shown as 0.57.
            ed.CNTScale = 100
            ed.CNumPoint = 2
            ed.CNumMin = 0
            ed.CNumMax = 1
            ed.CValue = 57
            Assert.Equal(0.57D, ed.DisplayValue)
            Dim num = ed.Controls.OfType(Of System.Windows.Forms.NumericUpDown).Single()
            ' 0.33 times scale 100 gives register value 33.
            num.Value = 0.33D
            Assert.Equal(33L, ed.CValue)
            ' 5 is above CNumMax 1, so it is clamped to 1, which gives register value 100.
            num.Value = 5D
            Assert.Equal(100L, ed.CValue)
            ' One event comes from setting CValue and two from the edits. The clamp write-back
            ' adds none.
            Assert.Equal(3, changes)
        End Using
    End Sub
End Class
