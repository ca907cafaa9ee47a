#Region "Imports statements"

Imports System.ComponentModel
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.DataSources
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORAccountArithmetic
Imports TELTANORSystem.TELTANORNetDatabases.QSSDB_Interface
Imports TELTANORSystem.TELTANORNetDatabases.QSSDBTypeDefinitions.OleDb

#End Region

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form

#Region "Properties"

#Region "Window State Properties"

#End Region

#End Region

#Region "Public Events"

#End Region

#Region "Methods"

#Region "Form level methods"

#Region "ViewMode and EntryMode Methods"

#End Region

#End Region

#Region "Menu and ToolBar Event Handlers"

    Private Sub tsbChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChange.Click, mnuChange.Click
        '== "Unmodify" the dirty flag here when switch to EntryMode
        Mode = DATA_FORM_MODE.ModifyMode
    End Sub
    ''' <summary>
    ''' Yes saves and switches to ViewMode only if the save updated the record. No discards the
    ''' edits by switching to ViewMode and reloading the stored data. Cancel leaves the mode and the
    ''' edits as they are.
    ''' </summary>
    Private Sub tsbInspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbInspect.Click, mnuInspect.Click
        Dim response As DialogResult

        If Dirty Then
            'default response is save. If this is changed, be sure and change the code below - either add a cancel button to the buttons list or add other specific handlers
            response = MessageBox.Show("You have unsaved changes for this position." &
                                        vbCrLf & "Do you want to save them before changing to inspect?" & vbCrLf & vbCrLf &
                                        "Choose:" & vbCrLf & "'Yes' to save now," & vbCrLf &
                                        "'No' to undo any changes and switch to Inspect," & vbCrLf &
                                        "or 'Cancel' to stay in the current mode", ApplicationFriendlyName,
                                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            'we are assuming that they always want to save
            If response <> DialogResult.Cancel Then
                If response = DialogResult.Yes Then
                    Save()
                    ' A failed save exits here, before the mode change, so the user stays in the
                    ' current mode with the unsaved edits still on screen.
                    If _booRecordUpdated = False Then
                        Exit Sub
                    End If
                    Mode = DATA_FORM_MODE.ViewMode
                    LoadPositionData()
                End If

                'I think a 'no' answer seems to be lost by the mainform (misses the OK) and needs to
                'be detected here
                If response = DialogResult.No Then
                    ' The reload after switching to ViewMode is what throws away the edits,
                    ' because the controls are refilled from the stored position data.
                    Mode = DATA_FORM_MODE.ViewMode
                    LoadPositionData()
                    Exit Sub
                End If
            End If
        Else
            ' With nothing dirty there is no prompt, but the data is still reloaded.
            Mode = DATA_FORM_MODE.ViewMode
            LoadPositionData()
        End If
    End Sub
    Private Sub mnuClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearForm.Click
        ClearTab()
    End Sub
    Private Sub tsbClearForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClearForm.Click
        ClearTab()
    End Sub

#Region "Menu File Event Handlers"

    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Close()
    End Sub

#End Region

#Region "Menu Print Event Handlers"

    ''' <summary>
    ''' Outputs the grid on the selected tab. On any other tab nothing is output.
    ''' </summary>
    Private Sub mnuGridOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGridOutput.Click
        'must make sure we call the OutputGrid for the current grid in the current tab
        If TabAddresses.SelectedTab Is tabAccounts Then
            grdMain.OutputGrid()
        ElseIf TabAddresses.SelectedTab Is tabBenefits Then
            grdBenefits.OutputGrid()
        ElseIf TabAddresses.SelectedTab Is tabList Then
            grdList.OutputGrid()
        ElseIf TabAddresses.SelectedTab Is tabFunctions Then
            grdFunctions.OutputGrid()
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button always outputs grdMain, whatever tab is selected.
    ''' </summary>
    Private Sub tsbGridOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbGridOutput.Click
        grdMain.OutputGrid()
    End Sub

    Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintScreen.Click
        TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    Private Sub mnuPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click
        TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

#End Region

#Region "Menu Help Event Handlers"

#End Region

#End Region

#Region "Control Event Handlers"

    ''' <summary>
    ''' When several rows match the selected value, the last row's Type and Level are the ones left
    ''' in the boxes. Lookup errors are swallowed.
    ''' </summary>
    Private Sub cboCredentials1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCredentials1.SelectedIndexChanged
        Dim tmpstr As String
        Dim rowView As DataRowView
        Dim col As DataView

        Try
            If cboCredentials1.SelectedValue Is Nothing Then
            Else
                tmpstr = "Value = '" & cboCredentials1.SelectedValue.ToString & "'"
                col = New DataView(_CredentialsDataSet, tmpstr, "Value", DataViewRowState.CurrentRows)
                If Not (col.Count = 0) Then
                    For Each rowView In col
                        txtCredType1.Text = rowView("Type").ToString
                        txtCredLevel1.Text = rowView("Level").ToString
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        ' Dirty is set in every mode, even when nothing is selected or the lookup failed.
        Dirty = True

    End Sub

    Private Sub cboCredentials2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCredentials2.SelectedIndexChanged
        Dim tmpstr As String
        Dim rowView As DataRowView
        Dim col As DataView

        Try
            If cboCredentials2.SelectedValue Is Nothing Then
            Else
                tmpstr = "Value = '" & cboCredentials2.SelectedValue.ToString & "'"
                col = New DataView(_Credentials2DataSet, tmpstr, "Value", DataViewRowState.CurrentRows)
                If Not (col.Count = 0) Then
                    For Each rowView In col
                        txtCredType2.Text = rowView("Type").ToString
                        txtCredLevel2.Text = rowView("Level").ToString
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        Dirty = True

    End Sub

    Private Sub cboCredentials3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCredentials3.SelectedIndexChanged
        Dim tmpstr As String
        Dim rowView As DataRowView
        Dim col As DataView

        Try
            If cboCredentials3.SelectedValue Is Nothing Then
            Else
                tmpstr = "Value = '" & cboCredentials3.SelectedValue.ToString & "'"
                col = New DataView(_Credentials3DataSet, tmpstr, "Value", DataViewRowState.CurrentRows)
                If Not (col.Count = 0) Then
                    For Each rowView In col
                        txtCredType3.Text = rowView("Type").ToString
                        txtCredLevel3.Text = rowView("Level").ToString
                    Next
                End If
            End If
        Catch ex As Exception

        End Try

        Dirty = True

    End Sub

#Region "GridNet Events"

#Region "grdAccounts Event Handlers"

    Private Sub grdBenefits_Dirty(ByVal Reason As String) Handles grdBenefits.Dirty
        Dirty = True
    End Sub

    Private Sub grdMain_BeforeColumSort(ByVal ColumnNumber As Integer, ByRef Cancel As Boolean) Handles grdMain.BeforeColumSort
        Cancel = True
    End Sub

    Private Sub grdMain_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdMain.EditingControlShowing
        Dim m As TELTANORMoneyTextBoxEditingControl
        Dim c As Controls.TELTANORAccountClass

        Try
            'we need to set the settings for our control here for all cases except for the
            'Account Code case. We need to restore the default settings here for all other
            'cases that require special settings
            Select Case grdMain.GetCurrentColumn()
                ' Allocation settings: two decimals, at most 999, at most 6 characters. For
                ' example "999.99" is exactly 6 characters. Negatives are not allowed.
                Case CPercent
                    'Allocation column
                    m = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                    If m IsNot Nothing Then
                        m.DisplayZeroWhenEmpty = False
                        m.DisplayDollarSign = False
                        m.DisplayCommas = False
                        m.MoneyPrecision = 2
                        m.MaxAmount = 999
                        m.MaxLength = 6
                        m.AllowNegativeNumbers = False
                    End If
                Case CAccount
                    'Account Code column
                    If TypeOf e.Control Is TELTANORAccountClassEditingControl Then
                        c = TryCast(e.Control, Controls.TELTANORAccountClass)
                        If c IsNot Nothing Then
                            'wire up the handler for the pseudomode so we can pad the account numbers when we go to edit mode
                            RemoveHandler c.PseudoModeChanged, AddressOf AcctPseudoModeChanged
                            AddHandler c.PseudoModeChanged, AddressOf AcctPseudoModeChanged

                            'call it once to start things off
                            AcctPseudoModeChanged(c, c.PseudoMode)
                        End If
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In pseudo mode the account text is cleared. Leaving pseudo mode reformats the text with
    ''' FormatAcct, but only when _MyDistrictFound is set.
    ''' </summary>
    Private Sub AcctPseudoModeChanged(ByVal sender As Object, ByVal pseudo As Boolean)
        'sub to recode the account numbers when we come out of pseudomode
        Dim acct As String
        Dim c As Controls.TELTANORAccountClass

        Try
            If pseudo Then
                'user esc'ed out of the account to enter a new one. Let's clear the text field.
                c = TryCast(sender, Controls.TELTANORAccountClass)
                If c IsNot Nothing Then
                    c.Text = ""
                End If
            Else
                'it is legitimate to call this sub even when _Mydistrictfound set to False. If
                'so, there is no account template - account(s) can contain only numbers, as many
                'as 20 and are freeform with the dash character providing automatic padding.
                If _MyDistrictFound Then
                    c = TryCast(sender, Controls.TELTANORAccountClass)
                    If c IsNot Nothing Then
                        acct = c.FormatAcct(c.Text)
                        ' Assigning Text raises change events, so it is only assigned when
                        ' formatting changed the value.
                        If c.Text <> acct Then
                            'only reset the value if it changed
                            c.Text = acct
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Skipped while the form is loading. For the Allocation column the money control's formatted
    ''' value is written into the cell. If the editing control is not a money control, the cast
    ''' throws and the error is swallowed.
    ''' </summary>
    Private Sub grdMain_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdMain.CellValidating
        Dim m As TELTANORMoneyTextBoxEditingControl
        Dim grid As TELTANORGridNET

        If _FormIsLoading Then
            Exit Sub
        End If

        Try
            ' The formatted value is read from the editing control while the edit is still open.

            'fisrt thing we should do here is to get a value that has been formatted and put that value into the grid
            'this is required because of the properties we are giving to the TELTANORGridNetEditingControl underlying control
            If e.ColumnIndex = CPercent Then   'Allocation column
                grid = CType(sender, TELTANORGridNET)
                m = CType(grid.EditingControl, TELTANORMoneyTextBoxEditingControl)
                grdMain.SetCellValue(e.ColumnIndex, e.RowIndex, m.FormattedValue)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#Region "Other Event Handlers"

    Private Sub TabAddresses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabAddresses.SelectedIndexChanged
        ' A Static local in an instance method keeps its value per form instance. -1 means the
        ' index has not been looked up yet. A tab missing from TabPages stays -1 and is looked up
        ' again on every call.
        Static tabAcc As Integer = -1
        Static tabBen As Integer = -1
        Static tabLst As Integer = -1
        Static tabFunc As Integer = -1
        Static LastTab As Integer

        Try
            'initialize static tab fields if not already done
            If tabFunc = -1 Then tabFunc = TabAddresses.TabPages.IndexOf(tabFunctions)
            If tabAcc = -1 Then tabAcc = TabAddresses.TabPages.IndexOf(tabAccounts)
            If tabBen = -1 Then tabBen = TabAddresses.TabPages.IndexOf(tabBenefits)
            If tabLst = -1 Then tabLst = TabAddresses.TabPages.IndexOf(tabList)

            With TabAddresses
                'if we are going to load the tab with a grid, then we else the
                'scroll bars on that grid temporarily - this is a fix for
                'the DBNull formatting issue
                tsmClearAccountLine.Enabled = ((Mode <> DATA_FORM_MODE.ViewMode) AndAlso _USERSEC_PP0022.AccountScreenOK AndAlso (.SelectedIndex = tabAcc))
                tsbClearAccountLine.Enabled = tsmClearAccountLine.Enabled

                Select Case .SelectedIndex
                    Case tabAcc
                        With grdMain
                            If (.ScrollBars <> ScrollBars.None AndAlso .Visible) Then
                                Dim sc As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = sc
                            End If
                        End With
                    Case tabBen
                        With grdBenefits
                            If (.ScrollBars <> ScrollBars.None AndAlso .Visible) Then
                                Dim sc As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = sc
                            End If
                        End With
                    Case tabLst
                        With grdList
                            If (.ScrollBars <> ScrollBars.None AndAlso .Visible) Then
                                Dim sc As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = sc
                            End If
                        End With
                    ' When the Functions tab is disabled, the user is sent back. Coming from tab 0
                    ' goes to the tab just before Functions; from any other tab it goes to tab 0.
                    ' For example, with Functions at index 3, coming from 0 lands on 2.
                    Case tabFunc
                        If _FunctionsTabIsEnabled = False Then
                            If LastTab = 0 Then
                                ' Setting SelectedIndex raises this event again for the new tab
                                ' before this call continues.
                                .SelectedIndex = (tabFunc - 1)
                            Else
                                .SelectedIndex = (0)
                            End If
                            ' LastTab is recorded before exiting because the bottom of the method
                            ' is skipped on this path.
                            LastTab = .SelectedIndex
                            Exit Sub
                        End If

                        'if we are going to load the tab with a grid, then we else the
                        'scroll bars on that grid temporarily - this is a fix for
                        'the DBNull formatting issue
                        With grdFunctions
                            If (.ScrollBars <> ScrollBars.None AndAlso .Visible) Then
                                Dim sc As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = sc
                            End If
                        End With
                End Select
                ' LastTab holds the tab now shown, which the Functions branch uses to decide where
                ' to send the user.
                LastTab = .SelectedIndex
            End With
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "User defined Control Event Handlers"



    Private Sub Placement1_RangeChanged() Handles Placement1.RangeChanged
        Dirty = True
    End Sub

    ''' <summary>
    ''' A default calendar is filled in only when no work calendar is chosen. A chosen one is never
    ''' replaced.
    ''' </summary>
    Private Sub Placement1_ScheduleChanged() Handles Placement1.ScheduleChanged
        Dim CalendarCode As String

        Dirty = True

        'handle the empty case for now. Later we will only save this if the allocation is positive, so I
        'can get away with setting it to be empty with the default cal code
        CalendarCode = ""
        Try
            If cboWorkCalendar.SelectedValue Is Nothing Then
            Else
                CalendarCode = cboWorkCalendar.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try

        Try
            ' CalendarCode starts as "" so that a missing or unreadable selection is treated as
            ' blank.
            If CalendarCode.Trim = "" Then
                cboWorkCalendar.SelectedValue = Placement1.GetDefaultCalendar
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Placement1_StepChanged() Handles Placement1.StepChanged
        Dirty = True
    End Sub

