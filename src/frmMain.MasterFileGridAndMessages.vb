Imports System.Windows.Forms
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Library
Imports TELTANORSystem.TELTANORNetBase
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator

    ''' <summary>
    ''' Loads the MasterFileGrid with current results from database
    ''' </summary>
    ''' <param name="pstrData">The string array of codes and MF data</param>
    ''' <param name="SortColumn">Column to sort upon loading</param>
    ''' <param name="SortDirection">Sort direction</param>
    Public Sub LoadMasterFileGrid(ByRef pstrData() As String,
                                  Optional ByVal SortColumn As Integer = conColumnForCode,
                                  Optional ByVal SortDirection As ListSortDirection = conSortAscending)
        Try
            DisplayStatus("Loading results ...")
            Cursor = Cursors.WaitCursor
            _SortColumn = SortColumn

            ' When there is no input, the grid is hidden and its old contents are not cleared. The
            ' status text changes only if it still shows the exact completion message.
            If pstrData Is Nothing OrElse ((pstrData.Length = 0) OrElse (pstrData.Length = 1 AndAlso pstrData(0) = "")) Then
                qgrdMasterFileData.Visible = False
                If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then DisplayStatus("No records found")
                Exit Sub
            End If
            If _SSManager.getStatusMessage = "Received all records. Notifying Delegate.." Then DisplayStatus("")
            'Separate codes and data into separate arrays
            Dim arrCodeStrings(0) As String
            Dim arrDataStrings(0) As String
            Dim strTemp = Trim(pstrData(0))
            Dim intCodes As Integer = 0
            Dim intData As Integer = 0
            Dim cntr As Integer
            Dim lngTotalCodes As Integer = 0
            Dim lngTotalData As Integer = 0

            'Figure out how many Code & Data elements there are
            For cntr = 1 To UBound(pstrData)
                If Mid(pstrData(cntr), 1, 1) = "C" Then 'Code record type. 'C' indicates a display code row
                    lngTotalCodes = lngTotalCodes + 1
                Else
                    lngTotalData = lngTotalData + 1
                End If
            Next

            'Redim according to element size
            ReDim arrCodeStrings(lngTotalCodes - 1)
            ReDim arrDataStrings(lngTotalData - 1)

            'Fill in the code & Data arrays
            For cntr = 1 To UBound(pstrData)
                If Mid(pstrData(cntr), 1, 1) = "C" Then 'Code record type. 'C' indicates a display code row
                    arrCodeStrings(intCodes) = pstrData(cntr)
                    intCodes = intCodes + 1
                ElseIf Mid(pstrData(cntr), 1, 1) = "D" Then 'Masterfile data row. Goes in the data array
                    arrDataStrings(intData) = pstrData(cntr)
                    intData = intData + 1
                End If
            Next

            'Set up the ColumnData array according to the values in the 0th record
            ReDim mcdColumnData(UBound(arrCodeStrings) + 1)
            ' A code row that fails to convert stops the parsing of the remaining code rows
            ' without an error. Entries already filled are kept and the rest keep their defaults.
            Try
                For cntr = 0 To UBound(arrCodeStrings)
                    mcdColumnData(cntr).ColumnNumber = CShort(Mid(arrCodeStrings(cntr), 2, 2)) '- 1 won't work, just index at 0
                    mcdColumnData(cntr).BeginField = CShort(Mid(arrCodeStrings(cntr), 4, 3))
                    mcdColumnData(cntr).FieldLength = CShort(Mid(arrCodeStrings(cntr), 7, 2))
                    mcdColumnData(cntr).DataType = Mid(arrCodeStrings(cntr), 9, 1)
                    mcdColumnData(cntr).ColumnHeading = Trim(Mid(arrCodeStrings(cntr), 10, 60))
                Next cntr
            Catch ex As Exception

            End Try
            '   -2:     The key value. vbNullString in the case of the year, actual DI number, etc
            mcdColumnData(UBound(mcdColumnData)).ColumnNumber = UBound(mcdColumnData)
            mcdColumnData(UBound(mcdColumnData)).BeginField = 1
            Short.TryParse(mcmCurrentMasterFile.KeyLength, mcdColumnData(UBound(mcdColumnData)).FieldLength)
            mcdColumnData(UBound(mcdColumnData)).DataType = "X" '"X=String length 100"
            mcdColumnData(UBound(mcdColumnData)).ColumnHeading = "Key Value"

            'Now, load the data into the collection
            If Not IsNothing(arrDataStrings) Then
                ReDim mstrGridData(UBound(arrDataStrings))
                ' Copying gives the grid its own array, separate from the local one.
                System.Array.Copy(arrDataStrings, mstrGridData, arrDataStrings.Length)
            Else
                ReDim mstrGridData(0)
            End If

            'Now load the grid
            With qgrdMasterFileData
                .ClearGrid()
                .Columns.Clear()
                ' With no data rows the grid is set up with columns only.
                If mstrGridData.Length = 0 Then
                    .SetUpColumns(UBound(mcdColumnData) + 1, 0)
                Else
                    .SetUpColumns(UBound(mcdColumnData) + 1, UBound(mstrGridData) + 1)
                End If
                LoadGridColumns()
                LoadGridRows()
                ' ReDim Preserve keeps the direction of columns that still exist when the column
                ' count changes. New columns start as SortOrder.None.
                If _ColumnSortDirections Is Nothing Then
                    ReDim _ColumnSortDirections(.Columns.Count - 1)
                Else
                    ReDim Preserve _ColumnSortDirections(.Columns.Count - 1)
                End If

                ' A sort column outside the new column set skips sorting entirely.
                If SortColumn < .Columns.Count Then
                    Select Case SortDirection
                        Case ListSortDirection.Ascending
                            _ColumnSortDirections(SortColumn) = SortOrder.Ascending
                        Case ListSortDirection.Descending
                            _ColumnSortDirections(SortColumn) = SortOrder.Descending
                    End Select
                    SortResultsGrid(SortColumn, _ColumnSortDirections(SortColumn)) 'resort if the masterfile combo changes and sorttype needs to reflect a previous sort
                End If

                If UBound(mstrGridData) >= 0 AndAlso mstrGridData(0) IsNot Nothing Then
                    .GotoCell(0, conColumnForCode, False)
                End If

                .Visible = True
            End With
            ' A refresh after another form's save leaves the keyboard with that form.
            If Not DoNotCloseComplexMasterFiles Then tvMasterfiles.Focus()
            ' This is reached only when the load completes. An exception above leaves the flag as
            ' it was.
            mFilterChanged = False


        Catch ex As Exception
            MessageBox.Show("Error loading results: " & ex.Message, "VelriLia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Two-digit year pivot. 41-99 become 19xx (85 -&gt; "1985"), 0-40 become 20xx (5 -&gt;
    ''' "2005"), negatives count back from 100 (-5 -&gt; "1995"), and 100 or more drop 100 (105
    ''' -&gt; "2005").
    ''' </summary>
    Public Function FormatYear(ByVal plngYear As Integer) As String
        'Need to add the year to the CCYY
        Dim strCCYY As String
        If plngYear > 40 And plngYear < 100 Then 'If current year is less than 40, assume minus 2000.
            strCCYY = "19" & CStr(plngYear)
        ElseIf plngYear < 0 Then
            strCCYY = "19" & (100 + plngYear)
        ElseIf plngYear <= 40 Then
            strCCYY = "20" & (plngYear).ToString.PadLeft(2, "0"c)
        Else
            strCCYY = "20" & (plngYear - 100).ToString.PadLeft(2, "0"c)
        End If
        FormatYear = strCCYY
    End Function

    ''' <summary>
    ''' Given a code value, check the grid and get the row
    ''' </summary>
    ''' <param name="pstrCode"></param>
    ''' <param name="lngColumnToCheck"></param>
    ''' <returns></returns>
    Public Function GoToRowForCode(ByVal pstrCode As String, Optional ByRef lngColumnToCheck As Integer = 1) As String
        Dim lngRow As Integer

        Try
            ' The code is searched in lngColumnToCheck, but the cursor always lands in
            ' conColumnForCode. The result is always "".
            lngRow = GetRowForCode(pstrCode, lngColumnToCheck)
            If lngRow >= 0 Then qgrdMasterFileData.GotoCell(lngRow, conColumnForCode, True)
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Public Function GetRowForCode(ByVal pstrCode As String, Optional ByRef lngColumnToCheck As Integer = 1) As Integer
        Dim cntr As Integer
        ' not found

        Dim myGrid As TELTANORGridNET
        GetRowForCode = -1
        myGrid = qgrdMasterFileData
        ' This is a linear scan that stops at the first match. Trailing spaces are ignored on both
        ' sides, but leading spaces and case must match. A cell that cannot be read counts as "",
        ' so an empty or blank code matches such a cell.
        For cntr = 0 To myGrid.GetTotalRows() - 1
            Dim strCode As String = ""
            Try
                strCode = myGrid.GetCellValue(lngColumnToCheck, cntr).ToString
            Catch ex As Exception

            End Try
            If RTrim(strCode) = RTrim(pstrCode) Then
                GetRowForCode = cntr
                Exit For
            End If
        Next

        myGrid = Nothing

    End Function

    ''' <summary>
    ''' Gets the string array from clsMasterFileBase and loads the most recently changed or added record to the grid and MC (if it's available)
    ''' The Code is -always- the 0th column in the pstrData array. The rest of the data parsed according to the information in the first subscript
    ''' </summary>
    ''' <param name="pstrData"></param>
    ''' <param name="IsChange">Whether we are loading a change or a new record. If false, its a new record</param>
    ''' <param name="CurrentCode">The code that was previously in the MC collection</param>
    ''' <remarks></remarks>
    Public Sub LoadSimpleRecordToMasterFileGrid(ByRef pstrData() As String, ByVal IsChange As Boolean, Optional ByVal CurrentCode As String = "")
        'The result will have the code as the first element followed by each data element
        ' in subsequent array entries. The parameterArray MUST correspond to the new data
        Try

            Dim lngCurrentRow As Integer
            Dim strTemp As String = Trim(pstrData(0))
            Dim dtTemp As Date

            Dim arrCodeStrings() As String = Nothing
            Dim lngCodeSize As Integer = 0
            Dim arrDataStrings() As String = Nothing
            Dim lngDataSize As Integer = 0
            Dim cdColumnData() As ColumnData
            Dim cntr As Integer

            For cntr = 0 To UBound(pstrData)
                If Mid(pstrData(cntr), 1, 1) = "C" Then 'Code record type
                    ReDim Preserve arrCodeStrings(lngCodeSize)
                    arrCodeStrings(lngCodeSize) = pstrData(cntr)
                    lngCodeSize = lngCodeSize + 1
                End If
                If Mid(pstrData(cntr), 1, 1) = "D" Then 'Data record type
                    ReDim Preserve arrDataStrings(lngDataSize)
                    arrDataStrings(lngDataSize) = pstrData(cntr)
                    lngDataSize = lngDataSize + 1
                End If
            Next cntr

            'Set up the ColumnData array according to the values in the 0th record
            ReDim cdColumnData(UBound(arrCodeStrings) + 1)

            For cntr = 0 To UBound(arrCodeStrings)
                ' Here the column number is shifted down by one before it is used as a grid column
                ' index.
                cdColumnData(cntr).ColumnNumber = CInt(Mid(arrCodeStrings(cntr), 2, 2)) - 1
                cdColumnData(cntr).BeginField = CShort(Mid(arrCodeStrings(cntr), 4, 3))
                cdColumnData(cntr).FieldLength = CShort(Mid(arrCodeStrings(cntr), 7, 2))
                cdColumnData(cntr).DataType = Mid(arrCodeStrings(cntr), 9, 1)
                cdColumnData(cntr).ColumnHeading = Trim(Mid(arrCodeStrings(cntr), 10, 60))
            Next cntr

            '  -2:     The key value. vbNullString in the case of the year, actual DI number, etc
            cdColumnData(UBound(cdColumnData)).ColumnNumber = UBound(mcdColumnData)
            cdColumnData(UBound(cdColumnData)).BeginField = 1
            cdColumnData(UBound(cdColumnData)).FieldLength = mcmCurrentMasterFile.KeyLength
            cdColumnData(UBound(cdColumnData)).DataType = "X" '"X=String length 100"
            cdColumnData(UBound(cdColumnData)).ColumnHeading = "Key Value"

            'We are going to go through and add all the columns for which there is currently data
            If IsChange Then
                ' An edited record is found by its previous code in column 0.
                lngCurrentRow = GetRowForCode(CurrentCode, 0)
            Else
                ' A new record is appended as the last row, not at its sorted position.
                qgrdMasterFileData.AddRow()
                lngCurrentRow = qgrdMasterFileData.GetTotalRows - 1
            End If
            'Put the individual pieces of data into the various rows

            For cntr = 0 To UBound(cdColumnData)
                'This one is tricky. If we just use us format, ie, dates will all be month/day thus sorting won't work. So we instead need to put dates into the
                'grid as is, and change them to a mm/dd/yyyy format at this point and then upon grid set focus
                If cdColumnData(cntr).DataType <> "D" Then
                    ' Values are always cut from the last element of pstrData, whatever "D" rows
                    ' were collected. BeginField + 1 skips the record-type character, so begin 5
                    ' and length 10 read characters 6 to 15.
                    qgrdMasterFileData.SetCellValue(cdColumnData(cntr).ColumnNumber, lngCurrentRow,
                                               Mid(pstrData(UBound(pstrData)),
                                                    cdColumnData(cntr).BeginField + 1,
                                                    cdColumnData(cntr).FieldLength))
                Else
                    dtTemp = getDateFromCCYYMMDDString(Mid(pstrData(UBound(pstrData)), cdColumnData(cntr).BeginField + 1, cdColumnData(cntr).FieldLength))
                    qgrdMasterFileData.SetCellValue(cdColumnData(cntr).ColumnNumber, lngCurrentRow, getMMDDYYYYDateFromDate(dtTemp))
                End If
            Next cntr

            'Mark the row as 'edited' so it'll be colored on refresh of the folder_year combobox
            MarkRowEdited(lngCurrentRow)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    '''     Mark the row as edited. This allows us to keep track of the rows that have had changes.
    '''     Keeps track of the codes for each edited row so we can get the row number and color it if it's visible
    ''' </summary>
    ''' <param name="plngRow">Row that was edited</param>
    ''' <remarks></remarks>
    Public Sub MarkRowEdited(ByVal plngRow As Integer, Optional ByRef blnPassRowToRecolor As Boolean = False, Optional ByRef plngColForCode As Integer = conColumnForCode)
        ' intCounter is a Short, so the list holds at most 32,767 codes.
        Dim intCounter As Short

        With qgrdMasterFileData
            ' A row whose code cell is Nothing is neither coloured nor recorded.
            If Not .GetCellValue(plngColForCode, plngRow) Is Nothing Then
                ' ROW_COLOR is an OLE colour value, hence the FromOle conversion.
                .ChangeARowsBackColor(plngRow, System.Drawing.ColorTranslator.FromOle(ROW_COLOR))

                ' mstrEditedCodes must already be an array here, because UBound on Nothing throws.
                ' Codes are appended even when already present, so repeated edits add duplicates.
                intCounter = UBound(mstrEditedCodes) + 1
                ReDim Preserve mstrEditedCodes(intCounter) 'increase the array to account for the row we just added

                mstrEditedCodes(intCounter) = .GetCellValue(plngColForCode, plngRow).ToString
                If Not blnPassRowToRecolor Then
                    ' -1 asks for a recolour without singling out a row. Otherwise the edited row
                    ' is passed along.
                    RecolorEditedRows(-1)
                Else
                    RecolorEditedRows(plngRow)
                End If
            End If
        End With
    End Sub

    Public Sub DeleteRecord(ByVal pstrCode As String, Optional ByRef pintCodeColumn As Integer = conColumnForCode)
        Dim cntr As Integer
        Dim myGrid As TELTANORGridNET = qgrdMasterFileData
        ' Only the first row whose code matches, ignoring trailing spaces, is removed.
        For cntr = 0 To myGrid.GetTotalRows() - 1
            If Not myGrid.GetCellValue(pintCodeColumn, cntr) Is Nothing Then
                If RTrim(myGrid.GetCellValue(pintCodeColumn, cntr).ToString) = RTrim(pstrCode) Then
                    myGrid.RemoveRow(cntr)
                    Exit For
                End If
            End If
        Next
        myGrid = Nothing
        ' This runs whether or not a row was removed, since removals shift row indices and the
        ' colouring is kept by code.
        RecolorEditedRows(-1)
    End Sub

    ''' <summary>
    ''' A simple 'delete row' function
    ''' </summary>
    ''' <param name="plngRow">Row deleted</param>
    ''' <remarks></remarks>
    Public Sub DeleteRecordByRow(ByVal plngRow As Integer)
        Dim CurrentGrid As TELTANORGridNET = qgrdMasterFileData
        ' A row index outside the grid is ignored.
        If CurrentGrid.GetTotalRows > plngRow And plngRow >= 0 Then
            CurrentGrid.RemoveRow(plngRow)
            RecolorEditedRows(-1)
        End If
        CurrentGrid = Nothing
    End Sub

    Public Sub ReloadGrid()
        GetMasterFileData(tvMasterfiles.SelectedNode)
    End Sub

    Public Sub ExpandMenus()
        ' A failure on one node moves on to the next statement instead of stopping the loop.
        On Error Resume Next
        Dim mnuChild As TreeNode
        ' Only top-level nodes with children are touched. The saved setting must be exactly "True"
        ' to expand, and a missing setting defaults to collapsed.
        For Each mnuChild In tvMasterfiles.Nodes
            If mnuChild.GetNodeCount(False) > 0 Then
                If TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("General", "frmMain.expansions." & mnuChild.Name, "False") = "True" Then
                    mnuChild.Expand()
                Else
                    mnuChild.Collapse()
                End If
            End If
        Next mnuChild
        mnuChild = Nothing

    End Sub

    Public Function IsThereData() As Boolean

        With qgrdMasterFileData
            If DoesRowHaveData(0) Then
                IsThereData = True
            Else
                IsThereData = False
            End If
        End With
    End Function

#Region "   Messaging receiving area"
    ''' <summary> 
    ''' A class somewhere sent a message indicating that changes were made
    ''' All messages to masterfile maintenance from anyone are caught here
    ''' </summary>
    ''' <param name="MasterFileKey"></param>
    ''' <param name="Code">Current Code</param>
    ''' <param name="CodeColumn">Column in which the code resides in the grid</param>
    Public Sub MFAdded(ByVal MasterFileKey As String, Optional ByVal Code As String = "", Optional ByVal CodeColumn As Integer = 1)
        'Are these the same masterfiles? If so, then refresh results grid.
        Dim lngRowCtr As Integer

        If RefreshGridAfterMFChange(MasterFileKey) = True Then
            ' Pending window messages are processed before the refreshed rows are searched.
            Application.DoEvents()
            If Code <> "" Then
                For lngRowCtr = 0 To qgrdMasterFileData.RowCount - 1
                    ' Unlike GetRowForCode, this comparison is exact, with no trimming. The search
                    ' happens only when the refresh reported that it applied to the loaded master
                    ' file.
                    If qgrdMasterFileData.Rows(lngRowCtr).Cells(CodeColumn).Value IsNot Nothing AndAlso qgrdMasterFileData.Rows(lngRowCtr).Cells(CodeColumn).Value.ToString = Code Then
                        qgrdMasterFileData.GoToRow(lngRowCtr)
                        Exit Sub
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Masterfile deleted; Refresh the results grid if it is the currently loaded Masterfile
    ''' </summary>
    ''' <param name="MasterFileKey"></param>
    Public Sub MFDeleted(ByVal MasterFileKey As String)
        Call RefreshGridAfterMFChange(MasterFileKey)
    End Sub

    ''' <summary>
    ''' Masterfile changed; Refresh the results grid if it is the currently loaded Masterfile
    ''' </summary>
    ''' <param name="MasterFileKey"></param>
    Public Sub MFChanged(ByVal MasterFileKey As String)
        Call RefreshGridAfterMFChange(MasterFileKey)
    End Sub

#End Region

    Protected Friend Sub DisplayStatus(ByVal message As String)
        ' Without a status manager the message is dropped, and any error while setting it is
        ' swallowed.
        If _SSManager Is Nothing = False Then
            Try
                _SSManager.setStatusMessage(message)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Friend Function CurDi() As String
        CurDi = qtbDiNo.Text
    End Function

    Friend Function CurFY() As String
        ' When nothing is selected, the typed text of the combo box is used instead.
        If (qcboFilter.SelectedItem Is Nothing) Then
            CurFY = qcboFilter.Text

        Else
            CurFY = qcboFilter.SelectedItem.ToString
        End If
    End Function

End Class
