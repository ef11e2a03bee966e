' Works like a drop-down multi-select: a text box lists the names of the checked items, and
' clicking the text box or the picture box opens or closes a checked list below it, resizing the
' control to fit. The Value property holds a bit mask where bit i matches item i. Setting it
' re-checks every item and rebuilds the text. Each change in the list builds a new mask and writes
' it back through the same setter. Items must be added before Value is set, because the setter
' walks only the items that exist.
Imports NorleNix
Public Class CboChkList
    Private _Value As UInt32

    ''' <summary>
    ''' Setting Value drives both the check marks and the summary text. For example, 5 (binary 101)
    ''' with items A, B, C checks A and C and shows "A,C".
    ''' </summary>
    Public Property Value() As UInt32
        Get
            Return _Value
        End Get
        Set(ByVal value As UInt32)
            _Value = value
            ' The text is cleared first so the loop can append names in item order, separated by
            ' commas.
            TextBox1.Text = ""
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If (((_Value >> i) And 1) = 1) Then
                    CheckedListBox1.SetItemChecked(i, True)
                    ' A comma is added only when text already exists, so the first name has no
                    ' leading separator.
                    TextBox1.Text = IIf(TextBox1.Text = "", "", TextBox1.Text + ",") & CheckedListBox1.GetItemText(CheckedListBox1.Items(i))
                Else
                    CheckedListBox1.SetItemChecked(i, False)
                End If
            Next
            ' A zero mask replaces the empty text with a placeholder chosen by the language
            ' setting, instead of leaving the box blank.
            If _Value = 0 Then
                If Common.Language = Common._Language.简体中文 Then
                    TextBox1.Text = "未使用"
                Else
                    TextBox1.Text = "No Used"
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' MouseDown and MouseLeave show one image and MouseEnter and MouseUp show the other, giving
    ''' hover and press feedback on the drop-down button.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Me.PictureBox1.Image = My.Resources.XLK
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        Me.PictureBox1.Image = My.Resources.XLK1
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        Me.PictureBox1.Image = My.Resources.XLK
    End Sub
    
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Me.PictureBox1.Image = My.Resources.XLK1
    End Sub

    ''' <summary>
    ''' The control starts collapsed, at the height of the text box alone.
    ''' </summary>
    Private Sub CboChkList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CheckedListBox1.Visible = False
        Me.Height = Me.TextBox1.Height
    End Sub

    Private Sub CboChkList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.TextBox1.Width = Me.Width
        Me.CheckedListBox1.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Toggles the list. Its height is worked out again before each opening so it follows the
    ''' current item count, and the control grows to cover the text box plus the list.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click, PictureBox1.Click
        If CheckedListBox1.Visible = False Then
            SetCheckListBoxHeight()
            CheckedListBox1.Visible = True
            Me.Height = TextBox1.Height + CheckedListBox1.Height
        Else
            CheckedListBox1.Visible = False
            Me.Height = TextBox1.Height
        End If
    End Sub
    Public Sub ClearItems()
        CheckedListBox1.Items.Clear()
    End Sub
    Public Sub AddItem(ByVal Value As Object)
        CheckedListBox1.Items.Add(Value)
    End Sub

    Public Sub AddRangeItem(ByVal Value As Object())
        CheckedListBox1.Items.AddRange(Value)
    End Sub

    ''' <summary>
    ''' Gives the list 22 pixels per item, capped at six rows. For example, 3 items give 66 and 10
    ''' items give 132. With no items the height is 0.
    ''' </summary>
    Private Sub SetCheckListBoxHeight()
        Dim g As Graphics = CheckedListBox1.CreateGraphics
        Dim nh As Integer = 22
        If CheckedListBox1.Items.Count < 6 Then
            CheckedListBox1.Height = CheckedListBox1.Items.Count * nh
        Else
            CheckedListBox1.Height = 6 * nh
        End If
    End Sub

    Public Sub HideCheckedListBox()
        If CheckedListBox1.Visible = True Then
            CheckedListBox1.Visible = False
            Me.Height = TextBox1.Height
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the mask from the check states, with item i adding 2^i. For example, items 0 and 3
    ''' checked give 1 + 8 = 9.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim old As UInt32, now As UInt32
        old = Me.Value
        now = 0
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            If CheckedListBox1.GetItemChecked(i) = True Then
                now = now + 2 ^ i
            End If
        Next
        ' An all-unchecked result is refused and the previous mask is applied again, so unchecking
        ' the last checked item puts its check back.
        If now <> 0 Then
            Me.Value = now
        Else
            Me.Value = old
        End If
    End Sub

    ''' <summary>
    ''' Shows the full summary as a tooltip, since the comma list can be wider than the box.
    ''' </summary>
    Private Sub TextBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.MouseEnter
        Me.ToolTip1.Show(Me.TextBox1.Text, Me.TextBox1)
    End Sub
    
    Private Sub TextBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.MouseLeave
        Me.ToolTip1.Show("", Me.TextBox1)
    End Sub

    ''' <summary>
    ''' Moving the mouse out of the list collapses it.
    ''' </summary>
    Private Sub CheckedListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.MouseLeave
        HideCheckedListBox()
    End Sub

End Class
