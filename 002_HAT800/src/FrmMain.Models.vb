' Switches the main form between device models: each model menu handler asks for confirmation,
' closes any open `Common.fr` form, stores the model name in `InitValue(0)`, builds a new
' controller for that model and loads its tree into `TreeView1`. Setting `Label2.Text` at the end
' raises `Label2_TextChanged`, which copies the name into `ComboBox1`. Changing `ComboBox1`, or
' using the New commands, calls back into the same handlers, and `ComboBox1.Tag` stops the
' resulting text writes from starting another switch. `SetContrClass` maps a model name to a
' controller without touching the form. The three tool-strip combo handlers only store serial
' settings.
Imports HAT820
Imports HAT880

Imports HAT881
Imports HAT828
Imports HAT832
Imports HAT833
Imports HAT835
Imports HAT835S
Imports HAT860S01
Imports HAT861
Imports HAT820SI
Imports HAT860S
Imports NorleNix
Imports NorleNix.Common

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every model handler below follows this order: confirm, close `Common.fr`, set the name,
    ''' construct the controller, `LoadTree`, `ComCheck`, reset the extra text box, set `Label2`,
    ''' then set `ReadUcode` and clear `WorkNum`. A new model should copy it.
    ''' </summary>
    Private Sub HAT880ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT880ToolStripMenuItem.Click, HAT880ToolStripMenuItem1.Click
        ' Only OK continues. Cancel leaves the current controller, tree, labels and counters as
        ' they were.
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            ' The open form belongs to the previous controller, so it is closed before
            ' `CurrentContr` is replaced.
            If Not Common.fr Is Nothing Then
                Common.fr.Close()

            End If


            InitValue(0) = "HAT880"
            ' The model name is passed to the constructor as its first argument, and the same
            ' class can serve several names.
            CurrentContr = New HAT880.HAT880(InitValue(0), True)
            ' `LoadTree` runs on the new controller, so the tree always reflects the model just
            ' built.
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            ' This assignment raises `Label2_TextChanged`, which writes the same name into
            ' `ComboBox1`.
            Label2.Text = "HAT880"


            ' These two are set after the tree and `ComCheck` have run.
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the HAT880 handler, with the HAT820 class and name.
    ''' </summary>
    Private Sub HAT820ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT820ToolStripMenuItem.Click, HAT820ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()

            End If


            InitValue(0) = "HAT820"
            CurrentContr = New HAT820.HAT820(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT820"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub


    Private Sub HAT820SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT820SToolStripMenuItem.Click, HAT820sToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False

            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If


            ' HAT820S has no class of its own. The HAT820 class is built with the name "HAT820S",
            ' so only the name tells the two apart.
            InitValue(0) = "HAT820S"
            CurrentContr = New HAT820.HAT820(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT820S"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub


    Private Sub HAT880SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT880SToolStripMenuItem.Click, HAT880SToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False

            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If


            InitValue(0) = "HAT880S"
            ' HAT880S reuses the HAT880 class, with the name as the only difference.
            CurrentContr = New HAT880.HAT880(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT880S"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub


    Private Sub HAT828ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT828ToolStripMenuItem.Click, HAT828ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False

            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT828"
            ' The HAT828 class is built with its own name.
            Define.CurrentContr = New HAT828.HAT828(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT828"


            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub

    Private Sub HAT860S01ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT860S01ToolStripMenuItem.Click, HAT860S01ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False

            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            ' The stored name is hyphenated ("HAT860-S01") while the class is `HAT860S01`.
            ' `SetContrClass` and `ComboBox1` match on the hyphenated form.
            InitValue(0) = "HAT860-S01"
            CurrentContr = New HAT860S01.HAT860S01(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT860-S01"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub

    Private Sub HAT860ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT860ToolStripMenuItem.Click, HAT860ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT860"
            ' The HAT860 class is built with the name "HAT860".
            Define.CurrentContr = New HAT860.HAT860(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT860"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
    ''' <summary>
    ''' This handler is attached to one menu item only, while most model handlers here serve two.
    ''' </summary>
    Private Sub HAT860SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT860SToolStripMenuItem.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT860S"
            ' Built from the `HAT860S` class with the name "HAT860S".
            Define.CurrentContr = New HAT860S.HAT860S(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT860S"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
    Private Sub HAT881ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT881ToolStripMenuItem.Click, HAT881ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT881"
            ' The controller is built with the name "HAT881", but `Label2` shows "HMAT880".
            Define.CurrentContr = New HAT881.HAT881(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            ' `ComboBox1_SelectedIndexChanged` and `SetContrClass` accept both "HAT881" and
            ' "HMAT880" and route either one to HAT881.
            Label2.Text = "HMAT880"


            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub


    ''' <summary>
    ''' Builds a controller for `ContrMonitorName` into `contr` without changing any control.
    ''' `contr` is passed `ByRef`, so a name with no `Case` leaves the caller's variable as it was.
    ''' The second argument goes straight to the constructor and defaults to True, as in the menu
    ''' handlers.
    ''' </summary>
    Private Sub SetContrClass(ByRef contr As Common, Optional ByVal ifSetContrName As Boolean = True)

        ' Example: "HAT820S" produces a HAT820 object named "HAT820S", and "HMAT821S" produces a
        ' HAT861 object named "HMAT821S". Names are compared exactly and are case-sensitive under
        ' the default comparison.
        Select Case ContrMonitorName

            Case "HAT880S" : contr = New HAT880.HAT880(ContrMonitorName, ifSetContrName)
            Case "HAT880" : contr = New HAT880.HAT880(ContrMonitorName, ifSetContrName)
            Case "HAT828" : contr = New HAT828.HAT828(ContrMonitorName, ifSetContrName)
            Case "HAT860-S01" : contr = New HAT860S01.HAT860S01(ContrMonitorName, ifSetContrName)
            Case "HAT860" : contr = New HAT860.HAT860(ContrMonitorName, ifSetContrName)
            ' Both spellings of this model give the same class, matching the `Label2` /
            ' `ComboBox1` mapping.
            Case "HAT881", "HMAT880" : contr = New HAT881.HAT881(ContrMonitorName, ifSetContrName)
            Case "HAT820" : contr = New HAT820.HAT820(ContrMonitorName, ifSetContrName)
            Case "HAT820S" : contr = New HAT820.HAT820(ContrMonitorName, ifSetContrName)
            Case "HMAT821" : contr = New HAT861.HAT861(ContrMonitorName, ifSetContrName)
            ' HMAT821 and HMAT821S share the HAT861 class, like the HAT820 / HAT820S and HAT880 /
            ' HAT880S pairs above.
            Case "HMAT821S" : contr = New HAT861.HAT861(ContrMonitorName, ifSetContrName)
            ' The "HAT821SI" name comes from the `HAT820SI` namespace, class `HAT821SI`.
            Case "HAT821SI" : contr = New HAT820SI.HAT821SI(ContrMonitorName, ifSetContrName)
            Case "HAT860S" : contr = New HAT860S.HAT860S(ContrMonitorName, ifSetContrName)
        End Select



    End Sub


    ''' <summary>
    ''' Same flow for HAT835, reachable from two menu items.
    ''' </summary>
    Private Sub HAT835ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT835ToolStripMenuItem.Click, HAT835ToolStripMenuItem1.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT835"
            Define.CurrentContr = New HAT835.HAT835(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT835"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
    Private Sub HAT835SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT835SToolStripMenuItem.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then
            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()
            End If

            Define.InitValue(0) = "HAT835S"
            ' HAT835S has its own class, unlike the other "S" variants that reuse a base class.
            Define.CurrentContr = New HAT835S.HAT835S(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT835S"

            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub

    ''' <summary>
    ''' Menus labelled HAT861 load the model named "HMAT821".
    ''' </summary>
    Private Sub HAT861ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT861ToolStripMenuItem.Click, HAT861ToolStripMenuItem1.Click
        'HMAT821
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()

            End If


            Define.InitValue(0) = "HMAT821"
            ' The `HAT861` class serves "HMAT821" here and "HMAT821S" in
            ' `HAT861SToolStripMenuItem_Click`.
            Define.CurrentContr = New HAT861.HAT861(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)

            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HMAT821"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' `Val` reads the leading number of the text. For example, "9600" gives 9600, while text
        ' without a leading number gives 0.
        _BaudRate = Val(ToolStripComboBox1.Text)
        debugPrint("ToolStripComboBox1.SelectedItem:" & _BaudRate, False)

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' Parity is the item position in the list, so the list order decides the value. With
        ' nothing selected, it becomes -1.
        _Parity = ToolStripComboBox2.SelectedIndex
        debugPrint("@@@@@@@@@@@@切换Parity为" & _Parity, False)
    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        ' Stop bits are position plus one: the first item gives 1 and the second gives 2. With
        ' nothing selected, it becomes 0.
        _StopBits = ToolStripComboBox3.SelectedIndex + 1
        debugPrint("@@@@@@@@@@@@切换StopBits为" & _StopBits, False)
    End Sub

    Private Sub Label2_TextChanged(sender As Object, e As EventArgs) Handles Label2.TextChanged
        ' Writing ComboBox1.Text can raise ComboBox1_SelectedIndexChanged. That handler returns
        ' early when isLoad is False or Tag is True. HAT881 is listed as HMAT880.
        ComboBox1.Text = IIf(Label2.Text = "HAT881", "HMAT880", Label2.Text)
    End Sub

    ''' <summary>
    ''' Turns a model choice in `ComboBox1` into a call to the matching menu handler, then shows
    ''' `Label2` in the combo again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Focus moves off the combo before any dialog can open.
        CheckBox1.Focus()
        ' Ignores changes until `isLoad` is True, so filling the combo during startup loads no
        ' model.
        If Not isLoad Then Exit Sub
        ' `Tag` is True only while this method writes `ComboBox1.Text` itself. `CBool(Nothing)`
        ' gives False, so an unset `Tag` does not block.
        If CBool(ComboBox1.Tag) Then Exit Sub
        ' Cleared before any model loads, whether or not the user confirms.
        isLoadPicture = False
        ' Each name goes to its menu handler, which still asks for confirmation. Text with no
        ' `Case` loads nothing.
        Select Case ComboBox1.Text

            Case "HAT821" : HAT821ToolStripMenuItem1_Click(HAT821ToolStripMenuItem1, Nothing)
            Case "HAT821S" : HAT821SToolStripMenuItem1_Click(HAT821SToolStripMenuItem1, Nothing)
            Case "HAT832" : HAT832ToolStripMenuItem1_Click(HAT832ToolStripMenuItem1, Nothing)
            Case "HAT833" : HAT833ToolStripMenuItem1_Click(HAT833ToolStripMenuItem1, Nothing)
            Case "HAT833S" : HAT833SToolStripMenuItem1_Click(HAT833SToolStripMenuItem1, Nothing)
            Case "HAT820" : HAT820ToolStripMenuItem_Click(HAT820ToolStripMenuItem, Nothing)
            Case "HAT820S" : HAT820SToolStripMenuItem_Click(HAT820SToolStripMenuItem, Nothing)
            Case "HAT880" : HAT880ToolStripMenuItem_Click(HAT880ToolStripMenuItem, Nothing)
            Case "HAT880S" : HAT880SToolStripMenuItem_Click(HAT880SToolStripMenuItem, Nothing)
            Case "HAT828" : HAT828ToolStripMenuItem_Click(HAT828ToolStripMenuItem, Nothing)
            Case "HAT860-S01" : HAT860S01ToolStripMenuItem_Click(HAT860S01ToolStripMenuItem, Nothing)
            Case "HAT860" : HAT860ToolStripMenuItem_Click(HAT860ToolStripMenuItem, Nothing)
            ' Both spellings reach the HAT881 handler, which sets `Label2` to "HMAT880".
            Case "HAT881", "HMAT880" : HAT881ToolStripMenuItem_Click(HAT881ToolStripMenuItem, Nothing)
            Case "HAT835" : HAT835ToolStripMenuItem_Click(HAT835ToolStripMenuItem, Nothing)
            Case "HAT835S" : HAT835SToolStripMenuItem_Click(HAT835SToolStripMenuItem, Nothing)
            Case "HMAT821" : HAT861ToolStripMenuItem_Click(HAT861ToolStripMenuItem, Nothing)
            Case "HMAT821S" : HAT861SToolStripMenuItem_Click(HAT861SToolStripMenuItem, Nothing)
            Case "HAT821SI" : HAT820SIToolStripMenuItem_Click(HAT820SIToolStripMenuItem, Nothing)
            Case "HAT860S" : HAT860SToolStripMenuItem_Click(HAT860SToolStripMenuItem, Nothing)
        End Select

        ' After the switch, or after Cancel, the combo is set back to `Label2`. On Cancel, this
        ' restores the previous model's name. `Tag` is True around the write so the change it
        ' raises exits at the guard above.
        ComboBox1.Tag = True
        ComboBox1.Text = Label2.Text
        ComboBox1.Tag = False
    End Sub

    ''' <summary>
    ''' The New menu and both buttons run the combo handler, so they reload whichever model
    ''' `ComboBox1` shows, after the same confirmation.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.ButtonClick, ToolStripButton1.Click
        ComboBox1_SelectedIndexChanged(ComboBox1, Nothing)
    End Sub


    Private Sub TimerMain_Tick(sender As Object, e As EventArgs) Handles TimerMain.Tick

    End Sub

    ''' <summary>
    ''' Same flow for the model named "HMAT821S".
    ''' </summary>
    Private Sub HAT861SToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT861SToolStripMenuItem.Click
        'HMAT821

        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False
            If Not Common.fr Is Nothing Then
                Common.fr.Close()

            End If

            Define.InitValue(0) = "HMAT821S"
            ' This is the same `HAT861` class as HMAT821, with the name as the only difference.
            Define.CurrentContr = New HAT861.HAT861(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)


            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HMAT821S"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the model named "HAT821SI". The `ComboBox1` and `SetContrClass` entries use that same
    ''' name.
    ''' </summary>
    Private Sub HAT820SIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HAT820SIToolStripMenuItem.Click
        If MsgBox(Info(Parameter.info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.Critical, Info(Parameter.info_Text.警告)) = MsgBoxResult.Ok Then

            打印PToolStripMenuItem.Visible = False

            If Not Common.fr Is Nothing Then
                Common.fr.Close()

            End If

            Define.InitValue(0) = "HAT821SI"
            ' The class comes from the `HAT820SI` namespace, while the model name is "HAT821SI".
            Define.CurrentContr = New HAT820SI.HAT821SI(Define.InitValue(0), True)
            Define.CurrentContr.LoadTree(TreeView1)


            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            Label2.Text = "HAT821SI"
            ComCmd.ReadUcode = True
            WorkNum = 0
        End If
    End Sub
End Class
