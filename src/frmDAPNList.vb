' Lets the user pick positions from one fiscal year's position list and return them to the caller
' as PositionData entries. Setting Year and MFID before the form is shown decides what Load
' fetches. It fills the job code and location filter combos, then builds the grid through
' GetMasterFileData and DisplayData from the server's column layout and fixed-width detail
' records. Grid rows are added to or removed from lstSelected as "POSNO - POSNAME" text, and the
' SELCHK checkbox column is kept in step with that list. SaveAndReturn parses the list back into
' PositionData, raises SelectionMade and sets DialogResult OK.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports VelriLia.modGlobal
Imports VelriLia.frmCopyDAPN

Imports System.ComponentModel



Partial Public Class frmDAPNList

#Region "Local Variables"

    ''' <summary>
    ''' Built in Load by SetUpStatusStrips and stays Nothing before then.
    ''' </summary>
    Dim _SSManager As TELTANORStatusStripManager
    Dim _MyTitle As String = ""
    Dim _year As String = ""
    Dim _MFID As String = ""

    Dim mcdColumnData() As ColumnData
    Dim mstrGridData() As String

    Dim _Closing As Boolean
    Dim _mfs() As String

    'work related
    Private _slSelected As System.Collections.Generic.SortedList(Of String, String)
    ''' <summary>
    ''' Holds the array built by the last SaveAndReturn, the same array passed to SelectionMade.
    ''' </summary>
    Private _selections() As PositionData

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised by SaveAndReturn with one entry per lstSelected item, an empty array when the list is
    ''' empty, and the year of the last fetch.
    ''' </summary>
    Public Event SelectionMade(ByVal selections() As PositionData, ByVal FromYear As String)

#End Region

#Region "Properties"

    ''' <summary>
    ''' Year of the last fetch, set by GetMasterFileData after getFullYear when needed;
    ''' SaveAndReturn stamps it on every selection.
    ''' </summary>
    Private _SavedYear As String
    ''' <summary>
    ''' True when Year was last set to a value other than _SavedYear. Load fetches data only while
    ''' it is True, so showing the form again for the year already loaded skips the server calls.
    ''' </summary>
    Private DoRefresh As Boolean

    Public Property Year() As String
        Get
            Return Me._year
        End Get
        Set(ByVal newValue As String)
            Me._year = newValue
            DoRefresh = (_year <> _SavedYear)

            ' The combo is filled on first use, so Year can be set before Load runs.
            If tsbYear.Items.Count = 0 Then
                SetupYears()
            End If

            ' Re-selects only when the combo text differs. If the selected item changes,
            ' tsbYear_SelectedIndexChanged copies the combo text back into _year, so Year can end
            ' up in the combo's form rather than in newValue's.
            If tsbYear.Text <> newValue Then
                SelectItemByString(tsbYear, getFullYear(newValue), True, True, -1)
            End If
        End Set
    End Property
    Public Property MFID() As String
        Get
            Return Me._MFID
        End Get
        Set(ByVal newValue As String)
            Me._MFID = newValue
        End Set
    End Property

    Public WriteOnly Property MyTitle() As String
        Set(ByVal newValue As String)
            Me._MyTitle = newValue
        End Set
    End Property

