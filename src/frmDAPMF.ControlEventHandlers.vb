' Handles events from this form's controls and mostly turns user edits into setting Dirty and
' calling EnableDisableFields. That pair runs only when _FormLoaded is set and _LoadingSiblings is
' clear, so values filled in by code during a load do not mark the record changed. Several combo
' handlers build a "Value = '...'" row filter over a lookup table and copy columns of the matching
' row into related boxes. Those writes can in turn raise other change handlers here. Grid handlers
' set up each column's editing control, refuse every sort, and write formatted money values back
' into cells. The position combo moves the main form to the chosen position and then reloads or
' clears this screen.
#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports Statements "

Imports TELTANOR.UI.FormUtilities
Imports TELTANORSystem
Imports TELTANORSystem.Data
Imports TELTANORSystem.Security
Imports TELTANORSystem.Utility
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports Scripting
Imports System.ComponentModel
Imports System.Windows.Forms.Integration
Imports System.Data
Imports System.Data.SqlClient
Imports TELTANORSystem.Caching

#End Region

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Child Form Event Handlers "

    ''' <summary>
    ''' Looks up the selected credential with a filter on the Value column; a selected value of A1
    ''' gives the filter Value = 'A1'. The loop writes every matching row in turn, so with several
    ''' matches the last row's Type and Level are the ones left in the boxes.
    ''' </summary>
    Private Sub cboCredentials3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCredentials3.SelectedIndexChanged
        Dim message As String
        Dim Row As DataRowView

        Try

            ' DISPLAY THE TYPE AND LEVEL FOR THE SELECTED CREDENTIAL
            If cboCredentials3.SelectedValue Is Nothing Then Exit Try
            message = "Value = '" & cboCredentials3.SelectedValue.ToString & "'"
            ' The view is sorted by Value and holds only current rows, so rows deleted in the
            ' table never match.
            Dim dv As DataView = New DataView(_Credentials3DataSet, message, "Value", DataViewRowState.CurrentRows)
            If dv.Count = 0 Then Exit Try
            For Each Row In dv
                txtCredType3.Text = Row("Type").ToString
                txtCredLevel3.Text = Row("Level").ToString
            Next

        Catch ex As Exception
        End Try

        ' This runs after the Try even when the lookup exited early or threw, so any committed
        ' selection change after load marks the form dirty.
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            EnableDisableFields()
        End If

    End Sub

#End Region

#Region " Child Form Custom Events "

    ''' <summary>
    ''' Unlike most handlers in this class, this gate does not test _LoadingSiblings, so benefit
    ''' grid changes mark the form dirty whenever the form has finished loading.
    ''' </summary>
    Private Sub grdBenefits_Dirty(ByVal Reason As String) Handles grdBenefits.Dirty
        If _FormLoaded Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub

    ''' <summary>
    ''' Cancel is set for every column, so no column of grdMain can ever be sorted and the row order
    ''' stays as loaded.
    ''' </summary>
    Private Sub grdMain_BeforeColumSort(ByVal ColumnNumber As Integer, ByRef Cancel As Boolean) Handles grdMain.BeforeColumSort
        'Disallow sorting of the accounts that can hold multiple placement related accounts
        Cancel = True
    End Sub

    ''' <summary>
    ''' Configures the editor by column: the percent column gets a plain money box, and the account
    ''' column gets its pseudo-mode handler attached. Other columns keep their defaults.
    ''' </summary>
    Private Sub grdMain_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles grdMain.EditingControlShowing
        Try
            'To Get the Current Column index
            Dim grdNetColOrdinal As Integer = grdMain.GetCurrentColumn
            Select Case grdNetColOrdinal
                Case CPercent 'Amount
                    ' If the control is not a money editing control, msk is Nothing, the property
                    ' sets throw, and the outer Catch leaves the editor as it was.
                    Dim msk As TELTANORMoneyTextBoxEditingControl = TryCast(e.Control, TELTANORMoneyTextBoxEditingControl)
                    With msk
                        .DisplayZeroWhenEmpty = False
                        .DisplayDollarSign = False
                        .DisplayCommas = False
                        .MoneyPrecision = 2
                        ' The limits agree with each other: the largest value, 999 at two
                        ' decimals, is written 999.00, which is exactly the six characters
                        ' MaxLength allows.
                        .MaxAmount = 999
                        .MaxLength = 6
                        .AllowNegativeNumbers = False
                    End With
                Case CAccount 'Account
                    If (TypeOf e.Control Is TELTANORAccountClassEditingControl) Then
                        ' The type test passes on the editing-control type, but net is non-Nothing
                        ' only if that same control is also a TELTANORAccountClass. Otherwise
                        ' nothing is wired.
                        Dim net As TELTANORAccountClass = TryCast(e.Control, TELTANORAccountClass)
                        If net IsNot Nothing Then
                            ' The grid reuses one editing control across cells. Removing the
                            ' handler before adding it keeps a single subscription, so
                            ' AcctPseudoModeChanged runs once per mode change instead of once per
                            ' earlier edit.
                            RemoveHandler net.PseudoModeChanged, _
                                            New TELTANORAccountClass.PseudoModeChangedEventHandler(AddressOf AcctPseudoModeChanged)
                            AddHandler net.PseudoModeChanged, _
                                          New TELTANORAccountClass.PseudoModeChangedEventHandler(AddressOf AcctPseudoModeChanged)
                            ' Applies the control's current mode straight away, so the text is
                            ' cleared or formatted before the user types, not only after the next
                            ' mode change.
                            AcctPseudoModeChanged(net, net.PseudoMode)
                        End If
                    End If
                Case Else
                    'nothing
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entering pseudo mode empties the text. Leaving it reformats the text through FormatAcct, but
    ''' only when _MyDistrictFound is set. With that flag clear, the text is left as typed.
    ''' </summary>
    Private Sub AcctPseudoModeChanged(ByVal sender As Object, ByVal pseudo As Boolean)
        Try
            If pseudo Then
                'if the ctrl GOES into pseudo mode, we are always entering an actual account, so don't format.
                Dim net As TELTANORAccountClass = TryCast(sender, TELTANORAccountClass)
                If net IsNot Nothing Then
                    net.Text = ""
                End If
            Else
                If _MyDistrictFound Then
                    'then try to sync the account identifiers to the position number.
                    Dim net As TELTANORAccountClass = TryCast(sender, TELTANORAccountClass)
                    If net IsNot Nothing Then
                        Dim fmtAcct As String = net.FormatAcct(net.Text)
                        ' The text is assigned only when formatting changed it, so an already
                        ' formatted value is left untouched.
                        If net.Text <> fmtAcct Then net.Text = fmtAcct
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdMain_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdMain.CellValidating
        'Added For Formatting TELTANORMoneyTextBox control and removing the dollor symbol before updating in Grid
        If _FormLoaded Then
            ' The whole block is skipped before load. Any exception, including a failed cast
            ' below, is swallowed, and validation is never cancelled here.
            Try

                grdMain.EndEdit() 'Added to save the cell value before clicking on the save button

                'CHECK IF THE CURRENT COLUMN IS MONEY COLUMN()
                If e.ColumnIndex = CPercent Then
                    'GET THE EDITING CONTROL
                    Dim ctl As TELTANORMoneyTextBoxEditingControl = CType(CType(sender, TELTANORGridNET).EditingControl, _
                                                                      TELTANORMoneyTextBoxEditingControl)
                    'SET NON-EDITING CONTROL CELL VALUE TO FORMATTED VALUE
                    grdMain.SetCellValue(e.ColumnIndex, e.RowIndex, ctl.FormattedValue)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

#Region " Tab Control "

    ''' <summary>
    ''' Static locals keep their values between calls on this form. Each tab index is looked up once
    ''' and then reused. IndexOf returns -1 for a page not in the collection, so such a page is
    ''' looked up again on every tab change.
    ''' </summary>
    Private Sub TabAddresses_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabAddresses.SelectedIndexChanged

        Static DescIndex As Integer = -1
        Static ReqsIndex As Integer = -1
        Static OtherReqsIndex As Integer = -1
        Static AcctsIndex As Integer = -1
        Static PlacIndex As Integer = -1
        Static BenefitsIndex As Integer = -1
        Static ListIndex As Integer = -1

        Dim Loc As Integer

        Try

            If DescIndex = -1 Then
                Loc = 0
                DescIndex = TabAddresses.TabPages.IndexOf(tabDesc)
            End If
            If ReqsIndex = -1 Then
                Loc = 1
                ReqsIndex = TabAddresses.TabPages.IndexOf(tabReq1)
            End If
            If OtherReqsIndex = -1 Then
                Loc = 2
                OtherReqsIndex = TabAddresses.TabPages.IndexOf(tabReq2)
            End If
            If AcctsIndex = -1 Then
                Loc = 3
                AcctsIndex = TabAddresses.TabPages.IndexOf(tabAccounts)
            End If
            If PlacIndex = -1 Then
                Loc = 4
                PlacIndex = TabAddresses.TabPages.IndexOf(tabDesc)
            End If
            If BenefitsIndex = -1 Then
                Loc = 5
                BenefitsIndex = TabAddresses.TabPages.IndexOf(tabApproval)
            End If
            If ListIndex = -1 Then
                Loc = 6
                ListIndex = TabAddresses.TabPages.IndexOf(tabList)
            End If

            With TabAddresses
                ' Clearing an account line needs three things together: a record loaded (not
                ' NO_DATA_MODE), account-screen permission, and the accounts tab selected. The
                ' toolbar button then copies the menu item's state.
                tsmClearAccountLine.Enabled = Mode <> DATA_FORM_MODE.NO_DATA_MODE AndAlso _USERSEC_PP0020.AccountScreenOK AndAlso .SelectedIndex = AcctsIndex
                tsbClearAccountLine.Enabled = tsmClearAccountLine.Enabled

                Select Case .SelectedIndex
                    Case AcctsIndex
                        ' THIS IS TEMPORARY UNTIL WE GET THE GRID TO REDRAW PROPERLY
                        With grdMain
                            ' Setting ScrollBars to None and back to the saved value makes the
                            ' grid rebuild its scroll bars while keeping the original setting. It
                            ' is skipped when the grid is hidden or has no scroll bars.
                            If .ScrollBars <> ScrollBars.None AndAlso .Visible Then
                                Dim oSaveScroll As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = oSaveScroll
                            End If
                        End With
                    Case ListIndex
                        ' THIS IS TEMPORARY UNTIL WE GET THE GRID TO REDRAW PROPERLY
                        With grdList
                            If .ScrollBars <> ScrollBars.None AndAlso .Visible Then
                                Dim oSaveScroll As ScrollBars = .ScrollBars
                                .ScrollBars = ScrollBars.None
                                .ScrollBars = oSaveScroll
                            End If
                        End With
                    Case Else

                End Select

                ' Recorded only when the steps above did not throw.
                _LastTabEntered = .SelectedIndex
            End With

        Catch ex As Exception
            ' An exception ends the Try block, but the clear-form section below still runs.
            Exit Try
        End Try

        ' DISPLAY THE CLEAR FORM OPTION IN THE GO MENU ONLY IF IT IS THE
        ' TAB ACTIVE OR ALL TABS ARE UPDATED AT THE SAME TIME
        If Mode <> DATA_FORM_MODE.NO_DATA_MODE Then
            ' Clear Form is enabled only on the two requirement tabs and the accounts tab, and
            ' disabled on every other tab.
            Select Case TabAddresses.SelectedIndex
                Case ReqsIndex, OtherReqsIndex, AcctsIndex
                    tsbClearForm.Enabled = True
                    mnuClearForm.Enabled = True
                Case Else
                    tsbClearForm.Enabled = False
                    mnuClearForm.Enabled = False
            End Select
        End If
    End Sub

