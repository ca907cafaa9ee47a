' Validates, clears, enables and loads a payroll name master record whose detail lives in two
' grids: regular pay schedules and deferred pay schedules, each row holding a schedule plus up to
' ten pay-code columns. GetComplicatedMasterFileRecord asks the server for the record keyed by
' fiscal year and payroll name. It slices the reply into the _PayName and _DefPayName arrays,
' hands off to Setdata when a record came back, and then calls EnableDisableFields to match the
' controls to the current Mode. _Verify stops at the first problem it finds; it shows the problem
' through DisplayMessage in the status label and moves focus to the offending grid cell.
' SetUpStatusStrips creates _SSManager, which SetFormMode later writes to, so the strip setup has
' to come first for the mode text to appear.
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmPYNMF
    Inherits Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Returns True only when every check passes, checked in this order: fiscal year, payroll name,
    ''' each regular row, each deferred row, duplicate regular schedules, then duplicate deferred
    ''' schedules. Any exception, such as a grid cell whose Value is Nothing and so fails on
    ''' ToString, falls to the Catch and returns False with no message shown.
    ''' </summary>
    Private Function _Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        ' Runs the Validating handlers of the child controls first, so the checks below read
        ' values that have already been validated.
        ValidateChildren()
        Try
            If txtFY.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Fiscal Year is required")
                txtFY.Focus()
                Return False
            End If
            If txtPayrollName.Text = "" Then
                _IComplicatedMasterFile_DisplayMessage("Payroll Name is required")
                txtPayrollName.Focus()
                Return False
            End If
            ' These are form fields, reset on every call so a failed earlier pass cannot leave
            ' them True; they are left set for other code to read after validation.
            booPayScheduleEntered = False
            booDefPayScheduleEntered = False
            ' A row whose schedule cell is blank is skipped whole, even if pay codes were typed
            ' into it, so such codes are neither validated nor saved as a schedule.
            For intRow As Integer = 0 To qgrdPaySchedules.RowCount - 1
                If Trim(qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intRow).Value.ToString) <> "" Then
                    booPayScheduleEntered = True
                    Dim booPayCodeEntered As Boolean = False
                    ' Relies on the ten pay-code columns being numbered consecutively from
                    ' _GRD_PAY_CODE1 up to _GRD_PAY_CODE10.
                    For intPayCodeCtr As Integer = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                        If Trim(qgrdPaySchedules.Item(intPayCodeCtr, intRow).Value.ToString) <> "" Then
                            ' Rows.Find searches by the table's primary key using the trimmed code
                            ' and returns Nothing when no row matches; if the table has no primary
                            ' key, Find throws and the Catch turns that into a silent False.
                            If _PayCodeDataTable.Rows.Find(Trim(qgrdPaySchedules.Item(intPayCodeCtr, intRow).Value.ToString)) Is Nothing Then
                                _IComplicatedMasterFile_DisplayMessage("Invalid Pay Code: " & qgrdPaySchedules.Item(intPayCodeCtr, intRow).Value.ToString)
                                ' Page 0 of tabctrlSchedules is switched to before focusing, so
                                ' the highlighted cell is on the visible page.
                                tabctrlSchedules.SelectedIndex = 0
                                qgrdPaySchedules.Focus()
                                qgrdPaySchedules.GotoCell(intRow, intPayCodeCtr, True)
                                Return False
                            Else
                                booPayCodeEntered = True
                                ' Compares the current code only with the columns to its right, so
                                ' each pair is checked once. For example, with "A" in columns 1
                                ' and 4, the check at column 1 finds the match and moves to column
                                ' 4. A later code that is invalid is not reached until the
                                ' duplicate check passes.
                                For intPayCodeCtr2 As Integer = intPayCodeCtr + 1 To _GRD_PAY_CODE10
                                    If Trim(qgrdPaySchedules.Item(intPayCodeCtr2, intRow).Value.ToString) <> "" Then
                                        If Trim(qgrdPaySchedules.Item(intPayCodeCtr, intRow).Value.ToString) =
                                                Trim(qgrdPaySchedules.Item(intPayCodeCtr2, intRow).Value.ToString) Then
                                            _IComplicatedMasterFile_DisplayMessage("Duplicate Pay Codes are not allowed")
                                            tabctrlSchedules.SelectedIndex = 0
                                            qgrdPaySchedules.Focus()
                                            qgrdPaySchedules.GotoCell(intRow, intPayCodeCtr2, True)
                                            Return False
                                        End If

                                    End If
                                Next
                            End If
                        End If
                    Next
                    ' A schedule with every pay-code cell blank fails here; the tab page is not
                    ' changed before focusing.
                    If Not booPayCodeEntered Then
                        _IComplicatedMasterFile_DisplayMessage("At least one Pay Code is required for each Pay Schedule")
                        qgrdPaySchedules.Focus()
                        Return False
                    End If
                End If
            Next
            ' At least one regular schedule is required, while the deferred grid may be left
            ' empty.
            If Not booPayScheduleEntered Then
                _IComplicatedMasterFile_DisplayMessage("At least one Pay Schedule is required")
                qgrdPaySchedules.Focus()
                Return False
            End If
            ' Mirrors the regular-grid checks but uses tab page 1 and its own messages.
            For intRow As Integer = 0 To qgrdDeferredPaySchedule.RowCount - 1
                If Trim(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intRow).Value.ToString) <> "" Then
                    Dim booPayCodeEntered As Boolean = False
                    For intPayCodeCtr As Integer = _GRD_PAY_CODE1 To _GRD_PAY_CODE10
                        If Trim(qgrdDeferredPaySchedule.Item(intPayCodeCtr, intRow).Value.ToString) <> "" Then
                            ' Unlike the regular loop, this flag is set only when a pay code is
                            ' present, and it is set before that code's validity has been checked.
                            booDefPayScheduleEntered = True
                            If _PayCodeDataTable.Rows.Find(Trim(qgrdDeferredPaySchedule.Item(intPayCodeCtr, intRow).Value.ToString)) Is Nothing Then
                                _IComplicatedMasterFile_DisplayMessage("Invalid Pay Code: " & qgrdDeferredPaySchedule.Item(intPayCodeCtr, intRow).Value.ToString)
                                tabctrlSchedules.SelectedIndex = 1
                                qgrdDeferredPaySchedule.Focus()
                                qgrdDeferredPaySchedule.GotoCell(intRow, intPayCodeCtr, True)
                                Return False
                            Else
                                booPayCodeEntered = True
                                For intPayCodeCtr2 As Integer = intPayCodeCtr + 1 To _GRD_PAY_CODE10
                                    If Trim(qgrdDeferredPaySchedule.Item(intPayCodeCtr2, intRow).Value.ToString) <> "" Then
                                        If Trim(qgrdDeferredPaySchedule.Item(intPayCodeCtr, intRow).Value.ToString) =
                                                Trim(qgrdDeferredPaySchedule.Item(intPayCodeCtr2, intRow).Value.ToString) Then
                                            _IComplicatedMasterFile_DisplayMessage("Duplicate Pay Codes are not allowed")
                                            tabctrlSchedules.SelectedIndex = 1
                                            qgrdDeferredPaySchedule.Focus()
                                            qgrdDeferredPaySchedule.GotoCell(intRow, intPayCodeCtr2, True)
                                            Return False
                                        End If

                                    End If
                                Next
                            End If
                        End If
                    Next
                    If Not booPayCodeEntered Then
                        _IComplicatedMasterFile_DisplayMessage("At least one Pay Code is required for each Deferred Pay Schedule")
                        qgrdDeferredPaySchedule.Focus()
                        Return False
                    End If
                End If
            Next
            ' Runs after all per-row checks, so pay-code errors are reported before duplicate
            ' schedules. Each non-blank schedule is compared with every later one; with "W1" in
            ' rows 0 and 3, row 3 is the one highlighted.
            For intFirstRow As Integer = 0 To qgrdPaySchedules.RowCount - 1
                If Trim(qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intFirstRow).Value.ToString) <> "" Then
                    For intSecondRow As Integer = intFirstRow + 1 To qgrdPaySchedules.RowCount - 1
                        If Trim(qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intSecondRow).Value.ToString) <> "" Then
                            If Trim(qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intSecondRow).Value.ToString) =
                                            Trim(qgrdPaySchedules.Item(_GRD_PAY_SCHEDULE, intFirstRow).Value.ToString) Then
                                _IComplicatedMasterFile_DisplayMessage("Duplicate Pay Schedules are not allowed")
                                tabctrlSchedules.SelectedIndex = 0
                                qgrdPaySchedules.Focus()
                                qgrdPaySchedules.GotoCell(intSecondRow, _GRD_PAY_SCHEDULE, True)
                                Return False
                            End If
                        End If
                    Next
                End If
            Next
            ' Same pairwise duplicate check as the regular grid, but against the deferred grid and
            ' tab page 1.
            For intFirstRow As Integer = 0 To qgrdDeferredPaySchedule.RowCount - 1
                If Trim(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intFirstRow).Value.ToString) <> "" Then
                    For intSecondRow As Integer = intFirstRow + 1 To qgrdDeferredPaySchedule.RowCount - 1
                        If Trim(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intSecondRow).Value.ToString) <> "" Then
                            If Trim(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intSecondRow).Value.ToString) =
                                            Trim(qgrdDeferredPaySchedule.Item(_GRD_PAY_SCHEDULE, intFirstRow).Value.ToString) Then
                                _IComplicatedMasterFile_DisplayMessage("Duplicate Deferred Pay Schedules are not allowed")
                                tabctrlSchedules.SelectedIndex = 1
                                qgrdDeferredPaySchedule.Focus()
                                qgrdDeferredPaySchedule.GotoCell(intSecondRow, _GRD_PAY_SCHEDULE, True)
                                Return False
                            End If
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Only the form's top-level Controls collection is walked, so controls nested inside
    ''' containers such as tab pages are not visited. TypeName matches the exact runtime class name,
    ''' so a subclass of these controls would not be cleared. Any exception is swallowed.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctlControl As Control
            For Each ctlControl In Me.Controls
                Select Case TypeName(ctlControl)
                    Case "TELTANORTextBox"
                        ' The fiscal year box keeps its value when the screen is cleared.
                        If ctlControl.Name = "txtFY" Then Continue For

                        ctlControl.Text = ""
                    Case "TELTANORComboBox"
                        ' need special processing to handle data binding
                        Dim cboCurrentComboBox As TELTANORComboBox = ctlControl
                        Try
                            ' Each assignment may throw, or may leave SelectedValue as Nothing
                            ' when no list item has that value; the next fallback is tried only
                            ' while it is still Nothing.
                            cboCurrentComboBox.SelectedValue = ""
                        Catch ex As Exception

                        End Try

                        ' if selected Valute is nothing, make it the first item in the list
                        If cboCurrentComboBox.SelectedValue Is Nothing Then
                            Try
                                cboCurrentComboBox.SelectedValue = " "
                            Catch ex As Exception

                            End Try
                        End If

                        ' we did not get one, punt
                        If cboCurrentComboBox.SelectedValue Is Nothing Then
                            Try
                                cboCurrentComboBox.SelectedValue = "0"
                            Catch ex As Exception

                            End Try
                        End If
                    ' Checkboxes are reset to unchecked.
                    Case "TELTANORCheckBox"
                        Dim ccbBox As TELTANORCheckBox
                        ccbBox = ctlControl
                        ccbBox.Checked = False
                End Select
            Next
            ctlControl = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sets menu, toolbar and field availability from Mode; any mode other than these three leaves
    ''' the controls as they are. Only the two key text boxes are re-enabled in StructGridEdit, so
    ''' other controls disabled by StructInit stay disabled.
    ''' </summary>
    Private Sub EnableDisableFields()
        Try
            Select Case Mode
                Case DATA_FORM_MODE.StructGridEdit

                    ' we are in Edit Mode, switch menu accordingly
                    tslAudit.Visible = False

                    ' Delete and all record navigation are switched off while a grid record is
                    ' being edited.
                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    mnuFirst.Enabled = False
                    tsbFirst.Enabled = False

                    mnuPrevious.Enabled = False
                    tsbPrevious.Enabled = False

                    mnuNext.Enabled = False
                    tsbNext.Enabled = False

                    mnuLast.Enabled = False
                    tsbLast.Enabled = False

                    mnuClear.Enabled = True
                    tsbClear.Enabled = True

                    ' The fiscal year and payroll name form the record key, so they can be typed
                    ' only in this mode and are locked once a record is displayed.
                    txtPayrollName.Enabled = True
                    txtFY.Enabled = True

                Case DATA_FORM_MODE.StructGridDisplayForEdit
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    ' we are looking at something entered, can now first/next, etc.
                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    ' Navigation follows the main form's grid position. On the first row First and
                    ' Previous are disabled; on the last row Next and Last are disabled; with a
                    ' single row all four are disabled.
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    txtPayrollName.Enabled = False
                    txtFY.Enabled = False

                Case DATA_FORM_MODE.StructInit
                    ' turn off the save functions
                    mnuSave.Enabled = False
                    tsbSave.Enabled = False

                    mnuDelete.Enabled = False
                    tsbDelete.Enabled = False

                    ' turn off clear
                    mnuClear.Enabled = False
                    tsbClear.Enabled = False

                    'we are working with existing data enable record navigation

                    mnuFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbFirst.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    mnuPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    tsbPrevious.Enabled = Not (EntryPoint._mainForm.OnFirstRow())
                    mnuNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbNext.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    mnuLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())
                    tsbLast.Enabled = Not (EntryPoint._mainForm.OnLastRow())

                    ' disable all entry controls
                    Dim ctlControl As Control
                    ' Tool and menu strips are left enabled so the user can still navigate and
                    ' exit while the entry controls are locked.
                    For Each ctlControl In Controls
                        If Not TypeOf ctlControl Is ToolStrip AndAlso Not TypeOf ctlControl Is MenuStrip Then
                            ctlControl.Enabled = False
                        End If
                    Next

                    'enable the grids so they can be viewed
                    qgrdPaySchedules.Enabled = True
                    ' The grids are enabled so they can be scrolled, but Editable is set to False
                    ' so their contents cannot be changed.
                    qgrdPaySchedules.Editable = False
                    qgrdDeferredPaySchedule.Enabled = True
                    qgrdDeferredPaySchedule.Editable = False

                    ' however, user can use this list to find the sibling, so leave that part on
                    cboSiblings.Enabled = True

            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the mode text in the status panel and clears Dirty when entering StructInit; it does
    ''' not change Mode itself. A failure to set the panel, for example before _SSManager exists, is
    ''' ignored.
    ''' </summary>
    Private Sub SetFormMode(datamode As DATA_FORM_MODE)
        Try
            _SSManager.DataAccessModePanel.Text = ModeString(datamode)
        Catch ex As Exception
        End Try

        If datamode = DATA_FORM_MODE.StructInit Then
            Dirty = False
        End If
    End Sub


    Private Sub SetUpStatusStrips()
        Dim boolTemp As Boolean
        ' Creates the status strip manager that SetFormMode and other code write to, so this has
        ' to run before them.
        _SSManager = New TELTANORSystem.TELTANORNetBase.TELTANORStatusStripManager(Me)
        boolTemp = _SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, _
                                                  TELTANORStatusStripMode.StatusNoEntry, _
                                                  Mode)
        ssStatus.BringToFront()

        ' The caption combines the user's district number with the current district record's name.
        TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, _MyTitle, TELTANORNetBase.TELTANORClass.UserDiNo & " - " & modGlobal.CurrentDistRecord.Name, "TELTANOR/OASIS")
    End Sub

    ''' <summary>
    ''' Loads each icon by resource name; the menu item and toolbar button for the same action share
    ''' an image, and each tooltip shows that action's keyboard shortcut.
    ''' </summary>
    Private Sub SetupIcons()
        ' Setup myself
        Me.Icon = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")
        ' setup the toolbar
        mnuSave.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbSave.ToolTipText = "Save - [F9]"
        mnuExit.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
        tsbExit.ToolTipText = "Close/Cancel - [F12]"
        tsbExit.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

        mnuClear.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        tsbClear.ToolTipText = "Clear Data - [Shift + F1]"
        tsbClear.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
        ' delete button
        mnuDelete.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        tsbDelete.ToolTipText = "Delete Record - [Ctrl + F8]"
        tsbDelete.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
        ' move first button
        mnuFirst.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        tsbFirst.ToolTipText = "First - [Shift + F5]"
        tsbFirst.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
        ' move next arrow
        mnuNext.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        tsbNext.ToolTipText = "Next - [F5]"
        tsbNext.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
        ' move previous arrow
        mnuPrevious.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        tsbPrevious.ToolTipText = "Previous - [F6]"
        tsbPrevious.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
        ' move Last button
        mnuLast.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
        tsbLast.ToolTipText = "Last - [Shift + F6]"
        tsbLast.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

        ' print screen button
        mnuPrintScreen.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        tsbPrintScreen.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

        qcmdAddLine.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCREATE24").ToBitmap
        qcmdRemoveLine.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

    End Sub

    ''' <summary>
    ''' Builds "ID-date-time" from the trimmed ID, the formatted date and the time. The integer time
    ''' is padded to eight digits with leading zeros before formatting, so 93000 becomes "00093000".
    ''' If anything throws, an empty string is returned, because the result is assigned only after
    ''' the whole expression succeeds.
    ''' </summary>
    Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
        Dim strTempData As String = ""
        Try
            strTempData = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" &
                GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))
        Catch ex As Exception
        End Try
        Return strTempData
    End Function

    ''' <summary>
    ''' Every validation and server message goes to the status label; if the label has not been
    ''' created yet, the message is dropped.
    ''' </summary>
    Private Sub _IComplicatedMasterFile_DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
        Try
            If tslStatus Is Nothing Then Exit Sub
            tslStatus.Text = pstrMessage
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record for the current key from the server into _PayName and _DefPayName, then
    ''' refreshes the screen and the control states.
    ''' </summary>
    Public Sub GetComplicatedMasterFileRecord() Implements _IComplicatedMasterFile.GetComplicatedMasterFileRecord
        ' call the server to get this record
        ' and then if it is found, load it into the screen from the structure
        Dim strTemp As String
        Dim objCall As GlobalServerCalls.RecordCall

        Try
            Dim intCtr As Integer
            objCall = New GlobalServerCalls.RecordCall
            ' Both schedule tables are emptied and the arrays are reallocated before the call. The
            ' reallocation gives 5 pay-name slots (0 to 4) and 3 deferred slots (0 to 2), all at
            ' default values, so stale data from the previous record cannot survive a failed
            ' fetch.
            _PaySchedule.Rows.Clear()
            _DefPaySchedule.Rows.Clear()
            ReDim _PayName(4)
            ReDim _DefPayName(2)

            With objCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                ' When the main form's grid has a current row, its columns 0 and 1 are joined to
                ' form the key; otherwise the key is built from the fiscal year and payroll name
                ' boxes.
                If Not IsNothing(EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow)) Then
                    .MFKey = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(0, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString &
                             EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString
                Else
                    .MFKey = ""
                    .MFKey = txtFY.Text & txtPayrollName.Text
                End If
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With ' objCall

            ' A reply of "03" means a record came back in GlobalServerCalls._LastMFRecord; every
            ' other reply is shown as no response.
            strTemp = GlobalServerCalls.CallForMasterfileRecord(objCall, GlobalServerCalls.MFOption.MF_OPTION_GET, 0, 0)
            Select Case strTemp
                Case "03"
                    Try
                        ' The reply holds _LastMFParm4_3 pay-name blocks, each _LastMFParm4_2
                        ' characters long, followed by _LastMFParm6_2 deferred blocks, each
                        ' _LastMFParm6_1 long. For example, with lengths 50 and 30 and two pay
                        ' names, the pay names start at offsets 0 and 50 and the deferred blocks
                        ' at 100 and 130. A count larger than the array size throws here; the
                        ' inner Catch stops parsing but keeps the entries already filled.
                        For intCtr = 0 To CInt(GlobalServerCalls._LastMFParm4_3) - 1
                            _PayName(intCtr) = _PayName(intCtr).FromString(GlobalServerCalls._LastMFRecord.Substring(intCtr *
                                    CInt(GlobalServerCalls._LastMFParm4_2), CInt(GlobalServerCalls._LastMFParm4_2)), EntryPoint._MySocketProxy.ServerDataType)
                        Next intCtr
                        For intCtr = 0 To CInt(GlobalServerCalls._LastMFParm6_2) - 1
                            _DefPayName(intCtr) = _DefPayName(intCtr).FromString(GlobalServerCalls._LastMFRecord.Substring(
                                        CInt(GlobalServerCalls._LastMFParm4_2) * CInt(GlobalServerCalls._LastMFParm4_3) + CInt(GlobalServerCalls._LastMFParm6_1) * intCtr,
                                        CInt(GlobalServerCalls._LastMFParm6_1)), EntryPoint._MySocketProxy.ServerDataType)
                        Next intCtr
                    Catch ex As Exception
                    End Try
                    'processed ok 
                Case "04"
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
                Case Else
                    _IComplicatedMasterFile_DisplayMessage("Server did not respond")
            End Select
            '*** was a record found
            If Not IsNothing(_PayName(0).Yr) Then
                Setdata(Nothing)
            End If
        Catch ex As Exception
        End Try

        ' Runs after the Try as well, so controls are refreshed even when the fetch or parsing
        ' fails.
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Returns an empty string for any input; splitting the data into 68-character pieces and the
    ''' empty loop have no effect on the result.
    ''' </summary>
    Public Function BuildFieldData(ByVal strData As String) As String
        Dim strTempData() As String
        Dim intX As Integer

        strTempData = SplitStringIntoFixedSizeStringArray(strData, 68)

        For intX = LBound(strTempData) To UBound(strTempData)
        Next intX
        Return ""  'should always happen as this is not used in complicated MasterFiles
    End Function

    ''' <summary>
    ''' Asks the server for the given key and reports whether a pay-name record came back; the
    ''' form's grids and arrays are left untouched.
    ''' </summary>
    Public Function DoesRecordExist(ByVal key As String) As Boolean
        Dim objCall As GlobalServerCalls.RecordCall
        Dim udtTemp As TELTANORSystem.Databases.PERPAY.M_PAY_NAME
        Dim strReturn As String
        Dim booTemp As Boolean

        Try
            objCall = New GlobalServerCalls.RecordCall
            ' Setting the record to Nothing resets it to default values, so its Yr stays Nothing
            ' unless a reply is parsed.
            udtTemp = Nothing
            With objCall
                .District = TELTANORClass.UserDiNo
                .FY = TELTANORClass.UserYear
                .MFKey = key
                .MFID = _MasterFile.SecurityID
                .RC_AdditionalData = ""
            End With ' objCall

            ' Same request as the record fetch, but with the extra True argument and the caller's
            ' key instead of one read from the screen.
            strReturn = GlobalServerCalls.CallForMasterfileRecord(objCall, GlobalServerCalls.MFOption.MF_OPTION_GET, True, 0, 0)
            Select Case strReturn
                Case "03"
                    Try
                        udtTemp = Nothing
                        ' Only the first record of the reply is parsed, using the size M_PAY_NAME
                        ' reports for the server's data type.
                        udtTemp = udtTemp.FromString(GlobalServerCalls._LastMFRecord.Substring(0, TELTANORSystem.Databases.PERPAY.M_PAY_NAME.GetSize(EntryPoint._MySocketProxy.ServerDataType)),
                                                     EntryPoint._MySocketProxy.ServerDataType)
                    Catch ex As Exception
                    End Try
            End Select
            ' determine if a record was found
            If Not IsNothing(udtTemp.Yr) Then
                booTemp = True
            Else
                booTemp = False
            End If
        Catch ex As Exception
            booTemp = False
        End Try

        Return booTemp
    End Function

End Class