#End Region

    ''' <summary>
    ''' This function sets up the status strips for the form
    ''' </summary>
    ''' <remarks>copied from MDI parent</remarks>
    Private Sub SetUpStatusStrips()
        ' The manager is created in view mode, and the data-access panel shows that mode's text.
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.Window, DATA_FORM_MODE.VIEW_MODE)

        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True,
                    True, True, TELTANORStatusStripMode.Window, DATA_FORM_MODE.VIEW_MODE)

        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.VIEW_MODE)

    End Sub

    Private Sub SetupIcons()
        ' Each menu item and its toolbar button share one image. The button's tooltip is the menu
        ' text followed by the menu shortcut in brackets, so a shortcut changed on the menu item
        ' also shows in the tooltip.
        tsmExit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbExit.Image = tsmExit.Image
        tsbExit.ToolTipText = tsmExit.Text & " [" & tsmExit.ShortcutKeyDisplayString & "]"

        tsmPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.Image = tsmPrintScreen.Image
        tsbPrintScreen.ToolTipText = tsmPrintScreen.Text & " [" & tsmPrintScreen.ShortcutKeyDisplayString & "]"

        tsmSaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveAndReturn.Image = tsmSaveAndReturn.Image
        tsbSaveAndReturn.ToolTipText = tsmSaveAndReturn.Text & " [" & tsmSaveAndReturn.ShortcutKeyDisplayString & "]"

        tsmSelectAll.Image = GetTELTANORIcon("icoCHECK24").ToBitmap
        tsbSelectAll.Image = tsmSelectAll.Image
        tsbSelectAll.ToolTipText = tsmSelectAll.Text & " [" & tsmSelectAll.ShortcutKeyDisplayString & "]"

        tsmSelectNone.Image = GetTELTANORIcon("icoUNCHECK24").ToBitmap
        tsbSelectNone.Image = tsmSelectNone.Image
        tsbSelectNone.ToolTipText = tsmSelectNone.Text & " [" & tsmSelectNone.ShortcutKeyDisplayString & "]"

        tsmRefresh.Image = GetTELTANORIcon("icoREFRESH24").ToBitmap
        tsbRefresh.Image = tsmRefresh.Image
        tsbRefresh.ToolTipText = tsmRefresh.Text & " [" & tsmRefresh.ShortcutKeyDisplayString & "]"

    End Sub

    Private Sub SetupYears()
        tsbYear.Items.Clear()
        ' Years come from the main form's list, and the selection falls back to UserYear while
        ' Year is empty.
        tsbYear.Items.AddRange(EntryPoint._mainForm.FiscalYears)

        If Year = "" Then
            SelectItemByString(tsbYear, getFullYear(UserYear), True, True, -1)
        Else
            SelectItemByString(tsbYear, getFullYear(Year), True, True, -1)
        End If

    End Sub


