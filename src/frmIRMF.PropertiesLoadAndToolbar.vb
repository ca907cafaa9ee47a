' Builds the lookup tables, drop-downs and hour/day grids for this master-file form, fills them
' when the form loads, and handles the dirty flag, closing and the toolbar and menu actions. On
' Load, location records are fetched first, then BuildDT creates the tables that LoadDropDowns,
' LoadMasterFiles and BuildGrid bind to. After that, either the main form's current row is shown
' through SetDropDowns or a blank add is started. Mode and Dirty together decide whether closing
' or moving to the first record asks before discarding edits. _FormLoading is True while the code
' itself changes bound controls.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase.SaveCustomSettings
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager
Imports VelriLia.GlobalServerCalls
Imports TELTANORSystem.BaseClasses
Imports TELTANORSystem.GUI.FormRoutines
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY


Partial Public Class frmIRMF
    Inherits Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' True while code, not the user, is filling or rebinding controls, such as during
    ''' LoadMasterFiles binding and tsbFirst navigation.
    ''' </summary>
    Private _FormLoading As Boolean = False
    Private _DDLoading As Boolean = False
    ''' <summary>
    ''' When True in add mode, Load skips showing the main grid's current record and starts from
    ''' blank grids with the global-site option checked.
    ''' </summary>
    Private _ModeAddNoPreload As Boolean = False
    Private _LastVerifyError As String = ""
    ''' <summary>
    ''' Several of these tables are replaced in BuildDT by Clone or Copy results, so the instances
    ''' created here hold no data for _Sites, _FromToDays and the copied option tables.
    ''' </summary>
    Private _Sites As New DataTable("_Sites")
    Private _LeaveGroup As New DataTable("_LeaveGroup")
    Private _GSDownloadEmpData As New DataTable("_GSDownloadEmpData")
    Private _GSIgnoreEmpWorkDay As New DataTable("_GSIgnoreEmpWorkDay")
    Private _GSUseMapping As New DataTable("_GSUseMapping")
    ''' <summary>
    ''' The three SLG tables reuse the GS table names here, but BuildDT replaces them with copies
    ''' that also carry the extra "S" option.
    ''' </summary>
    Private _SLGDownloadEmpData As New DataTable("_GSDownloadEmpData")
    Private _SLGIgnoreEmpWorkDay As New DataTable("_GSIgnoreEmpWorkDay")
    Private _SLGUseMapping As New DataTable("_GSUseMapping")
    Private _FromToHours As New DataTable("_FromToHours")
    Private _FromToDays As New DataTable("_FromToDays")
    Private _CurrentFormat As String = ""
    ''' <summary>
    ''' Set only around the Save call made by tsbDelete_Click, so that Save runs as a delete
    ''' request.
    ''' </summary>
    Private _boofromDelete As Boolean = False

#Region "Interface Implementation"

    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get

        Set(ByVal Value As Boolean)
            Try
                ' Any value assigned in AC_NOP mode is stored as False, so the form never shows as
                ' changed in that mode.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.AC_NOP Then
                    Value = False
                End If
                _Dirty = Value
                ' The status strip does not exist until SetUpStatusStrips runs in Load, and the
                ' keyed lookup gives Nothing when no "DirtyPanel" item exists; both cases skip the
                ' marker update.
                If _SSManager IsNot Nothing AndAlso _
                    _SSManager.UpperStatusStrip.Items("DirtyPanel") IsNot Nothing Then
                    If _Dirty Then
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = "*"
                    Else
                        _SSManager.UpperStatusStrip.Items("DirtyPanel").Text = ""
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set

    End Property

    Public Property Title() As String
        Get
            Return _MyTitle
        End Get

        Set(ByVal Value As String)
            _MyTitle = Value
        End Set

    End Property

    Public Property ModeAddNoPreload() As Boolean Implements _IComplicatedMasterFile.ModeAddNoPreload
        Get
            Return _ModeAddNoPreload
        End Get

        Set(ByVal Value As Boolean)
            _ModeAddNoPreload = Value
        End Set

    End Property

    Public Property InitialRow() As Integer Implements _IComplicatedMasterFile.InitialRow
        Get
            Return _InitialRow
        End Get

        Set(ByVal Value As Integer)
            _InitialRow = Value
        End Set

    End Property

    Friend Property MasterFile() As CMasterfile Implements _IComplicatedMasterFile.MasterFile
        Get
            Return _MasterFile
        End Get

        Set(ByVal Value As CMasterfile)
            _MasterFile = Value
            ' The title is built from trimmed parts, so Description "Leave  " with SecurityID "
            ' IR" gives "Leave (IR)"; with no SecurityID the previous title is kept.
            If Value.SecurityID IsNot Nothing Then
                Title = Trim(Value.Description) & " (" & Trim(Value.SecurityID) & ")"
            End If

        End Set

    End Property

    Friend Property Mode() As TELTANOREnumerations.DATA_FORM_MODE Implements _IComplicatedMasterFile.Mode
        Get
            Return _Mode
        End Get

        Set(ByVal Value As TELTANOREnumerations.DATA_FORM_MODE)
            _Mode = Value
        End Set

    End Property

    Public Sub New() 'This call is required by the Windows Form Designer.

        InitializeComponent()

    End Sub

