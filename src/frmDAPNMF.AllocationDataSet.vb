' Builds and maintains the position-allocation DataSet behind the form's allocation grids. Each
' record in _PosAllocationRecords becomes one parent row in "pc_pos_allocation", with recnum set
' to its array index. LoadChildTableFromDataRow then expands each parent row into seven weekday
' child rows and refreshes the child grid. The blank-row builder grows the record array by one
' slot and adds a matching row, so recnum and array index stay aligned. The duration handler sums
' each row's weekday spans in minutes and writes each row's share as a percentage, while
' grdFunctions takes its column layout from extended properties on the parent table's columns.
Imports TELTANORSystem
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases

Partial Public Class frmDAPNMF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

#Region " Private member variables "

#End Region

#Region " _Complicated Master File "

    ''' <summary>
    ''' Rebuilds both tables from _PosAllocationRecords. Parent rows are built and committed first,
    ''' and only then are child rows built from them, so every child row copies values already
    ''' stored in a committed parent row.
    ''' </summary>
    Private Sub FillPosAllocationDataSetFromStructure()

        Dim dtParent As DataTable = POS_ALLOCATION_dataset.Tables("pc_pos_allocation")
        Dim dtChild As DataTable = POS_ALLOCATION_dataset.Tables(_PosAllocChildTable.TableName)
        Dim dr As DataRow
        Dim ppa As PERPAY.PC_POS_ALLOCATION
        Dim jbf As PERPAY.JOB_FUNCTION
        Dim dtMinDate As DateTime = DateTime.MinValue

        Try
            ' Clearing empties both tables so a repeated call does not duplicate rows; BSParent
            ' and BSKids are reset together with the data.
            If Not POS_ALLOCATION_dataset Is Nothing Then
                POS_ALLOCATION_dataset.Clear()
                BSParent = Nothing
                BSKids = Nothing
            End If
            ' With no records the tables stay empty and the method returns here, so the grid
            ' row-height and scrollbar steps below are skipped.
            If _PosAllocationRecords Is Nothing Then
                ' No allocations to process
                Return
            End If

            For i As Integer = 0 To _PosAllocationRecords.Length - 1
                dr = dtParent.NewRow()
                ' recnum is the array index; child rows copy it, and it is passed to
                ' LoadChildGrid, so it links a parent row, its seven child rows and its slot in
                ' _PosAllocationRecords.
                dr("recnum") = i
                ppa = _PosAllocationRecords(i)
                ' District, function code and function name come from the job function found by
                ' the record's function code, not from the allocation record itself.
                jbf = GetFunc(ppa.PcpaFunction)
                dr("PcpaDiNo") = jbf.JbfDist
                dr("PcpaFunction") = jbf.JbfFunction
                dr("PcpaFunctionName") = jbf.JbfName
                dr("PcpaYrNo") = getFullYear(ppa.PcpaYrNo)
                dr("PcpaPosition") = ppa.PcpaPosition
                dr("PcpaDateStart") = ppa.PcpaDateStart
                ' A start date becomes DBNull when isZeroDate flags it or when it lies beyond
                ' DateTimePicker.MaximumDateTime, a date the picker cannot hold; the end date
                ' below follows the same rule.
                If isZeroDate(CDate(dr("PcpaDateStart"))) Then
                    dr("PcpaDateStart") = DBNull.Value
                Else
                    If CDate(dr("PcpaDateStart")) > Windows.Forms.DateTimePicker.MaximumDateTime Then
                        dr("PcpaDateStart") = DBNull.Value
                    End If
                End If
                dr("PcpaDateEnd") = ppa.PcpaDateEnd
                If isZeroDate(CDate(dr("PcpaDateEnd"))) Then
                    dr("PcpaDateEnd") = DBNull.Value
                Else
                    If CDate(dr("PcpaDateEnd")) > Windows.Forms.DateTimePicker.MaximumDateTime Then
                        dr("PcpaDateEnd") = DBNull.Value
                    End If
                End If
                dr("PcpaLocation") = ppa.PcpaLocation
                dr("PcpaPercentage") = ppa.PcpaPercentage
                dr("PcpaFundingClass") = ppa.PcpaFundingClass
                dr("PcpaComment") = ppa.PcpaComment
                ' Day slots 1 to 7 each hold a Boolean flag and two times; ParseTimeInteger turns
                ' a stored time of 0 or less into MinDate.
                dr("PcpaWork_day1") = HPYesNoToBoolean(ppa.PcpaWork_day1)
                dr("PcpaWork_startTime1") = ParseTimeInteger(ppa.PcpaWork_startTime1)
                dr("PcpaWork_endTime1") = ParseTimeInteger(ppa.PcpaWork_endTime1)
                dr("PcpaWork_day2") = HPYesNoToBoolean(ppa.PcpaWork_day2)
                dr("PcpaWork_startTime2") = ParseTimeInteger(ppa.PcpaWork_startTime2)
                dr("PcpaWork_endTime2") = ParseTimeInteger(ppa.PcpaWork_endTime2)
                dr("PcpaWork_day3") = HPYesNoToBoolean(ppa.PcpaWork_day3)
                dr("PcpaWork_startTime3") = ParseTimeInteger(ppa.PcpaWork_startTime3)
                dr("PcpaWork_endTime3") = ParseTimeInteger(ppa.PcpaWork_endTime3)
                dr("PcpaWork_day4") = HPYesNoToBoolean(ppa.PcpaWork_day4)
                dr("PcpaWork_startTime4") = ParseTimeInteger(ppa.PcpaWork_startTime4)
                dr("PcpaWork_endTime4") = ParseTimeInteger(ppa.PcpaWork_endTime4)
                dr("PcpaWork_day5") = HPYesNoToBoolean(ppa.PcpaWork_day5)
                dr("PcpaWork_startTime5") = ParseTimeInteger(ppa.PcpaWork_startTime5)
                dr("PcpaWork_endTime5") = ParseTimeInteger(ppa.PcpaWork_endTime5)
                dr("PcpaWork_day6") = HPYesNoToBoolean(ppa.PcpaWork_day6)
                dr("PcpaWork_startTime6") = ParseTimeInteger(ppa.PcpaWork_startTime6)
                dr("PcpaWork_endTime6") = ParseTimeInteger(ppa.PcpaWork_endTime6)
                dr("PcpaWork_day7") = HPYesNoToBoolean(ppa.PcpaWork_day7)
                dr("PcpaWork_startTime7") = ParseTimeInteger(ppa.PcpaWork_startTime7)
                dr("PcpaWork_endTime7") = ParseTimeInteger(ppa.PcpaWork_endTime7)
                ' ParseAllocationSchedule is passed the row itself, so it must run after all seven
                ' flags and fourteen times have been written.
                dr("Schedule") = ParseAllocationSchedule(dr)
                dr("PcpaAuditId") = ppa.PcpaAuditId
                dr("PcpaAuditDate") = ppa.PcpaAuditDate
                ' A zero audit time leaves the column at its default; any other value is formatted
                ' as HH:mm:ss and parsed back with CDate.
                If ppa.PcpaAuditTime <> 0 Then
                    dr("PcpaAuditTime") = CDate(HPTimetoStrMulti(ppa.PcpaAuditTime, "HH:mm:ss"))
                End If

                ' A row that fails to add is dropped and the loop moves on to the next record. An
                ' error elsewhere in the loop reaches the outer Try, which stops the loop, but the
                ' commit and child-building steps below still run on the rows already added.
                Try
                    dtParent.Rows.Add(dr)
                Catch ex As Exception
                    ' error too bad.
                End Try


            Next
        Catch ex As Exception

        End Try


        ' Committing marks the loaded rows Unchanged, so later row states show only edits made
        ' after loading.
        Try
            dtParent.AcceptChanges()
        Catch ex As Exception
            ' do nothing
        End Try

        ' A failure for one parent row leaves that row without child rows, while the other rows
        ' still get theirs.
        For Each dr In dtParent.Rows
            Try
                LoadChildTableFromDataRow(dr, dtChild)
            Catch ex As Exception

            End Try

        Next

        ' Every grid row gets a fixed height of 101 pixels.
        With grdFunctions
            Dim dgvrow As DataGridViewRow
            For Each dgvrow In .Rows
                dgvrow.Height = 101
            Next
            ' Setting ScrollBars to None and then back to the saved value forces the grid to
            ' redraw its scrollbars after the height change.
            If .ScrollBars <> ScrollBars.None AndAlso .Visible Then
                ' Force ScrollBars to redraw or it looks bad!
                Dim sb As ScrollBars = .ScrollBars
                .ScrollBars = ScrollBars.None
                .ScrollBars = sb
            End If
        End With

    End Sub
    ''' <summary>
    ''' Returns MinDate for 0 or a negative value. Any other value is formatted as HH:mm:ss by
    ''' HPTimetoStrMulti and parsed with CDate, so empty and real slots share one Date type.
    ''' </summary>
    Private Function ParseTimeInteger(ByVal i As Integer) As Date

        ParseTimeInteger = MinDate

        If i > 0 Then

            ParseTimeInteger = CDate(HPTimetoStrMulti(i, "HH:mm:ss"))

        End If

    End Function

    ''' <summary>
    ''' Appends one empty allocation to the array and to the parent table. ReDim Preserve to Length
    ''' adds one slot; for example, a length of 3 becomes indices 0 to 3, and the new row gets
    ''' recnum 3. When the array is Nothing, ReDim(0) creates a single slot and recnum is 0.
    ''' </summary>
    Private Sub FillPosAllocationDataSetFromStructure_BLANK()

        Dim dtParent As DataTable = POS_ALLOCATION_dataset.Tables("pc_pos_allocation")
        Dim dtChild As DataTable = POS_ALLOCATION_dataset.Tables(_PosAllocChildTable.TableName)
        Dim dr As DataRow
        Dim ppa As PERPAY.PC_POS_ALLOCATION
        ' The job function is built from an empty string, so the function columns get that
        ' object's values passed through Format.
        Dim jbf As New PERPAY.JOB_FUNCTION("")
        Dim dtMinDate As DateTime = DateTime.MinValue

        If _PosAllocationRecords Is Nothing Then
            ReDim _PosAllocationRecords(0)
        Else
            ' Growing the array before the row is built lets recnum take the new last index.
            ReDim Preserve _PosAllocationRecords(_PosAllocationRecords.Length)
        End If


        dr = dtParent.NewRow()
        dr("recnum") = _PosAllocationRecords.Length - 1

        ppa = New PERPAY.PC_POS_ALLOCATION("")

        ' A new record for the new slot, with its string fields reset.
        InitPosAllocationRecord(ppa)
        ' The new record is stored at the same index as the row's recnum, keeping the two aligned.
        _PosAllocationRecords(_PosAllocationRecords.Length - 1) = ppa


        dr("PcpaDiNo") = Format(jbf.JbfDist)
        dr("PcpaFunction") = Format(jbf.JbfFunction)
        dr("PcpaFunctionName") = Format(jbf.JbfName)
        dr("PcpaYrNo") = ""
        ' The position is taken from the form's position text box rather than from the record,
        ' whose position field was reset to empty.
        dr("PcpaPosition") = txtPosition.Text
        ' Blank rows hold DateTime.MinValue in the date columns, whereas the load path stores
        ' DBNull for empty dates.
        dr("PcpaDateStart") = System.DateTime.MinValue
        dr("PcpaDateEnd") = System.DateTime.MinValue
        dr("PcpaLocation") = ""
        dr("PcpaPercentage") = 0D
        dr("PcpaFundingClass") = ""
        dr("PcpaComment") = ""
        ' Times use MinDate, the same value ParseTimeInteger returns for an empty slot, so blank
        ' and loaded empty slots compare equal.
        dtMinDate = MinDate
        dr("PcpaWork_day1") = False
        dr("PcpaWork_startTime1") = dtMinDate
        dr("PcpaWork_endTime1") = dtMinDate
        dr("PcpaWork_day2") = False
        dr("PcpaWork_startTime2") = dtMinDate
        dr("PcpaWork_endTime2") = dtMinDate
        dr("PcpaWork_day3") = False
        dr("PcpaWork_startTime3") = dtMinDate
        dr("PcpaWork_endTime3") = dtMinDate
        dr("PcpaWork_day4") = False
        dr("PcpaWork_startTime4") = dtMinDate
        dr("PcpaWork_endTime4") = dtMinDate
        dr("PcpaWork_day5") = False
        dr("PcpaWork_startTime5") = dtMinDate
        dr("PcpaWork_endTime5") = dtMinDate
        dr("PcpaWork_day6") = False
        dr("PcpaWork_startTime6") = dtMinDate
        dr("PcpaWork_endTime6") = dtMinDate
        dr("PcpaWork_day7") = False
        dr("PcpaWork_startTime7") = dtMinDate
        dr("PcpaWork_endTime7") = dtMinDate
        dr("PcpaAuditId") = ""
        dr("PcpaAuditDate") = DateTime.MinValue
        dr("PcpaAuditTime") = DateTime.MinValue

        ' These steps sit outside any Try, so a failure here reaches the caller instead of being
        ' skipped as in the load path.
        dtParent.Rows.Add(dr)
        dtParent.AcceptChanges()
        LoadChildTableFromDataRow(dr, dtChild)

    End Sub

    ''' <summary>
    ''' Replaces the whole dataset with one fixed row at recnum 0, with all seven days selected from
    ''' 8:00 to 10:00. _PosAllocationRecords is left unchanged, so this row has no backing record.
    ''' </summary>
    Private Sub FillPosAllocationDataSetFromStructure_SAMPLEDATA()

        Dim dtParent As DataTable = POS_ALLOCATION_dataset.Tables("pc_pos_allocation")
        Dim dtChild As DataTable = POS_ALLOCATION_dataset.Tables(_PosAllocChildTable.TableName)
        Dim dr As DataRow

        POS_ALLOCATION_dataset.Clear()

        dr = dtParent.NewRow()

        dr("recnum") = 0
        dr("PcpaDiNo") = "007"
        dr("PcpaYrNo") = "2009"
        dr("PcpaFunctionName") = "Mastery of Sci-Fi Literature I"
        dr("PcpaPosition") = txtPosition.Text
        dr("PcpaDateStart") = #1/1/2009#
        dr("PcpaDateEnd") = #12/31/2009#
        dr("PcpaLocation") = "0001"
        dr("PcpaFunction") = "Science"
        dr("PcpaPercentage") = 100D
        dr("PcpaFundingClass") = "FUND"
        dr("PcpaComment") = "Science Fiction Intro for kids"
        dr("PcpaWork_day1") = True
        dr("PcpaWork_startTime1") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime1") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day2") = True
        dr("PcpaWork_startTime2") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime2") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day3") = True
        dr("PcpaWork_startTime3") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime3") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day4") = True
        dr("PcpaWork_startTime4") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime4") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day5") = True
        dr("PcpaWork_startTime5") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime5") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day6") = True
        dr("PcpaWork_startTime6") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime6") = #1/1/2009 10:00:00 AM#
        dr("PcpaWork_day7") = True
        dr("PcpaWork_startTime7") = #1/1/2009 8:00:00 AM#
        dr("PcpaWork_endTime7") = #1/1/2009 10:00:00 AM#
        dr("PcpaAuditId") = ""
        dr("PcpaAuditDate") = DateTime.MinValue
        dr("PcpaAuditTime") = DateTime.MinValue

        dtParent.Rows.Add(dr)
        dtParent.AcceptChanges()
        LoadChildTableFromDataRow(dr, dtChild)

    End Sub
    ''' <summary>
    ''' Adds seven child rows in the order Mon to Sun, taking flag and times from day slots 1 to 7.
    ''' Each child row carries the parent's recnum and function code as its link. The child table is
    ''' then committed and the child grid is loaded for this parent's recnum, so each call reloads
    ''' the grid for the row just added.
    ''' </summary>
    Private Sub LoadChildTableFromDataRow(ByRef dr As DataRow, ByRef dtChild As DataTable)
        Dim lrMon As DataRow
        lrMon = dtChild.NewRow
        lrMon("recnum") = dr("recnum")
        lrMon("PcpaFunction") = dr("PcpaFunction")
        lrMon("Day") = "Mon"
        ' CBool needs a stored flag; every builder in this file writes a Boolean to each day flag,
        ' so a DBNull does not reach this cast.
        lrMon("Selected") = CBool(dr("PcpaWork_day1"))
        lrMon("Start") = dr("PcpaWork_startTime1")
        lrMon("End") = dr("PcpaWork_endTime1")
        dtChild.Rows.Add(lrMon)
        Dim lrTue As DataRow
        lrTue = dtChild.NewRow
        lrTue("recnum") = dr("recnum")
        lrTue("PcpaFunction") = dr("PcpaFunction")
        lrTue("Day") = "Tue"
        lrTue("Selected") = CBool(dr("PcpaWork_day2"))
        lrTue("Start") = dr("PcpaWork_startTime2")
        lrTue("End") = dr("PcpaWork_endTime2")
        dtChild.Rows.Add(lrTue)
        Dim lrWed As DataRow
        lrWed = dtChild.NewRow
        lrWed("recnum") = dr("recnum")
        lrWed("PcpaFunction") = dr("PcpaFunction")
        lrWed("Day") = "Wed"
        lrWed("Selected") = CBool(dr("PcpaWork_day3"))
        lrWed("Start") = dr("PcpaWork_startTime3")
        lrWed("End") = dr("PcpaWork_endTime3")
        dtChild.Rows.Add(lrWed)
        Dim lrThu As DataRow
        lrThu = dtChild.NewRow
        lrThu("recnum") = dr("recnum")
        lrThu("PcpaFunction") = dr("PcpaFunction")
        lrThu("Day") = "Thu"
        lrThu("Selected") = CBool(dr("PcpaWork_day4"))
        lrThu("Start") = dr("PcpaWork_startTime4")
        lrThu("End") = dr("PcpaWork_endTime4")
        dtChild.Rows.Add(lrThu)
        Dim lrFri As DataRow
        lrFri = dtChild.NewRow
        lrFri("recnum") = dr("recnum")
        lrFri("PcpaFunction") = dr("PcpaFunction")
        lrFri("Day") = "Fri"
        lrFri("Selected") = CBool(dr("PcpaWork_day5"))
        lrFri("Start") = dr("PcpaWork_startTime5")
        lrFri("End") = dr("PcpaWork_endTime5")
        dtChild.Rows.Add(lrFri)
        Dim lrSat As DataRow
        lrSat = dtChild.NewRow
        lrSat("recnum") = dr("recnum")
        lrSat("PcpaFunction") = dr("PcpaFunction")
        lrSat("Day") = "Sat"
        lrSat("Selected") = CBool(dr("PcpaWork_day6"))
        lrSat("Start") = dr("PcpaWork_startTime6")
        lrSat("End") = dr("PcpaWork_endTime6")
        dtChild.Rows.Add(lrSat)
        Dim lrSun As DataRow
        lrSun = dtChild.NewRow
        lrSun("recnum") = dr("recnum")
        lrSun("PcpaFunction") = dr("PcpaFunction")
        lrSun("Day") = "Sun"
        lrSun("Selected") = CBool(dr("PcpaWork_day7"))
        lrSun("Start") = dr("PcpaWork_startTime7")
        lrSun("End") = dr("PcpaWork_endTime7")
        dtChild.Rows.Add(lrSun)

        dtChild.AcceptChanges()

        LoadChildGrid(CInt(dr("recnum")))
    End Sub

    ''' <summary>
    ''' Returns the total allocated minutes across all parent rows and fills RowTotals with one
    ''' minute count per row, in table order. It returns 0 for an empty table and also returns 0
    ''' after showing a message when any row fails validation. The caller treats 0 as the signal to
    ''' reset every percentage. For each day, a column named after the day holds the flag, and the
    ''' day name plus From or To holds the times.
    ''' </summary>
    Private Function GetTotalAllocationHoursFromDataset(ByRef RowTotals As Double()) As Double

        Dim DayName As String = ""
        Dim FromCol As String
        Dim ToCol As String
        Dim TotalMins As Double = 0
        Dim TotalAlloc As Double
        Dim RowMins As Double
        Dim rownum As Integer
        Dim dtStart As DateTime
        Dim dtstop As DateTime
        Dim ts As TimeSpan

        ' RowTotals is sized before the empty check, so the caller always receives an array, even
        ' when 0 is returned.
        ReDim RowTotals(0)
        With POS_ALLOCATION_dataset.Tables("pc_pos_allocation")
            If .Rows.Count = 0 Then
                Return 0
            End If

            rownum = -1
            TotalAlloc = 0
            ReDim RowTotals(.Rows.Count - 1)
            For Each dr As DataRow In .Rows
                rownum += 1
                RowMins = 0
                ' For day
                For days As Integer = 1 To 7
                    ' Loop values 1 to 7 map to Monday through Sunday to build the three column
                    ' names for that day.
                    Select Case days
                        Case 1
                            DayName = "Monday"
                        Case 2
                            DayName = "Tuesday"
                        Case 3
                            DayName = "Wednesday"
                        Case 4
                            DayName = "Thursday"
                        Case 5
                            DayName = "Friday"
                        Case 6
                            DayName = "Saturday"
                        Case 7
                            DayName = "Sunday"
                    End Select
                    FromCol = DayName & "From"
                    ToCol = DayName & "To"
                    If CBool(dr(DayName)) Then
                        ' When a day is selected but neither time is a date, a whole day is
                        ' counted: 1/1/1300 to 1/2/1300 gives 1440 minutes. When only one of the
                        ' two is a date, the branches below report it and stop.
                        If Not (IsDate(dr(FromCol)) OrElse IsDate(dr(ToCol))) Then
                            dtStart = #01/01/1300#
                            dtstop = #01/02/1300#
                        Else
                            If Not IsDate(dr(FromCol)) Then
                                DisplayMessage("row " & (rownum + 1).ToString & " " & DayName & " From is missing")
                                Return 0
                            Else
                                If Not IsDate(dr(ToCol)) Then
                                    DisplayMessage("row " & (rownum + 1).ToString & " " & DayName & " To is missing")
                                    Return 0
                                Else
                                    dtStart = dr(FromCol)
                                    dtstop = dr(ToCol)
                                End If
                            End If
                        End If
                        ' An end earlier than the start is rejected; equal times are allowed and
                        ' add 0 minutes.
                        If dtstop < dtStart Then
                            DisplayMessage("row " & (rownum + 1).ToString & " " & DayName & " To is earlier than " & DayName & " From")
                            Return 0
                        End If
                        ' For example, a day from 08:00 to 10:00 adds 120 minutes to the row.
                        ts = dtstop.Subtract(dtStart)
                        RowMins += ts.TotalMinutes
                    End If
                    ' Next day
                Next
                ' A row's minutes go into both the grand total and RowTotals at that row's
                ' position, so RowTotals(n) belongs to table row n.
                TotalMins += RowMins
                RowTotals(rownum) = RowMins
            Next
        End With
        GetTotalAllocationHoursFromDataset = TotalMins
    End Function

    Private Sub tsmLoadSampleRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        FillPosAllocationDataSetFromStructure_SAMPLEDATA()
        LoadChildGrid(-1)

    End Sub

    ''' <summary>
    ''' Writes each row's share of the total minutes into Percent. For example, rows of 120 and 360
    ''' minutes give a total of 480, so the rows get 25 and 75. Each edited row is committed at
    ''' once, so the Percent values do not leave rows marked as modified.
    ''' </summary>
    Private Sub tsmCalculateAllocationDurations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCalculateAllocationDurations.Click
        Dim RowTotals As Double() = Nothing
        Dim TotalMins As Double = GetTotalAllocationHoursFromDataset(RowTotals)
        Dim TotalPercent As Double = 0
        Dim rownum As Integer
        ' A total of 0 covers an empty table, rows with no selected days, and a validation
        ' failure; in every such case each Percent is set to 0 and no division takes place.
        If TotalMins = 0 Then
            For rownum = 0 To POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count - 1
                Dim dr As DataRow = POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(rownum)
                dr.BeginEdit()
                dr("Percent") = 0
                dr.EndEdit()
                dr.AcceptChanges()
            Next
            Exit Sub
        End If
        For rownum = 0 To POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count - 1
            Dim dr As DataRow = POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows(rownum)
            dr.BeginEdit()
            ' RowTotals is indexed by the same row position used here; both come from one pass
            ' over the same table.
            TotalPercent += ((RowTotals(rownum) * 100) / TotalMins)
            dr("Percent") = ((RowTotals(rownum) * 100) / TotalMins)
            dr.EndEdit()
            dr.AcceptChanges()
        Next
    End Sub

    ''' <summary>
    ''' Opens the add-allocation dialog for this position, or does nothing when no job function
    ''' records are loaded.
    ''' </summary>
    Private Sub tsmAddAllocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAddAllocation.Click, tsbAddAllocation.Click, tsmAddAllocation1.Click

        ' Load Available Functions into dialog
        If _JobFunctionRecords Is Nothing OrElse _JobFunctionRecords.Length = 0 Then
            Exit Sub
        End If
        ' Dialog to prompt user for function/year
        With _JobFunctionRecords
            ' One dialog instance is reused until it is disposed. Its constructor arguments are
            ' captured only when a new instance is created, so a reused dialog keeps the functions
            ' and position values it was first given.
            If _frmDAPNAddAllocation Is Nothing OrElse _frmDAPNAddAllocation.IsDisposed Then
                _frmDAPNAddAllocation = New frmDAPNAddAllocation(_JobFunctionRecords, _PositionRecord.Code, _PositionRecord.Dist, _PositionRecord.Year)
            End If

            _frmDAPNAddAllocation.ShowDialog()

        End With

    End Sub

    ''' <summary>
    ''' Resets only the string fields to empty strings; numeric and date fields keep whatever value
    ''' the record was constructed with.
    ''' </summary>
    Private Sub InitPosAllocationRecord(ByRef ppa As PERPAY.PC_POS_ALLOCATION)

        ppa.PcpaDiNo = ""
        ppa.PcpaYrNo = ""
        ppa.PcpaPosition = ""
        ppa.PcpaLocation = ""
        ppa.PcpaFunction = ""
        ppa.PcpaFundingClass = ""
        ppa.PcpaComment = ""
        ppa.PcpaWork_day1 = ""
        ppa.PcpaWork_day2 = ""
        ppa.PcpaWork_day3 = ""
        ppa.PcpaWork_day4 = ""
        ppa.PcpaWork_day5 = ""
        ppa.PcpaWork_day6 = ""
        ppa.PcpaWork_day7 = ""
        ppa.PcpaAuditId = ""

    End Sub

    ''' <summary>
    ''' Applies the layout stored on the parent table's columns to each grid column, matched through
    ''' DataPropertyName. Width, Visible and ReadOnly are applied only when their extended property
    ''' exists, and the header text always comes from the column's Caption. A grid column with no
    ''' matching table column raises an exception, which ends the loop and leaves the remaining
    ''' columns unchanged.
    ''' </summary>
    Private Sub SetGrdFunctionsColumnProperties()

        Dim stColName As String
        Dim dcCol As DataColumn
        Try

            stColName = ""
            dcCol = Nothing
            With grdFunctions
                For Each dgvcolumn As DataGridViewColumn In .Columns
                    stColName = dgvcolumn.DataPropertyName
                    dcCol = _PosAllocParentTable.Columns(stColName)
                    If dcCol.ExtendedProperties.ContainsKey("Width") Then
                        dgvcolumn.Width = CInt(dcCol.ExtendedProperties("Width"))
                    End If
                    If dcCol.ExtendedProperties.ContainsKey("Visible") Then
                        dgvcolumn.Visible = CBool(dcCol.ExtendedProperties("Visible"))
                    End If
                    If dcCol.ExtendedProperties.ContainsKey("ReadOnly") Then
                        dgvcolumn.ReadOnly = CBool(dcCol.ExtendedProperties("ReadOnly"))
                    End If
                    dgvcolumn.HeaderText = dcCol.Caption
                Next
            End With
        Catch ex As Exception

        End Try


    End Sub

#End Region

End Class