#Region "Form Events"
    Private Sub frmDAPNList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A normal close is turned into Hide so the loaded grid and year survive. Only CloseForm
        ' sets _Closing and lets the form really close. Shown as a dialog, it ends as one: hidden, not disposed.
        If Not _Closing AndAlso Not Modal Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmDAPNList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _Closing = False

        ' set up status strips
        SetUpStatusStrips()

        ' set up icons
        SetupIcons()

        ' Setting Year before Load may already have filled the combo; otherwise it is filled now.
        If tsbYear.Items.Count = 0 Then
            SetupYears()
        End If

        ' Data is fetched only when an MFID is given, Year is numeric and differs from the last
        ' fetched year. The filter combos are filled before the first grid load.
        If (MFID <> "") AndAlso IsNumeric(Year) AndAlso DoRefresh Then

            PopulateJobCode()
            PopulateLocation()
            GetMasterFileData(MFID, Year)
        End If

    End Sub

    Private Sub frmDAPNList_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            ' Runs on every paint. The caption falls back from the district dictionary name to
            ' UserDiName, then to "NO NAME" when each lookup throws.
            SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CType(_DistrictsDictionary(UserDiNo), PERPAY.DISTRICT).Name, "TELTANOR/OASIS")
        Catch ex As Exception
            Try
                SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & UserDiName, "TELTANOR/OASIS")
            Catch ex2 As Exception
                SetupFormCaption(Me, _MyTitle, UserDiNo & " - NO NAME", "TELTANOR/OASIS")
            End Try

        End Try

    End Sub

    Private Sub qbtnAdd_Click(sender As Object, e As EventArgs) Handles qbtnAdd.Click
        Dim posdesc As String

        Try

            If qgMain.SelectedRows.Count = 0 Then Exit Sub

            ' Each selected grid row becomes a "POSNO - POSNAME" entry, e.g. position 123456 named
            ' Clerk gives "123456 - Clerk". AddToSelections ignores duplicates, and the row's
            ' checkbox is ticked to match.
            For Each row As DataGridViewRow In qgMain.SelectedRows

                posdesc = row.Cells(POSNO).Value.ToString & " - " & _
                                    row.Cells(POSNAME).Value.ToString
                AddToSelections(posdesc)
                row.Cells(SELCHK).Value = True

            Next

        Catch ex As Exception


        End Try

    End Sub

    Private Sub qbtnRemove_Click(sender As Object, e As EventArgs) Handles qbtnRemove.Click
        Dim selectedcount As Integer
        Dim posdescriptions() As String
        Dim i As Integer

        Try

            selectedcount = lstSelected.SelectedItems.Count

            If selectedcount = 0 Then
                Exit Sub
            End If

            ' The selected texts are copied into an array first, because removing items from
            ' lstSelected while enumerating SelectedItems would change the collection being looped
            ' over.
            ReDim posdescriptions(selectedcount - 1)

            selectedcount = 0
            For Each obj As Object In lstSelected.SelectedItems
                posdescriptions(selectedcount) = obj.ToString
                selectedcount += 1
            Next

            For Each obj As String In posdescriptions

                RemoveFromSelections(obj)

                ' The grid row is found by the first six characters of the entry, and it is
                ' unticked only when a row matches.
                i = GetGridRow(obj)

                If i >= 0 Then
                    qgMain.Rows(i).Cells(SELCHK).Value = False
                End If
            Next


        Catch ex As Exception


        End Try

    End Sub

    Private Sub tsbYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tsbYear.SelectedIndexChanged
        ' Only a chosen list item updates _year; typed text does not. The grid is not reloaded
        ' here; Refresh does that.
        If tsbYear.SelectedIndex >= 0 Then
            _year = tsbYear.Text
        End If
    End Sub

#End Region

#Region "Status Strip Functions"
    Public Sub DisplayStatus(ByVal pstrMessage As String)
        ' Status messages sent before Load has created the manager are dropped.
        If _SSManager IsNot Nothing Then
            _SSManager.setStatusMessage(pstrMessage)
        End If

    End Sub

#End Region

