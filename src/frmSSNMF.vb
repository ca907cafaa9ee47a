Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

''' <summary>
''' Position-control salary schedules (SSN). One schedule-model (D_PC_SCHEDULE: name, kind, steps,
''' pay cycle, default calendar, degree and longevity bonus codes) with its ranges (D_PC_RANGE_DEF)
''' and the cell values of a range (D_PC_CELL_VALUE, one per step). The records are keyed by
''' district, year, schedule, model, a two-character type and range, the key frmDeleteSSN deletes
''' with; the schedule-model itself has a blank type and range, a cell the type "CV" followed by the
''' range, step and iteration.
''' </summary>
Partial Public Class frmSSNMF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Upper bound for the step count. StepCount falls back to it when the maximum step is blank or
    ''' out of range, Verify rejects a larger maximum step, and the cell grid never shows more rows
    ''' than this.
    ''' </summary>
    Private Const MAX_STEPS As Integer = 60
    ''' <summary>
    ''' Every cell this form reads or writes uses this iteration. LoadCells filters on it, and
    ''' SaveCell puts it in the new cell record and at the end of the cell key.
    ''' </summary>
    Private Const CELL_ITERATION As String = "01"

    ''' <summary>
    ''' Its SecurityID goes into every server request and every saved record, so it must be set
    ''' before the form loads.
    ''' </summary>
    Private _MasterFile As CMasterfile
    ''' <summary>
    ''' Set through the Mode property so that the enabled state of the fields follows each change.
    ''' </summary>
    Private _Mode As DATA_FORM_MODE
    ''' <summary>
    ''' Set through the Dirty property so that the Save buttons follow it.
    ''' </summary>
    Private _Dirty As Boolean
    ''' <summary>
    ''' While True, the change handlers ignore events raised by filling controls in code, so a load
    ''' does not mark the record dirty or count cell changes.
    ''' </summary>
    Private _Loading As Boolean
    ''' <summary>
    ''' Current district trimmed and padded to two characters, e.g. "5" becomes "05".
    ''' </summary>
    Private _Dist As String = ""
    ''' <summary>
    ''' Last two characters of the current year; most requests use it as is, and only the pay cycle
    ''' lookup gets it widened by getFullYear.
    ''' </summary>
    Private _FY As String = ""
    ''' <summary>
    ''' Header record shown by Setdata and rebuilt from the controls by Save before it is sent.
    ''' </summary>
    Private _Schedule As New D_PC_SCHEDULE
    ''' <summary>
    ''' Index i here is row i of grdRanges; grdRanges_CellClick depends on that match, so the two
    ''' are only rebuilt together in LoadRanges.
    ''' </summary>
    Private _Ranges() As D_PC_RANGE_DEF = {}
    ''' <summary>
    ''' The range whose cells are shown, its cell records by step (a step without a record has none)
    ''' and the steps whose amount changed.
    ''' </summary>
    Private _Range As D_PC_RANGE_DEF
    ''' <summary>
    ''' A step present here is updated on save, and a missing step is added (see SaveCell).
    ''' </summary>
    Private _Cells As New Dictionary(Of Integer, D_PC_CELL_VALUE)
    ''' <summary>
    ''' Step numbers (grid row index + 1), each listed once. Save removes a step only after it was
    ''' saved.
    ''' </summary>
    Private _ChangedSteps As New List(Of Integer)
    ''' <summary>
    ''' Declared WithEvents so its AddRange event reaches the handler below; it is set only while
    ''' the dialog is open.
    ''' </summary>
    Private WithEvents _frmAddSSNRange As frmAddSSNRange

    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' Title shows the description followed by the security ID in brackets.
            If value IsNot Nothing Then Me.Text = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
        End Set
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
            ' Re-applies read-only and enabled states at once, e.g. the key fields lock when an
            ' add turns into an update.
            EnableDisableFields()
        End Set
    End Property

    Private Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            _Dirty = value
            ' The Save buttons depend on _Dirty, so they are refreshed on every change.
            EnableDisableFields()
        End Set
    End Property

#Region "Form events"

    Private Sub frmSSNMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupIcons()
        _Dist = EntryPoint._mainForm.CurDi().Trim.PadLeft(2, "0"c)
        _FY = Microsoft.VisualBasic.Right(EntryPoint._mainForm.CurFY(), 2)
        ' Restores the column widths, location and size that FormClosing stores under the same
        ' settings.
        SetupColumnsLocSize(Me, grdRanges, frmSSNMF_ColumnWidths_A, frmSSNMF_LocSize, grdCells, frmSSNMF_ColumnWidths_B)
        ' Lookups must be filled before a record is shown, because SelectLookup casts each combo's
        ' DataSource to a DataTable.
        LoadLookups()

        ' An add without preload starts blank; every other case loads the main grid's current row.
        If Mode = DATA_FORM_MODE.dfmNew AndAlso ModeAddNoPreload Then
            ClearScreen()
        Else
            GetComplicatedMasterFileRecord()
        End If
        EnableDisableFields()
    End Sub

    Private Sub frmSSNMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Dirty Then
            ' Yes saves and closes only if the save worked; No closes and drops the changes;
            ' Cancel, or a failed save, keeps the form open.
            Select Case MessageBox.Show("You have unsaved changes for this salary schedule. Do you want to save them before closing?", ApplicationFriendlyName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
                Case DialogResult.Yes
                    If Not CBool(Save()) Then
                        e.Cancel = True
                        Exit Sub
                    End If
            End Select
        End If
        ' Reached only when the form really closes, so the layout is stored once.
        SaveColumnWidthsLocSize(Me, grdRanges, frmSSNMF_ColumnWidths_A, frmSSNMF_LocSize, grdCells, frmSSNMF_ColumnWidths_B)
    End Sub

    Private Sub SetupIcons()
        Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
        mnuSave.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = mnuSave.Image
        tsbSave.ToolTipText = "Save - [F9]"
        mnuAddRange.Image = GetTELTANORIcon("icoADDROW24").ToBitmap
        tsbAddRange.Image = mnuAddRange.Image
        mnuFirst.Image = GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.Image = mnuFirst.Image
        mnuPrevious.Image = GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.Image = mnuPrevious.Image
        mnuNext.Image = GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.Image = mnuNext.Image
        mnuLast.Image = GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.Image = mnuLast.Image
        mnuExit.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.Image = mnuExit.Image
        tsbExit.ToolTipText = "Exit - [F12]"
    End Sub

    ''' <summary>
    ''' Fills the pay cycle, default calendar and bonus code lists, each with a blank first entry.
    ''' </summary>
    Private Sub LoadLookups()
        ' Pay cycle codes may repeat; a code already in the table is skipped. Quotes are doubled
        ' so the filter expression stays valid.
        Dim payCycles As DataTable = NewLookupTable()
        For Each p As M_PAY_SCHEDULE In GlobalServerCalls.CallForPayCycleCodes(getFullYear(_FY))
            If p.MpsPaySched IsNot Nothing AndAlso p.MpsPaySched.Trim <> "" AndAlso payCycles.Select("Value = '" & p.MpsPaySched.Trim.Replace("'", "''") & "'").Length = 0 Then
                payCycles.Rows.Add(p.MpsPaySched.Trim, p.MpsPaySched.Trim & " - " & p.MpsPaySchedDesc)
            End If
        Next
        BindLookup(cboPayCycle, payCycles)

        Dim calendars As DataTable = NewLookupTable()
        ' Entries with a blank code are left out of each list.
        For Each c As GlobalServerCalls.CalendarHeader In GlobalServerCalls.CallForCalendarHeaders(_Dist, _FY)
            If c IsNot Nothing AndAlso c.Code.Trim <> "" Then calendars.Rows.Add(c.Code.Trim, c.Code.Trim & " - " & c.Name.Trim)
        Next
        BindLookup(cboCalendar, calendars)

        Dim degreeBonus As DataTable = NewLookupTable()
        For Each b As M_PC_BONUS_CODE In GlobalServerCalls.CallForBonusCodes(_Dist, _FY)
            If b.MpbCode IsNot Nothing AndAlso b.MpbCode.Trim <> "" Then degreeBonus.Rows.Add(b.MpbCode.Trim, b.MpbCode.Trim & " - " & b.MpbName)
        Next
        BindLookup(cboDegreeBonus, degreeBonus)
        ' Each combo gets its own table, so a choice in one does not move the other.
        BindLookup(cboLongBonus, degreeBonus.Copy)
    End Sub

    Private Shared Function NewLookupTable() As DataTable
        Dim table As New DataTable
        table.Columns.Add("Value", GetType(String))
        table.Columns.Add("Description", GetType(String))
        ' The blank row lets a combo show "nothing chosen"; ClearScreen and Setdata select it with
        ' "".
        table.Rows.Add("", "")
        Return table
    End Function

    Private Shared Sub BindLookup(ByVal cbo As ComboBox, ByVal table As DataTable)
        cbo.DataSource = table
        cbo.DisplayMember = "Description"
        cbo.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Selects value in a lookup; a value that is not on file is added as "**Not on file**".
    ''' </summary>
    Private Shared Sub SelectLookup(ByVal cbo As ComboBox, ByVal value As String)
        value = If(value, "").Trim
        Dim table As DataTable = CType(cbo.DataSource, DataTable)
        ' A stored code missing from the list, e.g. "X1", gets the row "X1 - **Not on file**". The
        ' combo can then still show it, and Save writes it back unchanged.
        If table.Select("Value = '" & value.Replace("'", "''") & "'").Length = 0 Then table.Rows.Add(value, value & " - **Not on file**")
        cbo.SelectedValue = value
    End Sub

    Private Sub EnableDisableFields()
        ' Only add and update allow editing; any other mode leaves every field read-only.
        Dim canEdit As Boolean = _Mode = DATA_FORM_MODE.dfmNew OrElse _Mode = DATA_FORM_MODE.dfmUpdate
        ' Schedule and model form the record key, so they can only be typed while adding.
        txtSchedule.ReadOnly = _Mode <> DATA_FORM_MODE.dfmNew
        txtModel.ReadOnly = _Mode <> DATA_FORM_MODE.dfmNew
        For Each c As Control In New Control() {txtName, txtKind, txtBegStep, txtMaxStep}
            CType(c, TextBox).ReadOnly = Not canEdit
        Next
        For Each c As ComboBox In New ComboBox() {cboPayCycle, cboCalendar, cboDegreeBonus, cboLongBonus}
            c.Enabled = canEdit
        Next
        grdCellsAmount.ReadOnly = Not canEdit
        ' In add mode, Save is available before any change; in update mode, only once something
        ' changed.
        mnuSave.Enabled = canEdit AndAlso (_Dirty OrElse _Mode = DATA_FORM_MODE.dfmNew)
        tsbSave.Enabled = mnuSave.Enabled
        ' A range is saved under the schedule-model's key, so adding ranges needs a schedule that
        ' is already on file.
        mnuAddRange.Enabled = _Mode = DATA_FORM_MODE.dfmUpdate
        tsbAddRange.Enabled = mnuAddRange.Enabled
        ' Sibling navigation is off while adding.
        cboSiblings.Enabled = _Mode <> DATA_FORM_MODE.dfmNew
    End Sub

    Public Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        tslStatus.Text = pstrMessage
    End Sub

#End Region

#Region "Loading"

    ''' <summary>
    ''' Loads the schedule-model of the main grid's current row (code "SS-MM" in column 1).
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        Dim code As String = ""
        Try
            ' Column 1 of the main grid holds "SS-MM". A failed read, e.g. no current row, leaves
            ' the code blank, and nothing is loaded.
            code = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
        Catch ex As Exception
        End Try
        If code.Trim = "" Then Exit Sub
        ' E.g. "03-01" gives schedule "03" and model "01".
        LoadSchedule(Microsoft.VisualBasic.Left(code, 2), Mid(code, 4, 2))
    End Sub

    Private Sub LoadSchedule(ByVal sched As String, ByVal model As String)
        Dim request As New GlobalServerCalls.PCScheduleRecordCall
        With request
            ' The schedule is looked up in the form's own district and year.
            .MFID = _MasterFile.SecurityID
            .District = _Dist
            .FY = _FY
            .SSDistrict = _Dist
            .SSFY = _FY
            .SSNo = sched
            .Model = model
        End With
        _Schedule = GlobalServerCalls.CallForSalarySchedule(request)
        ' A missing schedule still goes on: the empty header is shown with the requested keys, so
        ' the user sees which code failed.
        If _Schedule.No Is Nothing OrElse _Schedule.No.Trim = "" Then DisplayMessage("Salary schedule " & sched & "-" & model & " not found.") Else DisplayMessage("")
        ' Setdata ignores its argument and reads _Schedule.
        Setdata(Nothing)
        txtSchedule.Text = sched
        txtModel.Text = model
        ' A blank selection shows the first range.
        LoadRanges("")
        ' Cleared last so the freshly loaded record starts clean and the Save buttons are
        ' refreshed.
        Dirty = False
    End Sub

    ''' <summary>
    ''' Shows the schedule-model header held in _Schedule.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        ' Suppresses Header_Changed while the controls are filled.
        _Loading = True
        With _Schedule
            txtName.Text = .Name
            txtKind.Text = .Kind
            txtBegStep.Text = .BegStep
            txtMaxStep.Text = .MaxStep
            SelectLookup(cboPayCycle, .PayCycle)
            ' The default calendar is held as a number; the list shows the four-digit codes.
            SelectLookup(cboCalendar, If(.DefaultCalendar = 0, "", .DefaultCalendar.ToString("0000")))
            SelectLookup(cboDegreeBonus, .DegreeBonusCode)
            SelectLookup(cboLongBonus, .LongBonusCode)
        End With
        _Loading = False
    End Sub

    ''' <summary>
    ''' Lists the ranges of the schedule-model (not those flagged deleted) in rank order and shows the
    ''' cells of selectRange (or of the first range).
    ''' </summary>
    Private Sub LoadRanges(ByVal selectRange As String)
        Dim request As New GlobalServerCalls.PCRangeCall
        With request
            .Di = _Dist
            .FY = _FY
            .SchedNo = txtSchedule.Text
            .Model = txtModel.Text
            .Range = ""
        End With
        Dim defs() As D_PC_RANGE_DEF = GlobalServerCalls.CallForRangeDefs(request)
        ' Drops empty records, records without a schedule number, other models and ranges flagged
        ' deleted, then sorts by rank order.
        _Ranges = (From r In defs
                   Where r IsNot Nothing AndAlso r.PraSsNo IsNot Nothing AndAlso r.PraModelNo = request.Model AndAlso Not HPYesNoToBoolean(r.PraDeletedFlag)
                   Order By r.PraRankOrder).ToArray()
        _Loading = True
        grdRanges.Rows.Clear()
        For Each r As D_PC_RANGE_DEF In _Ranges
            ' Rank shown with two decimals, e.g. 2 becomes "02.00".
            grdRanges.Rows.Add(r.PraRankOrder.ToString("00.00"), r.PraRange, r.PraName)
        Next
        _Loading = False
        ' With no ranges, _Range stays Nothing, the cell grid stays empty, and Save writes no
        ' cells.
        _Range = Nothing
        grdCells.Rows.Clear()
        If _Ranges.Length = 0 Then Exit Sub
        Dim index As Integer = 0
        ' If several ranges match, the last one wins; no match keeps the first range.
        For i As Integer = 0 To _Ranges.Length - 1
            If _Ranges(i).PraRange.Trim = selectRange.Trim Then index = i
        Next
        ' Moving the current cell in code does not raise CellClick, so the cells are loaded
        ' directly below.
        grdRanges.CurrentCell = grdRanges.Rows(index).Cells(0)
        LoadCells(_Ranges(index))
    End Sub

    Private Sub LoadCells(ByVal range As D_PC_RANGE_DEF)
        Dim request As New GlobalServerCalls.PCCellCall
        With request
            .Di = _Dist
            .FY = _FY
            .SchedNo = txtSchedule.Text
            .Model = txtModel.Text
            .Iteration = CELL_ITERATION
            .Numeric = False
            .Range = range.PraRange
            .CellStep = ""
        End With
        _Range = range
        ' Amounts are read again, so earlier change marks no longer apply.
        _Cells.Clear()
        _ChangedSteps.Clear()
        For Each c As D_PC_CELL_VALUE In GlobalServerCalls.CallForCellValues(request)
            ' Only cells of this range with a numeric step are kept; a later record with the same
            ' step replaces an earlier one.
            If c IsNot Nothing AndAlso c.PcvRange IsNot Nothing AndAlso c.PcvRange.Trim = range.PraRange.Trim AndAlso IsNumeric(c.PcvStep) Then
                _Cells(CInt(c.PcvStep)) = c
            End If
        Next
        _Loading = True
        grdCells.Rows.Clear()
        ' Row i - 1 holds step i. CellValueChanged and Save turn row indexes into steps with this
        ' rule.
        For i As Integer = 1 To StepCount()
            Dim amount As String = ""
            ' A step without a cell record shows a blank amount.
            If _Cells.ContainsKey(i) Then amount = _Cells(i).PcvAmount.ToString("0.00")
            grdCells.Rows.Add(i.ToString("00"), amount)
        Next
        _Loading = False
    End Sub

    ''' <summary>
    ''' The schedule's maximum step; all 60 when it is not set.
    ''' </summary>
    Private Function StepCount() As Integer
        Dim steps As Integer = 0
        ' TryParse leaves 0 when the text is not a whole number. E.g. "12" gives 12, while "",
        ' "abc" or "75" give 60.
        Integer.TryParse(txtMaxStep.Text, steps)
        If steps < 1 OrElse steps > MAX_STEPS Then steps = MAX_STEPS
        Return steps
    End Function

    Private Sub ClearScreen()
        _Loading = True
        ' Drops the header, ranges, cells and change marks of the previous record before the
        ' fields are blanked.
        _Schedule = New D_PC_SCHEDULE
        _Ranges = New D_PC_RANGE_DEF() {}
        _Range = Nothing
        _Cells.Clear()
        _ChangedSteps.Clear()
        For Each t As TextBox In New TextBox() {txtSchedule, txtModel, txtName, txtKind, txtBegStep, txtMaxStep}
            t.Text = ""
        Next
        For Each c As ComboBox In New ComboBox() {cboPayCycle, cboCalendar, cboDegreeBonus, cboLongBonus}
            ' "" selects each combo's blank first row.
            c.SelectedValue = ""
        Next
        grdRanges.Rows.Clear()
        grdCells.Rows.Clear()
        _Loading = False
        ' Also refreshes the buttons, so Save is available in add mode.
        Dirty = False
    End Sub

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        _Loading = True
        Try
            cboSiblings.Items.Clear()
            If pstrSibs IsNot Nothing Then
                ' Each sibling holds the code "SS-MM" in 1-30 and the name in 31-60.
                For Each sib As String In pstrSibs
                    If sib IsNot Nothing AndAlso sib.Trim <> "" Then
                        ' E.g. code "03-01" and name "TEACHERS" become the item "03-01: TEACHERS",
                        ' the form that SelectSibling and cboSiblings_SelectedIndexChanged read
                        ' back.
                        cboSiblings.Items.Add(Trim(Mid(sib, 1, 30)) & ": " & Trim(Mid(sib, 31, 30)))
                    End If
                Next
            End If
            ' Re-selects the item of the record on screen in the new list.
            SelectSibling()
        Finally
            _Loading = False
        End Try
    End Sub

    Private Sub SelectSibling()
        ' Keeps the caller's flag, so a call from LoadSiblings still ends with LoadSiblings
        ' resetting it.
        Dim wasLoading As Boolean = _Loading
        _Loading = True
        For i As Integer = 0 To cboSiblings.Items.Count - 1
            ' The colon stops "03-01" from matching a longer code. Setting SelectedIndex raises
            ' SelectedIndexChanged, which _Loading makes a no-op.
            If cboSiblings.Items(i).ToString.StartsWith(txtSchedule.Text & "-" & txtModel.Text & ":") Then cboSiblings.SelectedIndex = i
        Next
        _Loading = wasLoading
    End Sub

    ''' <summary>
    ''' Called by frmMain with "schedule_model_range" after frmDeleteSSN removed a range: the range
    ''' list is read again when it is this schedule-model's.
    ''' </summary>
    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        ' E.g. "03_01_0005" splits into schedule, model and range; fewer than three parts is
        ' ignored.
        Dim parts() As String = pstrCode.Split("_"c)
        If parts.Length < 3 Then Exit Sub
        If parts(0) = txtSchedule.Text AndAlso parts(1) = txtModel.Text Then
            ' Keeps the shown range selected if it still exists; otherwise LoadRanges falls back
            ' to the first range.
            LoadRanges(If(_Range Is Nothing, "", _Range.PraRange))
        End If
    End Sub

#End Region

#Region "Saving"

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        msg = ""
        ' Trimmed length must be 2, so "3" is rejected and "03" accepted.
        If Not IsNumeric(txtSchedule.Text) OrElse txtSchedule.Text.Trim.Length <> 2 Then
            msg = "The schedule number must be two digits."
        ElseIf Not IsNumeric(txtModel.Text) OrElse txtModel.Text.Trim.Length <> 2 Then
            msg = "The model number must be two digits."
        ElseIf txtName.Text.Trim = "" Then
            msg = "Please enter a name for the salary schedule."
        ElseIf txtBegStep.Text.Trim <> "" AndAlso Not IsNumeric(txtBegStep.Text) Then
            msg = "The beginning step must be a number."
        ElseIf txtMaxStep.Text.Trim <> "" AndAlso (Not IsNumeric(txtMaxStep.Text) OrElse CInt(Val(txtMaxStep.Text)) < 1 OrElse CInt(Val(txtMaxStep.Text)) > MAX_STEPS) Then
            msg = "The maximum step must be from 1 to " & MAX_STEPS.ToString & "."
        ElseIf IsNumeric(txtBegStep.Text) AndAlso IsNumeric(txtMaxStep.Text) AndAlso Val(txtBegStep.Text) > Val(txtMaxStep.Text) Then
            msg = "The beginning step cannot be after the maximum step."
        Else
            ' Blank amounts pass (Save writes them as 0). Only non-numeric text fails, and with
            ' several bad rows the message names the last one.
            For Each row As DataGridViewRow In grdCells.Rows
                Dim value As Object = row.Cells(1).Value
                If value IsNot Nothing AndAlso value.ToString.Trim <> "" AndAlso Not IsNumeric(value) Then
                    msg = "Step " & row.Cells(0).Value.ToString & ": the amount is not a number."
                End If
            Next
        End If
        Return msg = ""
    End Function

    ''' <summary>
    ''' Saves the schedule-model header (added in add mode) and the changed cells of the shown range
    ''' (a step without a cell record is added). Returns True when everything was saved.
    ''' </summary>
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Dim msg As String = ""
        ' Commits an edit still in progress, so its value reaches Verify and CellValueChanged
        ' marks the step before saving.
        grdCells.EndEdit()
        If Not Verify(msg) Then
            DisplayMessage(msg)
            MessageBox.Show(msg, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        With _Schedule
            .DiNo = _Dist
            .YrNo = _FY
            .No = txtSchedule.Text
            .ModelNo = txtModel.Text
            .Name = txtName.Text.Trim
            .Kind = txtKind.Text.Trim
            .BegStep = txtBegStep.Text.Trim
            .MaxStep = txtMaxStep.Text.Trim
            .PayCycle = CStr(cboPayCycle.SelectedValue)
            ' Val turns "0007" into 7 and a blank selection into 0, the reverse of what Setdata
            ' shows.
            .DefaultCalendar = CInt(Val(cboCalendar.SelectedValue))
            .DegreeBonusCode = CStr(cboDegreeBonus.SelectedValue)
            .LongBonusCode = CStr(cboLongBonus.SelectedValue)
        End With
        Dim addMode As Boolean = _Mode = DATA_FORM_MODE.dfmNew
        ' The header is keyed with a blank two-character type and a blank range; passing
        ' _MasterFile makes SaveRecord refresh the main grid.
        If Not SaveRecord(_Schedule.AsString(EntryPoint._MySocketProxy.ServerDataType), "  ", "    ",
                          If(addMode, GlobalServerCalls.MFOption.MF_OPTION_ADD, GlobalServerCalls.MFOption.MF_OPTION_UPDATE), _MasterFile) Then
            Return False
        End If

        ' Only the range on screen can have changed cells, since switching ranges saves or keeps
        ' them first.
        If _Range IsNot Nothing Then
            ' Iterates a copy because each saved step is removed from the list inside the loop.
            For Each stepNo As Integer In _ChangedSteps.ToArray
                ' Row stepNo - 1 holds the step. Val turns a blank amount into 0.
                If Not SaveCell(_Range, stepNo, Val(grdCells.Rows(stepNo - 1).Cells(1).Value)) Then Return False
                ' Removed only after success, so a failed save keeps this and the following steps
                ' marked for the next attempt.
                _ChangedSteps.Remove(stepNo)
            Next
        End If

        ' After the first add, the record exists, so later saves update it and the key fields
        ' lock.
        If addMode Then Mode = DATA_FORM_MODE.dfmUpdate
        Dirty = False
        DisplayMessage(If(addMode, "Add complete.", "Update complete."))
        Return True
    End Function

    ''' <summary>
    ''' Updates the cell of a step, or adds it when the step has no cell record yet.
    ''' </summary>
    Private Function SaveCell(ByVal range As D_PC_RANGE_DEF, ByVal stepNo As Integer, ByVal amount As Double) As Boolean
        Dim cell As D_PC_CELL_VALUE = Nothing
        Dim pOption As GlobalServerCalls.MFOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
        ' A step not yet on file is built with the full cell key and added instead of updated.
        If Not _Cells.TryGetValue(stepNo, cell) Then
            cell = New D_PC_CELL_VALUE
            With cell
                .PcvDiNo = _Dist
                .PcvYrNo = _FY
                .PcvSsNo = txtSchedule.Text
                .PcvModelNo = txtModel.Text
                .PcvIteration = CELL_ITERATION
                .PcvRange = range.PraRange
                .PcvStep = stepNo.ToString("00")
            End With
            pOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
        End If
        cell.PcvAmount = amount
        ' Range part of the key is range (padded to 4), step and iteration. E.g. range "5", step 3
        ' gives "5   0301". Nothing is passed, so the main grid is not refreshed.
        If Not SaveRecord(cell.AsString(EntryPoint._MySocketProxy.ServerDataType), "CV", range.PraRange.PadRight(4) & stepNo.ToString("00") & CELL_ITERATION, pOption, Nothing) Then
            Return False
        End If
        ' Kept so the next save of this step is an update.
        _Cells(stepNo) = cell
        Return True
    End Function

    ''' <summary>
    ''' Sends one record of this schedule-model, keyed district, year, schedule, model, type and
    ''' range (blank type and range for the header). The main grid is refreshed only for a header
    ''' (masterFile set).
    ''' </summary>
    Private Function SaveRecord(ByVal record As String, ByVal recordType As String, ByVal range As String, ByVal pOption As GlobalServerCalls.MFOption, ByVal masterFile As CMasterfile) As Boolean
        Dim cmf As New ComplexMasterFileData
        With cmf
            .mstrmasterfileID = _MasterFile.SecurityID
            .mstrDistrict = _Dist
            .mstrFY = _FY
            ' E.g. district "05", year "24", schedule "03", model "01" and a header give
            ' "05240301" followed by six blanks; a range shorter than four characters is padded.
            .MFKey = _Dist & _FY & txtSchedule.Text & txtModel.Text & recordType & range.PadRight(4)
            ' The main grid knows schedule-models by this "SS-MM" code.
            .code = txtSchedule.Text & "-" & txtModel.Text
            .mstrRecordToSave = record
        End With
        Return cmf.SaveRecord(pOption, masterFile, Me)
    End Function

#End Region

#Region "Ranges"

    Private Sub mnuAddRange_Click(sender As Object, e As EventArgs) Handles mnuAddRange.Click, tsbAddRange.Click
        ' Pending changes are saved first; if that save fails, the dialog does not open.
        If Dirty AndAlso Not CBool(Save()) Then Exit Sub
        _frmAddSSNRange = New frmAddSSNRange
        _frmAddSSNRange.AllowAmountToBeChanged = True
        _frmAddSSNRange.ShowDialog(Me)
        ' Clearing the field detaches its events once the dialog is gone.
        _frmAddSSNRange.Dispose()
        _frmAddSSNRange = Nothing
    End Sub

    ''' <summary>
    ''' Adds the range entered in frmAddSSNRange as the last in rank, with one cell per step whose
    ''' amounts the server works out from the first step and the increase ($ or %). Cancel keeps the
    ''' dialog open when the range cannot be added.
    ''' </summary>
    Private Sub _frmAddSSNRange_AddRange(RangeNo As String, RangeName As String, RangeAbbrev As String, StepType As String, FirstStepAmount As Double, StepDeltaAmount As Double, ByRef Cancel As Boolean) Handles _frmAddSSNRange.AddRange
        ' Compared with the loaded ranges only, ignoring surrounding spaces, so a range flagged
        ' deleted is not counted here.
        For Each r As D_PC_RANGE_DEF In _Ranges
            If r.PraRange.Trim = RangeNo.Trim Then
                MessageBox.Show("Range " & RangeNo & " already exists in salary schedule " & txtSchedule.Text & "-" & txtModel.Text & ".", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Cancel = True
                Exit Sub
            End If
        Next

        Dim calc As New GlobalServerCalls.CalcCall
        With calc
            .MFID = _MasterFile.SecurityID
            .Di = _Dist
            .FY = _FY
            .SSDi = _Dist
            .SSFY = _FY
            .SSNo = txtSchedule.Text
            .Model = txtModel.Text
            .Filler = ""
            .StepsType = "D"
            .RangeEntered = " "
            .StepsIncreaseType = StepType
            ' Amounts are sent in whole cents, e.g. 1234.56 becomes "123456" and a delta of 2.5
            ' becomes "250".
            .StepDelta = CLng(Math.Round(StepDeltaAmount * 100)).ToString
            .RangeAmount = "0"
            .RangeIncrease = "0"
            .BaseStepValue = CLng(Math.Round(FirstStepAmount * 100)).ToString
        End With
        Dim values() As GlobalServerCalls.CalcValue = GlobalServerCalls.CallForCalcValues(calc, True)
        ' Without a first result there are no step amounts, so nothing is saved.
        If values Is Nothing OrElse values(0) Is Nothing Then
            MessageBox.Show("The step amounts of range " & RangeNo & " could not be calculated.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If

        Dim range As New D_PC_RANGE_DEF
        With range
            .PraDiNo = _Dist
            .PraYrNo = _FY
            .PraSsNo = txtSchedule.Text
            .PraModelNo = txtModel.Text
            .PraRange = RangeNo
            .PraName = RangeName
            .PraAbbrev = RangeAbbrev
            ' Rank after the count of loaded ranges, e.g. three ranges give 4.
            .PraRankOrder = _Ranges.Length + 1
            .PraDeletedFlag = "N"
        End With
        ' Saved with the blank type like the header, told apart from it by the range number in the
        ' key.
        If Not SaveRecord(range.AsString(EntryPoint._MySocketProxy.ServerDataType), "  ", RangeNo, GlobalServerCalls.MFOption.MF_OPTION_ADD, Nothing) Then
            Cancel = True
            Exit Sub
        End If
        ' Emptying _Cells makes SaveCell add every step of the new range, since none is on file
        ' yet.
        _Cells.Clear()
        For stepNo As Integer = 1 To StepCount()
            ' values(0).CellValue is indexed from 0, so step 1 takes entry 0.
            If Not SaveCell(range, stepNo, values(0).CellValue(stepNo - 1)) Then
                Cancel = True
                ' A failed cell stops the loop; the range and the cells saved before it stay on
                ' file.
                Exit For
            End If
        Next
        ' Reloaded even after a failure, so the list shows whatever was saved, with the new range
        ' selected.
        LoadRanges(RangeNo)
        If Not Cancel Then DisplayMessage("Range " & RangeNo & " added.")
    End Sub

    Private Sub grdRanges_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRanges.CellClick
        ' Header clicks and rows beyond the loaded ranges are ignored.
        If _Loading OrElse e.RowIndex < 0 OrElse e.RowIndex >= _Ranges.Length Then Exit Sub
        ' Clicking the range already shown does not reload it, so unsaved amounts stay on screen.
        If _Range IsNot Nothing AndAlso _Ranges(e.RowIndex).PraRange = _Range.PraRange Then Exit Sub
        ' Only cell changes are saved before switching; a failed save keeps the current range.
        ' Header-only edits stay pending.
        If _ChangedSteps.Count > 0 AndAlso Not CBool(Save()) Then Exit Sub
        LoadCells(_Ranges(e.RowIndex))
    End Sub

    Private Sub grdCells_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdCells.CellValueChanged
        If _Loading OrElse e.RowIndex < 0 Then Exit Sub
        ' Row index + 1 is the step number.
        If Not _ChangedSteps.Contains(e.RowIndex + 1) Then _ChangedSteps.Add(e.RowIndex + 1)
        Dirty = True
    End Sub

    Private Sub Header_Changed(sender As Object, e As EventArgs) Handles txtName.TextChanged, txtKind.TextChanged, txtBegStep.TextChanged, txtMaxStep.TextChanged,
        cboPayCycle.SelectedIndexChanged, cboCalendar.SelectedIndexChanged, cboDegreeBonus.SelectedIndexChanged, cboLongBonus.SelectedIndexChanged
        ' Every header edit made by the user, typed or chosen, marks the record dirty.
        If Not _Loading Then Dirty = True
    End Sub

#End Region

#Region "Navigation and commands"

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click
        ' Save reports its own result.
        Save()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click
        Me.Close()
    End Sub

    Private Sub mnuFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        ' The code GoToFirstRow returns is handed to GoToCode.
        GoToCode(EntryPoint._mainForm.GoToFirstRow(1))
    End Sub

    Private Sub mnuPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
        GoToCode(EntryPoint._mainForm.GoToPreviousRow(1))
    End Sub

    Private Sub mnuNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click
        GoToCode(EntryPoint._mainForm.GoToNextRow(1))
    End Sub

    Private Sub mnuLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click
        GoToCode(EntryPoint._mainForm.GoToLastRow(1))
    End Sub

    ''' <summary>
    ''' Shows the schedule-model "SS-MM" the main grid moved to; unsaved changes are offered for saving
    ''' first. A blank code (no row) changes nothing.
    ''' </summary>
    Private Sub GoToCode(ByVal code As String)
        If code Is Nothing OrElse code.Trim = "" Then Exit Sub
        If Dirty Then
            Select Case MessageBox.Show("You have unsaved changes for this salary schedule. Do you want to save them?", ApplicationFriendlyName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Cancel
                    Exit Sub
                Case DialogResult.Yes
                    If Not CBool(Save()) Then Exit Sub
            End Select
        End If
        ' Moving off an unsaved new record leaves add mode, since the loaded record is already on
        ' file.
        If _Mode = DATA_FORM_MODE.dfmNew Then Mode = DATA_FORM_MODE.dfmUpdate
        LoadSchedule(Microsoft.VisualBasic.Left(code, 2), Mid(code, 4, 2))
        ' Keeps the sibling list on the record now shown.
        SelectSibling()
    End Sub

    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If _Loading OrElse cboSiblings.SelectedIndex < 0 Then Exit Sub
        ' The first five characters of an item are its "SS-MM" code.
        Dim code As String = Microsoft.VisualBasic.Left(cboSiblings.Text, 5)
        ' Choosing the record already shown does nothing.
        If code = txtSchedule.Text & "-" & txtModel.Text Then Exit Sub
        ' GoToRowForCode only moves the main grid (it returns ""), so the code is loaded here.
        EntryPoint._mainForm.GoToRowForCode(code, 1)
        GoToCode(code)
    End Sub

#End Region

End Class
