' Drives the master file browser on the main form: it sets up and checks the code-range filter,
' fills the year list, and reloads the master file grid in place after a change while keeping its
' sort and current row. It also opens the copy dialogs and carries out the ITerminator row
' navigation, which skips hidden grid rows. Other parts mark edited rows, wait for a server reply,
' and build the master file objects from strings. SetUpMasterFileArray fills mmfFiles from the
' tree data. SetSecurityForMasterFile then attaches security strings to master files looked up by
' ID and finishes by calling CreateNodes to rebuild the tree.
Imports System.Runtime.InteropServices
Imports VelriLia.modConstants
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator
    Implements _IMainForm

    'this will also set the maxlength of the "code" text box to the max available code length

    Private Sub SetFilterForMasterfile(ByVal pintMaxLength As Int16, ByVal blnIsCodeTypeMultiPart As Boolean)
        ' Multi-part codes leave all three MaxLength values as they were, so this method only
        ' limits single-part codes.
        If Not blnIsCodeTypeMultiPart Then
            qtbCode.MaxLength = pintMaxLength
            qtbCodeTo.MaxLength = pintMaxLength
            qtbCodeFrom.MaxLength = pintMaxLength
        End If
    End Sub

    ''' <summary>
    ''' The function's default return is False, so each Exit Function below reports a failed check.
    ''' Only reaching the final Return gives True, which happens when both range boxes are empty or
    ''' both are filled and in order.
    ''' </summary>
    Private Function VerifyFilter() As Boolean
        On Error Resume Next

        ' And does not short-circuit, so both Len calls always run. On Error Resume Next means a
        ' failing check falls through to the next statement instead of raising.
        If Len(qtbCodeTo.Text) > 0 And Len(qtbCodeFrom.Text) = 0 Then
            DisplayStatus("Code Range To has a value but Code Range From is empty.")
            qtbCodeFrom.Focus()
            Exit Function
        ElseIf Len(qtbCodeTo.Text) = 0 And Len(qtbCodeFrom.Text) > 0 Then
            DisplayStatus("Code Range From has a value but Code Range To is empty.")
            qtbCodeTo.Focus()
            Exit Function
        ElseIf qtbCodeFrom.Text > qtbCodeTo.Text Then
            DisplayStatus("Code Range From is larger than Code Range To")
            Exit Function
        End If


        'everything ok
        Return True


    End Function


    Private Sub LoadFY()
        Dim intCounter As Int32
        Dim intOffset As Int32
        ' Adds 41 fixed entries from UserYear minus 20 to UserYear plus 20. Index 20 is therefore
        ' UserYear itself, which is the item selected at the end.
        With qcboFilter
            intCounter = UserYear
            .AddItem(FormatYear(intCounter - 20))
            .AddItem(FormatYear(intCounter - 19))
            .AddItem(FormatYear(intCounter - 18))
            .AddItem(FormatYear(intCounter - 17))
            .AddItem(FormatYear(intCounter - 16))
            .AddItem(FormatYear(intCounter - 15))
            .AddItem(FormatYear(intCounter - 14))
            .AddItem(FormatYear(intCounter - 13))
            .AddItem(FormatYear(intCounter - 12))
            .AddItem(FormatYear(intCounter - 11))
            .AddItem(FormatYear(intCounter - 10))
            .AddItem(FormatYear(intCounter - 9))
            .AddItem(FormatYear(intCounter - 8))
            .AddItem(FormatYear(intCounter - 7))
            .AddItem(FormatYear(intCounter - 6))
            .AddItem(FormatYear(intCounter - 5))
            .AddItem(FormatYear(intCounter - 4))
            .AddItem(FormatYear(intCounter - 3))
            .AddItem(FormatYear(intCounter - 2))
            .AddItem(FormatYear(intCounter - 1))
            .AddItem(FormatYear(intCounter))
            .AddItem(FormatYear(intCounter + 1))
            .AddItem(FormatYear(intCounter + 2))
            .AddItem(FormatYear(intCounter + 3))
            .AddItem(FormatYear(intCounter + 4))
            .AddItem(FormatYear(intCounter + 5))
            .AddItem(FormatYear(intCounter + 6))
            .AddItem(FormatYear(intCounter + 7))
            .AddItem(FormatYear(intCounter + 8))
            .AddItem(FormatYear(intCounter + 9))
            .AddItem(FormatYear(intCounter + 10))
            .AddItem(FormatYear(intCounter + 11))
            .AddItem(FormatYear(intCounter + 12))
            .AddItem(FormatYear(intCounter + 13))
            .AddItem(FormatYear(intCounter + 14))
            .AddItem(FormatYear(intCounter + 15))
            .AddItem(FormatYear(intCounter + 16))
            .AddItem(FormatYear(intCounter + 17))
            .AddItem(FormatYear(intCounter + 18))
            .AddItem(FormatYear(intCounter + 19))
            .AddItem(FormatYear(intCounter + 20))
            intOffset = 21
            ' Keeps adding later years while the formatted year, read back as an integer, is still
            ' no later than the current calendar year. This only adds entries when the current
            ' year is more than 20 past UserYear. FormatYear must return a numeric string here, or
            ' CInt throws.
            Do While CInt(FormatYear(intCounter + intOffset)) <= Year(Now)
                .AddItem(FormatYear(intCounter + intOffset))
                intOffset = intOffset + 1
            Loop
            .SelectedIndex = 20
        End With
    End Sub

    Private Function DoesRowHaveData(ByVal plngRow As Int32) As Boolean
        Dim intCounter As Int32

        With qgrdMasterFileData
            ' Starts at column 1, so column 0 never counts as data. The first non-empty cell found
            ' ends the scan with True.
            For intCounter = 1 To .GetTotalColumns - 1
                If .GetCellValue(intCounter, plngRow) IsNot Nothing AndAlso Len(.GetCellValue(intCounter, plngRow).ToString) > 0 Then
                    Return True
                End If
            Next
        End With

        Return False

    End Function


    Private Function IsRowEmpty(ByRef qg As TELTANORGridNET, ByVal row As Integer) As Boolean
        Try

            ' A row index outside the grid counts as empty, and so does any exception raised while
            ' reading cells, because the Catch falls through to Return True.
            If row < 0 OrElse row > qg.Rows.Count - 1 Then Return True

            For c = 0 To qg.Columns.Count - 1
                If qg.GetCellValue(c, row) IsNot Nothing Then
                    If Not BlankStringValue(qg.GetCellValue(c, row).ToString) Then Return False
                End If
            Next

        Catch ex As Exception
        End Try
        Return True
    End Function

    Private Function GetNodeByNodekey(ByVal nodekey As String) As TreeNode
        Dim strPart1 As String
        Dim strPart2 As String
        Dim strPart3 As String
        Dim tcTemp As TreeNode

        ' Node keys are built from 4-character segments: the first 4 characters name a top-level
        ' node, the first 8 its child, and the first 12 the grandchild. For key "ABCDEFGH", this
        ' finds node "ABCD" and then its child "ABCDEFGH". The third part is also "ABCDEFGH",
        ' which is not longer than 8, so the search stops there.
        strPart1 = Mid$(nodekey, 1, 4)
        strPart2 = Mid$(nodekey, 1, 8)
        strPart3 = Mid$(nodekey, 1, 12)

        tcTemp = Nothing
        If strPart1.Trim <> "" Then
            tcTemp = tvMasterfiles.Nodes.Item(strPart1)
            If Not (tcTemp Is Nothing) Then
                ' After Trim, a deeper level is searched only when the key really reaches into
                ' that segment. A missing node at any level makes Nodes.Item return Nothing, and
                ' that Nothing is what the function returns.
                If strPart2.Trim.Length > 4 Then
                    tcTemp = tcTemp.Nodes.Item(strPart2)
                    If Not (tcTemp Is Nothing) Then
                        If strPart3.Trim.Length > 8 Then
                            tcTemp = tcTemp.Nodes.Item(strPart3)
                        End If
                    End If
                End If
            End If
        End If

        Return tcTemp

    End Function

    Private Function RefreshGridAfterMFChange(ByVal MasterFileKey As String) As Boolean
        Dim tvNode As TreeNode
        Dim tnmcea As TreeNodeMouseClickEventArgs
        Dim intSortColumn As Int32
        Dim enOldSortOrder As SortOrder
        Dim lngCurrentRow As Int32
        Dim strOrigValue As String = ""

        Try
            If tvMasterfiles.SelectedNode Is Nothing Then Return False
            tvNode = GetNodeByNodekey(MasterFileKey)
            If tvNode Is Nothing Then Return False
            ' Only refreshes when the changed master file is the one currently shown. A change to
            ' any other master file returns False and leaves the grid alone.
            If tvMasterfiles.SelectedNode.Equals(tvNode) Then
                enOldSortOrder = qgrdMasterFileData.SortOrder
                intSortColumn = 0
                If qgrdMasterFileData.SortedColumn IsNot Nothing Then intSortColumn = qgrdMasterFileData.SortedColumn.Index
                ' Saves the column-1 value of the current row, trimmed, so the same record can be
                ' found again after the reload.
                lngCurrentRow = qgrdMasterFileData.GetCurrentRow
                If lngCurrentRow >= 0 Then
                    If qgrdMasterFileData.Rows(lngCurrentRow).Cells.Count > 1 Then
                        'only save if we are there..................
                        If qgrdMasterFileData.Rows(lngCurrentRow).Cells(1).Value IsNot Nothing Then strOrigValue = qgrdMasterFileData.Rows(lngCurrentRow).Cells(1).Value.ToString().Trim
                    End If
                End If

                ' Reloads the grid by calling the tree click handler with a synthetic left click
                ' on the selected node. The flag is set first and cleared again at the end.
                tnmcea = New TreeNodeMouseClickEventArgs(tvMasterfiles.SelectedNode, MouseButtons.Left, 0, 0, 0)
                DoNotCloseComplexMasterFiles = True
                tvMasterfiles_NodeClick(Nothing, tnmcea)

                'resort the grid
                If intSortColumn >= 0 And intSortColumn < qgrdMasterFileData.Columns.Count() Then
                    ' Maps the saved order before reapplying it: Ascending becomes None,
                    ' Descending becomes Ascending, and anything else becomes None. SortByColumn
                    ' then receives the mapped value.
                    Select Case enOldSortOrder
                        Case Windows.Forms.SortOrder.Ascending
                            enOldSortOrder = Windows.Forms.SortOrder.None

                        Case Windows.Forms.SortOrder.Descending
                            enOldSortOrder = Windows.Forms.SortOrder.Ascending

                        Case Else
                            enOldSortOrder = Windows.Forms.SortOrder.None

                    End Select
                    qgrdMasterFileData.SortByColumn(intSortColumn, enOldSortOrder)
                End If
                If strOrigValue <> "" Then
                    ' Moves to the first reloaded row whose column-1 text equals the saved value.
                    ' If nothing matches, the row chosen by the reload stays current.
                    For lngCurrentRow = 0 To CInt(qgrdMasterFileData.RowCount) - 1
                        If qgrdMasterFileData.Rows(lngCurrentRow).Cells(1).Value IsNot Nothing AndAlso qgrdMasterFileData.Rows(lngCurrentRow).Cells(1).Value.ToString() = strOrigValue Then
                            qgrdMasterFileData.GoToRow(lngCurrentRow)
                            Exit For
                        End If
                    Next
                End If
            Else
                Return False
            End If

        Catch lexcept As Exception
        End Try
        ' Reached after a completed refresh or a swallowed exception, so the flag is cleared and
        ' True is returned in both cases. The early Return False paths exit before the flag is
        ' ever set.
        DoNotCloseComplexMasterFiles = False
        Return True


    End Function


    Private Sub CopySalarySchedules()
        ' A hidden toolbar button turns this action off. Any error while opening the dialog is
        ' ignored.
        If tsbCopySalarySchedules.Visible = False Then Return
        Try
            _frmCopySalarySchedule = New frmCopySalarySchedule(mcmCurrentMasterFile.SecurityID)
            _frmCopySalarySchedule.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CopyDAPN()
        Dim SecurityID As String
        Dim CurrentCode As String
        Dim DapOrigCode As String
        Dim DapOrigDescription As String
        Dim CurrentMasterFile As String
        Dim ProcessedMasterFile As String
        If tsbCopyDAPN.Visible = False Then Return
        Try
            ' Only one copy dialog is kept: an open, undisposed one is closed before a new one is
            ' made.
            If _frmCopyDAPN IsNot Nothing AndAlso _frmCopyDAPN.IsDisposed = False Then _frmCopyDAPN.Close()
            If mcmCurrentMasterFile Is Nothing OrElse Trim(mcmCurrentMasterFile.SecurityID) = "" Then
                MessageBox.Show("Please perform a search for records before using this function", "Copy DAP/DAPN", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            SecurityID = Trim(mcmCurrentMasterFile.SecurityID)
            CurrentMasterFile = ""
            If tvMasterfiles.SelectedNode IsNot Nothing Then CurrentMasterFile = tvMasterfiles.SelectedNode.Text
            ' The selected tree node's text must contain the security ID in parentheses. This ties
            ' the grid contents to the node the user has selected, and a mismatch shows both names
            ' and stops.
            If InStr(CurrentMasterFile, "(" & SecurityID & ")") = 0 Then
                ProcessedMasterFile = qlMasterFileInfo.Text
                MessageBox.Show("Selected: " & CurrentMasterFile & vbNewLine & "Processed: " & ProcessedMasterFile & vbNewLine & "Please perform a search for records before using this function", "Copy DAP/DAPN", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' With a current row, cells 0, 1 and 2 (code, original code, description) preload the
            ' dialog. Otherwise it opens with only the security ID.
            If qgrdMasterFileData.Rows.Count > 0 AndAlso qgrdMasterFileData.CurrentRow IsNot Nothing Then
                CurrentCode = Convert.ToString(qgrdMasterFileData.CurrentRow.Cells(0).Value)
                DapOrigCode = Convert.ToString(qgrdMasterFileData.CurrentRow.Cells(1).Value)
                DapOrigDescription = Convert.ToString(qgrdMasterFileData.CurrentRow.Cells(2).Value)
                _frmCopyDAPN = New frmCopyDAPN(mcmCurrentMasterFile.SecurityID, CurrentCode, DapOrigCode, DapOrigDescription)
            Else
                _frmCopyDAPN = New frmCopyDAPN(mcmCurrentMasterFile.SecurityID)
            End If
            _frmCopyDAPN.Show()
        Catch ex As Exception
        End Try
    End Sub

    Public Function OnFirstRow() As Boolean Implements ITerminator.OnFirstRow
        Dim lngCtr As Int32
        Try
            ' Reports True when there are no rows, the cursor is on row 0, or every row above the
            ' cursor is hidden. An exception also counts as being on the first row.
            If qgrdMasterFileData.RowCount = 0 Then Return True
            If qgrdMasterFileData.RowIndex = 0 Then Return True
            For lngCtr = qgrdMasterFileData.RowIndex - 1 To 0 Step -1
                If qgrdMasterFileData.Rows(lngCtr).Visible Then Return False
            Next
            Return True
        Catch lex As Exception
            Return True
        End Try
    End Function

    Public Function OnLastRow() As Boolean Implements ITerminator.OnLastRow
        Dim lngCtr As Int32
        Try
            ' Mirrors OnFirstRow in the other direction: True when no visible row exists below the
            ' cursor.
            If qgrdMasterFileData.RowCount = 0 Then Return True
            If qgrdMasterFileData.RowIndex = qgrdMasterFileData.RowCount - 1 Then Return True
            For lngCtr = qgrdMasterFileData.RowIndex + 1 To qgrdMasterFileData.RowCount - 1
                If qgrdMasterFileData.Rows(lngCtr).Visible Then Return False
            Next
            Return True
        Catch lex As Exception
            Return True
        End Try
    End Function
    Public Function GoToFirstRow(ColumnOfCode As Integer) As String Implements ITerminator.GoToFirstRow
        Dim lngNewRowNumber As Int32
        Dim lngCtr As Int32
        Try
            If qgrdMasterFileData.RowCount = 0 Then Return ""
            lngNewRowNumber = 0
            ' When row 0 is hidden, it looks for the first visible row between 1 and the current
            ' row. If none is found, the target stays at 0.
            If qgrdMasterFileData.Rows(lngNewRowNumber).Visible = False Then
                For lngCtr = 1 To qgrdMasterFileData.RowIndex
                    If qgrdMasterFileData.Rows(lngCtr).Visible Then
                        lngNewRowNumber = lngCtr
                        Exit For
                    End If
                Next
            End If
            qgrdMasterFileData.GoToRow(lngNewRowNumber)
            ' Returns the code cell of the row the grid lands on. A Nothing cell throws inside the
            ' Try, so the caller gets "".
            Return qgrdMasterFileData.GetCellValue(ColumnOfCode, qgrdMasterFileData.RowIndex).ToString
        Catch lex As Exception
            Return ""
        End Try

    End Function

    Public Function GoToPreviousRow(ColumnOfCode As Integer) As String Implements ITerminator.GoToPreviousRow
        Dim lngNewRowNumber As Int32
        Dim lngCtr As Int32
        Try
            ' With fewer than two rows there is nowhere to move, so "" is returned without moving.
            If qgrdMasterFileData.RowCount <= 1 Then Return ""
            lngNewRowNumber = qgrdMasterFileData.RowIndex
            If lngNewRowNumber > 0 Then lngNewRowNumber -= 1
            ' Steps back one row and then searches backward for a visible row. For example, with
            ' the cursor on 5, rows 4 and 3 hidden and row 2 visible, it moves to 2. If no row is
            ' visible, it moves to the row just above the cursor.
            For lngCtr = lngNewRowNumber To 0 Step -1
                If qgrdMasterFileData.Rows(lngCtr).Visible Then
                    lngNewRowNumber = lngCtr
                    Exit For
                End If
            Next
            qgrdMasterFileData.GoToRow(lngNewRowNumber)
            Return qgrdMasterFileData.GetCellValue(ColumnOfCode, qgrdMasterFileData.RowIndex).ToString
        Catch lex As Exception
            Return ""
        End Try
    End Function
    Public Function GoToNextRow(ColumnOfCode As Integer) As String Implements ITerminator.GoToNextRow
        Dim lngNewRowNumber As Int32
        Dim lngCtr As Int32
        Try
            If qgrdMasterFileData.RowCount <= 1 Then Return ""
            lngNewRowNumber = qgrdMasterFileData.RowIndex
            If lngNewRowNumber < qgrdMasterFileData.RowCount - 1 Then lngNewRowNumber += 1
            ' Forward counterpart of GoToPreviousRow. The start index is capped at the last row,
            ' so on the last row it rechecks that row instead of going past it.
            For lngCtr = lngNewRowNumber To qgrdMasterFileData.RowCount - 1
                If qgrdMasterFileData.Rows(lngCtr).Visible Then
                    lngNewRowNumber = lngCtr
                    Exit For
                End If
            Next
            qgrdMasterFileData.GoToRow(lngNewRowNumber)
            Return qgrdMasterFileData.GetCellValue(ColumnOfCode, qgrdMasterFileData.RowIndex).ToString
        Catch lex As Exception
            Return ""
        End Try
    End Function

    Public Function GoToLastRow(ColumnOfCode As Integer) As String Implements ITerminator.GoToLastRow
        Dim lngNewRowNumber As Int32
        Dim lngCtr As Int32
        Try
            If qgrdMasterFileData.RowCount = 0 Then Return ""
            lngNewRowNumber = qgrdMasterFileData.RowCount - 1
            ' When the last row is hidden, it searches backward only down to the current row. If
            ' none of those rows is visible, the target stays on the last row.
            If qgrdMasterFileData.Rows(lngNewRowNumber).Visible = False Then
                For lngCtr = qgrdMasterFileData.RowCount - 1 To qgrdMasterFileData.RowIndex Step -1
                    If qgrdMasterFileData.Rows(lngCtr).Visible Then
                        lngNewRowNumber = lngCtr
                        Exit For
                    End If
                Next
            End If
            qgrdMasterFileData.GoToRow(lngNewRowNumber)
            Return qgrdMasterFileData.GetCellValue(ColumnOfCode, qgrdMasterFileData.RowIndex).ToString
        Catch lex As Exception
            Return ""
        End Try


    End Function


    Private Function GetModeByIndex(ByVal pintIndex As Int16) As TELTANOREnumerations.DATA_FORM_MODE
        Select Case pintIndex
            ' Index 6 is inspect, 7 is change, and 8 and 9 are both add (the toolbar's
            ' COOL_INSPECT, COOL_UPDATE, COOL_ADD and COOL_ADD_NO_PRELOAD). Any other index is
            ' undefined.
            Case COOL_INSPECT
                Return TELTANOREnumerations.DATA_FORM_MODE.INSPECT_MODE
            Case COOL_ADD, COOL_ADD_NO_PRELOAD
                Return TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE
            Case COOL_UPDATE
                Return TELTANOREnumerations.DATA_FORM_MODE.EDIT_MODE
            Case Else
                Return TELTANOREnumerations.DATA_FORM_MODE.UNDEFINED_MODE
        End Select
    End Function


    Public Sub RecolorEditedRows(Optional ByRef lngRowNumber As Int32 = -1)
        Dim intCounter1 As Int32
        Dim lngCtr As Int32
        Dim strCurrentCode As String

        ' A caller that passes a row number gets only that row recolored, and the edited-code list
        ' is skipped.
        If lngRowNumber <> -1 Then
            qgrdMasterFileData.ChangeARowsBackColor(lngRowNumber, ColorTranslator.FromOle(ROW_COLOR))
            Exit Sub
        End If

        ' Starts at index 1, so element 0 of mstrEditedCodes is never used. For each code, only
        ' the first grid row whose column 1 matches is colored.
        For lngCtr = 1 To UBound(mstrEditedCodes)
            strCurrentCode = mstrEditedCodes(lngCtr)
            With qgrdMasterFileData
                For intCounter1 = 0 To .GetTotalRows - 1
                    If Not .GetCellValue(1, intCounter1) Is Nothing Then
                        If strCurrentCode = .GetCellValue(1, intCounter1).ToString Then
                            .ChangeARowsBackColor(intCounter1, ColorTranslator.FromOle(ROW_COLOR))
                            Exit For
                        End If
                    End If
                Next
            End With
        Next lngCtr
    End Sub
    Public Function DidServerRespond() As Boolean
        Dim dtWait As Date

        ' Waits at most ConnectionWaitTime seconds from now.
        dtWait = Now.AddSeconds(ConnectionWaitTime)

        ' Polls the response flag while DoEvents lets other queued work run. The status text
        ' switches between two versions on odd and even clock seconds, so the user sees it
        ' changing while waiting.
        Do While Not gblnResponseReceived
            System.Windows.Forms.Application.DoEvents()

            If Now > dtWait Then
                Exit Do
            Else
                DisplayStatus(IIf((Now.TimeOfDay.Seconds Mod 2) <> 0, "Waiting for server", "Waiting for server...........").ToString)
                Application.DoEvents()
            End If
        Loop

        ' The result is the flag's value when the loop ends, so a timeout returns False. The
        ' status line is cleared in either case.
        DidServerRespond = gblnResponseReceived
        DisplayStatus("")
    End Function


    Public Sub SetUpMasterFileArray(ByRef pstrTreeData() As String)
        Dim intCounter As Int32
        Dim cmTempMasterfile As CMasterfile

        'dress the data up as a masterfile object and order it
        ReDim mmfFiles(UBound(pstrTreeData))
        ' Makes one CMasterfile per input string, in input order. The array is then passed through
        ' RemoveNothingObj before being kept.
        For intCounter = 0 To UBound(pstrTreeData)
            cmTempMasterfile = New CMasterfile
            cmTempMasterfile.CreateMasterFileDataFromString(pstrTreeData(intCounter))
            mmfFiles(intCounter) = cmTempMasterfile
            cmTempMasterfile = Nothing
        Next
        mmfFiles = RemoveNothingObj(mmfFiles)
    End Sub

    Public Sub SetSecurityForMasterFile(ByRef pstrData() As String)
        Dim intCounter As Int32
        Dim cmTemp As CMasterfile

        For intCounter = 0 To UBound(pstrData)
            ' The master file ID is the 4 characters starting at position 18 (1-based) of each
            ' security string. Strings whose ID finds no master file are skipped.
            cmTemp = GetMasterFileByID(Mid(pstrData(intCounter), 18, 4))
            If Not (cmTemp Is Nothing) Then
                cmTemp.AddSecurityFromString(pstrData(intCounter))
            End If
        Next intCounter
        cmTemp = Nothing

        ' Runs only after every security string has been applied, so the rebuilt tree nodes see
        ' all of the added security.
        CreateNodes()

    End Sub
End Class
