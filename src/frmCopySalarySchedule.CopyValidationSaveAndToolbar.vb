' Checks, saves and prints the copy-schedule form's input. The two ValidateCopy functions reject
' repeated destination rows in a filled CopyScheduleCall. save builds that call, asks for
' verification unless told it is already verified, and sends it to the server. The row helpers
' decide whether bargaining-unit and schedule grid rows hold data and are complete. The toolbar
' handlers send print-screen, grid output and Instaprint to whichever copy-mode option is checked,
' and the year drop-down's key handler sets and clears the form-level _SiblingsDroppedDown flag.
Imports TELTANORSystem.GUI.Controls.GridTextColumnNET
Imports TELTANORSystem.GUI.Controls
Imports System.Windows.Forms
Imports System.Text

Imports TELTANORSystem.TELTANORNetBase.DateTimeRoutines
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.StringRoutines
Imports TELTANORSystem.TELTANORNetBase.Validation
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.QSSNET.Planning
Imports TELTANORSystem.QSSNET.Hospital
Imports TELTANORSystem.Database


Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Walks the ten bargaining-unit destination slots of the call in order and returns False at
    ''' the first destination repeated among the filled slots, appending one message to msgOut; it
    ''' returns True when no filled slot repeats. msgOut is appended to rather than replaced, so a
    ''' caller can pass in text it has already collected.
    ''' </summary>
    Private Function ValidateCopyBU(ByRef cs As GlobalServerCalls.CopyScheduleCall, ByRef msgOut As String) As Boolean
        ' Counts only filled slots, so the "Row" number in a message is the position among filled
        ' slots, not the slot index.
        Dim nRows As Integer
        Dim sTemp As String
        ' Maps each combined destination key to the filled-row number where it first appeared; the
        ' initial capacity of 10 matches the ten slots.
        Dim bDict As New SortedList(10)

        ' A Nothing msgOut becomes empty so the &= appends below always start from a string.
        If (msgOut Is Nothing) Then msgOut = ""

        With cs
            ' A slot counts only when both its year and its unit are non-blank; a half-filled slot
            ' is skipped and neither counted nor checked.
            If Not BlankStringValue(.BUToYear4_1) AndAlso Not BlankStringValue(.BUToBU_1) Then
                ' For example, if slots 1 and 3 are filled and slot 2 is blank, slot 3 is reported
                ' as row 2.
                nRows = nRows + 1

                ' Year and unit are joined without a separator, so year "2024" with unit "05"
                ' gives the key "202405".
                sTemp = .BUToYear4_1 & .BUToBU_1
                If bDict.ContainsKey(sTemp) Then
                    ' The message names both the current filled row and the earlier row stored
                    ' under the same key, for example "Row 3: ... duplicates row 1.".
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If
            End If

            If Not BlankStringValue(.BUToYear4_2) AndAlso Not BlankStringValue(.BUToBU_2) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_2 & .BUToBU_2
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_3) AndAlso Not BlankStringValue(.BUToBU_3) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_3 & .BUToBU_3
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_4) AndAlso Not BlankStringValue(.BUToBU_4) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_4 & .BUToBU_4
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_5) AndAlso Not BlankStringValue(.BUToBU_5) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_5 & .BUToBU_5
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_6) AndAlso Not BlankStringValue(.BUToBU_6) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_6 & .BUToBU_6
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_7) AndAlso Not BlankStringValue(.BUToBU_7) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_7 & .BUToBU_7
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_8) AndAlso Not BlankStringValue(.BUToBU_8) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_8 & .BUToBU_8
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_9) AndAlso Not BlankStringValue(.BUToBU_9) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_9 & .BUToBU_9
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.BUToYear4_10) AndAlso Not BlankStringValue(.BUToBU_10) Then
                nRows = nRows + 1

                sTemp = .BUToYear4_10 & .BUToBU_10
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/To Bargaining Unit duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopyBU = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

        End With

        ' Reached only when every filled slot had a distinct key, including when no slot was
        ' filled at all.
        ValidateCopyBU = True
    End Function

    ''' <summary>
    ''' Same check as ValidateCopyBU, applied to the ten salary-schedule destination slots. Here the
    ''' key is year, schedule and model together, and it stops at the first repeat with a single
    ''' message appended to msgOut.
    ''' </summary>
    Private Function ValidateCopySS(ByRef cs As GlobalServerCalls.CopyScheduleCall, ByRef msgOut As String) As Boolean
        Dim nRows As Integer
        Dim sTemp As String
        Dim bDict As New SortedList(10)

        If (msgOut Is Nothing) Then msgOut = ""

        With cs
            ' All three parts must be non-blank for the slot to be counted; a slot missing any one
            ' of them is ignored.
            If Not BlankStringValue(.SSToYear4_1) AndAlso Not BlankStringValue(.SSToSchedule_1) AndAlso Not BlankStringValue(.SSToModel_1) Then
                nRows = nRows + 1

                ' Joins the three values directly, so year "2024", schedule "A" and model "1" give
                ' the key "2024A1".
                sTemp = .SSToYear4_1 & .SSToSchedule_1 & .SSToModel_1
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_2) AndAlso Not BlankStringValue(.SSToSchedule_2) AndAlso Not BlankStringValue(.SSToModel_2) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_2 & .SSToSchedule_2 & .SSToModel_2
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_3) AndAlso Not BlankStringValue(.SSToSchedule_3) AndAlso Not BlankStringValue(.SSToModel_3) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_3 & .SSToSchedule_3 & .SSToModel_3
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_4) AndAlso Not BlankStringValue(.SSToSchedule_4) AndAlso Not BlankStringValue(.SSToModel_4) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_4 & .SSToSchedule_4 & .SSToModel_4
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If
            End If

            If Not BlankStringValue(.SSToYear4_5) AndAlso Not BlankStringValue(.SSToSchedule_5) AndAlso Not BlankStringValue(.SSToModel_5) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_5 & .SSToSchedule_5 & .SSToModel_5
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_6) AndAlso Not BlankStringValue(.SSToSchedule_6) AndAlso Not BlankStringValue(.SSToModel_6) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_6 & .SSToSchedule_6 & .SSToModel_6
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_7) AndAlso Not BlankStringValue(.SSToSchedule_7) AndAlso Not BlankStringValue(.SSToModel_7) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_7 & .SSToSchedule_7 & .SSToModel_7
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_8) AndAlso Not BlankStringValue(.SSToSchedule_8) AndAlso Not BlankStringValue(.SSToModel_8) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_8 & .SSToSchedule_8 & .SSToModel_8
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_9) AndAlso Not BlankStringValue(.SSToSchedule_9) AndAlso Not BlankStringValue(.SSToModel_9) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_9 & .SSToSchedule_9 & .SSToModel_9
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If

            If Not BlankStringValue(.SSToYear4_10) AndAlso Not BlankStringValue(.SSToSchedule_10) AndAlso Not BlankStringValue(.SSToModel_10) Then
                nRows = nRows + 1

                sTemp = .SSToYear4_10 & .SSToSchedule_10 & .SSToModel_10
                If bDict.ContainsKey(sTemp) Then
                    msgOut &= "Row " & nRows.ToString & ": To Year/Schedule/Model duplicates row " & bDict.Item(sTemp).ToString & ".  "
                    ValidateCopySS = False
                    Exit Function
                Else
                    bDict.Add(sTemp, nRows)
                End If

            End If
        End With

        ValidateCopySS = True
    End Function

    ''' <summary>
    ''' Saves the copy request and returns True only when the server answers "03". Passing verified
    ''' = True skips the Verify step.
    ''' </summary>
    Private Function save(Optional ByVal verified As Boolean = False) As Boolean
        Dim cs As New GlobalServerCalls.CopyScheduleCall
        Dim msgout As String = ""

        ' Builds the call from the form. On failure, SetCopyScheduleCall's message is shown and
        ' nothing is sent to the server.
        If Not SetCopyScheduleCall(cs, msgout) Then
            DisplayStatus(msgout)
            Return False
        End If

        ' The Verify step runs only when the caller has not already confirmed. A False result
        ' clears the status line and aborts without a server call.
        If Not verified Then
            If Not Verify(cs, verified) Then
                DisplayStatus("")
                Return False
            End If
        End If

        ' The server result code picks the outcome. Only "03" and "04" report anything to the
        ' user.
        Select Case GlobalServerCalls.CallForCopySchedules(cs)

            ' "03" shows the server's warning text, with line breaks removed, on both this form
            ' and the main form, and counts as success.
            Case "03"
                Me.DisplayStatus(Replace(GlobalServerCalls._LastWarningInfo, vbCrLf, ""))
                EntryPoint._mainForm.DisplayStatus(Replace(GlobalServerCalls._LastWarningInfo, vbCrLf, ""))
                Return True

            ' "04" shows the error in a message box and puts the same text, without line breaks,
            ' in both status bars.
            Case "04"
                MessageBox.Show(GlobalServerCalls._LastErrorInfo, "Copy Schedules", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DisplayStatus(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                EntryPoint._mainForm.DisplayStatus(Replace(GlobalServerCalls._LastErrorInfo, vbCrLf, ""))
                Return False

            ' Any other code returns False without a message.
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Checks one row of qgCopyBU column by column and returns False at the first bad cell. The
    ''' from-year, from-unit, to-year and to-unit cells must be numeric, and a one-character numeric
    ''' value is written back to the grid widened to two characters with a "0" fill. The projection
    ''' value is optional, but when it is present the projection type must be "D" or "P".
    ''' </summary>
    Private Function BURowValid(ByVal row As Integer) As Boolean
        Dim value As String = ""
        Dim col As Integer

        With qgCopyBU
            'From year
            col = C_BU_COLFROMYEAR
            ' A missing cell makes the row invalid before ToString is called on it.
            If .GetCellValue(col, row) Is Nothing Then Return False
            value = .GetCellValue(col, row).ToString.Trim
            If Not IsNumeric(value) Then Return False
            ' The width check applies to the trimmed text, so "5" is rewritten and committed with
            ' EndEdit, while "05" and "2024" are left as they are.
            If value.Length = 1 Then
                value = GetFixedLengthString(value, 2, "0"c, False)
                .SetCellValue(col, row, value)
                .EndEdit()
            End If

            'From BU
            col = C_BU_COLFROMBU
            If .GetCellValue(col, row) Is Nothing Then Return False
            ' Only the first two characters of the unit cell are tested, so a cell whose text
            ' starts with "05" followed by other text passes as "05".
            value = Microsoft.VisualBasic.Left(.GetCellValue(col, row).ToString.Trim, 2)
            If Not IsNumeric(value) Then Return False
            If value.Length = 1 Then
                value = GetFixedLengthString(value, 2, "0"c, False)
                .SetCellValue(col, row, value)
                .EndEdit()
            End If

            'To year
            col = C_BU_COLTOYEAR
            If .GetCellValue(col, row) Is Nothing Then Return False
            value = .GetCellValue(col, row).ToString.Trim
            If Not IsNumeric(value) Then Return False
            If value.Length = 1 Then
                value = GetFixedLengthString(value, 2, "0"c, False)
                .SetCellValue(col, row, value)
                .EndEdit()
            End If

            'To BU
            col = C_BU_COLTOBU
            If .GetCellValue(col, row) Is Nothing Then Return False
            value = Microsoft.VisualBasic.Left(.GetCellValue(col, row).ToString.Trim, 2)
            If Not IsNumeric(value) Then Return False
            If value.Length = 1 Then
                value = GetFixedLengthString(value, 2, "0"c, False)
                .SetCellValue(col, row, value)
                .EndEdit()
            End If

            'Projection
            col = C_BU_COLPROJECTION
            ' An empty or blank projection ends the check as valid, and in that case the
            ' projection type is not examined.
            If .GetCellValue(col, row) Is Nothing Then Return True
            If BlankStringValue(.GetCellValue(col, row).ToString) Then Return True
            value = .GetCellValue(col, row).ToString.Trim
            If Not IsNumeric(value) Then Return False

            'Projection Type
            col = C_BU_COLPROJECTIONTYPE
            If .GetCellValue(col, row) Is Nothing Then Return False
            value = .GetCellValue(col, row).ToString.Trim
            ' Projection type must be exactly "D" or "P" after trimming; a lowercase letter fails.
            If value <> "D" And value <> "P" Then Return False
        End With

        Return True
    End Function

    ''' <summary>
    ''' Treats a row as holding data when either the from-year or the to-year cell is non-blank. No
    ''' other column is looked at.
    ''' </summary>
    Private Function BURowHasData(ByVal qg As TELTANORGridNET, ByVal row As Integer) As Boolean
        With qg
            'Start with the from year
            If .GetCellValue(C_BU_COLFROMYEAR, row) IsNot Nothing AndAlso Not BlankStringValue(.GetCellValue(C_BU_COLFROMYEAR, row).ToString) Then Return True
            If .GetCellValue(C_BU_COLTOYEAR, row) IsNot Nothing AndAlso Not BlankStringValue(.GetCellValue(C_BU_COLTOYEAR, row).ToString) Then Return True
        End With

        Return False
    End Function

    ''' <summary>
    ''' Reports data when any cell from column 0 to the third-to-last column is non-blank. The last
    ''' two columns are never checked.
    ''' </summary>
    Private Function SSRowHasData(ByVal qg As TELTANORGridNET, ByVal row As Integer) As Boolean
        With qg
            For i As Integer = 0 To .Columns.Count - 3
                If .GetCellValue(i, row) IsNot Nothing AndAlso Not BlankStringValue(.GetCellValue(i, row).ToString) Then Return True
            Next
        End With

        Return False
    End Function

    ''' <summary>
    ''' Requires every cell from column 0 to the third-to-last column to be present and non-blank.
    ''' It is the full-row counterpart of SSRowHasData over the same column range.
    ''' </summary>
    Private Function SSRowValid(ByVal qg As TELTANORGridNET, ByVal row As Integer) As Boolean
        Dim value As String
        With qg
            For i As Integer = 0 To .Columns.Count - 3
                If .GetCellValue(i, row) Is Nothing Then Return False
                value = .GetCellValue(i, row).ToString
                If BlankStringValue(value) Then
                    Return False
                End If
            Next
        End With

        Return True
    End Function
    ''' <summary>
    ''' Opens the year drop-down from the keyboard while it is closed. Keystrokes are ignored once
    ''' the list is already dropped down.
    ''' </summary>
    Private Sub qddSSYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qddSSYear.KeyDown
        With qddSSYear
            If Not .DroppedDown Then
                ' Alt and Ctrl key presses alone do nothing, so that shortcut combinations do not
                ' open the list.
                If Not (e.KeyCode = Keys.Menu Or e.KeyCode = Keys.ControlKey) Then
                    If Not IsKeyFunctionKey(e.KeyCode) Then
                        If IsKeyDirectionKey(e.KeyCode) Then
                            ' Arrow-type keys open the list and set the shared flag, unlike
                            ' ordinary typing below.
                            _SiblingsDroppedDown = True
                            .DroppedDown = True
                        ElseIf e.KeyCode = Keys.Enter Then
                            ' Enter keeps the list closed and clears the shared flag.
                            _SiblingsDroppedDown = False
                            .DroppedDown = False
                        ElseIf e.KeyCode = Keys.Escape Then

                        Else
                            ' Any other key opens the list but leaves _SiblingsDroppedDown
                            ' unchanged; Escape falls into the empty branch above and does
                            ' nothing.
                            .DroppedDown = True
                        End If
                    End If
                End If
            End If
        End With
    End Sub

#End Region

#Region "Toolbar Methods"
    ''' <summary>
    ''' Both the menu item and the toolbar button run CheckSelectGrid before printing the whole
    ''' form.
    ''' </summary>
    Private Sub PrintScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_PrintScreen.Click, tsbPrintScreen.Click
        CheckSelectGrid()
        PrintForm(Me)
    End Sub

    Private Sub GridOutput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_GridOutput.Click, tsbGridOutput.Click
        ' Select Case True runs the branch of the first checked option only. Copy-all has no grid
        ' to output, so its branch is empty.
        Select Case True
            Case optCopyAll.Checked
            Case optCopyBargUnits.Checked
                qgCopyBU.OutputGrid()
            Case optCopySchedules.Checked
                CheckSelectGrid()
                qgSelect.OutputGrid()
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the Instaprint text from scratch for the checked copy mode and then shows it.
    ''' </summary>
    Private Sub Instaprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_Instaprint.Click, tsbInstaprint.Click
        CheckSelectGrid()
        ' A blank or missing save location falls back to the user temp folder under
        ' TELTANORPathDataQCCUser.
        If inpMain.FileSaveLocation Is Nothing OrElse inpMain.FileSaveLocation.Trim = "" Then
            inpMain.FileSaveLocation = TELTANORPathDataQCCUser & "\temp\"
        End If

        ' Clearing first keeps text from a previous Instaprint out of this one.
        inpMain.ClearText()
        Select Case True
            Case optCopyAll.Checked
                inpMain.AddLine(InstaPrintAll(), 0)
            Case optCopyBargUnits.Checked
                inpMain.AddLine(InstaPrintBU(), 0)
            Case optCopySchedules.Checked
                inpMain.AddLine(InstaPrintSS(), 0)
        End Select
        inpMain.ShowInstaPrint(False)
    End Sub

    ''' <summary>
    ''' Builds the copy-all Instaprint line: the shared header, the increase value, and then the
    ''' from and to years with their label captions.
    ''' </summary>
    Private Function InstaPrintAll() As String
        Dim sReturn As New StringBuilder

        sReturn.Append(InstaprintHeaderString())
        sReturn.Append("Increase (Projection Value): ")
        sReturn.Append(qmbIncrease.Text)
        ' A "%" suffix marks the increase as a percentage; otherwise the number is printed alone.
        If optIncreasePercent.Checked Then
            sReturn.Append(" %")
        End If
        ' The five-space gaps keep the three fields on one printed line.
        sReturn.Append("     " & qlFromYear.Text & ": " & qddFromYear.Text)
        sReturn.Append("     " & qlToYear.Text & ": " & qddToYear.Text)

        ' Ends the text with a line break so it closes as a full line.
        sReturn.AppendLine()
        Return sReturn.ToString
    End Function

#End Region

End Class
