Imports System.Reflection
Imports System.Windows.Forms
Imports NorleNix

''' <summary>
''' Test helper: answers the modal dialogs a job opens (message boxes, the password dialog) from a
''' Windows Forms timer, and keeps the message texts it answered. Test projects include this file
''' by link; the timer runs while a job's modal dialog pumps messages.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Answer As DialogResult
    ''' <summary>Typed into the password dialog; Nothing cancels it.</summary>
    Public Password As String

    Private WithEvents T As New Timer With {.Interval = 30}

    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal password As String = Nothing)
        Me.Answer = answer
        Me.Password = password
        T.Start()
    End Sub

    Private Sub T_Tick(sender As Object, e As EventArgs) Handles T.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If TypeOf f Is InPW Then
                If Password Is Nothing Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    f.Controls.OfType(Of TextBox)().First().Text = Password
                    CType(f.AcceptButton, Button).PerformClick()
                End If
            Else
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        T.Stop()
        T.Dispose()
    End Sub
End Class
