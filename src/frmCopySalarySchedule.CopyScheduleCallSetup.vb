Imports TELTANORSystem.TELTANORNetBase

Partial Public Class frmCopySalarySchedule
    Inherits Form

    ''' <summary>
    ''' Fills a new CopyScheduleCall from the form for the copy rule picked by the option buttons.
    ''' On a failed check it returns False with the reason in msgOut. cs is replaced on every call
    ''' and can be left partly filled when False is returned.
    ''' </summary>
    Private Function SetCopyScheduleCall(ByRef cs As GlobalServerCalls.CopyScheduleCall, ByRef msgOut As String) As Boolean
        ' i counts valid bargaining-unit rows and starts at 0, the VB default for Integer.
        Dim i As Integer
        Dim rowNumber As Integer
        ' Counts the rows that fail validation but still hold data.
        Dim rowHasData As Integer
        Dim projection As Double
        Dim projectionType As String
        Dim projectionMultiplier As Double

        projectionType = ""
        ' A new request on each call, so row fields set by an earlier attempt do not carry into
        ' this one.
        cs = New GlobalServerCalls.CopyScheduleCall
        With cs
            ' The form-level _MFID is copied unchanged for every copy rule before any check runs,
            ' so even a request that is rejected later carries it.
            .MFID = _MFID
            ' Di and FY are taken exactly as typed; this method does not check either box.
            .Di = qtbDi.Text
            .FY = qtbFY.Text

            ' The three option buttons are tested in this order, so if more than one reported
            ' Checked the copy-all rule would be the one used. If none is checked, no CopyRule is
            ' assigned here and the request keeps the value it was created with.
            If optCopyAll.Checked Then
                ' This letter is what the Select Case below switches on, so the option button
                ' picked here also decides which set of checks runs.
                .CopyRule = "A"
                ' Any state other than dollar falls into the percent branch, so when copying all
                ' schedules the increase is always scaled one of the two ways.
                If optIncreaseDollar.Checked Then
                    ' A dollar increase is sent in hundredths, so 1.25 becomes 125. The text is
                    ' converted to Double implicitly, so text that is not a number raises
                    ' InvalidCastException instead of returning a message. Unlike the grid rows,
                    ' the product is not passed through Fix, so any fraction stays in the string.
                    projection = qmbIncrease.Text * 100
                    ' 'D' goes with the hundredths scaling just above. The grid rows use the same
                    ' letter with the same scale.
                    .IncreaseType = "D"
                Else
                    ' A percent increase is sent in ten-thousandths, so 2.5 becomes 25000 and 0.75
                    ' becomes 7500.
                    projection = qmbIncrease.Text * 10000
                    ' 'P' goes with the ten-thousandths scaling. In the grid rows, 'P' is also the
                    ' only type scaled by 10000.
                    .IncreaseType = "P"
                End If
                ' This runs before the year checks below. With both year boxes blank and a zero
                ' increase, the two empty texts compare equal, so this message is returned instead
                ' of the missing-year one. The years are compared as text.
                If projection = 0 And qddFromYear.Text = qddToYear.Text Then
                    'must have an increase when you are copying within the same year
                    msgOut = "When copying within the same year you must supply a Projection Value"
                    ' Returning here leaves the request holding MFID, Di, FY, CopyRule and
                    ' IncreaseType, but no Increase and no years. ActionCode is not set yet
                    ' either, because it is assigned only after the option branches.
                    Return False
                End If
                ' Only a zero increase is refused, and only when the two year texts match. A
                ' negative value passes and is sent as its scaled text, so -1 dollars becomes
                ' "-100".
                .Increase = projection.ToString
            ElseIf optCopyBargUnits.Checked Then
                ' Commits a cell still being edited, so the values read below include what the
                ' user just typed.
                qgCopyBU.EndEdit()
                ' Setting 'B' sends control to the bargaining-unit case, which reads qgCopyBU rows
                ' 0 to 9.
                .CopyRule = "B"
                ' Blanked so that a bargaining-unit request carries no all-schedules increase.
                .Increase = ""
                ' The amount and the type are emptied together, so a bargaining-unit request never
                ' carries an increase type without an amount. Per-row amounts go in the numbered
                ' BUProjection fields instead.
                .IncreaseType = ""
            ElseIf optCopySchedules.Checked Then
                ' Commits a cell still being edited, so the values read below include what the
                ' user just typed.
                qgSelect.EndEdit()
                ' Setting 'S' sends control to the schedule case, which reads qgSelect rows 0 to
                ' 9.
                .CopyRule = "S"
                ' Blanked so that a schedule request carries no all-schedules increase.
                .Increase = ""
                ' As with the bargaining-unit rule, per-row amounts and types go in the numbered
                ' SSProjection fields instead of these two.
                .IncreaseType = ""
            End If
            ' This is set once for all rules, before the per-rule checks, so any request that
            ' passes those checks carries action 'C'. It is set even when no option button
            ' matched.
            .ActionCode = "C"

            ' The rule is read back from the request rather than from the option buttons, so the
            ' case taken always matches the CopyRule stored in cs.
            Select Case .CopyRule
                ' For copy-all, the only checks left are that both year boxes hold text; the
                ' increase was already handled before the Select Case.
                Case "A"
                    ' msgOut is ByRef and is appended to, not reset, so it must come in empty. A
                    ' Nothing string compares equal to "" in VB, so Nothing also counts as empty.
                    ' Both year messages can come back together.
                    If qddFromYear.Text = "" Then
                        ' This is a plain assignment, so a blank From year replaces any incoming
                        ' text. With both boxes blank, msgOut ends as "From year must be supplied.
                        ' To year must be supplied.", with two spaces between the sentences.
                        msgOut = "From year must be supplied.  "
                    End If
                    ' This runs even when From year was blank, so one failed call can report both
                    ' missing years.
                    If qddToYear.Text = "" Then
                        ' This appends to whatever msgOut already holds, including text the caller
                        ' passed in when From year was present.
                        msgOut = msgOut & "To year must be supplied."
                    End If
                    ' Returning here leaves the request without ALLFromYear4 and ALLToYear4,
                    ' although CopyRule, Increase, IncreaseType and ActionCode are already set.
                    If msgOut <> "" Then Return False
                    ' Unlike the grid rows, the copy-all years are stored as typed and are not
                    ' passed through getFullYear.
                    .ALLFromYear4 = qddFromYear.Text
                    ' The copy-all case calls neither ValidateCopyBU nor ValidateCopySS; once both
                    ' years are stored, the method returns True.
                    .ALLToYear4 = qddToYear.Text
                ' The bargaining-unit case reads grid rows 0 to 9 in ten unrolled blocks. Each
                ' block clears the row's header mark, then either fills the numbered BU fields or
                ' marks and counts the row as incomplete.
                Case "B"
                    ' Pending edits in qgCopyBU are committed once more, right before its rows are
                    ' read.
                    qgCopyBU.EndEdit()
                    ' This starts at the first grid row. Row index 0 pairs with the _1 fields and
                    ' row index 9 with the _10 fields.
                    rowNumber = 0
                    ' The incomplete-row count starts at zero on each call, so rows counted by an
                    ' earlier call do not add to it.
                    rowHasData = 0
                    ' This clears a '?' left by an earlier check, so the row is flagged below only
                    ' if it is still incomplete. The grid must have at least ten rows (indexes 0
                    ' to 9), because Rows(rowNumber) throws for an index that does not exist.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        ' The inner test runs only when the header value is not null, so ToString
                        ' is never called on Nothing here.
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            ' The mark is cleared with an empty string, so on the next call the
                            ' null test passes and the blank test decides.
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' Grid row index 0 fills the _1 fields, and each later block moves both up by
                    ' one.
                    If BURowValid(rowNumber) Then
                        ' The valid-row count goes up before this row's same-unit check. A row
                        ' that then fails that check has already been counted, although the method
                        ' returns at once.
                        i = i + 1
                        ' Only the first two characters of each bargaining-unit cell are sent, and
                        ' the same-unit check below compares those two characters. So 'AB1' and
                        ' 'AB2' count as the same unit, and values shorter than two characters are
                        ' sent whole.
                        .BUFromYear4_1 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_1 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        ' Both year cells pass through getFullYear, so the same-year test below
                        ' compares the converted values, not the text the user typed.
                        .BUToYear4_1 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        ' The To unit is cut to two characters in the same way as the From unit,
                        ' so both sides are compared at the same length below.
                        .BUToBU_1 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        ' A projection is taken only when the cell is non-null, non-blank and
                        ' numeric. Any other value produces no message here and leaves the row's
                        ' amount and type as the new request had them.
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' A missing or blank projection type defaults to dollars.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        ' The type cell's text is used as it is, so a non-blank
                                        ' value other than 'D' or 'P' is kept and later stored
                                        ' with the amount.
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            ' A type cell that holds only blank text becomes 'D',
                                            ' the same as a null type cell.
                                            projectionType = "D"
                                        End If
                                    Else
                                        ' A null type cell also falls back to 'D', so a numeric
                                        ' projection never goes out without a type.
                                        projectionType = "D"
                                    End If
                                    ' Only 'P' means percent; any other type value is scaled as
                                    ' dollars.
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    ' The string is converted to Double using the current
                                    ' culture's number format, the same format IsNumeric accepted
                                    ' above.
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' Fix truncates toward zero after scaling, so the amount sent
                                    ' is a whole number of hundredths (dollars) or ten-thousandths
                                    ' (percent). For example, 0.125 dollars becomes 12.5 and then
                                    ' 12, -0.125 becomes -12, and 2.5 percent becomes 25000.
                                    .BUProjectionAmt_1 = Fix(projection * projectionMultiplier).ToString
                                    ' The amount and the type are written together in this block,
                                    ' so a row gets both from it or neither.
                                    .BUProjectionType_1 = projectionType
                                End If
                            End If
                        End If
                        ' AndAlso and OrElse short-circuit, so CDbl runs only on an amount that is
                        ' not blank. Years and the two-character units are compared as strings.
                        ' Returning here stops before later rows are cleared, read or flagged.
                        If .BUFromYear4_1 = .BUToYear4_1 AndAlso .BUFromBU_1 = .BUToBU_1 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_1) OrElse CDbl(.BUProjectionAmt_1) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 1: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            ' The message replaces anything already in msgOut and names the row
                            ' with fixed text. cs keeps the _1 fields that were already filled.
                            Return False
                        End If
                    Else
                        ' An invalid row that still holds data is marked '?' in its header and
                        ' counted as incomplete. An invalid empty row is skipped without a mark.
                        ' The mark is left on the row when this method returns.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            ' The rejected row's header gets '?' so the user can see which grid
                            ' rows held partial input.
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            ' Incomplete rows are only counted here. The method goes on to read
                            ' the remaining rows before it decides.
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 2 (index 1) repeats the row 1 steps into the _2 fields.
                    rowNumber = rowNumber + 1
                    ' As for row 1, header text left on row index 1 by an earlier call is cleared
                    ' before the row is judged.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' Row index 1 is judged on its own, so a blank first row does not stop a valid
                    ' second row from being sent in the _2 fields.
                    If BURowValid(rowNumber) Then
                        ' i counts valid rows wherever they are, so if only row index 1 is valid
                        ' the final message still reads "1 valid row.  ".
                        i = i + 1
                        .BUFromYear4_2 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_2 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_2 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_2 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        ' A projection cell holding text such as 'abc' fails IsNumeric. The _2
                        ' amount and type are then left unset, and no message is produced.
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, a dollar projection of 3.999 is scaled to 399.9
                                    ' and truncated to "399" in BUProjectionAmt_2.
                                    .BUProjectionAmt_2 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_2 = projectionType
                                End If
                            End If
                        End If
                        ' When both years and both units match, a row fails here if no amount was
                        ' taken or if the amount truncated to zero. For example, 0.004 dollars
                        ' scales to 0.4, Fix makes it 0, and CDbl("0") = 0.
                        If .BUFromYear4_2 = .BUToYear4_2 AndAlso .BUFromBU_2 = .BUToBU_2 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_2) OrElse CDbl(.BUProjectionAmt_2) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 2: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An invalid row index 1 is checked for data in the same grid, so a partly
                        ' filled second row gets its own '?' and adds one to the count.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 3 (index 2) repeats the row 1 steps into the _3 fields.
                    rowNumber = rowNumber + 1
                    ' The header of row index 2 is cleared here even if earlier rows were marked
                    ' incomplete, because only the same-unit check returns early.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 2 fills the _3 fields even when the rows above it were
                    ' blank or incomplete, so the numbered fields can have gaps.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_3 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_3 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_3 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_3 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        ' A null projection cell goes straight to the same-unit check with the
                        ' amount the new request started with.
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        ' Blank type text on row index 2 defaults to 'D' exactly
                                        ' as on the rows above. projectionType is reset for each
                                        ' row and never carries over from another row.
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, type 'P' with 0.125 gives 0.125 * 10000 = 1250,
                                    ' stored as "1250".
                                    .BUProjectionAmt_3 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_3 = projectionType
                                End If
                            End If
                        End If
                        ' The years and units are compared before the amount, and AndAlso stops at
                        ' the first false test, so CDbl never runs on this row's amount when the
                        ' years differ.
                        If .BUFromYear4_3 = .BUToYear4_3 AndAlso .BUFromBU_3 = .BUToBU_3 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_3) OrElse CDbl(.BUProjectionAmt_3) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 3: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 2 is marked and counted but does not stop rows 4
                        ' to 10 from being read.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 4 (index 3) repeats the row 1 steps into the _4 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 3's header mark from an earlier call is cleared before the row is
                    ' judged.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' Rows judged invalid by BURowValid leave the _4 fields as the new request
                    ' created them.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_4 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_4 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_4 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_4 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        ' A type cell holding, for example, 'X' is kept as 'X'.
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' With type 'X' and amount 1.5, the multiplier is 100, so
                                    ' BUProjectionAmt_4 is "150" and BUProjectionType_4 is "X".
                                    .BUProjectionAmt_4 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_4 = projectionType
                                End If
                            End If
                        End If
                        ' A negative amount such as -2 dollars gives "-200", which is not zero, so
                        ' a same-year, same-unit row with a negative projection passes this check.
                        If .BUFromYear4_4 = .BUToYear4_4 AndAlso .BUFromBU_4 = .BUToBU_4 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_4) OrElse CDbl(.BUProjectionAmt_4) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 4: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' Only rows that BURowHasData finds data in are marked; an invalid empty
                        ' row index 3 leaves both the header and the count unchanged.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 5 (index 4) repeats the row 1 steps into the _5 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 4's header is cleared whether or not the row holds any data.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 4 fills the _5 fields and adds one to i.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_5 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_5 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_5 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_5 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' A type cell that is present but blank defaults to 'D' at the
                                    ' next step; only a present, non-blank cell supplies its own
                                    ' type.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' A very small value can truncate to zero. For example,
                                    ' 0.00004 percent scales to 0.4, and Fix gives "0".
                                    .BUProjectionAmt_5 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_5 = projectionType
                                End If
                            End If
                        End If
                        ' An amount of "0", such as the one in the example above, is not blank,
                        ' but CDbl gives 0, so it fails this check just like a missing amount.
                        If .BUFromYear4_5 = .BUToYear4_5 AndAlso .BUFromBU_5 = .BUToBU_5 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_5) OrElse CDbl(.BUProjectionAmt_5) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 5: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' Partial input on row index 4 is marked and counted; the decision on
                        ' incomplete rows waits until all ten rows are read.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 6 (index 5) repeats the row 1 steps into the _6 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 5's header mark is reset before the row is judged.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' The check is repeated for row index 5 without depending on how rows 1 to 5
                    ' turned out.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_6 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_6 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_6 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_6 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' A null type cell on this row skips reading the type and
                                    ' falls back to 'D'.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' Fix truncates toward zero, so -1.255 dollars scales to about
                                    ' -125.5 and becomes "-125", not "-126".
                                    .BUProjectionAmt_6 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_6 = projectionType
                                End If
                            End If
                        End If
                        ' Only matching years and matching two-character units together make this
                        ' test reach the amount. A change in either side lets the row pass without
                        ' a projection.
                        If .BUFromYear4_6 = .BUToYear4_6 AndAlso .BUFromBU_6 = .BUToBU_6 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_6) OrElse CDbl(.BUProjectionAmt_6) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 6: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 5 is marked here and adds one to rowHasData.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 7 (index 6) repeats the row 1 steps into the _7 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 6's header is cleared before the row is judged.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 6 fills the _7 fields.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_7 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_7 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_7 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_7 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' The type cell is read only after the amount has passed its
                                    ' null, blank and numeric tests; otherwise the type cell on
                                    ' this row is never looked at.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, 12 percent scales to 120000, stored as "120000"
                                    ' with type 'P'.
                                    .BUProjectionAmt_7 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_7 = projectionType
                                End If
                            End If
                        End If
                        ' Rows with the same units but different converted years pass this test
                        ' even when they have no projection.
                        If .BUFromYear4_7 = .BUToYear4_7 AndAlso .BUFromBU_7 = .BUToBU_7 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_7) OrElse CDbl(.BUProjectionAmt_7) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 7: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An invalid row index 6 without data is skipped silently.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 8 (index 7) repeats the row 1 steps into the _8 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 7's header mark is reset on each call.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 7 fills the _8 fields and adds one to i.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_8 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_8 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_8 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_8 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' The type text is read from the same row as the amount, so
                                    ' each row's scaling depends only on that row.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, 7 dollars scales to 700, stored as "700".
                                    .BUProjectionAmt_8 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_8 = projectionType
                                End If
                            End If
                        End If
                        ' A failure on row index 7 returns before rows 9 and 10 are read, so their
                        ' fields stay unset.
                        If .BUFromYear4_8 = .BUToYear4_8 AndAlso .BUFromBU_8 = .BUToBU_8 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_8) OrElse CDbl(.BUProjectionAmt_8) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 8: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' Partial input on row index 7 is marked '?' and counted.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 9 (index 8) repeats the row 1 steps into the _9 fields.
                    rowNumber = rowNumber + 1
                    ' Row index 8's header is cleared before the row is judged.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 8 fills the _9 fields.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_9 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_9 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_9 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_9 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' The type value is taken from the cell's ToString, so it is
                                    ' stored exactly as the grid holds it.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, 0.5 percent scales to 5000, stored as "5000".
                                    .BUProjectionAmt_9 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_9 = projectionType
                                End If
                            End If
                        End If
                        ' The same-unit rule for row index 8 is the same as for the rows above;
                        ' only the field suffix and the fixed label change.
                        If .BUFromYear4_9 = .BUToYear4_9 AndAlso .BUFromBU_9 = .BUToBU_9 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_9) OrElse CDbl(.BUProjectionAmt_9) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 9: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 8 is marked and counted.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 10 (index 9) repeats the row 1 steps into the _10 fields. This is the
                    ' last row read, so any grid rows beyond it are ignored.
                    rowNumber = rowNumber + 1
                    ' Row index 9 is the last row whose header is cleared, so marks on any later
                    ' grid rows are left untouched.
                    If qgCopyBU.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                        If Not CoreRoutines.BlankStringValue(qgCopyBU.Rows(rowNumber).HeaderCell.Value.ToString) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = ""
                        End If
                    End If
                    ' A valid row index 9 fills the _10 fields, the last set the request receives
                    ' from this grid.
                    If BURowValid(rowNumber) Then
                        i = i + 1
                        .BUFromYear4_10 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLFROMYEAR, rowNumber).ToString)
                        .BUFromBU_10 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLFROMBU, rowNumber).ToString, 2)
                        .BUToYear4_10 = getFullYear(qgCopyBU.GetCellValue(C_BU_COLTOYEAR, rowNumber).ToString)
                        .BUToBU_10 = Strings.Left(qgCopyBU.GetCellValue(C_BU_COLTOBU, rowNumber).ToString, 2)
                        If qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString) Then
                                    ' As on every row, a type is read only once a numeric amount
                                    ' has been found.
                                    If qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgCopyBU.GetCellValue(C_BU_COLPROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgCopyBU.GetCellValue(C_BU_COLPROJECTION, rowNumber).ToString
                                    ' For example, 0.01 dollars scales to 1, stored as "1".
                                    .BUProjectionAmt_10 = Fix(projection * projectionMultiplier).ToString
                                    .BUProjectionType_10 = projectionType
                                End If
                            End If
                        End If
                        ' This is the last same-unit check. If it passes, the counts below decide
                        ' the result.
                        If .BUFromYear4_10 = .BUToYear4_10 AndAlso .BUFromBU_10 = .BUToBU_10 AndAlso (CoreRoutines.BlankStringValue(.BUProjectionAmt_10) OrElse CDbl(.BUProjectionAmt_10) = 0) Then
                            'must have a projection amount when you are copying to the same year and bargaining unit because the source and the destination would be the same.
                            msgOut = "row 10: " & "When copying within the same year to the same bargaining unit you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 9 is marked and counted before the totals below
                        ' are looked at.
                        If BURowHasData(qgCopyBU, rowNumber) Then
                            qgCopyBU.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If
                    ' Having no valid rows fails the request even when some rows are incomplete;
                    ' that message does not report the incomplete count.
                    If i = 0 Then
                        ' This replaces msgOut and ends with two spaces. Once no row is valid, the
                        ' incomplete count is not checked.
                        msgOut = "No valid rows.  You must select at least one Bargaining Unit to copy.  "
                        ' Any '?' marks set by the blocks above stay on the grid when this
                        ' returns.
                        Return False
                    End If
                    ' The valid-row count leads msgOut whether or not the request then fails. For
                    ' example, 3 valid rows and 2 incomplete rows give "3 valid rows.  2 rows are
                    ' incomplete."
                    If i = 1 Then
                        ' This is an assignment, not an append, so the count message replaces any
                        ' text the caller passed in.
                        msgOut = "1 valid row.  "
                    ElseIf i > 1 Then
                        ' For example, 4 valid rows give "4 valid rows.  ".
                        msgOut = i.ToString & " valid rows.  "
                    End If
                    ' One incomplete row is enough to block the whole copy, even when other rows
                    ' are valid.
                    If rowHasData = 1 Then
                        ' For example, 1 valid row and 1 incomplete row give "1 valid row.  1 row
                        ' is incomplete."
                        msgOut = msgOut & "1 row is incomplete."
                        ' cs still holds every valid row's fields when False is returned here.
                        Return False
                    ElseIf rowHasData > 1 Then
                        ' For example, 2 valid rows and 3 incomplete rows give "2 valid rows.  3
                        ' rows are incomplete."
                        msgOut = msgOut & rowHasData.ToString & " rows are incomplete."
                        ' The valid rows' fields also stay in cs when this count fails the
                        ' request.
                        Return False
                    End If

                    ' This is reached only when no row is incomplete. msgOut already holds the
                    ' valid-row count when ValidateCopyBU receives it, and ValidateCopyBU's result
                    ' becomes this method's result.
                    Return ValidateCopyBU(cs, msgOut)

                ' Unlike the bargaining-unit case, the schedule case clears all header marks first
                ' and then reads rows 0 to 9 in ten blocks. Each block either fills the numbered
                ' SS fields after the model checks or marks the row as incomplete.
                Case "S"
                    ' Pending edits in qgSelect are committed once more, before its cells are
                    ' read.
                    qgSelect.EndEdit()
                    ' This reset comes before the clearing loop, whose loop variable is this same
                    ' rowNumber.
                    rowNumber = 0
                    ' Incomplete schedule rows are counted from zero on each call.
                    rowHasData = 0

                    ' j counts valid schedule rows.
                    Dim j As Integer = 0

                    ' Clears a '?' left on rows 1 to 10 by an earlier check.
                    For rowNumber = 0 To Math.Min(9, qgSelect.Rows.Count - 1)
                        ' The loop bound is Math.Min(9, Rows.Count - 1). With 4 rows the bound is
                        ' 3; with 0 rows it is -1, and the body never runs.
                        If qgSelect.Rows(rowNumber).HeaderCell.Value IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.Rows(rowNumber).HeaderCell.Value.ToString) Then
                                ' The mark is cleared with an empty string, as in the
                                ' bargaining-unit case.
                                qgSelect.Rows(rowNumber).HeaderCell.Value = ""
                            End If
                        End If
                    Next

                    ' The For loop leaves rowNumber one past its last index, for example 10 after
                    ' a full pass. Without this reset, the first block would read the wrong row
                    ' and fill the _1 fields from it.
                    rowNumber = 0
                    ' Grid row index 0 fills the _1 fields. The grid must have at least ten rows
                    ' for the blocks below to run.
                    If SSRowValid(qgSelect, rowNumber) Then
                        ' j goes up before the model and same-schedule checks, so a row that fails
                        ' them has already been counted, although the method returns at once.
                        j = j + 1
                        ' Both year cells pass through getFullYear, as in the bargaining-unit
                        ' case, so the same-year test compares converted years.
                        .SSFromYear4_1 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        ' Schedule text is stored as read, without trimming or cutting, so 'A1'
                        ' and 'A1 ' count as different schedules in the check below.
                        .SSFromSchedule_1 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        ' The From Model is stored as read. The checks below may change the To
                        ' Model but never the From Model.
                        .SSFromModel_1 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_1 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_1 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_1 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        ' A non-numeric From Model is accepted only as '**'. Blank,
                        ' single-character and any other text all fail with the same message. A
                        ' numeric From Model passes unless it is '99'.
                        If Not IsNumeric(.SSFromModel_1) Then
                            ' Trim is applied before the length test, so '', '*' or a cell of
                            ' spaces is rejected here.
                            If .SSFromModel_1.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            ' A From Model of '**' forces '**' on the To side, in both the request
                            ' and the grid cell the user sees.
                            If .SSFromModel_1 = "**" Then
                                ' A To Model that is already '**' is left alone. Any other To
                                ' value, including a number, is overwritten with '**'.
                                If .SSToModel_1 <> "**" Then
                                    .SSToModel_1 = "**"
                                    ' The grid cell is changed too, so after the call the user
                                    ' sees the '**' that the request will carry.
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    ' EndEdit commits the value just written so the grid shows it
                                    ' at once.
                                    qgSelect.EndEdit()
                                End If
                            Else
                                ' Non-numeric From Model text of two or more characters that is
                                ' not exactly '**', such as 'AB' or ' **', ends here.
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            ' A numeric From Model is tested only against '99', so a value such as
                            ' '5' or '150' passes this step.
                            If .SSFromModel_1 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' A numeric From Model with a blank or non-numeric To Model copies the
                        ' From value across, in the request and in the grid cell. From '05' with
                        ' To '' gives To '05', and From '05' with To '**' also gives To '05'.
                        If IsNumeric(.SSFromModel_1) And Not IsNumeric(.SSToModel_1) Then
                            ' The And operator evaluates both IsNumeric calls. A From Model of
                            ' '**' skips this block because it is not numeric.
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_1)
                            qgSelect.EndEdit()
                            ' The request is updated after the grid cell, so the two agree when
                            ' the row passes.
                            .SSToModel_1 = .SSFromModel_1
                        End If
                        If .SSFromModel_1 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        ' By this point the To Model is '**' only when the From Model is '**';
                        ' otherwise it is numeric, and this step rejects '99'.
                        If .SSToModel_1 = "99" Then
                            ' This uses the To Model wording, so the user can tell which side was
                            ' rejected.
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        ' The projection is read the same way as for the bargaining-unit rows. The
                        ' cell must be non-null, non-blank and numeric, the type defaults to 'D',
                        ' only 'P' scales by 10000, and Fix truncates the result.
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, a dollar projection of 2.25 scales to 225,
                                    ' stored as "225".
                                    .SSProjectionAmt_1 = Fix(projection * projectionMultiplier).ToString
                                    ' The type is stored only together with an amount, as in the
                                    ' bargaining-unit rows.
                                    .SSProjectionType_1 = projectionType
                                End If
                            End If
                        End If
                        ' Models are compared after the adjustments above, so a From Model of '05'
                        ' with a blank To Model counts as the same model here.
                        If .SSFromYear4_1 = .SSToYear4_1 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_1) OrElse CDbl(.SSProjectionAmt_1) = 0) AndAlso .SSFromSchedule_1 = .SSToSchedule_1 AndAlso .SSFromModel_1 = .SSToModel_1 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 1: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            ' A failing row returns at once, so later rows are not read or marked
                            ' in this call.
                            Return False
                        End If
                    Else
                        ' SSRowHasData is given the grid and the row, and only rows with data are
                        ' marked '?' and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 2 (index 1) repeats the row 1 steps into the _2 fields.
                    rowNumber = rowNumber + 1
                    ' No header is cleared here. The loop above already cleared row index 1's
                    ' mark, provided the grid has at least two rows.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_2 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_2 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_2 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_2 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_2 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_2 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_2) Then
                            If .SSFromModel_2.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_2 = "**" Then
                                ' For example, From '**' with To '05' makes both the To field and
                                ' the To cell '**'.
                                If .SSToModel_2 <> "**" Then
                                    .SSToModel_2 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_2 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' For example, From '05' with To '' sets the To cell and the _2 field to
                        ' '05'.
                        If IsNumeric(.SSFromModel_2) And Not IsNumeric(.SSToModel_2) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_2)
                            qgSelect.EndEdit()
                            .SSToModel_2 = .SSFromModel_2
                        End If
                        If .SSFromModel_2 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_2 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 2.25 dollars again gives "225"; each row's
                                    ' amount is computed only from its own cells.
                                    .SSProjectionAmt_2 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_2 = projectionType
                                End If
                            End If
                        End If
                        ' The tests run in the order year, amount, schedule, model, and AndAlso
                        ' stops at the first false one.
                        If .SSFromYear4_2 = .SSToYear4_2 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_2) OrElse CDbl(.SSProjectionAmt_2) = 0) AndAlso .SSFromSchedule_2 = .SSToSchedule_2 AndAlso .SSFromModel_2 = .SSToModel_2 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 2: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' A partly filled row index 1 is marked '?' and adds one to rowHasData.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 3 (index 2) repeats the row 1 steps into the _3 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 2 fills the _3 fields after the same model checks as row
                    ' 1.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_3 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_3 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_3 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_3 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_3 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_3 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_3) Then
                            ' A one-character From Model such as 'A' is rejected here with the row
                            ' number worked out as index plus one.
                            If .SSFromModel_3.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_3 = "**" Then
                                If .SSToModel_3 <> "**" Then
                                    .SSToModel_3 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_3 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' For example, From '12' with To 'xx' replaces 'xx' with '12' in the grid
                        ' and in the request.
                        If IsNumeric(.SSFromModel_3) And Not IsNumeric(.SSToModel_3) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_3)
                            qgSelect.EndEdit()
                            .SSToModel_3 = .SSFromModel_3
                        End If
                        If .SSFromModel_3 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_3 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, type 'P' with 0.25 gives 0.25 * 10000 = 2500,
                                    ' stored as "2500".
                                    .SSProjectionAmt_3 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_3 = projectionType
                                End If
                            End If
                        End If
                        ' From '**' and To '**' with the same year and schedule and no projection
                        ' fail this check, because the two models are equal.
                        If .SSFromYear4_3 = .SSToYear4_3 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_3) OrElse CDbl(.SSProjectionAmt_3) = 0) AndAlso .SSFromSchedule_3 = .SSToSchedule_3 AndAlso .SSFromModel_3 = .SSToModel_3 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 3: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 2 is marked and counted, and the remaining rows
                        ' are still read.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 4 (index 3) repeats the row 1 steps into the _4 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 3 fills the _4 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_4 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_4 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_4 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_4 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_4 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_4 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_4) Then
                            If .SSFromModel_4.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_4 = "**" Then
                                If .SSToModel_4 <> "**" Then
                                    .SSToModel_4 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            ' A From Model of '99' is rejected before any change is made to the To
                            ' Model cell.
                            If .SSFromModel_4 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        If IsNumeric(.SSFromModel_4) And Not IsNumeric(.SSToModel_4) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_4)
                            qgSelect.EndEdit()
                            .SSToModel_4 = .SSFromModel_4
                        End If
                        If .SSFromModel_4 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        ' For example, From '05' with To '99' keeps '99', because the copy step
                        ' above only runs for a non-numeric To Model, so the row is rejected here.
                        If .SSToModel_4 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, -3 dollars scales to -300, stored as "-300". A
                                    ' non-zero negative amount passes the same-schedule check.
                                    .SSProjectionAmt_4 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_4 = projectionType
                                End If
                            End If
                        End If
                        ' Different numeric models, such as '05' to '06', make this test false, so
                        ' the row passes even with the same year and schedule and no projection.
                        If .SSFromYear4_4 = .SSToYear4_4 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_4) OrElse CDbl(.SSProjectionAmt_4) = 0) AndAlso .SSFromSchedule_4 = .SSToSchedule_4 AndAlso .SSFromModel_4 = .SSToModel_4 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 4: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 3 is marked '?' and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 5 (index 4) repeats the row 1 steps into the _5 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 4 fills the _5 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_5 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_5 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_5 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_5 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_5 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_5 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_5) Then
                            ' Only trimmed text shorter than two characters takes this first
                            ' message; longer invalid text gets the same message two steps later.
                            If .SSFromModel_5.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            ' An exact '**' is the only non-numeric From Model that reaches the
                            ' projection step.
                            If .SSFromModel_5 = "**" Then
                                If .SSToModel_5 <> "**" Then
                                    .SSToModel_5 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_5 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' The To Model is filled from the From Model only when the To Model is not
                        ' numeric; a numeric To Model is kept.
                        If IsNumeric(.SSFromModel_5) And Not IsNumeric(.SSToModel_5) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_5)
                            qgSelect.EndEdit()
                            .SSToModel_5 = .SSFromModel_5
                        End If
                        If .SSFromModel_5 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_5 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 0.001 dollars scales to 0.1, and Fix gives "0".
                                    .SSProjectionAmt_5 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_5 = projectionType
                                End If
                            End If
                        End If
                        ' A "0" amount like the one above counts as zero here, so a same-year,
                        ' same-schedule, same-model row with it fails.
                        If .SSFromYear4_5 = .SSToYear4_5 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_5) OrElse CDbl(.SSProjectionAmt_5) = 0) AndAlso .SSFromSchedule_5 = .SSToSchedule_5 AndAlso .SSFromModel_5 = .SSToModel_5 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 5: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 4 is marked and adds one to rowHasData.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 6 (index 5) repeats the row 1 steps into the _6 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 5 fills the _6 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_6 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_6 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_6 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_6 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_6 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_6 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_6) Then
                            If .SSFromModel_6.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_6 = "**" Then
                                ' A To Model that is already '**' needs neither a grid write nor
                                ' an EndEdit.
                                If .SSToModel_6 <> "**" Then
                                    .SSToModel_6 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            ' A numeric From Model other than '99' goes on to the To Model steps.
                            If .SSFromModel_6 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' When the From Model is '**', this step is skipped and the To Model stays
                        ' the '**' set above.
                        If IsNumeric(.SSFromModel_6) And Not IsNumeric(.SSToModel_6) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_6)
                            qgSelect.EndEdit()
                            .SSToModel_6 = .SSFromModel_6
                        End If
                        If .SSFromModel_6 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_6 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' A type such as 'X' is scaled as dollars but stored as 'X',
                                    ' so 1.5 gives "150" with type "X".
                                    .SSProjectionAmt_6 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_6 = projectionType
                                End If
                            End If
                        End If
                        ' Schedule text is compared exactly, so differing case or trailing spaces
                        ' can make this row pass without a projection.
                        If .SSFromYear4_6 = .SSToYear4_6 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_6) OrElse CDbl(.SSProjectionAmt_6) = 0) AndAlso .SSFromSchedule_6 = .SSToSchedule_6 AndAlso .SSFromModel_6 = .SSToModel_6 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 6: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 5 is marked '?' and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 7 (index 6) repeats the row 1 steps into the _7 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 6 fills the _7 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_7 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_7 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_7 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_7 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_7 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_7 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_7) Then
                            ' The Trim happens only for the length test; the stored From Model
                            ' keeps any spaces.
                            If .SSFromModel_7.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_7 = "**" Then
                                If .SSToModel_7 <> "**" Then
                                    .SSToModel_7 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_7 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' Both sides are tested with IsNumeric, so a To Model of spaces is treated
                        ' as non-numeric and replaced by the From value.
                        If IsNumeric(.SSFromModel_7) And Not IsNumeric(.SSToModel_7) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_7)
                            qgSelect.EndEdit()
                            .SSToModel_7 = .SSFromModel_7
                        End If
                        If .SSFromModel_7 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_7 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 10 percent scales to 100000, stored as
                                    ' "100000".
                                    .SSProjectionAmt_7 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_7 = projectionType
                                End If
                            End If
                        End If
                        ' A row whose year differs passes here whatever its schedules, models and
                        ' amount are.
                        If .SSFromYear4_7 = .SSToYear4_7 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_7) OrElse CDbl(.SSProjectionAmt_7) = 0) AndAlso .SSFromSchedule_7 = .SSToSchedule_7 AndAlso .SSFromModel_7 = .SSToModel_7 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 7: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 6 is marked and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 8 (index 7) repeats the row 1 steps into the _8 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 7 fills the _8 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_8 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_8 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_8 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_8 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_8 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_8 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_8) Then
                            If .SSFromModel_8.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_8 = "**" Then
                                ' When the From Model is '**', the To Model is forced to match
                                ' before any projection is read.
                                If .SSToModel_8 <> "**" Then
                                    .SSToModel_8 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            ' This is the only range test a numeric From Model gets in this
                            ' method.
                            If .SSFromModel_8 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' The To Model cell is written and committed before the request field, in
                        ' the same order as on every row.
                        If IsNumeric(.SSFromModel_8) And Not IsNumeric(.SSToModel_8) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_8)
                            qgSelect.EndEdit()
                            .SSToModel_8 = .SSFromModel_8
                        End If
                        If .SSFromModel_8 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_8 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 0.999 dollars scales to 99.9, and Fix gives
                                    ' "99".
                                    .SSProjectionAmt_8 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_8 = projectionType
                                End If
                            End If
                        End If
                        ' This fails only when all four tests hold at once: same year, zero or
                        ' missing amount, same schedule and same model.
                        If .SSFromYear4_8 = .SSToYear4_8 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_8) OrElse CDbl(.SSProjectionAmt_8) = 0) AndAlso .SSFromSchedule_8 = .SSToSchedule_8 AndAlso .SSFromModel_8 = .SSToModel_8 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 8: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 7 is marked '?' and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 9 (index 8) repeats the row 1 steps into the _9 fields.
                    rowNumber = rowNumber + 1
                    ' A valid row index 8 fills the _9 fields.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_9 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_9 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_9 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_9 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_9 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_9 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_9) Then
                            ' A blank From Model cell fails here, because the empty string trims
                            ' to length 0.
                            If .SSFromModel_9.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            If .SSFromModel_9 = "**" Then
                                If .SSToModel_9 <> "**" Then
                                    .SSToModel_9 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_9 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' For example, From '03' with a blank To Model writes '03' into the To
                        ' cell of this row.
                        If IsNumeric(.SSFromModel_9) And Not IsNumeric(.SSToModel_9) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_9)
                            qgSelect.EndEdit()
                            .SSToModel_9 = .SSFromModel_9
                        End If
                        If .SSFromModel_9 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_9 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 0.5 percent scales to 5000, stored as "5000".
                                    .SSProjectionAmt_9 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_9 = projectionType
                                End If
                            End If
                        End If
                        ' The model comparison uses the To Model after the adjustments above, as
                        ' on the other rows.
                        If .SSFromYear4_9 = .SSToYear4_9 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_9) OrElse CDbl(.SSProjectionAmt_9) = 0) AndAlso .SSFromSchedule_9 = .SSToSchedule_9 AndAlso .SSFromModel_9 = .SSToModel_9 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 9: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 8 is marked and counted.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Row 10 (index 9) repeats the row 1 steps into the _10 fields and is the last
                    ' row read.
                    rowNumber = rowNumber + 1
                    ' A valid row index 9 fills the _10 fields, the last schedule set the request
                    ' receives.
                    If SSRowValid(qgSelect, rowNumber) Then
                        j = j + 1
                        .SSFromYear4_10 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_FROMYEAR, rowNumber).ToString)
                        .SSFromSchedule_10 = qgSelect.GetCellValue(C_SS_COLS_FROMSCHED, rowNumber).ToString
                        .SSFromModel_10 = qgSelect.GetCellValue(C_SS_COLS_FROMMODEL, rowNumber).ToString
                        .SSToYear4_10 = getFullYear(qgSelect.GetCellValue(C_SS_COLS_TOYEAR, rowNumber).ToString)
                        .SSToSchedule_10 = qgSelect.GetCellValue(C_SS_COLS_TOSCHEDULE, rowNumber).ToString
                        .SSToModel_10 = qgSelect.GetCellValue(C_SS_COLS_TOMODEL, rowNumber).ToString
                        If Not IsNumeric(.SSFromModel_10) Then
                            If .SSFromModel_10.Trim.Length < 2 Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                            ' A '**' From Model on this last row forces '**' on its To side, as on
                            ' every other row.
                            If .SSFromModel_10 = "**" Then
                                If .SSToModel_10 <> "**" Then
                                    .SSToModel_10 = "**"
                                    qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, "**")
                                    qgSelect.EndEdit()
                                End If
                            Else
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        Else
                            If .SSFromModel_10 = "99" Then
                                msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                                Return False
                            End If
                        End If
                        ' The copy into the To Model cell on this row is committed with EndEdit
                        ' before the request field is set.
                        If IsNumeric(.SSFromModel_10) And Not IsNumeric(.SSToModel_10) Then
                            qgSelect.SetCellValue(C_SS_COLS_TOMODEL, rowNumber, .SSFromModel_10)
                            qgSelect.EndEdit()
                            .SSToModel_10 = .SSFromModel_10
                        End If
                        If .SSFromModel_10 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The From Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If .SSToModel_10 = "99" Then
                            msgOut = "row " & (rowNumber + 1).ToString & ": The To Model must be '00' to '98' or '**'"
                            Return False
                        End If
                        If qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber) IsNot Nothing Then
                            If Not CoreRoutines.BlankStringValue(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                If IsNumeric(qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString) Then
                                    If qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber) IsNot Nothing Then
                                        projectionType = qgSelect.GetCellValue(C_SS_COLS_PROJECTIONTYPE, rowNumber).ToString
                                        If CoreRoutines.BlankStringValue(projectionType) Then
                                            projectionType = "D"
                                        End If
                                    Else
                                        projectionType = "D"
                                    End If
                                    If projectionType = "P" Then
                                        projectionMultiplier = 10000
                                    Else
                                        projectionMultiplier = 100
                                    End If
                                    projection = qgSelect.GetCellValue(C_SS_COLS_PROJECTION, rowNumber).ToString
                                    ' For example, 1 dollar scales to 100, stored as "100".
                                    .SSProjectionAmt_10 = Fix(projection * projectionMultiplier).ToString
                                    .SSProjectionType_10 = projectionType
                                End If
                            End If
                        End If
                        ' This is the last same-schedule check. If it passes, the counts below
                        ' decide the result.
                        If .SSFromYear4_10 = .SSToYear4_10 AndAlso (CoreRoutines.BlankStringValue(.SSProjectionAmt_10) OrElse CDbl(.SSProjectionAmt_10) = 0) AndAlso .SSFromSchedule_10 = .SSToSchedule_10 AndAlso .SSFromModel_10 = .SSToModel_10 Then
                            'must have a projection amount when you are copying to the same year, and schedule and model because the source and the destination would be the same.
                            msgOut = "row 10: " & "When copying within the same year to the same schedule and model you must supply a Projection Value"
                            Return False
                        End If
                    Else
                        ' An incomplete row index 9 is marked and counted before the totals are
                        ' looked at.
                        If SSRowHasData(qgSelect, rowNumber) Then
                            qgSelect.Rows(rowNumber).HeaderCell.Value = "?"
                            rowHasData = rowHasData + 1
                        End If
                    End If

                    ' Having no valid schedule rows fails the request even when some rows are
                    ' incomplete.
                    If j = 0 Then
                        ' This replaces msgOut and ends with two spaces. Any incomplete-row count
                        ' is not reported.
                        msgOut = "No valid rows.  You must select at least one Schedule to copy.  "
                        ' '?' marks set on the schedule grid above stay in place when this
                        ' returns.
                        Return False
                    End If
                    ' The valid-row count leads msgOut whether or not the request then fails, as
                    ' in the bargaining-unit case.
                    If j = 1 Then
                        ' This is an assignment, so the count message replaces any incoming text.
                        msgOut = "1 valid row.  "
                    ElseIf j > 1 Then
                        ' For example, 3 valid rows give "3 valid rows.  ".
                        msgOut = j.ToString & " valid rows.  "
                    End If
                    ' One incomplete row is enough to block the whole copy.
                    If rowHasData = 1 Then
                        ' For example, 2 valid rows and 1 incomplete row give "2 valid rows.  1
                        ' row is incomplete."
                        msgOut = msgOut & "1 row is incomplete."
                        ' cs still holds the valid rows' SS fields when False is returned here.
                        Return False
                    ElseIf rowHasData > 1 Then
                        ' For example, 1 valid row and 4 incomplete rows give "1 valid row.  4
                        ' rows are incomplete."
                        msgOut = msgOut & rowHasData.ToString & " rows are incomplete."
                        ' As in the single-row case, the incomplete rows stay marked '?' on the
                        ' grid after this returns.
                        Return False
                    End If

                    ' This is reached only when no row is incomplete. msgOut already holds the
                    ' valid-row count when ValidateCopySS receives it, and ValidateCopySS's result
                    ' becomes this method's result.
                    Return ValidateCopySS(cs, msgOut)

            End Select

        End With
        ' Only the 'A' rule, or a CopyRule matching no Case, gets here; the 'B' and 'S' branches
        ' always return before this point.
        Return True

    End Function

End Class
