' Sets up a form for copying salary schedules and bargaining units between fiscal years. On load
' it builds the status strip and toolbar icons, overlays two entry grids in one spot, fills the
' year dropdowns from the main form's fiscal years, and then fetches the district's bargaining
' units for the selected two-digit year. Three option buttons decide whether the rule panel, the
' schedule grid or the bargaining-unit grid is shown. Leaving a cell in the bargaining-unit grid
' normalizes what was typed.
Imports System.ComponentModel
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases

Partial Public Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

    '<summary>
    'Maximum Column Spaces for grid Salary Schedule Selection
    '<summary>
    Private C_BU_COLFROMYEAR As Integer = 0
    ''' <summary>
    ''' qgCopyBU_CellLeave compares e.ColumnIndex against these indexes, with the from-year column
    ''' at 0 above, so the grid's column order has to match them.
    ''' </summary>
    Private C_BU_COLFROMBU As Integer = 1
    Private C_BU_COLTOYEAR As Integer = 2
    Private C_BU_COLTOBU As Integer = 3
    Private C_BU_COLPROJECTION As Integer = 4
    Private C_BU_COLPROJECTIONTYPE As Integer = 5

    '<summary>
    'Maximum Column Spaces for grid Salary Schedule Selection
    '<summary>
    Private C_SS_COLS_FROMYEAR As Integer = 0
    ''' <summary>
    ''' Column indexes for qgSelect, counted from the from-year column at 0 above.
    ''' </summary>
    Private C_SS_COLS_FROMSCHED As Integer = 1
    Private C_SS_COLS_FROMMODEL As Integer = 2
    Private C_SS_COLS_TOYEAR As Integer = 3
    Private C_SS_COLS_TOSCHEDULE As Integer = 4
    Private C_SS_COLS_TOMODEL As Integer = 5
    Private C_SS_COLS_PROJECTION As Integer = 6
    Private C_SS_COLS_PROJECTIONTYPE As Integer = 7

    ''' <summary>
    ''' The parameterless constructor leaves _MFID at a four-character default, the same width that
    ''' New(MFID) asks for.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _MFID = "SSN "

    End Sub

    ''' <summary>
    ''' Me.New() runs InitializeComponent and sets the default first, and then the caller's id
    ''' replaces it after GetFixedLengthString is applied with width 4 and space fill.
    ''' </summary>
    Public Sub New(MFID As String)
        Me.New()
        _MFID = GetFixedLengthString(MFID, 4, " "c, True)
    End Sub

    '<summary>
    ' Used to display text in the Status Bar
    '<summary>
    Public Sub DisplayStatus(pstrMessage As String)
        ' _SSManager is only created in SetUpStatusStrips during Load, so any message sent before
        ' then is dropped without error.
        If _SSManager IsNot Nothing Then _SSManager.setStatusMessage(pstrMessage)
    End Sub

    ''' <summary>
    ''' The order matters here: qtbDi gets the district number and LoadFY sets _SelectedFY2 before
    ''' GetBargUnits uses both in its server call. _MySetup stays True for the whole load.
    ''' </summary>
    Private Sub frmCopySalarySchedule_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        _MySetup = True
        Me.Icon = GetTELTANORIcon("icoCOPY24")

        SetUpStatusStrips()
        SetupIcons()

        'Place the control for each grid in place
        Dim ScreenLoc As Point = qgSelect.Location
        ' qgCopyBU is placed exactly over qgSelect, so optCopyAll_CheckedChanged can switch
        ' between them by visibility alone.
        Dim ScreenSize As Size = qgSelect.Size
        qgCopyBU.Location = ScreenLoc
        qgCopyBU.Size = ScreenSize

        ' Ten blank rows give the user space to type copy requests without adding rows first.
        qgCopyBU.Rows.Add(10)

        qgSelect.Rows.Add(10)

        qtbDi.Text = UserDiNo

        LoadFY()
        GetBargUnits()

        _MySetup = False
    End Sub
    Private Sub SetUpStatusStrips()
        ' This creates the manager that DisplayStatus needs. The form is always shown in display
        ' mode.
        _SSManager = New TELTANORStatusStripManager(Me, TELTANORStatusStripMode.Master, DATA_FORM_MODE.DISPLAY_MODE)
        _SSManager.SetUpStatusStrips(True, True, True, True, True, True, True, True, True, TELTANORStatusStripMode.Master, DATA_FORM_MODE.DISPLAY_MODE)
        _SSManager.DataAccessModePanel.Visible = True
        _SSManager.DataAccessModePanel.Text = ModeString(DATA_FORM_MODE.DISPLAY_MODE)
    End Sub
    Private Sub SetupIcons()
        ' Toolbar buttons and the matching Options menu items get the same icon. The tooltips name
        ' the shortcut keys, but those keys are not bound here.
        mnuFile_Exit.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbSaveandReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandReturn.ToolTipText = "Save and Return [F2]"
        mnuOptions_SaveAndReturn.Image = GetTELTANORIcon("icoRETURN24").ToBitmap

        tsbSaveandStay.Image = GetTELTANORIcon("icoSAVEALL24").ToBitmap
        tsbSaveandStay.ToolTipText = "Save and Stay [F9]"
        mnuOptions_SaveAndStay.Image = GetTELTANORIcon("icoSAVEALL24").ToBitmap

        tsbClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClearForm.ToolTipText = "Clear Form [Ctrl+F1]"
        mnuOptions_ClearForm.Image = GetTELTANORIcon("icoERASE24").ToBitmap

        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        mnuOptions_PrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        tsbGridOutput.Image = GetTELTANORIcon("icoTABLE24").ToBitmap
        tsbGridOutput.ToolTipText = "Grid Output [Shift + F11]"
        mnuOptions_GridOutput.Image = GetTELTANORIcon("icoTABLE24").ToBitmap

        tsbInstaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap
        tsbInstaprint.ToolTipText = "InstaPrint [Ctrl + F11]"
        mnuOptions_Instaprint.Image = GetTELTANORIcon("icoWRITE24").ToBitmap

        tsbVerify.Image = GetTELTANORIcon("icoAssignPO_24").ToBitmap
        tsbVerify.ToolTipText = "Verify Schedule and Model Data [F7]"
        mnuOptions_Verify.Image = GetTELTANORIcon("icoAssignPO_24").ToBitmap

    End Sub

    Private Sub LoadFY()
        Dim arrFY As String()

        ' qtbFY shows UserYear, while the dropdowns and cached years come from the main form's
        ' current fiscal year, and the two can differ.
        qtbFY.Text = UserYear
        arrFY = EntryPoint._mainForm.FiscalYears
        Dim strFY As String = EntryPoint._mainForm.FiscalYear
        _FY4 = strFY
        ' The two-digit year is the last two characters, so "2024" gives "24". The selected-year
        ' fields start equal to the current year.
        _FY2 = Strings.Right(_FY4, 2)
        _SelectedFY2 = _FY2
        _SelectedFY4 = _FY4

        qddFromYear.Items.Clear()
        qddToYear.Items.Clear()
        qddSSYear.Items.Clear()
        Dim i As Integer
        For i = 0 To arrFY.Length - 1
            qddFromYear.AddItem(arrFY(i))
            qddToYear.AddItem(arrFY(i))
            qddSSYear.AddItem(arrFY(i))
        Next

        SelectItemByString(Me.qddFromYear, strFY, True, True, -1)
        SelectItemByString(Me.qddSSYear, strFY, True, True, -1)

        ' The schedule-year handler is called directly, as if the user had committed a choice, so
        ' it must cope with Nothing for both sender and e.
        qddSSYear_SelectionChangeCommitted(Nothing, Nothing)

        ' The To year defaults to the year after the current one, so "2024" selects "2025". CInt
        ' throws if FiscalYear is not numeric.
        SelectItemByString(Me.qddToYear, (CInt(strFY) + 1).ToString, True, True, -1)

        With qddSiblings
            Dim Suffix As String = "s"
            'If it is only 1, need to remove the Suffix
            If .Items.Count = 1 Then Suffix = ""
            If Me.qddSSYear.SelectedItem IsNot Nothing Then
                qlSiblings.Text = .Items.Count.ToString + " Schedule" + Suffix + _
                    " in " + Me.qddSSYear.SelectedItem.ToString
            Else
                qlSiblings.Text = .Items.Count.ToString + " Schedule" + Suffix
            End If
        End With

    End Sub
    ''' <summary>
    ''' Each entry of exactly 60 characters is split into a 30-character key and the rest, shown as
    ''' "key : rest" with the trimmed key as the value. Any other entry is shown whole, with its
    ''' first five characters as the value. Without pblnReload the new items are added after the
    ''' existing ones, so the same entry can appear twice. The count label is then rebuilt in the
    ''' same way as in LoadFY.
    ''' </summary>
    Public Sub LoadSiblings(ByRef Sibs() As String, Optional pblnReload As Boolean = False)
        Dim Suffix As String
        Dim lstItem As TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem '<summary>TELTANOR list item used in the following source code</summary>

        With qddSiblings
            If pblnReload Then
                .Clear()
            End If

            For i As Integer = 0 To Sibs.Length - 1
                If Sibs(i).Length = 60 Then
                    lstItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(Trim(Mid(Sibs(i), 1, 30)) & _
                                                            " : " & Trim(Mid(Sibs(i), 31)), Trim(Mid(Sibs(i), 1, 30)))
                Else
                    lstItem = New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(Sibs(i), Mid(Sibs(i), 1, 5))
                End If

                .Items.Add(lstItem)
            Next

            Suffix = "s"
            If .Items.Count = 1 Then Suffix = ""
            If Me.qddSSYear.SelectedItem IsNot Nothing Then
                qlSiblings.Text = .Items.Count.ToString + " Schedule" + Suffix + _
                    " in " + Me.qddSSYear.SelectedItem.ToString
            Else
                qlSiblings.Text = .Items.Count.ToString + " Schedule" + Suffix
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the cached four-digit and two-digit years change here, for example "2025" gives "25".
    ''' The bargaining-unit list is not fetched again.
    ''' </summary>
    Private Sub qddFromYear_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles qddFromYear.SelectionChangeCommitted
        _SelectedFY4 = qddFromYear.SelectedItem.ToString
        _SelectedFY2 = Microsoft.VisualBasic.Right(_SelectedFY4, 2)
    End Sub
    '''<summary>All the Bargaining unit objects in the district</summary>
    Public Property BargUnits() As PERPAY.M_BARG_UNIT()
        Get
            Return _BargUnits
        End Get
        Set(value As PERPAY.M_BARG_UNIT())
            ' Setting the property always rebuilds the bargaining-unit dropdown, so assigning the
            ' array is all it takes to refresh the display.
            _BargUnits = value
            LoadBargUnits()
        End Set
    End Property
    Private Sub GetBargUnits()
        Try
            ' The server call is keyed by district number and two-digit year. On failure the
            ' message goes to the status bar and the dropdown keeps its earlier contents.
            BargUnits = GlobalServerCalls.CallForBargUnits(qtbDi.Text, _SelectedFY2)
        Catch ex As Exception
            DisplayStatus("Unable to load Bargaining Units: " + ex.Message)
        End Try
    End Sub
    Private Sub LoadBargUnits()
        Try
            With qddBargUnit
                .Clear()
                ' An empty array, or a blank code in the first element, counts as having no units.
                ' The dropdown stays empty and the label says so.
                If _BargUnits.Length = 0 OrElse BlankStringValue(_BargUnits(0).Code) Then
                    Label8.Text = "No Bargaining Units in District " + qtbDi.Text
                    Exit Sub
                End If
                For Each _bargunit As PERPAY.M_BARG_UNIT In _BargUnits
                    ' Each item is shown as "code - trimmed name" and keeps the code as its value.
                    .Items.Add(New TELTANORSystem.GUI.Controls.SharedClasses.TELTANORListItem(_bargunit.Code + " - " + _bargunit.Name.Trim, _bargunit.Code))
                Next
                Dim ddlWidth As Integer = GetLongestItem(qddBargUnit)
                ' The dropdown only ever grows, to the longest item plus 20 pixels. For example, a
                ' longest item of 180 pixels widens a 150-pixel box to 200 pixels.
                If ddlWidth + 20 > qddBargUnit.Width Then qddBargUnit.Width = ddlWidth + 20
                Dim Suffix As String = "s"
                Dim items As String = .Items.Count.ToString
                If .Items.Count = 1 Then
                    Suffix = ""
                End If
                Label8.Text = items + " Bargaining Unit" + Suffix + " in District " + qtbDi.Text
                ' The first unit is preselected whenever at least one was loaded.
                .SelectedIndex = 0
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three option buttons, so it fires for the button being cleared as
    ''' well as for the one being set. Select Case True acts on the first checked button, so the
    ''' result is the same either way.
    ''' </summary>
    Private Sub optCopyAll_CheckedChanged(sender As Object, e As System.EventArgs) Handles optCopySchedules.CheckedChanged, optCopyBargUnits.CheckedChanged, optCopyAll.CheckedChanged
        DisplayStatus("")
        Select Case True
            Case optCopyAll.Checked
                pnlCopyRuleA.Visible = True
                qgSelect.Visible = False
                qgCopyBU.Visible = False
                Exit Select
            Case optCopySchedules.Checked
                pnlCopyRuleA.Visible = False
                qgSelect.Visible = True
                qgCopyBU.Visible = False
                Exit Select
            Case optCopyBargUnits.Checked
                pnlCopyRuleA.Visible = False
                qgSelect.Visible = False
                qgCopyBU.Visible = True
        End Select
    End Sub

    Private Sub frmCopySalarySchedule_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' This runs on every repaint. A missing dictionary key or a failed cast moves the caption
        ' to the next fallback stage.
        Try
            ' The caption falls back in stages: district number and name, then number and
            ' UserDiName, then "NO NAME".
            SetupFormCaption(Me, "Copy Salary Schedules", UserDiNo + " - " + CType(_DistrictsDictionary(TELTANORClass.UserDiNo), PERPAY.DISTRICT).Name, "TELTANOR/OASIS")
        Catch ex As Exception
            Try
                SetupFormCaption(Me, "Copy Salary Schedules", UserDiNo + " - " + UserDiName, "TELTANOR/OASIS")
            Catch
                SetupFormCaption(Me, "Copy Salary Schedules", UserDiNo + " - " + "NO NAME", "TELTANOR/OASIS")
            End Try
        End Try
    End Sub

    Private Sub qgCopyBU_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgCopyBU.CellLeave
        With qgCopyBU

            ' The edit is committed first so that GetCellValue reads what was just typed rather
            ' than the earlier value.
            .EndEdit()
            Dim cellvalue As Object
            Dim userformat As String = ""
            Dim newvalue As String = ""
            Dim newfrombu As String = ""

            If e.ColumnIndex = C_BU_COLFROMYEAR OrElse e.ColumnIndex = C_BU_COLTOYEAR Then
                cellvalue = .GetCellValue(e.ColumnIndex, e.RowIndex)
                If cellvalue IsNot Nothing AndAlso Not BlankStringValue(cellvalue.ToString) Then
                    ' In the year columns, text that is not numeric is cleared. Numeric text is
                    ' passed through GetFixedLengthString at width 2 with "0" fill.
                    If Not IsNumeric(cellvalue.ToString.Trim) Then
                        .SetCellValue(e.ColumnIndex, e.RowIndex, "")
                        .EndEdit()
                        Exit Sub
                    End If
                    newvalue = GetFixedLengthString(cellvalue.ToString.Trim, 2, "0"c, False)
                    .SetCellValue(e.ColumnIndex, e.RowIndex, newvalue)
                    .EndEdit()
                End If

            ElseIf e.ColumnIndex = C_BU_COLPROJECTION OrElse e.ColumnIndex = C_BU_COLPROJECTIONTYPE Then
                ' The projection amount is read whichever of the two columns was left, so changing
                ' the type also reformats the amount. The type and amount cells are found by
                ' column name, not by the constants.
                cellvalue = .GetCellValue(C_BU_COLPROJECTION, e.RowIndex)
                If cellvalue IsNot Nothing AndAlso Not BlankStringValue(cellvalue.ToString) Then
                    If Not IsNumeric(cellvalue.ToString.Trim) Then
                        .SetCellValue(C_BU_COLPROJECTION, e.RowIndex, "")
                        .EndEdit()
                        Exit Sub
                    End If
                    Dim type As Object = .GetCellValue(qgCopyBU.Columns("colProjectionType").Index, e.RowIndex)
                    ' A blank type defaults to "D", and the grid is updated to show that default.
                    If type Is Nothing OrElse BlankStringValue(type.ToString) Then
                        type = "D"
                        .SetCellValue(qgCopyBU.Columns("colProjectionType").Index, e.RowIndex, "D")
                        .EndEdit()
                    End If
                    ' "D" formats 1234.5 as "1,234.50", and "P" formats 2.5 as "2.5000". Any other
                    ' type leaves the amount as typed. A formatted value still passes IsNumeric,
                    ' so leaving the cell again reformats it without clearing it.
                    Select Case type.ToString
                        Case "D"
                            userformat = "#,##0.00"
                            .SetCellValue(qgCopyBU.Columns("colProjection").Index, e.RowIndex, Format(CDbl(cellvalue.ToString), userformat))
                            .EndEdit()
                            Exit Select
                        Case "P"
                            userformat = "0.0000"
                            .SetCellValue(qgCopyBU.Columns("colProjection").Index, e.RowIndex, Format(CDbl(cellvalue.ToString), userformat))
                            .EndEdit()
                            Exit Select
                    End Select

                End If

            ElseIf e.ColumnIndex = C_BU_COLFROMBU Then
                ' The bargaining-unit columns follow the same rules as the year columns: text that
                ' is not numeric is cleared, and numbers are normalized at width 2 with "0" fill.
                cellvalue = .GetCellValue(e.ColumnIndex, e.RowIndex)
                If cellvalue IsNot Nothing AndAlso Not BlankStringValue(cellvalue.ToString) Then
                    If Not IsNumeric(cellvalue.ToString.Trim) Then
                        .SetCellValue(e.ColumnIndex, e.RowIndex, "")
                        .EndEdit()
                        Exit Sub
                    End If
                    newfrombu = GetFixedLengthString(cellvalue.ToString.Trim, 2, "0"c, False)
                    .SetCellValue(e.ColumnIndex, e.RowIndex, newfrombu)
                    .EndEdit()
                End If
            ElseIf e.ColumnIndex = C_BU_COLTOBU Then
                cellvalue = .GetCellValue(e.ColumnIndex, e.RowIndex)
                If cellvalue IsNot Nothing AndAlso Not BlankStringValue(cellvalue.ToString) Then
                    If Not IsNumeric(cellvalue.ToString.Trim) Then
                        .SetCellValue(e.ColumnIndex, e.RowIndex, "")
                        .EndEdit()
                        Exit Sub
                    End If
                    newfrombu = GetFixedLengthString(cellvalue.ToString.Trim, 2, "0"c, False)
                    .SetCellValue(e.ColumnIndex, e.RowIndex, newfrombu)
                    .EndEdit()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops DataGridView from showing its default
    ''' error dialog for values it cannot convert.
    ''' </summary>
    Private Sub qgCopyBU_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles qgCopyBU.DataError

    End Sub

    Private Sub qgSelect_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgSelect.CellLeave
        ' The row and column of the cell being left are passed on to Validate_qgSelectCell.
        Validate_qgSelectCell(e.ColumnIndex, e.RowIndex)
    End Sub
End Class
