' Validates and normalizes each edited cell of the qgSelect schedule-copy grid. It also clears
' both grids and the increase controls, switches the increase box between dollar and percent
' entry, and fills the sibling list from master-file lines for a chosen year. The save and verify
' commands all run CheckSelectGrid first. Verify sends action "V" through SetCopyScheduleCall and
' CallForCopySchedules and reads the reply code. The verify command saves, passing True, only when
' Verify returns True.
Option Strict Off
Option Explicit On

Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetDatabases

Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalizes one qgSelect cell according to its column. Non-numeric input is blanked, and
    ''' numeric years, models and short schedules are rewritten through GetFixedLengthString with
    ''' length 2 and fill "0"c. From Model and To Model are kept consistent, and the projection is
    ''' formatted by its type. Every exit path reaches the NextColumn label at the end of the
    ''' method.
    ''' </summary>
    Private Sub Validate_qgSelectCell(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '--- qgSelect
        Dim UValue As Object
        Dim rValue As Object
        Dim uResponseCode As Object
        Dim sFmt As String = ""
        Dim sNewValue As String = ""
        Dim sSchedule As String = ""
        With qgSelect
            ' Commits any pending edit first, so GetCellValue below reads what the user just typed
            ' rather than the old value.
            .EndEdit()
            Select Case ColumnIndex
                Case C_SS_COLS_FROMYEAR, C_SS_COLS_TOYEAR
                    ' check if value is numeric
                    UValue = .GetCellValue(ColumnIndex, RowIndex)
                    If UValue Is Nothing Then GoTo NextColumn
                    If BlankStringValue(UValue.ToString) Then GoTo NextColumn
                    If Not IsNumeric(UValue.ToString.Trim) Then
                        '--- default to Blank, invalid value
                        .SetCellValue(ColumnIndex, RowIndex, "")
                        .EndEdit()
                        GoTo NextColumn
                    Else
                        '--- should store year as 2 digits
                        sNewValue = GetFixedLengthString(UValue.ToString.Trim, 2, "0"c, False)
                        .SetCellValue(ColumnIndex, RowIndex, sNewValue)
                        .EndEdit()
                    End If
                Case C_SS_COLS_FROMMODEL
                    UValue = .GetCellValue(ColumnIndex, RowIndex)
                    If UValue Is Nothing Then GoTo SkipOutModelCheck
                    If BlankStringValue(UValue.ToString) Then GoTo SkipOutModelCheck
                    If Not IsNumeric(UValue.ToString.Trim) Then
                        '--- can use * to indicate that the model remains
                        If UValue.ToString.Contains("*") Then
                            If UValue.ToString <> "**" Then
                                .SetCellValue(ColumnIndex, RowIndex, "**")
                                .EndEdit()
                            End If
                            .SetCellValue(C_SS_COLS_TOMODEL, RowIndex, "**")
                            .EndEdit()
                            GoTo NextColumn
                        End If
                        '--- default to Blank, invalid value
                        .SetCellValue(ColumnIndex, RowIndex, "")
                        .EndEdit()
                        ' After From Model is blanked, To Model is cleared only if it holds
                        ' non-numeric, non-blank text, such as a "**" left by an earlier star
                        ' entry. A numeric To Model is kept.
                        rValue = .GetCellValue(C_SS_COLS_TOMODEL, RowIndex)
                        If rValue Is Nothing Then GoTo NextColumn
                        If IsNumeric(rValue.ToString) Then GoTo NextColumn
                        If BlankStringValue(rValue.ToString) Then GoTo NextColumn
                        '--- if to model is non-numerical or non-blank
                        '    then set it to a blank
                        .SetCellValue(C_SS_COLS_TOMODEL, RowIndex, "")
                        .EndEdit()
                        GoTo NextColumn
                    Else
                        '--- should store model as 2 digits
                        sNewValue = GetFixedLengthString(UValue.ToString.Trim, 2, "0"c, False)
                        .SetCellValue(ColumnIndex, RowIndex, sNewValue)
                        .EndEdit()
                        ' A numeric To Model is left alone. A To Model that is Nothing, blank,
                        ' "**" or other text is overwritten with the padded From Model value, so a
                        ' fresh From Model also fills To Model.
                        rValue = .GetCellValue(C_SS_COLS_TOMODEL, RowIndex)
                        If rValue IsNot Nothing AndAlso IsNumeric(rValue.ToString) Then GoTo NextColumn
                        .SetCellValue(C_SS_COLS_TOMODEL, RowIndex, sNewValue)
                        .EndEdit()
                        GoTo NextColumn
                    End If
' Reached when From Model is Nothing or blank. Any non-numeric To Model, including "**" or a blank
' string (IsNumeric is False for blank), is set to "".
SkipOutModelCheck:  '---
                    rValue = .GetCellValue(C_SS_COLS_TOMODEL, RowIndex)
                    If rValue Is Nothing Then GoTo NextColumn
                    If IsNumeric(rValue.ToString) Then GoTo NextColumn
                    .SetCellValue(C_SS_COLS_TOMODEL, RowIndex, "")
                    .EndEdit()

                    GoTo NextColumn

                Case C_SS_COLS_TOMODEL
                    '--- when From Model is complete back out, To model should be complete back out too
                    UValue = .GetCellValue(ColumnIndex, RowIndex)
                    rValue = .GetCellValue(C_SS_COLS_FROMMODEL, RowIndex)
                    ' A missing From Model is treated as "", so the ToString calls below cannot
                    ' fail and an empty To Model copies a blank.
                    If rValue Is Nothing Then rValue = ""
                    ' A "**" From Model overrides whatever was typed into To Model.
                    If rValue.ToString = "**" Then
                        .SetCellValue(ColumnIndex, RowIndex, "**")
                        .EndEdit()
                        GoTo NextColumn
                    End If
                    If Not UValue Is Nothing Then
                        If IsNumeric(UValue.ToString) Then
                            '--- should store model as 2 digits
                            sNewValue = GetFixedLengthString(UValue.ToString.Trim, 2, "0"c, False)
                            .SetCellValue(ColumnIndex, RowIndex, sNewValue)
                            .EndEdit()
                            GoTo NextColumn
                        End If
                        ' Non-numeric To Model text is replaced by the From Model text, which may
                        ' be blank, "**" or a padded number.
                        .SetCellValue(ColumnIndex, RowIndex, rValue.ToString)
                        .EndEdit()
                        GoTo NextColumn
                    End If
                    ' A To Model that is Nothing copies From Model.
                    .SetCellValue(ColumnIndex, RowIndex, rValue.ToString)
                    .EndEdit()
                    GoTo NextColumn

                Case C_SS_COLS_FROMSCHED, C_SS_COLS_TOSCHEDULE
                    ' check if value is numeric
                    UValue = .GetCellValue(ColumnIndex, RowIndex)
                    If UValue Is Nothing Then GoTo NextColumn
                    If BlankStringValue(UValue.ToString) Then GoTo NextColumn
                    If Not IsNumeric(UValue.ToString.Trim) Then
                        '--- default to Blank, invalid value
                        .SetCellValue(ColumnIndex, RowIndex, "")
                        .EndEdit()
                        GoTo NextColumn
                    End If
                    ' Unlike years and models, schedules are rewritten only when the trimmed value
                    ' is shorter than two characters. Longer numeric values stay exactly as typed,
                    ' surrounding spaces included.
                    If UValue.ToString.Trim.Length < 2 Then
                        sSchedule = GetFixedLengthString(UValue.ToString.Trim, 2, "0"c, False)
                        .SetCellValue(ColumnIndex, RowIndex, sSchedule)
                        .EndEdit()
                    End If

                ' An edit to either Projection or Projection Type revalidates using the Projection
                ' value, so changing the type reformats an existing amount.
                Case C_SS_COLS_PROJECTION, C_SS_COLS_PROJECTIONTYPE
                    '--- Projection Type is Dollar (D) default, or Percent (P)
                    '--- Make sure requirements for entering projection type in order to have valid projection
                    UValue = .GetCellValue(C_SS_COLS_PROJECTION, RowIndex)
                    If UValue Is Nothing Then GoTo NextColumn
                    If BlankStringValue(UValue.ToString) Then GoTo NextColumn
                    If Not IsNumeric(UValue.ToString.Trim) Then
                        '--- default to Blank, invalid value
                        .SetCellValue(C_SS_COLS_PROJECTION, RowIndex, "")
                        .EndEdit()
                        GoTo NextColumn
                    End If
                    '--- if projection type is blank, default to Dollar
                    uResponseCode = .GetCellValue(.Columns("colS_ProjectionType").Index, RowIndex)
                    ' A missing or blank type becomes "D" both in the grid and in uResponseCode,
                    ' so the Select below formats the amount as dollars.
                    If uResponseCode Is Nothing Then
                        uResponseCode = "D"
                        .SetCellValue(.Columns("colS_ProjectionType").Index, RowIndex, "D")
                        .EndEdit()
                    ElseIf BlankStringValue(uResponseCode.ToString) Then
                        uResponseCode = "D"
                        .SetCellValue(.Columns("colS_ProjectionType").Index, RowIndex, "D")
                        .EndEdit()
                    End If
                    ' Example: a Projection of "1234.5" becomes "1,234.50" under type D and
                    ' "1234.5000" under type P. Any other type code leaves the Projection text
                    ' unchanged.
                    Select Case uResponseCode.ToString
                        '--- dollar amount
                        Case "D"
                            sFmt = "#,##0.00"
                            .SetCellValue(.Columns("colS_Projection").Index, RowIndex, Format(CDbl(UValue.ToString), sFmt))
                            .EndEdit()
                        '--- percent amount
                        Case "P"
                            sFmt = "0.0000"
                            .SetCellValue(.Columns("colS_Projection").Index, RowIndex, Format(CDbl(UValue.ToString), sFmt))
                            .EndEdit()
                    End Select
            End Select
        End With
' Shared exit for every GoTo in the method.
NextColumn:
    End Sub
    ''' <summary>
    ''' Because the grid's DataError event is handled with an empty body, data errors raised by the
    ''' grid are swallowed instead of showing the default DataGridView error dialog.
    ''' </summary>
    Private Sub qgSelect_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles qgSelect.DataError

    End Sub
    ''' <summary>
    ''' Resets the form: blanks every row of both grids, clears both year dropdowns and returns the
    ''' increase entry to dollar mode.
    ''' </summary>
    Private Sub mnuOptions_ClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click, mnuOptions_ClearForm.Click
        '--- qgCopyBU
        Dim i As Integer
        With qgCopyBU
            For i = 0 To .RowCount - 1
                .SetCellValue(.Columns("colFromYear").Index, i, "")
                .SetCellValue(.Columns("colFromBU").Index, i, "")
                .SetCellValue(.Columns("colToYear").Index, i, "")
                .SetCellValue(.Columns("colToBU").Index, i, "")
                .SetCellValue(.Columns("colProjection").Index, i, "")
                .SetCellValue(.Columns("colProjectionType").Index, i, "")
                .EndEdit()
            Next i
        End With

        '--- qgSelect
        With qgSelect
            For i = 0 To .RowCount - 1
                .SetCellValue(.Columns("colS_FromYear").Index, i, "")
                .SetCellValue(.Columns("colS_FromSched").Index, i, "")
                .SetCellValue(.Columns("colS_FromModel").Index, i, "")
                .SetCellValue(.Columns("colS_ToYear").Index, i, "")
                .SetCellValue(.Columns("colS_ToSched").Index, i, "")
                .SetCellValue(.Columns("colS_ToModel").Index, i, "")
                .SetCellValue(.Columns("colS_Projection").Index, i, "")
                .SetCellValue(.Columns("colS_ProjectionType").Index, i, "")
                .EndEdit()
            Next i
        End With

        '--- qddFromYear, qddToYear,
        qddFromYear.SelectedIndex = -1
        qddToYear.SelectedIndex = -1

        '--- optIncreasePercent, optIncreaseDollar
        optIncreasePercent.Checked = False
        optIncreaseDollar.Checked = True

        '--- qmbIncrease
        With qmbIncrease
            .DisplayDollarSign = True
            .MoneyPrecision = 2
            .MaxLength = 8
            .MaxAmount = 9999.99
            .ClipText = "$0.00"
            ' The second ClipText assignment is the one left in place.
            .ClipText = "0"
        End With
    End Sub
    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. It reads their Checked state rather than the sender,
    ''' so either event gives the same result. If neither option is checked, only the ClipText line
    ''' runs.
    ''' </summary>
    Private Sub optIncreaseDollar_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optIncreasePercent.CheckedChanged, optIncreaseDollar.CheckedChanged
        '--- qmbIncrease
        With qmbIncrease
            If optIncreaseDollar.Checked Then
                .DisplayDollarSign = True
                .MoneyPrecision = 2
                .MaxLength = 10
                .MaxAmount = 99999.99
            ElseIf optIncreasePercent.Checked Then
                .DisplayDollarSign = False
                .MoneyPrecision = 4
                .MaxLength = 9
                .MaxAmount = 9999.9999
            End If
            ' Feeds the current Text back into ClipText once precision and limits have changed.
            .ClipText = .Text
        End With
    End Sub
    ''' <summary>
    ''' Builds the "code : name" list for one schedule year and passes it to LoadSiblings. Lines
    ''' starting with K or C are headers. On C lines, characters 10 onward name the field,
    ''' characters 4-6 give a zero-based start and characters 7-8 give a length. Lines starting with
    ''' D carry the data.
    ''' </summary>
    Private Sub GetSSByYear(ByVal Year2 As String)
        Dim RX As String()
        Dim DataList As String()
        Dim CodeText As String
        ' If RX is empty, DataCount is 0 and the ReDim below creates an empty array.
        RX = CallForMasterFileData(_MFID, qtbDi.Text, Year2, "", "", "", "", True)
        DataList = Nothing
        Dim DataCount As Integer = RX.Length

        Dim I As Integer
        Dim CodeLength As Integer
        Dim FYLength As Integer
        Dim NameStart As Integer
        Dim NameLength As Integer
        Dim DataIndex As Integer
        Dim FYStart As Integer
        Dim CodeStart As Integer
        Dim NameText As String

        '   Find the code and name positions from the column lines
        For I = 0 To RX.Length - 1
            If Microsoft.VisualBasic.Left(RX(I), 1) = "D" Then
                Exit For
            ElseIf Microsoft.VisualBasic.Left(RX(I), 1) = "K" Then
                DataCount = DataCount - 1
            ElseIf Microsoft.VisualBasic.Left(RX(I), 1) = "C" Then
                DataCount = DataCount - 1
                If Mid(RX(I), 10, 2).ToUpper = "FY" Then
                    FYStart = CInt(Mid(RX(I), 4, 3)) + 1
                    FYLength = CInt(Mid(RX(I), 7, 2))
                ElseIf Mid(RX(I), 10, 4).ToUpper = "CODE" Then
                    ' Example: a C line with "012" in positions 4-6, "04" in positions 7-8 and
                    ' "CODE" from position 10 gives CodeStart 13 and CodeLength 4, so codes are
                    ' read with Mid(line, 13, 4).
                    CodeStart = CInt(Mid(RX(I), 4, 3)) + 1
                    CodeLength = CInt(Mid(RX(I), 7, 2))
                ElseIf Mid(RX(I), 10, 4).ToUpper = "NAME" Then
                    NameStart = CInt(Mid(RX(I), 4, 3)) + 1
                    NameLength = CInt(Mid(RX(I), 7, 2))
                End If
            End If
        Next

        '--   Load code-name list
        ReDim DataList(DataCount - 1)

        ' Starting at RX.Length - DataCount skips the counted header lines. This holds only when
        ' every K and C line comes before the data.
        For I = RX.Length - DataCount To RX.Length - 1
            If Microsoft.VisualBasic.Left(RX(I), 1) = "D" Then
                CodeText = Mid(RX(I), CodeStart, CodeLength).Trim
                NameText = Mid(RX(I), NameStart, NameLength).Trim
                ' DataIndex starts at 0. A code "A1" with the name "Main" becomes "A1 : Main".
                ' Non-D lines in the tail are skipped, and their slots in DataList stay Nothing.
                DataList(DataIndex) = CodeText & " : " & NameText
                DataIndex = DataIndex + 1
            End If
        Next
        LoadSiblings(DataList, True)

    End Sub
    Private Sub qddSSYear_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles qddSSYear.SelectionChangeCommitted
        Dim sSalaryScheduleYear As String
        Me.Cursor = Cursors.WaitCursor
        ' Only the last two characters of the selected item are sent as the year.
        sSalaryScheduleYear = Microsoft.VisualBasic.Right(qddSSYear.SelectedItem.ToString, 2)
        GetSSByYear(sSalaryScheduleYear)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SaveandStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandStay.Click, mnuOptions_SaveAndStay.Click
        Me.Cursor = Cursors.WaitCursor
        ' The grid is checked before saving. Passing False to save marks the data as not verified.
        CheckSelectGrid()
        save(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSaveandReturn.Click, mnuOptions_SaveAndReturn.Click
        Me.Cursor = Cursors.WaitCursor
        CheckSelectGrid()
        ' The form closes only when save reports success. Otherwise the user stays on the form
        ' with the cursor restored.
        If save(False) Then Me.Close()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub tsbVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerify.Click, mnuOptions_Verify.Click
        Dim bResult As Boolean
        Me.Cursor = Cursors.WaitCursor
        CheckSelectGrid()
        ' Verify is called without arguments, so cs starts as Nothing and verified is False, which
        ' means a warning reply asks the user to confirm. save receives True only after Verify
        ' passes.
        bResult = Verify()
        If bResult Then
            If save(bResult) Then MsgBox("Save Succeeded")
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True when the server's verify reply allows the copy. The reply code "03" is a
    ''' warning, which is accepted when verified is True or when the user presses OK. The reply code
    ''' "04" is an error and returns False. Any other code, and only when SetCopyScheduleCall
    ''' succeeds, returns True.
    ''' </summary>
    Private Function Verify(Optional ByVal cs As GlobalServerCalls.CopyScheduleCall = Nothing, Optional ByVal verified As Boolean = False) As Boolean
        '--- Verify the data
        Dim ServerResponse As String
        Dim sMessage As String = ""
        Dim sDetail As String = ""

        Verify = False
        ' The status message from SetCopyScheduleCall is shown whether or not the call could be
        ' built. When it fails, Verify stays False and no server call is made.
        If Not SetCopyScheduleCall(cs, sMessage) Then
            DisplayStatus(sMessage)
        Else
            DisplayStatus(sMessage)
            cs.ActionCode = "V"
            ServerResponse = CallForCopySchedules(cs)
            Select Case ServerResponse
                Case "03"
                    sMessage = _LastWarningInfo
                    ' The warning text is cut at its first null character, so "Warn" followed by
                    ' nulls shows as "Warn". The status line also replaces line breaks with two
                    ' spaces.
                    Dim iNullPos As Integer = InStr(sMessage, vbNullChar)
                    If iNullPos > 0 Then sMessage = Microsoft.VisualBasic.Left(sMessage, iNullPos - 1)
                    DisplayStatus(Replace(sMessage, vbNewLine, "  "))
                    ' A caller that has already verified skips the OK/Cancel prompt.
                    If verified Then
                        Verify = True
                    Else
                        Verify = (MessageBox.Show(sMessage & vbNewLine & vbNewLine & "Press OK to copy or Cancel to return", "Verify Copy Schedules", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Cancel)
                    End If
                ' _LastErrorInfo holds a 50-character message followed by ten flag characters, one
                ' per grid row. For example, flags "NNYNYNNNNN" produce "3, 5, ", the loop below
                ' trims that to "3, 5", and the dialog then says "Check rows 3, 5.". A single flag
                ' gives "Check row 3.".
                Case "04"
                    sMessage = Microsoft.VisualBasic.Left(_LastErrorInfo, 50).Trim & ".  "
                    sDetail = _LastErrorInfo.Trim
                    Dim strErrors As String = Microsoft.VisualBasic.Mid(_LastErrorInfo, 51, 10)
                    Dim sRows As String = ""
                    Dim iCount As Integer = 0
                    For i As Integer = 1 To 10
                        If Microsoft.VisualBasic.Mid(strErrors, i, 1) = "Y" Then
                            sRows &= i.ToString & ", "
                            iCount += 1
                        End If
                    Next i
                    While Microsoft.VisualBasic.Right(sRows, 2) = ", "
                        sRows = Microsoft.VisualBasic.Left(sRows, sRows.Length - 2)
                    End While
                    If iCount = 1 Then
                        sRows = "Check row " & sRows & "."
                        sMessage &= vbNewLine & sRows
                        sDetail &= vbNewLine & sRows
                    ElseIf iCount > 1 Then
                        sRows = "Check rows " & sRows & "."
                        sMessage &= vbNewLine & sRows
                        sDetail &= vbNewLine & sRows
                    End If
                    ' Verify remains False on this path, so neither the verify command nor any
                    ' caller saves after an error reply.
                    DisplayStatus(Replace(sDetail, vbNewLine, "  "))
                    MessageBox.Show(sDetail, "Verify Copy Schedules", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case Else
                    Verify = True
            End Select
        End If
    End Function
End Class