#End Region

    Private Sub frmIRMF_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The abandon prompt is only shown for edits in change or add mode, and answering No
        ' cancels the close.
        If Dirty Then
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.AC_CHG OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.AC_ADD Then
                'Check with usr befor abondoning changed data
                If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", vbYesNo, _MyTitle) = MsgBoxResult.No Then
                    'If they dont want to abandon changes, cancel the abandon
                    e.Cancel = True
                End If
            End If
        End If

        ' Settings are saved on every close attempt, including one cancelled above.
        SaveSettings()

    End Sub

    ''' <summary>
    ''' Order matters: BuildDT must run before LoadDropDowns, LoadMasterFiles and BuildGrid, because
    ''' it creates the columns and rows they fill and bind, and it replaces _FromToDays, which
    ''' BuildGrid binds.
    ''' </summary>
    Private Sub frmIRMF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetLocationRecords(_MySocketProxy, _mainForm.DistrictNumber, "")
        BuildDT()
        LoadDropDowns()
        LoadMasterFiles()
        BuildGrid()
        LoadSettings()
        SetUpStatusStrips()
        SetupIcons()

        ' The record is preloaded unless the form is in add mode with ModeAddNoPreload set; for
        ' example, AC_ADD with ModeAddNoPreload False still preloads, while AC_CHG preloads
        ' whatever the flag is.
        If Mode <> TELTANOREnumerations.DATA_FORM_MODE.AC_ADD OrElse Not ModeAddNoPreload Then
            ' Column 0 of the main form grid's current row holds the key that SetDropDowns uses to
            ' fill the form.
            Dim RowKey As String = _mainForm.qgrdMasterFileData.GetCellValue(0, _mainForm.qgrdMasterFileData.GetCurrentRow()).ToString
            SetDropDowns(RowKey)
        Else
            rbGlobalSite.Checked = True
            LoadBlankGrid()
        End If

        ' Runs after the data is in place so that field enabling can reflect both the mode and the
        ' loaded values.
        EnableDisableFields()
    End Sub

    Private Function LoadMasterFiles() As String
        Dim sTmp() As String
        Dim iIndx As Integer
        Dim dtrow As DataRow

        ' Returns one fixed-width string per record; only records that start with "D" become
        ' leave-group rows.
        sTmp = CallForMasterFileData("LG  ", TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo, "", "", "", "", "", True)

        ' A blank first row lets the combo show no selection; with the ascending Description sort,
        ' the empty text stays at the top.
        dtrow = _LeaveGroup.NewRow()
        dtrow("Value") = ""
        dtrow("Description") = ""
        _LeaveGroup.Rows.Add(dtrow)
        For iIndx = 0 To UBound(sTmp)
            If Mid(sTmp(iIndx), 1, 1) = "D" Then
                dtrow = _LeaveGroup.NewRow()
                ' Mid is 1-based, so the code is taken from characters 4 and 5 and the name from
                ' characters 6 onward; a record "Dxx01Sick" gives Value "01" and Description "01 -
                ' Sick".
                dtrow("Value") = Mid(sTmp(iIndx), 4, 2)
                dtrow("Description") = Mid(sTmp(iIndx), 4, 2) & " - " & Mid(sTmp(iIndx), 6, 30)
                _LeaveGroup.Rows.Add(dtrow)
            End If
        Next iIndx

        ' Setting DataSource can raise selection-change events, and with _FormLoading True,
        ' handlers that check it can tell these apart from user choices.
        _FormLoading = True

        With cboLeaveGroups
            .DataSource = New DataView(_LeaveGroup, "", "Description asc", DataViewRowState.CurrentRows)
            .ValueMember = "Value"
            .DisplayMember = "Description"
        End With

        _FormLoading = False

        ' Always returns an empty string, and the Load caller ignores the result.
        Return ""
    End Function

    Private Function BuildGrid() As String
        With qgrdGlobalSite
            .Columns.Clear()

            'Build the style for the money column
            'The column widths can be set later
            .AutoGenerateColumns = False

            ' Both grids use the same money editor settings: four decimals, dollar sign and
            ' commas, at most 15 unformatted characters, and no negative values.
            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False
            ' Columns are added in a fixed order, so the _GRD_ index constants must match that
            ' order, with from, to, then absence.
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FROM_HOURS).Name = "FromHours1"
            .Columns(_GRD_FROM_HOURS).HeaderText = "From Hours"
            .Columns(_GRD_FROM_HOURS).Visible = True
            .Columns(_GRD_FROM_HOURS).Width = 100
            .Columns(_GRD_FROM_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            'Add an unbound, undefined column for the table
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_TO_HOURS).Name = "ToHours1"
            .Columns(_GRD_TO_HOURS).HeaderText = "To Hours"
            .Columns(_GRD_TO_HOURS).Visible = True
            .Columns(_GRD_TO_HOURS).Width = 100
            .Columns(_GRD_TO_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            'Add an unbound, undefined column for the table
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_ABS_HOURS).Name = "AbsenceHours1"
            .Columns(_GRD_ABS_HOURS).HeaderText = "Absence Hours"
            .Columns(_GRD_ABS_HOURS).Visible = True
            .Columns(_GRD_ABS_HOURS).Width = 100
            .Columns(_GRD_ABS_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            ' The grid is bound to the table that BuildDT created, so BuildGrid must come after
            ' BuildDT.
            .DataSource = _FromToHours
            .Columns("FromHours1").DataPropertyName = "From"
            .Columns("ToHours1").DataPropertyName = "To"
            .Columns("AbsenceHours1").DataPropertyName = "Hours"
        End With

        ' The days grid uses the same column names and bindings as the hours grid and differs only
        ' in its third header and its table.
        With qgrdDays
            .Columns.Clear()

            'Build the style for the money column
            'The column widths can be set later
            .AutoGenerateColumns = False

            .GlobalMoneyTextBox.DisplayZeroWhenEmpty = False
            .GlobalMoneyTextBox.DisplayDollarSign = True
            .GlobalMoneyTextBox.DisplayCommas = True
            .GlobalMoneyTextBox.MoneyPrecision = 4
            .GlobalMoneyTextBox.GridReturnUnformatted = False
            .GlobalMoneyTextBox.UnformattedLength = 15
            .GlobalMoneyTextBox.AllowNegativeNumbers = False
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_FROM_HOURS).Name = "FromHours1"
            .Columns(_GRD_FROM_HOURS).HeaderText = "From Hours"
            .Columns(_GRD_FROM_HOURS).Visible = True
            .Columns(_GRD_FROM_HOURS).Width = 100
            .Columns(_GRD_FROM_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            'Add an unbound, undefined column for the table
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_TO_HOURS).Name = "ToHours1"
            .Columns(_GRD_TO_HOURS).HeaderText = "To Hours"
            .Columns(_GRD_TO_HOURS).Visible = True
            .Columns(_GRD_TO_HOURS).Width = 100
            .Columns(_GRD_TO_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            'Add an unbound, undefined column for the table
            .Columns.Add(New TELTANORMoneyTextBoxColumn2)
            .Columns(_GRD_ABS_HOURS).Name = "AbsenceHours1"
            .Columns(_GRD_ABS_HOURS).HeaderText = "Absence Days"
            .Columns(_GRD_ABS_HOURS).Visible = True
            .Columns(_GRD_ABS_HOURS).Width = 100
            .Columns(_GRD_ABS_HOURS).SortMode = DataGridViewColumnSortMode.NotSortable

            .DataSource = _FromToDays
            .Columns("FromHours1").DataPropertyName = "From"
            .Columns("ToHours1").DataPropertyName = "To"
            .Columns("AbsenceHours1").DataPropertyName = "Hours"
        End With

        ' Saved grid settings are applied to the global-site grid only.
        LoadGridSettings(qgrdGlobalSite, True, True, True, "qgrdGlobalSite")

        Return ""
    End Function

    Private Sub LoadBlankGrid()
        Dim drow As DataRow
        Dim I As Integer

        ' Any failure while clearing is ignored so that the blank rows are still added.
        Try
            _FromToHours.Rows.Clear()
            _FromToDays.Rows.Clear()
        Catch ex As Exception

        End Try

        ' The loop runs from 0 to 3 inclusive, giving four empty rows in each table for a new
        ' entry.
        For I = 0 To 3
            drow = _FromToHours.NewRow
            drow("From1") = ""
            drow("To1") = ""
            drow("Hours1") = ""
            _FromToHours.Rows.Add(drow)
            drow = _FromToDays.NewRow
            drow("From1") = ""
            drow("To1") = ""
            drow("Hours1") = ""
            _FromToDays.Rows.Add(drow)
        Next

    End Sub

    Private Function BuildDT() As String
        Dim drow As DataRow

        With _FromToHours
            .Columns.Add("From1")
            .Columns.Add("To1")
            .Columns.Add("Hours1")
            ' Clone copies only the schema, so _FromToDays gets the same three columns as a
            ' separate, empty table.
            _FromToDays = .Clone
        End With

        With _LeaveGroup
            .Columns.Add("Value")
            .Columns.Add("Description")
            ' _Sites takes the Value/Description schema from _LeaveGroup before any rows exist.
            _Sites = .Clone
        End With

        With _GSDownloadEmpData
            .Columns.Add("Value")
            .Columns.Add("Description")

            ' The option rows are the blank row, Y, N and L; the blank row is what SelectedValue
            ' "" picks in LoadDropDowns.
            drow = .NewRow()
            drow("Value") = ""
            drow("Description") = ""
            .Rows.Add(drow)

            drow = .NewRow()
            drow("Value") = "Y"
            drow("Description") = "Yes"
            .Rows.Add(drow)

            drow = .NewRow()
            drow("Value") = "N"
            drow("Description") = "No"
            .Rows.Add(drow)

            drow = .NewRow()
            drow("Value") = "L"
            drow("Description") = "Honor global leave group flag"
            .Rows.Add(drow)

            ' Each combo gets its own copy of the rows, because combos bound to one shared table
            ' would share a position and change each other's selection.
            _GSIgnoreEmpWorkDay = .Copy()
            _GSUseMapping = .Copy()
            _SLGDownloadEmpData = .Copy()
        End With
        ' The copies above were taken before this point, so only the SLG tables get the extra "S"
        ' row, giving them five options against four for the GS tables.
        With _SLGDownloadEmpData
            drow = .NewRow()
            drow("Value") = "S"
            drow("Description") = "Honor global site flag"
            .Rows.Add(drow)
            ' Both SLG copies are made after the "S" row is added, so all three SLG tables hold
            ' the same five options.
            _SLGIgnoreEmpWorkDay = .Copy()
            _SLGUseMapping = .Copy()
        End With

        With _Sites
            Dim iIndx As Integer

            drow = .NewRow()
            drow("Value") = ""
            drow("Description") = ""
            .Rows.Add(drow)

            ' One row per location follows the blank row, with the location number as the value
            ' and "No - Name" as the text.
            For iIndx = 0 To _Locations.Length - 1
                drow = .NewRow()
                drow("Value") = _Locations(iIndx).No
                drow("Description") = _Locations(iIndx).No & " - " & _Locations(iIndx).Name
                .Rows.Add(drow)
            Next

            ' Value is a string column, so the sort is textual: "10" comes before "9", and the
            ' blank row comes first.
            Dim dv As New DataView(_Sites)
            dv.Sort = "Value ASC"

            With cboSites
                .DataSource = dv
                .DisplayMember = "Description"
                .ValueMember = "Value"
            End With
        End With

        Return ""
    End Function

    ''' <summary>
    ''' The same three combos are rebound to the GS or SLG option tables depending on which radio
    ''' button is checked, and each selection is reset to the blank row; with neither button
    ''' checked, the current bindings are kept.
    ''' </summary>
    Private Function LoadDropDowns() As String

        If rbGlobalSite.Checked Then
            With cboGSDownloadEmpDemoData
                .DataSource = _GSDownloadEmpData
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With

            With cboGSIgnoreEmpWorkDay
                .DataSource = _GSIgnoreEmpWorkDay
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With

            With cboGSUseMappingRules
                .DataSource = _GSUseMapping
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With
        End If

        If rbSiteLeaveGroup.Checked Then
            With cboGSDownloadEmpDemoData
                .DataSource = _SLGDownloadEmpData
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With

            With cboGSIgnoreEmpWorkDay
                .DataSource = _SLGIgnoreEmpWorkDay
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With

            With cboGSUseMappingRules
                .DataSource = _SLGUseMapping
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .SelectedValue = ""
            End With
        End If

        Return ""
    End Function

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click, mnuSave.Click
        ' A click that arrives while another toolbar action has set the wait cursor is ignored,
        ' and each handler restores the default cursor in Finally.
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                'Put the cursor in a wait state
                Me.Cursor = Cursors.WaitCursor

                ' No save is attempted in AC_NOP mode, and the message area is cleared before
                ' saving.
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.AC_NOP Then
                    DisplayMessage("")
                    Save()
                End If
            Catch ex As Exception

            Finally
                'Put the cursor back to a default state
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click, mnuExit.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                'Put the cursor in a wait state
                Me.Cursor = Cursors.WaitCursor

                ' Closing raises FormClosing, which may ask about unsaved edits and cancel the
                ' close.
                Me.Close()
            Catch ex As Exception

            Finally
                'Put the cursor back to a default state
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClear.Click, mnuClear.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                'Put the cursor in a wait state
                Me.Cursor = Cursors.WaitCursor

                ClearScreen()
            Catch ex As Exception

            Finally
                'Put the cursor back to a default state
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click, mnuDelete.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                'Put the cursor in a wait state
                Me.Cursor = Cursors.WaitCursor

                ' Delete goes through the same Save routine, and the flag set around the call
                ' marks it as a delete.
                _boofromDelete = True
                Save()
                _boofromDelete = False
            Catch ex As Exception

            Finally
                ' Put the cursor back to a default state
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click, mnuFirst.Click
        If Not Me.Cursor = Cursors.WaitCursor Then
            Try
                'Put the cursor in a wait state
                Me.Cursor = Cursors.WaitCursor

                ' Navigation asks before discarding edits only in change or add mode and only when
                ' Dirty is set.
                If Mode = TELTANOREnumerations.DATA_FORM_MODE.AC_CHG OrElse Mode = TELTANOREnumerations.DATA_FORM_MODE.AC_ADD Then
                    'Check with usr befor abondoning changed data
                    If Dirty AndAlso MsgBox("The data on the form has been changed." & vbNewLine & "Do you wish to abandon your change?", vbYesNo, _MyTitle) = MsgBoxResult.No Then
                        ' Leaving here still runs the Finally block, so the cursor and
                        ' _FormLoading are restored.
                        Exit Sub
                    End If
                End If

                ' The flag stays True while the new record is loaded so that the control changes
                ' are treated as programmatic, and Finally resets it.
                _FormLoading = True

                Dim NewKey As String = _mainForm.GoToFirstRow(1)

                ' A blank or whitespace key from the main form leaves the current display
                ' unchanged.
                If NewKey.Trim <> "" Then
                    SetDropDowns(NewKey)
                End If
            Catch ex As Exception
                ' Unlike the other toolbar handlers, this one shows the error message instead of
                ' discarding it silently.
                DisplayMessage(ex.Message)
            Finally
                'Put the cursor back to a default state
                Me.Cursor = Cursors.Default
                _FormLoading = False
            End Try
        End If
    End Sub
End Class