#Region "Public Functions"
    Private Enum whichlist
        forMain
        forSelected
    End Enum

    Private Sub DisplayData(posinfo As GlobalServerCalls.PositionInfo)
        Dim posnoindex As Integer
        Dim rowIndex As Integer

        ' Columns are cleared as well as rows, so each fetch rebuilds the layout from the server's
        ' column list. Without a column list the grid stays empty.
        qgMain.Rows.Clear()
        qgMain.Columns.Clear()

        '
        'automatically set sort column to posno
        '
        Dim strSortColName As String = POSNO

        With posinfo

            If .Columns Is Nothing Then Exit Sub

                Dim MyCellStyleLeft As New DataGridViewCellStyle
                Dim MyCellStyleCenter As New DataGridViewCellStyle
                Dim MyCellStyleRight As New DataGridViewCellStyle

                MyCellStyleLeft.Alignment = DataGridViewContentAlignment.MiddleLeft
                MyCellStyleCenter.Alignment = DataGridViewContentAlignment.MiddleCenter
                MyCellStyleRight.Alignment = DataGridViewContentAlignment.MiddleRight

                Dim MyTextCol As DataGridViewColumn

                Try
                    ' One text column is made per server column, named by its trimmed ID, which
                    ' the cell loop later uses to address cells. ColumnIndex is one-based, so
                    ' ColumnIndex 3 gives DisplayIndex 2. If several columns carry SortByFlag "Y",
                    ' the last one wins; with none, POSNO stays the sort column.
                    For i As Integer = 0 To .Columns.Length - 1

                        If .Columns(i).SortByFlag = "Y" Then
                            strSortColName = Trim(.Columns(i).ID)
                        End If

                        MyTextCol = New DataGridViewTextBoxColumn

                        MyTextCol.Name = Trim(.Columns(i).ID)
                        MyTextCol.HeaderText = Trim(.Columns(i).HeaderText)
                        MyTextCol.DisplayIndex = CInt(.Columns(i).ColumnIndex) - 1


                        If .Columns(i).ID = "POSABBR " Then
                            posnoindex = i + 1
                        End If

                        ' Flags other than L, C or R leave the column with the grid's default
                        ' alignment.
                        Select Case .Columns(i).JustifyFlag
                            Case "L"
                                MyTextCol.DefaultCellStyle = MyCellStyleLeft
                            Case "C"
                                MyTextCol.DefaultCellStyle = MyCellStyleCenter
                            Case "R"
                                MyTextCol.DefaultCellStyle = MyCellStyleRight
                        End Select


                        qgMain.Columns.Add(MyTextCol)

                    Next
                    Try
                        ' The checkbox column is read-only, so only Add, Remove, Select All and
                        ' Select None change it, which keeps it matched to lstSelected.
                        MyTextCol = New DataGridViewCheckBoxColumn

                        MyTextCol.Width = 55
                        MyTextCol.DefaultCellStyle = MyCellStyleCenter
                        MyTextCol.Name = SELCHK
                        MyTextCol.HeaderText = "Selected for Copy"
                        MyTextCol.DisplayIndex = posnoindex
                        MyTextCol.ReadOnly = True
                        MyTextCol.SortMode = DataGridViewColumnSortMode.Automatic

                        qgMain.Columns.Add(MyTextCol)
                    Catch ex As Exception

                    End Try

                Catch ex As Exception

                End Try

                ' Rows.Add with a count creates all blank rows at once. The loop then fills them
                ' by rowIndex, starting at 0.
                If .Details.Length > 0 Then
                    qgMain.Rows.Add(.Details.Length)
                End If

                ' Each detail string is one fixed-width record, and each column gives where its
                ' field sits in it.
                For Each Det As String In .Details
                    qgMain.Rows(rowIndex).Cells(SELCHK).Value = False
                    '
                    'moved Masterfile loop inside the Detail record Loop
                    '

                    For i As Integer = 0 To .Columns.Length - 1

                        Try

                            Dim s As String
                            Dim i2 As String
                            Dim si As Integer
                            Dim sl As Integer

                            i2 = Trim(.Columns(i).ID)

                            ' StartByte is zero-based while Mid is one-based, so StartByte 6 with
                            ' ByteLen 30 reads characters 7 to 36, trimmed.
                            si = CInt(.Columns(i).StartByte) + 1
                            sl = CInt(.Columns(i).ByteLen)

                            s = Trim(Mid(Det, si, sl))

                            ' Only eight-character date fields are read as CCYYMMDD and
                            ' reformatted; other dates are shown as stored.
                            If (.Columns(i).DataType = "D") AndAlso (sl = 8) Then
                                s = GetDateInStandardTELTANORFormat(getDateFromCCYYMMDDString(s))
                            End If

                            ' A failure on one cell is swallowed, which leaves that cell blank and
                            ' moves on to the next column.
                            qgMain.Rows(rowIndex).Cells(i2).Value = s

                        Catch ex As Exception

                        End Try

                    Next
                    rowIndex += 1
                    ' Progress text such as "3 of 120". GetMasterFileData replaces it once loading
                    ' ends.
                    qlYear.Text = rowIndex.ToString & " of " & .Details.Length.ToString
                Next

        End With

        '
        'autosize the columns
        '
        qgMain.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

        'column reduction
        For i As Integer = 0 To qgMain.Columns.Count - 1
            ' After autosizing, every column except POSABBR and the checkbox is narrowed by 10
            ' pixels, and the checkbox is fixed at 58.
            Select Case qgMain.Columns(i).Name

                Case POSABBR

                Case SELCHK
                    qgMain.Columns(SELCHK).Width = 58

                Case Else
                    qgMain.Columns(i).Width = qgMain.Columns(i).Width - 10

            End Select
        Next

        '
        'when all the data are populated, sort the grid by the sort column
        '
        qgMain.SortByColumn(qgMain.Columns(strSortColName).Index, SortOrder.None)
        ' The grid is ordered by the column chosen from SortByFlag, and the first row is then made
        ' current.
        qgMain.GoToRow(0)

    End Sub

    Public Sub CloseForm()
        _Closing = True
        Me.Close()
    End Sub

