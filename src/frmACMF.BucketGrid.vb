Imports System.Data
Imports TELTANORSystem.Base
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmACMF
  Inherits System.Windows.Forms.Form
  Implements _IComplicatedMasterFile

  ''' <summary>
  ''' Adds every column of qgrdACBuckets in a fixed order, binds the grid to _BucketData and then
  ''' applies the saved grid layout. Each column is addressed by its index right after it is added,
  ''' so each _GRD_ index constant must equal the number of columns added before it. For example,
  ''' the bucket column comes first, so _GRD_BUCKET must be 0 or the lookup that follows would fail.
  ''' Verify also depends on this order.
  ''' </summary>
  Private Function BuildGrid() As String
    With qgrdACBuckets
      ' Clearing first lets BuildGrid run again without duplicating columns. The fixed indexes
      ' below only hold when adding starts from column 0.
      .Columns.Clear()

      ' This must be off before DataSource is set. Otherwise the grid would generate a column for
      ' every field of _BucketData and shift the fixed indexes.
      .AutoGenerateColumns = False

      ' These are settings on the grid's shared money editor, made once before any money column
      ' exists. The displayed value includes the dollar sign and commas, and zero shows as blank
      ' rather than as 0.
      .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
      .GlobalMoneyTextBox.DisplayDollarSign = True
      .GlobalMoneyTextBox.DisplayCommas = True
      .GlobalMoneyTextBox.MoneyPrecision = 4
      .GlobalMoneyTextBox.GridReturnUnformatted = False
      .GlobalMoneyTextBox.UnformattedLength = 15
      .GlobalMoneyTextBox.AllowNegativeNumbers = False

      ' The bucket column is plain text and read-only, so users see the bucket label but cannot
      ' edit it in the grid.
      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_BUCKET).Name = _GRD_BUCKET_NAME
      .Columns(_GRD_BUCKET).HeaderText = "Bucket"
      .Columns(_GRD_BUCKET).Visible = True
      .Columns(_GRD_BUCKET).Width = 150
      .Columns(_GRD_BUCKET).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_BUCKET).ReadOnly = True

      ' Accrual rate is the first of the money columns. Like the other money columns, it is
      ' right-aligned and not sortable, so the row order stays the same as the bucket order that
      ' Verify relies on.
      .Columns.Add(New TELTANORMoneyTextBoxColumn2)
      .Columns(_GRD_ACCR_RATE).Name = _GRD_ACCR_RATE_NAME
      .Columns(_GRD_ACCR_RATE).HeaderText = "Accr Rate"
      .Columns(_GRD_ACCR_RATE).Visible = True
      .Columns(_GRD_ACCR_RATE).Width = 64
      .Columns(_GRD_ACCR_RATE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns(_GRD_ACCR_RATE).SortMode = DataGridViewColumnSortMode.NotSortable

      ' Verify converts this value with CDbl and compares it with the maximum accrual column added
      ' next, so both must hold plain numbers.
      .Columns.Add(New TELTANORMoneyTextBoxColumn2)
      .Columns(_GRD_CARRY_OVER).Name = _GRD_CARRY_OVER_NAME
      .Columns(_GRD_CARRY_OVER).HeaderText = "Carry Over"
      .Columns(_GRD_CARRY_OVER).Visible = True
      .Columns(_GRD_CARRY_OVER).Width = 64
      .Columns(_GRD_CARRY_OVER).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns(_GRD_CARRY_OVER).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORMoneyTextBoxColumn2)
      .Columns(_GRD_MAX_ACCR).Name = _GRD_MAX_ACCR_NAME
      .Columns(_GRD_MAX_ACCR).HeaderText = "Mac Accr"
      .Columns(_GRD_MAX_ACCR).Visible = True
      .Columns(_GRD_MAX_ACCR).Width = 64
      .Columns(_GRD_MAX_ACCR).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns(_GRD_MAX_ACCR).SortMode = DataGridViewColumnSortMode.NotSortable

      ' Each combo column takes its items from a lookup table with Description and Value fields. A
      ' bound cell whose value is missing from that table's Value column makes the grid raise
      ' DataError, so the lookup tables must be filled before BuildGrid runs.
      Dim gridColumn_CalcFTE As New DataGridViewComboBoxColumn
      ' The lookup table is assigned as the source before the column is added. DisplayMember shows
      ' the Description text, while the bound value is matched against the Value field.
      gridColumn_CalcFTE.DataSource = _CalcFTE
      gridColumn_CalcFTE.DisplayMember = "Description"
      gridColumn_CalcFTE.ValueMember = "Value"
      .Columns.Add(gridColumn_CalcFTE)
      .Columns(_GRD_CALC_FTE).Name = _GRD_CALC_FTE_NAME
      .Columns(_GRD_CALC_FTE).HeaderText = "Calc FTE"
      ' Combo columns are set editable explicitly. When the work calendar is filled, Verify
      ' accepts only HA, AP or HW here, in any case.
      .Columns(_GRD_CALC_FTE).ReadOnly = False
      .Columns(_GRD_CALC_FTE).Visible = True
      .Columns(_GRD_CALC_FTE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_CALC_FTE).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_CALC_FTE).Width = 45

      Dim gridColumn_FTECode As New DataGridViewComboBoxColumn
      gridColumn_FTECode.DataSource = _FTECode
      gridColumn_FTECode.DisplayMember = "Description"
      gridColumn_FTECode.ValueMember = "Value"
      .Columns.Add(gridColumn_FTECode)
      .Columns(_GRD_FTE_CODE).Name = _GRD_FTE_CODE_NAME
      .Columns(_GRD_FTE_CODE).HeaderText = "FTE Code"
      .Columns(_GRD_FTE_CODE).ReadOnly = False
      .Columns(_GRD_FTE_CODE).Visible = True
      .Columns(_GRD_FTE_CODE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_FTE_CODE).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_FTE_CODE).Width = 45

      ' A right-aligned money column with no further checks in Verify.
      .Columns.Add(New TELTANORMoneyTextBoxColumn2)
      .Columns(_GRD_PROB_VALUE).Name = _GRD_PROB_VALUE_NAME
      .Columns(_GRD_PROB_VALUE).HeaderText = "Prob Value"
      .Columns(_GRD_PROB_VALUE).Visible = True
      .Columns(_GRD_PROB_VALUE).Width = 64
      .Columns(_GRD_PROB_VALUE).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns(_GRD_PROB_VALUE).SortMode = DataGridViewColumnSortMode.NotSortable

      ' Verify requires a roll code whenever the work calendar is "YD".
      Dim gridColumn_RollCode As New DataGridViewComboBoxColumn
      gridColumn_RollCode.DataSource = _RollCode
      gridColumn_RollCode.DisplayMember = "Description"
      gridColumn_RollCode.ValueMember = "Value"
      .Columns.Add(gridColumn_RollCode)
      .Columns(_GRD_ROLL_CODE).Name = _GRD_ROLL_CODE_NAME
      .Columns(_GRD_ROLL_CODE).HeaderText = "Roll Code"
      .Columns(_GRD_ROLL_CODE).ReadOnly = False
      .Columns(_GRD_ROLL_CODE).Visible = True
      .Columns(_GRD_ROLL_CODE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_ROLL_CODE).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_ROLL_CODE).Width = 45

      ' Verify reads this value as a letter plus a digit. B or E followed by a digit names another
      ' bucket, and that bucket must not be the row's own bucket or a read-only row.
      Dim gridColumn_ResetRule As New DataGridViewComboBoxColumn
      gridColumn_ResetRule.DataSource = _ResetRule
      gridColumn_ResetRule.DisplayMember = "Description"
      gridColumn_ResetRule.ValueMember = "Value"
      .Columns.Add(gridColumn_ResetRule)
      .Columns(_GRD_RESET_RULE).Name = _GRD_RESET_RULE_NAME
      .Columns(_GRD_RESET_RULE).HeaderText = "Reset Rule"
      .Columns(_GRD_RESET_RULE).ReadOnly = False
      .Columns(_GRD_RESET_RULE).Visible = True
      .Columns(_GRD_RESET_RULE).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_RESET_RULE).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_RESET_RULE).Width = 45

      ' A money column, slightly narrower than the other money columns.
      .Columns.Add(New TELTANORMoneyTextBoxColumn2)
      .Columns(_GRD_RESET_VAL).Name = _GRD_RESET_VAL_NAME
      .Columns(_GRD_RESET_VAL).HeaderText = "Reset Value"
      .Columns(_GRD_RESET_VAL).Visible = True
      .Columns(_GRD_RESET_VAL).Width = 58
      .Columns(_GRD_RESET_VAL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
      .Columns(_GRD_RESET_VAL).SortMode = DataGridViewColumnSortMode.NotSortable

      ' Month columns are later looked up by name, so the names must stay unique even where the
      ' header letters repeat.
      .Columns.Add(New TELTANORTextBoxColumn)
      ' The twelve month columns run J, A, S, O, N, D, J, F, M, A, M, J from _GRD_J to _GRD_J3.
      ' Verify loops over that index range, so they must stay next to each other in this order.
      .Columns(_GRD_J).Name = "J"
      .Columns(_GRD_J).HeaderText = "J"
      .Columns(_GRD_J).Visible = True
      ' A width of 21 fits a single flag character. Verify accepts X, Y, N or blank in each month
      ' cell.
      .Columns(_GRD_J).Width = 21
      .Columns(_GRD_J).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_A).Name = "A"
      .Columns(_GRD_A).HeaderText = "A"
      .Columns(_GRD_A).Visible = True
      .Columns(_GRD_A).Width = 21
      .Columns(_GRD_A).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_S).Name = "S"
      .Columns(_GRD_S).HeaderText = "S"
      .Columns(_GRD_S).Visible = True
      .Columns(_GRD_S).Width = 21
      .Columns(_GRD_S).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_O).Name = "O"
      .Columns(_GRD_O).HeaderText = "O"
      .Columns(_GRD_O).Visible = True
      .Columns(_GRD_O).Width = 21
      .Columns(_GRD_O).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_N).Name = "N"
      .Columns(_GRD_N).HeaderText = "N"
      .Columns(_GRD_N).Visible = True
      .Columns(_GRD_N).Width = 21
      .Columns(_GRD_N).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_D).Name = "D"
      .Columns(_GRD_D).HeaderText = "D"
      .Columns(_GRD_D).Visible = True
      .Columns(_GRD_D).Width = 21
      .Columns(_GRD_D).SortMode = DataGridViewColumnSortMode.NotSortable

      ' This is the second J header. Its name comes from _GRD_J2_NAME, so it does not clash with
      ' the first column named "J".
      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_J2).Name = _GRD_J2_NAME
      .Columns(_GRD_J2).HeaderText = "J"
      .Columns(_GRD_J2).Visible = True
      .Columns(_GRD_J2).Width = 21
      .Columns(_GRD_J2).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_F).Name = "F"
      .Columns(_GRD_F).HeaderText = "F"
      .Columns(_GRD_F).Visible = True
      .Columns(_GRD_F).Width = 21
      .Columns(_GRD_F).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_M).Name = "M"
      .Columns(_GRD_M).HeaderText = "M"
      .Columns(_GRD_M).Visible = True
      .Columns(_GRD_M).Width = 21
      .Columns(_GRD_M).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_A2).Name = _GRD_A2_NAME
      .Columns(_GRD_A2).HeaderText = "A"
      .Columns(_GRD_A2).Visible = True
      .Columns(_GRD_A2).Width = 21
      .Columns(_GRD_A2).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_M2).Name = _GRD_M2_NAME
      .Columns(_GRD_M2).HeaderText = "M"
      .Columns(_GRD_M2).Visible = True
      .Columns(_GRD_M2).Width = 21
      .Columns(_GRD_M2).SortMode = DataGridViewColumnSortMode.NotSortable

      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_J3).Name = _GRD_J3_NAME
      .Columns(_GRD_J3).HeaderText = "J"
      .Columns(_GRD_J3).Visible = True
      .Columns(_GRD_J3).Width = 21
      .Columns(_GRD_J3).SortMode = DataGridViewColumnSortMode.NotSortable

      ' Verify branches on the work calendar codes "Y#", "YR" and "YD", and each code requires
      ' different day columns after this one.
      Dim gridColumn_WorkCalendar As New DataGridViewComboBoxColumn
      gridColumn_WorkCalendar.DataSource = _WorkCalendar
      gridColumn_WorkCalendar.DisplayMember = "Description"
      gridColumn_WorkCalendar.ValueMember = "Value"
      .Columns.Add(gridColumn_WorkCalendar)
      .Columns(_GRD_WORK_CAL).Name = _GRD_WORK_CAL_NAME
      .Columns(_GRD_WORK_CAL).HeaderText = "Work Cal"
      .Columns(_GRD_WORK_CAL).ReadOnly = False
      .Columns(_GRD_WORK_CAL).Visible = True
      .Columns(_GRD_WORK_CAL).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_WORK_CAL).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_WORK_CAL).Width = 45

      ' Verify requires the first day column for every one of the three work calendar codes. For
      ' "YR", this column holds the first day of the range.
      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_WORK_CAL2).Name = _GRD_WORK_CAL2_NAME
      .Columns(_GRD_WORK_CAL2).HeaderText = "Work Days"
      .Columns(_GRD_WORK_CAL2).Visible = True
      .Columns(_GRD_WORK_CAL2).Width = 41
      .Columns(_GRD_WORK_CAL2).SortMode = DataGridViewColumnSortMode.NotSortable

      ' The second day column is required only for "YR", and its value must not be lower than the
      ' first day column. For example, 3 and 5 passes, while 5 and 3 fails.
      .Columns.Add(New TELTANORTextBoxColumn)
      .Columns(_GRD_WORK_CAL3).Name = _GRD_WORK_CAL3_NAME
      .Columns(_GRD_WORK_CAL3).HeaderText = "Work Days"
      .Columns(_GRD_WORK_CAL3).Visible = True
      .Columns(_GRD_WORK_CAL3).Width = 41
      .Columns(_GRD_WORK_CAL3).SortMode = DataGridViewColumnSortMode.NotSortable

      ' The overflow combo is bound to _Overflow like the other combo columns, so that table must
      ' be filled before this method runs.
      Dim gridColumn_Overflow As New DataGridViewComboBoxColumn
      gridColumn_Overflow.DataSource = _Overflow
      gridColumn_Overflow.DisplayMember = "Description"
      gridColumn_Overflow.ValueMember = "Value"
      .Columns.Add(gridColumn_Overflow)
      .Columns(_GRD_OVERFLOW).Name = _GRD_OVERFLOW_NAME
      .Columns(_GRD_OVERFLOW).HeaderText = "Ovfl Bucket"
      .Columns(_GRD_OVERFLOW).ReadOnly = False
      .Columns(_GRD_OVERFLOW).Visible = True
      .Columns(_GRD_OVERFLOW).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
      .Columns(_GRD_OVERFLOW).SortMode = DataGridViewColumnSortMode.NotSortable
      .Columns(_GRD_OVERFLOW).Width = 55

      ' The overflow column is still added and bound when hidden. Column 25 therefore exists for
      ' every user, and the name lookup below still finds it.
      If Not UserSecurityManager.USERSEC_ABTSUB.Docking Then
        ' Users without the USERSEC_ABTSUB.Docking flag have this column hidden, while its data
        ' stays bound.
        .Columns(_GRD_OVERFLOW).Visible = False
      End If

      ' Binding happens only after every column exists. The DataPropertyName lines that follow map
      ' each column to the _BucketData field of the same name, so _BucketData must contain all of
      ' these fields.
      .DataSource = _BucketData

      ' These name lookups must find a column for every name added above. A missing name makes the
      ' indexer fail here rather than when the grid is drawn.
      .Columns(_GRD_BUCKET_NAME).DataPropertyName = _GRD_BUCKET_NAME
      .Columns(_GRD_ACCR_RATE_NAME).DataPropertyName = _GRD_ACCR_RATE_NAME
      .Columns(_GRD_CARRY_OVER_NAME).DataPropertyName = _GRD_CARRY_OVER_NAME
      .Columns(_GRD_MAX_ACCR_NAME).DataPropertyName = _GRD_MAX_ACCR_NAME
      ' Binding the combo columns by name means that each _BucketData value in these fields must
      ' appear in the matching lookup table's Value field.
      .Columns(_GRD_CALC_FTE_NAME).DataPropertyName = _GRD_CALC_FTE_NAME
      .Columns(_GRD_FTE_CODE_NAME).DataPropertyName = _GRD_FTE_CODE_NAME
      .Columns(_GRD_PROB_VALUE_NAME).DataPropertyName = _GRD_PROB_VALUE_NAME
      .Columns(_GRD_ROLL_CODE_NAME).DataPropertyName = _GRD_ROLL_CODE_NAME
      .Columns(_GRD_RESET_RULE_NAME).DataPropertyName = _GRD_RESET_RULE_NAME
      .Columns(_GRD_RESET_VAL_NAME).DataPropertyName = _GRD_RESET_VAL_NAME
      ' The first J, A and M columns use the bare letter both as their grid name and as their
      ' _BucketData field name.
      .Columns("J").DataPropertyName = "J"
      .Columns("A").DataPropertyName = "A"
      .Columns("S").DataPropertyName = "S"
      .Columns("O").DataPropertyName = "O"
      .Columns("N").DataPropertyName = "N"
      .Columns("D").DataPropertyName = "D"
      .Columns(_GRD_J2_NAME).DataPropertyName = _GRD_J2_NAME
      .Columns("F").DataPropertyName = "F"
      .Columns("M").DataPropertyName = "M"
      .Columns(_GRD_A2_NAME).DataPropertyName = _GRD_A2_NAME
      .Columns(_GRD_M2_NAME).DataPropertyName = _GRD_M2_NAME
      .Columns(_GRD_J3_NAME).DataPropertyName = _GRD_J3_NAME
      .Columns(_GRD_WORK_CAL_NAME).DataPropertyName = _GRD_WORK_CAL_NAME
      .Columns(_GRD_WORK_CAL2_NAME).DataPropertyName = _GRD_WORK_CAL2_NAME
      .Columns(_GRD_WORK_CAL3_NAME).DataPropertyName = _GRD_WORK_CAL3_NAME
      .Columns(_GRD_OVERFLOW_NAME).DataPropertyName = _GRD_OVERFLOW_NAME

    End With

    ' This runs last, after the columns exist and are bound, under the key "qgrdACBuckets".
    SaveCustomSettings.LoadGridSettings(qgrdACBuckets, True, True, False, "qgrdACBuckets")

    ' This always returns an empty string.
    Return ""

  End Function

  ''' <summary>
  ''' Resets _BucketData to ten blank buckets. The grid is bound to this table, so the new rows
  ''' appear without rebinding, and the count matches the fixed row range 0 to 9 that Verify walks.
  ''' </summary>
  Private Sub LoadBlankGrid()
    Try
      ' If clearing fails, the error is ignored and the rows below are still added.
      _BucketData.Rows.Clear()
    Catch ex As Exception
    End Try

    Dim newRow As DataRow

    ' 0 To 9 is inclusive, which gives ten rows.
    For counter As Integer = 0 To 9
      ' NewRow returns a row with the table's schema, but the row is detached until Rows.Add is
      ' called.
      newRow = _BucketData.NewRow
      ' Only the twelve month flags are set, all to "Y". Every other field keeps the DataTable's
      ' default.
      newRow("J") = "Y"
      ' Every month is set to "Y", which passes Verify's month check. A field with no DataTable
      ' default stays DBNull, and its ToString is empty, so Verify reads it as blank.
      newRow("A") = "Y"
      newRow("S") = "Y"
      newRow("O") = "Y"
      newRow("N") = "Y"
      newRow("D") = "Y"
      newRow(_GRD_J2_NAME) = "Y"
      newRow("F") = "Y"
      newRow("M") = "Y"
      newRow(_GRD_A2_NAME) = "Y"
      newRow(_GRD_M2_NAME) = "Y"
      newRow(_GRD_J3_NAME) = "Y"
      ' Adding the row attaches it to _BucketData. From that point the bound grid shows the row.
      _BucketData.Rows.Add(newRow)
    Next

    ' Accepting changes marks the ten rows Unchanged, so they do not count as pending inserts
    ' until a user edits them.
    _BucketData.AcceptChanges()

  End Sub

End Class