#End Region

#Region "Other Event Handlers"

#End Region

#Region "User defined Event Handlers"

    ''' <summary>
    ''' A null or non-numeric location code clears the org level and exits before Dirty is set. Only
    ''' a numeric code looks up the org level.
    ''' </summary>
    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
        Dim code As String
        Try

            If cboLocation.SelectedValue Is Nothing Then
                txtOrgLevel.Text = ""
                Exit Sub
            Else
                code = Trim(cboLocation.SelectedValue.ToString)
                If Not (IsNumeric(code)) Then
                    txtOrgLevel.Text = ""
                    Exit Sub
                Else
                    ' _OrganizationLevel is read only after GetOrgLevelRecord has run for this
                    ' code.
                    GetOrgLevelRecord(code)
                    txtOrgLevel.Text = _OrganizationLevel
                End If
            End If
        Catch ex As Exception

        End Try
        Dirty = True
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires for user selections, not for values set in code. The job code
    ''' row also sets the category. PositionNameMode "2" always overwrites Name and Abbr; mode "1"
    ''' fills them only when both are blank. In ViewMode the names are left alone.
    ''' </summary>
    Private Sub cboJobCode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboJobCode.SelectionChangeCommitted
        Dim col As DataView
        Dim tmpstr As String
        Dim rowView As DataRowView
        Dim PosName As String = ""
        Dim NameAbbr As String = ""

        If Not (cboJobCode.SelectedIndex = -1) Then
            Try
                If cboJobCode.SelectedValue Is Nothing Then
                Else
                    tmpstr = "Value = '" & cboJobCode.SelectedValue.ToString & "'"
                    col = New DataView(_JobCodeDataSet, tmpstr, "Value", DataViewRowState.CurrentRows)
                    If Not (col.Count = 0) Then
                        For Each rowView In col
                            PosName = rowView("Name").ToString
                            NameAbbr = rowView("NameAbbr").ToString
                            cboCategory.SelectedValue = rowView("Category").ToString
                        Next
                    End If
                End If
            Catch ex As Exception

            End Try
        End If

        If Mode = DATA_FORM_MODE.ViewMode Then
            'ignore this case
        ElseIf _USERSEC_PP0022.PositionNameMode = "2" Then
            'auto-name mode
            'put the tier 2 and tier 3 codes into the Position Name field and the Short Name field
            Me.txtName.Text = PosName
            Me.txtAbbr.Text = NameAbbr

            If Trim(PosName) <> "" OrElse Trim(NameAbbr) <> "" Then
                DisplayMessage("Name and Abbr have been filled in automatically.")
                Me.Dirty = True
            End If

            ' In mode "2" the form is marked dirty and the save commands are enabled even when
            ' both names came back blank.
            Me.Dirty = True

            Me.mnuSaveAndReturn.Enabled = True
            Me.tsbSaveandReturn.Enabled = True
            Me.mnuSaveAndStay.Enabled = True
            Me.tsbSaveandStay.Enabled = True

        ElseIf _USERSEC_PP0022.PositionNameMode = "1" Then
            'auto-name if the position name and abbr are blank
            'check and see if the person has filled something in for the name and abbr
            If (Me.txtName.Text.Trim = "" AndAlso Me.txtAbbr.Text.Trim = "") Then
                'put the tier 2 and tier 3 codes into the Position Name field and the Short Name field
                Me.txtName.Text = PosName
                Me.txtAbbr.Text = NameAbbr

                If Trim(PosName) <> "" OrElse Trim(NameAbbr) <> "" Then
                    DisplayMessage("Name and Abbr have been filled in automatically.")
                    Dirty = True
                End If
                Me.mnuSaveAndReturn.Enabled = True
                Me.tsbSaveandReturn.Enabled = True
                Me.mnuSaveAndStay.Enabled = True
                Me.tsbSaveandStay.Enabled = True
            End If

        End If

        ' While _CommittingCboJobCode is set, this final Dirty is skipped. Dirty may still have
        ' been set above in mode "1" or "2".
        If Not (_CommittingCboJobCode) Then
            'don't set dirty flag if the displayed clear button command to avoid clearing the screen
            Me.Dirty = True
        End If

    End Sub

    ''' <summary>
    ''' Ignored while _MySetup is set. The form is disabled during the load to block input. Errors
    ''' are swallowed, so it is always re-enabled.
    ''' </summary>
    Private Sub cboSelectPosition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelectPosition.SelectedIndexChanged
        Dim tmpstr As String
        Dim nRowNum As Integer
        Dim strPosCode As String

        If _MySetup Then Exit Sub

        Me.Enabled = False
        Try
            ' Uses the first 6 characters of the text and pads them with zeros. For example "42"
            ' becomes "000042". Blank text goes to the five-space code and clears the screen.
            tmpstr = Microsoft.VisualBasic.Left(cboSelectPosition.Text, 6)
            If tmpstr.Trim <> "" Then
                nRowNum = 1
                EntryPoint._mainForm.GoToRowForCode(tmpstr.PadLeft(6, "0"c), nRowNum)
                _CurrentKey = EntryPoint._mainForm.GetRowKeyValue
                SetMyYear()
                LoadPositionData()
            Else
                strPosCode = "     "
                nRowNum = 1
                EntryPoint._mainForm.GoToRowForCode(strPosCode, nRowNum)
                _CurrentKey = EntryPoint._mainForm.GetRowKeyValue
                SetMyYear()
                ClearScreen()
                DisplayMessage("")
            End If

            EnableFunctionsGrid()

        Catch ex As Exception

        End Try
        Me.Enabled = True
    End Sub

    Private Sub txtPosition_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPosition.TextChanged
        ' Text changes in ViewMode do not mark the form dirty. The combo and date handlers below
        ' set Dirty in every mode.
        If Not (Mode = DATA_FORM_MODE.ViewMode) Then
            Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' Applies only in InsertMode to numeric entries other than "*AUTO*". For example "123" becomes
    ''' "000123" before the duplicate check. Setting Cancel keeps focus in the box until the number
    ''' is changed.
    ''' </summary>
    Private Sub txtPosition_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPosition.Validating
        'we format Position number
        If Mode = DATA_FORM_MODE.InsertMode AndAlso
            (Not (txtPosition.Text = "*AUTO*")) AndAlso
            IsNumeric(txtPosition.Text) Then
            txtPosition.Text = txtPosition.Text.PadLeft(6, "0"c)
            If IsDuplicatePosition() Then
                MessageBox.Show("The position number entered already exists.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If Not (Mode = DATA_FORM_MODE.ViewMode) Then
            Dirty = True
        End If
    End Sub

    Private Sub txtAbbr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAbbr.TextChanged
        If Not (Mode = DATA_FORM_MODE.ViewMode) Then
            Dirty = True
        End If
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        Dirty = True
    End Sub

    Private Sub txtComment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.TextChanged
        If Not (Mode = DATA_FORM_MODE.ViewMode) Then
            Dirty = True
        End If
    End Sub

#Region "DateTimePicker handlers"
    Private Sub dtpBoardApprDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBoardApprDate.Leave

    End Sub

    Private Sub dtpBoardApprDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBoardApprDate.ValueChanged
        Dirty = True
    End Sub

    Private Sub dtpPosStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosStart.Leave

    End Sub

    Private Sub dtpPosStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosStart.ValueChanged
        Dirty = True
    End Sub

    Private Sub dtpPosEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosEnd.Leave

    End Sub

    Private Sub dtpPosEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosEnd.ValueChanged
        Dirty = True
    End Sub

    Private Sub dtpAppOpen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppOpen.Leave

    End Sub

    Private Sub dtpAppOpen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppOpen.ValueChanged
        Dirty = True
    End Sub

    Private Sub dtpAppClose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppClose.Leave

    End Sub

    Private Sub dtpAppClose_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppClose.ValueChanged
        Dirty = True
    End Sub

#End Region

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        Dirty = True
    End Sub

    Private Sub cboRollover_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRollover.SelectedIndexChanged
        Dirty = True
    End Sub

#End Region

#End Region

#End Region


End Class