#End Region

#Region "Selected List"

    'work related

    Private Sub AddToSelections(posdesc As String)
        ' FindStringExact matches whole entries without regard to case. A position already listed
        ' is not added twice, and the count label changes only when the list does.
        If Me.lstSelected.FindStringExact(posdesc) = -1 Then
            lstSelected.Items.Add(posdesc)
            Me.UpdateSelectedCount()
        End If

    End Sub

    Private Sub RemoveFromSelections(posdesc As String)
        ' Text not in the list gives -1, which leaves the list and count untouched.
        Dim index As Integer = lstSelected.FindStringExact(posdesc)
        If Not index = -1 Then
            lstSelected.Items.RemoveAt(index)
            Me.UpdateSelectedCount()
        End If
    End Sub


#End Region

#Region "Toolstrip and Menu Strip Events"

    Private Sub ClickHandler(sender As Object, e As EventArgs) Handles tsbSaveAndReturn.Click, _
                                                                       tsbSelectAll.Click, _
                                                                       tsbSelectNone.Click, _
                                                                       tsbRefresh.Click, _
                                                                       tsbExit.Click, _
                                                                       tsbPrintScreen.Click, _
                                                                       tsmSaveAndReturn.Click, _
                                                                        tsmSelectAll.Click, _
                                                                        tsmSelectNone.Click, _
                                                                        tsmRefresh.Click, _
                                                                        tsmExit.Click, _
                                                                        tsmPrintScreen.Click

        Dim tsitem As ToolStripItem
        Dim senderName As String

        tsitem = TryCast(sender, ToolStripItem)

        If tsitem IsNot Nothing Then

            ' Drops the three-letter prefix so a toolbar button and its menu item reach the same
            ' case; "tsbRefresh" and "tsmRefresh" both give "Refresh".
            senderName = Mid(tsitem.Name, 4)

            Select Case senderName
                Case "Refresh"
                    ' Records the combo year, which sets DoRefresh; the fetch below runs either
                    ' way.
                    Me.Year = tsbYear.Text
                    Dim LocationFilter As String = ""
                    Dim JobCodeFilter As String = ""

                    ' The first four characters of a location entry are its padded number, e.g.
                    ' "0012 - Annex" gives "0012". The placeholder " <Filter by Location>" fails
                    ' IsNumeric, so no location filter is sent.
                    If IsNumeric(Mid(tsbLocation.Text, 1, 4)) = True Then
                        LocationFilter = Mid(tsbLocation.Text, 1, 4)
                    End If

                    ' Works the same way for job codes with six characters, e.g. "001234 - Clerk"
                    ' gives "001234".
                    If IsNumeric(Mid(tsbJobCode.Text, 1, 6)) = True Then
                        JobCodeFilter = Mid(tsbJobCode.Text, 1, 6)
                    End If

                    GetMasterFileData(MFID, Year, LocationFilter, JobCodeFilter)


                Case "SaveAndReturn"
                    ' Sized from the list count, so an empty list gives a zero-length array.
                    Dim s(lstSelected.Items.Count - 1) As PositionData
                    Dim posdesc As String
                    Dim ctr As Integer = 0
                    For Each obj As Object In Me.lstSelected.Items

                        posdesc = obj.ToString

                        s(ctr) = New PositionData
                        With s(ctr)
                            ' Entries have the layout "POSNO - POSNAME": characters 1 to 6 are the
                            ' number, and text from character 10 on is the description. For
                            ' example, "123456 - Clerk" gives "123456" and "Clerk".
                            .FromPositionNo = Mid(posdesc, 1, 6)
                            ' Every entry is stamped with the year last fetched. GetMasterFileData
                            ' clears the list on each fetch, so all entries come from this year.
                            .FromYear = _SavedYear
                            .Description = Mid(posdesc, 10)
                        End With

                        ctr += 1
                    Next

                    _selections = s

                    RaiseEvent SelectionMade(s, _SavedYear)

                    ' Setting OK closes the form when it is shown as a dialog; the selections were
                    ' already delivered through the event.
                    Me.DialogResult = DialogResult.OK

                Case "SelectAll"

                    ' Adds every loaded row, and rows already listed are skipped by
                    ' AddToSelections.
                    For Each row As DataGridViewRow In qgMain.Rows

                        Dim posdesc As String = row.Cells(POSNO).Value.ToString & " - " & _
                                            row.Cells(POSNAME).Value.ToString
                        AddToSelections(posdesc)
                        row.Cells(SELCHK).Value = True


                    Next

                Case "SelectNone"
                    ' Clears the list in one step and unticks every row, then updates the count
                    ' once.
                    lstSelected.Items.Clear()
                    For Each row As DataGridViewRow In qgMain.Rows
                        row.Cells(SELCHK).Value = False
                    Next
                    Me.UpdateSelectedCount()

                Case "Exit"
                    ' Cancel closes a dialog without raising SelectionMade.
                    Me.DialogResult = DialogResult.Cancel

                Case "PrintScreen"
                    PrintForm(Me)


            End Select

        End If
    End Sub


