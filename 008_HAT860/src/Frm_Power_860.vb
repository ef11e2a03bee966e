' Part of a Windows Forms window that declares its labels, a group box and a check box, and ties
' opening and closing the window to shared state in Common.ComCmd. On load it turns RMonitorConfig
' on, clears OnCommunicationSet, resets the times counter, starts Timer1, runs one tick at once
' and then calls Linguister. On close it turns RMonitorConfig off again, so the flag stays on from
' this form's load until its close unless other code changes it. Because these values live in
' shared ComCmd state, opening or closing this form affects any other code that reads them.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Resources
Imports NorleNix
Imports NorleNix.Common

Partial Public Class Frm_Power_860
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared WithEvents, which lets methods of this class attach to its events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs after the window has closed. Turning RMonitorConfig off here mirrors the Load handler,
    ''' so the shared flag does not stay on once the form is gone.
    ''' </summary>
    Private Sub Frm_Power_860_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Common.ComCmd.RMonitorConfig = False
    End Sub

    ''' <summary>
    ''' The order matters here. The flags and the counter are set before Timer1 is enabled and
    ''' before the first tick runs, so that tick already sees the reset values.
    ''' </summary>
    Private Sub Frm_Power_860_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Common.ComCmd.RMonitorConfig = True '允许显示数据
        ' Cleared on every load, so a value left by earlier use of ComCmd does not carry into this
        ' form.
        Common.ComCmd.OnCommunicationSet = False
        ' Reset on every open, so a count left from a previous session of this form starts again
        ' at zero.
        Common.ComCmd.times = 0
        Timer1.Enabled = True
        ' Calling the tick handler directly runs it once right away. A Windows Forms timer raises
        ' its first Tick only after one Interval has passed, so without this call the form would
        ' wait that long for its first update.
        Timer1_Tick(sender, e)

        ' Called last, after the first tick has run and while the timer is already active.
        Linguister()
    End Sub

End Class