#End Region

#Region " Placement Control "

    ''' <summary>
    ''' Any range change from Placement1 after load marks the form dirty.
    ''' </summary>
    Private Sub Placement1_RangeChanged() Handles Placement1.RangeChanged
        Try
            If _FormLoaded AndAlso Not _LoadingSiblings Then
                Dirty = True
                Me.EnableDisableFields()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Besides marking the form dirty, a schedule change gives the work calendar a default when
    ''' none is selected. Each read and write is wrapped in its own Try, so a failure in one does
    ''' not skip the other.
    ''' </summary>
    Private Sub Placement1_ScheduleChanged() Handles Placement1.ScheduleChanged
        Try
            If _FormLoaded AndAlso Not _LoadingSiblings Then
                Dirty = True
                Me.EnableDisableFields()
            End If
            ' SET THE WORK CALENDAR IF IT IS EMPTY
            Dim ValueText As String = ""
            Try
                ' GET THE SELECTED KEY FOR THE COMBO
                If cboWorkCalendar.SelectedValue Is Nothing Then Exit Try
                ' ValueText stays empty when nothing is selected or reading the value fails, and
                ' that empty value is what triggers the default below.
                ValueText = cboWorkCalendar.SelectedValue.ToString
            Catch ex As Exception
            End Try
            Try
                ' A non-blank selection is kept. Only a blank one, after trimming, is replaced
                ' with Placement1.GetDefaultCalendar.
                If Not String.Compare(ValueText.Trim, "") = 0 Then Exit Try
                ' Setting SelectedValue raises cboWorkCalendar_SelectedIndexChanged when the index
                ' moves, and that handler fills empty month, day and hour boxes from the chosen
                ' calendar.
                cboWorkCalendar.SelectedValue = Placement1.GetDefaultCalendar
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Placement1_StepChanged() Handles Placement1.StepChanged
        Try
            If _FormLoaded AndAlso Not _LoadingSiblings Then
                Dirty = True
                Me.EnableDisableFields()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Job Code Combo "

    ''' <summary>
    ''' The organisation level is filled only for a numeric selected value: GetOrgLevelRecord runs
    ''' with the trimmed text, and _OrganizationLevel is then shown.
    ''' </summary>
    Private Sub cboLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLocation.SelectedIndexChanged
        Try
            ' list the level for the selected Location
            If cboLocation.SelectedValue Is Nothing Then
                txtOrgLevel.Text = ""
                ' Exit Sub leaves the whole method, so a missing or non-numeric location clears
                ' the level without marking the form dirty.
                Exit Sub
            End If
            Dim valueText As String = Trim(cboLocation.SelectedValue.ToString)
            If Not IsNumeric(valueText) Then
                txtOrgLevel.Text = ""
                Exit Sub
            End If
            GetOrgLevelRecord(valueText)
            txtOrgLevel.Text = _OrganizationLevel
        Catch ex As Exception
        End Try

        If (_FormLoaded AndAlso _FormLoaded AndAlso Not _LoadingSiblings) Then
            Dirty = True
            EnableDisableFields()
        End If

    End Sub

    Private Sub cboAbsenceLoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAbsenceLoc.SelectedIndexChanged
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user's choice, not for values set by code. So the
    ''' category and name filling below happens only on an actual pick.
    ''' </summary>
    Private Sub cboJobCode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboJobCode.SelectionChangeCommitted
        Dim Message As String
        Dim Row As DataRowView
        Dim cboCategoryIndex As Integer

        Dim NewName As String = ""
        Dim NewAbbr As String = ""

        ' CODE WAS CLICKED
        cboCategoryIndex = cboJobCode.SelectedIndex

        Try

            ' LOAD A JOBCODE DESCRIPTION
            If cboJobCode.SelectedValue Is Nothing Then Exit Try
            Message = "Value = '" & cboJobCode.SelectedValue.ToString & "'"
            Dim dv As DataView = New DataView(_JobCodeDataSet, Message, "Value", DataViewRowState.CurrentRows)
            If dv.Count = 0 Then Exit Try
            For Each Row In dv
                ' Setting cboCategory.SelectedValue raises cboCategory_SelectedIndexChanged, which
                ' marks the form dirty on its own after load.
                cboCategory.SelectedValue = Row("Category").ToString
                ' If no row matches, NewName and NewAbbr stay empty strings. In mode 2 that blanks
                ' the Name and Abbr boxes.
                NewName = Row("Name").ToString
                NewAbbr = Row("NameAbbr").ToString
            Next

        Catch ex As Exception
        End Try

        ' REPLACE POSITION DESCRIPTION DATA IF THE PARAMETER WAS SET
        If Mode <> DATA_FORM_MODE.NO_DATA_MODE Then
            ' PositionNameMode 2 always overwrites Name and Abbr. Mode 1 fills them only when both
            ' boxes are blank after trimming. Any other value leaves them alone.
            If _USERSEC_PP0020.PositionNameMode = "2" Then
                ' These Text assignments raise txtPosition_TextChanged, which also sets Dirty
                ' after load.
                txtName.Text = NewName
                txtAbbr.Text = NewAbbr
                DisplayMessage("Name and Abbr have been filled in automatically.")

                ' IF IT IS A DATA AVAILABLE SCREEN, INDDICATE THAT IT IS DIRTY
                Dirty = True
                ' The four save commands are enabled directly here rather than left to
                ' EnableDisableFields.
                mnuSaveAndReturn.Enabled = True
                tsbSaveandReturn.Enabled = True
                mnuSaveAndStay.Enabled = True
                tsbSaveandStay.Enabled = True

            ElseIf _USERSEC_PP0020.PositionNameMode = "1" Then
                If txtName.Text.Trim = "" AndAlso txtAbbr.Text.Trim = "" Then
                    txtName.Text = NewName
                    txtAbbr.Text = NewAbbr
                    DisplayMessage("Name and Abbr have been filled in automatically.")

                    ' IF IT IS A DATA AVAILABLE SCREEN, INDDICATE THAT IT IS DIRTY
                    Dirty = True
                    mnuSaveAndReturn.Enabled = True
                    tsbSaveandReturn.Enabled = True
                    mnuSaveAndStay.Enabled = True
                    tsbSaveandStay.Enabled = True
                End If
            End If
        End If

        ' After load, EnableDisableFields always runs, but this final Dirty is skipped while
        ' _CommittingCboJobCode is set.
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            If _FormLoaded AndAlso Not _CommittingCboJobCode Then
                Dirty = True
            End If
            Me.EnableDisableFields()
        End If

    End Sub

