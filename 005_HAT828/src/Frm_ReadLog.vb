' Charts up to three rows of a two-dimensional Double array, passed in through the form's Tag, as
' TeeChart line series that the user picks by checking list items. Add_Item fills the list from
' Mod_MoreEvent.Display_Item_C and tags each item with its position in that list; LoadCurve uses
' that position as the DisplayData row to plot. The chosen rows are kept in My.Settings.Series0 to
' Series2, with -1 marking a free slot, so the choice is restored on the next load. The Restoring
' flag stays set while Load re-checks items, which mutes both the check handler and the axis
' rescaling until every series is filled.
Imports Microsoft.Win32
Imports NorleNix
Imports NorleNix.Common

Public Class Frm_ReadLog

    Private FileName As String
    ''' <summary>
    ''' Y-axis bounds worked out by SetTChart_MaxMin; both are Integers, so point values are rounded
    ''' to whole numbers when stored.
    ''' </summary>
    Private MinY As Integer
    Private MaxY As Integer
    Private DisplayData(,) As Double
    ''' <summary>
    ''' True while Load restores the saved selection; ListView1_ItemChecked returns at once and
    ''' SetTChart_MaxMin does nothing while it is set.
    ''' </summary>
    Private Restoring As Boolean

    ''' <summary>
    ''' Tag payload of each list item. ArrItem_Index is the item's position in Display_Item_C and
    ''' selects the DisplayData row; Add_Item sets Series_ID to -1, and nothing here reads it.
    ''' </summary>
    Public Structure Item_Info
        Dim ListviewItem_ID As Byte
        Dim ArrItem_Index As UInt16
        Dim Series_ID As SByte
    End Structure

    Private Sub Frm_ReadLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caller must put a Double(,) in Tag before showing the form, with rows as items and
        ' columns as sample points; anything else makes this cast throw.
        DisplayData = CType(Me.Tag, Double(,))
        Add_Item(ListView1)

        If Common.Language = Common._Language.简体中文 Then
            Me.Text = "曲线分析"
        ElseIf Common.Language = Common._Language.繁体中文 Then
            Me.Text = "曲線分析"
        Else
            Me.Text = "Curve Anlysis"
        End If

        ' A slot that repeats an earlier one is freed, keeping the lower-numbered slot, so no row
        ' is drawn in two series.
        If My.Settings.Series0 = My.Settings.Series1 Then
            My.Settings.Series1 = -1
        End If
        If My.Settings.Series0 = My.Settings.Series2 Then
            My.Settings.Series2 = -1
        End If
        If My.Settings.Series1 = My.Settings.Series2 Then
            My.Settings.Series2 = -1
        End If

        ' Any failure here, such as a saved index past the end of the item list, clears the saved
        ' choice.
        Restoring = True
        Try

            If My.Settings.Series0 <> -1 Then
                ' Checking the item here skips the slot logic in ListView1_ItemChecked because
                ' Restoring is set, and LoadCurve's rescale is skipped too; the axes are set once
                ' after the Try.
                Me.ListView1.Items(My.Settings.Series0).Checked = True
                LoadCurve(AxTChart1.Series(0), My.Settings.Series0)
                AxTChart1.Series(0).Active = True
                AxTChart1.Series(0).Title = Me.ListView1.Items(My.Settings.Series0).Text
            Else
                AxTChart1.Series(0).Active = False
                AxTChart1.Series(0).Clear()
            End If

            If My.Settings.Series1 <> -1 Then
                Me.ListView1.Items(My.Settings.Series1).Checked = True
                LoadCurve(AxTChart1.Series(1), My.Settings.Series1)
                AxTChart1.Series(1).Active = True
                AxTChart1.Series(1).Title = Me.ListView1.Items(My.Settings.Series1).Text
            Else
                AxTChart1.Series(1).Active = False
                AxTChart1.Series(1).Clear()
            End If

            If My.Settings.Series2 <> -1 Then
                Me.ListView1.Items(My.Settings.Series2).Checked = True
                LoadCurve(AxTChart1.Series(2), My.Settings.Series2)
                AxTChart1.Series(2).Active = True
                AxTChart1.Series(2).Title = Me.ListView1.Items(My.Settings.Series2).Text
            Else
                AxTChart1.Series(2).Active = False
                AxTChart1.Series(2).Clear()
            End If

        Catch ex As Exception
            My.Settings.Series0 = -1
            My.Settings.Series1 = -1
            My.Settings.Series2 = -1
            For Each lvi As ListViewItem In Me.ListView1.Items
                lvi.Checked = False
            Next
            ' Series 0 is not changed here; the all-empty block below reactivates and clears it.
            AxTChart1.Series(1).Active = False
            AxTChart1.Series(2).Active = False
        End Try
        Restoring = False
        ' Runs the rescale that was skipped during restoring, now that every selected series holds
        ' its points.
        SetTChart_MaxMin()

        ' With nothing selected, an empty Series 0 is shown on a fixed 0–3000 by 0–100 frame with
        ' no legend, as a blank placeholder.
        If My.Settings.Series0 = -1 And My.Settings.Series1 = -1 And My.Settings.Series2 = -1 Then
            AxTChart1.Series(0).Active = True
            AxTChart1.Series(0).Clear()
            AxTChart1.Axis.Left.SetMinMax(0, 3000)
            AxTChart1.Axis.Bottom.SetMinMax(0, 100)
            AxTChart1.Legend.Visible = False
        End If

    End Sub

    Private Sub ListView1_ItemChecked(ByVal sender As System.Object, ByVal e As Windows.Forms.ItemCheckedEventArgs) Handles ListView1.ItemChecked

        If Restoring Then Exit Sub

        ' Moves selection and focus to the item whose box changed.
        Me.ListView1.SelectedItems.Clear()
        e.Item.Selected = True
        e.Item.Focused = True

        ' CheckedItems already counts this item, so four means a fourth curve. Unchecking it
        ' raises this event again with Checked False, and that pass frees no slot because none
        ' holds its row.
        If ListView1.CheckedItems.Count >= 4 Then
            e.Item.Checked = False

            If Common.Language = Common._Language.简体中文 Then
                MsgBox("最多选择3项", vbInformation, "提示")
            ElseIf Common.Language = Common._Language.繁体中文 Then
                MsgBox("最多選擇3項", vbInformation, "提示")
            Else
                MsgBox("Choose no more than 3 options", vbInformation, "Information")
            End If
            Exit Sub
        Else
            If e.Item.Checked = True Then

                ' The new row goes into the lowest-numbered free slot; each Exit Sub stops it from
                ' also filling a later slot.
                If My.Settings.Series0 = -1 Then
                    My.Settings.Series0 = CType(e.Item.Tag, Item_Info).ArrItem_Index
                    LoadCurve(AxTChart1.Series(0), CType(e.Item.Tag, Item_Info).ArrItem_Index)
                    AxTChart1.Series(0).Active = True
                    AxTChart1.Series(0).Title = e.Item.Text
                    Exit Sub
                End If

                If My.Settings.Series1 = -1 Then
                    My.Settings.Series1 = CType(e.Item.Tag, Item_Info).ArrItem_Index
                    LoadCurve(AxTChart1.Series(1), CType(e.Item.Tag, Item_Info).ArrItem_Index)
                    AxTChart1.Series(1).Active = True
                    AxTChart1.Series(1).Title = e.Item.Text
                    Exit Sub
                End If

                If My.Settings.Series2 = -1 Then
                    My.Settings.Series2 = CType(e.Item.Tag, Item_Info).ArrItem_Index
                    LoadCurve(AxTChart1.Series(2), CType(e.Item.Tag, Item_Info).ArrItem_Index)
                    AxTChart1.Series(2).Active = True
                    AxTChart1.Series(2).Title = e.Item.Text
                    Exit Sub
                End If

            Else
                ' Every slot holding this row is freed, not only the first. The series keeps its
                ' old points but is hidden, and SetTChart_MaxMin skips it because its setting is
                ' -1.
                If My.Settings.Series0 = CType(e.Item.Tag, Item_Info).ArrItem_Index Then
                    My.Settings.Series0 = -1
                    AxTChart1.Series(0).Active = False
                    SetTChart_MaxMin()
                End If

                If My.Settings.Series1 = CType(e.Item.Tag, Item_Info).ArrItem_Index Then
                    My.Settings.Series1 = -1
                    AxTChart1.Series(1).Active = False
                    SetTChart_MaxMin()
                End If

                If My.Settings.Series2 = CType(e.Item.Tag, Item_Info).ArrItem_Index Then
                    My.Settings.Series2 = -1
                    AxTChart1.Series(2).Active = False
                    SetTChart_MaxMin()
                End If

                ' Same empty placeholder as at the end of Load, shown once the last checked item
                ' is cleared.
                If My.Settings.Series0 = -1 And My.Settings.Series1 = -1 And My.Settings.Series2 = -1 Then
                    AxTChart1.Series(0).Active = True
                    AxTChart1.Series(0).Clear()
                    AxTChart1.Axis.Left.SetMinMax(0, 3000)
                    AxTChart1.Axis.Bottom.SetMinMax(0, 100)
                    AxTChart1.Legend.Visible = False
                End If
            End If
        End If

    End Sub

    Private Sub LoadCurve(ByRef Series As TeeChart.ISeries, ByVal index As Integer)

        ' X values are Short, so a row can have at most 32767 columns before i + 1 overflows.
        Dim Data(DisplayData.GetLength(1) - 1) As Short
        Dim y(DisplayData.GetLength(1) - 1) As Double
        Dim i As Integer

        ' Clearing first makes a repeat load into the same series replace its points instead of
        ' appending to them.
        Series.Clear()
        For i = 0 To DisplayData.GetLength(1) - 1
            Data(i) = i + 1
            y(i) = DisplayData(index, i)
        Next
        ' Example: a row {10, 20, 30} is plotted as the points (1,10), (2,20) and (3,30).
        Series.AddArray(Data.Length, y, Data)

        ' Rescales over all filled slots; during Load's restore this returns without changing
        ' anything.
        SetTChart_MaxMin()
        AxTChart1.Legend.Visible = True

    End Sub

    Private Sub SetTChart_MaxMin()

        If DisplayData Is Nothing Then
            Exit Sub
        ElseIf DisplayData.Length = 0 Then
            Exit Sub
        ElseIf Restoring Then
            Exit Sub
        End If

        ' Starting both bounds at 0 keeps zero inside the range: an all-positive curve never
        ' raises MinY above 0, and an all-negative curve never lowers MaxY below 0.
        MinY = 0
        MaxY = 0

        Dim i As Integer

        ' Points are read back from the chart series, not from DisplayData; each filled slot holds
        ' GetLength(1) points because LoadCurve adds one per column.
        For i = 0 To DisplayData.GetLength(1) - 1

            If My.Settings.Series0 <> -1 Then
                If AxTChart1.Series(0).PointValue(i) < MinY Then
                    MinY = AxTChart1.Series(0).PointValue(i)
                End If

                If AxTChart1.Series(0).PointValue(i) > MaxY Then
                    MaxY = AxTChart1.Series(0).PointValue(i)
                End If
            End If

            If My.Settings.Series1 <> -1 Then
                If AxTChart1.Series(1).PointValue(i) < MinY Then
                    MinY = AxTChart1.Series(1).PointValue(i)
                End If

                If AxTChart1.Series(1).PointValue(i) > MaxY Then
                    MaxY = AxTChart1.Series(1).PointValue(i)
                End If
            End If

            If My.Settings.Series2 <> -1 Then
                If AxTChart1.Series(2).PointValue(i) < MinY Then
                    MinY = AxTChart1.Series(2).PointValue(i)
                End If

                If AxTChart1.Series(2).PointValue(i) > MaxY Then
                    MaxY = AxTChart1.Series(2).PointValue(i)
                End If
            End If
        Next

        ' Floors for flat or small data. Example: values from 50 to 2500 leave MinY at 0, which
        ' becomes -20, and MaxY at 2500, so the left axis runs from -18 to 2750; values from 0 to
        ' 120 give -18 to 330.
        If MinY = 0 Then MinY = -20
        If MaxY < 300 Then MaxY = 300

        AxTChart1.Axis.Left.SetMinMax(MinY * 0.9, MaxY * 1.1)
        ' The bottom axis always shows samples -1 to 20, whatever the row length.
        AxTChart1.Axis.Bottom.SetMinMax(-1, 20)

    End Sub

    Private Sub AxTChart1_OnAfterDraw(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxTChart1.OnAfterDraw

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Public Sub Add_Item(ByVal Lvw As ListView)

        Lvw.Items.Clear()
        Dim i As Integer
        Dim Item_Info As Item_Info

        ' The counter advances even for empty strings, which get no list item, so ArrItem_Index
        ' stays equal to the string's position in Display_Item_C and can differ from the item's
        ' position in the ListView.
        For Each s As String In Mod_MoreEvent.Display_Item_C
            Dim lvi As ListViewItem
            lvi = New ListViewItem(s)
            ' The Byte conversion throws OverflowException once the counter passes 255.
            Item_Info.ListviewItem_ID = CType(i, Byte)
            Item_Info.ArrItem_Index = CType(i, UInt16)
            Item_Info.Series_ID = -1
            i += 1
            If s.Length < 1 Then

            Else
                ' Item_Info is a Structure, so assigning it to Tag boxes a copy, and reusing the
                ' variable on the next pass leaves earlier tags unchanged.
                lvi.Tag = Item_Info
                Lvw.Items.Add(lvi)
            End If

        Next

    End Sub

End Class
