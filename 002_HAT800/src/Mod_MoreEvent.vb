Imports NorleNix.Common

''' <summary>
''' 较多事件记录（30000 起）：头 2 字（条数、头指针），每条记录 904 字，前 4 字为事件类型与日期时间，
''' 其后 60 组 15 字的数据。
''' </summary>
Module Mod_MoreEvent
    Public Const MoreEventAddr As UInt32 = 30000
    Const iEventLen As UInt32 = 904
    Const iEventSize As Integer = 15

    Structure _MoreEventRecord_Big
        Dim EventType As UShort
        Dim EventDate As String
        Dim EventTime As String
        Dim MoreEvent_SmallAddr As UInt32
    End Structure

    Public MoreEventRecord_Big() As _MoreEventRecord_Big
    '所选事件的起始地址
    Public MoreEventRecord_SmallAddr As UInt32
    '所选事件的 60 组数据，每组 15 字
    Public MoreEventRecord_Small(,) As UShort

    Public Function ReadMoreEventlog_Big() As Boolean
        Try
            SetProgressBarValue(20)
            ' Reads the two header words into InData: the record count first, then the head
            ' pointer.
            If Not ReadWriteData(ModAddr, 3, MoreEventAddr, 2, 0, -1, 100) Then Return False
            Dim TotalNum As Integer = InData(0), StartIndex As Integer = InData(1)
            ' With a count of zero, the array becomes empty, the loop is skipped, and the reversal
            ' has nothing to do.
            ReDim MoreEventRecord_Big(TotalNum - 1)
            For i = 0 To TotalNum - 1
                ' Record i begins 2 + 904 × i words after the base. For example, record 1 is at
                ' 30906.
                If Not ReadWriteData(ModAddr, 3, CUShort(MoreEventAddr + 2 + iEventLen * i), 4, 0, -1, 100) Then Return False
                ' Progress rises from 40 toward 90 as headers arrive. For example, record 5 of 10
                ' gives 40 + 250 \ 10 = 65.
                SetProgressBarValue(40 + 50 * (i + 1) \ TotalNum)
                With MoreEventRecord_Big(i)
                    .EventType = InData(0)
                    ' Each date and time word holds two fields, with the low byte first. InData(1)
                    ' holds the year and month, InData(2) the day and hour, and InData(3) the
                    ' minute and second.
                    .EventDate = "20" & Format(InData(1) Mod 256, "00") & "-" & Format(InData(1) >> 8, "00") & "-" & Format(InData(2) Mod 256, "00")
                    .EventTime = Format(InData(2) >> 8, "00") & ":" & Format(InData(3) Mod 256, "00") & ":" & Format(InData(3) >> 8, "00")
                    .MoreEvent_SmallAddr = MoreEventAddr + 2 + iEventLen * i
                End With
            Next
            ' 最新的在前：头指针之前的一段与之后的一段各自倒序
            If StartIndex = 0 Or StartIndex >= TotalNum Then
                Array.Reverse(MoreEventRecord_Big)
            Else
                Array.Reverse(MoreEventRecord_Big, 0, StartIndex)
                Array.Reverse(MoreEventRecord_Big, StartIndex, TotalNum - StartIndex)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ReadMoreEventlog_Small(ByVal startAddr As UInt32) As Boolean
        Try
            ' Skips the 4 header words and reads all 900 data words in one request.
            If Not ReadWriteData(ModAddr, 3, CUShort(startAddr + 4), CUShort(iEventSize * 60), 0, 0, 90) Then Return False
            ReDim MoreEventRecord_Small(59, iEventSize - 1)
            For i = 0 To 59
                For j = 0 To iEventSize - 1
                    ' The reply is laid out group by group, so word i × 15 + j lands in row i,
                    ' column j.
                    MoreEventRecord_Small(i, j) = InData(i * iEventSize + j)
                Next
            Next
            SetProgressBarValue(100)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ClearMoreEvent() As Boolean
        ' Writes 0 to the count word and then to the head pointer. If the first write fails, the
        ' second is not attempted.
        If Not ReadWriteData(0, 6, MoreEventAddr, 0, 0, -1, 100) Then Return False
        Return ReadWriteData(0, 6, MoreEventAddr + 1, 0, 0, -1, 100)
    End Function
End Module
