Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

''' <summary>
''' Original salary schedules (SS). One schedule-model (D_SCHEDULE: name, number of steps, benefit
''' amounts) with its ranges (D_SCHED_MATRIX: rank, range and the step amounts of the range). The
''' records are keyed by district, year, schedule, model, two spaces and range, the key frmDeleteSS
''' deletes with; the schedule-model itself has a blank range.
''' </summary>
Partial Public Class frmSSMF
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' MAX_STEPS caps the steps in a range. StepCount and Verify both use it, and a step count that
    ''' is unset or out of range shows all 60 rows.
    ''' </summary>
    Private Const MAX_STEPS As Integer = 60
    ''' <summary>
    ''' There is one grdBenefits row per benefit amount. Setdata and Save address row i and
    ''' SsBenefitAmount(i) with the same index, from 0 to 23.
    ''' </summary>
    Private Const BENEFIT_COUNT As Integer = 24

    Private _MasterFile As CMasterfile
    Private _Mode As DATA_FORM_MODE
    Private _Dirty As Boolean
    ''' <summary>
    ''' While _Loading is True, the change handlers ignore events, so filling the grids, text boxes
    ''' and sibling list from code neither marks the form dirty nor navigates.
    ''' </summary>
    Private _Loading As Boolean
    ''' <summary>
    ''' _Dist is the district padded to two digits, and _FY keeps only the last two characters of
    ''' the year. Both start every request and every record key.
    ''' </summary>
    Private _Dist As String = ""
    Private _FY As String = ""
    ''' <summary>
    ''' Save writes the on-screen fields into this loaded header record and sends it, so any fields
    ''' not shown keep the values that were read.
    ''' </summary>
    Private _Schedule As New D_SCHEDULE
    ''' <summary>
    ''' _Ranges holds the ranges sorted by RangeNo. Row i of grdRanges is _Ranges(i), and
    ''' grdRanges_CellClick relies on that.
    ''' </summary>
    Private _Ranges() As D_SCHED_MATRIX = {}
    ''' <summary>
    ''' The range whose steps are shown; _RangeDirty is set when one of its amounts changes.
    ''' </summary>
    Private _Range As D_SCHED_MATRIX
    ''' <summary>
    ''' LoadSteps and a successful range save clear _RangeDirty. Save sends the range record only
    ''' while the flag is set.
    ''' </summary>
    Private _RangeDirty As Boolean
    ''' <summary>
    ''' Declared WithEvents so that the dialog's AddRange event reaches _frmAddSSRange_AddRange
    ''' while ShowDialog is open.
    ''' </summary>
    Private WithEvents _frmAddSSRange As frmAddSSRange

    Public Property ModeAddNoPreload As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
    Public Property InitialRow As Integer Implements _IComplicatedMasterFile.InitialRow

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get
        Set(ByVal value As CMasterfile)
            _MasterFile = value
            ' The title becomes the trimmed description followed by the security ID in brackets.
            If value IsNot Nothing Then Me.Text = Trim(value.Description) & " (" & Trim(value.SecurityID) & ")"
        End Set
    End Property

    Friend Property Mode() As DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get
        Set(ByVal value As DATA_FORM_MODE)
            _Mode = value
            ' Refreshing the controls in the setter makes read-only states and buttons follow the
            ' mode at once.
            EnableDisableFields()
        End Set
    End Property

    Private Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal value As Boolean)
            _Dirty = value
            ' Save's availability depends on Dirty, so the buttons are refreshed here as well.
            EnableDisableFields()
        End Set
    End Property

#Region "Form events"

    Private Sub frmSSMF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetupIcons()
        ' For example, a district of "5" becomes "05".
        _Dist = EntryPoint._mainForm.CurDi().Trim.PadLeft(2, "0"c)
        _FY = Microsoft.VisualBasic.Right(EntryPoint._mainForm.CurFY(), 2)
        SetupColumnsLocSize(Me, grdRanges, frmSSMF_ColumnWidths_A, frmSSMF_LocSize, grdBenefits, frmSSMF_Benefits_ColumnWidths)

        ' The benefit names label the 24 benefit amounts of the schedule.
        Dim names As GlobalServerCalls.BenefitName = GlobalServerCalls.CallForBenefitNames()
        ' The benefit rows must exist before the record is loaded, because Setdata writes into
        ' grdBenefits.Rows(i) by index.
        grdBenefits.Rows.Clear()
        For i As Integer = 0 To BENEFIT_COUNT - 1
            Dim benefitName As String = names.GetName((i + 1).ToString)
            ' A missing or blank name falls back to a numbered label, for example "Benefit 3" for
            ' the third row.
            If benefitName Is Nothing OrElse benefitName.Trim = "" Then benefitName = "Benefit " & (i + 1).ToString
            grdBenefits.Rows.Add(benefitName.Trim, "")
        Next

        ' Add mode without preload starts blank. Otherwise the main grid's current row is loaded,
        ' even in add mode, so its values become the starting point of the new record.
        If Mode = DATA_FORM_MODE.dfmNew AndAlso ModeAddNoPreload Then
            ClearScreen()
        Else
            GetComplicatedMasterFileRecord()
        End If
        EnableDisableFields()
    End Sub

    Private Sub frmSSMF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel, or a Yes whose save fails, keeps the form open. No closes it and discards the
        ' changes.
        If Dirty Then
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
        ' The layout is stored only when the close goes ahead.
        SaveColumnWidthsLocSize(Me, grdRanges, frmSSMF_ColumnWidths_A, frmSSMF_LocSize, grdBenefits, frmSSMF_Benefits_ColumnWidths)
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

    Private Sub EnableDisableFields()
        Dim canEdit As Boolean = _Mode = DATA_FORM_MODE.dfmNew OrElse _Mode = DATA_FORM_MODE.dfmUpdate
        ' Schedule and model form the record key, so they can be typed only while adding.
        txtSchedule.ReadOnly = _Mode <> DATA_FORM_MODE.dfmNew
        txtModel.ReadOnly = _Mode <> DATA_FORM_MODE.dfmNew
        txtName.ReadOnly = Not canEdit
        txtSteps.ReadOnly = Not canEdit
        grdStepsAmount.ReadOnly = Not canEdit
        grdBenefitsAmount.ReadOnly = Not canEdit
        ' In add mode Save is always available. In update mode it is available only when something
        ' changed.
        mnuSave.Enabled = canEdit AndAlso (_Dirty OrElse _Mode = DATA_FORM_MODE.dfmNew)
        tsbSave.Enabled = mnuSave.Enabled
        ' Ranges can be added only in update mode, that is, to a schedule-model that was loaded or
        ' has already been added.
        mnuAddRange.Enabled = _Mode = DATA_FORM_MODE.dfmUpdate
        tsbAddRange.Enabled = mnuAddRange.Enabled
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
            ' Any failure reading the cell, such as no current row or an empty value, leaves code
            ' blank, and then nothing is loaded.
            code = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
        Catch ex As Exception
        End Try
        If code.Trim = "" Then Exit Sub
        ' The code "SS-MM" is split by position: "03-01" gives schedule "03" from characters 1-2
        ' and model "01" from characters 4-5.
        LoadSchedule(Microsoft.VisualBasic.Left(code, 2), Mid(code, 4, 2))
    End Sub

    Private Sub LoadSchedule(ByVal sched As String, ByVal model As String)
        Dim request As New GlobalServerCalls.DScheduleRecordCall
        Dim sRec As String = ""
        With request
            .MFID = _MasterFile.SecurityID
            .District = _Dist
            .FY = _FY
            .SSDistrict = _Dist
            .SSFY = _FY
            .SSNo = sched
            .Model = model
        End With
        ' sRec receives the raw record. When it is empty, only the message reports that the record
        ' was not found; the form still shows whatever _Schedule was returned.
        _Schedule = GlobalServerCalls.CallForSalaryScheduleOriginal(request, sRec)
        If sRec = "" Then DisplayMessage("Salary schedule " & sched & "-" & model & " not found.") Else DisplayMessage("")
        Setdata(Nothing)
        ' The key boxes are filled before LoadRanges because LoadRanges builds its request from
        ' them.
        txtSchedule.Text = sched
        txtModel.Text = model
        LoadRanges("")
        ' Clearing Dirty also refreshes the Save buttons through the setter.
        Dirty = False
    End Sub

    ''' <summary>
    ''' Shows the schedule-model header held in _Schedule.
    ''' </summary>
    Public Sub Setdata(pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        _Loading = True
        With _Schedule
            txtName.Text = .SsName
            ' A step count of 0 or less is shown blank, which StepCount then treats as 60.
            txtSteps.Text = If(.SsSteps > 0, .SsSteps.ToString, "")
            For i As Integer = 0 To BENEFIT_COUNT - 1
                If .SsBenefitAmount IsNot Nothing AndAlso i <= UBound(.SsBenefitAmount) Then
                    ' Amounts are shown with two decimals, for example 1250.5 as "1250.50".
                    grdBenefits.Rows(i).Cells(1).Value = .SsBenefitAmount(i).ToString("0.00")
                End If
            Next
        End With
        _Loading = False
    End Sub

    ''' <summary>
    ''' Lists the ranges of the schedule-model in rank order and shows the steps of selectRange (or
    ''' of the first range).
    ''' </summary>
    Private Sub LoadRanges(ByVal selectRange As String)
        Dim request As New GlobalServerCalls.SchedMatrixCall
        With request
            .Di = _Dist
            .FY = _FY
            .SchedNo = txtSchedule.Text
            .Model = txtModel.Text
            .Range = ""
        End With
        Dim matrices() As D_SCHED_MATRIX = GlobalServerCalls.CallForSchedMatrix(request)
        ' Only non-null records for this schedule and model with a non-blank range are kept, which
        ' drops the header record with its blank range. RangeNo values added here are four-digit
        ' strings such as "0001", so sorting them as text keeps rank order.
        _Ranges = (From m In matrices
                   Where m IsNot Nothing AndAlso m.SsNo = request.SchedNo AndAlso m.SsModelNo = request.Model AndAlso m.SsRange IsNot Nothing AndAlso m.SsRange.Trim <> ""
                   Order By m.RangeNo).ToArray()
        ' While the rows are refilled, _Loading makes the grid events ignore the changes.
        _Loading = True
        grdRanges.Rows.Clear()
        For Each m As D_SCHED_MATRIX In _Ranges
            grdRanges.Rows.Add(m.RangeNo, m.SsRange)
        Next
        _Loading = False
        ' The current range and its steps are cleared first, so an empty range list leaves nothing
        ' shown.
        _Range = Nothing
        grdSteps.Rows.Clear()
        If _Ranges.Length = 0 Then Exit Sub
        Dim index As Integer = 0
        For i As Integer = 0 To _Ranges.Length - 1
            ' The last range whose trimmed name matches wins. With no match, for example "" on the
            ' first load, index stays 0 and the first range is shown.
            If _Ranges(i).SsRange.Trim = selectRange.Trim Then index = i
        Next
        ' Setting CurrentCell only highlights the row and does not raise CellClick, so the steps
        ' are loaded explicitly.
        grdRanges.CurrentCell = grdRanges.Rows(index).Cells(0)
        LoadSteps(_Ranges(index).SsRange)
    End Sub

    Private Sub LoadSteps(ByVal range As String)
        Dim request As New GlobalServerCalls.SchedMatrixCall
        With request
            .Di = _Dist
            .FY = _FY
            .SchedNo = txtSchedule.Text
            .Model = txtModel.Text
            .Range = range
        End With
        _Range = Nothing
        ' The reply may contain other records. Only one whose trimmed range equals the requested
        ' range is kept, the last if several match. With none, _Range stays Nothing and the grid
        ' stays empty.
        For Each m As D_SCHED_MATRIX In GlobalServerCalls.CallForDSchedMatrix(request)
            If m IsNot Nothing AndAlso m.SsRange IsNot Nothing AndAlso m.SsRange.Trim = range.Trim Then _Range = m
        Next
        _Loading = True
        grdSteps.Rows.Clear()
        If _Range IsNot Nothing Then
            ' The row count follows txtSteps through StepCount, so changing the step count changes
            ' the rows only on the next load.
            For i As Integer = 0 To StepCount() - 1
                ' Steps are labelled "01", "02" and so on up to the step count.
                grdSteps.Rows.Add((i + 1).ToString("00"), _Range.SsStepAmount(i).ToString("0.00"))
            Next
        End If
        _Loading = False
        ' The amounts just loaded have no unsaved changes.
        _RangeDirty = False
    End Sub

    ''' <summary>
    ''' The schedule's number of steps; all 60 when it is not set.
    ''' </summary>
    Private Function StepCount() As Integer
        Dim steps As Integer = 0
        ' TryParse leaves 0 when parsing fails. So "12" gives 12, while "" or "75" gives 60.
        Integer.TryParse(txtSteps.Text, steps)
        If steps < 1 OrElse steps > MAX_STEPS Then steps = MAX_STEPS
        Return steps
    End Function

    Private Sub ClearScreen()
        _Loading = True
        ' A fresh D_SCHEDULE means Save starts from an empty header instead of the previously
        ' loaded one.
        _Schedule = New D_SCHEDULE
        _Ranges = New D_SCHED_MATRIX() {}
        _Range = Nothing
        txtSchedule.Text = ""
        txtModel.Text = ""
        txtName.Text = ""
        txtSteps.Text = ""
        grdRanges.Rows.Clear()
        grdSteps.Rows.Clear()
        For Each row As DataGridViewRow In grdBenefits.Rows
            row.Cells(1).Value = ""
        Next
        _Loading = False
        ' Setting Dirty through the property also refreshes the buttons for the blank form.
        Dirty = False
    End Sub

    Public Sub LoadSiblings(ByRef pstrSibs() As String, Optional pblnReload As Boolean = False) Implements _IComplicatedMasterFile.LoadSiblings
        ' This keeps cboSiblings_SelectedIndexChanged from navigating while the list is refilled
        ' and reselected. Finally resets the flag even if filling fails.
        _Loading = True
        Try
            cboSiblings.Items.Clear()
            If pstrSibs IsNot Nothing Then
                ' Each sibling holds the code "SS-MM" in 1-30 and the name in 31-60.
                For Each sib As String In pstrSibs
                    If sib IsNot Nothing AndAlso sib.Trim <> "" Then
                        ' Items look like "03-01: Name". SelectSibling matches the "SS-MM:"
                        ' prefix, and cboSiblings_SelectedIndexChanged takes the first five
                        ' characters.
                        cboSiblings.Items.Add(Trim(Mid(sib, 1, 30)) & ": " & Trim(Mid(sib, 31, 30)))
                    End If
                Next
            End If
            SelectSibling()
        Finally
            _Loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Called by frmMain with "schedule_model_range" after frmDeleteSS removed a range (or
    ''' "AllRangesDeleted" for every range): the range list is read again when it is this
    ''' schedule-model's.
    ''' </summary>
    Public Sub RemoveARecord(pstrCode As String) Implements _IComplicatedMasterFile.RemoveARecord
        ' For example, "03_01_A" has three parts. Only the first two are compared, so a third part
        ' naming any range, or AllRangesDeleted, triggers the same reload. Codes with fewer than
        ' three parts are ignored.
        Dim parts() As String = pstrCode.Split("_"c)
        If parts.Length < 3 Then Exit Sub
        If parts(0) = txtSchedule.Text AndAlso parts(1) = txtModel.Text Then
            ' The reload keeps the shown range selected if it still exists; otherwise it falls
            ' back to the first range.
            Dim shown As String = If(_Range Is Nothing, "", _Range.SsRange)
            LoadRanges(shown)
        End If
    End Sub

#End Region

#Region "Saving"

    Public Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' The header checks stop at the first failure. The two grid loops run to the end, so the
        ' message names the last bad row found.
        msg = ""
        ' For example, "3" fails the length test while "03" passes.
        If Not IsNumeric(txtSchedule.Text) OrElse txtSchedule.Text.Trim.Length <> 2 Then
            msg = "The schedule number must be two digits."
        ElseIf Not IsNumeric(txtModel.Text) OrElse txtModel.Text.Trim.Length <> 2 Then
            msg = "The model number must be two digits."
        ElseIf txtName.Text.Trim = "" Then
            msg = "Please enter a name for the salary schedule."
        ElseIf txtSteps.Text.Trim <> "" AndAlso (Not IsNumeric(txtSteps.Text) OrElse CInt(Val(txtSteps.Text)) < 1 OrElse CInt(Val(txtSteps.Text)) > MAX_STEPS) Then
            msg = "The number of steps must be from 1 to " & MAX_STEPS.ToString & "."
        Else
            For Each row As DataGridViewRow In grdSteps.Rows
                If Not IsAmount(row.Cells(1).Value) Then msg = "Step " & row.Cells(0).Value.ToString & ": the amount is not a number."
            Next
            For Each row As DataGridViewRow In grdBenefits.Rows
                If Not IsAmount(row.Cells(1).Value) Then msg = row.Cells(0).Value.ToString & ": the amount is not a number."
            Next
        End If
        Return msg = ""
    End Function

    Private Shared Function IsAmount(ByVal value As Object) As Boolean
        ' Blank cells count as valid amounts; Val turns them into 0 when saving.
        Return value Is Nothing OrElse value.ToString.Trim = "" OrElse IsNumeric(value)
    End Function

    ''' <summary>
    ''' Saves the schedule-model header (added in add mode) and the shown range when one of its step
    ''' amounts changed. Returns True when everything was saved.
    ''' </summary>
    Public Function Save() As Object Implements _IComplicatedMasterFile.Save
        Dim msg As String = ""
        ' EndEdit commits a cell that is still being edited, so Verify and the copy below see its
        ' value.
        grdSteps.EndEdit()
        grdBenefits.EndEdit()
        If Not Verify(msg) Then
            DisplayMessage(msg)
            MessageBox.Show(msg, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        With _Schedule
            .SsDiNo = _Dist
            .SsYrNo = _FY
            .SsNo = txtSchedule.Text
            .SsModelNo = txtModel.Text
            .SsName = txtName.Text.Trim
            ' Val("") is 0, so a blank step count is stored as 0.
            .SsSteps = CInt(Val(txtSteps.Text))
            For i As Integer = 0 To BENEFIT_COUNT - 1
                .SsBenefitAmount(i) = Val(grdBenefits.Rows(i).Cells(1).Value)
            Next
        End With
        Dim addMode As Boolean = _Mode = DATA_FORM_MODE.dfmNew
        ' Four spaces as the range give the header its blank range key. The header is sent with
        ' _MasterFile so the main grid is refreshed, as an add in add mode and an update
        ' otherwise.
        If Not SaveRecord(_Schedule.AsString(EntryPoint._MySocketProxy.ServerDataType), "    ",
                          If(addMode, GlobalServerCalls.MFOption.MF_OPTION_ADD, GlobalServerCalls.MFOption.MF_OPTION_UPDATE), _MasterFile) Then
            Return False
        End If

        ' The header is sent first. If it fails, nothing else is sent. If the range fails, the
        ' header stays saved but Dirty remains set, so the next save sends both again.
        If _RangeDirty AndAlso _Range IsNot Nothing Then
            For i As Integer = 0 To grdSteps.Rows.Count - 1
                ' Only as many amounts as there are grid rows are copied; later entries of
                ' SsStepAmount keep their loaded values.
                _Range.SsStepAmount(i) = Val(grdSteps.Rows(i).Cells(1).Value)
            Next
            If Not SaveRecord(_Range.AsString(EntryPoint._MySocketProxy.ServerDataType), _Range.SsRange, GlobalServerCalls.MFOption.MF_OPTION_UPDATE, Nothing) Then
                Return False
            End If
            _RangeDirty = False
        End If

        ' After the first successful add, later saves of this record are updates.
        If addMode Then Mode = DATA_FORM_MODE.dfmUpdate
        Dirty = False
        DisplayMessage(If(addMode, "Add complete.", "Update complete."))
        Return True
    End Function

    ''' <summary>
    ''' Sends one record of this schedule-model, keyed district, year, schedule, model, two spaces and
    ''' range (blank for the header). The main grid is refreshed only for a header (masterFile set).
    ''' </summary>
    Private Function SaveRecord(ByVal record As String, ByVal range As String, ByVal pOption As GlobalServerCalls.MFOption, ByVal masterFile As CMasterfile) As Boolean
        Dim cmf As New ComplexMasterFileData
        With cmf
            .mstrmasterfileID = _MasterFile.SecurityID
            .mstrDistrict = _Dist
            .mstrFY = _FY
            ' For example, district "05", year "24", schedule "03", model "01" and range "A" give
            ' "05240301  A   ". A four-space header range gives "05240301" followed by six spaces.
            .MFKey = _Dist & _FY & txtSchedule.Text & txtModel.Text & "  " & range.PadRight(4)
            .code = txtSchedule.Text & "-" & txtModel.Text
            .mstrRecordToSave = record
        End With
        Return cmf.SaveRecord(pOption, masterFile, Me)
    End Function

#End Region

#Region "Ranges"

    Private Sub mnuAddRange_Click(sender As Object, e As EventArgs) Handles mnuAddRange.Click, tsbAddRange.Click
        ' Unsaved changes are saved first, and the dialog is not shown if that save fails.
        If Dirty AndAlso Not CBool(Save()) Then Exit Sub
        _frmAddSSRange = New frmAddSSRange
        _frmAddSSRange.AllowAmountToBeChanged = True
        _frmAddSSRange.ShowDialog(Me)
        _frmAddSSRange.Dispose()
        _frmAddSSRange = Nothing
    End Sub

    ''' <summary>
    ''' Adds the range entered in frmAddSSRange: the server works out the step amounts from the first
    ''' step and the increase ($ or %), the range is added as the last in rank. Cancel keeps the
    ''' dialog open when the range cannot be added.
    ''' </summary>
    Private Sub _frmAddSSRange_AddRange(ByVal RangeNo As String, ByVal StepType As String, ByVal FirstStepAmount As Double, ByVal StepDeltaAmount As Double, ByRef Cancel As Boolean) Handles _frmAddSSRange.AddRange
        For Each m As D_SCHED_MATRIX In _Ranges
            ' Names are compared trimmed, so "A" and "A " count as the same range.
            If m.SsRange.Trim = RangeNo.Trim Then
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
            ' Amounts are sent as whole cents, for example 1500.25 as "150025" and a 3.5 increase
            ' as "350".
            .StepDelta = CLng(Math.Round(StepDeltaAmount * 100)).ToString
            .RangeAmount = "0"
            .RangeIncrease = "0"
            .BaseStepValue = CLng(Math.Round(FirstStepAmount * 100)).ToString
        End With
        Dim values() As GlobalServerCalls.CalcValue = GlobalServerCalls.CallForCalcValues(calc, True, False, True)
        ' Only the first returned value row is used. It supplies the step amounts below.
        If values Is Nothing OrElse values(0) Is Nothing Then
            MessageBox.Show("The step amounts of range " & RangeNo & " could not be calculated.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Cancel = True
            Exit Sub
        End If

        Dim range As New D_SCHED_MATRIX
        With range
            .DiNo = _Dist
            .YrNo = _FY
            .SsNo = txtSchedule.Text
            .SsModelNo = txtModel.Text
            .SsRange = RangeNo
            ' The new range gets the next rank after the ones loaded: with three ranges it gets
            ' "0004".
            .RangeNo = (_Ranges.Length + 1).ToString("0000")
            ' Only StepCount amounts are copied from the calculated row.
            For i As Integer = 0 To StepCount() - 1
                .SsStepAmount(i) = values(0).CellValue(i)
            Next
        End With
        ' Passing Nothing as the master file means a range save does not refresh the main grid.
        If Not SaveRecord(range.AsString(EntryPoint._MySocketProxy.ServerDataType), RangeNo, GlobalServerCalls.MFOption.MF_OPTION_ADD, Nothing) Then
            Cancel = True
            Exit Sub
        End If
        ' The list is reread from the server with the new range selected.
        LoadRanges(RangeNo)
        DisplayMessage("Range " & RangeNo & " added.")
    End Sub

    Private Sub grdRanges_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRanges.CellClick
        ' Clicks during a refill, on the header row, or past the end of _Ranges are ignored.
        If _Loading OrElse e.RowIndex < 0 OrElse e.RowIndex >= _Ranges.Length Then Exit Sub
        ' Clicking the range already shown does nothing, so its unsaved step edits are not
        ' reloaded away.
        If _Range IsNot Nothing AndAlso _Ranges(e.RowIndex).SsRange = _Range.SsRange Then Exit Sub
        ' Pending step edits are saved before switching ranges. A failed save keeps the current
        ' range on screen.
        If _RangeDirty AndAlso Not CBool(Save()) Then Exit Sub
        LoadSteps(_Ranges(e.RowIndex).SsRange)
    End Sub

    Private Sub grdSteps_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdSteps.CellValueChanged
        If _Loading Then Exit Sub
        ' _RangeDirty makes Save send the range record, and Dirty enables Save and the prompts on
        ' closing and navigating.
        _RangeDirty = True
        Dirty = True
    End Sub

    Private Sub Header_Changed(sender As Object, e As EventArgs) Handles txtName.TextChanged, txtSteps.TextChanged
        If Not _Loading Then Dirty = True
    End Sub

    Private Sub grdBenefits_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdBenefits.CellValueChanged
        If Not _Loading Then Dirty = True
    End Sub

#End Region

#Region "Navigation and commands"

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click, tsbSave.Click
        Save()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click, tsbExit.Click
        Me.Close()
    End Sub

    Private Sub mnuFirst_Click(sender As Object, e As EventArgs) Handles mnuFirst.Click, tsbFirst.Click
        ' The code that GoToFirstRow returns for the row it moved to is then loaded by GoToCode.
        ' The three buttons below work the same way.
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
        ' Once an existing record is loaded, the form is no longer adding.
        If _Mode = DATA_FORM_MODE.dfmNew Then Mode = DATA_FORM_MODE.dfmUpdate
        LoadSchedule(Microsoft.VisualBasic.Left(code, 2), Mid(code, 4, 2))
        ' This keeps the sibling list pointing at the schedule-model now shown.
        SelectSibling()
    End Sub

    Private Sub SelectSibling()
        ' The previous flag is restored, so a call from LoadSiblings, which already set _Loading,
        ' does not clear it early.
        Dim wasLoading As Boolean = _Loading
        _Loading = True
        For i As Integer = 0 To cboSiblings.Items.Count - 1
            ' The last item starting with "SS-MM:" becomes selected. With no match, the selection
            ' stays as it was.
            If cboSiblings.Items(i).ToString.StartsWith(txtSchedule.Text & "-" & txtModel.Text & ":") Then cboSiblings.SelectedIndex = i
        Next
        _Loading = wasLoading
    End Sub

    Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
        If _Loading OrElse cboSiblings.SelectedIndex < 0 Then Exit Sub
        ' The first five characters of an item are its "SS-MM" code.
        Dim code As String = Microsoft.VisualBasic.Left(cboSiblings.Text, 5)
        ' Reselecting the schedule-model already shown does nothing.
        If code = txtSchedule.Text & "-" & txtModel.Text Then Exit Sub
        ' GoToRowForCode only moves the main grid (it returns ""), so the code is loaded here.
        EntryPoint._mainForm.GoToRowForCode(code, 1)
        GoToCode(code)
    End Sub

#End Region

End Class
