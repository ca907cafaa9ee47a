' Builds and fills the allocation grid grdFunctions for this form, and saves its allocation
' records. SetupAllocationGrid rebuilds the columns, binds the grid to the same data source and
' member as BSParent, and then calls SetGrdFunctionsColumnProperties. LoadChildGrid works only on
' rows that already have a DataRowView behind them, so it has an effect only after that binding.
' For each such row it follows the PosAllocRelation relation to the child rows, writes a
' multi-line weekly schedule into the Schedule cell and sizes the row to fit.
' ParseAllocationSchedule builds the same per-day text layout from the seven day, start and end
' column groups of a single row. SavePosAllocationRecords runs the gather, validate and add steps
' in that order.
Imports TELTANORSystem.TELTANORDatabase
Imports TELTANORSystem.TELTANORSystemDB
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region

#Region "Private Fields"

#Region "Allocation Fields"

#End Region

#End Region

#Region "Allocation Functions"

    ''' <summary>
    ''' Rebuilds grdFunctions from scratch. Clearing DataSource and Columns first means the three
    ''' hand-made columns sit at indexes 0 to 2 before binding. Any failure while building the
    ''' columns is swallowed by the empty outer Catch, and only a failure in the binding step is
    ''' shown to the user.
    ''' </summary>
    Private Sub SetupAllocationGrid()

        With Me.grdFunctions

            Try

                .ClearGrid()

                .DataSource = Nothing
                .Columns.Clear()


                ' new column style object
                Dim oCellStyleCenter As New DataGridViewCellStyle
                With oCellStyleCenter
                    .Alignment = DataGridViewContentAlignment.TopLeft
                    .WrapMode = DataGridViewTriState.[True]
                    .Font = New Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                End With

                With Me.grdFunctions

                    ' Dates
                    Dim colDate As New TELTANORSystem.GUI.Controls.TELTANORNullableCalendarColumn()
                    With colDate
                        .DataPropertyName = "PcpaDateStart"
                        .DefaultCellStyle = oCellStyleCenter
                        .HeaderText = "Start Date"
                        .Name = "PcpaDateStart"
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                        .Width = 72
                    End With
                    .Columns.Add(colDate)

                    colDate = New TELTANORSystem.GUI.Controls.TELTANORNullableCalendarColumn()
                    With colDate
                        .DataPropertyName = "PcpaDateEnd"
                        .DefaultCellStyle = oCellStyleCenter
                        .HeaderText = "End Date"
                        .Name = "PcpaDateEnd"
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                        .Width = 72
                    End With
                    .Columns.Add(colDate)

                    ' new column style object
                    Dim oCellStyleTime As New DataGridViewCellStyle
                    ' Courier New is fixed-width, so the 8-character time fields in each schedule
                    ' line sit under one another from line to line and row to row.
                    With oCellStyleTime
                        .Alignment = DataGridViewContentAlignment.TopLeft
                        .WrapMode = DataGridViewTriState.[True]
                        .Font = New Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    End With

                    ' LoadChildGrid checks for this column type. If Schedule is any other type
                    ' when LoadChildGrid runs, it replaces the column with a new one of this type.
                    Dim schedule As New DataGridViewGridCellColumn
                    With schedule
                        .DataPropertyName = "Schedule"
                        .DefaultCellStyle = oCellStyleTime
                        .HeaderText = "Schedule"
                        .Name = "Schedule"
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                        .Width = 265
                    End With
                    .Columns.Add(schedule)

                    Try
                        ' The grid is bound to BSParent's underlying DataSource and DataMember
                        ' rather than to BSParent itself.
                        .DataSource = BSParent.DataSource
                        .DataMember = BSParent.DataMember
                    Catch ex As Exception
                        DisplayMessage(ex.Message)
                    End Try

                End With

            Catch ex As Exception

            End Try

            Try
                ' Setting each DisplayIndex equal to its collection Index puts the three hand-made
                ' columns first on screen, as Start Date, End Date, Schedule, whatever display
                ' order binding gave them.
                If (.Columns.Count > 1) And (.Columns("Schedule") IsNot Nothing) Then .Columns("Schedule").DisplayIndex = .Columns("Schedule").Index
                If (.Columns.Count > 1) And (.Columns("PcpaDateStart") IsNot Nothing) Then .Columns("PcpaDateStart").DisplayIndex = .Columns("PcpaDateStart").Index
                If (.Columns.Count > 1) And (.Columns("PcpaDateEnd") IsNot Nothing) Then .Columns("PcpaDateEnd").DisplayIndex = .Columns("PcpaDateEnd").Index

                ' format number columns that people would want to read
                If .Columns("PcpaPercentage") IsNot Nothing Then

                    ' Freezing PcpaPercentage also freezes every column displayed to its left, so
                    ' those columns stay in view when the grid scrolls sideways.
                    .Columns("PcpaPercentage").Frozen = True

                    ' formats on numerics
                    Dim TELTANORNumericCellStyle As New DataGridViewCellStyle
                    With TELTANORNumericCellStyle
                        .Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    .Columns("PcpaPercentage").DefaultCellStyle = TELTANORNumericCellStyle

                    Dim oCellStyleTimeShort As New DataGridViewCellStyle
                    With oCellStyleTimeShort
                        .Alignment = DataGridViewContentAlignment.MiddleLeft
                        .WrapMode = DataGridViewTriState.[True]
                        ' The format h:mm tt shows a stored 17:30 as 5:30 PM, with no seconds and
                        ' no date.
                        .Format = "h:mm tt"
                    End With

                    ' Each named column here is expected to exist. A missing one makes this lookup
                    ' return Nothing and throw, and the empty Catch below then silently skips
                    ' every formatting step after it.
                    .Columns("PcpaWork_startTime1").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime1").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime2").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime2").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime3").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime3").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime4").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime4").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime5").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime5").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime6").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime6").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_startTime7").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaWork_endTime7").DefaultCellStyle = oCellStyleTimeShort
                    .Columns("PcpaAuditTime").DefaultCellStyle = oCellStyleTimeShort

                    ' Only the columns listed here are made read-only, and every other bound
                    ' column keeps the grid's default editability.
                    .Columns("recnum").ReadOnly = True
                    .Columns("PcpaDiNo").ReadOnly = True
                    .Columns("PcpaFunction").ReadOnly = True
                    .Columns("PcpaFunctionName").ReadOnly = True
                    .Columns("PcpaYrNo").ReadOnly = True
                    .Columns("PcpaPosition").ReadOnly = True
                    .Columns("PcpaAuditId").ReadOnly = True
                    .Columns("PcpaAuditDate").ReadOnly = True
                    .Columns("PcpaAuditTime").ReadOnly = True
                End If

            Catch ex As Exception
            End Try

        End With

        ' This call runs even when both Try blocks above failed, so it sees whatever columns exist
        ' at this point.
        SetGrdFunctionsColumnProperties()

    End Sub

    ''' <summary>
    ''' Fills the Schedule cell of bound rows from their child allocation rows. With RowIndex left
    ''' at -1 every row is processed; otherwise only the row with that index is filled. Each
    ''' processed row also appends a new BindingSource over its child view to BSKids, so the array
    ''' grows on every call.
    ''' </summary>
    Private Sub LoadChildGrid(Optional ByVal RowIndex As Integer = -1)

        Dim MyStyle As DataGridViewCellStyle
        ' Reusing the existing Schedule column's style keeps the font used for measuring the same
        ' as the font the cell is drawn with.
        If (grdFunctions.Columns.Item("Schedule") IsNot Nothing AndAlso grdFunctions.Columns.Item("Schedule").GetType Is GetType(DataGridViewGridCellColumn)) Then
            MyStyle = grdFunctions.Columns("Schedule").DefaultCellStyle
        Else
            MyStyle = New DataGridViewCellStyle()
            With MyStyle
                .Alignment = DataGridViewContentAlignment.TopLeft
                .WrapMode = DataGridViewTriState.[True]
                .Font = New Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End With

            Dim schedule As New DataGridViewGridCellColumn
            With schedule
                .DataPropertyName = "Schedule"
                .DefaultCellStyle = MyStyle
                .HeaderText = "Schedule"
                .Name = "Schedule"
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .Width = 265
            End With

            ' The old Schedule column is removed by name before the replacement is added, so only
            ' the new column answers to the name Schedule.
            Me.grdFunctions.Columns.Remove("Schedule")

            grdFunctions.Columns.Add(schedule)
            ' The replacement column is shown just after the Comment column, so this line relies
            ' on a Comment column being present.
            grdFunctions.Columns("Schedule").DisplayIndex = (grdFunctions.Columns("Comment").DisplayIndex) + 1

        End If

        Dim dvAllocations As DataView
        Dim drv As DataRowView
        Dim sbSchedule As New System.Text.StringBuilder
        Dim g As Graphics

        ' One Graphics object from the grid serves every MeasureString call in the loop and is
        ' disposed after the loop ends.
        g = Me.grdFunctions.CreateGraphics

        For Each row As DataGridViewRow In grdFunctions.Rows

            ' For example, RowIndex 3 skips rows 0 to 2, processes row 3 and then leaves at the
            ' Exit For, so rows after 3 are never visited.
            If RowIndex <> -1 AndAlso row.Index <> RowIndex Then
                Continue For
            End If

            Try

                drv = TryCast(row.DataBoundItem, DataRowView)

                ' Rows with no DataRowView behind them are skipped before anything is added to
                ' BSKids.
                If drv Is Nothing Then Continue For

                ' CreateChildView follows the PosAllocRelation DataRelation from this parent row
                ' to its allocation rows.
                dvAllocations = drv.CreateChildView("PosAllocRelation")

                If BSKids Is Nothing Then
                    ReDim BSKids(0)
                Else
                    ' ReDim Preserve to BSKids.Length raises the upper bound by one. For example,
                    ' an array of 0 to 2 becomes 0 to 3, and the new last slot receives the
                    ' BindingSource created below.
                    ReDim Preserve BSKids(BSKids.Length)
                End If

                BSKids(BSKids.Length - 1) = New BindingSource
                BSKids(BSKids.Length - 1).DataSource = dvAllocations

                If dvAllocations.Table.Rows.Count <> 0 Then

                    ' A capacity of 196 fits seven lines of 28 characters each: a 3-letter day, 2
                    ' for the flag, a space, two 8-character times around " to ", and a
                    ' 2-character newline. Longer text makes the builder grow.
                    sbSchedule = New System.Text.StringBuilder(196)

                    ' The loop walks the whole underlying table, not just the rows of the view, so
                    ' the PcpaFunction and recnum comparison below picks out this parent's rows by
                    ' hand.
                    For intAllocationIndex As Integer = 0 To dvAllocations.Table.Rows.Count - 1

                        If drv("PcpaFunction").ToString = dvAllocations.Table.Rows(intAllocationIndex)("PcpaFunction").ToString AndAlso _
                           drv("recnum").ToString = dvAllocations.Table.Rows(intAllocationIndex)("recnum").ToString Then

                            Dim startTime As DateTime
                            Dim endTime As DateTime
                            Dim booSelected As Boolean
                            Dim sStart As String
                            Dim sEnd As String

                            ' The Selected flag prints after the day name as " Y" when set and as
                            ' two spaces when not, so the times line up in both cases.
                            booSelected = CBool(dvAllocations.Table.Rows(intAllocationIndex).Item("Selected"))

                            ' A child row whose Start is not a date prints only the day and its
                            ' flag, with no times.
                            If Not IsDate(dvAllocations.Table.Rows(intAllocationIndex).Item("Start")) Then
                                sbSchedule.AppendLine(dvAllocations.Table.Rows(intAllocationIndex).Item("Day").ToString & IIf(booSelected, " Y", "  ").ToString)
                            Else

                                If CDate(dvAllocations.Table.Rows(intAllocationIndex).Item("Start")) <> MinDate Then
                                    ' Turning the value into short time text and parsing it back
                                    ' drops the stored date, because TryParse of a time-only
                                    ' string gives that time on the current date. MinDate passes
                                    ' through unchanged, so IsValidDate rejects it and the time
                                    ' prints as blanks.
                                    DateTime.TryParse(CDate(dvAllocations.Table.Rows(intAllocationIndex).Item("Start")).ToShortTimeString, startTime)
                                Else
                                    startTime = MinDate
                                End If

                                If CDate(dvAllocations.Table.Rows(intAllocationIndex).Item("End")) <> MinDate Then
                                    DateTime.TryParse(CDate(dvAllocations.Table.Rows(intAllocationIndex).Item("End")).ToShortTimeString, endTime)
                                Else
                                    endTime = MinDate
                                End If

                                ' A missing time prints as blanks. A 9:00 start prints as "9:00
                                ' AM", fixed to 8 characters.
                                If IsValidDate(startTime) Then
                                    sStart = GetFixedLengthString(startTime.ToShortTimeString, 8, " "c, False)
                                Else
                                    sStart = Space(8)
                                End If

                                If IsValidDate(endTime) Then
                                    sEnd = GetFixedLengthString(endTime.ToShortTimeString, 8, " "c, False)
                                Else
                                    sEnd = Space(8)
                                End If

                                ' Each line reads day, flag, space, start, " to ", end. For
                                ' example, a selected Monday gives "Mon Y ", then the 8-character
                                ' start, " to " and the 8-character end.
                                sbSchedule.Append(dvAllocations.Table.Rows(intAllocationIndex).Item("Day").ToString & IIf(booSelected, " Y", "  ").ToString)
                                sbSchedule.Append(" ")
                                sbSchedule.Append(sStart)
                                sbSchedule.Append(" to ")
                                sbSchedule.AppendLine(sEnd)
                            End If

                        End If

                    Next

                End If

                If row.Cells.Item("Schedule") IsNot Nothing Then
                    row.Cells("Schedule").Value = sbSchedule.ToString

                    Dim MySize As SizeF
                    ' Measuring the text with one extra newline makes the row one line taller than
                    ' the schedule itself, and CInt rounds the measured height to whole pixels.
                    MySize = g.MeasureString(row.Cells("Schedule").Value.ToString & vbNewLine, MyStyle.Font)
                    row.Height = CInt(MySize.Height)
                End If

            Catch ex As Exception
                ' An error on one row is shown to the user, and when all rows are being processed
                ' the loop goes on to the next row.
                DisplayMessage(ex.Message)
            End Try

            ' all we want to do here is to set the schedule on the parent record, so lets not continue to loop through all parent records if we dont have to
            If RowIndex <> -1 Then Exit For

        Next

        g.Dispose()

    End Sub

    ''' <summary>
    ''' Returns seven lines of schedule text, Mon to Sun, for one row that holds its week in the
    ''' PcpaWork_Day, PcpaWork_startTime and PcpaWork_endTime columns numbered 1 to 7. The layout
    ''' matches the one LoadChildGrid builds from child rows.
    ''' </summary>
    Private Function ParseAllocationSchedule(ByVal dr As DataRow) As String

        Dim startTime1 As DateTime
        Dim endTime1 As DateTime
        Dim booMon As Boolean
        Dim sMonStart As String
        Dim sMonEnd As String

        Dim sb As New System.Text.StringBuilder(196)

        Const Day1 As Integer = 1
        Const Day2 As Integer = 2
        Const Day3 As Integer = 3
        Const Day4 As Integer = 4
        Const Day5 As Integer = 5
        Const Day6 As Integer = 6
        Const Day7 As Integer = 7

        ' Pass N reads the columns with suffix N, so suffix 1 is Monday and 7 is Sunday. Each pass
        ' leaves its day name in the builder and its flag and two times in the shared variables
        ' read after the Select.
        For intDayIndex As Integer = Day1 To Day7

            Select Case intDayIndex
                Case Day1
                    sb.Append("Mon")
                    booMon = CBool(dr("PcpaWork_Day1"))
                    ' When TryParse fails it sets the time to DateTime.MinValue, whose time is
                    ' midnight, so that day shows blank times. The reused variables never carry a
                    ' value over from the previous day.
                    DateTime.TryParse(dr("PcpaWork_startTime1").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime1").ToString, endTime1)
                Case Day2
                    sb.Append("Tue")
                    booMon = CBool(dr("PcpaWork_Day2"))
                    DateTime.TryParse(dr("PcpaWork_startTime2").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime2").ToString, endTime1)
                Case Day3
                    sb.Append("Wed")
                    booMon = CBool(dr("PcpaWork_Day3"))
                    DateTime.TryParse(dr("PcpaWork_startTime3").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime3").ToString, endTime1)
                Case Day4
                    sb.Append("Thu")
                    booMon = CBool(dr("PcpaWork_Day4"))
                    DateTime.TryParse(dr("PcpaWork_startTime4").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime4").ToString, endTime1)
                Case Day5
                    sb.Append("Fri")
                    booMon = CBool(dr("PcpaWork_Day5"))
                    DateTime.TryParse(dr("PcpaWork_startTime5").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime5").ToString, endTime1)
                Case Day6
                    sb.Append("Sat")
                    booMon = CBool(dr("PcpaWork_Day6"))
                    DateTime.TryParse(dr("PcpaWork_startTime6").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime6").ToString, endTime1)
                Case Day7
                    sb.Append("Sun")
                    booMon = CBool(dr("PcpaWork_Day7"))
                    DateTime.TryParse(dr("PcpaWork_startTime7").ToString, startTime1)
                    DateTime.TryParse(dr("PcpaWork_endTime7").ToString, endTime1)
            End Select

            ' Unlike LoadChildGrid, these times are not range-checked with IsValidDate. A time of
            ' exactly midnight, as an unset time reads, is not shown.
            If startTime1.TimeOfDay > TimeSpan.Zero Then
                sMonStart = GetFixedLengthString(startTime1.ToShortTimeString, 8, " "c, False)
            Else
                sMonStart = Space(8)
            End If

            If endTime1.TimeOfDay > TimeSpan.Zero Then
                sMonEnd = GetFixedLengthString(endTime1.ToShortTimeString, 8, " "c, False)
            Else
                sMonEnd = Space(8)
            End If

            ' Every day gets the same 26 characters plus a newline, so the starting capacity of
            ' 196 holds all seven days exactly.
            sb.Append(IIf(booMon, " Y", "  ").ToString)
            sb.Append(" ")
            sb.Append(sMonStart)
            sb.Append(" to ")
            sb.AppendLine(sMonEnd)

        Next

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Takes any Object, not only a DateTime. Returns False for anything IsDate rejects, for
    ''' MinDate itself and anything earlier, and for anything after MaxDate. So MinDate counts as no
    ''' value, while MaxDate is still valid.
    ''' </summary>
    Private Function IsValidDate(ByVal value As Object) As Boolean

        If (Not IsDate(value)) OrElse
            CDate(value) <= MinDate OrElse
            CDate(value) > MaxDate Then

            Return False

        Else

            Return True

        End If

    End Function

    ''' <summary>
    ''' Clears _booPosAllocationRecordUpdated before the steps run. The add step runs only when
    ''' validation passes, and when validation fails this method shows nothing itself.
    ''' </summary>
    Private Sub SavePosAllocationRecords()
        Dim strAllocationRecordSaveMessage() As String
        _booPosAllocationRecordUpdated = False
        ' Get All Parent Records
        GetPosAllocationRecordsFromDataset()
        ' Validate All Parent Records with child records
        If ValidatePosAllocationRecords() Then
            ' Save Records
            strAllocationRecordSaveMessage = AddPosAllocationRecord()
            ' Each message returned by the add step is shown on its own line of a single display.
            DisplayMessage(Join(strAllocationRecordSaveMessage, vbNewLine))
        End If
    End Sub


#End Region

End Class
