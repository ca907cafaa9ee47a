' Runs the allocation grid grdFunctions, where each allocation row can show a grid of its own
' inside the Schedule cell for choosing days and setting start and end times. Clicking or entering
' a Schedule cell starts an edit. The editor that edit shows is kept in _lastPosAllocChildGrid by
' grdFunctions_EditingControlShowing and bound to BSKids(recnum). grdFunctions_CellClick then lays
' out that embedded grid's columns and sizes the parent row and column. Leaving the cell writes a
' text summary of the child rows back into Schedule. Other handlers normalise codes after editing,
' copy newly added grid rows into the pc_pos_allocation table, and re-check percentages.
Option Strict On
Option Explicit On

Imports QSSNETShared
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.GUI.Controls
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Text

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region "Pay Control Form Properties And Methods"

#End Region

#Region "Form Specific Constants,Variables,Instances And Handlers"

#Region "Pay Control Form Specific Declarations And Methods"

    ''' <summary>
    ''' Guard for grdFunctions_RowsAdded. It is True only while that handler is adding a DataRow, so
    ''' the RowsAdded event raised by that add does not add a second row.
    ''' </summary>
    Private _AddingAllocationRow As Boolean


    ''' <summary>
    ''' Handles CellEnter as well as CellClick, so reaching the Schedule cell by keyboard also sets
    ''' up the embedded grid. Nothing happens unless the functions tab is enabled, records exist,
    ''' and the grid has a Schedule column.
    ''' </summary>
    Private Sub grdFunctions_CellClick(sender As Object, e As DataGridViewCellEventArgs) _
        Handles grdFunctions.CellClick, grdFunctions.CellEnter

        With grdFunctions
            If _FunctionsTabIsEnabled AndAlso Mode <> DATA_FORM_MODE.NO_RECORDS_MODE AndAlso Not .Columns("Schedule") Is Nothing Then
                Dim ScheduleColumn As Integer = .Columns("Schedule").Index
                If e.ColumnIndex = ScheduleColumn AndAlso e.RowIndex >= 0 Then
                    Dim row As DataGridViewRow = .Rows(e.RowIndex)
                    Dim rowView As DataRowView = TryCast(row.DataBoundItem, DataRowView)
                    Dim recnum As Integer
                    If rowView IsNot Nothing Then
                        rowView.CreateChildView("PosAllocRelation")

                        ' Starting the edit shows the grid editor.
                        ' grdFunctions_EditingControlShowing stores that editor in
                        ' _lastPosAllocChildGrid, and the block below depends on it.
                        .BeginEdit(False)
                        If Not _lastPosAllocChildGrid Is Nothing Then ' styling has already been done
                            Try
                                ' If recnum cannot be converted, the exception is swallowed and
                                ' recnum stays 0, so BSKids(0) is used.
                                recnum = CInt(rowView("recnum"))
                            Catch ex As Exception
                            End Try
                            ' Number of child schedule rows for this allocation. It drives the
                            ' row-height calculation further down.
                            Dim ChildCount As Integer = BSKids(recnum).Count
                            ' if the column count >0 and the recnum of the first columns cell is the same as recnum, don't clear and add the columns, or the grid definition for the special columms
                            If ChildCount > 0 AndAlso _lastPosAllocChildGrid.Rows.Count > 0 AndAlso CStr(Format(_lastPosAllocChildGrid.Rows(0).Cells("Recnum").Value)) = DirectCast(BSKids(recnum).Item(0), DataRowView)!recnum.ToString _
                                AndAlso Not _lastPosAllocChildGrid.Columns("Selected") Is Nothing AndAlso Not _lastPosAllocChildGrid.Columns("Start") Is Nothing AndAlso Not _lastPosAllocChildGrid.Columns("End") Is Nothing _
                                AndAlso _lastPosAllocChildGrid.Columns("Selected").GetType Is GetType(DataGridViewCheckBoxColumn) AndAlso _lastPosAllocChildGrid.Columns("Start").GetType Is GetType(DataGridViewTimePickerCellColumn) AndAlso _lastPosAllocChildGrid.Columns("End").GetType Is GetType(DataGridViewTimePickerCellColumn) Then
                                ' The embedded grid already shows this row's children, with the
                                ' check box and time picker columns in place, so the styling and
                                ' sizing below are skipped.
                                Exit Sub
                            ElseIf Not _lastPosAllocChildGrid.Columns("Selected") Is Nothing AndAlso Not _lastPosAllocChildGrid.Columns("Start") Is Nothing AndAlso Not _lastPosAllocChildGrid.Columns("End") Is Nothing _
                                AndAlso _lastPosAllocChildGrid.Columns("Selected").GetType Is GetType(DataGridViewCheckBoxColumn) AndAlso _lastPosAllocChildGrid.Columns("Start").GetType Is GetType(DataGridViewTimePickerCellColumn) AndAlso _lastPosAllocChildGrid.Columns("End").GetType Is GetType(DataGridViewTimePickerCellColumn) Then
                            Else ' set up the columns for the new control
                                ' Rebuilds the columns in the order Recnum, PcpaFunction,
                                ' Selected, Day, Start, End. Start and End use time picker cells
                                ' so that times are edited with a picker rather than typed as
                                ' text.
                                _lastPosAllocChildGrid.Columns.Clear()
                                Dim RecnumCol As New DataGridViewTextBoxColumn
                                RecnumCol.HeaderText = "recnum"
                                RecnumCol.Name = "Recnum"
                                RecnumCol.DataPropertyName = "recnum"
                                Dim PcpaFunctionCol As New DataGridViewTextBoxColumn
                                PcpaFunctionCol.HeaderText = "Function"
                                PcpaFunctionCol.Name = "PcpaFunction"
                                PcpaFunctionCol.DataPropertyName = "PcpaFunction"
                                Dim SelectedCol As New DataGridViewCheckBoxColumn
                                SelectedCol.HeaderText = "Select"
                                SelectedCol.Name = "Selected"
                                SelectedCol.DataPropertyName = "Selected"
                                Dim DayCol As New DataGridViewTextBoxColumn
                                DayCol.HeaderText = "Day"
                                DayCol.Name = "Day"
                                DayCol.DataPropertyName = "Day"
                                Dim StartCol As New DataGridViewTimePickerCellColumn
                                StartCol.HeaderText = "Start"
                                StartCol.Name = "Start"
                                StartCol.DataPropertyName = "Start"
                                Dim EndCol As New DataGridViewTimePickerCellColumn
                                EndCol.HeaderText = "End"
                                EndCol.Name = "End"
                                EndCol.DataPropertyName = "End"

                                If _lastPosAllocChildGrid.Columns("Recnum") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Add(RecnumCol)
                                End If
                                If _lastPosAllocChildGrid.Columns("PcpaFunction") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Add(PcpaFunctionCol)
                                End If
                                If _lastPosAllocChildGrid.Columns("Selected") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Add(SelectedCol)
                                End If
                                If _lastPosAllocChildGrid.Columns("Day") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Add(DayCol)
                                End If
                                If Not _lastPosAllocChildGrid.Columns("Start") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Remove("Start")
                                End If
                                If Not _lastPosAllocChildGrid.Columns("End") Is Nothing Then
                                    _lastPosAllocChildGrid.Columns.Remove("End")
                                End If
                                _lastPosAllocChildGrid.Columns.Add(StartCol)
                                _lastPosAllocChildGrid.Columns.Add(EndCol)
                            End If


                            ' Recnum and PcpaFunction start hidden. A "Visible" extended property
                            ' on the matching _PosAllocChildTable column can turn either one back
                            ' on, and that column is then made read-only.
                            _lastPosAllocChildGrid.Columns("Recnum").Visible = False
                            _lastPosAllocChildGrid.Columns("PcpaFunction").Visible = False
                            ' The extended property value must convert with CBool. Without the
                            ' property the column stays hidden.
                            If _PosAllocChildTable.Columns("recnum").ExtendedProperties.ContainsKey("Visible") Then
                                _lastPosAllocChildGrid.Columns("Recnum").Visible = CBool(_PosAllocChildTable.Columns("recnum").ExtendedProperties("Visible"))
                                _lastPosAllocChildGrid.Columns("Recnum").ReadOnly = True
                            Else
                                _lastPosAllocChildGrid.Columns("Recnum").Visible = False
                            End If
                            If _PosAllocChildTable.Columns("PcpaFunction").ExtendedProperties.ContainsKey("Visible") Then
                                _lastPosAllocChildGrid.Columns("PcpaFunction").Visible = CBool(_PosAllocChildTable.Columns("PcpaFunction").ExtendedProperties("Visible"))
                                _lastPosAllocChildGrid.Columns("PcpaFunction").ReadOnly = True
                            Else
                                _lastPosAllocChildGrid.Columns("PcpaFunction").Visible = False
                            End If
                            ' Binds to the data source of this row's BSKids entry, so the embedded
                            ' grid shows the same child rows that were counted above.
                            _lastPosAllocChildGrid.DataSource = BSKids(recnum).DataSource

                            ' EditOnEnter lets one click in a Start, End or Selected cell begin
                            ' editing straight away, inside a grid that is itself being edited.
                            _lastPosAllocChildGrid.EditMode = DataGridViewEditMode.EditOnEnter
                            _lastPosAllocChildGrid.Show()
                            ' Gives 22 pixels per child row plus 5, up to 8 rows. For example,
                            ' with a 23-pixel header and 3 children the height is 23 + 66 + 5 =
                            ' 94. With 8 or more children it is fixed at 23 + 176 + 5 = 204, so
                            ' the embedded grid scrolls.
                            If ChildCount < 8 Then
                                row.Height = _lastPosAllocChildGrid.ColumnHeadersHeight + ChildCount * 22 + 5  'DAP+1879
                            Else
                                row.Height = _lastPosAllocChildGrid.ColumnHeadersHeight + 176 + 5  'DAP+1879
                            End If
                            ' Adds up the fixed widths of the visible columns. For example, with
                            ' Recnum and PcpaFunction hidden the total is 56 + 40 + 90 + 90 = 276,
                            ' and with row headers 41 wide the Schedule column needs at least 276
                            ' + 41 + 6 = 323.
                            Dim totalWidth As Integer = 0
                            If Not _lastPosAllocChildGrid.Columns("Recnum") Is Nothing Then
                                If _lastPosAllocChildGrid.Columns("Recnum").Visible Then
                                    totalWidth += 60
                                End If
                                _lastPosAllocChildGrid.Columns("Recnum").Width = 60
                                _lastPosAllocChildGrid.Columns("Recnum").ReadOnly = True
                                _lastPosAllocChildGrid.Columns("Recnum").Resizable = DataGridViewTriState.[False]
                            End If
                            If Not _lastPosAllocChildGrid.Columns("PcpaFunction") Is Nothing Then
                                If _lastPosAllocChildGrid.Columns("PcpaFunction").Visible Then
                                    totalWidth += 60
                                End If
                                _lastPosAllocChildGrid.Columns("PcpaFunction").Width = 60
                                _lastPosAllocChildGrid.Columns("PcpaFunction").ReadOnly = True
                                _lastPosAllocChildGrid.Columns("PcpaFunction").Resizable = DataGridViewTriState.[False]
                            End If
                            If Not _lastPosAllocChildGrid.Columns("Selected") Is Nothing Then
                                If _lastPosAllocChildGrid.Columns("Selected").Visible Then
                                    totalWidth += 56
                                End If
                                _lastPosAllocChildGrid.Columns("Selected").Width = 56
                                ' Selected is the only column left editable apart from Start and
                                ' End. Recnum, PcpaFunction and Day are read-only.
                                _lastPosAllocChildGrid.Columns("Selected").ReadOnly = False
                                _lastPosAllocChildGrid.Columns("Selected").Resizable = DataGridViewTriState.[False]
                            End If
                            If Not _lastPosAllocChildGrid.Columns("Day") Is Nothing Then
                                totalWidth += 40
                                _lastPosAllocChildGrid.Columns("Day").Width = 40
                                _lastPosAllocChildGrid.Columns("Day").ReadOnly = True
                                _lastPosAllocChildGrid.Columns("Day").Resizable = DataGridViewTriState.[False]
                            End If
                            If Not _lastPosAllocChildGrid.Columns("Start") Is Nothing Then
                                totalWidth += 90
                                _lastPosAllocChildGrid.Columns("Start").Width = 90
                            End If
                            If Not _lastPosAllocChildGrid.Columns("End") Is Nothing Then
                                totalWidth += 90
                                _lastPosAllocChildGrid.Columns("End").Width = 90
                            End If
                            ' The leading dot refers to grdFunctions, so the parent grid's
                            ' row-header width is added, plus a 6-pixel margin.
                            totalWidth += .RowHeadersWidth
                            totalWidth += 6
                            ' The Schedule column is only ever widened, never shrunk, so a width
                            ' the user has set larger is kept.
                            If .Columns("Schedule").Width < totalWidth Then
                                .Columns("Schedule").Width = totalWidth
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Normalises the value in a cell once editing ends. The column's index chooses the case, and
    ''' the first matching case wins.
    ''' </summary>
    Private Sub grdFunctions_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdFunctions.CellEndEdit

        With grdFunctions
            Select Case e.ColumnIndex
                ' -2 never equals a real column index, so when the grid has no Schedule column
                ' this case can never be chosen.
                Case If(.Columns("Schedule") Is Nothing, -2, .Columns("Schedule").Index)
                    Dim recnum As String = Format(.GetCellValue(.Columns("recnum").Index, e.RowIndex))
                Case .Columns("PcpaFunction").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim functionCode As String = .GetCellValue(e.ColumnIndex, e.RowIndex).ToString
                        ' Trims the function code and converts it to upper case. The cell is
                        ' written back only when that changes the value, e.g. " ab1" becomes
                        ' "AB1".
                        If functionCode <> Trim(functionCode).ToUpper Then
                            functionCode = Trim(functionCode).ToUpper
                            .SetCellValue(.Columns("PcpaFunction").Index, e.RowIndex, functionCode)
                        End If
                        ' Looks up the function. A blank JbfFunction in the result means no match,
                        ' and the user is told so.
                        Dim JF As JOB_FUNCTION = GetFunc(functionCode)
                        Dim functionName As String = ""
                        If Trim(JF.JbfFunction) <> "" Then
                            functionName = JF.JbfName & " (" & JF.JbfNameAbbr & ")"
                        Else
                            DisplayMessage("Function " & functionCode & " not found")
                        End If
                        ' Always writes the name cell, either as "Name (Abbr)" or blank, so a name
                        ' from an earlier code does not stay beside a code that is not found.
                        .SetCellValue(.Columns("PcpaFunctionName").Index, e.RowIndex, functionName)
                    End If
                Case .Columns("PcpaLocation").Index
                    Dim recnum As String = Convert.ToString(.GetCellValue(.Columns("recnum").Index, e.RowIndex))
                    Dim Location As String = Trim(Convert.ToString(.GetCellValue(e.ColumnIndex, e.RowIndex)))
                    ' A location that is not numeric is left as typed, with only a message shown.
                    If Not IsNumeric(Location) Then
                        DisplayMessage("Location must be numeric")
                    Else
                        ' A numeric location is written back through GetFixedLengthString with
                        ' length 4 and '0' as the fill character.
                        .SetCellValue(.Columns("PcpaLocation").Index, e.RowIndex, GetFixedLengthString(Location, 4, "0"c, False))

                    End If
                Case .Columns("PcpaDateStart").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim StartDate As Date
                        If Date.TryParse(.GetCellValue(e.ColumnIndex, e.RowIndex).ToString, StartDate) Then

                        End If
                    End If

                Case .Columns("PcpaDateEnd").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim EndDate As Date
                        If Date.TryParse(.GetCellValue(e.ColumnIndex, e.RowIndex).ToString, EndDate) Then
                        End If
                    End If
                Case .Columns("PcpaFundingClass").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim FCode As String = .GetCellValue(e.ColumnIndex, e.RowIndex).ToString
                        ' Funding class codes get the same trim and upper-case treatment as
                        ' function codes, and are written back only when they change.
                        If FCode <> Trim(FCode).ToUpper Then
                            FCode = Trim(FCode).ToUpper
                            .SetCellValue(.Columns("PcpaFundingClass").Index, e.RowIndex, FCode)
                        End If
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Runs when focus leaves a cell. Leaving Schedule turns the embedded grid's child rows into a
    ''' text summary. Leaving PcpaPercentage re-checks the allocation totals.
    ''' </summary>
    Private Sub grdFunctions_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grdFunctions.CellLeave
        With grdFunctions
            ' Commits any pending edit first, so the values read below include what was just
            ' typed.
            .EndEdit()
            Dim ScheduleColumnIndex As Integer = -2
            If Not .Columns("Schedule") Is Nothing Then ' there is no .column("Schedule") if grid is not merged
                ScheduleColumnIndex = .Columns("Schedule").Index
            End If
            Select Case e.ColumnIndex
                Case ScheduleColumnIndex
                    Dim recnum As Integer
                    ' If the recnum cell cannot be parsed, recnum stays 0.
                    Integer.TryParse(Convert.ToString(.Rows(e.RowIndex).Cells("recnum").Value), recnum)
                    ' Nothing is summarised when there are no records, no embedded grid has been
                    ' captured yet, or either side has no child rows.
                    If Mode = DATA_FORM_MODE.NO_RECORDS_MODE _
                       OrElse _lastPosAllocChildGrid Is Nothing _
                       OrElse BSKids(recnum).Count = 0 _
                       OrElse _lastPosAllocChildGrid.Rows.Count = 0 Then
                    Else
                        ' Goes on only when the embedded grid's first row belongs to this
                        ' allocation's children. This stops the summary from being built while the
                        ' embedded grid is showing another row's schedule.
                        If _lastPosAllocChildGrid.Rows(0).Cells("recnum").Value.ToString = DirectCast(BSKids(recnum).Item(0), DataRowView)!recnum.ToString Then
                            Dim Row As DataGridViewRow = .Rows(e.RowIndex)
                            Dim PosAllocView As DataRowView = TryCast(Row.DataBoundItem, DataRowView)
                            If PosAllocView IsNot Nothing Then
                                Dim view As DataView = PosAllocView.CreateChildView("PosAllocRelation")
                                ' for each row of the function, fetch the start and end time from the dataview
                                ' if both are over a certain time, consider the cell 'set' in the time grid and build a string
                                Dim StartTime As Date
                                Dim EndTime As Date
                                Dim Selected As Boolean
                                Dim sb As New System.Text.StringBuilder(196)
                                ' Walks the whole child table, not just the rows the view filters.
                                ' It keeps only the rows whose PcpaFunction and recnum match the
                                ' parent allocation row.
                                For j As Integer = 0 To view.Table.Rows.Count - 1
                                    If PosAllocView("PcpaFunction").ToString = view.Table.Rows(j)("PcpaFunction").ToString AndAlso _
                                        PosAllocView("recnum").ToString = view.Table.Rows(j)("recnum").ToString Then
                                        ' Selected must convert with CBool. The times are then
                                        ' normalised in place in the child table before they are
                                        ' formatted.
                                        Selected = CBool(view.Table.Rows(j)("Selected"))
                                        Date.TryParse(view.Table.Rows(j)("Start").ToString, StartTime)
                                        Date.TryParse(view.Table.Rows(j)("End").ToString, EndTime)
                                        ' A time of exactly midnight counts as unset and is stored
                                        ' as MinDate. A value that fails to parse also lands here,
                                        ' because TryParse yields Date.MinValue.
                                        If StartTime.TimeOfDay > TimeSpan.Zero Then
                                            view.Table.Rows(j)("Start") = StartTime
                                        Else
                                            view.Table.Rows(j)("Start") = MinDate
                                        End If
                                        If EndTime.TimeOfDay > TimeSpan.Zero Then
                                            view.Table.Rows(j)("End") = EndTime
                                        Else
                                            view.Table.Rows(j)("End") = MinDate
                                        End If
                                        ' When neither time is set, the line holds only the day
                                        ' and the selection mark, for example "Mon Y " followed by
                                        ' a line break.
                                        If CDate(view.Table.Rows(j)("Start")) = MinDate AndAlso CDate(view.Table.Rows(j)("End")) = MinDate Then
                                            sb.Append(view.Table.Rows(j)("Day").ToString)
                                            sb.Append(IIf(Selected, " Y", "  ").ToString)
                                            sb.AppendLine(" ")
                                        Else
                                            ' When at least one time is set, each time is padded
                                            ' to 8 characters with spaces, e.g. "Mon Y " + padded
                                            ' "9:00 AM" + " to " + padded "5:00 PM". A side left
                                            ' unset shows the midnight time, and the text depends
                                            ' on the current culture's short time format.
                                            sb.Append(view.Table.Rows(j)("Day").ToString)
                                            sb.Append(IIf(Selected, " Y", "  ").ToString)
                                            sb.Append(" ")
                                            sb.Append(GetFixedLengthString(StartTime.ToShortTimeString, 8, " "c, False))
                                            sb.Append(" to ")
                                            sb.AppendLine(GetFixedLengthString(EndTime.ToShortTimeString, 8, " "c, False))
                                        End If
                                    End If
                                Next
                                ' Stores the summary as the cell value, one line for each matching
                                ' child row in table order.
                                If Not Row.Cells("Schedule") Is Nothing Then
                                    Row.Cells("Schedule").Value = sb.ToString
                                End If
                            End If
                        End If
                    End If

                ' Re-checks the percentages whenever the percentage cell is left, whether or not
                ' it was edited.
                Case .Columns("PcpaPercentage").Index
                    CheckAllocationPercentages()

                Case .Columns("PcpaDateStart").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim StartDate As Date
                        If Date.TryParse(.GetCellValue(e.ColumnIndex, e.RowIndex).ToString, StartDate) Then

                        End If
                    End If

                Case .Columns("PcpaDateEnd").Index
                    If Not .GetCellValue(e.ColumnIndex, e.RowIndex) Is Nothing Then
                        Dim EndDate As Date
                        If Date.TryParse(.GetCellValue(e.ColumnIndex, e.RowIndex).ToString, EndDate) Then
                        End If
                    End If

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies a row the user adds in the grid into the pc_pos_allocation table. It acts only when
    ''' the grid's column count equals the table's, which means the grid is set up for that table.
    ''' </summary>
    Private Sub grdFunctions_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles grdFunctions.RowsAdded
        ' the row cannot be added to the datatable, the row is not in the view yet

        If _AddingAllocationRow = False AndAlso Not _MY_PC_POS_ALLOCATION_dataset Is Nothing AndAlso grdFunctions.Columns.Count = _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Columns.Count Then
            Try
                ' Only a single row added past the table's last row counts as new. For example, a
                ' table of 5 rows with a grid row added at index 5 gives 5 > 4, so a blank DataRow
                ' is appended and the table has 6 rows. Any exception is swallowed.
                If e.RowCount = 1 AndAlso e.RowIndex > _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Count - 1 Then
                    _AddingAllocationRow = True
                    ' Adding the row raises RowsAdded again. _AddingAllocationRow makes that nested call do nothing.
                    _MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").Rows.Add(_MY_PC_POS_ALLOCATION_dataset.Tables("pc_pos_allocation").NewRow)
                    _AddingAllocationRow = False
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub


    Private Sub grdFunctions_ValidateCell(Row As Integer, Column As Integer, Value As String, Cancel As Boolean) Handles grdFunctions.ValidateCell

    End Sub

    Private Sub grdFunctions_ValidateRow(Row As Integer) Handles grdFunctions.ValidateRow

    End Sub

    Private Sub grdFunctions_Validating(sender As Object, e As CancelEventArgs) Handles grdFunctions.Validating
    End Sub

    ''' <summary>
    ''' Captures the editor shown for a cell. For the grid editor it also sets up the binding that
    ''' grdFunctions_CellClick and grdFunctions_CellLeave depend on.
    ''' </summary>
    Private Sub grdFunctions_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles grdFunctions.EditingControlShowing
        Dim partType As Type = e.Control.GetType

        Select Case partType
            Case GetType(DataGridViewGridEditingControl)
                ' Stored in a form-level field so that CellClick can lay out its columns and
                ' CellLeave can read its rows after this event has finished.
                _lastPosAllocChildGrid = DirectCast(e.Control, DataGridViewGridEditingControl)
                ' Stops the user from adding, deleting or reordering schedule rows and columns, so
                ' the embedded grid keeps the set of rows that BSKids supplies.
                _lastPosAllocChildGrid.AllowUserToAddRows = False
                _lastPosAllocChildGrid.AllowUserToDeleteRows = False
                _lastPosAllocChildGrid.AllowUserToOrderColumns = False
                Try
                    Dim recnum As Integer
                    ' Uses the current row's recnum to choose the BSKids entry. A failure here,
                    ' such as having no current row, is swallowed and the editor is left unbound.
                    Integer.TryParse(grdFunctions.CurrentRow.Cells("recnum").Value.ToString, recnum)
                    _lastPosAllocChildGrid.DataSource = BSKids(recnum).DataSource
                Catch ex As Exception
                End Try
            ' The time picker editors need no setup here, and these empty cases just stop them
            ' reaching any other handling.
            Case GetType(DataGridViewTimePickerEditingControl)
            Case GetType(TELTANORSystem.GUI.Controls.TELTANORDateTimePickerEditingControl)
        End Select

    End Sub

    ''' <summary>
    ''' Having a handler attached, even an empty one, stops DataGridView from showing its default
    ''' error dialog, so data errors in this grid are ignored without any message.
    ''' </summary>
    Private Sub grdFunctions_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdFunctions.DataError

    End Sub


#End Region


#Region "Other Form-Specific Declarations And Methods"

#Region "Member Methods"

    ''' <summary>
    ''' Loads the dataset, fields, and grids for the allocation tab. 
    ''' Also loads the allocation rules data.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadAllocTab()
        ' The dataset must be filled from the structure before the percentages are checked,
        ' because the check reads the allocation rows just loaded.
        FillPosAllocationDataSetFromStructure()
        CheckAllocationPercentages()
    End Sub

#End Region

#End Region

#End Region

End Class