#End Region


    Private Sub GetMasterFileData(mfid As String, yr As String, Optional LocationFilter As String = "", Optional JobCodeFilter As String = "")

        Dim s As String
        Dim posinfo As GlobalServerCalls.PositionInfo
        Dim selectedYear As String

        ' A non-numeric year does nothing, and the grid, list and labels keep their current
        ' contents.
        If IsNumeric(yr) Then

            Me.Cursor = Cursors.WaitCursor

            'assume that the shortened year did not have '19' in front of it.
            If yr.Length = 4 Then
                selectedYear = Mid(yr, 3, 2)
            Else
                ' Any length other than four is expanded by getFullYear, so _SavedYear and the
                ' labels show the full year.
                yr = getFullYear(yr)
            End If

            ' Set before the request, so it holds this year even when the fetch returns no rows.
            _SavedYear = yr

            DisplayStatus("Getting Positions from Year " & yr & " ...")

            qlYear.Text = "Positions from Year " & yr

            lstSelected.Items.Clear()
            Me.UpdateSelectedCount()
            ' Lets the cleared list, label and status repaint before the blocking server call.
            Application.DoEvents()

            Dim parms As New GlobalServerCalls.PositionInfoSearchParms

            With parms
                .CommandVersionNumber = "01"
                .DiNo = UserDiNo
                ' The request takes the year from the combo text, while yr feeds only _SavedYear
                ' and the labels.
                .FYRequested = tsbYear.Text
                .JobCode = JobCodeFilter
                .Location = LocationFilter
                ' The mode follows the _MFID field, not the mfid argument.
                If _MFID = "DAPN" Then
                    .PositionControlMode = "EA"
                Else
                    .PositionControlMode = "PO"
                End If

            End With

            posinfo = GlobalServerCalls.GetPositionInfo(EntryPoint._MySocketProxy, parms)
            DisplayData(posinfo)

            s = "s"
            ' Label grammar: one row gives "1 Position from Year ...", and any other count,
            ' including 0, gives "Positions".
            Dim lastrow As Integer = qgMain.Rows.Count
            If lastrow = 1 Then
                s = ""
            End If

            qlYear.Text = lastrow.ToString & " Position" & s & " from Year " & yr


            ' With no rows, the status shows the server call's error message without its "ERROR: "
            ' prefix; otherwise the status is cleared.
            If lastrow = 0 Then
                DisplayStatus(Replace(GlobalServerCalls._GetPositionInfoResultErrorMsg, "ERROR: ", ""))
            Else
                DisplayStatus("")
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub UpdateSelectedCount()
        Dim count As Integer
        Dim s As String

        count = lstSelected.Items.Count
        ' For example, 0 gives "0 Positions to be Copied" and 1 gives "1 Position to be Copied".
        s = "s"
        If count = 1 Then
            s = ""
        End If
        TeltanorLabel1.Text = count.ToString & " Position" & s & " to be Copied"


    End Sub

    Private Function GetGridRow(posdesc As String) As Integer

        For Each row As DataGridViewRow In Me.qgMain.Rows
            ' Compares the POSNO cell with the first six characters of the entry and returns the
            ' first matching row index, or -1 when no row matches.
            If row.Cells(POSNO).Value.ToString = Mid(posdesc, 1, 6) Then
                GetGridRow = row.Index
                Exit Function
            End If
        Next

        GetGridRow = -1

    End Function

