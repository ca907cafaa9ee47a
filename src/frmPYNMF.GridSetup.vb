' Sets up the two pay-schedule grids on frmPYNMF and empties the tables behind them. BuildGrid
' gives qgrdPaySchedules and qgrdDeferredPaySchedule the same layout: a combo column for picking
' the schedule entry, a narrow button column, and ten editable pay-code text columns. Each grid is
' then bound to its own table, _PaySchedule or _DefPaySchedule, and each column is mapped to a
' field of the same name. The combo lists come from _PayScheduleMF, filtered by the year in txtFY,
' and from _DefPayScheduleMF, which is not filtered. LoadBlankGrid clears the same two tables, so
' the bound grids empty through data binding rather than by touching the grid rows.
Imports System.Data.SqlClient
Imports TELTANORDatabase.QSSDBFunctions
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmPYNMF

    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Rebuilds the columns and bindings of both grids from scratch and can be called again,
    ''' because each grid's columns are cleared first. Exceptions raised while building are not
    ''' caught here and reach the caller. The same field names must exist in _PaySchedule and
    ''' _DefPaySchedule, because every bound column looks its field up by name.
    ''' </summary>
    Private Function BuildGrid() As String

        Dim _Pay_Schedule As DataView
        ' The variable is typed as DataGridViewTextBoxColumn but holds TELTANORTextBoxColumn
        ' instances, so that type has to derive from DataGridViewTextBoxColumn for the assignments
        ' to compile.
        Dim _txtMoney As DataGridViewTextBoxColumn
        Dim _Column As DataGridViewComboBoxColumn
        Dim _LookupColumn As DataGridViewButtonColumn

        With qgrdPaySchedules
            ' Clearing first stops a second call from appending a second set of columns after the
            ' first.
            .Columns.Clear()
            ' With auto-generation off, setting DataSource below adds no extra column for each
            ' table field, and the grid shows only the columns defined here.
            .AutoGenerateColumns = False

            ' These settings apply to the grid's shared money editor: four decimal places, dollar
            ' sign and commas shown, negative values refused, and an unformatted length of 15.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            'Sporadically text were off and account fields had values with decimal places left off
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            _Column = New DataGridViewComboBoxColumn
            ' The filter is built once, from txtFY as it is now, and keeps rows whose Year matches
            ' that text or is blank. For example, if txtFY holds X, the filter is "Year = 'X' OR
            ' Year = ''", sorted by Year and then Code. Changing txtFY later has no effect on this
            ' list until BuildGrid runs again.
            _Pay_Schedule = New DataView(_PayScheduleMF, "Year = '" & txtFY.Text & "' OR Year = ''", "Year ASC, Code ASC", DataViewRowState.CurrentRows)
            _Column.DataSource = _Pay_Schedule
            _Column.DisplayMember = "Description"
            ' The cell stores the Code of the chosen row and shows its Description, so bound
            ' values in _PaySchedule must match a Code in the filtered view to display text.
            _Column.ValueMember = "Code"
            .Columns.Add(_Column)
            ' The column has no Name yet when this line runs, so _GRD_PAY_SCHEDULE has to be the
            ' position at which it was just added. Each later index constant likewise has to
            ' follow the order of the Add calls, or the wrong column gets renamed.
            .Columns(_GRD_PAY_SCHEDULE).Name = _GRD_PAY_SCHEDULE_NAME
            .Columns(_GRD_PAY_SCHEDULE).HeaderText = "Field"
            .Columns(_GRD_PAY_SCHEDULE).ReadOnly = False
            .Columns(_GRD_PAY_SCHEDULE).Visible = True
            .Columns(_GRD_PAY_SCHEDULE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_SCHEDULE).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Widths add up to 475 + 20 + 10 × 50 = 995 pixels for the full row.
            .Columns(_GRD_PAY_SCHEDULE).Width = 475
            ' Courier New is monospaced, so every character of the description takes the same
            ' width in this column.
            .Columns(_GRD_PAY_SCHEDULE).DefaultCellStyle.Font = New Drawing.Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            _LookupColumn = New DataGridViewButtonColumn
            ' The button column gets no DataPropertyName further down, so it stays unbound and
            ' holds no table data.
            .Columns.Add(New DataGridViewButtonColumn)
            .Columns(_GRD_PAY_CODE_LOOKUP).Name = _GRD_PAY_CODE_LOOKUP_NAME
            .Columns(_GRD_PAY_CODE_LOOKUP).HeaderText = ""
            ' Its width is 20 with an empty header, next to the schedule column.
            .Columns(_GRD_PAY_CODE_LOOKUP).Width = 20
            .Columns(_GRD_PAY_CODE_LOOKUP).ReadOnly = False
            .Columns(_GRD_PAY_CODE_LOOKUP).Visible = True
            .Columns(_GRD_PAY_CODE_LOOKUP).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Every pay-code column uses this column type, is editable and cannot be sorted, so
            ' rows keep the order of the bound table.
            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            ' Names are assigned here so the binding section can look each column up by name
            ' instead of by index.
            .Columns(_GRD_PAY_CODE1).Name = _GRD_PAY_CODE1_NAME
            .Columns(_GRD_PAY_CODE1).HeaderText = "Pay Code 1"
            .Columns(_GRD_PAY_CODE1).ReadOnly = False
            .Columns(_GRD_PAY_CODE1).Visible = True
            .Columns(_GRD_PAY_CODE1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE1).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE2).Name = _GRD_PAY_CODE2_NAME
            .Columns(_GRD_PAY_CODE2).HeaderText = "Pay Code 2"
            .Columns(_GRD_PAY_CODE2).ReadOnly = False
            .Columns(_GRD_PAY_CODE2).Visible = True
            .Columns(_GRD_PAY_CODE2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE2).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE3).Name = _GRD_PAY_CODE3_NAME
            .Columns(_GRD_PAY_CODE3).HeaderText = "Pay Code 3"
            .Columns(_GRD_PAY_CODE3).ReadOnly = False
            .Columns(_GRD_PAY_CODE3).Visible = True
            .Columns(_GRD_PAY_CODE3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE3).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE4).Name = _GRD_PAY_CODE4_NAME
            .Columns(_GRD_PAY_CODE4).HeaderText = "Pay Code 4"
            .Columns(_GRD_PAY_CODE4).ReadOnly = False
            .Columns(_GRD_PAY_CODE4).Visible = True
            .Columns(_GRD_PAY_CODE4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE4).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE5).Name = _GRD_PAY_CODE5_NAME
            .Columns(_GRD_PAY_CODE5).HeaderText = "Pay Code 5"
            .Columns(_GRD_PAY_CODE5).ReadOnly = False
            .Columns(_GRD_PAY_CODE5).Visible = True
            .Columns(_GRD_PAY_CODE5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE5).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE5).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE6).Name = _GRD_PAY_CODE6_NAME
            .Columns(_GRD_PAY_CODE6).HeaderText = "Pay Code 6"
            .Columns(_GRD_PAY_CODE6).ReadOnly = False
            .Columns(_GRD_PAY_CODE6).Visible = True
            .Columns(_GRD_PAY_CODE6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE6).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE6).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE7).Name = _GRD_PAY_CODE7_NAME
            .Columns(_GRD_PAY_CODE7).HeaderText = "Pay Code 7"
            .Columns(_GRD_PAY_CODE7).ReadOnly = False
            .Columns(_GRD_PAY_CODE7).Visible = True
            .Columns(_GRD_PAY_CODE7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE7).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE7).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE8).Name = _GRD_PAY_CODE8_NAME
            .Columns(_GRD_PAY_CODE8).HeaderText = "Pay Code 8"
            .Columns(_GRD_PAY_CODE8).ReadOnly = False
            .Columns(_GRD_PAY_CODE8).Visible = True
            .Columns(_GRD_PAY_CODE8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE8).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE8).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE9).Name = _GRD_PAY_CODE9_NAME
            .Columns(_GRD_PAY_CODE9).HeaderText = "Pay Code 9"
            .Columns(_GRD_PAY_CODE9).ReadOnly = False
            .Columns(_GRD_PAY_CODE9).Visible = True
            .Columns(_GRD_PAY_CODE9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE9).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE9).Width = 50

            _txtMoney = New TELTANORTextBoxColumn
            .Columns.Add(_txtMoney)
            .Columns(_GRD_PAY_CODE10).Name = _GRD_PAY_CODE10_NAME
            .Columns(_GRD_PAY_CODE10).HeaderText = "Pay Code 10"
            .Columns(_GRD_PAY_CODE10).ReadOnly = False
            .Columns(_GRD_PAY_CODE10).Visible = True
            .Columns(_GRD_PAY_CODE10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE10).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE10).Width = 50

            ' DataSource is set only after every column exists. The DataPropertyName lines that
            ' follow then tie each column to the table field of the same name.
            .DataSource = _PaySchedule
            ' DataPropertyName is set equal to the column Name, so the _NAME constants double as
            ' table field names. A field missing from the table leaves its column empty.
            .Columns(_GRD_PAY_SCHEDULE_NAME).DataPropertyName = _GRD_PAY_SCHEDULE_NAME
            .Columns(_GRD_PAY_CODE1_NAME).DataPropertyName = _GRD_PAY_CODE1_NAME
            .Columns(_GRD_PAY_CODE2_NAME).DataPropertyName = _GRD_PAY_CODE2_NAME
            .Columns(_GRD_PAY_CODE3_NAME).DataPropertyName = _GRD_PAY_CODE3_NAME
            .Columns(_GRD_PAY_CODE4_NAME).DataPropertyName = _GRD_PAY_CODE4_NAME
            .Columns(_GRD_PAY_CODE5_NAME).DataPropertyName = _GRD_PAY_CODE5_NAME
            .Columns(_GRD_PAY_CODE6_NAME).DataPropertyName = _GRD_PAY_CODE6_NAME
            .Columns(_GRD_PAY_CODE7_NAME).DataPropertyName = _GRD_PAY_CODE7_NAME
            .Columns(_GRD_PAY_CODE8_NAME).DataPropertyName = _GRD_PAY_CODE8_NAME
            .Columns(_GRD_PAY_CODE9_NAME).DataPropertyName = _GRD_PAY_CODE9_NAME
            .Columns(_GRD_PAY_CODE10_NAME).DataPropertyName = _GRD_PAY_CODE10_NAME
        End With

        ' Gets the same column order, widths and settings as qgrdPaySchedules, so the shared index
        ' and name constants apply to both grids.
        With qgrdDeferredPaySchedule
            .Columns.Clear()
            .AutoGenerateColumns = False

            ' These are the same money editor settings as in the first grid.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            'Sporadically text were off and account fields had values with decimal places left off
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False

            Dim _col As New DataGridViewComboBoxColumn

            ' The deferred list is bound to _DefPayScheduleMF directly, with no year filter or
            ' sort, so it shows that source in its own current order.
            _col.DataSource = _DefPayScheduleMF
            _col.DisplayMember = "DefDescription"
            ' Cells store YearCode and show DefDescription, so values in _DefPaySchedule are
            ' matched against YearCode, not Code.
            _col.ValueMember = "YearCode"

            .Columns.Add(_col)
            ' As above, the column is unnamed at this point, so the index constant must equal its
            ' position in the add order.
            .Columns(_GRD_PAY_SCHEDULE).Name = _GRD_PAY_SCHEDULE_NAME
            .Columns(_GRD_PAY_SCHEDULE).HeaderText = "Field"
            .Columns(_GRD_PAY_SCHEDULE).ReadOnly = False
            .Columns(_GRD_PAY_SCHEDULE).Visible = True
            .Columns(_GRD_PAY_SCHEDULE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_SCHEDULE).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_SCHEDULE).Width = 475
            .Columns(_GRD_PAY_SCHEDULE).DefaultCellStyle.Font = New Drawing.Font("Courier New", 8.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            ' The lookup button column is again left without a DataPropertyName, so it stays
            ' unbound.
            .Columns.Add(New DataGridViewButtonColumn)
            .Columns(_GRD_PAY_CODE_LOOKUP).Name = _GRD_PAY_CODE_LOOKUP_NAME
            .Columns(_GRD_PAY_CODE_LOOKUP).HeaderText = ""
            .Columns(_GRD_PAY_CODE_LOOKUP).Width = 20
            .Columns(_GRD_PAY_CODE_LOOKUP).ReadOnly = False
            .Columns(_GRD_PAY_CODE_LOOKUP).Visible = True
            .Columns(_GRD_PAY_CODE_LOOKUP).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Pay-code columns 1 to 10 repeat the first grid's settings, each 50 pixels wide and
            ' unsortable.
            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE1).Name = _GRD_PAY_CODE1_NAME
            .Columns(_GRD_PAY_CODE1).HeaderText = "Pay Code 1"
            .Columns(_GRD_PAY_CODE1).ReadOnly = False
            .Columns(_GRD_PAY_CODE1).Visible = True
            .Columns(_GRD_PAY_CODE1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE1).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE2).Name = _GRD_PAY_CODE2_NAME
            .Columns(_GRD_PAY_CODE2).HeaderText = "Pay Code 2"
            .Columns(_GRD_PAY_CODE2).ReadOnly = False
            .Columns(_GRD_PAY_CODE2).Visible = True
            .Columns(_GRD_PAY_CODE2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE2).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE3).Name = _GRD_PAY_CODE3_NAME
            .Columns(_GRD_PAY_CODE3).HeaderText = "Pay Code 3"
            .Columns(_GRD_PAY_CODE3).ReadOnly = False
            .Columns(_GRD_PAY_CODE3).Visible = True
            .Columns(_GRD_PAY_CODE3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE3).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE4).Name = _GRD_PAY_CODE4_NAME
            .Columns(_GRD_PAY_CODE4).HeaderText = "Pay Code 4"
            .Columns(_GRD_PAY_CODE4).ReadOnly = False
            .Columns(_GRD_PAY_CODE4).Visible = True
            .Columns(_GRD_PAY_CODE4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE4).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE5).Name = _GRD_PAY_CODE5_NAME
            .Columns(_GRD_PAY_CODE5).HeaderText = "Pay Code 5"
            .Columns(_GRD_PAY_CODE5).ReadOnly = False
            .Columns(_GRD_PAY_CODE5).Visible = True
            .Columns(_GRD_PAY_CODE5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE5).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE5).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE6).Name = _GRD_PAY_CODE6_NAME
            .Columns(_GRD_PAY_CODE6).HeaderText = "Pay Code 6"
            .Columns(_GRD_PAY_CODE6).ReadOnly = False
            .Columns(_GRD_PAY_CODE6).Visible = True
            .Columns(_GRD_PAY_CODE6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE6).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE6).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE7).Name = _GRD_PAY_CODE7_NAME
            .Columns(_GRD_PAY_CODE7).HeaderText = "Pay Code 7"
            .Columns(_GRD_PAY_CODE7).ReadOnly = False
            .Columns(_GRD_PAY_CODE7).Visible = True
            .Columns(_GRD_PAY_CODE7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE7).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE7).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE8).Name = _GRD_PAY_CODE8_NAME
            .Columns(_GRD_PAY_CODE8).HeaderText = "Pay Code 8"
            .Columns(_GRD_PAY_CODE8).ReadOnly = False
            .Columns(_GRD_PAY_CODE8).Visible = True
            .Columns(_GRD_PAY_CODE8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE8).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE8).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE9).Name = _GRD_PAY_CODE9_NAME
            .Columns(_GRD_PAY_CODE9).HeaderText = "Pay Code 9"
            .Columns(_GRD_PAY_CODE9).ReadOnly = False
            .Columns(_GRD_PAY_CODE9).Visible = True
            .Columns(_GRD_PAY_CODE9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE9).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE9).Width = 50

            .Columns.Add(New TELTANORTextBoxColumn)
            .Columns(_GRD_PAY_CODE10).Name = _GRD_PAY_CODE10_NAME
            .Columns(_GRD_PAY_CODE10).HeaderText = "Pay Code 10"
            .Columns(_GRD_PAY_CODE10).ReadOnly = False
            .Columns(_GRD_PAY_CODE10).Visible = True
            .Columns(_GRD_PAY_CODE10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(_GRD_PAY_CODE10).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(_GRD_PAY_CODE10).Width = 50

            ' Binding happens after all columns exist, and the field mapping follows just as it
            ' does for the first grid.
            .DataSource = _DefPaySchedule
            ' The deferred table needs the same field names as the pay-schedule table, because the
            ' same _NAME constants are used for both.
            .Columns(_GRD_PAY_SCHEDULE_NAME).DataPropertyName = _GRD_PAY_SCHEDULE_NAME
            .Columns(_GRD_PAY_CODE1_NAME).DataPropertyName = _GRD_PAY_CODE1_NAME
            .Columns(_GRD_PAY_CODE2_NAME).DataPropertyName = _GRD_PAY_CODE2_NAME
            .Columns(_GRD_PAY_CODE3_NAME).DataPropertyName = _GRD_PAY_CODE3_NAME
            .Columns(_GRD_PAY_CODE4_NAME).DataPropertyName = _GRD_PAY_CODE4_NAME
            .Columns(_GRD_PAY_CODE5_NAME).DataPropertyName = _GRD_PAY_CODE5_NAME
            .Columns(_GRD_PAY_CODE6_NAME).DataPropertyName = _GRD_PAY_CODE6_NAME
            .Columns(_GRD_PAY_CODE7_NAME).DataPropertyName = _GRD_PAY_CODE7_NAME
            .Columns(_GRD_PAY_CODE8_NAME).DataPropertyName = _GRD_PAY_CODE8_NAME
            .Columns(_GRD_PAY_CODE9_NAME).DataPropertyName = _GRD_PAY_CODE9_NAME
            .Columns(_GRD_PAY_CODE10_NAME).DataPropertyName = _GRD_PAY_CODE10_NAME

        End With

        ' Runs only for the deferred grid, after its columns are named and bound. It is keyed by
        ' the string given, which matches the grid's variable name.
        Call SaveCustomSettings.LoadGridSettings(qgrdDeferredPaySchedule, True, True, False, "qgrdDeferredPaySchedule")

        ' Returns an empty string on every path that gets this far.
        Return ""

    End Function

    ''' <summary>
    ''' Empties both bound tables so the grids show no rows, and leaves neither table with pending
    ''' changes.
    ''' </summary>
    Private Sub LoadBlankGrid()
        ' If either Clear throws, the exception is caught and ignored. A failure in the first
        ' Clear skips the second one.
        Try
            _PaySchedule.Rows.Clear()
            _DefPaySchedule.Rows.Clear()

        Catch ex As Exception
        End Try
        ' This runs whether or not the clears succeeded, so any rows still in either table are
        ' committed as unchanged. Code that later collects inserts or deletes then finds none from
        ' before this point.
        _PaySchedule.AcceptChanges()        'Clear any deletes or insert
        _DefPaySchedule.AcceptChanges()
    End Sub

End Class
