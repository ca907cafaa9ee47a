' Drives the position master file form's startup, saved window geometry, FTE recalculation and
' date-field tracking. The load handler hooks the date pickers' inner masked text boxes, enforces
' the screen's security rights, resolves the key, fiscal year and district, and then runs the
' setup routines in a fixed order. SetMyDistrict waits for the background district masterfile
' before it configures the account entry control. Every date text change sets Dirty, and every
' date focus loss calls EnableDisableFields. ApplySettings and SaveSettings exchange window state
' through string settings.
#Region " Imports "

Imports TELTANORSystem.GUI.FormClasses
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.HRMaint
Imports TELTANORSystem.Databases.PERPAY.AccountDetail
Imports TELTANORSystem.GUI.Controls
Imports UserSecurityManager

#End Region

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Class Stuff "

    ''' <summary>
    ''' Shared across all instances of the form. SetMyYear and SetMyDistrict overwrite these on each
    ''' load.
    ''' </summary>
    Private Shared _CurrentYear2Digits As String
    Private Shared _CurrentYear4Digits As String
    Private Shared _CurrentDistrict As String

#End Region

    ''' <summary>
    ''' The key, year and district must be set before Placement1 is configured, because it reads
    ''' _CurrentDistrict and _CurrentYear2Digits. _FormLoaded is set before the final
    ''' EnableDisableFields call, so that call runs with the form marked as loaded.
    ''' </summary>
    Private Sub frmDAPMF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DebugToolStripMenuItem.Visible = False

        ' Holds the inner masked text boxes so their TextChanged and LostFocus events can be
        ' handled directly.
        dtpBoardApprMaskedTB = Me.dtpBoardApprDate.MaskedTB
        dtpPosStartMaskedTB = Me.dtpPosStart.MaskedTB
        dtpPosEndMaskedTB = Me.dtpPosEnd.MaskedTB
        dtpAppOpenMaskedTB = Me.dtpAppOpen.MaskedTB
        dtpAppCloseMaskedTB = Me.dtpAppClose.MaskedTB

        AddHandler dtpBoardApprMaskedTB.TextChanged, AddressOf dtpBoardApprDateTextChanged
        AddHandler dtpPosStartMaskedTB.TextChanged, AddressOf dtpPosStartTextChanged
        AddHandler dtpPosEndMaskedTB.TextChanged, AddressOf dtpPosEndTextChanged
        AddHandler dtpAppOpenMaskedTB.TextChanged, AddressOf dtpAppOpenTextChanged
        AddHandler dtpAppCloseMaskedTB.TextChanged, AddressOf dtpAppCloseTextChanged

        AddHandler dtpBoardApprMaskedTB.LostFocus, AddressOf dtpBoardApprDateLostFocus
        AddHandler dtpPosStartMaskedTB.LostFocus, AddressOf dtpPosStartLostFocus
        AddHandler dtpPosEndMaskedTB.LostFocus, AddressOf dtpPosEndLostFocus
        AddHandler dtpAppOpenMaskedTB.LostFocus, AddressOf dtpAppOpenLostFocus
        AddHandler dtpAppCloseMaskedTB.LostFocus, AddressOf dtpAppCloseLostFocus

        ' Each failed permission check closes the form and exits, so none of the later setup runs.
        If Not _USERSEC_PP0020.AccessOK Then
            MessageBox.Show("You do not have access to this screen.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Close()
            Exit Sub
        End If

        If Mode = DATA_FORM_MODE.ADD_MODE AndAlso Not _USERSEC_PP0020.AddOK Then
            MessageBox.Show("You do not have permission to add a position.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Close()
            Exit Sub
        ElseIf Mode = DATA_FORM_MODE.INSPECT_MODE AndAlso Not _USERSEC_PP0020.InspectOK Then
            MessageBox.Show("You do not have permission to inspect a position.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.Close()
            Exit Sub
        ElseIf Mode = DATA_FORM_MODE.CHANGE_MODE AndAlso Not _USERSEC_PP0020.ChangeOK Then
            If Not _USERSEC_PP0020.InspectOK Then
                MessageBox.Show("You do not have permission to inspect or change a position.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
                Exit Sub
            End If
            Mode = DATA_FORM_MODE.INSPECT_MODE
        End If

        ' In add mode, SetMyYear replaces this key when it is blank.
        _CurrentKey = _mainForm.GetRowKeyValue
        SetMyYear()
        SetMyDistrict()

        Placement1.Mode = PlacementMode.Standard
        Placement1.District = _CurrentDistrict
        Placement1.FiscalYear = _CurrentYear2Digits
        Placement1.Title = "Placement"

        grdMain.FileSaveLocation = TELTANORPathDataIXSARIXUser & "\temp\"

        StartBackgroundWorker()
        LoadProgramOptionRecord()
        FormatMainGrid()
        ClearScreen()
        GetMasterFiles()
        EnableDisableGrid()
        ReqFieldHighLighter()
        ApplySettings()
        ' If the icon lookup fails, the error is ignored and the form opens without the image.
        Try
            Me.qlNoPermissions.Image = GetTELTANORIcon("icoTREE24").ToBitmap
        Catch ex As Exception
        End Try
        Try
            ' Selects the standard view through its menu item. Any error from that click is
            ' ignored.
            Me.StandardToolStripMenuItem.PerformClick()
        Catch ex As Exception
        End Try
        _FormLoaded = True
        EnableDisableFields()

    End Sub

    ''' <summary>
    ''' Settings are held as strings. Location and size are each applied only when both numbers of
    ''' their pair are numeric, so a missing or partial setting leaves the designer default in
    ''' place.
    ''' </summary>
    Private Sub ApplySettings()
        'Apply frmDAPMF_Settings if we have them
        'Maximized is probably the best default setting, so we won't try to set that
        If Microsoft.VisualBasic.IsNumeric(frmDAPMFSettings_LocationX) AndAlso Microsoft.VisualBasic.IsNumeric(frmDAPMFSettings_LocationY) Then
            Me.Location = New Drawing.Point(CInt(frmDAPMFSettings_LocationX), CInt(frmDAPMFSettings_LocationY))
            ' Pulls the window down if its saved top is above the primary screen's working area.
            If Me.Top < Windows.Forms.Screen.PrimaryScreen.WorkingArea.Y Then
                Me.Top = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Y
            End If
            ' With one screen, a left edge at or past the right side of the working area is reset.
            ' For example, with X 0, width 1920 and a saved X of 2500, Left becomes 0. With
            ' several screens the saved X is kept.
            If GetScreenCount() <= 1 Then
                If Me.Left >= Windows.Forms.Screen.PrimaryScreen.WorkingArea.X + Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width Then
                    Me.Left = Windows.Forms.Screen.PrimaryScreen.WorkingArea.X
                End If
            End If
        End If
        If Microsoft.VisualBasic.IsNumeric(frmDAPMFSettings_SizeW) AndAlso Microsoft.VisualBasic.IsNumeric(frmDAPMFSettings_SizeH) Then
            Me.Size = New Drawing.Size(CInt(frmDAPMFSettings_SizeW), CInt(frmDAPMFSettings_SizeH))
        End If
        _ReloadAfterUpdate = frmDAPMFSettings_ReloadAfterUpdate
        ' A saved Minimized state restores as Normal, so the form never opens minimized. An
        ' unmatched string leaves the designer's WindowState unchanged.
        Select Case frmDAPMFSettings_WindowState
            Case System.Windows.Forms.FormWindowState.Normal.ToString
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Case System.Windows.Forms.FormWindowState.Minimized.ToString
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Case System.Windows.Forms.FormWindowState.Maximized.ToString
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End Select
    End Sub

    ''' <summary>
    ''' Returns the number of attached screens. It falls back to 1 if the screen query throws.
    ''' </summary>
    Private Function GetScreenCount() As Integer
        GetScreenCount = 1
        Try
            GetScreenCount = Windows.Forms.Screen.AllScreens.Length
        Catch ex As Exception
            GetScreenCount = 1
        End Try

    End Function

    ''' <summary>
    ''' The window state is recorded first and the form is then forced to Normal. This way the saved
    ''' location and size are the restored bounds, not the maximized ones. As a side effect, the
    ''' form leaves the maximized state.
    ''' </summary>
    Private Sub SaveSettings()
        frmDAPMFSettings_WindowState = Me.WindowState.ToString
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        'Save window Location and Size as settings
        frmDAPMFSettings_LocationX = Me.Location.X.ToString
        frmDAPMFSettings_LocationY = Me.Location.Y.ToString
        frmDAPMFSettings_SizeW = Me.Size.Width.ToString
        frmDAPMFSettings_SizeH = Me.Size.Height.ToString
        frmDAPMFSettings_ReloadAfterUpdate = _ReloadAfterUpdate
    End Sub

    ''' <summary>
    ''' In add mode with a blank key, the key is the district code plus the last two digits of the
    ''' main form's fiscal year. For example, district code "07" and CurFY "2024" give "0724".
    ''' Substring(2, 2) needs CurFY to have at least four characters.
    ''' </summary>
    Private Sub SetMyYear()
        'This sub is only called upon Form Load

        Dim strYear4 As String = _mainForm.CurFY

        If Mode = DATA_FORM_MODE.ADD_MODE AndAlso Microsoft.VisualBasic.Trim(_CurrentKey) = "" Then
            _CurrentKey = _mainForm.CurDi & strYear4.Substring(2, 2)
        End If

        _CurrentYear2Digits = CurrentYear2Digits
        _CurrentYear4Digits = CurrentYear4Digits

        qlFY.Text = "Fiscal Year: " & _CurrentYear4Digits

    End Sub

    ''' <summary>
    ''' Pumps UI messages until BackgroundMFReceived becomes True. A status line shows only while it
    ''' is waiting.
    ''' </summary>
    Private Sub SetMyDistrict()
        'This sub is only called upon Form Load

        _CurrentDistrict = CurrentDistrict

        If Not BackgroundMFReceived Then
            _mainForm.DisplayStatus("Waiting for district masterfile ...")
        End If
        Do Until BackgroundMFReceived
            System.Windows.Forms.Application.DoEvents()
        Loop
        _mainForm.DisplayStatus("")

        ' The account control is first set up from the cached district record. It is set up again
        ' below only if a different record is fetched.
        _MyDistRecord = CurrentDistRecord

        SetUpAccountDataEntry(internalAcctControl, _MyDistRecord)
        internalAcctControl.AllowQuestionMark = False

        ' When the cached district record is not the user's or belongs to another year, fetch
        ' the record for this form's year. If it is not found, _MyDistrictFound stays False and
        ' the account control keeps the setup from the cached record.
        If Not _booDistrictFound OrElse CurrentDistRecord.YrNo <> _CurrentYear2Digits Then
            Dim MsgString As String
            _MyDistRecord = getDistrict(CurrentDistrict, _CurrentYear2Digits)
            ' A fetched record is accepted only when both its district and its year match the
            ' request.
            If _MyDistRecord.GlDiNo <> CurrentDistrict OrElse _MyDistRecord.YrNo <> _CurrentYear2Digits Then
                _MyDistrictFound = False
                MsgString = "A district record for district " & CurrentDistrict & " year " & _CurrentYear2Digits & " not found"
                System.Windows.Forms.MessageBox.Show(MsgString, "HR Code Maintenance DAP", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            SetUpAccountDataEntry(internalAcctControl, _MyDistRecord)
            internalAcctControl.AllowQuestionMark = False

        End If

        ' Reached when the cached record was suitable or when the fetched record matched.
        _MyDistrictFound = True

    End Sub

    ''' <summary>
    ''' The wait-cursor check makes a click ignored while a recalculation is already running. An
    ''' invalid or blank As Of date stays at the zero date, which skips all checks and goes straight
    ''' to ComputeFTECalculations.
    ''' </summary>
    Private Sub btnRecalcFTE_Click(sender As Object, e As EventArgs) Handles btnRecalcFTE.Click
        'need to check if cursor is a wait cursor so we don't run into an endless loop
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dateFTE As Date = TELTANORDateTimePicker2.ZERO_DATE
            If IsDate(dtpAsOfFTE.ValueOnScreen) Then
                dateFTE = CDate(dtpAsOfFTE.ValueOnScreen)
            End If

            If Not isZeroDate(dateFTE) Then
                ' The date must fall in the fiscal year selected in cboFY, which can differ from
                ' the form's year.
                If Not IsDateInFiscalYear(cboFY.SelectedValue.ToString, dateFTE) Then
                    MsgBox("The FTE As Of Date is not in the current Fiscal Year.", MsgBoxStyle.OkOnly, "")
                    Exit Sub
                End If

                Dim dtStart As Date = TELTANORDateTimePicker2.ZERO_DATE
                Dim dtEnd As Date = TELTANORDateTimePicker2.ZERO_DATE
                ' Uses this year's position bounds when the selected year is the form's year.
                ' Otherwise it uses the superceding position's bounds. If reading either record
                ' throws, the bounds stay at zero.
                If cboFY.SelectedValue.ToString = _CurrentYear2Digits Then
                    'Check the start and end date against this year's position
                    Try
                        With _PositionRecord
                            If Not isZeroDate(.StartDate) Then
                                dtStart = .StartDate
                            End If
                            If Not isZeroDate(.EndDate) Then
                                dtEnd = .EndDate
                            End If
                        End With
                    Catch ex As Exception
                    End Try
                Else
                    'Check the start and end date against the superceding position
                    Try
                        With _SupPositionRecord
                            If Not isZeroDate(.StartDate) Then
                                dtStart = .StartDate
                            End If
                            If Not isZeroDate(.EndDate) Then
                                dtEnd = .EndDate
                            End If
                        End With
                    Catch ex As Exception
                    End Try
                End If

                ' A zero start or end date means that side has no bound. For example, with a start
                ' of 07/01/2024, an As Of date of 06/15/2024 is rejected.
                If Not isZeroDate(dtStart) Then
                    If dateFTE < dtStart Then
                        MsgBox("The FTE As Of Date cannot be before the position Start Date (" & getMMDDYYYYDateFromDate(dtStart) & ").", MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End If
                End If

                If Not isZeroDate(dtEnd) Then
                    If dateFTE > dtEnd Then
                        MsgBox("The FTE As Of Date cannot be after the position End Date (" & getMMDDYYYYDateFromDate(dtEnd) & ").", MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End If
                End If
            End If

            ComputeFTECalculations()
        Catch ex As Exception
        Finally
            ' Finally also runs on the Exit Sub paths above, so the cursor is reset after every
            ' validation message.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the menu item, toolbar button and search button. When RefreshFTEInfo returns
    ''' False, LoadEmployeeList receives Nothing as its employee array. Exceptions from either path
    ''' are ignored.
    ''' </summary>
    Private Sub EmployeeSearch_Click(sender As System.Object, e As System.EventArgs) Handles tsmSearchForEmployees.Click, tsbSearchForEmployees.Click, btnSearch.Click
        Try
            If RefreshFTEInfo() Then
                GetEmployeeList()
            Else
                Dim astrEmployeesInThisPosition() As String = Nothing
                LoadEmployeeList(astrEmployeesInThisPosition)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TextChanged fires for any text change to the masked box, including changes made by code, so
    ''' a programmatic fill also sets Dirty.
    ''' </summary>
    Private Sub dtpBoardApprDateTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dirty = True
    End Sub

    ''' <summary>
    ''' Leaving a date field re-evaluates which fields are enabled. The other LostFocus handlers
    ''' below do the same for their dates.
    ''' </summary>
    Private Sub dtpBoardApprDateLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        EnableDisableFields()
    End Sub

    Private Sub dtpPosStartTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpPosStartLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        EnableDisableFields()
    End Sub

    Private Sub dtpPosEndTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpPosEndLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        EnableDisableFields()
    End Sub

    Private Sub dtpAppOpenTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpAppOpenLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        EnableDisableFields()
    End Sub

    Private Sub dtpAppCloseTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpAppCloseLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        EnableDisableFields()
    End Sub

#Region "Events"

    ''' <summary>
    ''' Any key press or form click clears the message line.
    ''' </summary>
    Private Sub frmDAPMF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        DisplayMessage("")
    End Sub

    Private Sub frmDAPMF_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        DisplayMessage("")
    End Sub

    ''' <summary>
    ''' Entering the account column copies the cell into the hidden account control. If the
    ''' control's ClipText is empty, the cell is replaced with FormatAcct's formatted value. For
    ''' example, an empty cell becomes FormatAcct("").
    ''' </summary>
    Private Sub grdMain_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMain.CellEnter

        'Don't force validation for the grid
        _booDisplayedGridError = False

        ' Inspect mode leaves grid cells untouched.
        If Mode = DATA_FORM_MODE.INSPECT_MODE Then
            Exit Sub
        End If
        With grdMain
            If e.ColumnIndex = CAccount Then
                Dim str4 As String = ""
                If Not .GetCellValue(CAccount, e.RowIndex) Is Nothing Then
                    str4 = .GetCellValue(CAccount, e.RowIndex).ToString
                End If
                internalAcctControl.Text = str4
                If internalAcctControl.ClipText = "" Then
                    .SetCellValue(CAccount, e.RowIndex, internalAcctControl.FormatAcct(str4))
                End If
            End If
        End With
    End Sub

#End Region

End Class