#End Region

#Region " Position Combo "

    ''' <summary>
    ''' Ignored while _MySetup is set. Otherwise the main form is positioned first, and _CurrentKey
    ''' is read from it afterwards, so the key belongs to the row just chosen.
    ''' </summary>
    Private Sub cboSelectPosition_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSelectPosition.SelectedIndexChanged
        If Not _MySetup Then
            ' The form is disabled during the load and re-enabled after the Try, so an
            ' exception still leaves it enabled.
            Me.Enabled = False
            Try

                ' Only the first six characters identify the position. A text such as 001234 -
                ' Clerk yields 001234, and the rest of the text is ignored.
                Dim txt As String = Strings.Left(cboSelectPosition.Text, 6)

                If Not String.Compare(txt.Trim, "") = 0 Then

                    ' A shorter number is zero-padded, so 1234 becomes 001234 before the main form
                    ' looks it up.
                    EntryPoint._mainForm.GoToRowForCode(txt.PadLeft(6, "0"c), 1)

                    ' GET THE CURRENT POSITION
                    _CurrentKey = EntryPoint._mainForm.GetRowKeyValue
                    SetMyYear()
                    LoadPositionData()
                Else
                    ' A blank selection moves the main form to a code of five spaces, then clears
                    ' the screen and the message line instead of loading data.
                    EntryPoint._mainForm.GoToRowForCode("     ", 1)
                    _CurrentKey = EntryPoint._mainForm.GetRowKeyValue
                    SetMyYear()
                    ClearScreen()
                    DisplayMessage("")

                End If

                ' Loading a position does not set Dirty here. Only field enablement is refreshed,
                ' and only after load.
                If _FormLoaded AndAlso Not _LoadingSiblings Then
                    Me.EnableDisableFields()
                End If
            Catch ex As Exception
                ' Unlike most handlers in this class, errors here are shown to the user rather
                ' than swallowed.
                MessageBox.Show(ex.Message, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Enabled = True
        End If
    End Sub

#End Region

#Region " Check Box Event Handlers "

    Private Sub txtComment_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtComment.TextChanged
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub
    Private Sub txtFTEMultiplier_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFTEMultiplier.TextChanged
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves many text boxes. After load, any change, including text written by the
    ''' job code and work calendar handlers, marks the form dirty.
    ''' </summary>
    Private Sub txtPosition_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtPosition.TextChanged, txtAbbr.TextChanged, _
     txtMonthYear.TextChanged, txtDaysYear.TextChanged, txtHoursDay.TextChanged, txtDaysWeek.TextChanged, txtWorkShift.TextChanged, txtFTE.TextChanged, _
     txtProjectionAmt.TextChanged, txtTest3.TextChanged, txtTest1.TextChanged, txtTest6.TextChanged, txtTest4.TextChanged, txtTest2.TextChanged, _
     txtTest5.TextChanged, txtYears3.TextChanged, txtYears2.TextChanged, txtYears1.TextChanged, txtMaxOverlap.TextChanged
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub
    Private Sub chkMultiplierEnabled_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMultiplierEnabled.CheckedChanged

        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If

    End Sub

#End Region

#Region " Validation Functions "

    ''' <summary>
    ''' Validates the position number for duplicates.
    ''' </summary>
    ''' <param name="sender">The object making the function call.</param>
    ''' <param name="e">The cancel event arguments.</param>
    Private Sub txtPosition_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtPosition.Validating
        'Do not validate the position number if the form is closing.
        If _FormClosing Then Exit Sub
        'Do not validate the position number if not adding a record.
        If Mode <> DATA_FORM_MODE.ADD_RECORD_MODE Then Exit Sub
        'Do not validate the position number if it is not numeric.
        If Not IsNumeric(txtPosition.Text) Then Exit Sub
        'Ensure the position number is padded with zeros.
        txtPosition.Text = txtPosition.Text.PadLeft(6, "0"c)
        'Look for duplicate position numbers in the database before adding a record.
        If IsDuplicatePosition() Then
            ' The duplicate check runs after the padding, so an entry of 42 has already become
            ' 000042 when it is checked and when it appears in the warning.
            MessageBox.Show("The position number entered (" & txtPosition.Text & ") already exists.", _
                            ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Cancelling validation keeps focus in the position box until a number that is not a
            ' duplicate is entered.
            e.Cancel = True
        Else
            DisplayMessage("")
        End If
    End Sub

    ''' <summary>
    ''' A single gate serves every requirement, test, subject, skill and status combo. A change to
    ''' any of them after load marks the form dirty.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCategory.SelectedIndexChanged, cboStatus.SelectedIndexChanged, cboRollover.SelectedIndexChanged, cboCalculateFlag.SelectedIndexChanged, cboPosBenefits.SelectedIndexChanged, cboJobSharing.SelectedIndexChanged, cboContractType.SelectedIndexChanged, cboExperience.SelectedIndexChanged, cboSeniority.SelectedIndexChanged, cboCredReq1.SelectedIndexChanged, cboCredReq3.SelectedIndexChanged, cboCredReq2.SelectedIndexChanged, cboEdProgram3.SelectedIndexChanged, cboEdProgram2.SelectedIndexChanged, cboEdProgram1.SelectedIndexChanged, cboEdDegree3.SelectedIndexChanged, cboEdDegree2.SelectedIndexChanged, cboEdDegree1.SelectedIndexChanged, cboEdRequired3.SelectedIndexChanged, cboEdRequired2.SelectedIndexChanged, cboEdRequired1.SelectedIndexChanged, cboSubject6.SelectedIndexChanged, cboSubject5.SelectedIndexChanged, cboSubject4.SelectedIndexChanged, cboSubRequired6.SelectedIndexChanged, cboSubRequired5.SelectedIndexChanged, cboSubRequired4.SelectedIndexChanged, cboSubject3.SelectedIndexChanged, cboSubject2.SelectedIndexChanged, cboSubject1.SelectedIndexChanged, cboSubRequired3.SelectedIndexChanged, cboSubRequired2.SelectedIndexChanged, cboSubRequired1.SelectedIndexChanged, cboSkills3.SelectedIndexChanged, cboSkills2.SelectedIndexChanged, cboSkills1.SelectedIndexChanged, cboSkRequired2.SelectedIndexChanged, cboSkRequired1.SelectedIndexChanged, cboTest6.SelectedIndexChanged, cboTest5.SelectedIndexChanged, cboTest4.SelectedIndexChanged, cboTestRequired6.SelectedIndexChanged, cboTestRequired5.SelectedIndexChanged, cboTestRequired4.SelectedIndexChanged, cboTest3.SelectedIndexChanged, cboTest2.SelectedIndexChanged, cboTest1.SelectedIndexChanged, cboTestRequired3.SelectedIndexChanged, cboTestRequired2.SelectedIndexChanged, cboTestRequired1.SelectedIndexChanged, cboExperience3.SelectedIndexChanged, cboExperience2.SelectedIndexChanged, cboExperience1.SelectedIndexChanged, cboExpRequired3.SelectedIndexChanged, cboExpRequired2.SelectedIndexChanged, cboExpRequired1.SelectedIndexChanged

        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If

    End Sub

#End Region

#Region " Approval Tab "

    ''' <summary>
    ''' Leaving a date picker always calls EnableDisableFields, whether or not the form has loaded,
    ''' so enablement follows the date just entered.
    ''' </summary>
    Private Sub dtpBoardApprDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBoardApprDate.Leave
        EnableDisableFields()
    End Sub
    ''' <summary>
    ''' Unlike the other change handlers, the date ValueChanged handlers set Dirty with no
    ''' _FormLoaded or _LoadingSiblings test, so dates set by code also mark the form dirty.
    ''' </summary>
    Private Sub dtpBoardApprDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBoardApprDate.ValueChanged
        Dirty = True
    End Sub
    Private Sub dtpPosStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosStart.Leave
        EnableDisableFields()
    End Sub
    Private Sub dtpPosStart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosStart.ValueChanged
        Dirty = True
    End Sub
    Private Sub dtpPosEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosEnd.Leave
        EnableDisableFields()
    End Sub
    Private Sub dtpPosEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPosEnd.ValueChanged
        Dirty = True
    End Sub
    Private Sub dtpAppOpen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppOpen.Leave
        EnableDisableFields()
    End Sub
    Private Sub dtpAppOpen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppOpen.ValueChanged
        Dirty = True
    End Sub
    Private Sub dtpAppClose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppClose.Leave
        EnableDisableFields()
    End Sub
    Private Sub dtpAppClose_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAppClose.ValueChanged
        Dirty = True
    End Sub

#End Region


#Region " OTHER BENEFITS TAB "

    ''' <summary>
    ''' When a calendar is selected, its row supplies defaults for the month, day and hour boxes.
    ''' Only boxes that are blank after trimming are filled, so values the user already entered are
    ''' kept.
    ''' </summary>
    Private Sub cboWorkCalendar_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboWorkCalendar.SelectedIndexChanged
        Dim ValueText As String
        Dim Message As String
        Dim Row As DataRowView

        Try

            ' GET THE SELECTED WORK CALENDAR
            ValueText = ""
            Try
                If Not cboWorkCalendar.SelectedValue Is Nothing Then
                    ValueText = cboWorkCalendar.SelectedValue.ToString
                End If
            Catch ex As Exception
            End Try
            ' A blank calendar value fills nothing, but the dirty marking at the end still runs.
            If String.Compare(ValueText.Trim, "") = 0 Then Exit Try

            Message = "Value = '" & ValueText & "'"
            Dim dv As DataView = New DataView(_WorkCalendarDataSet, Message, "Value", DataViewRowState.CurrentRows)
            If dv.Count = 0 Then Exit Try
            For Each Row In dv

                ' SET THE DEFAULTS IF THEY ARE EMPTY
                If String.Compare(txtMonthYear.Text.Trim, "") = 0 Then
                    txtMonthYear.ClipText = Row("MonthsYear").ToString
                End If
                If String.Compare(txtDaysYear.Text.Trim, "") = 0 Then
                    txtDaysYear.ClipText = Row("DaysYear").ToString
                End If
                If String.Compare(txtHoursDay.Text.Trim, "") = 0 Then
                    ' With _op_factor_hours set and an FTE entered, the hours are scaled by the
                    ' FTE. Without either, HoursYear is copied as is.
                    If _op_factor_hours Then
                        If String.Compare(txtFTE.Text.Trim, "") <> 0 Then
                            Dim dFactor As Double = 0.0#
                            Try
                                dFactor = CDbl(txtFTE.Text)
                            Catch ex As Exception
                            End Try
                            Dim dHours As Double = 0.0#
                            Try
                                dHours = CDbl(Row("HoursYear").ToString)
                            Catch ex As Exception
                            End Try
                            ' For example, FTE 0.5 and HoursYear 1440 give 720. If either value
                            ' fails to convert, it stays 0 and the box receives 0.
                            txtHoursDay.ClipText = CStr(dFactor * dHours)
                        Else
                            txtHoursDay.ClipText = Row("HoursYear").ToString
                        End If
                    Else
                        txtHoursDay.ClipText = Row("HoursYear").ToString
                    End If
                End If
            Next

        Catch ex As Exception
        End Try
        ' Runs even when the lookup exited early, so after load any calendar selection change
        ' marks the form dirty.
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            EnableDisableFields()
        End If
    End Sub

#End Region

#Region " Data Grid "

    ''' <summary>
    ''' Unlike grdBenefits_Dirty, this gate also tests _LoadingSiblings, so grid changes made while
    ''' siblings load do not mark the form dirty.
    ''' </summary>
    Private Sub grdMain_Dirty(ByVal Reason As String) Handles grdMain.Dirty
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            Me.EnableDisableFields()
        End If
    End Sub

#End Region

End Class
