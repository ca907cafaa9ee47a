' A user control for choosing a placement through three cascading combo boxes (cboPlacementSS,
' cboPlacementRange and cboPlacementStep) and showing the chosen cell's amount and kind in
' lblCellAmount. Setting District, FiscalYear or Mode, or switching EditMode to Edit, fills
' cboPlacementSS from GetAllSalarySchedules. Picking a schedule then fetches its ranges over
' _MySocketProxy, picking a range fetches its step amounts, and picking a step writes the amount
' into the label and raises events for the host. Each list lives in a reused DataTable and is
' rebuilt only when its recorded key of district, year and mode, schedule or range changes. In
' NoEdits mode the combos take free text, the cascade handlers return at once, and values pass
' through Text with zero or space padding applied on Validated.
Option Strict On
Option Explicit On
Option Infer Off

Imports TELTANOR
Imports TELTANORSystem.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANOR.SharedFunctions
Imports VelriLia.DataManager

Partial Public Class uctlPlacement
    ''' <summary>
    ''' Edit binds the combos as pick lists and runs the cascade. NoEdits makes them free-text
    ''' boxes, and every handler or loader that checks the mode returns early.
    ''' </summary>
    Public Enum EditModes
        Edit
        NoEdits
    End Enum
    ''' <summary>
    ''' Carries the Kind of the selected schedule record and is raised only after a step inside the
    ''' schedule's step bounds has produced an amount.
    ''' </summary>
    Public Event ScheduleTypeChanged(ByVal newType As String)
    Public Event ScheduleChanged()
    Public Event RangeChanged()
    Public Event StepChanged()
    ''' <summary>
    ''' Full schedule list from GetAllSalarySchedules, cached under _SalaryScheduleDist,
    ''' _SalaryScheduleYear and _SalaryScheduleMode; each loader compares those three against
    ''' District, FiscalYear and Mode before reusing it.
    ''' </summary>
    Private _SalarySchedule() As modGlobal.SalarySchedule
    Private _SalaryScheduleYear As String = ""
    Private _SalaryScheduleDist As String = ""
    Private _SalaryScheduleMode As PlacementMode = PlacementMode.Enhanced

    ''' <summary>
    ''' Single-record cache used by GetPlacementSchedule, keyed by year, district, mode and the No
    ''' of the record that came back.
    ''' </summary>
    Private _SingleSalarySchedule As D_PC_SCHEDULE
    Private _SingleSalaryScheduleYear As String = ""
    Private _SingleSalaryScheduleDist As String = ""
    Private _SingleSalaryScheduleCode As String = ""
    Private _SingleSalaryScheduleMode As PlacementMode = PlacementMode.Enhanced

    ''' <summary>
    ''' Last ranges response; it is read only while the range list is being built.
    ''' </summary>
    Private _SalaryScheduleRanges() As SALARY_SCHEDULE_RANGES_RECORD

    ''' <summary>
    ''' Last steps response, shared state: GetStepAmounts() and ValidateStep(hldStep) both overwrite
    ''' it, and GetStepAmounts(stepNo) reads whichever response came last.
    ''' </summary>
    Private _SalaryScheduleSteps() As SALARY_SCHEDULE_STEPS_RECORD
    ''' <summary>
    ''' Stays Nothing until the host sets it; the loaders and lookups exit while either District or
    ''' FiscalYear is Nothing.
    ''' </summary>
    Private _District As String = Nothing
    Private _FiscalYear As String = Nothing
    Private _Mode As PlacementMode = PlacementMode.Enhanced

    ''' <summary>
    ''' Key of the last build of _SSDataSet; PopulatePlacementSchedule skips rebuilding when
    ''' District, FiscalYear and Mode all match it.
    ''' </summary>
    Dim _CurrSSDistrict As String = ""
    Dim _CurrSSFiscalYear As String = ""
    Dim _CurrSSMode As PlacementMode = PlacementMode.Enhanced
    ''' <summary>
    ''' One table object serves as the DataSource of cboPlacementSS for the control's lifetime; its
    ''' rows are cleared and refilled, and its columns are added only once, as _SSColumnsAdded
    ''' records.
    ''' </summary>
    Dim _SSDataSet As New DataTable("_SSDataSet")
    Dim _SSColumnsAdded As Boolean = False

    ''' <summary>
    ''' Key of the last range list build (district, year, schedule); the schedule handler blanks
    ''' _CurrRangeSS so the next call does not match on the schedule.
    ''' </summary>
    Private _CurrRangeDistrict As String = ""
    Private _CurrRangeFiscalYear As String = ""
    Private _CurrRangeSS As String = ""
    Private _RangeDataSet As New DataTable("_RangeDataSet")
    Private _RangeColumnsAdded As Boolean = False

    ''' <summary>
    ''' Key of the last step list build; it adds the range to district, year and schedule.
    ''' </summary>
    Private _CurrStepDistrict As String = ""
    Private _CurrStepFiscalYear As String = ""
    Private _CurrStepSS As String = ""
    Private _CurrStepRange As String = ""
    Private _StepDataSet As New DataTable("_StepDataSet")
    Private _StepColumnsAdded As Boolean = False
    ''' <summary>
    ''' ClearTextFields runs right after designer setup, and its Count checks leave the still-empty
    ''' combos untouched.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ClearTextFields()

    End Sub

    Private _EditMode As EditModes
    Friend Property EditMode() As EditModes
        Get
            EditMode = _EditMode
        End Get
        Set(ByVal Value As EditModes)
            _EditMode = Value
            ' Free-text DropDown style lets NoEdits show any typed or assigned text, while
            ' DropDownList in Edit limits input to bound rows; entering Edit also loads the
            ' schedule list, since PopulatePlacementSchedule does nothing in NoEdits.
            If _EditMode = EditModes.NoEdits Then
                cboPlacementSS.DropDownStyle = ComboBoxStyle.DropDown
                cboPlacementRange.DropDownStyle = ComboBoxStyle.DropDown
                cboPlacementStep.DropDownStyle = ComboBoxStyle.DropDown
            Else
                cboPlacementSS.DropDownStyle = ComboBoxStyle.DropDownList
                cboPlacementRange.DropDownStyle = ComboBoxStyle.DropDownList
                cboPlacementStep.DropDownStyle = ComboBoxStyle.DropDownList
                PopulatePlacementSchedule()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each of District, FiscalYear and Mode triggers PopulatePlacementSchedule, which exits until
    ''' both District and FiscalYear are set, so they can be assigned in any order and the last
    ''' assignment fills the list.
    ''' </summary>
    Public Property District() As String
        Get
            District = _District
        End Get
        Set(ByVal Value As String)
            _District = Value
            PopulatePlacementSchedule()
        End Set
    End Property
    Public Property FiscalYear() As String
        Get
            FiscalYear = _FiscalYear
        End Get
        Set(ByVal Value As String)
            _FiscalYear = Value
            PopulatePlacementSchedule()
        End Set
    End Property
    ''' <summary>
    ''' Besides the cache keys, Mode picks the request flag sent with range and step queries: "P"
    ''' for PlacementOnly, otherwise "E".
    ''' </summary>
    Friend Property Mode() As PlacementMode
        Get
            Mode = _Mode
        End Get
        Set(ByVal Value As PlacementMode)
            _Mode = Value
            PopulatePlacementSchedule()
        End Set
    End Property
    Public Property Title() As String
        Get
            Title = lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property
    Public Property SalarySchedule() As String
        Get
            Try
                ' In Edit the bound value is left-padded to two zeros, so "5" gives "05" and no
                ' selection gives "00"; a SelectedValue reading "System.Data.DataRowView" is
                ' treated as no selection.
                If EditMode = EditModes.Edit Then
                    Dim currentSalaryScheduleValue As String = ""
                    Try
                        currentSalaryScheduleValue = cboPlacementSS.SelectedValue.ToString()
                    Catch ex As Exception
                        'do nothing
                    End Try
                    If currentSalaryScheduleValue.Trim() = "System.Data.DataRowView" Then
                        currentSalaryScheduleValue = ""
                    End If
                    currentSalaryScheduleValue = currentSalaryScheduleValue.PadLeft(2, "0"c)
                    Return currentSalaryScheduleValue
                Else
                    ' NoEdits reads the typed text with the same padding, so empty text also comes
                    ' back as "00".
                    Dim currentSalaryScheduleText As String = ""
                    Try
                        currentSalaryScheduleText = cboPlacementSS.Text.PadLeft(2, "0"c)
                    Catch ex As Exception

                    End Try
                    Return currentSalaryScheduleText
                End If
            Catch ex As Exception
                Return "00"
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                If EditMode = EditModes.Edit Then
                    cboPlacementSS.SelectedValue = Value
                Else
                    ' "00" is shown as blank text, mirroring the getter's "00" for an empty box.
                    If Value = "00" Then
                        cboPlacementSS.Text = ""
                    Else
                        cboPlacementSS.Text = Value
                    End If
                End If

            Catch ex As Exception
                'do nothing
            End Try
        End Set
    End Property
    Public Property Range() As String
        Get
            Try
                ' Unlike the schedule and step getters, an empty range stays "" in both modes.
                If EditMode = EditModes.Edit Then
                    Dim activeRange As String = ""
                    Try
                        If Not cboPlacementRange.SelectedValue Is Nothing Then
                            activeRange = cboPlacementRange.SelectedValue.ToString()
                        End If
                    Catch ex As Exception
                        'do nothing
                    End Try
                    If activeRange.Trim() = "System.Data.DataRowView" Then
                        activeRange = ""
                    End If
                    Return activeRange
                Else
                    Dim activeRangeText As String = ""
                    Try
                        If String.IsNullOrEmpty(cboPlacementRange.Text) = False Then
                            ' Typed ranges are right-padded with spaces to four characters, for
                            ' example "A1" becomes "A1  ", matching the padding of bound range
                            ' values.
                            activeRangeText = cboPlacementRange.Text.PadRight(4, " "c)
                        End If
                    Catch ex As Exception

                    End Try
                    Return activeRangeText
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                If EditMode = EditModes.Edit Then
                    cboPlacementRange.SelectedValue = Value
                Else
                    cboPlacementRange.Text = Value
                End If
            Catch ex As Exception
                'do nothing
            End Try
        End Set
    End Property
    Public Property [Step]() As String
        Get
            Try
                ' Edit returns the bound step padded to two digits ("3" gives "03", none gives
                ' "00"); NoEdits returns "" for empty text and pads anything else.
                If EditMode = EditModes.Edit Then
                    Dim currentStepValue As String = ""
                    Try
                        If Not cboPlacementStep.SelectedValue Is Nothing Then
                            currentStepValue = cboPlacementStep.SelectedValue.ToString()
                        End If
                    Catch ex As Exception
                        'do nothing
                    End Try
                    If currentStepValue.Trim() = "System.Data.DataRowView" Then
                        currentStepValue = ""
                    End If
                    currentStepValue = currentStepValue.PadLeft(2, "0"c)
                    Return currentStepValue
                Else
                    Dim currentStepText As String = ""
                    Try
                        If String.IsNullOrEmpty(cboPlacementStep.Text) = False Then
                            currentStepText = cboPlacementStep.Text.PadLeft(2, "0"c)
                        End If
                    Catch ex As Exception

                    End Try
                    Return currentStepText
                End If
            Catch ex As Exception
                Return "00"
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                If EditMode = EditModes.Edit Then
                    cboPlacementStep.SelectedValue = Value
                Else
                    If Value = "00" Then
                        cboPlacementStep.Text = ""
                    Else
                        cboPlacementStep.Text = Value
                    End If
                End If
            Catch ex As Exception
                'do nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Raw label text in the form "amount kind"; GetCellAmount extracts just the amount.
    ''' </summary>
    Public Property CellAmount() As String
        Get
            CellAmount = lblCellAmount.Text
        End Get
        Set(ByVal Value As String)
            lblCellAmount.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' After a schedule pick, rebuilds the range list for it, selects the first row of the range
    ''' and step combos, clears the amount and raises ScheduleChanged.
    ''' </summary>
    Private Sub cboPlacementSS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementSS.SelectedIndexChanged
        If EditMode = EditModes.NoEdits Then
            Exit Sub
        End If
        ' Blanking these keys stops the range and step caches from matching on the old selection,
        ' so the lists are rebuilt for the new schedule.
        _CurrRangeSS = ""
        _CurrStepRange = ""
        GetSalaryScheduleRanges()
        Try
            If cboPlacementRange.Items.Count > 0 Then cboPlacementRange.SelectedIndex = 0
        Catch ex As Exception
            'do nothing
        End Try
        Try
            If cboPlacementStep.Items.Count > 0 Then cboPlacementStep.SelectedIndex = 0
        Catch ex As Exception
            'do nothing
        End Try
        lblCellAmount.Text = ""

        RaiseEvent ScheduleChanged()
    End Sub
    ''' <summary>
    ''' Validated does the NoEdits work: it zero-pads typed text (for example "7" becomes "07"),
    ''' clears the amount because no lookup runs in this mode, and raises ScheduleChanged.
    ''' </summary>
    Private Sub cboPlacementSS_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementSS.Validated
        If EditMode = EditModes.Edit Then
            Exit Sub
        End If
        Try
            If cboPlacementSS.Text.Trim() <> "" Then cboPlacementSS.Text = cboPlacementSS.Text.PadLeft(2, "0"c)
        Catch ex As Exception
            'do nothing
        End Try
        lblCellAmount.Text = ""

        RaiseEvent ScheduleChanged()
    End Sub
    Private Sub cboPlacementRange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementRange.SelectedIndexChanged
        If EditMode = EditModes.NoEdits Then
            Exit Sub
        End If
        ' The step chosen before the range change is kept, so it can be reselected if the new
        ' range's list still offers it.
        Dim hldStep As String = ""
        Try
            If Not cboPlacementStep.SelectedValue Is Nothing Then
                hldStep = cboPlacementStep.SelectedValue.ToString()
            End If
        Catch ex As Exception

        End Try

        ' Rebuilds the step list for the newly selected range, unless the step key already
        ' matches.
        GetStepAmounts()
        Try
            cboPlacementStep.SelectedIndex = 0
        Catch ex As Exception

        End Try
        lblCellAmount.Text = ""
        Try
            ' Tries to reselect the held step; any failure is swallowed, so the first row simply
            ' stays selected.
            If Not cboPlacementStep.SelectedValue Is Nothing Then
                cboPlacementStep.SelectedValue = hldStep
            End If
        Catch ex As Exception

        End Try
        RaiseEvent RangeChanged()
    End Sub
    Private Sub cboPlacementRange_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementRange.Validated
        If EditMode = EditModes.Edit Then
            Exit Sub
        End If
        Try
            If cboPlacementRange.Text.Trim() <> "" Then cboPlacementRange.Text = cboPlacementRange.Text.PadRight(4, " "c)
        Catch ex As Exception
            'do nothing
        End Try
        lblCellAmount.Text = ""
        RaiseEvent RangeChanged()
    End Sub
    ''' <summary>
    ''' Shows the amount for the selected schedule, range and step, or blanks the label when they
    ''' are incomplete or the step is outside the schedule's bounds, then always raises StepChanged.
    ''' </summary>
    Private Sub cboPlacementStep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementStep.SelectedIndexChanged
        Dim hldStepAmount As String
        Dim hldType As String
        Dim SchedRec As D_PC_SCHEDULE

        If EditMode = EditModes.NoEdits Then
            Exit Sub
        End If

        ' In Edit the SalarySchedule and Step getters always return at least "00", so of these
        ' three checks only the Range check can fail in this mode.
        If (Me.SalarySchedule <> String.Empty) And Me.Range <> String.Empty And Me.Step <> String.Empty Then
            ' A blank step reads as "00", which IsValidStep measures as 0 against the schedule's
            ' BegStep.
            If Not IsValidStep([Step]) Then
                lblCellAmount.Text = ""
            Else
                ' The label becomes the step amount, a space and the schedule Kind; for example
                ' amount "41250.00" with Kind "A" shows "41250.00 A", which GetCellAmount splits
                ' back apart.
                SchedRec = GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString())
                hldStepAmount = GetStepAmounts(Me.Step)

                lblCellAmount.Text = hldStepAmount & " " & SchedRec.Kind
                RaiseEvent ScheduleTypeChanged(SchedRec.Kind)
            End If
        Else
            lblCellAmount.Text = ""
        End If

        RaiseEvent StepChanged()
    End Sub
    ''' <summary>
    ''' NoEdits counterpart: pads a typed step such as "3" to "03", clears the amount and raises
    ''' StepChanged.
    ''' </summary>
    Private Sub cboPlacementStep_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacementStep.Validated
        If EditMode = EditModes.Edit Then
            Exit Sub
        End If
        Try
            If cboPlacementStep.Text.Trim() <> "" Then cboPlacementStep.Text = cboPlacementStep.Text.PadLeft(2, "0"c)
        Catch ex As Exception
            'do nothing
        End Try
        lblCellAmount.Text = ""

        RaiseEvent StepChanged()
    End Sub

    ''' <summary>
    ''' Builds the schedule list from the cached schedule array, adding a blank first row followed
    ''' by one row per model schedule, then binds it to cboPlacementSS.
    ''' </summary>
    Private Sub PopulatePlacementSchedule()
        If _EditMode = EditModes.NoEdits Then Exit Sub

        If IsNothing(_District) Then
            Exit Sub
        End If
        If IsNothing(_FiscalYear) Then
            Exit Sub
        End If

        ' The array is refetched when the request differs from its key; the new key is copied from
        ' _SalScheduleDist, _SalScheduleYear and _SalScheduleMode after the call.
        If _SalaryScheduleDist <> District Or _
           _SalaryScheduleYear <> FiscalYear Or _
            _SalaryScheduleMode <> _Mode Then

            _SalarySchedule = GetAllSalarySchedules(_MySocketProxy, District, FiscalYear, Mode)
            _SalaryScheduleDist = _SalScheduleDist
            _SalaryScheduleYear = _SalScheduleYear
            _SalaryScheduleMode = _SalScheduleMode
        End If

        ' If no schedules came back, the list keeps whatever rows it already had and its key is
        ' not recorded.
        If IsNothing(_SalarySchedule) Then
            Exit Sub
        End If

        ' Skips the rebuild when the list was already built for this district, year and mode.
        If _District = _CurrSSDistrict And _FiscalYear = _CurrSSFiscalYear And _
            _Mode = _CurrSSMode Then
            Exit Sub
        End If

        _SSDataSet.Clear()
        If Not _SSColumnsAdded Then
            _SSDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _SSDataSet.Columns.Add("Description", System.Type.GetType("System.String"))

            _SSColumnsAdded = True
        End If
        ' The blank row has value "", which the SalarySchedule getter reports as "00" when it is
        ' selected.
        Dim SSrow As DataRow = _SSDataSet.NewRow
        SSrow("Value") = ""
        SSrow("Description") = "       "
        _SSDataSet.Rows.Add(SSrow)

        Dim currSS As String = Nothing

        If _SalaryScheduleDist <> District Or _
           _SalaryScheduleYear <> FiscalYear Or _
           _SalaryScheduleMode <> _Mode Then

            _SalarySchedule = GetAllSalarySchedules(_MySocketProxy, District, FiscalYear, Mode)
            _SalaryScheduleDist = _SalScheduleDist
            _SalaryScheduleYear = _SalScheduleYear
            _SalaryScheduleMode = _SalScheduleMode
        End If
        For ctr As Integer = 0 To UBound(_SalarySchedule)
            ' Only entries whose ModelNumber is "00" are listed. The value is right-padded to two
            ' characters, so "5" gives value "5 " and description "5  - " plus the name; a row
            ' that fails to build is skipped.
            If _SalarySchedule(ctr).ModelNumber = "00" Then 'model schedule
                Try
                    currSS = _SalarySchedule(ctr).ScheduleNumber
                    SSrow = _SSDataSet.NewRow
                    SSrow("Value") = currSS.PadRight(2)
                    SSrow("Description") = currSS.PadRight(2) & " - " & _SalarySchedule(ctr).Name
                    _SSDataSet.Rows.Add(SSrow)
                Catch ex As Exception

                End Try
            End If
        Next
        ' The key is recorded only after the rows are filled, so an early exit above leaves the
        ' next call free to retry.
        _CurrSSDistrict = _District
        _CurrSSFiscalYear = _FiscalYear
        _CurrSSMode = _Mode

        Dim sortColumn As String = ""
        Dim sortDirection As String = ""
        Dim sortPattern As String = ""
        sortColumn = "Description"
        sortDirection = " ASC"
        sortPattern = "{0} {1}"

        Try
            ' The sort is applied to DefaultView, which is the view a combo bound to a DataTable
            ' displays.
            _SSDataSet.DefaultView.Sort = String.Format(sortPattern, sortColumn, sortDirection)
        Catch ex As Exception

        End Try

        ' DataSource is assigned before DisplayMember and ValueMember; the
        ' "System.Data.DataRowView" checks in the getters treat a read of the row object in
        ' between as no selection.
        cboPlacementSS.DataSource = _SSDataSet
        cboPlacementSS.DisplayMember = "Description"
        cboPlacementSS.ValueMember = "Value"

    End Sub

    ''' <summary>
    ''' Bounds are inclusive and compared through Val, so "3", "03" and "3 " are equal and
    ''' non-numeric text counts as 0. With BegStep "03" and MaxStep "10", "02" and "11" fail while
    ''' "03" and "10" pass. A schedule must be selected, because a Nothing SelectedValue throws
    ''' here.
    ''' </summary>
    Private Function IsValidStep(ByVal stepValue As String) As Boolean
        Dim placementSchedule As D_PC_SCHEDULE = GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString())
        If Val(placementSchedule.MaxStep) >= Val(stepValue) And Val(placementSchedule.BegStep) <= Val(stepValue) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns "" for a blank selection and for any failure, including a Nothing SelectedValue.
    ''' </summary>
    Friend Function SalaryScheduleAdvancedType() As String
        Try
            If cboPlacementSS.SelectedValue.ToString().Trim() <> "" Then
                Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString()).AdvanceType
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Friend Function SalaryScheduleAdvancedVector() As String
        Try
            If cboPlacementSS.SelectedValue.ToString().Trim() <> "" Then
                Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString()).AdvanceVector
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Friend Function MaxStep() As String
        Try
            If cboPlacementSS.SelectedValue.ToString().Trim() <> "" Then
                Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString()).MaxStep
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the first step after CurrStep that lies within the schedule bounds, zero-padded, or
    ''' "" when none does. With BegStep "01" and MaxStep "05", CurrStep "02" gives "03", while
    ''' CurrStep "05" tries "06", fails and gives "". A non-numeric CurrStep makes CInt throw, which
    ''' also returns "".
    ''' </summary>
    Friend Function NextStep(ByVal CurrStep As String) As String
        Try
            If cboPlacementSS.SelectedValue.ToString().Trim() = "" Then
                Return ""
            Else
                Dim intCurrStep As Integer = CInt(CurrStep)
                Dim blnValid As Boolean = False
                Dim placementSchedule As D_PC_SCHEDULE = GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString())

                ' The counter is raised before each test, so the loop tests CurrStep+1 through
                ' MaxStep+1; the last candidate is always outside the bounds.
                For ctr As Integer = intCurrStep To CInt(placementSchedule.MaxStep)
                    intCurrStep += 1
                    If IsValidStep(intCurrStep.ToString.PadLeft(2, "0"c)) Then
                        blnValid = True
                        Exit For
                    End If
                Next
                If blnValid Then
                    Return intCurrStep.ToString.PadLeft(2, "0"c)
                Else
                    Return ""
                End If


            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Builds the range list for the selected schedule and binds it to cboPlacementRange; the
    ''' return value is always "", and the work shows only in the combo and the cache fields.
    ''' </summary>
    Private Function GetSalaryScheduleRanges() As String
        If IsNothing(_District) Then
            Return ""
        End If
        If IsNothing(_FiscalYear) Then
            Return ""
        End If
        If _SalaryScheduleDist <> District Or _
           _SalaryScheduleYear <> FiscalYear Or _
           _SalaryScheduleMode <> _Mode Then

            _SalarySchedule = GetAllSalarySchedules(_MySocketProxy, District, FiscalYear, Mode)
            _SalaryScheduleDist = _SalScheduleDist
            _SalaryScheduleYear = _SalScheduleYear
            _SalaryScheduleMode = _SalScheduleMode
        End If

        If IsNothing(_SalarySchedule) Then
            _CurrRangeSS = ""
            Return ""
        End If

        Dim CurrSS As String = ""
        Try
            ' In Edit the blank row reads as "00", so CurrSS is not blank at this point and a
            ' range request is sent even for no selection.
            CurrSS = Me.SalarySchedule
        Catch ex As Exception
            'Do nothing
        End Try

        ' Skips the rebuild when district, year and schedule match the last build.
        If _District = _CurrRangeDistrict And _FiscalYear = _CurrRangeFiscalYear And _
            CurrSS = _CurrRangeSS Then
            Return ""
        End If

        Dim AlphaRanges As Boolean = False

        _RangeDataSet.Clear()
        If Not _RangeColumnsAdded Then
            _RangeDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _RangeDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            ' NumericSort holds each numeric range's value so the ranges can be ordered as
            ' numbers; CaseSensitive makes the table's comparisons and sorting case-sensitive.
            _RangeDataSet.Columns.Add("NumericSort", System.Type.GetType("System.Double"))
            _RangeDataSet.CaseSensitive = True
            _RangeColumnsAdded = True
        End If

        Dim Rngrow As DataRow = _RangeDataSet.NewRow
        Rngrow("Value") = ""
        Rngrow("Description") = "       "
        Rngrow("NumericSort") = 0
        _RangeDataSet.Rows.Add(Rngrow)

        If CurrSS.Trim() <> "" Then
            ' The last argument is "E" by default and "P" under PlacementOnly, the same rule the
            ' step requests follow.
            Dim rangeRequest As New SALARY_SCHEDULE_RANGES_REQUEST_BUFFER(_District, _FiscalYear, CurrSS, "E")
            If Mode = PlacementMode.PlacementOnly Then
                rangeRequest = New SALARY_SCHEDULE_RANGES_REQUEST_BUFFER(_District, _FiscalYear, CurrSS, "P")
            End If
            ' Message command "08" with option "03" returns ranges; the step queries use option
            ' "04".
            Dim rangeRecord As New SALARY_SCHEDULE_RANGES_RECORD(New MESSAGE_COMMAND With {.SearchSocket = _MySocketProxy, .RequestBuffer = rangeRequest, .MessageCommand = "08", .MessageOption = "03", .RecordSize = SALARY_SCHEDULE_RANGES_RECORD.BUFFERSIZE})
            _SalaryScheduleRanges = rangeRecord.GetDataFromDB()

            Dim CurrRange As String = Nothing
            ' Returning here leaves the table, which is still the combo's DataSource, holding only
            ' the blank row, and leaves the key unrecorded, so the next call fetches again.
            If _SalaryScheduleRanges Is Nothing Then
                Return ""
            End If
            For ctr As Integer = 0 To _SalaryScheduleRanges.Length - 1
                Try
                    CurrRange = _SalaryScheduleRanges(ctr).ID
                    Rngrow = _RangeDataSet.NewRow
                    Rngrow("Value") = CurrRange.PadRight(4)
                    Rngrow("Description") = CurrRange.PadRight(4) & " - " & _SalaryScheduleRanges(ctr).Description
                    Try
                        ' A single non-numeric or unconvertible range switches the whole list to
                        ' text sorting.
                        If IsNumeric(CurrRange) Then
                            Rngrow("NumericSort") = CDbl(CurrRange)
                        Else
                            AlphaRanges = True
                        End If
                    Catch ex As Exception
                        AlphaRanges = True
                    End Try
                    _RangeDataSet.Rows.Add(Rngrow)
                Catch ex As Exception

                End Try
            Next
        End If

        _CurrRangeDistrict = _District
        _CurrRangeFiscalYear = _FiscalYear
        _CurrRangeSS = CurrSS
        Dim sortColumn As String = ""
        Dim sortDirection As String = ""
        Dim sortPattern As String = ""
        ' Numeric ranges "1", "10" and "2" sort by NumericSort as 1, 2, 10; if any range is
        ' alphabetic, the Description sort orders them as "1   -", "10  -", "2   -".
        If AlphaRanges Then
            sortColumn = "Description"
        Else
            sortColumn = "NumericSort"
        End If
        sortDirection = " ASC"
        sortPattern = "{0} {1}"
        Try
            _RangeDataSet.DefaultView.Sort = String.Format(sortPattern, sortColumn, sortDirection)
        Catch ex As Exception

        End Try
        cboPlacementRange.DataSource = _RangeDataSet
        cboPlacementRange.DisplayMember = "Description"
        cboPlacementRange.ValueMember = "Value"
        Return ""
    End Function
    ''' <summary>
    ''' Looks up one step's amount in the first record of _SalaryScheduleSteps: Amounts index i
    ''' holds step i+1, so stepNo "03" returns Amounts(2), provided step 3 lies within the schedule
    ''' bounds. Otherwise it returns "".
    ''' </summary>
    Private Function GetStepAmounts(ByVal stepNo As String) As String
        GetStepAmounts = ""
        If Not _SalaryScheduleSteps Is Nothing Then
            If _SalaryScheduleSteps.Length > 0 Then
                Dim AmountValue As String = Nothing
                If Not _SalaryScheduleSteps Is Nothing Then
                    If _SalaryScheduleSteps.Length > 0 Then
                        For ctr As Integer = 0 To _SalaryScheduleSteps(0).Amounts.Length - 1
                            AmountValue = _SalaryScheduleSteps(0).Amounts(ctr)
                            ' Val makes "03" equal to ctr+1 = 3, and IsValidStep also receives the
                            ' unpadded "3".
                            If IsValidStep(CStr(ctr + 1)) And (Val(stepNo) = ctr + 1) Then
                                Return AmountValue
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the step list for the selected schedule and range and binds it to cboPlacementStep,
    ''' returning "" in every case; it also refreshes the shared _SalaryScheduleSteps that later
    ''' amount lookups read.
    ''' </summary>
    Private Function GetStepAmounts() As String
        If EditMode = EditModes.NoEdits Then
            Return ""
        End If
        If IsNothing(_District) Then
            Return ""
        End If
        If IsNothing(_FiscalYear) Then
            Return ""
        End If
        If _SalaryScheduleDist <> District Or _
           _SalaryScheduleYear <> FiscalYear Or _
           _SalaryScheduleMode <> _Mode Then

            _SalarySchedule = GetAllSalarySchedules(_MySocketProxy, District, FiscalYear, Mode)
            _SalaryScheduleDist = _SalScheduleDist
            _SalaryScheduleYear = _SalScheduleYear
            _SalaryScheduleMode = _SalScheduleMode
        End If

        If IsNothing(_SalarySchedule) Then
            Return ""
        End If

        Dim CurrSS As String = ""
        Try
            CurrSS = Me.SalarySchedule
        Catch ex As Exception
            'Do nothing
        End Try

        Dim currRange As String = ""
        Try
            currRange = Range
        Catch
            'Do Nothing
        End Try
        ' Skips the rebuild when district, year, schedule and range all match the last build.
        If _District = _CurrStepDistrict And _FiscalYear = _CurrStepFiscalYear And _
           CurrSS = _CurrStepSS And currRange = _CurrStepRange Then
            Return ""
        End If

        _StepDataSet.Clear()
        If Not _StepColumnsAdded Then
            _StepDataSet.Columns.Add("Value", System.Type.GetType("System.String"))
            _StepDataSet.Columns.Add("Description", System.Type.GetType("System.String"))
            _StepColumnsAdded = True
        End If

        Dim Steprow As DataRow = _StepDataSet.NewRow
        Steprow("Value") = ""
        Steprow("Description") = "       "
        _StepDataSet.Rows.Add(Steprow)

        ' Without both a schedule and a range, the list is left holding only the blank row, and
        ' that state is recorded under the current key.
        If CurrSS.Trim() <> "" And currRange.Trim() <> "" Then
            ' Step "01" is sent when fetching the list; ValidateStep sends the step under test
            ' instead.
            Dim stepRequest As New SALARY_SCHEDULE_STEPS_REQUEST_BUFFER(_District, _FiscalYear, CurrSS, currRange, "01", "E")
            If Mode = PlacementMode.PlacementOnly Then
                stepRequest = New SALARY_SCHEDULE_STEPS_REQUEST_BUFFER(_District, _FiscalYear, CurrSS, currRange, "01", "P")
            End If
            Dim stepRecord As New SALARY_SCHEDULE_STEPS_RECORD(New MESSAGE_COMMAND With {.SearchSocket = _MySocketProxy, .RequestBuffer = stepRequest, .MessageCommand = "08", .MessageOption = "04", .RecordSize = SALARY_SCHEDULE_STEPS_RECORD.BUFFERSIZE})
            _SalaryScheduleSteps = stepRecord.GetDataFromDB()

            If Not _SalaryScheduleSteps Is Nothing Then
                If _SalaryScheduleSteps.Length > 0 Then
                    Dim AmountValue As String = Nothing
                    ' One row for each amount index whose step lies within the schedule bounds;
                    ' index 0 becomes value "01" and description "01 - " plus the amount.
                    For ctr As Integer = 0 To _SalaryScheduleSteps(0).Amounts.Length - 1
                        Try
                            AmountValue = _SalaryScheduleSteps(0).Amounts(ctr)
                            If IsValidStep(CStr(ctr + 1)) Then
                                Steprow = _StepDataSet.NewRow
                                Steprow("Value") = CStr(ctr + 1).PadLeft(2, "0"c)
                                Steprow("Description") = CStr(ctr + 1).PadLeft(2, "0"c) & " - " & AmountValue
                                _StepDataSet.Rows.Add(Steprow)
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If
            End If

        End If

        _CurrStepDistrict = _District
        _CurrStepFiscalYear = _FiscalYear
        _CurrStepSS = CurrSS
        _CurrStepRange = currRange
        Dim sortColumn As String = ""
        Dim sortDirection As String = ""
        Dim sortPattern As String = ""
        ' Values are zero-padded to two digits, so text order matches numeric order ("02" before
        ' "10") for steps below 100.
        sortColumn = "Description"
        sortDirection = " ASC"
        sortPattern = "{0} {1}"
        Try
            _StepDataSet.DefaultView.Sort = String.Format(sortPattern, sortColumn, sortDirection)
        Catch ex As Exception

        End Try
        cboPlacementStep.DataSource = _StepDataSet
        cboPlacementStep.DisplayMember = "Description"
        cboPlacementStep.ValueMember = "Value"
        Return ""
    End Function

    ''' <summary>
    ''' Asks the server about one step and returns False only when the first returned record's Valid
    ''' is "N". It returns True whenever it cannot check: in NoEdits, with District, FiscalYear or
    ''' the schedule array missing, or when the result is empty. It also replaces the shared
    ''' _SalaryScheduleSteps.
    ''' </summary>
    Public Function ValidateStep(ByVal hldStep As String) As Boolean
        If EditMode = EditModes.NoEdits Then
            Return True
        End If
        If IsNothing(_District) Then
            Return True
        End If
        If IsNothing(_FiscalYear) Then
            Return True
        End If
        If IsNothing(_SalarySchedule) Then
            Return True
        End If
        Dim SS As String = ""
        Try
            SS = Me.SalarySchedule
        Catch ex As Exception
            'Do nothing
        End Try
        Dim Range As String = ""
        Try
            Range = Me.Range
        Catch
            'Do Nothing
        End Try
        Dim stepRequest As New SALARY_SCHEDULE_STEPS_REQUEST_BUFFER(_District, _FiscalYear, SS, Range, hldStep, "E")
        If Mode = PlacementMode.PlacementOnly Then
            stepRequest = New SALARY_SCHEDULE_STEPS_REQUEST_BUFFER(_District, _FiscalYear, SS, Range, hldStep, "P")
        End If

        Dim stepRecord As New SALARY_SCHEDULE_STEPS_RECORD(New MESSAGE_COMMAND With {.SearchSocket = _MySocketProxy, .RequestBuffer = stepRequest, .MessageCommand = "08", .MessageOption = "04", .RecordSize = SALARY_SCHEDULE_STEPS_RECORD.BUFFERSIZE})
        _SalaryScheduleSteps = stepRecord.GetDataFromDB()
        If _SalaryScheduleSteps IsNot Nothing AndAlso _SalaryScheduleSteps.Length > 0 AndAlso _SalaryScheduleSteps(0).Valid = "N" Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' For calc flags "C" and "E", fails when the displayed amount is zero or not a number. An
    ''' empty label gives "", CDbl throws and the result is False; any other flag returns True.
    ''' </summary>
    Public Function ValidateStep(ByVal hldStep As String, ByVal hldCalcFlag As String) As Boolean
        If EditMode = EditModes.NoEdits Then
            Return True
        End If
        Try
            If hldCalcFlag = "C" OrElse hldCalcFlag = "E" Then
                If CDbl(GetCellAmount()) = 0 Then
                    Return False
                End If
            End If
        Catch
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the selected schedule's DefaultCalendar left-padded to four zeros (for example "7"
    ''' becomes "0007"), or "" when District, FiscalYear or a real selection is missing.
    ''' </summary>
    Public Function GetDefaultCalendar() As String
        If IsNothing(_District) Then
            Return ""
        End If
        If IsNothing(_FiscalYear) Then
            Return ""
        End If
        If IsNothing(cboPlacementSS.SelectedValue) Then
            Return ""
        End If
        ' These guards test the displayed Text, whereas the lookup below uses SelectedValue.
        If cboPlacementSS.Text = "System.Data.DataRowView" Then
            Return ""
        End If
        If cboPlacementSS.Text.Trim() = "" Then
            Return ""
        End If
        Dim placementSchedule As D_PC_SCHEDULE = GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString())

        Return placementSchedule.DefaultCalendar.ToString.PadLeft(4, "0"c)
    End Function
    ''' <summary>
    ''' Same guards as GetDefaultCalendar, then returns the schedule's DegreeBonusCode.
    ''' </summary>
    Public Function GetDegreeBonus() As String
        If IsNothing(_District) Then
            Return ""
        End If
        If IsNothing(_FiscalYear) Then
            Return ""
        End If
        If IsNothing(cboPlacementSS.SelectedValue) Then
            Return ""
        End If
        If cboPlacementSS.Text = "System.Data.DataRowView" Then
            Return ""
        End If
        If cboPlacementSS.Text.Trim() = "" Then
            Return ""
        End If
        Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString()).DegreeBonusCode
    End Function
    ''' <summary>
    ''' Same guards again, returning LongBonusCode.
    ''' </summary>
    Public Function GetLongBonus() As String
        If IsNothing(_District) Then
            Return ""
        End If
        If IsNothing(_FiscalYear) Then
            Return ""
        End If
        If IsNothing(cboPlacementSS.SelectedValue) Then
            Return ""
        End If
        If cboPlacementSS.Text = "System.Data.DataRowView" Then
            Return ""
        End If
        If cboPlacementSS.Text.Trim() = "" Then
            Return ""
        End If
        Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString()).LongBonusCode

    End Function
    ''' <summary>
    ''' Returns one schedule record, reusing the cached record when year, district, mode and code
    ''' all match; otherwise it fetches the record and stores it under the current key.
    ''' </summary>
    Private Function GetPlacementSchedule(ByVal code As String) As D_PC_SCHEDULE
        GetPlacementSchedule = New D_PC_SCHEDULE

        If _SingleSalaryScheduleYear = FiscalYear And _
            _SingleSalaryScheduleDist = District And _
            _SingleSalaryScheduleMode = Mode And _
            code = _SingleSalaryScheduleCode Then
            Return _SingleSalarySchedule
        Else
            Dim result As D_PC_SCHEDULE = GetSingleSalaryScheduleRecord(_MySocketProxy, District, FiscalYear, code, Mode)
            _SingleSalarySchedule = result
            _SingleSalaryScheduleYear = FiscalYear
            _SingleSalaryScheduleDist = District
            _SingleSalaryScheduleMode = Mode
            ' The stored code is the returned record's No, so a later call hits the cache only
            ' when its code equals that No exactly, padding included.
            _SingleSalaryScheduleCode = result.No
            Return result
        End If

    End Function

    ''' <summary>
    ''' True only when the hosting form implements IDataForm and is in mdDataEntry; having no form,
    ''' or a form of another type, throws inside the Try and gives False.
    ''' </summary>
    Private Function IsFormEditable() As Boolean
        Try
            Return (CType(Me.FindForm(), IDataForm).Mode = DATA_FORM_MODE.mdDataEntry)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the text before the first space of the trimmed label, for example "41250.00" from
    ''' "41250.00 A", or "" when the label is blank.
    ''' </summary>
    Public Function GetCellAmount() As String
        GetCellAmount = ""

        If lblCellAmount.Text.Trim <> String.Empty Then
            Dim cellArray As String() = lblCellAmount.Text.Trim.Split(CChar(" "))
            If cellArray.Length > 0 Then
                GetCellAmount = cellArray(0)
            End If
        Else
            GetCellAmount = ""
        End If
    End Function
    ''' <summary>
    ''' Selects row 0 of each combo, which is the blank row the loaders insert first, and empties
    ''' the amount label.
    ''' </summary>
    Public Sub ClearTextFields()
        Try
            If cboPlacementSS.Items.Count > 0 Then cboPlacementSS.SelectedIndex = 0
        Catch ex As Exception
            'do nothing
        End Try
        Try
            If cboPlacementRange.Items.Count > 0 Then cboPlacementRange.SelectedIndex = 0
        Catch ex As Exception
            'do nothing
        End Try
        Try
            If cboPlacementStep.Items.Count > 0 Then cboPlacementStep.SelectedIndex = 0
        Catch ex As Exception
            'do nothing
        End Try
        lblCellAmount.Text = Nothing
    End Sub
    ''' <summary>
    ''' If reading SelectedValue throws, as when it is Nothing, the combo's Text is used as the
    ''' schedule code instead.
    ''' </summary>
    Public Function GetCurrentPlacementSchedule() As D_PC_SCHEDULE
        Try
            Return GetPlacementSchedule(cboPlacementSS.SelectedValue.ToString())
        Catch ex As Exception
            Return GetPlacementSchedule(cboPlacementSS.Text)
        End Try
    End Function
End Class