#Region "Grid Events"

    ''' <summary>
    ''' The empty handler keeps the grid from showing its default error dialog when a cell value
    ''' fails to display or parse.
    ''' </summary>
    Private Sub qgMain_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles qgMain.DataError

    End Sub

#End Region

    ''' <summary>
    ''' Column names used to address grid cells. DisplayData names its columns from the server IDs,
    ''' so these must match those IDs.
    ''' </summary>
    Private SELCHK As String = "SelChk"
    Private POSNO As String = "POSNO"
    Private POSNAME As String = "POSNAME"
    Private POSABBR As String = "POSABBR"
    Private LOC As String = "LOC"
    Private JOBCODE As String = "JOBCODE"


    ''' <summary>
    ''' Columns are added once, guarded by _JobCodeColumnsAdded, because Clear removes rows but
    ''' keeps columns, and adding the same column again would throw.
    ''' </summary>
    Private _JobCodeDataSet As New Data.DataTable("JobCodeDataSet")
    Private _JobCodeColumnsAdded As Boolean = False


    Private _LocationDataSet As New Data.DataTable("LocationDataSet")
    Private _LocationColumnsAdded As Boolean = False

    Private Sub PopulateJobCode()
        Dim row As Data.DataRow

        Dim SortColumn As String = ""
        Dim SortDirection As String = ""
        Dim SortString As String = ""


        ' Its return value is not used; the rows below come from _JobCodes.
        GlobalServerCalls.GetJobCodeRecords(EntryPoint._MySocketProxy, UserDiNo, "")

        _JobCodeDataSet.Clear()

        If _JobCodeColumnsAdded = False Then
            _JobCodeDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Category", Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("Name", Type.GetType("System.String"))
            _JobCodeDataSet.Columns.Add("NameAbbr", Type.GetType("System.String"))
            _JobCodeColumnsAdded = True
        End If

        ' The blank first row has an empty Value, so the combo loop below skips it and the combo
        ' gets the placeholder text instead.
        row = _JobCodeDataSet.NewRow

        row.Item("Value") = ""
        row.Item("Description") = "       "
        row.Item("Category") = ""
        row.Item("Name") = ""
        row.Item("NameAbbr") = ""
        _JobCodeDataSet.Rows.Add(row)


        If Not IsNothing(_JobCodes) Then
            Dim i As Integer = 0
            Dim j As Integer = UBound(_JobCodes, 1)

            For i = 0 To j
                row = _JobCodeDataSet.NewRow

                ' Codes are zero-padded to six digits, e.g. 1234 gives "001234" and "001234 - "
                ' plus the name, which is what Refresh reads back as the job code filter.
                row.Item("Value") = _JobCodes(i).Code.ToString.PadLeft(6, "0"c)
                row.Item("Description") = _JobCodes(i).Code.ToString.PadLeft(6, "0"c) & " - " & _JobCodes(i).Name
                row.Item("Category") = _JobCodes(i).Category.ToString.PadLeft(4, "0"c)
                row.Item("Name") = _JobCodes(i).Name
                row.Item("NameAbbr") = _JobCodes(i).NameAbbr
                _JobCodeDataSet.Rows.Add(row)

            Next

        End If

        SortColumn = ""
        SortDirection = ""
        SortString = ""


        SortColumn = "Description"
        SortDirection = " ASC"
        SortString = "{0} {1}"

        Try
            _JobCodeDataSet.DefaultView.Sort = String.Format(SortString, SortColumn, SortDirection)
        Catch ex As Exception

        End Try

        With tsbJobCode
            ' The placeholder goes first, then one entry for each row with a non-blank Value.
            .Items.Add(" <Filter by Job Code>")
            For Each DataRow As Data.DataRow In _JobCodeDataSet.Rows
                If DataRow.Item("Value").ToString.Trim <> "" Then
                    .Items.Add(DataRow.Item("Description").ToString)
                End If
            Next

            ' The drop-down is set to the longest item's width plus 20 so full descriptions fit.
            Dim iMaxChars As Integer = GetLongestItem(.ComboBox)

            .DropDownWidth = iMaxChars + 20

        End With


    End Sub

    Private Sub PopulateLocation()

        Dim row As Data.DataRow

        Dim SortColumn As String = ""
        Dim SortDirection As String = ""
        Dim SortString As String = ""


        GlobalServerCalls.GetLocationRecords(EntryPoint._MySocketProxy, UserDiNo, "")

        _LocationDataSet.Clear()

        ' As with job codes, columns are added only once because Clear keeps them.
        If _LocationColumnsAdded = False Then
            _LocationDataSet.Columns.Add("Value", Type.GetType("System.String"))
            _LocationDataSet.Columns.Add("Description", Type.GetType("System.String"))
            _LocationColumnsAdded = True
        End If

        row = _LocationDataSet.NewRow

        row.Item("Value") = ""
        row.Item("Description") = "       "
        _LocationDataSet.Rows.Add(row)


        ' A Nothing array, or a first entry without a DiNo, is treated as no locations, which
        ' leaves only the blank row.
        If Not IsNothing(_Locations) AndAlso Not _Locations(0).DiNo Is Nothing Then
            Dim i As Integer = 0
            Dim j As Integer = UBound(_Locations, 1)

            For i = 0 To j
                row = _LocationDataSet.NewRow

                ' Numbers are padded to four digits, e.g. 12 gives "0012 - " plus the name,
                ' matching the four characters Refresh reads.
                row.Item("Value") = _Locations(i).No.ToString.PadLeft(4, "0"c)
                row.Item("Description") = _Locations(i).No.ToString.PadLeft(4, "0"c) & " - " & _Locations(i).Name
                _LocationDataSet.Rows.Add(row)

            Next

        End If

        SortColumn = ""
        SortDirection = ""
        SortString = ""


        SortColumn = "Description"
        SortDirection = " ASC"
        SortString = "{0} {1}"

        Try
            _LocationDataSet.DefaultView.Sort = String.Format(SortString, SortColumn, SortDirection)
        Catch ex As Exception

        End Try

        With tsbLocation
            .Items.Add(" <Filter by Location>")
            For Each DataRow As Data.DataRow In _LocationDataSet.Rows
                If DataRow.Item("Value").ToString.Trim <> "" Then
                    .Items.Add(DataRow.Item("Description").ToString)
                End If
            Next

            ' The drop-down is widened to the longest location entry plus 20.
            Dim iMaxChars As Integer = GetLongestItem(.ComboBox)

            .DropDownWidth = iMaxChars + 20

        End With

    End Sub


End Class
