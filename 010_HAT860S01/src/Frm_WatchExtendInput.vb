' Shows the on/off state of three banks of sixteen expansion inputs, one picture box per input,
' and refreshes them on a timer. Load raises the shared ComCmd.RMonitorConfig flag, clears
' ComCmd.OnCommunicationSet, starts Timer1, draws once at once and then sets the captions for the
' current Language. Each tick either blanks every picture when communication has failed or the
' monitored and configured controller names differ, or hands each picture to SetInput with its
' bank group and position. Closing lowers RMonitorConfig and stops the timer, undoing what Load
' set.
Imports NorleNix.Common
Imports NorleNix
Public Class Frm_WatchExtendInput
    ''' <summary>
    ''' Undoes the state set in Load: RMonitorConfig goes back to False and the timer stops, so no
    ''' tick runs against the form after it has closed.
    ''' </summary>
    Private Sub Frm_WatchExtendInput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.RMonitorConfig = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' The order matters: the flags and the timer are set before the first manual tick, and the
    ''' captions are applied last, so the form shows data and text before it first paints.
    ''' </summary>
    Private Sub Frm_WatchExtendInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ComCmd.RMonitorConfig = True
        ComCmd.OnCommunicationSet = False
        Timer1.Enabled = True
        ' Calling the handler directly fills the pictures straight away instead of leaving them
        ' blank until the first timer interval has passed.
        Timer1_Tick(sender, e)
        Linguister()
    End Sub
    ''' <summary>
    ''' Runs once from Load and then on every Timer1 interval, and redraws all 48 input pictures
    ''' each time.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The non-short-circuit Or evaluates all three conditions. If either error flag is set, or
        ' the monitored controller name is not the configured one, the data cannot be shown, so
        ' every picture shows the off switch image and the sub returns before any SetInput call.
        If ComData_Err Or Com_Err Or ContrMonitorName <> ContrConfigName Then
            ' Every child of the three panels is cast to PictureBox by the loop, so each panel
            ' must hold only picture boxes or the cast fails at run time.
            For Each pic As PictureBox In Panel1.Controls
                pic.Image = My.Resources.开关_断
            Next
            For Each pic As PictureBox In Panel2.Controls
                pic.Image = My.Resources.开关_断
            Next
            For Each pic As PictureBox In Panel3.Controls
                pic.Image = My.Resources.开关_断
            Next
            Exit Sub
        End If

        ' Bank A uses group 14, and the second argument runs 0 to 15 for pictures 1 to 16. For
        ' example, PictureBoxInA5 is passed (14, 4). Adding or moving a picture means keeping this
        ' offset of one.
        Call SetInput(14, 0, PictureBoxInA1)
        Call SetInput(14, 1, PictureBoxInA2)
        Call SetInput(14, 2, PictureBoxInA3)
        Call SetInput(14, 3, PictureBoxInA4)

        Call SetInput(14, 4, PictureBoxInA5)
        Call SetInput(14, 5, PictureBoxInA6)
        Call SetInput(14, 6, PictureBoxInA7)
        Call SetInput(14, 7, PictureBoxInA8)

        Call SetInput(14, 8, PictureBoxInA9)
        Call SetInput(14, 9, PictureBoxInA10)
        Call SetInput(14, 10, PictureBoxInA11)
        Call SetInput(14, 11, PictureBoxInA12)

        Call SetInput(14, 12, PictureBoxInA13)
        Call SetInput(14, 13, PictureBoxInA14)
        Call SetInput(14, 14, PictureBoxInA15)
        Call SetInput(14, 15, PictureBoxInA16)

        ' Bank B follows the same layout with group 15, so PictureBoxInB1 is (15, 0) and
        ' PictureBoxInB16 is (15, 15).
        Call SetInput(15, 0, PictureBoxInB1)
        Call SetInput(15, 1, PictureBoxInB2)
        Call SetInput(15, 2, PictureBoxInB3)
        Call SetInput(15, 3, PictureBoxInB4)

        Call SetInput(15, 4, PictureBoxInB5)
        Call SetInput(15, 5, PictureBoxInB6)
        Call SetInput(15, 6, PictureBoxInB7)
        Call SetInput(15, 7, PictureBoxInB8)

        Call SetInput(15, 8, PictureBoxInB9)
        Call SetInput(15, 9, PictureBoxInB10)
        Call SetInput(15, 10, PictureBoxInB11)
        Call SetInput(15, 11, PictureBoxInB12)

        Call SetInput(15, 12, PictureBoxInB13)
        Call SetInput(15, 13, PictureBoxInB14)
        Call SetInput(15, 14, PictureBoxInB15)
        Call SetInput(15, 15, PictureBoxInB16)

        ' Bank C uses group 16 with the same position offset, so PictureBoxInC9 is (16, 8).
        Call SetInput(16, 0, PictureBoxInC1)
        Call SetInput(16, 1, PictureBoxInC2)
        Call SetInput(16, 2, PictureBoxInC3)
        Call SetInput(16, 3, PictureBoxInC4)

        Call SetInput(16, 4, PictureBoxInC5)
        Call SetInput(16, 5, PictureBoxInC6)
        Call SetInput(16, 6, PictureBoxInC7)
        Call SetInput(16, 7, PictureBoxInC8)

        Call SetInput(16, 8, PictureBoxInC9)
        Call SetInput(16, 9, PictureBoxInC10)
        Call SetInput(16, 10, PictureBoxInC11)
        Call SetInput(16, 11, PictureBoxInC12)

        Call SetInput(16, 12, PictureBoxInC13)
        Call SetInput(16, 13, PictureBoxInC14)
        Call SetInput(16, 14, PictureBoxInC15)
        Call SetInput(16, 15, PictureBoxInC16)
    End Sub
    ''' <summary>
    ''' Turns a raw 16-bit reading into degree text. Two reserved values, each built from a two-byte
    ''' little-endian pair by BitConverter, return the marker strings "++++°" and "####°" instead of
    ''' a number.
    ''' </summary>
    Private Function GetValuePh(ByVal value As UInt16) As String

        If value = BitConverter.ToInt16(New Byte() {&HFF, &H7F}, 0) Then Return "++++°"
        If value = BitConverter.ToInt16(New Byte() {&HFE, &H7F}, 0) Then Return "####°"
        ' Any other value goes through SharedFun.Cint16, is divided by 10 and is formatted with
        ' "0.#", which keeps at most one decimal and drops a trailing zero. For example, a
        ' converted 253 gives "25.3°" and 250 gives "25°".
        Return Format(SharedFun.Cint16(value) / 10.0, "0.#") + "°"
    End Function
    ''' <summary>
    ''' Sets the group box title and all 48 input captions for the current Language. Each bank
    ''' numbers its inputs 1 to 16 on its own, so the same caption appears in banks A, B and C.
    ''' </summary>
    Private Sub Linguister()
        ' Language 0 selects the first set of Chinese captions.
        If Language = 0 Then
            Me.GroupBox0.Text = "扩展输入模块"

            Me.LabelInA1.Text = "可编程输入口1"
            Me.LabelInA2.Text = "可编程输入口2"
            Me.LabelInA3.Text = "可编程输入口3"
            Me.LabelInA4.Text = "可编程输入口4"
            Me.LabelInA5.Text = "可编程输入口5"
            Me.LabelInA6.Text = "可编程输入口6"
            Me.LabelInA7.Text = "可编程输入口7"
            Me.LabelInA8.Text = "可编程输入口8"
            Me.LabelInA9.Text = "可编程输入口9"
            Me.LabelInA10.Text = "可编程输入口10"
            Me.LabelInA11.Text = "可编程输入口11"
            Me.LabelInA12.Text = "可编程输入口12"
            Me.LabelInA13.Text = "可编程输入口13"
            Me.LabelInA14.Text = "可编程输入口14"
            Me.LabelInA15.Text = "可编程输入口15"
            Me.LabelInA16.Text = "可编程输入口16"

            Me.LabelInB1.Text = "可编程输入口1"
            Me.LabelInB2.Text = "可编程输入口2"
            Me.LabelInB3.Text = "可编程输入口3"
            Me.LabelInB4.Text = "可编程输入口4"
            Me.LabelInB5.Text = "可编程输入口5"
            Me.LabelInB6.Text = "可编程输入口6"
            Me.LabelInB7.Text = "可编程输入口7"
            Me.LabelInB8.Text = "可编程输入口8"
            Me.LabelInB9.Text = "可编程输入口9"
            Me.LabelInB10.Text = "可编程输入口10"
            Me.LabelInB11.Text = "可编程输入口11"
            Me.LabelInB12.Text = "可编程输入口12"
            Me.LabelInB13.Text = "可编程输入口13"
            Me.LabelInB14.Text = "可编程输入口14"
            Me.LabelInB15.Text = "可编程输入口15"
            Me.LabelInB16.Text = "可编程输入口16"

            Me.LabelInC1.Text = "可编程输入口1"
            Me.LabelInC2.Text = "可编程输入口2"
            Me.LabelInC3.Text = "可编程输入口3"
            Me.LabelInC4.Text = "可编程输入口4"
            Me.LabelInC5.Text = "可编程输入口5"
            Me.LabelInC6.Text = "可编程输入口6"
            Me.LabelInC7.Text = "可编程输入口7"
            Me.LabelInC8.Text = "可编程输入口8"
            Me.LabelInC9.Text = "可编程输入口9"
            Me.LabelInC10.Text = "可编程输入口10"
            Me.LabelInC11.Text = "可编程输入口11"
            Me.LabelInC12.Text = "可编程输入口12"
            Me.LabelInC13.Text = "可编程输入口13"
            Me.LabelInC14.Text = "可编程输入口14"
            Me.LabelInC15.Text = "可编程输入口15"
            Me.LabelInC16.Text = "可编程输入口16"
        ElseIf Language = 2 Then
            Me.GroupBox0.Text = "擴展輸入模組"

            Me.LabelInA1.Text = "可編程輸入口1"
            Me.LabelInA2.Text = "可編程輸入口2"
            Me.LabelInA3.Text = "可編程輸入口3"
            Me.LabelInA4.Text = "可編程輸入口4"
            Me.LabelInA5.Text = "可編程輸入口5"
            Me.LabelInA6.Text = "可編程輸入口6"
            Me.LabelInA7.Text = "可編程輸入口7"
            Me.LabelInA8.Text = "可編程輸入口8"
            Me.LabelInA9.Text = "可編程輸入口9"
            Me.LabelInA10.Text = "可編程輸入口10"
            Me.LabelInA11.Text = "可編程輸入口11"
            Me.LabelInA12.Text = "可編程輸入口12"
            Me.LabelInA13.Text = "可編程輸入口13"
            Me.LabelInA14.Text = "可編程輸入口14"
            Me.LabelInA15.Text = "可編程輸入口15"
            Me.LabelInA16.Text = "可編程輸入口16"

            Me.LabelInB1.Text = "可編程輸入口1"
            Me.LabelInB2.Text = "可編程輸入口2"
            Me.LabelInB3.Text = "可編程輸入口3"
            Me.LabelInB4.Text = "可編程輸入口4"
            Me.LabelInB5.Text = "可編程輸入口5"
            Me.LabelInB6.Text = "可編程輸入口6"
            Me.LabelInB7.Text = "可編程輸入口7"
            Me.LabelInB8.Text = "可編程輸入口8"
            Me.LabelInB9.Text = "可編程輸入口9"
            Me.LabelInB10.Text = "可編程輸入口10"
            Me.LabelInB11.Text = "可編程輸入口11"
            Me.LabelInB12.Text = "可編程輸入口12"
            Me.LabelInB13.Text = "可編程輸入口13"
            Me.LabelInB14.Text = "可編程輸入口14"
            Me.LabelInB15.Text = "可編程輸入口15"
            Me.LabelInB16.Text = "可編程輸入口16"

            Me.LabelInC1.Text = "可編程輸入口1"
            Me.LabelInC2.Text = "可編程輸入口2"
            Me.LabelInC3.Text = "可編程輸入口3"
            Me.LabelInC4.Text = "可編程輸入口4"
            Me.LabelInC5.Text = "可編程輸入口5"
            Me.LabelInC6.Text = "可編程輸入口6"
            Me.LabelInC7.Text = "可編程輸入口7"
            Me.LabelInC8.Text = "可編程輸入口8"
            Me.LabelInC9.Text = "可編程輸入口9"
            Me.LabelInC10.Text = "可編程輸入口10"
            Me.LabelInC11.Text = "可編程輸入口11"
            Me.LabelInC12.Text = "可編程輸入口12"
            Me.LabelInC13.Text = "可編程輸入口13"
            Me.LabelInC14.Text = "可編程輸入口14"
            Me.LabelInC15.Text = "可編程輸入口15"
            Me.LabelInC16.Text = "可編程輸入口16"
        Else
            Me.GroupBox0.Text = "EXP Input"

            Me.LabelInA1.Text = "EXP Input 1"
            Me.LabelInA2.Text = "EXP Input 2"
            Me.LabelInA3.Text = "EXP Input 3"
            Me.LabelInA4.Text = "EXP Input 4"
            Me.LabelInA5.Text = "EXP Input 5"
            Me.LabelInA6.Text = "EXP Input 6"
            Me.LabelInA7.Text = "EXP Input 7"
            Me.LabelInA8.Text = "EXP Input 8"
            Me.LabelInA9.Text = "EXP Input 9"
            Me.LabelInA10.Text = "EXP Input 10"
            Me.LabelInA11.Text = "EXP Input 11"
            Me.LabelInA12.Text = "EXP Input 12"
            Me.LabelInA13.Text = "EXP Input 13"
            Me.LabelInA14.Text = "EXP Input 14"
            Me.LabelInA15.Text = "EXP Input 15"
            Me.LabelInA16.Text = "EXP Input 16"

            Me.LabelInB1.Text = "EXP Input 1"
            Me.LabelInB2.Text = "EXP Input 2"
            Me.LabelInB3.Text = "EXP Input 3"
            Me.LabelInB4.Text = "EXP Input 4"
            Me.LabelInB5.Text = "EXP Input 5"
            Me.LabelInB6.Text = "EXP Input 6"
            Me.LabelInB7.Text = "EXP Input 7"
            Me.LabelInB8.Text = "EXP Input 8"
            Me.LabelInB9.Text = "EXP Input 9"
            Me.LabelInB10.Text = "EXP Input 10"
            Me.LabelInB11.Text = "EXP Input 11"
            Me.LabelInB12.Text = "EXP Input 12"
            Me.LabelInB13.Text = "EXP Input 13"
            Me.LabelInB14.Text = "EXP Input 14"
            Me.LabelInB15.Text = "EXP Input 15"
            Me.LabelInB16.Text = "EXP Input 16"

            Me.LabelInC1.Text = "EXP Input 1"
            Me.LabelInC2.Text = "EXP Input 2"
            Me.LabelInC3.Text = "EXP Input 3"
            Me.LabelInC4.Text = "EXP Input 4"
            Me.LabelInC5.Text = "EXP Input 5"
            Me.LabelInC6.Text = "EXP Input 6"
            Me.LabelInC7.Text = "EXP Input 7"
            Me.LabelInC8.Text = "EXP Input 8"
            Me.LabelInC9.Text = "EXP Input 9"
            Me.LabelInC10.Text = "EXP Input 10"
            Me.LabelInC11.Text = "EXP Input 11"
            Me.LabelInC12.Text = "EXP Input 12"
            Me.LabelInC13.Text = "EXP Input 13"
            Me.LabelInC14.Text = "EXP Input 14"
            Me.LabelInC15.Text = "EXP Input 15"
            Me.LabelInC16.Text = "EXP Input 16"
        End If
    End Sub
End Class
